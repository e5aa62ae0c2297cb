<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExtractLasInterval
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExtractLasInterval))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.uxStart = New System.Windows.Forms.TextBox()
        Me.uxStop = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.uxDoOne = New System.Windows.Forms.RadioButton()
        Me.uxDoAll = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.uxUwiApi = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.uxWellName = New System.Windows.Forms.Label()
        Me.uxContinue = New System.Windows.Forms.Button()
        Me.uxCancel = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.uxFileStartStop = New System.Windows.Forms.Label()
        Me.uxFileName = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.uxWarning = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(21, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(700, 117)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 314)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "New Start depth:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(19, 348)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "New Stop depth:"
        '
        'uxStart
        '
        Me.uxStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxStart.Location = New System.Drawing.Point(156, 311)
        Me.uxStart.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.uxStart.Name = "uxStart"
        Me.uxStart.Size = New System.Drawing.Size(183, 22)
        Me.uxStart.TabIndex = 1
        '
        'uxStop
        '
        Me.uxStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxStop.Location = New System.Drawing.Point(156, 345)
        Me.uxStop.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.uxStop.Name = "uxStop"
        Me.uxStop.Size = New System.Drawing.Size(183, 22)
        Me.uxStop.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.uxDoOne)
        Me.GroupBox1.Controls.Add(Me.uxDoAll)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(416, 321)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(453, 97)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Apply these new start, stop values to:"
        '
        'uxDoOne
        '
        Me.uxDoOne.AutoSize = True
        Me.uxDoOne.Checked = True
        Me.uxDoOne.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDoOne.Location = New System.Drawing.Point(5, 55)
        Me.uxDoOne.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.uxDoOne.Name = "uxDoOne"
        Me.uxDoOne.Size = New System.Drawing.Size(135, 21)
        Me.uxDoOne.TabIndex = 0
        Me.uxDoOne.TabStop = True
        Me.uxDoOne.Text = "THIS FILE ONLY."
        Me.uxDoOne.UseVisualStyleBackColor = True
        '
        'uxDoAll
        '
        Me.uxDoAll.AutoSize = True
        Me.uxDoAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDoAll.Location = New System.Drawing.Point(5, 27)
        Me.uxDoAll.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.uxDoAll.Name = "uxDoAll"
        Me.uxDoAll.Size = New System.Drawing.Size(136, 21)
        Me.uxDoAll.TabIndex = 0
        Me.uxDoAll.Text = "All remaining files"
        Me.uxDoAll.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(19, 209)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 17)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Well UWI / API:"
        '
        'uxUwiApi
        '
        Me.uxUwiApi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uxUwiApi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUwiApi.Location = New System.Drawing.Point(169, 208)
        Me.uxUwiApi.Name = "uxUwiApi"
        Me.uxUwiApi.Size = New System.Drawing.Size(554, 23)
        Me.uxUwiApi.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(21, 246)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 17)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Well name:"
        '
        'uxWellName
        '
        Me.uxWellName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uxWellName.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.uxWellName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxWellName.Location = New System.Drawing.Point(140, 245)
        Me.uxWellName.Name = "uxWellName"
        Me.uxWellName.Size = New System.Drawing.Size(583, 23)
        Me.uxWellName.TabIndex = 9
        '
        'uxContinue
        '
        Me.uxContinue.Location = New System.Drawing.Point(374, 436)
        Me.uxContinue.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.uxContinue.Name = "uxContinue"
        Me.uxContinue.Size = New System.Drawing.Size(165, 38)
        Me.uxContinue.TabIndex = 3
        Me.uxContinue.Text = "Continue /Next file"
        Me.uxContinue.UseVisualStyleBackColor = True
        '
        'uxCancel
        '
        Me.uxCancel.Location = New System.Drawing.Point(550, 436)
        Me.uxCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(153, 38)
        Me.uxCancel.TabIndex = 4
        Me.uxCancel.Text = "Cancel / Close"
        Me.uxCancel.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(20, 279)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(172, 17)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "File start and stop depths:"
        '
        'uxFileStartStop
        '
        Me.uxFileStartStop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uxFileStartStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uxFileStartStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileStartStop.Location = New System.Drawing.Point(257, 279)
        Me.uxFileStartStop.Name = "uxFileStartStop"
        Me.uxFileStartStop.Size = New System.Drawing.Size(466, 23)
        Me.uxFileStartStop.TabIndex = 13
        '
        'uxFileName
        '
        Me.uxFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uxFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileName.Location = New System.Drawing.Point(127, 153)
        Me.uxFileName.Name = "uxFileName"
        Me.uxFileName.Size = New System.Drawing.Size(594, 46)
        Me.uxFileName.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(24, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 17)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "File name:"
        '
        'uxWarning
        '
        Me.uxWarning.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uxWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxWarning.ForeColor = System.Drawing.Color.Red
        Me.uxWarning.Location = New System.Drawing.Point(28, 399)
        Me.uxWarning.Name = "uxWarning"
        Me.uxWarning.Size = New System.Drawing.Size(261, 61)
        Me.uxWarning.TabIndex = 16
        Me.uxWarning.Text = "Enter start/stop depths, then click 'continue/Next file'"
        Me.uxWarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxWarning.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(714, 436)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(141, 38)
        Me.Button1.TabIndex = 0
        Me.Button1.TabStop = False
        Me.Button1.Text = "Help -video"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmExtractLasInterval
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 502)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.uxWarning)
        Me.Controls.Add(Me.uxFileName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.uxFileStartStop)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxContinue)
        Me.Controls.Add(Me.uxWellName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.uxUwiApi)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.uxStop)
        Me.Controls.Add(Me.uxStart)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "frmExtractLasInterval"
        Me.Text = "Extract an interval from LAS file"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents uxStart As System.Windows.Forms.TextBox
    Friend WithEvents uxStop As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents uxDoOne As System.Windows.Forms.RadioButton
    Friend WithEvents uxDoAll As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents uxUwiApi As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents uxWellName As System.Windows.Forms.Label
    Friend WithEvents uxContinue As System.Windows.Forms.Button
    Friend WithEvents uxCancel As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents uxFileStartStop As System.Windows.Forms.Label
    Friend WithEvents uxFileName As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents uxWarning As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
