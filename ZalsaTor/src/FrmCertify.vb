' Checks each file in the active well list against LAS layout rules and writes every problem found
' to the operations log. NewCertify drives the run: for each file it reads header facts through
' HeadInfo.GetHeadInfo2, then calls, in order, a character scan (V3_ScanForNonPrintables or
' ScanForNonPrintables), ScanDots for the dot-space-colon layout, a header checker
' (V3_ChkWellHeader or ChkWellHeader) and a data checker (ChkUnwrappedDataSection or, for wrapped
' 2.x files, ChkWrappedDataSection). Each of these checkers opens the file itself, reads it line
' by line, and returns vbNullString when clean or a vbCrLf-joined list of messages, with repeated
' messages capped by per-kind counters. The header checkers share state through mnem1, units1,
' value1 and descrip1, which ReadLineComponents fills for the current line, and through
' rDepthUnits, which ChkDepthUnits fills on first use and compares against afterwards, so it must
' be cleared before each file.
Imports BradeRo.SupportObj
Imports BradeRo.SupportObj.LasFunctions

Friend Class FrmCertify
    ''' <summary>
    ''' Running count of tab characters seen by ScanAscii. Being a field, its value carries over
    ''' from one call to the next, so the limit of six tab warnings and one suppression notice
    ''' applies across every line scanned since it was last zero, not per line.
    ''' </summary>
    Dim tabNum As Integer
    ''' <summary>
    ''' Reference depth unit shared by ChkDepthUnits and its callers. An empty value means no
    ''' reference yet; the first ChkDepthUnits call with non-empty units stores them here and later
    ''' calls are compared against it. NewCertify clears it at the start of each file and
    ''' V3_ChkWellHeader clears it again on entry, so units from one file are not compared with the
    ''' next.
    ''' </summary>
    Dim rDepthUnits As String = Nothing
    ''' <summary>
    ''' mnem1, units1, value1 and descrip1 hold the parts of the header line most recently passed to
    ''' ReadLineComponents; the header checkers read them immediately after each call, so they only
    ''' describe that one line. mnem1, units1 and value1 arrive uppercased, and units1 is not
    ''' trimmed.
    ''' </summary>
    Dim mnem1 As String
    Dim units1 As String
    Dim value1 As String
    Dim descrip1 As String
    ''' <summary>
    ''' Counts component-parse failures in ReadLineComponents to cap their messages: three detailed
    ''' messages, then one suppression notice, then silence. Like tabNum it keeps its value between
    ''' calls.
    ''' </summary>
    Dim morethan4 As Integer = 0

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' The form always opens as an MDI child of MDIForm1; showing the parent here makes the
        ' container visible whenever this form is constructed.
        Me.MdiParent = My.Forms.MDIForm1
        My.Forms.MDIForm1.Show()
    End Sub

    ''' <summary>
    ''' On load the form is pinned to the top-left of its MDI client area, a run banner is written
    ''' to the log, and focus moves to the Execute button so the keyboard can trigger it directly.
    ''' </summary>
    Private Sub FrmCertify_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim strm As String
        Me.Top = 0
        Me.Left = 0
        uxLabel.Text = "  This program identifies errors in LAS files."

        ' The banner opens with vbCrLf so it stands apart from earlier log text, and carries the
        ' current date and time of loading.
        strm = vbCrLf & Today & "    " & TimeOfDay() & "*************vv*********** Certify **********"
        PutInLogFile(strm)
        UxExecute.Select()
    End Sub

    ''' <summary>
    ''' Returns one error line per character the LAS 3 rules reject, each naming lineNum and the
    ''' character code, or vbNullString when none. isHeader is True while the caller is outside a
    ''' data section; headinfo1.w_dlm decides whether tabs are allowed in data lines. Example: a
    ''' header line "DEPT" &amp; vbTab &amp; "GR" with w_dlm "tab" still yields one message for code
    ''' 9, because the tab exemption applies only when isHeader is False.
    ''' </summary>
    Private Function V3_ScanAscii(ByVal tempstring As String, ByVal lineNum As Integer, ByVal isHeader As Boolean, ByVal headinfo1 As HeadInfo.HeadInfo) As String
        Dim I As Integer                ' Loop through indexes in string            
        Dim mychar As Integer
        Dim mychar2 As String
        Dim strm As String
        Dim temp As String
        Dim strm2 As String
        Dim tabgood As Boolean
        Dim warnFlag As Boolean = False
        tabgood = False
        strm = "...ERROR! non printable Char on line "
        For I = 1 To Len(tempstring)
            mychar2 = Mid(tempstring, I, 1)
            mychar = Asc(mychar2)
            ' Select Case True takes the first case whose condition holds, so the tab and code-176
            ' cases must stay ahead of the general range test; moved below it, codes 9 and 176
            ' would always be reported.
            Select Case True
                ' A tab is accepted only in a data line of a file whose delimiter is "tab"; a
                ' header line reports it whatever the delimiter.
                Case mychar = 9
                    If Not isHeader Then
                        If headinfo1.w_dlm = "tab" Then
                            ' tabs are allowed in tab delimited data
                        Else
                            temp = temp & strm & lineNum & " ASCII " & mychar & vbCrLf
                        End If
                    Else
                        temp = temp & strm & lineNum & " ASCII " & mychar & vbCrLf
                    End If
                ' Code 176 passes only on a line whose lowercased text contains "lati" or "long";
                ' on any other line it is reported like every other code above 126.
                Case mychar = 176
                    strm2 = " " & tempstring.ToLower
                    If strm2 Like "*lati*" OrElse strm2 Like "*long*" Then
                        ' ok 
                    Else

                        temp = temp & strm & lineNum & " ASCII " & mychar & vbCrLf
                    End If
                ' Any remaining code below 32 or above 126 is reported; each occurrence adds its
                ' own message, so a line with three such characters yields three lines.
                Case mychar < 32 Or mychar > 126
                    temp = temp & strm & lineNum & " ASCII " & mychar & vbCrLf
            End Select

        Next
        ' temp stays unassigned when nothing was found, so the test against vbNullString catches
        ' that case; otherwise TrimEnd drops the final vbCrLf so the caller can add its own
        ' separator.
        If temp = vbNullString Then
            Return vbNullString
        Else
            Return temp.TrimEnd

        End If
    End Function


    ''' <summary>
    ''' LAS 2 variant of the character scan. Control characters other than tab, and codes above 126,
    ''' are errors; tabs produce warnings instead, limited through the shared tabNum counter.
    ''' Returns vbNullString or a block of messages without its trailing line break.
    ''' </summary>
    Private Function ScanAscii(ByVal tempstring As String, ByVal lineNum As Integer) As String
        Dim I As Integer                ' Loop through indexes in string            
        Dim mychar As Integer
        Dim mychar2 As String
        Dim strm As String
        Dim temp As String
        Dim strm2 As String
        Dim warnFlag As Boolean = False
        Dim tabgood As Boolean
        tabgood = False
        strm = "...ERROR! non printable Char on line "
        strm2 = "warning! tabs found on line "
        For I = 1 To Len(tempstring)
            mychar2 = Mid(tempstring, I, 1)
            mychar = Asc(mychar2)
            Select Case True
                ' Tab is excluded here explicitly so it reaches the warning case below instead of
                ' being reported as an error.
                Case (mychar < 32 Or mychar > 126) And Not mychar = 9
                    temp = temp & strm & lineNum & " ASCII " & mychar & vbCrLf
                Case mychar = 9
                    ' With tabNum starting at 0, the first six tabs (counts 0 to 5) each produce a
                    ' warning, the seventh (count 6) writes the suppression notice once, and later
                    ' tabs only advance the counter.
                    If tabNum < 6 Then
                        temp = temp & strm2 & lineNum & vbCrLf
                    ElseIf tabNum = 6 Then
                        temp = temp & "further tab warnings suppressed" & vbCrLf
                    End If
                    tabNum += 1

            End Select

        Next
        If temp = vbNullString Then
            Return vbNullString
        Else
            Return temp.TrimEnd

        End If
    End Function

    ''' <summary>
    ''' Reads the whole file, tracks whether each line lies in a header or a data section, and
    ''' passes each trimmed line to V3_ScanAscii with its 1-based line number, joining all messages
    ''' with vbCrLf. After the last line it adds a section-order error when the final data-type
    ''' section seen was not ~A or ~Log_Data, so this check combines character validation with a
    ''' structural rule.
    ''' </summary>
    Private Function V3_ScanForNonPrintables(ByVal tempfile As String, ByVal headinfo1 As HeadInfo.HeadInfo) As String
        Dim lnNum As Integer = 1
        Dim myGlobalError As String = Nothing
        Dim myErrors As String
        Dim fnumt As Integer
        Dim tempstring As String
        Dim tempTrimString As String = Nothing
        Dim tempAscError As String
        Dim testFlag As Boolean = True
        Dim foundAsection As Boolean = False
        fnumt = FreeFile()
        FileOpen(fnumt, tempfile, OpenMode.Input)
        While Not EOF(fnumt)
            tempstring = LineInput(fnumt)
            tempstring = Trim(tempstring)
            ' Only lines starting with "~" change the section state; every other line inherits
            ' testFlag and foundAsection from the last section line seen.
            If tempstring Like "~*" Then
                tempTrimString = tempstring.ToLower & " "
                ' And binds tighter than OrElse, so the third test reads as "starts with ~ and
                ' contains 'data' anywhere". A match marks the following lines as data (testFlag
                ' False); any other section line marks them as header (testFlag True), which is
                ' what makes V3_ScanAscii reject tabs there.
                If tempTrimString Like "~a*" OrElse tempTrimString Like "~log_dat*" OrElse tempTrimString Like "~*" And tempTrimString Like "*data*" Then
                    testFlag = False
                    ' foundAsection changes only on data-type section lines, so it ends True only
                    ' when the last data-type section was ~A or ~Log_Data. Example: ~A followed
                    ' later by ~Core_Data leaves it False, while ~A followed by a section line
                    ' without "data" in it leaves it True.
                    If tempTrimString Like "~a*" OrElse tempTrimString Like "~log_dat*" Then
                        foundAsection = True
                    Else
                        foundAsection = False
                    End If
                Else
                    testFlag = True
                End If
            End If
            ' The section line itself is scanned too, using the flag it has just set.
            tempAscError = V3_ScanAscii(tempstring, lnNum, testFlag, headinfo1)
            If Trim(tempAscError) = vbNullString Then
                ' no error
            Else
                myGlobalError = myGlobalError & tempAscError & vbCrLf
            End If
            lnNum = lnNum + 1
        End While
        FileClose(fnumt)
        ' Fires both when no ~A or ~Log_Data line exists and when another data-type section comes
        ' after the last such line.
        If foundAsection = False Then
            myGlobalError = myGlobalError & "...ERROR..'~A' or '~Log_data' must be the last section." & vbCrLf
        End If
        myGlobalError = Trim(myGlobalError)
        If myGlobalError = vbNullString Then
            Return vbNullString
        Else
            Return myGlobalError.TrimEnd

        End If
    End Function

    ''' <summary>
    ''' LAS 2 counterpart of V3_ScanForNonPrintables: every trimmed line goes through ScanAscii with
    ''' its line number and no section tracking, so header and data lines get the same tab handling,
    ''' capped through tabNum.
    ''' </summary>
    Private Function ScanForNonPrintables(ByVal tempfile As String) As String
        Dim lnNum As Integer = 1
        Dim myGlobalError As String = Nothing
        Dim myErrors As String
        Dim fnumt As Integer
        Dim tempstring As String
        Dim tempAscError As String

        fnumt = FreeFile()
        FileOpen(fnumt, tempfile, OpenMode.Input)
        While Not EOF(fnumt)
            tempstring = LineInput(fnumt)
            tempstring = Trim(tempstring)

            ' A result that trims to nothing means the line was clean; other results are joined
            ' with vbCrLf, and the whole block is trimmed before returning.
            tempAscError = ScanAscii(tempstring, lnNum)
            If Trim(tempAscError) = vbNullString Then
                ' no error
            Else
                myGlobalError = myGlobalError & tempAscError & vbCrLf
            End If
            lnNum = lnNum + 1
        End While
        FileClose(fnumt)
        myGlobalError = Trim(myGlobalError)
        If myGlobalError = vbNullString Then
            Return vbNullString
        Else
            Return myGlobalError.TrimEnd

        End If
    End Function

    ''' <summary>
    ''' Checks header lines for the dot, space and colon that must appear in that order, and for
    ''' lines that begin with a dot. vers selects the rules: 3 uses LAS 3 section names and allows
    ''' blank lines, any other value uses LAS 2 names, reports blank lines and expects a ~A line.
    ''' Scanning stops at the data section, so data lines are not checked, and missing-separator
    ''' messages are capped through Choppedlines.
    ''' </summary>
    Private Function ScanDots(ByVal tempfile As String, ByVal vers As Integer) As String
        Dim mReturnErr As String
        Dim iNum As Integer
        Dim mychar As String
        Dim fileline As String
        Dim fnum1 As Integer
        Dim tempstring As String
        Dim skipTilDot As Boolean
        Dim mess As String = Nothing
        Dim mess2 As String = Nothing
        Dim tempary() As String
        Dim dotIndex As Integer
        Dim mycount2 As Integer = 1
        Dim nextColon As Boolean
        Dim strm As String
        Dim colonIndex As Integer
        Dim tempary2() As String
        Dim Choppedlines As Integer = 0

        fnum1 = FreeFile()
        FileOpen(fnum1, tempfile, OpenMode.Input)
        Try
            While Not EOF(fnum1)
                iNum = 0
                fileline = LineInput(fnum1)
                fileline = TrimLine(fileline)
                ' mycount2 still advances for blank lines at nextLine, so reported line numbers
                ' keep matching the file's physical lines.
                If fileline = vbNullString Then
                    If vers = 2 Then
                        mess2 = mess2 & "...ERROR!...blank line found at line: " & mycount2 & vbCrLf
                    Else
                        ' ok for v3
                    End If

                Else
                    ' The first character picks the rule: "~" starts a section, "." is an error
                    ' unless the section is skipped, "#" is a comment, and anything else is a
                    ' definition line to check.
                    mychar = Mid(fileline, 1, 1)
                    Select Case mychar
                        Case "~"
                            skipTilDot = False
                            ' The condition holds for every vers other than 3, so an unrecognised
                            ' version passed in as 0 follows the LAS 2 rules here.
                            If vers = 2 OrElse vers <> 3 Then
                                tempstring = Trim(TabToSpace(fileline)).ToUpper
                                ' Reaching the data section closes the file and jumps past the
                                ' end-of-loop code, so the "no ~A found" message below is only
                                ' written when the file ends without one. Sections not named in
                                ' the next test set skipTilDot, leaving their lines unchecked
                                ' until the next "~" line.
                                If Mid(tempstring, 1, 6) = "~ASCII" OrElse Mid(tempstring, 1, 2) = "~A" Then
                                    FileClose(fnum1)
                                    GoTo endOfHeader
                                ElseIf Mid(tempstring, 1, 4) = "~VER" OrElse Mid(tempstring, 1, 4) = "~WEL" OrElse Mid(tempstring, 1, 4) = "~CUR" OrElse Mid(tempstring, 1, 4) = "~PAR" Then
                                    skipTilDot = False
                                Else
                                    skipTilDot = True
                                End If
                            ElseIf vers = 3 Then
                                tempstring = Trim(TabToSpace(fileline)).ToUpper
                                ' In LAS 3 mode ~ASCII or ~LOG_DATA ends the scan; sections not
                                ' matched by the long pattern list below are skipped until the
                                ' next "~" line.
                                If tempstring Like "~ASCI*" OrElse tempstring Like "~LOG_DAT*" Then
                                    FileClose(fnum1)
                                    GoTo endOfHeader
                                ElseIf tempstring Like "~VERSIO*" OrElse tempstring Like "~WEL*" OrElse tempstring Like "~CURV*" OrElse tempstring Like "~PARAMETE*" OrElse tempstring Like "~LOG_PARAMETE*" OrElse tempstring Like "~LOG_DEFINITIO*" OrElse tempstring Like "~CORE_PARAMETE*" OrElse tempstring Like "~CORE_DEFINITIO*" OrElse tempstring Like "~INCLONOMETRY_PARAMETE*" OrElse tempstring Like "~INCLONOMETRY_DEFINITIO*" OrElse tempstring Like "~DRILLING_PARAMETE*" OrElse tempstring Like "~DRILLING_DEFINITIO*" OrElse tempstring Like "~TOPS_PARAMETE*" OrElse tempstring Like "~TOPS_DEFINITIO*" OrElse tempstring Like "~TEST_PARAMETE*" OrElse tempstring Like "~TEST_DEFINITIO*" Then
                                    skipTilDot = False
                                Else
                                    skipTilDot = True
                                End If
                            End If
                        ' A line beginning with a dot has no mnemonic; it is reported unless the
                        ' current section is being skipped.
                        Case "."
                            If skipTilDot = False Then
                                mess2 = mess2 & "...ERROR! line " & mycount2 & " begins with a dot" & vbCrLf
                            End If
                        Case "#"
                            ' comment line..do nothing
                        Case Else
                            ' For a definition line the loop walks from the second character,
                            ' tracking iNum: 0 before any dot, 1 after the first dot, 2 after a
                            ' space following that dot. A colon seen in state 2 proves the
                            ' dot-space-colon order and jumps to nextLine with no message; leaving
                            ' the loop any other way produces the missing-separator message.
                            If skipTilDot = True Then
                                '     skip it
                            Else
                                ' colonIndex starts as the number of colons on the line. Example:
                                ' "DEPT.M 0.0 : depth" has one colon; the dot at position 5 gives
                                ' iNum 1, the space at 7 gives 2, the dot in "0.0" is ignored, and
                                ' the colon then finds iNum 2, so the line passes.
                                tempary2 = Split(fileline, ":")
                                colonIndex = UBound(tempary2)
                                For I = 2 To Len(fileline)
                                    mychar = Mid(fileline, I, 1)
                                    Select Case mychar
                                        ' Only the first dot changes state; later dots, such as a
                                        ' decimal point in the value, are ignored. tempary(0) is
                                        ' the text before that first dot.
                                        Case "."
                                            If iNum = 0 Then
                                                iNum = 1
                                                tempary = Split(fileline, ".", 2)
                                                If tempary(0) = vbNullString Then
                                                    mess2 = mess2 & "...ERROR! line number: " & mycount2 & " begins with a space and a dot." & vbCrLf
                                                End If

                                            Else
                                                ' this is part of a mnem.units..first part  is good
                                            End If
                                        ' A space counts only after a dot has been seen, so spaces
                                        ' before the first dot do not advance the state.
                                        Case " "
                                            If iNum = 1 Then
                                                iNum = 2 ' good chance everything is ok
                                            End If
                                        ' Each colon met before state 2 lowers colonIndex; at 0 no
                                        ' colon is left that could follow a dot and space, so the
                                        ' loop stops early. Example: "DEPT:M 0.0" meets its only
                                        ' colon with iNum 0, colonIndex drops from 1 to 0 and the
                                        ' line is reported.
                                        Case ":"
                                            If iNum = 2 Then
                                                ' colon found after dot and space..no error
                                                GoTo nextLine
                                            Else

                                                colonIndex = colonIndex - 1
                                                If colonIndex = 0 Then
                                                    Exit For
                                                End If
                                            End If
                                    End Select
                                Next
                                ' Choppedlines caps missing-separator messages per file: the first
                                ' four bad lines are named, the fifth writes the suppression
                                ' notice, and later ones write nothing.
                                If Choppedlines > 4 Then
                                    ' no message at all
                                ElseIf Choppedlines = 4 Then
                                    mess2 = mess2 & "...Additional errors relating to missing dot space or colons have been suppressed" & vbCrLf
                                    Choppedlines += 1
                                Else
                                    mess2 = mess2 & "...ERROR! dot space or colon missing on line " & mycount2 & vbCrLf
                                    Choppedlines += 1

                                End If
                            End If

                    End Select
                End If
