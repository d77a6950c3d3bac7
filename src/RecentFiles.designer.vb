<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecentFiles
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvRecentFiles = New System.Windows.Forms.DataGridView
        Me.Record = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FileName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LastModified = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FilePath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FileSize = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Program = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RegPath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.KeyName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Thumbnail = New System.Windows.Forms.DataGridViewImageColumn
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btndeselect = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnWriteList = New System.Windows.Forms.Button
        Me.cbxShowThumbnails = New System.Windows.Forms.CheckBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbxOpenWith = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        CType(Me.dgvRecentFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvRecentFiles)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(664, 341)
        Me.Panel1.TabIndex = 0
        '
        'dgvRecentFiles
        '
        Me.dgvRecentFiles.AllowUserToAddRows = False
        Me.dgvRecentFiles.AllowUserToDeleteRows = False
        Me.dgvRecentFiles.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvRecentFiles.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvRecentFiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRecentFiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Record, Me.FileName, Me.LastModified, Me.FilePath, Me.FileSize, Me.Program, Me.RegPath, Me.KeyName, Me.Thumbnail})
        Me.dgvRecentFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvRecentFiles.Location = New System.Drawing.Point(0, 0)
        Me.dgvRecentFiles.Name = "dgvRecentFiles"
        Me.dgvRecentFiles.ReadOnly = True
        Me.dgvRecentFiles.RowHeadersVisible = False
        Me.dgvRecentFiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRecentFiles.Size = New System.Drawing.Size(664, 341)
        Me.dgvRecentFiles.TabIndex = 0
        '
        'Record
        '
        Me.Record.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Record.DefaultCellStyle = DataGridViewCellStyle1
        Me.Record.HeaderText = "#"
        Me.Record.Name = "Record"
        Me.Record.ReadOnly = True
        Me.Record.Width = 5
        '
        'FileName
        '
        Me.FileName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FileName.DefaultCellStyle = DataGridViewCellStyle2
        Me.FileName.HeaderText = "File Name"
        Me.FileName.Name = "FileName"
        Me.FileName.ReadOnly = True
        Me.FileName.Width = 79
        '
        'LastModified
        '
        DataGridViewCellStyle3.Format = "G"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.LastModified.DefaultCellStyle = DataGridViewCellStyle3
        Me.LastModified.HeaderText = "Last Modified"
        Me.LastModified.Name = "LastModified"
        Me.LastModified.ReadOnly = True
        '
        'FilePath
        '
        Me.FilePath.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FilePath.DefaultCellStyle = DataGridViewCellStyle4
        Me.FilePath.HeaderText = "File Path"
        Me.FilePath.Name = "FilePath"
        Me.FilePath.ReadOnly = True
        '
        'FileSize
        '
        Me.FileSize.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.FileSize.DefaultCellStyle = DataGridViewCellStyle5
        Me.FileSize.HeaderText = "File Size"
        Me.FileSize.Name = "FileSize"
        Me.FileSize.ReadOnly = True
        Me.FileSize.Width = 71
        '
        'Program
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Program.DefaultCellStyle = DataGridViewCellStyle6
        Me.Program.HeaderText = "Program"
        Me.Program.Name = "Program"
        Me.Program.ReadOnly = True
        '
        'RegPath
        '
        Me.RegPath.HeaderText = "Registry Path"
        Me.RegPath.Name = "RegPath"
        Me.RegPath.ReadOnly = True
        Me.RegPath.Visible = False
        '
        'KeyName
        '
        Me.KeyName.HeaderText = "KeyName"
        Me.KeyName.Name = "KeyName"
        Me.KeyName.ReadOnly = True
        Me.KeyName.Visible = False
        '
        'Thumbnail
        '
        Me.Thumbnail.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Thumbnail.HeaderText = "Thumbnail"
        Me.Thumbnail.Name = "Thumbnail"
        Me.Thumbnail.ReadOnly = True
        Me.Thumbnail.Visible = False
        '
        'btnRemove
        '
        Me.btnRemove.Enabled = False
        Me.btnRemove.Location = New System.Drawing.Point(12, 357)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(91, 23)
        Me.btnRemove.TabIndex = 1
        Me.btnRemove.Text = "Remove"
        Me.ToolTip1.SetToolTip(Me.btnRemove, "Remove selected files" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from the grid and the Registry." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Grid will automatically be refreshed.")
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(436, 446)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close this window" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and return to ZalraNor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "main window.")
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btndeselect
        '
        Me.btndeselect.Location = New System.Drawing.Point(12, 386)
        Me.btndeselect.Name = "btndeselect"
        Me.btndeselect.Size = New System.Drawing.Size(91, 23)
        Me.btndeselect.TabIndex = 3
        Me.btndeselect.Text = "De-Select All"
        Me.ToolTip1.SetToolTip(Me.btndeselect, "De-Selected any  selected files in the grid.")
        Me.btndeselect.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(12, 444)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(91, 23)
        Me.btnRefresh.TabIndex = 5
        Me.btnRefresh.Text = "Refresh"
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Read the Registry and update the grid." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnWriteList
        '
        Me.btnWriteList.Location = New System.Drawing.Point(12, 415)
        Me.btnWriteList.Name = "btnWriteList"
        Me.btnWriteList.Size = New System.Drawing.Size(91, 23)
        Me.btnWriteList.TabIndex = 6
        Me.btnWriteList.Text = "Write List"
        Me.ToolTip1.SetToolTip(Me.btnWriteList, "Write listed files to the Registry." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Not required after removing files.")
        Me.btnWriteList.UseVisualStyleBackColor = True
        '
        'cbxShowThumbnails
        '
        Me.cbxShowThumbnails.AutoSize = True
        Me.cbxShowThumbnails.Location = New System.Drawing.Point(286, 450)
        Me.cbxShowThumbnails.Name = "cbxShowThumbnails"
        Me.cbxShowThumbnails.Size = New System.Drawing.Size(64, 17)
        Me.cbxShowThumbnails.TabIndex = 7
        Me.cbxShowThumbnails.Text = "Preview"
        Me.ToolTip1.SetToolTip(Me.cbxShowThumbnails, "Enable display of thumbnail images.")
        Me.cbxShowThumbnails.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.zalranor64
        Me.PictureBox2.Location = New System.Drawing.Point(562, 347)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox2.TabIndex = 8
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.InitialImage = My.Resources.Resources.blank_preview
        Me.PictureBox1.Location = New System.Drawing.Point(118, 347)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(559, 413)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 23)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "ZalraNor"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(560, 439)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 39)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "©Jane Doe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Code: Jane Doe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "UI: Jo" & _
            "hn Roe"
        '
        'cbxOpenWith
        '
        Me.cbxOpenWith.AutoSize = True
        Me.cbxOpenWith.Location = New System.Drawing.Point(286, 419)
        Me.cbxOpenWith.Name = "cbxOpenWith"
        Me.cbxOpenWith.Size = New System.Drawing.Size(77, 17)
        Me.cbxOpenWith.TabIndex = 11
        Me.cbxOpenWith.Text = "Open with "
        Me.ToolTip1.SetToolTip(Me.cbxOpenWith, "Open with version of the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Recently Opened File" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or with the .xar registered version.")
        Me.cbxOpenWith.UseVisualStyleBackColor = True
        '
        'RecentFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 487)
        Me.Controls.Add(Me.cbxOpenWith)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.cbxShowThumbnails)
        Me.Controls.Add(Me.btnWriteList)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btndeselect)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "RecentFiles"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "RecentFiles"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvRecentFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvRecentFiles As System.Windows.Forms.DataGridView
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btndeselect As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnWriteList As System.Windows.Forms.Button
    Friend WithEvents cbxShowThumbnails As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cbxOpenWith As System.Windows.Forms.CheckBox
    Friend WithEvents Record As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FileName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LastModified As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FilePath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FileSize As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Program As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RegPath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KeyName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Thumbnail As System.Windows.Forms.DataGridViewImageColumn
End Class
