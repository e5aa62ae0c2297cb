<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelp))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.uxLabel = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.UxNumberOfFilesInList = New System.Windows.Forms.TextBox()
        Me.uxLblNumFiles = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.uxWellID = New System.Windows.Forms.GroupBox()
        Me.UxUwi = New System.Windows.Forms.RadioButton()
        Me.UxApi = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.UxRemove = New System.Windows.Forms.Button()
        Me.UxClearEvents = New System.Windows.Forms.Button()
        Me.UxViewNextFile = New System.Windows.Forms.Button()
        Me.UxSaveFiles = New System.Windows.Forms.Button()
        Me.UxClose = New System.Windows.Forms.Button()
        Me.UxDoNotShowAgain = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Panel2.SuspendLayout()
        Me.uxWellID.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(918, 349)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TabStop = False
        Me.TextBox1.Visible = False
        '
        'uxLabel
        '
        Me.uxLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uxLabel.Location = New System.Drawing.Point(15, 438)
        Me.uxLabel.Name = "uxLabel"
        Me.uxLabel.Size = New System.Drawing.Size(427, 28)
        Me.uxLabel.TabIndex = 2
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(3, 3)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox1.Size = New System.Drawing.Size(906, 372)
        Me.ListBox1.TabIndex = 3
        Me.ListBox1.Visible = False
        '
        'UxNumberOfFilesInList
        '
        Me.UxNumberOfFilesInList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UxNumberOfFilesInList.Location = New System.Drawing.Point(515, 8)
        Me.UxNumberOfFilesInList.Name = "UxNumberOfFilesInList"
        Me.UxNumberOfFilesInList.Size = New System.Drawing.Size(387, 22)
        Me.UxNumberOfFilesInList.TabIndex = 0
        Me.UxNumberOfFilesInList.TabStop = False
        Me.UxNumberOfFilesInList.Visible = False
        '
        'uxLblNumFiles
        '
        Me.uxLblNumFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxLblNumFiles.Location = New System.Drawing.Point(378, 11)
        Me.uxLblNumFiles.Name = "uxLblNumFiles"
        Me.uxLblNumFiles.Size = New System.Drawing.Size(128, 17)
        Me.uxLblNumFiles.TabIndex = 8
        Me.uxLblNumFiles.Text = "Number of files "
        Me.uxLblNumFiles.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.uxLblNumFiles.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(23, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(777, 262)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.uxWellID)
        Me.Panel2.Controls.Add(Me.uxLblNumFiles)
        Me.Panel2.Controls.Add(Me.UxNumberOfFilesInList)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(918, 70)
        Me.Panel2.TabIndex = 11
        '
        'uxWellID
        '
        Me.uxWellID.Controls.Add(Me.UxUwi)
        Me.uxWellID.Controls.Add(Me.UxApi)
        Me.uxWellID.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxWellID.Location = New System.Drawing.Point(32, 7)
        Me.uxWellID.Name = "uxWellID"
        Me.uxWellID.Size = New System.Drawing.Size(305, 52)
        Me.uxWellID.TabIndex = 11
        Me.uxWellID.TabStop = False
        Me.uxWellID.Text = "Well identifier is located on header line:"
        Me.uxWellID.Visible = False
        '
        'UxUwi
        '
        Me.UxUwi.AutoSize = True
        Me.UxUwi.Checked = True
        Me.UxUwi.Location = New System.Drawing.Point(29, 20)
        Me.UxUwi.Name = "UxUwi"
        Me.UxUwi.Size = New System.Drawing.Size(55, 21)
        Me.UxUwi.TabIndex = 1
        Me.UxUwi.TabStop = True
        Me.UxUwi.Text = "UWI"
        Me.UxUwi.UseVisualStyleBackColor = True
        '
        'UxApi
        '
        Me.UxApi.AutoSize = True
        Me.UxApi.Location = New System.Drawing.Point(180, 20)
        Me.UxApi.Name = "UxApi"
        Me.UxApi.Size = New System.Drawing.Size(50, 21)
        Me.UxApi.TabIndex = 2
        Me.UxApi.TabStop = True
        Me.UxApi.Text = "API"
        Me.UxApi.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.DataGridView1)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.ListBox1)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 70)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(918, 446)
        Me.Panel3.TabIndex = 12
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.UxRemove)
        Me.Panel4.Controls.Add(Me.UxClearEvents)
        Me.Panel4.Controls.Add(Me.UxViewNextFile)
        Me.Panel4.Controls.Add(Me.UxSaveFiles)
        Me.Panel4.Controls.Add(Me.UxClose)
        Me.Panel4.Controls.Add(Me.UxDoNotShowAgain)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 357)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(918, 89)
        Me.Panel4.TabIndex = 12
        '
        'UxRemove
        '
        Me.UxRemove.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UxRemove.Location = New System.Drawing.Point(357, 9)
        Me.UxRemove.Name = "UxRemove"
        Me.UxRemove.Size = New System.Drawing.Size(148, 61)
        Me.UxRemove.TabIndex = 12
        Me.UxRemove.Text = "Remove selected files from list"
        Me.UxRemove.UseVisualStyleBackColor = True
        Me.UxRemove.Visible = False
        '
        'UxClearEvents
        '
        Me.UxClearEvents.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UxClearEvents.Location = New System.Drawing.Point(357, 33)
        Me.UxClearEvents.Name = "UxClearEvents"
        Me.UxClearEvents.Size = New System.Drawing.Size(157, 33)
        Me.UxClearEvents.TabIndex = 17
        Me.UxClearEvents.Text = "Clear events log"
        Me.UxClearEvents.UseVisualStyleBackColor = True
        Me.UxClearEvents.Visible = False
        '
        'UxViewNextFile
        '
        Me.UxViewNextFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UxViewNextFile.Location = New System.Drawing.Point(181, 33)
        Me.UxViewNextFile.Name = "UxViewNextFile"
        Me.UxViewNextFile.Size = New System.Drawing.Size(169, 33)
        Me.UxViewNextFile.TabIndex = 16
        Me.UxViewNextFile.Text = "Click to view next file"
        Me.UxViewNextFile.UseVisualStyleBackColor = True
        Me.UxViewNextFile.Visible = False
        '
        'UxSaveFiles
        '
        Me.UxSaveFiles.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UxSaveFiles.Location = New System.Drawing.Point(104, 38)
        Me.UxSaveFiles.Name = "UxSaveFiles"
        Me.UxSaveFiles.Size = New System.Drawing.Size(139, 35)
        Me.UxSaveFiles.TabIndex = 15
        Me.UxSaveFiles.Text = "Download files"
        Me.UxSaveFiles.UseVisualStyleBackColor = True
        Me.UxSaveFiles.Visible = False
        '
        'UxClose
        '
        Me.UxClose.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UxClose.Location = New System.Drawing.Point(545, 33)
        Me.UxClose.Name = "UxClose"
        Me.UxClose.Size = New System.Drawing.Size(114, 37)
        Me.UxClose.TabIndex = 14
        Me.UxClose.Text = "Close form"
        Me.UxClose.UseVisualStyleBackColor = True
        '
        'UxDoNotShowAgain
        '
        Me.UxDoNotShowAgain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UxDoNotShowAgain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UxDoNotShowAgain.Location = New System.Drawing.Point(14, 46)
        Me.UxDoNotShowAgain.Name = "UxDoNotShowAgain"
        Me.UxDoNotShowAgain.Size = New System.Drawing.Size(333, 29)
        Me.UxDoNotShowAgain.TabIndex = 13
        Me.UxDoNotShowAgain.Text = "Do not show this form on startup"
        Me.UxDoNotShowAgain.UseVisualStyleBackColor = True
        Me.UxDoNotShowAgain.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 349)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(918, 97)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 349)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowTemplate.Height = 28
        Me.DataGridView1.Size = New System.Drawing.Size(918, 97)
        Me.DataGridView1.TabIndex = 10
        Me.DataGridView1.Visible = False
        '
        'frmHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(918, 516)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.uxLabel)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Help"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.uxWellID.ResumeLayout(False)
        Me.uxWellID.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents uxLabel As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents UxNumberOfFilesInList As System.Windows.Forms.TextBox
    Friend WithEvents uxLblNumFiles As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents uxWellID As System.Windows.Forms.GroupBox
    Friend WithEvents UxUwi As System.Windows.Forms.RadioButton
    Friend WithEvents UxApi As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents UxRemove As System.Windows.Forms.Button
    Friend WithEvents UxClearEvents As System.Windows.Forms.Button
    Friend WithEvents UxViewNextFile As System.Windows.Forms.Button
    Friend WithEvents UxSaveFiles As System.Windows.Forms.Button
    Friend WithEvents UxClose As System.Windows.Forms.Button
    Friend WithEvents UxDoNotShowAgain As CheckBox
End Class
