Partial Class ZalraNor
    Inherits System.Windows.Forms.Form

    Friend WithEvents GuideLayerColour As System.Windows.Forms.ColorDialog
    Friend WithEvents gbVersion As System.Windows.Forms.GroupBox
    Friend WithEvents lblIniVersion As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbHighQualityAA As System.Windows.Forms.CheckBox
    Friend WithEvents cbAllPagesTheSame As System.Windows.Forms.CheckBox
    Friend WithEvents cbPressureMode As System.Windows.Forms.CheckBox
    Friend WithEvents cbHarderToDock As System.Windows.Forms.CheckBox
    Friend WithEvents cbLoadCurrentAttributes As System.Windows.Forms.CheckBox
    Friend WithEvents cbZoomToFit As System.Windows.Forms.CheckBox
    Friend WithEvents cbMakeBak As System.Windows.Forms.CheckBox
    Friend WithEvents gbSelectionBlobs As System.Windows.Forms.GroupBox
    Friend WithEvents lblUnselectedBlobs As System.Windows.Forms.Label
    Friend WithEvents nUnselectedBlobs As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblSelectedBlobs As System.Windows.Forms.Label
    Friend WithEvents nSelectedBlobs As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbMSSelectedBlobs As System.Windows.Forms.GroupBox
    Friend WithEvents lblMSUnselectedBlobs As System.Windows.Forms.Label
    Friend WithEvents nMSunselectedBlobs As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMSselectedBlobs As System.Windows.Forms.Label
    Friend WithEvents nMSselectedBlobs As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents gbFontList As System.Windows.Forms.GroupBox
    Friend WithEvents cbCreateCusp As System.Windows.Forms.CheckBox
    Friend WithEvents cbCreateCurve As System.Windows.Forms.CheckBox
    Friend WithEvents lblGuidesColor As System.Windows.Forms.Label
End Class
