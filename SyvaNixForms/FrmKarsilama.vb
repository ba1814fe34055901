''' <summary>The splash shown while the cashier logs in.</summary>
Public Class FrmKarsilama
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