nextLine:
                mycount2 = mycount2 + 1
            End While
            FileClose(fnum1)
            ' Reached only when the loop hits end of file, since the ~A branches above close the
            ' file and jump past this point.
            If vers = 2 Then
                mess2 = mess2 & "...Possible ERROR ... no ~A found" & vbCrLf
            End If
' Both paths meet here; the collected text is passed through TrimLine, and an empty result returns
' vbNullString.
endOfHeader:
            mess2 = TrimLine(mess2)
            If mess2 = vbNullString Then
                Return vbNullString
            Else
                Return mess2.TrimEnd
            End If
        Catch ex As Exception
            FileClose(fnum1)
            mess2 = mess2 & "...Unexpected error in 'dot space colon' checker" & vbCrLf
            Return mess2.TrimEnd
        End Try

    End Function

    ''' <summary>
    ''' LAS 3 header check. The outer While reads lines; a "~" line is classified, sets presence
    ''' flags and sets readve. readve False means the section body is read by a dedicated inner loop
    ''' that consumes lines up to the next "~" line and jumps back to nextSection to classify it;
    ''' readve True leaves the body to the outer loop, which skips it. Reading stops at ~A, ~ASCII
    ''' or ~Log_Data. The Finally block turns presence flags into errors. Warnings go to result2 and
    ''' only reach the log; only errors are returned.
    ''' </summary>
    Private Function V3_ChkWellHeader(ByVal tempfile As String, ByVal withWarnings As Boolean) As String
        Dim errorstring As String
        Dim fileline As String
        Dim fnum1 As Integer
        Dim tempstring As String = Nothing
        Dim strm As String = Nothing
        Dim strm2 As String = Nothing
        Dim mycount2 As Integer = 1
        Dim dep1 As Integer
        Dim result2 As String
        Dim tempVal As Double
        Dim varM As String
        Dim readve As Boolean = False
        Dim readver As Boolean = True
        Dim headt As Boolean = False
        Dim headw As Boolean = False
        Dim headv As Boolean = False
        Dim headp As Boolean = False
        Dim headd As Boolean = False
        Dim strt As Boolean = False
        Dim stop0 As Boolean = False
        Dim step0 As Boolean = False
        Dim null1 As Boolean = False
        Dim comp1 As Boolean = False
        Dim well1 As Boolean = False
        Dim fld1 As Boolean = False
        Dim loc1 As Boolean = False
        Dim date1 As Boolean = False
        Dim uwi1 As Boolean = False
        Dim api1 As Boolean = False
        Dim verline As Boolean = False
        Dim wrapline As Boolean = False
        Dim x As Boolean = False
        Dim cntyline As Boolean = False, statline As Boolean = False, provline As Boolean = False, licline As Boolean = False
        Dim hzcsline As Boolean = False, yline As Boolean = False, xline As Boolean = False, gdatline As Boolean = False
        Dim longline As Boolean = False, latiline As Boolean = False, ctryline As Boolean = False, srvcline As Boolean = False
        Dim vervalue As Double = 0.0
        Dim paramcount2 As Integer = 0
        Dim coreParamLine As Boolean = False
        Dim coreDefLine As Boolean = False, InclParamLine As Boolean = False, InclDefline As Boolean = False, inclDataline As Boolean = False
        Dim coreDataline As Boolean = False, drillParamLine As Boolean = False, drillDefline As Boolean = False, drillDataline As Boolean = False
        Dim topsParamline As Boolean = False, topsDefline As Boolean = False, topsDataline As Boolean = False, testParamLine As Boolean = False
        Dim testDefline As Boolean = False, testDataline As Boolean = False
        Dim dlmLineFoundFlag As Boolean
        Dim paramCount As Integer = 0
        Dim curveCount As Integer = 0
        Dim paramDescCount As Integer = 0
        Dim curveDescCount As Integer = 0
        Dim tempState As String = Nothing
        Dim ctryValue As String = Nothing

        ' Clearing the shared reference here makes the first non-empty STRT, STOP or STEP units in
        ' ~Well the reference for the rest of those lines and for the first ~Curve line.
        rDepthUnits = Nothing
        fnum1 = FreeFile()
        Try
            FileOpen(fnum1, tempfile, OpenMode.Input)

            While Not EOF(fnum1)
                tempstring = LineInput(fnum1)

                tempstring = TrimLine(tempstring)
                If tempstring = vbNullString Then
                    ' blank line..nothing to check
                Else
