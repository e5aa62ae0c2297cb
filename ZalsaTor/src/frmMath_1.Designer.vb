<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMath_1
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
        Me.uxNewCurve = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.uxUnit = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.uxEquation = New System.Windows.Forms.TextBox()
        Me.uxHelp = New System.Windows.Forms.Button()
        Me.uxContinue = New System.Windows.Forms.Button()
        Me.uxClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(610, 60)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Write an equation for a new curve. Put curve mnemonics and parameters in single quotes, for example  ('GR' - 20) / 130 * 'RHOB'. Every file of the active file list gets the new curve."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "New curve mnemonic:"
        '
        'uxNewCurve
        '
        Me.uxNewCurve.Location = New System.Drawing.Point(170, 83)
        Me.uxNewCurve.Name = "uxNewCurve"
        Me.uxNewCurve.Size = New System.Drawing.Size(120, 20)
        Me.uxNewCurve.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(310, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 18)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Unit:"
        '
        'uxUnit
        '
        Me.uxUnit.Location = New System.Drawing.Point(355, 83)
        Me.uxUnit.Name = "uxUnit"
        Me.uxUnit.Size = New System.Drawing.Size(80, 20)
        Me.uxUnit.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 18)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Equation:"
        '
        'uxEquation
        '
        Me.uxEquation.Location = New System.Drawing.Point(12, 140)
        Me.uxEquation.Name = "uxEquation"
        Me.uxEquation.Size = New System.Drawing.Size(610, 80)
        Me.uxEquation.TabIndex = 6
        Me.uxEquation.Multiline = True
        '
        'uxHelp
        '
        Me.uxHelp.Location = New System.Drawing.Point(12, 290)
        Me.uxHelp.Name = "uxHelp"
        Me.uxHelp.Size = New System.Drawing.Size(120, 25)
        Me.uxHelp.TabIndex = 7
        Me.uxHelp.Text = "Math functions"
        '
        'uxContinue
        '
        Me.uxContinue.Location = New System.Drawing.Point(420, 290)
        Me.uxContinue.Name = "uxContinue"
        Me.uxContinue.Size = New System.Drawing.Size(95, 25)
        Me.uxContinue.TabIndex = 8
        Me.uxContinue.Text = "Continue"
        '
        'uxClose
        '
        Me.uxClose.Location = New System.Drawing.Point(527, 290)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(95, 25)
        Me.uxClose.TabIndex = 9
        Me.uxClose.Text = "Close"
        '
        'frmMath_1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 330)
        Me.Controls.Add(Me.uxClose)
        Me.Controls.Add(Me.uxContinue)
        Me.Controls.Add(Me.uxHelp)
        Me.Controls.Add(Me.uxEquation)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.uxUnit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.uxNewCurve)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmMath_1"
        Me.Text = "Math for LAS files"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents uxNewCurve As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents uxUnit As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents uxEquation As System.Windows.Forms.TextBox
    Friend WithEvents uxHelp As System.Windows.Forms.Button
    Friend WithEvents uxContinue As System.Windows.Forms.Button
    Friend WithEvents uxClose As System.Windows.Forms.Button
End Class
