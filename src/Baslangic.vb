''' <summary>The program's start: the cashier login screen.</summary>
Module Baslangic
    Public Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New FrmKullaniciGiris())
    End Sub
End Module