' Inner section loops jump here with tempstring already holding the next section line, so it is
' classified without another read.
nextSection:
                    Do
                        varM = Mid(tempstring, 1, 1)
                        Select Case varM
                            Case "~"
                                ' paramcount2 counts section lines in order of appearance:
                                ' ~Version must be number 1 and ~Well number 2, which is how the
                                ' order errors below are found. Example: a file opening with ~Well
                                ' then ~Version gives ~Version the count 2 and ~Well the count 1,
                                ' so both lines add a message.
                                paramcount2 = paramcount2 + 1
                                strm = TrimLine(tempstring).ToUpper
                                Select Case True
                                    Case strm Like "~VERSIO*"
                                        If headt = True Then
                                            errorstring = errorstring & "...ERROR! more than one Version section"
                                        End If
                                        headt = True
                                        readve = False
                                        If paramcount2 = 1 Then
                                            ' first section in file
                                        Else
                                            errorstring = errorstring & "...ERROR! Version section is not the first section in file or Version section already exists." & vbCrLf
                                        End If
                                    ' The message below is added whenever ~Well is not the second
                                    ' section line, whether or not another ~Well was seen before.
                                    Case strm Like "~WEL*"
                                        If headw = True Then
                                            errorstring = errorstring & "...ERROR! more than one 'WELL' section"
                                        End If

                                        headw = True
                                        readve = False
                                        If paramcount2 = 2 Then
                                        Else
                                            errorstring = errorstring & "...ERROR! More than one 'Well' section in file." & vbCrLf
                                        End If
                                    ' ~Parameter and ~Log_Parameter share one inner loop below; no
                                    ' presence flag is kept for them, so their absence is not
                                    ' reported.
                                    Case strm Like "~PARA*" OrElse strm Like "~LOG_PARAM*"
                                        readve = False
                                    Case strm Like "~CURV*" OrElse strm Like "~LOG_DEFINITI*"
                                        If headd = True Then
                                            errorstring = errorstring & "...ERROR! more than one 'Curve' or 'Log_Definition' section in file"
                                        End If
                                        headd = True
                                        readve = False
                                    ' Any section name starting with ~A counts here because only
                                    ' the first two characters are compared. Setting headp and
                                    ' leaving the While ends header reading; later lines are left
                                    ' to the data checker.
                                    Case Mid(strm, 1, 2).ToUpper = "~A" OrElse strm Like "~ASCI*" OrElse strm Like "~LOG_DAT*"
                                        headp = True
                                        readve = True
                                        Exit While
                                    ' The optional LAS 3 sections are only recorded as present;
                                    ' readve True leaves their bodies to be skipped, and the flags
                                    ' feed the pairing checks in the Finally block.
                                    Case strm Like "~CORE_PARAM*"
                                        coreParamLine = True
                                        readve = True
                                    Case strm Like "~CORE_DEFINI*"
                                        coreDefLine = True

                                        readve = True
                                    Case strm Like "~CORE_DAT*"
                                        coreDataline = True
                                        readve = True

                                    Case strm Like "~INCLINOMETRY_PARAM*"
                                        InclParamLine = True
                                        readve = True

                                    Case strm Like "~INCLINOMETRY_DEFINI*"
                                        InclDefline = True
                                        readve = True

                                    Case strm Like "~INCLINOMETRY_DAT*"
                                        inclDataline = True
                                        readve = True

                                    Case strm Like "~DRILLING_PARAM*"
                                        drillParamLine = True
                                        readve = True

                                    Case strm Like "~DRILLING_DEFINI*"
                                        drillDefline = True
                                        readve = True

                                    Case strm Like "~DRILLING_DAT*"
                                        drillDataline = True
                                        readve = True

                                    Case strm Like "~TOPS_PARAM*"
                                        topsParamline = True
                                        readve = True

                                    Case strm Like "~TOPS_DEFINI*"
                                        topsDefline = True
                                        readve = True

                                    Case strm Like "~TOPS_DAT*"
                                        topsDataline = True
                                        readve = True

                                    Case strm Like "~TEST_PARAM*"
                                        testParamLine = True
                                        readve = True

                                    Case strm Like "~TEST_DEFINI*"
                                        testDefline = True
                                        readve = True

                                    Case strm Like "~TEST_DAT*"
                                        testDataline = True
                                        readve = True
                                    ' Unknown section names get the same treatment: their lines
                                    ' are skipped by the outer loop.
                                    Case Else

                                        ' unknown line.. 
                                        readve = True
                                End Select
                            ' A comment line reached by the outer loop ends this pass without
                            ' touching readve.
                            Case "#"
                                ' comment line..do nothing
                                Exit Do
                            Case Else
                                ' nothing on this path
                        End Select
                        ' readve True ends this pass so the outer loop reads the next line; for a
                        ' non-section line readve keeps the value from the last section line, so
                        ' lines of a skipped section are passed over one by one.
                        If readve = True Then
                            Exit Do
                        End If
                        ' Reached for the four detailed sections, or for a body line before any
                        ' section line, when strm is still Nothing, matches no pattern, and the
                        ' Case Else loop skips ahead to the first "~" line.
                        Select Case True
                            Case strm Like "~VERSIO*"
                                ' mycount2 advances for every line read so DLM warnings name the
                                ' right line. A "~" line hands control back to nextSection; blank
                                ' and "#" lines are skipped. If the file ends inside a section,
                                ' LineInput raises an exception and control passes to the Catch
                                ' block.
                                Do
                                    mycount2 = mycount2 + 1
                                    tempstring = FileSystem.LineInput(fnum1)
                                    tempstring = TrimLine(tempstring)
                                    If tempstring = vbNullString Then
                                        ' do nothing
                                    ElseIf Mid(tempstring, 1, 1) = "~" Then
                                        GoTo nextSection
                                    ElseIf Mid(tempstring, 1, 1) = "#" Then
                                        ' nothing...get next line
                                    Else
                                        ReadLineComponents(tempstring, mycount2)
                                        Select Case mnem1
                                            Case "VERS"
                                                ' vervalue is Val of the uppercased value, so "3.0"
                                                ' and "3" both give 3. A repeated VERS line is
                                                ' reported only when its own value is 3; with any
                                                ' other value the line just marks VERS as present.
                                                vervalue = Val(value1)
                                                If vervalue = 3 Then
                                                    If verline = True Then
                                                        errorstring = errorstring & "...ERROR! more than one VERS line found in ~V section" & vbCrLf
                                                    Else
                                                        verline = True
                                                    End If
                                                Else
                                                    verline = True
                                                End If
                                            ' value1 is already uppercased, so "no" passes. Any
                                            ' other value is an error, a repeat is reported only
                                            ' when it says NO, and either way WRAP is marked
                                            ' present.
                                            Case "WRAP"
                                                If value1 = "NO" Then
                                                    If wrapline = True Then
                                                        errorstring = errorstring & "...ERROR! more than one WRAP line found in ~V section" & vbCrLf
                                                    End If

                                                Else
                                                    errorstring = errorstring & "...ERROR!.. Wrap value must be 'NO' for LAS vers 3.0." & vbCrLf
                                                End If
                                                wrapline = True
                                            ' dlmLineFoundFlag feeds the missing-DLM warning in
                                            ' the Finally block. An unrecognised DLM value is
                                            ' reported only when withWarnings is True, and that
                                            ' warning goes into the returned error string, not
                                            ' result2.
                                            Case "DLM"
                                                dlmLineFoundFlag = True
                                                If value1 = "SPACE" OrElse value1 = "COMMA" OrElse value1 = "TAB" Then
                                                    'ok
                                                Else
                                                    If withWarnings = True Then
                                                        errorstring = errorstring & "...Warning! line number: " & mycount2 & " DLM value must be 'COMMA', 'SPACE' or 'TAB'" & vbCrLf
                                                    End If
                                                End If
                                        End Select

                                    End If
                                Loop
                            Case strm Like "~WEL*"
                                Do
                                    mycount2 = mycount2 + 1
                                    tempstring = FileSystem.LineInput(fnum1)
                                    tempstring = TrimLine(tempstring)
                                    If tempstring = vbNullString Then
                                        ' do nothing
                                    ElseIf Mid(tempstring, 1, 1) = "~" Then
                                        GoTo nextSection
                                    ElseIf Mid(tempstring, 1, 1) = "#" Then
                                        ' nothing...get next line
                                    Else
                                        ' Each ~Well line goes through ReadLineComponents before
                                        ' the checks, so the shared fields below belong to this
                                        ' line. A mnemonic containing a space is an error whatever
                                        ' else the line holds.
                                        ReadLineComponents(tempstring, mycount2)
                                        If mnem1.Contains(" ") Then
                                            errorstring = errorstring & "...ERROR!..Mnemonic '" & mnem1 & " ' in ~WEL section contains a space. Spaces within a mnemonic Is Not allowed." & vbCrLf
                                        End If

                                        Select Case mnem1
                                            ' STRT, STOP and STEP each pass their units to
                                            ' ChkDepthUnits, which records the first non-empty
                                            ' units or compares with them. Example: STRT.M, STOP.M
                                            ' and STEP.F give an inconsistency error on the STEP
                                            ' line only. Each line must have a value, and a repeat
                                            ' of the same mnemonic is an error.
                                            Case "STRT"
                                                tempState = Trim(ChkDepthUnits(Trim(units1)))
                                                If tempState = vbNullString Then
                                                    ' depth units are COnsistant..no error
                                                Else
                                                    errorstring = errorstring & tempState & vbCrLf
                                                End If
                                                units1 = Trim(units1)
                                                If value1 = vbNullString Then
                                                    errorstring = errorstring & "...ERROR! STRT line in ~W section; Start value Is missing" & vbCrLf
                                                End If
                                                If strt = True Then
                                                    errorstring = errorstring & "...ERROR! more than one STRT line found in ~W section" & vbCrLf
                                                End If
                                                strt = True
                                            Case "STOP"
                                                tempState = Trim(ChkDepthUnits(Trim(units1)))
                                                If tempState = vbNullString Then
                                                    ' depth units are consistant..no error
                                                Else
                                                    errorstring = errorstring & tempState & vbCrLf
                                                End If
                                                units1 = Trim(units1)

                                                If value1 = vbNullString Then
                                                    errorstring = errorstring & "...ERROR! STOP line in ~W section; Stop value Is missing" & vbCrLf
                                                End If
                                                If stop0 = True Then
                                                    errorstring = errorstring & "ERROR! more than one STOP line found in ~W section" & vbCrLf
                                                End If
                                                stop0 = True
                                            Case "STEP"
                                                tempState = ChkDepthUnits(Trim(units1))
                                                If tempState = vbNullString Then
                                                    ' depth units are consistant..no error
                                                Else
                                                    errorstring = errorstring & tempState & vbCrLf
                                                End If
                                                units1 = Trim(units1)
                                                If value1 = vbNullString Then
                                                    errorstring = errorstring & "...ERROR! STEP line in ~W section; Step value Is missing" & vbCrLf
                                                End If
                                                If step0 = True Then
                                                    errorstring = errorstring & "...ERROR! more than one STEP line found in ~W section" & vbCrLf
                                                End If
                                                step0 = True
                                            ' NULL with no value, or a second NULL line, is an
                                            ' error; most of the following mnemonics only add a
                                            ' warning to result2 when empty, and each sets its
                                            ' flag for the presence checks in the Finally block.
                                            Case "NULL"
                                                If value1 = vbNullString Then
                                                    errorstring = errorstring & "...ERROR! NULL line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                If null1 = True Then
                                                    errorstring = errorstring & "...ERROR! more than one NULL line found in ~W section" & vbCrLf
                                                End If
                                                null1 = True
                                            ' Empty COMP, WELL, FLD and similar entries add
                                            ' warnings to result2, which reach the log only when
                                            ' withWarnings is True; empty UWI is the exception and
                                            ' is returned as an error.
                                            Case "COMP"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! COMP line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                comp1 = True
                                            Case "WELL"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! WELL line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                well1 = True
                                            Case "FLD"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! FLD line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                fld1 = True
                                            ' The time check runs only for a non-empty DATE when
                                            ' the uXDateWithTime box is ticked; CheckTimeIndex
                                            ' returns vbNullString when the value contains a
                                            ' ##:##:## pattern.
                                            Case "DATE"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! DATE line in ~W section; No information has been specified" & vbCrLf
                                                Else
                                                    If uXDateWithTime.Checked = True Then
                                                        ' check date for time
                                                        If CheckTimeIndex(value1) = vbNullString Then

                                                        Else
                                                            errorstring = errorstring & "...ERROR!  No time element found on 'DATE' line" & vbCrLf
                                                        End If
                                                    End If
                                                End If
                                                date1 = True
                                            Case "LOC"
                                                If value1 = vbNullString And withWarnings Then
                                                    result2 = result2 & "Warning! LOC line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                loc1 = True
                                            Case "UWI"
                                                If value1 = vbNullString Then
                                                    errorstring = errorstring & "...ERROR! UWI line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                uwi1 = True
                                            Case "SRVC"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! SRVC line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                srvcline = True
                                            ' ctryValue keeps the uppercased country for the CA
                                            ' and US rules in the Finally block; an empty CTRY
                                            ' leaves it Nothing, so neither rule applies.
                                            Case "CTRY"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! CTRY line in ~W section; No information has been specified" & vbCrLf
                                                Else
                                                    ctryValue = value1.ToUpper
                                                End If
                                                ctryline = True
                                            Case "LATI"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! LATI line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                latiline = True
                                            Case "LONG"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! LONG line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                longline = True
                                            Case "GDAT"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! GDAT line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                gdatline = True
                                            Case "X"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! X line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                xline = True
                                            Case "Y"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! Y line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                yline = True
                                            Case "HZCS"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! HZCS line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                hzcsline = True
                                            Case "LIC"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! LIC line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                licline = True
                                            Case "PROV"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! PROV line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                provline = True
                                            Case "STAT"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! STAT line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                statline = True
                                            Case "CNTY"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! CNTY line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                cntyline = True
                                            Case "API"
                                                If value1 = vbNullString Then
                                                    result2 = result2 & "...Warning! API line in ~W section; No information has been specified" & vbCrLf
                                                End If
                                                api1 = True
                                        End Select
                                    End If
                                Loop
                            ' Parameter lines are checked for a space in the mnemonic and, when
                            ' withWarnings is True, for missing units and descriptions, each with
                            ' its own three-warning cap.
                            Case strm Like "~PARAM*" OrElse strm Like "~LOG_PARAM*"
                                Do

                                    tempstring = FileSystem.LineInput(fnum1)
                                    tempstring = TrimLine(tempstring)
                                    mycount2 = mycount2 + 1
                                    If tempstring = vbNullString Then
                                        '   ' do nothing
                                    ElseIf Mid(tempstring, 1, 1) = "~" Then
                                        GoTo nextSection
                                    ElseIf Mid(tempstring, 1, 1) = "#" Then
                                        ' nothing...get next line
                                    Else
                                        ReadLineComponents(tempstring, mycount2)
                                        If mnem1.Contains(" ") Then
                                            errorstring = errorstring & "...ERROR!..Mnemonic '" & mnem1 & " ' in ~PARAM section contains a space. Spaces within a mnemonic Is Not allowed." & vbCrLf
                                        End If
                                        ' The two Ifs run on the same line, so the third unitless
                                        ' parameter raises paramCount from 2 to 3 and then
                                        ' immediately writes the suppression notice, leaving 4.
                                        ' Five unitless parameters therefore log three named
                                        ' warnings and one notice. The description counter below
                                        ' works the same way.
                                        If Trim(units1) = vbNullString Then
                                            If paramCount < 3 And withWarnings = True Then
                                                result2 = result2 & "Warning! No units specified for: " & mnem1 & " in ~P section." & vbCrLf
                                                paramCount = paramCount + 1
                                            End If
                                        End If
                                        If Trim(units1) = vbNullString And withWarnings = True Then
                                            If paramCount = 3 Then
                                                result2 = result2 & "Warning! more than 2 curves in Parameter section without units. Repeat warnings suppressed" & vbCrLf
                                                paramCount = paramCount + 1
                                            End If
                                        End If
                                        If descrip1 = vbNullString And withWarnings = True Then
                                            If paramDescCount < 3 Then
                                                result2 = result2 & "Warning! Description missing for: " & mnem1 & " in ~P section." & vbCrLf
                                                paramDescCount = paramDescCount + 1
                                            End If
                                        End If
                                        If descrip1 = vbNullString And withWarnings = True Then
                                            If paramDescCount = 3 Then
                                                result2 = result2 & "Warning! more than 2 curves in Parameter section without descriptions. Repeat warnings suppressed" & vbCrLf
                                                paramDescCount = paramDescCount + 1
                                            End If
                                        End If
                                    End If
                                Loop
                            ' Curve lines get the same space, unit and description checks as
                            ' parameters, capped through curveCount and curveDescCount; in
                            ' addition the first curve's units join the depth-unit consistency
                            ' check.
                            Case strm Like "~CURV*" OrElse strm Like "~LOG_DEFINI*"
                                Do

                                    tempstring = FileSystem.LineInput(fnum1)
                                    tempstring = TrimLine(tempstring)
                                    mycount2 = mycount2 + 1
                                    If tempstring = vbNullString Then
                                        ' do nothing
                                    ElseIf Mid(tempstring, 1, 1) = "~" Then
                                        GoTo nextSection
                                    ElseIf Mid(tempstring, 1, 1) = "#" Then
                                        ' nothing...get next line
                                    Else
                                        ReadLineComponents(tempstring, mycount2)
                                        If mnem1.Contains(" ") Then
                                            errorstring = errorstring & "...ERROR!..Mnemonic '" & mnem1 & " ' in ~CURV section contains a space. Spaces within a mnemonic Is Not allowed." & vbCrLf
                                        End If

                                        ' readver is True only until the first curve line, so only
                                        ' that line's units go to ChkDepthUnits; its mnemonic is
                                        ' not checked here, unlike in ChkWellHeader.
                                        If readver = True Then
                                            readver = False
                                            tempState = Trim(ChkDepthUnits(Trim(units1)))
                                            If tempState = vbNullString Then
                                                ' depth units are consistant..no error
                                            Else
                                                errorstring = errorstring & tempState & vbCrLf
                                            End If
                                        End If
                                        dep1 = dep1 + 1
                                        If Trim(units1) = vbNullString Then
                                            If curveCount < 3 And withWarnings = True Then
                                                result2 = result2 & "Warning! No units specified for curve " & mnem1 & " in ~C section." & vbCrLf
                                                curveCount = curveCount + 1
                                            End If
                                        End If
                                        If Trim(units1) = vbNullString Then
                                            If curveCount = 3 And withWarnings = True Then
                                                result2 = result2 & "Warning! more than 2 curves in Curve section without units. Repeat warnings suppressed" & vbCrLf
                                                curveCount = curveCount + 1
                                            End If
                                        End If
                                        If descrip1 = vbNullString And withWarnings = True Then
                                            If curveDescCount < 3 Then
                                                result2 = result2 & "Warning! Description missing for: " & mnem1 & " in ~C section." & vbCrLf
                                                curveDescCount = curveDescCount + 1
                                            End If
                                        End If
                                        If descrip1 = vbNullString And withWarnings = True Then
                                            If curveDescCount = 3 Then
                                                result2 = result2 & "Warning! more than 2 curves in Curve section without descriptions. Repeat warnings suppressed" & vbCrLf
                                                curveDescCount = curveDescCount + 1
                                            End If
                                        End If
                                    End If
                                Loop
                            ' Any other case reaching here, such as body lines before the first
                            ' section line, has its lines read and discarded until the next "~"
                            ' line.
                            Case Else
                                Do

                                    tempstring = FileSystem.LineInput(fnum1)
                                    tempstring = TrimLine(tempstring)
                                    mycount2 += 1
                                    If tempstring = vbNullString Then
                                        ' do nothing
                                    ElseIf Mid(tempstring, 1, 1) = "~" Then
                                        GoTo nextSection
                                    ElseIf Mid(tempstring, 1, 1) = "#" Then
                                        ' nothing..next line
                                    End If
                                Loop
                        End Select
                    Loop
                End If
                ' Counts the line the outer loop just read; the inner loops count their own reads.
                mycount2 = mycount2 + 1
            End While
            FileClose(fnum1)
        Catch ex As Exception

            ' An exception, including reading past the end inside a section, adds one generic
            ' message; the Finally checks still run, so a file cut short also gets every
            ' missing-item error.
            FileClose(fnum1)
            errorstring = errorstring & "...ERROR! - undefined in header" & vbCrLf
        Finally
            ' These checks run after both a normal finish and an exception, turning each presence
            ' flag into an error; only the DLM check depends on withWarnings.
            If dlmLineFoundFlag = False And withWarnings Then
                errorstring = errorstring & "...WARNING! Missing 'DLM' line in Version section..assuming space delimitor" & vbCrLf
            End If
            If headt = False Then
                errorstring = errorstring & "...ERROR! Version section (~V) not found" & vbCrLf
            End If
            If headw = False Then
                errorstring = errorstring & "...ERROR! Well section (~W) not found" & vbCrLf
            End If
            If verline = False Then
                errorstring = errorstring & "...ERROR! VERS line not found in Version section" & vbCrLf
            End If
            If wrapline = False Then
                errorstring = errorstring & "...ERROR! WRAP line not found in Version section" & vbCrLf
            End If
            If headd = False Then
                errorstring = errorstring & "...ERROR! Curve section (~C) not found" & vbCrLf
            End If
            If headp = False Then
                errorstring = errorstring & "...ERROR! Data section (~A) not found" & vbCrLf
            End If
            If strt = False Then
                errorstring = errorstring & "...ERROR! STRT line not found in Well section" & vbCrLf
            End If
            If stop0 = False Then
                errorstring = errorstring & "...ERROR! STOP line not found in Well section" & vbCrLf
            End If
            If step0 = False Then
                errorstring = errorstring & "...ERROR! STEP line not found in Well section" & vbCrLf
            End If
            If null1 = False Then
                errorstring = errorstring & "...ERROR! NULL line not found in Well section" & vbCrLf
            End If
            If comp1 = False Then
                errorstring = errorstring & "...ERROR! COMP line not found in Well section" & vbCrLf
            End If
            If well1 = False Then
                errorstring = errorstring & "...ERROR! WELL line not found in Well section" & vbCrLf
            End If
            If fld1 = False Then
                errorstring = errorstring & "...ERROR! FLD line not found in Well section" & vbCrLf
            End If
            If loc1 = False Then
                errorstring = errorstring & "...ERROR! LOC line not found in Well section" & vbCrLf
            End If
            If date1 = False Then
                errorstring = errorstring & "...ERROR! DATE line not found in Well section" & vbCrLf
            End If
            If ctryline = False Then
                errorstring = errorstring & "...ERROR! CTRY line not found in Well section" & vbCrLf
            End If

            If srvcline = False Then
                errorstring = errorstring & "...ERROR! SRVC line not found in Well section" & vbCrLf
            End If
            ' For CTRY "CA" an error is raised only when UWI, PROV and LIC are all absent; any one
            ' of them satisfies the rule, so CA with only LIC passes.
            If ctryValue = "CA" And uwi1 = False And provline = False And licline = False Then
                errorstring = errorstring & "...ERROR! Missing 'CTRY', 'UWI', 'PROV' or 'LIC' line in Well section" & vbCrLf
            End If
            ' For "US" the same rule applies to STAT, CNTY and API.
            If ctryValue = "US" And statline = False And cntyline = False And api1 = False Then
                errorstring = errorstring & "...ERROR! Missing 'CTRY', 'API', 'CNTY' or 'STAT' line in Well section" & vbCrLf
            End If
            ' X and Y together satisfy the location rule; otherwise both LATI and LONG are needed.
            ' Example: X without Y, plus LATI without LONG, gives the error.
            If xline = True And yline = True Then
                ' X and Y lines found
            ElseIf latiline = False OrElse longline = False Then
                errorstring = errorstring & "...ERROR! Missing 'X' and 'Y' lines or missing lat and long lines in well section" & vbCrLf
            End If
            ' Each definition/data pair must appear together: one without the other is an error,
            ' while having neither is fine. Parameter sections take no part in these pairing
            ' checks.
            If coreDataline = False And coreDefLine = True Then
                errorstring = errorstring & "...ERROR! Missing a 'Core_Data' or 'Core_Definition'  section" & vbCrLf
            End If
            If coreDataline = True And coreDefLine = False Then
                errorstring = errorstring & "...ERROR! Missing a 'Core_Data' or 'Core_Definition'  section" & vbCrLf
            End If
            If testDataline = False And testDefline = True Then
                errorstring = errorstring & "...ERROR! Missing a 'Test_Data' or 'Test_Definition'  section" & vbCrLf
            End If
            If testDataline = True And testDefline = False Then
                errorstring = errorstring & "...ERROR! Missing a 'Test_Data' or 'Test_Definition'  section" & vbCrLf
            End If

            If drillDataline = False And drillDefline = True Then
                errorstring = errorstring & "...ERROR! Missing a 'Drilling_Data', 'Drilling_Definition' or 'Drilling_Parameter' section" & vbCrLf
            End If
            If drillDataline = True And drillDefline = False Then
                errorstring = errorstring & "...ERROR! Missing a 'Drilling_Data', 'Drilling_Definition' or 'Drilling_Parameter' section" & vbCrLf
            End If
            If topsDataline = False And topsDefline = True Then
                errorstring = errorstring & "...ERROR! Missing a 'Tops_Data' or 'Tops_Definition' section" & vbCrLf
            End If
            If topsDataline = True And topsDefline = False Then
                errorstring = errorstring & "...ERROR! Missing a 'Tops_Data' or 'Tops_Definition'  section" & vbCrLf
            End If
            If inclDataline = False And InclDefline = True Then
                errorstring = errorstring & "...ERROR! Missing a 'Inclinometry_Data' or 'Inclinometry_Definition'  section" & vbCrLf
            End If
            If inclDataline = True And InclDefline = False Then
                errorstring = errorstring & "...ERROR! Missing a 'Inclinometry_Data' or 'Inclinometry_Definition'  section" & vbCrLf
            End If
        End Try
        ' Warnings never enter the return value; when withWarnings is True they are trimmed and
        ' written to the log here, which puts them ahead of the errors that NewCertify logs after
        ' this returns.
        If withWarnings = True And Trim(result2) <> vbNullString Then
            result2 = Trim(result2)
            PutInLogFile(result2.TrimEnd)

        End If

        ' errorstring stays Nothing when no check fired, so the caller receives vbNullString.
        If errorstring = vbNullString Then
            Return vbNullString
        Else
            Return errorstring.TrimEnd
        End If
    End Function
    ''' <summary>
    ''' Returns vbNullString when the text contains two digits, colon, two digits, colon, two digits
    ''' anywhere, such as "12:05:30", and " Err " otherwise. The padding spaces do not change the
    ''' outcome, since the surrounding asterisks also match empty text.
    ''' </summary>
    Private Function CheckTimeIndex(ByVal DateLine As String) As String
        DateLine = " " & DateLine & " "
        If DateLine Like "*##:##:##*" Then
            ' ok do nothing
        Else
            Return " Err "
        End If
        Return vbNullString
    End Function
    ''' <summary>
    ''' Header check for files not treated as LAS 3, built like V3_ChkWellHeader but classifying
    ''' sections by their first two characters. Section bodies are read only when vers is 2; for any
    ''' other value only section presence is tracked, so VERS, WRAP and the ~Well items are then
    ''' reported missing. Reading ends at the ~A line. Missing-item checks run after the Try instead
    ''' of in a Finally, and there are no country, location or optional-section rules.
    ''' </summary>
    Private Function ChkWellHeader(ByVal tempfile As String, ByVal vers As Integer, ByVal rDepthUnits As String, ByVal withWarnings As Boolean) As String
        Dim errorstring As String
        Dim fileline As String
        Dim fnum1 As Integer
        Dim tempstring As String = Nothing
        Dim strm As String = Nothing
        Dim strm2 As String = Nothing
        Dim mycount2 As Integer = 1
        Dim dep1 As Integer
        Dim result2 As String
        Dim tempVal As Double
        Dim varM As String
        Dim readve As Boolean
        Dim readver As Boolean = True
        Dim headt As Boolean = False
        Dim headw As Boolean = False
        Dim headv As Boolean = False
        Dim headp As Boolean = False
        Dim headd As Boolean = False
        Dim strt As Boolean = False
        Dim stop0 As Boolean = False
        Dim step0 As Boolean = False
        Dim null1 As Boolean = False
        Dim comp1 As Boolean = False
        Dim well1 As Boolean = False
        Dim fld1 As Boolean = False
        Dim loc1 As Boolean = False
        Dim date1 As Boolean = False
        Dim uwi1 As Boolean = False
        Dim api1 As Boolean = False
        Dim verline As Boolean = False, wrapline As Boolean = False, vervalue As Double = 0.0
        Dim x As Boolean = False, curveCount As Integer = 0, paramCount As Integer = 0
        Dim cntyline As Boolean = False, statline As Boolean = False, coreParamLine As Boolean = False
        Dim coreDefLine As Boolean = False, InclParamLine As Boolean = False, InclDefline As Boolean = False, inclDataline As Boolean = False
        Dim coreDataline As Boolean = False, drillParamLine As Boolean = False, drillDefline As Boolean = False, drillDataline As Boolean = False
        Dim topsParamline As Boolean = False, topsDefline As Boolean = False, topsDataline As Boolean = False, testParamLine As Boolean = False
        Dim testDefline As Boolean = False, testDataline As Boolean = False
        Dim paramcount2 As Integer = 0
        Dim paramDescCount As Integer
        Dim curveDescCount As Integer
        Dim tempState As String = Nothing


        fnum1 = FreeFile()
        Try

            FileOpen(fnum1, tempfile, OpenMode.Input)

            While Not EOF(fnum1)
                tempstring = LineInput(fnum1)

                tempstring = TrimLine(tempstring)
                If tempstring = vbNullString Then
                    ' blank line..nothing to check
                Else
