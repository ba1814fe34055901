' Part of the SQL Server stand-in: TDS values, read from RPC parameters and written as result sets.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Module Tds
    Private ReadOnly Taban As New Date(1900, 1, 1)

    ''' <summary>Reads one parameter's TYPE_INFO and value at pos; Nothing for NULL.</summary>
    Public Function Oku(ByVal v As Byte(), ByRef pos As Integer) As Object
        Dim tip As Byte = v(pos)
        pos += 1
        ' Only INTN, BITN, DATETIMN, DECIMALN/NUMERICN and NVARCHAR parameters are read in this
        ' stub; any other TDS type throws NotSupportedException, while SQL Server accepts the
        ' other parameter types as well.
        Select Case tip
            Case &H26, &H68, &H6F ' INTN BITN DATETIMN
                Dim n As Integer = v(pos + 1)
                pos += 2
                If n = 0 Then Return Nothing
                Dim p As Integer = pos
                pos += n
                Select Case tip
                    Case &H26
                        Return If(n = 1, CLng(v(p)), If(n = 2, BitConverter.ToInt16(v, p), If(n = 4, BitConverter.ToInt32(v, p), BitConverter.ToInt64(v, p))))
                    Case &H68 : Return v(p) <> 0
                    Case Else : Return Taban.AddDays(BitConverter.ToInt32(v, p)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(v, p + 4) / 0.3))
                End Select
            Case &H6A, &H6C ' DECIMALN NUMERICN
                Dim olcek As Byte = v(pos + 2)
                Dim n As Integer = v(pos + 3)
                pos += 4
                If n = 0 Then Return Nothing
                Dim m(15) As Byte
                Array.Copy(v, pos + 1, m, 0, n - 1)
                Dim d As New Decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), v(pos) = 0, olcek)
                pos += n
                Return d
            Case &HE7 ' NVARCHAR
                Dim n As Integer = BitConverter.ToUInt16(v, pos + 7)
                pos += 9
                If n = &HFFFF Then Return Nothing
                Dim s As String = Encoding.Unicode.GetString(v, pos, n)
                pos += n
                Return s
        End Select
        Throw New NotSupportedException("Desteklenmeyen TDS türü: " & tip)
    End Function

    ''' <summary>COLMETADATA and ROW tokens, each column typed from its declared SQLite type.</summary>
    Public Sub SonucYaz(ByVal w As BinaryWriter, ByVal s As Sonuc)
        w.Write(CByte(&H81))
        w.Write(CUShort(s.Adlar.Count))
        For i As Integer = 0 To s.Adlar.Count - 1
            w.Write(0)
            w.Write(CUShort(1))
            Select Case Tur(s.Turler(i))
                ' Every column whose declared SQLite type contains INT goes out as an 8-byte INTN,
                ' so the client reads Int64, where SQL Server sends int, smallint or tinyint at
                ' their own widths.
                Case "int" : w.Write(New Byte() {&H26, 8})
                Case "bit" : w.Write(New Byte() {&H68, 1})
                Case "float" : w.Write(New Byte() {&H6D, 8})
                Case "datetime" : w.Write(New Byte() {&H6F, 8})
                ' Decimal columns always carry precision 38 here, while SQL Server sends the
                ' column's declared precision.
                Case "decimal" : w.Write(New Byte() {&H6A, 17, 38, Olcek(s.Turler(i))})
                Case Else : w.Write(New Byte() {&HE7, &H40, &H1F, 9, 4, &HD0, 0, &H34})
            End Select
            w.Write(CByte(s.Adlar(i).Length))
            w.Write(Encoding.Unicode.GetBytes(s.Adlar(i)))
        Next
        For Each satir As Object() In s.Satirlar
            w.Write(CByte(&HD1))
            For i As Integer = 0 To satir.Length - 1
                Deger(w, Tur(s.Turler(i)), Olcek(s.Turler(i)), satir(i))
            Next
        Next
    End Sub

    Private Function Tur(ByVal beyan As String) As String
        If beyan.Contains("INT") Then Return "int"
        If beyan.StartsWith("BIT") Then Return "bit"
        If beyan.Contains("DEC") OrElse beyan.Contains("NUMERIC") OrElse beyan.Contains("MONEY") Then Return "decimal"
        If beyan.Contains("REAL") OrElse beyan.Contains("FLOA") OrElse beyan.Contains("DOUB") Then Return "float"
        If beyan.StartsWith("DATE") Then Return "datetime"
        Return "nvarchar"
    End Function

    Private Function Olcek(ByVal beyan As String) As Byte
        Dim m As Match = Regex.Match(beyan, ",\s*(\d+)")
        Return If(m.Success, Byte.Parse(m.Groups(1).Value), CByte(2))
    End Function

    Private Sub Deger(ByVal w As BinaryWriter, ByVal tur As String, ByVal olcek As Byte, ByVal v As Object)
        If v Is DBNull.Value OrElse v Is Nothing Then
            If tur = "nvarchar" Then w.Write(UShort.MaxValue) Else w.Write(CByte(0))
            Return
        End If
        Dim inv As CultureInfo = CultureInfo.InvariantCulture
        Select Case tur
            Case "int"
                w.Write(CByte(8))
                w.Write(Convert.ToInt64(v, inv))
            Case "bit"
                w.Write(CByte(1))
                w.Write(CByte(If(Convert.ToDouble(v, inv) <> 0, 1, 0)))
            Case "float"
                w.Write(CByte(8))
                w.Write(Convert.ToDouble(v, inv))
            Case "datetime"
                Dim d As Date = If(TypeOf v Is String, Date.Parse(CStr(v), inv), Convert.ToDateTime(v, inv))
                w.Write(CByte(8))
                w.Write((d.Date - Taban).Days)
                w.Write(CUInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3)))
            Case "decimal"
                Dim d As Decimal = Math.Round(Convert.ToDecimal(v, inv), olcek)
                Dim tam As Decimal = Decimal.Truncate(Math.Abs(d) * CDec(10 ^ olcek))
                Dim bits As Integer() = Decimal.GetBits(tam)
                w.Write(CByte(17))
                w.Write(CByte(If(d < 0, 0, 1)))
                w.Write(bits(0))
                w.Write(bits(1))
                w.Write(bits(2))
                w.Write(0)
            Case Else
                Dim b As Byte() = Encoding.Unicode.GetBytes(Convert.ToString(v, inv))
                w.Write(CUShort(b.Length))
                w.Write(b)
        End Select
    End Sub
End Module
