' Resamples every file in the active well list to a new depth step, from the uxExecute_Click
' button handler down to DepthStartStepStat and FilterLengthStat. The handler reads each file's
' header with GetHeadInfo2, hands the path, header and step text to DepthStartStepStat, and puts
' the path it returns back into the same list slot; a returned name containing "skip" marks a
' failure, and the source is then saved aside with SaveFaultyFile. DepthStartStepStat reads the
' LAS-style file twice: the first pass finds the last data depth and snaps the stop depth to the
' step grid, and the second rewrites STRT, STOP and STEP in the ~W section and rebuilds the ~A
' data on the new grid. Where the new step is coarser than the old one, each curve is first
' smoothed by a trailing box or harmonic mean whose length FilterLengthStat gives. Log lines go
' out through PutInLogFile throughout.
Imports BradeRo.SupportObj
Imports BradeRo.SupportObj.HeadInfo
Imports BradeRo.SupportObj.LasFunctions
Imports System.IO
Imports BradeRo.RoutineObj

Public Class frmMiberixFilters

    ''' <summary>
    ''' Closes the form and does nothing to the well list.
    ''' </summary>
    Private Sub uxCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Processes the active well list in order, one file per pass of the While loop, and ends by
    ''' calling UpdateWellList. The count comes from GetWellList of a newly created WellList, so an
    ''' empty list stops here before any file is touched.
    ''' </summary>
    Private Sub uxExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxExecute.Click

        Dim tempFile As String
        Dim cleanSource As Boolean
        Dim tempFile2 As String
        Dim headinfo1 As BradeRo.SupportObj.HeadInfo.HeadInfo
        Dim count1 As Integer
        Dim upmsg As New frmTimer
        Dim lascollection As WellList
        Dim CumulativeMessages As String
        Dim filtBox As Boolean
        Dim message As String
        Dim renamedfile As Boolean
        Dim CumulativefileChanges As String
        Dim tempindex As Long

        tempFile2 = Nothing
        lascollection = New WellList


        CumulativeMessages = Nothing

        headinfo1 = New BradeRo.SupportObj.HeadInfo.HeadInfo
        renamedfile = False
        cleanSource = False
        filtBox = True
        renamedfile = False
        ' The radio choice becomes the isBox argument. Checked gives the box (arithmetic mean)
        ' filter, and unchecked gives the harmonic mean filter in DepthStartStepStat.
        If uxRadBoxFilter.Checked Then
            filtBox = True
        Else
            filtBox = False
        End If
        ' A separator line with the current date and time opens this run's entries in the log.
        message = vbNewLine & Today & " " & TimeOfDay & " " & "***********************************************"
        Call PutInLogFile(message)

        If lascollection.GetWellList.Count = 0 Then
            MessageBox.Show("No files in active file list!")
            Exit Sub
        Else
            Me.Cursor = Cursors.WaitCursor
        End If

        count1 = 0
        ' The list size is read once, and count1 runs from 0 to tempindex - 1.
        tempindex = lascollection.GetWellList.Count

        upmsg.Text = "s"
        upmsg.Show()
        While (count1 <= (tempindex - 1))
            Application.DoEvents()
            ' Percent done counts the file now in work, so with 4 files the bar shows 25, 50, 75
            ' and 100.
            upmsg.ProgressBar1.Value = CInt(((count1 + 1) / tempindex) * 100)
            upmsg.Refresh()

            cleanSource = False
            tempFile = lascollection.GetWellList()(count1)
            ' An empty entry ends the run early. The done message is then not shown, but the list
            ' update after the loop still runs.
            If tempFile = vbNullString Then Exit While

            ' Resets the source file's attributes to normal before it is read.
            SetAttr(tempFile, vbNormal)

            CumulativefileChanges = tempFile
            message = CumulativefileChanges
            Call PutInLogFile(message)
            upmsg.uxworkingOn.Text = message
            upmsg.Refresh()
            Application.DoEvents()

            If cleanSource Then CumulativefileChanges = tempFile2

            headinfo1 = GetHeadInfo2(CumulativefileChanges)

            ' A header that GetHeadInfo2 flags as unusable leaves the file untouched. The list
            ' entry becomes the path with "file_skipped" appended, and the source is saved through
            ' SaveFaultyFile.
            If headinfo1.c_SkipFileFlag Then
                lascollection.ReplaceWell(count1, CumulativefileChanges + "file_skipped")
                SaveFaultyFile(CumulativefileChanges)


            ElseIf Not headinfo1.c_SkipFileFlag Then

                message = "Depth-start stop "
                upmsg.Text = "Fixing start and step depths"
                ' Both check flags are passed as True. The step therefore always comes from
                ' txtDeptStep, and the shortcut that copies an already aligned file unchanged is
                ' not taken. The returned path replaces the list entry whatever it is.
                tempFile2 = DepthStartStepStat(CumulativefileChanges, headinfo1, message, True, True, txtDeptStep.Text, filtBox)

                lascollection.ReplaceWell(count1, tempFile2)
                Call PutInLogFile(message)
                ' Every failure return of DepthStartStepStat contains "skip", so this Like pattern
                ' is the only failure test. On success the new path stays in the list.
                If tempFile2 Like "*skip*" Then
                    SaveFaultyFile(CumulativefileChanges)


                Else
                    cleanSource = True
                End If


            End If

            ' Called with the entry just stored, which is either the new temporary file or a skip
            ' name.
            Call CleanUpTempFile(lascollection.GetWellList(count1), renamedfile)


            ' The counter advances only while entries remain. On the last entry the done message,
            ' log line and beep are given once and the loop is left.
            If count1 < (tempindex - 1) Then
                count1 += 1
            Else
                MessageBox.Show("done")
                message = "    ...Done!... " + vbNewLine
                Call PutInLogFile(message)
                upmsg.uxworkingOn.Text = "Done"
                upmsg.Refresh()
                Beep()

                Exit While
            End If
        End While
        ' Runs after the loop whether it finished or stopped at an empty entry.
        If UpdateWellList() = False Then MessageBox.Show("...ERROR!..Problems updating file list")

        upmsg.Close()
        Me.Cursor = Cursors.Default

        Exit Sub
    End Sub

    ''' <summary>
    ''' Rewrites one file onto a new depth step and returns the path of the rewritten temporary
    ''' file, or a string containing "skip" on any failure, with the reason appended to message.
    ''' tempFile is the source and headinfo1 its parsed header. depthStep is the step text used when
    ''' setStepChkd is True, and isBox picks the box filter over the harmonic one. When
    ''' startStepChkd is False and the step and start already match the header, the source is copied
    ''' unchanged.
    ''' </summary>
    Public Function DepthStartStepStat(ByVal tempFile As String, _
                                   ByVal headinfo1 As BradeRo.SupportObj.HeadInfo.HeadInfo, _
                                   ByRef message As String, _
                                   ByVal startStepChkd As Boolean, _
                                   ByVal setStepChkd As Boolean, _
                                   ByVal depthStep As String, _
                                   ByVal isBox As Boolean) As String
        Dim iCurve As Integer
        Dim tempFile2 As String
        Dim tempMnemAndUnits As String
        Dim tempMnemAndUnits2 As String
        Dim myFile As String
        Dim myFile2 As Integer
        Dim endFile As Boolean
        Dim outFileNum, countMeForError As Integer
        Dim stopFlag As Boolean = False
        Dim Filterlength As Integer
        Dim valueMatrix(,) As Double
        Dim sampleCount As Integer
        Dim unwrapped As Boolean
        Dim isubscript As Integer
        Dim myStep, myStart, myStop As Double
        Dim deptStep As Double
        Dim tempstring As String
        Dim skip_file_flag As Boolean
        Dim valueArray() As Double
        Dim skipfileReturn As String
        Dim tempTextArrayArray() As String
        Dim outfileformat As String
        Dim isUpDate As Boolean
        Dim CumulativefileChanges As String
        Dim CumulativefileChangelog As Integer
        Dim filtbartest As Boolean
        Dim interpValue As Double

        Dim OutDataList As New BradeRo.RoutineObj.DataList

        ' The matrix is sized again from the header once the ~A section is reached, so this size
        ' only matters before then.
        ReDim valueMatrix(100, 100)
        ' An invalid step text returns a skip string.
        If setStepChkd And IsNumeric(depthStep) Then
        Else
            If setStepChkd Then
                message = message & "...Error: Invalid depth step input in 'Depth and step related items - set depth step'"
                Return "file skipped"
            End If
        End If
        skip_file_flag = False
        isUpDate = False
        ' From here on, any run-time error ends at ErrorBranch with a skip result. Examples are a
        ' bad number in the data or a row beyond the matrix.
        On Error GoTo ErrorBranch
        unwrapped = False
        countMeForError = 0
        myFile = Nothing
        CumulativefileChanges = Nothing
        CumulativefileChangelog = 0
        skip_file_flag = False
        endFile = False
        stopFlag = False
        myFile2 = Nothing
        tempFile2 = tempFile
        If tempFile2 = vbNullString Then
            message = "...Error: file is empty"
            Return "file skipped"
        End If
        SetAttr(tempFile2, vbNormal)
        tempTextArrayArray = Split(tempFile, ".")
        outfileformat = tempTextArrayArray(UBound(tempTextArrayArray))
        ' The output goes to a new temporary path made from the source path. This function opens
        ' the source only for input.
        myFile = CreateTempNewFile(tempFile)

        ' Depth units other than M or F, in any case, are not resampled. The file is copied to the
        ' temporary path as it is and returned as a success.
        If UCase(headinfo1.w_depth_units) = "M" Or UCase(headinfo1.w_depth_units) = "F" Then
        Else
            FileCopy(tempFile, myFile)
            Return myFile
        End If
        ' The new step's size comes from the text, rounded to 4 decimals, and its sign comes from
        ' the header: a header step of -0.1 with text 0.5 gives -0.5. With a header step of 0, the
        ' sign follows the direction from start to stop.
        If setStepChkd Then
            myStep = System.Math.Round(CDbl(depthStep), 4)
            If headinfo1.DepthStep > 0 Then
                myStep = System.Math.Abs(myStep)
            ElseIf headinfo1.DepthStep < 0 Then
                myStep = System.Math.Abs(myStep) * -1

            ElseIf headinfo1.DepthStep = 0 Then
                If headinfo1.DepthStop > headinfo1.DepthStart Then
                    myStep = System.Math.Abs(myStep)
                Else
                    myStep = System.Math.Abs(myStep) * -1
                End If
            End If
        Else
            ' Without a set step the header step is reused, so only the start and stop are moved
            ' onto its grid.
            myStep = System.Math.Round(headinfo1.DepthStep, 4)
        End If
        deptStep = myStep
        ' Start and stop are snapped to the nearest multiple of the step. Start 1000.3 with step
        ' 0.5 gives 2000.6, rounded to 2001, times 0.5 = 1000.5. Math.Round rounds halves to even,
        ' so 1000.25 gives 2000.5, then 2000, then 1000.0.
        myStart = System.Math.Round(headinfo1.DepthStart / deptStep, 0)
        myStart = System.Math.Round(myStart * deptStep, 4)
        myStop = System.Math.Round(headinfo1.DepthStop / deptStep, 0)
        myStop = System.Math.Round(myStop * deptStep, 4)


        ' When the caller allows it, a file already on the requested step and start grid is copied
        ' unchanged.
        If startStepChkd = False Then
            If myStep = headinfo1.DepthStep And myStart = headinfo1.DepthStart Then
                FileCopy(tempFile, myFile)
                Return myFile
            End If
        End If
        ' A zero step leaves nothing to resample when the header step is zero too, so the file is
        ' copied.
        If myStep = 0 And myStep = headinfo1.DepthStep Then
            FileCopy(tempFile, myFile)
            Return myFile
        End If


        ' The first written depth is one step past the snapped start, so 1000.5 with step 0.5
        ' becomes 1001.0. The ~W STRT line and the depth of the first data row both use this
        ' value.
        myStart = System.Math.Round(myStart + deptStep, 4)
        ' Guards the resulting sample count. Start 1000, stop 2000 at step 0.005 gives 199999 + 1
        ' = 200000 samples, so the file is skipped.
        If Math.Abs((myStart - myStop) / deptStep) + 1 > 100000 Then
            message = message + "Program limits LAS files to 100,000 samples" + vbNewLine + "file skipped and taken off list"
            Call PutInLogFile(message)
            Return "file skipped"
        End If
        ' Wrapped data is first unwrapped into another file, which then serves as the source and
        ' gets a new temporary output path. The result is wrapped again before returning.
        If UCase(headinfo1.Wrap) = "YES" Then
            unwrapped = True
            myFile = Std.UnwrapFile(tempFile, headinfo1, message)
            If myFile Like "*skip*" Then
                message = message + "...Error encountered while unwrapping above file."
                skipfileReturn = myFile

                Return "...file skipped"
            End If
            tempFile = myFile
            tempTextArrayArray = Split(tempFile, ".")
            outfileformat = tempTextArrayArray(UBound(tempTextArrayArray))
            myFile = CreateTempNewFile(tempFile)
        End If
