Public Class FrmKasaHarList

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
