<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmHizliSatis
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtbarkod = New DevExpress.XtraEditors.TextEdit()
        Me.Controls.Add(Me.txtbarkod)
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hızlı Satış"
    End Sub
    Public WithEvents txtbarkod As DevExpress.XtraEditors.TextEdit
End Class
