<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.uxShowOverview = New System.Windows.Forms.CheckBox
        Me.uxReduceTempDirectory = New System.Windows.Forms.CheckBox
        Me.uxClose = New System.Windows.Forms.Button
        Me.uxOK = New System.Windows.Forms.Button
        Me.uxDefaults = New System.Windows.Forms.Button
        Me.uxClearFaultyFiles = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.uxMsAccessConnectStr = New System.Windows.Forms.ComboBox
        Me.uxRadSql = New System.Windows.Forms.RadioButton
        Me.uxRadAccess = New System.Windows.Forms.RadioButton
        Me.uxRadNoDb = New System.Windows.Forms.RadioButton
        Me.uxSqlServerConnectStr = New System.Windows.Forms.TextBox
        Me.uxForPro = New System.Windows.Forms.CheckBox
        Me.uxOther = New System.Windows.Forms.CheckBox
        Me.uxArchive = New System.Windows.Forms.CheckBox
        Me.uxLimitInputList = New System.Windows.Forms.CheckBox
        Me.uxMoreInfo = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.uxArchiveLocation = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.uxTemp2Location = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.uxIsApi = New System.Windows.Forms.RadioButton
        Me.uxIsUwi = New System.Windows.Forms.RadioButton
        Me.uxShowActivateProMsg = New System.Windows.Forms.CheckBox
        Me.Chhbx = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'uxShowOverview
        '
        Me.uxShowOverview.AutoSize = True
        Me.uxShowOverview.Location = New System.Drawing.Point(32, 11)
        Me.uxShowOverview.Name = "uxShowOverview"
        Me.uxShowOverview.Size = New System.Drawing.Size(208, 21)
        Me.uxShowOverview.TabIndex = 1
        Me.uxShowOverview.Text = "Show instructions at startup "
        Me.uxShowOverview.UseVisualStyleBackColor = True
        '
        'uxReduceTempDirectory
        '
        Me.uxReduceTempDirectory.AutoSize = True
        Me.uxReduceTempDirectory.Checked = True
        Me.uxReduceTempDirectory.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxReduceTempDirectory.Location = New System.Drawing.Point(32, 37)
        Me.uxReduceTempDirectory.Name = "uxReduceTempDirectory"
        Me.uxReduceTempDirectory.Size = New System.Drawing.Size(337, 21)
        Me.uxReduceTempDirectory.TabIndex = 2
        Me.uxReduceTempDirectory.Text = " Delete unnecessary files from C:\BradeRo\Temp"
        Me.uxReduceTempDirectory.UseVisualStyleBackColor = True
        '
        'uxClose
        '
        Me.uxClose.Location = New System.Drawing.Point(743, 497)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(118, 32)
        Me.uxClose.TabIndex = 11
        Me.uxClose.Text = "Cancel"
        Me.uxClose.UseVisualStyleBackColor = True
        '
        'uxOK
        '
        Me.uxOK.Location = New System.Drawing.Point(550, 497)
        Me.uxOK.Name = "uxOK"
        Me.uxOK.Size = New System.Drawing.Size(118, 32)
        Me.uxOK.TabIndex = 10
        Me.uxOK.Text = "Save Options"
        Me.uxOK.UseVisualStyleBackColor = True
        '
        'uxDefaults
        '
        Me.uxDefaults.Location = New System.Drawing.Point(32, 497)
        Me.uxDefaults.Name = "uxDefaults"
        Me.uxDefaults.Size = New System.Drawing.Size(148, 32)
        Me.uxDefaults.TabIndex = 9
        Me.uxDefaults.Text = "Apply default values"
        Me.uxDefaults.UseVisualStyleBackColor = True
        Me.uxDefaults.Visible = False
        '
        'uxClearFaultyFiles
        '
        Me.uxClearFaultyFiles.AutoSize = True
        Me.uxClearFaultyFiles.Checked = True
        Me.uxClearFaultyFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxClearFaultyFiles.Enabled = False
        Me.uxClearFaultyFiles.Location = New System.Drawing.Point(32, 68)
        Me.uxClearFaultyFiles.Name = "uxClearFaultyFiles"
        Me.uxClearFaultyFiles.Size = New System.Drawing.Size(338, 21)
        Me.uxClearFaultyFiles.TabIndex = 3
        Me.uxClearFaultyFiles.Text = " Delete files in C:\BradeRo\FaultyFiles  on startup"
        Me.uxClearFaultyFiles.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.uxMsAccessConnectStr)
        Me.GroupBox1.Controls.Add(Me.uxRadSql)
        Me.GroupBox1.Controls.Add(Me.uxRadAccess)
        Me.GroupBox1.Controls.Add(Me.uxRadNoDb)
        Me.GroupBox1.Controls.Add(Me.uxSqlServerConnectStr)
        Me.GroupBox1.Location = New System.Drawing.Point(32, 295)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(851, 192)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select database for achiving"
        Me.GroupBox1.Visible = False
        '
        'uxMsAccessConnectStr
        '
        Me.uxMsAccessConnectStr.FormattingEnabled = True
        Me.uxMsAccessConnectStr.Location = New System.Drawing.Point(33, 51)
        Me.uxMsAccessConnectStr.Name = "uxMsAccessConnectStr"
        Me.uxMsAccessConnectStr.Size = New System.Drawing.Size(808, 24)
        Me.uxMsAccessConnectStr.TabIndex = 9
        '
        'uxRadSql
        '
        Me.uxRadSql.AutoSize = True
        Me.uxRadSql.Location = New System.Drawing.Point(19, 87)
        Me.uxRadSql.Name = "uxRadSql"
        Me.uxRadSql.Size = New System.Drawing.Size(826, 21)
        Me.uxRadSql.TabIndex = 7
        Me.uxRadSql.TabStop = True
        Me.uxRadSql.Text = "SQL server connection string (e.g. Integrated Security=true; server= dbhost.example\SQL" & _
            "EXPRESS; database = WELL_LIBRARY; )"
        Me.uxRadSql.UseVisualStyleBackColor = True
        '
        'uxRadAccess
        '
        Me.uxRadAccess.AutoSize = True
        Me.uxRadAccess.Checked = True
        Me.uxRadAccess.Location = New System.Drawing.Point(23, 24)
        Me.uxRadAccess.Name = "uxRadAccess"
        Me.uxRadAccess.Size = New System.Drawing.Size(769, 21)
        Me.uxRadAccess.TabIndex = 5
        Me.uxRadAccess.TabStop = True
        Me.uxRadAccess.Text = "Access database connection string (e.g. provider=Microsoft.Jet.OLEDB.4.0;  data s" & _
            "ource = c:\BradeRo\Archive1.mdb)"
        Me.uxRadAccess.UseVisualStyleBackColor = True
        '
        'uxRadNoDb
        '
        Me.uxRadNoDb.AutoSize = True
        Me.uxRadNoDb.Location = New System.Drawing.Point(19, 163)
        Me.uxRadNoDb.Name = "uxRadNoDb"
        Me.uxRadNoDb.Size = New System.Drawing.Size(167, 21)
        Me.uxRadNoDb.TabIndex = 8
        Me.uxRadNoDb.TabStop = True
        Me.uxRadNoDb.Text = "No database selected"
        Me.uxRadNoDb.UseVisualStyleBackColor = True
        '
        'uxSqlServerConnectStr
        '
        Me.uxSqlServerConnectStr.Location = New System.Drawing.Point(33, 117)
        Me.uxSqlServerConnectStr.Multiline = True
        Me.uxSqlServerConnectStr.Name = "uxSqlServerConnectStr"
        Me.uxSqlServerConnectStr.Size = New System.Drawing.Size(808, 39)
        Me.uxSqlServerConnectStr.TabIndex = 0
        Me.uxSqlServerConnectStr.TabStop = False
        Me.uxSqlServerConnectStr.Text = "server=dbhost.example\SQLEXPRESS2; database=WELL_LIBRARY;"
        '
        'uxForPro
        '
        Me.uxForPro.AutoSize = True
        Me.uxForPro.Enabled = False
        Me.uxForPro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxForPro.Location = New System.Drawing.Point(569, 50)
        Me.uxForPro.Name = "uxForPro"
        Me.uxForPro.Size = New System.Drawing.Size(133, 22)
        Me.uxForPro.TabIndex = 0
        Me.uxForPro.TabStop = False
        Me.uxForPro.Text = "Pro procedures"
        Me.uxForPro.UseVisualStyleBackColor = True
        '
        'uxOther
        '
        Me.uxOther.AutoSize = True
        Me.uxOther.Enabled = False
        Me.uxOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOther.Location = New System.Drawing.Point(569, 72)
        Me.uxOther.Name = "uxOther"
        Me.uxOther.Size = New System.Drawing.Size(138, 22)
        Me.uxOther.TabIndex = 0
        Me.uxOther.TabStop = False
        Me.uxOther.Text = "Other rocedures"
        Me.uxOther.UseVisualStyleBackColor = True
        '
        'uxArchive
        '
        Me.uxArchive.AutoSize = True
        Me.uxArchive.Enabled = False
        Me.uxArchive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxArchive.Location = New System.Drawing.Point(569, 93)
        Me.uxArchive.Name = "uxArchive"
        Me.uxArchive.Size = New System.Drawing.Size(160, 22)
        Me.uxArchive.TabIndex = 0
        Me.uxArchive.TabStop = False
        Me.uxArchive.Text = "Archival procedures"
        Me.uxArchive.UseVisualStyleBackColor = True
        '
        'uxLimitInputList
        '
        Me.uxLimitInputList.AutoSize = True
        Me.uxLimitInputList.Enabled = False
        Me.uxLimitInputList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLimitInputList.Location = New System.Drawing.Point(569, 113)
        Me.uxLimitInputList.Name = "uxLimitInputList"
        Me.uxLimitInputList.Size = New System.Drawing.Size(96, 22)
        Me.uxLimitInputList.TabIndex = 0
        Me.uxLimitInputList.TabStop = False
        Me.uxLimitInputList.Text = " Limit inpu"
        Me.uxLimitInputList.UseVisualStyleBackColor = True
        '
        'uxMoreInfo
        '
        Me.uxMoreInfo.Location = New System.Drawing.Point(766, 93)
        Me.uxMoreInfo.Name = "uxMoreInfo"
        Me.uxMoreInfo.Size = New System.Drawing.Size(94, 28)
        Me.uxMoreInfo.TabIndex = 0
        Me.uxMoreInfo.TabStop = False
        Me.uxMoreInfo.Text = "More info"
        Me.uxMoreInfo.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(58, 43)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(309, 15)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.Text = "Delete unnecessary files from C:\BradeRo\Temp"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Location = New System.Drawing.Point(54, 72)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(317, 15)
        Me.TextBox2.TabIndex = 0
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = " Delete files in C:\BradeRo\FaultyFiles  on startup"
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(591, 117)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(165, 17)
        Me.TextBox4.TabIndex = 0
        Me.TextBox4.TabStop = False
        Me.TextBox4.Text = "Limit input to 10 files"
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(591, 96)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(165, 17)
        Me.TextBox5.TabIndex = 0
        Me.TextBox5.TabStop = False
        Me.TextBox5.Text = "Archival procedures"
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(589, 74)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(165, 17)
        Me.TextBox6.TabIndex = 0
        Me.TextBox6.TabStop = False
        Me.TextBox6.Text = "Other procedures"
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(591, 28)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(165, 17)
        Me.TextBox7.TabIndex = 0
        Me.TextBox7.TabStop = False
        Me.TextBox7.Text = "Free procedures"
        '
        'uxArchiveLocation
        '
        Me.uxArchiveLocation.Location = New System.Drawing.Point(23, 22)
        Me.uxArchiveLocation.Margin = New System.Windows.Forms.Padding(2)
        Me.uxArchiveLocation.Name = "uxArchiveLocation"
        Me.uxArchiveLocation.Size = New System.Drawing.Size(807, 22)
        Me.uxArchiveLocation.TabIndex = 0
        Me.uxArchiveLocation.TabStop = False
        Me.uxArchiveLocation.Text = "C:\BradeRo\Archive"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.uxArchiveLocation)
        Me.GroupBox2.Location = New System.Drawing.Point(32, 149)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(851, 60)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Select location to store successfully archived files (default = C:\BradeRo\Archive" & _
            ")"
        Me.GroupBox2.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.uxTemp2Location)
        Me.GroupBox3.Location = New System.Drawing.Point(32, 223)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Size = New System.Drawing.Size(851, 60)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Temporary storage for unzipped and numbered files (default= C:\BradeRo\Temp2)"
        '
        'uxTemp2Location
        '
        Me.uxTemp2Location.Location = New System.Drawing.Point(23, 22)
        Me.uxTemp2Location.Margin = New System.Windows.Forms.Padding(2)
        Me.uxTemp2Location.Name = "uxTemp2Location"
        Me.uxTemp2Location.Size = New System.Drawing.Size(807, 22)
        Me.uxTemp2Location.TabIndex = 0
        Me.uxTemp2Location.TabStop = False
        Me.uxTemp2Location.Text = "C:\BradeRo\Temp2"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.uxIsApi)
        Me.GroupBox4.Controls.Add(Me.uxIsUwi)
        Me.GroupBox4.Location = New System.Drawing.Point(32, 93)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Size = New System.Drawing.Size(401, 43)
        Me.GroupBox4.TabIndex = 25
        Me.GroupBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(242, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Well identifier located on header line:"
        '
        'uxIsApi
        '
        Me.uxIsApi.AutoSize = True
        Me.uxIsApi.Location = New System.Drawing.Point(345, 15)
        Me.uxIsApi.Margin = New System.Windows.Forms.Padding(2)
        Me.uxIsApi.Name = "uxIsApi"
        Me.uxIsApi.Size = New System.Drawing.Size(50, 21)
        Me.uxIsApi.TabIndex = 4
        Me.uxIsApi.TabStop = True
        Me.uxIsApi.Text = "API"
        Me.uxIsApi.UseVisualStyleBackColor = True
        '
        'uxIsUwi
        '
        Me.uxIsUwi.AutoSize = True
        Me.uxIsUwi.Checked = True
        Me.uxIsUwi.Location = New System.Drawing.Point(272, 15)
        Me.uxIsUwi.Margin = New System.Windows.Forms.Padding(2)
        Me.uxIsUwi.Name = "uxIsUwi"
        Me.uxIsUwi.Size = New System.Drawing.Size(55, 21)
        Me.uxIsUwi.TabIndex = 3
        Me.uxIsUwi.TabStop = True
        Me.uxIsUwi.Text = "UWI"
        Me.uxIsUwi.UseVisualStyleBackColor = True
        '
        'uxShowActivateProMsg
        '
        Me.uxShowActivateProMsg.AutoSize = True
        Me.uxShowActivateProMsg.Location = New System.Drawing.Point(274, 11)
        Me.uxShowActivateProMsg.Margin = New System.Windows.Forms.Padding(2)
        Me.uxShowActivateProMsg.Name = "uxShowActivateProMsg"
        Me.uxShowActivateProMsg.Size = New System.Drawing.Size(178, 21)
        Me.uxShowActivateProMsg.TabIndex = 26
        Me.uxShowActivateProMsg.Text = "Show 'activate pro' msg"
        Me.uxShowActivateProMsg.UseVisualStyleBackColor = True
        Me.uxShowActivateProMsg.Visible = False
        '
        'Chhbx
        '
        Me.Chhbx.AutoSize = True
        Me.Chhbx.Checked = True
        Me.Chhbx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chhbx.Enabled = False
        Me.Chhbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chhbx.Location = New System.Drawing.Point(568, 27)
        Me.Chhbx.Name = "Chhbx"
        Me.Chhbx.Size = New System.Drawing.Size(145, 22)
        Me.Chhbx.TabIndex = 0
        Me.Chhbx.TabStop = False
        Me.Chhbx.Text = "Free  Procedures"
        Me.Chhbx.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(589, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 18)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Pro procedures"
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(920, 533)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.uxShowActivateProMsg)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.uxMoreInfo)
        Me.Controls.Add(Me.uxLimitInputList)
        Me.Controls.Add(Me.uxArchive)
        Me.Controls.Add(Me.uxOther)
        Me.Controls.Add(Me.uxForPro)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.uxClearFaultyFiles)
        Me.Controls.Add(Me.uxDefaults)
        Me.Controls.Add(Me.uxOK)
        Me.Controls.Add(Me.uxClose)
        Me.Controls.Add(Me.uxReduceTempDirectory)
        Me.Controls.Add(Me.uxShowOverview)
        Me.Controls.Add(Me.Chhbx)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmOptions"
        Me.Text = "Program options"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxShowOverview As System.Windows.Forms.CheckBox
    Friend WithEvents uxReduceTempDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents uxClose As System.Windows.Forms.Button
    Friend WithEvents uxOK As System.Windows.Forms.Button
    Friend WithEvents uxDefaults As System.Windows.Forms.Button
    Friend WithEvents uxClearFaultyFiles As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents uxSqlServerConnectStr As System.Windows.Forms.TextBox
    Friend WithEvents uxForPro As System.Windows.Forms.CheckBox
    Friend WithEvents uxOther As System.Windows.Forms.CheckBox
    Friend WithEvents uxArchive As System.Windows.Forms.CheckBox
    Friend WithEvents uxLimitInputList As System.Windows.Forms.CheckBox
    Friend WithEvents uxMoreInfo As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents uxRadNoDb As System.Windows.Forms.RadioButton
    Friend WithEvents uxRadSql As System.Windows.Forms.RadioButton
    Friend WithEvents uxRadAccess As System.Windows.Forms.RadioButton
    Friend WithEvents uxArchiveLocation As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents uxTemp2Location As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents uxIsApi As System.Windows.Forms.RadioButton
    Friend WithEvents uxIsUwi As System.Windows.Forms.RadioButton
    Friend WithEvents uxShowActivateProMsg As System.Windows.Forms.CheckBox
    Friend WithEvents Chhbx As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents uxMsAccessConnectStr As System.Windows.Forms.ComboBox
End Class
