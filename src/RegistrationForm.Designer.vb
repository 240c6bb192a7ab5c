<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegistrationForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RegistrationForm))
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.EmailLabel = New System.Windows.Forms.Label()
        Me.RegNumLabel = New System.Windows.Forms.Label()
        Me.RegStatusLabel = New System.Windows.Forms.Label()
        Me.WebSiteLink = New System.Windows.Forms.LinkLabel()
        Me.RegFormatLabel = New System.Windows.Forms.Label()
        Me.RegNameTextBox = New System.Windows.Forms.TextBox()
        Me.EmailTextBox = New System.Windows.Forms.TextBox()
        Me.RegNumTextBox = New System.Windows.Forms.TextBox()
        Me.WebSiteLabel = New System.Windows.Forms.Label()
        Me.RegisterButton = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.Tips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ThankYouLabel = New System.Windows.Forms.Label()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblRegName
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(12, 43)
        Me.NameLabel.Name = "lblRegName"
        Me.NameLabel.Size = New System.Drawing.Size(38, 13)
        Me.NameLabel.TabIndex = 11
        Me.NameLabel.Text = "Name"
        '
        'lblEmail
        '
        Me.EmailLabel.AutoSize = True
        Me.EmailLabel.Location = New System.Drawing.Point(12, 73)
        Me.EmailLabel.Name = "lblEmail"
        Me.EmailLabel.Size = New System.Drawing.Size(76, 13)
        Me.EmailLabel.TabIndex = 10
        Me.EmailLabel.Text = "Email Address"
        '
        'lblRegNum
        '
        Me.RegNumLabel.AutoSize = True
        Me.RegNumLabel.Location = New System.Drawing.Point(12, 138)
        Me.RegNumLabel.Name = "lblRegNum"
        Me.RegNumLabel.Size = New System.Drawing.Size(106, 13)
        Me.RegNumLabel.TabIndex = 9
        Me.RegNumLabel.Text = "Registration Number"
        '
        'lblRegStatus
        '
        Me.RegStatusLabel.AutoSize = True
        Me.RegStatusLabel.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegStatusLabel.Location = New System.Drawing.Point(123, 9)
        Me.RegStatusLabel.Name = "lblRegStatus"
        Me.RegStatusLabel.Size = New System.Drawing.Size(118, 20)
        Me.RegStatusLabel.TabIndex = 12
        Me.RegStatusLabel.Text = "Registration Status"
        '
        'lnkWebSite
        '
        Me.WebSiteLink.AutoSize = True
        Me.WebSiteLink.Location = New System.Drawing.Point(124, 222)
        Me.WebSiteLink.Name = "lnkWebSite"
        Me.WebSiteLink.Size = New System.Drawing.Size(159, 13)
        Me.WebSiteLink.TabIndex = 5
        Me.WebSiteLink.TabStop = True
        Me.WebSiteLink.Text = "www.beaddesigner.example/BunchABead"
        '
        'lblRegFormat
        '
        Me.RegFormatLabel.AutoSize = True
        Me.RegFormatLabel.Location = New System.Drawing.Point(124, 110)
        Me.RegFormatLabel.Name = "lblRegFormat"
        Me.RegFormatLabel.Size = New System.Drawing.Size(190, 13)
        Me.RegFormatLabel.TabIndex = 13
        Me.RegFormatLabel.Text = "        (Only alphanum="
        '
        'txtRegName
        '
        Me.RegNameTextBox.Location = New System.Drawing.Point(127, 40)
        Me.RegNameTextBox.Name = "txtRegName"
        Me.RegNameTextBox.Size = New System.Drawing.Size(260, 20)
        Me.RegNameTextBox.TabIndex = 0
        Me.Tips.SetToolTip(Me.RegNameTextBox, "This must be a number")
        '
        'txtEmail
        '
        Me.EmailTextBox.Location = New System.Drawing.Point(127, 70)
        Me.EmailTextBox.Name = "txtEmail"
        Me.EmailTextBox.Size = New System.Drawing.Size(260, 20)
        Me.EmailTextBox.TabIndex = 1
        Me.Tips.SetToolTip(Me.EmailTextBox, "This must be a number")
        '
        'txtRegNum
        '
        Me.RegNumTextBox.Location = New System.Drawing.Point(127, 135)
        Me.RegNumTextBox.Name = "txtRegNum"
        Me.RegNumTextBox.Size = New System.Drawing.Size(260, 20)
        Me.RegNumTextBox.TabIndex = 2
        Me.Tips.SetToolTip(Me.RegNumTextBox, "This must be a number")
        '
        'lblWebSite
        '
        Me.WebSiteLabel.AutoSize = True
        Me.WebSiteLabel.Location = New System.Drawing.Point(12, 222)
        Me.WebSiteLabel.Name = "lblWebSite"
        Me.WebSiteLabel.Size = New System.Drawing.Size(54, 13)
        Me.WebSiteLabel.TabIndex = 8
        Me.WebSiteLabel.Text = "Web Site"
        '
        'btnRegister
        '
        Me.RegisterButton.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterButton.Location = New System.Drawing.Point(127, 176)
        Me.RegisterButton.Name = "btnRegister"
        Me.RegisterButton.Size = New System.Drawing.Size(103, 31)
        Me.RegisterButton.TabIndex = 3
        Me.RegisterButton.Text = "Register Now!"
        Me.RegisterButton.UseVisualStyleBackColor = True
        '
        'btnRegOk
        '
        Me.OkButton.Location = New System.Drawing.Point(312, 198)
        Me.OkButton.Name = "btnRegOk"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 4
        Me.OkButton.Text = "Ok"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'lblThankYou
        '
        Me.ThankYouLabel.AutoSize = True
        Me.ThankYouLabel.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThankYouLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.ThankYouLabel.Location = New System.Drawing.Point(292, 165)
        Me.ThankYouLabel.Name = "lblThankYou"
        Me.ThankYouLabel.Size = New System.Drawing.Size(0, 20)
        Me.ThankYouLabel.TabIndex = 7
        '
        'btnRegCancel
        '
        Me.CancelButton.Location = New System.Drawing.Point(312, 227)
        Me.CancelButton.Name = "btnRegCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 6
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'RegistrationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(408, 270)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ThankYouLabel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.RegisterButton)
        Me.Controls.Add(Me.WebSiteLabel)
        Me.Controls.Add(Me.RegNumTextBox)
        Me.Controls.Add(Me.EmailTextBox)
        Me.Controls.Add(Me.RegNameTextBox)
        Me.Controls.Add(Me.RegFormatLabel)
        Me.Controls.Add(Me.WebSiteLink)
        Me.Controls.Add(Me.RegStatusLabel)
        Me.Controls.Add(Me.RegNumLabel)
        Me.Controls.Add(Me.EmailLabel)
        Me.Controls.Add(Me.NameLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "RegistrationForm"
        Me.Text = "Bunch-A-Bead Register"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents EmailLabel As System.Windows.Forms.Label
    Friend WithEvents RegNumLabel As System.Windows.Forms.Label
    Friend WithEvents RegStatusLabel As System.Windows.Forms.Label
    Friend WithEvents WebSiteLink As System.Windows.Forms.LinkLabel
    Friend WithEvents RegFormatLabel As System.Windows.Forms.Label
    Friend WithEvents RegNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Tips As System.Windows.Forms.ToolTip
    Friend WithEvents EmailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RegNumTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WebSiteLabel As System.Windows.Forms.Label
    Friend WithEvents RegisterButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents ThankYouLabel As System.Windows.Forms.Label
    Friend WithEvents CancelButton As System.Windows.Forms.Button
End Class