nextSection:
                    Do
                        varM = Mid(tempstring, 1, 1)
                        Select Case varM
                            Case "~"
                                readve = False
                                ' For vers 3 section lines are not classified; readve stays False
                                ' and the vers = 2 block below is skipped, so each line just ends
                                ' the pass.
                                Select Case vers
                                    Case 3
                                        ' do nothing...don't check in this sub 
                                    Case Else
                                        strm = TrimLine(tempstring).ToUpper
                                        ' Only the first two characters are compared, so
                                        ' "~VERSION" and "~V" are the same section; a second ~V,
                                        ' ~W or ~C is an error.
                                        Select Case Mid(strm, 1, 2)
                                            Case "~V"
                                                If headt Then
                                                    errorstring = errorstring & "...ERROR! - more than one ~V section" & vbCrLf

                                                Else
                                                    headt = True
                                                End If
                                                readve = False

                                            Case "~W"
                                                If headw Then
                                                    'already
                                                    errorstring = errorstring & "...ERROR! - more than one ~W section" & vbCrLf
                                                Else
                                                    headw = True
                                                End If
                                                readve = False

                                            Case "~C"
                                                If headd Then
                                                    'already
                                                    errorstring = errorstring & "...ERROR! - more than one ~C section" & vbCrLf
                                                Else
                                                    headd = True
                                                End If
                                                readve = False

                                            Case "~P"
                                                'test if parameter section also
                                                readve = False
                                            ' ~A, including ~ASCII, ends header reading at once
                                            ' through eofl; any other section sets readve so its
                                            ' lines are skipped by the outer loop.
                                            Case Else
                                                ' unknown line.. 
                                                If Mid(strm, 1, 2) = "~A" Then
                                                    headp = True
                                                    GoTo eofl
                                                End If
                                                readve = True
                                        End Select
                                End Select
                            Case "#"
                                Exit Do
                        End Select
                        If readve = True Then
                            Exit Do
                        End If
                        ' Each inner loop below ends only by jumping to nextSection on a "~" line
                        ' or by an exception; the Exit Do after this block covers vers values with
                        ' no body parsing.
                        If vers = 2 Then
                            strm = Mid(strm, 1, 2)
                            Select Case strm
                                Case "~V"
                                    Do
                                        mycount2 = mycount2 + 1
                                        tempstring = FileSystem.LineInput(fnum1)
                                        tempstring = TrimLine(tempstring)
                                        If tempstring = vbNullString Then
                                        ElseIf Mid(tempstring, 1, 1) = "~" Then
                                            GoTo nextSection
                                        ElseIf Mid(tempstring, 1, 1) = "#" Then
                                            ' nothing...get next line
                                        Else
                                            ReadLineComponents(tempstring, mycount2)
                                            If mnem1.Contains(" ") Then
                                                errorstring = errorstring & "...ERROR!..Mnemonic '" & mnem1 & " ' in ~V section contains a space. Spaces within a mnemonic Is Not allowed." & vbCrLf
                                            End If
                                            Select Case mnem1
                                                ' A second VERS line is reported only when its value
                                                ' reads as 1.2 or 2.0; other values just mark VERS
                                                ' as present.
                                                Case "VERS"
                                                    vervalue = Val(value1)
                                                    If vervalue = 1.2 Or vervalue = 2.0 Then
                                                        If verline = True Then
                                                            errorstring = errorstring & "...ERROR! more than one VERS line found in ~V section" & vbCrLf
                                                        Else
                                                            verline = True
                                                        End If
                                                    Else
                                                        verline = True
                                                    End If
                                                ' Both YES and NO are accepted here, compared
                                                ' case-insensitively; any other value is an error
                                                ' naming the line and does not mark WRAP as present.
                                                Case "WRAP"
                                                    If value1.ToUpper = "YES" Or value1.ToUpper = "NO" Then
                                                        If wrapline = True Then
                                                            errorstring = errorstring & "...ERROR! more than one WRAP line found in ~V section" & vbCrLf
                                                        End If
                                                        wrapline = True
                                                    Else
                                                        errorstring = errorstring & "...ERROR! line " & mycount2 & "Wrap line value Not recognized" & vbCrLf
                                                    End If
                                            End Select
                                        End If
                                    Loop
                                Case "~W"
                                    Do
                                        mycount2 = mycount2 + 1
                                        tempstring = FileSystem.LineInput(fnum1)
                                        tempstring = TrimLine(tempstring)
                                        If tempstring = vbNullString Then
                                            ' do nothing..next line
                                        ElseIf Mid(tempstring, 1, 1) = "~" Then
                                            GoTo nextSection
                                        ElseIf Mid(tempstring, 1, 1) = "#" Then
                                            ' nothing...get next line
                                        Else
                                            ReadLineComponents(tempstring, mycount2)
                                            If mnem1.Contains(" ") Then
                                                errorstring = errorstring & "...ERROR!..Mnemonic '" & mnem1 & " ' in ~W section contains a space. Spaces within a mnemonic Is Not allowed." & vbCrLf
                                            End If
                                            Select Case mnem1
                                                ' Same unit consistency check as in the LAS 3
                                                ' checker, with the extra rule that STRT, STOP and
                                                ' STEP must each carry units. Example: "STRT. 100.0
                                                ' :" gives only the missing-units error, because
                                                ' empty units do not become the reference; the next
                                                ' line with units sets it.
                                                Case "STRT"
                                                    tempState = Trim(ChkDepthUnits(Trim(units1)))
                                                    If tempState = vbNullString Then
                                                        ' depth units are COnsistant..no error
                                                    Else
                                                        errorstring = errorstring & tempState & vbCrLf
                                                    End If
                                                    units1 = Trim(units1)
                                                    If Trim(units1) = vbNullString Then
                                                        If vers = 2 Then
                                                            errorstring = errorstring & "...ERROR! No units specified for start depth." & vbCrLf
                                                        End If
                                                    End If
                                                    If value1 = vbNullString Then
                                                        errorstring = errorstring & "...ERROR! STRT line in ~W section; Start value Is missing" & vbCrLf
                                                    End If
                                                    If strt = True Then
                                                        errorstring = errorstring & "...ERROR! more than one STRT line found in ~W section" & vbCrLf
                                                    End If
                                                    strt = True
                                                Case "STOP"
                                                    tempState = ChkDepthUnits(Trim(units1))
                                                    If tempState = vbNullString Then
                                                        ' depth units are consistant..no error
                                                    Else
                                                        errorstring = errorstring & tempState & vbCrLf
                                                    End If
                                                    units1 = Trim(units1)
                                                    If Trim(units1) = vbNullString Then
                                                        If vers = 2 Then
                                                            errorstring = errorstring & "...ERROR! No units specified for stop depth." & vbCrLf
                                                        End If
                                                    End If
                                                    If value1 = vbNullString Then
                                                        errorstring = errorstring & "...ERROR! STOP line in ~W section; Stop value Is missing" & vbCrLf
                                                    End If
                                                    If stop0 = True Then
                                                        errorstring = errorstring & "ERROR! more than one STOP line found in ~W section" & vbCrLf
                                                    End If
                                                    stop0 = True
                                                Case "STEP"
                                                    tempState = ChkDepthUnits(Trim(units1))
                                                    If tempState = vbNullString Then
                                                        ' depth units are COnsistant..no error
                                                    Else
                                                        errorstring = errorstring & tempState & vbCrLf
                                                    End If
                                                    units1 = Trim(units1)
                                                    If Trim(units1) = vbNullString Then
                                                        If vers = 2 Then
                                                            errorstring = errorstring & "...ERROR! No units specified for step depth." & vbCrLf
                                                        End If
                                                    End If

                                                    If value1 = vbNullString Then
                                                        errorstring = errorstring & "...ERROR! STEP line in ~W section; Step value Is missing" & vbCrLf
                                                    End If
                                                    If step0 = True Then
                                                        errorstring = errorstring & "...ERROR! more than one STEP line found in ~W section" & vbCrLf
                                                    End If
                                                    step0 = True

                                                Case "NULL"
                                                    If value1 = vbNullString Then
                                                        errorstring = errorstring & "...ERROR! NULL line in ~W section; No information has been specified" & vbCrLf
                                                    End If
                                                    If null1 = True Then
                                                        errorstring = errorstring & "...ERROR! more than one NULL line found in ~W section" & vbCrLf
                                                    End If
                                                    null1 = True
                                                Case "COMP"
                                                    If value1 = vbNullString Then
                                                        result2 = result2 & "Warning! COMP line in ~W section; No information has been specified" & vbCrLf
                                                    End If
                                                    comp1 = True
                                                Case "WELL"
                                                    If value1 = vbNullString Then
                                                        result2 = result2 & "Warning! WELL line in ~W section; No information has been specified" & vbCrLf
                                                    End If
                                                    well1 = True
                                                Case "FLD"
                                                    If value1 = vbNullString Then
                                                        result2 = result2 & "Warning! FLD line in ~W section; No information has been specified" & vbCrLf
                                                    End If
                                                    fld1 = True
                                                Case "DATE"
                                                    If value1 = vbNullString Then
                                                        result2 = result2 & "Warning! DATE line in ~W section; No information has been specified" & vbCrLf
                                                    Else
                                                        If uXDateWithTime.Checked = True Then
                                                            ' check date for time
                                                            If CheckTimeIndex(value1) = vbNullString Then

                                                            Else
                                                                errorstring = errorstring & "...ERROR!  No time element found on 'DATE' line" & vbCrLf
                                                            End If
                                                        End If
                                                    End If
                                                    date1 = True
                                                Case "LOC"
                                                    If value1 = vbNullString Then
                                                        result2 = result2 & "Warning! LOC line in ~W section; No information has been specified" & vbCrLf
                                                    End If
                                                    loc1 = True
                                                ' API sets the same flag as UWI, so either line
                                                ' satisfies the "UWI Or API" check at the end.
                                                Case "API"
                                                    If value1 = vbNullString Then
                                                        result2 = result2 & "Warning! API line in ~W section; No information has been specified" & vbCrLf
                                                    End If
                                                    uwi1 = True
                                                Case "UWI"
                                                    If value1 = vbNullString Then
                                                        result2 = result2 & "Warning! UWI line in ~W section; No information has been specified" & vbCrLf
                                                    End If
                                                    uwi1 = True
                                            End Select
                                        End If
                                    Loop
                                ' Parameter checks mirror the LAS 3 ones without withWarnings
                                ' gating; the warnings still reach the log only when withWarnings
                                ' is True.
                                Case "~P"
                                    Do

                                        tempstring = FileSystem.LineInput(fnum1)
                                        tempstring = TrimLine(tempstring)
                                        mycount2 = mycount2 + 1
                                        If tempstring = vbNullString Then
                                            '   ' do nothing
                                        ElseIf Mid(tempstring, 1, 1) = "~" Then
                                            GoTo nextSection
                                        ElseIf Mid(tempstring, 1, 1) = "#" Then
                                            ' nothing...get next line
                                        Else
                                            ReadLineComponents(tempstring, mycount2)
                                            If mnem1.Contains(" ") Then
                                                errorstring = errorstring & "...ERROR!..Mnemonic '" & mnem1 & "' in ~P section contains a space.Spaces within a mnemonic is not allowed." & vbCrLf
                                            End If
                                            ' As in the LAS 3 checker, the third unitless
                                            ' parameter writes both its own warning and the
                                            ' suppression notice on the same line.
                                            If Trim(units1) = vbNullString Then
                                                If paramCount < 3 Then
                                                    result2 = result2 & "Warning! No units specified for: " & mnem1 & " in ~P section." & vbCrLf
                                                    paramCount = paramCount + 1
                                                End If
                                            End If
                                            If Trim(units1) = vbNullString Then
                                                If paramCount = 3 Then
                                                    result2 = result2 & "Warning! more than 2 curves in Parameter section without units. Repeat warnings suppressed" & vbCrLf
                                                    paramCount = paramCount + 1
                                                End If
                                            End If
                                            If descrip1 = vbNullString Then
                                                If paramDescCount < 3 Then
                                                    result2 = result2 & "Warning! Description missing for: " & mnem1 & " in ~P section." & vbCrLf
                                                    paramDescCount = paramDescCount + 1
                                                End If
                                            End If
                                            If descrip1 = vbNullString Then
                                                If paramDescCount = 3 Then
                                                    result2 = result2 & "Warning! more than 2 curves in Parameter section without descriptions. Repeat warnings suppressed" & vbCrLf
                                                    paramDescCount = paramDescCount + 1
                                                End If
                                            End If
                                        End If
                                    Loop
                                Case "~C"
                                    Do

                                        tempstring = FileSystem.LineInput(fnum1)
                                        tempstring = TrimLine(tempstring)
                                        mycount2 = mycount2 + 1
                                        If tempstring = vbNullString Then
                                            ' do nothing
                                        ElseIf Mid(tempstring, 1, 1) = "~" Then
                                            GoTo nextSection
                                        ElseIf Mid(tempstring, 1, 1) = "#" Then
                                            ' nothing...get next line
                                        Else
                                            ReadLineComponents(tempstring, mycount2)
                                            If mnem1.Contains(" ") Then
                                                errorstring = errorstring & "...ERROR!..Mnemonic '" & mnem1 & " ' in ~C section contains a space. Spaces within a mnemonic Is Not allowed." & vbCrLf
                                            End If
                                            ' Only the first curve is examined by name: DEPT or
                                            ' DEPTH passes its units to ChkDepthUnits, any other
                                            ' name adds a warning and its units are not compared.
                                            If readver = True Then
                                                readver = False
                                                Select Case mnem1
                                                    Case "DEPT", "DEPTH"
                                                        tempState = ChkDepthUnits(Trim(units1))
                                                        If Trim(tempState) = vbNullString Then
                                                            ' depth units are COnsistant..no error
                                                        Else
                                                            errorstring = errorstring & tempState & vbCrLf
                                                        End If
                                                    Case Else
                                                        result2 &= "Warning! First curve in ~C section Is Not DEPT" & vbCrLf
                                                End Select
                                            End If
                                            dep1 = dep1 + 1
                                            If Trim(units1) = vbNullString Then
                                                If curveCount < 3 Then
                                                    result2 = result2 & "Warning! No units specified for curve " & mnem1 & " in ~C section." & vbCrLf
                                                    curveCount = curveCount + 1
                                                End If
                                            End If
                                            If Trim(units1) = vbNullString Then
                                                If curveCount = 3 Then
                                                    result2 = result2 & "Warning! more than 2 curves in Curve section without units. Repeat warnings suppressed" & vbCrLf
                                                    curveCount = curveCount + 1
                                                End If
                                            End If
                                            If descrip1 = vbNullString Then
                                                If curveDescCount < 3 Then
                                                    result2 = result2 & "Warning! Description missing for: " & mnem1 & " in ~C section." & vbCrLf
                                                    curveDescCount = curveDescCount + 1
                                                End If
                                            End If
                                            If descrip1 = vbNullString Then
                                                If curveDescCount = 3 Then
                                                    result2 = result2 & "Warning! more than 2 curves in Curve section without descriptions. Repeat warnings suppressed" & vbCrLf
                                                    curveDescCount = curveDescCount + 1
                                                End If
                                            End If

                                        End If
                                    Loop
                            End Select
                        End If
                        ' Ends the pass when no inner loop ran, so the outer loop reads the next
                        ' line.
                        Exit Do

                    Loop
                End If
                mycount2 = mycount2 + 1
            End While
