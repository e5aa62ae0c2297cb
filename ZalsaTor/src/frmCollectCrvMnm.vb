' Runs batch jobs over the active well file list, chosen in uxContinue_Click by the form caption.
' CarryOn collects curve and parameter mnemonics into a text file. CollectRmf renames files after
' their UWI or API, writes mud resistivity and temperature parameters per well to a text file, or
' hands them to AddAsRmfCurves to rebuild each file with them as constant curves. Both scanners
' read lines until one starts with '~' and dispatch on the next character to per-section loops
' linked by labels. A failing file is logged, saved with SaveFaultyFile and its entry suffixed
' '_file_skipped'. UpdateWellList runs once after the last file.
Imports BradeRo.SupportObj
Imports BradeRo.SupportObj.LasFunctions
Imports System.IO
Imports BradeRo.SupportObj.HeadInfo
Imports BradeRo.RoutineObj
Imports BradeRo.RoutineObj.Std

Friend Class frmCollectCrvMnm

    Dim NumCrvs As Short
    Dim DataString() As String
    Dim CurveLine(101) As String
    Dim Part As String
    ''' <summary>
    ''' Running transcript of processed file names and per-file errors. CarryOn and CollectRmf start
    ''' it from Nothing on each run and copy it into txtMessageBoard. AddAsRmfCurves declares a
    ''' local of the same name, which hides this field there.
    ''' </summary>
    Dim Message1 As String = Nothing
    ''' <summary>
    ''' Process id returned by Shell in uxConvertToTif_Click. Timer1_Tick uses it to bring that
    ''' viewer window to the front before sending the save keystrokes, so each new launch overwrites
    ''' it.
    ''' </summary>
    Dim procId As Integer


    ''' <summary>
    ''' Places the form inside MDIForm1 at the top-left corner with a fixed size. It gives focus to
    ''' UxContinue, so the button that starts the job chosen by the caption is ready to press.
    ''' </summary>
    Private Sub frmXCollectCrvMnm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim label As String
        lblInstruction.Visible = True
        label = "This script collects curve and parameter mnemonics" & vbCrLf & " and appends the results to the file C:\BradeRo\CollectedMnemonics.txt. " & vbCrLf & "This procedure may be found useful in designing a mnemonics dictionary."
        Me.lblInstruction.Text = label
        Me.MdiParent = MDIForm1
        Me.Top = 0
        Me.Left = 0
        Me.Width = 558
        Me.Height = 378
        UxContinue.Select()
    End Sub

    ''' <summary>
    ''' For each listed file, reads the ~V SERV and ~W SRVC values to learn the service company. It
    ''' then writes one 'Curve; company ;mnemonic-and-units ;description' line per ~C entry and one
    ''' 'Param; ...' line per ~P entry to C:\BradeRo\CollectedMnemonics.txt. Scanning stops at ~A or
    ''' at the '~' line that ends ~P, so data lines are never read. Run-time errors jump to errCk1,
    ''' which marks the file and resumes at bottom.
    ''' </summary>
    Private Sub CarryOn()
        Dim Index As Long
        Dim CharNum As Short
        Dim Char1 As String
        Dim mnemonic As String
        Dim description As String
        Dim frm As New frmTimer
        Dim count As Long
        Dim fileList As New WellList
        Dim serviceName As String
        Dim serviceCompany As String
        Dim fileID As Integer
        Dim tempFileName, temp1, tempFile, outputfileName, rawLine, line1 As String
        Dim line As String
        Dim outFile As Integer
        Dim iMsg1, iMsg2, iMsg3 As String

        Cursor = Cursors.WaitCursor

        ' One file number serves every file in turn. Each path through the loop closes it with
        ' FileClose before nextFile opens the next path on it.
        fileID = FreeFile()

        ' An empty list ends the job before the progress window appears.
        If fileList.GetWellList().Count = 0 Then
            MessageBox.Show("No files in active file list!")
            Cursor = Cursors.Default
            Exit Sub
        End If


        ' From here on any run-time error jumps to errCk1 for the file at Index. This includes
        ' LineInput reading past the end of a file.
        On Error GoTo errCk1

        Index = 0

        Message1 = Nothing

        count = fileList.GetWellList().Count

        'Show progress bar
        frm.Button1.Visible = True
        ' Cleared before showing the window. The flag is read only between files at bottom, so a
        ' cancel lets the current file finish first.
        frm.cancelProcess = False
        frm.Show()

        'Loop around files stored in the fileList
nextFile:
        ' These are reset for each file. line and outFile are passed to every SaveLineC call for
        ' this file and then to SaveLine2C, so they must start empty for each input.
        line = Nothing
        outFile = 0

        ' 'na' reaches the output only through the fallback when ~W has an empty SRVC value. With
        ' no SERV or SRVC line at all, serviceCompany stays Nothing and the company field is
        ' blank.
        serviceName = "na"

        serviceCompany = Nothing

        temp1 = fileList.GetWellList().Item(Index)
        ' Sets the file's attributes to normal, clearing read-only and similar flags before the
        ' file is opened.
        SetAttr(temp1, vbNormal)

        tempFile = temp1

        tempFileName = tempFile

        PutInLogFile(tempFileName)

        frm.uxworkingOn.Text = tempFileName

        frm.Refresh()

        Application.DoEvents()
        'Display a progress bar.
        frm.ProgressBar1.Value = (Index + 1) / count * 100
        frm.Refresh()

        'Set up an output file to print results to.
        outputfileName = "C:\BradeRo\CollectedMnemonics.txt"

        ' The path is added before reading, so a 'No ~A found' message from checkEof follows this
        ' file's name in the transcript.
        Message1 = Message1 & tempFile & vbCrLf
        Me.txtMessageBoard.Text = Message1
        Me.txtMessageBoard.Refresh()

        ' Opening is followed by a jump to checkEof. An empty file therefore goes straight to the
        ' 'No ~A found' branch instead of trying to read a line.
        FileOpen(fileID, tempFile, OpenMode.Input)
        GoTo checkEof

        'Search for begining of data
readNextLine:
        ' Scans forward for the first line starting with '~'. Any other non-empty line returns to
        ' checkEof, so text before the first section is ignored.
        rawLine = LineInput(fileID)
        line1 = TrimLine(rawLine)
        If rawLine = Nothing Then GoTo readNextLine

        CharNum = 1
        Char1 = Mid(line1, CharNum, 1)
        If Char1 <> "~" Then GoTo checkEof

        'Find which ~ section we are in
nextSection:
        ' CharNum is 1 on every arrival here, so this reads the second character: '~Curve' selects
        ' C and '~A' selects A. Only the letter matters, so any section name with that initial is
        ' handled the same way.
        CharNum = CharNum + 1
        Char1 = Mid(line1, CharNum, 1)

        Select Case Char1

            ' This loop leaves only by GoTo nextSection on the next '~' line. line1 still holds
            ' that line, so its letter is read next.
            Case "V"
                Do
                    rawLine = LineInput(fileID)
                    line1 = TrimLine(rawLine)
                    If rawLine = Nothing Then Continue Do
                    CharNum = 1
                    Char1 = Mid(line1, CharNum, 1)
                    If Char1 = "#" Then Continue Do
                    If Char1 = "~" Then GoTo nextSection

                    ' Takes the text before the colon and splits it at the dot into mnemonic and
                    ' remainder. For SERV, the part RtOfSpace returns is kept as both name and
                    ' company, so ~V alone is enough to label the curves.
                    line1 = LftOfColon(line1)
                    mnemonic = LftOfDot(line1)
                    line1 = RtOfDot(line1)
                    If mnemonic = "SERV" Then
                        serviceName = RtOfSpace(line1)
                        serviceCompany = serviceName
                    End If
                Loop

            Case "W"
                Do
                    rawLine = LineInput(fileID)
                    line1 = TrimLine(rawLine)
                    If rawLine = Nothing Then Continue Do
                    CharNum = 1
                    Char1 = Mid(line1, CharNum, 1)
                    If Char1 = "#" Then Continue Do
                    If Char1 = "~" Then GoTo nextSection

                    line1 = LftOfColon(line1)
                    mnemonic = LftOfDot(line1)
                    line1 = RtOfDot(line1)
                    ' SRVC in ~W overrides the ~V value. An empty SRVC falls back to the SERV
                    ' value, or to 'na' when no SERV was seen.
                    If mnemonic = "SRVC" Then
                        serviceCompany = RtOfSpace(line1)
                        If serviceCompany = Nothing Then serviceCompany = serviceName
                    End If
                Loop

            Case "C"
                Do
                    rawLine = LineInput(fileID)
                    line1 = TrimLine(rawLine)
                    If rawLine = Nothing Then Continue Do
                    CharNum = 1
                    Char1 = Mid(line1, CharNum, 1)
                    If Char1 = "#" Then Continue Do
                    If Char1 = "~" Then GoTo nextSection

                    ' The description is taken before line1 is cut at the colon, because
                    ' LftOfColon replaces line1. The output line is 'Curve; <company> ;' followed
                    ' by what MnemAndUnits returns, ' ;' and the description.
                    description = RtOfColon(line1)
                    line1 = LftOfColon(line1)
                    rawLine = MnemAndUnits(line1)
                    rawLine = "Curve; " & serviceCompany & " ;" & rawLine & " ;" & description
                    SaveLineC(outputfileName, outFile, line, rawLine)
                Loop

            ' Unlike the other section loops, this one leaves with Exit Do on the next '~' line.
            ' Control then falls out of the Select and the file is closed without reading the
            ' sections after ~P.
            Case "P"
                Do
                    rawLine = LineInput(fileID)
                    line1 = TrimLine(rawLine)
                    If rawLine = Nothing Then Continue Do
                    CharNum = 1
                    Char1 = Mid(line1, CharNum, 1)
                    If Char1 = "#" Then Continue Do
                    If Char1 = "~" Then Exit Do

                    description = RtOfColon(line1)
                    line1 = LftOfColon(line1)
                    rawLine = MnemAndUnits(line1)
                    rawLine = "Param; " & serviceCompany & " ;" & rawLine & " ;" & description
                    SaveLineC(outputfileName, outFile, line, rawLine)
                Loop

            ' Reaching ~A ends scanning for this file, and its data lines are never read.
            Case "A"

            ' Unknown section letters are passed over line by line at skipSection until the next
            ' '~' line.
            Case Else
                GoTo skipSection
        End Select

        ' Normal end of a file. After the input is closed, SaveLine2C gets the same
        ' outputfileName, outFile and line that SaveLineC used for this file.
        FileClose(fileID)
        SaveLine2C(outputfileName, outFile, line)

bottom:
        ' Advances to the next list entry. Cancellation is checked only after a file finishes and
        ' only when another file remains, so a cancel during the last file does not stop the run.
        If Index < (fileList.GetWellList().Count - 1) Then
            Index = Index + 1
            If frm.cancelProcess Then
                MessageBox.Show("Process canceled by user...WARNING!..active file list may have been modified.")
                PutInLogFile("Processes canceled by user")
                Cursor = Cursors.Default
                frm.Close()
                Exit Sub
            End If
            GoTo nextFile
        End If

        ' Called once after the last file, after failed entries were renamed with '_file_skipped'.
        ' A False return is only reported, and the summary still follows.
        If Not UpdateWellList() Then

            MessageBox.Show("...ERROR!..Problems updating file list")

        End If
        frm.Close()

        'Print message to the log file
        iMsg1 = vbCrLf & "****************** Finished collecting parameter and curve mnemonics.***** " & vbCrLf
        iMsg1 = iMsg1 & vbCrLf & "Files with unrepairable errors have been removed " & _
             "from the input file list and are stored in C:\BradeRo\FaultyFiles." & vbCrLf
        PutInLogFile(iMsg1)
        'Print in text box
        txtMessageBoard.Text = Message1
        txtMessageBoard.Refresh()
        Cursor = Cursors.Default

        ' The closing message depends on whether C:\BradeRo\FaultyFiles holds any file at all, not
        ' only files saved during this run.
        Dim newfileEntries As String() = Directory.GetFiles("C:\BradeRo\FaultyFiles")
        If newfileEntries.Length() = 0 Then

            MessageBox.Show("Done!  The resulting mnemonics list is C:\BradeRo\CollectedMnemonics.txt")
        Else
            MessageBox.Show("Done!  The resulting mnemonics list is C:\BradeRo\CollectedMnemonics.txt. " & _
             "A list of the faulty files can be found under the menu item 'View/List of faulty files'. " & _
             "A description of the errors can be found under the menu item 'View/Events Log'")

        End If


        ' Exit Sub separates the normal end from the labelled blocks below, which are reached only
        ' by GoTo or by the error handler.
        Exit Sub

        'Junk section, skip to the next ~ section
skipSection:
        ' Reads the next line of an unwanted section. Comment lines repeat this block and a '~'
        ' line re-enters nextSection. Any other line falls into checkEof, which continues through
        ' readNextLine until a '~' line turns up.
        rawLine = LineInput(fileID)
        line1 = TrimLine(rawLine)
        CharNum = 1
        Char1 = Mid(line1, CharNum, 1)
        If Char1 = "#" Then GoTo skipSection
        If Char1 = "~" Then GoTo nextSection

checkEof:
        ' Reached when input runs out while searching for a '~' line. The file is logged with 'No
        ' ~A found', saved as faulty and marked, then bottom takes the next file.
        If Not EOF(fileID) Then GoTo readNextLine

        'End of file
        iMsg3 = "Error:  No ~A found ... file skipped"
        FileClose(fileID)
        PutInLogFile(iMsg3)
        Message1 = Message1 & iMsg3 & vbCrLf
        SaveFaultyFile(tempFile)
        fileList.GetWellList().Item(Index) = tempFile & "_file_skipped"
        GoTo bottom

        'Error processing
errCk1:
        ' Handles any run-time error for the current file, naming the last line1 read. The file is
        ' saved as faulty and marked. Resume bottom clears the error state, so errors in later
        ' files are caught again.
        FileClose(fileID)

        iMsg2 = "Unexpected error: " & Err.Description

        iMsg2 = iMsg2 & vbCrLf & "Error near line: " & line1
        PutInLogFile(iMsg2)
        SaveFaultyFile(tempFile)
        fileList.GetWellList().Item(Index) = tempFile & "_file_skipped"

        Resume bottom 'Try the next well

    End Sub

    ''' <summary>
    ''' Starts CollectRmf in text-file mode.
    ''' </summary>
    Private Sub uxCollectRmf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CollectRmf(False)
    End Sub

    ''' <summary>
    ''' Walks the active list in one of three modes. When the caption is the rename title, it copies
    ''' each file to a name built from its UWI or API. Otherwise it builds one line per file from
    ''' the well identifier plus any RMF, RMFT, RM and RMT values in ~P and appends it to
    ''' C:\BradeRo\CollectedRmfData.txt. When toLas is True it also passes the collected names and
    ''' values to AddAsRmfCurves. The new path or a '_file_skipped' name replaces each list entry.
    ''' </summary>
    Sub CollectRmf(ByVal toLas As Boolean)
        Dim curveNumber As Integer
        Dim Index As Long
        Dim CharNum As Short
        Dim Char1 As String
        Dim mnemonic As String
        Dim description As String
        Dim frm As New frmTimer
        Dim count As Long
        Dim fileList As New WellList
        Dim WellName As String
        Dim fileID As Integer
        Dim tempFileName, temp1, tempFile, outputfileName, result, rawLine, line1 As String
        Dim line As String
        Dim outFile As Integer
        Dim thisWellId As String = Nothing
        Dim headerInfo As BradeRo.SupportObj.HeadInfo.HeadInfo
        Dim qf1 As String
        ' curveNames and curveVal are parallel arrays: curveVal(i) holds the value for the curve
        ' named in curveNames(i).
        Dim curveNames(10) As String
        Dim curveVal(10) As String
        Dim SubLookFor As String
        Dim NewfileName As String
        Dim iMsg1, iMsg3, iMsg4 As String

        'Set number format as all numbers to US norm
        Dim cultureUSInfo As Globalization.CultureInfo
        ' Fixing the thread culture to en-US makes IsNumeric accept '.' as the decimal separator
        ' in parameter values, whatever the regional settings. The setting stays on the UI thread
        ' after this method returns.
        cultureUSInfo = Globalization.CultureInfo.CreateSpecificCulture("en-US")
        Threading.Thread.CurrentThread.CurrentCulture = cultureUSInfo

        Cursor = Cursors.WaitCursor

        fileID = FreeFile()

        If fileList.GetWellList().Count = 0 Then
            MessageBox.Show("No files in active file list!")
            Cursor = Cursors.Default
            Exit Sub
        End If


        On Error GoTo errCk1

        Index = 0

        Message1 = Nothing

        count = fileList.GetWellList().Count

        'Show progress bar
        frm.Button1.Visible = True
        frm.Show()

        outputfileName = "C:\BradeRo\CollectedRmfData.txt"

        'Loop around files stored in the fileList
nextFile:
        ' In LAS mode each file starts with one-element arrays and curveNumber 0, so values from
        ' one well never reach the next.
        If toLas Then
            curveNumber = 0
            ReDim curveNames(0)
            ReDim curveVal(0)
        End If
        line = Nothing
        outFile = 0

        WellName = "na"

        qf1 = Nothing

        temp1 = fileList.GetWellList().Item(Index)
        SetAttr(temp1, vbNormal)

        tempFile = temp1

        tempFileName = tempFile

        PutInLogFile(tempFileName)


        frm.uxworkingOn.Text = tempFileName

        frm.Refresh()

        Application.DoEvents()

        ' Checked before each file, after DoEvents lets the cancel button's click run. A cancel
        ' jumps past all remaining files to endOfList, which ends without calling UpdateWellList.
        If frm.cancelProcess Then GoTo endOfList

        'Display a progress bar.
        frm.ProgressBar1.Value = (Index + 1) / count * 100
        frm.Refresh()

        Message1 = Message1 & tempFile & vbCrLf
        Me.txtMessageBoard.Text = Message1
        Me.txtMessageBoard.Refresh()

        ' The header fields returned here decide every branch up to the section scan.
        headerInfo = GetHeadInfo2(tempFile)

        If headerInfo.c_SkipFileFlag Then
            PutInLogFile("error file skipped")
            fileList.GetWellList().Item(Index) = tempFile & "_file_skipped"
            SaveFaultyFile(tempFile)
            GoTo byebye
        End If

        ' The rename job is chosen by the exact caption text. It only copies files, and never
        ' reaches the section scanner or the output text file.
        If Me.Text = "Change LAS file names to their UWI or API number" Then

            'Change file name to UWI or API
            Dim iterationNumber As Integer = 0
            Dim thisIdentifier As String = Nothing

            ' In UWI mode the UWI is used as is, with dashes removed when the check box asks for
            ' it. A missing UWI marks the file faulty.
            If MDIForm1.wellId = "uwi" Then
                If headerInfo.w_uwi <> Nothing Then
                    thisIdentifier = headerInfo.w_uwi
                    If uxRemoveDashesFromFileName.Checked = True Then
                        thisIdentifier = Replace(thisIdentifier, "-", "")
                    End If
                Else
                    PutInLogFile("...ERROR... Well Identifier set to 'UWI' mode but no UWI found in file.. file skipped.")
                    SaveFaultyFile(tempFile)
                    fileList.GetWellList().Item(Index) = tempFile & "_file_skipped"
                    GoTo byebye
                End If
            Else

                ' With the check box on, an empty API is replaced by the UWI in the header object.
                ' The UWI then passes through the same API handling below.
                If UxLookInUwiAndApi.Checked Then
                    If headerInfo.w_api = Nothing Then
                        headerInfo.w_api = headerInfo.w_uwi
                    End If

                End If

                If headerInfo.w_api <> Nothing Then
                    thisIdentifier = headerInfo.w_api

                    ' GetAPIFromFileName signals failure with text containing 'Err'. That text is
                    ' logged and the file is marked faulty.
                    thisIdentifier = Std1.GetAPIFromFileName(thisIdentifier)
                    If thisIdentifier.Contains("Err") Then
                        PutInLogFile("..." & "ERROR..." & thisIdentifier)
                        SaveFaultyFile(tempFile)
                        fileList.GetWellList().Item(Index) = tempFile & "_file_skipped"
                        GoTo byebye
                    Else
                        ' When dashes are to be removed, the identifier is used as returned.
                        ' Otherwise it is cut into 2-3-5-2-2 groups, so '42123456780000' becomes
                        ' '42-123-45678-00-00'.
                        If uxRemoveDashesFromFileName.Checked = True Then
                        Else
                            ' This needs at least 14 characters. A shorter identifier makes
                            ' Substring throw, and errCk1 marks the file faulty.
                            thisIdentifier = thisIdentifier.Substring(0, 2) & "-" & thisIdentifier.Substring(2, 3) & "-" & _
                                thisIdentifier.Substring(5, 5) & "-" & thisIdentifier.Substring(10, 2) & "-" & thisIdentifier.Substring(12, 2)
                        End If
                    End If
                Else
                    PutInLogFile("...ERROR... Well Identifier set to 'API' mode but no API found in file.. file skipped.")

                    SaveFaultyFile(tempFile)
                    fileList.GetWellList().Item(Index) = tempFile & "_file_skipped"
                    GoTo byebye
                End If
            End If

            ' Only the folder part of this result is used, as the place where the renamed copy
            ' goes.
            outputfileName = CreateTempNewFile(tempFile)


            NewfileName = PathWithOutFilrName(outputfileName) & thisIdentifier & ".las"

            ' Rejects identifiers whose resulting path leaves that folder, such as ones containing
            ' a directory separator or '..'.
            If Not IsInFolder(PathWithOutFilrName(outputfileName), NewfileName) Then
                PutInLogFile("...ERROR... Well identifier is not a valid file name.. file skipped.")
                SaveFaultyFile(tempFile)
                fileList.GetWellList().Item(Index) = tempFile & "_file_skipped"
                GoTo byebye
            End If

            ' Adds _1, _2 and so on until the name is free. If 42-123-45678-00-00.las already
            ' exists, the copy becomes 42-123-45678-00-00_1.las.
            Do While File.Exists(NewfileName)
                iterationNumber = iterationNumber + 1
                NewfileName = PathWithOutFilrName(outputfileName) & thisIdentifier & "_" & iterationNumber.ToString & ".las"

            Loop

            ' The source is copied, not moved, and the list entry is switched to the copy.
            FileCopy(tempFile, NewfileName)

            outputfileName = NewfileName

            fileList.GetWellList().Item(Index) = outputfileName

            GoTo byebye

        End If

        ' Outside rename mode the identifier starts the output line. A missing UWI or API in the
        ' chosen mode skips the file before it is opened.
        If MDIForm1.wellId Like "uwi" Then
            If headerInfo.w_uwi <> Nothing Then
                thisWellId = headerInfo.w_uwi
            Else
                PutInLogFile("...ERROR... Well Identifier set to 'UWI' mode but no UWI found in file.. file skipped.")
                SaveFaultyFile(tempFile)
                fileList.GetWellList().Item(Index) = tempFile & "_file_skipped"
                GoTo byebye

            End If

        Else
            If headerInfo.w_api <> Nothing Then
                thisWellId = headerInfo.w_api
            Else
                PutInLogFile("...ERROR... Well Identifier set to 'API' mode but no API found in file.. file skipped.")
                SaveFaultyFile(tempFile)
                fileList.GetWellList().Item(Index) = tempFile & "_file_skipped"
                GoTo byebye
            End If
        End If

        ' Same scan as in CarryOn: open the file, jump to checkEof, find a '~' line and dispatch
        ' on its second character.
        FileOpen(fileID, tempFile, OpenMode.Input)
        GoTo checkEof

        'Search for begining of data
readNextLine:
        rawLine = LineInput(fileID)
        line1 = TrimLine(rawLine)
        If rawLine = Nothing Then GoTo readNextLine

        CharNum = 1
        Char1 = Mid(line1, CharNum, 1)
        If Char1 <> "~" Then GoTo checkEof

        'Find which ~ section we are in
nextSection:
        CharNum = CharNum + 1
        Char1 = Mid(line1, CharNum, 1)

        Select Case Char1

            Case "V"
                Do
                    rawLine = LineInput(fileID)
                    line1 = TrimLine(rawLine)
                    'Skip empty lines
                    If rawLine = Nothing Then Continue Do
                    'Bypass comment lines
                    CharNum = 1
                    Char1 = Mid(line1, CharNum, 1)
                    If Char1 = "#" Then Continue Do
                    'Check for other ~ character
                    If Char1 = "~" Then GoTo nextSection
                Loop

            ' Lines are parsed but nothing is kept; ~W only has to be consumed up to the next '~'
            ' line.
            Case "W"
                Do
                    rawLine = LineInput(fileID)
                    line1 = TrimLine(rawLine)
                    If rawLine = Nothing Then Continue Do
                    CharNum = 1
                    Char1 = Mid(line1, CharNum, 1)
                    If Char1 = "#" Then Continue Do
                    If Char1 = "~" Then GoTo nextSection

                    line1 = LftOfColon(line1) 'Don't care what's after colon.
                    mnemonic = LftOfDot(line1)
                    line1 = RtOfDot(line1)
                Loop

            Case "C"
                Do
                    rawLine = LineInput(fileID)
                    line1 = TrimLine(rawLine)
                    If rawLine = Nothing Then Continue Do
                    CharNum = 1
                    Char1 = Mid(line1, CharNum, 1)
                    If Char1 = "#" Then Continue Do
                    If Char1 = "~" Then GoTo nextSection
                Loop

            Case "P"
                Do
                    rawLine = LineInput(fileID)
                    line1 = TrimLine(rawLine)
                    If rawLine = Nothing Then Continue Do
                    CharNum = 1
                    Char1 = Mid(line1, CharNum, 1)
                    If Char1 = "#" Then Continue Do
                    ' The '~' line after ~P ends scanning, so whatever follows ~P, including ~A,
                    ' is not read. Control goes on to Label12.
                    If Char1 = "~" Then Exit Do

                    description = RtOfColon(line1)
                    line1 = LftOfColon(line1)
                    ' Upper-casing lets 'rmf' and 'RMF' match the same case below.
                    mnemonic = LftOfDot(line1).ToUpper()
                    line1 = RtOfDot(line1)

                    'Check for the mud parameters
                    Select Case mnemonic

                        ' Each parameter family maps to one fixed curve name. A non-numeric value
                        ' is still recorded as -999.25, so every matching line yields an entry.
                        Case "RMF", "RMFS", "MFRS"
                            SubLookFor = RtOfSpace(line1.Trim())
                            SubLookFor = SubLookFor.Trim
                            If IsNumeric(SubLookFor) Then
                                ' Appended to the identifier line, giving for example the API
                                ' followed by ' RMF=0.5'. Several matches add several such pieces
                                ' to the one line.
                                thisWellId = thisWellId & " RMF=" & SubLookFor
                                If toLas Then
                                    ' Stores at the current slot, then grows both arrays by one,
                                    ' so they always end with one empty slot. After two stored
                                    ' values the upper bound is 2 and slots 0 and 1 are filled.
                                    ' AddAsRmfCurves relies on this by stopping its loop at UBound
                                    ' - 1.
                                    curveNames(curveNumber) = "RMF.OHMM"
                                    curveVal(curveNumber) = SubLookFor
                                    curveNumber = curveNumber + 1
                                    ReDim Preserve curveNames(curveNumber)
                                    ReDim Preserve curveVal(curveNumber)
                                End If
                            Else
                                thisWellId = thisWellId & " RMF=-999.25"
                                If toLas Then
                                    curveNames(curveNumber) = "RMF.OHMM"
                                    curveVal(curveNumber) = "-999.25"
                                    curveNumber = curveNumber + 1
                                    ReDim Preserve curveNames(curveNumber)
                                    ReDim Preserve curveVal(curveNumber)
                                End If
                            End If

                        ' Temperature entries keep the text LftOfSpace returns after the dot as
                        ' their suffix, giving 'RMFT.' plus that text. Resistivity entries always
                        ' get '.OHMM'.
                        Case "RMFT", "MFST", "FTMP", "MFTP"
                            SubLookFor = RtOfSpace(line1.Trim())
                            SubLookFor = SubLookFor.Trim
                            If IsNumeric(SubLookFor) Then
                                thisWellId = thisWellId & " RMFT." & Trim(LftOfSpace(line1)) & "=" & SubLookFor
                                If toLas Then
                                    curveNames(curveNumber) = "RMFT." & Trim(LftOfSpace(line1))
                                    curveVal(curveNumber) = SubLookFor
                                    curveNumber = curveNumber + 1
                                    ReDim Preserve curveNames(curveNumber)
                                    ReDim Preserve curveVal(curveNumber)
                                End If
                            Else
                                thisWellId = thisWellId & " RMFT=-999.25"
                                If toLas Then
                                    curveNames(curveNumber) = "RMFT." & Trim(LftOfSpace(line1))
                                    curveVal(curveNumber) = "-999.25"
                                    curveNumber = curveNumber + 1
                                    ReDim Preserve curveNames(curveNumber)
                                    ReDim Preserve curveVal(curveNumber)
                                End If
                            End If

                        ' Mud resistivity gets the same handling as RMF, under the name RM.OHMM.
                        Case "RM", "RMS", "MRS", "RM_HRLT"
                            SubLookFor = RtOfSpace(line1.Trim())
                            SubLookFor = SubLookFor.Trim
                            If IsNumeric(SubLookFor) Then
                                thisWellId = thisWellId & " RM=" & SubLookFor
                                If toLas Then
                                    curveNames(curveNumber) = "RM.OHMM"
                                    curveVal(curveNumber) = SubLookFor
                                    curveNumber = curveNumber + 1
                                    ReDim Preserve curveNames(curveNumber)
                                    ReDim Preserve curveVal(curveNumber)
                                End If
                            Else
                                thisWellId = thisWellId & " RM=-999.25"
                                If toLas Then
                                    curveNames(curveNumber) = "RM.OHMM"
                                    curveVal(curveNumber) = "-999.25"
                                    curveNumber = curveNumber + 1
                                    ReDim Preserve curveNames(curveNumber)
                                    ReDim Preserve curveVal(curveNumber)
                                End If
                            End If

                        ' Mud temperature gets the same handling as RMFT, under the name 'RMT.'
                        ' plus the suffix.
                        Case "RMT", "MST", "MDTM", "MTMP"
                            SubLookFor = RtOfSpace(line1.Trim())
                            SubLookFor = SubLookFor.Trim
                            If IsNumeric(SubLookFor) Then
                                thisWellId = thisWellId & " RMT." & Trim(LftOfSpace(line1)) & "=" & SubLookFor
                                If toLas Then
                                    curveNames(curveNumber) = "RMT." & Trim(LftOfSpace(line1))
                                    curveVal(curveNumber) = SubLookFor
                                    curveNumber = curveNumber + 1
                                    ReDim Preserve curveNames(curveNumber)
                                    ReDim Preserve curveVal(curveNumber)
                                End If
                            Else
                                thisWellId = thisWellId & " RMT=-999.25"
                                If toLas Then
                                    curveNames(curveNumber) = "RMT." & Trim(LftOfSpace(line1))
                                    curveVal(curveNumber) = "-999.25"
                                    curveNumber = curveNumber + 1
                                    ReDim Preserve curveNames(curveNumber)
                                    ReDim Preserve curveVal(curveNumber)
                                End If
                            End If

                    End Select

                Loop

            ' Reaching ~A also ends the scan and goes on to Label12.
            Case "A"

            Case Else
                GoTo skipSection
        End Select

Label12:
        ' The accumulated identifier line is written once per scanned file. This happens in LAS
        ' mode too, so CollectedRmfData.txt grows in both modes.
        rawLine = thisWellId
        SaveLineC(outputfileName, outFile, line, rawLine)
        rawLine = Nothing

        'Close this file
        FileClose(fileID)
        ' SaveLine2C gets the same output name, file handle and buffer that SaveLineC used, before
        ' the LAS step begins.
        SaveLine2C(outputfileName, outFile, line)

        If toLas Then
            If curveNames Is Nothing Then
                PutInLogFile("Warning...no Rm or Rmf data found..file skipped.")
                outputfileName = "no Rm or Rmf data found..file skipped."
            Else
                ' Returns either the new file path or a message. A result containing lowercase
                ' 'skip' marks the file faulty; a path replaces the list entry. Exceptions thrown
                ' inside the call land in errCk1, since this handler is still active.
                result = AddAsRmfCurves(tempFile, curveNames, curveVal)
                If result Like "*skip*" Then
                    PutInLogFile(result)
                    SaveFaultyFile(tempFile)
                    fileList.GetWellList().Item(Index) = tempFile & "_file_skipped"
                Else
                    fileList.GetWellList().Item(Index) = result
                End If
            End If
        End If

byebye:
        ' byebye is the common continue point for every finished or skipped file. After the last
        ' entry, control falls into endOfList.
        If Index < (fileList.GetWellList().Count - 1) Then
            Index = Index + 1
            GoTo nextFile
        End If

endOfList:
        ' Reached either after the last file or directly from the cancel check. On cancel, the
        ' list keeps the entries changed so far and UpdateWellList is not called.
        If frm.cancelProcess Then
            frm.Close()
            MessageBox.Show("Process canceled...WARNING!..active file list may have been modified.")
            PutInLogFile("Processes canceled by user")
            Cursor = Cursors.Default
            Exit Sub
        End If

        If Not UpdateWellList() Then

            MessageBox.Show("...ERROR!..Problems updating file list")

        End If
        frm.Close()

        'Print message to the log file
        iMsg1 = vbCrLf & "****************** Finished process      ************** " & vbCrLf
        iMsg1 = iMsg1 & vbCrLf & "Files with unrepairable errors have been removed " & _
             "from the input file list and are stored in C:\BradeRo\FaultyFiles." & vbCrLf
        PutInLogFile(iMsg1)

        txtMessageBoard.Text = Message1
        txtMessageBoard.Refresh()
        Cursor = Cursors.Default
        Beep()

        Dim newfileEntries As String() = Directory.GetFiles("C:\BradeRo\FaultyFiles")
        If newfileEntries.Length() = 0 Then

            ' Only the text-collection mode names CollectedRmfData.txt in the closing message.
            If toLas Or Me.Text = "Change LAS file names to their UWI or API number" Then
                MessageBox.Show("Done!")
            Else

                MessageBox.Show("Done!  The resulting mnemonics list is C:\BradeRo\CollectedRmfData.txt")
            End If

        Else

            If toLas Or Me.Text = "Change LAS file names to their UWI or API number" Then
                MessageBox.Show("Done! A list of the faulty files can be found in the menu under 'View/List " & "of faulty files'. A description of the errors can be found in the menu under 'View/Events Log'")

            Else

                MessageBox.Show("Done!  The resulting mnemonics " & _
                           "list is C:\BradeRo\CollectedRmfData.txt. A list of the faulty files can be found in the menu under " & _
                        "'View/List of faulty files'. A description of the errors can be found in the menu under 'View/Events Log'")
            End If
        End If

        Exit Sub

        'Junk section, skip to the next ~ section
skipSection:
        rawLine = LineInput(fileID)
        line1 = TrimLine(rawLine)
        CharNum = 1
        Char1 = Mid(line1, CharNum, 1)
        If Char1 = "#" Then GoTo skipSection
        If Char1 = "~" Then GoTo nextSection

checkEof:
        If Not EOF(fileID) Then GoTo readNextLine

        'End of file
        iMsg3 = "Error:  No ~A found ... file skipped"
        FileClose(fileID)
        PutInLogFile(iMsg3)
        Message1 = Message1 & iMsg3 & vbCrLf
        SaveFaultyFile(tempFile)
        fileList.GetWellList().Item(Index) = tempFile & "_file_skipped"
        GoTo byebye

        'Error processing
errCk1:
        ' Any error for the current file lands here, including one thrown inside AddAsRmfCurves or
        ' by the identifier formatting. The file is saved as faulty and marked. Resume byebye
        ' clears the error, so later files are still covered by this handler.
        FileClose(fileID)

        iMsg4 = "Unexpected error: " & Err.Description

        iMsg4 = iMsg4 & vbCrLf & "Error near line: " & line1
        PutInLogFile(iMsg4)
        SaveFaultyFile(tempFile)
        fileList.GetWellList().Item(Index) = tempFile & "_file_skipped"

        Resume byebye

    End Sub

    ''' <summary>
    ''' Converts each listed file to TIF by driving an external viewer with keystrokes. The list
    ''' entry is switched to the .tif name, the viewer is started and activated, and the file is
    ''' opened with Alt+F, O and its path. It is saved under the new name through Alt+F, A. Timer1
    ''' is then started so Timer1_Tick can save and close the viewer.
    ''' </summary>
    Private Sub uxConvertToTif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxConvertToTif.Click
        Dim outFile As String
        Dim index As Long
        Dim totalFiles As Long

        Dim fileList As New WellList
        Dim line As String

        Dim frm As New frmTimer

        Cursor = Cursors.WaitCursor

        totalFiles = fileList.GetWellList().Count
        ' The time-stamped banner goes to the log even when the list turns out to be empty.
        line = vbCrLf & TimeOfDay & "***************************************************Changing file extensions"
        PutInLogFile(line)

        If fileList.GetWellList().Count = 0 Then
            MessageBox.Show("No files in active file list!")
            Exit Sub
        End If


        'Show progress bar
        frm.Text = "Changing file extensions"
        frm.Button1.Visible = True
        frm.cancelProcess = False
        frm.Show()

        For index = 0 To totalFiles - 1

            If fileList.GetWellList().Item(index) Is Nothing Then
                MessageBox.Show("No files in active file list!")
                Exit Sub
            End If


            'Display a progress bar.
            frm.ProgressBar1.Value = (index + 1) / totalFiles * 100
            frm.Refresh()


            Application.DoEvents()

            ' Checked after DoEvents so the cancel button's click has been processed. Entries
            ' already handled keep their .tif names, which is why the cancel message warns about
            ' the list.
            If frm.cancelProcess Then
                Exit For
            End If

            PutInLogFile(fileList.GetWellList().Item(index))

            outFile = ChangeExtension(fileList.GetWellList().Item(index), "tif")
            ' The list gets the .tif path before any conversion is attempted, so the entry changes
            ' even if the viewer does nothing.
            fileList.ReplaceWell(index, outFile)

            'We will be running a macro to convert .pbnmgz files to tif
            'To associate the macro with the right file we need to find out the pid
            'Open the preview viewer
            procId = Shell("""C:\Program Files\Weatherford\PreView\PreViewDE.exe"" -viewer", AppWinStyle.NormalFocus, , 100000)

            'Make it the active App
            AppActivate(procId)

            'Open the input file
            My.Computer.Keyboard.SendKeys("%F", False)   '"File" menu selected - two part sequence
            ' With wait False these keys are only queued. Together with the preceding '%F', which
            ' is Alt+F in SendKeys notation, they reach the Open item of the File menu.
            My.Computer.Keyboard.SendKeys("O", False)      'Input selected

            ' The path is typed into the viewer's open dialog. With wait True, the call returns
            ' once the viewer has processed the keys.
            My.Computer.Keyboard.SendKeys((fileList.GetWellList().Item(index)), True)

            My.Computer.Keyboard.SendKeys("%O", True)
            'Use SaveAs to print as tif
            My.Computer.Keyboard.SendKeys("%F", False)   '"File" menu selected - two part sequence
            ' Alt+F then A reaches the save-as step used to write the TIF output.
            My.Computer.Keyboard.SendKeys("A", True)

            'PreView would like to know what format we want the output file in
            My.Computer.Keyboard.SendKeys("%n")
            'tab to output file name
            My.Computer.Keyboard.SendKeys(outFile, True)
            ' Enter confirms the output name typed from outFile.
            My.Computer.Keyboard.SendKeys("{ENTER}", True)
            ' Timer1 is started for every file. Its Tick runs on the UI thread, so it is handled
            ' only when DoEvents in the next pass, or the end of this handler, lets messages
            ' through.
            Timer1.Start()

            'When finished a dialog box will come up asking if you want to save changes
            'This is taken care of in a macro called SaveChanges which is a response to 
            'the timer window

        Next index

        If frm.cancelProcess Then
            MessageBox.Show("Process canceled by user...WARNING!..active file list may have been modified.")
            PutInLogFile("Processes canceled by user")
            Cursor = Cursors.Default
            frm.Close()
            Exit Sub
        End If
        frm.Close()
        'Print message to the log file
        PutInLogFile("...done!")
        Cursor = Cursors.Default
        MessageBox.Show("Done...See 'View/Events log' for details. REMEMBER to save the results if you are done.")
        ' After a finished run the form closes itself. The cancel path above leaves it open.
        Me.Close()

    End Sub
    ''' <summary>
    ''' Stops Timer1 first so each Start yields one Tick. It then reactivates the viewer by procId,
    ''' sends Alt+F, S to save and Alt+S with Enter to confirm, and finally Alt+F, C to close.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()

        'Save changes in source file. An asterisk in the upper left corner indicates
        'changes have been made
        AppActivate(procId)

        My.Computer.Keyboard.SendKeys("%F", True)
        My.Computer.Keyboard.SendKeys("S", True)
        'Acknowledge changes have been saved
        My.Computer.Keyboard.SendKeys("%S", True)
        My.Computer.Keyboard.SendKeys("{ENTER}", True)

        'Close program
        My.Computer.Keyboard.SendKeys("%F", True)
        My.Computer.Keyboard.SendKeys("C", True)

    End Sub
    ''' <summary>
    ''' Starts CollectRmf in LAS mode.
    ''' </summary>
    Private Sub uxToLas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CollectRmf(True)
    End Sub

    ''' <summary>
    ''' This procedure adds requested data to a LAS file, wrapped or unwrapped, as curves.
    ''' </summary>
    Function AddAsRmfCurves(ByVal tempfile As String, ByVal curveList() As String, ByVal curveVal() As String) As String
        ' outFile and dataLine are passed to every SaveLineC call that writes the rebuilt file
        ' named by tempFileName, and to SaveLine2C at Done.
        Dim outFile As Integer 'Output file
        Dim outFileNumber As Integer

        Dim kounter As Integer, Message1 As String = Nothing
        Dim index As Integer
        Dim tempFileName As String
        Dim firstTime As Boolean
        Dim line As String
        Dim keepGoing As Boolean
        Dim fileNumber As Integer
        Dim newfileName As String

        Dim numCurves As Integer
        Dim keyLines(5) As Integer
        Dim fileID As Integer = 0
        Dim curveHit As Boolean = False

        Dim curveDescriptors As String() = Nothing
        Dim curveNames As String() = Nothing
        Dim numDescriptors As Integer = 0
        Dim curveNameNumber As Integer = 0
        Dim indexes(1) As String
        Dim atX(1) As Integer
        Dim Curve As String = Nothing
        Dim headerInfo As BradeRo.SupportObj.HeadInfo.HeadInfo
        Dim FaultyFileName As String = Nothing
        Dim counter As Integer
        Dim wellName As String
        Dim dataLine As String = Nothing
        Dim temp As String
        Dim Char1 As String
        Dim mnemonic As String
        Dim OutputFileName As String
        Dim curveLines() As String
        Dim newCurveData As String = Nothing
        Dim curveIndex, lineIndex As Integer

        fileID = FreeFile()

        firstTime = True

        index = 1
        kounter = 0
        ' Rebuilds one file and returns the path of the result. The header is checked and a
        ' wrapped file is unwrapped first. Lines are copied to a temporary file, except ~C, which
        ' is replaced by the index curve plus one curve per collected parameter. Each ~A row keeps
        ' its first value followed by the same parameter values. The result is renamed after the
        ' well identifier. Failures return a message containing 'skip'.
        headerInfo = GetHeadInfo2(tempfile)
        ' Files flagged by the header reader, or whose Time field is set, are refused before
        ' anything is opened.
        If headerInfo.c_SkipFileFlag OrElse headerInfo.Time Then
            PutInLogFile("Error in header")
            AddAsRmfCurves = "Error in header..file skipped"
            Exit Function
        End If

        ' Exit if version is 3.0
        If headerInfo.w_version Like "3*" Then
            AddAsRmfCurves = "Warning .. unable to handle LAS 3.0..file skipped"
            Exit Function
        End If

        'Get wellname
        If MDIForm1.wellId = "uwi" Then
            If headerInfo.w_uwi <> Nothing Then
                wellName = headerInfo.w_uwi
            Else
                PutInLogFile("...ERROR... Well Identifier set to 'API' mode but no API found in file.. file skipped.")
                AddAsRmfCurves = "Error...file skipped..no API found."
                Exit Function
            End If
        Else
            If headerInfo.w_api <> Nothing Then
                wellName = headerInfo.w_api
            Else
                PutInLogFile("...ERROR... Well Identifier set to 'API' mode but no API found in file.. file skipped.")
                AddAsRmfCurves = "Error...file skipped..no API found."
                Exit Function
            End If
        End If

        ' Wrapped data is unwrapped first, and the rest of the method reads the unwrapped copy. A
        ' result containing 'skip' is returned as the failure message.
        If UCase(headerInfo.Wrap) = "YES" Then
            tempFileName = Std.UnwrapFile(tempfile, headerInfo, Message1)
            If tempFileName Like "*skip*" Then
                Message1 = Message1 & "Error..problem unwrapping file...file skipped"
                PutInLogFile(Message1)
                Return tempFileName
            Else
                tempfile = tempFileName
            End If
        End If

        'write data to output file
        FileOpen(fileID, tempfile, OpenMode.Input)

        'Get data. Jump to next record when finished with each record
        Do While Not EOF(fileID)

            line = LineInput(fileID)
            temp = TrimLine(line)

