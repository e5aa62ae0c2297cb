<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpliceLogPlot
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.uxSplice = New System.Windows.Forms.GroupBox()
        Me.uxSpliceLabel = New System.Windows.Forms.Label()
        Me.uxSpliceContinue = New System.Windows.Forms.Button()
        Me.uxSpliceCancel = New System.Windows.Forms.Button()
        Me.UxGrid = New System.Windows.Forms.Label()
        Me.UxCrv1Index = New System.Windows.Forms.Label()
        Me.UxFileName = New System.Windows.Forms.Label()
        Me.UxMetres = New System.Windows.Forms.Label()
        Me.uxStop = New System.Windows.Forms.Label()
        Me.uxStart = New System.Windows.Forms.Label()
        Me.uxScale = New System.Windows.Forms.Label()
        Me.UxPicBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        Me.uxSplice.SuspendLayout()
        CType(Me.UxPicBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(15, 0)
        Me.Panel1.AutoScrollMinSize = New System.Drawing.Size(15, 0)
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.Controls.Add(Me.uxSplice)
        Me.Panel1.Controls.Add(Me.UxGrid)
        Me.Panel1.Controls.Add(Me.UxCrv1Index)
        Me.Panel1.Controls.Add(Me.UxFileName)
        Me.Panel1.Controls.Add(Me.UxMetres)
        Me.Panel1.Controls.Add(Me.uxStop)
        Me.Panel1.Controls.Add(Me.uxStart)
        Me.Panel1.Controls.Add(Me.uxScale)
        Me.Panel1.Controls.Add(Me.UxPicBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(845, 334)
        Me.Panel1.TabIndex = 1
        '
        'uxSplice
        '
        Me.uxSplice.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.uxSplice.Controls.Add(Me.uxSpliceLabel)
        Me.uxSplice.Controls.Add(Me.uxSpliceContinue)
        Me.uxSplice.Controls.Add(Me.uxSpliceCancel)
        Me.uxSplice.Location = New System.Drawing.Point(259, 39)
        Me.uxSplice.Name = "uxSplice"
        Me.uxSplice.Size = New System.Drawing.Size(299, 171)
        Me.uxSplice.TabIndex = 8
        Me.uxSplice.TabStop = False
        Me.uxSplice.Text = "Splice curves:"
        '
        'uxSpliceLabel
        '
        Me.uxSpliceLabel.Location = New System.Drawing.Point(6, 18)
        Me.uxSpliceLabel.Name = "uxSpliceLabel"
        Me.uxSpliceLabel.Size = New System.Drawing.Size(287, 99)
        Me.uxSpliceLabel.TabIndex = 2
        '
        'uxSpliceContinue
        '
        Me.uxSpliceContinue.Location = New System.Drawing.Point(148, 125)
        Me.uxSpliceContinue.Name = "uxSpliceContinue"
        Me.uxSpliceContinue.Size = New System.Drawing.Size(136, 27)
        Me.uxSpliceContinue.TabIndex = 1
        Me.uxSpliceContinue.Text = "Splice the curve"
        Me.uxSpliceContinue.UseVisualStyleBackColor = True
        '
        'uxSpliceCancel
        '
        Me.uxSpliceCancel.Location = New System.Drawing.Point(6, 125)
        Me.uxSpliceCancel.Name = "uxSpliceCancel"
        Me.uxSpliceCancel.Size = New System.Drawing.Size(105, 27)
        Me.uxSpliceCancel.TabIndex = 0
        Me.uxSpliceCancel.Text = "Cancel splice"
        Me.uxSpliceCancel.UseVisualStyleBackColor = True
        '
        'UxGrid
        '
        Me.UxGrid.AutoSize = True
        Me.UxGrid.Location = New System.Drawing.Point(566, 205)
        Me.UxGrid.Name = "UxGrid"
        Me.UxGrid.Size = New System.Drawing.Size(35, 17)
        Me.UxGrid.TabIndex = 7
        Me.UxGrid.Text = "Grid"
        Me.UxGrid.Visible = False
        '
        'UxCrv1Index
        '
        Me.UxCrv1Index.AutoSize = True
        Me.UxCrv1Index.Location = New System.Drawing.Point(570, 174)
        Me.UxCrv1Index.Name = "UxCrv1Index"
        Me.UxCrv1Index.Size = New System.Drawing.Size(70, 17)
        Me.UxCrv1Index.TabIndex = 6
        Me.UxCrv1Index.Text = "Crv1Index"
        Me.UxCrv1Index.Visible = False
        '
        'UxFileName
        '
        Me.UxFileName.AutoSize = True
        Me.UxFileName.Location = New System.Drawing.Point(567, 139)
        Me.UxFileName.Name = "UxFileName"
        Me.UxFileName.Size = New System.Drawing.Size(67, 17)
        Me.UxFileName.TabIndex = 5
        Me.UxFileName.Text = "FileName"
        Me.UxFileName.Visible = False
        '
        'UxMetres
        '
        Me.UxMetres.AutoSize = True
        Me.UxMetres.Location = New System.Drawing.Point(564, 100)
        Me.UxMetres.Name = "UxMetres"
        Me.UxMetres.Size = New System.Drawing.Size(51, 17)
        Me.UxMetres.TabIndex = 4
        Me.UxMetres.Text = "Metres"
        Me.UxMetres.Visible = False
        '
        'uxStop
        '
        Me.uxStop.AutoSize = True
        Me.uxStop.Location = New System.Drawing.Point(564, 69)
        Me.uxStop.Name = "uxStop"
        Me.uxStop.Size = New System.Drawing.Size(35, 17)
        Me.uxStop.TabIndex = 3
        Me.uxStop.Text = "stop"
        Me.uxStop.Visible = False
        '
        'uxStart
        '
        Me.uxStart.AutoSize = True
        Me.uxStart.Location = New System.Drawing.Point(563, 39)
        Me.uxStart.Name = "uxStart"
        Me.uxStart.Size = New System.Drawing.Size(36, 17)
        Me.uxStart.TabIndex = 2
        Me.uxStart.Text = "start"
        Me.uxStart.Visible = False
        '
        'uxScale
        '
        Me.uxScale.AutoSize = True
        Me.uxScale.Location = New System.Drawing.Point(556, 9)
        Me.uxScale.Name = "uxScale"
        Me.uxScale.Size = New System.Drawing.Size(43, 17)
        Me.uxScale.TabIndex = 1
        Me.uxScale.Text = "Scale"
        Me.uxScale.Visible = False
        '
        'UxPicBox1
        '
        Me.UxPicBox1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.UxPicBox1.Location = New System.Drawing.Point(3, 9)
        Me.UxPicBox1.Name = "UxPicBox1"
        Me.UxPicBox1.Size = New System.Drawing.Size(349, 7170)
        Me.UxPicBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.UxPicBox1.TabIndex = 0
        Me.UxPicBox1.TabStop = False
        '
        'frmSpliceLogPlot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(845, 334)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmSpliceLogPlot"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmSpliceLogPlot"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.uxSplice.ResumeLayout(False)
        CType(Me.UxPicBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UxPicBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents uxScale As System.Windows.Forms.Label
    Friend WithEvents uxStop As System.Windows.Forms.Label
    Friend WithEvents uxStart As System.Windows.Forms.Label
    Friend WithEvents UxMetres As System.Windows.Forms.Label
    Friend WithEvents UxFileName As System.Windows.Forms.Label
    Friend WithEvents UxCrv1Index As System.Windows.Forms.Label
    Friend WithEvents UxGrid As System.Windows.Forms.Label
    Friend WithEvents uxSplice As System.Windows.Forms.GroupBox
    Friend WithEvents uxSpliceContinue As System.Windows.Forms.Button
    Friend WithEvents uxSpliceCancel As System.Windows.Forms.Button
    Friend WithEvents uxSpliceLabel As System.Windows.Forms.Label

End Class