' Reached from the ~A branch and also by falling through at end of file, so the file is closed
' once on either path.
eofl:
            FileClose(fnum1)
        Catch ex As Exception
            FileClose(fnum1)
            errorstring = errorstring & "...ERROR! - undefined in header" & vbCrLf
        End Try
        ' These presence checks follow the Try, so they also run after an exception.
        If headt = False Then
            errorstring = errorstring & "...ERROR! Version section (~V) Not found" & vbCrLf
        End If
        If headw = False Then
            errorstring = errorstring & "...ERROR! Well section (~W) Not found" & vbCrLf
        End If
        If verline = False Then
            errorstring = errorstring & "...ERROR! VERS line Not found in Version section" & vbCrLf
        End If
        If wrapline = False Then
            errorstring = errorstring & "...ERROR! WRAP line Not found in Version section" & vbCrLf
        End If
        If headd = False Then
            errorstring = errorstring & "...ERROR! Curve section (~C) Not found" & vbCrLf
        End If
        If headp = False Then
            errorstring = errorstring & "...ERROR! Data section (~A) Not found" & vbCrLf
        End If
        If strt = False Then
            errorstring = errorstring & "...ERROR! STRT line Not found in Well section" & vbCrLf
        End If
        If stop0 = False Then
            errorstring = errorstring & "...ERROR! STOP line Not found in Well section" & vbCrLf
        End If
        If step0 = False Then
            errorstring = errorstring & "...ERROR! STEP line Not found in Well section" & vbCrLf
        End If
        If null1 = False Then
            errorstring = errorstring & "...ERROR! NULL line Not found in Well section" & vbCrLf
        End If
        If comp1 = False Then
            errorstring = errorstring & "...ERROR! COMP line Not found in Well section" & vbCrLf
        End If
        If well1 = False Then
            errorstring = errorstring & "...ERROR! WELL line Not found in Well section" & vbCrLf
        End If
        If fld1 = False Then
            errorstring = errorstring & "...ERROR! FLD line Not found in Well section" & vbCrLf
        End If
        If loc1 = False Then
            errorstring = errorstring & "...ERROR! LOC line Not found in Well section" & vbCrLf
        End If
        If date1 = False Then
            errorstring = errorstring & "...ERROR! DATE line Not found in Well section" & vbCrLf
        End If
        ' Satisfied by either UWI or API, since both set uwi1.
        If uwi1 = False Then
            errorstring = errorstring & "...ERROR! UWI Or API line Not found in Well section" & vbCrLf
        End If

        ' Warnings are logged here on the same terms as in V3_ChkWellHeader.
        If withWarnings = True And Trim(result2) <> vbNullString Then
            result2 = Trim(result2)
            PutInLogFile(result2.TrimEnd)

        End If

        If errorstring = vbNullString Then
            Return vbNullString
        Else
            Return errorstring.TrimEnd
        End If
    End Function

    ''' <summary>
    ''' Splits one header line into the shared fields: descrip1 is RtOfColon of the whole line; the
    ''' text from LftOfColon is divided by LftOfDot and RtOfDot into mnemonic and remainder, and
    ''' that remainder by LftOfSpace and RtOfSpace into units and value. The return value carries
    ''' only the capped parse-failure message.
    ''' </summary>
    Private Function ReadLineComponents(ByVal tempstring As String, ByVal LineNum As Integer) As String
        Dim errorstring As String = Nothing
        Dim lftstring As String = Nothing

        ' Clearing first means a line that fails part-way leaves the fields not yet reached as
        ' Nothing rather than holding the previous line's values.
        descrip1 = Nothing
        mnem1 = Nothing
        units1 = Nothing
        value1 = Nothing
        Try
            ' descrip1 is neither trimmed nor uppercased; mnem1 and value1 are both, and units1 is
            ' only uppercased, which is why callers wrap it in Trim.
            descrip1 = RtOfColon(tempstring)
            lftstring = LftOfColon(tempstring)
            mnem1 = Trim(LftOfDot(lftstring).ToUpper)
            lftstring = RtOfDot(lftstring)
            units1 = LftOfSpace(lftstring).ToUpper
            value1 = Trim(RtOfSpace(lftstring).ToUpper)

            If errorstring = vbNullString Then
                Return vbNullString
            Else
                Return errorstring.TrimEnd
            End If
        Catch ex As Exception
            ' Through morethan4 the first three failures (counts 0 to 2) give a message with
            ' Err.Description, the fourth gives the suppression notice, and later ones add
            ' nothing.
            If morethan4 = 3 Then
                errorstring = errorstring & "Additional errors relating to problems with a component on line number: " & LineNum & " have been suppressed " & vbCrLf
                morethan4 += 1
            ElseIf morethan4 < 3 Then
                errorstring = errorstring & "...ERROR! problem with a component (dot, space, colon) on line " & LineNum & " " & Err.Description & vbCrLf
                morethan4 += 1
            End If

        End Try
        If errorstring = vbNullString Then
            Return vbNullString
        Else
            Return errorstring.TrimEnd
        End If
    End Function

    ''' <summary>
    ''' Compares units with the shared reference rDepthUnits. An empty reference is replaced by the
    ''' trimmed argument without a check, so empty units never become a fixed reference: with STRT
    ''' units empty and STOP units "M", "M" becomes the reference and no error is raised. Returns
    ''' vbNullString or one error line.
    ''' </summary>
    Private Function ChkDepthUnits(ByVal units1 As String) As String

        Dim errorstring As String = Nothing
        If rDepthUnits = vbNullString Then
            rDepthUnits = Trim(units1)
        Else
            ' The comparison is on trimmed text as it stands, so units written differently, such
            ' as "M" and "METER", count as inconsistent.
            If rDepthUnits = Trim(units1) Then
                ' OK
            Else
                errorstring = "...ERROR! STRT,STOP,STEP,And Depth Curve units are Not consistant"
            End If
        End If
        If errorstring = vbNullString Then
            Return vbNullString
        Else
            Return errorstring.TrimEnd
        End If
    End Function

    ''' <summary>
    ''' Checks the data lines of an unwrapped file after skipping the header. Each line must have
    ''' NumCurves + 1 fields; the first field must match the ~Well start on the first line, advance
    ''' by DepthStep on later lines, and match the stop on the last. For 2.x files every field is
    ''' also tested for an "E" and for parseability. Blank and comment lines are errors except where
    ''' stoppointMatched allows them. Each kind of message has its own cap, and four blank or
    ''' comment lines end the check early.
    ''' </summary>
    Private Function ChkUnwrappedDataSection(ByVal tempfile As String, ByVal headinfo1 As HeadInfo.HeadInfo) As String
        Dim tempary() As String = Nothing
        Dim mycount As Integer = 0
        Dim badscicount As Integer = 0
        Dim nonNumber As Integer = 0
        Dim badDepthDivStep As Integer = 0
        Dim badDataDepth As Integer = 0
        Dim badStep As Integer = 0
        Dim indep2 As Double
        Dim indepnext As Double
        Dim firstrun As Boolean = True
        Dim morethan2cols As Boolean = True
        Dim firstline As Integer
        Dim filterstoppointError As Boolean
        Dim linenigion As String = Nothing
        Dim strm As String = Nothing
        Dim tempstring As String
        Dim dataColumnCount As Integer
        Dim sTest As Double
        Dim myString As String = Nothing
        Dim stoppointMatched As Boolean = False
        Dim blankLineMet As Boolean = False
        Dim blankLinecount As Integer = 0
        Dim occurLine As Boolean = False
        ' indep2 holds the first field of the previous data line; starting it at DepthStart gives
        ' the messages a depth to name before any data line has been read.
        indep2 = headinfo1.DepthStart

        firstline = FreeFile()
        FileOpen(firstline, tempfile, OpenMode.Input)
        ' Both loops read the same file number, so this first loop leaves the reader just past the
        ' data-section line. In LAS 3 mode matching ~A, ~ASCII or ~LOG_DATA also sets
        ' stoppointMatched, which lets blank lines directly after the section line pass.
        While Not EOF(firstline)
            strm = LineInput(firstline)
            strm = Trim(strm)
            If strm = vbNullString Then
                ' get next line
            ElseIf headinfo1.w_version Like "3.*" Then
                If Mid(strm, 1, 2) = "~A" OrElse Trim(strm).ToUpper Like "~ASCI*" OrElse Trim(strm).ToUpper Like "~LOG_DAT*" Then
                    stoppointMatched = True
                    Exit While
                End If
            Else
                If Mid(strm.Trim, 1, 2) = "~A" Then
                    Exit While
                End If
            End If
        End While

        occurLine = False
        Try
            ' Every path through the body reaches the skip label at the bottom, where the
            ' previous-depth value is updated once occurLine is set.
            While Not EOF(firstline)
                strm = LineInput(firstline)
                tempstring = strm
                ' For LAS 3 with a space or unset delimiter, SuperTrim is applied after trimming;
                ' other delimiters keep the trimmed line. Lines of other versions are trimmed here
                ' and go through SuperTrim before splitting below.
                If headinfo1.w_version Like "3.*" Then
                    strm = strm.Trim
                    If headinfo1.w_dlm = " " OrElse headinfo1.w_dlm = vbNullString Then
                        strm = SuperTrim(strm)
                    End If
                Else
                    strm = Trim(tempstring)
                End If


                ' A blank line is tolerated right after the data-section line or a matched stop
                ' value (stoppointMatched True); otherwise it is counted as a bad line. occurLine
                ' becomes True at the first non-blank line and stays True.
                If strm = vbNullString Then
                    ' get next line
                    If stoppointMatched = True Then
                        GoTo skip
                    Else
                        blankLineMet = True
                    End If
                Else
                    occurLine = True
                End If
                ' Comment lines follow the same rule as blank lines.
                If Mid(strm, 1, 1) = "#" Then
                    If stoppointMatched = True Then
                        GoTo skip
                    Else
                        blankLineMet = True
                    End If
                End If

                ' Blank and comment lines share one counter: the first three are reported, and the
                ' fourth writes its notice, closes the file and returns at once, without the
                ' stop-depth check.
                If blankLineMet = True Then
                    blankLinecount += 1
                    If blankLinecount < 4 Then

                        myString = myString & "...ERROR! blank line Or comment line found in data section" & vbCrLf
                    ElseIf blankLinecount = 4 Then

                        myString = myString & "...ERROR! more than 4 blank lines Or comment lines in data section. Repeat errors suppressed. Moving on to next file" & vbCrLf
                        FileClose(firstline)
                        Return myString.TrimEnd
                    End If
                    blankLineMet = False
                Else
                    'check for defined stop point
                    stoppointMatched = False
                    ' stoppointMatched was cleared just above, so a blank line is only tolerated
                    ' directly after the data-section line or the stop line. For LAS 3, fields are
                    ' split on a single space, on a tab for dlm "tab", or on the dlm text itself;
                    ' an empty dlm is set to a space first.
                    If headinfo1.w_version.Contains("3") Then
                        If headinfo1.w_dlm = vbNullString Then
                            headinfo1.w_dlm = " "
                        End If
                        If headinfo1.w_dlm = " " Then

                            tempary = Split(strm.Trim, " ")
                            dataColumnCount = UBound(tempary)

                        ElseIf headinfo1.w_dlm = "tab" Then
                            tempary = Split(strm.Trim, vbTab)
                            dataColumnCount = UBound(tempary)
                        Else

                            tempary = Split(strm.Trim, headinfo1.w_dlm)
                            dataColumnCount = UBound(tempary)
                        End If
                    Else

                        strm = LasFunctions.SuperTrim(strm)
                        tempary = Split(strm, " ")
                        dataColumnCount = UBound(tempary)
                    End If
                    ' dataColumnCount is the split's upper bound, one less than the number of
                    ' fields. Example: "1000.0 45.2 2.65" has 3 fields, bound 2, and passes when
                    ' NumCurves is 2.
                    If dataColumnCount = headinfo1.NumCurves Then
                        ' one less because of depth col

                    Else
                        ' The first two mismatches are reported with the last depth read, the
                        ' third writes the suppression notice, and later ones only count.
                        mycount = mycount + 1
                        If mycount < 3 Then
                            If headinfo1.w_version.Contains("3") Then
                                myString = myString & "...ERROR! number of curves in data section Not the same as in ~C section near depth: " & indep2 & vbCrLf
                                myString = myString & "...Or delimitor used in data section Is different than reported in ~V section." & vbCrLf
                            Else
                                myString = myString & "...ERROR! number of curves in data section Not the same as in ~C section near depth: " & indep2 & vbCrLf
                            End If
                        ElseIf mycount = 3 Then
                            myString = myString & "...ERROR! More than 2 lines where number of curves in data section are Not the same as in ~C section. Repeat warnings suppressed" & vbCrLf
                        Else
                            'already flagged 3 times. do not flag anymore

                        End If
                    End If

                    ' Only 2.x data is tested field by field: a field containing "E" counts as
                    ' scientific notation and a field CDbl cannot parse counts as non-numeric,
                    ' each capped at three messages plus one notice. "1.5E3" is reported as
                    ' scientific but not as non-numeric.
                    If headinfo1.w_version Like "3.*" Then
                        ' do nothing
                    Else
                        For k = 0 To tempary.Length - 1

                            If IsScientific(tempary(k)) Then
                                badscicount = badscicount + 1
                                If badscicount < 4 Then
                                    myString = myString & "...ERROR! - found scientific notation near " & tempary(0) & vbCrLf
                                ElseIf badscicount = 4 Then
                                    myString = myString & "...ERROR! More than 3 lines with scientific notation. Repeat warnings suppressed" & vbCrLf

                                End If

                            End If

                            If IsAlpha(tempary(k)) Then
                                nonNumber = nonNumber + 1
                                If nonNumber < 4 Then
                                    myString = myString & "...ERROR!...Not a number near depth: " & indep2 & vbCrLf
                                ElseIf nonNumber = 4 Then
                                    myString = myString & "...ERROR! More than 3 instances with non-numbers. Repeat warnings suppressed" & vbCrLf
                                End If
                            End If

                        Next
                    End If

                    ' On the first data line the first field is compared with the ~Well start. For
                    ' LAS 3 with DepthStart -999.25 the comparison is on the text strStart,
                    ' case-insensitively; otherwise Val of the field must equal DepthStart
                    ' exactly.
                    If firstrun = True Then
                        If headinfo1.w_version Like "3.*" Then
                            If headinfo1.DepthStart = -999.25 Then
                                If headinfo1.strStart.ToLower = tempary(0).ToString.ToLower Then
                                    ' ok
                                Else
                                    myString = myString & "...ERROR! start depth in ~ASCII/~Log_Data section does Not match start depth in ~W section" & vbCrLf
                                End If
                            Else
                                If headinfo1.DepthStart = Val(tempary(0)) Then
                                    ' ok
                                Else
                                    myString = myString & "...ERROR! start depth in ~ASCII/~Log_Data section does Not match start depth in ~W section" & vbCrLf
                                End If

                            End If
                        Else
                            'for version 2.x
                            If headinfo1.DepthStart = Val(tempary(0)) Then


                                If headinfo1.DepthStep = 0 Then

                                Else
                                    ' For 2.x the start must be a whole multiple of the step.
                                    ' Example: start 100.1 and step 0.25 give 400.4, CInt 400,
                                    ' back to 100.0, which differs and is reported; start 100.5
                                    ' gives 402 and passes. A zero step skips the test.
                                    sTest = headinfo1.DepthStep * CInt(headinfo1.DepthStart / headinfo1.DepthStep)
                                    sTest = Math.Round(sTest, 7)
                                    If headinfo1.DepthStart = sTest Then
                                        ' no warning
                                    Else
                                        badDepthDivStep = badDepthDivStep + 1
                                        If badDepthDivStep < 3 Then
                                            myString = myString & "...Error! Depth divided by the step Is Not a whole number." & vbCrLf
                                        ElseIf badDepthDivStep = 3 Then
                                            myString = myString & "...Error! More than three lines where depth divided by step Is Not a whole number. Repeat warnings suppressed" & vbCrLf

                                        End If
                                    End If
                                End If
                            Else
                                myString = myString & "...ERROR! start depth in ~A section does Not match start depth in ~W section" & vbCrLf

                            End If
                        End If
                    Else
                        ' On later LAS 3 lines the first field is compared with the stop,
                        ' numerically or as text according to w_indexIsString. A match sets
                        ' stoppointMatched and jumps to skip, which exempts that line from the
                        ' step check and lets blank lines follow it.
                        If headinfo1.w_version Like "3.*" Then
                            If headinfo1.w_indexIsString = False Then
                                If headinfo1.DepthStop = Val(tempary(0)) Then
                                    stoppointMatched = True
                                    GoTo skip
                                End If
                            Else
                                If headinfo1.w_indexIsString = True Then
                                    If headinfo1.strStop = tempary(0) Then
                                        stoppointMatched = True
                                        GoTo skip
                                    End If
                                End If
                            End If

                        End If
                    End If
                    ' The first line only clears firstrun here; step checks start with the second
                    ' data line.
                    If firstrun = True Then
                        firstrun = False
                    Else
                        If headinfo1.w_version Like "3.*" And headinfo1.DepthStart = -999.25 Then
                        Else
                            If headinfo1.DepthStep = 0 Then

                            Else
                                ' The expected value is the previous first field plus DepthStep;
                                ' squaring the difference and comparing with 1.0E-10 accepts a gap
                                ' of up to 1.0E-5 either way. Example: previous 100.0, step 0.5:
                                ' 100.5 passes, 100.6 gives 0.01 and is reported. Skipped when the
                                ' step is 0 or the LAS 3 start is -999.25.
                                If ((Val(tempary(0)) - indep2 - headinfo1.DepthStep) ^ 2) <= 1.0E-10 Then
                                    ' every thing ok
                                Else
                                    badDataDepth = badDataDepth + 1
                                    If badDataDepth < 4 Then
                                        myString = myString & "...ERROR! depth step Is wrong in data section near depth " & indep2 & vbCrLf

                                    ElseIf badDataDepth = 4 Then
                                        myString = myString & "...Error! more than 4 wrong depth steps. Repeat errors suppressed." & vbCrLf

                                    End If

                                End If

                            End If
                        End If
                    End If

                End If