' Each pass starts here. The first pass reads the whole data to find the last depth. The second
' pass, with stopFlag set and myStop adjusted, rewrites the output from its first line.
newpass:

        Dim line As String = Nothing
        Dim psummary As String
        Dim count1, count2, count3, count4 As Integer
        Dim tempstring3 As String
        Dim tempArray As String
        Dim tempArray2() As String
        Dim valueMatrixA, tempA As Double
        Dim newstartA, oldstartA As Double
        Dim outputString As Text.StringBuilder
        Dim valueArrayA As Double
        Dim filelength As Long
        Dim endoffile As Boolean

        While True
            ' endFile True means the output has not been started in this pass. The first header
            ' line written therefore opens it in Output mode, which empties any earlier pass's
            ' content.
            endFile = True
            myFile2 = FreeFile()
            FileOpen(myFile2, tempFile, OpenMode.Input)

            While (Not EOF(myFile2))
                Do
                    line = LineInput(myFile2)
                    psummary = TrimLine(line)
                    ' Blank lines are not copied to the output.
                    If line = Nothing Then
                        Continue Do
                    End If
                    isubscript = 1
                    ' The first character decides the path: "~" starts a section, and anything
                    ' else is copied through by the outer Case Else.
                    tempMnemAndUnits = Mid(line, isubscript, 1)
                    Select Case tempMnemAndUnits
                        Case Is = "~"


                            While True
