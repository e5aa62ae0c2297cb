<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCoreXlsToLas1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCoreXlsToLas1))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.uxGo = New System.Windows.Forms.Button()
        Me.uxAdd = New System.Windows.Forms.Button()
        Me.uxUnitsGroup = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.uxNullValue = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.uxMetres = New System.Windows.Forms.RadioButton()
        Me.uxFeet = New System.Windows.Forms.RadioButton()
        Me.uxLabel1 = New System.Windows.Forms.Label()
        Me.uxTextEntry = New System.Windows.Forms.TextBox()
        Me.uxEnd = New System.Windows.Forms.Button()
        Me.uxContinue = New System.Windows.Forms.Button()
        Me.uxTextInfo = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Panel1.SuspendLayout
        Me.uxUnitsGroup.SuspendLayout
        Me.Panel2.SuspendLayout
        CType(Me.DataGridView1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.uxGo)
        Me.Panel1.Controls.Add(Me.uxAdd)
        Me.Panel1.Controls.Add(Me.uxUnitsGroup)
        Me.Panel1.Controls.Add(Me.uxLabel1)
        Me.Panel1.Controls.Add(Me.uxTextEntry)
        Me.Panel1.Controls.Add(Me.uxEnd)
        Me.Panel1.Controls.Add(Me.uxContinue)
        Me.Panel1.Controls.Add(Me.uxTextInfo)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 237)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(738, 226)
        Me.Panel1.TabIndex = 0
        '
        'uxGo
        '
        Me.uxGo.Location = New System.Drawing.Point(473, 110)
        Me.uxGo.Margin = New System.Windows.Forms.Padding(4)
        Me.uxGo.Name = "uxGo"
        Me.uxGo.Size = New System.Drawing.Size(65, 21)
        Me.uxGo.TabIndex = 3
        Me.uxGo.Text = "Continue"
        Me.uxGo.UseVisualStyleBackColor = true
        Me.uxGo.Visible = false
        '
        'uxAdd
        '
        Me.uxAdd.Location = New System.Drawing.Point(385, 110)
        Me.uxAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.uxAdd.Name = "uxAdd"
        Me.uxAdd.Size = New System.Drawing.Size(65, 21)
        Me.uxAdd.TabIndex = 1
        Me.uxAdd.Text = "Add"
        Me.uxAdd.UseVisualStyleBackColor = true
        Me.uxAdd.Visible = false
        '
        'uxUnitsGroup
        '
        Me.uxUnitsGroup.Controls.Add(Me.Button2)
        Me.uxUnitsGroup.Controls.Add(Me.uxNullValue)
        Me.uxUnitsGroup.Controls.Add(Me.Label1)
        Me.uxUnitsGroup.Controls.Add(Me.uxMetres)
        Me.uxUnitsGroup.Controls.Add(Me.uxFeet)
        Me.uxUnitsGroup.Location = New System.Drawing.Point(556, 4)
        Me.uxUnitsGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.uxUnitsGroup.Name = "uxUnitsGroup"
        Me.uxUnitsGroup.Padding = New System.Windows.Forms.Padding(4)
        Me.uxUnitsGroup.Size = New System.Drawing.Size(178, 104)
        Me.uxUnitsGroup.TabIndex = 2
        Me.uxUnitsGroup.TabStop = false
        Me.uxUnitsGroup.Text = "Depth Units, Null Value"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(49, 73)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(91, 23)
        Me.Button2.TabIndex = 0
        Me.Button2.TabStop = false
        Me.Button2.Text = "Hint"
        Me.Button2.UseVisualStyleBackColor = true
        '
        'uxNullValue
        '
        Me.uxNullValue.Location = New System.Drawing.Point(71, 47)
        Me.uxNullValue.Name = "uxNullValue"
        Me.uxNullValue.Size = New System.Drawing.Size(97, 20)
        Me.uxNullValue.TabIndex = 0
        Me.uxNullValue.TabStop = false
        Me.uxNullValue.Text = "0.0001"
        Me.uxNullValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(4, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Null value"
        '
        'uxMetres
        '
        Me.uxMetres.AutoSize = true
        Me.uxMetres.Location = New System.Drawing.Point(84, 22)
        Me.uxMetres.Margin = New System.Windows.Forms.Padding(4)
        Me.uxMetres.Name = "uxMetres"
        Me.uxMetres.Size = New System.Drawing.Size(63, 19)
        Me.uxMetres.TabIndex = 0
        Me.uxMetres.Text = "Metres"
        Me.uxMetres.UseVisualStyleBackColor = true
        '
        'uxFeet
        '
        Me.uxFeet.AutoSize = true
        Me.uxFeet.Location = New System.Drawing.Point(18, 22)
        Me.uxFeet.Margin = New System.Windows.Forms.Padding(4)
        Me.uxFeet.Name = "uxFeet"
        Me.uxFeet.Size = New System.Drawing.Size(49, 19)
        Me.uxFeet.TabIndex = 0
        Me.uxFeet.Text = "Feet"
        Me.uxFeet.UseVisualStyleBackColor = true
        '
        'uxLabel1
        '
        Me.uxLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.uxLabel1.ForeColor = System.Drawing.Color.Red
        Me.uxLabel1.Location = New System.Drawing.Point(10, 4)
        Me.uxLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.uxLabel1.Name = "uxLabel1"
        Me.uxLabel1.Size = New System.Drawing.Size(539, 70)
        Me.uxLabel1.TabIndex = 6
        Me.uxLabel1.Text = "Label1"
        '
        'uxTextEntry
        '
        Me.uxTextEntry.Location = New System.Drawing.Point(13, 79)
        Me.uxTextEntry.Margin = New System.Windows.Forms.Padding(4)
        Me.uxTextEntry.Name = "uxTextEntry"
        Me.uxTextEntry.Size = New System.Drawing.Size(341, 20)
        Me.uxTextEntry.TabIndex = 1
        '
        'uxEnd
        '
        Me.uxEnd.Enabled = false
        Me.uxEnd.Location = New System.Drawing.Point(544, 110)
        Me.uxEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.uxEnd.Name = "uxEnd"
        Me.uxEnd.Size = New System.Drawing.Size(67, 21)
        Me.uxEnd.TabIndex = 4
        Me.uxEnd.Text = "End"
        Me.uxEnd.UseVisualStyleBackColor = true
        '
        'uxContinue
        '
        Me.uxContinue.Location = New System.Drawing.Point(461, 110)
        Me.uxContinue.Margin = New System.Windows.Forms.Padding(4)
        Me.uxContinue.Name = "uxContinue"
        Me.uxContinue.Size = New System.Drawing.Size(65, 21)
        Me.uxContinue.TabIndex = 2
        Me.uxContinue.Text = "Continue"
        Me.uxContinue.UseVisualStyleBackColor = true
        '
        'uxTextInfo
        '
        Me.uxTextInfo.AllowDrop = true
        Me.uxTextInfo.Location = New System.Drawing.Point(13, 110)
        Me.uxTextInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.uxTextInfo.Multiline = true
        Me.uxTextInfo.Name = "uxTextInfo"
        Me.uxTextInfo.ReadOnly = true
        Me.uxTextInfo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.uxTextInfo.Size = New System.Drawing.Size(348, 103)
        Me.uxTextInfo.TabIndex = 1
        Me.uxTextInfo.TabStop = false
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(512, 173)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(99, 27)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Cancel/Close"
        Me.Button1.UseVisualStyleBackColor = true
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DataGridView1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(738, 237)
        Me.Panel2.TabIndex = 1
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = false
        Me.DataGridView1.AllowUserToDeleteRows = false
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView1.MultiSelect = false
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = true
        Me.DataGridView1.RowHeadersVisible = false
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView1.Size = New System.Drawing.Size(738, 237)
        Me.DataGridView1.TabIndex = 0
        '
        'frmCoreXlsToLas1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(106!, 106!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(738, 463)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmCoreXlsToLas1"
        Me.Text = "frmCoreXlsToLas1"
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.uxUnitsGroup.ResumeLayout(false)
        Me.uxUnitsGroup.PerformLayout
        Me.Panel2.ResumeLayout(false)
        CType(Me.DataGridView1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents uxEnd As System.Windows.Forms.Button
    Friend WithEvents uxContinue As System.Windows.Forms.Button
    Friend WithEvents uxLabel1 As System.Windows.Forms.Label
    Friend WithEvents uxTextEntry As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents uxUnitsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents uxMetres As System.Windows.Forms.RadioButton
    Friend WithEvents uxFeet As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents uxAdd As System.Windows.Forms.Button
    Private WithEvents uxTextInfo As System.Windows.Forms.TextBox
    Friend WithEvents uxGo As System.Windows.Forms.Button
    Friend WithEvents uxNullValue As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
