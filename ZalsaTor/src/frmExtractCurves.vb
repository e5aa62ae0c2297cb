' Extracts a chosen subset of curves from a LAS file. PopulateList prepares the file named by
' tempFile: it scans it and, when the header says the data is wrapped, unwraps it. It then copies
' each non-blank line before the ~C section into a new temporary file and records every curve
' definition so the user can pick curves. The select and remove buttons and the double-clicks move
' names between lstPossibleCrvs and lstChosenCrvs, and mItemsInPossibleList and mItemsInChosenList
' track how many items each list holds. uxContinue then writes the index curve and the chosen
' curve definitions to that temporary file, followed by any later sections and an ~A section that
' keeps only the chosen columns. PopulateList must run first, because uxContinue depends on
' tempFile, tempNewFile, CurveLine, tCrvMn, NumCrvs and the tenCount/tenLine state that both pass
' to every SaveLineC call.
Option Strict Off
Option Explicit On

Imports BradeRo.RoutineObj

Friend Class frmExtractCurves
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mirrors lstPossibleCrvs.Items.Count. The move loops use it as their bound, so every handler
    ''' that adds or removes an item also adjusts it.
    ''' </summary>
    Dim mItemsInPossibleList As Short
    Dim mItemsInChosenList As Short
    Dim ActiveFile As String
    Dim Mnem, aa, BB, CC As String
    Dim firsttime As Boolean
    Dim temp As String
    Dim ffile As Integer

    Dim Part1 As String
    Dim A(180) As String

    ''' <summary>
    ''' Path of the file being processed, set by the caller before PopulateList. PopulateList
    ''' replaces it with the scanned file and, when wrapped, the unwrapped file, and uxContinue
    ''' reads it again from the start.
    ''' </summary>
    Public tempFile As String = Nothing
    Dim mathStep As Integer
    Dim tenLine As String
    Dim tenCount As Integer
    Dim tempNewFile As String
    Dim wholeLine As String
    Dim tempString As String
    Dim ffile2 As Integer
    ''' <summary>
    ''' Curve mnemonics in the order they appear in ~C, so slot 0 is the index curve. A mnemonic's
    ''' slot is also its column in each ~A data line. ReDim Preserve grows the array past 21
    ''' entries.
    ''' </summary>
    Dim tCrvMn(20) As String
    Dim NumCrvs As Integer

    Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click
        Dim Count As Short

        ' Each removal shifts the later items down by one, so Count goes back to 0 and the scan
        ' restarts until a full pass finds no selected item.
        While (Count < mItemsInChosenList)
            If lstChosenCrvs.GetSelected(Count) Then

                lstPossibleCrvs.Items.Add(lstChosenCrvs.Items(Count))
                lstChosenCrvs.Items.RemoveAt(Count)

                mItemsInChosenList = mItemsInChosenList - 1
                mItemsInPossibleList = mItemsInPossibleList + 1

                Count = 0
            Else
                Count = Count + 1
            End If

        End While
    End Sub

    Private Sub frmExtractCurves_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIForm1
        Me.Top = 0
        Me.Left = 0
    End Sub

    Private Sub cmdSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelect.Click
        Dim Count As Short

        Count = 0

        ' Same restart-after-removal scan as cmdRemove, here moving selected items from the
        ' possible list to the chosen list.
        While (Count < mItemsInPossibleList)
            If lstPossibleCrvs.GetSelected(Count) Then

                lstChosenCrvs.Items.Add(lstPossibleCrvs.Items(Count))
                lstPossibleCrvs.Items.RemoveAt(Count)

                mItemsInPossibleList = mItemsInPossibleList - 1
                mItemsInChosenList = mItemsInChosenList + 1

                Count = 0
            Else
                Count = Count + 1
            End If
        End While
    End Sub

    Private Sub cmdSelectAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelectAll.Click
        Dim Count As Short

        ' Copies every item before clearing the source list, so names keep their order. The chosen
        ' list's order later decides the order of the output columns.
        For Count = 0 To mItemsInPossibleList - 1
            lstChosenCrvs.Items.Add(lstPossibleCrvs.Items(Count))
            mItemsInChosenList = mItemsInChosenList + 1
        Next Count

        Call lstPossibleCrvs.Items.Clear()
        mItemsInPossibleList = 0
    End Sub

    Private Sub cmdRemoveAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemoveAll.Click
        Dim Count As Short

        For Count = 0 To mItemsInChosenList - 1
            lstPossibleCrvs.Items.Add(lstChosenCrvs.Items(Count))
            mItemsInPossibleList = mItemsInPossibleList + 1
        Next Count

        Call lstChosenCrvs.Items.Clear()
        mItemsInChosenList = 0
    End Sub

    Private Sub lstPossibleCrvs_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstPossibleCrvs.DoubleClick
        Dim Count As Short
        ' SelectedIndex is -1 when the double-click lands on no item, so nothing moves.
        Count = lstPossibleCrvs.SelectedIndex
        If Count < 0 Then Exit Sub

        lstChosenCrvs.Items.Add(lstPossibleCrvs.Items(Count))
        lstPossibleCrvs.Items.RemoveAt(Count)

        mItemsInPossibleList = mItemsInPossibleList - 1
        mItemsInChosenList = mItemsInChosenList + 1
    End Sub

    Private Sub lstChosenCrvs_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstChosenCrvs.DoubleClick
        Dim Count As Short
        Count = lstChosenCrvs.SelectedIndex
        If Count < 0 Then Exit Sub

        lstPossibleCrvs.Items.Add(lstChosenCrvs.Items(Count))
        lstChosenCrvs.Items.RemoveAt(Count)

        mItemsInPossibleList = mItemsInPossibleList + 1
        mItemsInChosenList = mItemsInChosenList - 1
    End Sub

    ''' <summary>
    ''' One trimmed curve-definition line per slot, indexed like tCrvMn. uxContinue writes these
    ''' back as the new ~C lines.
    ''' </summary>
    Dim CurveLine(10) As String
    Dim Part As String
    Public Sub PopulateList()

        Dim Count As Integer
        Dim Count2 As Integer
        Dim Headers As BradeRo.SupportObj.HeadInfo.HeadInfo
        Dim comment As String = Nothing
        ' Sets en-US on the current thread, which persists after this call, so culture-sensitive
        ' parsing and formatting in the library routines use a period as the decimal separator.
        Dim cultureInfo = Globalization.CultureInfo.CreateSpecificCulture("en-US")
        System.Threading.Thread.CurrentThread.CurrentCulture = cultureInfo
        lstPossibleCrvs.Items.Clear()
        lstChosenCrvs.Items.Clear()
        mItemsInPossibleList = 0
        mItemsInChosenList = 0

        Me.Cursor = Cursors.WaitCursor
        tenLine = Nothing
        tenCount = 0
        ffile = FreeFile()
        firsttime = True
        ' tempNewFile is named from the current tempFile and is derived again each time tempFile
        ' is replaced below.
        tempNewFile = BradeRo.SupportObj.LasFunctions.CreateTempNewFile(tempFile)

        If BradeRo.SupportObj.LasFunctions.IsLasFile(tempFile) = False Then
            Me.Cursor = Cursors.Default
            MessageBox.Show("File not a valid LAS file")
            Exit Sub
        End If

        'Unit lines and tool text must be parsed before unwrap 

        Headers = BradeRo.SupportObj.HeadInfo.GetHeadInfo2(tempFile)

        If Headers.c_SkipFileFlag Then
            MessageBox.Show("...ERROR!..error in heading")
        End If

        ' The unwrap step needs the units and tool text parsed first, so Scan runs before the
        ' headers are read again from its output.
        tempNewFile = BradeRo.RoutineObj.Std.Scan(tempFile, comment, False, Headers)
        tempFile = tempNewFile
        tempNewFile = BradeRo.SupportObj.LasFunctions.CreateTempNewFile(tempFile)

        'Scan file for unwrap
        Headers = BradeRo.SupportObj.HeadInfo.GetHeadInfo2(tempFile)

        If Headers.c_SkipFileFlag Then
            BradeRo.SupportObj.LasFunctions.PutInLogFile(" Error: Problem getting header info from file" & vbCrLf)
            Me.Cursor = Cursors.Default
            MessageBox.Show("Error: Problem getting header info from file.")
        Else

            ' Only a Wrap value of YES (in any case) triggers unwrapping. A returned path
            ' containing "skip" is treated as failure.
            If Headers.Wrap.ToUpper = "YES" Then
                tempNewFile = BradeRo.RoutineObj.Std.UnwrapFile(tempFile, Headers, comment)
                If tempNewFile Like "*skip*" Then
                    Me.Cursor = Cursors.Default
                    MessageBox.Show("...Error encountered while unwrapping above file.")
                    Exit Sub
                End If
                tempFile = tempNewFile
                tempNewFile = BradeRo.SupportObj.LasFunctions.CreateTempNewFile(tempFile)
            End If

            Try
                FileOpen(ffile, tempFile, OpenMode.Input)

                While Not EOF(ffile)

                    wholeLine = LineInput(ffile)

                    tempString = BradeRo.SupportObj.LasFunctions.TrimLine(wholeLine)
                    ' Blank lines are dropped and are not copied to the output file.
                    If tempString = vbNullString Then
                        Continue While
                    End If

                    Count2 = 1
                    Part = Mid(tempString, Count2, 1)
                    Select Case Part
                        Case "~"
                            Count2 = Count2 + 1
                            Part = Mid(tempString, Count2, 1)
                            Select Case Part
                                Case "C"

                                    ' The first line written opens tempNewFile in Output mode,
                                    ' which creates or truncates it and resets the
                                    ' tenLine/tenCount state. Later lines go through SaveLineC.
                                    If firsttime Then
                                        ffile2 = FreeFile()
                                        FileOpen(ffile2, tempNewFile, OpenMode.Output)
                                        PrintLine(ffile2, wholeLine)
                                        FileClose(ffile2)
                                        firsttime = False
                                        tenLine = vbNullString
                                        tenCount = 0
                                    Else
                                        BradeRo.SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)
                                    End If

                                    lstPossibleCrvs.Items.Clear()
                                    Count = 0
                                    ' Reads curve lines until the next section starts. If the file
                                    ' ends inside ~C, LineInput throws and the Catch below reports
                                    ' it.
                                    While True
                                        tempString = LineInput(ffile)

                                        'parse curve names

                                        wholeLine = tempString
                                        tempString = BradeRo.SupportObj.LasFunctions.TrimLine(tempString)
                                        If tempString = vbNullString Then
                                            Continue While
                                        End If
                                        Count2 = 1
                                        Part = Mid(tempString, Count2, 1)
                                        Select Case Part
                                            ' Comment lines in ~C are copied straight to the
                                            ' output and are not treated as curves.
                                            Case "#"
                                                'This is not parsed is it new data coming in that is not part of thi buidlin
                                                BradeRo.SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)
                                                Continue While
                                            Case "~"
                                                ' The next section marks the end of ~C. The curve
                                                ' lines themselves are not copied here because
                                                ' uxContinue writes the selected ones. The next
                                                ' section's header line is not written either, so
                                                ' uxContinue rereads the file.
                                                mItemsInPossibleList = CShort(lstPossibleCrvs.Items.Count)
                                                mItemsInChosenList = 0
                                                FileClose(ffile)
                                                Me.Cursor = Cursors.Default
                                                Exit Sub

                                            Case Else
                                        End Select

                                        CurveLine(Count) = tempString
                                        ' Grows CurveLine so the next index fits, keeping the
                                        ' existing entries.
                                        ReDim Preserve CurveLine(Count + 1)

                                        tempString = BradeRo.SupportObj.LasFunctions.LftOfColon(tempString)
                                        tCrvMn(Count) = BradeRo.SupportObj.LasFunctions.LftOfDot(tempString)
                                        ReDim Preserve tCrvMn(Count + 1)
                                        ' Slot 0 is the index curve, which is always kept, so it
                                        ' is not offered in the list.
                                        If Count > 0 Then
                                            lstPossibleCrvs.Items.Add(tCrvMn(Count))
                                        End If

                                        'END - parse curve names
                                        Count = Count + 1
                                        ' NumCrvs counts every curve including the index, so a ~C
                                        ' with DEPT, GR, RHOB gives 3.
                                        NumCrvs = Count
                                    End While

                            End Select
                    End Select

                    ' Header lines outside ~C, including other section markers, are copied
                    ' unchanged.
                    If firsttime Then
                        ffile2 = FreeFile()
                        FileOpen(ffile2, tempNewFile, OpenMode.Output)
                        PrintLine(ffile2, wholeLine)
                        FileClose(ffile2)
                        firsttime = False
                        tenLine = vbNullString
                        tenCount = 0
                    Else
                        BradeRo.SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)
                    End If

                End While

                Me.Cursor = Cursors.Default
                ' Reached only when the file ends without a ~C section, because the ~C branch
                ' leaves through Exit Sub or an exception.
                MessageBox.Show("Failed to stop at end of ~C")
                FileClose(ffile)
            Catch ex As Exception
                FileClose(ffile)
                MessageBox.Show("Error ..." & Err.Description)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
        End If

        Me.Cursor = Cursors.Default
    End Sub
    
    Private Sub uxClose_Click(sender As Object, e As EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

    Private Sub uxContinue_Click(sender As Object, e As EventArgs) Handles uxContinue.Click

        Dim counter, counter2 As Integer
        Dim letter As Short
        Dim numcrvsForCrvsNeeded As Integer
        ' Slot 0 is the index curve, and slots 1 to n follow the chosen list, so at most 180
        ' curves can be chosen.
        Dim TempCrvs(180) As String
        Dim TempCrvsNum(180) As Integer
        Dim loopnum As Integer
        Dim crvindex As Short
        Dim temp As String

        Dim txt As String
        Dim continueloop As Boolean
        Dim ffile As Integer

        Dim TempLine As String = Nothing


        Dim mWellList As New BradeRo.SupportObj.WellList

        ffile = FreeFile()

        Dim cultureInfo = Globalization.CultureInfo.CreateSpecificCulture("en-US")
        System.Threading.Thread.CurrentThread.CurrentCulture = cultureInfo


        Me.Cursor = Cursors.WaitCursor

        continueloop = True
        'equates temp Curve names to Curves names chosen
        TempCrvs(0) = "DEP"
        TempCrvsNum(0) = 0

        NumCrvsForCrvsNeeded = lstChosenCrvs.Items.Count
        loopnum = NumCrvsForCrvsNeeded

        Dim writeline2 As String = Nothing

        For counter = 0 To (NumCrvsForCrvsNeeded - 1)
            ' Starts at 1 so the index curve is never matched. If a mnemonic appears twice, the
            ' later slot wins.
            For counter2 = 1 To (NumCrvs - 1)
                If (lstChosenCrvs.Items(counter) = tCrvMn(counter2)) Then
                    TempCrvs(counter + 1) = tCrvMn(counter2)
                    TempCrvsNum(counter + 1) = counter2
                End If
            Next
        Next


        'Write header
        For counter = 0 To NumCrvsForCrvsNeeded

            wholeLine = CurveLine(TempCrvsNum(counter))
            BradeRo.SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)

            temp = BradeRo.SupportObj.LasFunctions.LftOfColon(wholeLine)

            If TempLine = vbNullString Then
                TempLine = BradeRo.SupportObj.LasFunctions.MnemAndUnits(temp)
            Else
                TempLine = TempLine & "," & BradeRo.SupportObj.LasFunctions.MnemAndUnits(temp)
            End If
            ' Builds the column-title row, each mnemonic padded to 15 characters. It is written as
            ' a comment just before ~A.
            writeline2 = writeline2 & BradeRo.SupportObj.LasFunctions.LftOfDot(temp.Trim()).PadRight(15) & " "

        Next

        ' Rereads the prepared file from the start. Lines before ~C were already copied by
        ' PopulateList, so the outer Case Else ignores them.
        FileOpen(ffile, tempFile, OpenMode.Input)

        While Not EOF(ffile)

            wholeLine = LineInput(ffile)
            tempString = BradeRo.SupportObj.LasFunctions.TrimLine(wholeLine)

            letter = 1
            Part = Mid(tempString, letter, 1)
            Select Case Part
                Case "~"
                    letter = letter + 1
                    Part = Mid(tempString, letter, 1)
                    Select Case Part
                        Case "C"

                            ' The old curve lines are skipped here, since the selected definitions
                            ' were written above.
                            While Not EOF(ffile)
                                wholeLine = LineInput(ffile)
                                tempString = BradeRo.SupportObj.LasFunctions.TrimLine(wholeLine)

                                letter = 1
                                Part = Mid(tempString, letter, 1)
                                Select Case Part
                                    Case "~"
