' A help and well-list window whose text box shows a text file, whose radio buttons set whether
' wells are identified by UWI or API, and whose buttons step through, mark, log and save the files
' in the shared WellList. Settings and flags live on MDIForm1, so this form reads them on load and
' writes them back as the user clicks. Callers can set strFile and then call redo to load a
' different file. The II field carries the stepping position from one click to the next.
Imports BradeRo.SupportObj
Imports System.Drawing.Printing
Imports System.IO
Public Class frmHelp

    ''' <summary>
    ''' Public so a caller can point it at another text file before calling redo.
    ''' </summary>
    Public strFile As String = "C:\BradeRo\Help\Math\MathFunctions.txt"
    ''' <summary>
    ''' Index of the WellList entry the next step click will show. It starts at 0 for each new form
    ''' instance and no shown code resets it.
    ''' </summary>
    Dim II As Integer

    ''' <summary>
    ''' Form initialization...Set startup buttons
    ''' </summary>
    Public Sub frmHelpAscii2Las_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Screen size
        Width = 620
        Height = 380
        Top = 0
        Left = 0
        ' The title stays empty here. Callers appear to set it afterwards, because
        ' UxDoNotShowAgain compares it with "Please Note" and "Instructions".
        Me.Text = vbNullString

        'default to uwi on header line
        If MDIForm1.wellId = "uwi" Then
            UxUwi.Checked = True
        Else
            UxApi.Checked = True
        End If
        UxClose.Select()
    End Sub

    Public Sub redo()
        'Read text file

        Dim objMathfunctionFile As IO.StreamReader = Nothing
        Try
            objMathfunctionFile = New IO.StreamReader(strFile)
            TextBox1.Text = objMathfunctionFile.ReadToEnd
        Catch ex As Exception
            MessageBox.Show("Unable to find 'C:\BradeRo\Help\Math\MathFunctions.txt")
        End Try
        ' The reader is closed after the Try, so it is released even when ReadToEnd throws. It
        ' stays Nothing only if the file could not be opened.
        If objMathfunctionFile IsNot Nothing Then objMathfunctionFile.Close()
    End Sub
    Private Sub UxDoNotShowAgain_CheckedChanged(sender As Object, e As EventArgs) Handles UxDoNotShowAgain.CheckedChanged

        ' Each flag is cleared only when the box is checked. Unchecking it never sets a flag back
        ' to True.
        If UxDoNotShowAgain.Checked = True And Me.Text = "Please Note" Then
            'second version
            MDIForm1.flgShowActivateProFrm = False
        End If
        If UxDoNotShowAgain.Checked = True And Me.Text = "Instructions" Then
            'second version
            MDIForm1.flgShowOverviewFrm = False
        End If

    End Sub

    Private Sub UxViewNextFile_Click(sender As Object, e As EventArgs)
        Dim strWords() As String
        Dim strFileName As String
        Dim strWList1 As New WellList
        Dim strFileOutName As String, strFileInName As String
        Dim strExt() As String
        Dim strExtension As String
        Dim strArray() As String = Nothing
        Dim img As Image = Nothing
        '---------------------------
        If (strWList1.GetWellList.Count = 0) Then
            MessageBox.Show("No files in active file list!")
            Return
        End If

        'Initialize
        strFileInName = Nothing
        strFileOutName = strWList1.GetWellList(II)
        If strFileOutName <> vbNullString Then

            ' Clears attributes such as read-only before the file is logged.
            SetAttr(strFileOutName, vbNormal)

            strFileInName = strFileOutName
            strWords = Split(strFileInName, "\")
            strFileName = strWords(UBound(strWords))
            strExt = Split(strFileInName, ".")
            strExtension = strExt(UBound(strExt))

            UxNumberOfFilesInList.Text = strFileName
            ListBox1.Items.Clear()

            ' While entries remain, the current path is logged and II moves on, so each click
            ' shows one file. At the last entry II no longer advances, and every later click
            ' repeats the "Done" branch. For example, with 3 entries, clicks show entries 0, 1 and
            ' 2, and the third click also logs the done message.
            If II < strWList1.GetWellList.Count - 1 Then
                II = II + 1
                LasFunctions.PutInLogFile(strFileInName)
                Application.DoEvents()
                Return
            Else

                strFileInName = strFileInName & vbCrLf & "  " & TimeOfDay &
                    "    ...Done!..Exit WordPad program to continue. "
                LasFunctions.PutInLogFile(strFileInName)
            End If
        End If
        Beep()
        MsgBox("done")
        If LasFunctions.UpdateWellList() = False Then
            MessageBox.Show("...ERROR!..Problems updating file list")
        End If
    End Sub
    Private Sub UxApi_CheckedChanged(sender As Object, e As EventArgs) Handles UxApi.CheckedChanged
        ' The handler reads UxUwi rather than UxApi. Load reads MDIForm1.wellId back the next time
        ' the form opens.
        If UxUwi.Checked = True Then
            MDIForm1.wellId = "uwi"
            MDIForm1.UxWellIdButton.Text = "UWI"
        Else
            MDIForm1.wellId = "api"
            MDIForm1.UxWellIdButton.Text = "API"
        End If
    End Sub

    Private Sub UxClose_Click(sender As Object, e As EventArgs) Handles UxClose.Click
        Me.Close()
    End Sub

    Private Sub UxRemove_Click_1(sender As Object, e As EventArgs) Handles UxRemove.Click
        Dim li1 As New WellList
        Dim strFilename As String
        If ListBox1.SelectedIndex < 0 Then
            MsgBox("No files selected")
            Exit Sub
        End If

        For P = 0 To ListBox1.Items.Count - 1
            ' Deselecting a match moves SelectedIndex to the next selected item, if there is one,
            ' so a later pass of the loop marks that item too.
            If ListBox1.SelectedIndex = P Then
                ' Marks the entry instead of removing it, so indexes stay stable. For example,
                ' "C:\w\a.las" becomes "C:\w\a.las_file_skipped".
                strFilename = li1.GetWellList(ListBox1.SelectedIndex) & "_file_skipped"
                li1.ReplaceWell(ListBox1.SelectedIndex, strFilename)
                ListBox1.SetSelected(P, False)
            End If
        Next
        If LasFunctions.UpdateWellList() = False Then
            MessageBox.Show("...ERROR!..Problems updating file list")
        End If
        'Update wellList
        MDIForm1.ShowWellListForm()
    End Sub

    Private Sub UxClearEvents_Click(sender As Object, e As EventArgs) Handles UxClearEvents.Click
        Dim n As Integer

        'Delete the bradeRo.log
        n = FreeFile()
        ' OpenMode.Output truncates the log, so only the new header line remains.
        FileOpen(n, "C:\BradeRo\BradeRo.log", OpenMode.Output)
        PrintLine(n, Today & " " & TimeOfDay & " ************************ ")
        FileClose(n)
        ' redo reloads whatever strFile names. The text box shows the fresh header only if strFile
        ' points at this log.
        redo()
    End Sub

    ''' <summary>
    ''' Handles the same steps as UxViewNextFile_Click, which has no Handles clause, so only this
    ''' copy runs on a click.
    ''' </summary>
    Private Sub UxViewNextFile_Click_2(sender As Object, e As EventArgs) Handles UxViewNextFile.Click
        Dim strWords() As String
        Dim strFileName As String
        Dim strWList1 As New WellList
        Dim strFileOutName As String, strFileInName As String
        Dim strExt() As String
        Dim strExtension As String
        Dim strArray() As String = Nothing
        Dim img As Image = Nothing
        '---------------------------
        If (strWList1.GetWellList.Count = 0) Then
            MessageBox.Show("No files in active file list!")
            Return
        End If

        'Initialize
        strFileInName = Nothing
        strFileOutName = strWList1.GetWellList(II)
        If strFileOutName <> vbNullString Then

            SetAttr(strFileOutName, vbNormal)

            strFileInName = strFileOutName
            strWords = Split(strFileInName, "\")
            strFileName = strWords(UBound(strWords))
            strExt = Split(strFileInName, ".")
            strExtension = strExt(UBound(strExt))

            UxNumberOfFilesInList.Text = strFileName
            ListBox1.Items.Clear()

            If II < strWList1.GetWellList.Count - 1 Then
                II = II + 1
                LasFunctions.PutInLogFile(strFileInName)
                Application.DoEvents()
                Return
            Else

                strFileInName = strFileInName & vbCrLf & "  " & TimeOfDay &
                    "    ...Done!..Exit WordPad program to continue. "
                LasFunctions.PutInLogFile(strFileInName)
            End If
        End If
        Beep()
        MsgBox("done")
        If LasFunctions.UpdateWellList() = False Then
            MessageBox.Show("...ERROR!..Problems updating file list")
        End If
    End Sub

    Private Sub UxSaveFiles_Click(sender As Object, e As EventArgs) Handles UxSaveFiles.Click
        If UxSaveFiles.Text = "Download files" Then
            ' The form is hidden before the save form opens. Any caption other than these two does
            ' nothing.
            Me.Visible = False
            MDIForm1.ShowSaveForm(1)
            Me.Close()
        ElseIf UxSaveFiles.Text = "Save faulty files" Then
            MDIForm1.ShowSaveForm(2)
            Me.Close()
        End If

    End Sub

End Class
