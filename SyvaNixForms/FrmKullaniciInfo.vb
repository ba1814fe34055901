''' <summary>The signed-in cashier.</summary>
Public Class FrmKullaniciInfo
    Public Sub New()
        InitializeComponent()
        ' These values are read from Program's shared fields once, when the form is built, so
        ' later changes show only after reopening.
        lblKod.Text = "Kasiyer Kodu: " & Program.KULKOD
        lblAdi.Text = "Adı: " & Program.KULADI
        lblDepartman.Text = "Departman: " & Program.KULDEPARTMAN
        lblSevNo.Text = "Seviye No: " & Program.KULSEVNO
        lblDepo.Text = "Depo: " & Program.ParamDepkod
    End Sub
End Class
