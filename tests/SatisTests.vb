Imports SyvaNixForms

''' <summary>The sales screens: fast sale, quick-menu definitions, receipts and returns.</summary>
Public Class SatisTests
    ''' <summary>
    ''' Rows are read from satirlar in triples of stock code, quantity and price, so its length must
    ''' be a multiple of three. Each triple becomes one FISDETAY row, with the code also used as the
    ''' name and quantity × price as the amount. Then one sale header holding the sum is written.
    ''' For example, "B",2,3,"C",1,4 gives amounts 6 and 4 and a total of 10.
    ''' </summary>
    Private Shared Sub FisEkle(ByVal no As String, ByVal tarih As Date, ByVal ParamArray satirlar As Object())
        Dim toplam As Decimal = 0
        For i As Integer = 0 To satirlar.Length - 1 Step 3
            Sql("OBREDEX", "INSERT INTO FISDETAY (FDTFISNO, FDTSTKKOD, FDTSTKADI, FDTMIKTAR, FDTFIYAT, FDTTUTAR) VALUES (@no, @kod, @kod, @miktar, @fiyat, @tutar)",
                "@no", no, "@kod", satirlar(i), "@miktar", satirlar(i + 1), "@fiyat", satirlar(i + 2), "@tutar", CDec(satirlar(i + 1)) * CDec(satirlar(i + 2)))
            toplam += CDec(satirlar(i + 1)) * CDec(satirlar(i + 2))
        Next
        ' The header is inserted after the lines with a fixed customer '1', depot MERKEZ, cash
        ' payment and FISTRANSFER 0, so the screens see a receipt that is complete and not yet
        ' transferred.
        Sql("OBREDEX", "INSERT INTO FIS (FISNO, FISTARIH, FISTIP, FISKULKOD, FISDEPKOD, FISODMKOD, FISTUTAR, FISTRANSFER) VALUES (@no, @tarih, @tip, '1', 'MERKEZ', 'NAKIT', @tutar, 0)",
            "@no", no, "@tarih", tarih, "@tip", "SATIŞ", "@tutar", toplam)
    End Sub

    ''' <summary>
    ''' Fills the barcode box and invokes the form's private key handler with Enter through
    ''' reflection, just as pressing Enter in the box would.
    ''' </summary>
    Private Shared Sub Barkod(ByVal s As FrmHizliSatis, ByVal barkod As String)
        s.txtbarkod.Text = barkod
        Cagir(s, "txtbarkod_KeyDown", s.txtbarkod, New KeyEventArgs(Keys.Enter))
    End Sub

    <Fact>
    Public Sub HizliSatisBarkodVeHizliDugmeyleSatarKaydederVeYazdirir()
        Sql("OBREDEX", "INSERT INTO STOK (STKKOD, STKADI, STKBARKOD, STKFIYAT) VALUES ('HS1', 'Çay', '8690001', 2.5)")
        Sql("OBREDEX", "INSERT INTO STOK (STKKOD, STKADI, STKBARKOD, STKFIYAT) VALUES ('HS2', 'Simit', '8690002', 5)")
        Sql("OBREDEX", "INSERT INTO HIZLIMENU (HIZADI, HIZSTKKOD) VALUES ('Simit', 'HS2')")
        Menude(Sub(f, m)
                   Ekranda(Of FrmHizliSatis)(Sub() m.TileItem5.PerformItemClick(),
                       Sub(s)
                           For i As Integer = 1 To 3
                               Barkod(s, "8690001")
                           Next
                           ' An unknown barcode only raises a message box, which the watcher
                           ' closes while keeping its text in Mesajlar.
                           Barkod(s, "0000000")
                           Assert.Equal({"Ürün Bulunamadı: 0000000"}, Mesajlar)
                           s.pnlHizli.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Simit").PerformClick()
                           Assert.Equal(2, s.grid.Rows.Count)
                           Assert.Equal(3D, CDec(s.grid.Rows(0).Cells("FDTMIKTAR").Value))
                           ' 3 × 2.5 = 7.5 plus 1 × 5 = 12.5. The expected text is formatted with
                           ' N2 in the current culture, as the label is.
                           Assert.Equal("Toplam: " & 12.5D.ToString("N2"), s.lblToplam.Text)
                           ' Paying cash closes the receipt and clears the grid and the total.
                           s.pnlOdeme.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Nakit").PerformClick()
                           Assert.Equal(0, s.grid.Rows.Count)
                           Assert.Equal("Toplam: " & 0D.ToString("N2"), s.lblToplam.Text)
                           ' Paying on an empty receipt is refused, and that refusal becomes the
                           ' second recorded message.
                           s.pnlOdeme.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Nakit").PerformClick()
                           Assert.Equal("Fişte Ürün Yok ...", Mesajlar(1))
                       End Sub)
                   ' Checked after the sale screen closes: the login form's device log must show
                   ' that the receipt was closed.
                   Assert.Contains("FİŞ KAPATILDI", OkcLog(f))
               End Sub)
        ' The saved header is found through its HS1 detail line, and exactly one must exist.
        Dim fis As DataTable = Sql("OBREDEX", "SELECT * FROM FIS WHERE FISNO IN (SELECT FDTFISNO FROM FISDETAY WHERE FDTSTKKOD = 'HS1')")
        Assert.Equal(1, fis.Rows.Count)
        Assert.Equal({"SATIŞ", "1", "MERKEZ", "NAKIT"}, {fis.Rows(0)("FISTIP"), fis.Rows(0)("FISKULKOD"), fis.Rows(0)("FISDEPKOD"), fis.Rows(0)("FISODMKOD")})
        Assert.Equal(12.5D, CDec(fis.Rows(0)("FISTUTAR")))
        Assert.NotEmpty(fis.Rows(0)("FISOKCNO").ToString())
        Assert.Equal(Today, CDate(fis.Rows(0)("FISTARIH")).Date)
        Dim detay As DataTable = Sql("OBREDEX", "SELECT FDTSTKKOD, FDTMIKTAR, FDTTUTAR FROM FISDETAY WHERE FDTFISNO = @no ORDER BY FDTSTKKOD", "@no", fis.Rows(0)("FISNO"))
        ' Invariant formatting with fixed decimals compares the amounts whatever scale the columns
        ' store. For HS1, 3 × 2.50 = 7.50.
        Assert.Equal({"HS1", "3.000", "7.50", "HS2", "1.000", "5.00"}, detay.Rows.Cast(Of DataRow)().SelectMany(Function(r) {r(0).ToString(), CDec(r(1)).ToString("0.000", Globalization.CultureInfo.InvariantCulture), CDec(r(2)).ToString("0.00", Globalization.CultureInfo.InvariantCulture)}))
    End Sub

    <Fact>
    Public Sub HizliMenuTanimlariKaydedilirVeSatistaGorunur()
        ' An existing entry that the test deletes on the grid, to check that deletions are saved
        ' too.
        Sql("OBREDEX", "INSERT INTO HIZLIMENU (HIZADI, HIZSTKKOD) VALUES ('Eski', 'X1')")
        Menude(Sub(f, m)
                   Ekranda(Of FrmTanimHizliMenu)(Sub() m.TileItem8.PerformItemClick(),
                       Sub(t)
                           Dim dt As DataTable = DirectCast(t.grid.DataSource, DataTable)
                           dt.Rows.Cast(Of DataRow)().Single(Function(r) r("HIZADI").ToString() = "Eski").Delete()
                           ' The name goes into the grid's last, new row. After that edit the same
                           ' row is second to last, so the stock code is written at Count - 2.
                           Dim yaz = Sub(ad As String, kod As String)
                                         t.grid.Rows(t.grid.Rows.Count - 1).Cells(0).Value = ad
                                         t.grid.Rows(t.grid.Rows.Count - 2).Cells(1).Value = kod
                                     End Sub
                           yaz("Ayran", "X2")
                           ' The first save must succeed without any message.
                           t.btnKaydet.PerformClick()
                           Assert.Empty(Mesajlar)
                           yaz("Yeni", "X3")
                           yaz("Ayran", "X4")
                           t.btnKaydet.PerformClick()
                           Assert.Contains("UNIQUE constraint failed: HIZLIMENU.HIZADI", Mesajlar.Single())
                       End Sub)
                   ' Opens the sale screen through the menu's private click handler to see the new
                   ' quick button.
                   Ekranda(Of FrmHizliSatis)(Sub() Cagir(m, "AccordionControlElement2_Click", Nothing, EventArgs.Empty),
                       Sub(s) Assert.Contains("Ayran", s.pnlHizli.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
               End Sub)
        Dim hizli As DataTable = Sql("OBREDEX", "SELECT HIZSTKKOD FROM HIZLIMENU WHERE HIZADI IN ('Eski', 'Ayran', 'Yeni')")
        Assert.Equal({"X2"}, hizli.Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
    End Sub

    <Fact>
    Public Sub SatisFisleriEnYenisiUsteVeSecilininSatirlari()
        ' One receipt dated a year back and one a year ahead, so the newest-first order can be
        ' checked at both ends of the list whatever other rows exist.
        FisEkle("FL-ESKI", Now.AddYears(-1), "A", 1D, 1D)
        FisEkle("FL-YENI", Now.AddYears(1), "B", 2D, 3D, "C", 1D, 4D)
        Menude(Sub(f, m)
                   Ekranda(Of FrmFisList)(Sub() m.TileItem3.PerformItemClick(),
                       Sub(l)
                           Assert.Equal("FL-YENI", l.grid.Rows(0).Cells("FISNO").Value)
                           Assert.Equal("FL-ESKI", l.grid.Rows(l.grid.Rows.Count - 1).Cells("FISNO").Value)
                           ' 2 × 3 + 1 × 4 = 10.
                           Assert.Equal(10D, CDec(l.grid.Rows(0).Cells("FISTUTAR").Value))
                           ' Selecting a row loads its lines into gridDetay, and FL-YENI has two.
                           l.grid.CurrentCell = l.grid.Rows(0).Cells(0)
                           Assert.Equal(2, l.gridDetay.Rows.Count)
                       End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub IadeBilinenFisinSatirlariniIadeOlarakKaydeder()
        FisEkle("IA-1", Now, "D", 2D, 1.5D, "E", 1D, 7D)
        Menude(Sub(f, m)
                   Ekranda(Of FrmIadeFatura)(Sub() m.TileItem2.PerformItemClick(),
                       Sub(i)
                           ' An unknown number gives "not found". Saving with nothing loaded then
                           ' gives the precondition message, so these are Mesajlar 0 and 1.
                           i.txtFisNo.Text = "YOK-1"
                           i.btnGetir.PerformClick()
                           i.btnKaydet.PerformClick()
                           i.txtFisNo.Text = "IA-1"
                           i.btnGetir.PerformClick()
                           Assert.Equal(2, i.grid.Rows.Count)
                           i.btnKaydet.PerformClick()
                       End Sub)
               End Sub)
        Assert.Equal("Fiş Bulunamadı: YOK-1", Mesajlar(0))
        Assert.Equal("Önce İade Edilecek Fişi Getiriniz ...", Mesajlar(1))
        ' "İade Fişi Kaydedildi: " is 22 characters long, so Substring(22) yields the new receipt
        ' number, starting with "MERKEZ-".
        Assert.StartsWith("İade Fişi Kaydedildi: MERKEZ-", Mesajlar(2))
        Dim iade As DataTable = Sql("OBREDEX", "SELECT FISTUTAR, FISODMKOD, (SELECT COUNT(*) FROM FISDETAY WHERE FDTFISNO = FISNO) AS SATIR FROM FIS WHERE FISNO = @no AND FISTIP = @tip", "@no", Mesajlar(2).Substring(22), "@tip", "İADE")
        ' The return copies both lines: 2 × 1.5 + 1 × 7 = 10, paid in cash.
        Assert.Equal(10D, CDec(iade.Rows(0)("FISTUTAR")))
        Assert.Equal("NAKIT", iade.Rows(0)("FISODMKOD"))
        Assert.Equal(2L, CLng(iade.Rows(0)("SATIR")))
    End Sub
End Class
