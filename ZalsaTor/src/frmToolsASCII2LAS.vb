' Converts each file in the active well list from a plain text table into a LAS 2.0 file. The
' table starts with up to three header rows (start/stop/step, curve mnemonics, curve units), in an
' order chosen on the form. The Continue click validates the form and runs cont1, a single
' GoTo-driven loop over the list. For each file it scans the text, writes the ~VERSION, ~WELL,
' ~CURVE and ~A sections, and rewrites every data row, then passes the result to depth-step
' checking and header arrangement, replacing the list entry with each new path. A failing file has
' its entry suffixed "_file_skipped" and is passed to SaveFaultyFile while the loop moves on.
' Cancel raises a flag that the loop polls after Application.DoEvents; in per-file header mode the
' loop returns before each later file, and the next Continue resumes at the saved index II.
Imports System.ComponentModel.ComponentResourceManager
Imports BradeRo.SupportObj
Friend Class frmToolsASCII2LAS
	Inherits System.Windows.Forms.Form
	
	Dim MessageBoard As String

    ''' <summary>
    ''' Set by ScanFirstLine when the first non-blank line of a file holds unprintable characters;
    ''' cont1 clears it for each file and skips the file when it is set.
    ''' </summary>
    Dim Terminate As Boolean
	''' <summary>
	''' Short-lived thread started by the Cancel button only to raise cancelProcess.
	''' </summary>
	Dim thread2 As Threading.Thread

	''' <summary>
	''' Polled by cont1 after each Application.DoEvents; reset to False at Cancelpro1 so a later run
	''' starts uncancelled.
	''' </summary>
	Dim cancelProcess As Boolean = False
    ''' <summary>
    ''' Filled from the LAS file picked with the browse button, passed to the unprintable scan, and
    ''' reloaded from each converted file before the depth-step check.
    ''' </summary>
    Dim HeadInfo1 As HeadInfo.HeadInfo
    ''' <summary>
    ''' Source of the company, location and identifier lines of the ~WELL section when the header
    ''' does not come from the file name; loaded once for the apply-to-all option and again for each
    ''' file at b1.
    ''' </summary>
    Dim HeadInfo2 As HeadInfo.HeadInfo

    ''' <summary>
    ''' Active file list; each entry is replaced in place by the path of each stage's output, or by
    ''' that path with "_file_skipped" appended.
    ''' </summary>
    Dim nWellList As New WellList

    ''' <summary>
    ''' True when the per-file header option was chosen; makes the loop pause before each file after
    ''' the first.
    ''' </summary>
    Dim leapDown As Boolean = False
    ''' <summary>
    ''' Index of the file being converted; kept between Continue clicks so a paused run resumes at
    ''' the same entry, and any value above zero sends cont1 straight to b1.
    ''' </summary>
    Dim II As Long
    ''' <summary>
    ''' List entry as it stood when the file was started; supplies the well name when the UWI box is
    ''' unchecked.
    ''' </summary>
    Dim activeFile As String
    ''' <summary>
    ''' Path of the latest working copy; each stage reads it, and it is what SaveFaultyFile receives
    ''' on failure.
    ''' </summary>
    Dim tempFile As String

    ''' <summary>
    ''' First-file marker for the per-file header option: the first file turns it on and runs, every
    ''' later file finds it on and pauses.
    ''' </summary>
    Dim getInput As Boolean = False
    ''' <summary>
    ''' Snapshot of the list size at the start of a run; bounds the loop at skip2.
    ''' </summary>
    Dim wellListCount As Long

    ''' <summary>
    ''' Null value text from the form, written to the NULL header line and used by EqSpace for
    ''' unparseable E-tokens.
    ''' </summary>
    Dim nullValue As String = Nothing

	''' <summary>
	''' Only closes the form; a running conversion is stopped through ucCancel instead.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Validates the form, then runs or resumes cont1; tempVal is only used to prove the null value
	''' parses as a number.
	''' </summary>
	Private Sub cmdContinue_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdContinue.Click
		Dim tempVal As Double
        Dim Excep As Exception
        ' Hidden for the run and shown again by cont1 when it is cancelled or reaches the end of
        ' the list.
        GroupBox2.Visible = False
        lbl1.Visible = False
        ' Comparing a string with Nothing treats Nothing as an empty string, so an empty or
        ' all-space box fails here; the file-name option needs no header file.
        If uxRadUseFileName.Checked = False And uxHeaderSource.Text.Trim = Nothing Then

            MessageBox.Show("... The button 'Use header info from LAS file ..' was selected but no LAS file is specified.", "Error")
            Exit Sub
        End If

        If (txtNullValue.Text.Trim = Nothing) Then
            MessageBox.Show("Please enter a null value in the box provided.")
            Exit Sub
        End If

        Try
            ' CDbl accepts text such as "-999.25"; non-numeric text throws and lands in the Catch
            ' below.
            tempVal = CDbl(txtNullValue.Text.Trim)
        Catch Excep
            MessageBox.Show("Error: The null value entered is not a recognized number.")
            Exit Sub
        End Try

        ' The conversion runs on the UI thread; its Application.DoEvents calls let the
        ' Stop/Cancel button still be clicked.
        cont1()

    End Sub


    ''' <summary>
    ''' Converts the list from index II onward. Labels carry the flow: 301 starts a file, b1 loads
    ''' the header and scans, nextline reads the header rows, leapout writes the LAS header, doagain
    ''' copies the data rows, and skip1/skip2 advance II. Errors before the input file is opened go
    ''' to err_handler, later ones to err_handler1; both mark the entry skipped and resume at skip2.
    ''' It returns early only on validation failure, on cancel, or in per-file header mode to wait
    ''' for a new header file.
    ''' </summary>
    Private Sub cont1()


        ' Hold the unit and mnemonic tokens of the header rows; a row of 252 or more tokens
        ' reaches index 251 and skips the file.
        Dim inputCurveString(251) As String
        Dim outputCurveString(251) As String
        Dim Flength As Integer
        ' Index of the last mnemonic token, i.e. the number of curves after the depth column.
        Dim nCurves As Short
        Dim idx As Short
        Dim messageText As String


        Dim newFile As String
        Dim logFile As String
        Dim ar() As String

        Dim forStartDep As Double
        Dim forStopDep As Double
        Dim forStepVal As Double

        Dim wellstring As String
        Dim kk As Integer
        Dim ff As Boolean
        ' True when no row is assigned to mnemonics ("0"); then the header is two rows and the
        ' third non-blank line is already data.
        Dim awayFromLog As Boolean


        Dim tempString As String

        Dim templine As String

        Dim mesg As String
        Dim theentirefilecontents As String = Nothing
        Dim unwrappedFile As String = Nothing

        Dim il As String
        Dim mm As Integer

        Cursor = Cursors.WaitCursor
        On Error GoTo err_handler
        ' A non-zero II means a run paused in per-file header mode; the per-file state is reset as
        ' at 301 and control jumps past the pause, reusing activeFile and tempFile from the paused
        ' entry.
        If II > 0 Then
            ff = True
            forStartDep = 0
            forStopDep = 0
            forStepVal = 0
            kk = 0
            theentirefilecontents = Nothing
            mm = 0
            Terminate = False
            GoTo b1
        Else

            wellListCount = nWellList.GetWellList.Count

            logFile = vbCrLf & Today & " " & TimeOfDay & " " & "********************************** Converting text to LAS files"
            LasFunctions.PutInLogFile((logFile))


            If nWellList.GetWellList.Count = 0 Then
                MessageBox.Show("No files in active file list!")
                Exit Sub
            End If

            Cursor = Cursors.WaitCursor

            awayFromLog = False

            ' Each header role must name a different row; for example units and start/stop/step
            ' both on row 2 is refused.
            If uxCurveUnits.Text = uxStartStopStep.Text Or uxCurveUnits.Text = uxCurveMnem.Text Then
                newFile = "error: inputs refer to a common line"
                Beep()
                MessageBox.Show(newFile)
                Cursor = Cursors.Default
                Exit Sub
            End If

            If uxStartStopStep.Text = uxCurveMnem.Text Then
                newFile = "error: inputs refer to a common line"
                Beep()
                MessageBox.Show(newFile)
                Cursor = Cursors.Default
                Exit Sub
            End If

            ' "0" means no row for that role; only the mnemonic row may be left out, which sets
            ' awayFromLog.
            If uxCurveUnits.Text = "0" Or uxStartStopStep.Text = "0" Then
                newFile = "error: On the form, please identify the order of first three lines."
                Cursor = Cursors.Default
                MessageBox.Show(newFile)
                Exit Sub
            End If

            If uxCurveMnem.Text = "0" Then
                awayFromLog = True
            End If

            nullValue = Trim(txtNullValue.Text)
        End If

        ' Apply-to-all loads the header here to reject a bad source before any file is touched; b1
        ' loads it again for each file.
        If uxRadApplyToAll.Checked Then
            HeadInfo2 = HeadInfo.GetHeadInfo2(uxHeaderSource.Text.Trim)
            If HeadInfo2.c_SkipFileFlag Then
                logFile = " Error: Problem getting header info from LAS file..." & vbCrLf
                LasFunctions.PutInLogFile((logFile))
                MessageBox.Show(" Error: Problem getting header info from LAS file...")
                Cursor = Cursors.Default
                Exit Sub
            End If
        Else
            If uxRadApplytoThis.Checked Then
                leapDown = True
                getInput = False
            End If

        End If

        ' A fresh run always starts at the first entry.
        II = 0

301:

        ' Per-file state; ff makes the first header line create the output file, and kk counts
        ' header lines.
        ff = True
        forStartDep = 0
        forStopDep = 0
        forStepVal = 0
        kk = 0
        theentirefilecontents = Nothing
        mm = 0
        Terminate = False

        activeFile = nWellList.GetWellList(II)
        ' An empty entry ends the run as if the list were finished.
        If activeFile = Nothing Then
            GoTo EndOfFile
        Else
            ' Clears file attributes such as read-only so later stages can rewrite the file.
            SetAttr(activeFile, vbNormal)

            tempFile = activeFile
            uxPresentFileName.Text = tempFile
            uxPresentFileName.Refresh()

            ' In per-file mode the first file runs with the header already chosen; each later file
            ' stops here, asks for a new header file and returns, and the next Continue resumes
            ' with II unchanged.
            If leapDown Then
                If uxRadApplytoThis.Checked Then
                    If getInput = False Then
                        getInput = True
                    Else
                        uxInstructions.Text = "Instructions: " & vbCrLf & _
                        "4) Pick a different header option or  use the 'browse' button to enter the LAS file with desired header for the input file specified above." & vbCrLf & _
                        "5) Click the 'Continue' button to proceed."

                        uxHeaderSource.ForeColor = Color.Red
                        uxHeaderSource.Refresh()

                        Cursor = Cursors.Default
                        Exit Sub


                    End If

                Else
                    'User wants to look at each LAS input file being processed

                End If
            End If
        End If

b1:

        ' The header source is read again for each file, so a header file changed between pauses
        ' takes effect.
        If uxRadUseFileName.Checked = False Then
            HeadInfo2 = HeadInfo.GetHeadInfo2(uxHeaderSource.Text.Trim)
            If HeadInfo2.c_SkipFileFlag Then
                logFile = " Error: Problem getting header info from file...file skipped" & vbCrLf
                LasFunctions.PutInLogFile((logFile))
                nWellList.ReplaceWell(II, nWellList.GetWellList(II) & "_file_skipped")

                LasFunctions.SaveFaultyFile(tempFile)
                GoTo skip2
            End If
        End If

        logFile = tempFile
        LasFunctions.PutInLogFile((logFile))


        Application.DoEvents()
        If cancelProcess Then GoTo Cancelpro1

        LasFunctions.PutInLogFile(("scan for unprintables ..."))

        ' Std.Scan returns the path of a scanned copy, which becomes the file read below.
        unwrappedFile = BradeRo.RoutineObj.Std.Scan(tempFile, logFile, False, (HeadInfo1))
        tempFile = unwrappedFile

        ' The list entry points at the output path from here on, so a later skip appends the
        ' suffix to this path.
        unwrappedFile = LasFunctions.CreateTempNewFile(tempFile)
        nWellList.ReplaceWell(II, unwrappedFile)

        ' From here on errors also show a message box and check for cancel.
        On Error GoTo err_handler1
        Me.Refresh()

        Application.DoEvents()
        If cancelProcess Then GoTo Cancelpro1

        'open the input file
        Flength = FreeFile()
        FileOpen(Flength, tempFile, OpenMode.Input)


nextline:
        templine = LineInput(Flength)
        tempString = LasFunctions.TrimLine(templine)
        ' Lines that trim to nothing are not counted, so leading blank lines are ignored.
        If tempString = Nothing Then GoTo nextline
        kk = kk + 1

        ' Only the first counted line is checked for unprintable characters.
        If (kk = 1) Then
            ScanFirstLine(tempString)

            Application.DoEvents()
            If cancelProcess Then GoTo Cancelpro1
            If Terminate Then
                wellstring = nWellList.GetWellList(II) & "_file_skipped"
                nWellList.ReplaceWell(II, wellstring)
                FileClose(Flength)
                LasFunctions.SaveFaultyFile(tempFile)

                GoTo skip2
            End If
        End If


        ' The fourth non-blank line (third when there is no mnemonic row) is the first data row;
        ' it stays in tempString and is written just after the ~A line.
        If ((kk = 3) And awayFromLog) Or kk > 3 Then
            GoTo leapout
        End If

        ' Each row number is compared with the three combo boxes; VB converts the box text to a
        ' number, so "2" = 2 matches.
        Select Case kk

            Case 1
                If uxCurveUnits.Text = 1 Then
                    ar = Split(tempString, " ")
                    Application.DoEvents()
                    If cancelProcess Then GoTo Cancelpro1
                    ' Index 0 of each row belongs to the depth column.
                    For idx = 0 To UBound(ar)
                        inputCurveString(idx) = ar(idx)
                        If idx >= 251 Then
                            logFile = " Program limited to files with less than 250 curves. ... File skipped."
                            LasFunctions.PutInLogFile((logFile))

                            wellstring = nWellList.GetWellList(II) & "_file_skipped"
                            nWellList.ReplaceWell(II, wellstring)

                            GoTo skip2
                        End If

                    Next idx
                End If
                ' Only the first three tokens are read; a row with fewer raises an error that
                ' skips the file through err_handler1.
                If uxStartStopStep.Text = 1 Then
                    ar = Split(tempString, " ")
                    forStartDep = CDbl(ar(0))
                    forStopDep = CDbl(ar(1))
                    forStepVal = CDbl(ar(2))
                End If
                Application.DoEvents()
                If cancelProcess Then GoTo Cancelpro1
                If uxCurveMnem.Text = 1 Then
                    ar = Split(tempString, " ")
                    Application.DoEvents()
                    If cancelProcess Then GoTo Cancelpro1
                    For idx = 0 To UBound(ar)
                        outputCurveString(idx) = ar(idx)
                        If idx >= 251 Then
                            logFile = " Program limited to files with less than 250 curves. ... File skipped."
                            LasFunctions.PutInLogFile((logFile))

                            wellstring = nWellList.GetWellList(II) & "_file_skipped"
                            nWellList.ReplaceWell(II, wellstring)

                            GoTo skip2
                        End If


                    Next idx
                    ' For example "DEPT GR RHOB" gives nCurves = 2.
                    nCurves = UBound(ar)
                End If
            ' Rows 2 and 3 repeat row 1's handling for whichever roles were assigned to them.
            Case 2
                If uxCurveUnits.Text = 2 Then
                    ar = Split(tempString, " ")
                    Application.DoEvents()
                    If cancelProcess Then GoTo Cancelpro1
                    For idx = 0 To UBound(ar)
                        inputCurveString(idx) = ar(idx)
                        If idx >= 251 Then
                            logFile = " Program limited to files with less than 250 curves. ... File skipped."
                            LasFunctions.PutInLogFile((logFile))

                            wellstring = nWellList.GetWellList(II) & "_file_skipped"
                            nWellList.ReplaceWell(II, wellstring)

                            GoTo skip2
                        End If


                    Next idx
                End If
                If uxStartStopStep.Text = 2 Then
                    ar = Split(tempString, " ")
                    forStartDep = CDbl(ar(0))
                    forStopDep = CDbl(ar(1))
                    forStepVal = CDbl(ar(2))
                End If
                If uxCurveMnem.Text = 2 Then
                    ar = Split(tempString, " ")
                    If cancelProcess Then GoTo Cancelpro1
                    For idx = 0 To UBound(ar)
                        outputCurveString(idx) = ar(idx)
                        If idx >= 251 Then
                            logFile = " Program limited to files with less than 250 curves. ... File skipped."
                            LasFunctions.PutInLogFile((logFile))

                            wellstring = nWellList.GetWellList(II) & "_file_skipped"
                            nWellList.ReplaceWell(II, wellstring)

                            GoTo skip2
                        End If


                    Next idx
                    nCurves = UBound(ar)
                End If
            Case 3


                Application.DoEvents()
                If cancelProcess Then GoTo Cancelpro1
                If uxCurveUnits.Text = 3 Then
                    ar = Split(tempString, " ")
                    Application.DoEvents()
                    If cancelProcess Then GoTo Cancelpro1
                    For idx = 0 To UBound(ar)
                        inputCurveString(idx) = ar(idx)
                        If idx >= 251 Then
                            logFile = " Program limited to files with less than 250 curves. ... File skipped."
                            LasFunctions.PutInLogFile((logFile))

                            wellstring = nWellList.GetWellList(II) & "_file_skipped"
                            nWellList.ReplaceWell(II, wellstring)

                            GoTo skip2
                        End If


                    Next idx
                    wellstring = inputCurveString(0)
                    wellstring = wellstring.ToUpper
                End If
                If uxStartStopStep.Text = 3 Then
                    ar = Split(tempString, " ")
                    forStartDep = CDbl(ar(0))
                    forStopDep = CDbl(ar(1))
                    forStepVal = CDbl(ar(2))
                End If
                If uxCurveMnem.Text = 3 Then
                    ar = Split(tempString, " ")
                    Application.DoEvents()
                    If cancelProcess Then GoTo Cancelpro1
                    For idx = 0 To UBound(ar)
                        outputCurveString(idx) = ar(idx)
                        If idx >= 251 Then
                            logFile = " Program limited to files with less than 250 curves. ... File skipped."
                            LasFunctions.PutInLogFile((logFile))

                            wellstring = nWellList.GetWellList(II) & "_file_skipped"
                            nWellList.ReplaceWell(II, wellstring)

                            GoTo skip2
                        End If


                    Next idx
                    nCurves = UBound(ar)
                End If

        End Select
        GoTo nextline

leapout:
        ' The depth unit is the first token of the units row.
        wellstring = inputCurveString(0)
        ' Sized from idx, which after a For loop is one past the last index of the last row
        ' copied; slots 1 to 31 hold the fixed header, 32 the depth curve, 33 onward one line per
        ' curve.
        Dim il2(34 + idx) As String
        ' Example: mnemonics "DEPT GR RHOB" and units "M GAPI G/C3" give il2(33) "GR.GAPI" and
        ' il2(34) "RHOB.G/C3", each padded to 25 characters before the colon column.
        For idx = 1 To nCurves
            newFile = outputCurveString(idx) & "." & inputCurveString(idx)
            newFile = newFile.PadRight(25)
            il2((32 + idx)) = (newFile & "             :")
        Next idx
        LasFunctions.PutInLogFile(("adding header ..."))
        Application.DoEvents()
        If cancelProcess Then GoTo Cancelpro1
        Dim well As String
        ' With the box checked the name comes from the scanned copy and goes through UWI_Wizard1;
        ' otherwise it is the list entry's name without extension.
        If uxChkGetUwi.Checked Then 'look for uwi within file name
            well = LasFunctions.FileName_NoExt(tempFile)
            well = BradeRo.RoutineObj.Std1.UWI_Wizard1(well)
        Else
            well = LasFunctions.FileName_NoExt(activeFile)
        End If

        il2(1) = "~VERSION INFORMATION"
        il2(2) = "VERS.    2.00:  CWLS LOG ASCII STANDARD - VERSION 2.00"
        il2(3) = "WRAP.      NO:   ONE LINE PER DEPTH STEP"

        il2(4) = "~WELL INFORMATION SECTION"
        il2(5) = "#MNEM.UNIT      DATA      DESCRIPTION OF MNEMONIC"
        il2(6) = "#---------      -----     ------------------------------"
        ' For example, with unit M and start 1500 this gives "STRT.M", spaces, then "1500".
        il2(7) = "STRT." & wellstring & "              " & CStr(forStartDep) & "             :Start Depth"
        il2(8) = "STOP." & wellstring & "              " & CStr(forStopDep) & "             :Stop Depth"
        il2(9) = "STEP." & wellstring & "              " & CStr(forStepVal) & "              :Step Interval"
        il2(10) = "NULL.     " & nullValue & "         : Null Value "


        If Not uxRadUseFileName.Checked Then
            il2(11) = "COMP.  " & HeadInfo2.w_company_name & "                   :Company Name "
            il2(12) = "Well.  " & HeadInfo2.w_well_name & "                   :Well name"
            il2(13) = "FLD .  " & HeadInfo2.w_field & "                   :Field Name "
            il2(14) = "LOC .  " & HeadInfo2.w_loc & "                   :Location"
            il2(15) = "SRVC.  na                :Service Company"
            il2(16) = "CTRY.   " & HeadInfo2.w_country & "                   :Country"
        Else
            il2(11) = "COMP.       na                         :Company Name "
            il2(12) = "Well.      " & well & "                  :Well name"
            il2(13) = "FLD .        na                        :Field Name "
            il2(14) = "LOC .        na                        :Location"
            il2(15) = "SRVC.        na                        :Service Company"
            il2(16) = "CTRY.        na                        :Country"
        End If


        If Not uxRadUseFileName.Checked Then

            ' wellId "uwi" selects the PROV/UWI/LIC lines; any other value selects STAT/CNTY/API.
            If MDIForm1.wellId = "uwi" Then
                il2(17) = "PROV.   " & HeadInfo2.w_prov_state & "                   :Province"
                il2(18) = "UWI .   " & HeadInfo2.w_uwi & "                   :Unique Well Identifier"
                il2(19) = "LIC .   na                   :License Number"
            Else


                il2(17) = "STAT.     " & HeadInfo2.w_prov_state & "                   :State"
                il2(18) = "CNTY.     " & HeadInfo2.w_county & "                   :County"
                il2(19) = "API .     " & HeadInfo2.w_api & "                   :API Number"

            End If

        Else

            If MDIForm1.wellId = "uwi" Then
                il2(17) = "PROV.       na                  :Province"
                il2(18) = "UWI .      " & well & "                     :Unique Well Identifier"
                il2(19) = "LIC .       na                         :License Number"
            Else

                il2(17) = "STAT.       na                        :State"
                il2(18) = "CNTY.       na                        :County"
                il2(19) = "API .       " & well & "                      :API Number"
            End If
        End If


        If Not uxRadUseFileName.Checked Then

            il2(20) = "LATI.   " & HeadInfo2.w_lat & "" & vbTab & vbTab & "                   :Latitude"
            il2(21) = "LONG.   " & HeadInfo2.w_long & "                   :Longitude"
            il2(22) = "GDAT.   " & HeadInfo2.w_gdat & "                   :Geodetic Datum"
            il2(23) = "X   .   " & HeadInfo2.w_x & "                    :X or east-west coordinates"
            il2(24) = "Y   .   " & HeadInfo2.w_y & "                    :Y or north-south Coordinates"
            il2(25) = "HZCS.   " & HeadInfo2.w_hzcs & "                    :Horizontal co-ordinate system"
            il2(26) = "DATE.        na                        :Date"
            il2(27) = "EPD ." & HeadInfo2.w_depth_units & "     " & HeadInfo2.w_elev_perm_datum & "                   :Elevation permanent datumDate"
            il2(28) = "EREF." & HeadInfo2.w_depth_units & "     " & HeadInfo2.w_elev_ref & "                    :Elevation of reference"
        Else
            il2(20) = "LATI.        na                    :Latitude"
            il2(21) = "LONG.        na                    :Longitude"
            il2(22) = "GDAT.        na                    :Geodetic Datum"
            il2(23) = "X   .        na                    :X or east-west coordinates"
            il2(24) = "Y   .        na                    :Y or north-south Coordinates"
            il2(25) = "HZCS.        na                    :Horizontal co-ordinate system"
            il2(26) = "DATE.        na                    :Date"
            ' In file-name mode the elevation lines take the depth unit from the units row instead
            ' of HeadInfo2.
            il2(27) = "EPD ." & wellstring & "       na                    :Elevation permanent datumDate"
            il2(28) = "EREF." & wellstring & "       na                    :Elevation of reference"
        End If

        il2(29) = "~CURVE INFORMATION SECTION  "
        il2(30) = "#MNEM.UNIT   API CODES    :   CURVE DESCRIPTION"
        il2(31) = "#---------   ------------    -------------------"
        il2(32) = "DEPT." & wellstring & "              :Depth Curve"

        Dim jj As Short
        ' Only jj = 1 opens the file for Output, which creates or empties it; every later line is
        ' added through SaveLineC, which shares mm and theentirefilecontents with the later calls.
        For jj = 1 To (32 + nCurves)
            il = il2(jj)
            If ff Then
                Dim somefile As Integer = FreeFile()
                FileOpen(somefile, unwrappedFile, OpenMode.Output)
                PrintLine(somefile, il)
                'close the program file
                FileClose(somefile)
                ff = False
            Else
                LasFunctions.SaveLineC((unwrappedFile), mm, theentirefilecontents, (il))
                ' Lines from 32 up are curve lines; the text before the colon, then before the
                ' dot, padded to 15, builds a column title such as "DEPT           GR
                ' RHOB".
                If jj > 31 Then
                    mesg = LasFunctions.LftOfColon(il.Trim)
                    messageText = messageText & LasFunctions.LftOfDot(mesg.Trim).PadRight(15)
                End If
            End If
        Next jj

        ' The column title line goes just above the ~A section marker.
        il = "# " & messageText
        LasFunctions.SaveLineC((unwrappedFile), mm, theentirefilecontents, (il))

        il = "~A  "
        LasFunctions.SaveLineC((unwrappedFile), mm, theentirefilecontents, (il))

        ' The data row that ended the header read, normalized like the rest.
        templine = EqSpace(tempString)
        il = templine
        LasFunctions.SaveLineC((unwrappedFile), mm, theentirefilecontents, (il))

doagain:
        ' Copies every remaining line through TrimLine and EqSpace.
        If EOF(Flength) = False Then

            il = LineInput(Flength)
            tempString = LasFunctions.TrimLine(il)
            tempString = EqSpace(tempString)
            il = tempString
            LasFunctions.SaveLineC((unwrappedFile), mm, theentirefilecontents, (il))
            GoTo doagain
        End If

        ' Called once after the last SaveLineC of this file, before the output is read back.
        LasFunctions.SaveLine2C((unwrappedFile), mm, theentirefilecontents)
        FileClose(Flength)
        tempFile = unwrappedFile

        ' Header is read back from the new file for the depth-step check.
        HeadInfo1 = HeadInfo.GetHeadInfo2(tempFile)

        If cancelProcess Then GoTo Cancelpro1

        LasFunctions.PutInLogFile(("checking step intervals ... "))


        ' The last argument is 5 or 10 depending on the checkbox; the step from the
        ' start/stop/step row is passed in as well.
        If ux5Decimals.Checked = True Then
            messageText = "checking step intervals ... "
            unwrappedFile = BradeRo.RoutineObj.Std1.DepthStartStep((tempFile), HeadInfo1, messageText, True, False, (forStepVal), False, (1), (5))
        Else
            messageText = "checking step intervals ... "
            unwrappedFile = BradeRo.RoutineObj.Std1.DepthStartStep((tempFile), HeadInfo1, messageText, True, False, (forStepVal), False, (1), (10))
        End If

        LasFunctions.PutInLogFile(messageText)

        ' A returned path containing "skip" marks a failure; the entry already holds that path.
        nWellList.ReplaceWell(II, unwrappedFile)
        If unwrappedFile Like "*skip*" Then
            LasFunctions.SaveFaultyFile(tempFile)
            GoTo skip1
        End If


        tempFile = unwrappedFile
        unwrappedFile = LasFunctions.CreateTempNewFile(tempFile)

        LasFunctions.PutInLogFile(("arrange LAS header ..."))

        ' Same skip test on the path ArrangeLasHeader returns.
        unwrappedFile = ArrangeLasHeader(tempFile)

        nWellList.ReplaceWell(II, unwrappedFile)
        If unwrappedFile Like "*skip*" Then
            LasFunctions.SaveFaultyFile(tempFile)
            LasFunctions.PutInLogFile("Error encountered while rearranging LAS header")
            GoTo skip1
        End If

skip1:

' Both skip labels close the input and advance; messageText is cleared so the next file's column
' title starts empty.
skip2:

        FileClose(Flength)
        If II < (wellListCount - 1) Then
            II = II + 1
            messageText = Nothing
            GoTo 301
        End If

' Also reached after the last file; it falls through to EndOfFile unless the run was cancelled.
Cancelpro1:

        If cancelProcess Then
            FileClose(Flength)

            cancelProcess = False

            Cursor = Cursors.Default
            ' Entries already replaced during the run stay replaced.
            MessageBox.Show("Process canceled by user...WARNING!..active file list may have been modified.")
            LasFunctions.PutInLogFile("Processes canceled by user")

            GroupBox2.Visible = True
            lbl1.Visible = True
            Exit Sub
        End If

EndOfFile:
        If (Not LasFunctions.UpdateWellList()) Then
            MessageBox.Show("...ERROR!..Problems updating file list")
        End If

        cmdContinue.Visible = False

        Beep()
        logFile = vbCrLf & "**************************Finished converting text to LAS files *******"
        LasFunctions.PutInLogFile(logFile)

        MessageBox.Show("Done")
        Cursor = Cursors.Default

        Dim allFiles2() As String
        ' Any file in the faulty-file folder switches the final instructions to the error wording.
        allFiles2 = IO.Directory.GetFiles("C:\BradeRo\FaultyFiles")
        If allFiles2.Length = 0 Then
            uxInstructions.Text = "Instructons:" & vbCrLf & "Done...See menu item 'View/Events log' for details. REMEMBER to save the results if you are done."
        Else
            uxInstructions.Text = "Instructions:" & vbCrLf & "Done...Errors were encountered ..See menu item 'View/Events log' for details. REMEMBER to save the results if you are done.  Files listed in 'View/List of faulty files' could not be handled. "
        End If

        GroupBox2.Visible = True
        lbl1.Visible = True
        Exit Sub

err_handler:
        ' Resume, rather than GoTo, ends the error-handling state so errors in later files are
        ' trapped again.
        FileClose(Flength)
        LasFunctions.SaveFaultyFile(tempFile)
        wellstring = nWellList.GetWellList(II) & "_file_skipped"
        nWellList.ReplaceWell(II, wellstring)
        logFile = "Error in above file ...File skipped   :" & Err.Description
        LasFunctions.PutInLogFile((logFile))
        Resume skip2

err_handler1:
        ' Cancel is checked first, so an error after a cancel click ends the run instead of
        ' skipping the file.
        FileClose(Flength)
        Application.DoEvents()
        If cancelProcess Then GoTo Cancelpro1
        MsgBox("Error in above file ...File skipped   :" & Err.Description)
        logFile = "Error in above file ...File skipped   :" & Err.Description
        LasFunctions.PutInLogFile((logFile))


        wellstring = nWellList.GetWellList(II) & "_file_skipped"
        nWellList.ReplaceWell(II, wellstring)

        LasFunctions.SaveFaultyFile(tempFile)

        Resume skip2

    End Sub


    Private Sub frmToolsASCII2LAS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Top = 0
        Me.Left = 0

        uxInstructions.Text = "Instructions:" & vbCrLf & _
        "1) Set the items in the section 'Organization of input text files'" & vbCrLf & _
        "2) Select a header option for the input file specified above. " & vbCrLf & _
        "3) Select the 'Continue' button to proceed."

        'added this next line because of Unhandled Cross Thread Exception error
        Control.CheckForIllegalCrossThreadCalls = False

        Dim s As String = "This program converts text files to LAS"
        s = s & vbCrLf & "- the first three lines of the text file must contain header information"
        s = s & vbCrLf & "- one line must contain the start, stop step"
        s = s & vbCrLf & "- one line must contain the curve mnemonics"
        s = s & vbCrLf & "- one line must contain the curve units"
        s = s & vbCrLf & "- initial blank lines will be ignored"
        lbl1.Text = s

        ' Defaults: start/stop/step on row 1, mnemonics on row 2, units on row 3.
        uxStartStopStep.Items.AddRange(New Object() {"1", "2", "3"})
        uxCurveMnem.Items.AddRange(New Object() {"1", "2", "3"})
        uxCurveUnits.Items.AddRange(New Object() {"1", "2", "3"})

        uxStartStopStep.SelectedIndex = 0
        uxCurveMnem.SelectedIndex = 1
        uxCurveUnits.SelectedIndex = 2

        cmdContinue.Visible = True

        cancelProcess = False
        ' Shows the first entry before any run starts.
        uxPresentFileName.Text = nWellList.GetWellList(0)

        ' With forCwls set the UWI-from-file-name option is hidden.
        If MDIForm1.forCwls Then
            uxChkGetUwi.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Allowed are codes 32 to 126 and tab (9); for example a NUL or form feed fails. The caller
    ''' reads Terminate rather than the returned value.
    ''' </summary>
    Private Function ScanFirstLine(ByVal tempString As String) As Boolean
        Dim stringLength As Short
        Dim charPos As Integer
        Dim subString As String
        Dim subStringASC As Short
        Dim msgText As String

        Dim GotBadCharacter As Boolean = False

        stringLength = Len(tempString)

        For charPos = 1 To stringLength
            subString = Mid(tempString, charPos, 1)
            subStringASC = Asc(subString)

            If (subStringASC < 32 Or subStringASC > 126) And subStringASC <> 9 Then
                GotBadCharacter = True
            End If
        Next charPos

        If GotBadCharacter = True Then
            msgText = "- Error! non-printable characters in line #1." & vbCrLf
            msgText = msgText & "Line #1 consists of the following characters: " & tempString
            LasFunctions.PutInLogFile(msgText)
            msgText = "...File skipped"
            LasFunctions.PutInLogFile(msgText)
            Terminate = True
            Return True
        End If
        Return False

    End Function


    Private Sub uxViewExampleFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxViewExampleFile.Click
        Dim myHelpForm As frmHelp = Nothing
        ' The local always starts as Nothing, so each click builds a new help window; strFile must
        ' be set before redo loads it.
        If myHelpForm Is Nothing OrElse myHelpForm.IsDisposed Then myHelpForm = New frmHelp()

        myHelpForm.Show()
        myHelpForm.ListBox1.Visible = False
        myHelpForm.TextBox1.Visible = True
        myHelpForm.Text = "Example text file"
        myHelpForm.BringToFront()
        myHelpForm.strFile = "C:\BradeRo\Help\3AsciiData.txt"
        myHelpForm.redo()

    End Sub

    Private Sub uxHowItWorks_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxHowItWorks.Click
        Dim myHelpForm As frmHelp = Nothing
        ' Same pattern as the example-file button, showing the text-to-LAS help file.
        If myHelpForm Is Nothing OrElse myHelpForm.IsDisposed Then myHelpForm = New frmHelp()

        myHelpForm.Show()
        myHelpForm.ListBox1.Visible = False
        myHelpForm.TextBox1.Visible = True
        myHelpForm.Text = "Help: Text to LAS"
        myHelpForm.BringToFront()
        myHelpForm.strFile = "C:\BradeRo\Help\HelpText2Las.txt"
        myHelpForm.redo()

    End Sub

    ''' <summary>
    ''' Normalizes a data row into fixed-width columns. Being ByRef, the caller's string is left
    ''' trimmed with tabs turned into spaces.
    ''' </summary>
    Private Function EqSpace(ByRef tempstring As String) As String
        Dim ar() As String
        Dim ar1 As String
        Dim jj As Short
        Dim ans As Double


        ar1 = " "
        tempstring = Trim(tempstring)
        tempstring = tempstring.Replace(vbTab, Chr(32))    'one character to one character
        tempstring = LasFunctions.SuperTrim(tempstring)
        ar = Split(tempstring, " ")

        ' First column padded to 15, each later one prefixed by a space and padded to 18; the
        ' final Trim drops trailing padding. For example "1500<tab>2.3E+01<tab>45" becomes "1500",
        ' 11 spaces, a space, "23.0000000000", 5 spaces, a space, "45".
        ar1 = ar(0).PadRight(15)
        For jj = 1 To UBound(ar)
            ' Only tokens containing "E" are rewritten. They are rounded to 10 decimals in "F10"
            ' format with no group separators, e.g. 1.5E+04 gives "15000.0000000000".
            If ar(jj) Like "*E*" Then


                ' TryParse and Parse read with the current culture, while the output is always
                ' written with the invariant culture's dot.
                If Double.TryParse(ar(jj), ans) Then
                    ar(jj) = Math.Round(Double.Parse(ar(jj), Globalization.NumberStyles.Float), 10).ToString("F10", Globalization.CultureInfo.InvariantCulture)
                Else
                    ' An unparseable E-token becomes the null value entered on the form.
                    ar(jj) = nullValue
                End If
            End If
            ar1 = ar1 & " " & ar(jj).PadRight(18)
        Next jj

        Return Trim(ar1)

    End Function

    ''' <summary>
    ''' The loop runs on the UI thread and its DoEvents calls let this click run; the flag is set
    ''' from a worker thread, with cross-thread checks turned off at load.
    ''' </summary>
    Private Sub ucCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ucCancel.Click
        thread2 = New Threading.Thread(AddressOf CancelPro)
        thread2.Start()
    End Sub

    Private Sub CancelPro()

        cancelProcess = True

    End Sub

    ''' <summary>
    ''' Picking a header file moves file-name mode to apply-to-all and restores the box colors. The
    ''' stream is opened only to prove the file is readable, then closed in Finally.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        uxHeaderSource.ForeColor = Color.Black

        If uxRadUseFileName.Checked = True Then
            uxRadApplyToAll.Checked = True
            uxHeaderSource.BackColor = Color.White
        End If

  
        Dim myStream As IO.Stream
        Dim openFileDialog1 As New OpenFileDialog()
        myStream = Nothing
        openFileDialog1.InitialDirectory = "c:\"
        openFileDialog1.Filter = "las files (*.las)|*.LAS|All files (*.*)|*.*"
        ' Index 2 preselects "All files".
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                myStream = openFileDialog1.OpenFile()
                uxHeaderSource.Text = openFileDialog1.FileName.ToString
            Catch Ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message)
            Finally
                If (myStream IsNot Nothing) Then
                    myStream.Close()
                End If
            End Try
        End If

        ' Loaded from the box text even when the dialog was cancelled.
        HeadInfo1 = HeadInfo.GetHeadInfo2(uxHeaderSource.Text)
        If HeadInfo1.c_SkipFileFlag Then
            Dim tempstring As String = " Error: Problem getting header information from specified LAS file" & vbCrLf
            LasFunctions.PutInLogFile((tempstring))
            MessageBox.Show(tempstring)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' File-name mode greys out and clears the source box, which cmdContinue then does not require.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxRadUseFileName.CheckedChanged

        If uxRadUseFileName.Checked Then
            uxHeaderSource.BackColor = Color.LightGray
            uxHeaderSource.Text = Nothing
        Else
            uxHeaderSource.BackColor = Color.White

            uxInstructions.Text = "Instructions:" & vbCrLf & _
            "4) Use the 'browse' button to select the LAS file with the desired heading for the input file specified above." & vbCrLf & _
            "5) Select the 'Continue button' to proceed."

        End If

    End Sub

End Class
