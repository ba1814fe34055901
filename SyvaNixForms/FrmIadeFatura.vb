''' <summary>A return: the lines of a sale receipt, saved again as a receipt of type İADE.</summary>
Public Class FrmIadeFatura
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)
    ''' <summary>
    ''' The payment code of the fetched sale, kept from btnGetir for the return receipt. It is an
    ''' Object so a NULL code passes straight through.
    ''' </summary>
    Private odmkod As Object

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnGetir_Click(sender As Object, e As EventArgs) Handles btnGetir.Click
        Try
            ' The grid is cleared first, so a failed lookup leaves nothing that btnKaydet could
            ' save.
            grid.DataSource = Nothing
            ' Only SATIŞ receipts are found, so a return's number cannot be returned again.
            Dim fis As DataTable = Tablo("SELECT FISODMKOD FROM FIS WHERE FISNO = @no AND FISTIP = @tip", "@no", txtFisNo.Text.Trim(), "@tip", "SATIŞ")
            If fis.Rows.Count = 0 Then
                Msg.Mesaj("Fiş Bulunamadı: " & txtFisNo.Text.Trim(), True)
                Return
            End If
            odmkod = fis.Rows(0)("FISODMKOD")
            ' The selected columns match FISDETAY minus FDTFISNO, which is the shape FisKaydet
            ' inserts by name.
            grid.DataSource = Tablo("SELECT FDTSTKKOD, FDTSTKADI, FDTMIKTAR, FDTFIYAT, FDTTUTAR FROM FISDETAY WHERE FDTFISNO = @no", "@no", txtFisNo.Text.Trim())
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKaydet_Click(sender As Object, e As EventArgs) Handles btnKaydet.Click
        Try
            ' This is Nothing until a receipt has been fetched, and again after a save.
            Dim satirlar As DataTable = TryCast(grid.DataSource, DataTable)
            If satirlar Is Nothing OrElse satirlar.Rows.Count = 0 Then
                Msg.Mesaj("Önce İade Edilecek Fişi Getiriniz ...", True)
                Return
            End If
            ' The same positive quantities and amounts are saved under type İADE, with no ÖKC
            ' number. The day-end screens treat the type as the sign.
            Msg.Mesaj("İade Fişi Kaydedildi: " & FisKaydet("İADE", odmkod, "", satirlar), False)
            ' Unbinding makes a second click ask for a fetch instead of saving the same return
            ' twice.
            grid.DataSource = Nothing
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
