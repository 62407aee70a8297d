Module modDalveRa
    ''' <summary>
    ''' These values index gKeys, so both lists must keep the same order. eNUMBER equals the key
    ''' count, 14.
    ''' </summary>
    Friend Enum eKEYS
        eFILEPATH
        eERRPATH
        eOUTPATH
        eOUTTYPE
        eFORMAT
        eVALONLY
        eSMTP
        eEMAIL
        ePROXY
        ePWORD
        eUNAME
        eDOMAIN
        eBYPASS
        eVIEW
        eNUMBER
    End Enum

    Friend gKeys() As String = _
        {"FILE_PATH", _
        "ERR_FOLDER_PATH", _
        "OUTPUT_FOLDER_PATH", _
        "OUTPUT_TYPE", _
        "FORMAT_TYPE", _
        "ONLY VALIDATE", _
        "SMTP", _
        "EMAIL", _
        "PROXY_ADDR", _
        "PASSWORD", _
        "USERNAME", _
        "DOMAIN", _
        "BYPASS_ON_LOCAL", _
        "VIEW_SETTINGS"}

    ''' <summary>
    ''' The key of the encrypted settings file.
    ''' </summary>
    Friend gstrEUSDEnc As String = "DalveRa-EUSD-2026"

    ''' <summary>
    ''' The text of the last message shown to the user.
    ''' </summary>
    Friend strMsg As String

    Public Sub Main()
        Try
            Dim frmMain As New DalveRa
            ' This blocks until the main window closes.
            frmMain.ShowDialog()
        Catch ex As Exception
            CALVEMEXError("", "")
        End Try
    End Sub

    ''' <summary>
    ''' Tells the user of the error just caught: inside a Catch, VB's Err object holds it.
    ''' strSource and strDetail, where given, stand before it.
    ''' </summary>
    Friend Sub CALVEMEXError(ByVal strSource As String, ByVal strDetail As String)
        strMsg = Trim(strSource & " " & strDetail & " Error " & Err.Number & ": " & Err.Description)
        MsgBox(strMsg, MsgBoxStyle.Critical, "JALROZO")
    End Sub

End Module
