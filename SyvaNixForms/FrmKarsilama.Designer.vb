<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmKarsilama
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblBaslik = New DevExpress.XtraEditors.LabelControl()
        Me.lblBaslik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBaslik.Appearance.Font = New System.Drawing.Font("Century Gothic", 24.0!, System.Drawing.FontStyle.Bold)
        Me.lblBaslik.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblBaslik.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblBaslik.Text = "SyvaNix" & vbCrLf & "Hızlı Satış"
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(62, 91, 135)
        Me.ClientSize = New System.Drawing.Size(450, 200)
        Me.Controls.Add(Me.lblBaslik)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SyvaNix"
        Me.TopMost = True
    End Sub
    Friend WithEvents lblBaslik As DevExpress.XtraEditors.LabelControl
End Class
