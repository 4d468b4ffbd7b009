<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits DevComponents.DotNetBar.Metro.MetroForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'ButtonX1
        '
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX1.Location = New System.Drawing.Point(12, 12)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(160, 33)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.ButtonX1.Text = "Nach &Updates suchen"
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(284, 161)
        Me.Controls.Add(Me.ButtonX1)
        Me.Name = "Form1"
        Me.Text = "Passwort"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
End Class
