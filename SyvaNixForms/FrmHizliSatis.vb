''' <summary>
''' Fast sale: a barcode (Enter) or a quick-menu button adds a product to the receipt; a payment-type
''' button prints the receipt on the ÖKC, when one is paired, and saves it.
''' </summary>
Public Class FrmHizliSatis
    ''' <summary>
    ''' When Printer is Nothing, no ÖKC is paired. Sales are then saved without printing and with an
    ''' empty ÖKC number.
    ''' </summary>
    Private ReadOnly bridge As IBridge
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)
    ''' <summary>
    ''' The receipt in memory, one row per product code. Its column names are FISDETAY's (except
    ''' FDTFISNO) because FisKaydet inserts the rows by column name through Ekle.
    ''' </summary>
    Private ReadOnly satirlar As New DataTable

    Public Sub New(ByVal fbridge As IBridge)
        InitializeComponent()
        bridge = fbridge
        satirlar.Columns.Add("FDTSTKKOD")
        satirlar.Columns.Add("FDTSTKADI")
        ' The amounts are typed Decimal so that Toplam and FisKaydet's Compute sum them as
        ' numbers.
        For Each ad As String In {"FDTMIKTAR", "FDTFIYAT", "FDTTUTAR"}
            satirlar.Columns.Add(ad, GetType(Decimal))
        Next
        grid.DataSource = satirlar
    End Sub

    ''' <summary>Starts an empty receipt.</summary>
    Public Sub yenifis()
        ' The rows are cleared instead of replacing the table, so the grid binding made in the
        ' constructor stays valid.
        satirlar.Rows.Clear()
        lblToplam.Text = "Toplam: " & 0D.ToString("N2")
    End Sub

    Private Function Toplam() As Decimal
        ' The total of all line amounts, 0 for an empty receipt. It feeds both the on-screen total
        ' and the payment sent to the ÖKC.
        Return satirlar.Rows.Cast(Of DataRow)().Sum(Function(r) CDec(r("FDTTUTAR")))
    End Function

    Private Function Dugme(ByVal text As String, ByVal islem As Action) As DevExpress.XtraEditors.SimpleButton
        Dim b As New DevExpress.XtraEditors.SimpleButton With {.Text = text, .Size = New Size(140, 56)}
        ' The handler drops sender and args and just runs the given action.
        AddHandler b.Click, Sub() islem()
        Return b
    End Function

    Private Sub FrmHizliSatis_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            For Each r As DataRow In Tablo("SELECT HIZADI, HIZSTKKOD FROM HIZLIMENU ORDER BY HIZADI").Rows
                ' Declared inside the loop, so each button's lambda keeps its own product code.
                Dim kod As String = r("HIZSTKKOD").ToString()
                pnlHizli.Controls.Add(Dugme(r("HIZADI").ToString(), Sub() UrunEkle("STKKOD", kod)))
            Next
            For Each r As DataRow In Tablo("SELECT ODMKOD, ODMADI, ODMOKCTIP FROM ODEMTIP ORDER BY ODMKOD").Rows
                Dim kod As String = r("ODMKOD").ToString()
                ' A NULL ODMOKCTIP is sent to the device as payment type 1.
                Dim okcTip As Integer = If(IsDBNull(r("ODMOKCTIP")), 1, CInt(r("ODMOKCTIP")))
                pnlOdeme.Controls.Add(Dugme(r("ODMADI").ToString(), Sub() Satis(kod, okcTip)))
            Next
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtbarkod_KeyDown(sender As Object, e As KeyEventArgs) Handles txtbarkod.KeyDown
        ' Only Enter with a non-blank barcode acts. Other keys pass through to the text box.
        If e.KeyCode <> Keys.Enter OrElse txtbarkod.Text.Trim() = "" Then Return
        UrunEkle("STKBARKOD", txtbarkod.Text.Trim())
        ' The box is cleared whether or not the product was found, because UrunEkle handles its
        ' own errors.
        txtbarkod.Text = ""
    End Sub

    ''' <summary>Adds one of the product whose alan (STKKOD or STKBARKOD) is deger; a second one raises the quantity.</summary>
    Private Sub UrunEkle(ByVal alan As String, ByVal deger As String)
        Try
            ' alan becomes part of the SQL text as a column name, so it must be a STOK column
            ' (callers pass STKKOD or STKBARKOD). deger goes in as a parameter.
            Dim stok As DataTable = Tablo("SELECT STKKOD, STKADI, STKFIYAT FROM STOK WHERE " & alan & " = @deger", "@deger", deger)
            If stok.Rows.Count = 0 Then
                Msg.Mesaj("Ürün Bulunamadı: " & deger, True)
                Return
            End If
            Dim kod As String = stok.Rows(0)("STKKOD").ToString()
            ' Lines are matched by product code, so a barcode scan and a menu button for the same
            ' product share one line.
            Dim satir As DataRow = satirlar.Rows.Cast(Of DataRow)().FirstOrDefault(Function(r) r("FDTSTKKOD").ToString() = kod)
            ' A new line starts at quantity 0 and amount 0 with STOK's price. The next two
            ' statements raise it to quantity 1.
            If satir Is Nothing Then satir = satirlar.Rows.Add(kod, stok.Rows(0)("STKADI"), 0D, stok.Rows(0)("STKFIYAT"), 0D)
            satir("FDTMIKTAR") = CDec(satir("FDTMIKTAR")) + 1
            ' The amount is recomputed from quantity and price. For example, a third scan of a
            ' 12.50 product gives quantity 3 and amount 37.50.
            satir("FDTTUTAR") = CDec(satir("FDTMIKTAR")) * CDec(satir("FDTFIYAT"))
            lblToplam.Text = "Toplam: " & Toplam().ToString("N2")
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>Completes the sale with this payment type; a receipt with no lines is not completed.</summary>
    Private Sub Satis(ByVal odmkod As String, ByVal okcTip As Integer)
        ' An empty receipt stops here, before any command reaches the device.
        If satirlar.Rows.Count = 0 Then
            Msg.Mesaj("Fişte Ürün Yok ...", True)
            Return
        End If
        Try
            Dim okcNo As String = ""
            If bridge.Printer IsNot Nothing Then
                For Each r As DataRow In satirlar.Rows
                    ' Any device error throws out of the loop. Lines already sent stay sent, but
                    ' nothing is saved and the receipt stays on screen.
                    Okc(bridge, bridge.Printer.PrintItem(r("FDTSTKADI").ToString(), CDec(r("FDTMIKTAR")), CDec(r("FDTFIYAT"))))
                Next
                Okc(bridge, bridge.Printer.PrintPayment(okcTip, Toplam()))
                ' The ÖKC receipt number is the first parameter of the close answer.
                okcNo = Okc(bridge, bridge.Printer.CloseReceipt()).GetNextParam()
            End If
            ' The receipt is saved only after the device (if any) closed it. FisKaydet derives
            ' FISTUTAR from the line amounts.
            FisKaydet("SATIŞ", odmkod, okcNo, satirlar)
            ' The screen is cleared only after a successful save.
            yenifis()
        Catch ex As Exception
            Msg.Mesaj("İŞLEM BAŞARISIZ: " & ex.Message, True)
        End Try
    End Sub
End Class