' Entered with isubscript at 1, so the increment reads the section letter, which is the second
' character. Lines inside the W and C bodies jump back here on the next "~" line after setting
' isubscript to 1 again.
nextSection:
                                isubscript = isubscript + 1
                                tempMnemAndUnits = Mid(line, isubscript, 1)
                                Select Case tempMnemAndUnits
                                    ' The ~W section line becomes the first line of the output if
                                    ' nothing has been written yet in this pass. Otherwise it is
                                    ' appended through SaveLineC with the shared buffer string and
                                    ' counter.
                                    Case "W"
                                        If endFile Then
                                            outFileNum = FreeFile()
                                            FileOpen(outFileNum, myFile, OpenMode.Output)
                                            PrintLine(outFileNum, psummary)
                                            FileClose(outFileNum)
                                            endFile = False
                                            CumulativefileChanges = Nothing
                                            CumulativefileChangelog = 0
                                        Else
                                            SaveLineC(myFile, CumulativefileChangelog, CumulativefileChanges, psummary)
                                        End If

                                        ' Reads the ~W body until the next section line. STRT,
                                        ' STOP and STEP get the new values, while comment lines
                                        ' and other entries pass unchanged.
                                        Do

                                            line = LineInput(myFile2)
                                            psummary = TrimLine(line)
                                            If line = Nothing Then
                                                Continue Do
                                            End If
                                            isubscript = 1
                                            tempMnemAndUnits = Mid(line, isubscript, 1)
                                            Select Case tempMnemAndUnits
                                                Case "#"
                                                    SaveLineC(myFile, CumulativefileChangelog, CumulativefileChanges, psummary)
                                                Case Is = "~"
                                                    GoTo nextSection
                                                Case Else
                                                    ' The line is cut at its colon. The text right of it
                                                    ' is kept as the description, and the left part
                                                    ' gives the mnemonic with units and the bare
                                                    ' mnemonic tested below.
                                                    tempMnemAndUnits2 = RtOfColon(line)
                                                    line = LftOfColon(line)
                                                    tempMnemAndUnits = MnemAndUnits(line)
                                                    tempstring = LftOfDot(line)

                                                    ' On the first pass STOP carries the header-derived
                                                    ' stop. The second pass writes it again with the
                                                    ' stop taken from the data, and only that output is
                                                    ' kept.
                                                    Select Case tempstring
                                                        Case "STRT"
                                                            psummary = tempMnemAndUnits & "  " & myStart & ":" & tempMnemAndUnits2
                                                        Case "STOP"
                                                            psummary = tempMnemAndUnits & "  " & myStop & ": " & tempMnemAndUnits2
                                                        Case "STEP"
                                                            psummary = tempMnemAndUnits & "  " & myStep & ": " & tempMnemAndUnits2
                                                    End Select
                                                    SaveLineC(myFile, CumulativefileChangelog, CumulativefileChanges, psummary)
                                            End Select


                                        Loop
                                    ' The ~C section line and its body are copied through without
                                    ' change.
                                    Case "C"
                                        SaveLineC(myFile, CumulativefileChangelog, CumulativefileChanges, psummary)
                                        Do
                                            line = LineInput(myFile2)
                                            psummary = TrimLine(line)
                                            If line = Nothing Then
                                                Continue Do
                                            End If
                                            isubscript = 1
                                            tempMnemAndUnits = Mid(line, isubscript, 1)
                                            Select Case tempMnemAndUnits
                                                Case "#"
                                                    SaveLineC(myFile, CumulativefileChangelog, CumulativefileChanges, psummary)
                                                Case Is = "~"
                                                    GoTo nextSection
                                                Case Else
                                                    SaveLineC(myFile, CumulativefileChangelog, CumulativefileChanges, psummary)
                                            End Select


                                        Loop

                                    ' For the ~A section, the section line is copied. Every
                                    ' following data line is then parsed into valueMatrix from row
                                    ' 1 on, with depth in column 0 and curves in columns 1 to
                                    ' NumCurves.
                                    Case "A"
                                        SaveLineC(myFile, CumulativefileChangelog, CumulativefileChanges, psummary)
                                        ' Row capacity is 14 times the sample count from the
                                        ' header. For 1000 to 2000 at a step of 0.5 that is 2000 *
                                        ' 14 = 28000 rows. More rows than this, or fewer tokens
                                        ' than NumCurves + 1, raises an error handled at
                                        ' ErrorBranch. A header step of 0 counts at the new step.
                                        filelength = 14 * Fix(Math.Abs((headinfo1.DepthStart - headinfo1.DepthStop) / If(headinfo1.DepthStep = 0, myStep, headinfo1.DepthStep)))
                                        iCurve = headinfo1.NumCurves

                                        ReDim valueMatrix(iCurve, filelength)
                                        ReDim valueArray(filelength)
                                        sampleCount = 1
                                        ' On the first pass this reads to end of file. On the
                                        ' second pass reading stops at the first row that reaches
                                        ' myStop in the step's direction, and that row is kept in
                                        ' the matrix.
                                        While (Not EOF(myFile2))
