<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCreateHeader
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
        Me.lblInstruction1 = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.lblWellName = New System.Windows.Forms.Label()
        Me.cmdContinue = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.radUWI = New System.Windows.Forms.RadioButton()
        Me.radAPI = New System.Windows.Forms.RadioButton()
        Me.lblField = New System.Windows.Forms.Label()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.lblServ = New System.Windows.Forms.Label()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.lbl17 = New System.Windows.Forms.Label()
        Me.lbl18 = New System.Windows.Forms.Label()
        Me.lbl19 = New System.Windows.Forms.Label()
        Me.lbl20 = New System.Windows.Forms.Label()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.txtWellName = New System.Windows.Forms.TextBox()
        Me.txtField = New System.Windows.Forms.TextBox()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.txtServiceCo = New System.Windows.Forms.TextBox()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.txt17 = New System.Windows.Forms.TextBox()
        Me.txt18 = New System.Windows.Forms.TextBox()
        Me.txt19 = New System.Windows.Forms.TextBox()
        Me.txt20 = New System.Windows.Forms.TextBox()
        Me.lblLati = New System.Windows.Forms.Label()
        Me.lblLong = New System.Windows.Forms.Label()
        Me.lblGDat = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblHZCS = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblEPD = New System.Windows.Forms.Label()
        Me.lblER = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblWell = New System.Windows.Forms.Label()
        Me.txtLat = New System.Windows.Forms.TextBox()
        Me.txtLong = New System.Windows.Forms.TextBox()
        Me.txtDate = New System.Windows.Forms.TextBox()
        Me.txtElevRef = New System.Windows.Forms.TextBox()
        Me.txtElevPermDatum = New System.Windows.Forms.TextBox()
        Me.txtEW = New System.Windows.Forms.TextBox()
        Me.txtNS = New System.Windows.Forms.TextBox()
        Me.txtHorzCoordSys = New System.Windows.Forms.TextBox()
        Me.txtGeodetic = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInstruction1
        '
        Me.lblInstruction1.AutoSize = True
        Me.lblInstruction1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstruction1.Location = New System.Drawing.Point(36, 12)
        Me.lblInstruction1.Name = "lblInstruction1"
        Me.lblInstruction1.Size = New System.Drawing.Size(345, 20)
        Me.lblInstruction1.TabIndex = 0
        Me.lblInstruction1.Text = "Please enter header information for file:"
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.Location = New System.Drawing.Point(12, 94)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(123, 17)
        Me.lblCompany.TabIndex = 1
        Me.lblCompany.Text = "Company name:"
        '
        'lblWellName
        '
        Me.lblWellName.AutoSize = True
        Me.lblWellName.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWellName.Location = New System.Drawing.Point(47, 122)
        Me.lblWellName.Name = "lblWellName"
        Me.lblWellName.Size = New System.Drawing.Size(88, 17)
        Me.lblWellName.TabIndex = 2
        Me.lblWellName.Text = "Well name:"
        '
        'cmdContinue
        '
        Me.cmdContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdContinue.Location = New System.Drawing.Point(545, 521)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(129, 28)
        Me.cmdContinue.TabIndex = 3
        Me.cmdContinue.Text = "Continue"
        Me.cmdContinue.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(713, 521)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(144, 28)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'radUWI
        '
        Me.radUWI.AutoSize = True
        Me.radUWI.Checked = True
        Me.radUWI.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radUWI.Location = New System.Drawing.Point(20, 13)
        Me.radUWI.Name = "radUWI"
        Me.radUWI.Size = New System.Drawing.Size(65, 24)
        Me.radUWI.TabIndex = 5
        Me.radUWI.TabStop = True
        Me.radUWI.Text = "UWI"
        Me.radUWI.UseVisualStyleBackColor = True
        '
        'radAPI
        '
        Me.radAPI.AutoSize = True
        Me.radAPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radAPI.Location = New System.Drawing.Point(93, 13)
        Me.radAPI.Name = "radAPI"
        Me.radAPI.Size = New System.Drawing.Size(59, 24)
        Me.radAPI.TabIndex = 6
        Me.radAPI.Text = "API"
        Me.radAPI.UseVisualStyleBackColor = True
        '
        'lblField
        '
        Me.lblField.AutoSize = True
        Me.lblField.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField.Location = New System.Drawing.Point(87, 150)
        Me.lblField.Name = "lblField"
        Me.lblField.Size = New System.Drawing.Size(48, 17)
        Me.lblField.TabIndex = 7
        Me.lblField.Text = "Field:"
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation.Location = New System.Drawing.Point(62, 178)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(75, 17)
        Me.lblLocation.TabIndex = 8
        Me.lblLocation.Text = "Location:"
        '
        'lblServ
        '
        Me.lblServ.AutoSize = True
        Me.lblServ.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServ.Location = New System.Drawing.Point(39, 206)
        Me.lblServ.Name = "lblServ"
        Me.lblServ.Size = New System.Drawing.Size(96, 17)
        Me.lblServ.TabIndex = 9
        Me.lblServ.Text = "Service Co.:"
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountry.Location = New System.Drawing.Point(66, 234)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(69, 17)
        Me.lblCountry.TabIndex = 10
        Me.lblCountry.Text = "Country:"
        '
        'lbl17
        '
        Me.lbl17.AutoSize = True
        Me.lbl17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl17.Location = New System.Drawing.Point(69, 262)
        Me.lbl17.Name = "lbl17"
        Me.lbl17.Size = New System.Drawing.Size(66, 17)
        Me.lbl17.TabIndex = 11
        Me.lbl17.Text = "Label17"
        '
        'lbl18
        '
        Me.lbl18.AutoSize = True
        Me.lbl18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl18.Location = New System.Drawing.Point(69, 290)
        Me.lbl18.Name = "lbl18"
        Me.lbl18.Size = New System.Drawing.Size(66, 17)
        Me.lbl18.TabIndex = 12
        Me.lbl18.Text = "Label18"
        '
        'lbl19
        '
        Me.lbl19.AutoSize = True
        Me.lbl19.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl19.Location = New System.Drawing.Point(69, 318)
        Me.lbl19.Name = "lbl19"
        Me.lbl19.Size = New System.Drawing.Size(66, 17)
        Me.lbl19.TabIndex = 13
        Me.lbl19.Text = "Label19"
        '
        'lbl20
        '
        Me.lbl20.AutoSize = True
        Me.lbl20.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl20.Location = New System.Drawing.Point(69, 346)
        Me.lbl20.Name = "lbl20"
        Me.lbl20.Size = New System.Drawing.Size(66, 17)
        Me.lbl20.TabIndex = 14
        Me.lbl20.Text = "Label20"
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(141, 91)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(719, 22)
        Me.txtCompany.TabIndex = 16
        '
        'txtWellName
        '
        Me.txtWellName.Location = New System.Drawing.Point(141, 119)
        Me.txtWellName.Name = "txtWellName"
        Me.txtWellName.Size = New System.Drawing.Size(719, 22)
        Me.txtWellName.TabIndex = 17
        '
        'txtField
        '
        Me.txtField.Location = New System.Drawing.Point(141, 147)
        Me.txtField.Name = "txtField"
        Me.txtField.Size = New System.Drawing.Size(719, 22)
        Me.txtField.TabIndex = 18
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(141, 175)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(719, 22)
        Me.txtLocation.TabIndex = 19
        '
        'txtServiceCo
        '
        Me.txtServiceCo.Location = New System.Drawing.Point(141, 203)
        Me.txtServiceCo.Name = "txtServiceCo"
        Me.txtServiceCo.Size = New System.Drawing.Size(716, 22)
        Me.txtServiceCo.TabIndex = 20
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(141, 231)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(719, 22)
        Me.txtCountry.TabIndex = 21
        '
        'txt17
        '
        Me.txt17.Location = New System.Drawing.Point(141, 259)
        Me.txt17.Name = "txt17"
        Me.txt17.Size = New System.Drawing.Size(719, 22)
        Me.txt17.TabIndex = 22
        '
        'txt18
        '
        Me.txt18.Location = New System.Drawing.Point(141, 287)
        Me.txt18.Name = "txt18"
        Me.txt18.Size = New System.Drawing.Size(719, 22)
        Me.txt18.TabIndex = 23
        '
        'txt19
        '
        Me.txt19.Location = New System.Drawing.Point(141, 315)
        Me.txt19.Name = "txt19"
        Me.txt19.Size = New System.Drawing.Size(719, 22)
        Me.txt19.TabIndex = 24
        '
        'txt20
        '
        Me.txt20.Location = New System.Drawing.Point(141, 343)
        Me.txt20.Name = "txt20"
        Me.txt20.Size = New System.Drawing.Size(719, 22)
        Me.txt20.TabIndex = 25
        '
        'lblLati
        '
        Me.lblLati.AutoSize = True
        Me.lblLati.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLati.Location = New System.Drawing.Point(68, 371)
        Me.lblLati.Name = "lblLati"
        Me.lblLati.Size = New System.Drawing.Size(72, 17)
        Me.lblLati.TabIndex = 27
        Me.lblLati.Text = "Latitude:"
        '
        'lblLong
        '
        Me.lblLong.AutoSize = True
        Me.lblLong.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLong.Location = New System.Drawing.Point(55, 402)
        Me.lblLong.Name = "lblLong"
        Me.lblLong.Size = New System.Drawing.Size(85, 17)
        Me.lblLong.TabIndex = 28
        Me.lblLong.Text = "Longitude:"
        '
        'lblGDat
        '
        Me.lblGDat.AutoSize = True
        Me.lblGDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGDat.Location = New System.Drawing.Point(6, 430)
        Me.lblGDat.Name = "lblGDat"
        Me.lblGDat.Size = New System.Drawing.Size(129, 17)
        Me.lblGDat.TabIndex = 29
        Me.lblGDat.Text = "Geodetic Datum:"
        '
        'lblX
        '
        Me.lblX.AutoSize = True
        Me.lblX.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblX.Location = New System.Drawing.Point(406, 373)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(213, 17)
        Me.lblX.TabIndex = 30
        Me.lblX.Text = "X or East West Coordinates:"
        '
        'lblY
        '
        Me.lblY.AutoSize = True
        Me.lblY.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblY.Location = New System.Drawing.Point(395, 402)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(227, 17)
        Me.lblY.TabIndex = 31
        Me.lblY.Text = "Y or North South Coordinates:"
        '
        'lblHZCS
        '
        Me.lblHZCS.AutoSize = True
        Me.lblHZCS.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHZCS.Location = New System.Drawing.Point(395, 430)
        Me.lblHZCS.Name = "lblHZCS"
        Me.lblHZCS.Size = New System.Drawing.Size(224, 17)
        Me.lblHZCS.TabIndex = 32
        Me.lblHZCS.Text = "Horizontal coordinate system:"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(572, 458)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(47, 17)
        Me.lblDate.TabIndex = 33
        Me.lblDate.Text = "Date:"
        '
        'lblEPD
        '
        Me.lblEPD.AutoSize = True
        Me.lblEPD.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEPD.Location = New System.Drawing.Point(0, 458)
        Me.lblEPD.Name = "lblEPD"
        Me.lblEPD.Size = New System.Drawing.Size(137, 17)
        Me.lblEPD.TabIndex = 34
        Me.lblEPD.Text = "Elev Perm Datum:"
        '
        'lblER
        '
        Me.lblER.AutoSize = True
        Me.lblER.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblER.Location = New System.Drawing.Point(3, 484)
        Me.lblER.Name = "lblER"
        Me.lblER.Size = New System.Drawing.Size(134, 17)
        Me.lblER.TabIndex = 35
        Me.lblER.Text = "Elevation of Ref.:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radAPI)
        Me.GroupBox1.Controls.Add(Me.radUWI)
        Me.GroupBox1.Location = New System.Drawing.Point(630, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(162, 46)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        '
        'lblWell
        '
        Me.lblWell.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWell.ForeColor = System.Drawing.Color.Red
        Me.lblWell.Location = New System.Drawing.Point(36, 32)
        Me.lblWell.Name = "lblWell"
        Me.lblWell.Size = New System.Drawing.Size(581, 49)
        Me.lblWell.TabIndex = 37
        Me.lblWell.Text = "file name:"
        '
        'txtLat
        '
        Me.txtLat.Location = New System.Drawing.Point(142, 371)
        Me.txtLat.Name = "txtLat"
        Me.txtLat.Size = New System.Drawing.Size(239, 22)
        Me.txtLat.TabIndex = 38
        '
        'txtLong
        '
        Me.txtLong.Location = New System.Drawing.Point(142, 399)
        Me.txtLong.Name = "txtLong"
        Me.txtLong.Size = New System.Drawing.Size(239, 22)
        Me.txtLong.TabIndex = 39
        '
        'txtDate
        '
        Me.txtDate.Location = New System.Drawing.Point(625, 455)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(257, 22)
        Me.txtDate.TabIndex = 40
        '
        'txtElevRef
        '
        Me.txtElevRef.Location = New System.Drawing.Point(143, 481)
        Me.txtElevRef.Name = "txtElevRef"
        Me.txtElevRef.Size = New System.Drawing.Size(252, 22)
        Me.txtElevRef.TabIndex = 41
        '
        'txtElevPermDatum
        '
        Me.txtElevPermDatum.Location = New System.Drawing.Point(143, 455)
        Me.txtElevPermDatum.Name = "txtElevPermDatum"
        Me.txtElevPermDatum.Size = New System.Drawing.Size(252, 22)
        Me.txtElevPermDatum.TabIndex = 42
        '
        'txtEW
        '
        Me.txtEW.Location = New System.Drawing.Point(625, 370)
        Me.txtEW.Name = "txtEW"
        Me.txtEW.Size = New System.Drawing.Size(257, 22)
        Me.txtEW.TabIndex = 43
        '
        'txtNS
        '
        Me.txtNS.Location = New System.Drawing.Point(625, 399)
        Me.txtNS.Name = "txtNS"
        Me.txtNS.Size = New System.Drawing.Size(257, 22)
        Me.txtNS.TabIndex = 44
        '
        'txtHorzCoordSys
        '
        Me.txtHorzCoordSys.Location = New System.Drawing.Point(625, 427)
        Me.txtHorzCoordSys.Name = "txtHorzCoordSys"
        Me.txtHorzCoordSys.Size = New System.Drawing.Size(257, 22)
        Me.txtHorzCoordSys.TabIndex = 45
        '
        'txtGeodetic
        '
        Me.txtGeodetic.Location = New System.Drawing.Point(142, 427)
        Me.txtGeodetic.Name = "txtGeodetic"
        Me.txtGeodetic.Size = New System.Drawing.Size(239, 22)
        Me.txtGeodetic.TabIndex = 46
        '
        'FrmCreateHeader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 576)
        Me.Controls.Add(Me.txtGeodetic)
        Me.Controls.Add(Me.txtHorzCoordSys)
        Me.Controls.Add(Me.txtNS)
        Me.Controls.Add(Me.txtEW)
        Me.Controls.Add(Me.txtElevPermDatum)
        Me.Controls.Add(Me.txtElevRef)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.txtLong)
        Me.Controls.Add(Me.txtLat)
        Me.Controls.Add(Me.lblWell)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblER)
        Me.Controls.Add(Me.lblEPD)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblHZCS)
        Me.Controls.Add(Me.lblY)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.lblGDat)
        Me.Controls.Add(Me.lblLong)
        Me.Controls.Add(Me.lblLati)
        Me.Controls.Add(Me.txt20)
        Me.Controls.Add(Me.txt19)
        Me.Controls.Add(Me.txt18)
        Me.Controls.Add(Me.txt17)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.txtServiceCo)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.txtField)
        Me.Controls.Add(Me.txtWellName)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.lbl20)
        Me.Controls.Add(Me.lbl19)
        Me.Controls.Add(Me.lbl18)
        Me.Controls.Add(Me.lbl17)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.lblServ)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.lblField)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.lblWellName)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lblInstruction1)
        Me.Name = "FrmCreateHeader"
        Me.Text = "Create LAS Header"
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents lblInstruction1 As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblWellName As System.Windows.Forms.Label
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents radUWI As System.Windows.Forms.RadioButton
    Friend WithEvents radAPI As System.Windows.Forms.RadioButton
    Friend WithEvents lblField As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblServ As System.Windows.Forms.Label
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents lbl17 As System.Windows.Forms.Label
    Friend WithEvents lbl18 As System.Windows.Forms.Label
    Friend WithEvents lbl19 As System.Windows.Forms.Label
    Friend WithEvents lbl20 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtWellName As System.Windows.Forms.TextBox
    Friend WithEvents txtField As System.Windows.Forms.TextBox
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtServiceCo As System.Windows.Forms.TextBox
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents txt17 As System.Windows.Forms.TextBox
    Friend WithEvents txt18 As System.Windows.Forms.TextBox
    Friend WithEvents txt19 As System.Windows.Forms.TextBox
    Friend WithEvents txt20 As System.Windows.Forms.TextBox
    Friend WithEvents lblLati As System.Windows.Forms.Label
    Friend WithEvents lblLong As System.Windows.Forms.Label
    Friend WithEvents lblGDat As System.Windows.Forms.Label
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblHZCS As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblEPD As System.Windows.Forms.Label
    Friend WithEvents lblER As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblWell As System.Windows.Forms.Label
    Friend WithEvents txtLat As System.Windows.Forms.TextBox
    Friend WithEvents txtLong As System.Windows.Forms.TextBox
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents txtElevRef As System.Windows.Forms.TextBox
    Friend WithEvents txtElevPermDatum As System.Windows.Forms.TextBox
    Friend WithEvents txtEW As System.Windows.Forms.TextBox
    Friend WithEvents txtNS As System.Windows.Forms.TextBox
    Friend WithEvents txtHorzCoordSys As System.Windows.Forms.TextBox
    Friend WithEvents txtGeodetic As System.Windows.Forms.TextBox
End Class
