Public Class FrmKullaniciInfo

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
