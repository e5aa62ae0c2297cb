' Handles the continue click: it checks the new null value, then runs each file in the active list
' through ChangeNullValue and ArrangeLasHeader, with progress and a cancel button on a timer form.
' Each list entry is replaced by the returned path, or by a skipped marker when a step returns an
' error text that is not a file. Every step is logged, and UpdateWellList runs only when the loop
' was not canceled.
Imports BradeRo.SupportObj
Class frmChangeNullValue
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles uxContinue.Click
        Dim newNullValue As Double = 0.0
        Dim numbwells As Integer
        Dim wllist As New WellList
        Dim header As String
        Dim j As Integer
        Dim frmtimer1 As New frmTimer
        Dim result As String
        Dim anyErrors As Boolean = False

        ' The trimmed text is written back to the box so that the empty check, IsNumeric and the
        ' conversion all see the same value.
        uxNewNullValue.Text = Trim(uxNewNullValue.Text)
        uxNewNullValue.Refresh()
        If uxNewNullValue.Text = vbNullString Then
            MessageBox.Show("ERROR ... No null value provided. Please enter the desired new null value.")
            Exit Sub
        End If

        If Not IsNumeric(uxNewNullValue.Text) Then
            MessageBox.Show("ERROR ... The new null value entered is not a number.")
            Exit Sub
        End If

        ' IsNumeric has already passed, so " -999.25 " converts to -999.25 here.
        newNullValue = CType(uxNewNullValue.Text, Double)

        numbwells = wllist.GetWellList().Count
        header = vbCrLf & TimeOfDay & "***************************************************Change null value"
        Call LasFunctions.PutInLogFile(header)
        ' The header is logged before the empty-list check, so an empty list still leaves a header
        ' in the log.
        If numbwells = 0 Then MessageBox.Show("No files in active file list!") : Exit Sub
        Me.Cursor = Cursors.WaitCursor

        For j = 0 To numbwells - 1
            frmtimer1.Text = "Changing null values"
            frmtimer1.Button1.Visible = True
            frmtimer1.cancelProcess = False
            frmtimer1.Show()
            ' The bar shows work started, not finished: with 4 files, j = 0 gives 25 and j = 3
            ' gives 100.
            frmtimer1.ProgressBar1.Value = CInt((j + 1) / numbwells * 100)
            ' DoEvents lets a click on the timer form's cancel button set cancelProcess. File j is
            ' then skipped, while earlier entries stay replaced.
            Application.DoEvents()
            If frmtimer1.cancelProcess Then Exit For
            Call LasFunctions.PutInLogFile(wllist.GetWellList()(j))
            frmtimer1.uxworkingOn.Text = wllist.GetWellList()(j)
            frmtimer1.Refresh()

            uxContinue.Enabled = False
            result = ChangeNullValue(wllist.GetWellList()(j), newNullValue)
            ' A result containing "Err" that is not a file marks a failed change; the file is saved
            ' aside and its list entry is renamed as skipped.
            If result Like "*Err*" AndAlso Not IO.File.Exists(result) Then
                Call LasFunctions.PutInLogFile("...ERROR .." & result & vbCrLf & "   File skipped.")
                anyErrors = True
                Call LasFunctions.SaveFaultyFile(wllist.GetWellList()(j))
                result = wllist.GetWellList(j) & "_file_skipped"
                wllist.ReplaceWell(j, result)
                GoTo ContinueJ
            End If
            ' The path returned by ChangeNullValue is passed on, and a good result becomes the new
            ' list entry.
            result = ArrangeLasHeader(result)
            If result Like "*err*" AndAlso Not IO.File.Exists(result) Then
                Call LasFunctions.PutInLogFile(result)
                Call LasFunctions.SaveFaultyFile(wllist.GetWellList()(j))
                wllist.ReplaceWell(j, wllist.GetWellList()(j) & "file_skipped")
                anyErrors = True
            Else
                wllist.ReplaceWell(j, result)
            End If

ContinueJ:
        Next

        ' A cancel exits before UpdateWellList, so partly replaced entries stay in the list.
        If frmtimer1.cancelProcess Then
            MessageBox.Show("Process canceled by user...WARNING!..active file list may have been modified.")
            Call LasFunctions.PutInLogFile("Processes canceled by user")
            Me.Cursor = Cursors.Default
            frmtimer1.Close()
            Exit Sub
        End If

        frmtimer1.Close()
        If Not LasFunctions.UpdateWellList() Then
            MessageBox.Show("...ERROR!..Problems updating file list")
        End If
        Call LasFunctions.PutInLogFile("...done!")
        Me.Cursor = Cursors.Default

        If anyErrors = False Then
            MessageBox.Show("Done...See 'View/Events log' for details. REMEMBER to save the results if you are done.")
        Else
            MessageBox.Show("Done...Errors were encountered...See 'View/Events log' for details. REMEMBER to save the results if you are done.")
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