nextSection:
            ' Only the first two characters decide the branch, so '~Curve' counts as '~C' and
            ' '~ASCII' as '~A'. All other lines, including ~V, ~W and ~P headers, go through the
            ' copy branch.
            Select Case Mid(temp, 1, 2)

                Case "~C"
                    'Rebuild the curve section with the requested curves
                    Curve = Nothing
                    ' keepGoing records that a ~C section was met and is tested at Done.
                    curveHit = True
                    counter = 0
                    ReDim curveDescriptors(1)
                    ReDim curveNames(1)
                    numCurves = 0
                    keepGoing = True

                    Do
readCurveLine:
                        line = LineInput(fileID)
                        temp = TrimLine(line)
                        If line = Nothing Then Continue Do

                        ' Lines starting '#', '#1' headings included, are dropped from the curve
                        ' section. A '~' line returns to nextSection with temp holding it.
                        Char1 = Mid(temp, 1, 1)
                        If Char1 = "#" Then
                            If Mid(temp, 2, 1) = "1" Then Continue Do
                            GoTo readCurveLine
                        End If
                        If Char1 = "~" Then GoTo nextSection

                        'Keep the index curve and add the new curves after it
                        If counter < 1 Then
                            curveDescriptors(counter) = line
                            temp = LftOfColon(temp)
                            mnemonic = LftOfDot(temp).Trim()
                            Curve = LftOfDot(temp).Trim().PadRight(12) & " "
                            curveNames(counter) = mnemonic

                            ' Stops one short of the upper bound because CollectRmf leaves a
                            ' trailing empty slot. With curveList ('RMF.OHMM', 'RM.OHMM', empty),
                            ' the loop runs for 0 and 1, and numCurves becomes 2.
                            For curveIndex = 0 To UBound(curveList) - 1
                                counter = counter + 1
                                ReDim Preserve curveDescriptors(counter)
                                ReDim Preserve curveNames(counter)

                                ' The description follows from the name prefix. Each name
                                ' CollectRmf builds matches exactly one of these four patterns.
                                Select Case True
                                    Case curveList(curveIndex) Like "RMF.*"
                                        curveDescriptors(counter) = curveList(curveIndex).PadRight(15) & "               :Resistivity of mud filtrate "
                                    Case curveList(curveIndex) Like "RMFT.*"
                                        curveDescriptors(counter) = curveList(curveIndex).PadRight(15) & "               :Temperature of mud filtrate "
                                    Case curveList(curveIndex) Like "RM.*"
                                        curveDescriptors(counter) = curveList(curveIndex).PadRight(15) & "               :Resistivity of mud "
                                    Case curveList(curveIndex) Like "RMT.*"
                                        curveDescriptors(counter) = curveList(curveIndex).PadRight(15) & "               :Temperature of mud "
                                End Select

                                ' newCurveData holds the values once, each padded to 15
                                ' characters, so '0.5' and '-999.25' give 30 characters. The same
                                ' text is appended to every data row.
                                newCurveData = newCurveData & curveVal(curveIndex).PadRight(15)
                                ' Curve builds the column heading: the index mnemonic padded to
                                ' 12, then each new name padded to 14, each followed by a space.
                                ' It is written later as a '#1' comment line.
                                Curve = Curve & curveList(curveIndex).Trim().PadRight(14) & " "
                            Next

                            numCurves = UBound(curveList)
                        End If
                    Loop

                Case "~A"
                    ' numCurves counts the added curves, so a file needs at least one Rm, Rmf or
                    ' temperature value to be rewritten. A ~A met before any ~C also arrives here
                    ' with 0 and is skipped.
                    If numCurves < 1 Then
                        FileClose(fileID)
                        PutInLogFile("WARNING ... no curves extracted..file skipped")
                        Return "WARNING ... no curves extracted..file skipped"
                    End If

                    ' The rebuilt curve section is written only when ~A is met, so it lands
                    ' directly before ~A whatever its original position. The original ~C lines
                    ' were never copied.
                    SaveLineC(tempFileName, outFile, dataLine, "~C")
                    For lineIndex = 0 To UBound(curveDescriptors)
                        SaveLineC(tempFileName, outFile, dataLine, curveDescriptors(lineIndex))
                    Next
                    SaveLineC(tempFileName, outFile, dataLine, "#1 " & Curve)
                    SaveLineC(tempFileName, outFile, dataLine, "~A")

                    'Keep the index value and add the new curve values
                    Do While Not EOF(fileID)
                        line = LineInput(fileID)
                        temp = TrimLine(line)
                        ' Each row keeps only its first space-separated token, the index value;
                        ' the original curve values are dropped.
                        curveLines = Split(temp, " ")
                        line = curveLines(0).PadRight(15) & " " & newCurveData
                        SaveLineC(tempFileName, outFile, dataLine, line)
                    Loop

                    headerInfo.NumCurves = numCurves
                    GoTo Done

                Case Else
