''' <summary>
''' Sends the three text box entries to MainForm.ValidateLicense and shows the outcome in the status
''' labels. Only a result of exactly 1 counts as success, and only then is MainForm.SaveSettings
''' called. On load, the boxes and status label are filled from MainForm getters. OK and Cancel both
''' just close the form without saving.
''' </summary>
Public NotInheritable Class RegistrationForm

    Private Sub RegisterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterButton.Click
        Dim regOk As Integer
        Dim x As String
        Dim y As String
        Dim z As String
        x = RegNameTextBox.Text
        y = EmailTextBox.Text
        z = RegNumTextBox.Text
        ' Any return other than 1, including 0 or a negative value, takes the failure branch.
        regOk = MainForm.ValidateLicense(x, y, z)
        If regOk = 1 Then
            RegStatusLabel.ForeColor = System.Drawing.Color.Black
            RegStatusLabel.Text = StringPool.DecodeString(23696)
            ThankYouLabel.Text = StringPool.DecodeString(30083)
            MainForm.SaveSettings()
        Else
            RegStatusLabel.Text = StringPool.DecodeString(30102)
            RegStatusLabel.ForeColor = System.Drawing.Color.Red
            ' This runs on the UI thread, so the form stops responding for two seconds after each
            ' failed attempt.
            System.Threading.Thread.Sleep(2000)
        End If
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.Close()
    End Sub

    Private Sub RegistrationForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'populate login form with existing cust data
        RegNameTextBox.Text = MainForm.GetSourceFolder()
        EmailTextBox.Text = MainForm.GetTargetFolder()
        RegNumTextBox.Text = MainForm.GetOutputFolder()
        RegStatusLabel.Text = MainForm.GetStoredPath()
    End Sub

    Private Sub WebSiteLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles WebSiteLink.LinkClicked
        Dim path As String = WebSiteLink.Text
        Dim dummy As Object
        ' The link label's displayed text goes straight to Process.Start, and the returned Process
        ' is not used.
        dummy = System.Diagnostics.Process.Start(path)
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub
End Class
