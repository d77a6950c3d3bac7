<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FillsGallery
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cbxTilePreview = New System.Windows.Forms.CheckBox
        Me.btnMoveUp = New System.Windows.Forms.Button
        Me.btnMoveDown = New System.Windows.Forms.Button
        Me.btnWrite = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.picPreview = New System.Windows.Forms.PictureBox
        Me.cbxPreview = New System.Windows.Forms.CheckBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.dgvFillsGallery = New System.Windows.Forms.DataGridView
        Me.Number = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FolderPath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GalleryType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lstvFills = New System.Windows.Forms.ListView
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.cboRows = New System.Windows.Forms.ComboBox
        Me.btnDoIt = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgvFillsGallery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.cbxTilePreview)
        Me.Panel1.Controls.Add(Me.btnMoveUp)
        Me.Panel1.Controls.Add(Me.btnMoveDown)
        Me.Panel1.Controls.Add(Me.btnWrite)
        Me.Panel1.Controls.Add(Me.btnRefresh)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.picPreview)
        Me.Panel1.Controls.Add(Me.cbxPreview)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 329)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(654, 148)
        Me.Panel1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(560, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 39)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "©Chris Miller" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Code: Chris Miller" & Global.Microsoft.VisualBasic.ChrW(13) & "" & Global.Microsoft.VisualBasic.ChrW(10) & "UI: Dana Brook"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(559, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 23)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "ZalraNor"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.zalranor64
        Me.PictureBox1.Location = New System.Drawing.Point(562, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'cbxTilePreview
        '
        Me.cbxTilePreview.AutoSize = True
        Me.cbxTilePreview.Location = New System.Drawing.Point(375, 91)
        Me.cbxTilePreview.Name = "cbxTilePreview"
        Me.cbxTilePreview.Size = New System.Drawing.Size(84, 17)
        Me.cbxTilePreview.TabIndex = 7
        Me.cbxTilePreview.Text = "Tile Preview"
        Me.cbxTilePreview.UseVisualStyleBackColor = True
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Location = New System.Drawing.Point(12, 5)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(91, 23)
        Me.btnMoveUp.TabIndex = 6
        Me.btnMoveUp.Text = "Move Up"
        Me.btnMoveUp.UseVisualStyleBackColor = True
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Location = New System.Drawing.Point(12, 34)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(91, 23)
        Me.btnMoveDown.TabIndex = 5
        Me.btnMoveDown.Text = "Move Down"
        Me.btnMoveDown.UseVisualStyleBackColor = True
        '
        'btnWrite
        '
        Me.btnWrite.Location = New System.Drawing.Point(12, 92)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(91, 23)
        Me.btnWrite.TabIndex = 4
        Me.btnWrite.Text = "Write List"
        Me.btnWrite.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(12, 121)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(91, 23)
        Me.btnRefresh.TabIndex = 3
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(464, 116)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'picPreview
        '
        Me.picPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPreview.Location = New System.Drawing.Point(232, 12)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(128, 128)
        Me.picPreview.TabIndex = 1
        Me.picPreview.TabStop = False
        '
        'cbxPreview
        '
        Me.cbxPreview.AutoSize = True
        Me.cbxPreview.Location = New System.Drawing.Point(375, 116)
        Me.cbxPreview.Name = "cbxPreview"
        Me.cbxPreview.Size = New System.Drawing.Size(64, 17)
        Me.cbxPreview.TabIndex = 0
        Me.cbxPreview.Text = "Preview"
        Me.cbxPreview.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgvFillsGallery)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lstvFills)
        Me.SplitContainer1.Size = New System.Drawing.Size(654, 329)
        Me.SplitContainer1.SplitterDistance = 171
        Me.SplitContainer1.TabIndex = 1
        '
        'dgvFillsGallery
        '
        Me.dgvFillsGallery.AllowUserToAddRows = False
        Me.dgvFillsGallery.AllowUserToDeleteRows = False
        Me.dgvFillsGallery.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFillsGallery.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Number, Me.Description, Me.FolderPath, Me.GalleryType})
        Me.dgvFillsGallery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFillsGallery.Location = New System.Drawing.Point(0, 0)
        Me.dgvFillsGallery.MultiSelect = False
        Me.dgvFillsGallery.Name = "dgvFillsGallery"
        Me.dgvFillsGallery.RowHeadersVisible = False
        Me.dgvFillsGallery.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFillsGallery.Size = New System.Drawing.Size(171, 329)
        Me.dgvFillsGallery.TabIndex = 0
        '
        'Number
        '
        Me.Number.HeaderText = "#"
        Me.Number.Name = "Number"
        Me.Number.Width = 30
        '
        'Description
        '
        Me.Description.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Description.HeaderText = "Description"
        Me.Description.Name = "Description"
        '
        'FolderPath
        '
        Me.FolderPath.HeaderText = "Folder Path"
        Me.FolderPath.Name = "FolderPath"
        Me.FolderPath.Visible = False
        '
        'GalleryType
        '
        Me.GalleryType.HeaderText = "Gallery Type"
        Me.GalleryType.Name = "GalleryType"
        Me.GalleryType.Visible = False
        '
        'lstvFills
        '
        Me.lstvFills.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstvFills.Location = New System.Drawing.Point(0, 0)
        Me.lstvFills.Name = "lstvFills"
        Me.lstvFills.Size = New System.Drawing.Size(479, 329)
        Me.lstvFills.TabIndex = 0
        Me.lstvFills.UseCompatibleStateImageBehavior = False
        '
        'imgList
        '
        Me.imgList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.btnDoIt)
        Me.Panel2.Controls.Add(Me.cboRows)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Location = New System.Drawing.Point(12, 61)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 27)
        Me.Panel2.TabIndex = 21
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(3, 1)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(73, 20)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "Move to Row"
        '
        'cboRows
        '
        Me.cboRows.FormattingEnabled = True
        Me.cboRows.Location = New System.Drawing.Point(82, 1)
        Me.cboRows.Name = "cboRows"
        Me.cboRows.Size = New System.Drawing.Size(41, 21)
        Me.cboRows.TabIndex = 1
        '
        'btnDoIt
        '
        Me.btnDoIt.Location = New System.Drawing.Point(129, 1)
        Me.btnDoIt.Name = "btnDoIt"
        Me.btnDoIt.Size = New System.Drawing.Size(53, 23)
        Me.btnDoIt.TabIndex = 2
        Me.btnDoIt.Text = "Do It!"
        Me.btnDoIt.UseVisualStyleBackColor = True
        '
        'FillsGallery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(654, 477)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FillsGallery"
        Me.Text = "FillsGallery"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgvFillsGallery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvFillsGallery As System.Windows.Forms.DataGridView
    Friend WithEvents lstvFills As System.Windows.Forms.ListView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents cbxPreview As System.Windows.Forms.CheckBox
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents Number As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FolderPath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GalleryType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnWrite As System.Windows.Forms.Button
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button
    Friend WithEvents cbxTilePreview As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnDoIt As System.Windows.Forms.Button
    Friend WithEvents cboRows As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

End Class
