Partial Class ZalraNor
    Inherits System.Windows.Forms.Form

    Friend WithEvents nFTPReceiveTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents FTPReceiveTimeout As System.Windows.Forms.Label
    Friend WithEvents cbFTPTrace As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gbImportPixelSize As System.Windows.Forms.GroupBox
    Friend WithEvents cbResizeToPixelSize As System.Windows.Forms.CheckBox
    Friend WithEvents cboMaxImportPixelSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents tabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tabBlobs As System.Windows.Forms.TabPage
    Friend WithEvents tabText As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tabBitmap As System.Windows.Forms.TabPage
    Friend WithEvents tabArrowScale As System.Windows.Forms.TabPage
    Friend WithEvents tabFTP As System.Windows.Forms.TabPage
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents lblMaskColor As System.Windows.Forms.Label
    Friend WithEvents btnMaskColor As System.Windows.Forms.Button
    Friend WithEvents nMaskTrans As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMaskTransparency As System.Windows.Forms.Label
    Friend WithEvents tabAbout As System.Windows.Forms.TabPage
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cbAutoDeselectFreehand As System.Windows.Forms.CheckBox
    Friend WithEvents nAutoJoinDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbFreehandPtrCrosshair As System.Windows.Forms.CheckBox
    Friend WithEvents lblAutoJoinDelay As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label

End Class
