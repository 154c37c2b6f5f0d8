' Runs frmMain as the program does, each test on a fresh trial record in a folder of its own.
Public Class frmMainTests

    ''' <summary>
    ''' xUnit makes a new instance of the class for each test, so every test gets its own random
    ''' folder. The folder is not created here; it appears when the form first stores its record.
    ''' </summary>
    Private ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

    Public Sub New()
        ' On Linux, .NET resolves the ApplicationData folder from XDG_CONFIG_HOME, so the record
        ' frmMain opens ends up under Folder. The variable is process-wide and stays set after the
        ' test.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Folder)
    End Sub

    ''' <summary>
    ''' Show runs the form's Load, so each call counts as one program start against the record in
    ''' Folder.
    ''' </summary>
    Private Shared Function Start() As frmMain
        Dim form As New frmMain
        form.Show()
        Return form
    End Function

    ' Runs call, answering each dialog or message box it opens with the next of answers and
    ' closing any beyond them; returns the texts of the message boxes.
    Private Shared Function Answered(ByVal [call] As Action, ByVal ParamArray answers As Action(Of Form)()) As List(Of String)
        ' Forms already open before the call are recorded here, so only forms opened by the call
        ' are answered.
        Dim seen = Application.OpenForms.Cast(Of Form).ToList()
        Dim messages As New List(Of String)
        Dim nextAnswer = 0
        ' A WinForms timer ticks on the UI thread, so it keeps firing while the call blocks in a
        ' modal dialog or message box, which pumps messages.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    ' Only one new form is taken per tick, so several forms opened at once are
                    ' handled 50 ms apart, in the order they show up.
                    Dim shown = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) Not seen.Contains(f))
                    If shown Is Nothing Then Return
                    seen.Add(shown)
                    ' Message boxes are recognised by a private msgbox_text field on their form
                    ' type; forms without that field, such as frmRegister, add no text.
                    Dim text = shown.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    If text IsNot Nothing Then messages.Add(CStr(text.GetValue(shown)))
                    ' Answered outside the tick, so that the timer goes on during a nested dialog.
                    If nextAnswer < answers.Length Then
                        ' The answer gets the form as its argument.
                        shown.BeginInvoke(answers(nextAnswer), shown)
                        nextAnswer += 1
                    Else
                        ' Closing the surplus forms lets the call return instead of hanging on an
                        ' unanswered box.
                        shown.Close()
                    End If
                End Sub
            timer.Start()
            ' The call runs to its end before the timer is disposed, so nothing opened after it
            ' returns is handled.
            [call]()
        End Using
        Return messages
    End Function

    ''' <summary>
    ''' OnLinkClicked is protected, so it is called by reflection with the label's first link; this
    ''' raises LinkClicked as a mouse click would.
    ''' </summary>
    Private Shared Sub ClickLink(ByVal link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    <Fact>
    Public Sub FirstAndLaterStart()
        Using form = Start()
            Assert.Equal("sevLockDemo", form.lblStatus_0.Text)
            Assert.Equal("1", form.lblStatus_2.Text)
            Assert.Equal("1", form.lblStatus_3.Text)
            Assert.Equal("", form.lblStatus_4.Text)
            Assert.Equal("Demo nicht registriert", form.lblStatus_5.Text)
            Assert.Equal("Testzeit noch nicht abgelaufen", form.lblStatus_6.Text)
        End Using
        ' The second start reads the record the first one left, so the count in lblStatus_2 goes
        ' from 1 to 2 and lblStatus_4 is no longer empty.
        Using form = Start()
            Assert.Equal("2", form.lblStatus_2.Text)
            Assert.NotEqual("", form.lblStatus_4.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FirstStartUnderACalendarWithoutTheYearOne()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ar-SA")
        Try
            Using form = Start()
                Assert.Equal("", form.lblStatus_4.Text)
            End Using
        Finally
            ' The culture is restored so later tests on this thread format as before.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub ClockSetBackLocksTheTrial()
        ' The first start creates the record file that the next lines edit.
        Start().Close()
        Dim record = IO.Path.Combine(Folder, "sevLock", "sevLockDemo.txt")
        Dim lines = IO.File.ReadAllLines(record).Where(Function(l) Not l.StartsWith("LastRunDate=")).ToList()
        ' Writing LastRunDate as tomorrow in the round-trip "o" format makes the next start see a
        ' last run later than now. For example, if it is the 10th, the record claims a run on the
        ' 11th.
        lines.Add("LastRunDate=" & Date.Now.AddDays(1).ToString("o"))
        IO.File.WriteAllLines(record, lines)
        Using form = Start()
            Assert.Equal("Achtung! Systemdatum wurde zurückgesetzt!", form.lblStatus_6.Text)
            Assert.Equal(Drawing.Color.Red, form.lblStatus_6.ForeColor)
            Assert.Equal("Testversion entsperren", form.cmdExpired.Text)
        End Using
        ' The third start stores today as the last run, so there is no set-back warning any more.
        ' The trial still shows expired, so the lock from the set-back was kept.
        Using form = Start()
            Assert.Equal("Testzeit abgelaufen", form.lblStatus_6.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LockButtonLocksAndUnlocks()
        Using form = Start()
            ' Each click is checked again in a fresh Start to prove the state was stored and not
            ' only shown.
            form.cmdExpired.PerformClick()
            Assert.Equal("Testzeit abgelaufen", form.lblStatus_6.Text)
            Assert.Equal("Testversion entsperren", form.cmdExpired.Text)
        End Using
        Using form = Start()
            Assert.Equal("Testzeit abgelaufen", form.lblStatus_6.Text)
            form.cmdExpired.PerformClick()
            Assert.Equal("Testzeit noch nicht abgelaufen", form.lblStatus_6.Text)
            Assert.Equal("Testversion sperren", form.cmdExpired.Text)
        End Using
        Using form = Start()
            Assert.Equal("Testzeit noch nicht abgelaufen", form.lblStatus_6.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterDialogRefusesTheKey()
        Dim hints As New List(Of String)
        Dim reloaded As String = Nothing
        Dim stillOpen = False
        Using form = Start()
            ' There is only one answer, for frmRegister. The message boxes its OK button opens
            ' come later and are closed by the timer, which also collects their texts: one refusal
            ' per click.
            Dim messages = Answered(AddressOf form.cmdRegister.PerformClick,
                Sub(shown)
                    Dim dialog = CType(shown, frmRegister)
                    ' Moving the focus to a box changes the hint in lblInfo. The name box's hint
                    ' is paired with Text2's text, and the company box's hint with Text2 being
                    ' hidden.
                    dialog.txtUserName.Focus()
                    hints.Add(dialog.lblInfo.Text & " " & dialog.Text2.Text)
                    dialog.txtUserCompany.Focus()
                    hints.Add(dialog.lblInfo.Text & " " & dialog.Text2.Visible)
                    dialog.txtUserName.Text = "Max Mustermann"
                    dialog.txtUserPostalcode.Text = "99999"
                    dialog.txtUserCity.Text = "Musterstadt"
                    dialog.txtUserKey.Text = "AAAAAA-BBBBBB-CCCCCC-DDDDDD"
                    dialog.cmdOK.PerformClick()
                    ' After the refusal, the dialog's oLock gives back an empty name, so the typed
                    ' data was not kept there.
                    reloaded = dialog.oLock.UserData(sevSoft.sevLock.sevLockUserData.UserName)
                    For Each box In {dialog.txtUserName, dialog.txtUserPostalcode, dialog.txtUserCity, dialog.txtUserKey}
                        box.Text = ""
                    Next
                    ' With every box empty, OK still gives the same refusal and leaves the dialog
                    ' open.
                    dialog.cmdOK.PerformClick()
                    stillOpen = dialog.Visible
                    ' Cancel closes the dialog so that cmdRegister.PerformClick returns.
                    dialog.cmdCancel.PerformClick()
                End Sub)
            Dim refused = "Sorry, aber der eingebene Lizenz-Key passt nicht zu den eingegebenen Lizenzdaten!"
            Assert.Equal({refused, refused}, messages)
            Assert.Equal({"Tragen Sie hier folgenden 'Namen' ein: Max Mustermann",
                          "Diese Eingabe ist optional und muss für das Demoprojekt nicht vorgenommen werden. False"}, hints)
            Assert.Equal("", reloaded)
            Assert.True(stillOpen)
            Assert.Equal("Demo nicht registriert", form.lblStatus_5.Text)
        End Using
    End Sub

    <Fact>
    Public Sub KeyFileDialogOpensTwoFoldersUp()
        Dim key = IO.Path.Combine(Folder, "demo.key")
        IO.Directory.CreateDirectory(Folder)
        IO.File.WriteAllText(key, "AAAAAA-BBBBBB-CCCCCC-DDDDDD")
        Dim opened As OpenFileDialog = Nothing
        Using form = Start()
            Dim messages = Answered(AddressOf form.cmdReadKeyFile.PerformClick,
                Sub(shown)
                    ' The file dialog shows here as a form whose private owner field holds the
                    ' OpenFileDialog, so its settings can be read after it is shown.
                    opened = CType(shown.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(shown), OpenFileDialog)
                    shown.Controls.OfType(Of Button).First(Function(b) b.Text = "Cancel").PerformClick()
                End Sub)
            Assert.Empty(messages)
            ' For example, a StartupPath of /a/b/bin gives /a as the initial folder.
            Assert.Equal(IO.Directory.GetParent(Application.StartupPath).Parent.FullName, opened.InitialDirectory)
            Assert.Equal("KeyFile (*.key)|*.key", opened.Filter)

            messages = Answered(AddressOf form.cmdReadKeyFile.PerformClick,
                Sub(shown)
                    ' The file-name box is taken to be the empty plain ComboBox; the key file's
                    ' full path is typed into it.
                    shown.Controls.OfType(Of ComboBox).First(Function(c) c.Text = "" AndAlso c.GetType() Is GetType(ComboBox)).Text = key
                    shown.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                End Sub)
            ' The key file exists, so reading it fails on the key itself: code 2, ErrInvalidKey.
            ' That is the only message box.
            Assert.Equal("Fehler beim Einlesen des KeyFiles!" & vbCrLf & "Fehlercode: 2 - ErrInvalidKey", Assert.Single(messages))
        End Using
    End Sub

    <Fact>
    Public Sub DocumentLinksReportMissingFiles()
        Using form = Start()
            ' Neither document is in the test's folder, so each link opens exactly one message
            ' box, closed by the timer.
            Assert.Equal({"Die Datei 'sev.Lock.chm' konnte nicht gefunden werden!"}, Answered(Sub() ClickLink(form.LinkLabel1)))
            Assert.Equal({"Die ReadMe-Datei konnte nicht gefunden werden!"}, Answered(Sub() ClickLink(form.lblDoc)))
        End Using
    End Sub
End Class