15:                                         psummary = LineInput(myFile2)
                                            line = TrimLine(psummary)
                                            If line = Nothing Then Continue While
                                            tempArray2 = Split(line, " ")



                                            For count1 = 0 To headinfo1.NumCurves
                                                ' A field that is not a number fails in CDbl and
                                                ' ends at ErrorBranch.
                                                valueMatrix(count1, sampleCount) = CDbl(tempArray2(count1))
                                            Next
                                            If myStep > 0 And valueMatrix(0, sampleCount) >= myStop And stopFlag Then
                                                FileClose(myFile2)
                                                GoTo skipBuildStep
                                            End If
                                            If myStep < 0 And valueMatrix(0, sampleCount) <= myStop And stopFlag Then
                                                FileClose(myFile2)
                                                GoTo skipBuildStep
                                            End If
                                            ' Tracks the rounded depth of the latest row, so after
                                            ' the loop it holds the last depth in the data.
                                            valueArrayA = valueMatrix(0, sampleCount)
                                            valueArrayA = System.Math.Round(valueArrayA, 4)
                                            sampleCount = sampleCount + 1
                                        End While
                                        valueMatrix(1, 0) = myStart
                                        ' Reaching the end of the data counts as one pass. Beyond
                                        ' three such passes the file is skipped instead of being
                                        ' read again.
                                        countMeForError = countMeForError + 1
                                        If countMeForError > 3 Then
                                            message = message + "Unexpected programming ERROR relating to StopDepth and end of data section"
                                            FileClose(myFile2)

                                            skip_file_flag = True
                                            Return "file skipped"

                                        End If

                                        stopFlag = True
                                        ' The stop becomes the last data depth snapped inward.
                                        ' With step 0.5 and last depth 1999.8, Truncate(3999.6) =
                                        ' 3999, giving 1999.5. For a negative step, last depth
                                        ' 1000.3 and step -0.5 give -2000.6 - 0.5 = -2001.1,
                                        ' rounded to -2001, giving 1000.5.
                                        myStop = valueArrayA
                                        If myStep > 0 Then
                                            myStop = System.Math.Round(Math.Truncate(myStop / myStep) * myStep, 4)
                                        ElseIf myStep < 0 Then
                                            myStop = myStop / myStep - 0.5
                                            myStop = System.Math.Round(myStop)
                                            myStop = System.Math.Round(myStop * myStep, 4)
                                        ElseIf myStep = 0 Then
                                        End If
                                        valueMatrix(0, sampleCount - 1) = myStop
                                        ' Closes the input and resets the output buffer and
                                        ' counter, then restarts from newpass so the header and
                                        ' data are written again with the new stop.
                                        FileClose(myFile2)
                                        CumulativefileChanges = Nothing
                                        CumulativefileChangelog = 0
                                        skip_file_flag = False
                                        endoffile = False
                                        endFile = True
                                        GoTo newpass

