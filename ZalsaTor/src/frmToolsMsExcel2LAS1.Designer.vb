<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmToolsMsExcel2LAS1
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
        Me.components = New System.ComponentModel.Container()
        Me.Archive1DataSet = New ZalsaTor.Archive1DataSet()
        Me.Archive1DataSetBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.uxInstructions1 = New System.Windows.Forms.Label()
        Me.uxRadUseDonor = New System.Windows.Forms.RadioButton()
        Me.uxBoxHeadInfoFrmDonorFile = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.uxHeaderSource = New System.Windows.Forms.TextBox()
        Me.uxRadUseBlankHeader = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.uxLabel1 = New System.Windows.Forms.Label()
        Me.uxNullValue = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.uxClose = New System.Windows.Forms.Button()
        CType(Me.Archive1DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Archive1DataSetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.uxBoxHeadInfoFrmDonorFile.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Archive1DataSet
        '
        Me.Archive1DataSet.DataSetName = "Archive1DataSet"
        Me.Archive1DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Archive1DataSetBindingSource
        '
        Me.Archive1DataSetBindingSource.DataSource = Me.Archive1DataSet
        Me.Archive1DataSetBindingSource.Position = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.uxLabel1)
        Me.Panel1.Controls.Add(Me.uxNullValue)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1059, 231)
        Me.Panel1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1059, 147)
        Me.Panel2.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox1.Controls.Add(Me.uxInstructions1)
        Me.GroupBox1.Controls.Add(Me.uxRadUseDonor)
        Me.GroupBox1.Controls.Add(Me.uxBoxHeadInfoFrmDonorFile)
        Me.GroupBox1.Controls.Add(Me.uxRadUseBlankHeader)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(966, 133)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Step #1:  Select heading options"
        '
        'uxInstructions1
        '
        Me.uxInstructions1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxInstructions1.ForeColor = System.Drawing.Color.Red
        Me.uxInstructions1.Location = New System.Drawing.Point(33, 92)
        Me.uxInstructions1.Name = "uxInstructions1"
        Me.uxInstructions1.Size = New System.Drawing.Size(273, 33)
        Me.uxInstructions1.TabIndex = 20
        Me.uxInstructions1.Text = "Use browse button to select LAS file with desired heading."
        Me.uxInstructions1.Visible = False
        '
        'uxRadUseDonor
        '
        Me.uxRadUseDonor.AutoSize = True
        Me.uxRadUseDonor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRadUseDonor.Location = New System.Drawing.Point(5, 64)
        Me.uxRadUseDonor.Name = "uxRadUseDonor"
        Me.uxRadUseDonor.Size = New System.Drawing.Size(235, 20)
        Me.uxRadUseDonor.TabIndex = 5
        Me.uxRadUseDonor.TabStop = True
        Me.uxRadUseDonor.Text = "Get header from a donor LAS file"
        Me.uxRadUseDonor.UseVisualStyleBackColor = True
        '
        'uxBoxHeadInfoFrmDonorFile
        '
        Me.uxBoxHeadInfoFrmDonorFile.Controls.Add(Me.Button1)
        Me.uxBoxHeadInfoFrmDonorFile.Controls.Add(Me.uxHeaderSource)
        Me.uxBoxHeadInfoFrmDonorFile.Location = New System.Drawing.Point(284, 57)
        Me.uxBoxHeadInfoFrmDonorFile.Name = "uxBoxHeadInfoFrmDonorFile"
        Me.uxBoxHeadInfoFrmDonorFile.Size = New System.Drawing.Size(632, 65)
        Me.uxBoxHeadInfoFrmDonorFile.TabIndex = 6
        Me.uxBoxHeadInfoFrmDonorFile.TabStop = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(117, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(66, 26)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Browse:"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'uxHeaderSource
        '
        Me.uxHeaderSource.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxHeaderSource.Location = New System.Drawing.Point(189, 9)
        Me.uxHeaderSource.Multiline = True
        Me.uxHeaderSource.Name = "uxHeaderSource"
        Me.uxHeaderSource.Size = New System.Drawing.Size(443, 42)
        Me.uxHeaderSource.TabIndex = 0
        Me.uxHeaderSource.TabStop = False
        '
        'uxRadUseBlankHeader
        '
        Me.uxRadUseBlankHeader.AutoSize = True
        Me.uxRadUseBlankHeader.Checked = True
        Me.uxRadUseBlankHeader.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRadUseBlankHeader.Location = New System.Drawing.Point(5, 21)
        Me.uxRadUseBlankHeader.Name = "uxRadUseBlankHeader"
        Me.uxRadUseBlankHeader.Size = New System.Drawing.Size(345, 20)
        Me.uxRadUseBlankHeader.TabIndex = 1
        Me.uxRadUseBlankHeader.TabStop = True
        Me.uxRadUseBlankHeader.Text = "Put .xls file name in UWI/API, WELL, and LOC lines"
        Me.uxRadUseBlankHeader.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.18868!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(796, 166)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 20)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Null Value:"
        '
        'uxLabel1
        '
        Me.uxLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.150944!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabel1.ForeColor = System.Drawing.Color.Red
        Me.uxLabel1.Location = New System.Drawing.Point(10, 149)
        Me.uxLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.uxLabel1.Name = "uxLabel1"
        Me.uxLabel1.Size = New System.Drawing.Size(538, 71)
        Me.uxLabel1.TabIndex = 7
        Me.uxLabel1.Text = "Label1"
        '
        'uxNullValue
        '
        Me.uxNullValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.18868!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNullValue.Location = New System.Drawing.Point(891, 164)
        Me.uxNullValue.Name = "uxNullValue"
        Me.uxNullValue.Size = New System.Drawing.Size(131, 24)
        Me.uxNullValue.TabIndex = 11
        Me.uxNullValue.Text = "-999.25"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 237)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1059, 257)
        Me.DataGridView1.TabIndex = 0
        '
        'uxClose
        '
        Me.uxClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.18868!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxClose.Location = New System.Drawing.Point(891, 501)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(142, 32)
        Me.uxClose.TabIndex = 9
        Me.uxClose.Text = "Close/Cancel"
        Me.uxClose.UseVisualStyleBackColor = True
        '
        'frmToolsMsExcel2LAS1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1059, 536)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.uxClose)
        Me.Controls.Add(Me.DataGridView1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.792453!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmToolsMsExcel2LAS1"
        Me.Text = "Convert MS Excel to LAS 2.0"
        CType(Me.Archive1DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Archive1DataSetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.uxBoxHeadInfoFrmDonorFile.ResumeLayout(False)
        Me.uxBoxHeadInfoFrmDonorFile.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Archive1DataSet As ZalsaTor.Archive1DataSet
    Friend WithEvents Archive1DataSetBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents uxLabel1 As System.Windows.Forms.Label
    Friend WithEvents uxClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uxNullValue As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents uxInstructions1 As System.Windows.Forms.Label
    Friend WithEvents uxRadUseDonor As System.Windows.Forms.RadioButton
    Friend WithEvents uxBoxHeadInfoFrmDonorFile As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents uxHeaderSource As System.Windows.Forms.TextBox
    Friend WithEvents uxRadUseBlankHeader As System.Windows.Forms.RadioButton

End Class
