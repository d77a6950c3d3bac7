Partial Class ZalraNor
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnColour As System.Windows.Forms.Button
    Friend WithEvents cbListSubMenus As System.Windows.Forms.CheckBox
    Friend WithEvents cbListInFonts As System.Windows.Forms.CheckBox
    Friend WithEvents cbListFullNames As System.Windows.Forms.CheckBox
    Friend WithEvents cbLivePreview As System.Windows.Forms.CheckBox
    Friend WithEvents cbInstantPreview As System.Windows.Forms.CheckBox
    Friend WithEvents cbListTypeIcon As System.Windows.Forms.CheckBox
    Friend WithEvents cbListTopSection As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MyVersion As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gbFillBlobHitDetect As System.Windows.Forms.GroupBox
    Friend WithEvents nFillBlobHitDetect As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbFreehandEndHitDetect As System.Windows.Forms.GroupBox
    Friend WithEvents nFreehandEndHitDetect As System.Windows.Forms.NumericUpDown
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbCreateBitmapDPI As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbTransparencyBecomesCurrent As System.Windows.Forms.CheckBox
    Friend WithEvents gbArrows As System.Windows.Forms.GroupBox
    Friend WithEvents pbArrow4 As System.Windows.Forms.PictureBox
    Friend WithEvents pbArrow3 As System.Windows.Forms.PictureBox
End Class
