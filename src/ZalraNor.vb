Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ZalraNor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This is the designer's container for non-visual components such as ToolTip1 and the dialogs;
    ''' disposing it disposes them.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pbArrow2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbArrow1 As System.Windows.Forms.PictureBox
    Friend WithEvents nupArrow3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupArrow4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupArrow2 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' The order in which these fields are declared has no effect on layout or tab order.
    ''' </summary>
    Friend WithEvents nupArrow1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents cbSmartQuotes As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cbBitmapFillBehaviour As System.Windows.Forms.CheckBox
    Friend WithEvents gbFTP As System.Windows.Forms.GroupBox
    Friend WithEvents cbColorLinePopUp As System.Windows.Forms.CheckBox
    Friend WithEvents FTPConnectionType As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents nFTPConnectTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents nFTPConnectRetries As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents nFTPSendTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents label23 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents nFTPDataSendTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents nFTPPutFileAttempts As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents nFTPDataReceiveTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents RecentlyOpenedFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesignClipArtGalleryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FillsGalleryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbMultiLayerClipboard As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' This is Nothing until assigned. Concatenating it with &amp; treats Nothing as an empty
    ''' string, but calling .Length or other members on it throws.
    ''' </summary>
    Private sParagraph As String
    ''' <summary>
    ''' This starts as False.
    ''' </summary>
    Private k_Control_Active As Boolean
    ''' <summary>
    ''' This array is Nothing until it is assigned, so indexing it or reading Length before then
    ''' throws NullReferenceException. Because it is Public, code outside this assembly can replace
    ''' the array or change its elements.
    ''' </summary>
    Public XaraNames As String()
    ''' <summary>
    ''' This is Public and Nothing until set. Check it with String.IsNullOrEmpty before using it as
    ''' a key or path.
    ''' </summary>
    Public SelectedVersion As String
    Public VersionName As String
    ''' <summary>
    ''' This starts at 0 until assigned, so it cannot show whether an earlier value was ever stored.
    ''' </summary>
    Private OldIndex As Integer

End Class
