Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Rem04Button As System.Windows.Forms.Button
    Friend WithEvents Rem03Button As System.Windows.Forms.Button
    Friend WithEvents Rem02Button As System.Windows.Forms.Button
    Friend WithEvents Rem01Button As System.Windows.Forms.Button
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents LinearPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents DirectoryLabel As System.Windows.Forms.Label
    Friend WithEvents Bead00PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Select06Button As System.Windows.Forms.Button
    Friend WithEvents Select05Button As System.Windows.Forms.Button
    Friend WithEvents Select04Button As System.Windows.Forms.Button
    Friend WithEvents Select03Button As System.Windows.Forms.Button
    Friend WithEvents Select02Button As System.Windows.Forms.Button
    Friend WithEvents Select01Button As System.Windows.Forms.Button
    Friend WithEvents Bead06PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Bead05PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Bead04PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Bead03PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Bead02PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents OpenBeadFileButton As System.Windows.Forms.Button
    Friend WithEvents Bead01PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents BeadsListBox As System.Windows.Forms.ListBox
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents Preview2PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Preview1PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents DrawPreviewButton As System.Windows.Forms.Button
    Friend WithEvents Preview2Label As System.Windows.Forms.Label
    Friend WithEvents Preview1Label As System.Windows.Forms.Label
    Friend WithEvents CircularTab As System.Windows.Forms.TabPage
    Friend WithEvents LinearTab As System.Windows.Forms.TabPage
    Friend WithEvents SaveCirImageButton As System.Windows.Forms.Button
    Friend WithEvents CirQuitButton As System.Windows.Forms.Button
    Friend WithEvents LinearPanel As System.Windows.Forms.Panel
    Friend WithEvents Linear1PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ReorderButton As System.Windows.Forms.Button
    Friend WithEvents LinQuitButton As System.Windows.Forms.Button
    Friend WithEvents SaveLinImageButton As System.Windows.Forms.Button
    Friend WithEvents SelDeselectButton As System.Windows.Forms.Button
    Friend WithEvents ShiftRightButton As System.Windows.Forms.Button
    Friend WithEvents ShiftLeftButton As System.Windows.Forms.Button
    Friend WithEvents SelectAllButton As System.Windows.Forms.Button

End Class
