''' <summary>
''' Database work of the screens: the local catalog through the login's connection string, values
''' always as parameters; and the ÖKC answers.
''' </summary>
Friend Module Veri
    Friend Function Baglanti() As SqlConnection
        Return New SqlConnection(Program.baglan.ConnectionString)
    End Function

    ''' <summary>A command whose parameters are given as name, value, name, value, ...</summary>
    Private Function Komut(ByVal con As SqlConnection, ByVal sql As String, ByVal prm As Object()) As SqlCommand
        Dim cmd As New SqlCommand(sql, con)
        For i As Integer = 0 To prm.Length - 1 Step 2
            cmd.Parameters.AddWithValue(CStr(prm(i)), If(prm(i + 1), DBNull.Value))
        Next
        Return cmd
    End Function

    Friend Function Tablo(ByVal con As SqlConnection, ByVal sql As String, ByVal ParamArray prm As Object()) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(Komut(con, sql, prm))
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Friend Function Tablo(ByVal sql As String, ByVal ParamArray prm As Object()) As DataTable
        Using con As SqlConnection = Baglanti()
            Return Tablo(con, sql, prm)
        End Using
    End Function

    Friend Function Calistir(ByVal con As SqlConnection, ByVal sql As String, ByVal ParamArray prm As Object()) As Integer
        If con.State <> ConnectionState.Open Then con.Open()
        Return Komut(con, sql, prm).ExecuteNonQuery()
    End Function

    ''' <summary>Inserts a row's values into the table's columns of the same names.</summary>
    Friend Sub Ekle(ByVal con As SqlConnection, ByVal tablo As String, ByVal satir As DataRow, ByVal ParamArray ekler As Object())
        Dim adlar As List(Of String) = satir.Table.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToList()
        Dim prm As New List(Of Object)(ekler)
        For Each ad As String In adlar
            prm.AddRange({"@" & ad, satir(ad)})
        Next
        adlar.AddRange(Enumerable.Range(0, ekler.Length \ 2).Select(Function(i) CStr(ekler(i * 2)).Substring(1)))
        Calistir(con, "INSERT INTO " & tablo & " (" & String.Join(", ", adlar) & ") VALUES (" & String.Join(", ", adlar.Select(Function(a) "@" & a)) & ")", prm.ToArray())
    End Sub

    ''' <summary>
    ''' Shows dt in the grid with an empty line at its end to type a new row into, and a new empty line
    ''' once that one is typed in. The grid's own new row is off: under Mono it adds rows of its own to a
    ''' bound table and puts typed values into the wrong rows.
    ''' </summary>
    Friend Sub Bagla(ByVal grid As DataGridView, ByVal dt As DataTable)
        grid.AllowUserToAddRows = False
        dt.Rows.Add()
        AddHandler dt.ColumnChanged, Sub(s, e) If e.Row Is dt.Rows(dt.Rows.Count - 1) AndAlso Convert.ToString(e.ProposedValue) <> "" Then dt.Rows.Add()
        grid.DataSource = dt
    End Sub

    ''' <summary>
    ''' Replaces every row of the table with the rows of dt (added, changed and deleted alike), all or
    ''' none. A row whose values are all empty is the grid's empty line, not a definition: it is left out.
    ''' </summary>
    Friend Sub Kaydet(ByVal con As SqlConnection, ByVal tablo As String, ByVal dt As DataTable)
        Calistir(con, "BEGIN TRANSACTION")
        Try
            Calistir(con, "DELETE FROM " & tablo)
            For Each satir As DataRow In dt.Rows
                If satir.RowState <> DataRowState.Deleted AndAlso satir.ItemArray.Any(Function(v) v.ToString() <> "") Then Ekle(con, tablo, satir)
            Next
            Calistir(con, "COMMIT TRANSACTION")
        Catch
            Calistir(con, "ROLLBACK TRANSACTION")
            Throw
        End Try
        dt.AcceptChanges()
    End Sub

    ''' <summary>Saves a receipt and its lines (FISDETAY columns but FDTFISNO); returns its number.</summary>
    Friend Function FisKaydet(ByVal tip As String, ByVal odmkod As Object, ByVal okcNo As String, ByVal satirlar As DataTable) As String
        Dim fisno As String = Program.ParamDepkod & "-" & Now.ToString("yyyyMMddHHmmssfff")
        Using con As SqlConnection = Baglanti()
            Calistir(con, "INSERT INTO FIS (FISNO, FISTARIH, FISTIP, FISKULKOD, FISDEPKOD, FISODMKOD, FISTUTAR, FISOKCNO, FISTRANSFER) VALUES (@no, @tarih, @tip, @kul, @dep, @odm, @tutar, @okc, 0)",
                     "@no", fisno, "@tarih", Now, "@tip", tip, "@kul", Program.KULKOD, "@dep", Program.ParamDepkod, "@odm", odmkod, "@tutar", satirlar.Compute("SUM(FDTTUTAR)", ""), "@okc", okcNo)
            For Each satir As DataRow In satirlar.Rows
                Ekle(con, "FISDETAY", satir, "@FDTFISNO", fisno)
            Next
        End Using
        Return fisno
    End Function

    ''' <summary>The ÖKC's answer; an error code becomes an exception with the command's log line.</summary>
    Friend Function Okc(ByVal bridge As IBridge, ByVal cevap As String) As CPResponse
        Dim r As New CPResponse(cevap)
        If r.ErrorCode <> 0 Then Throw New Exception(bridge.Printer.GetLastLog())
        Return r
    End Function
End Module