skip:
                ' Once a non-blank line has been seen, the first field of the last split line
                ' becomes the previous value, as lowercased text when the LAS 3 start is -999.25,
                ' otherwise through Val. After a blank line tempary still holds the previous
                ' fields, so the value does not change.
                If occurLine = True Then
                    If (headinfo1.w_version Like "3.*") And (headinfo1.DepthStart = -999.25) Then
                        linenigion = tempary(0).ToLower
                    Else
                        indep2 = Val(tempary(0))
                    End If
                End If
            End While


            ' After the loop the last value read is compared with the ~Well stop: as text,
            ' case-insensitively, when DepthStop is -999.25 and the version contains "3",
            ' otherwise numerically and exactly.
            If headinfo1.w_version.Contains("3") And (headinfo1.DepthStop = -999.25) Then
                If headinfo1.strStop.ToLower = linenigion.ToLower Then
                    ' OK
                Else
                    myString = myString & "...ERROR! stop depth in ~ASCII/~Log_Data section does Not match stop depth in ~W section" & vbCrLf
                End If
            ElseIf headinfo1.DepthStop = indep2 Then
                ' ok
            Else
                myString = myString & "...ERROR! stop depth in ~ASCII/~Log_Data section does Not match stop depth in ~W section" & vbCrLf

            End If
            FileClose(firstline)
            If myString = vbNullString Then
                Return vbNullString
            Else
                Return myString.TrimEnd
            End If

        Catch ex As Exception
            ' An exception closes the file and adds a message quoting the line being processed;
            ' the shared tail below then returns what was collected.
            FileClose(firstline)
            myString = myString & "...ERROR..undefined near line: " & strm & vbCrLf
        End Try
        FileClose(firstline)
        If myString = vbNullString Then
            Return vbNullString
        Else
            Return myString.TrimEnd

        End If
    End Function

    ''' <summary>
    ''' Checks the data section of a wrapped 2.x file, where each record starts with a line holding
    ''' only the depth and continues over lines holding the other values. rvalue says whether the
    ''' next non-blank line should be a depth line, dataColumnCount counts values in the current
    ''' record, and indepnext is the expected next depth. Control moves through labels: test checks
    ''' for end of file and jumps to sub1 to read a line, and stupid2 handles runtime errors by
    ''' logging and going on with the next line.
    ''' </summary>
    Private Function ChkWrappedDataSection(ByVal tempfile As String, ByVal headinfo1 As HeadInfo.HeadInfo) As String
        Dim tempary() As String
        Dim errorstring As String
        Dim mycount As Integer = 0
        Dim badscicount As Integer = 0
        Dim nonNumber As Integer = 0
        Dim badDepthDivStep As Integer = 0
        Dim badDataDepth As Integer = 0
        Dim badStep As Integer = 0
        Dim indep2 As Double
        Dim indepnext As Double
        Dim firstrun As Boolean = True
        Dim morethan2cols As Boolean = True
        Dim firstline As Integer
        Dim filterstoppointError As Boolean
        Dim linenigion As String = Nothing
        Dim strm As String
        Dim sTest As Double
        Dim myString As String = Nothing
        Dim count As Integer = 0
        Dim badDataCount As Integer = 0
        Dim dataCross As Integer = 0
        Dim dataColumnCount As Integer = 0
        If headinfo1.NumCurves < 1 Then
        Else
            tempary = New String(headinfo1.NumCurves) {}

        End If
        firstline = FreeFile()
        FileOpen(firstline, tempfile, OpenMode.Input)
        ' Reads up to and including the ~A line; the label loop below continues from the next line
        ' on the same file number.
        While Not EOF(firstline)
            strm = LineInput(firstline)
            strm = TrimLine(strm)
            If strm = vbNullString Then
            ElseIf Mid(strm, 1, 2) = "~A" Then

                Exit While
            End If

        End While
        firstrun = True
        If headinfo1.NumCurves < 1 Then
        Else
            tempary = New String(headinfo1.NumCurves) {}
        End If
        ' From here on any runtime error, such as a failed conversion, goes to stupid2, which
        ' records it near the current expected depth and carries on at the next line.
        On Error GoTo stupid2
        Dim rvalue As Boolean = True
        indepnext = headinfo1.DepthStart
        ' Jumps straight to the end-of-file test, so a file with nothing after ~A goes directly to
        ' the stop-depth check.
        GoTo test

