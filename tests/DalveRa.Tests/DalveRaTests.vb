Imports Xunit

''' <summary>
''' The two jobs as the program joins them: the start opens the main window, and the settings
''' dialog saves through the store into the encrypted settings file.
''' </summary>
Public Class DalveRaTests

    <Fact>
    Public Sub MainWindowOpensWithItsStoreAndCloses()
        ' The test builds the same path that the main window's Load handler uses, so it can check
        ' that opening the window creates that file. Deleting it first (File.Delete ignores a
        ' missing file) makes the check start from no file.
        Dim strIni As String = IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "DalveRa.ini")
        IO.File.Delete(strIni)

        Dim frmMain As New DalveRa
        ' Show raises Load, which builds the store, and the test then expects the settings file to
        ' exist.
        frmMain.Show()
        Assert.Equal("JALROZO", frmMain.Text)
        Assert.True(IO.File.Exists(strIni))
        frmMain.Close()
        ' Closing a form shown modelessly with Show disposes it, which IsDisposed confirms.
        Assert.True(frmMain.IsDisposed)
        IO.File.Delete(strIni)
    End Sub

    <Fact>
    Public Sub SettingsDialogSavesEveryValueEncrypted()
        Dim strPath As String = IniTests.TempPath()
        Dim frmSettings As New frmEUSDSettingsNew
        frmSettings.Ini = New clsHandleIni(strPath, New ArrayList(gKeys), "DalveRa settings", True)
        frmSettings.Show()
        frmSettings.txtSMTP.Text = "smtp.example.test"
        frmSettings.txtEmailAddr.Text = "me@example.test"
        frmSettings.txtProxy.Text = "proxy.example.test:8080"
        frmSettings.txtUserName.Text = "alice"
        frmSettings.txtPassword.Text = "s3cret"
        frmSettings.txtDomain.Text = "CORP"
        frmSettings.chkBypass.Checked = True
        ' Clicking OK is expected to save through the store and close the dialog, leaving it
        ' disposed.
        frmSettings.cmdOK1.PerformClick()
        Assert.True(frmSettings.IsDisposed)

        Dim iniRead As New clsHandleIni(strPath, New ArrayList(gKeys), "DalveRa settings", True)
        ' Values are matched to gKeys by position, so this array must follow gKeys' order and
        ' length; the first six are expected to read back empty.
        Dim strExpected() As String = {"", "", "", "", "", "", "smtp.example.test", "me@example.test", _
            "proxy.example.test:8080", "s3cret", "alice", "CORP", "1", "0"}
        For i As Integer = 0 To gKeys.Length - 1
            Dim strVal As String = Nothing
            iniRead.GetValue(gKeys(i), strVal)
            Assert.Equal(strExpected(i), strVal)
        Next

        ' The bytes are read as UTF-8 text only so the Contains check can search them, and none of
        ' the entered values may appear in the encrypted file.
        Dim strBytes As String = Text.Encoding.UTF8.GetString(IO.File.ReadAllBytes(strPath))
        For Each strPlain As String In {"smtp.example", "me@", "proxy.example", "alice", "s3cret", "CORP", "SMTP"}
            Assert.DoesNotContain(strPlain, strBytes)
        Next
    End Sub

End Class
