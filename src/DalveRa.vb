''' <summary>
''' The main window. It holds the program's settings store and opens the settings dialog.
''' </summary>
Public Class DalveRa
    Inherits System.Windows.Forms.Form

    Private lIni As clsHandleIni

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub DalveRa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lIni = New clsHandleIni( _
            IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "DalveRa.ini"), _
            New ArrayList(gKeys), _
            "DalveRa settings", _
            True)
    End Sub

    Private Sub cmdSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSettings.Click
        Dim frmSettings As New frmEUSDSettingsNew

        frmSettings.Ini = lIni
        frmSettings.ShowDialog(Me)
        frmSettings.Dispose()
    End Sub

End Class
