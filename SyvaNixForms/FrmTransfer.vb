''' <summary>Sends the receipts not yet transferred to the main server's database and marks them transferred.</summary>
Public Class FrmTransfer
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnGonder_Click(sender As Object, e As EventArgs) Handles btnGonder.Click
        Try
            ' The main server's connection string starts from the local login's and swaps server,
            ' user, password and catalog. Any other settings are kept.
            Dim yeni As New SqlConnectionStringBuilder(Program.baglan.ConnectionString)
            yeni.Password = Program.AnaSqlPassword
            yeni.UserID = Program.AnaSqlUser
            yeni.DataSource = Program.AnaServerName
            yeni.InitialCatalog = Program.SirketName
            Using ana As New SqlConnection(yeni.ConnectionString), yerel As SqlConnection = Baglanti()
                ' 0 marks receipts not yet sent. The header and lines go over with every local
                ' column.
                Dim fisler As DataTable = Tablo(yerel, "SELECT * FROM FIS WHERE FISTRANSFER = 0")
                For Each fis As DataRow In fisler.Rows
                    ' The target table is qualified by AnaObredexName, independent of the
                    ' connection's catalog SirketName.
                    Ekle(ana, Program.AnaObredexName & "..FIS", fis)
                    For Each satir As DataRow In Tablo(yerel, "SELECT * FROM FISDETAY WHERE FDTFISNO = @no", "@no", fis("FISNO")).Rows
                        Ekle(ana, Program.AnaObredexName & "..FISDETAY", satir)
                    Next
                    ' A receipt is marked only after its header and lines are inserted. An error
                    ' ends the loop, and receipts not reached stay 0 for the next send.
                    Calistir(yerel, "UPDATE FIS SET FISTRANSFER = 1 WHERE FISNO = @no", "@no", fis("FISNO"))
                Next
                ' This is reached only when every fetched receipt went through, so the count is
                ' all of them.
                lblSonuc.Text = fisler.Rows.Count & " fiş gönderildi."
            End Using
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
