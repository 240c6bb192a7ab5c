Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents FirstButton As System.Windows.Forms.Button
    Friend WithEvents SecondButton As System.Windows.Forms.Button
    Friend WithEvents ThirdButton As System.Windows.Forms.Button
    Friend WithEvents FourthButton As System.Windows.Forms.Button
    Friend WithEvents FifthButton As System.Windows.Forms.Button
    Friend WithEvents FirstPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents FirstLabel As System.Windows.Forms.Label
    Friend WithEvents SecondPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents SixthButton As System.Windows.Forms.Button
    Friend WithEvents SeventhButton As System.Windows.Forms.Button
    Friend WithEvents EighthButton As System.Windows.Forms.Button
    Friend WithEvents NinthButton As System.Windows.Forms.Button
    Friend WithEvents TenthButton As System.Windows.Forms.Button
    Friend WithEvents EleventhButton As System.Windows.Forms.Button
    Friend WithEvents ThirdPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents FourthPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents FifthPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents SixthPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents SeventhPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents TwelfthButton As System.Windows.Forms.Button
    Friend WithEvents EighthPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ItemListBox As System.Windows.Forms.ListBox
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents NinthPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents TenthPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ThirteenthButton As System.Windows.Forms.Button
    Friend WithEvents FirstInfoLabel As System.Windows.Forms.Label
    Friend WithEvents SecondInfoLabel As System.Windows.Forms.Label
    Friend WithEvents FirstTabPage As System.Windows.Forms.TabPage
    Friend WithEvents SecondTabPage As System.Windows.Forms.TabPage
    Friend WithEvents FourteenthButton As System.Windows.Forms.Button
    Friend WithEvents FifteenthButton As System.Windows.Forms.Button
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents EleventhPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents SixteenthButton As System.Windows.Forms.Button
    Friend WithEvents SeventeenthButton As System.Windows.Forms.Button
    Friend WithEvents EighteenthButton As System.Windows.Forms.Button
    Friend WithEvents NineteenthButton As System.Windows.Forms.Button
    Friend WithEvents TwentiethButton As System.Windows.Forms.Button
    Friend WithEvents TwentyFirstButton As System.Windows.Forms.Button
    Friend WithEvents TwentySecondButton As System.Windows.Forms.Button

End Class