skipBuildStep:
                                        ' On the second pass, the header part is finished with
                                        ' SaveLine2C before the data rows are built. The same call
                                        ' ends each normal completion of the output below.
                                        SaveLine2C(myFile, CumulativefileChangelog, CumulativefileChanges)
                                        FileClose(myFile2)

                                        ' Filterlength is 0 when the new step is not coarser than
                                        ' the header step, and the matrix then goes to resampling
                                        ' unfiltered.
                                        Filterlength = FilterLengthStat(headinfo1.DepthStep, myStep)
                                        If Filterlength > 0 Then
                                            filtbartest = False
                                            On Error GoTo ErrorBranch
                                            ' tempA, a Double, walks the curve columns 1 to
                                            ' NumCurves, so column 0, the depth, is never
                                            ' filtered. Each curve's filtered values are built in
                                            ' valueArray and copied back over its column.
                                            For tempA = 1 To headinfo1.NumCurves
                                                For iCurve = 1 To FilterLengthStat(headinfo1.DepthStep, myStep) * 2

                                                    ' Next point value of first row form 2x upper triangular 

                                                    If valueMatrix(0, iCurve) = myStart Then
                                                        ' With L the filter length, a row 1 to 2L deep whose
                                                        ' depth equals myStart gives its value to
                                                        ' valueArray(1). Setting iCurve to 2L ends the
                                                        ' search after this step.
                                                        valueArray(1) = valueMatrix(tempA, iCurve)
                                                        iCurve = FilterLengthStat(headinfo1.DepthStep, myStep) * 2


                                                        ' Next point value of 2x lower triangular 
                                                        If valueMatrix(tempA, iCurve) = headinfo1.NullValue And headinfo1.NullValue <> vbNullString Then
                                                            valueArray(iCurve) = headinfo1.NullValue
                                                        End If
                                                    End If
                                                Next


                                                If isBox = True Then
                                                    ' Each output row from L + 1 on averages the
                                                    ' trailing window of rows iCurve - L + 1 to iCurve.
                                                    ' With L = 5, row 10 is the average of rows 6 to 10.
                                                    For iCurve = 1 + FilterLengthStat(headinfo1.DepthStep, myStep) To sampleCount


                                                        ' Next point value of 2x central section 
                                                        valueArray(iCurve) = 0


                                                        filelength = FilterLengthStat(headinfo1.DepthStep, myStep)
                                                        For count1 = FilterLengthStat(headinfo1.DepthStep, myStep) - 1 To 0 Step -1


                                                            ' If value is null then set flag to true 
                                                            If (valueMatrix(tempA, iCurve - count1) = headinfo1.NullValue And headinfo1.NullValue <> vbNullString) Then
                                                                filtbartest = True


                                                            End If
                                                            ' Add current point 
                                                            valueArray(iCurve) = valueArray(iCurve) + (valueMatrix(tempA, iCurve - count1) / filelength)

                                                        Next

                                                        ' If flag = true then point takes null value 

                                                        If filtbartest = True Then
                                                            filtbartest = False
                                                            valueArray(iCurve) = headinfo1.NullValue
                                                        End If

                                                    Next
                                                Else


                                                    ' The harmonic mean uses the same trailing window: L
                                                    ' divided by the sum of reciprocals. For values 2
                                                    ' and 4 with L = 2: 1/2 + 1/4 = 0.75, then / 2 =
                                                    ' 0.375, then 1 / 0.375 = 2.6667.
                                                    For iCurve = 1 + FilterLengthStat(headinfo1.DepthStep, myStep) To sampleCount


                                                        valueArray(iCurve) = 0


                                                        filelength = FilterLengthStat(headinfo1.DepthStep, myStep)
                                                        countMeForError = 0
                                                        For count1 = FilterLengthStat(headinfo1.DepthStep, myStep) - 1 To 0 Step -1


                                                            countMeForError = countMeForError + 1
                                                            ' If value is null then set flag to true 
                                                            If (valueMatrix(tempA, iCurve - count1) = headinfo1.NullValue And headinfo1.NullValue <> vbNullString) Then
                                                                filtbartest = True


                                                            End If
                                                            ' Add current point 
                                                            valueArray(iCurve) = valueArray(iCurve) + (1 / valueMatrix(tempA, iCurve - count1))


                                                        Next

                                                        valueArray(iCurve) = valueArray(iCurve) / FilterLengthStat(headinfo1.DepthStep, myStep)


                                                        ' A zero value in the window makes the sum infinite
                                                        ' in Double arithmetic, so the result comes out 0
                                                        ' rather than raising an error.
                                                        valueArray(iCurve) = 1 / valueArray(iCurve)

                                                        ' If flag = true then point takes null value 

                                                        If filtbartest = True Then
                                                            filtbartest = False
                                                            valueArray(iCurve) = headinfo1.NullValue
                                                        End If

                                                    Next


                                                End If
                                                ' Copies the filtered curve back over its column for
                                                ' rows 1 to sampleCount.
                                                For count4 = 1 To sampleCount
                                                    valueMatrix(tempA, count4) = valueArray(count4)

                                                Next
                                            Next

                                        End If


                                        ' The matrix is turned into text rows in OutDataList, with
                                        ' index 0 holding sample 1, so later reads through
                                        ' DataValueAt and DepthAt use that index.
                                        OutDataList.ClearDataList()
                                        For count1 = 1 To sampleCount
                                            tempstring = valueMatrix(0, count1)
                                            For count2 = 1 To headinfo1.NumCurves
                                                tempstring = tempstring & " " & valueMatrix(count2, count1)
                                            Next
                                            Trim(tempstring)
                                            OutDataList.AddLine(count1 - 1, tempstring)
                                        Next


                                        ' The first output row carries the depth myStart and the
                                        ' curve values of the first data sample, each padded to 11
                                        ' characters. F5 gives five decimals, so 12.3 becomes
                                        ' "12.30000   ".
                                        outputString = New Text.StringBuilder
                                        tempstring = Nothing
                                        tempstring3 = myStart
                                        tempstring = tempstring3.PadRight(11)
                                        tempArray = OutDataList.GetDataList(0)
                                        tempArray2 = Split(tempArray)
                                        For count2 = 1 To UBound(tempArray2)
                                            tempA = tempArray2(count2)

                                            tempstring3 = tempA.ToString("F5").PadRight(11)


                                            tempstring = tempstring & " " & tempstring3
                                        Next
                                        oldstartA = myStart

                                        SaveLineC(myFile, CumulativefileChangelog, CumulativefileChanges, tempstring)

                                        ' Resampling walks the input rows. oldstartA is the last
                                        ' depth written, and newstartA is the next target one step
                                        ' on. After writing a target, the code jumps back to label
                                        ' 14 with the same count3, so several targets can fall
                                        ' inside one input interval when the new step is finer.
                                        For count3 = 1 To sampleCount - 1