sub1:
        ' Each pass reads one raw line; blank and comment lines are handled first and jump to
        ' newline without touching the record state.
        strm = LineInput(firstline)
        Dim datacheck As String = strm

        strm = TrimLine(datacheck)
        ' Up to three blank lines are reported with the expected depth; the fourth writes a
        ' notice, closes the file and returns without the stop-depth check.
        If strm = vbNullString Then
            count = count + 1
            If count < 4 Then
                errorstring = errorstring & "...ERROR! blank line found near depth " & indepnext & vbCrLf

            ElseIf count = 4 Then
                errorstring = errorstring & "...ERROR! more than 4 blank lines. Repeat errors suppressed. Moving on to next file" & vbCrLf
                FileClose(firstline)
                Return errorstring.TrimEnd

            End If

            GoTo newline

        ElseIf Mid(strm, 1, 1) = "#" Then
            ' Comment lines in the data are always errors and are neither counted nor capped.
            errorstring = errorstring & "...ERROR! Comment line found below the ~A line in the data section." & vbCrLf
            GoTo newline

        End If
        ' A depth line must hold a single value; more than one means the record layout does not
        ' match the header, and the check gives up on the file through steball.
        If rvalue = True Then

            strm = LasFunctions.SuperTrim(strm)
            tempary = Split(strm, " ")
            If UBound(tempary) > 0 Then
                errorstring = errorstring & "...ERROR! More than 1 number on a depth line near depth " & indepnext & vbCrLf
                errorstring = errorstring & " ...Or the number of curves in data section does Not match header information." & vbCrLf
                errorstring = errorstring & "...moving on to next file."


                GoTo steball

            End If
            ' For the first record the depth must equal DepthStart, and DepthStart must be a whole
            ' multiple of DepthStep, rounded through CLng here.
            If firstrun = True Then
                firstrun = False
                rvalue = False
                dataColumnCount = 1
                If headinfo1.DepthStart = Val(tempary(0)) Then


                Else
                    errorstring = errorstring & "...ERROR! start depth in ~A section does Not match start depth in ~W section" & vbCrLf

                End If
                If headinfo1.DepthStep = 0 Then

                Else
                    sTest = headinfo1.DepthStep * CLng(headinfo1.DepthStart / headinfo1.DepthStep)
                    sTest = Math.Round(sTest, 7)
                    If headinfo1.DepthStart = sTest Then
                        ' no warning
                    Else
                        badDepthDivStep = badDepthDivStep + 1
                        If badDepthDivStep < 3 Then
                            errorstring = errorstring & "...Error! Depth divided by the step Is Not a whole number near depth: " & indepnext & vbCrLf
                        ElseIf badDepthDivStep = 3 Then
                            errorstring = errorstring & "...Error! More than three lines where depth divided by step Is Not a whole number. Repeat warnings suppressed" & vbCrLf

                        End If
                    End If
                End If

            Else
                ' For later records the depth is compared with indepnext within 1.0E-5, as in the
                ' unwrapped check, before the start-multiple test.
                If headinfo1.DepthStep = 0 Then

                Else
                    If ((Val(tempary(0)) - indepnext) ^ 2) <= 1.0E-10 Then
                        ' every thing ok
                    Else
                        badDataDepth = badDataDepth + 1
                        If badDataDepth < 4 Then
                            errorstring = errorstring & "...ERROR! depth step Is wrong in data section near depth " & indepnext & vbCrLf

                        ElseIf badDataDepth = 4 Then
                            errorstring = errorstring & "...Error! more than 4 wrong depth steps. Repeat errors suppressed." & vbCrLf

                        End If

                    End If
                    If headinfo1.DepthStep = 0 Then

                    Else
                        sTest = headinfo1.DepthStep * CLng(headinfo1.DepthStart / headinfo1.DepthStep)
                        sTest = Math.Round(sTest, 7)
                        If headinfo1.DepthStart = sTest Then
                            ' no warning
                        Else
                            badDepthDivStep = badDepthDivStep + 1
                            If badDepthDivStep < 3 Then
                                errorstring = errorstring & "...Error! Depth divided by the step Is Not a whole number near depth: " & indepnext & vbCrLf
                            ElseIf badDepthDivStep = 3 Then
                                errorstring = errorstring & "...Error! More than three lines where depth divided by step Is Not a whole number. Repeat warnings suppressed" & vbCrLf

                            End If
                        End If
                    End If


                End If


            End If
            ' The next expected depth is this depth plus the step, and the depth itself counts as
            ' the first value of the record.
            indepnext = Val(tempary(0)) + headinfo1.DepthStep
            dataColumnCount = 1
            rvalue = False
        Else
            ' A continuation line adds its field count to the record; each field is tested for "E"
            ' first and only otherwise for parseability, so a scientific value is never also
            ' counted as non-numeric.
            strm = LasFunctions.SuperTrim(strm)
            tempary = Split(strm, " ")
            dataColumnCount = dataColumnCount + tempary.Length
            For k = 0 To tempary.Length - 1
                If IsScientific(tempary(k)) Then
                    badscicount = badscicount + 1
                    If badscicount < 4 Then
                        errorstring = errorstring & "...ERROR! - found scientific notation near " & indepnext & vbCrLf
                    ElseIf badscicount = 4 Then
                        errorstring = errorstring & "...ERROR! More than 3 lines with scientific notation. Repeat warnings suppressed" & vbCrLf
                    End If
                Else
                    If IsAlpha(tempary(k)) Then
                        nonNumber = nonNumber + 1
                        If nonNumber < 4 Then
                            errorstring = errorstring & "...ERROR!...Not a number near depth: " & indepnext & vbCrLf
                        ElseIf nonNumber = 4 Then
                            errorstring = errorstring & "...ERROR! More than 3 instances with non-numbers. Repeat warnings suppressed" & vbCrLf
                        End If
                    End If
                End If

            Next


        End If
        ' A record is complete when the count reaches NumCurves + 1. Example with NumCurves 4: the
        ' depth line (1), then "1 2 3" (4), then "4" (5) completes it and the next line must be a
        ' depth; if the last line were "4 5" the count would be 6 and a mismatch is reported. The
        ' third mismatch ends the check.
        Select Case dataColumnCount

            Case Is < headinfo1.NumCurves + 1
                ' next line
            Case headinfo1.NumCurves + 1
                dataColumnCount = 0
                rvalue = True
                GoTo newline


            Case Is > headinfo1.NumCurves + 1
                dataCross = dataCross + 1
                If dataCross < 3 Then
                    errorstring = errorstring & "...ERROR! number of curves in data section Not the same as in ~C section." & vbCrLf
                    errorstring = errorstring & "   last depth read before error = " & indepnext & vbCrLf
                ElseIf dataCross = 3 Then
                    errorstring = errorstring & "...ERROR! More than 2 lines where number of curves in data section are Not the same as in ~C section." & vbCrLf
                    errorstring = errorstring & "   moving on to next file" & vbCrLf
                    GoTo steball
                Else
                    'already flagged 3 times. do not flag anymore
                End If
        End Select


newline:
test:
        ' The newline and test labels share this point; every processed line ends here and loops
        ' back to sub1 until end of file.
        If EOF(firstline) Then
        Else
            GoTo sub1
        End If

        ' indepnext is one step past the last depth read, so subtracting the step recovers that
        ' depth. Example: last depth 1500.0, step 0.5, indepnext 1500.5, so DepthStop must be
        ' exactly 1500.0.
        If headinfo1.DepthStop = indepnext - headinfo1.DepthStep Then
            ' ok
        Else
            errorstring = errorstring & "...ERROR! stop depth in data Not the same as stop depth in ~W section" & vbCrLf

        End If
        FileClose(firstline)
        If errorstring = vbNullString Then
            Return vbNullString
        Else
            Return errorstring.TrimEnd

        End If

