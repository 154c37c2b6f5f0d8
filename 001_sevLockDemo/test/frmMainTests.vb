' Runs frmMain as the program does, each test on a fresh trial record in a folder of its own.
Public Class frmMainTests

    Private ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

    Public Sub New()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Folder)
    End Sub

    Private Shared Function Start() As frmMain
        Dim form As New frmMain
        form.Show()
        Return form
    End Function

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
        Using form = Start()
            Assert.Equal("2", form.lblStatus_2.Text)
            Assert.NotEqual("", form.lblStatus_4.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClockSetBackLocksTheTrial()
        Start().Close()
        Dim record = IO.Path.Combine(Folder, "sevLock", "sevLockDemo.txt")
        Dim lines = IO.File.ReadAllLines(record).Where(Function(l) Not l.StartsWith("LastRunDate=")).ToList()
        lines.Add("LastRunDate=" & Date.Now.AddDays(1).ToString("o"))
        IO.File.WriteAllLines(record, lines)
        Using form = Start()
            Assert.Equal("Achtung! Systemdatum wurde zurückgesetzt!", form.lblStatus_6.Text)
            Assert.Equal(Drawing.Color.Red, form.lblStatus_6.ForeColor)
            Assert.Equal("Testversion entsperren", form.cmdExpired.Text)
        End Using
        Using form = Start()
            Assert.Equal("Testzeit abgelaufen", form.lblStatus_6.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LockButtonLocksAndUnlocks()
        Using form = Start()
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
End Class
