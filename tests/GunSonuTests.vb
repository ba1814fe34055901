Imports SyvaNixForms

''' <summary>Day-end, profile, definitions and data exchange screens.</summary>
Public Class GunSonuTests
    ''' <summary>
    ''' Inserts a receipt into the local OBREDEX catalog for depot MERKEZ with FISTRANSFER 0, so it
    ''' also counts as not yet sent.
    ''' </summary>
    Private Shared Sub Fis(ByVal no As String, ByVal tarih As Date, ByVal tip As String, ByVal kul As String, ByVal odm As String, ByVal tutar As Decimal)
        Sql("OBREDEX", "INSERT INTO FIS (FISNO, FISTARIH, FISTIP, FISKULKOD, FISDEPKOD, FISODMKOD, FISTUTAR, FISTRANSFER) VALUES (@no, @tarih, @tip, @kul, 'MERKEZ', @odm, @tutar, 0)",
            "@no", no, "@tarih", tarih, "@tip", tip, "@kul", kul, "@odm", odm, "@tutar", tutar)
    End Sub

    <Fact>
    Public Sub ZRaporuGununToplamlariniGosterirVeCihazdaAlinir()
        Fis("ZR-1", Now, "İADE", "1", "NAKIT", 4)
        ' Sums the given type from midnight today onward. ZR-1 makes sure the İADE sum includes at
        ' least this test's 4.
        Dim toplam = Function(tip As String) CDec(Sql("OBREDEX", "SELECT SUM(FISTUTAR) FROM FIS WHERE FISTIP = @tip AND FISTARIH >= @bugun", "@tip", tip, "@bugun", Today).Rows(0)(0))
        Menude(Sub(f, m)
                   ' The device printer behind the login form, used here to leave a receipt open
                   ' on the device.
                   Dim yazici As Hugin.POS.CompactPrinter.FP300.ICompactPrinter = DirectCast(f, IBridge).Printer
                   Ekranda(Of FrmGunSonuGiris)(Sub() m.TileItem4.PerformItemClick(),
                       Sub(z)
                           Assert.Equal("İade: " & toplam("İADE").ToString("N2"), z.lblIade.Text)
                           Assert.Equal("Satış: " & Math.Round(CDec(If(Sql("OBREDEX", "SELECT SUM(FISTUTAR) FROM FIS WHERE FISTIP = @tip AND FISTARIH >= @bugun", "@tip", "SATIŞ", "@bugun", Today).Rows(0)(0), 0D)), 2).ToString("N2"), z.lblSatis.Text)
                           ' An item is printed with no payment, so the receipt stays open and the
                           ' Z report must fail with the device's open-receipt reply. After the
                           ' payment and close that follow, the second attempt must show a Z
                           ' number.
                           yazici.PrintItem("Açık", 1, 1)
                           z.btnZRaporu.PerformClick()
                           Assert.Equal("İŞLEM BAŞARISIZ: Z RAPORU|3|SATIŞTA|5|AÇIK FİŞ VAR", Mesajlar.Single())
                           yazici.PrintPayment(1, 1)
                           yazici.CloseReceipt()
                           z.btnZRaporu.PerformClick()
                           Assert.Matches("^Z No: \d+$", z.lblSonuc.Text)
                       End Sub)
                   ' Read after the day-end screen has closed: the last device log line must be
                   ' the Z report.
                   Assert.EndsWith("Z RAPORU ALINDI", yazici.GetLastLog())
               End Sub)
    End Sub

    <Fact>
    Public Sub KasaTeslimKasiyerinBugunkuToplamlariniVerirVeXRaporuAlir()
        ' Cashier 7, password 77, so the login below opens a session whose totals hold only
        ' receipts 7 has in this test.
        Sql("OBREDEX", "INSERT INTO TKULDETAY (KULKOD, KULSIFRE, KULADI, KULSEVNO, KULDEPARTMAN) VALUES ('7', '77', 'KASA TESLİM', 1, 'Kasiyer')")
        ' Expected cash total: sale 10 minus return 3 = 7. POS is 20. Yesterday's 100 cash sale
        ' falls outside today and must be left out.
        Fis("KT-1", Now, "SATIŞ", "7", "NAKIT", 10)
        Fis("KT-2", Now, "İADE", "7", "NAKIT", 3)
        Fis("KT-3", Now, "SATIŞ", "7", "POS", 20)
        Fis("KT-4", Today.AddDays(-1), "SATIŞ", "7", "NAKIT", 100)
        Izle()
        Dim f As New FrmKullaniciGiris()
        f.Show()
        GirisYap(f, "7", "77", 0, Sub(m)
                                       Ekranda(Of FrmGunSonu)(Sub() m.TileItem6.PerformItemClick(),
                                           Sub(g)
                                               ' The "0.##" format drops trailing zeros, so 7.00
                                               ' prints as 7 and 20.00 as 20.
                                               Assert.Equal({"NAKIT=7", "POS=20"}, g.grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value.ToString() & "=" & CDec(r.Cells(1).Value).ToString("0.##")))
                                               g.btnXRaporu.PerformClick()
                                               Assert.Matches("^X No: \d+$", g.lblSonuc.Text)
                                           End Sub)
                                       ' The X report must reach the device; its log is read after
                                       ' the hand-over screen has closed.
                                       Assert.Contains("X RAPORU ALINDI", OkcLog(f))
                                   End Sub)
    End Sub

    <Fact>
    Public Sub ProfilimGirisYapanKasiyeriGosterir()
        Menude(Sub(f, m)
                   Ekranda(Of FrmKullaniciInfo)(Sub() m.TileItem7.PerformItemClick(),
                       Sub(p) Assert.Equal({"Kasiyer Kodu: 1", "Adı: AYŞE DEMİR", "Departman: Kasiyer", "Seviye No: 1", "Depo: MERKEZ"},
                                           {p.lblKod.Text, p.lblAdi.Text, p.lblDepartman.Text, p.lblSevNo.Text, p.lblDepo.Text}))
               End Sub)
    End Sub

    <Fact>
    Public Sub GenelTanimlardaEklenenKasiyerGirisYapar()
        Menude(Sub(f, m)
                   Ekranda(Of FrmTanimlar)(Sub() m.TileItem9.PerformItemClick(),
                       Sub(t)
                           ' The tab order fixes the indexes used below: 1 is cashiers (TKULDETAY)
                           ' and 3 is cash boxes (KASA). Each tab's first control is a grid bound
                           ' to a DataTable.
                           Assert.Equal({"DEPO", "TKULDETAY", "ODEMTIP", "KASA"}, t.tabTanimlar.TabPages.Cast(Of TabPage)().Select(Function(p) p.Name))
                           Dim kasiyerler As DataTable = DirectCast(DirectCast(t.tabTanimlar.TabPages(1).Controls(0), DataGridView).DataSource, DataTable)
                           ' The values follow the table's columns: code, password, name, level,
                           ' department. They are saved only when btnKaydet is pressed.
                           kasiyerler.Rows.Add("5", "555", "YENİ KASİYER", 2, "Şef")
                           DirectCast(DirectCast(t.tabTanimlar.TabPages(3).Controls(0), DataGridView).DataSource, DataTable).Rows.Add("TK", "Tanım Kasası")
                           t.btnKaydet.PerformClick()
                       End Sub)
               End Sub)
        Assert.Equal(1, Sql("OBREDEX", "SELECT * FROM KASA WHERE KASKOD = 'TK'").Rows.Count)
        ' The new login form is set up from scratch; a successful login as 5/555 that shows the
        ' name and department proves the cashier row was saved.
        Temizle()
        Izle()
        Dim yeni As New FrmKullaniciGiris()
        yeni.Show()
        Dim ad As String = Nothing
        GirisYap(yeni, "5", "555", 0, Sub(m) ad = m.txtKulKod.Text & "/" & m.txtdepartman.Text)
        Assert.Equal("YENİ KASİYER/Şef", ad)
    End Sub

    <Fact>
    Public Sub VerileriGuncelleAnaSunucununUrunVeMusterileriniGetirir()
        Sql("MERKEZ", "INSERT INTO STOK (STKKOD, STKADI, STKBARKOD, STKFIYAT) VALUES ('MRK1', 'Merkez Ürünü', '8690100', 9.9)")
        Sql("MERKEZ", "INSERT INTO CARI (CARKOD, CARADI) VALUES ('MC1', 'Merkez Müşterisi')")
        Sql("OBREDEX", "INSERT INTO STOK (STKKOD, STKADI) VALUES ('YEREL1', 'Yerel')")
        ' Counts are taken from MERKEZ after the inserts. After the update the local STOK must
        ' have exactly as many rows, which also requires the local-only YEREL1 to be gone.
        Dim stok As Integer = Sql("MERKEZ", "SELECT * FROM STOK").Rows.Count
        Dim cari As Integer = Sql("MERKEZ", "SELECT * FROM CARI").Rows.Count
        Menude(Sub(f, m)
                   ' The tile and the accordion element open the same screen. Both runs must
                   ' report the full MERKEZ counts, so a second update neither fails nor
                   ' duplicates rows.
                   For Each tetik As Action In {Sub() m.TileItem10.PerformItemClick(), Sub() Cagir(m, "AccordionControlElement20_Click", Nothing, EventArgs.Empty)}
                       Ekranda(Of FrmGuncelle)(tetik,
                           Sub(g)
                               g.btnGuncelle.PerformClick()
                               Assert.Equal("STOK: " & stok & " satır" & vbCrLf & "CARI: " & cari & " satır" & vbCrLf, g.lblSonuc.Text)
                           End Sub)
                   Next
               End Sub)
        Dim yerel As DataTable = Sql("OBREDEX", "SELECT STKKOD, STKFIYAT FROM STOK")
        Assert.Equal(stok, yerel.Rows.Count)
        ' The price 9.9 from MERKEZ must arrive unchanged in the local STOK.
        Assert.Equal(9.9D, CDec(yerel.Select("STKKOD = 'MRK1'").Single()("STKFIYAT")))
        Assert.Empty(yerel.Select("STKKOD = 'YEREL1'"))
        Assert.Single(Sql("OBREDEX", "SELECT * FROM CARI WHERE CARKOD = 'MC1'").Rows)
    End Sub

    <Fact>
    Public Sub TransferAktarilmamisFisleriBirKezGonderir()
        Fis("TR-1", Now, "SATIŞ", "1", "NAKIT", 15)
        Sql("OBREDEX", "INSERT INTO FISDETAY (FDTFISNO, FDTSTKKOD, FDTMIKTAR, FDTFIYAT, FDTTUTAR) VALUES ('TR-1', 'A', 3, 5, 15)")
        ' Counts every unsent receipt, including any already in the catalog, so the first send
        ' must report that count and the second must report 0.
        Dim bekleyen As Integer = Sql("OBREDEX", "SELECT * FROM FIS WHERE FISTRANSFER = 0").Rows.Count
        Dim sonuclar As New List(Of String)
        Menude(Sub(f, m)
                   For i As Integer = 1 To 2
                       Ekranda(Of FrmTransfer)(Sub() m.TileItem11.PerformItemClick(),
                           Sub(t)
                               t.btnGonder.PerformClick()
                               sonuclar.Add(t.lblSonuc.Text)
                           End Sub)
                   Next
               End Sub)
        Assert.Equal({bekleyen & " fiş gönderildi.", "0 fiş gönderildi."}, sonuclar)
        ' TR-1 must reach MERKEZ with its amount and exactly one detail row, and no local receipt
        ' may be left with FISTRANSFER 0.
        Assert.Equal(15D, CDec(Sql("MERKEZ", "SELECT FISTUTAR FROM FIS WHERE FISNO = 'TR-1'").Rows(0)(0)))
        Assert.Single(Sql("MERKEZ", "SELECT * FROM FISDETAY WHERE FDTFISNO = 'TR-1'").Rows)
        Assert.Empty(Sql("OBREDEX", "SELECT * FROM FIS WHERE FISTRANSFER = 0").Rows)
    End Sub
End Class
