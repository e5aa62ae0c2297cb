' Code for the main MDI window: it prepares the C:\BradeRo working folders, reads user
' preferences, saves well files and opens child windows. Load runs once at startup and must finish
' first, because later code reads the folders and the shared flags it sets, such as forPro,
' wellId, selectedpath2, archive settings and the faulty-file flags. SaveFilesMakingExtLas copies
' the shared well list (nWellList) or the FaultyFiles folder to a chosen folder, and ShowSaveForm
' gets that folder from the user. Each Show method creates its child form only when the held
' reference is Nothing or disposed, so each window reuses one instance while it is open.
Imports System.IO
Imports BradeRo.SupportObj
Imports BradeRo.RoutineObj

Partial Public Class MDIForm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Edition switch read by Load, the preference parser and ShowSplashForm. When True, Load turns
    ''' off pro items, the activate-pro message and archiving, and sets limitListCount.
    ''' </summary>
    Public forLandezo As Boolean ' must set as False for vb.net vs vb6 op

    ''' <summary>
    ''' Steps run in order: folder setup, edition flags, preferences, faulty-file clearing,
    ''' defaults, log reset, temp cleanup. Preference parsing depends on the edition flags set just
    ''' before it.
    ''' </summary>
    Public Sub MDIForm1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim flg As Boolean = False

        ' Restored near the end of Load. An exception from the preferences step leaves the wait
        ' cursor showing.
        Cursor = Cursors.WaitCursor

        'repeated in runRoutine
        UxWellIdButton.Items.Add("UWI")
        UxWellIdButton.Items.Add("API")

        If Directory.Exists("C:\BradeRo") = True Then

            ' C:\BradeRo already exists, so only missing subfolders are added and nothing is
            ' copied from the install folder.
            If Directory.Exists("C:\BradeRo\Archive") Then Else Directory.CreateDirectory("C:\BradeRo\Archive")
            If Directory.Exists("C:\BradeRo\FaultyFiles") Then Else Directory.CreateDirectory("C:\BradeRo\FaultyFiles")
            If Directory.Exists("C:\BradeRo\Merge2") Then Else Directory.CreateDirectory("C:\BradeRo\Merge2")
            If Directory.Exists("C:\BradeRo\Output") Then Else Directory.CreateDirectory("C:\BradeRo\Output")
            If Directory.Exists("C:\BradeRo\Temp") Then Else Directory.CreateDirectory("C:\BradeRo\Temp")
            If Directory.Exists("C:\BradeRo\Temp2") Then Else Directory.CreateDirectory("C:\BradeRo\Temp2")
            If Directory.Exists("C:\BradeRo\Unzip") Then Else Directory.CreateDirectory("C:\BradeRo\Unzip")
            If Directory.Exists("C:\BradeRo\Unzip\ReadyForArchiving") Then Else Directory.CreateDirectory("C:\BradeRo\Unzip\ReadyForArchiving")

        Else
            ' A first run is detected only by C:\BradeRo being absent. After that, this branch
            ' never runs again, so later changes to the install files are not copied.
            Directory.CreateDirectory("C:\BradeRo")

            ' One Try covers the whole loop, so the first failed copy stops the rest. A missing
            ' install folder leaves C:\BradeRo holding only the empty subfolders made below.
            Try

                ' The source is <Program Files>\BradeRo\BradeRo\Main\. Only its top-level files
                ' are copied, not its subfolders.
                Dim fName As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
                fName += "\BradeRo\BradeRo\Main\"

                Dim sourceDir As String = fName
                Dim destDir As String = "C:\BradeRo\"

                For Each fls As String In Directory.GetFiles(sourceDir)
                    ' Replacing the source prefix with the destination keeps each file name. For
                    ' example, <src>\a.txt becomes C:\BradeRo\a.txt.
                    File.Copy(fls, fls.Replace(sourceDir, destDir))
                Next

            Catch ex As Exception

            End Try

            ' These run after the copy and outside its Try, so the subfolders exist even when the
            ' copy failed.
            Directory.CreateDirectory("C:\BradeRo\Archive")
            Directory.CreateDirectory("C:\BradeRo\FaultyFiles")
            Directory.CreateDirectory("C:\BradeRo\Merge2")
            Directory.CreateDirectory("C:\BradeRo\Output")
            Directory.CreateDirectory("C:\BradeRo\Temp")
            Directory.CreateDirectory("C:\BradeRo\Temp2")
            Directory.CreateDirectory("C:\BradeRo\Unzip")
            Directory.CreateDirectory("C:\BradeRo\Unzip\ReadyForArchiving")

        End If

        ' Help is filled only when its folder is missing, so an existing Help folder is never
        ' refreshed from the install folder.
        If Directory.Exists("C:\BradeRo\Help") = True Then
        Else

            Directory.CreateDirectory("C:\BradeRo\Help")

            Try

                Dim fName As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
                fName += "\BradeRo\BradeRo\Help\"

                Dim sourceDir As String = fName
                Dim destDir As String = "C:\BradeRo\Help\"

                ' Only files directly in the install Help folder are copied here. Its subfolders
                ' are handled by the flattening loop below.
                For Each fls As String In Directory.GetFiles(sourceDir)
                    File.Copy(fls, fls.Replace(sourceDir, destDir))
                Next

            Catch ex As Exception

            End Try

            'now move all the sub directories
            Dim fName2 As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
            fName2 += "\BradeRo\BradeRo\Help\"
            Dim sDirs() As String
            Dim fDirs() As String
            Dim copyFromDir1 As String

            If Directory.Exists(fName2) = True Then

                ' AllDirectories returns folders at every depth, but each is copied under its last
                ' name only. So Help\Images\Icons becomes C:\BradeRo\Help\Icons, and same-named
                ' folders at different depths share one target.
                sDirs = Directory.GetDirectories(fName2, "*.*", SearchOption.AllDirectories)

                For Each copyFromDir1 In sDirs

                    ' This Try is inside the loop, so a failure drops only the rest of the current
                    ' folder, and the next folder is still tried.
                    Try
                        fDirs = Split(copyFromDir1, "\")
                        Dim newLocDir1 As String = "C:\BradeRo\Help\" & fDirs(UBound(fDirs))

                        If (Directory.Exists(newLocDir1) = False) Then
                            Directory.CreateDirectory(newLocDir1)
                        End If

                        'rename the files based on the new location
                        For Each fls1 As String In Directory.GetFiles(copyFromDir1)
                            ' File.Copy without overwrite throws if the target file exists. When
                            ' two source folders flatten to one target, a repeated file name ends
                            ' that folder's copying.
                            File.Copy(fls1, fls1.Replace(copyFromDir1, newLocDir1))
                        Next

                    Catch ex As Exception

                    End Try

                Next

            End If

        End If

        ' ExampleData copies files from subfolders only. Files lying directly in the install
        ' ExampleData folder are not copied.
        If Directory.Exists("C:\BradeRo\ExampleData") = True Then
        Else

            Directory.CreateDirectory("C:\BradeRo\ExampleData")

            'now copy all the sub directories
            Dim fName1 As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
            fName1 += "\BradeRo\BradeRo\ExampleData\"
            Dim sDirs1() As String
            Dim fDirs1() As String
            Dim copyFromDir1 As String

            If Directory.Exists(fName1) = True Then

                ' Subfolders at every depth are flattened by their last name, as with Help above.
                sDirs1 = Directory.GetDirectories(fName1, "*.*", SearchOption.AllDirectories)

                For Each copyFromDir1 In sDirs1

                    Try
                        fDirs1 = Split(copyFromDir1, "\")
                        Dim newLocDir1 As String = "C:\BradeRo\ExampleData\" & fDirs1(UBound(fDirs1))

                        If (Directory.Exists(newLocDir1) = False) Then
                            Directory.CreateDirectory(newLocDir1)
                        End If

                        'rename the files based on the new location
                        For Each fls1 As String In Directory.GetFiles(copyFromDir1)
                            File.Copy(fls1, fls1.Replace(copyFromDir1, newLocDir1))
                        Next

                    Catch ex As Exception

                    End Try

                Next

            End If

        End If

        ' The title shows the assembly version from My.Application.Info.
        Me.Text = "Las Applications                  Version:" & My.Application.Info.Version.ToString()

        ' Edition flags are applied before preferences are read because the activate-pro line
        ' checks forPro and forLandezo.
        If forLandezo = True Then
            forPro = False
            DisableProItems()
            HideForProItems()
            flgShowActivateProFrm = False
            forArchive = False
            limitListCount = True

        Else

            ' Freebee grants pro features and sets forOther, which later shows
            ' OtherToolStripMenuItem. In every other case forPro and forOther keep their earlier
            ' values.
            If Freebee = True Then
                forPro = True
                EnableProItems()
                forOther = True
            Else
                'set flgShowActivateProFrm = true in preferences of all pro users!!!

            End If

        End If

        Dim foo As Integer
        foo = FreeFile()

        ' Preferences.txt must exist under Help. FileOpen is outside the Try, so a missing file
        ' raises out of Load without the close-and-rethrow handler.
        FileOpen(foo, "C:\BradeRo\Help\Preferences.txt", OpenMode.Input)

        Dim strLine As String
        Try
        ' Each line is trimmed and checked against the cases in order, and only the first match
        ' runs. A line that matches no case is ignored.
        Do While EOF(foo) <> True
            strLine = GetOptionLine(CShort(foo))
            strLine = strLine.Trim

            Select Case True

                Case strLine = "show overview" : flgShowOverviewFrm = True
                ' The leading * lets the line start with either case of its first letter. The
                ' message is switched on only for a build that is neither pro nor forLandezo.
                Case strLine Like "*how activate pro ms*" : If forPro = False And forLandezo = False Then flgShowActivateProFrm = True
                Case strLine Like "*not show activate pro message*" : flgShowActivateProFrm = False
                Case strLine = "show faulty files" : flgShowFaultyFiles = True
                Case strLine = "reduce tempdirectory" : flgReduceTemp = True
                ' Only the second space-separated word is kept, so the location must not contain
                ' spaces. A line with no space throws, and the Catch below closes the file and
                ' rethrows.
                Case strLine Like "archiveLocation*" : Dim arr() As String = Split(Trim(strLine), " ") : archiveLocation = Trim(arr(1))
                Case strLine Like "temp2Location*" : Dim arr() As String = Split(Trim(strLine), " ") : temp2Location = Trim(arr(1))

                Case strLine Like "*lear C:\BradeRo\FaultyFile*" : flgClearFaulty = True

                ' Everything after the first four characters is the start folder for ShowSaveForm.
                ' For example, "dir D:\Wells" (length 12) gives Mid(strLine, 5, 8) = "D:\Wells",
                ' while a bare "dir" gives "C:".
                Case strLine Like "dir*"
                    If strLine.Length < 5 Then
                        selectedpath2 = "C:"
                    Else
                        selectedpath2 = Mid(strLine, 5, (strLine.Length - 4))
                    End If

                ' These two lines exclude each other, so whichever appears later in the file
                ' decides the archive target.
                Case strLine Like "archiveToSql*" : isSqlArchive = True : isMsAccessArchive = False
                Case strLine Like "archiveToMs*" : isMsAccessArchive = True : isSqlArchive = False
                ' Each connection string is the rest of the trimmed line from a fixed character
                ' position, so the key and the spacing before the value must match that position.
                Case strLine Like "SqlServerCon*" : sqlServerConStr = Mid(Trim(strLine), 17)
                Case strLine Like "AccessCon*" : msAccessConStr = Mid(Trim(strLine), 14)

                ' The value is chosen by how the line ends. A line ending in neither "api" nor
                ' "uwi" leaves wellId unchanged.
                Case strLine Like "wellIdentifier*"
                    If strLine Like "*api" Then wellId = "api"
                    If strLine Like "*uwi" Then wellId = "uwi"

            End Select

        Loop
        Catch
            ' Closing here before rethrowing releases the file number when a line fails to parse.
            ' The normal path closes it further down.
            FileClose(foo)
            Throw
        End Try

        ' Clearing happens only after every preference line has been read, so a request to clear
        ' anywhere in the file takes effect.
        If flgClearFaulty = True Then
            For Each foundFile As String In My.Computer.FileSystem.GetFiles("C:\BradeRo\FaultyFiles")
                My.Computer.FileSystem.DeleteFile(foundFile)
            Next
        End If

        FileClose(foo)

        If flgShowOverviewFrm = True Then
            ShowOverviewForm()
        End If

        'define the icon
        If wellId = "uwi" OrElse wellId Is Nothing Then
            UxWellIdButton.Text = "UWI"
        Else
            UxWellIdButton.Text = "API"
        End If

        If selectedpath2 = Nothing Then
            selectedpath2 = "C:"
        End If

        'start a fresh logfile
        Dim bar As Integer
        bar = FreeFile()

        ' OpenMode.Output truncates the file, so each start replaces the earlier log with one
        ' stamped header line.
        FileOpen(bar, "C:\BradeRo\BradeRo.log", OpenMode.Output)
        PrintLine(bar, Today & " " & TimeOfDay & " ************************ ")

        FileClose(bar)

        'empty the temp directory
        Dim tempLoc As New System.IO.DirectoryInfo("C:\BradeRo\Temp\")
        ' Files and top-level folders are listed before the Try. Each folder has its files
        ' deleted, then the folder itself is deleted recursively.
        Dim dirList As System.IO.FileInfo() = tempLoc.GetFiles("*.*")
        Dim subDirList As System.IO.DirectoryInfo() = tempLoc.GetDirectories("*.*", SearchOption.TopDirectoryOnly)

        Try

            ' One Try covers both loops, so the first file that cannot be deleted stops the
            ' cleanup. The failure is logged, not raised.
            For Each tempFile As System.IO.FileInfo In dirList
                tempFile.Delete()
            Next

            For Each subDir As System.IO.DirectoryInfo In subDirList
                For Each subfile As System.IO.FileInfo In subDir.GetFiles("*.*", SearchOption.AllDirectories)
                    subfile.Delete()
                Next
                Directory.Delete(subDir.FullName.ToString(), True)
            Next

        Catch ex As Exception
            message = "Problem emptying 'C:\BradeRo\Temp\:  " & ex.Message

            LasFunctions.PutInLogFile(message) 'log

        End Try

        Cursor = Cursors.Default

        ' forOther is set True here only through the Freebee path. Otherwise the menu item follows
        ' whatever value forOther already had.
        If forOther = True Then
            OtherToolStripMenuItem.Visible = True
        Else
            OtherToolStripMenuItem.Visible = False
        End If

    End Sub 'in 'MDIForm1.frm' MDIForm1_Load

    ''' <summary>
    ''' With InputDir 1, each well-list file is copied into the destination and the list entry is
    ''' repointed to the copy. With 2, FaultyFiles is copied. Any other value only restores the
    ''' cursor and shows the operations log.
    ''' </summary>
    Public Sub SaveFilesMakingExtLas(ByVal DestinationDirOfSave As String, ByVal InputDir As Integer) 'obe
        'InputDir = 1 for 'Files'
        'InputDir = 2 for 'FaultyFiles directory

        Dim newDestFileName As String = Nothing

        Cursor = Cursors.WaitCursor 'MP Private


        If InputDir = 1 Then

            Dim X As Integer = 0 'MP Private
            Dim listCount As Long

            ' The Do loop below runs at least once, so this check keeps it from indexing an empty
            ' list.
            If nWellList.GetWellList().Count = 0 Then
                MessageBox.Show("No files in file list!")
                Cursor = Cursors.Default
            Else

                listCount = nWellList.GetWellList().Count

                ShowTimerfrm()

                Do


                    Timerfrm.Text = "Saving files... Please wait"
                    ' Progress is the share of items reached so far. For example, with 4 files, X
                    ' = 0 gives 25 and X = 3 gives 100.
                    Timerfrm.ProgressBar1.Value = CInt((X + 1) / listCount * 100)
                    message = Convert.ToString(nWellList.GetWellList()(X))
                    Timerfrm.uxworkingOn.Text = message
                    Timerfrm.Refresh()


                    ' Nothing entries still advance the loop and the progress bar, but nothing is
                    ' copied for them.
                    If nWellList.GetWellList()(X) Is Nothing Then
                        'do nothing
                    Else

                        ' A non-numeric extension keeps the file's own name. A numeric one, such
                        ' as "well.001", becomes "well.las".
                        If Not IsNumeric(LasFunctions.FileExt(nWellList.GetWellList()(X).ToString)) Then

                            ' The path is joined directly when it ends in a backslash. Otherwise
                            ' Path.Combine adds the separator.
                            If Mid(DestinationDirOfSave, Len(DestinationDirOfSave), 1) = "\" Then
                                newDestFileName = DestinationDirOfSave & LasFunctions.FileNameWExt(nWellList.GetWellList()(X).ToString())
                            Else
                                newDestFileName = Path.Combine(DestinationDirOfSave, LasFunctions.FileNameWExt(nWellList.GetWellList()(X).ToString()))
                            End If

                        Else 'in case there is a period in the name, even though it is not for an ext
                            ' Only the text before the first period is kept, so "a.b.001" becomes
                            ' "a.las".
                            Dim arr1() As String = Split(LasFunctions.FileNameWExt(nWellList.GetWellList()(X).ToString), "\")
                            Dim arr2() As String = Split(arr1(UBound(arr1)), ".")

                            If Mid(DestinationDirOfSave, Len(DestinationDirOfSave), 1) = "\" Then
                                newDestFileName = DestinationDirOfSave & arr2(0) & ".las"
                            Else
                                newDestFileName = Path.Combine(DestinationDirOfSave, arr2(0) & ".las")
                            End If

                        End If

                        ' Returning here leaves files copied by earlier passes in place, and their
                        ' list entries already repointed.
                        If nWellList.GetWellList()(X).ToString = newDestFileName Then
                            MessageBox.Show("input file name and path can not be the same as destination file name and path")
                            Timerfrm.Close()
                            Cursor = Cursors.Default
                            Exit Sub
                        End If

                        Try
                            ' An existing destination file is deleted so File.Copy, which does not
                            ' overwrite, can succeed. A failed delete, for example when no file is
                            ' there, is ignored.
                            Kill(newDestFileName)
                        Catch ex As Exception

                        End Try

                        If File.Exists(nWellList.GetWellList()(X).ToString) Then
                            File.Copy(nWellList.GetWellList()(X).ToString, newDestFileName)
                            ' From here on, the list entry names the copy, so later operations
                            ' work on the saved file and not the source.
                            nWellList.ReplaceWell(X, newDestFileName)
                            Application.DoEvents()
                        End If

                    End If

                    ' The count is read on each pass, and the loop ends once X reaches the last
                    ' index.
                    If X >= nWellList.GetWellList().Count - 1 Then Exit Do
                    X = X + 1

                Loop
                Cursor = Cursors.Default

                Timerfrm.Close()
                saved = True
            End If

        ElseIf InputDir = 2 Then

            'this directory (as the input Directorypath2 is a directory control not a file control)
            Dim di As New System.IO.DirectoryInfo("C:\BradeRo\FaultyFiles\")
            ' Files come from C:\BradeRo\FaultyFiles, not from the well list. The backslash is
            ' added so file names can be appended directly.
            newDestFileName = DestinationDirOfSave & "\"

            If di.GetFiles().Count = 0 Then

                MessageBox.Show("No files found in directory.")
                Cursor = Cursors.Default

            Else

                For Each foundFile As System.IO.FileInfo In di.GetFiles()

                    ' On a name clash the user chooses. Yes replaces the file. No saves the copy
                    ' as name_1.ext, and that copy throws if name_1.ext also exists.
                    If File.Exists(newDestFileName & foundFile.Name) Then 'overwrite or change the file save name

                        If MsgBox("The file name " & newDestFileName & foundFile.Name & " already exists. Overwrite?", vbYesNo) = vbYes Then
                            File.Delete(newDestFileName & foundFile.Name)
                            File.Copy(foundFile.FullName, newDestFileName & foundFile.Name)
                        Else
                            File.Copy(foundFile.FullName, newDestFileName & LasFunctions.FileName_NoExt(foundFile.Name) & "_1." & LasFunctions.FileExt(foundFile.Name))
                        End If

                    Else
                        File.Copy(foundFile.FullName, newDestFileName & foundFile.Name)

                    End If

                Next

                Cursor = Cursors.Default

                MessageBox.Show("Files have been saved")

            End If

        Else ' InputDir = 4 'for runRoutine

            Cursor = Cursors.Default

            ShowOperationsLogForm()

        End If

    End Sub 'in 'MDIForm1.frm' MDIForm1_SaveFiles Sub

    ''' <summary>
    ''' Cancel is set from exiting after CloseProgram runs, so the window stays open unless
    ''' CloseProgram has set exiting to True.
    ''' </summary>
    Private Sub MDIForm1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Closing the window and File > Exit both run CloseProgram; a No to its question keeps
        ' the window open.
        CloseProgram()
        e.Cancel = Not exiting

    End Sub 'in 'MDIForm1.frm' Sub

    Public Sub MFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MFileExit.Click

        CloseProgram()

    End Sub 'in 'MDIForm1.frm' MFileExit_Click Sub

    Public Sub MViewWellList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MViewWellList.Click

        ShowWellListForm()

    End Sub 'in 'MDIForm1.frm' MViewWellList_Click Sub

    Private Sub FToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' saved is reset, and all MDI children are closed, before the routine form opens.
    ''' </summary>
    Private Sub MToolsRoutine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MToolsRoutine.Click

        saved = False

        'close all windows
        For Each aForm In Me.MdiChildren
            aForm.close()
        Next aForm

        ShowRoutineOperationsForm()

    End Sub

    Private Sub ViewProcessLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewProcessLogToolStripMenuItem.Click

        ShowOperationsLogForm()

    End Sub

    ''' <summary>
    ''' Like the other Show methods, the splash form is rebuilt only when it is missing or disposed,
    ''' and is made an MDI child.
    ''' </summary>
    Private Sub ShowSplashForm()

        If Splashfrm Is Nothing Then
            Splashfrm = New SplashScreen1
            Splashfrm.MdiParent = Me
        ElseIf Splashfrm.IsDisposed Then
            Splashfrm = New SplashScreen1
            Splashfrm.MdiParent = Me
        End If

        If forPro = True Then
            Splashfrm.uxPro.Text = "BradeRo Pro version"
            Splashfrm.Button1.Text = "LAS Applications Professional version"
            Splashfrm.PicBoxBradeRo.Visible = False
            Splashfrm.picBoxZalsaTor.Visible = True
        Else
            Splashfrm.uxPro.Text = "This is the free version ... For the commercial version see http://www.vendor-site.example/"
            Splashfrm.Button1.Text = "LAS Applications"
            Splashfrm.PicBoxBradeRo.Visible = True
            Splashfrm.picBoxZalsaTor.Visible = False
        End If
        ' The pro-options control is only ever made visible here. Nothing in this method hides it
        ' again.
        If forLandezo = True Then Splashfrm.uxShowProOptions.Visible = True
        Splashfrm.Show()
        Splashfrm.BringToFront()

    End Sub 'end of ShowSplashForm


    Private Sub ShowSelectFilesForm()

        If SelectFilesfrm Is Nothing Then
            SelectFilesfrm = New frmFileOpen()
            SelectFilesfrm.MdiParent = Me

        ElseIf SelectFilesfrm.IsDisposed Then
            SelectFilesfrm = New frmFileOpen()
            SelectFilesfrm.MdiParent = Me
        End If
        SelectFilesfrm.Show()
        SelectFilesfrm.BringToFront()

    End Sub 'end of ShowSelectFilesForm


    ''' <summary>
    ''' The help form is set up as a text viewer for instructions and placed behind other children
    ''' with SendToBack.
    ''' </summary>
    Private Sub ShowOverviewForm()

        If OverViewfrm Is Nothing Then
            OverViewfrm = New frmHelp
            OverViewfrm.MdiParent = Me
        ElseIf OverViewfrm.IsDisposed Then
            OverViewfrm = New frmHelp
            OverViewfrm.MdiParent = Me
        End If

        OverViewfrm.Show()
        OverViewfrm.TextBox1.Visible = True
        OverViewfrm.ListBox1.Visible = False
        OverViewfrm.Text = "Instructions"
        OverViewfrm.UxDoNotShowAgain.Visible = True
        OverViewfrm.uxWellID.Visible = True
        OverViewfrm.Left = 10
        OverViewfrm.Top = 10
        OverViewfrm.Width = 750
        OverViewfrm.Height = 425
        OverViewfrm.SendToBack()

        ' Overview.txt is preferred over OverviewPro.txt. If neither exists, strFile is not set
        ' here before redo runs.
        If System.IO.File.Exists("C:\BradeRo\Help\Overview.txt") Then
            OverViewfrm.strFile = "C:\BradeRo\Help\Overview.txt"
        ElseIf System.IO.File.Exists("C:\BradeRo\Help\OverviewPro.txt") Then
            OverViewfrm.strFile = "C:\BradeRo\Help\OverviewPro.txt"
        End If
        OverViewfrm.redo()

    End Sub 'end of showOverviewForm


    ''' <summary>
    ''' The dialog opens at selectedpath2, the folder taken from the "dir" preference line, or "C:"
    ''' by default.
    ''' </summary>
    Public Sub ShowSaveForm(ByVal InputDir As Integer) 'obe


        With Me.FolderBrowserDialog1
            .RootFolder = Environment.SpecialFolder.Desktop
            .SelectedPath = selectedpath2
            .Description = "Select the folder in which in which to be save the files and click 'OK"
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                ' For InputDir 2, files are copied here directly. This path does not use
                ' SaveFilesMakingExtLas, so it never asks about overwriting.
                If InputDir = 2 Then
                    Dim fileEntries() As String = Directory.GetFiles("C:\BradeRo\FaultyFiles")
                    For Each sourceFile As String In fileEntries
                        FileCopy(sourceFile, Path.Combine(Me.FolderBrowserDialog1.SelectedPath, LasFunctions.FileNameWExt(sourceFile)))
                    Next
                ElseIf InputDir = 1 Then 'obe
                    SaveFilesMakingExtLas(Me.FolderBrowserDialog1.SelectedPath, InputDir)
                End If

            End If
        End With 'end of With ... FolderBrowserDialog1

    End Sub 'end of ShowSaveForm


    ''' <summary>
    ''' The list skips Nothing entries, but the count label uses the full list length, so those
    ''' entries are counted though not shown.
    ''' </summary>
    Public Sub ShowWellListForm()

        If WellListfrm Is Nothing Then
            WellListfrm = New frmHelp
            WellListfrm.MdiParent = Me
        ElseIf WellListfrm.IsDisposed Then
            WellListfrm = New frmHelp
            WellListfrm.MdiParent = Me
        End If

        WellListfrm.Show()
        WellListfrm.BringToFront()
        WellListfrm.Left = 10
        WellListfrm.Top = 30
        WellListfrm.TextBox1.Visible = False
        WellListfrm.Panel2.Height = 25
        WellListfrm.ListBox1.Visible = True
        WellListfrm.Text = "Active file list"
        WellListfrm.UxNumberOfFilesInList.Visible = True
        WellListfrm.uxLblNumFiles.Visible = True
        WellListfrm.ListBox1.Items.Clear()
        Dim i As Integer
        For i = 0 To nWellList.GetWellList().Count - 1
            If nWellList.GetWellList()(i) Is Nothing Then
                Continue For
            End If
            WellListfrm.ListBox1.Items.Add(nWellList.GetWellList()(i))
        Next
        WellListfrm.UxNumberOfFilesInList.Text = nWellList.GetWellList().Count.ToString()
        WellListfrm.UxRemove.Visible = True

    End Sub 'end of ShowWellListForm


    ''' <summary>
    ''' Same as ShowWellListForm, except it leaves Panel2's height unchanged and also shows the
    ''' save-files button.
    ''' </summary>
    Public Sub ShowWellListForm1()

        If WellListfrm Is Nothing Then
            WellListfrm = New frmHelp
            WellListfrm.MdiParent = Me
        ElseIf WellListfrm.IsDisposed Then
            WellListfrm = New frmHelp
            WellListfrm.MdiParent = Me
        End If

        WellListfrm.Show()
        WellListfrm.BringToFront()
        WellListfrm.Left = 10
        WellListfrm.Top = 30
        WellListfrm.TextBox1.Visible = False
        WellListfrm.ListBox1.Visible = True
        WellListfrm.Text = "Active file list"
        WellListfrm.UxNumberOfFilesInList.Visible = True
        WellListfrm.uxLblNumFiles.Visible = True
        WellListfrm.ListBox1.Items.Clear()
        Dim i As Integer
        For i = 0 To nWellList.GetWellList().Count - 1
            If nWellList.GetWellList()(i) Is Nothing Then
                Continue For
            End If
            WellListfrm.ListBox1.Items.Add(nWellList.GetWellList()(i))
        Next
        WellListfrm.UxNumberOfFilesInList.Text = nWellList.GetWellList().Count.ToString()
        WellListfrm.UxRemove.Visible = True
        WellListfrm.UxSaveFiles.Visible = True

    End Sub 'end of ShowWellListForm1

    ''' <summary>
    ''' No MdiParent is set here, so this form opens as a separate window rather than inside the
    ''' main window.
    ''' </summary>
    Public Sub ShowSummaryDataForm()

        If SummaryDatafrm Is Nothing Then
            SummaryDatafrm = New frmHelp
        ElseIf SummaryDatafrm.IsDisposed Then
            SummaryDatafrm = New frmHelp
        End If

        SummaryDatafrm.Show()
        SummaryDatafrm.BringToFront()
        SummaryDatafrm.Left = 10
        SummaryDatafrm.Top = 30
        SummaryDatafrm.TextBox1.Visible = False
        ' A height of 0 hides Panel2 for the summary view.
        SummaryDatafrm.Panel2.Height = 0
        SummaryDatafrm.ListBox1.Visible = True
        SummaryDatafrm.Text = "Summary information"
        SummaryDatafrm.UxNumberOfFilesInList.Visible = False
        SummaryDatafrm.uxLblNumFiles.Visible = False
        SummaryDatafrm.ListBox1.Items.Clear()
        SummaryDatafrm.UxRemove.Visible = False

    End Sub 'end of ShowSummaryDataForm

    ''' <summary>
    ''' Unlike the other Show methods, this one assigns frmCollectHeaderData itself rather than
    ''' creating an instance with New.
    ''' </summary>
    Public Sub CollectLasHeaderData()

        'quick own program
        If CollectHeaderDatafrm Is Nothing Then
            CollectHeaderDatafrm = frmCollectHeaderData
            CollectHeaderDatafrm.MdiParent = Me
        ElseIf CollectHeaderDatafrm.IsDisposed Then
            CollectHeaderDatafrm = frmCollectHeaderData
            CollectHeaderDatafrm.MdiParent = Me
        End If

        CollectHeaderDatafrm.Show()
        CollectHeaderDatafrm.BringToFront()

    End Sub 'end of CollectLasHeaderData


End Class 'in 'MDIForm1.frm'
