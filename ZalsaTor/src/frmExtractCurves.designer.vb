<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExtractCurves
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents lstChosenCrvs As System.Windows.Forms.ListBox
    Public WithEvents cmdRemoveAll As System.Windows.Forms.Button
    Public WithEvents cmdRemove As System.Windows.Forms.Button
    Public WithEvents cmdSelect As System.Windows.Forms.Button
    Public WithEvents cmdSelectAll As System.Windows.Forms.Button
    Public WithEvents lstPossibleCrvs As System.Windows.Forms.ListBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
	Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
	Public CommonDialog1Save As System.Windows.Forms.SaveFileDialog
	Public CommonDialog1Font As System.Windows.Forms.FontDialog
	Public CommonDialog1Color As System.Windows.Forms.ColorDialog
	Public CommonDialog1Print As System.Windows.Forms.PrintDialog
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExtractCurves))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.CommonDialog1Font = New System.Windows.Forms.FontDialog()
        Me.CommonDialog1Color = New System.Windows.Forms.ColorDialog()
        Me.CommonDialog1Print = New System.Windows.Forms.PrintDialog()
        Me.lstChosenCrvs = New System.Windows.Forms.ListBox()
        Me.cmdRemoveAll = New System.Windows.Forms.Button()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.cmdSelectAll = New System.Windows.Forms.Button()
        Me.lstPossibleCrvs = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.uxClose = New System.Windows.Forms.Button()
        Me.uxContinue = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lstChosenCrvs
        '
        Me.lstChosenCrvs.BackColor = System.Drawing.SystemColors.Window
        Me.lstChosenCrvs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstChosenCrvs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstChosenCrvs.Location = New System.Drawing.Point(304, 102)
        Me.lstChosenCrvs.Margin = New System.Windows.Forms.Padding(4)
        Me.lstChosenCrvs.Name = "lstChosenCrvs"
        Me.lstChosenCrvs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstChosenCrvs.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstChosenCrvs.Size = New System.Drawing.Size(159, 251)
        Me.lstChosenCrvs.TabIndex = 7
        Me.lstChosenCrvs.TabStop = False
        '
        'cmdRemoveAll
        '
        Me.cmdRemoveAll.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemoveAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemoveAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemoveAll.Location = New System.Drawing.Point(200, 217)
        Me.cmdRemoveAll.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRemoveAll.Name = "cmdRemoveAll"
        Me.cmdRemoveAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemoveAll.Size = New System.Drawing.Size(81, 26)
        Me.cmdRemoveAll.TabIndex = 6
        Me.cmdRemoveAll.Text = "Remove All"
        Me.cmdRemoveAll.UseVisualStyleBackColor = False
        '
        'cmdRemove
        '
        Me.cmdRemove.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemove.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemove.Location = New System.Drawing.Point(200, 190)
        Me.cmdRemove.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemove.Size = New System.Drawing.Size(81, 26)
        Me.cmdRemove.TabIndex = 5
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = False
        '
        'cmdSelect
        '
        Me.cmdSelect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelect.Location = New System.Drawing.Point(200, 136)
        Me.cmdSelect.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSelect.Size = New System.Drawing.Size(81, 26)
        Me.cmdSelect.TabIndex = 3
        Me.cmdSelect.Text = "Select"
        Me.cmdSelect.UseVisualStyleBackColor = False
        '
        'cmdSelectAll
        '
        Me.cmdSelectAll.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelectAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelectAll.Location = New System.Drawing.Point(200, 163)
        Me.cmdSelectAll.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSelectAll.Name = "cmdSelectAll"
        Me.cmdSelectAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSelectAll.Size = New System.Drawing.Size(81, 26)
        Me.cmdSelectAll.TabIndex = 4
        Me.cmdSelectAll.Text = "Select All"
        Me.cmdSelectAll.UseVisualStyleBackColor = False
        '
        'lstPossibleCrvs
        '
        Me.lstPossibleCrvs.BackColor = System.Drawing.SystemColors.Window
        Me.lstPossibleCrvs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstPossibleCrvs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstPossibleCrvs.Location = New System.Drawing.Point(26, 99)
        Me.lstPossibleCrvs.Margin = New System.Windows.Forms.Padding(4)
        Me.lstPossibleCrvs.Name = "lstPossibleCrvs"
        Me.lstPossibleCrvs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstPossibleCrvs.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstPossibleCrvs.Size = New System.Drawing.Size(153, 251)
        Me.lstPossibleCrvs.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(194, 256)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(102, 105)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "A new LAS file will be created for the curves listed in the box to the right of t" &
    "his text."
        Me.Label3.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(304, 80)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(159, 22)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Curves for new LAS file"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(26, 78)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(116, 25)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Available Curves"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(55, 22)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(407, 30)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Select curves desired for new LAS file. A new LAS file will be created for the cu" &
    "rves listed in the box to the right of this text."
        '
        'uxClose
        '
        Me.uxClose.Font = New System.Drawing.Font("Arial", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxClose.Location = New System.Drawing.Point(422, 368)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(89, 32)
        Me.uxClose.TabIndex = 21
        Me.uxClose.Text = "Close form"
        Me.uxClose.UseVisualStyleBackColor = True
        '
        'uxContinue
        '
        Me.uxContinue.Font = New System.Drawing.Font("Arial", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxContinue.Location = New System.Drawing.Point(304, 368)
        Me.uxContinue.Name = "uxContinue"
        Me.uxContinue.Size = New System.Drawing.Size(99, 32)
        Me.uxContinue.TabIndex = 22
        Me.uxContinue.Text = "Run/Execute"
        Me.uxContinue.UseVisualStyleBackColor = True
        '
        'frmExtractCurves
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(106.0!, 106.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Menu
        Me.ClientSize = New System.Drawing.Size(556, 416)
        Me.Controls.Add(Me.uxContinue)
        Me.Controls.Add(Me.uxClose)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lstChosenCrvs)
        Me.Controls.Add(Me.cmdRemoveAll)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdSelectAll)
        Me.Controls.Add(Me.lstPossibleCrvs)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(22, 42)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExtractCurves"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select curves desired in new LAS file."
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents uxClose As System.Windows.Forms.Button
    Friend WithEvents uxContinue As System.Windows.Forms.Button

#End Region
End Class
