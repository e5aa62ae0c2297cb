Imports System.Globalization
Imports System.IO
Imports BradeRo.SupportObj
Imports BradeRo.RoutineObj

''' <summary>
''' Routine LAS processes: each file of the active file list goes through the steps ticked, in the
''' order a file needs them.
''' </summary>
Public Class FrmToolsRoutine

    Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxContinue.Click
        Dim wllist As New WellList
        Dim message As String = Nothing
        Dim result As String

        If wllist.GetWellList().Count = 0 Then MessageBox.Show("No files in active file list!") : Exit Sub
        LasFunctions.PutInLogFile(vbCrLf & TimeOfDay & "***************************************************Routine LAS processes")
        Me.Cursor = Cursors.WaitCursor
        For j As Integer = 0 To wllist.GetWellList().Count - 1
            LasFunctions.PutInLogFile(wllist.GetWellList()(j))
            message = Nothing
            Try
                result = RunSteps(wllist.GetWellList()(j), message)
            Catch ex As Exception
                result = "...Error " & ex.Message & "..file skipped"
            End Try
            If result Like "*skip*" Then
                LasFunctions.PutInLogFile(If(message, result) & vbCrLf & "   File skipped.")
                LasFunctions.SaveFaultyFile(wllist.GetWellList()(j))
                wllist.ReplaceWell(j, wllist.GetWellList()(j) & "_file_skipped")
            Else
                wllist.ReplaceWell(j, result)
            End If
        Next
        If Not LasFunctions.UpdateWellList() Then
            MessageBox.Show("...ERROR!..Problems updating file list")
        End If
        LasFunctions.PutInLogFile("...done! REMEMBER to save the results if you are done.")
        Me.Cursor = Cursors.Default
        ' The "runRoutine" branch of the save: it opens the events log.
        MDIForm1.SaveFilesMakingExtLas(Nothing, 4)
    End Sub

    ''' <summary>
    ''' The file after the steps ticked: LAS 3.0 to 2.0, unwrap, start, stop and step, re-aligned
    ''' columns; or a text with "skip" and the reason in message.
    ''' </summary>
    Private Function RunSteps(ByVal tempFile As String, ByRef message As String) As String
        Dim headInfo1 As HeadInfo.HeadInfo = HeadInfo.GetHeadInfo2(tempFile)
        Dim w_desc As String = Nothing
        If headInfo1.c_SkipFileFlag Then Return "...Error: not a LAS file that can be read..file skipped"
        If uxLas3ToLas2.Checked And headInfo1.w_version Like "3*" Then
            LasFunctions.PutInLogFile("Convert LAS 3.0 to LAS 2.0")
            tempFile = Std1.Las3ToLas2(tempFile, headInfo1, message, w_desc)
            If tempFile Like "*skip*" Then Return tempFile
            LasFunctions.PutInLogFile("Convert exponentials to doubles")
            tempFile = V4_ExtractCurves(tempFile, HeadInfo.GetHeadInfo2(tempFile), New String() {})
            If tempFile Like "*skip*" Then Return tempFile
            headInfo1 = HeadInfo.GetHeadInfo2(tempFile)
        End If
        If uxUnwrap.Checked And headInfo1.Wrap = "YES" Then
            LasFunctions.PutInLogFile("Unwrap")
            tempFile = Std.UnwrapFile(tempFile, headInfo1, message)
            If tempFile Like "*skip*" Then Return tempFile
            headInfo1 = HeadInfo.GetHeadInfo2(tempFile)
        End If
        If uxDepthStartStep.Checked And headInfo1.Wrap = "YES" Then
            ' DepthStartStep reads each data line as one depth, so a wrapped file passes over it.
            LasFunctions.PutInLogFile("Check start, stop and step: passed over, the file is wrapped (tick Unwrap)")
        ElseIf uxDepthStartStep.Checked Then
            LasFunctions.PutInLogFile("Check start, stop and step")
            tempFile = Std1.DepthStartStep(tempFile, headInfo1, message, True, False, Nothing, False, 5, 5)
            If tempFile Like "*skip*" Then Return tempFile
        End If
        If uxArrange.Checked Then
            LasFunctions.PutInLogFile("Arrange header")
            tempFile = ArrangeLasHeader(tempFile)
        End If
        Return tempFile
    End Function

    ''' <summary>
    ''' Rewrites the data of the named curves (every curve but the index when none is named): a
    ''' number in exponent form as a plain number, anything that is not a number as the file's null.
    ''' </summary>
    Public Function V4_ExtractCurves(ByVal tempFile As String, ByVal headInfo1 As HeadInfo.HeadInfo, ByVal curves() As String) As String
        Dim names() As String = Split(headInfo1.Curves, ",")
        Dim wanted As New List(Of String)
        For Each curve As String In curves
            If Trim(curve) <> Nothing Then wanted.Add(LasFunctions.LftOfDot(curve).Trim.ToUpper)
        Next
        Dim inData As Boolean = False
        Dim value As Double
        Try
            Dim lines As New List(Of String)
            For Each line As String In File.ReadLines(tempFile)
                Dim tmp As String = LasFunctions.TrimLine(LasFunctions.TabToSpace(line))
                If inData And tmp <> Nothing And Not tmp.StartsWith("#") Then
                    Dim values() As String = Split(tmp, " ")
                    For i As Integer = 1 To Math.Min(values.Length, names.Length) - 1
                        If wanted.Count > 0 And Not wanted.Contains(LasFunctions.LftOfDot(names(i)).Trim.ToUpper) Then Continue For
                        If Double.TryParse(values(i), NumberStyles.Float, CultureInfo.InvariantCulture, value) Then
                            If values(i).ToUpper.Contains("E") Then values(i) = value.ToString("0.##########", CultureInfo.InvariantCulture)
                        Else
                            values(i) = headInfo1.NullValue
                        End If
                    Next
                    line = Join(values, " ")
                ElseIf tmp.ToUpper.StartsWith("~A") Then
                    inData = True
                End If
                lines.Add(line)
            Next
            Return Std.Save(tempFile, lines)
        Catch ex As Exception
            Return "...Error " & ex.Message & "..file skipped"
        End Try
    End Function

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

End Class
