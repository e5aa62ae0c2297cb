' Provides a Windows form that runs one of three batch operations over every file in the active
' well list: removing curves from LAS files by mnemonic pattern, renaming curve mnemonics through
' an alias table, or extracting listed curves. The window title selects the mode and is compared
' throughout. Button1_Click checks the input and calls ContMoreTools, which builds the curve list
' from the text boxes and then walks the file list one file at a time. Each file goes through
' ExtractCurves or ChangeLasCurves, which write a temporary LAS copy and return its path or a
' message containing 'skip', then through ArrangeLasHeader and a rename to a .las extension.
' Failed files are renamed in the list with a skipped suffix and saved as faulty, while a timer
' form shows progress and carries the cancel flag.
Imports BradeRo.SupportObj
Imports BradeRo.SupportObj.LasFunctions
Imports BradeRo.RoutineObj
Imports BradeRo.RoutineObj.Std

''' <summary>
''' The window title doubles as the mode switch: Load, Button1_Click, ContMoreTools, ExtractCurves
''' and the help and save handlers compare Me.Text with the exact strings 'Remove curves from LAS
''' files', 'Change curve mnemonics' and 'Extract curves from LAS files', so changing any title
''' string changes which branch runs.
''' </summary>
Public Class frmChangeLasCurveMnm
    ''' <summary>
    ''' Set by the caller before the form is shown; when True and the active list holds exactly one
    ''' file, Load reduces the form to the choice between uxDirect and uxLookUpTbl.
    ''' </summary>
    Public isOneFile As Boolean = False
    ''' <summary>
    ''' Passed on unchanged to MDIForm1.ShowExtractCurves when uxDirect is clicked; nothing else
    ''' here reads it.
    ''' </summary>
    Public tempFile As String = Nothing
    ''' <summary>
    ''' Chooses the extract branch in ContMoreTools, while ExtractCurves decides by the title text,
    ''' so extraction from a table needs both this flag and the 'Extract curves from LAS files'
    ''' title.
    ''' </summary>
    Public isExtract As Boolean = False

    Private Sub ChangeLasCurveMnemonics1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only the file count of a fresh WellList is read here, to detect the single-file case
        ' below.
        Dim preProcessList As New WellList

        ' In remove mode uxTablePath is reused as a free-text box for comma-separated mnemonics,
        ' so the table browsing, help, direct-method and preserve controls are hidden and the
        ' labels are rewritten.
        If Me.Text = "Remove curves from LAS files" Then
            Label1.Text = "This program removes curves from LAS files.  In the text box below, list the curve " & _
                "mnemonics (without the units mnemonics)separated by a comma, that are to be removed from the LAS files. The mnemonics are not case sensitive and wild cards '*' and '?' are recognized." & vbCrLf & _
                "Example 1: 'SP' will delete the curves 'SP.MV', 'sp.mv', and 'sp.'. but not the 'SP1.MV'" & vbCrLf & _
                "Example 2: 'RHOB*' will delete 'RHOB.KG/M3', 'rhob1.gm/cc' but not 'new_RHOB.KG/M3'" & vbCrLf & _
                "Example 3: 'NEUT?' will delete 'NEUT1, 'NEUT2', but not 'NEUT12'"
            uxLookUpTbl.Visible = False
            uxDirect.Visible = False
            uxdirectMethod.Visible = False
            Button3.Visible = False
            uxBrowse.Visible = False
            uxPreserveOriginalCurve.Visible = False
            Label2.Text = "Enter curves mnemonics to be removed, separated by a comma (wild cards '*' and '?' permitted)."
        End If

        Button1.Select()

        ' Single-file case: all table controls are hidden and only uxDirect and uxLookUpTbl stay
        ' visible, and uxLookUpTbl_Click later restores the rest. The condition does not test the
        ' title, so it also applies after the remove-mode block above.
        If isOneFile And preProcessList.GetWellList.Count = 1 Then
            uxDirect.Visible = True
            uxLookUpTbl.Visible = True
            uxPreserveOriginalCurve.Visible = False
            uxTablePath.Visible = False
            Label1.Visible = False
            Label2.Visible = False
            Button1.Visible = False
            uxBrowse.Visible = False
            Button3.Visible = False
            uxScript.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Looks up the target name for a curve mnemonic. Each table entry is a line whose first
    ''' space-separated word is the new mnemonic and whose remaining words are accepted aliases, and
    ''' the comparison is exact and case-sensitive. Example: entry 'GR GAMMA GRC' with mnemonic
    ''' 'GRC' returns 'GR'. The outer loop stops one short of the upper bound because the table
    ''' builders leave an empty slot at the end. Returns Nothing when no alias matches, and
    ''' ChangeLasCurves treats that as leaving the line unchanged.
    ''' </summary>
    Private Function GetNewMnem(ByVal mnemonic As String, ByVal curveConverter() As String) As String
        Dim i As Integer
        Dim j As Integer
        Dim stemp() As String

        For i = 0 To UBound(curveConverter) - 1
            stemp = Split(curveConverter(i), " ")
            ' Index 0 is skipped, so a mnemonic that equals only a target name, with no alias
            ' listing it, is not renamed.
            For j = 1 To UBound(stemp)
                If stemp(j) = mnemonic Then
                    Return Trim(stemp(0))
                End If
            Next
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads an alias table file into curveConverter, one non-blank line per element, with tabs
    ''' turned into spaces and anything after an apostrophe dropped as a comment. The caller must
    ''' pass an array with at least one element, because each line is stored before the array is
    ''' grown. The array always ends with one empty slot, which GetNewMnem's loop bound accounts
    ''' for. Always returns True.
    ''' </summary>
    Private Function GetCurveTable(ByVal tempfilename As String, ByRef curveConverter() As String) As Boolean
        Dim num_file As Integer
        Dim issue As String = Nothing
        Dim stitl As String = Nothing
        Dim sLine As String
        Dim templine As String
        Dim k As Integer
        Dim stemp() As String = Nothing

        num_file = FreeFile()
        FileOpen(num_file, tempfilename, OpenMode.Input)
        k = 0
        Do While Not EOF(num_file)
            sLine = LineInput(num_file)

            sLine = sLine.Replace(vbTab, " ")
            templine = SuperTrim(sLine)

            ' Text after the first apostrophe is a comment; a line that is only a comment or is
            ' blank jumps to L1 and is not stored.
            stemp = Split(templine, "'")
            If Trim(stemp(0)) = Nothing Then
                GoTo L1
            End If
            curveConverter(k) = Trim(stemp(0))

            k = k + 1
            ReDim Preserve curveConverter(k)

