''' <summary>The products.</summary>
Public Class FrmStkList
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmStkList_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The list is loaded once on Load, sorted by product code.
            grid.DataSource = Tablo("SELECT STKKOD, STKADI, STKBARKOD, STKFIYAT FROM STOK ORDER BY STKKOD")
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
