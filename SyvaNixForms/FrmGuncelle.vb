Public Class FrmGuncelle

    Public Sub New(ByVal con As SqlConnection, ByVal con2 As SqlConnection, ByVal master As String, ByVal anaObredexName As String)
        InitializeComponent()
    End Sub
End Class