L1:
        Loop
        FileClose(num_file)
        Return True
    End Function

    ''' <summary>
    ''' Reads an extraction table file into curvelist, and every word on a non-comment line becomes
    ''' its own entry, so one line may list several mnemonics. Unlike GetCurveTable, the trailing
    ''' empty slot is removed at the end. The caller must pass an array with at least one element.
    ''' </summary>
    Private Function GetTableForExtractCurves(ByVal tempFileName As String, ByRef curvelist() As String) As Boolean
        Dim num_file As Integer
        Dim j As Integer = 0
        Dim issue As String = Nothing
        Dim headerInfo As New HeadInfo.HeadInfo()
        Dim stitl As String = Nothing
        Dim sLine, templine As String
        Dim stemp() As String = Nothing

        num_file = FreeFile()
        FileOpen(num_file, tempFileName, OpenMode.Input)
        j = 0
        Do While Not EOF(num_file)
            sLine = LineInput(num_file)
            sLine = sLine.Replace(vbTab, " ")
            templine = SuperTrim(sLine)

            stemp = Split(templine, "'")
            If Trim(stemp(0)) = Nothing Then
                GoTo L1
            End If

            ' Split with no delimiter splits on spaces; after the trim, each word becomes one
            ' curve name.
            Dim words() As String = Split(Trim(stemp(0)))

            Dim ub As Integer
            For ub = 0 To UBound(words)
                curvelist(j) = words(ub).Trim
                j = j + 1
                ReDim Preserve curvelist(j)
            Next
L1:
        Loop
        ' Drops the empty slot left by the last ReDim, so the array holds exactly j names.
        ReDim Preserve curvelist(j - 1)
        FileClose(num_file)
        Return True
    End Function

    ''' <summary>
    ''' Returns True as soon as any character's code falls outside 32 to 126, the printable ASCII
    ''' range, so tabs, line breaks and accented characters all count. An empty string returns
    ''' False.
    ''' </summary>
    Private Function hasUnprintables(ByVal tempString As String) As Boolean
        Dim i As Integer
        Dim ascval As Integer
        For i = 1 To tempString.Length
            ascval = Asc(Mid$(tempString, i, 1))
            If ascval < 32 Or ascval > 126 Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Checks the form's input and starts the batch run. In remove mode the text box holds mnemonic
    ''' patterns, not a file path.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer
        Dim removeMnem() As String = Nothing
        If Me.Text = "Remove curves from LAS files" Then
            If uxTablePath.Text.Trim() = Nothing Then
                MessageBox.Show("no curve mnemonics entered.", "WARNING", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' Any dot makes the split yield more than one piece, so entries like 'SP.MV' are
            ' refused; patterns must be bare mnemonics because ExtractCurves compares them with
            ' the part left of the dot.
            If UBound(Split(uxTablePath.Text.Trim, ".")) > 0 Then
                MessageBox.Show("No units or dots permitted in list of curve mnemonics to be removed.")
                Exit Sub
            Else
                ' Example: 'SP, RHOB*' becomes {'SP', 'RHOB*'} after the trims.
                removeMnem = Split(uxTablePath.Text.Trim, ",")
                For i = 0 To UBound(removeMnem)
                    removeMnem(i) = Trim(removeMnem(i))
                Next
            End If

            ContMoreTools(removeMnem)  'action for remove...&change curves
            Return

        End If
        ' For change and extract modes either a chosen table path or typed table text is enough,
        ' because ContMoreTools reads the table from uxScript, not from the path. removeMnem is
        ' still Nothing here and those modes ignore it.
        If uxTablePath.Text.Trim() = Nothing And uxScript.Text.Trim() = Nothing Then
            MessageBox.Show("no table selected or no curve mnemonics entered.", "WARNING", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ContMoreTools(removeMnem)  'action for remove...&change curves
    End Sub
    ''' <summary>
    ''' Runs the selected operation over every file in the active list. It first builds the curve
    ''' list for the mode, then loops with GoTo NEXTFILE, using i as the list position; each file's
    ''' list entry is replaced with the path of the processed file or with a skipped marker. Any
    ''' runtime error jumps to L3, which marks the file as faulty and resumes at SkipTheFile, so one
    ''' bad file does not stop the batch. Cancellation on the timer form is checked between steps
    ''' and ends at EndProc.
    ''' </summary>
    Public Sub ContMoreTools(ByVal removeMnem() As String)
        Dim issue As String
        Dim x As Boolean
        Dim timerForm As New frmTimer
        Dim NumFiles As Long
        Dim ProcessList As New DataList
        Dim WasBadLASfile As Boolean = False
        Dim tempText As String
        Dim FList As New WellList
        ' Size 10 is only a starting point; the mode branches below either replace the array or
        ' grow it with ReDim Preserve.
        Dim removeCurve(10) As String  'these are the possible curves to be removed.
        Dim ReplaceCurve(10) As String
        Dim i As Integer
        Dim fname As String
        Dim currentFile As String
        Dim oldfile As String = Nothing

        If Me.Text = "Remove curves from LAS files" Then
            tempText = vbCrLf & TimeOfDay & "    *******************************************************Remove curves from LAS files"
        Else
            If Not isExtract Then
                tempText = vbCrLf & TimeOfDay & "    ************************************************************Changing Curve Mnemonics"
            Else
                tempText = vbCrLf & TimeOfDay & "    ******************************************************Extract Curves from LAS files"
            End If

        End If
        ' The banner line records which mode ran, chosen by the title and by isExtract.
        PutInLogFile(tempText)

        Me.Cursor = Cursors.WaitCursor
        If FList.GetWellList.Count = 0 Then
            MessageBox.Show("No files in active file list!")
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ' From here on, any runtime error goes to L3 inside the Else block, which marks the
            ' current file as skipped and resumes with the next one.
            On Error GoTo L3
            Dim headerinfo As HeadInfo.HeadInfo
            Dim setFlag As Boolean
            Dim WasInError As Boolean = False
            i = 0
            tempText = Nothing
            ' Fixed before the loop; ReplaceWell edits entries in place without changing the list
            ' length, so i stays within 0 to NumFiles - 1.
            NumFiles = FList.GetWellList.Count

            Dim tscripts(), aliases() As String
            If Me.Text = "Remove curves from LAS files" Then

                timerForm.Text = "Removing curve from LAS files"
                timerForm.Button1.Visible = True
                timerForm.cancelProcess = False
                timerForm.Show()

                ' Remove mode passes the patterns from Button1_Click straight to ExtractCurves as
                ' its curve list.
                removeCurve = removeMnem
            Else
                If Not isExtract Then
                    timerForm.Text = "Changing curve mnemonics"
                    timerForm.Button1.Visible = True
                    timerForm.cancelProcess = False
                    timerForm.Show()

                    ' The table is taken from the text box, not from disk, so edits made in
                    ' uxScript are used. This has to happen before the file loop, which overwrites
                    ' uxScript with each file name.
                    tscripts = Split(uxScript.Text, vbCrLf)

                    If tscripts Is Nothing Then
                        MessageBox.Show("The table is empty..please enter valid table data.")
                    End If
                    Dim k As Integer = 0
                    For j = 0 To UBound(tscripts)
                        Dim words() As String
                        ' Each line has its tabs replaced and its apostrophe comment stripped,
                        ' then is stored whole, because GetNewMnem later splits it into target and
                        ' aliases.
                        tscripts(j) = Replace(tscripts(j).Trim, Chr(9), " ")
                        tscripts(j) = SuperTrim(tscripts(j))
                        words = Split(tscripts(j), "'")
                        If Trim(words(0)) = Nothing Then
                            GoTo nextj
                        End If
                        ReplaceCurve(k) = words(0).Trim
                        k = k + 1
                        ' Grows the array after each store, leaving one empty slot at the end,
                        ' which GetNewMnem's loop bound skips.
                        ReDim Preserve ReplaceCurve(k)
nextj:
                    Next
                Else
                    timerForm.Text = "Extracting curves"
                    timerForm.Button1.Visible = True
                    timerForm.cancelProcess = False
                    timerForm.Show()
                    ' Placeholder that the first table word overwrites, since k starts at 0.
                    removeCurve(0) = "-9"
                    ' Commas become spaces so that 'GR, RHOB' and 'GR RHOB' give the same list;
                    ' this also rewrites the text the user sees.
                    uxScript.Text = Replace(uxScript.Text, ",", " ")
                    uxScript.Text = SuperTrim(uxScript.Text)
                    tscripts = Split(uxScript.Text, vbCrLf)

                    If tscripts Is Nothing Then
                        MessageBox.Show("The table is empty..please enter valid table data.")
                    End If

                    Dim k As Integer = 0
                    For j = 0 To UBound(tscripts)
                        Dim words() As String
                        tscripts(j) = Replace(tscripts(j).Trim, Chr(9), " ")
                        tscripts(j) = SuperTrim(tscripts(j))
                        aliases = Split(tscripts(j), "'")
                        If Trim(aliases(0)) = Nothing Then
                            GoTo nextj2
                        End If
                        ' Every word on a non-comment line is a separate curve name to extract.
                        words = Split(aliases(0).Trim)
                        Dim m As Integer
                        For m = 0 To UBound(words)
                            removeCurve(k) = words(m)
                            k = k + 1
                            ReDim Preserve removeCurve(k)
                        Next
nextj2:
                    Next
                    ' Removes the trailing empty slot so that ExtractCurves compares only real
                    ' names.
                    ReDim Preserve removeCurve(k - 1)
                End If
            End If

' Start of the per-file loop: the flags are reset for each file and cancellation is checked before
' any work.
NEXTFILE:
            WasBadLASfile = False
            WasInError = False
            Application.DoEvents()
            If timerForm.cancelProcess = True Then GoTo EndProc

            ' Percent done, counting the current file: with 4 files and i = 0 the bar shows 25,
            ' and the last file gives 100.
            timerForm.ProgressBar1.Value = ((i + 1) / NumFiles) * 100
            timerForm.Refresh()

            setFlag = True
            currentFile = FList.GetWellList()(i).ToString
            ' Shows the current file in uxScript; the table text was already parsed above.
            uxScript.Text = currentFile

            If Trim(currentFile) = Nothing Then
                GoTo SkipTheFile
            End If

            ' Clears read-only and other attributes so the processing steps can write or replace
            ' the file.
            SetAttr(currentFile, FileAttribute.Normal)

            fname = currentFile

            tempText = fname
            PutInLogFile(tempText)

            timerForm.uxworkingOn.Text = tempText
            Application.DoEvents()
            If timerForm.cancelProcess = True Then GoTo EndProc
            ' The header is checked before any rewriting. A header flagged for skipping sends the
            ' file to the faulty set, and its list entry gets a 'file_skipped' suffix.
            headerinfo = HeadInfo.GetHeadInfo2(fname)
            If headerinfo.c_SkipFileFlag = True Then
                FList.ReplaceWell(i, fname & "file_skipped")
                SaveFaultyFile(fname)
                CleanOutTempFile(fname, True)
                GoTo SkipTheFile
            End If
            Application.DoEvents()
            If timerForm.cancelProcess = True Then GoTo EndProc

            If Me.Text = "Remove curves from LAS files" Then
                WasBadLASfile = False
                PutInLogFile("Remove curves from LAS files")
                timerForm.Text = "Remove curves from LAS files"
                Application.DoEvents()
                If timerForm.cancelProcess = True Then
                    GoTo EndProc
                End If
                ' ExtractCurves receives the removal patterns here and, because the title is the
                ' remove title, drops matching curves instead of keeping them. Its result is
                ' stored in the list at once, so in the skip branch the entry read back is the
                ' error message.
                oldfile = ExtractCurves(fname, removeCurve) 'sends to extract curves function
                FList.ReplaceWell(i, oldfile)
                ' Every error string that the processing functions return contains 'skip', so this
                ' pattern is the failure test; under the default Option Compare Binary, Like is
                ' case-sensitive.
                If oldfile Like "*skip*" Then
                    SaveFaultyFile(fname)
                    oldfile = FList.GetWellList(i) & "_file_skipped"
                    FList.ReplaceWell(i, oldfile)
                    GoTo SkipTheFile
                End If
            Else
                If Not isExtract Then
                    PutInLogFile("Change curve mnemonics")
                    Application.DoEvents()

                    If timerForm.cancelProcess = True Then
                        GoTo EndProc
                    End If
                    ' Renames mnemonics using the table lines; the checkbox decides whether each
                    ' renamed line is preceded by a commented copy of the original.
                    oldfile = ChangeLasCurves(fname, ReplaceCurve, uxPreserveOriginalCurve.Checked) 'oldfile = file to be worked on
                    If oldfile Like "*skip*" Then
                        SaveFaultyFile(fname)
                        oldfile = FList.GetWellList(i) & "_file_skipped"
                        FList.ReplaceWell(i, oldfile)
                        GoTo SkipTheFile
                    End If
                    ' The output is copied to the same name with a .las extension and the
                    ' temporary name is deleted. The text is upper-cased, so 'las' in any case
                    ' counts as already correct.
                    If LCase(FileExt(oldfile)).ToUpper <> "LAS" Then
                        Dim newfile As String = System.IO.Path.GetDirectoryName(oldfile) & "\" & System.IO.Path.GetFileNameWithoutExtension(oldfile) & ".las"
                        FileCopy(oldfile, newfile)
                        System.IO.File.Delete(oldfile)
                        oldfile = newfile
                    End If
                    FList.ReplaceWell(i, oldfile)
                ElseIf isExtract Then
                    PutInLogFile("Extract curves")
                    timerForm.Text = "Extract curves"
                    Application.DoEvents()
                    If timerForm.cancelProcess = True Then
                        GoTo EndProc
                    End If

                    ' Extraction mode reaches ExtractCurves with the table words, and it keeps
                    ' only matching curves when the title is the extract title.
                    oldfile = ExtractCurves(fname, removeCurve) 'sends to extract curves function
                    FList.ReplaceWell(i, oldfile)

                    If oldfile Like "*skip*" Then
                        SaveFaultyFile(fname)
                        oldfile = FList.GetWellList(i) & "_file_skipped"
                        FList.ReplaceWell(i, oldfile)
                        GoTo SkipTheFile
                    End If
                End If
            End If

            ' Every successful mode goes on to have the processed file's header rearranged. A
            ' failure here is logged and the file is saved as faulty, but the result still goes
            ' into the list.
            fname = oldfile
            PutInLogFile("arrange LAS header ...")
            oldfile = ArrangeLasHeader(fname)
            FList.ReplaceWell(i, oldfile)
            If oldfile Like "*skip*" Then
                SaveFaultyFile(fname)
                PutInLogFile("Error encountered while rearranging LAS header")
            End If

            ' The same extension fix as after ChangeLasCurves, applied to the ArrangeLasHeader
            ' output, and the list entry is updated to the new name.
            If LCase(FileExt(oldfile)).ToUpper <> "LAS" Then
                Dim newfile As String = System.IO.Path.GetDirectoryName(oldfile) & "\" & System.IO.Path.GetFileNameWithoutExtension(oldfile) & ".las"
                FileCopy(oldfile, newfile)
                System.IO.File.Delete(oldfile)
                oldfile = newfile
                FList.ReplaceWell(i, newfile)
            End If

SkipTheFile:
            ' Reached after success, after a skip, and by Resume from L3; temporary files for the
            ' current entry are cleaned up before moving on.
            CleanUpTempFile(FList.GetWellList(i), True)
            ' Advances until the last index, then falls through into EndProc.
            If i < NumFiles - 1 Then  'NumFiles-1 because arrays start at index 0
                i = i + 1
                Application.DoEvents()
                GoTo nextfile
            Else
' Also the target of every cancellation check, so it handles both normal completion and a cancel.
EndProc:
                Application.DoEvents()

                ' On cancel the list is left as it stands, partly processed, and UpdateWellList is
                ' not called.
                If timerForm.cancelProcess = True Then
                    MessageBox.Show("Process canceled...WARNING!..active file list may have been modified.")
                    PutInLogFile("Processes canceled by user")
                    Me.Cursor = Cursors.Default
                    timerForm.Close()
                    Return
                End If
                tempText = TimeOfDay & "    ...Done!... " & vbCrLf
                PutInLogFile(tempText)
                Me.Cursor = Cursors.Default
                Beep()

                ' Publishes the edited file list once all files are done; a False result only
                ' produces a message.
                If Not UpdateWellList() Then
                    MessageBox.Show("...ERROR!..Problems updating file list")
                End If
                timerForm.Close()
                uxScript.Text = "Done.... See 'View/Log Events' for details"
                tempText = "************************************** end of Curve Processes **************"
                If Not isExtract Then
                    tempText = tempText & vbCrLf & "Files with unrepairable errors have been removed from the input file list and are stored in C:\BradeRo\FaultyFiles." & vbCrLf & _
                        "The names of these files can be found under the menu item 'View/Faulty files' "
                Else
                    tempText = tempText & vbCrLf & "Files with unrepairable errors or files where no curves were extracted have been removed from the input file list and are stored in C:\BradeRo\FaultyFiles." & vbCrLf & _
                        "The names of these files can be found under the menu item 'View/Faulty files' "
                End If
                PutInLogFile(tempText)

                Dim fileBadArray() As String
                ' The final message depends only on whether the faulty-files folder holds any file
                ' at all.
                fileBadArray = System.IO.Directory.GetFiles("C:\BradeRo\FaultyFiles")
                If fileBadArray.Length = 0 Then
                    MessageBox.Show("Done...See 'View/Events log' for details. REMEMBER to save the results if you are done.")
                Else
                    If Not isExtract Then
                        MessageBox.Show("Done...See View/Events log for details. REMEMBER to save the results if you are done.  Files listed in 'View/List of faulty files' could not be handled . ")
                    Else
                        MessageBox.Show("Done...See View/Events log for details. REMEMBER to save the results if you are done.  Files listed in 'View/List of faulty files' could not be handled or are files where no curves were extracted.")
                    End If
                End If

                Me.Cursor = Cursors.Default
                Return

' The error handler sits after the Return, so only On Error reaches it. It marks the entry as
' skipped, and Resume continues at SkipTheFile with error handling still active.
L3:
                uxScript.Text = "Error encountered in :" & fname
                PutInLogFile(" ERROR in above file!    .... File skipped")
                SaveFaultyFile(fname)
                issue = FList.GetWellList(i) & "_file_skipped"
                FList.ReplaceWell(i, issue)
                Resume SkipTheFile
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes a new LAS file that keeps a chosen set of curves and returns its path, or an error
    ''' string containing 'skip'. In extract mode only curves whose mnemonic equals a name in
    ''' curveList, ignoring case, are kept, with the first curve optionally kept as depth. In remove
    ''' mode the first curve is always kept and curves matching any pattern in curveList are
    ''' dropped. The ~C section decides which data columns survive and records them in column() as
    ''' positions within the original row, and the ~A loop copies only those positions.
    ''' </summary>
    Public Function ExtractCurves(ByVal tempfile As String, ByVal curveList() As String) As String
        Dim num_file As Integer
        Dim stempfile, sLine, templine As String
        Dim newfile As String = Nothing
        Dim newline As String = Nothing
        Dim firstPartial As String
        Dim increment As Integer
        Dim index As Integer
        Dim newnum As Integer
        Dim isFirstLine As Boolean = True
        Dim issue As String = Nothing
        Dim GotC As Boolean = False
        Dim bench As String
        Dim gotCurveSection As Boolean = False
        Dim findC As Boolean = False
        Dim Found_Ncurves As Boolean = False
        Dim column(5) As Integer
        Dim curve As String
        Dim coldex As Integer = 0
        Dim gotAllC As Boolean = False
        Dim segment() As String = Nothing
        Dim curvecounter As Integer = 0
        Dim newsegment() As String
        Dim endLine() As String = Nothing
        Dim areNums(1) As String
        Dim npos(1) As Integer
        Dim asnConstantsLine As String = Nothing
        Dim headerinfo As HeadInfo.HeadInfo
        Dim stitl As String = Nothing
        Dim found As Boolean
        Dim templine2, tline3 As String
        Dim qz1, qz2 As String
        Dim wasWrapFile As Boolean = False
        Dim num As Integer

        'define cultureinfo to avoid problems using ',' and '.'
        Dim yCultureInfo As System.Globalization.CultureInfo = _
            System.Globalization.CultureInfo.CreateSpecificCulture("en-US")
        ' Sets the culture for the whole thread, so number handling here and in later calls on
        ' this thread uses '.' as the decimal separator.
        System.Threading.Thread.CurrentThread.CurrentCulture = yCultureInfo

        num_file = FreeFile()
        increment = 1
        index = 0

        'first check if file is wrapped.....if it is wrapped, convert to an unwrapped equivalent
        headerinfo = HeadInfo.GetHeadInfo2(tempfile)
        ' A header problem stops the file before any temporary file is made.
        If headerinfo.c_SkipFileFlag OrElse headerinfo.Time Then
            PutInLogFile("Error in header")
            Return ("Error in header..file skipped")
        End If

        ' Wrapped data rows span several lines, so the column copying below works on an unwrapped
        ' copy. tempfile is switched to that copy, and newfile is passed along and reused by
        ' WrapFile at the end.
        If UCase(headerinfo.Wrap) = "YES" Then
            wasWrapFile = True
            stitl = UnwrapFile(tempfile, headerinfo, newfile)
            If stitl Like "*skip*" Then
                newfile = newfile & "...file skipped"
                PutInLogFile(newfile)
                Return stitl
            End If
            tempfile = stitl
        End If

        FileOpen(num_file, tempfile, OpenMode.Input)

        Do While Not EOF(num_file)
            sLine = LineInput(num_file)    'get the first line
            templine = TrimLine(sLine)     'trim up the line


' Inner loops that have already read a section header jump back here with templine holding it, so
' the header is dispatched without reading a new line.
NEXTLINE:

            ' The first two characters pick the section: ~C holds the curve definitions, ~A the
            ' data, and anything else is copied unchanged.
            bench = Mid(templine, 1, 2)
            Select Case bench

                ' Curve section: state is reset, then each curve line is either kept, meaning
                ' written with its position recorded, or dropped. index counts the curve lines
                ' seen so far and equals the column each curve occupies in a data row; coldex
                ' counts the kept curves.
                Case "~C"   'the C section
                    asnConstantsLine = Nothing
                    GotC = True
                    coldex = 0
                    ReDim areNums(1)
                    ReDim npos(1)
                    index = 0
                    findC = True
                    Do
startC:
                        ' Writes the current line: the ~C header on entry, then each kept curve
                        ' line or plain comment.
                        SaveLineC(stempfile, newnum, newline, sLine)
FindNextLine:
                        If EOF(num_file) Then
                            FileClose(num_file)
                            PutInLogFile("Error...no data section")
                            Return "Error...no data section...file skipped"
                        End If
                        sLine = LineInput(num_file)
                        templine = TrimLine(sLine)
                        If sLine = Nothing Then
                            GoTo FindNextLine
                        End If
                        bench = Mid(templine, 1, 1)

                        ' Lines starting '#1' are annotations written by earlier runs and are
                        ' dropped so they do not pile up; other comment lines fall out of the If
                        ' and are written at startC.
                        If bench = "#" Then
                            If Mid(templine, 2, 1) = "1" Then
                                GoTo FindNextLine
                            End If
                        Else
                            If (bench = "~") Then
                                GoTo NEXTLINE
                            Else
                                If Me.Text = "Extract curves from LAS files" Then

                                    ' With the depth option, the first curve line is kept at
                                    ' column 0 without a name check, and GotC is cleared so later
                                    ' lines go through the table match.
                                    If GotC = True And uxWithDepthColumn.Checked = True Then
                                        GotC = False
                                        column(coldex) = index
                                        coldex = coldex + 1
                                        ReDim Preserve column(coldex + 1)
                                        index = index + 1
                                        templine2 = LftOfColon(sLine.Trim)
                                        asnConstantsLine = asnConstantsLine & LftOfDot(templine2).Trim.PadRight(15) & " "
                                        GoTo startC
                                    End If
                                    issue = templine
                                    templine2 = LftOfColon(sLine.Trim)                 'Left of colon
                                    templine2 = LftOfDot(templine2).Trim     'keep mnemonic only
                                    ' Exact, case-insensitive equality with a table name; the
                                    ' first match keeps the line.
                                    For i = 0 To UBound(curveList)
                                        If templine2.ToLower = curveList(i).ToLower Then
                                            column(coldex) = index
                                            coldex = coldex + 1
                                            ReDim Preserve column(coldex + 1)
                                            index = index + 1
                                            templine2 = LftOfColon(sLine.Trim)
                                            asnConstantsLine = asnConstantsLine & LftOfDot(templine2).Trim.PadRight(15) & " "
                                            GoTo startC
                                        End If
                                    Next
                                    ' No match: the curve's column is counted but not recorded,
                                    ' and its line is not written.
                                    index = index + 1
                                    GoTo FindNextLine

                                End If

                                If Me.Text = "Remove curves from LAS files" Then
                                    ' In remove mode the first curve, the index, is always kept
                                    ' but not added to column(), because the data loop writes
                                    ' field 0 separately.
                                    If GotC = True Then
                                        GotC = False
                                        index = index + 1
                                        templine2 = LftOfColon(sLine.Trim)             'left of colon
                                        asnConstantsLine = asnConstantsLine & LftOfDot(templine2).Trim.PadRight(15) & " "
                                    Else
                                        issue = templine
                                        templine2 = LftOfColon(sLine.Trim)                 'Left of colon
                                        templine2 = LftOfDot(templine2).Trim     'keep mnemonic only
                                        For i = 0 To UBound(curveList)
                                            ' Like gives '*' and '?' their wildcard meaning, and
                                            ' also '#' and brackets. Both sides are lower-cased so
                                            ' case is ignored, and a match drops the curve.
                                            If templine2.ToLower Like curveList(i).ToLower Then
                                                index = index + 1
                                                GoTo FindNextLine
                                            End If
                                        Next
                                        ' Example: curves DEPT, GR, SP, RHOB with pattern 'SP'
                                        ' give column {1, 3} and coldex 2, since SP at position 2
                                        ' is dropped.
                                        column(coldex) = index
                                        coldex = coldex + 1
                                        ReDim Preserve column(coldex + 1)
                                        index = index + 1
                                        templine2 = LftOfColon(sLine.Trim)
                                        asnConstantsLine = asnConstantsLine & LftOfDot(templine2).Trim.PadRight(15) & " "
                                    End If
                                    GoTo startC
                                End If
                                ' Reached only when the title matches neither mode; the rest of
                                ' the curve section is then not processed.
                                Exit Do

                            End If
                        End If
                    Loop

                Case "~A"
                    If Me.Text = "Extract curves from LAS files" Then
                        ' With the depth option the depth column counts in coldex, so coldex = 1
                        ' means nothing but depth was found.
                        If coldex < 1 OrElse (coldex = 1 And uxWithDepthColumn.Checked = True) Then
                            FileClose(num_file)
                            PutInLogFile("Error..no curves extracted or only index curve (first curve) extracted...file skipped")
                            Return ("Error..no curves extracted..file skipped")
                        End If
                    ElseIf Me.Text = "Remove curves from LAS files" Then
                        If coldex < 1 Then
                            FileClose(num_file)
                            PutInLogFile("Error..resulting file contains no curves...file skipped")
                            Return ("Error..resulting file contains no curves...file skipped")
                        End If
                    End If

                    ' A wrapped file gets one combined '#1' line; otherwise two comment lines list
                    ' the kept mnemonics before the ~A header.
                    If wasWrapFile Then
                        SaveLineC(stempfile, newnum, newline, "#1 extracted curves: " & asnConstantsLine)
                        SaveLineC(stempfile, newnum, newline, "~A")
                    Else
                        SaveLineC(stempfile, newnum, newline, "#1  .... extracted curves")
                        SaveLineC(stempfile, newnum, newline, "#1 " & asnConstantsLine)
                        SaveLineC(stempfile, newnum, newline, "~A")
                    End If

                    If Me.Text = "Extract curves from LAS files" Then
                        Do While Not EOF(num_file)
                            sLine = LineInput(num_file) 'get the next line
                            templine = TrimLine(sLine) 'trim leading and trailing spaces

                            ' Splitting the trimmed row on spaces gives the field list, in which
                            ' field 0 is the index value.
                            segment = Split(templine)

                            If uxWithDepthColumn.Checked = True Then
                                sLine = segment(0).PadRight(15) & " "
                            Else
                                sLine = " "
                            End If

                            ' Field 0 is never matched against column(), and is written above only
                            ' when the depth option is on. Values are right-aligned in
                            ' 15-character fields, in their original order.
                            For i = 1 To UBound(segment)
                                For j = 0 To coldex - 1

                                    If i = column(j) Then
                                        sLine = sLine & segment(i).PadLeft(15) & " "
                                        Exit For

                                    End If
                                Next
                            Next
                            SaveLineC(stempfile, newnum, newline, sLine)
                        Loop
                    Else
                        'remove curves....just dispose of columns in the list of columns.
                        Do Until EOF(num_file)
                            sLine = LineInput(num_file) 'get the next line
                            templine = TrimLine(sLine) 'trim leading and trailing spaces

                            segment = Split(templine)
                            ' Example: row '100 50 -20 2.3' with column {1, 3} becomes 100, 50 and
                            ' 2.3, each in a 15-character field.
                            sLine = segment(0).PadRight(15) & " "
                            For i = 1 To UBound(segment)

                                For j = 0 To coldex - 1


                                    If i = column(j) Then
                                        sLine = sLine & segment(i).PadLeft(15) & " "
                                        Exit For

                                    End If
                                Next
                            Next
                            SaveLineC(stempfile, newnum, newline, sLine)
                        Loop
                    End If
                    If Me.Text = "Remove curves from LAS files" Then
                        ' In remove mode the count includes the always-kept index curve.
                        headerinfo.NumCurves = coldex + 1
                    Else
                        headerinfo.NumCurves = coldex
                    End If

                    ' Leaves the main read loop once the data section has been copied, so nothing
                    ' after ~A is dispatched.
                    Exit Do

                Case Else
                    'nothing yet....looking for C section
                    If isFirstLine Then
                        isFirstLine = False
                        num = FreeFile()
                        stempfile = CreateTempNewFile(tempfile)

                        FileOpen(num, stempfile, OpenMode.Output)
                        PrintLine(num, sLine)
                        FileClose(num)

                        newline = Nothing
                        firstPartial = Nothing
                        newnum = 0
                    Else
                        SaveLineC(stempfile, newnum, newline, sLine)
                    End If

                    ' Copies lines until the next section header, which is handed to NEXTLINE;
                    ' blank lines are dropped, and end of file goes to EndOfData.
                    Do
NEXTLINE2:
                        If Not EOF(num_file) Then
                            sLine = LineInput(num_file)
                        Else
                            GoTo EndOfData
                        End If
                        templine = TrimLine(sLine)

                        If templine = Nothing Then GoTo NEXTLINE2
                        bench = Mid(templine, 1, 1)
                        If (bench = "~") Then
                            GoTo NEXTLINE
                        Else
                            SaveLineC(stempfile, newnum, newline, sLine)
                        End If
                    Loop

            End Select
            ' Reached when a case ends without jumping, for example when the ~C loop exits in an
            ' unmatched mode.
            If isFirstLine Then
                num = FreeFile()
                stempfile = CreateTempNewFile(tempfile)

                FileOpen(num, stempfile, OpenMode.Output)
                PrintLine(num, sLine)
                FileClose(num)

                isFirstLine = False
                newline = Nothing
                firstPartial = Nothing
                newnum = 0
            Else
                SaveLineC(stempfile, newnum, newline, sLine)
            End If
        Loop
EndOfData:
        ' Final call that flushes the state built up by SaveLineC.
        SaveLine2C(stempfile, newnum, newline)
        FileClose(num_file)
        ' findC is set only on reaching a ~C line, so a file without one is reported as having no
        ' curves.
        If Not findC Then
            PutInLogFile("Error...no curves")
            Return "Error...no curves...file skipped"
        End If

        tempfile = stempfile

        ' WrapFile gets the header read before unwrapping, whose NumCurves was updated in the ~A
        ' case.
        If wasWrapFile Then
            stempfile = WrapFile(tempfile, headerinfo, newfile)
        End If
        If stempfile Like "*skip*" Then
            PutInLogFile("Error...problems wrapping Las file ... file skipped")
            stempfile = "Error...problems wrapping Las file ... file skipped"
        ElseIf FileExt(tempfile).ToUpper <> "LAS" Then
            Dim destFile As String = PathWithOutFilrName(stempfile) & FileName_NoExt(stempfile) & ".las"
            If System.IO.File.Exists(destFile) Then
                Kill(destFile)
            End If
            Rename(stempfile, destFile)
            stempfile = destFile
        End If
        Return stempfile
    End Function

    ''' <summary>
    ''' Renames curve mnemonics in one LAS file and returns the new file's path, or an error string
    ''' containing 'skip'. Each curve line's mnemonic is looked up through GetNewMnem, and a found
    ''' target replaces the text left of the first dot. A target already used in this file is not
    ''' applied again, so no two curves get the same new name. Data rows after ~A are rewritten as
    ''' left-aligned 15-character fields.
    ''' </summary>
    Private Function ChangeLasCurves(ByVal lasFile As String, ByVal curveConverter() As String, ByVal PresrvOrigCurveName As Boolean) As String
        Dim num_file As Integer
        Dim stempfile, sLine, templine As String
        Dim newfile As String = Nothing
        Dim newline As String = Nothing
        Dim firstPartial As String
        Dim newmnem As String
        Dim increment As Integer
        Dim newnum As Integer
        Dim isFirstLine As Boolean = True
        Dim issue As String
        Dim GotC As Boolean = False
        Dim bench As String
        Dim gotCurveSection As Boolean = False
        Dim isZip As Boolean = False
        Dim headerinfo As HeadInfo.HeadInfo
        Dim stitl As String = Nothing
        Dim topLine As String = Nothing
        Dim qz1, stemp, partialstem, wellid As String
        Dim newfile2 As String
        Dim found As Boolean
        Dim WasWrapFile As Boolean = False
        Dim temp() As String = Nothing

        'check if file is wrapped
        headerinfo = HeadInfo.GetHeadInfo2(lasFile)
        If headerinfo.c_SkipFileFlag OrElse headerinfo.Time Then
            PutInLogFile("Error in header")
            Return ("Error in header..file skipped")
        End If
        ' Wrapped files are not unwrapped here; the flag only controls whether a '#1' list of
        ' mnemonics is written before ~A.
        If UCase(headerinfo.Wrap) = "YES" Then WasWrapFile = True

        'create new temp file.
        newfile = CreateTempNewFile(lasFile)

        'open tempfile to change curve names, because it will always exist
        num_file = FreeFile()
        FileOpen(num_file, lasFile, OpenMode.Input)
        Dim index As Integer = 1
        increment = 0
        Do While Not EOF(num_file)
