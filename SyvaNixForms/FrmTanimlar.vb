''' <summary>The definitions no other screen edits: depots, cashiers, payment types and cash boxes.</summary>
Public Class FrmTanimlar
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)
    ''' <summary>
    ''' Each key is a table name, used both in SQL and as the tab's Name. Each value is the tab
    ''' caption.
    ''' </summary>
    Private ReadOnly tablolar As New Dictionary(Of String, String) From {{"DEPO", "Depolar"}, {"TKULDETAY", "Kasiyerler"}, {"ODEMTIP", "Ödeme Tipleri"}, {"KASA", "Kasalar"}}

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmTanimlar_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            For Each t As KeyValuePair(Of String, String) In tablolar
                ' The tab's Name carries the table name, so btnKaydet knows where each grid's rows
                ' go.
                Dim sayfa As New TabPage(t.Value) With {.Name = t.Key}
                Dim grid As New DataGridView With {.Dock = DockStyle.Fill}
                ' SELECT * gives the grid every column, and Kaydet inserts the rows back under
                ' those same names.
                Bagla(grid, Tablo("SELECT * FROM " & t.Key))
                sayfa.Controls.Add(grid)
                tabTanimlar.TabPages.Add(sayfa)
            Next
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKaydet_Click(sender As Object, e As EventArgs) Handles btnKaydet.Click
        Try
            Using con As SqlConnection = Baglanti()
                For Each sayfa As TabPage In tabTanimlar.TabPages
                    ' Each page holds only the grid added on Load, at index 0.
                    Dim grid As DataGridView = DirectCast(sayfa.Controls(0), DataGridView)
                    grid.EndEdit()
                    ' Each table is replaced in its own transaction on the shared connection. An
                    ' error stops the loop, and tables already saved stay saved.
                    Kaydet(con, sayfa.Name, DirectCast(grid.DataSource, DataTable))
                Next
            End Using
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
