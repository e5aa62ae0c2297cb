<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLibrary2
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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.uxInstructions = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.uxMsSqlServerComment = New System.Windows.Forms.Label()
        Me.uxMsAccessComment = New System.Windows.Forms.Label()
        Me.uxCancel = New System.Windows.Forms.Button()
        Me.uxCreateDB = New System.Windows.Forms.Button()
        Me.uxRadMsSqlServer = New System.Windows.Forms.RadioButton()
        Me.uxRadMsAccess = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.uxTemp2Location = New System.Windows.Forms.Label()
        Me.uxContinue1 = New System.Windows.Forms.Button()
        Me.uxClose1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.uxRadSql = New System.Windows.Forms.RadioButton()
        Me.uxRadAccess = New System.Windows.Forms.RadioButton()
        Me.uxSqlServerConnectStr = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.uxArchiveLocation = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.uxContinue3 = New System.Windows.Forms.Button()
        Me.uxRepairApi = New System.Windows.Forms.CheckBox()
        Me.uxGetUwiFromPath = New System.Windows.Forms.CheckBox()
        Me.uxAcceptOcrUwi = New System.Windows.Forms.CheckBox()
        Me.uxNoUserInput = New System.Windows.Forms.CheckBox()
        Me.uxRepairUwi = New System.Windows.Forms.CheckBox()
        Me.uxCleanUpFiles = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.uxLatLong = New System.Windows.Forms.RadioButton()
        Me.uxradApi = New System.Windows.Forms.RadioButton()
        Me.uxradUwi = New System.Windows.Forms.RadioButton()
        Me.uxCorePhotos = New System.Windows.Forms.CheckBox()
        Me.uxTiffPdf = New System.Windows.Forms.CheckBox()
        Me.uxClose = New System.Windows.Forms.Button()
        Me.uxPDS = New System.Windows.Forms.CheckBox()
        Me.uxDLIS = New System.Windows.Forms.CheckBox()
        Me.uxLas = New System.Windows.Forms.CheckBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.uxMsAccessConnectStr = New System.Windows.Forms.ComboBox()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.SplitContainer1.Panel1.Controls.Add(Me.uxInstructions)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.Size = New System.Drawing.Size(954, 615)
        Me.SplitContainer1.SplitterDistance = 183
        Me.SplitContainer1.TabIndex = 2
        '
        'uxInstructions
        '
        Me.uxInstructions.Dock = System.Windows.Forms.DockStyle.Right
        Me.uxInstructions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxInstructions.Location = New System.Drawing.Point(120, 0)
        Me.uxInstructions.Name = "uxInstructions"
        Me.uxInstructions.Size = New System.Drawing.Size(834, 183)
        Me.uxInstructions.TabIndex = 0
        Me.uxInstructions.Text = "Label1"
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(954, 428)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.uxMsSqlServerComment)
        Me.TabPage1.Controls.Add(Me.uxMsAccessComment)
        Me.TabPage1.Controls.Add(Me.uxCancel)
        Me.TabPage1.Controls.Add(Me.uxCreateDB)
        Me.TabPage1.Controls.Add(Me.uxRadMsSqlServer)
        Me.TabPage1.Controls.Add(Me.uxRadMsAccess)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 28)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(946, 396)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Create a database"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'uxMsSqlServerComment
        '
        Me.uxMsSqlServerComment.Location = New System.Drawing.Point(111, 219)
        Me.uxMsSqlServerComment.Name = "uxMsSqlServerComment"
        Me.uxMsSqlServerComment.Size = New System.Drawing.Size(516, 64)
        Me.uxMsSqlServerComment.TabIndex = 5
        '
        'uxMsAccessComment
        '
        Me.uxMsAccessComment.Location = New System.Drawing.Point(111, 89)
        Me.uxMsAccessComment.Name = "uxMsAccessComment"
        Me.uxMsAccessComment.Size = New System.Drawing.Size(516, 64)
        Me.uxMsAccessComment.TabIndex = 4
        '
        'uxCancel
        '
        Me.uxCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCancel.Location = New System.Drawing.Point(685, 316)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(107, 41)
        Me.uxCancel.TabIndex = 3
        Me.uxCancel.Text = "Close"
        Me.uxCancel.UseVisualStyleBackColor = True
        '
        'uxCreateDB
        '
        Me.uxCreateDB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCreateDB.Location = New System.Drawing.Point(558, 316)
        Me.uxCreateDB.Name = "uxCreateDB"
        Me.uxCreateDB.Size = New System.Drawing.Size(85, 41)
        Me.uxCreateDB.TabIndex = 2
        Me.uxCreateDB.Text = "Create"
        Me.uxCreateDB.UseVisualStyleBackColor = True
        '
        'uxRadMsSqlServer
        '
        Me.uxRadMsSqlServer.AutoSize = True
        Me.uxRadMsSqlServer.Location = New System.Drawing.Point(53, 195)
        Me.uxRadMsSqlServer.Name = "uxRadMsSqlServer"
        Me.uxRadMsSqlServer.Size = New System.Drawing.Size(237, 22)
        Me.uxRadMsSqlServer.TabIndex = 1
        Me.uxRadMsSqlServer.Text = "Microsoft SQL Server database"
        Me.uxRadMsSqlServer.UseVisualStyleBackColor = True
        '
        'uxRadMsAccess
        '
        Me.uxRadMsAccess.AutoSize = True
        Me.uxRadMsAccess.Checked = True
        Me.uxRadMsAccess.Location = New System.Drawing.Point(53, 65)
        Me.uxRadMsAccess.Name = "uxRadMsAccess"
        Me.uxRadMsAccess.Size = New System.Drawing.Size(209, 22)
        Me.uxRadMsAccess.TabIndex = 0
        Me.uxRadMsAccess.TabStop = True
        Me.uxRadMsAccess.Text = "Microsoft Access database"
        Me.uxRadMsAccess.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage2.Controls.Add(Me.uxTemp2Location)
        Me.TabPage2.Controls.Add(Me.uxContinue1)
        Me.TabPage2.Controls.Add(Me.uxClose1)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 28)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(946, 396)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Select database"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'uxTemp2Location
        '
        Me.uxTemp2Location.Location = New System.Drawing.Point(37, 304)
        Me.uxTemp2Location.Name = "uxTemp2Location"
        Me.uxTemp2Location.Size = New System.Drawing.Size(497, 29)
        Me.uxTemp2Location.TabIndex = 28
        '
        'uxContinue1
        '
        Me.uxContinue1.Location = New System.Drawing.Point(637, 335)
        Me.uxContinue1.Name = "uxContinue1"
        Me.uxContinue1.Size = New System.Drawing.Size(96, 40)
        Me.uxContinue1.TabIndex = 27
        Me.uxContinue1.Text = "Continue"
        Me.uxContinue1.UseVisualStyleBackColor = True
        '
        'uxClose1
        '
        Me.uxClose1.Location = New System.Drawing.Point(746, 335)
        Me.uxClose1.Name = "uxClose1"
        Me.uxClose1.Size = New System.Drawing.Size(114, 40)
        Me.uxClose1.TabIndex = 26
        Me.uxClose1.Text = "Close form"
        Me.uxClose1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.uxMsAccessConnectStr)
        Me.GroupBox1.Controls.Add(Me.uxRadSql)
        Me.GroupBox1.Controls.Add(Me.uxRadAccess)
        Me.GroupBox1.Controls.Add(Me.uxSqlServerConnectStr)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(18, 111)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(917, 189)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Step #2: Select database"
        '
        'uxRadSql
        '
        Me.uxRadSql.AutoSize = True
        Me.uxRadSql.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRadSql.Location = New System.Drawing.Point(19, 101)
        Me.uxRadSql.Margin = New System.Windows.Forms.Padding(4)
        Me.uxRadSql.Name = "uxRadSql"
        Me.uxRadSql.Size = New System.Drawing.Size(863, 22)
        Me.uxRadSql.TabIndex = 13
        Me.uxRadSql.Text = "SQL server connection string (e.g. Integrated Security=true; server= dbhost.example\SQLEXPRESS; database = WELL_LIBRARY; )"
        Me.uxRadSql.UseVisualStyleBackColor = True
        '
        'uxRadAccess
        '
        Me.uxRadAccess.AutoSize = True
        Me.uxRadAccess.Checked = True
        Me.uxRadAccess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRadAccess.Location = New System.Drawing.Point(19, 24)
        Me.uxRadAccess.Margin = New System.Windows.Forms.Padding(4)
        Me.uxRadAccess.Name = "uxRadAccess"
        Me.uxRadAccess.Size = New System.Drawing.Size(802, 22)
        Me.uxRadAccess.TabIndex = 12
        Me.uxRadAccess.TabStop = True
        Me.uxRadAccess.Text = "Access database connection string (e.g. provider=Microsoft.Jet.OLEDB.4.0;  data source = c:\BradeRo\Archive1.mdb)"
        Me.uxRadAccess.UseVisualStyleBackColor = True
        '
        'uxSqlServerConnectStr
        '
        Me.uxSqlServerConnectStr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSqlServerConnectStr.Location = New System.Drawing.Point(34, 132)
        Me.uxSqlServerConnectStr.Margin = New System.Windows.Forms.Padding(4)
        Me.uxSqlServerConnectStr.Multiline = True
        Me.uxSqlServerConnectStr.Name = "uxSqlServerConnectStr"
        Me.uxSqlServerConnectStr.Size = New System.Drawing.Size(808, 39)
        Me.uxSqlServerConnectStr.TabIndex = 3
        Me.uxSqlServerConnectStr.Text = "server=dbhost.example\SQLEXPRESS2; database=WELL_LIBRARY;"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.uxArchiveLocation)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(18, 27)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(917, 60)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Step#1: Select location to store successfully archived files (default = C:\BradeRo\Archive)"
        '
        'uxArchiveLocation
        '
        Me.uxArchiveLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxArchiveLocation.Location = New System.Drawing.Point(22, 21)
        Me.uxArchiveLocation.Name = "uxArchiveLocation"
        Me.uxArchiveLocation.Size = New System.Drawing.Size(807, 24)
        Me.uxArchiveLocation.TabIndex = 22
        Me.uxArchiveLocation.Text = "C:\BradeRo\Archive"
        '
        'TabPage3
        '
        Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage3.Controls.Add(Me.uxContinue3)
        Me.TabPage3.Controls.Add(Me.uxRepairApi)
        Me.TabPage3.Controls.Add(Me.uxGetUwiFromPath)
        Me.TabPage3.Controls.Add(Me.uxAcceptOcrUwi)
        Me.TabPage3.Controls.Add(Me.uxNoUserInput)
        Me.TabPage3.Controls.Add(Me.uxRepairUwi)
        Me.TabPage3.Controls.Add(Me.uxCleanUpFiles)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.uxLatLong)
        Me.TabPage3.Controls.Add(Me.uxradApi)
        Me.TabPage3.Controls.Add(Me.uxradUwi)
        Me.TabPage3.Controls.Add(Me.uxCorePhotos)
        Me.TabPage3.Controls.Add(Me.uxTiffPdf)
        Me.TabPage3.Controls.Add(Me.uxClose)
        Me.TabPage3.Controls.Add(Me.uxPDS)
        Me.TabPage3.Controls.Add(Me.uxDLIS)
        Me.TabPage3.Controls.Add(Me.uxLas)
        Me.TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 28)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(946, 396)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "General"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'uxContinue3
        '
        Me.uxContinue3.Location = New System.Drawing.Point(587, 266)
        Me.uxContinue3.Name = "uxContinue3"
        Me.uxContinue3.Size = New System.Drawing.Size(112, 33)
        Me.uxContinue3.TabIndex = 22
        Me.uxContinue3.Text = "Continue"
        Me.uxContinue3.UseVisualStyleBackColor = True
        '
        'uxRepairApi
        '
        Me.uxRepairApi.AutoSize = True
        Me.uxRepairApi.Enabled = False
        Me.uxRepairApi.Location = New System.Drawing.Point(339, 129)
        Me.uxRepairApi.Name = "uxRepairApi"
        Me.uxRepairApi.Size = New System.Drawing.Size(241, 22)
        Me.uxRepairApi.TabIndex = 21
        Me.uxRepairApi.Text = "Repair API number (11 digit)"
        Me.uxRepairApi.UseVisualStyleBackColor = True
        '
        'uxGetUwiFromPath
        '
        Me.uxGetUwiFromPath.AutoSize = True
        Me.uxGetUwiFromPath.Checked = True
        Me.uxGetUwiFromPath.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxGetUwiFromPath.Location = New System.Drawing.Point(339, 158)
        Me.uxGetUwiFromPath.Name = "uxGetUwiFromPath"
        Me.uxGetUwiFromPath.Size = New System.Drawing.Size(201, 22)
        Me.uxGetUwiFromPath.TabIndex = 20
        Me.uxGetUwiFromPath.Text = "Get UWI/API from path"
        Me.uxGetUwiFromPath.UseVisualStyleBackColor = True
        '
        'uxAcceptOcrUwi
        '
        Me.uxAcceptOcrUwi.AutoSize = True
        Me.uxAcceptOcrUwi.Enabled = False
        Me.uxAcceptOcrUwi.Location = New System.Drawing.Point(339, 212)
        Me.uxAcceptOcrUwi.Name = "uxAcceptOcrUwi"
        Me.uxAcceptOcrUwi.Size = New System.Drawing.Size(278, 22)
        Me.uxAcceptOcrUwi.TabIndex = 19
        Me.uxAcceptOcrUwi.Text = "Accept OCR determined UWI/API"
        Me.uxAcceptOcrUwi.UseVisualStyleBackColor = True
        '
        'uxNoUserInput
        '
        Me.uxNoUserInput.AutoSize = True
        Me.uxNoUserInput.Location = New System.Drawing.Point(339, 185)
        Me.uxNoUserInput.Name = "uxNoUserInput"
        Me.uxNoUserInput.Size = New System.Drawing.Size(573, 22)
        Me.uxNoUserInput.TabIndex = 18
        Me.uxNoUserInput.Text = "No user input (files requiring user input will be go to the 'Faulty file ' list ."
        Me.uxNoUserInput.UseVisualStyleBackColor = True
        '
        'uxRepairUwi
        '
        Me.uxRepairUwi.AutoSize = True
        Me.uxRepairUwi.Checked = True
        Me.uxRepairUwi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxRepairUwi.Enabled = False
        Me.uxRepairUwi.Location = New System.Drawing.Point(339, 101)
        Me.uxRepairUwi.Name = "uxRepairUwi"
        Me.uxRepairUwi.Size = New System.Drawing.Size(326, 22)
        Me.uxRepairUwi.TabIndex = 17
        Me.uxRepairUwi.Text = "Repair Canadian UWI (nts and dls only)"
        Me.uxRepairUwi.UseVisualStyleBackColor = True
        '
        'uxCleanUpFiles
        '
        Me.uxCleanUpFiles.AutoSize = True
        Me.uxCleanUpFiles.Checked = True
        Me.uxCleanUpFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxCleanUpFiles.Location = New System.Drawing.Point(339, 74)
        Me.uxCleanUpFiles.Name = "uxCleanUpFiles"
        Me.uxCleanUpFiles.Size = New System.Drawing.Size(256, 22)
        Me.uxCleanUpFiles.TabIndex = 16
        Me.uxCleanUpFiles.Text = "Clean up files (recommended)"
        Me.uxCleanUpFiles.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 189)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 18)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Unstructured Data"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 18)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Structured Data"
        '
        'uxLatLong
        '
        Me.uxLatLong.AutoSize = True
        Me.uxLatLong.Enabled = False
        Me.uxLatLong.Location = New System.Drawing.Point(489, 14)
        Me.uxLatLong.Name = "uxLatLong"
        Me.uxLatLong.Size = New System.Drawing.Size(94, 22)
        Me.uxLatLong.TabIndex = 13
        Me.uxLatLong.Text = "Lat Long"
        Me.uxLatLong.UseVisualStyleBackColor = True
        '
        'uxradApi
        '
        Me.uxradApi.AutoSize = True
        Me.uxradApi.Location = New System.Drawing.Point(321, 14)
        Me.uxradApi.Name = "uxradApi"
        Me.uxradApi.Size = New System.Drawing.Size(115, 22)
        Me.uxradApi.TabIndex = 12
        Me.uxradApi.Text = "API number"
        Me.uxradApi.UseVisualStyleBackColor = True
        '
        'uxradUwi
        '
        Me.uxradUwi.AutoSize = True
        Me.uxradUwi.Checked = True
        Me.uxradUwi.Location = New System.Drawing.Point(43, 14)
        Me.uxradUwi.Name = "uxradUwi"
        Me.uxradUwi.Size = New System.Drawing.Size(235, 22)
        Me.uxradUwi.TabIndex = 11
        Me.uxradUwi.TabStop = True
        Me.uxradUwi.Text = "Canadian UWI (nts and dls)"
        Me.uxradUwi.UseVisualStyleBackColor = True
        '
        'uxCorePhotos
        '
        Me.uxCorePhotos.AutoSize = True
        Me.uxCorePhotos.Enabled = False
        Me.uxCorePhotos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCorePhotos.Location = New System.Drawing.Point(33, 238)
        Me.uxCorePhotos.Name = "uxCorePhotos"
        Me.uxCorePhotos.Size = New System.Drawing.Size(113, 22)
        Me.uxCorePhotos.TabIndex = 10
        Me.uxCorePhotos.Text = "Core photos"
        Me.uxCorePhotos.UseVisualStyleBackColor = True
        '
        'uxTiffPdf
        '
        Me.uxTiffPdf.AutoSize = True
        Me.uxTiffPdf.Enabled = False
        Me.uxTiffPdf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTiffPdf.Location = New System.Drawing.Point(33, 210)
        Me.uxTiffPdf.Name = "uxTiffPdf"
        Me.uxTiffPdf.Size = New System.Drawing.Size(210, 22)
        Me.uxTiffPdf.TabIndex = 9
        Me.uxTiffPdf.Text = "Tiff and PDF log image files"
        Me.uxTiffPdf.UseVisualStyleBackColor = True
        '
        'uxClose
        '
        Me.uxClose.Location = New System.Drawing.Point(716, 266)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(120, 33)
        Me.uxClose.TabIndex = 3
        Me.uxClose.Text = "Close form"
        Me.uxClose.UseVisualStyleBackColor = True
        '
        'uxPDS
        '
        Me.uxPDS.AutoSize = True
        Me.uxPDS.Enabled = False
        Me.uxPDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPDS.Location = New System.Drawing.Point(34, 129)
        Me.uxPDS.Name = "uxPDS"
        Me.uxPDS.Size = New System.Drawing.Size(91, 22)
        Me.uxPDS.TabIndex = 2
        Me.uxPDS.Text = "PDS files"
        Me.uxPDS.UseVisualStyleBackColor = True
        '
        'uxDLIS
        '
        Me.uxDLIS.AutoSize = True
        Me.uxDLIS.Checked = True
        Me.uxDLIS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxDLIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDLIS.Location = New System.Drawing.Point(33, 101)
        Me.uxDLIS.Name = "uxDLIS"
        Me.uxDLIS.Size = New System.Drawing.Size(92, 22)
        Me.uxDLIS.TabIndex = 1
        Me.uxDLIS.Text = "DLIS files"
        Me.uxDLIS.UseVisualStyleBackColor = True
        '
        'uxLas
        '
        Me.uxLas.AutoSize = True
        Me.uxLas.Checked = True
        Me.uxLas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxLas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLas.Location = New System.Drawing.Point(33, 73)
        Me.uxLas.Name = "uxLas"
        Me.uxLas.Size = New System.Drawing.Size(223, 22)
        Me.uxLas.TabIndex = 0
        Me.uxLas.Text = "LAS files and zipped LAS files"
        Me.uxLas.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.PictureBox1)
        Me.TabPage5.Controls.Add(Me.ListBox1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 28)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(946, 396)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Unstructured data"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(168, 63)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(461, 228)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(698, 29)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(120, 324)
        Me.ListBox1.TabIndex = 0
        '
        'SaveFileDialog1
        '
        '
        'uxMsAccessConnectStr
        '
        Me.uxMsAccessConnectStr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxMsAccessConnectStr.FormattingEnabled = True
        Me.uxMsAccessConnectStr.Location = New System.Drawing.Point(34, 54)
        Me.uxMsAccessConnectStr.Name = "uxMsAccessConnectStr"
        Me.uxMsAccessConnectStr.Size = New System.Drawing.Size(808, 26)
        Me.uxMsAccessConnectStr.TabIndex = 14
        '
        'frmLibrary2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(954, 615)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "frmLibrary2"
        Me.Text = "Library for LAS, and DLIS files"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents uxInstructions As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents uxMsSqlServerComment As System.Windows.Forms.Label
    Friend WithEvents uxMsAccessComment As System.Windows.Forms.Label
    Friend WithEvents uxCancel As System.Windows.Forms.Button
    Friend WithEvents uxCreateDB As System.Windows.Forms.Button
    Friend WithEvents uxRadMsSqlServer As System.Windows.Forms.RadioButton
    Friend WithEvents uxRadMsAccess As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents uxTemp2Location As System.Windows.Forms.Label
    Friend WithEvents uxContinue1 As System.Windows.Forms.Button
    Friend WithEvents uxClose1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents uxRadSql As System.Windows.Forms.RadioButton
    Friend WithEvents uxRadAccess As System.Windows.Forms.RadioButton
    Friend WithEvents uxSqlServerConnectStr As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents uxArchiveLocation As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents uxContinue3 As System.Windows.Forms.Button
    Friend WithEvents uxRepairApi As System.Windows.Forms.CheckBox
    Friend WithEvents uxGetUwiFromPath As System.Windows.Forms.CheckBox
    Friend WithEvents uxAcceptOcrUwi As System.Windows.Forms.CheckBox
    Friend WithEvents uxNoUserInput As System.Windows.Forms.CheckBox
    Friend WithEvents uxRepairUwi As System.Windows.Forms.CheckBox
    Friend WithEvents uxCleanUpFiles As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uxLatLong As System.Windows.Forms.RadioButton
    Friend WithEvents uxradApi As System.Windows.Forms.RadioButton
    Friend WithEvents uxradUwi As System.Windows.Forms.RadioButton
    Friend WithEvents uxCorePhotos As System.Windows.Forms.CheckBox
    Friend WithEvents uxTiffPdf As System.Windows.Forms.CheckBox
    Friend WithEvents uxClose As System.Windows.Forms.Button
    Friend WithEvents uxPDS As System.Windows.Forms.CheckBox
    Friend WithEvents uxDLIS As System.Windows.Forms.CheckBox
    Friend WithEvents uxLas As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents uxMsAccessConnectStr As System.Windows.Forms.ComboBox
End Class
