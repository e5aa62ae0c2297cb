' Routes the main window's menu items and toolbar buttons to the form's Show routines and a few
' helpers; most handlers hold no logic of their own. Several entry points share one target: Open
' and ToolStripButton2 both reach ShowSelectFilesForm, Save As and ToolStripButton3 both reach
' ShowWellListForm1, and Certify and ToolStripButton5 both reach ShowCertifyForm. ToolStripButton4
' re-enters the routine-tools menu handler. The well ID selector keeps the form-level wellId at
' "api" or "uwi". When the form first shows, Timer1 starts only under flgShowActivateProFrm, and
' its first tick stops the timer and opens the license window as an MDI child.
Partial Public Class MDIForm1
    Inherits System.Windows.Forms.Form

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' About takes no action of its own; whatever ShowSplashForm displays is what About
        ' displays, so a change to that routine changes both.
        ShowSplashForm()
    End Sub

    Private Sub ArrangeLASFilesImproveLASToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeLASFilesImproveLASToolStripMenuItem.Click
        ShowArrangeLasHeader()
    End Sub

    ''' <summary>
    ''' Certify shares ShowCertifyForm with ToolStripButton5, so the menu and the toolbar cannot
    ''' drift apart.
    ''' </summary>
    Private Sub CertifyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CertifyToolStripMenuItem.Click
        ShowCertifyForm()
    End Sub

    Private Sub ChangeACharInFileNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeACharInFileNameToolStripMenuItem.Click
        ShowReplaceCharinFileNames()
    End Sub

    Private Sub ChangeCurveMnemonicsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCurveMnemonicsToolStripMenuItem.Click
        ShowChangeCurveMnem()
    End Sub

    Private Sub ChangeFileExtensionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeFileExtensionsToolStripMenuItem.Click
        ShowChangeExtensionForm()
    End Sub

    Private Sub ChangeLAS30DelimiterDLMTABSPACECOMMAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeLAS30DelimiterDLMTABSPACECOMMAToolStripMenuItem.Click
        ShowChangeLAS3_DLM_Form()
    End Sub

    Private Sub ChangeTheNullValueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeTheNullValueToolStripMenuItem.Click
        ShowChangeNullValue()
    End Sub

    ''' <summary>
    ''' Unlike its neighbours, this handler calls CollectLasHeaderData directly rather than a Show
    ''' routine, so that method runs straight from the menu click with no form in between.
    ''' </summary>
    Private Sub CollectLASHeaderDataIntoCvsFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollectLASHeaderDataIntoCvsFileToolStripMenuItem.Click
        CollectLasHeaderData()
    End Sub

    Private Sub CollectMnemonicsFromLASFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollectMnemonicsFromLASFilesToolStripMenuItem.Click
        ShowCollectCrvMnmForm()
    End Sub

    Private Sub CollectRmfDataFromLASFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollectRmfDataFromLASFilesToolStripMenuItem.Click
        ShowCollectRmfData()
    End Sub

    Private Sub ConvertCGMImageToTIFFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertCGMImageToTIFFToolStripMenuItem.Click
        ShowConvertImageFileFormats()
    End Sub

    Private Sub ConvertCoreDateInMSExcelToLAS20ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertCoreDateInMSExcelToLAS20ToolStripMenuItem.Click
        ShowCoreXlsToLas()
    End Sub

    Private Sub ConvertDosToUnixFormatToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertDosToUnixFormatToolStripMenuItem.Click
        ShowDosToUnix()
    End Sub

    Private Sub ConvertMSExcelToLAS20DoesNotHandleDateTimeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertMSExcelToLAS20DoesNotHandleDateTimeToolStripMenuItem.Click
        ShowMsExcelToLas()
    End Sub

    Private Sub ConvertPasonCsvTimeBasedFilesToLAS20LAS30ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertPasonCsvTimeBasedFilesToLAS20LAS30ToolStripMenuItem.Click
        ShowCsvTime2LAS()
    End Sub

    Private Sub ConvertTextToLAS20FilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertTextToLAS20FilesToolStripMenuItem.Click
        ShowAsciiToLas()
    End Sub

    Private Sub ConvertUnixLineEndingsToPCWindowsEndingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertUnixLineEndingsToPCWindowsEndingsToolStripMenuItem.Click
        ShowUnixToDos()
    End Sub

    Private Sub ConvertWeatherfordPbmgzFilesToTifToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertWeatherfordPbmgzFilesToTifToolStripMenuItem.Click
        ShowPbmgzToTif()
    End Sub

    Private Sub CopyPasteAValueInLASToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyPasteAValueInLASToolStripMenuItem.Click
        ShowModifyLasHeader()
    End Sub

    Private Sub ExtractADepthIntervalFromLASFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtractADepthIntervalFromLASFileToolStripMenuItem.Click
        ShowExtractLasInterval()
    End Sub

    Private Sub ExtractCurvesFromAnLASFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtractCurvesFromAnLASFileToolStripMenuItem.Click
        ShowExtractCurvesMultipleFiles()
    End Sub

    Private Sub FilterLASFilesByTypewrapUnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterLASFilesByTypewrapUnToolStripMenuItem.Click
        ShowFilterLASForm()
    End Sub

    Private Sub GenBigFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenBigFileToolStripMenuItem.Click
        ShowGenBigFile()
    End Sub

    Private Sub IndexCurveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndexCurveToolStripMenuItem.Click
        ShowChangeIndexCurve()
    End Sub

    Private Sub LASViewerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LASViewerToolStripMenuItem.Click
        ShowLasViewer()
    End Sub

    ''' <summary>
    ''' The faulty-files list is opened here, separate from the routine run that can add entries to
    ''' it.
    ''' </summary>
    Private Sub ListOfFaultyFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfFaultyFilesToolStripMenuItem.Click
        ShowFaultyFiles()
    End Sub

    Private Sub LogAnalysisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogAnalysisToolStripMenuItem.Click
        ShowMathForm()
    End Sub

    ''' <summary>
    ''' Open and ToolStripButton2 both call ShowSelectFilesForm; any change in how file selection
    ''' opens applies to both entry points.
    ''' </summary>
    Private Sub MOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MOpen.Click
        ShowSelectFilesForm()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ShowSelectFilesForm()
    End Sub

    Private Sub MergeLASFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MergeLASFilesToolStripMenuItem.Click
        ShowMergeLasfrm()
    End Sub

    Private Sub ProgramOptionsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramOptionsToolStripMenuItem1.Click
        ShowOptions()
    End Sub

    Private Sub RemoveCurvesFromAnLASFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveCurvesFromAnLASFileToolStripMenuItem.Click
        ShowDeleteCurvesFromLas()
    End Sub

    Private Sub RenameLASFilesToUWIAPIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenameLASFilesToUWIAPIToolStripMenuItem.Click
        ShowRenameToUwiApi()
    End Sub

    Private Sub ResampleLAS30FilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResampleLAS30FilesToolStripMenuItem.Click
        ShowDownSampleLas3()
    End Sub

    Private Sub SearchLibraryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchLibraryToolStripMenuItem.Click
        ShowDbViewer()
    End Sub

    ''' <summary>
    ''' Adding data to the library is reached through ShowPassword, not a library routine, so this
    ''' menu item always passes through the password step first.
    ''' </summary>
    Private Sub AddDataToLibraryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddDataToLibraryToolStripMenuItem.Click
        ShowPassword()
    End Sub

    ''' <summary>
    ''' The handler passes no line count; any split size lives entirely in ShowSplitFiles.
    ''' </summary>
    Private Sub SplitFileInto100000LineFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplitFileInto100000LineFilesToolStripMenuItem.Click
        ShowSplitFiles()
    End Sub

    Private Sub SumCurveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SumCurveToolStripMenuItem.Click
        ShowSumCurve()
    End Sub

    Private Sub UnzipFilesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnzipFilesToolStripMenuItem1.Click
        ShowUnzipFiles()
    End Sub

    Private Sub VeviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VeviewToolStripMenuItem.Click
        ShowOverviewForm()
    End Sub

    Private Sub csvToSpaceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csvToSpaceToolStripMenuItem.Click
        Show_CSV_to_Space()
    End Sub

    ''' <summary>
    ''' ToolStripButton1 ends the program through CloseProgram instead of Me.Close, so any shutdown
    ''' steps in that routine run when this button is used.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        CloseProgram()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ShowWellListForm1()
    End Sub

    ''' <summary>
    ''' Save As and ToolStripButton3 both go to ShowWellListForm1, so saving from the menu and from
    ''' the toolbar takes the same path.
    ''' </summary>
    Private Sub MFileSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MFileSaveAs.Click
        ShowWellListForm1()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ShowCertifyForm()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ShowOperationsLogForm()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The toolbar button re-enters the menu handler with its own sender and e, so any use of
        ' sender inside MToolsRoutine_Click sees the toolbar button rather than a menu item.
        MToolsRoutine_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The code names no video; the program's web page, as the About text names it, is opened.
    ''' </summary>
    Private Sub OverviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverviewToolStripMenuItem.Click, DemonstrationToolStripMenuItem.Click
        ' One handler serves both the Overview and Demonstration items through its Handles list.
        ' Process.Start with a web address opens it in the shell's default browser, and an
        ' exception is raised if no handler for the address is available.
        Process.Start("http://bradero.example/")
    End Sub

    Private Sub UxWellIdButton_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UxWellIdButton.SelectedIndexChanged
        ' CStr of a missing selection gives Nothing, and Nothing compares equal to an empty
        ' string, not to "API". Under the default binary comparison the match is exact: "API"
        ' gives "api", while "UWI", "api" in lower case or no selection all give "uwi".
        If CStr(UxWellIdButton.SelectedItem) = "API" Then
            ' wellId holds lower-case tokens, not the text shown in the selector, so code reading
            ' it must compare against "api" and "uwi".
            wellId = "api"
        Else
            wellId = "uwi"
        End If
    End Sub

    ''' <summary>
    ''' With the activate-pro preference set, the free trial window shows a few seconds after start.
    ''' </summary>
    Private Sub MDIForm1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown is raised once, the first time the form is displayed, so the timer starts at most
        ' once per run. The delay before the trial window appears is Timer1's Interval. With the
        ' flag off, the timer never runs and the window never opens from here.
        If flgShowActivateProFrm Then Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is stopped before anything else so the tick runs once; without this, a new
        ' license window would open at every interval.
        Timer1.Stop()
        ' A new frmLicenseInfo1 is created on each tick rather than reusing an instance, which is
        ' enough because the tick fires only once.
        Dim trialfrm As New frmLicenseInfo1
        ' Setting MdiParent keeps the license window inside the main window. This requires
        ' MDIForm1 to be an MDI container; otherwise the assignment throws an ArgumentException.
        trialfrm.MdiParent = Me
        ' Show is non-modal, so the main window stays usable while the license window is open.
        trialfrm.Show()
    End Sub

End Class
