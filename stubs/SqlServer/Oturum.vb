' Part of the SQL Server stand-in: one client's TDS session.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

Class Oturum
    Private Const PaketBoyu As Integer = 4096
    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private ReadOnly cevap As New MemoryStream
    Private ReadOnly w As New BinaryWriter(cevap)
    Private katalog As Katalog

    Public Sub New(ByVal client As TcpClient)
        Me.client = client
        stream = client.GetStream()
    End Sub

    Public Sub Calis()
        Try
            Do
                Dim tip As Byte
                Dim veri As Byte() = Oku(tip)
                If veri Is Nothing Then Exit Do
                Select Case tip
                    Case &H12 : OnGiris()
                    Case &H10 : Giris(veri)
                    Case &H1 : Toplu(veri)
                    Case &H3 : Rpc(veri)
                    ' An attention is acknowledged at once and nothing is cancelled, since each
                    ' request has already run to its end before the next packet is read.
                    Case &H6 : Done(&HFD, &H20, 0)
                    Case Else
                        ' Other types, such as a transaction-manager request, get an error here,
                        ' where SQL Server would carry them out.
                        Hata(50000, "Desteklenmeyen TDS paketi: " & tip, &HFD)
                End Select
                Gonder()
            Loop
        Catch ex As IOException
        Finally
            If katalog IsNot Nothing Then katalog.Dispose()
            client.Close()
        End Try
    End Sub

    ''' <summary>Reads one whole message (its packets up to end of message); Nothing when the client left.</summary>
    Private Function Oku(ByRef tip As Byte) As Byte()
        Dim ms As New MemoryStream
        Dim h(7) As Byte
        Do
            If Not Tam(h) Then Return Nothing
            tip = h(0)
            Dim body((CInt(h(2)) << 8 Or h(3)) - 9) As Byte
            If Not Tam(body) Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (h(1) And 1) = 1 Then Return ms.ToArray()
        Loop
    End Function

    Private Function Tam(ByVal buf As Byte()) As Boolean
        Dim n As Integer = 0
        While n < buf.Length
            Dim r As Integer = stream.Read(buf, n, buf.Length - n)
            If r = 0 Then Return False
            n += r
        End While
        Return True
    End Function

    ''' <summary>Sends the tokens written so far as one tabular-result message.</summary>
    Private Sub Gonder()
        w.Flush()
        Dim data As Byte() = cevap.ToArray()
        cevap.SetLength(0)
        Dim sira As Byte = 1
        Dim pos As Integer = 0
        Do
            Dim n As Integer = Math.Min(PaketBoyu - 8, data.Length - pos)
            Dim son As Boolean = pos + n >= data.Length
            Dim len As Integer = n + 8
            stream.Write(New Byte() {4, If(son, 1, 0), CByte(len >> 8), CByte(len And &HFF), 0, 0, sira, 0}, 0, 8)
            stream.Write(data, pos, n)
            pos += n
            sira = CByte((sira + 1) And &HFF)
            If son Then Exit Do
        Loop
    End Sub

    ' ---- Prelogin and login ----

    ''' <summary>Version 16.0; encryption not supported; no instance; MARS off.</summary>
    Private Sub OnGiris()
        w.Write(New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                            16, 0, 0, 0, 0, 0, 2, 0, 0})
    End Sub

    Private Shared Function Alan(ByVal veri As Byte(), ByVal ofs As Integer) As String
        Return Encoding.Unicode.GetString(veri, BitConverter.ToUInt16(veri, ofs), BitConverter.ToUInt16(veri, ofs + 2) * 2)
    End Function

    Private Sub Giris(ByVal veri As Byte())
        Dim kullanici As String = Alan(veri, 40)
        Dim ib As Integer = BitConverter.ToUInt16(veri, 44)
        Dim sifre(BitConverter.ToUInt16(veri, 46) * 2 - 1) As Byte
        For i As Integer = 0 To sifre.Length - 1
            Dim b As Integer = veri(ib + i) Xor &HA5
            sifre(i) = CByte(((b << 4) Or (b >> 4)) And &HFF)
        Next
        If kullanici <> Sunucu.Kullanici OrElse Encoding.Unicode.GetString(sifre) <> Sunucu.Sifre Then
            Hata(18456, "Login failed for user '" & kullanici & "'.", &HFD, 14)
            Return
        End If
        Dim db As String = Alan(veri, 68)
        ' SQL Server would use the login's default database; this stub always falls back to
        ' master.
        If db = "" Then db = "master"
        katalog = New Katalog(db)
        EnvChange(1, BVarChar(db), BVarChar("master"))
        EnvChange(7, New Byte() {5, 9, 4, &HD0, 0, &H34}, New Byte() {0})
        ' The packet size the client asks for is not read; 4096 is reported as both the new and
        ' the old value.
        EnvChange(4, BVarChar(PaketBoyu.ToString()), BVarChar(PaketBoyu.ToString()))
        Token(&HAD, New Byte() {1, &H74, 0, 0, 4}.Concat(BVarChar("SyvaNix SQL")).Concat(New Byte() {16, 0, 0, 0}).ToArray())
        Done(&HFD, 0, 0)
    End Sub

    ' ---- Requests ----

    Private Sub Toplu(ByVal veri As Byte())
        Dim bas As Integer = BitConverter.ToInt32(veri, 0)
        Calistir(Encoding.Unicode.GetString(veri, bas, veri.Length - bas), New Dictionary(Of String, Object), False)
    End Sub

    ''' <summary>sp_executesql: the statement, its declarations, then the named values.</summary>
    Private Sub Rpc(ByVal veri As Byte())
        Dim pos As Integer = BitConverter.ToInt32(veri, 0)
        Dim adUzunluk As Integer = BitConverter.ToUInt16(veri, pos)
        pos += 2
        Dim sp As String
        If adUzunluk = &HFFFF Then
            sp = If(BitConverter.ToUInt16(veri, pos) = 10, "sp_executesql", "#" & BitConverter.ToUInt16(veri, pos))
            pos += 2
        Else
            sp = Encoding.Unicode.GetString(veri, pos, adUzunluk * 2)
            pos += adUzunluk * 2
        End If
        pos += 2
        If Not sp.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            Hata(2812, "Could not find stored procedure '" & sp & "'.", &HFE)
            Return
        End If
        Dim sql As String = Nothing
        Dim degerler As New Dictionary(Of String, Object)
        Dim sira As Integer = 0
        While pos < veri.Length
            Dim ad As String = Encoding.Unicode.GetString(veri, pos + 1, veri(pos) * 2)
            pos += 1 + veri(pos) * 2 + 1
            Dim deger As Object = Tds.Oku(veri, pos)
            ' The declarations are skipped and no output value is ever sent back, unlike SQL
            ' Server, which returns output parameters.
            If sira = 0 Then sql = CStr(deger) Else If sira > 1 Then degerler(ad) = deger
            sira += 1
        End While
        Calistir(sql, degerler, True)
    End Sub

    Private Sub Calistir(ByVal sql As String, ByVal degerler As Dictionary(Of String, Object), ByVal rpc As Boolean)
        Dim son As Byte = If(rpc, CByte(&HFE), CByte(&HFD))
        Dim ara As Byte = If(rpc, CByte(&HFF), CByte(&HFD))
        Try
            Dim etkilenen As Integer = katalog.Calistir(sql, degerler, Sub(sonuc)
                                                                            Tds.SonucYaz(w, sonuc)
                                                                            Done(ara, &H11, sonuc.Satirlar.Count)
                                                                        End Sub)
            If rpc Then
                Done(ara, &H11, etkilenen)
                w.Write(CByte(&H79))
                w.Write(0)
                Done(son, 0, 0)
            Else
                Done(son, &H10, etkilenen)
            End If
        Catch ex As Exception
            ' Every failure, SQLite's own errors included, gets number 50000 and class 16 with the
            ' exception's message, where SQL Server would give each error its own number.
            Hata(50000, ex.Message, son)
        End Try
    End Sub

    ' ---- Tokens ----

    Private Shared Function BVarChar(ByVal s As String) As Byte()
        Return New Byte() {CByte(s.Length)}.Concat(Encoding.Unicode.GetBytes(s)).ToArray()
    End Function

    Private Sub Token(ByVal tip As Byte, ByVal body As Byte())
        w.Write(tip)
        w.Write(CUShort(body.Length))
        w.Write(body)
    End Sub

    Private Sub EnvChange(ByVal tip As Byte, ByVal yeni As Byte(), ByVal eski As Byte())
        Token(&HE3, New Byte() {tip}.Concat(yeni).Concat(eski).ToArray())
    End Sub

    Private Sub Done(ByVal tip As Byte, ByVal durum As Integer, ByVal sayi As Long)
        w.Write(tip)
        w.Write(CUShort(durum))
        w.Write(CUShort(&HC1))
        w.Write(sayi)
    End Sub

    ''' <summary>An ERROR token and the closing DONE with its error bit.</summary>
    Private Sub Hata(ByVal numara As Integer, ByVal mesaj As String, ByVal doneTip As Byte, Optional ByVal sinif As Byte = 16)
        Dim body As New MemoryStream
        Dim b As New BinaryWriter(body)
        b.Write(numara)
        b.Write(CByte(1))
        b.Write(sinif)
        b.Write(CUShort(mesaj.Length))
        b.Write(Encoding.Unicode.GetBytes(mesaj))
        b.Write(BVarChar("SYVANIX"))
        b.Write(CByte(0))
        b.Write(1)
        Token(&HAA, body.ToArray())
        Done(doneTip, 2, 0)
    End Sub
End Class