' Also reached by GoTo from the section-copy loop below, with tempString holding the new section's
' header and letter reset to 1.
L2:
                                        letter = letter + 1
                                        Part = Mid(tempString, letter, 1)
                                        Select Case Part
                                            Case "A"
                                                BradeRo.SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, "# " & writeline2)
                                                Dim vals As String()

                                                ' Only the first token of the ~A line is kept, so
                                                ' anything after the marker on that line is dropped.
                                                vals = Split(BradeRo.SupportObj.LasFunctions.SuperTrim(BradeRo.SupportObj.LasFunctions.TabToSpace(tempString)), " ")

                                                wholeLine = vals(0)
                                                BradeRo.SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)

                                                While Not EOF(ffile)

                                                    wholeLine = LineInput(ffile)
                                                    tempString = BradeRo.SupportObj.LasFunctions.TrimLine(wholeLine)

                                                    vals = Split(BradeRo.SupportObj.LasFunctions.SuperTrim(BradeRo.SupportObj.LasFunctions.TabToSpace(tempString)), " ")

                                                    temp = vals(0).PadRight(15) & " "
                                                    wholeLine = temp
                                                    ' Each data line is split on spaces, and field n
                                                    ' holds curve slot n, so a line needs at least as
                                                    ' many fields as the highest chosen slot plus one.
                                                    ' With the example mapping {0, 3, 1}, the line "1000
                                                    ' 50 2.3 0.25" becomes 1000, 0.25 and 50, each
                                                    ' padded to 15 characters and separated by spaces.
                                                    For crvindex = 1 To lstChosenCrvs.Items.Count
                                                        temp = vals(TempCrvsNum(crvindex)).PadRight(15) & " "
                                                        wholeLine = wholeLine & " " & temp
                                                    Next
                                                    BradeRo.SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)
                                                End While

                                                'SAVE LAST DATA LINE ~A... DATA...
                                                BradeRo.SupportObj.LasFunctions.SaveLine2C(tempNewFile, tenCount, tenLine)
                                                FileClose(ffile)
                                                Me.Cursor = Cursors.Default
                                                mWellList.ClearWellList()
                                                ' The result becomes the only entry in the well
                                                ' list.
                                                mWellList.AddWell(tempNewFile)
                                                uxContinue.Visible = False
                                                MessageBox.Show("Done...Remember to save your results!")
                                                Exit Sub
                                            Case Else
                                                ' A section other than ~A after ~C is copied through
                                                ' unchanged up to the next section marker, then
                                                ' dispatched again at L2.
                                                BradeRo.SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)
                                                While Not EOF(ffile)

                                                    wholeLine = LineInput(ffile)
                                                    tempString = BradeRo.SupportObj.LasFunctions.TrimLine(wholeLine)
                                                    letter = 1
                                                    Part = Mid(tempString, letter, 1)

                                                    Select Case Part
                                                        Case "~"
                                                            GoTo L2

                                                        Case Else
                                                            BradeRo.SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)
                                                    End Select

                                                End While
                                                ' Reached when the file ends inside a non-~A section
                                                ' that follows ~C.
                                                txt = "error-did not find ~"
                                                MsgBox(txt)

                                        End Select

                                End Select
                            End While

                    End Select
                Case Else

            End Select

        End While
        ' Reached only when no ~A section follows ~C. Whatever is held in tenLine is still written
        ' out.
        FileClose(ffile)

        BradeRo.SupportObj.LasFunctions.SaveLine2C(tempNewFile, tenCount, tenLine)

        Me.Cursor = Cursors.Default

    End Sub
End Class
