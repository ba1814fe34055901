Public Class FrmHizliSatis

    Public Sub yenifis()
    End Sub

    Public Sub New(ByVal fbridge As IBridge)
        InitializeComponent()
    End Sub
End Class
