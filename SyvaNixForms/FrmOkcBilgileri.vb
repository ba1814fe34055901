''' <summary>The ÖKC's fiscal number, address and port, the state of the link and the last command's log line.</summary>
Public Class FrmOkcBilgileri
    Private ReadOnly bridge As IBridge

    Public Sub New(ByVal fbridge As IBridge)
        InitializeComponent()
        bridge = fbridge
    End Sub

    Private Sub FrmOkcBilgileri_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblMaliNo.Text = "Mali No: " & If(bridge.Printer Is Nothing, Program.ParamCalId, bridge.Printer.FiscalRegisterNo)
        lblAdres.Text = "Adres: " & Program.ParamIp & ":" & Program.ParamPort
        lblBaglanti.Text = "Bağlantı: " & If(bridge.Connection IsNot Nothing AndAlso bridge.Connection.IsOpen, "Açık", "Kapalı")
        lblSonKomut.Text = "Son Komut: " & If(bridge.Printer Is Nothing, "", bridge.Printer.GetLastLog())
    End Sub
End Class
