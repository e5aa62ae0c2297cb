Imports System.IO
Imports BradeRo.SupportObj
Imports Ionic.Zip

''' <summary>
''' One window for the file tools of More Tools > Other and Conversion Tools. MDIForm1 keeps one
''' instance a tool and sets its caption; the caption tells the job, as in frmCollectCrvMnm.
''' </summary>
Public Class frmChangeExtension

    Private Sub frmChangeExtension_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim wllist As New WellList
        txtInput.Text = Join(wllist.GetWellList().ToArray(), vbCrLf)
        If Label2.Text = Nothing Then
            Select Case Me.Text
                Case "Change file extensions" : Label2.Text = "Each file of the active file list gets the extension typed below."
                Case "Change LAS 3.0 Delimiter" : Label2.Text = "The data of each LAS 3.0 file of the active file list is written with the delimiter picked below."
                Case "Replace a character in file names" : Label2.Text = "In the name of each file of the active file list, a character is replaced by another."
                Case "Converting Unix line endings to PC/Windows line endings" : Label2.Text = "The lines of each file of the active file list get PC/Windows line endings."
                Case "Convert csv file to a space delimited file" : Label2.Text = "Each csv file of the active file list becomes a space delimited file."
            End Select
        End If
        ' These tools hide Continue: their work is done as the window opens.
        If Me.Text = "Unzipping files" OrElse Me.Text = "Converting PC/Windows line endings to Unix line endings" Then
            RunTool()
        End If
    End Sub

    Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxContinue.Click
        If Me.Text = "Change LAS 3.0 Delimiter" And uxChangeDLM.Text = Nothing Then
            MessageBox.Show("ERROR ... Please pick the new delimiter.") : Exit Sub
        End If
        If Me.Text = "Replace a character in file names" And uxOldChar.Text = Nothing Then
            MessageBox.Show("ERROR ... Please enter the character to replace.") : Exit Sub
        End If
        If uxNewExtension.Visible And Trim(uxNewExtension.Text).TrimStart("."c) = Nothing Then
            MessageBox.Show("ERROR ... Please enter the new extension.") : Exit Sub
        End If
        RunTool()
    End Sub

    ''' <summary>
    ''' Each file of the active list goes through the job; its result replaces the list entry, and
    ''' a file that fails goes to FaultyFiles and leaves the list.
    ''' </summary>
    Private Sub RunTool()
        Dim wllist As New WellList
        Dim result As String
        Dim anyErrors As Boolean = False

        If wllist.GetWellList().Count = 0 Then MessageBox.Show("No files in active file list!") : Exit Sub
        LasFunctions.PutInLogFile(vbCrLf & TimeOfDay & "***************************************************" & Me.Text)
        Me.Cursor = Cursors.WaitCursor
        If Me.Text = "Unzipping files" Then
            anyErrors = UnzipFiles(wllist)
        Else
            For j As Integer = 0 To wllist.GetWellList().Count - 1
                LasFunctions.PutInLogFile(wllist.GetWellList()(j))
                Try
                    result = ConvertFile(wllist.GetWellList()(j))
                Catch ex As Exception
                    result = "...Error " & ex.Message
                End Try
                If result Like "*rror*" Or result Like "*skip*" Then
                    LasFunctions.PutInLogFile(result & vbCrLf & "   File skipped.")
                    LasFunctions.SaveFaultyFile(wllist.GetWellList()(j))
                    wllist.ReplaceWell(j, wllist.GetWellList()(j) & "_file_skipped")
                    anyErrors = True
                Else
                    wllist.ReplaceWell(j, result)
                End If
            Next
        End If
        Me.Cursor = Cursors.Default
        EndOfBatch(anyErrors)
        txtInput.Text = Join(wllist.GetWellList().ToArray(), vbCrLf)
    End Sub

    ''' <summary>
    ''' The new file of one input, or a message with "Error" in it.
    ''' </summary>
    Private Function ConvertFile(ByVal tempFile As String) As String
        Select Case Me.Text
            Case "Change LAS 3.0 Delimiter"
                Return ChangeDelimiter(tempFile, uxChangeDLM.Text)
            Case "Replace a character in file names"
                Return CopyAs(tempFile, Replace(LasFunctions.FileNameWExt(tempFile), uxOldChar.Text, uxNewChar.Text))
            Case "Converting Unix line endings to PC/Windows line endings"
                Return ChangeLineEndings(tempFile, vbCrLf)
            Case "Converting PC/Windows line endings to Unix line endings"
                Return ChangeLineEndings(tempFile, vbLf)
            Case "Re-aligning columns in LAS 2.0 files"
                Return ArrangeLasHeader(tempFile)
            Case "Convert csv file to a space delimited file"
                Return Change2Space(tempFile, Nothing)
            Case "Convert Image Files"
                Return ToTiff(tempFile)
            Case Else
                Return CopyAs(tempFile, LasFunctions.FileName_NoExt(tempFile) & "." & Trim(uxNewExtension.Text).TrimStart("."c))
        End Select
    End Function

    ''' <summary>
    ''' A copy of the file under a new name, beside a new temp file.
    ''' </summary>
    Private Function CopyAs(ByVal tempFile As String, ByVal newName As String) As String
        Dim newFile As String = LasFunctions.PathWithOutFilrName(LasFunctions.CreateTempNewFile(tempFile)) & newName
        File.Copy(tempFile, newFile, True)
        Return newFile
    End Function

    Private Function ChangeLineEndings(ByVal tempFile As String, ByVal lineEnd As String) As String
        Dim newFile As String = LasFunctions.CreateTempNewFile(tempFile)
        Dim text As String = File.ReadAllText(tempFile).Replace(vbCrLf, vbLf)
        If lineEnd = vbCrLf Then text = text.Replace(vbLf, vbCrLf)
        File.WriteAllText(newFile, text)
        Return newFile
    End Function

    ''' <summary>
    ''' The data lines of a LAS 3.0 file written with the new delimiter, and its DLM line changed.
    ''' TAB to SPACE is Module1's own worker.
    ''' </summary>
    Private Function ChangeDelimiter(ByVal tempFile As String, ByVal newDlm As String) As String
        Dim headInfo1 As HeadInfo.HeadInfo = HeadInfo.GetHeadInfo2(tempFile)
        Dim oldChar As String = headInfo1.w_dlm
        If Not headInfo1.w_version Like "3*" Then Return "...Error: not a LAS 3.0 file"
        If oldChar = "tab" And newDlm = "SPACE" Then Return ConvertLas3TabToLas3Space(tempFile)
        If oldChar = "tab" Then oldChar = vbTab
        Dim newChar As String = If(newDlm = "TAB", vbTab, If(newDlm = "COMMA", ",", " "))
        Dim lines As List(Of String) = BradeRo.RoutineObj.Std.ReadLines(tempFile)
        Dim inData As Boolean = False
        For i As Integer = 0 To lines.Count - 1
            Dim tmp As String = Trim(lines(i))
            If tmp.StartsWith("~") Then
                inData = UCase(tmp) Like "~A*" Or UCase(tmp) Like "*_DATA*"
            ElseIf inData And tmp <> Nothing And Not tmp.StartsWith("#") Then
                If oldChar = " " Then tmp = LasFunctions.SuperTrim(tmp)
                lines(i) = Join(Split(tmp, oldChar), newChar)
            ElseIf LasFunctions.LftOfDot(UCase(tmp)).Trim = "DLM" Then
                lines(i) = ("DLM.  ".PadRight(15) & " " & newDlm).PadRight(60) & " :Delimitor"
            End If
        Next
        Return BradeRo.RoutineObj.Std.Save(tempFile, lines)
    End Function

    ''' <summary>
    ''' A raster image that System.Drawing reads, as a TIFF file in C:\BradeRo\Output.
    ''' </summary>
    Private Function ToTiff(ByVal tempFile As String) As String
        Dim tifFile As String = Path.Combine("C:\BradeRo\Output", LasFunctions.FileName_NoExt(tempFile) & ".tif")
        Try
            Using img As Image = Image.FromFile(tempFile)
                img.Save(tifFile, Imaging.ImageFormat.Tiff)
            End Using
        Catch ex As Exception
            Return "...Error: not an image format that can be read, not converted"
        End Try
        Return tifFile
    End Function

    ''' <summary>
    ''' Each zip of the list is unzipped into the Temp2 location, and the list then holds the
    ''' unzipped files with the other files. True when a zip could not be read.
    ''' </summary>
    Private Function UnzipFiles(ByVal wllist As WellList) As Boolean
        Dim files As New List(Of String)
        Dim anyErrors As Boolean = False
        For Each tempFile As String In wllist.GetWellList()
            If LasFunctions.FileExt(tempFile).ToLower <> "zip" Then files.Add(tempFile) : Continue For
            LasFunctions.PutInLogFile(tempFile)
            Try
                Using zip As ZipFile = ZipFile.Read(tempFile)
                    For Each entry As ZipEntry In zip
                        entry.Extract(uxTemp2Location.Text, ExtractExistingFileAction.OverwriteSilently)
                        If Not entry.IsDirectory Then files.Add(Path.Combine(uxTemp2Location.Text, entry.FileName))
                    Next
                End Using
            Catch ex As Exception
                LasFunctions.PutInLogFile("...Error " & ex.Message & vbCrLf & "   File skipped.")
                LasFunctions.SaveFaultyFile(tempFile)
                anyErrors = True
            End Try
        Next
        wllist.ClearWellList()
        For Each tempFile As String In files
            wllist.AddWell(tempFile)
        Next
        Return anyErrors
    End Function

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

End Class
