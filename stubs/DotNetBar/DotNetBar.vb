' Stand-in for the DevComponents DotNetBar controls, which no registry serves: only the members
' that Passwort calls, built on plain Windows Forms.
Public Enum eButtonColor
    OrangeWithBackground
End Enum

Public Enum eDotNetBarStyle
    Metro
End Enum

Public Class ButtonX
    Inherits Button
    Public Property ColorTable As eButtonColor
    Public Property Style As eDotNetBarStyle
End Class

' Markup in the text is shown as it is.
Public Class LabelX
    Inherits Label
End Class

Public Class MessageBoxEx
    Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
        Return MessageBox.Show(text, caption, buttons, icon)
    End Function
End Class

Namespace Metro
    Public Class MetroForm
        Inherits Form
    End Class
End Namespace

Namespace Controls
    ' Bit 1 means the right edge, bit 2 the bottom edge of the screen.
    Public Enum eAlertPosition
        TopLeft
        TopRight
        BottomLeft
        BottomRight
    End Enum

    Public Enum eDesktopAlertColor
        Plain
        Blue
        Green
        Orange
        Red
        Purple
        Graphite
    End Enum

    Public Class DesktopAlert
        Public Shared AlertPosition As eAlertPosition
        Public Shared AlertColor As eDesktopAlertColor
        Public Shared AutoCloseTimeOut As Integer = 5
        Public Shared TextMarkupEnabled As Boolean

        Public Shared Sub Show(text As String, image As Image)
            Dim colors = {SystemColors.Info, Color.LightSteelBlue, Color.PaleGreen, Color.SandyBrown, Color.LightCoral, Color.Plum, Color.Silver}
            Dim area = Screen.PrimaryScreen.WorkingArea
            Dim alert As New Form With {.FormBorderStyle = FormBorderStyle.None, .TopMost = True, .ShowInTaskbar = False,
                .StartPosition = FormStartPosition.Manual, .Size = New Size(320, 80), .BackColor = colors(AlertColor)}
            alert.Location = New Point(If(AlertPosition And 1, area.Right - alert.Width, area.Left), If(AlertPosition And 2, area.Bottom - alert.Height, area.Top))
            alert.Controls.Add(New Label With {.Text = text, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft})
            alert.Controls.Add(New PictureBox With {.Image = image, .Dock = DockStyle.Left, .SizeMode = PictureBoxSizeMode.CenterImage})
            Dim timer As New Timer With {.Interval = AutoCloseTimeOut * 1000}
            ' Dispose, not Close: Mono ignores Close while a modal dialog disables the alert.
            AddHandler timer.Tick, Sub()
                                       timer.Dispose()
                                       alert.Dispose()
                                   End Sub
            alert.Show()
            timer.Start()
        End Sub
    End Class
End Namespace
