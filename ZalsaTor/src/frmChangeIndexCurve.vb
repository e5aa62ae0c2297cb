' Loads a LAS file, prepares a working copy and lists the curve names from its ~C section. It then
' either adds an index curve or makes a chosen curve the index, optionally resampling it to a new
' step. PopulateList sets tempFile to the scanned (and, when needed, unwrapped) copy. The list
' selection handler sets the New* fields. UxExecute reads both, so a file must be loaded and a
' curve chosen before it runs. Each processing stage returns a new file path that feeds the next
' stage, and a path containing "skip" marks a failed stage.
Imports BradeRo

Public Class frmChangeIndexCurve

    ''' <summary>
    ''' Set to the number of listed curves once the ~C section has been read; the chosen-list
    ''' counter is reset to zero at the same point.
    ''' </summary>
    Private mItemsInPossibleList As Int16
    Private mItemsInChosenList As Int16

    Private ActiveFile As String


    Private Mnem As String
    Private aa As String
    Private BB As String
    Private CC As String

    ''' <summary>
    ''' True until the first line is written to tempNewFile. That first write opens the file in
    ''' Output mode, which creates or truncates it, and every later line goes through SaveLineC
    ''' instead.
    ''' </summary>
    Private firsttime As Boolean
    Private temp As String

    Private ffile As Int32
    Private Part1 As String

    Dim A(180) As String

    ''' <summary>
    ''' Path of the current working file. PopulateList first takes it from uxFilePath and then
    ''' replaces it with the scanned and unwrapped copies, and UxExecute advances it after each
    ''' stage.
    ''' </summary>
    Public tempFile As String = Nothing

    Private mathStep As Int32

    ''' <summary>
    ''' Passed to SaveLineC with every copied line after the first, and reset to empty and zero
    ''' whenever the output file is freshly created.
    ''' </summary>
    Private tenLine As String
    Private tenCount As Int32
    ''' <summary>
    ''' Receives the path returned by each stage; a value matching "*skip*" means that stage failed.
    ''' </summary>
    Private tempNewFile As String

    Private wholeLine As String
    Private tempString As String
    Private ffile2 As Int32

    ''' <summary>
    ''' Both arrays are resized with ReDim Preserve for each curve read, so the declared bounds are
    ''' only starting sizes. After three curves, entries 0 to 2 are filled and the upper bound is 3.
    ''' </summary>
    Private tCrvMn(20) As String

    ''' <summary>
    ''' Equals the number of non-comment lines read from the last ~C section.
    ''' </summary>
    Private NumCrvs As Int32
    Private CurveLine(10) As String
    Private Part As String
    ''' <summary>
    ''' Filled by UxPossibleCrvs_SelectedIndexChanged_1 and consumed by UxExecute_Click to name and
    ''' locate the new index curve.
    ''' </summary>
    Private NewIndexUnits As String = Nothing
    Private NewIndexType As String
    Private NewIndexOldName As String
    Private NewIndex As Integer = 0
    ''' <summary>
    ''' Parsed step whose sign UxExecute_Click forces to follow the depth direction.
    ''' </summary>
    Private NewStep As Double

    ''' <summary>
    ''' Slot 0 is overwritten with each stage's output path, so it always names the latest file
    ''' produced.
    ''' </summary>
    Private nWellList As New SupportObj.WellList

    Private i As Integer

    Private Sub frmChangeIndexCurve_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIForm1
        Me.Top = 0
        Me.Left = 0

        ' If this changes the value, the CheckedChanged handler makes GroupBox2 visible.
        RdBtnSelectIndex.Checked = True

        ' The empty Then branch means PopulateList runs only when the path box already holds text.
        If uxFilePath.Text = Nothing Then
        Else
            Me.PopulateList()
        End If

        Label1.Text = "This routine allows the user to add an index curve or select a different curve to be the index curve. The selected curve will be renamed to either 'DEPTH', 'TIME' or 'INDEX' as these are the only index curve names allowed. "
        Label6.Text = "NOTE: ONE INPUT FILE ONLY. This routine cannot handle multiple input files." & vbCrLf & "NOTE: For all steps other than 0, the data may be interpolated which will generate invalid curve values for" & vbCrLf & "       Date (e.g. YYYMMDD), Time (e.g. hhmmss) And any curves containing non-numerical values"
    End Sub

    ''' <summary>
    ''' Validates and prepares the file, then copies every line before the ~C section into
    ''' tempNewFile and lists the ~C curve names. It returns as soon as the next section header
    ''' appears, so the rest of the file is never read here. A file with no ~C line ends in the
    ''' "Failed to stop" message.
    ''' </summary>
    Public Sub PopulateList()

        Dim HeadINfo2 As SupportObj.HeadInfo.HeadInfo


        Dim tempInt As Int32
        Dim CI As Integer

        'Added the following to avoid problems when executing the routine when the Windows clock is displayed in a language different from English)
        Dim culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")
        ' The thread culture stays en-US after this returns, so CDbl in UxExecute_Click treats "."
        ' as the decimal separator.
        System.Threading.Thread.CurrentThread.CurrentCulture = culture

        UxPossibleCrvs.Items.Clear()

        tempFile = uxFilePath.Text

        Me.Cursor = Cursors.WaitCursor

        tenLine = Nothing
        tenCount = 0

        ffile = FreeFile()

        firsttime = True

        tempNewFile = SupportObj.LasFunctions.CreateTempNewFile(tempFile)


        ' A file that fails this check is rejected before any header is read.
        If SupportObj.LasFunctions.IsLasFile(tempFile) = False Then
            Me.Cursor = Cursors.Default
            MessageBox.Show("File Not a valid LAS file")
            Exit Sub
        End If

        HeadINfo2 = SupportObj.HeadInfo.GetHeadInfo2(tempFile)

        ' This only warns and carries on; the check after Scan is the one that stops processing.
        If HeadINfo2.c_SkipFileFlag = True Then
            MessageBox.Show("...ERROR!..error in heading")

        End If

        ' The working file switches to the scanned copy and its header is read again, so the
        ' checks below apply to that copy.
        tempNewFile = RoutineObj.Std.Scan(tempFile, Nothing, False, HeadINfo2)

        tempFile = tempNewFile
        tempNewFile = SupportObj.LasFunctions.CreateTempNewFile(tempFile)
        HeadINfo2 = SupportObj.HeadInfo.GetHeadInfo2(tempFile)


        'if not .wrap= YES then check if wraparound
        If HeadINfo2.c_SkipFileFlag = True Then
            SupportObj.LasFunctions.PutInLogFile(" Error: Problem getting header info from file" & vbCrLf)
            Me.Cursor = Cursors.Default
            MessageBox.Show("Error: Problem getting header info from file.")
            Exit Sub
        End If


        ' Wrapped data is unwrapped first, and the unwrapped copy becomes the working file.
        If HeadINfo2.Wrap.ToUpper = "YES" Then

            tempNewFile = RoutineObj.Std.UnwrapFile(tempFile, HeadINfo2, Nothing)

            If tempNewFile Like "*skip*" Then
                Me.Cursor = Cursors.Default
                MessageBox.Show("...Error encountered while unwrapping above file.")
                Exit Sub
            End If

            tempFile = tempNewFile
            tempNewFile = SupportObj.LasFunctions.CreateTempNewFile(tempFile)
        End If


        Try
            FileOpen(ffile, tempFile, OpenMode.Input)

            Do Until EOF(ffile)


                ' Blank lines are skipped. If the file ends while skipping, LineInput throws and
                ' the Catch below handles it.
                Do
                    wholeLine = LineInput(ffile)
                    tempString = SupportObj.LasFunctions.TrimLine(wholeLine)
                Loop Until tempString <> Nothing

                tempInt = 1
                Part = Mid(tempString, tempInt, 1)

                ' Only a line starting with "~C" opens the curve section; other section headers
                ' fall through and are copied like ordinary lines.
                Select Case Part
                    Case "~"
                        tempInt = tempInt + 1
                        Part = Mid(tempString, tempInt, 1)

                        Select Case Part
                            Case "C"
                                If firsttime = True Then
                                    ffile2 = FreeFile()
                                    FileOpen(ffile2, tempNewFile, OpenMode.Output)

                                    PrintLine(ffile2, wholeLine)
                                    FileClose(ffile2)
                                    firsttime = False

                                    tenLine = Nothing
                                    tenCount = 0
                                Else

                                    ' The ~C header line is copied like any other line; the curve
                                    ' lines that follow are not copied.
                                    SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)

                                End If

                                'Mark changes
                                UxPossibleCrvs.Items.Clear()

                                CI = 0

                                ' Reads the curve section. Comment lines starting with "#" are
                                ' copied, the next "~" line ends the section, and every other line
                                ' is recorded as a curve. Running out of lines here makes
                                ' LineInput throw, which is handled by the Catch.
                                Do

                                    tempString = LineInput(ffile)
                                    wholeLine = tempString
                                    tempString = SupportObj.LasFunctions.TrimLine(tempString)
                                    If tempString = Nothing Then Continue Do

                                    tempInt = 1
                                    Part = Mid(tempString, tempInt, 1)

                                    Select Case Part
                                        Case "#"
                                            SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)
                                        Case "~"
                                            GoTo OI3
                                        Case Else
                                            ' The full trimmed line is kept, and the list entry is
                                            ' whatever LftOfSpace returns from the part LftOfColon
                                            ' returns. The selection handler later splits that
                                            ' entry at a dot into name and units.
                                            CurveLine(CI) = tempString
                                            ReDim Preserve CurveLine(CI + 1)
                                            tempString = SupportObj.LasFunctions.LftOfColon(tempString)
                                            tCrvMn(CI) = SupportObj.LasFunctions.LftOfSpace(tempString)
                                            ReDim Preserve tCrvMn(CI + 1)

                                            'Am putting the crv names on a listbox
                                            UxPossibleCrvs.Items.Add(tCrvMn(CI))

                                            CI = CI + 1


                                            'Mark ************************************
                                            NumCrvs = CI
                                            'End of Mark ********************************
                                    End Select

                                Loop
' Reached only when a section header follows ~C; the input file is closed and the method returns
' with the list filled.
OI3:

                                'Mark ************************************
                                mItemsInPossibleList = UxPossibleCrvs.Items.Count
                                mItemsInChosenList = 0

                                'End of Mark ********************************
                                FileClose(ffile)
                                Me.Cursor = Cursors.Default

                                Exit Sub
                        End Select
                End Select

                ' Lines outside the curve section, including non-C section headers, are copied to
                ' tempNewFile.
                If firsttime = True Then
                    ffile2 = FreeFile()
                    FileOpen(ffile2, tempNewFile, OpenMode.Output)

                    PrintLine(ffile2, wholeLine)
                    FileClose(ffile2)
                    firsttime = False

                    tenLine = Nothing
                    tenCount = 0
                Else

                    SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)

                End If

            Loop
            ' Reached only when the whole file was read without meeting a ~C line.
            Me.Cursor = Cursors.Default
            MessageBox.Show("Failed to stop at end of ~C")

            FileClose(ffile)
            'End of Mark ********************************


        Catch ex As Exception
            ' Closes the input file on any read error, including running past the end of the file.
            FileClose(ffile)
            MessageBox.Show("Error ..." & Err.Description)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try


        Me.Cursor = Cursors.Default

    End Sub

    Private Sub UxClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UxClose.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' In add mode, adds an index curve, renames the result to .las and stops. In select mode, it
    ''' validates the step, swaps in the chosen index curve and renames the result. A zero step ends
    ''' there. Otherwise LAS 3 files are converted to LAS 2 and their curves extracted, the new step
    ''' is applied and the header is arranged. On failure, the previous file is saved as faulty and
    ''' processing stops.
    ''' </summary>
    Private Sub UxExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UxExecute.Click
        Dim HeadInfo1 As SupportObj.HeadInfo.HeadInfo
        Dim sLine As String = Nothing
        Dim TimerForm As New frmTimer
        Dim existStep As Double = 0
        Dim CommentLine As String = Nothing
        Dim culture As System.Globalization.CultureInfo
        Dim tempFile2 As String


        'Mark 8888888888888888888888888888888888888888888888888888888888888888888888888888888
        If RdBtnAddIndex.Checked = True Then
            sLine = vbCrLf & TimeOfDay & "    *************************************************Add Index Curve Routine"
            SupportObj.LasFunctions.PutInLogFile(sLine)

            ' tempFile must already be the copy prepared by PopulateList.
            tempNewFile = AddIndexCurveToLasFile1(tempFile, " ", 1, " ", True)

            HeadInfo1 = SupportObj.HeadInfo.GetHeadInfo2(tempNewFile)

            UxExecute.Enabled = False

            ' The built path uses the same folder and base name with a .las extension; the rename
            ' happens only when it differs from the current path.
            tempFile2 = SupportObj.LasFunctions.PathWithOutFilrName(tempNewFile) & SupportObj.LasFunctions.FileName_NoExt(tempNewFile) & ".las"
            If tempFile2 = tempNewFile Then
            Else
                Rename(tempNewFile, tempFile2)
                tempNewFile = tempFile2
            End If
            nWellList.ReplaceWell(0, tempNewFile)
            MessageBox.Show("Done .. no errors found")
            Exit Sub
        Else
            sLine = vbCrLf & TimeOfDay & "    *************************************************Start Change Index Curve Routine"
            SupportObj.LasFunctions.PutInLogFile(sLine)
            sLine = Nothing

            HeadInfo1 = SupportObj.HeadInfo.GetHeadInfo2(tempFile)
            existStep = HeadInfo1.DepthStep

            ' UxNewIndexCurve is filled only by the list selection handler, so an empty box means
            ' no valid curve was chosen.
            If UxNewIndexCurve.Text = Nothing Then
                MessageBox.Show("Please select an Index curve.")

                Exit Sub
            End If

            If UxNewStep.Text = Nothing Then
                MessageBox.Show("Please enter a step value.")
                Exit Sub
            End If

            culture = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")

            If UxNewStep.Text = Nothing Then
                MessageBox.Show("No step value has been entered.")
                Exit Sub
            End If

            Dim tempStr As String
            Dim i As Integer
            Dim commitChar As Int32 = 0
            Dim sLine2 As String = Nothing

            ' Commas are treated as dots before counting, so "1,5" passes and "1.2,5" is rejected
            ' as having two separators.
            tempStr = Replace(UxNewStep.Text, ",", ".")
            For i = 1 To Len(tempStr)
                If Mid(tempStr, i, 1) = "." Then
                    commitChar = commitChar + 1
                End If
            Next

            If commitChar > 1 Then
                sLine2 = "Problem with entered step value. The entered value can contain only one dot or comma."
                MessageBox.Show((sLine2), "ERROR", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' The box is rewritten with a dot because both CDbl and DepthStartStep later read this
            ' text.
            UxNewStep.Text = Replace(UxNewStep.Text, ",", ".")

            UxNewStep.Refresh()


            Try
                NewStep = CDbl(UxNewStep.Text.ToString())
            Catch ex As Exception
                MessageBox.Show("Step value is not number")
                Exit Sub
            End Try

            ' The step is negated unless its sign already follows the depth direction. For example,
            ' start 2000, stop 1000 and step 0.5 become -0.5, and the text box shows "-0.5". A
            ' step of 0 stays 0, so the check further down still applies.
            If (HeadInfo1.DepthStop > HeadInfo1.DepthStart And NewStep > 0) Or (HeadInfo1.DepthStop < HeadInfo1.DepthStart And NewStep < 0) Then
            Else
                NewStep = -1.0 * NewStep

                ' DepthStartStep receives the step as text from this box, so the sign change
                ' reaches it only through this assignment.
                UxNewStep.Text = NewStep
                UxNewStep.Refresh()
            End If

            Me.Cursor = Cursors.WaitCursor

            TimerForm.Text = "Change index curve in data section"
            TimerForm.Focus()
            TimerForm.Button1.Visible = False
            TimerForm.Show()
            TimerForm.uxworkingOn.Text = tempFile
            TimerForm.ProgressBar1.Value = 0
            TimerForm.Refresh()

            SupportObj.LasFunctions.PutInLogFile("Change index curve in data section")
            ' The new name comes from the selection handler. A chosen curve with units of "feet"
            ' is passed as "DEPTH.FT", and one with units "NA" is passed as "INDEX.NA".
            tempNewFile = AddIndexCurveToLasFile(tempFile, NewIndexType & "." & NewIndexUnits, NewIndex, NewIndexOldName)
            ' Slot 0 is updated before and after the rename so that it always matches the file's
            ' current path.
            nWellList.ReplaceWell(0, tempNewFile)

            tempFile = tempNewFile
            HeadInfo1 = SupportObj.HeadInfo.GetHeadInfo2(tempFile)

            tempFile2 = SupportObj.LasFunctions.PathWithOutFilrName(tempFile) & SupportObj.LasFunctions.FileName_NoExt(tempFile) & ".las"
            If tempFile2 = tempFile Then
            Else
                Rename(tempFile, tempFile2)
                tempFile = tempFile2
            End If
            nWellList.ReplaceWell(0, tempFile)

            ' A zero step means no resampling, so the file keeps its existing depth values and the
            ' remaining stages are skipped.
            If NewStep = 0 Then
                MessageBox.Show("Done .. no errors found")
                UxExecute.Enabled = False
                TimerForm.Close()
                Me.Cursor = Cursors.Default
                sLine = vbCrLf & TimeOfDay & "    *************************************************End of Change Index Curve Routine"
                SupportObj.LasFunctions.PutInLogFile(sLine)

                Exit Sub
            End If
            'End of Mark 8888888888888888888888888888888888888888888888888888888888888888888888888

            If HeadInfo1.w_version Like "3.*" Then
                TimerForm.Text = "Convert LAS 3.0 to LAS 2.0"
                TimerForm.ProgressBar1.Value = 20
                TimerForm.uxworkingOn.Text = tempFile
                TimerForm.Refresh()

                SupportObj.LasFunctions.PutInLogFile("Convert LAS 3.0 to LAS 2.0")
                sLine = Nothing
                Dim w_desc As String = Nothing

                System.Windows.Forms.Application.DoEvents()
                ' Whatever sLine holds after this call is written to the log if the returned path
                ' marks a failure.
                tempNewFile = RoutineObj.Std1.Las3ToLas2(tempFile, HeadInfo1, sLine, w_desc)
                nWellList.ReplaceWell(0, tempNewFile)

                If tempNewFile Like "*skip*" Then
                    SupportObj.LasFunctions.PutInLogFile(sLine)
                    SupportObj.LasFunctions.SaveFaultyFile(tempFile)
                    MessageBox.Show("Done...Errors were encountered ..See menu item 'View/Events log' for details")
                    UxExecute.Enabled = False
                    TimerForm.Close()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                tempFile = tempNewFile

                TimerForm.Text = "fix exponentials and make non-numbers nulls"
                TimerForm.ProgressBar1.Value = 40

                TimerForm.uxworkingOn.Text = tempFile
                TimerForm.Refresh()
                HeadInfo1 = SupportObj.HeadInfo.GetHeadInfo2(tempFile)

                w_desc = HeadInfo1.w_description

                Dim s() As String = Nothing
                ' The well description is split on commas to give the list passed to
                ' V4_ExtractCurves.
                s = Split(w_desc, ",")
                System.Windows.Forms.Application.DoEvents()
                SupportObj.LasFunctions.PutInLogFile("Convert exponentials to doubles")
                tempNewFile = FrmToolsRoutine.V4_ExtractCurves(tempFile, HeadInfo1, s)
                nWellList.ReplaceWell(0, tempNewFile)

                If tempNewFile Like "*skip*" Then
                    SupportObj.LasFunctions.PutInLogFile(tempNewFile)
                    SupportObj.LasFunctions.SaveFaultyFile(tempFile)
                    TimerForm.Close()

                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                tempFile = tempNewFile


            End If

            TimerForm.Text = "Set new step."
            TimerForm.ProgressBar1.Value = 60

            TimerForm.uxworkingOn.Text = tempFile
            TimerForm.Refresh()

            SupportObj.LasFunctions.PutInLogFile("Set new step")

            ' The header is re-read because the working file may have changed in the LAS 3 branch.
            HeadInfo1 = SupportObj.HeadInfo.GetHeadInfo2(tempFile)
            tempNewFile = RoutineObj.Std1.DepthStartStep(tempFile, HeadInfo1, sLine, False, True, UxNewStep.Text, False, "5", 5)
            nWellList.ReplaceWell(0, tempNewFile)

            If tempNewFile Like "*skip*" Then
                SupportObj.LasFunctions.PutInLogFile(sLine)
                SupportObj.LasFunctions.SaveFaultyFile(tempFile)
                MessageBox.Show("Done...Errors were encountered ..See menu item 'View/Events log' for details")
                UxExecute.Enabled = False
                TimerForm.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            tempFile = tempNewFile

            TimerForm.Text = "Arrange header and data."
            TimerForm.ProgressBar1.Value = 80
            TimerForm.uxworkingOn.Text = tempFile
            TimerForm.Refresh()

            SupportObj.LasFunctions.PutInLogFile("Arrange header")

            ' Final stage; on success, slot 0 is set to its output and the routine ends.
            tempNewFile = ArrangeLasHeader(tempFile)
            nWellList.ReplaceWell(0, tempNewFile)

            If tempNewFile Like "*skip*" Then
                SupportObj.LasFunctions.PutInLogFile(tempNewFile)
                SupportObj.LasFunctions.SaveFaultyFile(tempFile)
                MessageBox.Show("Done...Errors were encountered. See menu item 'View/Events log' for details")
                UxExecute.Enabled = False
                TimerForm.Close()
                Me.Cursor = Cursors.Default
            Else
                nWellList.ReplaceWell(0, tempNewFile)

                TimerForm.Close()

                sLine = vbCrLf & TimeOfDay & "    *************************************************End of Change Index Curve Routine"
                SupportObj.LasFunctions.PutInLogFile(sLine)
                Me.Cursor = Cursors.Default
                MessageBox.Show("Done .. no errors found")
                UxExecute.Enabled = False
            End If

        End If
    End Sub

    Private Sub UxBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UxBrowse.Click

        ' This local list shadows the form's nWellList, so AddWell below does not touch the list
        ' that UxExecute_Click updates.
        Dim nWellList As New SupportObj.WellList()

        With OpenFileDialog1
            .InitialDirectory = "C:\BradeRo\"
            .Title = "Select file"
            .FileName = Nothing

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try
                    Try
                        uxFilePath.Text = OpenFileDialog1.FileName.ToString()
                        Me.Refresh()
                    Catch ex As Exception
                        MessageBox.Show("Error: " & ex.Message)
                    End Try
                Finally
                End Try
            End If

        End With

        ' This runs even when the dialog is cancelled, and reloads whatever path the box holds, if any.
        If uxFilePath.Text = Nothing Then Exit Sub
        nWellList.AddWell(uxFilePath.Text)
        ' Re-reads the file and refills the curve list from scratch, replacing any previous
        ' selection list.
        PopulateList()

    End Sub

    ''' <summary>
    ''' Keeps the two buttons opposite: GroupBox2, which holds the step and index controls, is shown
    ''' only in select mode. Setting the other button's Checked fires its handler, and both handlers
    ''' agree on the final state.
    ''' </summary>
    Private Sub RdBtnSelectIndex_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdBtnSelectIndex.CheckedChanged
        If RdBtnSelectIndex.Checked = True Then
            RdBtnAddIndex.Checked = False
            GroupBox2.Visible = True

        Else
            RdBtnAddIndex.Checked = True
            GroupBox2.Visible = False

        End If
    End Sub

    Private Sub RdBtnAddIndex_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdBtnAddIndex.CheckedChanged
        If RdBtnAddIndex.Checked = True Then

            GroupBox2.Visible = False
        Else
            RdBtnSelectIndex.Checked = True
            GroupBox2.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' The first curve in ~C is the file's existing index, so position 0 is refused. After such a
    ''' refusal, UxNewIndexCurve and the New* fields keep any earlier choice.
    ''' </summary>
    Private Sub UxPossibleCrvs_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UxPossibleCrvs.SelectedIndexChanged
        If UxPossibleCrvs.SelectedIndex = -1 Then
            Exit Sub
        End If

        If UxPossibleCrvs.SelectedIndex = 0 Then
            MessageBox.Show("ERROR ... The index chosen is the same as the existing index.")
            Exit Sub
        End If

        UxNewIndexCurve.Text = UxPossibleCrvs.SelectedItem.ToString()

        NewIndex = UxPossibleCrvs.SelectedIndex
        ' Units are upper-cased before matching, so "ft" and "Ft" both count as depth units.
        NewIndexUnits = SupportObj.LasFunctions.RtOfDot(UxPossibleCrvs.SelectedItem.ToString())
        NewIndexOldName = SupportObj.LasFunctions.LftOfDot(UxPossibleCrvs.SelectedItem.ToString())

        NewIndexUnits = UCase(NewIndexUnits)
        ' Select Case True takes the first test that holds. M, F, FT and FEET give DEPTH, with
        ' FEET shortened to FT, and NA gives INDEX. Any other units, including none, give TIME
        ' with the units kept as they are.
        Select Case True
            Case NewIndexUnits = "M", NewIndexUnits = "F", NewIndexUnits = "FT", NewIndexUnits = "FEET"
                NewIndexType = "DEPTH"
                If NewIndexUnits = "FEET" Then
                    NewIndexUnits = "FT"
                    uxIndexComments.Text = "NOTE: New index curve will be renamed to 'DEPTH.FT'"
                Else
                    uxIndexComments.Text = "NOTE: New index curve will be renamed to 'DEPTH." & NewIndexUnits
                End If
            Case NewIndexUnits = "NA"
                NewIndexType = "INDEX"
                uxIndexComments.Text = "NOTE: Index curve will be renamed to 'INDEX.NA' "

            Case Else
                NewIndexType = "TIME"
                uxIndexComments.Text = "NOTE: The units of the selected index curve does not appear to be a 'DEPTH' nor an 'INDEX'. The index curve with its units is therfore assumed to be 'TIME." & NewIndexUnits
        End Select

    End Sub

    Private Sub UxNote_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UxNote.Click
        MessageBox.Show("IMPORTANT: A depth step other than zero will cause the curves 'DATE' and 'TIME' (if present) to generate invalid numbers (caused by the interpolation process).")
    End Sub

End Class
