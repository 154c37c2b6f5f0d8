' Registration dialog that collects name, postal code, city and a license key, writes them into
' the sevLock instance handed in through oLock, and saves them only when the lock accepts the key.
' Each input's GotFocus handler swaps the hint in lblInfo and shows or hides the sample value in
' Text2. oLock must be assigned before OK is clicked, because cmdOK_Click works on it directly.
Imports sevSoft

Public Class frmRegister

    ''' <summary>
    ''' Stays Nothing until the caller assigns oLock.
    ''' </summary>
    Private _Lock As sevLock
    Public Property oLock() As sevLock
        Get
            Return _Lock
        End Get
        Set(value As sevLock)
            _Lock = value
        End Set
    End Property

    Private Sub txtUserKey_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserKey.GotFocus
        lblInfo.Text = "Der Lizenzkey für das Demoprojekt lautet:"
        Text2.Text = "CY2YEA-25D1CD-FYCC1F-21DAYB"
        Text2.Visible = True
    End Sub

    Private Sub txtUserAddress_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserAddress.GotFocus
        lblInfo.Text = "Diese Eingabe ist optional und muss für das Demoprojekt nicht vorgenommen werden."
        ' Optional fields clear and hide Text2 so the sample from the previously focused field
        ' does not linger.
        Text2.Text = ""
        Text2.Visible = False
    End Sub

    Private Sub txtUserCity_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserCity.GotFocus
        lblInfo.Text = "Geben Sie für 'Ort' folgenden Text ein:"
        Text2.Text = "Musterstadt"
        Text2.Visible = True
    End Sub

    Private Sub txtUserCompany_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserCompany.GotFocus
        lblInfo.Text = "Diese Eingabe ist optional und muss für das Demoprojekt nicht vorgenommen werden."
        Text2.Text = ""
        Text2.Visible = False
    End Sub

    Private Sub txtUserName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserName.GotFocus
        lblInfo.Text = "Tragen Sie hier folgenden 'Namen' ein:"
        Text2.Text = "Max Mustermann"
        Text2.Visible = True
    End Sub

    Private Sub txtUserPostalcode_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserPostalcode.GotFocus
        lblInfo.Text = "Tragen Sie hier folgende 'PLZ' ein:"
        Text2.Text = "99999"
        Text2.Visible = True
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel closes without touching oLock, so its user data stays as it was.
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        With oLock

            ' - Falsche Eingaben löschen
            .ClearUserData()

            ' - Eingaben auf oLock schreiben
            .UserData(sevLock.sevLockUserData.sevlud_UserName) = txtUserName.Text
            ' Address and company are never written to the lock, so they play no part in the key
            ' check.
            .UserData(sevLock.sevLockUserData.sevlud_UserPostalcode) = txtUserPostalcode.Text
            .UserData(sevLock.sevLockUserData.sevlud_UserCity) = txtUserCity.Text

            ' The key is checked only after the user data has been written, and the error text
            ' treats a failure as a mismatch with that data.
            If .IsValidKey(txtUserKey.Text) Then
                .UserData(sevLock.sevLockUserData.sevlud_UserKey) = txtUserKey.Text
                .SaveUserData()

                ' - OK-Meldung
                MsgBox("Herzlichen Glückwunsch. Die Lizenzdaten wurden korrekt eingegeben!", MsgBoxStyle.Information)
                ' Setting DialogResult closes a form shown with ShowDialog and reports success to
                ' the caller.
                DialogResult = DialogResult.OK
            Else
                ' On rejection nothing is saved and DialogResult stays unset, so the dialog
                ' remains open for correction.
                .ReadUserData()

                ' - Fehlermeldung anzeigen
                MsgBox("Sorry, aber der eingebene Lizenz-Key passt nicht zu den eingegebenen Lizenzdaten!", MsgBoxStyle.Critical)
            End If

        End With

    End Sub
End Class
