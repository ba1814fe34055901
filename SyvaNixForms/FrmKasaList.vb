Public Class FrmKasaList

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
