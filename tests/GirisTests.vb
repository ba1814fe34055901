''' <summary>The login screen: the program's start and the on-screen keypad.</summary>
Public Class GirisTests
    <Fact>
    Public Sub ProgramGirisEkraniylaAcilir()
        Dim baslik As String = Nothing
        ' Returns True only for the login form, after it has taken the form's title and closed it.
        ' For every other form it returns False.
        Izle(Function(f)
                 If TypeOf f IsNot FrmKullaniciGiris Then Return False
                 baslik = f.Text
                 f.Close()
                 Return True
             End Function)
        GetType(FrmKullaniciGiris).Assembly.EntryPoint.Invoke(Nothing, Nothing)
        Assert.Equal("Obredex Tech Yazar Kasa Pos Satış - V.1.0.0.0 .Net Framework 4.8", baslik)
    End Sub

    <Fact>
    Public Sub TusTakimiOdaktakiAlanaYazar()
        Izle()
        Dim f As New FrmKullaniciGiris()
        f.Show()
        f.ActiveControl = f.txtkasano
        f.txtkasano.Text = ""
        f.txtsifre.Text = ""
        ' The keypad types into ActiveControl: SimpleButton8 types 1, SimpleButton9 types 2,
        ' SimpleButton14 deletes the last character, SimpleButton11 and SimpleButton2 type 0 and
        ' 7, and SimpleButton15 clears the box.
        f.SimpleButton8.PerformClick()
        f.SimpleButton9.PerformClick()
        Assert.Equal("12", f.txtkasano.Text)
        f.SimpleButton14.PerformClick()
        Assert.Equal("1", f.txtkasano.Text)
        f.ActiveControl = f.txtsifre
        f.SimpleButton11.PerformClick()
        f.SimpleButton2.PerformClick()
        Assert.Equal("07", f.txtsifre.Text)
        Assert.Equal("1", f.txtkasano.Text)
        f.SimpleButton15.PerformClick()
        Assert.Equal("", f.txtsifre.Text)
    End Sub
End Class
