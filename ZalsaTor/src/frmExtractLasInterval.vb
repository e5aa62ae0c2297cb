' Walks the active well list and, for each LAS file, reads its header, shows its identifiers and
' depth range, then cuts a depth interval out of it and puts the resulting path in place of the
' list entry. ExtractInterval works as a resumable step machine: the nextButton field and GoTo
' labels decide where each call starts. The fields II, wellListCount, headinfo1 and tempfile carry
' the current file between the Load call and later Continue clicks. Files that cannot be read or
' cut are logged, copied to the faulty list and marked in the well list, and the list is updated
' once the loop ends.
#Region " Importation of Namespaces "
Imports System.IO
Imports BradeRo.SupportObj
Imports BradeRo.RoutineObj
Imports System.Math
Imports System.Diagnostics.Process
Imports system.globalization
Imports System.Threading
#End Region
Public Class frmExtractLasInterval
    ''' <summary>
    ''' Step selector: 0 starts at A, 1 resumes at B for the file on screen, and any other value (2
    ''' is set in all-files mode) jumps to Loop1.
    ''' </summary>
    Private nextButton As Integer = 0
    Private firstTime As Boolean
    ''' <summary>
    ''' Index of the current well list entry; it survives between Continue clicks so B works on the
    ''' file shown last.
    ''' </summary>
    Private II As Integer
    Private temp As String = Nothing
    Private Timerfrm As New frmTimer
    Private wellListCount As Long
    Private nDataList As New DataList
    Private flgCurve As Boolean = False
    Private message As String
    Private nWellList As New WellList
    Private curveList(10) As String
    Private curveConverter(10) As String
    Private activeFile As String
    Private headinfo1 As HeadInfo.HeadInfo
    Private tempfile As String
    Private tempNewFile As String

    Private Sub frmExtractLasInterval_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim instructions As String
        instructions = "This process extracts an interval from an LAS file." & vbNewLine _
        & "The same interval can be extracted from all the LAS files in the " & vbNewLine _
        & "active file list or each LAS file can be handled individually." & vbNewLine _
        & "If no value is entered for the start or stop depth, the original start/stop value will be used." & vbNewLine _
        & "All input files outside the bounds of the desired interval will be removed from the active file list " & vbNewLine _
        & " and a copy placed in the Faulty File list."

        Label1.Text = instructions
        uxContinue.Select()
        ' Running the first step on Load makes the form open already showing the first file's
        ' header, with nextButton set to 1.
        ExtractInterval()
    End Sub


    Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxContinue.Click
        ExtractInterval()
    End Sub
    Private Sub ExtractInterval()
        ' With en-US as the thread culture, header depths turn into text with a "." decimal
        ' separator, which matches the comma-to-dot rewrite of the typed depths below.
        Dim culture As CultureInfo = CultureInfo.CreateSpecificCulture("en-US")
        ' Set the thread to use the en-US culture.
        System.Threading.Thread.CurrentThread.CurrentCulture = culture
        Select Case nextButton

            Case 0
                GoTo A
            Case 1
                GoTo B
            Case Else
                GoTo Loop1

        End Select
A:

        message = vbNewLine & TimeOfDay & "    " & "*******************************************************Extract an interval from LAS files"
        LasFunctions.PutInLogFile(message)
        uxWarning.Visible = False
        Me.Cursor = Cursors.WaitCursor
        ' An empty list returns with nextButton still 0, so a later Continue starts again from A.
        If nWellList.GetWellList.Count = 0 Then
            MessageBox.Show("Warning .. No files in active file list!")
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
        End If

        II = 0
        message = Nothing
        wellListCount = nWellList.GetWellList.Count
        uxFileName.Text = Nothing
        Timerfrm.Show()

Loop1:
        Application.DoEvents()
        If Timerfrm.cancelProcess = True Then
            GoTo term
        End If

        ' Progress counts the file now being read, e.g. II = 4 with 10 files gives (5 / 10) * 100
        ' = 50.
        Timerfrm.ProgressBar1.Value = CInt(((II + 1) / wellListCount) * 100)
        Timerfrm.Refresh()

        firstTime = True
        activeFile = nWellList.GetWellList(II).ToString
        uxFileName.Text = activeFile
        ' Blank entries go straight to Again, which still cleans up and moves to the next index.
        If Trim(activeFile) = Nothing Then GoTo Again
        SetAttr(activeFile, vbNormal)

        tempfile = activeFile

        LasFunctions.PutInLogFile(tempfile)
        Timerfrm.uxworkingOn.Text = tempfile

        Application.DoEvents()
        If Timerfrm.cancelProcess = True Then
            GoTo term
        End If

        headinfo1 = HeadInfo.GetHeadInfo2(tempfile)

        If headinfo1.c_SkipFileFlag = True Then
            ' The entry is overwritten with the path plus a marker, so it no longer names the
            ' original file.
            nWellList.ReplaceWell(II, tempfile & "file_skipped")
            LasFunctions.PutInLogFile("...ERROR in LAS file .. file skipped")
            LasFunctions.SaveFaultyFile(tempfile)
            LasFunctions.CleanOutTempFile(tempfile, True)
            GoTo Again
        End If
        If MDIForm1.wellId = "uwi" Then
            uxUwiApi.Text = headinfo1.w_uwi
        Else
            uxUwiApi.Text = headinfo1.w_api
        End If
        uxWellName.Text = headinfo1.w_well_name
        uxFileStartStop.Text = "start=" & headinfo1.DepthStart.ToString & " stop=" & headinfo1.DepthStop.ToString


        Application.DoEvents()
        If Timerfrm.cancelProcess = True Then
            GoTo term
        End If


        ' When the first file has been shown, nextButton becomes 1 and the sub returns so the user
        ' can enter depths. At 1 it also returns after showing each next file. At 2 it falls
        ' through into B without pausing.
        If nextButton = 0 Then
            nextButton = 1
            Me.Cursor = Cursors.Default
            Exit Sub
        ElseIf nextButton = 1 Then
            Me.Cursor = Cursors.Default
            Exit Sub
        ElseIf nextButton = 2 Then

        End If

B:
        Me.Cursor = Cursors.WaitCursor
        Dim i As Integer
        Dim temp As Integer = 0
        Dim str As String = Nothing
        Dim string1 As String
        ' Commas become dots and more than one dot is rejected, e.g. "1,234.5" turns into
        ' "1.234.5" with two dots. This is the only check made on the typed text.
        string1 = Replace(uxStart.Text.Trim, ",", ".")
        For i = 1 To Len(string1)
            If Mid(string1, i, 1) = "." Then
                temp = temp + 1
            End If
        Next i
        ' Returning here leaves nextButton and II as they are, so fixing the box and pressing
        ' Continue again re-enters B for the same file.
        If temp > 1 Then
            str = "Problem with 'Start Depth'. The entered value can contain only one dot or comma."
            MessageBox.Show(str, "ERROR", MessageBoxButtons.OK)
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            uxStart.Text = string1
            uxStart.Refresh()
        End If
        temp = 0
        string1 = Replace(uxStop.Text.Trim, ",", ".")
        For i = 1 To Len(string1)
            If Mid(string1, i, 1) = "." Then
                temp = temp + 1
            End If
        Next i
        If temp > 1 Then
            str = "Problem with 'Stop Depth'. The entered value can contain only one dot or comma."
            MessageBox.Show(str, "ERROR", MessageBoxButtons.OK)
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            uxStop.Text = string1
            uxStop.Refresh()
        End If

        ' An empty box falls back to this file's own depth. The box itself stays empty, so each
        ' later file in all-files mode uses its own depth.
        Dim startDepth As String = uxStart.Text
        Dim stopDepth As String = uxStop.Text
        If startDepth.Trim = Nothing Then startDepth = headinfo1.DepthStart.ToString
        If stopDepth.Trim = Nothing Then stopDepth = headinfo1.DepthStop.ToString


        ' Both branches run the same extraction; only all-files mode sets nextButton to 2, so
        ' later files go through without stopping.
        If uxDoAll.Checked = True Then
            tempNewFile = RoutineObj.Std1.ExtractLasInterval1(tempfile, startDepth, stopDepth, headinfo1)
            nextButton = 2
        Else
            tempNewFile = RoutineObj.Std1.ExtractLasInterval1(tempfile, startDepth, stopDepth, headinfo1)
            If uxDoOne.Checked = True Then uxWarning.Visible = True
        End If

        ' The returned string always replaces the entry first. A string containing "skip" or
        ' starting with "no common" is taken as a failure message: it is logged, the original file
        ' goes to the faulty list, and the entry is marked as skipped.
        nWellList.ReplaceWell(II, tempNewFile)
        If tempNewFile Like "*skip*" OrElse tempNewFile Like "no common*" Then
            LasFunctions.PutInLogFile(tempNewFile)
            LasFunctions.SaveFaultyFile(tempfile)
            tempNewFile = tempfile & "_file_skipped"
            nWellList.ReplaceWell(II, tempNewFile)
        Else
        End If

Again:
        ' Cleanup acts on whatever the entry now holds. The last index, wellListCount - 1, falls
        ' through to Term.
        LasFunctions.CleanUpTempFile(nWellList.GetWellList(II), True)
        If II < wellListCount - 1 Then
            II += 1
            GoTo Loop1
        End If
Term:
        ' Entries processed before the cancel have already been replaced, which the warning
        ' reflects.
        If Timerfrm.cancelProcess = True Then
            MessageBox.Show("Process canceled...WARNING!..active file list may have been modified.")
            LasFunctions.PutInLogFile("Processes canceled by user")
            Me.Cursor = Cursors.Default
            Timerfrm.Close()
            Exit Sub
        End If
        message = TimeOfDay & "    " & "...Done!... " & vbNewLine
        LasFunctions.PutInLogFile(message)
        Beep()
        ' The updated list is only committed after the whole loop has run. The cancel path above
        ' returns before reaching this call.
        If LasFunctions.UpdateWellList = False Then
            MessageBox.Show("...ERROR!..Problems updating file list")
        End If
        Timerfrm.Close()
        uxWarning.Visible = False
        uxFileName.Text = "Done.... See 'View/Log Events' for details"
        uxFileStartStop.Text = Nothing
        message = vbNewLine & "************************************** Finished LAS Processes " & "**************"
        LasFunctions.PutInLogFile(message)


        Dim filee As String

        filee = "C:\BradeRo\FaultyFiles"
        ' Any file in the faulty folder selects the longer message that points to the faulty file
        ' list.
        Dim files1() = Directory.GetFiles(filee)
        If files1.Length = 0 Then
            MessageBox.Show("Done...See 'View/Events log' for details. REMEMBER to save the results if you are done.")
            GoTo out1
        Else
        End If
        MessageBox.Show("Done...See View/Events log for details. REMEMBER to save the results if you are done. " & " Files listed in 'View/List of faulty files' could not be handled . ")

out1:
        ' Hiding Continue stops later clicks from re-entering ExtractInterval after the run ends.
        uxContinue.Visible = False
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub uxCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

    Private Sub uxDoOne_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxDoOne.CheckedChanged


    End Sub

    ''' <summary>
    ''' Start is Process.Start, imported through System.Diagnostics.Process, so the address opens in
    ''' the system's default handler.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim videoUrl As String = "https://www.youtube.com/watch?v=Fo8FzFyU1zk"
        Start(videoUrl)
    End Sub

End Class
