<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSumCurve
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.uxCrv1Option = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.uxCrv2Option = New System.Windows.Forms.ComboBox()
        Me.uxCrv1Name = New System.Windows.Forms.TextBox()
        Me.uxCrv2Name = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.uxCrv1ToSum = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.uxCrv2ToSum = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.uxCrv1SumName = New System.Windows.Forms.TextBox()
        Me.uxCrv2SumName = New System.Windows.Forms.TextBox()
        Me.uxRadSum = New System.Windows.Forms.RadioButton()
        Me.uxRadSumxStep = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.uxContinue = New System.Windows.Forms.Button()
        Me.uxCancel = New System.Windows.Forms.Button()
        Me.uxCrv1Value = New System.Windows.Forms.TextBox()
        Me.uxCrv2Value = New System.Windows.Forms.TextBox()
        Me.uxCrv1SumValue = New System.Windows.Forms.TextBox()
        Me.uxCrv2SumValue = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(50, 130)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "IF  curve "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(250, 131)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "is"
        '
        'uxCrv1Option
        '
        Me.uxCrv1Option.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uxCrv1Option.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCrv1Option.FormattingEnabled = True
        Me.uxCrv1Option.Location = New System.Drawing.Point(303, 129)
        Me.uxCrv1Option.Margin = New System.Windows.Forms.Padding(2)
        Me.uxCrv1Option.MaxDropDownItems = 3
        Me.uxCrv1Option.Name = "uxCrv1Option"
        Me.uxCrv1Option.Size = New System.Drawing.Size(81, 24)
        Me.uxCrv1Option.TabIndex = 0
        Me.uxCrv1Option.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(50, 156)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "AND  curve "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(250, 156)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 17)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "is"
        '
        'uxCrv2Option
        '
        Me.uxCrv2Option.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uxCrv2Option.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCrv2Option.FormattingEnabled = True
        Me.uxCrv2Option.Location = New System.Drawing.Point(303, 155)
        Me.uxCrv2Option.Margin = New System.Windows.Forms.Padding(2)
        Me.uxCrv2Option.Name = "uxCrv2Option"
        Me.uxCrv2Option.Size = New System.Drawing.Size(81, 24)
        Me.uxCrv2Option.TabIndex = 0
        Me.uxCrv2Option.TabStop = False
        '
        'uxCrv1Name
        '
        Me.uxCrv1Name.Location = New System.Drawing.Point(142, 129)
        Me.uxCrv1Name.Margin = New System.Windows.Forms.Padding(2)
        Me.uxCrv1Name.Name = "uxCrv1Name"
        Me.uxCrv1Name.Size = New System.Drawing.Size(95, 20)
        Me.uxCrv1Name.TabIndex = 0
        Me.uxCrv1Name.TabStop = False
        '
        'uxCrv2Name
        '
        Me.uxCrv2Name.Location = New System.Drawing.Point(142, 152)
        Me.uxCrv2Name.Margin = New System.Windows.Forms.Padding(2)
        Me.uxCrv2Name.Name = "uxCrv2Name"
        Me.uxCrv2Name.Size = New System.Drawing.Size(95, 20)
        Me.uxCrv2Name.TabIndex = 0
        Me.uxCrv2Name.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(40, 209)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 15)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "THEN  sum the curve "
        '
        'uxCrv1ToSum
        '
        Me.uxCrv1ToSum.Location = New System.Drawing.Point(169, 208)
        Me.uxCrv1ToSum.Margin = New System.Windows.Forms.Padding(2)
        Me.uxCrv1ToSum.Name = "uxCrv1ToSum"
        Me.uxCrv1ToSum.Size = New System.Drawing.Size(105, 20)
        Me.uxCrv1ToSum.TabIndex = 0
        Me.uxCrv1ToSum.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(40, 237)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 15)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "AND sum the curve"
        '
        'uxCrv2ToSum
        '
        Me.uxCrv2ToSum.Location = New System.Drawing.Point(169, 238)
        Me.uxCrv2ToSum.Margin = New System.Windows.Forms.Padding(2)
        Me.uxCrv2ToSum.Name = "uxCrv2ToSum"
        Me.uxCrv2ToSum.Size = New System.Drawing.Size(105, 20)
        Me.uxCrv2ToSum.TabIndex = 0
        Me.uxCrv2ToSum.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(299, 210)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(123, 15)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Name of sum curve ="
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(299, 241)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(123, 15)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Name of sum curve ="
        '
        'uxCrv1SumName
        '
        Me.uxCrv1SumName.Enabled = False
        Me.uxCrv1SumName.Location = New System.Drawing.Point(443, 208)
        Me.uxCrv1SumName.Margin = New System.Windows.Forms.Padding(2)
        Me.uxCrv1SumName.Name = "uxCrv1SumName"
        Me.uxCrv1SumName.Size = New System.Drawing.Size(129, 20)
        Me.uxCrv1SumName.TabIndex = 0
        Me.uxCrv1SumName.TabStop = False
        '
        'uxCrv2SumName
        '
        Me.uxCrv2SumName.Enabled = False
        Me.uxCrv2SumName.Location = New System.Drawing.Point(443, 238)
        Me.uxCrv2SumName.Margin = New System.Windows.Forms.Padding(2)
        Me.uxCrv2SumName.Name = "uxCrv2SumName"
        Me.uxCrv2SumName.Size = New System.Drawing.Size(129, 20)
        Me.uxCrv2SumName.TabIndex = 0
        Me.uxCrv2SumName.TabStop = False
        '
        'uxRadSum
        '
        Me.uxRadSum.AutoSize = True
        Me.uxRadSum.Checked = True
        Me.uxRadSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRadSum.Location = New System.Drawing.Point(11, 11)
        Me.uxRadSum.Margin = New System.Windows.Forms.Padding(2)
        Me.uxRadSum.Name = "uxRadSum"
        Me.uxRadSum.Size = New System.Drawing.Size(54, 21)
        Me.uxRadSum.TabIndex = 0
        Me.uxRadSum.Text = "Sum"
        Me.uxRadSum.UseVisualStyleBackColor = True
        '
        'uxRadSumxStep
        '
        Me.uxRadSumxStep.AutoSize = True
        Me.uxRadSumxStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRadSumxStep.Location = New System.Drawing.Point(11, 34)
        Me.uxRadSumxStep.Margin = New System.Windows.Forms.Padding(2)
        Me.uxRadSumxStep.Name = "uxRadSumxStep"
        Me.uxRadSumxStep.Size = New System.Drawing.Size(139, 21)
        Me.uxRadSumxStep.TabIndex = 0
        Me.uxRadSumxStep.Text = "Sum x Depth Step"
        Me.uxRadSumxStep.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(39, 11)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(676, 89)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Label9"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.uxRadSumxStep)
        Me.GroupBox1.Controls.Add(Me.uxRadSum)
        Me.GroupBox1.Location = New System.Drawing.Point(41, 266)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(378, 63)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        '
        'uxContinue
        '
        Me.uxContinue.Location = New System.Drawing.Point(443, 324)
        Me.uxContinue.Margin = New System.Windows.Forms.Padding(2)
        Me.uxContinue.Name = "uxContinue"
        Me.uxContinue.Size = New System.Drawing.Size(112, 31)
        Me.uxContinue.TabIndex = 1
        Me.uxContinue.Text = "Continue"
        Me.uxContinue.UseVisualStyleBackColor = True
        '
        'uxCancel
        '
        Me.uxCancel.Location = New System.Drawing.Point(587, 324)
        Me.uxCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(115, 31)
        Me.uxCancel.TabIndex = 2
        Me.uxCancel.Text = "Close/Cancel"
        Me.uxCancel.UseVisualStyleBackColor = True
        '
        'uxCrv1Value
        '
        Me.uxCrv1Value.Location = New System.Drawing.Point(425, 131)
        Me.uxCrv1Value.Margin = New System.Windows.Forms.Padding(2)
        Me.uxCrv1Value.Name = "uxCrv1Value"
        Me.uxCrv1Value.Size = New System.Drawing.Size(93, 20)
        Me.uxCrv1Value.TabIndex = 0
        Me.uxCrv1Value.TabStop = False
        '
        'uxCrv2Value
        '
        Me.uxCrv2Value.Location = New System.Drawing.Point(425, 157)
        Me.uxCrv2Value.Margin = New System.Windows.Forms.Padding(2)
        Me.uxCrv2Value.Name = "uxCrv2Value"
        Me.uxCrv2Value.Size = New System.Drawing.Size(93, 20)
        Me.uxCrv2Value.TabIndex = 0
        Me.uxCrv2Value.TabStop = False
        '
        'uxCrv1SumValue
        '
        Me.uxCrv1SumValue.Enabled = False
        Me.uxCrv1SumValue.Location = New System.Drawing.Point(595, 208)
        Me.uxCrv1SumValue.Margin = New System.Windows.Forms.Padding(2)
        Me.uxCrv1SumValue.Name = "uxCrv1SumValue"
        Me.uxCrv1SumValue.Size = New System.Drawing.Size(107, 20)
        Me.uxCrv1SumValue.TabIndex = 0
        Me.uxCrv1SumValue.TabStop = False
        '
        'uxCrv2SumValue
        '
        Me.uxCrv2SumValue.Enabled = False
        Me.uxCrv2SumValue.Location = New System.Drawing.Point(595, 239)
        Me.uxCrv2SumValue.Margin = New System.Windows.Forms.Padding(2)
        Me.uxCrv2SumValue.Name = "uxCrv2SumValue"
        Me.uxCrv2SumValue.Size = New System.Drawing.Size(107, 20)
        Me.uxCrv2SumValue.TabIndex = 0
        Me.uxCrv2SumValue.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(624, 192)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 15)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Value"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(454, 114)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 15)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "value"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(154, 112)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 15)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "curve name"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(190, 189)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 15)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "curve name"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(587, 277)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 26)
        Me.Button1.TabIndex = 0
        Me.Button1.TabStop = False
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'frmSumCurve
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(769, 378)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.uxCrv2SumValue)
        Me.Controls.Add(Me.uxCrv1SumValue)
        Me.Controls.Add(Me.uxCrv2Value)
        Me.Controls.Add(Me.uxCrv1Value)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxContinue)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.uxCrv2SumName)
        Me.Controls.Add(Me.uxCrv1SumName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.uxCrv2ToSum)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.uxCrv1ToSum)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.uxCrv2Name)
        Me.Controls.Add(Me.uxCrv1Name)
        Me.Controls.Add(Me.uxCrv2Option)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.uxCrv1Option)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmSumCurve"
        Me.Text = "Sum curves"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents uxCrv1Option As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents uxCrv2Option As System.Windows.Forms.ComboBox
    Friend WithEvents uxCrv1Name As System.Windows.Forms.TextBox
    Friend WithEvents uxCrv2Name As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents uxCrv1ToSum As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents uxCrv2ToSum As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents uxCrv1SumName As System.Windows.Forms.TextBox
    Friend WithEvents uxCrv2SumName As System.Windows.Forms.TextBox
    Friend WithEvents uxRadSum As System.Windows.Forms.RadioButton
    Friend WithEvents uxRadSumxStep As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents uxContinue As System.Windows.Forms.Button
    Friend WithEvents uxCancel As System.Windows.Forms.Button
    Friend WithEvents uxCrv1Value As System.Windows.Forms.TextBox
    Friend WithEvents uxCrv2Value As System.Windows.Forms.TextBox
    Friend WithEvents uxCrv1SumValue As System.Windows.Forms.TextBox
    Friend WithEvents uxCrv2SumValue As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
