''' <summary>
''' Shows a fixed one-line program description in a read-only text box that fills the window.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Help1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Multiline = True
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Text = "GPON - расчет схемы сплиттеров по наихудшим потерям."
        Me.ClientSize = New System.Drawing.Size(360, 80)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "Help1"
        Me.Text = "Связь"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
