''' <summary>
''' The window shown for three seconds while the program starts: borderless, centred on the
''' screen, with the program's title.
''' </summary>
Public NotInheritable Class SplashForm
    Inherits Form

    Public Sub New()
        Dim titleLabel As New Label()
        titleLabel.Dock = DockStyle.Fill
        titleLabel.Font = New Font(Me.Font.FontFamily, 24.0!, FontStyle.Bold)
        titleLabel.Text = My.Application.Info.Title
        titleLabel.TextAlign = ContentAlignment.MiddleCenter
        Me.Controls.Add(titleLabel)
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(496, 303)
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

End Class
