''' <summary>Day-end: today's sale and return totals, and the Z report on the ÖKC.</summary>
Public Class FrmGunSonuGiris
    Private ReadOnly bridge As IBridge
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)

    Public Sub New(ByVal fbridge As IBridge)
        InitializeComponent()
        bridge = fbridge
    End Sub

    Private Sub FrmGunSonuGiris_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' This covers every cashier, not just the signed-in one, from midnight on. It gives
            ' one total row per receipt type.
            Dim toplam As DataTable = Tablo("SELECT FISTIP, SUM(FISTUTAR) AS TUTAR FROM FIS WHERE FISTARIH >= @bugun GROUP BY FISTIP", "@bugun", Today)
            ' This sums the rows of one type. Sum over no rows gives 0, so a day without returns
            ' shows 0.00 instead of failing.
            Dim tutar = Function(tip As String) toplam.Rows.Cast(Of DataRow)().Where(Function(r) r("FISTIP").ToString() = tip).Sum(Function(r) CDec(r("TUTAR")))
            lblSatis.Text = "Satış: " & tutar("SATIŞ").ToString("N2")
            lblIade.Text = "İade: " & tutar("İADE").ToString("N2")
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnZRaporu_Click(sender As Object, e As EventArgs) Handles btnZRaporu.Click
        Try
            ' The Z number is the first parameter after the error code. Okc turns a nonzero code
            ' into an exception with the log line.
            lblSonuc.Text = "Z No: " & Okc(bridge, bridge.Printer.PrintZReport(1)).GetNextParam()
        Catch ex As Exception
            Msg.Mesaj("İŞLEM BAŞARISIZ: " & ex.Message, True)
        End Try
    End Sub
End Class
