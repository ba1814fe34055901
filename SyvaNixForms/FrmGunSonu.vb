''' <summary>Till hand-over: the signed-in cashier's totals for today per payment type, printed as the X report.</summary>
Public Class FrmGunSonu
    Private ReadOnly bridge As IBridge
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)

    Public Sub New(ByVal fbridge As IBridge)
        InitializeComponent()
        ' The bridge is kept only to send the X report command and to pass it to Okc.
        bridge = fbridge
    End Sub

    Private Sub FrmGunSonu_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Return receipts count negatively, so each payment type shows its net amount for this
            ' cashier since midnight. For example, a 100 sale and a 30 return on one type give 70.
            grid.DataSource = Tablo("SELECT FISODMKOD, SUM(CASE WHEN FISTIP = @iade THEN -FISTUTAR ELSE FISTUTAR END) AS TUTAR FROM FIS WHERE FISKULKOD = @kul AND FISTARIH >= @bugun GROUP BY FISODMKOD ORDER BY FISODMKOD",
                                    "@iade", "İADE", "@kul", Program.KULKOD, "@bugun", Today)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnXRaporu_Click(sender As Object, e As EventArgs) Handles btnXRaporu.Click
        Try
            ' Okc throws with the device's log line when the error code is nonzero. Otherwise, the
            ' first parameter after the code is shown as the X number.
            lblSonuc.Text = "X No: " & Okc(bridge, bridge.Printer.PrintXReport(1)).GetNextParam()
        Catch ex As Exception
            ' A device failure shows its text as a plain message rather than through Msg.Hata.
            Msg.Mesaj("İŞLEM BAŞARISIZ: " & ex.Message, True)
        End Try
    End Sub
End Class
