' Stand-in for the ÖKC fiscal cash register, which can't be had here. It listens on 127.0.0.1 and
' answers the lines the printer SDK stand-in (stubs/Hugin) sends, "code|name|arg|...", with
' "errorCode|fiscalStatus|statusText|param|...": pairing, cashier sign-in, Z and X reports, the
' drawer, sale items, payment and closing a receipt, with its own date, time and counters. Each
' command and answer is printed.
' Usage: OkcCihaz <port>
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module Cihaz
    Private ReadOnly kilit As New Object
    Private kasiyer As Integer
    ''' <summary>
    ''' The Z, X and receipt counters and the day's total live only in memory and start from zero at
    ''' each run, unlike a real fiscal register, which keeps them in its fiscal memory.
    ''' </summary>
    Private zNo As Integer
    Private xNo As Integer
    Private fisNo As Integer
    Private gunToplam As Decimal
    Private fisAcik As Boolean
    Private fisToplam As Decimal
    Private odenen As Decimal

    Sub Main(ByVal args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Console.WriteLine("ÖKC stand-in on 127.0.0.1:" & args(0))
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim t As New Threading.Thread(Sub() Dinle(client)) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Private Sub Dinle(ByVal client As TcpClient)
        Using client
            Dim okur As New StreamReader(client.GetStream(), Encoding.UTF8)
            Dim yazar As New StreamWriter(client.GetStream(), New UTF8Encoding(False)) With {.NewLine = vbLf, .AutoFlush = True}
            Try
                Do
                    Dim satir As String = okur.ReadLine()
                    If satir Is Nothing Then Exit Do
                    Dim cevap As String
                    SyncLock kilit
                        cevap = Cevapla(satir.Split("|"c))
                    End SyncLock
                    Console.WriteLine("<- " & satir & vbLf & "-> " & cevap)
                    yazar.WriteLine(cevap)
                Loop
            Catch ex As IOException
            End Try
        End Using
    End Sub

    Private Function Tamam(ByVal durum As String, ByVal metin As String, ParamArray params As Object()) As String
        Return String.Join("|", New Object() {0, durum, metin}.Concat(params))
    End Function

    Private Function Hata(ByVal kod As Integer, ByVal metin As String) As String
        Return String.Join("|", kod, If(fisAcik, "SATIŞTA", "HAZIR"), metin)
    End Function

    Private Function Cevapla(ByVal k As String()) As String
        Dim tarih As String = Now.ToString("dd.MM.yyyy")
        Dim saat As String = Now.ToString("HH:mm:ss")
        Select Case k(0)
            Case "1"
                Return Tamam("HAZIR", "EŞLEME YAPILDI", 4096)
            Case "2"
                Dim id As Integer
                If Not Integer.TryParse(k(2), id) OrElse id < 1 OrElse id > 10 OrElse k(3) = "" Then Return Hata(12, "KASİYER BİLGİSİ HATALI")
                kasiyer = id
                Return Tamam("HAZIR", "KASİYER GİRİŞİ YAPILDI", tarih, saat, "KASİYER " & id, "", "", "", 3)
            Case "3", "4"
                If fisAcik Then Return Hata(5, "AÇIK FİŞ VAR")
                If k(0) = "4" Then
                    xNo += 1
                    Return Tamam("HAZIR", "X RAPORU ALINDI", xNo, tarih, saat, gunToplam)
                End If
                zNo += 1
                Dim toplam As Decimal = gunToplam
                gunToplam = 0
                Return Tamam("HAZIR", "Z RAPORU ALINDI", zNo, tarih, saat, toplam)
            Case "5"
                Return Tamam(If(fisAcik, "SATIŞTA", "HAZIR"), "ÇEKMECE AÇILDI")
            Case "6"
                If kasiyer = 0 Then Return Hata(7, "KASİYER GİRİŞİ YOK")
                fisAcik = True
                fisToplam += Decimal.Parse(k(3), Globalization.CultureInfo.InvariantCulture) * Decimal.Parse(k(4), Globalization.CultureInfo.InvariantCulture)
                Return Tamam("SATIŞTA", "ÜRÜN SATILDI", fisToplam)
            Case "7"
                If Not fisAcik Then Return Hata(6, "AÇIK FİŞ YOK")
                odenen += Decimal.Parse(k(3), Globalization.CultureInfo.InvariantCulture)
                Return Tamam("ÖDEMEDE", "ÖDEME ALINDI", Math.Max(fisToplam - odenen, 0))
            Case "8"
                If Not fisAcik Then Return Hata(6, "AÇIK FİŞ YOK")
                If odenen < fisToplam Then Return Hata(8, "ÖDEME EKSİK")
                fisNo += 1
                gunToplam += fisToplam
                fisAcik = False
                fisToplam = 0
                odenen = 0
                Return Tamam("HAZIR", "FİŞ KAPATILDI", fisNo, tarih, saat)
        End Select
        Return Hata(99, "BİLİNMEYEN KOMUT")
    End Function
End Module