copyLine:
                    ' The first copied line opens the path from CreateTempNewFile for output,
                    ' which creates or empties it, and writes the line with PrintLine on its own
                    ' file number. Later lines go through SaveLineC, starting from an empty
                    ' dataLine and outFile 0.
                    If firstTime Then    'First time in, set up a temporary file for later manipulations
                        firstTime = False
                        outFileNumber = FreeFile()
                        tempFileName = CreateTempNewFile(tempfile)

                        FileOpen(outFileNumber, tempFileName, OpenMode.Output)

                        PrintLine(outFileNumber, line)

                        FileClose(outFileNumber)
                        dataLine = Nothing
                        OutputFileName = Nothing
                        outFile = 0
                    Else
                        SaveLineC(tempFileName, outFile, dataLine, line)
                    End If

nextLine:
                    ' Copies the rest of a non-curve section line by line, skipping empty lines,
                    ' until a '~' line re-enters nextSection or the input ends at Done.
                    If Not EOF(fileID) Then
                        line = LineInput(fileID)
                    Else
                        GoTo Done
                    End If
                    temp = TrimLine(line)
                    If temp = Nothing Then GoTo nextLine
                    Char1 = Mid(temp, 1, 1)
                    If Char1 = "~" Then GoTo nextSection
                    GoTo copyLine
            End Select

        Loop

