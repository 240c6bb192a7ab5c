' Shows an about dialog: on load it fills the caption and labels from the assembly's application
' info, the OK button closes it, and the link label hands its own text to the shell to open.
Imports System.Reflection

Public NotInheritable Class AboutForm

#Region "Construction"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Event Handlers (Instance)"

    Private Sub AboutForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        ' An empty title falls back to the assembly name, with the text after its last dot
        ' removed, so "Tools.Viewer" gives "About Tools".
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        ProductNameLabel.Text = My.Application.Info.ProductName
        VersionLabel.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        CopyrightLabel.Text = My.Application.Info.Copyright
        DescriptionTextBox.Text = My.Application.Info.Description
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        Me.Close()
    End Sub

    Private Sub WebsiteLinkLabel_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles WebsiteLinkLabel.LinkClicked
        ' Process.Start can return Nothing when no new process is started, so the result is
        ' checked before its handle is released.
        Dim proc As Process = Process.Start(WebsiteLinkLabel.Text)
        If proc IsNot Nothing Then proc.Dispose()
    End Sub

#End Region

End Class
