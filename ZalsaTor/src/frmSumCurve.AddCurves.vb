Imports System.IO
Imports BradeRo.SupportObj
Imports BradeRo.RoutineObj

Partial Public Class frmSumCurve

    ''' <summary>
    ''' Adds the sum curves to each file of the active file list: where curve 1 and curve 2 meet
    ''' their conditions, the curves to sum (times the depth step with "Sum x Depth Step") are added
    ''' to the running sums. The final sums of each file go to C:\BradeRo\Output\SumCurves.txt.
    ''' </summary>
    Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim numbwells As Integer
        Dim wllist As New WellList
        Dim j, k As Integer
        Dim frmtimer1 As New frmTimer
        Dim result As String
        Dim anyErrors As Boolean = False
        Dim condition As String
        Dim sumNames() As String
        Dim sumCurves() As String
        Dim curveLines() As String
        Dim equations() As String
        Dim depthStep As String
        Dim finalValues() As String = Nothing
        Dim outText As String

        If Trim(uxCrv1Name.Text) = Nothing Or Trim(uxCrv2Name.Text) = Nothing Or Trim(uxCrv1ToSum.Text) = Nothing Then
            MessageBox.Show("ERROR ... Please enter the names of the curves.")
            Exit Sub
        End If
        If Not IsNumeric(uxCrv1Value.Text) Or Not IsNumeric(uxCrv2Value.Text) Then
            MessageBox.Show("ERROR ... The values of the conditions must be numbers.")
            Exit Sub
        End If

        ' The condition as replaceUnknowns reads it, e.g. "'GR' > 40 And 'NPHI' < 0.3".
        condition = "'" & Trim(uxCrv1Name.Text) & "'" & uxCrv1Option.Text & Trim(uxCrv1Value.Text) & " And '" _
                    & Trim(uxCrv2Name.Text) & "'" & uxCrv2Option.Text & Trim(uxCrv2Value.Text)
        If Trim(uxCrv2ToSum.Text) = Nothing Then
            sumNames = New String() {uxCrv1SumName.Text}
            sumCurves = New String() {Trim(uxCrv1ToSum.Text)}
        Else
            sumNames = New String() {uxCrv1SumName.Text, uxCrv2SumName.Text}
            sumCurves = New String() {Trim(uxCrv1ToSum.Text), Trim(uxCrv2ToSum.Text)}
        End If
        ReDim curveLines(UBound(sumNames)) : ReDim equations(UBound(sumNames))
        For k = 0 To UBound(sumNames)
            curveLines(k) = sumNames(k) & ".   : Sum of " & sumCurves(k) & " where " & condition
        Next
        outText = "IF " & condition & vbCrLf & "FILE" & vbTab & Join(sumNames, vbTab) & vbCrLf

        numbwells = wllist.GetWellList().Count
        If numbwells = 0 Then MessageBox.Show("No files in active file list!") : Exit Sub
        Call LasFunctions.PutInLogFile(vbCrLf & TimeOfDay & "***************************************************Sum curves")
        Me.Cursor = Cursors.WaitCursor

        For j = 0 To numbwells - 1
            frmtimer1.Text = "Summing curves"
            frmtimer1.Show()
            frmtimer1.ProgressBar1.Value = CInt((j + 1) / numbwells * 100)
            Application.DoEvents()
            If frmtimer1.cancelProcess Then Exit For
            Call LasFunctions.PutInLogFile(wllist.GetWellList()(j))
            frmtimer1.uxworkingOn.Text = wllist.GetWellList()(j)
            frmtimer1.Refresh()

            Try
                ' The sum curve holds the sum down to the line before, so "'SUM_GR' + 'GR'" adds
                ' this depth.
                depthStep = HeadInfo.GetHeadInfo2(wllist.GetWellList()(j)).DepthStep.ToString(Globalization.CultureInfo.InvariantCulture)
                For k = 0 To UBound(sumNames)
                    equations(k) = "'" & sumNames(k) & "' + '" & sumCurves(k) & "'"
                    If uxRadSumxStep.Checked Then equations(k) = equations(k) & " * " & depthStep
                Next
                result = AddCurves(wllist.GetWellList()(j), curveLines, equations, condition, finalValues)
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
                outText = outText & LasFunctions.FileNameWExt(wllist.GetWellList()(j)) & vbTab & Join(finalValues, vbTab) & vbCrLf
                wllist.ReplaceWell(j, result)
            End If
        Next

        File.WriteAllText(Path.Combine("C:\BradeRo\Output", "SumCurves.txt"), outText)
        If finalValues IsNot Nothing Then
            uxCrv1SumValue.Text = finalValues(0)
            uxCrv2SumValue.Text = If(UBound(finalValues) > 0, finalValues(1), "")
        End If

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
    ''' Writes a copy of a LAS file with new curves, for Sum curves and Math for LAS files:
    ''' curveLines go at the end of ~C and each data line gets a value for each of them. Where the
    ''' condition holds (always when it is Nothing), replaceUnknowns works out each equation on the
    ''' line's values and the ~P parameters, and resetValues puts the result in the new curve's
    ''' place. Elsewhere a new curve keeps its value of the line before, so an equation that names
    ''' its own curve gives a running sum. A new value is null where a value that the condition or
    ''' the equation needs is null, or where the result is not a finite number (Log10 of 0, say).
    ''' Returns the new temp file, or a message with "file skipped"; finalValues gets the new
    ''' curves' last values.
    ''' </summary>
    Friend Function AddCurves(ByVal tempFile As String, ByVal curveLines() As String, ByVal equations() As String,
                              ByVal condition As String, ByRef finalValues() As String) As String
        Dim headInfo1 As HeadInfo.HeadInfo = HeadInfo.GetHeadInfo2(tempFile)
        Dim nullValue As String = headInfo1.NullValue
        Dim message As String = Nothing
        Dim fileCurves() As String
        Dim crvMn() As String
        Dim newMnem(UBound(curveLines)) As String
        Dim values(UBound(curveLines)) As String   ' the new values of the line before
        Dim paraMnem As New List(Of String)
        Dim paraVal As New List(Of Double)
        Dim A1() As String
        Dim section As String = Nothing
        Dim newFile As String
        Dim bufferCount As Integer
        Dim buffer As String = Nothing
        Dim tmp As String
        Dim ok As String = "True"
        Dim result As String
        Dim number As Double
        Dim k As Integer

        If headInfo1.c_SkipFileFlag Then Return "...Error: not a LAS file that can be read..file skipped"
        If headInfo1.w_version Like "3*" Then Return "Warning .. unable to handle LAS 3.0..file skipped"
        fileCurves = Split(headInfo1.Curves, ",").Select(Function(c) LasFunctions.LftOfDot(c).Trim).ToArray()
        For k = 0 To UBound(curveLines)
            newMnem(k) = LasFunctions.LftOfDot(curveLines(k)).Trim
            ' resetValues writes to the first curve of the name, so the name must be new.
            If fileCurves.Any(Function(c) c.ToLower = newMnem(k).ToLower) Then Return "...Error: the file already has a curve " & newMnem(k) & "..file skipped"
            values(k) = "0"
        Next
        crvMn = fileCurves.Concat(newMnem).ToArray()

        If UCase(headInfo1.Wrap) = "YES" Then
            tempFile = Std.UnwrapFile(tempFile, headInfo1, message)
            If tempFile Like "*skip*" Then Return tempFile
        End If

        newFile = LasFunctions.CreateTempNewFile(tempFile)
        For Each line As String In File.ReadLines(tempFile)
            tmp = LasFunctions.TrimLine(LasFunctions.TabToSpace(line))
            If tmp.StartsWith("~") Then
                If section = "~C" Then
                    For Each curveLine As String In curveLines
                        LasFunctions.SaveLineC(newFile, bufferCount, buffer, curveLine)
                    Next
                End If
                section = UCase(Mid(tmp, 1, 2))
                LasFunctions.SaveLineC(newFile, bufferCount, buffer, line)
            ElseIf tmp = "" Or tmp.StartsWith("#") Or section <> "~A" Then
                If section = "~P" And tmp <> "" And Not tmp.StartsWith("#") Then
                    paraMnem.Add(LasFunctions.LftOfDot(LasFunctions.LftOfColon(tmp)).Trim)
                    paraVal.Add(Val(LasFunctions.RtOfSpace(LasFunctions.RtOfDot(LasFunctions.LftOfColon(tmp)))))
                End If
                LasFunctions.SaveLineC(newFile, bufferCount, buffer, line)
            Else
                ' The line's values, then the new curves' values of the line before.
                A1 = Split(tmp, " ").Concat(values).ToArray()
                If condition <> Nothing Then ok = replaceUnknowns(condition, crvMn, A1, paraMnem.ToArray(), paraVal.ToArray(), nullValue)
                For k = 0 To UBound(equations)
                    result = ok
                    If ok = "True" Then result = replaceUnknowns(equations(k), crvMn, A1, paraMnem.ToArray(), paraVal.ToArray(), nullValue)
                    If result Like "ERROR*" Then
                        Return "..." & result & "..file skipped"
                    ElseIf result = nullValue OrElse (Double.TryParse(result, number) AndAlso (Double.IsNaN(number) OrElse Double.IsInfinity(number))) Then
                        tmp = tmp & " " & nullValue
                    Else
                        If ok = "True" Then
                            resetValues(newMnem(k).ToLower, result, crvMn, A1)
                            ' "N5" values carry group separators, "1,234.50000".
                            values(k) = Replace(A1(UBound(fileCurves) + 1 + k), ",", "")
                        End If
                        tmp = tmp & " " & values(k)
                    End If
                Next
                LasFunctions.SaveLineC(newFile, bufferCount, buffer, tmp)
            End If
        Next
        LasFunctions.SaveLine2C(newFile, bufferCount, buffer)
        finalValues = values
        Return newFile
    End Function

End Class
