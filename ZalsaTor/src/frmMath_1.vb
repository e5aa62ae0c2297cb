Imports BradeRo.SupportObj

''' <summary>
''' Math for LAS files: each file of the active file list gets a new curve worked out by the
''' user's equation. The equation is worked out as Sum curves works out its own (frmSumCurve's
''' AddCurves); a file that lacks a curve or parameter of the equation goes to FaultyFiles.
''' </summary>
Public Class frmMath_1

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

    Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxContinue.Click
        Dim numbwells As Integer
        Dim wllist As New WellList
        Dim j As Integer
        Dim frmtimer1 As New frmTimer
        Dim result As String
        Dim anyErrors As Boolean = False
        Dim equation As String
        Dim curveLine As String
        Dim finalValues() As String = Nothing

        ' A line break typed in the equation box would break the curve line.
        equation = Trim(Replace(uxEquation.Text, vbCrLf, " "))
        If Trim(uxNewCurve.Text) = Nothing Or equation = Nothing Then
            MessageBox.Show("ERROR ... Please enter the new curve mnemonic and the equation.")
            Exit Sub
        End If
        curveLine = Trim(uxNewCurve.Text) & "." & Trim(uxUnit.Text) & "   : " & equation

        numbwells = wllist.GetWellList().Count
        If numbwells = 0 Then MessageBox.Show("No files in active file list!") : Exit Sub
        Call LasFunctions.PutInLogFile(vbCrLf & TimeOfDay & "***************************************************Math for LAS files  " & curveLine)
        Me.Cursor = Cursors.WaitCursor

        Using calc As New frmSumCurve
            For j = 0 To numbwells - 1
                frmtimer1.Text = "Math for LAS files"
                frmtimer1.Show()
                frmtimer1.ProgressBar1.Value = CInt((j + 1) / numbwells * 100)
                Application.DoEvents()
                If frmtimer1.cancelProcess Then Exit For
                Call LasFunctions.PutInLogFile(wllist.GetWellList()(j))
                frmtimer1.uxworkingOn.Text = wllist.GetWellList()(j)
                frmtimer1.Refresh()

                Try
                    result = calc.AddCurves(wllist.GetWellList()(j), New String() {curveLine}, New String() {equation}, Nothing, finalValues)
                    If Not result Like "*skip*" Then result = ArrangeLasHeader(result)
                Catch ex As Exception
                    result = "...Error " & ex.Message & "..file skipped"
                End Try

                If result Like "*skip*" Then
                    Call LasFunctions.PutInLogFile("...ERROR .." & result & vbCrLf & "   File skipped.")
                    anyErrors = True
                    Call LasFunctions.SaveFaultyFile(wllist.GetWellList()(j))
                    wllist.ReplaceWell(j, wllist.GetWellList()(j) & "_file_skipped")
                Else
                    wllist.ReplaceWell(j, result)
                End If
            Next
        End Using

        If frmtimer1.cancelProcess Then
            MessageBox.Show("Process canceled by user...WARNING!..active file list may have been modified.")
            Call LasFunctions.PutInLogFile("Processes canceled by user")
            Me.Cursor = Cursors.Default
            frmtimer1.Close()
            Exit Sub
        End If

        frmtimer1.Close()
        Me.Cursor = Cursors.Default
        EndOfBatch(anyErrors)
    End Sub

    ''' <summary>
    ''' Shows the operators and functions an equation may use, C:\BradeRo\Help\Math\MathFunctions.txt
    ''' (frmHelp's own file).
    ''' </summary>
    Private Sub uxHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxHelp.Click
        Dim helpForm As New frmHelp
        helpForm.MdiParent = My.Forms.MDIForm1
        helpForm.Show()
        helpForm.BringToFront()
        helpForm.TextBox1.Visible = True
        helpForm.ListBox1.Visible = False
        helpForm.Text = "Math functions"
        helpForm.redo()
    End Sub

End Class
