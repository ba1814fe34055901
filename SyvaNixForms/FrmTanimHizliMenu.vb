''' <summary>The quick-sale buttons: a caption and the product code each adds.</summary>
Public Class FrmTanimHizliMenu
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmTanimHizliMenu_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Bagla adds an empty last line for typing a new button and another whenever that one
            ' is filled.
            Bagla(grid, Tablo("SELECT HIZADI, HIZSTKKOD FROM HIZLIMENU ORDER BY HIZADI"))
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKaydet_Click(sender As Object, e As EventArgs) Handles btnKaydet.Click
        Try
            ' Commits the cell being edited, so its value is in the table before it is saved.
            grid.EndEdit()
            Using con As SqlConnection = Baglanti()
                ' The whole HIZLIMENU table is replaced in one transaction. All-empty lines, such
                ' as Bagla's last line, are left out.
                Kaydet(con, "HIZLIMENU", DirectCast(grid.DataSource, DataTable))
            End Using
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