14:
                                                newstartA = oldstartA + myStep
                                                newstartA = System.Math.Round(newstartA, 4)


                                                valueMatrixA = OutDataList.DataValueAt(0, count3)

                                                ' An input depth that matches the target to 4
                                                ' decimals is written directly, with values rounded
                                                ' to 4 decimals unless they equal the null value.
                                                If System.Math.Round(valueMatrixA, 4) = newstartA Then

                                                    tempstring3 = newstartA

                                                    tempstring = tempstring3.PadRight(11)

                                                    For count2 = 1 To headinfo1.NumCurves
                                                        valueMatrixA = OutDataList.DataValueAt(count2, count3)
                                                        If valueMatrixA = headinfo1.NullValue Then
                                                        Else
                                                            valueMatrixA = System.Math.Round(valueMatrixA, 4)
                                                        End If

                                                        tempA = valueMatrixA

                                                        tempstring3 = tempA.ToString("F5").PadRight(11)

                                                        tempstring = tempstring & " " & tempstring3
                                                    Next
                                                    SaveLineC(myFile, CumulativefileChangelog, CumulativefileChanges, tempstring)
                                                    oldstartA = newstartA
                                                    ' Output ends exactly when the written depth equals
                                                    ' myStop, which lies on the same grid as the
                                                    ' targets.
                                                    If oldstartA = myStop Then
                                                        SaveLine2C(myFile, CumulativefileChangelog, CumulativefileChanges)
                                                        FileClose(myFile2)

                                                        GoTo skipEndBuildStep
                                                    End If
                                                    tempstring = Nothing

                                                    GoTo 14
                                                End If
                                                ' For a rising step, a depth that fails to increase
                                                ' ends the output early with what was written so
                                                ' far, and the result is still returned as a
                                                ' success.
                                                If myStep > 0 Then
                                                    If System.Math.Round(OutDataList.DepthAt(count3), 4) <= System.Math.Round(OutDataList.DepthAt(count3 - 1), 4) Then
                                                        SaveLine2C(myFile, CumulativefileChangelog, CumulativefileChanges)
                                                        GoTo skipEndBuildStep
                                                    End If

                                                End If
                                                ' For a falling step, a depth that fails to decrease
                                                ' skips the whole file.
                                                If myStep < 0 Then
                                                    If System.Math.Round(OutDataList.DepthAt(count3), 4) >= System.Math.Round(OutDataList.DepthAt(count3 - 1), 4) Then
                                                        message = message + "... ERROR!...File Skipped...Nonsequential depth value encountered near depth= " & OutDataList.DepthAt(count3 - 2)
                                                        Return "_file_skipped"
                                                    End If
                                                End If
                                                ' Interpolates linearly between the bracketing rows.
                                                ' Depths 1000.0 and 1000.2 with values 10 and 20 and
                                                ' target 1000.15 give a fraction of 0.75 and 10 +
                                                ' 0.75 * 10 = 17.5, written with F4 as "17.5000".
                                                If myStep > 0 Then
                                                    If System.Math.Round(OutDataList.DepthAt(count3 - 1), 4) < newstartA And System.Math.Round(OutDataList.DepthAt(count3), 4) >= newstartA Then
