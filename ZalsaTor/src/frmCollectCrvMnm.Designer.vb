<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCollectCrvMnm
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = MDIForm1
        MDIForm1.Show()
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
	Public WithEvents txtMessageBoard As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCollectCrvMnm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtMessageBoard = New System.Windows.Forms.TextBox()
        Me.uxConvertToTif = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblDefinition = New System.Windows.Forms.Label()
        Me.lblInstruction = New System.Windows.Forms.Label()
        Me.Radio2 = New System.Windows.Forms.RadioButton()
        Me.Radio1 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.UxLookInUwiAndApi = New System.Windows.Forms.CheckBox()
        Me.UxClose = New System.Windows.Forms.Button()
        Me.UxContinue = New System.Windows.Forms.Button()
        Me.uxRemoveDashesFromFileName = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtMessageBoard
        '
        Me.txtMessageBoard.AcceptsReturn = True
        Me.txtMessageBoard.BackColor = System.Drawing.SystemColors.Window
        Me.txtMessageBoard.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMessageBoard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMessageBoard.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessageBoard.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMessageBoard.Location = New System.Drawing.Point(0, 0)
        Me.txtMessageBoard.Margin = New System.Windows.Forms.Padding(5)
        Me.txtMessageBoard.MaxLength = 0
        Me.txtMessageBoard.Multiline = True
        Me.txtMessageBoard.Name = "txtMessageBoard"
        Me.txtMessageBoard.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMessageBoard.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtMessageBoard.Size = New System.Drawing.Size(612, 236)
        Me.txtMessageBoard.TabIndex = 3
        Me.txtMessageBoard.TabStop = False
        Me.txtMessageBoard.WordWrap = False
        '
        'uxConvertToTif
        '
        Me.uxConvertToTif.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxConvertToTif.Location = New System.Drawing.Point(152, 103)
        Me.uxConvertToTif.Margin = New System.Windows.Forms.Padding(5)
        Me.uxConvertToTif.Name = "uxConvertToTif"
        Me.uxConvertToTif.Size = New System.Drawing.Size(320, 28)
        Me.uxConvertToTif.TabIndex = 2
        Me.uxConvertToTif.Text = "Convert .pbmgz files to tif files"
        Me.uxConvertToTif.UseVisualStyleBackColor = True
        Me.uxConvertToTif.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 8000
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblDefinition)
        Me.Panel1.Controls.Add(Me.lblInstruction)
        Me.Panel1.Controls.Add(Me.Radio2)
        Me.Panel1.Controls.Add(Me.Radio1)
        Me.Panel1.Controls.Add(Me.uxConvertToTif)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(612, 139)
        Me.Panel1.TabIndex = 6
        '
        'lblDefinition
        '
        Me.lblDefinition.AutoSize = True
        Me.lblDefinition.Location = New System.Drawing.Point(34, 103)
        Me.lblDefinition.Name = "lblDefinition"
        Me.lblDefinition.Size = New System.Drawing.Size(65, 16)
        Me.lblDefinition.TabIndex = 6
        Me.lblDefinition.Text = "definition"
        Me.lblDefinition.Visible = False
        '
        'lblInstruction
        '
        Me.lblInstruction.AutoSize = True
        Me.lblInstruction.Location = New System.Drawing.Point(59, 31)
        Me.lblInstruction.Name = "lblInstruction"
        Me.lblInstruction.Size = New System.Drawing.Size(51, 16)
        Me.lblInstruction.TabIndex = 5
        Me.lblInstruction.Text = "Label1"
        Me.lblInstruction.Visible = False
        '
        'Radio2
        '
        Me.Radio2.Location = New System.Drawing.Point(34, 50)
        Me.Radio2.Name = "Radio2"
        Me.Radio2.Size = New System.Drawing.Size(541, 46)
        Me.Radio2.TabIndex = 2
        Me.Radio2.TabStop = True
        Me.Radio2.Text = "RadioButton2"
        Me.Radio2.UseVisualStyleBackColor = True
        Me.Radio2.Visible = False
        '
        'Radio1
        '
        Me.Radio1.AccessibleDescription = "v"
        Me.Radio1.Checked = True
        Me.Radio1.Location = New System.Drawing.Point(34, 0)
        Me.Radio1.Name = "Radio1"
        Me.Radio1.Size = New System.Drawing.Size(541, 44)
        Me.Radio1.TabIndex = 1
        Me.Radio1.TabStop = True
        Me.Radio1.Text = "radio1"
        Me.Radio1.UseVisualStyleBackColor = True
        Me.Radio1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtMessageBoard)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 139)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(612, 236)
        Me.Panel2.TabIndex = 7
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.UxLookInUwiAndApi)
        Me.Panel3.Controls.Add(Me.UxClose)
        Me.Panel3.Controls.Add(Me.UxContinue)
        Me.Panel3.Controls.Add(Me.uxRemoveDashesFromFileName)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 291)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(612, 84)
        Me.Panel3.TabIndex = 8
        '
        'UxLookInUwiAndApi
        '
        Me.UxLookInUwiAndApi.AutoSize = True
        Me.UxLookInUwiAndApi.Location = New System.Drawing.Point(23, 39)
        Me.UxLookInUwiAndApi.Name = "UxLookInUwiAndApi"
        Me.UxLookInUwiAndApi.Size = New System.Drawing.Size(324, 20)
        Me.UxLookInUwiAndApi.TabIndex = 6
        Me.UxLookInUwiAndApi.Text = "Look for API number on both UWI and API lines"
        Me.UxLookInUwiAndApi.UseVisualStyleBackColor = True
        Me.UxLookInUwiAndApi.Visible = False
        '
        'UxClose
        '
        Me.UxClose.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UxClose.Location = New System.Drawing.Point(480, 53)
        Me.UxClose.Name = "UxClose"
        Me.UxClose.Size = New System.Drawing.Size(119, 26)
        Me.UxClose.TabIndex = 5
        Me.UxClose.Text = "Close"
        Me.UxClose.UseVisualStyleBackColor = True
        '
        'UxContinue
        '
        Me.UxContinue.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UxContinue.Location = New System.Drawing.Point(353, 53)
        Me.UxContinue.Name = "UxContinue"
        Me.UxContinue.Size = New System.Drawing.Size(119, 26)
        Me.UxContinue.TabIndex = 4
        Me.UxContinue.Text = "Continue"
        Me.UxContinue.UseVisualStyleBackColor = True
        '
        'uxRemoveDashesFromFileName
        '
        Me.uxRemoveDashesFromFileName.AutoSize = True
        Me.uxRemoveDashesFromFileName.Location = New System.Drawing.Point(23, 13)
        Me.uxRemoveDashesFromFileName.Name = "uxRemoveDashesFromFileName"
        Me.uxRemoveDashesFromFileName.Size = New System.Drawing.Size(225, 20)
        Me.uxRemoveDashesFromFileName.TabIndex = 3
        Me.uxRemoveDashesFromFileName.Text = "Remove dashes from file name"
        Me.uxRemoveDashesFromFileName.UseVisualStyleBackColor = True
        Me.uxRemoveDashesFromFileName.Visible = False
        '
        'frmCollectCrvMnm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(612, 375)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 23)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "frmCollectCrvMnm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Collecting curve and parameter mnemonics"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uxConvertToTif As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Radio2 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblInstruction As System.Windows.Forms.Label
    Friend WithEvents lblDefinition As System.Windows.Forms.Label
    Friend WithEvents uxRemoveDashesFromFileName As System.Windows.Forms.CheckBox
    Friend WithEvents UxContinue As System.Windows.Forms.Button
    Friend WithEvents UxClose As System.Windows.Forms.Button
    Friend WithEvents UxLookInUwiAndApi As System.Windows.Forms.CheckBox
#End Region
End Class