NEXTLINE:
            sLine = LineInput(num_file)    'get the first line
            templine = TrimLine(sLine)     'trim up the line
            partialstem = Mid(templine, 1, 2)
            Select Case partialstem.ToUpper
                Case "~C"   'the C section
                    ' The ~C header is copied, then NEXTLINE2 walks the curve lines.
                    SaveLineC(newfile, newnum, newline, sLine)
                    GotC = True

NEXTLINE2:
                    sLine = LineInput(num_file)
                    templine = TrimLine(sLine)     'trim up the line

                    If sLine = Nothing Then
                        GoTo NEXTLINE2
                    End If

                    index = 1
                    partialstem = Mid(templine, index, 1)
                    If partialstem = "#" Then
                        ' '#1' annotation lines from earlier runs are dropped; other comment lines
                        ' are kept.
                        If Mid(templine, 2, 1) Like "1" Then
                            GoTo NEXTLINE2
                        Else
                            SaveLineC(newfile, newnum, newline, sLine)
                            GoTo NEXTLINE2
                        End If

                    Else
                        ' The next section header is written unchanged and control goes back to
                        ' NEXTLINE, which reads the following line, so this header is not itself
                        ' dispatched by the Select.
                        If partialstem = "~" Then
                            SaveLineC(newfile, newnum, newline, sLine)
                            GoTo NEXTLINE
                        Else
                            templine = LftOfColon(templine) 'templine will now contain what is left of the colon
                            qz1 = LftOfDot(templine)  'this is the mnemonic
                            qz1 = Trim(qz1)
                            stemp = qz1

                            qz1 = GetNewMnem(qz1, curveConverter)
                            ' Not in the table: the line is written unchanged and its original
                            ' mnemonic goes into the '#1' summary.
                            If qz1 = ("") OrElse qz1 Is Nothing Then