13:
                                                        tempstring3 = newstartA
                                                        tempstring = tempstring3.PadRight(11)
                                                        tempA = newstartA - System.Math.Round(OutDataList.DepthAt(count3 - 1), 4)
                                                        tempA = tempA / (System.Math.Round(OutDataList.DepthAt(count3), 4) - System.Math.Round(OutDataList.DepthAt(count3 - 1), 4))
                                                        For count2 = 1 To headinfo1.NumCurves
                                                            valueArrayA = OutDataList.DataValueAt(count2, count3 - 1)
                                                            valueMatrixA = OutDataList.DataValueAt(count2, count3)
                                                            interpValue = tempA * (valueMatrixA - valueArrayA)
                                                            interpValue = valueArrayA + interpValue
                                                            interpValue = System.Math.Round(interpValue, 4)
                                                            tempstring3 = interpValue.ToString("F4").PadRight(11)
                                                            ' And binds tighter than Or here. The result is null
                                                            ' when the upper value equals the null value, or
                                                            ' when the lower one does and the null value differs
                                                            ' from vbNullString.
                                                            If valueMatrixA = headinfo1.NullValue Or valueArrayA = headinfo1.NullValue And headinfo1.NullValue <> vbNullString Then
                                                                tempstring3 = headinfo1.NullValue
                                                            End If
                                                            tempstring = tempstring & " " & tempstring3

                                                        Next
                                                        SaveLineC(myFile, CumulativefileChangelog, CumulativefileChanges, tempstring)
                                                        tempstring = Nothing

                                                        oldstartA = newstartA
                                                        If oldstartA = myStop Then
                                                            SaveLine2C(myFile, CumulativefileChangelog, CumulativefileChanges)
                                                            FileClose(myFile2)

                                                            GoTo skipEndBuildStep
                                                        End If

                                                        GoTo 14
                                                    End If
                                                ElseIf myStep < 0 Then
                                                    ' For a falling step the bracket is reversed, and
                                                    ' control jumps into the interpolation block at
                                                    ' label 13. The same fraction formula holds there
                                                    ' because both differences are negative.
                                                    If System.Math.Round(OutDataList.DepthAt(count3 - 1), 4) >= newstartA And System.Math.Round(OutDataList.DepthAt(count3), 4) < newstartA Then
                                                        GoTo 13
                                                    End If
                                                End If


                                        Next

                                        ' Running out of input rows before myStop also finishes
                                        ' the output normally.
                                        SaveLine2C(myFile, CumulativefileChangelog, CumulativefileChanges)

