''' <summary>
''' Drives a sevSoft.sevLock instance as a trial-licence demo. On load it puts the lock into demo
''' user mode under a fixed application id, shows its install and usage figures, and marks the trial
''' expired when the lock reports a date manipulation error. ShowRegStatus is the one place that
''' turns the lock's registered and expired flags into status labels and button captions, and the
''' handlers that change those flags call it afterwards. The single oLock field is shared by all
''' handlers and handed to frmRegister, so a registration made there shows up here once the dialog
''' returns OK.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Created in frmMain_Load before any button handler can run. It is the same object that
    ''' cmdRegister_Click passes to frmRegister.
    ''' </summary>
    Private oLock As sevSoft.sevLock

    Private Sub lblURL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblURL.LinkClicked
        System.Diagnostics.Process.Start("http://www.vendor.example")
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        oLock = New sevSoft.sevLock("")

        With oLock
            ' Es soll nur eine Testnutzung zulässig sein
            .UserMode = sevSoft.sevLock.sevLockUserMode.DemoUser

            ' In diesem Demoprojekt müssen wir die Eigenschaft .AppId setzen, um Demodaten als auch echte Userdaten sichern zu
            ' können.
            .AppId = "sevLockDemo"
            ' The error code is read once, right after UserMode and AppId are set. Both the expiry
            ' step and the red warning below test this one stored value.
            Dim intErr As sevSoft.sevLock.sevLockErrCode = .ErrCode

            ' Status anzeigen ..
            lblStatus_0.Text = .AppId
            lblStatus_1.Text = .InstallDate
            lblStatus_2.Text = .StartedCount.ToString
            lblStatus_3.Text = .DaysUsed.ToString
            ' The date is formatted with the invariant culture, so the comparison does not depend
            ' on regional settings. A date that formats as "010101" leaves the label blank.
            If .LastRunDate.ToString("ddMMyy", Globalization.CultureInfo.InvariantCulture) <> "010101" Then
                lblStatus_4.Text = oLock.LastRunDate
            Else
                lblStatus_4.Text = ""
            End If

            If intErr = sevSoft.sevLock.sevLockErrCode.ErrDateManipulation Then
                ' Expired is set before ShowRegStatus runs, so an unregistered copy shows the
                ' expired text and the "unlock" caption on the toggle button.
                .Expired = True
            End If

            ' Prüfen, ob die Software registriert ist.
            ShowRegStatus()

            ' The warning takes the place of the expiry text that ShowRegStatus has just written.
            If intErr = sevSoft.sevLock.sevLockErrCode.ErrDateManipulation Then
                lblStatus_6.Text = "Achtung! Systemdatum wurde zurückgesetzt!"
                lblStatus_6.ForeColor = Color.Red
            End If
        End With
    End Sub

    Private Sub ShowRegStatus()
        With oLock
            If .IsRegistered Then
                lblStatus_5.Text = "Demo registriert"
                lblStatus_6.Text = "-"
                ' When the copy is registered, the trial toggle is locked out. The register button
                ' is relabelled to match the data-removal branch in cmdRegister_Click.
                cmdExpired.Enabled = False
                cmdRegister.Text = "UserDaten löschen"
            Else
                lblStatus_5.Text = "Demo nicht registriert"
                cmdExpired.Enabled = True
                cmdRegister.Text = "Demo: Freischalten"
                ' This is reached only for unregistered copies. The cmdExpired caption always
                ' names the opposite of the current state, because cmdExpired_Click simply inverts
                ' Expired.
                If .Expired Then
                    lblStatus_6.Text = "Testzeit abgelaufen"
                    cmdExpired.Text = "Testversion entsperren"
                Else
                    lblStatus_6.Text = "Testzeit noch nicht abgelaufen"
                    cmdExpired.Text = "Testversion sperren"
                End If
            End If
        End With
    End Sub

    Private Sub Image2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image2.Click
        System.Diagnostics.Process.Start("http://www.vendor.example")
    End Sub

    Private Sub cmdExpired_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExpired.Click
        With oLock
            ' The button is enabled only while unregistered, so this toggles the trial state of an
            ' unregistered copy. The status is then redrawn.
            .Expired = Not (.Expired)
        End With
        ShowRegStatus()
    End Sub

    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        With oLock
            If .IsRegistered Then
                ' For a registered copy, the user data is removed and the labels are refreshed
                ' first.
                .RemoveData(sevSoft.sevLock.sevLockRemoveData.RemoveUserData)
                ShowRegStatus()
            End If

            ' This second check asks for confirmation only if the lock still reports itself
            ' registered after the removal above. Answering No leaves without opening the dialog.
            If .IsRegistered Then
                If MsgBox("Hinweis!" + vbCrLf + "Diese Anwendung wurde bereits freigeschaltet." + vbCrLf + vbCrLf + "Freischaltung erneut durchführen?", vbYesNo Or vbInformation) = vbNo Then
                    Exit Sub
                End If
            End If

            Dim RegForm As New frmRegister
            ' The dialog works on the form's own lock object rather than a new one. Labels are
            ' refreshed only when it closes with OK.
            RegForm.oLock = oLock
            If RegForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ShowRegStatus()
            End If
            RegForm = Nothing
        End With
    End Sub

    Private Sub cmdReadKeyFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadKeyFile.Click
        Dim InitialDirectory As String = Application.StartupPath
        Dim strKey As String
        Dim dlgFile As OpenFileDialog

        strKey = String.Empty
        ' Cuts the last two folders off the startup path, so C:\Demo\bin\Debug becomes C:\Demo.
        ' The platform's directory separator is used, so /Demo/bin/Debug becomes /Demo as well.
        InitialDirectory = InitialDirectory.Substring(0, InitialDirectory.LastIndexOf(IO.Path.DirectorySeparatorChar))
        InitialDirectory = InitialDirectory.Substring(0, InitialDirectory.LastIndexOf(IO.Path.DirectorySeparatorChar))

        dlgFile = New OpenFileDialog
        With dlgFile
            .Filter = "KeyFile (*.key)|*.key"
            .Title = "KeyFile einlesen"
            .InitialDirectory = InitialDirectory
            ' Cancelling the dialog leaves strKey empty, and the check at 124 then skips reading
            ' altogether.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                strKey = .FileName
            End If
        End With
        dlgFile = Nothing

        If String.IsNullOrEmpty(strKey) = False Then
            InitialDirectory = System.IO.Path.GetFullPath(strKey)
            With oLock
                ' On success the lock is registered from the file, so ShowRegStatus runs before
                ' the user data is read back from the lock for display.
                If .ReadKeyFile(strKey, False) Then
                    ' Registrierung erfolgreich eingelesen, Daten anzeigen
                    ShowRegStatus()

                    MsgBox("USER-DATEN" + vbCrLf + vbCrLf + "Name:" + vbTab + .UserData(sevSoft.sevLock.sevLockUserData.UserName) + vbCrLf + _
                           "Firma:" + vbTab + .UserData(sevSoft.sevLock.sevLockUserData.FirmName) + vbCrLf + _
                           "Adresse:" + vbTab + .UserData(sevSoft.sevLock.sevLockUserData.Adress) + vbCrLf + _
                           "PLZ Ort:" + vbTab + .UserData(sevSoft.sevLock.sevLockUserData.Zip) + " " + .UserData(sevSoft.sevLock.sevLockUserData.City) + vbCrLf + vbCrLf + _
                           "Key: " + vbTab + .UserData(sevSoft.sevLock.sevLockUserData.RegisterKey), MsgBoxStyle.Information)
                Else
                    ' Shows the error code twice, as its integer value and as its enum member
                    ' name, joined by " - ".
                    MsgBox("Fehler beim Einlesen des KeyFiles!" + vbCrLf + "Fehlercode: " + CType(.ErrCode, Integer).ToString + " - " + .ErrCode.ToString(), MsgBoxStyle.Critical)
                    ' ==> im Fehlercode finden Sie relevante Informationen über den aufgetretenen Fehler!
                End If
            End With
        End If
    End Sub

    Private Sub lblDoc_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblDoc.LinkClicked
        Try
            ' The path is built from the startup folder by climbing three levels. Any exception
            ' from Process.Start, such as a missing file, ends in the same not-found message.
            System.Diagnostics.Process.Start(Application.StartupPath & "\..\..\..\ReadMe\ReadMe.htm")
        Catch ex As Exception
            MsgBox("Die ReadMe-Datei konnte nicht gefunden werden!", vbExclamation, "sev.Lock 2.0 Demo")
        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            ' The help file is located by the same three-level climb as the ReadMe link. Failures
            ' are caught and reported the same way.
            System.Diagnostics.Process.Start(Application.StartupPath & "\..\..\..\sev.Lock.chm")
        Catch ex As Exception
            MsgBox("Die Datei 'sev.Lock.chm' konnte nicht gefunden werden!", vbExclamation, "sev.Lock 2.0 Demo")
        End Try
    End Sub
End Class
