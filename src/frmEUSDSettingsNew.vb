''' <summary>
''' A settings dialog for mail, proxy, login, domain and two on/off flags, all kept in the
''' clsHandleIni object that the caller must assign to Ini before showing it. On load it reads each
''' key from that object, and OK writes every control back, saves, then closes. Both handlers pass
''' any exception to CALVEMEXError.
''' </summary>
Public Class frmEUSDSettingsNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Neither handler checks this for Nothing, so a missing Ini ends in CALVEMEXError.
    ''' </summary>
    Private lIni As clsHandleIni

    Public Property Ini() As clsHandleIni
        Get
            Return lIni
        End Get
        Set(ByVal value As clsHandleIni)
            lIni = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK1.Click
        Try

            ' Only a non-empty address without "@" is rejected: "" passes, so email can be left
            ' unused, while "user.example" is refused and focus returns to the box.
            If txtEmailAddr.Text <> "" And txtEmailAddr.Text.IndexOf("@") = -1 Then
                strMsg = "You need to enter a valid email address if you wish to use one."
                MsgBox(strMsg, MsgBoxStyle.Information, "JALROZO")
                txtEmailAddr.Focus()
                Return
            End If

            lIni.SetValue(gKeys(eKEYS.eSMTP), txtSMTP.Text)
            lIni.SetValue(gKeys(eKEYS.eEMAIL), txtEmailAddr.Text)
            lIni.SetValue(gKeys(eKEYS.ePROXY), txtProxy.Text)
            lIni.SetValue(gKeys(eKEYS.eUNAME), txtUserName.Text)
            lIni.SetValue(gKeys(eKEYS.ePWORD), txtPassword.Text)

            lIni.SetValue(gKeys(eKEYS.eDOMAIN), txtDomain.Text)

            ' Check boxes are stored as "1" or "0".
            lIni.SetValue(gKeys(eKEYS.eBYPASS), IIf(chkBypass.Checked = True, "1", "0"))

            lIni.SetValue(gKeys(eKEYS.eVIEW), IIf(chkView.Checked = True, "1", "0"))

            ' Save runs once, after every SetValue, and the form closes only if it succeeded.
            lIni.Save()

            Me.Close()


        Catch ex As Exception
            CALVEMEXError("", "")
        End Try
    End Sub

    Private Sub frmEUSDSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' The stored file is loaded before any GetValue so the keys reflect it.
            lIni.Load()
            lIni.GetValue(gKeys(eKEYS.eSMTP), txtSMTP.Text)
            lIni.GetValue(gKeys(eKEYS.eEMAIL), txtEmailAddr.Text)
            lIni.GetValue(gKeys(eKEYS.ePROXY), txtProxy.Text)
            lIni.GetValue(gKeys(eKEYS.eUNAME), txtUserName.Text)
            lIni.GetValue(gKeys(eKEYS.ePWORD), txtPassword.Text)
            lIni.GetValue(gKeys(eKEYS.eDOMAIN), txtDomain.Text)

            Dim strBypass, strView As String

            lIni.GetValue(gKeys(eKEYS.eBYPASS), strBypass)
            ' Cleared first so a missing, empty or "0" value leaves the box unchecked; only "1"
            ' checks it.
            chkBypass.Checked = False
            If strBypass = "1" Then chkBypass.Checked = True

            lIni.GetValue(gKeys(eKEYS.eVIEW), strView)
            chkView.Checked = False
            If strView = "1" Then chkView.Checked = True

        Catch ex As Exception
            CALVEMEXError("", "")
        End Try
    End Sub

End Class
