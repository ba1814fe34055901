' Part of the SQL Server stand-in: a catalog is one SQLite file; the T-SQL the program sends is
' rewritten where SQLite differs (TOP n, WITH(NOLOCK), catalog..table, ISNULL).
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

''' <summary>A result set: column names and kinds, and its rows.</summary>
Class Sonuc
    Public Adlar As New List(Of String)
    Public Turler As New List(Of String)
    Public Satirlar As New List(Of Object())
End Class

Class Katalog
    Implements IDisposable

    Private ReadOnly ad As String
    Private ReadOnly db As SqliteConnection
    Private ReadOnly eklenen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(ByVal ad As String)
        Me.ad = ad
        db = New SqliteConnection("Data Source=" & Dosya(ad) & ";Default Timeout=30")
        db.Open()
    End Sub

    ''' <summary>The catalog's file, made from the schema script the first time.</summary>
    Private Shared Function Dosya(ByVal katalog As String) As String
        Dim yol As String = Path.Combine(Sunucu.VeriKlasoru, katalog.ToUpperInvariant() & ".db")
        SyncLock GetType(Katalog)
            If Not File.Exists(yol) Then
                Using c As New SqliteConnection("Data Source=" & yol)
                    c.Open()
                    Using cmd As SqliteCommand = c.CreateCommand()
                        cmd.CommandText = File.ReadAllText(Sunucu.Sema)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
            End If
        End SyncLock
        Return yol
    End Function

    ''' <summary>T-SQL to SQLite. Another catalog named as catalog..table is attached under its name.</summary>
    Public Function Cevir(ByVal sql As String) As String
        sql = Regex.Replace(sql, "\bWITH\s*\(\s*NOLOCK\s*\)", "", RegexOptions.IgnoreCase)
        sql = Regex.Replace(sql, "\bISNULL\(", "IFNULL(", RegexOptions.IgnoreCase)
        sql = Regex.Replace(sql, "(\w+)\.\.", Function(m) Katalogu(m.Groups(1).Value))
        Dim top As Match = Regex.Match(sql, "^\s*SELECT\s+TOP\s+(\d+)", RegexOptions.IgnoreCase)
        If top.Success Then sql = "SELECT " & sql.Substring(top.Length) & " LIMIT " & top.Groups(1).Value
        Return sql
    End Function

    Private Function Katalogu(ByVal diger As String) As String
        If diger.Equals(ad, StringComparison.OrdinalIgnoreCase) Then Return ""
        If eklenen.Add(diger) Then
            Using cmd As SqliteCommand = db.CreateCommand()
                cmd.CommandText = "ATTACH DATABASE $dosya AS " & diger
                cmd.Parameters.AddWithValue("$dosya", Dosya(diger))
                cmd.ExecuteNonQuery()
            End Using
        End If
        Return diger & "."
    End Function

    ''' <summary>Runs the SQL; each result set goes to sonucVer. Returns the rows changed.</summary>
    Public Function Calistir(ByVal sql As String, ByVal degerler As Dictionary(Of String, Object), ByVal sonucVer As Action(Of Sonuc)) As Integer
        Using cmd As SqliteCommand = db.CreateCommand()
            cmd.CommandText = Cevir(sql)
            For Each d As KeyValuePair(Of String, Object) In degerler
                cmd.Parameters.AddWithValue(d.Key, Sqlite(d.Value))
            Next
            Using r As SqliteDataReader = cmd.ExecuteReader()
                Do
                    If r.FieldCount > 0 Then sonucVer(Oku(r))
                Loop While r.NextResult()
                Return Math.Max(r.RecordsAffected, 0)
            End Using
        End Using
    End Function

    ''' <summary>Values as SQLite keeps them: decimals as numbers, dates as sortable text.</summary>
    Private Shared Function Sqlite(ByVal v As Object) As Object
        If v Is Nothing Then Return DBNull.Value
        If TypeOf v Is Decimal Then Return CDbl(v)
        If TypeOf v Is Date Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff")
        Return v
    End Function

    Private Shared Function Oku(ByVal r As SqliteDataReader) As Sonuc
        Dim s As New Sonuc
        Dim ilk As Boolean = True
        While r.Read()
            If ilk Then Turle(r, s)
            ilk = False
            Dim satir(r.FieldCount - 1) As Object
            r.GetValues(satir)
            s.Satirlar.Add(satir)
        End While
        If ilk Then Turle(r, s)
        Return s
    End Function

    Private Shared Sub Turle(ByVal r As SqliteDataReader, ByVal s As Sonuc)
        For i As Integer = 0 To r.FieldCount - 1
            s.Adlar.Add(r.GetName(i))
            s.Turler.Add(r.GetDataTypeName(i).ToUpperInvariant())
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        db.Dispose()
    End Sub
End Class
