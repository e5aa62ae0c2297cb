' Filters the active well list down to LAS files of one chosen kind, picked with seven radio
' buttons: wrapped, unwrapped, LAS 3.0, 2.0, 1.2, non-depth, or Unix line endings. Button1_Click
' walks the list by index and swaps each entry for a temporary file name. A matching file is
' copied to that name; a rejected one gets "_file_skipped" appended to its entry. Once the list is
' done, LasFunctions.UpdateWellList is called and the FaultyFiles folder is checked to choose the
' closing message. A frmTimer window shows progress and lets the user cancel between files.
Imports VB = Microsoft.VisualBasic

Imports Crystal = IWshRuntimeLibrary
Imports BradeRo.SupportObj
Friend Class frmFilterLAS
    Inherits System.Windows.Forms.Form
    Private NumCrvs As Short
    Private DataString() As String
    Private CurveLine(101) As String
    Private Part As String
    Private NewCurveName(20) As String
    Private NumNewCurves As Integer
    Private ItemSearched As String
    Private WrapType As String


    Private Sub cmdEnd_Click()
        Close()
    End Sub

    Private Sub frmGetWraps_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim instruct As String
        Me.Top = 0
        Me.Left = 0
        Me.Height = 450
        Me.Width = 500

        Me.MdiParent = MDIForm1
        lblInstruction.Visible = True
        instruct = "This program collects wrapped, unwrapped and other LAS files." & vbCrLf
        instruct = instruct & "REMEMBER to run 'Save as' to collect your desired file types."
        lblInstruction.Text = instruct
        Button1.Select()

    End Sub

    ''' <summary>
    ''' Runs the whole filter as a GoTo loop. ProcessMe2 handles one item and GetNextItem2 advances
    ''' the index. While that loop runs, any runtime error goes to ErrorHandling, which skips only
    ''' the current file. After the loop, errors go to cancelProcess instead.
    ''' </summary>
    Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim NumItemsProcessed As Long
        Dim aline As String
        Dim tempInFile As String
        Dim NumItems As Long
        Dim freeFileNum As Integer
        Dim ReplacedFileName As String

        Dim frmTimer1 As New frmTimer
        Dim wells As New BradeRo.SupportObj.WellList
        Dim GoodFile As String
        Dim Msg As String
        Dim LogFileNum As Integer
        Dim TempLogEntry As String
        Dim HeadInfo As New BradeRo.SupportObj.HeadInfo.HeadInfo
        Me.Cursor = Cursors.WaitCursor
        freeFileNum = FreeFile()
        On Error GoTo ErrorHandling

        ' Deletes the log and recreates it with a date and time line, so each run starts a fresh
        ' log.
        Kill("C:\BradeRo\BradeRo.log")
        LogFileNum = FreeFile()
        FileOpen(LogFileNum, "C:\BradeRo\BradeRo.log", OpenMode.Output)
        PrintLine(LogFileNum, CStr(Today) + " " + CStr(VB.TimeOfDay))
        FileClose(LogFileNum)
        NumItemsProcessed = 0
        frmTimer1.Button1.Visible = True
        frmTimer1.cancelProcess = False
        frmTimer1.Show()

        If RadioButton1.Checked = True Then
            TempLogEntry = vbCrLf & "------------------------------------------------------------" & _
                                         "searching for Wrapped files "
        End If

        If RadioButton2.Checked = True Then
            TempLogEntry = vbCrLf & "--------------------------------------------------------" & _
                                         "searching for Un-wrapped files "
        End If

        If RadioButton3.Checked = True Then
            TempLogEntry = vbCrLf & "-----------------------------------------------------------" & _
                                         "searching for LAS  3.0 files "
        End If

        If RadioButton4.Checked = True Then
            TempLogEntry = vbCrLf & "-----------------------------------------------------------" & _
                                         "searching for LAS 2.0 files  "
        End If

        If RadioButton5.Checked = True Then
            TempLogEntry = vbCrLf & "-------------------------------------------------------------" & _
                                         "searching for LAS 1.2 files "
        End If

        If RadioButton6.Checked = True Then
            TempLogEntry = vbCrLf & "-------------------------------------------------" & _
                                         "searching for time and non-depth files "
        End If
        If RadioButton7.Checked = True Then
            TempLogEntry = vbCrLf & "-------------------------------------------------" & _
                                         "searching for Unix/Linux files "
        End If
        ' Logs a header naming the search. If no radio button is checked, TempLogEntry is still
        ' Nothing here.
        LasFunctions.PutInLogFile(TempLogEntry)

        If wells.GetWellList.Count = 0 Then
            Me.Cursor = Cursors.Default
            frmTimer1.Close()
            MessageBox.Show("No files in active file list!")
            Exit Sub
        Else
            NumItems = wells.GetWellList.Count
        End If

' DoEvents lets a click on the timer form's cancel button set cancelProcess before the next file
' is started.
ProcessMe2: System.Windows.Forms.Application.DoEvents()
        If frmTimer1.cancelProcess Then GoTo cancelProcess

        '   update the percent processed*****
        frmTimer1.ProgressBar1.Value = (NumItemsProcessed + 1) / NumItems * 100

        frmTimer1.Refresh()
        '  Get item from well list
        aline = wells.GetWellList()(NumItemsProcessed)
        ' An empty entry ends the loop early and goes straight to the finishing steps.
        If aline = Nothing Then GoTo SortingLasFilesByTypej1
        Call SetAttr(aline, vbNormal)
        tempInFile = aline
        ' The entry is replaced with the temporary name before any test runs. From here on,
        ' GetWellList(NumItemsProcessed) returns that temporary name, not the original path.
        ReplacedFileName = LasFunctions.CreateTempNewFile(aline)
        '  Replace well list with temp file.
        wells.ReplaceWell(NumItemsProcessed, ReplacedFileName)
        TempLogEntry = tempInFile
        LasFunctions.PutInLogFile(TempLogEntry)
        frmTimer1.uxworkingOn.Text = TempLogEntry
        frmTimer1.Refresh()

        ' The Unix test applies only to files that IsLasFile accepts. Either way, such a file
        ' skips the header checks below. Other files fall through to the header read.
        If RadioButton7.Checked = True Then
            If LasFunctions.IsLasFile(tempInFile) = True Then
                If LasFunctions.LasIsUnix(tempInFile) = True Then
                    FileCopy(tempInFile, ReplacedFileName)
                    GoTo GetNextItem2
                Else
                    ' The suffix is appended to the temporary name already stored in the entry.
                    GoodFile = wells.GetWellList(NumItemsProcessed) & "_file_skipped"
                    wells.ReplaceWell(NumItemsProcessed, GoodFile)
                    GoTo GetNextItem2
                End If
            End If
        End If
        HeadInfo.Time = False ' set to true if time is searched
        ' GetHeadInfo2 returns a new object, so the Time value set on the previous line does not
        ' carry into the result.
        HeadInfo = BradeRo.SupportObj.HeadInfo.GetHeadInfo2(tempInFile)

        If HeadInfo.c_SkipFileFlag = True Then
            GoodFile = wells.GetWellList(NumItemsProcessed) & "_file_skipped"
            wells.ReplaceWell(NumItemsProcessed, GoodFile)

        ElseIf RadioButton1.Checked = True Then ' search must be for wrapped 
            ' The wrap test is an exact match on "YES". The unwrapped test below upper-cases
            ' first, so "no" or "No" also match there.
            If HeadInfo.Wrap = "YES" Then
                FileCopy(tempInFile, ReplacedFileName)
            Else
                GoodFile = wells.GetWellList(NumItemsProcessed) & "_file_skipped"
                wells.ReplaceWell(NumItemsProcessed, GoodFile)
            End If

        ElseIf RadioButton2.Checked = True Then ' unwrapped
            If UCase(HeadInfo.Wrap) = "NO" Then
                FileCopy(tempInFile, ReplacedFileName)
            Else
                GoodFile = wells.GetWellList(NumItemsProcessed) & "_file_skipped"
                wells.ReplaceWell(NumItemsProcessed, GoodFile)
            End If

        ElseIf RadioButton3.Checked = True Then  ' LAS 3.0
            ' In a Like pattern the dot is literal. "3.0" matches "3.*", while "30" or "3" do not.
            If HeadInfo.w_version Like "3.*" Then
                FileCopy(tempInFile, ReplacedFileName)
            Else
                GoodFile = wells.GetWellList(NumItemsProcessed) & "_file_skipped"
                wells.ReplaceWell(NumItemsProcessed, GoodFile)
            End If

        ElseIf RadioButton4.Checked = True Then       ' search for LAS 2.0 
            If HeadInfo.w_version Like "2.*" Then
                FileCopy(tempInFile, ReplacedFileName)
            Else
                GoodFile = wells.GetWellList(NumItemsProcessed) & "_file_skipped"
                wells.ReplaceWell(NumItemsProcessed, GoodFile)
            End If

        ElseIf RadioButton5.Checked = True Then  ' LAS 1.2
            Dim temp As String
            ' The appended space does not change the outcome for the "1.2*" pattern. For example,
            ' "1.20 " matches and "2.0 " does not.
            temp = HeadInfo.w_version & " "
            If temp Like "1.2*" Then
                FileCopy(tempInFile, ReplacedFileName)
            Else
                GoodFile = wells.GetWellList(NumItemsProcessed) & "_file_skipped"
                wells.ReplaceWell(NumItemsProcessed, GoodFile)
            End If

        ElseIf RadioButton6.Checked = True Then    ' time  and other non-depth files
            ' The condition reduces to units equal to "m", "f" or "ft", and those files are
            ' skipped. Any other units value, such as "s", gets the file copied.
            If Not (HeadInfo.w_depth_units <> "m" And HeadInfo.w_depth_units <> "f") Or _
                HeadInfo.w_depth_units = "ft" Then
                GoodFile = wells.GetWellList(NumItemsProcessed) & "_file_skipped"
                wells.ReplaceWell(NumItemsProcessed, GoodFile)
            Else
                FileCopy(tempInFile, ReplacedFileName)
            End If
        End If

GetNextItem2:

        ' Advances the index until it reaches NumItems - 1. With 3 items, indices 0, 1 and 2 are
        ' processed.
        If NumItemsProcessed < NumItems - 1 Then
            NumItemsProcessed = NumItemsProcessed + 1
            GoTo ProcessMe2
        End If

SortingLasFilesByTypej1:
        ' From here on, errors, including GetFiles failing on a missing FaultyFiles folder, route
        ' to cancelProcess.
        On Error GoTo cancelProcess
        Me.Cursor = Cursors.Default
        Beep()

        ' UpdateWellList runs once, after every entry holds either a copied temp name or a skipped
        ' name.
        If Not LasFunctions.UpdateWellList() Then
            MessageBox.Show("...ERROR!..Problems updating file list")
        End If

        LogFileNum = FreeFile()
        frmTimer1.Close()
        TempLogEntry = vbCrLf & "****************************" & _
                                         "Finished sorting LAS files by type ********" & vbCrLf
        LasFunctions.PutInLogFile(TempLogEntry)
        ' Did it find any faulty file?
        Dim strDirectory As String
        Dim files() As String
        strDirectory = "C:\BradeRo\FaultyFiles"
        ' A non-empty FaultyFiles folder means at least one file reached SaveFaultyFile during
        ' this or an earlier run.
        files = System.IO.Directory.GetFiles(strDirectory)
        If files.Length = 0 Then
            MessageBox.Show("Done...REMEMBER to run 'Save' to get your desired file types.")
        Else
            MessageBox.Show("Done...REMEMBER to run 'Save' to get your desired file types." & "Some files could not be handled. " &
                            "See menu item 'View/List of faulty files'. A description of the errors can be found under the menu " &
                            "item 'View/Events Log'")

        End If


        Exit Sub
cancelProcess:
        'close form
        If frmTimer1.cancelProcess = True Then
            MessageBox.Show("Process canceled...WARNING!..active file list " &
                 "may have been modified.")
            LasFunctions.PutInLogFile("Processes canceled by user")
            Me.Cursor = Cursors.Default
            frmTimer1.Close()
            Exit Sub
        Else


            ' For an error, the message is appended to whatever TempLogEntry last held, usually
            ' the finishing banner or the last file name.
            TempLogEntry = TempLogEntry & " " & Err.Description
            LasFunctions.PutInLogFile(TempLogEntry)
        End If
        Me.Cursor = Cursors.Default
        TempLogEntry = "****************************" & _
                                         "Finished sorting LAS files by type ********" & vbCrLf
        LasFunctions.PutInLogFile(TempLogEntry)
        frmTimer1.Close()
        Exit Sub
ErrorHandling:

        Msg = "Unexpected error: " & Err.Description & vbCrLf
        Msg = Msg & "File skipped" & vbCrLf
        ' Marks the current entry skipped and saves the original path as faulty. Resume
        ' GetNextItem2 then clears the error and continues with the next item.
        GoodFile = wells.GetWellList(NumItemsProcessed) & "_file_skipped"
        wells.ReplaceWell(NumItemsProcessed, GoodFile)
        LasFunctions.SaveFaultyFile(tempInFile)
        LasFunctions.PutInLogFile(Msg)
        frmTimer1.uxworkingOn.Text = tempInFile & "...file skipped"
        frmTimer1.Refresh()
        Resume GetNextItem2

    End Sub
    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Close()
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged

    End Sub

    Private Sub Panel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

    End Sub
End Class
