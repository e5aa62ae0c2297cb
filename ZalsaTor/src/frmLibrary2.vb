' Creates an empty library database from a template file, then runs every file in the active well
' list through tagging, well-number lookup, subject classification, renaming and database
' archiving. The form's tabs and buttons set options and then call RunLib. RunLib walks the list
' with GoTo labels rather than a loop statement: ST1 starts each file, ProcessNextFile advances
' the index, and ScanLibraryFiles writes a full or final batch. forLasDlis handles LAS and DLIS
' files and PopulateHeader shows image-file headers. MDIForm1 holds the state they share: wellId
' picks UWI or API handling, isSqlArchive and isMsAccessArchive pick the database, and
' temp2Location names the work folder.
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.Math
Imports System.Web.Services
Imports BradeRo.SupportObj
Imports Ionic.Zip
Imports BradeRo.SupportObj.SupportsUsSystemsApi
Imports BradeRo.Tags
Imports IWshRuntimeLibrary
Imports BradeRo.SupportObj.Tif
Imports BradeRo.RoutineObj
Imports System.Data.OleDb
Imports Acrobat
Imports System.DirectoryServices
Imports BradeRo.TOCR
Partial Public Class frmLibrary2

    Private Sub frmLibrary2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Pins the form near the top of the screen, then fills the instruction and
        ' database-comment labels with fixed text.
        Me.Top = 10
        uxInstructions.Text = "-This utility is used to create a library, or to add files to an existing library." + vbCrLf + _
                    "-A library consists of a database, a directory that contains the associated files, and a search utility." + vbCrLf + _
                    "-The database is a collection of well header elements using the UWI or API number as the primary key." + vbCrLf + _
                    "-The search utility uses these well header elements to find the associated files." + vbCrLf + _
                    "-The database can be:" + vbCrLf + _
                    "       1) Microsoft Access table (limited to about 30,000 files .. good for testing purposes)," + vbCrLf + _
                    "    or 2) Microsoft SQL Server (for large libraries .. may require IT assistance to install)." + vbCrLf + _
                    "-At present, the library is limited to LAS and DLIS files." + vbCrLf + _
                    "-Use the tabs below to navigate to the appropriate areas."
        uxMsAccessComment.Text = "This database can be setup instantly, however it is limited in size (about 30,000 files.) It is ideal for testing purposes. Select the 'continue' button to create a MS Access database."
        uxMsSqlServerComment.Text = "To create this database requires expertice in SQL databases from your IT department. Select the 'continue' button to download the database format. "
        ' Opens on the second tab (index 1), where the database is chosen. The create and continue
        ' buttons then move the user on to index 2.
        TabControl1.SelectTab(1)
        ' The shared wellId setting picks the starting radio button. Checking one fires its
        ' CheckedChanged handler, which enables the matching repair option. Any other value leaves
        ' both radio buttons as they are.
        If MDIForm1.wellId = "uwi" Then uxradUwi.Checked = True Else _
       If MDIForm1.wellId = "api" Then uxradApi.Checked = True
        ' Both connection strings are offered in the drop-down. The text that is shown first
        ' depends on whether the library is keyed by UWI or by API.
        uxMsAccessConnectStr.Items.Add("provider=Microsoft.Jet.OLEDB.4.0;  data source = c:\BradeRo\Archive1.mdb")
        uxMsAccessConnectStr.Items.Add("provider=Microsoft.Jet.OLEDB.4.0;  data source = c:\BradeRo\ArchiveAPI_1.mdb")
        If MDIForm1.wellId = "uwi" Then uxMsAccessConnectStr.Text = "provider=Microsoft.Jet.OLEDB.4.0;  data source = c:\BradeRo\Archive1.mdb" _
          Else uxMsAccessConnectStr.Text = "provider=Microsoft.Jet.OLEDB.4.0;  data source = c:\BradeRo\ArchiveAPi_1.mdb"
    End Sub

    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

    Private Sub uxContinue_Click(sender As Object, e As EventArgs) Handles uxCreateDB.Click
        ' Creating a database means copying a template database from the Help folder to the path
        ' chosen in the save dialog. Cancelling the dialog leaves the user on the current tab.
        If uxRadMsAccess.Checked Then
            With SaveFileDialog1
                .FileName = "Archive1.mdb"
                .InitialDirectory = "C:/BradeRo/"
                .Title = "Create and save a Microsoft Access database"
                .Filter = "MS Access|*.mdb"
                If .ShowDialog() <> DialogResult.OK Then Exit Sub
            End With
            Try
                ' If the copy fails, the reason is shown and the user is sent back to the
                ' database-choice tab, so a later step never runs against a file that was not
                ' created.
                FileCopy("C:/BradeRo/Help/Archive1.mdb", SaveFileDialog1.FileName)
            Catch ex As Exception
                MessageBox.Show("Unable to create database ..." + SaveFileDialog1.FileName + vbCrLf + ex.Message)
                TabControl1.SelectTab(1)
                Exit Sub
            End Try
            TabControl1.SelectTab(2)
        Else
            ' The SQL Server choice uses the same save dialog and the same template copy as the
            ' Access choice. It also shows a reminder message before the copy.
            If uxRadMsSqlServer.Checked Then
                With SaveFileDialog1
                    .FileName = "Archive1.mdb"
                    .InitialDirectory = "C:/BradeRo/"
                    .Title = "Create and save a Microsoft Access database"
                    .Filter = "MS Access|*.mdb"
                    If .ShowDialog() <> DialogResult.OK Then Exit Sub
                End With
                MessageBox.Show("note to self .. ask for 2-3 chars archive name")
                FileCopy("C:/BradeRo/Help/Archive1.mdb", SaveFileDialog1.FileName)
                TabControl1.SelectTab(2)
            End If
        End If
    End Sub

    Private Sub uxContinue1_Click(sender As Object, e As EventArgs) Handles uxContinue1.Click
        ' The archive location must be filled in before the user can move to the next tab. RunLib
        ' depends on it as the library folder.
        If uxArchiveLocation.Text = "" Then
            MessageBox.Show("Step #1 not filled in")
            Exit Sub
        End If
        TabControl1.SelectTab(2)
    End Sub

    Private Sub uxContinue4_Click(sender As Object, e As EventArgs)
        ' Only starts the archive run, with no checks of its own. The file-type and empty-list
        ' checks are made in uxContinue3_Click_1.
        RunLib()
    End Sub

    Private Sub uxClose_Click(sender As Object, e As EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

    Private Sub uxClose1_Click(sender As Object, e As EventArgs) Handles uxClose1.Click
        Me.Close()
    End Sub

    Private Sub uxCancel4_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Processes every file in the well list in order: tags it, finds its UWI or API number,
    ''' classifies it, renames it into C:\BradeRo\ReadyForArchiving and archives it in batches of up
    ''' to 50 to Access or SQL Server. Faulty files get "file_skipped" appended in the list and are
    ''' added to the faulty file list; the list is saved at the end.
    ''' </summary>
    Sub RunLib()
        '----------------initialize variables
        Dim abortProcess As Boolean = False
        ' Many of the locals below are only declared or given a value and never read again. The
        ' ones that steer the run are j (the list index), liccumulativeUserInputs (the file
        ' count), lengthOfRefNum, sQuickInfo, NewName, BufArchive and UbufArchive, and the flags
        ' scanLibraryFiles and abortProcess.
        Dim message As String
        Dim cleanUpFiles As Boolean = False
        Dim WellList As New BradeRo.SupportObj.WellList
        Dim summaryFileExists As Boolean = False
        Dim lengthOfRefNum As Integer = 0
        Dim repairUwi As Boolean = False
        Dim ReadyForArchive As Boolean = True
        Dim libDirectory As String = uxArchiveLocation.Text
        Dim getUwiFromPath As Boolean = False
        Dim j As Integer
        Dim uuserInputs As Integer
        Dim liccumulativeUserInputs As Long
        Dim msg1 As String = Nothing
        Dim headinfo1 As BradeRo.SupportObj.HeadInfo.HeadInfo
        ' Starts from a reset header record. Each file's header then replaces it in the loop
        ' through HeadInfo.GetHeadInfo2.
        headinfo1 = HeadInfo.ResetHeadInfo1()
        Dim debugMode As Boolean = False
        Dim fTimer As New frmTimer()
        Dim getUwiManually As Boolean
        Dim getUwiAutomatically As Boolean = True
        Dim tempFile As String = Nothing
        Dim sArchiveName As String = Nothing
        Dim currentFile As String
        Dim uwi As String
        Dim sUwi As String = Nothing
        Dim sSubject_areaMnem As String = Nothing
        Dim NewName As String = Nothing
        Dim refNum As String
        Dim sQuickInfo As String = Nothing
        Dim file_type As String
        Dim stepMode As Boolean
        Dim sFileName As String = Nothing
        Dim sFileName2 As String = Nothing
        Dim twoDepths As Boolean = False
        Dim accept_OCR_uwi As Boolean = False
        Dim accept_OCR_server_tags As Boolean = False
        Dim files_written_to_archive As Boolean = False
        Dim msg2 As String = Nothing
        Dim api As String = Nothing
        Dim repairApi As Boolean = True
        Dim ext_type As String = Nothing
        Dim scanFinished As Boolean = True
        Dim errMsg As String = Nothing
        Dim subject_area_type_short As String = Nothing
        Dim searchTerm As String = Nothing
        Dim nextFile As Boolean = False
        Dim qForm As New LogIn
        Dim getAliasTable As Boolean = True
        Dim BufArchive() As Module1.BufArchive
        ' UbufArchive is the next free slot in BufArchive. The array is always kept two slots
        ' longer than that index, which is why the write-back loops stop at UBound minus 2.
        Dim UbufArchive As Integer = 0
        Dim scanLibraryFiles As Boolean = True
        Dim stpWatch As Stopwatch = New Stopwatch
        ReDim BufArchive(1)
        Dim sAPI As String = Nothing

        ' Sets the shared database flags that the archive section reads later. The SQL path also
        ' shows the login dialog first. If neither radio button is checked, only a message
        ' appears; the run continues and both flags keep their earlier values.
        If uxRadAccess.Checked Then
            MDIForm1.isSqlArchive = False
            MDIForm1.isMsAccessArchive = True
        Else
            If uxRadSql.Checked Then
                MDIForm1.isMsAccessArchive = False
                MDIForm1.isSqlArchive = True
                qForm.ShowDialog()
            Else
                MessageBox.Show("Error..no archival database selected")
            End If
        End If
        stpWatch.Start()
        Me.Cursor = Cursors.WaitCursor
        '-----------------Ensure archive location is valid----------------------------
        If libDirectory = Nothing Then
            ' An empty archive location falls back to the default Archive folder. The default is
            ' written back to the text box so the user can see the folder that was used.
            libDirectory = "C:\BradeRo\Archive"
            uxArchiveLocation.Text = libDirectory
        End If
        '---------------------- Temp2Location
        If MDIForm1.temp2Location = Nothing Then
            ' If MDIForm1 has no work folder yet, it gets a default, but the text box is left
            ' alone. The Kill below deletes files in whatever folder the text box names.
            MDIForm1.temp2Location = "C:\BradeRo\Temp2"
        Else
            uxTemp2Location.Text = MDIForm1.temp2Location
        End If

        Try
            ' Empties the work folder before the run. Kill raises an error when no file matches,
            ' for example when the folder is already empty. That error is caught and ignored.
            Kill(uxTemp2Location.Text & "\*.*")
        Catch ex As Exception
        End Try
        '---------------Accept program defaults---------------------------------------

        If uxCleanUpFiles.Checked Then cleanUpFiles = True
        ' Only these checkboxes feed into later decisions: repairUwi, debugMode and cleanUpFiles
        ' are set but not read again in this method, while getUwiFromPath is passed to
        ' AddRefNumToFileName and forLasDlis.
        If uxRepairUwi.Checked Then repairUwi = True
        If uxNoUserInput.Checked Then debugMode = True

        If uxAcceptOcrUwi.Checked Then accept_OCR_server_tags = True
        If uxGetUwiFromPath.Checked Then getUwiFromPath = True
        '--------------------------------------------------begin working with files
        Try
            ' Creates the library folder and the ReadyForArchiving staging folder if they do not
            ' exist. The staging folder is then emptied, so every renamed file found there later
            ' came from this run.
            If Directory.Exists(libDirectory) Then
            Else
                Directory.CreateDirectory(libDirectory)
            End If
            If Directory.Exists("C:\BradeRo\ReadyForArchiving") Then
            Else
                Directory.CreateDirectory("C:\BradeRo\ReadyForArchiving")
            End If
            Try
                Kill("C:\BradeRo\ReadyForArchiving\*.*")
            Catch ex As Exception
            End Try
        Catch ex As Exception
            ' Only a failure to create a folder ends up here, because the inner Try swallows
            ' errors from emptying the staging folder.
            MessageBox.Show("Unable to create directory ..." + libDirectory)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Writes a date-and-time banner line into the shared log, so each run's entries can be
        ' told apart.
        msg1 = vbCrLf & Today & " " & TimeOfDay & " ***********************************************"
        LasFunctions.PutInLogFile(msg1)

        'Open well list file and check for errors
        If WellList.GetWellList.Count = 0 Then
            MessageBox.Show("No files in active file list!")
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            Application.DoEvents()
            message = "Add ref num to files and zipped files "
            LasFunctions.PutInLogFile(message)
            '---------------------------------Add ref number to all files
            lengthOfRefNum = 0
            ' Adds the reference-number prefix to every listed file before any per-file work,
            ' since later steps cut names on that prefix. Any result other than "ok" stops the
            ' run: a user stop is only shown, and any other message is logged and shown as an
            ' error.
            msg1 = AddRefNumToFileName(twoDepths, files_written_to_archive, MDIForm1.temp2Location, lengthOfRefNum, getUwiFromPath)
            If msg1 = "ok" Then
            Else
                If msg1 = "process stopped by user" Then
                    MessageBox.Show(msg1)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                LasFunctions.PutInLogFile(msg1)
                MessageBox.Show(msg1, "ERROR")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Me.Refresh()
            '----------------------------Summary info
            LasFunctions.PutInLogFile("Working on summary info" + vbCrLf)
            If WellList.GetWellList.Count = 0 Then
                msg1 = "...ERROR! No files in file list"
                LasFunctions.PutInLogFile(msg1)
            Else
                j = 0
                ' The file count is read once here. Later ReplaceWell calls change entries but not
                ' the count, so j runs from 0 to count minus 1.
                liccumulativeUserInputs = WellList.GetWellList.Count

                fTimer.Button1.Visible = True
                fTimer.StartPosition = FormStartPosition.Manual
                fTimer.Anchor = AnchorStyles.None
                fTimer.Location = New Point(50, 500)
                fTimer.Show()
                fTimer.Text = "Working on summary data"
ST1:            '----------------progress bar
                ' Progress counts the current file as done: with 4 files, j = 0 gives 25 and j = 3
                ' gives 100. The value always stays within the bar's 0 to 100 range.
                fTimer.ProgressBar1.Value = CInt(((j + 1) / liccumulativeUserInputs) * 100)
                fTimer.BringToFront()
                fTimer.Location = New Point(80, 80)
                '---------------------------check to see if process was cancelled
                Application.DoEvents()
                summaryFileExists = True
                '---------------------------------Remove leftover image files
                Dim files0 As New DirectoryInfo("C:\BradeRo\Temp")

                ' Clears leftover .jpeg, .bmp and .tif images from the Temp folder at the start of
                ' each file, so images from the previous file are not picked up. A file that
                ' cannot be deleted is logged and the scan goes on.
                Dim file01() As FileInfo = files0.GetFiles("*.*")
                ' Only .jpeg, .bmp and .tif files left in C:\BradeRo\Temp are removed, and the
                ' extension comparison is case-sensitive.
                For Each fileItem As FileInfo In file01
                    Try
                        If System.IO.File.Exists(fileItem.FullName) And fileItem.Extension = ".jpeg" Then
                            My.Computer.FileSystem.DeleteFile(fileItem.FullName)
                        End If
                        If System.IO.File.Exists(fileItem.FullName) And fileItem.Extension = ".bmp" Then
                            My.Computer.FileSystem.DeleteFile(fileItem.FullName)
                        End If
                        If System.IO.File.Exists(fileItem.FullName) And fileItem.Extension = ".tif" Then
                            My.Computer.FileSystem.DeleteFile(fileItem.FullName)
                        End If
                    Catch ex As Exception
                        LasFunctions.PutInLogFile("..Error " + Err.Description)
                    End Try
                Next
                ' The entry is read fresh from the list at index j each time. An empty entry skips
                ' the whole body, including ProcessNextFile, so processing stops there and control
                ' goes straight to saving the list.
                tempFile = WellList.GetWellList(j)
                sFileName = tempFile

                If tempFile <> Nothing Then
                    headinfo1 = HeadInfo.GetHeadInfo2(sFileName)
                    '----------------------removes read only.
                    SetAttr(tempFile, vbNormal)
                    ' The file's attributes are reset to normal just before this (which clears
                    ' read-only), so the tagging and the later File.Move can change the file.
                    sFileName = tempFile
                    Dim i_hold As Integer = 0
                    i_hold = LasFunctions.FileName_NoExt(sFileName).Length
                    ' Takes the original name by skipping the reference-number width plus one
                    ' separator character, keeping at most 44 characters. For example, with a
                    ' width of 5, "00012_abc" gives "abc"; with a width of 0, the start position
                    ' is 2 and the first character is dropped.
                    headinfo1.w_original_file_name = Mid(LasFunctions.FileName_NoExt(sFileName), lengthOfRefNum + 2, 44)
                    fTimer.uxworkingOn.Text = tempFile
                    LasFunctions.PutInLogFile(sFileName & "---" & TimeOfDay)
                    Application.DoEvents()

                    ' A cancel pressed on the progress form jumps to Cleanup. That path skips
                    ' UpdateWellList, so list changes made earlier in this run are not saved.
                    If fTimer.cancelProcess Then
                        GoTo Cleanup
                    End If

                    '----------------------------Get file extension and get ext_type
                    Application.DoEvents()

                    ' The extension is stored in lower case, and "tiff" is folded to "tif". The
                    ' Select Case below rereads the extension and lowercases it itself instead of
                    ' using this field.
                    headinfo1.w_file_ext = LasFunctions.FileExt(sFileName).ToLower
                    If headinfo1.w_file_ext = "tiff" Then headinfo1.w_file_ext = "tif"
                    Select Case True
                        '-------------------------------------------for PDS files
                        Case LasFunctions.FileExt(sFileName).ToLower = "pds"
                            ' Select Case True runs the first branch whose test is true. A PDS
                            ' file only gets a message box here and then continues through the
                            ' shared steps below.
                            MessageBox.Show("hello PDS")
                            '------------------------------------------for las and dlis files
                        Case LasFunctions.FileExt(sFileName).ToLower = "las", LasFunctions.FileExt(sFileName).ToLower = "dlis"
                            ' forLasDlis can replace sFileName with the tagged file's path and
                            ' sets sQuickInfo to "las" or "dlis". It returns either Nothing or one
                            ' of two marker strings, which the inner Select Case handles.
                            sAPI = forLasDlis(sFileName, lengthOfRefNum, headinfo1, getUwiFromPath, j, WellList, sQuickInfo, summaryFileExists)
                            Select Case True

                                ' A skipped file is marked in the list by appending "file_skipped"
                                ' to its path, and it is added to the faulty-file list. Its copy
                                ' in the work folder is deleted so it does not carry over.
                                Case sAPI = "Go to ProcessNextFile"
                                    WellList.ReplaceWell(j, sFileName + "file_skipped")
                                    AddToFaultyFileList(sFileName, headinfo1.w_original_file_name)
                                    If System.IO.File.Exists(MDIForm1.temp2Location & "\" & LasFunctions.FileNameWExt(sFileName)) Then
                                        System.IO.File.Delete(MDIForm1.temp2Location & "\" & LasFunctions.FileNameWExt(sFileName))
                                    End If
                                    sUwi = Nothing
                                    GoTo ProcessNextFile


                                Case sAPI = "No code written for API"
                                    MessageBox.Show("Library system unable to handle API well numbers")

                                Case sAPI = Nothing
                                    ' do nothing
                            End Select

                            '----------------------------for tif and pdf image files
                        Case LasFunctions.FileExt(sFileName).ToLower = "tif", _
                             LasFunctions.FileExt(sFileName).ToLower = "pdf", _
                             LasFunctions.FileExt(sFileName).ToLower = "tiff"

                            ' For images, sQuickInfo keeps the extension in its original case.
                            ' Later tests compare it with lower-case "tif" and "pdf" only, so a
                            ' "tiff" or upper-case extension does not take the image tidy-up
                            ' branch.
                            sQuickInfo = LasFunctions.FileExt(sFileName)
                            '----------------------------Handle UWI

                            headinfo1.w_uwi = Std1.UWI_Wizard1(sFileName, 0)
                            ' The UWI comes from UWI_Wizard1 on the file path, with the second
                            ' argument 0. Any result containing "error" skips the file. Image
                            ' files always start with the subject area "other" and no type.
                            headinfo1.w_subject_area = "other"
                            headinfo1.w_subject_area_type = Nothing
                            If headinfo1.w_uwi Like "*error*" Then
                                LasFunctions.PutInLogFile("...ERROR..UWI not found..file skipped")
                                WellList.ReplaceWell(j, sFileName + "file_skipped")
                                AddToFaultyFileList(sFileName, headinfo1.w_original_file_name)
                                sUwi = Nothing
                                GoTo ProcessNextFile
                            End If
                    End Select
                    '----------------tidy up subject_area and alpha order subject area
                    'this needs to be different for unstructured data vs structred data
                    'end for image files tif and pdf
                    '----------------

                    '----------------end for structured data only las and dlis
                    '---------------------------------------------------------get subject_area and subject_area_type
                    '-------------- This is a Wet_DataBase (used with Elastic-Search)
                    'which is used to search for related items. It is used basically for structured LAS and DLIS files
                    '------------- This has no meaning for image files (tif and pdf)
                    '--------------------------------Structured data 
                    If sQuickInfo = "las" Or sQuickInfo = "dlis" Then
                        ' For structured files, the date is normalised only when
                        ' isValidDateWithDirt accepts it. Otherwise the original text is kept
                        ' unchanged.
                        headinfo1.w_subject = "wellbore_1.0"
                        If headinfo1.w_date <> Nothing Then
                            If BradeRo.TOCR.support.isValidDateWithDirt(headinfo1.w_date) Then
                                headinfo1.w_date = BradeRo.TOCR.support.validateDate(headinfo1.w_date)
                            Else
                            End If
                        End If
                        '-----------------lower case the depth units so into nice form when building tags
                        If headinfo1.w_depth_units <> Nothing Then headinfo1.w_depth_units = headinfo1.w_depth_units.ToLower
                        '---------------get alias table
                        Dim aliasTable(50, 50) As String
                        ' The alias table is reread for every LAS or DLIS file, and its result
                        ' replaces the 51 by 51 array declared on the line above.
                        aliasTable = ReadAliasTable()
                        'amended to fix problems with files with depth start > depth stop which I treated as dummy files, and missed elements
                        '    from their main file
                        '-----------------------------handle depth start and depth stop
                        If headinfo1.DepthStart < headinfo1.DepthStop Then
                            headinfo1.w_top_depth = headinfo1.DepthStart
                            headinfo1.w_bottom_depth = headinfo1.DepthStop
                        Else
                            headinfo1.w_top_depth = headinfo1.DepthStop
                            headinfo1.w_bottom_depth = headinfo1.DepthStart
                        End If
                        '----------------------------get subject_area and subject_area_type (this in turns calls other routines)
                        '-----------------------------------searches two and three term strings and finds matches
                        ' indattached file is the temp header text pulled out of every file
                        ' indaliasTable is the table of words with their meanings (and inc, ltd, co, etc
                        'outintSubject_areaType is the position at which the match was made (if any)
                        ' the function returns the subject_area and subject_area_type
                        Dim returnedArr() As String
                        ' GetSubjectAreaType returns the area at index 0 and the type at index 1.
                        ' The type is lowercased only when it is not Nothing, since calling
                        ' ToLower on Nothing would throw.
                        returnedArr = GetSubjectAreaType(aliasTable, headinfo1)
                        headinfo1.w_subject_area = returnedArr(0)
                        headinfo1.w_subject_area_type = returnedArr(1)
                        If headinfo1.w_subject_area_type = Nothing Then
                        Else
                            headinfo1.w_subject_area_type = headinfo1.w_subject_area_type.ToLower
                        End If '------------------------------------end for subject_area type
                    End If
                    '--------------------------------------------------tidy up sa
                    If sQuickInfo = "tif" Or sQuickInfo = "pdf" Then 'unstructered data
                        ' The description is lowercased first so that the lower-case Like patterns
                        ' below match any original case. Each keyword group adds one word, so
                        ' "density neutron sonic" yields " nuclear acoustic", with a leading
                        ' space.
                        If headinfo1.w_service_description = Nothing Then
                        Else
                            headinfo1.w_service_description = headinfo1.w_service_description.ToLower
                        End If
                        If headinfo1.w_service_description Like "*induct*" _
                        Or headinfo1.w_service_description Like "*phaser*" _
                        Or headinfo1.w_service_description Like "*ait*" Then headinfo1.w_subject_area_type += " resistivity"
                        If headinfo1.w_service_description Like "*geofr*" _
                        Or headinfo1.w_service_description Like "*tadpole*" _
                        Or headinfo1.w_service_description Like "*dipmeter*" Then headinfo1.w_subject_area_type += " dipmeter"
                        If headinfo1.w_service_description Like "*mdt*" _
                        Or headinfo1.w_service_description Like "*sft*" _
                        Or headinfo1.w_service_description Like "*rft*" Then headinfo1.w_subject_area_type += " sampling"
                        If headinfo1.w_service_description Like "*cmr*" Or headinfo1.w_service_description Like "*magnetic*" Then headinfo1.w_subject_area_type += " magnetic resonance"
                        If headinfo1.w_service_description Like "*fmi*" Or headinfo1.w_service_description Like "*image*" Then headinfo1.w_subject_area_type += " borehole_imaging"
                        If headinfo1.w_service_description Like "*cvl*" Or headinfo1.w_service_description Like "*volume*" Then headinfo1.w_subject_area_type += " auxiliary"
                        If headinfo1.w_service_description Like "*process*" Or headinfo1.w_service_description Like "*nterp*" Then headinfo1.w_subject_area_type += " interpretation"
                        If headinfo1.w_service_description Like "*density*" Or headinfo1.w_service_description Like "*neutron*" Then headinfo1.w_subject_area_type += " nuclear"
                        If headinfo1.w_service_description Like "*acoustic*" Or headinfo1.w_service_description Like "*sonic*" Then headinfo1.w_subject_area_type += " acoustic"
                        ' SuperTrim and then Trim remove the leading space left by the first
                        ' appended word.
                        headinfo1.w_subject_area_type = LasFunctions.SuperTrim(headinfo1.w_subject_area_type)

                        headinfo1.w_subject_area_type = Trim(headinfo1.w_subject_area_type)
                    End If

                    '-----------------------------------------------start tidy up 'AUX' 
                    subject_area_type_short = LasFunctions.SuperTrim(headinfo1.w_subject_area_type)
                    ' A type that is exactly "auxiliary" is kept. Otherwise every "auxiliary"
                    ' inside it is removed, so "nuclear auxiliary" becomes "nuclear " and is
                    ' trimmed again below.
                    If headinfo1.w_subject_area_type = "auxiliary" Then
                    Else
                        '------------------------------------------------------complete rebuild of sa, sat, and tag with revised sat
                        headinfo1.w_subject_area_type = Replace(subject_area_type_short, "auxiliary", "")
                    End If
                    '----------------------------end tidy up sa

                    '----------------------------------------------------------replace all three terms in the central element system
                    Try
                        headinfo1.w_subject_area_type = LasFunctions.SuperTrim(headinfo1.w_subject_area_type)

                        '-------------------------header normalization
                        '----need to be here so that all files get treated the same
                        If LasFunctions.FileExt(sFileName) = "tif" Or LasFunctions.FileExt(sFileName) = "pdf" Or LasFunctions.FileExt(sFileName) = "tiff" Then
                            PopulateHeader(headinfo1)
                            ListBox1.Refresh()
                        End If
                        '-------------------------
                        Application.DoEvents()

                        '-------------------------
                        sArchiveName = LasFunctions.FileNameWExt(sFileName)
                        ' refNum is the first lengthOfRefNum characters of the file name. With a
                        ' width of 0, Mid returns an empty string.
                        refNum = Mid(sArchiveName, 1, lengthOfRefNum)
                        headinfo1.w_tag = HeadInfo.BuildTag(headinfo1)

                        ' Builds the mnemonic part of the new name: the first three letters of the
                        ' subject area, an underscore, then the short type mnemonic and another
                        ' underscore if there is one. For example, "other" with no mnemonic gives
                        ' "oth_".
                        sSubject_areaMnem = GetShortSubject_AreaMnem(headinfo1.w_subject_area_type)
                        If sSubject_areaMnem = Nothing Then
                            sSubject_areaMnem = Mid(headinfo1.w_subject_area, 1, 3) + "_"
                        Else
                            sSubject_areaMnem = Mid(headinfo1.w_subject_area, 1, 3) + "_" + sSubject_areaMnem + "_"
                        End If

                        ' API libraries name the staged file from uwi_ks and the original file
                        ' name. UWI libraries use the UWI and the reference number. For example,
                        ' UWI "abc", mnemonic "oth_" and refNum "00012" give "abc_oth_00012.tif".
                        If MDIForm1.wellId = "api" Then
                            NewName = "C:\BradeRo\ReadyForArchiving\" & headinfo1.w_uwi_ks & "_" & sSubject_areaMnem & headinfo1.w_original_file_name & "." & sQuickInfo
                        Else
                            NewName = "C:\BradeRo\ReadyForArchiving\" & headinfo1.w_uwi & "_" & sSubject_areaMnem & refNum & "." & sQuickInfo
                        End If
                        LasFunctions.PutInLogFile("renaming file")
                        ' File.Move throws when the target already exists. Since the staging
                        ' folder was emptied at the start, this happens when two files in the same
                        ' run build the same new name. The second file is then skipped by the
                        ' Catch below.
                        System.IO.File.Move(sFileName, NewName)
                    Catch ex As Exception
                        LasFunctions.PutInLogFile("..ERROR 4008.. file skipped.. " + Err.Description)

                        WellList.ReplaceWell(j, sFileName + "file_skipped")
                        AddToFaultyFileList(sFileName, headinfo1.w_original_file_name)
                        sUwi = Nothing
                        GoTo ProcessNextFile
                    End Try
                    ' TruncateX must return "ok" before the header can be buffered. Any other
                    ' result skips the file the same way a failed rename does.
                    If TruncateX(headinfo1) = "ok" Then
                    Else
                        LasFunctions.PutInLogFile("..ERROR 4011..file skipped")
                        WellList.ReplaceWell(j, sFileName + "file_skipped")
                        AddToFaultyFileList(sFileName, headinfo1.w_original_file_name)
                        sUwi = Nothing
                        GoTo ProcessNextFile
                    End If

                    '------------------------------archive files now load  BufArchive() array and pass it to the archiving
                    fTimer.BringToFront()
                    fTimer.Location = New Point(100, 80)

                    ' This second cancel check leaves the method at once. Unlike the earlier
                    ' check, it neither saves the list nor shows "Done".
                    If fTimer.cancelProcess Then
                        MessageBox.Show("Process cancelled by user")
                        fTimer.Close()
                        Me.Cursor = Cursors.Default
                        Exit Sub

                    End If
                    Application.DoEvents()


                    If MDIForm1.wellId = "api" Then
                        sUwi = headinfo1.w_uwi_ks
                    Else
                        sUwi = headinfo1.w_uwi
                    End If


                    '----------------------------------- need to creat a buffer array to transfer
                    ' the data to the archive db

                    If UbufArchive < 49 Then
                        BufArchive(UbufArchive).newName = NewName
                        BufArchive(UbufArchive).headInfo1 = headinfo1
                        BufArchive(UbufArchive).tempFile = sFileName
                        BufArchive(UbufArchive).II = j
                        BufArchive(UbufArchive).f_name = Nothing
                        Application.DoEvents()
                        UbufArchive += 1
                        ' After filling slot k, the counter becomes k+1 and the upper bound
                        ' becomes k+2. That keeps the rule that UBound minus 2 is the last filled
                        ' slot.
                        ReDim Preserve BufArchive(UbufArchive + 1)
                        GoTo ProcessNextFile
                    Else
                        BufArchive(UbufArchive).newName = NewName
                        BufArchive(UbufArchive).headInfo1 = headinfo1
                        BufArchive(UbufArchive).tempFile = sFileName
                        BufArchive(UbufArchive).II = j
                        BufArchive(UbufArchive).f_name = Nothing
                        ReDim Preserve BufArchive(UbufArchive + 2)
                    End If
' Reached either when a batch is full or once more after the last file, through the
' scanLibraryFiles flag, to write a final batch that holds fewer than 50 files.
ScanLibraryFiles: ' if scan Library files is set to Faulty
                    '---------------------------------------archive files now
                    '-------------------------------

                    If MDIForm1.isSqlArchive Then
                        LasFunctions.PutInLogFile("...start sql server " & Today & " " & TimeOfDay)

                        ' A result containing "skip" means the batch write failed. Only the file
                        ' at the current j is marked skipped; the buffer is then emptied, so the
                        ' other buffered files keep their list entries as they were.
                        If AddToSqlServerDb1(BufArchive, libDirectory, WellList, j, uxTemp2Location.Text) Like "*skip*" Then  'module1
                            WellList.ReplaceWell(j, sFileName + "file_skipped")
                            LasFunctions.PutInLogFile("Error 4012..archiving to db .. " + Err.Description)
                            AddToFaultyFileList(sFileName, headinfo1.w_original_file_name)
                            sUwi = Nothing
                            ReDim BufArchive(1)
                            UbufArchive = 0
                            GoTo ProcessNextFile
                        Else
                            UbufArchive = 0
                            ' On success, each buffered file's list entry at its saved index II is
                            ' replaced with the f_name the write filled in. Entries whose f_name
                            ' contains "skip" keep their old value.
                            For UbufArchive = 0 To UBound(BufArchive) - 2 ' replace well list with updated entries

                                If BufArchive(UbufArchive).f_name Like "*skip*" Then
                                Else
                                    WellList.ReplaceWell(BufArchive(UbufArchive).II, BufArchive(UbufArchive).f_name)
                                End If
                            Next UbufArchive


                        End If


                        ' After a SQL write, both the Temp folder and the staging folder are
                        ' emptied. The Access branch empties only Temp.
                        Try
                            Kill("C:\BradeRo\Temp\*.*")
                        Catch ex As Exception
                        End Try
                        Try
                            Kill("C:\BradeRo\ReadyForArchiving\*.*")
                        Catch ex As Exception
                        End Try
                    Else
                        If MDIForm1.isMsAccessArchive Then
                            Try
                                ' The Access write is tested with Contains. A Nothing result would
                                ' throw inside the Try and be handled by the Catch as a failed
                                ' write.
                                If AddToAccessDb(BufArchive, libDirectory, WellList, j, uxTemp2Location.Text).Contains("skip") Then
                                    Application.DoEvents()
                                    WellList.ReplaceWell(j, sFileName + "file_skipped")
                                    LasFunctions.PutInLogFile("Error archiving to db") '15-Nov-16
                                    AddToFaultyFileList(sFileName, headinfo1.w_original_file_name)
                                    sUwi = Nothing
                                    ReDim BufArchive(1)
                                    UbufArchive = 0
                                    GoTo ProcessNextFile
                                Else
                                    UbufArchive = 0
                                    For UbufArchive = 0 To UBound(BufArchive) - 2 ' replace well list with updated entries

                                        ' Unlike the SQL branch, this loop also leaves an entry
                                        ' alone when its f_name is Nothing.
                                        If BufArchive(UbufArchive).f_name Like "*skip*" Or BufArchive(UbufArchive).f_name = Nothing Then
                                        Else
                                            WellList.ReplaceWell(BufArchive(UbufArchive).II, BufArchive(UbufArchive).f_name)
                                        End If
                                    Next UbufArchive
                                End If
                                Try
                                    Kill("C:\BradeRo\Temp\*.*")
                                Catch ex As Exception
                                End Try

                                UbufArchive = 0
                                ' The array is dropped here and rebuilt to two slots below, after
                                ' the If, so every path that leaves the archive section starts the
                                ' next batch from slot 0.
                                BufArchive = Nothing

                            Catch ex As Exception
                                ReDim BufArchive(1)
                                UbufArchive = 0
                                WellList.ReplaceWell(j, sFileName + "file_skipped")
                                LasFunctions.PutInLogFile("Error archiving to db") '15-Nov-16
                                AddToFaultyFileList(sFileName, headinfo1.w_original_file_name)
                                sUwi = Nothing
                                GoTo ProcessNextFile
                            End Try
                        End If

                    End If
                    ReDim BufArchive(1)
                    UbufArchive = 0
                    Application.DoEvents()

                    '--------------------------------end archive section
                    '-----------------------------------------------------------Determine if likely to be a large number of OCR input files, hence notify user up-front
ProcessNextFile:
                    ' For image files, the user is asked once whether to run in auto or step mode.
                    ' Any answer other than "step", including Cancel, which returns an empty
                    ' string, sets abortProcess so the question is not asked again.
                    If LasFunctions.FileExt(sFileName).ToLower = "tif" Or LasFunctions.FileExt(sFileName).ToLower = "pdf" Or LasFunctions.FileExt(sFileName).ToLower = "tiff" Then
                        If abortProcess Then
                        Else
                            '----------------------------ask for stepMode or autoMode
                            Dim answer1 As String = InputBox("auto or step mode?", "auto or step?", "step", 5, 5)
                            If answer1 = "step" Then
                            Else
                                abortProcess = True
                            End If
                        End If
                        files_written_to_archive = False
                    End If
                    fTimer.BringToFront()
                    fTimer.Location = New Point(80, 80)
                    'Update the form
                    'When the counter reaches the last file, then process ends
                    If j < liccumulativeUserInputs - 1 Then
                        j += 1
                        PictureBox1.Image = Nothing
                        PictureBox1.Refresh()
                        GoTo ST1
                    Else
                        ' At the end of the list, control goes back to ScanLibraryFiles one time
                        ' to write whatever is still buffered. Clearing the flag first stops a
                        ' second pass, so the next arrival here finishes the run. During that pass
                        ' j and sFileName still refer to the last file.
                        If scanLibraryFiles Then
                            scanLibraryFiles = False
                            GoTo ScanLibraryFiles
                        End If
                        msg1 = "    ...Done!... " + Now.ToString + vbCrLf
                        LasFunctions.PutInLogFile(msg1)
                        fTimer.uxworkingOn.Text = "Done"
                        Beep()
                    End If
                End If
                '-----------------------------------------------------------Update file list
                '---------------------------------------------------------step 14: save file list
SaveFileList:
                fTimer.Text = "...Update well list"
                ' Saves the list with every "file_skipped" mark and every new name applied during
                ' the run. A False result only shows an error.
                If LasFunctions.UpdateWellList(WellList) Then
                Else
                    MessageBox.Show("...ERROR!..Problems updating file list")
                End If
            End If

' Reached at the normal end and after an early cancel. Hiding uxContinue3 stops the run from being
' started again from this form.
Cleanup:
            '----------------------------------------------------------------------step 19 Close GUI if no errors
            fTimer.Close()
            Me.Cursor = Cursors.Default
            Beep()
            uxContinue3.Visible = False
            '------------------------------get another msgbox
            MessageBox.Show("Done!")
            fTimer.Close()
        End If
    End Sub
    Private Sub ForPds()
    End Sub
    ''' <summary>
    ''' Gives a LAS or DLIS file its tags and its well number. Returns Nothing when the caller
    ''' should carry on, "Go to ProcessNextFile" to skip the file, or "No code written for API".
    ''' tempFile and sFileType are ByRef and are updated for the caller.
    ''' </summary>
    Private Function forLasDlis(ByRef tempFile As String, _
                                ByVal lengthOfRefNum As Integer, _
                                ByRef headinfo1 As BradeRo.SupportObj.HeadInfo.HeadInfo, _
                                ByVal getUwiFromPath As Boolean, _
                                ByVal II As Integer, _
                                ByRef nWellList As BradeRo.SupportObj.WellList, _
                                ByRef sFileType As String, _
                                ByVal OcrUsedForUwi As Boolean) As String

        Dim searchTerm As String = Nothing
        Dim uwi As String
        Dim sUwi As String = Nothing
        '-------------------------------------------------------add tags to LAS and DLIS files
        searchTerm = AddTagStructured(tempFile, "xx", lengthOfRefNum, headinfo1)

        '----------------------Send error message and go to next file if a problem
        Application.DoEvents()
        ' AddTagStructured returns either a message containing "Error" or a path. That path later
        ' replaces tempFile as the file the caller works on.
        If searchTerm.Contains("Error") Then
            LasFunctions.PutInLogFile("Error.." + searchTerm)
            Return "Go to ProcessNextFile"
        Else
            ' In UWI mode with no UWI found in the header, the UWI can be taken from the file
            ' name, but only if getUwiFromPath is set. Without that option the file is skipped and
            ' the search term is logged.
            If MDIForm1.wellId = "uwi" And headinfo1.w_uwi = Nothing Then
                If getUwiFromPath Then
                    Select Case True
                        Case MDIForm1.wellId = "uwi"
                            '-------------------------Handle UWI-----------------------------
                            uwi = Std1.UWI_Wizard1(LasFunctions.FileName_NoExt(tempFile), lengthOfRefNum - 1)
                            ' The offset lengthOfRefNum minus 1 is passed to UWI_Wizard1. A result
                            ' containing "error" skips the file. A result of Nothing falls out of
                            ' the Select Case and continues to the kcGetUwi check below.
                            If uwi Like "*error*" Then
                                LasFunctions.PutInLogFile("ERROR..unable to determine uwi..file skipped")
                                Return "Go to ProcessNextFile"
                            Else
                                If uwi = Nothing Then
                                Else
                                    headinfo1.w_uwi = uwi
                                    If headinfo1.w_file_ext = "las" Then
                                        sFileType = "las"
                                    End If
                                    If headinfo1.w_file_ext = "dlis" Then
                                        sFileType = "dlis"
                                    End If
                                    ' The file is then taken from C:\BradeRo\Temp, and the
                                    ' function returns early, skipping the kcGetUwi check below.
                                    tempFile = "C:\BradeRo\Temp\" & LasFunctions.FileNameWExt(tempFile)
                                    ' On success, the caller is pointed at the file's copy in the
                                    ' Temp folder, and the method returns before the kcGetUwi
                                    ' check runs.
                                    Return Nothing
                                End If
                            End If
                        Case MDIForm1.wellId = "api"

                            Return "No code written for API"

                    End Select
                Else
                    LasFunctions.PutInLogFile(searchTerm)
                    Return "Go to ProcessNextFile"
                End If
            Else
                ' When the header already has a UWI, or the library is not in UWI mode, GetUwi_KS
                ' is run on the file and its result is stored as uwi_ks. The API branch below
                ' requires that value.
                uwi = GetUwi_KS(tempFile)
                headinfo1.w_uwi_ks = uwi
            End If

            ' From here on, tempFile is the path returned by AddTagStructured, and the caller gets
            ' this new path through the ByRef argument.
            tempFile = searchTerm
            If LasFunctions.FileExt(tempFile).ToLower = "las" Then
                sFileType = "las"
            End If
            If LasFunctions.FileExt(tempFile).ToLower = "dlis" Then
                sFileType = "dlis"
            End If
            OcrUsedForUwi = False
            Select Case True
                Case MDIForm1.wellId = "uwi"
                    ' kcGetUwi checks the header's UWI against the tagged file. A result
                    ' containing "error", or Nothing, marks the file skipped in the list, adds it
                    ' to the faulty list and deletes its work-folder copy before returning.
                    uwi = kcGetUwi(tempFile, headinfo1.w_uwi, True)
                    If uwi Like "*error*" Or uwi = Nothing Then
                        LasFunctions.PutInLogFile("...ERROR..problem with UWI..file skipped" + vbCrLf)
                        nWellList.ReplaceWell(II, tempFile + "file_skipped")
                        AddToFaultyFileList(tempFile, headinfo1.w_original_file_name)
                        If System.IO.File.Exists(MDIForm1.temp2Location & "\" & LasFunctions.FileNameWExt(tempFile)) Then
                            System.IO.File.Delete(MDIForm1.temp2Location & "\" & LasFunctions.FileNameWExt(tempFile))
                        End If
                        sUwi = Nothing
                        Return "Go to ProcessNextFile"
                    Else
                        headinfo1.w_uwi = uwi
                    End If
                Case MDIForm1.wellId = "api"
                    ' In API mode, a blank uwi_ks skips the file, because the new name and the
                    ' archive key are both built from that value.
                    If headinfo1.w_uwi_ks = Nothing Then
                        LasFunctions.PutInLogFile("Error...missing or blank 'uwi_ks' for Kansas wells")
                        Return "Go to ProcessNextFile"
                    Else
                        ' substituted uwi_ks value already
                    End If

            End Select

            Return Nothing
        End If
    End Function

    Private Sub forTifPdf()
    End Sub
    ''' <summary>
    ''' Shows the header fields as label, tab and value lines in ListBox1. The list is not cleared
    ''' here, so each image file's block is added below the previous one.
    ''' </summary>
    Sub PopulateHeader(ByVal headinfo1 As BradeRo.SupportObj.HeadInfo.HeadInfo)
        Try

            ListBox1.Items.Add("Subject:     " + Chr(9) + headinfo1.w_subject)
            ListBox1.Items.Add("Subject_Area:" + Chr(9) + headinfo1.w_subject_area)
            ListBox1.Items.Add("Subject_Area_Type:" + Chr(9) + headinfo1.w_subject_area_type)
            ListBox1.Items.Add("Service_Co:  " + Chr(9) + headinfo1.w_service_company)
            ListBox1.Items.Add("Serv_Descrip:" + Chr(9) + headinfo1.w_service_description)
            ListBox1.Items.Add("Orig_Name:   " + Chr(9) + headinfo1.w_original_file_name)
            ListBox1.Items.Add("  ")

            ListBox1.Items.Add("Comp:" + Chr(9) + headinfo1.w_company_name)
            ListBox1.Items.Add("Well:" + Chr(9) + headinfo1.w_well_name)
            ListBox1.Items.Add("Field:" + Chr(9) + headinfo1.w_field)
            ListBox1.Items.Add("Prov:" + Chr(9) + headinfo1.w_prov_state)
            ListBox1.Items.Add("Country:" + Chr(9) + headinfo1.w_country)
            ListBox1.Items.Add("UWI:" + Chr(9) + headinfo1.w_uwi)
            ListBox1.Items.Add("Licence:" + Chr(9) + headinfo1.w_licence)
            ListBox1.Items.Add("  ")
            ListBox1.Items.Add("Date: " + Chr(9) + headinfo1.w_date)
            ListBox1.Items.Add("Run Num:" + Chr(9) + headinfo1.w_run_number)
            ListBox1.Items.Add("Units:" + Chr(9) + headinfo1.w_depth_units)
            ListBox1.Items.Add("Top Depth:" + Chr(9) + headinfo1.w_top_depth.ToString)
            ListBox1.Items.Add("Bot Depth:" + Chr(9) + headinfo1.w_bottom_depth.ToString)
            ListBox1.Items.Add("TdLogger:" + Chr(9) + headinfo1.w_td_logger.ToString)
            ListBox1.Items.Add("Csg:  " + Chr(9) + headinfo1.w_base_surface_casing.ToString)
            ListBox1.Items.Add("  ")
            ListBox1.Items.Add("Elev_Ref:" + Chr(9) + headinfo1.w_elev_ref.ToString)
            ListBox1.Items.Add("Elev_PermDatum:" + Chr(9) + headinfo1.w_elev_perm_datum.ToString)
            ListBox1.Items.Add("Version:" + Chr(9) + headinfo1.w_version)
            ListBox1.Items.Add("Edition:" + Chr(9) + headinfo1.w_edition)
            ListBox1.Items.Add("Description:" + Chr(9) + headinfo1.w_description)
        Catch ex As Exception

            ' If any line throws, one error line is added after the lines already written. The
            ' caller is not told, and the file is still processed.
            ListBox1.Items.Add("Error.... file skipped")
        End Try

    End Sub

    ''' <summary>
    ''' Enables only the repair option that matches the selected well-number type. Both radio
    ''' handlers run when the selection changes, so the two repair checkboxes are never enabled for
    ''' the same choice.
    ''' </summary>
    Private Sub uxradApi_CheckedChanged(sender As Object, e As EventArgs) Handles uxradApi.CheckedChanged
        If uxradApi.Checked Then
            uxRepairApi.Enabled = True
            uxRepairUwi.Enabled = False
        Else
            uxRepairApi.Enabled = False
            uxRepairUwi.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' When UWI is cleared, the API repair option is enabled and the UWI repair option is disabled,
    ''' matching what the API handler does when API is checked.
    ''' </summary>
    Private Sub uxradUwi_CheckedChanged(sender As Object, e As EventArgs) Handles uxradUwi.CheckedChanged
        If uxradUwi.Checked Then
            uxRepairUwi.Enabled = True
        Else
            uxRepairUwi.Enabled = False
            uxRepairApi.Enabled = True
        End If
    End Sub

    Private Sub uxContinue3_Click_1(sender As Object, e As EventArgs) Handles uxContinue3.Click
        Dim wellList As New BradeRo.SupportObj.WellList
        ' At least one of the LAS, DLIS or PDS boxes must be checked. These boxes are only tested
        ' here; RunLib takes each file's type from its extension.
        If uxLas.Checked = False And uxDLIS.Checked = False And uxPDS.Checked = False Then
            MessageBox.Show("At least one file type must be be checked")
            Exit Sub
        End If
        ' A fresh WellList object is used only to check that the active list has entries. RunLib
        ' creates its own list object to do the work.
        If wellList.GetWellList.Count = 0 Then
            MessageBox.Show("No files selected .. Use the 'Select' button or menu item 'Files/Select files' to get them...then click continue button again")
            Exit Sub
        End If

        RunLib()
    End Sub

End Class