NXTLINE:
                                SaveLineC(newfile, newnum, newline, sLine)
                                topLine = topLine & stemp.PadRight(15) & " "
                                GoTo NEXTLINE2
                            Else
                                ' temp holds the target names already used in this file. On first
                                ' use it is sized 1 and the name goes in slot 1; each new name
                                ' then fills the last slot and adds an empty one. Example: with
                                ' table 'GR GAMMA GRC' and curves GAMMA then GRC, GAMMA becomes GR
                                ' and GRC is left as GRC.
                                If temp Is Nothing Then
                                    ReDim temp(1)
                                Else
                                    Dim k As Integer
                                    For k = 0 To UBound(temp)
                                        If temp(k) = qz1 Then
                                            GoTo NXTLINE
                                        End If
                                    Next
                                End If
                                temp(UBound(temp)) = qz1
                                ReDim Preserve temp(UBound(temp) + 1)

                                If PresrvOrigCurveName Then
                                    SaveLineC(newfile, newnum, newline, "# " & sLine)   'comment the original line
                                End If
                                ' Everything right of the first dot is kept, so units, value and
                                ' description survive and only the mnemonic changes.
                                sLine = qz1 & "." & RtOfDot(sLine)
                                SaveLineC(newfile, newnum, newline, sLine)
                                topLine = topLine & qz1.PadRight(15) & " "
                                GoTo NEXTLINE2
                            End If

                        End If
                    End If

                ' gotCurveSection turns on data-row reformatting for all later lines.
                Case "~A"  'is in a the '~A line' as opposed to the word 'CURVE'
                    gotCurveSection = True
                    If WasWrapFile Then
                        sLine = "~A"
                        SaveLineC(newfile, newnum, newline, sLine)
                        GoTo NEXTLINE
                    End If
                    ' Writes a summary of the final mnemonics, in curve order, just before the
                    ' data header; the original ~A line is replaced by a bare '~A'.
                    sLine = "#1 " & topLine
                    SaveLineC(newfile, newnum, newline, sLine)
                    sLine = "~A"
                    SaveLineC(newfile, newnum, newline, sLine)
                    GoTo NEXTLINE  'we can jump since no more processing needed for this line

                Case Else
                    ' The first line of the file starts the output with a direct write; every
                    ' later line goes through SaveLineC.
                    If isFirstLine Then
                        index = FreeFile()
                        FileOpen(index, newfile, OpenMode.Output)
                        PrintLine(index, sLine)
                        FileClose(index)

                        isFirstLine = False
                        newline = Nothing
                        newnum = 0
                    Else
                        If gotCurveSection Then
                            ' Data rows are split on spaces and each field is left-aligned in 15
                            ' characters.
                            sLine = TrimLine(sLine)
                            Dim segment() As String = Split(sLine)
                            sLine = Nothing
                            For i = 0 To UBound(segment)
                                sLine = sLine & segment(i).PadRight(15) & " "
                            Next
                        End If

                        SaveLineC(newfile, newnum, newline, sLine)
                    End If
            End Select
        Loop

        ' Flushes what SaveLineC has built up before the input file is closed.
        SaveLine2C(newfile, newnum, newline)
        FileClose(num_file)

        ' GotC is set only on meeting a ~C line, so a file with no curve section fails.
        If Not GotC Then
            PutInLogFile("Error ...curve section not reached or empty")
            Return "Error ...curve section not reached or empty...file skipped"
        End If
        Return newfile
    End Function

    ''' <summary>
    ''' Opens a help form with the example table for the current mode. strFile is set after Show,
    ''' and redo is called once it is set.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim instance As frmHelp = Nothing
        If instance Is Nothing OrElse instance.IsDisposed Then
            instance = New frmHelp
        End If
        instance.Show()
        instance.Panel2.Visible = False
        instance.ListBox1.Visible = False
        instance.TextBox1.Visible = True

        If Me.Text = "Change curve mnemonics" Then
            instance.Text = "Example table to change curves mnemonics in LAS files"
            instance.strFile = "C:\BradeRo\Help\tblCurveAlias.txt"
        End If
        If Me.Text = "Extract curves from LAS files" Then
            instance.Text = "Example table to extract curves from LAS files"
            instance.strFile = "C:\BradeRo\Help\tblExtractCurves.txt"
        End If
        instance.BringToFront()
        instance.redo()

    End Sub


    ''' <summary>
    ''' Switches the form into table-driven extraction: it restores the controls hidden for the
    ''' single-file case and sets the title that ExtractCurves checks.
    ''' </summary>
    Private Sub uxLookUpTbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxLookUpTbl.Click
        uxDirect.Visible = False
        uxLookUpTbl.Visible = False
        uxPreserveOriginalCurve.Visible = True
        uxTablePath.Visible = True
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        uxSaveFile.Visible = True
        Button1.Visible = True
        uxBrowse.Visible = True
        Button3.Visible = True
        uxScript.Visible = True
        ' This title change is what makes ExtractCurves keep curves rather than remove them.
        Me.Text = "Extract curves from LAS files"
        uxWithDepthColumn.Visible = False
        Label1.Text = "This program extracts curves from LAS files through the use of a look-up table. 'C:\BradeRo\tblExtractCurves.txt' is an example file." & vbCrLf & vbCrLf & _
            "step 1: Select desired lookup table (modify table in advance as desired)" & vbCrLf & _
            "step 2: Click 'continue' button" & vbCrLf & _
            " ... see example lookup table for required format...." & vbCrLf & _
            "... NOTE: program is case sensitive."
        uxPreserveOriginalCurve.Visible = False
        uxdirectMethod.Visible = True

    End Sub

    ''' <summary>
    ''' Hands tempFile to the main window's other extraction path and closes this form.
    ''' </summary>
    Private Sub uxDirect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxDirect.Click
        MDIForm1.ShowExtractCurves(tempFile)
        Me.Close()
    End Sub

    Private Sub uxdirectMethod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxdirectMethod.Click
        ' Process.Start hands the address to the operating system's default handler.
        Dim videoLink As String = "https://www.youtube.com/watch?v=UdOvvQlHaMQ"
        System.Diagnostics.Process.Start(videoLink)
    End Sub

    ''' <summary>
    ''' Saves uxScript's text as a table file. When a table path is set, the dialog starts in its
    ''' folder: 'D:\t\tbl.txt' splits into 'tbl.txt' as the name and 'D:\t\' as the folder. Without
    ''' a path, a default name is chosen by mode.
    ''' </summary>
    Private Sub uxSaveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxSaveFile.Click

        Dim SaveFileDialog1 As New SaveFileDialog
        Dim myStream As System.IO.Stream
        Dim sname As String = Nothing
        Dim sFilesTheDirectory As String = Nothing


        'Get directory of existing curve alias table
        uxTablePath.Text = Trim(uxTablePath.Text)
        If Not uxTablePath.Text = Nothing Then
            Dim words() As String = Split(uxTablePath.Text, "\")
            sname = words(UBound(words))
            For i = 0 To UBound(words) - 1
                sFilesTheDirectory = sFilesTheDirectory & words(i) & "\"
            Next
            SaveFileDialog1.InitialDirectory = sFilesTheDirectory
        Else
            Select Case Me.Text
                Case "Change curve mnemonics"
                    sname = "tblCurveAlias.txt"
                Case "Extract curves from LAS files"
                    sname = "tblExtractCurves.txt"
            End Select
            SaveFileDialog1.InitialDirectory = "C:\BradeRo\"
        End If

        SaveFileDialog1.Filter = "Text file|*.txt|All files(*.*)|*.*"
        SaveFileDialog1.Title = "Save curve alias table"

        If uxScript.Text = Nothing Then
            MessageBox.Show("ERROR! ... No text to save.")
            Exit Sub
        End If

        SaveFileDialog1.FileName = sname
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            myStream = SaveFileDialog1.OpenFile()
            ' Closing the writer also closes the dialog's stream; the check after it then closes
            ' the stream only if it is set.
            Using sw As New System.IO.StreamWriter(myStream)
                sw.Write(uxScript.Text)
                sw.Close()
            End Using
            If (Not (myStream) Is Nothing) Then
                myStream.Close()
            End If
        End If


    End Sub

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads a .txt table into uxScript for editing, and the path stays in uxTablePath.
    ''' </summary>
    Private Sub uxBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxBrowse.Click
        Dim s As String
        Dim myStream As System.IO.Stream
        With OpenFileDialog1
            .InitialDirectory = "C:\BradeRo\"
            .Title = "Select file"
            .FileName = Nothing

            If .ShowDialog() = DialogResult.OK Then

                Try
                    uxTablePath.Text = OpenFileDialog1.FileName.ToString
                    ' Only a 'txt' extension is accepted, in any case.
                    If FileExt(uxTablePath.Text).ToLower = "txt" Then

                    Else
                        MessageBox.Show("NOTE: Name of lookup table must have a 'txt' extension.")
                        Exit Sub
                    End If

                    Using sr As New System.IO.StreamReader(uxTablePath.Text)
                        s = sr.ReadToEnd
                    End Using

                    ' Normalises line endings: CRLF is first reduced to LF, then every LF becomes
                    ' CRLF, so mixed files end up with CRLF only and nothing is doubled.
                    ' ContMoreTools splits the table on CRLF, so without this an LF-only file
                    ' would be read as one line.
                    s = Replace(s, vbCrLf, vbLf)
                    s = Replace(s, vbLf, vbCrLf)

                    uxScript.Text = s
                    uxScript.Refresh()
                Catch Ex As Exception
                    MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message)
                Finally

                End Try
            End If
        End With
    End Sub

End Class