skipEndBuildStep:

                                        ' A file unwrapped earlier is wrapped again from the
                                        ' resampled output, with Wrap set to NO in the header
                                        ' passed. The path WrapFile returns is what is given back.
                                        If unwrapped Then
                                            unwrapped = False
                                            tempFile = myFile
                                            myFile = CreateTempNewFile(tempFile2)
                                            headinfo1.Wrap = "NO"
                                            myFile = Std.WrapFile(tempFile, headinfo1, message)

                                        End If

                                        Return myFile

                                    ' Any other section line is written on its own, and its body
                                    ' lines then pass through the outer Case Else. This is also
                                    ' where the output is opened when such a section comes first
                                    ' in the file.
                                    Case Else
                                        If endFile Then
                                            outFileNum = FreeFile()
                                            FileOpen(outFileNum, myFile, OpenMode.Output)
                                            PrintLine(outFileNum, psummary)
                                            FileClose(outFileNum)
                                            endFile = False
                                            CumulativefileChanges = Nothing
                                            CumulativefileChangelog = 0
                                        Else
                                            SaveLineC(myFile, CumulativefileChangelog, CumulativefileChanges, psummary)
                                            Exit Do
                                        End If
                                        Exit While

                                End Select
                            End While
                        Case Else
                            ' Lines outside the W, C and A bodies are copied unchanged, one per
                            ' pass of the outer loop.
                            SaveLineC(myFile, CumulativefileChangelog, CumulativefileChanges, psummary)
                            Exit Do

                    End Select
                Loop

            End While
            Exit While
        End While
        ' Reached when the input runs out without meeting ~A while outside a ~W or ~C body.
        message = message + "...Failed to stop at ~A line ...File skipped "
        FileClose(myFile2)
        Return "file skipped"

        Exit Function
' Every trapped run-time error lands here. tempstring may still hold the last row text or
' mnemonic, and it goes into the message.
ErrorBranch:

        FileClose(myFile2)

        message = message & "error! " & Err.Description & " " & tempstring & " File skipped"
        Return "file skipped"


    End Function

    ''' <summary>
    ''' Number of old samples averaged into one new sample. It is 0 when the new step is not coarser
    ''' than the old one, and then no filtering is done. With an old step of 0.1 and a new step of
    ''' 0.5, CInt(5.0) = 5. CInt rounds halves to even, so a ratio of 2.5 gives 2. The result is
    ''' capped at 999. An old step of 0 (irregular sampling) gives 0 too.
    ''' </summary>
    Private Function FilterLengthStat(ByVal oldstep As Double, ByVal newstep As Double) As Integer
        ' Steps are compared by size only, so a new step of opposite sign still yields a length.
        If oldstep <> 0 And Math.Abs(oldstep) < Math.Abs(newstep) Then
            FilterLengthStat = CInt(Math.Abs(newstep) / Math.Abs(oldstep))
            If FilterLengthStat > 999 Then
                FilterLengthStat = 999
            End If
        Else
            FilterLengthStat = 0
        End If
    End Function

End Class