Done:
        SaveLine2C(tempFileName, outFile, dataLine)
        FileClose(fileID)
        ' keepGoing is still False when no ~C section was met. In that case the copy already
        ' written is not renamed, and a skip message is returned.
        If keepGoing = False Then

            PutInLogFile("Error...no curves")
            AddAsRmfCurves = "Error...no curves...file skipped"
            Exit Function
        End If

        'Get a unique file name
        fileNumber = 0
        ' The temporary file is renamed within its own folder to the identifier plus '.las'. If
        ' that name is taken, _1, _2 and so on are added.
        newfileName = PathWithOutFilrName(tempFileName) & wellName & ".las"

        ' Rejects identifiers whose path would leave that folder.
        If Not IsInFolder(PathWithOutFilrName(tempFileName), newfileName) Then
            PutInLogFile("...ERROR... Well identifier is not a valid file name.. file skipped.")
            AddAsRmfCurves = "Error...well identifier is not a valid file name...file skipped"
            Exit Function
        End If

        Do While File.Exists(newfileName)
            fileNumber = fileNumber + 1
            newfileName = PathWithOutFilrName(tempFileName) & wellName & "_" & fileNumber.ToString & ".las"
        Loop

        ' Rename moves the rebuilt temporary file; the input file itself is only read.
        Rename(tempFileName, newfileName)
        tempFileName = newfileName

        AddAsRmfCurves = tempFileName

    End Function

    ''' <summary>
    ''' Picks the job from this form's caption text; a caption matching none of the three does
    ''' nothing. The rename and Rm/Rmf text modes both call CollectRmf(False), which tells them
    ''' apart by the caption again.
    ''' </summary>
    Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UxContinue.Click


        If Me.Text = "Change LAS file names to their UWI or API number" Then

            PutInLogFile("Change LAS file names to their UWI or API number     " & Now() & "*********************************")

            CollectRmf(False)

        ElseIf Me.Text = "  Rm and Rmf data" Then
            ' Radio1 selects text-file output; otherwise the values are added to LAS files as
            ' curves.
            If Radio1.Checked Then

                PutInLogFile(" Collect Rm and Rmf data with associated Uwi/Api into a text file    " & Now() & "*********************************")

                CollectRmf(False)
            Else
                PutInLogFile(" Present Rm, Rmt, Rmf, Rmft parameter data as curve data in an LAS file   " & Now() & "*********************************")

                CollectRmf(True)


            End If
        ElseIf Me.Text = "Collecting curve and parameter mnemonics" Then

            PutInLogFile("Collecting curve and parameter mnemonics   " & Now() & "*********************************")

            CarryOn()
        End If
    End Sub

    Private Sub UxLookInUwiAndApi_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UxLookInUwiAndApi.CheckedChanged

        ' Enables the check box when the well identifier mode is 'api'; nothing here disables it.
        If MDIForm1.wellId = "api" Then
            UxLookInUwiAndApi.Enabled = True

        End If


    End Sub

    Private Sub UxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UxClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when fileName resolves to a file directly inside folder. Both paths are
    ''' made absolute, trailing separators are trimmed, and they are compared without case. Folder
    ''' 'C:\Data\' matches 'C:\Data\42.las' but not 'C:\Data\sub\42.las' or 'C:\Data\..\42.las'. An
    ''' empty folder means the current directory, and a path with no parent directory returns False.
    ''' </summary>
    Private Function IsInFolder(ByVal folder As String, ByVal fileName As String) As Boolean
        Dim baseDir As String = Path.GetFullPath(If(String.IsNullOrEmpty(folder), ".", folder))
        Dim targetDir As String = Path.GetDirectoryName(Path.GetFullPath(fileName))
        If targetDir Is Nothing Then Return False
        Return String.Equals(baseDir.TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar), _
                             targetDir.TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar), _
                             StringComparison.OrdinalIgnoreCase)
    End Function
End Class
