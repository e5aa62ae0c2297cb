<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmToolsASCII2LAS
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = MDIForm1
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
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdContinue As System.Windows.Forms.Button
	Friend WithEvents uxChkGetUwi As System.Windows.Forms.CheckBox
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents uxViewExampleFile As System.Windows.Forms.Button
	Friend WithEvents uxHowItWorks As System.Windows.Forms.Button
	Public WithEvents lbl1 As System.Windows.Forms.Label
	Friend WithEvents Panel3 As System.Windows.Forms.Panel
	Friend WithEvents ucCancel As System.Windows.Forms.Button
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents uxRadUseFileName As System.Windows.Forms.RadioButton
	Friend WithEvents uxHeaderSource As System.Windows.Forms.TextBox
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtNullValue As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents uxCurveUnits As System.Windows.Forms.ComboBox
    Public WithEvents uxStartStopStep As System.Windows.Forms.ComboBox
    Public WithEvents uxCurveMnem As System.Windows.Forms.ComboBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblCurveUnits As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents uxRadApplytoThis As System.Windows.Forms.RadioButton
    Friend WithEvents uxRadApplyToAll As System.Windows.Forms.RadioButton
    Friend WithEvents uxPresentFileName As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents uxInstructions As System.Windows.Forms.Label
    Friend WithEvents ux10Decimals As System.Windows.Forms.RadioButton
    Friend WithEvents ux5Decimals As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmToolsASCII2LAS))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.cmdContinue = New System.Windows.Forms.Button()
		Me.uxChkGetUwi = New System.Windows.Forms.CheckBox()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.GroupBox3 = New System.Windows.Forms.GroupBox()
		Me.ux5Decimals = New System.Windows.Forms.RadioButton()
		Me.ux10Decimals = New System.Windows.Forms.RadioButton()
		Me.uxInstructions = New System.Windows.Forms.Label()
		Me.ucCancel = New System.Windows.Forms.Button()
		Me.uxViewExampleFile = New System.Windows.Forms.Button()
		Me.uxHowItWorks = New System.Windows.Forms.Button()
		Me.lbl1 = New System.Windows.Forms.Label()
		Me.Panel3 = New System.Windows.Forms.Panel()
		Me.uxPresentFileName = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.txtNullValue = New System.Windows.Forms.TextBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.uxCurveUnits = New System.Windows.Forms.ComboBox()
		Me.uxStartStopStep = New System.Windows.Forms.ComboBox()
		Me.uxCurveMnem = New System.Windows.Forms.ComboBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.lblCurveUnits = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.uxRadApplytoThis = New System.Windows.Forms.RadioButton()
		Me.uxRadApplyToAll = New System.Windows.Forms.RadioButton()
		Me.Button1 = New System.Windows.Forms.Button()
		Me.uxHeaderSource = New System.Windows.Forms.TextBox()
		Me.uxRadUseFileName = New System.Windows.Forms.RadioButton()
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
		Me.Panel1.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.Panel3.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdCancel
		'
		Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(904, 58)
		Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(128, 29)
		Me.cmdCancel.TabIndex = 7
		Me.cmdCancel.Text = "Close"
		Me.cmdCancel.UseVisualStyleBackColor = False
		'
		'cmdContinue
		'
		Me.cmdContinue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdContinue.BackColor = System.Drawing.SystemColors.Control
		Me.cmdContinue.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdContinue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdContinue.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdContinue.Location = New System.Drawing.Point(775, 58)
		Me.cmdContinue.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdContinue.Name = "cmdContinue"
		Me.cmdContinue.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdContinue.Size = New System.Drawing.Size(121, 29)
		Me.cmdContinue.TabIndex = 6
		Me.cmdContinue.Text = "Continue"
		Me.cmdContinue.UseVisualStyleBackColor = False
		'
		'uxChkGetUwi
		'
		Me.uxChkGetUwi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.uxChkGetUwi.AutoSize = True
		Me.uxChkGetUwi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.uxChkGetUwi.Location = New System.Drawing.Point(742, 120)
		Me.uxChkGetUwi.Margin = New System.Windows.Forms.Padding(4)
		Me.uxChkGetUwi.Name = "uxChkGetUwi"
		Me.uxChkGetUwi.Size = New System.Drawing.Size(264, 21)
		Me.uxChkGetUwi.TabIndex = 5
		Me.uxChkGetUwi.Text = "Look for 16 char UWI within filename"
		Me.uxChkGetUwi.UseVisualStyleBackColor = True
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.GroupBox3)
		Me.Panel1.Controls.Add(Me.uxInstructions)
		Me.Panel1.Controls.Add(Me.ucCancel)
		Me.Panel1.Controls.Add(Me.cmdContinue)
		Me.Panel1.Controls.Add(Me.cmdCancel)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Panel1.Location = New System.Drawing.Point(0, 466)
		Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(1044, 99)
		Me.Panel1.TabIndex = 16
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.ux5Decimals)
		Me.GroupBox3.Controls.Add(Me.ux10Decimals)
		Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox3.Location = New System.Drawing.Point(529, 11)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(503, 40)
		Me.GroupBox3.TabIndex = 24
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "Set output data to:"
		'
		'ux5Decimals
		'
		Me.ux5Decimals.AutoSize = True
		Me.ux5Decimals.Checked = True
		Me.ux5Decimals.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ux5Decimals.Location = New System.Drawing.Point(149, 11)
		Me.ux5Decimals.Name = "ux5Decimals"
		Me.ux5Decimals.Size = New System.Drawing.Size(136, 21)
		Me.ux5Decimals.TabIndex = 22
		Me.ux5Decimals.TabStop = True
		Me.ux5Decimals.Text = "5 decimal places"
		Me.ux5Decimals.UseVisualStyleBackColor = True
		'
		'ux10Decimals
		'
		Me.ux10Decimals.AutoSize = True
		Me.ux10Decimals.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ux10Decimals.Location = New System.Drawing.Point(291, 11)
		Me.ux10Decimals.Name = "ux10Decimals"
		Me.ux10Decimals.Size = New System.Drawing.Size(144, 21)
		Me.ux10Decimals.TabIndex = 23
		Me.ux10Decimals.Text = "10 decimal places"
		Me.ux10Decimals.UseVisualStyleBackColor = True
		'
		'uxInstructions
		'
		Me.uxInstructions.Dock = System.Windows.Forms.DockStyle.Left
		Me.uxInstructions.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.uxInstructions.ForeColor = System.Drawing.Color.Red
		Me.uxInstructions.Location = New System.Drawing.Point(0, 0)
		Me.uxInstructions.Name = "uxInstructions"
		Me.uxInstructions.Size = New System.Drawing.Size(468, 99)
		Me.uxInstructions.TabIndex = 19
		Me.uxInstructions.Text = "Instructions: "
		'
		'ucCancel
		'
		Me.ucCancel.Location = New System.Drawing.Point(501, 58)
		Me.ucCancel.Margin = New System.Windows.Forms.Padding(4)
		Me.ucCancel.Name = "ucCancel"
		Me.ucCancel.Size = New System.Drawing.Size(122, 29)
		Me.ucCancel.TabIndex = 8
		Me.ucCancel.Text = "Stop/Cancel"
		Me.ucCancel.UseVisualStyleBackColor = True
		'
		'uxViewExampleFile
		'
		Me.uxViewExampleFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.uxViewExampleFile.Location = New System.Drawing.Point(647, 23)
		Me.uxViewExampleFile.Margin = New System.Windows.Forms.Padding(4)
		Me.uxViewExampleFile.Name = "uxViewExampleFile"
		Me.uxViewExampleFile.Size = New System.Drawing.Size(204, 28)
		Me.uxViewExampleFile.TabIndex = 13
		Me.uxViewExampleFile.TabStop = False
		Me.uxViewExampleFile.Text = "View example file"
		Me.uxViewExampleFile.UseVisualStyleBackColor = True
		'
		'uxHowItWorks
		'
		Me.uxHowItWorks.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.uxHowItWorks.Location = New System.Drawing.Point(649, 69)
		Me.uxHowItWorks.Margin = New System.Windows.Forms.Padding(4)
		Me.uxHowItWorks.Name = "uxHowItWorks"
		Me.uxHowItWorks.Size = New System.Drawing.Size(202, 30)
		Me.uxHowItWorks.TabIndex = 14
		Me.uxHowItWorks.TabStop = False
		Me.uxHowItWorks.Text = "How this program works"
		Me.uxHowItWorks.UseVisualStyleBackColor = True
		'
		'lbl1
		'
		Me.lbl1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl1.Location = New System.Drawing.Point(29, 0)
		Me.lbl1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl1.Name = "lbl1"
		Me.lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl1.Size = New System.Drawing.Size(594, 122)
		Me.lbl1.TabIndex = 0
		Me.lbl1.Text = "Label1"
		'
		'Panel3
		'
		Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel3.Controls.Add(Me.uxPresentFileName)
		Me.Panel3.Controls.Add(Me.Label5)
		Me.Panel3.Controls.Add(Me.GroupBox2)
		Me.Panel3.Controls.Add(Me.GroupBox1)
		Me.Panel3.Controls.Add(Me.lbl1)
		Me.Panel3.Controls.Add(Me.uxHowItWorks)
		Me.Panel3.Controls.Add(Me.uxViewExampleFile)
		Me.Panel3.Location = New System.Drawing.Point(0, 0)
		Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
		Me.Panel3.Name = "Panel3"
		Me.Panel3.Size = New System.Drawing.Size(1044, 458)
		Me.Panel3.TabIndex = 18
		'
		'uxPresentFileName
		'
		Me.uxPresentFileName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.uxPresentFileName.Location = New System.Drawing.Point(115, 269)
		Me.uxPresentFileName.Name = "uxPresentFileName"
		Me.uxPresentFileName.Size = New System.Drawing.Size(755, 18)
		Me.uxPresentFileName.TabIndex = 18
		'
		'Label5
		'
		Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(12, 271)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(88, 16)
		Me.Label5.TabIndex = 17
		Me.Label5.Text = "Input file:"
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.Label1)
		Me.GroupBox2.Controls.Add(Me.txtNullValue)
		Me.GroupBox2.Controls.Add(Me.Label4)
		Me.GroupBox2.Controls.Add(Me.uxCurveUnits)
		Me.GroupBox2.Controls.Add(Me.uxStartStopStep)
		Me.GroupBox2.Controls.Add(Me.uxCurveMnem)
		Me.GroupBox2.Controls.Add(Me.Label3)
		Me.GroupBox2.Controls.Add(Me.lblCurveUnits)
		Me.GroupBox2.Controls.Add(Me.Label2)
		Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox2.Location = New System.Drawing.Point(12, 137)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(1029, 119)
		Me.GroupBox2.TabIndex = 16
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Organization of input text files"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(339, 27)
		Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label1.Size = New System.Drawing.Size(167, 28)
		Me.Label1.TabIndex = 15
		Me.Label1.Text = "Order of first three lines:"
		'
		'txtNullValue
		'
		Me.txtNullValue.AcceptsReturn = True
		Me.txtNullValue.BackColor = System.Drawing.SystemColors.Window
		Me.txtNullValue.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNullValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNullValue.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNullValue.Location = New System.Drawing.Point(182, 30)
		Me.txtNullValue.Margin = New System.Windows.Forms.Padding(4)
		Me.txtNullValue.MaxLength = 0
		Me.txtNullValue.Name = "txtNullValue"
		Me.txtNullValue.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNullValue.Size = New System.Drawing.Size(90, 25)
		Me.txtNullValue.TabIndex = 18
		Me.txtNullValue.Text = "-999.25"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(80, 33)
		Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(94, 22)
		Me.Label4.TabIndex = 21
		Me.Label4.Text = "Null Value ="
		'
		'uxCurveUnits
		'
		Me.uxCurveUnits.BackColor = System.Drawing.SystemColors.Window
		Me.uxCurveUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.uxCurveUnits.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.uxCurveUnits.ForeColor = System.Drawing.SystemColors.WindowText
		Me.uxCurveUnits.Location = New System.Drawing.Point(531, 81)
		Me.uxCurveUnits.Margin = New System.Windows.Forms.Padding(4)
		Me.uxCurveUnits.Name = "uxCurveUnits"
		Me.uxCurveUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.uxCurveUnits.Size = New System.Drawing.Size(59, 25)
		Me.uxCurveUnits.TabIndex = 16
		Me.uxCurveUnits.Text = "2"
		'
		'uxStartStopStep
		'
		Me.uxStartStopStep.BackColor = System.Drawing.SystemColors.Window
		Me.uxStartStopStep.Cursor = System.Windows.Forms.Cursors.Default
		Me.uxStartStopStep.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.uxStartStopStep.ForeColor = System.Drawing.SystemColors.WindowText
		Me.uxStartStopStep.Location = New System.Drawing.Point(531, 19)
		Me.uxStartStopStep.Margin = New System.Windows.Forms.Padding(4)
		Me.uxStartStopStep.Name = "uxStartStopStep"
		Me.uxStartStopStep.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.uxStartStopStep.Size = New System.Drawing.Size(60, 25)
		Me.uxStartStopStep.TabIndex = 13
		Me.uxStartStopStep.Text = "2"
		'
		'uxCurveMnem
		'
		Me.uxCurveMnem.BackColor = System.Drawing.SystemColors.Window
		Me.uxCurveMnem.Cursor = System.Windows.Forms.Cursors.Default
		Me.uxCurveMnem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.uxCurveMnem.ForeColor = System.Drawing.SystemColors.WindowText
		Me.uxCurveMnem.Location = New System.Drawing.Point(531, 48)
		Me.uxCurveMnem.Margin = New System.Windows.Forms.Padding(4)
		Me.uxCurveMnem.Name = "uxCurveMnem"
		Me.uxCurveMnem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.uxCurveMnem.Size = New System.Drawing.Size(59, 25)
		Me.uxCurveMnem.TabIndex = 14
		Me.uxCurveMnem.Text = "2"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(597, 51)
		Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(174, 22)
		Me.Label3.TabIndex = 20
		Me.Label3.Text = "Curve Mnemonics"
		'
		'lblCurveUnits
		'
		Me.lblCurveUnits.BackColor = System.Drawing.SystemColors.Control
		Me.lblCurveUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCurveUnits.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCurveUnits.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCurveUnits.Location = New System.Drawing.Point(599, 84)
		Me.lblCurveUnits.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblCurveUnits.Name = "lblCurveUnits"
		Me.lblCurveUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCurveUnits.Size = New System.Drawing.Size(174, 22)
		Me.lblCurveUnits.TabIndex = 17
		Me.lblCurveUnits.Text = "Curve Units"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(599, 22)
		Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(174, 22)
		Me.Label2.TabIndex = 19
		Me.Label2.Text = "Start Stop Step"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.Label6)
		Me.GroupBox1.Controls.Add(Me.uxRadApplytoThis)
		Me.GroupBox1.Controls.Add(Me.uxRadApplyToAll)
		Me.GroupBox1.Controls.Add(Me.Button1)
		Me.GroupBox1.Controls.Add(Me.uxChkGetUwi)
		Me.GroupBox1.Controls.Add(Me.uxHeaderSource)
		Me.GroupBox1.Controls.Add(Me.uxRadUseFileName)
		Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.Location = New System.Drawing.Point(12, 302)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(1020, 148)
		Me.GroupBox1.TabIndex = 15
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Header Information"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.Location = New System.Drawing.Point(17, 62)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(274, 18)
		Me.Label6.TabIndex = 4
		Me.Label6.Text = "Use header info from another LAS file"
		'
		'uxRadApplytoThis
		'
		Me.uxRadApplytoThis.AutoSize = True
		Me.uxRadApplytoThis.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.uxRadApplytoThis.Location = New System.Drawing.Point(6, 122)
		Me.uxRadApplytoThis.Name = "uxRadApplytoThis"
		Me.uxRadApplytoThis.Size = New System.Drawing.Size(359, 20)
		Me.uxRadApplytoThis.TabIndex = 1
		Me.uxRadApplytoThis.Text = "Apply this LAS header ONLY to the present input file."
		Me.uxRadApplytoThis.UseVisualStyleBackColor = True
		'
		'uxRadApplyToAll
		'
		Me.uxRadApplyToAll.AutoSize = True
		Me.uxRadApplyToAll.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.uxRadApplyToAll.Location = New System.Drawing.Point(6, 96)
		Me.uxRadApplyToAll.Name = "uxRadApplyToAll"
		Me.uxRadApplyToAll.Size = New System.Drawing.Size(339, 20)
		Me.uxRadApplyToAll.TabIndex = 0
		Me.uxRadApplyToAll.Text = "Apply this LAS header to ALL remaining input files"
		Me.uxRadApplyToAll.UseVisualStyleBackColor = True
		'
		'Button1
		'
		Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button1.Location = New System.Drawing.Point(293, 59)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(75, 23)
		Me.Button1.TabIndex = 3
		Me.Button1.Text = "Browse"
		Me.Button1.UseVisualStyleBackColor = True
		'
		'uxHeaderSource
		'
		Me.uxHeaderSource.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.uxHeaderSource.Location = New System.Drawing.Point(374, 51)
		Me.uxHeaderSource.Multiline = True
		Me.uxHeaderSource.Name = "uxHeaderSource"
		Me.uxHeaderSource.Size = New System.Drawing.Size(640, 61)
		Me.uxHeaderSource.TabIndex = 2
		'
		'uxRadUseFileName
		'
		Me.uxRadUseFileName.AutoSize = True
		Me.uxRadUseFileName.Checked = True
		Me.uxRadUseFileName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.uxRadUseFileName.Location = New System.Drawing.Point(6, 24)
		Me.uxRadUseFileName.Name = "uxRadUseFileName"
		Me.uxRadUseFileName.Size = New System.Drawing.Size(587, 21)
		Me.uxRadUseFileName.TabIndex = 0
		Me.uxRadUseFileName.TabStop = True
		Me.uxRadUseFileName.Text = "In Las header, set Well Name, UWI, and API to that of the file name (without extension)."
		Me.uxRadUseFileName.UseVisualStyleBackColor = True
		'
		'OpenFileDialog1
		'
		Me.OpenFileDialog1.FileName = "OpenFileDialog1"
		'
		'frmToolsASCII2LAS
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(1044, 565)
		Me.Controls.Add(Me.Panel3)
		Me.Controls.Add(Me.Panel1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Margin = New System.Windows.Forms.Padding(4)
		Me.Name = "frmToolsASCII2LAS"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Convert Text to LAS 2.0"
		Me.Panel1.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox3.PerformLayout()
		Me.Panel3.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
