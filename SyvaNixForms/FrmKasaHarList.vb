''' <summary>The cash movements, newest first.</summary>
Public Class FrmKasaHarList
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmKasaHarList_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Newest first. Each row has either a target box or a customer, because FrmKasaHar
            ' stores NULL in the unused column.
            grid.DataSource = Tablo("SELECT KHRTARIH, KHRTIP, KHRKASKOD, KHRHEDEFKASKOD, KHRCARKOD, KHRTUTAR, KHRACIKLAMA FROM KASAHAR ORDER BY KHRTARIH DESC")
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
