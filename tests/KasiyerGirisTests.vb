Imports System.IO

''' <summary>The login jobs against the SQL Server stand-in and the schema's first depot and cashier.</summary>
Public Class KasiyerGirisTests
    ''' <summary>
    ''' users/&lt;trimmed machine name&gt;.txt under the startup folder. Its first line is the
    ''' cashier code and its second the depot, as the login test below reads them.
    ''' </summary>
    Private ReadOnly kullaniciDosyasi As String = Path.Combine(Application.StartupPath, "users", My.Computer.Name.Trim() & ".txt")

    <Fact>
    Public Sub GirisEkraniDepolariYazarVeExitDosyasiniYazar()
        ' Deleting the file first means its content can only come from the login form that is
        ' shown next.
        File.Delete(Path.Combine(Application.StartupPath, "exit.obredex"))
        Izle()
        Dim f As New FrmKullaniciGiris()
        f.Show()
        ' The depot list must hold only MERKEZ, and the port list must match the machine's serial
        ' port names exactly.
        Assert.Equal({"MERKEZ"}, f.txtisyeri.Properties.Items.Cast(Of String)())
        Assert.Equal(IO.Ports.SerialPort.GetPortNames(), f.txtPortList.Properties.Items.Cast(Of String)())
        Assert.Equal("0", File.ReadAllText(Path.Combine(Application.StartupPath, "exit.obredex")))
        Assert.Empty(Mesajlar)
    End Sub

    <Fact>
    Public Sub DogruSifreMenuyuKasiyerinAdiylaAcarVeKullaniciDosyasiniYazar()
        ' Deleted so that reading it later proves this login wrote it.
        File.Delete(kullaniciDosyasi)
        Dim f As New FrmKullaniciGiris()
        f.Show()
        Dim ad As String = Nothing, departman As String = Nothing, girisGorunur As Boolean = True, acilis As Boolean = True
        GirisYap(f, "1", "1234", 0, Sub(menu)
                                        ad = menu.txtKulKod.Text
                                        departman = menu.txtdepartman.Text
                                        girisGorunur = f.Visible
                                        ' acilis is False only when Bekle finds no FrmKarsilama
                                        ' open within its limit of 3, so the login must not open
                                        ' the welcome form.
                                        acilis = Not Bekle(Function() Not Application.OpenForms.OfType(Of SyvaNixForms.FrmKarsilama)().Any(), 3)
                                    End Sub)
        Assert.Equal("AYŞE DEMİR", ad)
        Assert.Equal("Kasiyer", departman)
        Assert.False(girisGorunur)
        Assert.False(acilis)
        Assert.Equal("1", File.ReadAllLines(kullaniciDosyasi)(0))
        Assert.Equal("MERKEZ", File.ReadAllLines(kullaniciDosyasi)(1))

        ' A second login form must read the user file: code 1 and depot MERKEZ are filled in, the
        ' password is empty and holds the focus.
        Dim yeni As New FrmKullaniciGiris()
        Izle()
        yeni.Show()
        Assert.True(Bekle(Function() yeni.txtsifre.Focused))
        Assert.Equal("1", yeni.txtkasano.Text)
        Assert.Equal("MERKEZ", yeni.txtisyeri.Text)
        Assert.Equal("", yeni.txtsifre.Text)
    End Sub

    <Fact>
    Public Sub HataliGirislerMesajVerirMenuyuAcmaz()
        ' The handler claims only FrmAnaMenu forms; the asserts below require that none is open
        ' afterwards.
        Izle(Function(x) TypeOf x Is FrmAnaMenu)
        Dim f As New FrmKullaniciGiris()
        f.Show()
        Dim dene = Sub(kod As String, sifre As String, depo As Integer)
                       f.txtkasano.Text = kod
                       f.txtsifre.Text = sifre
                       f.txtisyeri.SelectedIndex = depo
                       f.SimpleButton17.PerformClick()
                   End Sub
        ' An empty code only moves the focus to the code box. A password of one space is treated
        ' as empty and moves the focus to the password box. Neither adds a message.
        dene("", "1234", 0)
        Assert.True(f.txtkasano.Focused)
        dene("1", " ", 0)
        Assert.True(f.txtsifre.Focused)
        ' A wrong password is the first case that adds a message; Bekle waits until it appears.
        dene("1", "9999", 0)
        Assert.True(Bekle(Function() Mesajlar.Count = 1))
        Assert.Equal("Kullanıcı Adı veya Şifre Hatalı ...", Mesajlar(0))
        ' Index -1 leaves no depot selected, and the login must then fail with an İŞLEM BAŞARISIZ
        ' text.
        dene("1", "1234", -1)
        Assert.True(Bekle(Function() Mesajlar.Count = 2))
        Assert.StartsWith("İŞLEM BAŞARISIZ: ", Mesajlar(1))
        Assert.False(Application.OpenForms.OfType(Of FrmAnaMenu)().Any())
        Assert.True(f.Visible)
        Assert.False(Application.OpenForms.OfType(Of SyvaNixForms.FrmKarsilama)().Any())
    End Sub

    <Fact>
    Public Sub AnaMenuKapanincaProgramBiter()
        Izle(Function(x)
                 If TypeOf x IsNot FrmKullaniciGiris Then Return False
                 Dim f As FrmKullaniciGiris = DirectCast(x, FrmKullaniciGiris)
                 ' BeginInvoke queues the login on the form's message loop, so it runs after the
                 ' login form is up. The handler returns True, so it is applied to that form only.
                 f.BeginInvoke(New Action(Sub() GirisYap(f, "1", "1234", 0)))
                 Return True
             End Function)
        Assert.True(ProgramiCalistir(30))
    End Sub

    <Fact>
    Public Sub KontrolunHatasiProgramiVeCihazBaglantisiniKapatmaz()
        Dim acik As Boolean = False
        Izle(Function(x)
                 If TypeOf x IsNot FrmKullaniciGiris Then Return False
                 Dim f As FrmKullaniciGiris = DirectCast(x, FrmKullaniciGiris)
                 f.BeginInvoke(New Action(Sub() GirisYap(f, "1", "1234", 0, Sub(m)
                                                                            ' The GotFocus handler throws, and the Focus call
                                                                            ' right after raises the exception. The test then
                                                                            ' waits for its text among the messages and records
                                                                            ' whether the menu is still visible and the device
                                                                            ' connection still open.
                                                                            AddHandler m.txtKulKod.GotFocus, Sub() Throw New InvalidOperationException("Kontrol hatası")
                                                                            m.txtKulKod.Focus()
                                                                            Bekle(Function() Mesajlar.Contains("Kontrol hatası"))
                                                                            acik = m.Visible AndAlso DirectCast(f, IBridge).Connection.IsOpen
                                                                        End Sub)))
                 Return True
             End Function)
        Assert.True(ProgramiCalistir(30))
        Assert.Contains("Kontrol hatası", Mesajlar)
        Assert.True(acik)
    End Sub

    <Fact>
    Public Sub ExitDosyasinaBirYazilincaProgramKapanir()
        Dim dosya As String = Path.Combine(Application.StartupPath, "exit.obredex")
        Try
            ' At the login screen, then with the main menu open over the hidden login: no exit question.
            For Each ekran As Type In {GetType(FrmKullaniciGiris), GetType(FrmAnaMenu)}
                Dim soru As Boolean = False
                Izle(Function(x)
                         If x.Text = "OBREDEX Tech Hızlı Satış" Then
                             soru = True
                             Bas(x, "&Tamam")
                         ElseIf x.GetType() Is ekran Then
                             File.WriteAllText(dosya, "1")
                         ElseIf TypeOf x Is FrmKullaniciGiris Then
                             Dim f As FrmKullaniciGiris = DirectCast(x, FrmKullaniciGiris)
                             f.BeginInvoke(New Action(Sub()
                                                          f.txtkasano.Text = "1"
                                                          f.txtsifre.Text = "1234"
                                                          f.txtisyeri.SelectedIndex = 0
                                                          f.SimpleButton17.PerformClick()
                                                      End Sub))
                         Else
                             Return False
                         End If
                         Return True
                     End Function)
                Assert.True(ProgramiCalistir(10), ekran.Name)
                Assert.False(soru, ekran.Name)
                Temizle()
            Next
        Finally
            ' Put back to "0", the value the login screen itself writes, even when an assert
            ' fails.
            File.WriteAllText(dosya, "0")
        End Try
    End Sub
End Class