stupid2:
        ' The handler logs one message for the current record and jumps back into the read loop at
        ' newline.
        If (Err.Number = 13) Then  'Type mismatch, programmatic or bad data
            errorstring = errorstring & "...ERROR! data Is Not a number near depth " & indepnext & vbCrLf
        Else
            errorstring = errorstring & "...ERROR!  problem near depth " & indepnext & vbCrLf
        End If
        GoTo newline
' Early exit used when the record layout cannot be followed; it closes the file and returns the
' messages so far without the stop-depth check.
steball:
        FileClose(firstline)
        If errorstring = vbNullString Then
            Return vbNullString
        Else
            Return errorstring.TrimEnd

        End If

    End Function

    ''' <summary>
    ''' True when the text contains an uppercase "E" anywhere, because splitting on it then yields
    ''' more than one part; a lowercase "e" does not trigger it.
    ''' </summary>
    Private Function IsScientific(ByVal data As String) As Boolean
        '76.4954E 3245.0000 11120.621   	76.4953E 3287.0000 11120.783	76.4953E 3288.0000 11120.823	76.4953E 3289.0000 1 1 20.863
        Dim s As String = data
        Dim stemp As String() = Split(s, "E")
        If stemp.Length > 1 Then Return True
        Return False

    End Function

    ''' <summary>
    ''' True when CDbl cannot convert the text, so the result follows the thread culture that
    ''' NewCertify sets to en-US; an empty string also returns True.
    ''' </summary>
    Private Function IsAlpha(ByVal data As String) As Boolean
        Try
            Dim d As Double = CDbl(data)
        Catch
            Return True
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Runs every check for each entry in the active well list, in list order, with a progress
    ''' window whose cancel button is polled between steps. Per file, pERR1 records whether any
    ''' check failed, and messages go to the log as they are produced. After the last file the list
    ''' is updated, the user is told whether errors occurred, and the operations log is shown. When
    ''' the remove option is ticked, failed files are marked in the list and passed to
    ''' SaveFaultyFile.
    ''' </summary>
    Private Sub NewCertify()
        Dim certifyCount As Integer
        Dim iresult As Integer
        Dim tform As New frmTimer
        Dim errorlines As String = Nothing
        Dim xcount As Long

        Dim well1 As New WellList
        Dim onFile As String
        Dim thefile As String = Nothing
        Dim strline As String = Nothing
        Dim response As String = Nothing
        Dim fVersion As String = Nothing
        Dim progLine As String

        Dim headinfo1 As New HeadInfo.HeadInfo
        Dim headerResults As String = Nothing
        Dim pERR1 As Boolean = False
        Dim pERR2 As Boolean = False
        Dim currentrow As Boolean = False
        Dim fileVersionFlag As Integer = 0
        Dim vers As Boolean = False
        Dim withWarnings As Boolean = False
        Dim Wellheadererror As String = Nothing
        Dim blankLine = "............................................."
        Dim errorNum As String = Nothing
        Dim certResult As String = Nothing
        Dim certifyerror As Boolean = False

        ' Forcing en-US makes culture-sensitive conversions such as CDbl in IsAlpha read "." as
        ' the decimal separator whatever the machine's settings; the setting stays on this thread
        ' after the run.
        Dim usCultureInfo As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")
        System.Threading.Thread.CurrentThread.CurrentCulture = usCultureInfo

        progLine = vbCrLf & Today & " " & TimeOfDay() & " ***********************************************"
        PutInLogFile(progLine)
        Me.Cursor = Cursors.WaitCursor
        ' An empty list stops the run here, before the progress window is created.
        If well1.GetWellList.Count = 0 Then
            MessageBox.Show("No files in active file list!")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        certifyCount = 0
        xcount = well1.GetWellList.Count
        tform.Text = "Certify"
        tform.Button1.Visible = True
        ' cancelProcess is cleared before the window is shown; the loop checks it after
        ' Application.DoEvents between steps, and each check can jump to getOut.
        tform.cancelProcess = False
        tform.Show()

        PutInLogFile("Certify")
        ' certifyCount indexes the list from 0; the loop ends through the last-file test at the
        ' bottom rather than a loop condition.
        Do   'Creates loop to certify each file in input list

            ' pERR1, fileVersionFlag and rDepthUnits are per-file state and are cleared at the top
            ' of each pass.
            pERR1 = False
            fileVersionFlag = 0
            rDepthUnits = Nothing
            Application.DoEvents()
            ' Progress counts the current file as done. Example: with 8 files, the third (index 2)
            ' gives 3 / 8 * 100 = 37.5, which CInt rounds to 38.
            tform.ProgressBar1.Value = CInt(((certifyCount + 1) / xcount) * 100)
            tform.Refresh()

            onFile = well1.GetWellList.Item(certifyCount)
            ' An empty entry jumps out of the loop to skipwarnings, so entries after it are not
            ' checked in this run.
            If onFile = vbNullString Then
                GoTo skipwarnings
            End If
            Try
                ' If setting attributes throws, for example for a missing path, the list entry
                ' gets "_file_skipped" appended and every check for that file is bypassed.
                FileSystem.SetAttr(onFile, FileAttribute.Normal)
                thefile = onFile
                PutInLogFile(thefile)
                tform.uxworkingOn.Text = thefile
                tform.Refresh()
                Application.DoEvents()
            Catch
                progLine = "...ERROR! " & Err.Description & vbCrLf & "...file skipped." & vbCrLf
                PutInLogFile(progLine)
                response = well1.GetWellList(certifyCount) & "_file_skipped"
                well1.ReplaceWell(certifyCount, response)
                tform.uxworkingOn.Text = thefile & "...file skipped"
                tform.Refresh()
                GoTo skipoverIsLasFileFromTop
            End Try
            ' A file that fails IsLasFile is marked failed and gets no checks; LasIsUnix files are
            ' logged and skipped through skiplasFile.
            If IsLasFile(thefile) = False Then
                PutInLogFile("...ERROR! Not an LAS file.")
                pERR1 = True
            Else
                If LasIsUnix(thefile) Then
                    PutInLogFile("...ERROR! This LAS file has Unix/Linux line endings..file skipped")
                    pERR1 = True
                    GoTo skiplasFile
                End If
                ' headinfo1 carries the values the later checks read: version, delimiter, start,
                ' stop, step, curve count and wrap mode. A file flagged with c_SkipFileFlag is
                ' counted as failed but still goes through the checks below.
                headinfo1 = HeadInfo.GetHeadInfo2(thefile)
                If headinfo1.c_SkipFileFlag = True Then
                    pERR1 = True
                End If
                Application.DoEvents()
                If tform.cancelProcess = True Then
                    GoTo getOut
                End If
                ' Version text "3" or "3.x" selects the LAS 3 checks; "2", "2.x" or "1.x" select
                ' the LAS 2 checks; anything else leaves fileVersionFlag at 0, logs an error and
                ' still runs the non-LAS 3 checks with vers 0.
                If headinfo1.w_version Like "3.*" OrElse headinfo1.w_version = "3" Then
                    fileVersionFlag = 3
                ElseIf headinfo1.w_version Like "2.*" OrElse headinfo1.w_version Like "1.*" OrElse headinfo1.w_version = "2" Then
                    fileVersionFlag = 2
                Else
                    pERR1 = True
                    PutInLogFile("...ERROR...unrecognized version number.")
                End If


                If fileVersionFlag = 2 Then
                    If headinfo1.w_depth_units <> vbNullString Then


                        ' For 2.x files with depth units, a start above the stop with a positive
                        ' step, or below it with a negative step, is logged as inconsistent; these
                        ' messages do not set pERR1. Example: DataStart 1000, DepthStop 500, step
                        ' 0.5 logs the first message.
                        If (headinfo1.DataStart > headinfo1.DepthStop) And ((headinfo1.DepthStep > 0.0) And (headinfo1.DepthStep <> 0.0)) Then
                            PutInLogFile("...ERROR! start value Is greter than stop value And the step Is positive.  This Is inconsistant.")
                        End If
                        If (headinfo1.DataStart < headinfo1.DepthStop) And ((headinfo1.DepthStep < 0.0) And (headinfo1.DepthStep <> 0.0)) Then
                            PutInLogFile("...ERROR! start value Is less than stop value And the step Is negative.  This Is inconsistant.")
                        End If
                    End If
                End If
                Application.DoEvents()
                If tform.cancelProcess = True Then
                    GoTo getOut
                End If
                ' Each check below returns vbNullString when clean; any other result sets pERR1
                ' and goes to the log, and the next check still runs.
                If fileVersionFlag = 3 Then
                    errorlines = V3_ScanForNonPrintables(thefile, headinfo1)
                Else
                    errorlines = ScanForNonPrintables(thefile)
                End If
                If errorlines = vbNullString Then

                Else
                    pERR1 = True
                    PutInLogFile(errorlines)
                End If
                Application.DoEvents()
                If tform.cancelProcess = True Then
                    GoTo getOut
                End If
                ' ScanDots receives the numeric flag, so a 0 flag follows its LAS 2 rules.
                errorlines = ScanDots(thefile, fileVersionFlag)

                If errorlines = vbNullString Then

                Else
                    pERR1 = True


                    PutInLogFile(errorlines)
                    errorlines = Nothing
                End If
                Application.DoEvents()
                If tform.cancelProcess = True Then
                    GoTo getOut
                End If

                ' withWarnings is the inverse of the suppress box and only controls whether header
                ' warnings are logged; header errors are logged either way.
                If fileVersionFlag = 3 Then
                    If chkSuppressWarnings.Checked = True Then
                        withWarnings = False
                    Else
                        withWarnings = True
                    End If
                    errorlines = V3_ChkWellHeader(thefile, withWarnings)
                Else
                    If chkSuppressWarnings.Checked = True Then
                        withWarnings = False
                    Else
                        withWarnings = True
                    End If


                    errorlines = ChkWellHeader(thefile, fileVersionFlag, rDepthUnits, withWarnings)
                End If
                If errorlines = vbNullString Then

                Else
                    pERR1 = True
                    PutInLogFile(errorlines)
                End If
                Application.DoEvents()
                If tform.cancelProcess = True Then
                    GoTo getOut
                End If

                ' LAS 3 data is always checked as unwrapped; 2.x data uses the wrapped checker
                ' only when headinfo1.Wrap is exactly "YES".
                If fileVersionFlag = 3 Then
                    strline = ChkUnwrappedDataSection(thefile, headinfo1)
                    If Trim(strline) = vbNullString Then
                    Else
                        pERR1 = True
                        PutInLogFile(strline)
                    End If
                Else

                    Application.DoEvents()
                    If tform.cancelProcess = True Then
                        GoTo getOut
                    End If
                    If headinfo1.Wrap = "YES" Then
                        strline = ChkWrappedDataSection(thefile, headinfo1)
                        If Trim(strline) = vbNullString Then

                        Else
                            pERR1 = True
                            PutInLogFile(strline)
                        End If

                    Else

                        strline = ChkUnwrappedDataSection(thefile, headinfo1)
                        If Trim(strline) = vbNullString Then

                        Else
                            pERR1 = True
                            PutInLogFile(strline)
                        End If

                    End If

                End If
skiplasFile:

            End If

skipoverIsLasFileFromTop:

            Application.DoEvents()
            If tform.cancelProcess = True Then
                GoTo getOut
            End If
            ' With the remove option ticked, a failed file's list entry gets "file_skipped"
            ' appended directly to its path and the file is passed to SaveFaultyFile.
            If pERR1 = True And uxRemoveFilesWthErrsFromInputList.Checked = True Then
                well1.ReplaceWell(certifyCount, thefile & "file_skipped")
                SaveFaultyFile(thefile)
            End If
            If pERR1 = True Then
                certifyerror = True
            End If
            ' certifyCount is 0-based, hence xcount - 1; the last file logs "Done" and ends the
            ' loop.
            If certifyCount >= (xcount - 1) Then
                progLine = "    ...Done!.."

                PutInLogFile(progLine)
                tform.uxworkingOn.Text = "Done"
                tform.Refresh()
                Beep()
                Exit Do

            End If
            certifyCount = certifyCount + 1
        Loop
skipwarnings:
        ' UpdateWellList runs after a normal finish or an empty entry, but not after a cancel,
        ' which jumps past it to getOut.
        If UpdateWellList() = False Then
            MessageBox.Show("...ERROR!..Problems updating file list")
        End If

getOut:

        Me.Cursor = Cursors.Default
        Beep()

        ' A cancelled run ends here with the progress window closed and a warning that list
        ' entries may already have been changed.
        If tform.cancelProcess = True Then
            MessageBox.Show("Process canceled...WARNING!..active file list may have been modified.")
            PutInLogFile("Processes canceled by user")

            tform.Close()
            Exit Sub
        End If
        Dim hello As String() = IO.Directory.GetFiles("C:\BradeRo\FaultyFiles")

        ' certifyerror is True if any file set pERR1, which picks the summary message.
        If certifyerror = False Then
            MessageBox.Show("Done .. no errors encountered while Certifying")
        Else
            MessageBox.Show("Done...Errors were encountered ..See menu item 'View/Events log' for details")
        End If
        MDIForm1.ShowOperationsLogForm()
        tform.Close()

    End Sub
    ''' <summary>
    ''' helpForm is a local that starts as Nothing, so each click builds and shows a new help
    ''' window, hides its list box, shows its text box, and loads the certify help text through
    ''' strFile and redo.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim helpForm As frmHelp = Nothing
        If helpForm Is Nothing OrElse helpForm.IsDisposed Then
            helpForm = New frmHelp
        End If
        helpForm.Show()


        helpForm.ListBox1.Visible = False
        helpForm.TextBox1.Visible = True
        helpForm.Text = "Help: Standard LAS Processes"
        helpForm.BringToFront()
        helpForm.strFile = "C:\BradeRo\Help\Certify.txt"
        helpForm.redo()
    End Sub

    ''' <summary>
    ''' The whole certify pass runs on the UI thread; the Application.DoEvents calls inside
    ''' NewCertify keep the window and its cancel button responsive.
    ''' </summary>
    Private Sub UxExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UxExecute.Click
        NewCertify()
    End Sub

    Private Sub UxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UxClose.Click
        Me.Close()
    End Sub
End Class
