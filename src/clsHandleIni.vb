''' <summary>
''' Keeps a fixed set of key=value settings in a Hashtable and stores them in a file that may be
''' encrypted. All file work goes through a temporary copy, named by adding ".tmp" to the path.
''' Decrypt turns the settings file into that copy and removes the original, the reader or writer
''' then works on the copy, and Encrypt turns the copy back into the settings file and deletes it.
''' Construction seeds each listed key with an empty value, then runs Load and then Save. Load,
''' Save, GetValue and SetValue return True when they fail, and most failures set the code that
''' LastError reports.
''' </summary>
Public Class clsHandleIni
    ''' <summary>
    ''' Holds the current value of each key. Load also adds keys found only in the file, but Save
    ''' writes just the keys in lListKeys, so those extra keys are dropped on the next save.
    ''' </summary>
    Private lHashVals As Hashtable
    Private lbooEncrypt As Boolean
    Private lstrHeader As String
    Private lstrPathTemp As String
    Private lstrPath As String
    ''' <summary>
    ''' Fixes which keys exist and the order in which Save writes them.
    ''' </summary>
    Private lListKeys As ArrayList
    Private lStrmRdr As IO.StreamReader
    Private lStrmWrtr As IO.StreamWriter

    Private lERR As eERRORS
    Private Enum eERRORS
        eBAD_PATH
        eEMPTY_LIST
        eCOUNT_COMPARE
        eNO_VALS
        eNUMBER
    End Enum

    ''' <summary>
    ''' Indexed by eERRORS, so the entries must stay in the enum's order; eNUMBER maps to the
    ''' generic "ERROR" text.
    ''' </summary>
    Private lstrErrors() As String = _
        {"Bad ini file path", _
        "Empty list", _
        "Key count does not match value count", _
        "No values found", _
        "ERROR"}

    Public ReadOnly Property LastError() As String
        Get
            Return lstrErrors(lERR)
        End Get
    End Property

    Public Sub New(ByVal strPath As String, _
        ByVal listKeys As ArrayList, _
        ByVal strHeader As String, _
        ByVal booEncrypt As Boolean)

        ' For example, "settings.ini" gives "settings.ini.tmp". Decrypt, Load, Save and Encrypt
        ' all share this one copy.
        lstrPathTemp = strPath & ".tmp"
        lstrPath = strPath
        lListKeys = listKeys
        lstrHeader = strHeader
        lbooEncrypt = booEncrypt

        'First load our memory hash table
        'with blank values.
        lHashVals = New Hashtable
        LoadHashTable()

        'Then load our file
        Load()

        'Lastly, save our file and ensure
        'encryption is performed
        Save()
    End Sub

    ''' <summary>
    ''' Returns False when it finishes or when there is no key list. It never clears keys already in
    ''' the table, so callers replace lHashVals before calling it.
    ''' </summary>
    Private Function LoadHashTable() As Boolean
        Try
            If (lListKeys Is Nothing) Then Return False

            Dim strKey As String
            For Each strKey In lListKeys
                lHashVals(strKey) = ""
            Next
        Catch ex As Exception
            lERR = eERRORS.eNUMBER
            CALVEMEXError("", "")
            Return True
        End Try
    End Function

    ''' <summary>
    ''' For a key not in the table, strVal keeps whatever the caller passed in, and the result is
    ''' still False.
    ''' </summary>
    Public Function GetValue(ByVal strKey As String, _
        ByRef strVal As String) As Boolean

        Try
            If (lHashVals Is Nothing) Then Return False
            If lHashVals.ContainsKey(strKey) Then
                strVal = lHashVals(strKey)
            End If
        Catch ex As Exception
            lERR = eERRORS.eNUMBER
            CALVEMEXError("", "")
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Only keys already in the table change, and a new key is ignored. The change stays in memory
    ''' until Save runs.
    ''' </summary>
    Public Function SetValue(ByVal strKey As String, _
        ByVal strVal As String) As Boolean

        Try
            If (lHashVals Is Nothing) Then Return False
            If lHashVals.ContainsKey(strKey) Then
                lHashVals(strKey) = strVal
            End If
        Catch ex As Exception
            lERR = eERRORS.eNUMBER
            CALVEMEXError("", "")
            Return True
        End Try
    End Function

    Public Function Save() As Boolean
        Dim strKey As String
        Dim strLine As String

        Try
            If (lstrPathTemp Is Nothing) Or (lstrPathTemp = "") Then
                lERR = eERRORS.eBAD_PATH
                Return True
            End If

            ' If lListKeys is Nothing, reading Count throws, and the Catch records eNUMBER.
            If lListKeys.Count < 1 Then
                lERR = eERRORS.eEMPTY_LIST
                Return True
            End If

            If (IO.File.Exists(lstrPathTemp)) Then IO.File.Delete(lstrPathTemp)

            lStrmWrtr = Nothing
            lStrmWrtr = New IO.StreamWriter(lstrPathTemp)
            ' The header line starts with "#", which Load skips as a comment.
            lStrmWrtr.WriteLine("#" & lstrHeader)

            For Each strKey In lListKeys
                ' A key with no value is written as "KEY=", which Load reads back as an empty
                ' value.
                strLine = strKey & "=" & lHashVals(strKey)
                lStrmWrtr.WriteLine(strLine)
            Next
        Catch ex As Exception
            lERR = eERRORS.eNUMBER
            CALVEMEXError("", "")
            Return True
        Finally
            ' The writer must be closed before Encrypt copies or deletes the temp copy.
            If Not (lStrmWrtr Is Nothing) Then lStrmWrtr.Close()
            ' This runs on every exit, so the temp copy is turned back into the settings file, and
            ' Save reports it when that fails.
            If Encrypt() Then Save = True
        End Try
    End Function

    Public Function Load() As Boolean
        Dim strArr() As String
        Dim strLine As String
        Dim intVals As Integer

        Try
            ' When there is no settings file, the table keeps the values it already holds and
            ' False is returned.
            If Not IO.File.Exists(lstrPath) Then Return False

            ' Decrypt deletes the settings file once the copy exists, and the Encrypt in the
            ' Finally block is what recreates it.
            Call Decrypt()

            ' The table is seeded anew, so keys absent from the file keep an empty value.
            lHashVals = New Hashtable
            LoadHashTable()
            lStrmRdr = Nothing
            lStrmRdr = New IO.StreamReader(lstrPathTemp)
            Do
                strLine = lStrmRdr.ReadLine
                If strLine Is Nothing Then Exit Do

                'Disregard blank lines and comments
                If ((strLine <> Nothing) And _
                    (strLine <> "") AndAlso _
                    (strLine(0) <> "#")) Then

                    ' Split cuts at every "=", and only the first two parts are used. For example,
                    ' "SMTP=a=b" stores "a" for SMTP.
                    strArr = strLine.Split("=")
                    'Disregard any lines without a key
                    'value pair control statement
                    If ((strArr(0) <> Nothing) And _
                        (strArr(0) <> "") AndAlso _
                        (strArr.Length > 1)) Then

                        ' A repeated key keeps its last value.
                        lHashVals(strArr(0)) = strArr(1)
                        ' Counts the pairs read, including repeats. A file holding only the header
                        ' line therefore gives eNO_VALS.
                        intVals += 1
                    End If
                End If
            Loop

            If intVals < 1 Then
                lERR = eERRORS.eNO_VALS
                Return True
            End If
        Catch ex As Exception
            lERR = eERRORS.eNUMBER
            CALVEMEXError("", "")
            Return True
        Finally
            If Not (lStrmRdr Is Nothing) Then lStrmRdr.Close()
            Call Encrypt()
        End Try
    End Function

    ''' <summary>
    ''' Writes the copy back to the settings path, either encrypted or as a plain copy, and then
    ''' deletes the copy. It returns False after that or when no copy exists, and if an exception is
    ''' thrown first the copy stays on disk.
    ''' </summary>
    Private Function Encrypt() As Boolean
        Dim clsEncrypt As clsEncDecVBNet

        Try
            If Not IO.File.Exists(lstrPathTemp) Then Return False

            If lbooEncrypt Then
                clsEncrypt = New clsEncDecVBNet( _
                    lstrPathTemp, _
                    lstrPath, _
                    True, _
                    gstrEUSDEnc)

                clsEncrypt.Encrypt()
            Else
                IO.File.Copy(lstrPathTemp, lstrPath, True)
            End If
            
            IO.File.Delete(lstrPathTemp)
        Catch ex As Exception
            lERR = eERRORS.eNUMBER
            CALVEMEXError("", "")
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Works in the opposite direction to Encrypt: it makes the temp copy from the settings file
    ''' and then deletes the settings file, so until Encrypt runs the settings exist only in the
    ''' copy.
    ''' </summary>
    Private Function Decrypt() As Boolean
        Dim clsEncrypt As clsEncDecVBNet

        Try
            If Not IO.File.Exists(lstrPath) Then Return False

            If lbooEncrypt Then
                clsEncrypt = New clsEncDecVBNet( _
                    lstrPath, _
                    lstrPathTemp, _
                    True, _
                    gstrEUSDEnc)

                clsEncrypt.Decrypt()
            Else
                IO.File.Copy(lstrPath, lstrPathTemp, True)
            End If

            IO.File.Delete(lstrPath)
        Catch ex As Exception
            lERR = eERRORS.eNUMBER
            CALVEMEXError("", "")
            Return True
        End Try
    End Function

End Class
