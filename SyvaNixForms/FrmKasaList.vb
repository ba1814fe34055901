''' <summary>The cash boxes with each one's balance: collections in, payments and transfers out, transfers in.</summary>
Public Class FrmKasaList
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmKasaList_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Movements out of a box add when KTAHSIL and subtract otherwise (KODEME, TRANSFER),
            ' and transfers targeting the box add. ISNULL makes a box with no movements 0. For
            ' example, collecting 100, paying 30 and moving 20 to B leaves 50, and B gains 20.
            grid.DataSource = Tablo("SELECT KASKOD, KASADI, " &
                                    "(SELECT ISNULL(SUM(CASE WHEN KHRTIP = @tahsil THEN KHRTUTAR ELSE -KHRTUTAR END), 0) FROM KASAHAR WHERE KHRKASKOD = KASKOD) + " &
                                    "(SELECT ISNULL(SUM(KHRTUTAR), 0) FROM KASAHAR WHERE KHRTIP = @transfer AND KHRHEDEFKASKOD = KASKOD) AS BAKIYE FROM KASA ORDER BY KASKOD", "@tahsil", "KTAHSIL", "@transfer", "TRANSFER")
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
