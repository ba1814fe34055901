<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmTransfer
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnGonder = New DevExpress.XtraEditors.SimpleButton()
        Me.lblSonuc = New DevExpress.XtraEditors.LabelControl()
        Me.btnGonder.SetBounds(20, 20, 200, 50)
        Me.btnGonder.Text = "Fişleri Gönder"
        Me.lblSonuc.SetBounds(20, 90, 380, 24)
        Me.ClientSize = New System.Drawing.Size(420, 160)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSonuc, Me.btnGonder})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transfer"
    End Sub
    Friend WithEvents btnGonder As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblSonuc As DevExpress.XtraEditors.LabelControl
End Class
