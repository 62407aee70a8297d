Imports Xunit

''' <summary>
''' The rules of the settings store that the settings job rests on.
''' </summary>
Public Class IniTests

    Friend Shared Function TempPath() As String
        ' A fresh GUID in the 32-digit, no-hyphen "N" format gives each test its own file in the
        ' temp folder.
        Return IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".ini")
    End Function

    ' The settings file as plain text, through the program's own cipher.
    Private Shared Function ReadPlain(ByVal strPath As String) As String
        Dim strPlain As String = strPath & ".plain"
        ' Decrypts into a ".plain" copy beside the settings file, with overwrite on so repeated
        ' reads reuse that name.
        Call New clsEncDecVBNet(strPath, strPlain, True, gstrEUSDEnc).Decrypt()
        Return IO.File.ReadAllText(strPlain)
    End Function

    Private Shared Sub WritePlain(ByVal strPath As String, ByVal strText As String)
        Dim strPlain As String = strPath & ".plain"
        IO.File.WriteAllText(strPlain, strText)
        ' Encrypts hand-written text into the settings path, so a test can start the store from a
        ' file of its choosing.
        Call New clsEncDecVBNet(strPlain, strPath, True, gstrEUSDEnc).Encrypt()
    End Sub

    <Fact>
    Public Sub MissingFileStartsEmptyAndIsWrittenWithHeader()
        Dim strPath As String = TempPath()
        ' The file does not exist yet, so the store is expected to read every key as empty and to
        ' create the file.
        Dim ini As New clsHandleIni(strPath, New ArrayList(gKeys), "DalveRa settings", True)

        For Each strKey As String In gKeys
            Dim strVal As String = Nothing
            ini.GetValue(strKey, strVal)
            Assert.Equal("", strVal)
        Next
        Dim strNL As String = Environment.NewLine
        ' String.Join puts "=" and a newline between keys, and the trailing "=" closes the last
        ' one; for header h and keys A and B the file is "#h", "A=", "B=", each on its own line.
        Assert.Equal("#DalveRa settings" & strNL & String.Join("=" & strNL, gKeys) & "=" & strNL, _
            ReadPlain(strPath))
        ' No ".tmp" file may be left beside the settings file after the write.
        Assert.False(IO.File.Exists(strPath & ".tmp"))
    End Sub

    <Fact>
    Public Sub ValueStopsAtSecondEqualsAndUnknownKeysAreIgnored()
        Dim strPath As String = TempPath()
        WritePlain(strPath, "#h" & vbCrLf & "A=b=c" & vbCrLf)
        Dim ini As New clsHandleIni(strPath, New ArrayList({"A"}), "h", True)

        Dim strVal As String = Nothing
        ini.GetValue("A", strVal)
        ' From "A=b=c" only the text between the first and second equals signs, "b", is expected.
        Assert.Equal("b", strVal)

        ini.SetValue("NOT_A_KEY", "x")
        strVal = "kept"
        ini.GetValue("NOT_A_KEY", strVal)
        ' GetValue leaves the ByRef variable untouched for a key outside the list, so it still
        ' reads "kept".
        Assert.Equal("kept", strVal)
        ' Save returns False when it succeeds, and the unknown key is not written.
        Assert.False(ini.Save())
        Assert.DoesNotContain("NOT_A_KEY", ReadPlain(strPath))
    End Sub

    <Fact>
    Public Sub LastErrorTellsAnEmptyListAndAFileWithNoValues()
        Dim ini As New clsHandleIni(TempPath(), New ArrayList, "h", True)
        Assert.True(ini.Save())
        ' With no keys, Save returns True and names the problem in LastError.
        Assert.Equal("Empty list", ini.LastError)

        Dim strPath As String = TempPath()
        ini = New clsHandleIni(strPath, New ArrayList(gKeys), "h", True)
        ' The file is written after the constructor, so Load re-reads a file that holds only a
        ' comment line.
        WritePlain(strPath, "#only a comment" & vbCrLf)
        Assert.True(ini.Load())
        Assert.Equal("No values found", ini.LastError)
    End Sub

    <Fact>
    Public Sub LoadSkipsLinesWithoutPairKeepsTheLastRepeatAndStoresKeysTheFileLacks()
        Dim strPath As String = TempPath()
        ' The file holds one line without "=" and two values for A.
        WritePlain(strPath, "#h" & vbCrLf & "A=1" & vbCrLf & "no pair" & vbCrLf & "A=2" & vbCrLf)
        Dim ini As New clsHandleIni(strPath, New ArrayList({"A", "B"}), "h", True)

        Dim strVal As String = Nothing
        ini.GetValue("A", strVal)
        ' The later A line wins.
        Assert.Equal("2", strVal)

        ini.SetValue("B", "x")
        Assert.False(ini.Save())
        Dim strNL As String = Environment.NewLine
        ' B is absent from the file but in the key list, so it is added after A in list order, and
        ' the line without a pair is dropped.
        Assert.Equal("#h" & strNL & "A=2" & strNL & "B=x" & strNL, ReadPlain(strPath))
    End Sub

    <Fact>
    Public Sub SaveWithoutEncryptionReplacesThePlainFile()
        Dim strPath As String = TempPath()
        ' False turns encryption off, so the file is read back directly as plain text.
        Dim ini As New clsHandleIni(strPath, New ArrayList({"A"}), "h", False)

        ini.SetValue("A", "1")
        Assert.False(ini.Save())
        Dim strNL As String = Environment.NewLine
        Assert.Equal("#h" & strNL & "A=1" & strNL, IO.File.ReadAllText(strPath))
        Assert.False(IO.File.Exists(strPath & ".tmp"))
    End Sub

End Class
