<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewSummaryTag
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents cmdContinue As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewSummaryTag))
        Me.cmdContinue = New System.Windows.Forms.Button()
        Me.uxServiceComp = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.uxWell = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.uxComp = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.uxSubject = New System.Windows.Forms.TextBox()
        Me.uxUWI = New System.Windows.Forms.TextBox()
        Me.uxDescription = New System.Windows.Forms.TextBox()
        Me.uxFileName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.uxTdLogger = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.uxElevRef = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.uxElevPD = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.uxOrigFileName = New System.Windows.Forms.TextBox()
        Me.uxLIC = New System.Windows.Forms.TextBox()
        Me.uxDate = New System.Windows.Forms.TextBox()
        Me.uxTop = New System.Windows.Forms.TextBox()
        Me.uxBottom = New System.Windows.Forms.TextBox()
        Me.uxCasing = New System.Windows.Forms.TextBox()
        Me.uxUnits = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me._label_2 = New System.Windows.Forms.Label()
        Me._label_3 = New System.Windows.Forms.Label()
        Me._label_6 = New System.Windows.Forms.Label()
        Me._label_7 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.uxSubjectAreaType = New System.Windows.Forms.TextBox()
        Me.uxSubjectArea = New System.Windows.Forms.TextBox()
        Me.uxTextBox = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.uxSaveTag = New System.Windows.Forms.Button()
        Me.uxLabel = New System.Windows.Forms.Label()
        Me.uxSaveToDifferentFile = New System.Windows.Forms.Button()
        Me.uxOtherPath = New System.Windows.Forms.TextBox()
        Me.uxBrowse = New System.Windows.Forms.Button()
        Me.uxGroupBoxSaveToOther = New System.Windows.Forms.GroupBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.uxOriginalTag = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.uxProvState = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.uxServiceDescription = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.uxGroupBoxSaveToOther.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdContinue
        '
        Me.cmdContinue.BackColor = System.Drawing.SystemColors.Control
        Me.cmdContinue.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdContinue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdContinue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdContinue.Location = New System.Drawing.Point(626, 450)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdContinue.Size = New System.Drawing.Size(98, 24)
        Me.cmdContinue.TabIndex = 27
        Me.cmdContinue.Text = "View next file"
        Me.cmdContinue.UseVisualStyleBackColor = False
        '
        'uxServiceComp
        '
        Me.uxServiceComp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxServiceComp.Location = New System.Drawing.Point(196, 128)
        Me.uxServiceComp.Name = "uxServiceComp"
        Me.uxServiceComp.Size = New System.Drawing.Size(273, 25)
        Me.uxServiceComp.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(48, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(142, 17)
        Me.Label4.TabIndex = 98
        Me.Label4.Text = "w_service_company"
        '
        'uxWell
        '
        Me.uxWell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxWell.Location = New System.Drawing.Point(196, 103)
        Me.uxWell.Name = "uxWell"
        Me.uxWell.Size = New System.Drawing.Size(273, 25)
        Me.uxWell.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(93, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 17)
        Me.Label2.TabIndex = 96
        Me.Label2.Text = "w_well_name"
        '
        'uxComp
        '
        Me.uxComp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxComp.Location = New System.Drawing.Point(196, 78)
        Me.uxComp.Name = "uxComp"
        Me.uxComp.Size = New System.Drawing.Size(273, 25)
        Me.uxComp.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(58, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 17)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "w_company_name"
        '
        'uxSubject
        '
        Me.uxSubject.AcceptsReturn = True
        Me.uxSubject.BackColor = System.Drawing.SystemColors.Window
        Me.uxSubject.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.uxSubject.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSubject.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxSubject.Location = New System.Drawing.Point(196, 174)
        Me.uxSubject.MaxLength = 0
        Me.uxSubject.Multiline = True
        Me.uxSubject.Name = "uxSubject"
        Me.uxSubject.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxSubject.Size = New System.Drawing.Size(273, 20)
        Me.uxSubject.TabIndex = 6
        '
        'uxUWI
        '
        Me.uxUWI.AcceptsReturn = True
        Me.uxUWI.BackColor = System.Drawing.SystemColors.Window
        Me.uxUWI.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.uxUWI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUWI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxUWI.Location = New System.Drawing.Point(196, 57)
        Me.uxUWI.MaxLength = 0
        Me.uxUWI.Multiline = True
        Me.uxUWI.Name = "uxUWI"
        Me.uxUWI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxUWI.Size = New System.Drawing.Size(273, 20)
        Me.uxUWI.TabIndex = 2
        '
        'uxDescription
        '
        Me.uxDescription.AcceptsReturn = True
        Me.uxDescription.BackColor = System.Drawing.SystemColors.Window
        Me.uxDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.uxDescription.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxDescription.Location = New System.Drawing.Point(196, 239)
        Me.uxDescription.MaxLength = 0
        Me.uxDescription.Multiline = True
        Me.uxDescription.Name = "uxDescription"
        Me.uxDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxDescription.Size = New System.Drawing.Size(273, 111)
        Me.uxDescription.TabIndex = 9
        '
        'uxFileName
        '
        Me.uxFileName.AcceptsReturn = True
        Me.uxFileName.BackColor = System.Drawing.SystemColors.Window
        Me.uxFileName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.uxFileName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxFileName.Location = New System.Drawing.Point(196, 13)
        Me.uxFileName.MaxLength = 0
        Me.uxFileName.Multiline = True
        Me.uxFileName.Name = "uxFileName"
        Me.uxFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxFileName.Size = New System.Drawing.Size(655, 43)
        Me.uxFileName.TabIndex = 1
        Me.uxFileName.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(116, 177)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(74, 17)
        Me.Label5.TabIndex = 91
        Me.Label5.Text = "w_subject"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(75, 198)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(115, 17)
        Me.Label6.TabIndex = 90
        Me.Label6.Text = "w_subject_area "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(141, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(49, 17)
        Me.Label7.TabIndex = 89
        Me.Label7.Text = "w_uwi"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(44, 219)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(146, 17)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "w_subject_area_type"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(92, 242)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(98, 17)
        Me.Label9.TabIndex = 87
        Me.Label9.Text = "w_description"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(112, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(78, 17)
        Me.Label10.TabIndex = 82
        Me.Label10.Text = "File Name:"
        '
        'uxTdLogger
        '
        Me.uxTdLogger.AcceptsReturn = True
        Me.uxTdLogger.BackColor = System.Drawing.SystemColors.Window
        Me.uxTdLogger.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.uxTdLogger.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTdLogger.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxTdLogger.Location = New System.Drawing.Point(665, 245)
        Me.uxTdLogger.MaxLength = 0
        Me.uxTdLogger.Multiline = True
        Me.uxTdLogger.Name = "uxTdLogger"
        Me.uxTdLogger.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxTdLogger.Size = New System.Drawing.Size(186, 21)
        Me.uxTdLogger.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(490, 248)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(169, 18)
        Me.Label1.TabIndex = 120
        Me.Label1.Text = "TD logger"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'uxElevRef
        '
        Me.uxElevRef.AcceptsReturn = True
        Me.uxElevRef.BackColor = System.Drawing.SystemColors.Window
        Me.uxElevRef.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.uxElevRef.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxElevRef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxElevRef.Location = New System.Drawing.Point(665, 224)
        Me.uxElevRef.MaxLength = 0
        Me.uxElevRef.Multiline = True
        Me.uxElevRef.Name = "uxElevRef"
        Me.uxElevRef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxElevRef.Size = New System.Drawing.Size(186, 21)
        Me.uxElevRef.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(487, 227)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(172, 18)
        Me.Label11.TabIndex = 118
        Me.Label11.Text = "w_elev_ref"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'uxElevPD
        '
        Me.uxElevPD.AcceptsReturn = True
        Me.uxElevPD.BackColor = System.Drawing.SystemColors.Window
        Me.uxElevPD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.uxElevPD.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxElevPD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxElevPD.Location = New System.Drawing.Point(665, 203)
        Me.uxElevPD.MaxLength = 0
        Me.uxElevPD.Multiline = True
        Me.uxElevPD.Name = "uxElevPD"
        Me.uxElevPD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxElevPD.Size = New System.Drawing.Size(186, 21)
        Me.uxElevPD.TabIndex = 18
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(487, 206)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(172, 18)
        Me.Label12.TabIndex = 116
        Me.Label12.Text = "w_elev_perm_datum"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'uxOrigFileName
        '
        Me.uxOrigFileName.AcceptsReturn = True
        Me.uxOrigFileName.BackColor = System.Drawing.SystemColors.Window
        Me.uxOrigFileName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.uxOrigFileName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOrigFileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxOrigFileName.Location = New System.Drawing.Point(196, 353)
        Me.uxOrigFileName.MaxLength = 0
        Me.uxOrigFileName.Name = "uxOrigFileName"
        Me.uxOrigFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxOrigFileName.Size = New System.Drawing.Size(273, 25)
        Me.uxOrigFileName.TabIndex = 10
        '
        'uxLIC
        '
        Me.uxLIC.AcceptsReturn = True
        Me.uxLIC.BackColor = System.Drawing.SystemColors.Window
        Me.uxLIC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.uxLIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLIC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxLIC.Location = New System.Drawing.Point(665, 57)
        Me.uxLIC.MaxLength = 0
        Me.uxLIC.Multiline = True
        Me.uxLIC.Name = "uxLIC"
        Me.uxLIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxLIC.Size = New System.Drawing.Size(186, 21)
        Me.uxLIC.TabIndex = 12
        '
        'uxDate
        '
        Me.uxDate.AcceptsReturn = True
        Me.uxDate.BackColor = System.Drawing.SystemColors.Window
        Me.uxDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.uxDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxDate.Location = New System.Drawing.Point(665, 98)
        Me.uxDate.MaxLength = 0
        Me.uxDate.Multiline = True
        Me.uxDate.Name = "uxDate"
        Me.uxDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxDate.Size = New System.Drawing.Size(186, 21)
        Me.uxDate.TabIndex = 13
        '
        'uxTop
        '
        Me.uxTop.AcceptsReturn = True
        Me.uxTop.BackColor = System.Drawing.SystemColors.Window
        Me.uxTop.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.uxTop.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxTop.Location = New System.Drawing.Point(665, 119)
        Me.uxTop.MaxLength = 0
        Me.uxTop.Multiline = True
        Me.uxTop.Name = "uxTop"
        Me.uxTop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxTop.Size = New System.Drawing.Size(186, 21)
        Me.uxTop.TabIndex = 14
        '
        'uxBottom
        '
        Me.uxBottom.AcceptsReturn = True
        Me.uxBottom.BackColor = System.Drawing.SystemColors.Window
        Me.uxBottom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.uxBottom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBottom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxBottom.Location = New System.Drawing.Point(665, 140)
        Me.uxBottom.MaxLength = 0
        Me.uxBottom.Multiline = True
        Me.uxBottom.Name = "uxBottom"
        Me.uxBottom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxBottom.Size = New System.Drawing.Size(186, 21)
        Me.uxBottom.TabIndex = 15
        '
        'uxCasing
        '
        Me.uxCasing.AcceptsReturn = True
        Me.uxCasing.BackColor = System.Drawing.SystemColors.Window
        Me.uxCasing.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.uxCasing.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCasing.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxCasing.Location = New System.Drawing.Point(665, 182)
        Me.uxCasing.MaxLength = 0
        Me.uxCasing.Multiline = True
        Me.uxCasing.Name = "uxCasing"
        Me.uxCasing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxCasing.Size = New System.Drawing.Size(186, 21)
        Me.uxCasing.TabIndex = 17
        '
        'uxUnits
        '
        Me.uxUnits.AcceptsReturn = True
        Me.uxUnits.BackColor = System.Drawing.SystemColors.Window
        Me.uxUnits.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.uxUnits.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxUnits.Location = New System.Drawing.Point(665, 161)
        Me.uxUnits.MaxLength = 0
        Me.uxUnits.Multiline = True
        Me.uxUnits.Name = "uxUnits"
        Me.uxUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxUnits.Size = New System.Drawing.Size(186, 21)
        Me.uxUnits.TabIndex = 16
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(46, 356)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(144, 17)
        Me.Label13.TabIndex = 114
        Me.Label13.Text = "w_original_file_name"
        '
        'lblInstructions
        '
        Me.lblInstructions.BackColor = System.Drawing.SystemColors.Control
        Me.lblInstructions.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInstructions.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInstructions.Location = New System.Drawing.Point(19, 423)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInstructions.Size = New System.Drawing.Size(476, 36)
        Me.lblInstructions.TabIndex = 112
        '
        '_label_2
        '
        Me._label_2.BackColor = System.Drawing.SystemColors.Control
        Me._label_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._label_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._label_2.Location = New System.Drawing.Point(529, 60)
        Me._label_2.Name = "_label_2"
        Me._label_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._label_2.Size = New System.Drawing.Size(130, 18)
        Me._label_2.TabIndex = 111
        Me._label_2.Text = "w_licence"
        Me._label_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_label_3
        '
        Me._label_3.BackColor = System.Drawing.SystemColors.Control
        Me._label_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._label_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._label_3.Location = New System.Drawing.Point(510, 98)
        Me._label_3.Name = "_label_3"
        Me._label_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._label_3.Size = New System.Drawing.Size(149, 18)
        Me._label_3.TabIndex = 110
        Me._label_3.Text = "w_date"
        Me._label_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_label_6
        '
        Me._label_6.BackColor = System.Drawing.SystemColors.Control
        Me._label_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._label_6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._label_6.Location = New System.Drawing.Point(513, 122)
        Me._label_6.Name = "_label_6"
        Me._label_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._label_6.Size = New System.Drawing.Size(146, 18)
        Me._label_6.TabIndex = 109
        Me._label_6.Text = "w_top_depth"
        Me._label_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_label_7
        '
        Me._label_7.BackColor = System.Drawing.SystemColors.Control
        Me._label_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._label_7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._label_7.Location = New System.Drawing.Point(505, 143)
        Me._label_7.Name = "_label_7"
        Me._label_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._label_7.Size = New System.Drawing.Size(154, 18)
        Me._label_7.TabIndex = 108
        Me._label_7.Text = "w_bottom_depth"
        Me._label_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(487, 185)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(172, 18)
        Me.Label14.TabIndex = 107
        Me.Label14.Text = "w_base_surface_casing"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(508, 164)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(151, 18)
        Me.Label15.TabIndex = 106
        Me.Label15.Text = "w_depth_units"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'uxSubjectAreaType
        '
        Me.uxSubjectAreaType.AcceptsReturn = True
        Me.uxSubjectAreaType.BackColor = System.Drawing.SystemColors.Window
        Me.uxSubjectAreaType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.uxSubjectAreaType.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSubjectAreaType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxSubjectAreaType.Location = New System.Drawing.Point(196, 216)
        Me.uxSubjectAreaType.MaxLength = 0
        Me.uxSubjectAreaType.Multiline = True
        Me.uxSubjectAreaType.Name = "uxSubjectAreaType"
        Me.uxSubjectAreaType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxSubjectAreaType.Size = New System.Drawing.Size(273, 20)
        Me.uxSubjectAreaType.TabIndex = 8
        '
        'uxSubjectArea
        '
        Me.uxSubjectArea.AcceptsReturn = True
        Me.uxSubjectArea.BackColor = System.Drawing.SystemColors.Window
        Me.uxSubjectArea.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.uxSubjectArea.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSubjectArea.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxSubjectArea.Location = New System.Drawing.Point(196, 195)
        Me.uxSubjectArea.MaxLength = 0
        Me.uxSubjectArea.Multiline = True
        Me.uxSubjectArea.Name = "uxSubjectArea"
        Me.uxSubjectArea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxSubjectArea.Size = New System.Drawing.Size(273, 20)
        Me.uxSubjectArea.TabIndex = 7
        '
        'uxTextBox
        '
        Me.uxTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.uxTextBox.Location = New System.Drawing.Point(5, 9)
        Me.uxTextBox.Multiline = True
        Me.uxTextBox.Name = "uxTextBox"
        Me.uxTextBox.Size = New System.Drawing.Size(130, 94)
        Me.uxTextBox.TabIndex = 0
        Me.uxTextBox.TabStop = False
        Me.uxTextBox.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(511, 450)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 24)
        Me.Button1.TabIndex = 26
        Me.Button1.Text = "View all tags"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(732, 450)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 24)
        Me.Button2.TabIndex = 28
        Me.Button2.Text = "Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'uxSaveTag
        '
        Me.uxSaveTag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSaveTag.Location = New System.Drawing.Point(626, 418)
        Me.uxSaveTag.Name = "uxSaveTag"
        Me.uxSaveTag.Size = New System.Drawing.Size(98, 26)
        Me.uxSaveTag.TabIndex = 25
        Me.uxSaveTag.Text = "Save tag"
        Me.uxSaveTag.UseVisualStyleBackColor = True
        Me.uxSaveTag.Visible = False
        '
        'uxLabel
        '
        Me.uxLabel.AutoSize = True
        Me.uxLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabel.Location = New System.Drawing.Point(508, 401)
        Me.uxLabel.Name = "uxLabel"
        Me.uxLabel.Size = New System.Drawing.Size(398, 17)
        Me.uxLabel.TabIndex = 127
        Me.uxLabel.Text = "NOTE: To run 'save tag' option, items in red must be filled in."
        Me.uxLabel.Visible = False
        '
        'uxSaveToDifferentFile
        '
        Me.uxSaveToDifferentFile.Location = New System.Drawing.Point(45, 75)
        Me.uxSaveToDifferentFile.Name = "uxSaveToDifferentFile"
        Me.uxSaveToDifferentFile.Size = New System.Drawing.Size(238, 22)
        Me.uxSaveToDifferentFile.TabIndex = 24
        Me.uxSaveToDifferentFile.Text = "Add the displayed tag to the above file name"
        Me.uxSaveToDifferentFile.UseVisualStyleBackColor = True
        Me.uxSaveToDifferentFile.Visible = False
        '
        'uxOtherPath
        '
        Me.uxOtherPath.Location = New System.Drawing.Point(3, 24)
        Me.uxOtherPath.Multiline = True
        Me.uxOtherPath.Name = "uxOtherPath"
        Me.uxOtherPath.Size = New System.Drawing.Size(278, 35)
        Me.uxOtherPath.TabIndex = 22
        Me.uxOtherPath.TabStop = False
        '
        'uxBrowse
        '
        Me.uxBrowse.Location = New System.Drawing.Point(335, 34)
        Me.uxBrowse.Name = "uxBrowse"
        Me.uxBrowse.Size = New System.Drawing.Size(78, 22)
        Me.uxBrowse.TabIndex = 23
        Me.uxBrowse.Text = "Browse"
        Me.uxBrowse.UseVisualStyleBackColor = True
        '
        'uxGroupBoxSaveToOther
        '
        Me.uxGroupBoxSaveToOther.Controls.Add(Me.uxSaveToDifferentFile)
        Me.uxGroupBoxSaveToOther.Controls.Add(Me.uxBrowse)
        Me.uxGroupBoxSaveToOther.Controls.Add(Me.uxOtherPath)
        Me.uxGroupBoxSaveToOther.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxGroupBoxSaveToOther.Location = New System.Drawing.Point(487, 275)
        Me.uxGroupBoxSaveToOther.Name = "uxGroupBoxSaveToOther"
        Me.uxGroupBoxSaveToOther.Size = New System.Drawing.Size(437, 103)
        Me.uxGroupBoxSaveToOther.TabIndex = 131
        Me.uxGroupBoxSaveToOther.TabStop = False
        Me.uxGroupBoxSaveToOther.Tag = "21"
        Me.uxGroupBoxSaveToOther.Text = "Save displayed tag to a different file (pdf, tif, and dso files only)"
        Me.uxGroupBoxSaveToOther.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'uxOriginalTag
        '
        Me.uxOriginalTag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOriginalTag.Location = New System.Drawing.Point(196, 379)
        Me.uxOriginalTag.Multiline = True
        Me.uxOriginalTag.Name = "uxOriginalTag"
        Me.uxOriginalTag.Size = New System.Drawing.Size(273, 36)
        Me.uxOriginalTag.TabIndex = 11
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(65, 397)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(125, 17)
        Me.Label16.TabIndex = 133
        Me.Label16.Text = "w_original_tag270"
        '
        'uxProvState
        '
        Me.uxProvState.Location = New System.Drawing.Point(665, 78)
        Me.uxProvState.Name = "uxProvState"
        Me.uxProvState.Size = New System.Drawing.Size(186, 23)
        Me.uxProvState.TabIndex = 134
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(554, 80)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(105, 17)
        Me.Label17.TabIndex = 135
        Me.Label17.Text = "w_prov_state"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'uxServiceDescription
        '
        Me.uxServiceDescription.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxServiceDescription.Location = New System.Drawing.Point(196, 153)
        Me.uxServiceDescription.Name = "uxServiceDescription"
        Me.uxServiceDescription.Size = New System.Drawing.Size(273, 25)
        Me.uxServiceDescription.TabIndex = 136
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(37, 156)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(153, 17)
        Me.Label18.TabIndex = 137
        Me.Label18.Text = "w_service_description"
        '
        'frmViewSummaryTag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(935, 479)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.uxServiceDescription)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.uxProvState)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.uxOriginalTag)
        Me.Controls.Add(Me.uxGroupBoxSaveToOther)
        Me.Controls.Add(Me.uxLabel)
        Me.Controls.Add(Me.uxSaveTag)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.uxTextBox)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.uxSubjectArea)
        Me.Controls.Add(Me.uxSubjectAreaType)
        Me.Controls.Add(Me.uxTdLogger)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.uxElevRef)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.uxElevPD)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.uxOrigFileName)
        Me.Controls.Add(Me.uxLIC)
        Me.Controls.Add(Me.uxDate)
        Me.Controls.Add(Me.uxTop)
        Me.Controls.Add(Me.uxBottom)
        Me.Controls.Add(Me.uxCasing)
        Me.Controls.Add(Me.uxUnits)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me._label_2)
        Me.Controls.Add(Me._label_3)
        Me.Controls.Add(Me._label_6)
        Me.Controls.Add(Me._label_7)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.uxServiceComp)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.uxWell)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.uxComp)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.uxSubject)
        Me.Controls.Add(Me.uxUWI)
        Me.Controls.Add(Me.uxDescription)
        Me.Controls.Add(Me.uxFileName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmdContinue)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 26)
        Me.Name = "frmViewSummaryTag"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "View summary information tag (metadata)"
        Me.uxGroupBoxSaveToOther.ResumeLayout(False)
        Me.uxGroupBoxSaveToOther.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxServiceComp As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents uxWell As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents uxComp As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents uxSubject As System.Windows.Forms.TextBox
    Public WithEvents uxUWI As System.Windows.Forms.TextBox
    Public WithEvents uxDescription As System.Windows.Forms.TextBox
    Public WithEvents uxFileName As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents uxTdLogger As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents uxElevRef As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents uxElevPD As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents uxOrigFileName As System.Windows.Forms.TextBox
    Public WithEvents uxLIC As System.Windows.Forms.TextBox
    Public WithEvents uxDate As System.Windows.Forms.TextBox
    Public WithEvents uxTop As System.Windows.Forms.TextBox
    Public WithEvents uxBottom As System.Windows.Forms.TextBox
    Public WithEvents uxCasing As System.Windows.Forms.TextBox
    Public WithEvents uxUnits As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents lblInstructions As System.Windows.Forms.Label
    Public WithEvents _label_2 As System.Windows.Forms.Label
    Public WithEvents _label_3 As System.Windows.Forms.Label
    Public WithEvents _label_6 As System.Windows.Forms.Label
    Public WithEvents _label_7 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents uxSubjectAreaType As System.Windows.Forms.TextBox
    Public WithEvents uxSubjectArea As System.Windows.Forms.TextBox
    Friend WithEvents uxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents uxSaveTag As System.Windows.Forms.Button
    Friend WithEvents uxLabel As System.Windows.Forms.Label
    Friend WithEvents uxSaveToDifferentFile As System.Windows.Forms.Button
    Friend WithEvents uxOtherPath As System.Windows.Forms.TextBox
    Friend WithEvents uxBrowse As System.Windows.Forms.Button
    Friend WithEvents uxGroupBoxSaveToOther As System.Windows.Forms.GroupBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents uxOriginalTag As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents uxProvState As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents uxServiceDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
