<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DesignGallery
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbxShowThumbs = New System.Windows.Forms.CheckBox
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnDoIt = New System.Windows.Forms.Button
        Me.cboRows = New System.Windows.Forms.ComboBox
        Me.txtMoveToRow = New System.Windows.Forms.TextBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.dgvDesignGallery = New System.Windows.Forms.DataGridView
        Me.Number = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FolderPath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GalleryType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lstvGallery = New System.Windows.Forms.ListView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnWrite = New System.Windows.Forms.Button
        Me.btnMoveDown = New System.Windows.Forms.Button
        Me.btnMoveUp = New System.Windows.Forms.Button
        Me.picThumbnail = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgvDesignGallery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picThumbnail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbxShowThumbs
        '
        Me.cbxShowThumbs.AutoSize = True
        Me.cbxShowThumbs.Location = New System.Drawing.Point(370, 116)
        Me.cbxShowThumbs.Name = "cbxShowThumbs"
        Me.cbxShowThumbs.Size = New System.Drawing.Size(64, 17)
        Me.cbxShowThumbs.TabIndex = 22
        Me.cbxShowThumbs.Text = "Preview"
        Me.ToolTip1.SetToolTip(Me.cbxShowThumbs, "Enable display of thumbnail images.")
        Me.cbxShowThumbs.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(12, 120)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(91, 23)
        Me.btnRefresh.TabIndex = 21
        Me.btnRefresh.Text = "Refresh"
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Read the Registry and update the grid.")
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(464, 116)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 18
        Me.btnClose.Text = "&Close"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close this window and return to ZalraNor.")
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.btnDoIt)
        Me.Panel2.Controls.Add(Me.cboRows)
        Me.Panel2.Controls.Add(Me.txtMoveToRow)
        Me.Panel2.Location = New System.Drawing.Point(12, 58)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(183, 34)
        Me.Panel2.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.Panel2, "Move selected row" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to a specific row" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "you enter.")
        '
        'btnDoIt
        '
        Me.btnDoIt.Location = New System.Drawing.Point(130, 4)
        Me.btnDoIt.Name = "btnDoIt"
        Me.btnDoIt.Size = New System.Drawing.Size(46, 23)
        Me.btnDoIt.TabIndex = 31
        Me.btnDoIt.Text = "Do IT!"
        Me.ToolTip1.SetToolTip(Me.btnDoIt, "Perform the Move.")
        Me.btnDoIt.UseVisualStyleBackColor = True
        '
        'cboRows
        '
        Me.cboRows.FormattingEnabled = True
        Me.cboRows.Location = New System.Drawing.Point(86, 6)
        Me.cboRows.Name = "cboRows"
        Me.cboRows.Size = New System.Drawing.Size(38, 21)
        Me.cboRows.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.cboRows, "Enter or select a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "row number.")
        '
        'txtMoveToRow
        '
        Me.txtMoveToRow.BackColor = System.Drawing.SystemColors.Window
        Me.txtMoveToRow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMoveToRow.Location = New System.Drawing.Point(5, 7)
        Me.txtMoveToRow.Name = "txtMoveToRow"
        Me.txtMoveToRow.Size = New System.Drawing.Size(75, 20)
        Me.txtMoveToRow.TabIndex = 29
        Me.txtMoveToRow.Text = "Move to Row"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgvDesignGallery)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lstvGallery)
        Me.SplitContainer1.Size = New System.Drawing.Size(654, 329)
        Me.SplitContainer1.SplitterDistance = 169
        Me.SplitContainer1.TabIndex = 15
        '
        'dgvDesignGallery
        '
        Me.dgvDesignGallery.AllowUserToAddRows = False
        Me.dgvDesignGallery.AllowUserToDeleteRows = False
        Me.dgvDesignGallery.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDesignGallery.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Number, Me.Description, Me.FolderPath, Me.GalleryType})
        Me.dgvDesignGallery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDesignGallery.Location = New System.Drawing.Point(0, 0)
        Me.dgvDesignGallery.MultiSelect = False
        Me.dgvDesignGallery.Name = "dgvDesignGallery"
        Me.dgvDesignGallery.RowHeadersVisible = False
        Me.dgvDesignGallery.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDesignGallery.Size = New System.Drawing.Size(169, 329)
        Me.dgvDesignGallery.TabIndex = 1
        '
        'Number
        '
        Me.Number.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Number.DefaultCellStyle = DataGridViewCellStyle1
        Me.Number.HeaderText = "#"
        Me.Number.Name = "Number"
        Me.Number.Width = 30
        '
        'Description
        '
        Me.Description.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Description.DefaultCellStyle = DataGridViewCellStyle2
        Me.Description.HeaderText = "Gallery Name"
        Me.Description.Name = "Description"
        '
        'FolderPath
        '
        Me.FolderPath.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FolderPath.DefaultCellStyle = DataGridViewCellStyle3
        Me.FolderPath.HeaderText = "Folder Path"
        Me.FolderPath.Name = "FolderPath"
        Me.FolderPath.ReadOnly = True
        Me.FolderPath.Visible = False
        '
        'GalleryType
        '
        Me.GalleryType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.GalleryType.HeaderText = "Gallery Type"
        Me.GalleryType.Name = "GalleryType"
        Me.GalleryType.Visible = False
        '
        'lstvGallery
        '
        Me.lstvGallery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstvGallery.Location = New System.Drawing.Point(0, 0)
        Me.lstvGallery.Name = "lstvGallery"
        Me.lstvGallery.Size = New System.Drawing.Size(481, 329)
        Me.lstvGallery.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstvGallery.TabIndex = 0
        Me.lstvGallery.UseCompatibleStateImageBehavior = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.btnWrite)
        Me.Panel1.Controls.Add(Me.btnMoveDown)
        Me.Panel1.Controls.Add(Me.btnMoveUp)
        Me.Panel1.Controls.Add(Me.cbxShowThumbs)
        Me.Panel1.Controls.Add(Me.btnRefresh)
        Me.Panel1.Controls.Add(Me.picThumbnail)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 329)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(654, 148)
        Me.Panel1.TabIndex = 17
        '
        'btnWrite
        '
        Me.btnWrite.Location = New System.Drawing.Point(12, 95)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(91, 23)
        Me.btnWrite.TabIndex = 25
        Me.btnWrite.Text = "Write List"
        Me.btnWrite.UseVisualStyleBackColor = True
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Location = New System.Drawing.Point(12, 32)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(91, 23)
        Me.btnMoveDown.TabIndex = 24
        Me.btnMoveDown.Text = "Move Down"
        Me.btnMoveDown.UseVisualStyleBackColor = True
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Location = New System.Drawing.Point(12, 7)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(91, 23)
        Me.btnMoveUp.TabIndex = 23
        Me.btnMoveUp.Text = "Move Up"
        Me.btnMoveUp.UseVisualStyleBackColor = True
        '
        'picThumbnail
        '
        Me.picThumbnail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picThumbnail.InitialImage = Global.ZalraNor.My.Resources.Resources.blank_preview
        Me.picThumbnail.Location = New System.Drawing.Point(218, 11)
        Me.picThumbnail.MinimumSize = New System.Drawing.Size(128, 128)
        Me.picThumbnail.Name = "picThumbnail"
        Me.picThumbnail.Size = New System.Drawing.Size(128, 128)
        Me.picThumbnail.TabIndex = 19
        Me.picThumbnail.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(558, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 39)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "©Sam Carter" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Code: Sam Carter" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "UI: Alex Morgan"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(557, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 23)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "ZalraNor"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.ZalraNor.My.Resources.Resources.zalranor64
        Me.PictureBox1.Location = New System.Drawing.Point(560, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'imgList
        '
        Me.imgList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgList.ImageSize = New System.Drawing.Size(32, 32)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'DesignGallery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(654, 477)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "DesignGallery"
        Me.Text = "Design Gallery"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgvDesignGallery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picThumbnail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvDesignGallery As System.Windows.Forms.DataGridView
    Friend WithEvents lstvGallery As System.Windows.Forms.ListView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents picThumbnail As System.Windows.Forms.PictureBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents cbxShowThumbs As System.Windows.Forms.CheckBox
    Friend WithEvents Number As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FolderPath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GalleryType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button
    Friend WithEvents btnWrite As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnDoIt As System.Windows.Forms.Button
    Friend WithEvents cboRows As System.Windows.Forms.ComboBox
    Friend WithEvents txtMoveToRow As System.Windows.Forms.TextBox
End Class
