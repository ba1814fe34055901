''' <summary>The receipts, newest first, and the lines of the selected one.</summary>
Public Class FrmFisList
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmFisList_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The list is loaded once, newest first by FISTARIH. FISNO must be among the columns
            ' because the selection handler reads it.
            grid.DataSource = Tablo("SELECT FISNO, FISTARIH, FISTIP, FISODMKOD, FISTUTAR, FISKULKOD FROM FIS ORDER BY FISTARIH DESC")
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub grid_SelectionChanged(sender As Object, e As EventArgs) Handles grid.SelectionChanged
        Try
            ' No row is current when the list is empty, so there is nothing to look up.
            If grid.CurrentRow Is Nothing Then Return
            ' The lines are queried again on every selection change. The FISNO cell value goes in
            ' as a parameter, so the receipt number is never put into the SQL text.
            gridDetay.DataSource = Tablo("SELECT FDTSTKKOD, FDTSTKADI, FDTMIKTAR, FDTFIYAT, FDTTUTAR FROM FISDETAY WHERE FDTFISNO = @no", "@no", grid.CurrentRow.Cells("FISNO").Value)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
