Partial Class MDIForm1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIForm1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MFileSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.MFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mView = New System.Windows.Forms.ToolStripMenuItem()
        Me.MViewWellList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfFaultyFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewProcessLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramOptionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LASViewerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mTest = New System.Windows.Forms.ToolStripMenuItem()
        Me.MToolsRoutine = New System.Windows.Forms.ToolStripMenuItem()
        Me.CertifyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibraryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchLibraryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddDataToLibraryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurvesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeCurveMnemonicsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtractCurvesFromAnLASFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveCurvesFromAnLASFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertionToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertTextToLAS20FilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertPasonCsvTimeBasedFilesToLAS20LAS30ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertMSExcelToLAS20DoesNotHandleDateTimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertCoreDateInMSExcelToLAS20ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.csvToSpaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertUnixLineEndingsToPCWindowsEndingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexCurveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResampleLAS30FilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtractADepthIntervalFromLASFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MergeLASFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogAnalysisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SumCurveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollectLASHeaderDataIntoCvsFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OtherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnzipFilesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeFileExtensionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenameLASFilesToUWIAPIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeACharInFileNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollectMnemonicsFromLASFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollectRmfDataFromLASFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertWeatherfordPbmgzFilesToTifToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterLASFilesByTypewrapUnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyPasteAValueInLASToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeTheNullValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeLAS30DelimiterDLMTABSPACECOMMAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrangeLASFilesImproveLASToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertCGMImageToTIFFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertDosToUnixFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitFileInto100000LineFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenBigFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VideoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OverviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DemonstrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VeviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.uxProLabel = New System.Windows.Forms.Label()
        Me.UxWellIdButton = New System.Windows.Forms.ComboBox()
        Me.MainMenu1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mFile, Me.mView, Me.mTest, Me.CustomToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MainMenu1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1187, 28)
        Me.MainMenu1.TabIndex = 1
        '
        'mFile
        '
        Me.mFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MOpen, Me.MFileSaveAs, Me.MFileExit})
        Me.mFile.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mFile.Name = "mFile"
        Me.mFile.Size = New System.Drawing.Size(44, 24)
        Me.mFile.Text = "File"
        '
        'MOpen
        '
        Me.MOpen.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MOpen.Name = "MOpen"
        Me.MOpen.Size = New System.Drawing.Size(157, 26)
        Me.MOpen.Text = "Select Files"
        '
        'MFileSaveAs
        '
        Me.MFileSaveAs.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MFileSaveAs.Name = "MFileSaveAs"
        Me.MFileSaveAs.Size = New System.Drawing.Size(157, 26)
        Me.MFileSaveAs.Text = "Save As"
        '
        'MFileExit
        '
        Me.MFileExit.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MFileExit.Name = "MFileExit"
        Me.MFileExit.Size = New System.Drawing.Size(157, 26)
        Me.MFileExit.Text = "Exit"
        '
        'mView
        '
        Me.mView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MViewWellList, Me.ListOfFaultyFilesToolStripMenuItem, Me.ViewProcessLogToolStripMenuItem, Me.ProgramOptionsToolStripMenuItem1, Me.LASViewerToolStripMenuItem})
        Me.mView.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mView.Name = "mView"
        Me.mView.Size = New System.Drawing.Size(53, 24)
        Me.mView.Text = "View"
        '
        'MViewWellList
        '
        Me.MViewWellList.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MViewWellList.Name = "MViewWellList"
        Me.MViewWellList.Size = New System.Drawing.Size(243, 26)
        Me.MViewWellList.Text = "List of &active/input files"
        Me.MViewWellList.ToolTipText = "List of files to be processed"
        '
        'ListOfFaultyFilesToolStripMenuItem
        '
        Me.ListOfFaultyFilesToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListOfFaultyFilesToolStripMenuItem.Name = "ListOfFaultyFilesToolStripMenuItem"
        Me.ListOfFaultyFilesToolStripMenuItem.Size = New System.Drawing.Size(243, 26)
        Me.ListOfFaultyFilesToolStripMenuItem.Text = "List of &faulty files"
        '
        'ViewProcessLogToolStripMenuItem
        '
        Me.ViewProcessLogToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewProcessLogToolStripMenuItem.Name = "ViewProcessLogToolStripMenuItem"
        Me.ViewProcessLogToolStripMenuItem.Size = New System.Drawing.Size(243, 26)
        Me.ViewProcessLogToolStripMenuItem.Text = "&Events log"
        Me.ViewProcessLogToolStripMenuItem.ToolTipText = "Events log: See what operations took place and what problems were encountered."
        '
        'ProgramOptionsToolStripMenuItem1
        '
        Me.ProgramOptionsToolStripMenuItem1.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgramOptionsToolStripMenuItem1.Name = "ProgramOptionsToolStripMenuItem1"
        Me.ProgramOptionsToolStripMenuItem1.Size = New System.Drawing.Size(243, 26)
        Me.ProgramOptionsToolStripMenuItem1.Text = "Preferences"
        '
        'LASViewerToolStripMenuItem
        '
        Me.LASViewerToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LASViewerToolStripMenuItem.Name = "LASViewerToolStripMenuItem"
        Me.LASViewerToolStripMenuItem.Size = New System.Drawing.Size(243, 26)
        Me.LASViewerToolStripMenuItem.Text = "Text viewer for LAS files"
        '
        'mTest
        '
        Me.mTest.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MToolsRoutine, Me.CertifyToolStripMenuItem, Me.LibraryToolStripMenuItem})
        Me.mTest.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mTest.Name = "mTest"
        Me.mTest.Size = New System.Drawing.Size(84, 24)
        Me.mTest.Text = "Processes"
        '
        'MToolsRoutine
        '
        Me.MToolsRoutine.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MToolsRoutine.Name = "MToolsRoutine"
        Me.MToolsRoutine.Size = New System.Drawing.Size(318, 26)
        Me.MToolsRoutine.Text = "&Routine LAS processes"
        Me.MToolsRoutine.ToolTipText = "Frequently used processes"
        '
        'CertifyToolStripMenuItem
        '
        Me.CertifyToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CertifyToolStripMenuItem.Name = "CertifyToolStripMenuItem"
        Me.CertifyToolStripMenuItem.Size = New System.Drawing.Size(318, 26)
        Me.CertifyToolStripMenuItem.Text = "&Certify (Check LAS files for errors)"
        '
        'LibraryToolStripMenuItem
        '
        Me.LibraryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SearchLibraryToolStripMenuItem, Me.AddDataToLibraryToolStripMenuItem})
        Me.LibraryToolStripMenuItem.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.LibraryToolStripMenuItem.Name = "LibraryToolStripMenuItem"
        Me.LibraryToolStripMenuItem.Size = New System.Drawing.Size(318, 26)
        Me.LibraryToolStripMenuItem.Text = "Well data library/Archives"
        '
        'SearchLibraryToolStripMenuItem
        '
        Me.SearchLibraryToolStripMenuItem.Name = "SearchLibraryToolStripMenuItem"
        Me.SearchLibraryToolStripMenuItem.Size = New System.Drawing.Size(246, 26)
        Me.SearchLibraryToolStripMenuItem.Text = "Search a Library"
        '
        'AddDataToLibraryToolStripMenuItem
        '
        Me.AddDataToLibraryToolStripMenuItem.Name = "AddDataToLibraryToolStripMenuItem"
        Me.AddDataToLibraryToolStripMenuItem.Size = New System.Drawing.Size(246, 26)
        Me.AddDataToLibraryToolStripMenuItem.Text = "Create/append a library "
        '
        'CustomToolsToolStripMenuItem
        '
        Me.CustomToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CurvesToolStripMenuItem, Me.ConvertionToolsToolStripMenuItem, Me.IndexCurveToolStripMenuItem, Me.ResampleLAS30FilesToolStripMenuItem, Me.ExtractADepthIntervalFromLASFileToolStripMenuItem, Me.MergeLASFilesToolStripMenuItem, Me.LogAnalysisToolStripMenuItem, Me.SumCurveToolStripMenuItem, Me.CollectLASHeaderDataIntoCvsFileToolStripMenuItem, Me.OtherToolStripMenuItem})
        Me.CustomToolsToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CustomToolsToolStripMenuItem.Name = "CustomToolsToolStripMenuItem"
        Me.CustomToolsToolStripMenuItem.Size = New System.Drawing.Size(95, 24)
        Me.CustomToolsToolStripMenuItem.Text = "More Tools"
        '
        'CurvesToolStripMenuItem
        '
        Me.CurvesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeCurveMnemonicsToolStripMenuItem, Me.ExtractCurvesFromAnLASFileToolStripMenuItem, Me.RemoveCurvesFromAnLASFileToolStripMenuItem})
        Me.CurvesToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurvesToolStripMenuItem.Name = "CurvesToolStripMenuItem"
        Me.CurvesToolStripMenuItem.Size = New System.Drawing.Size(360, 26)
        Me.CurvesToolStripMenuItem.Text = "Curve Tools (Change, Extract, Remove) "
        '
        'ChangeCurveMnemonicsToolStripMenuItem
        '
        Me.ChangeCurveMnemonicsToolStripMenuItem.Name = "ChangeCurveMnemonicsToolStripMenuItem"
        Me.ChangeCurveMnemonicsToolStripMenuItem.Size = New System.Drawing.Size(374, 26)
        Me.ChangeCurveMnemonicsToolStripMenuItem.Text = "Change curve mnemonics"
        '
        'ExtractCurvesFromAnLASFileToolStripMenuItem
        '
        Me.ExtractCurvesFromAnLASFileToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtractCurvesFromAnLASFileToolStripMenuItem.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ExtractCurvesFromAnLASFileToolStripMenuItem.Name = "ExtractCurvesFromAnLASFileToolStripMenuItem"
        Me.ExtractCurvesFromAnLASFileToolStripMenuItem.Size = New System.Drawing.Size(374, 26)
        Me.ExtractCurvesFromAnLASFileToolStripMenuItem.Text = "Extract curves from LAS files and set their order"
        '
        'RemoveCurvesFromAnLASFileToolStripMenuItem
        '
        Me.RemoveCurvesFromAnLASFileToolStripMenuItem.Name = "RemoveCurvesFromAnLASFileToolStripMenuItem"
        Me.RemoveCurvesFromAnLASFileToolStripMenuItem.Size = New System.Drawing.Size(374, 26)
        Me.RemoveCurvesFromAnLASFileToolStripMenuItem.Text = "Remove curves from LAS files"
        '
        'ConvertionToolsToolStripMenuItem
        '
        Me.ConvertionToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConvertTextToLAS20FilesToolStripMenuItem, Me.ConvertPasonCsvTimeBasedFilesToLAS20LAS30ToolStripMenuItem, Me.ConvertMSExcelToLAS20DoesNotHandleDateTimeToolStripMenuItem, Me.ConvertCoreDateInMSExcelToLAS20ToolStripMenuItem, Me.csvToSpaceToolStripMenuItem, Me.ConvertUnixLineEndingsToPCWindowsEndingsToolStripMenuItem})
        Me.ConvertionToolsToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.150944!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConvertionToolsToolStripMenuItem.Name = "ConvertionToolsToolStripMenuItem"
        Me.ConvertionToolsToolStripMenuItem.Size = New System.Drawing.Size(360, 26)
        Me.ConvertionToolsToolStripMenuItem.Text = "Conversion Tools ..."
        '
        'ConvertTextToLAS20FilesToolStripMenuItem
        '
        Me.ConvertTextToLAS20FilesToolStripMenuItem.Name = "ConvertTextToLAS20FilesToolStripMenuItem"
        Me.ConvertTextToLAS20FilesToolStripMenuItem.Size = New System.Drawing.Size(495, 26)
        Me.ConvertTextToLAS20FilesToolStripMenuItem.Text = "Convert ...Text to LAS 2.0 files"
        '
        'ConvertPasonCsvTimeBasedFilesToLAS20LAS30ToolStripMenuItem
        '
        Me.ConvertPasonCsvTimeBasedFilesToLAS20LAS30ToolStripMenuItem.Name = "ConvertPasonCsvTimeBasedFilesToLAS20LAS30ToolStripMenuItem"
        Me.ConvertPasonCsvTimeBasedFilesToLAS20LAS30ToolStripMenuItem.Size = New System.Drawing.Size(495, 26)
        Me.ConvertPasonCsvTimeBasedFilesToLAS20LAS30ToolStripMenuItem.Text = "Convert ...Pason csv time based files to LAS 2.0/LAS 3.0"
        '
        'ConvertMSExcelToLAS20DoesNotHandleDateTimeToolStripMenuItem
        '
        Me.ConvertMSExcelToLAS20DoesNotHandleDateTimeToolStripMenuItem.Name = "ConvertMSExcelToLAS20DoesNotHandleDateTimeToolStripMenuItem"
        Me.ConvertMSExcelToLAS20DoesNotHandleDateTimeToolStripMenuItem.Size = New System.Drawing.Size(495, 26)
        Me.ConvertMSExcelToLAS20DoesNotHandleDateTimeToolStripMenuItem.Text = "Convert ...MS Excel to LAS 2.0 (Does not handle Date/Time)"
        '
        'ConvertCoreDateInMSExcelToLAS20ToolStripMenuItem
        '
        Me.ConvertCoreDateInMSExcelToLAS20ToolStripMenuItem.Name = "ConvertCoreDateInMSExcelToLAS20ToolStripMenuItem"
        Me.ConvertCoreDateInMSExcelToLAS20ToolStripMenuItem.Size = New System.Drawing.Size(495, 26)
        Me.ConvertCoreDateInMSExcelToLAS20ToolStripMenuItem.Text = "Convert ...Core data in MS Excel to LAS 2.0"
        '
        'csvToSpaceToolStripMenuItem
        '
        Me.csvToSpaceToolStripMenuItem.Name = "csvToSpaceToolStripMenuItem"
        Me.csvToSpaceToolStripMenuItem.Size = New System.Drawing.Size(495, 26)
        Me.csvToSpaceToolStripMenuItem.Text = "Convert ...csv to space delimited files"
        '
        'ConvertUnixLineEndingsToPCWindowsEndingsToolStripMenuItem
        '
        Me.ConvertUnixLineEndingsToPCWindowsEndingsToolStripMenuItem.Name = "ConvertUnixLineEndingsToPCWindowsEndingsToolStripMenuItem"
        Me.ConvertUnixLineEndingsToPCWindowsEndingsToolStripMenuItem.Size = New System.Drawing.Size(495, 26)
        Me.ConvertUnixLineEndingsToPCWindowsEndingsToolStripMenuItem.Text = "Convert ... Unix line endings to PC/Windows line endings"
        '
        'IndexCurveToolStripMenuItem
        '
        Me.IndexCurveToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndexCurveToolStripMenuItem.Name = "IndexCurveToolStripMenuItem"
        Me.IndexCurveToolStripMenuItem.Size = New System.Drawing.Size(360, 26)
        Me.IndexCurveToolStripMenuItem.Text = "Index curve...Change or Add"
        '
        'ResampleLAS30FilesToolStripMenuItem
        '
        Me.ResampleLAS30FilesToolStripMenuItem.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ResampleLAS30FilesToolStripMenuItem.Name = "ResampleLAS30FilesToolStripMenuItem"
        Me.ResampleLAS30FilesToolStripMenuItem.Size = New System.Drawing.Size(360, 26)
        Me.ResampleLAS30FilesToolStripMenuItem.Text = "Downsample LAS 3.0 files"
        '
        'ExtractADepthIntervalFromLASFileToolStripMenuItem
        '
        Me.ExtractADepthIntervalFromLASFileToolStripMenuItem.ForeColor = System.Drawing.Color.Gray
        Me.ExtractADepthIntervalFromLASFileToolStripMenuItem.Name = "ExtractADepthIntervalFromLASFileToolStripMenuItem"
        Me.ExtractADepthIntervalFromLASFileToolStripMenuItem.Size = New System.Drawing.Size(360, 26)
        Me.ExtractADepthIntervalFromLASFileToolStripMenuItem.Text = "Extract ... Depth interval from an LAS file"
        '
        'MergeLASFilesToolStripMenuItem
        '
        Me.MergeLASFilesToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MergeLASFilesToolStripMenuItem.Name = "MergeLASFilesToolStripMenuItem"
        Me.MergeLASFilesToolStripMenuItem.Size = New System.Drawing.Size(360, 26)
        Me.MergeLASFilesToolStripMenuItem.Text = "Merge LAS 2.0 Files"
        '
        'LogAnalysisToolStripMenuItem
        '
        Me.LogAnalysisToolStripMenuItem.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LogAnalysisToolStripMenuItem.Name = "LogAnalysisToolStripMenuItem"
        Me.LogAnalysisToolStripMenuItem.Size = New System.Drawing.Size(360, 26)
        Me.LogAnalysisToolStripMenuItem.Text = "Math for LAS Files "
        '
        'SumCurveToolStripMenuItem
        '
        Me.SumCurveToolStripMenuItem.ForeColor = System.Drawing.SystemColors.GrayText
        Me.SumCurveToolStripMenuItem.Name = "SumCurveToolStripMenuItem"
        Me.SumCurveToolStripMenuItem.Size = New System.Drawing.Size(360, 26)
        Me.SumCurveToolStripMenuItem.Text = "Sum curves"
        '
        'CollectLASHeaderDataIntoCvsFileToolStripMenuItem
        '
        Me.CollectLASHeaderDataIntoCvsFileToolStripMenuItem.Name = "CollectLASHeaderDataIntoCvsFileToolStripMenuItem"
        Me.CollectLASHeaderDataIntoCvsFileToolStripMenuItem.Size = New System.Drawing.Size(360, 26)
        Me.CollectLASHeaderDataIntoCvsFileToolStripMenuItem.Text = "Collect LAS header data into .csv file"
        '
        'OtherToolStripMenuItem
        '
        Me.OtherToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UnzipFilesToolStripMenuItem1, Me.ChangeFileExtensionsToolStripMenuItem, Me.RenameLASFilesToUWIAPIToolStripMenuItem, Me.ChangeACharInFileNameToolStripMenuItem, Me.CollectMnemonicsFromLASFilesToolStripMenuItem, Me.CollectRmfDataFromLASFilesToolStripMenuItem, Me.ConvertWeatherfordPbmgzFilesToTifToolStripMenuItem, Me.FilterLASFilesByTypewrapUnToolStripMenuItem, Me.CopyPasteAValueInLASToolStripMenuItem, Me.ChangeTheNullValueToolStripMenuItem, Me.ChangeLAS30DelimiterDLMTABSPACECOMMAToolStripMenuItem, Me.ArrangeLASFilesImproveLASToolStripMenuItem, Me.ConvertCGMImageToTIFFToolStripMenuItem, Me.ConvertDosToUnixFormatToolStripMenuItem, Me.SplitFileInto100000LineFilesToolStripMenuItem, Me.GenBigFileToolStripMenuItem})
        Me.OtherToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OtherToolStripMenuItem.Name = "OtherToolStripMenuItem"
        Me.OtherToolStripMenuItem.Size = New System.Drawing.Size(360, 26)
        Me.OtherToolStripMenuItem.Text = "Other"
        Me.OtherToolStripMenuItem.Visible = False
        '
        'UnzipFilesToolStripMenuItem1
        '
        Me.UnzipFilesToolStripMenuItem1.Name = "UnzipFilesToolStripMenuItem1"
        Me.UnzipFilesToolStripMenuItem1.Size = New System.Drawing.Size(506, 26)
        Me.UnzipFilesToolStripMenuItem1.Text = "Unzip files"
        '
        'ChangeFileExtensionsToolStripMenuItem
        '
        Me.ChangeFileExtensionsToolStripMenuItem.Name = "ChangeFileExtensionsToolStripMenuItem"
        Me.ChangeFileExtensionsToolStripMenuItem.Size = New System.Drawing.Size(506, 26)
        Me.ChangeFileExtensionsToolStripMenuItem.Text = "Change file extensions"
        '
        'RenameLASFilesToUWIAPIToolStripMenuItem
        '
        Me.RenameLASFilesToUWIAPIToolStripMenuItem.Name = "RenameLASFilesToUWIAPIToolStripMenuItem"
        Me.RenameLASFilesToUWIAPIToolStripMenuItem.Size = New System.Drawing.Size(506, 26)
        Me.RenameLASFilesToUWIAPIToolStripMenuItem.Text = "Rename LAS files to UWI/API"
        '
        'ChangeACharInFileNameToolStripMenuItem
        '
        Me.ChangeACharInFileNameToolStripMenuItem.Name = "ChangeACharInFileNameToolStripMenuItem"
        Me.ChangeACharInFileNameToolStripMenuItem.Size = New System.Drawing.Size(506, 26)
        Me.ChangeACharInFileNameToolStripMenuItem.Text = "Replace a character in the file name"
        Me.ChangeACharInFileNameToolStripMenuItem.Visible = False
        '
        'CollectMnemonicsFromLASFilesToolStripMenuItem
        '
        Me.CollectMnemonicsFromLASFilesToolStripMenuItem.Name = "CollectMnemonicsFromLASFilesToolStripMenuItem"
        Me.CollectMnemonicsFromLASFilesToolStripMenuItem.Size = New System.Drawing.Size(506, 26)
        Me.CollectMnemonicsFromLASFilesToolStripMenuItem.Text = "Collect mnemonics from LAS files"
        '
        'CollectRmfDataFromLASFilesToolStripMenuItem
        '
        Me.CollectRmfDataFromLASFilesToolStripMenuItem.Name = "CollectRmfDataFromLASFilesToolStripMenuItem"
        Me.CollectRmfDataFromLASFilesToolStripMenuItem.Size = New System.Drawing.Size(506, 26)
        Me.CollectRmfDataFromLASFilesToolStripMenuItem.Text = "Collect Rm and Rmf data from LAS files"
        '
        'ConvertWeatherfordPbmgzFilesToTifToolStripMenuItem
        '
        Me.ConvertWeatherfordPbmgzFilesToTifToolStripMenuItem.Enabled = False
        Me.ConvertWeatherfordPbmgzFilesToTifToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConvertWeatherfordPbmgzFilesToTifToolStripMenuItem.Name = "ConvertWeatherfordPbmgzFilesToTifToolStripMenuItem"
        Me.ConvertWeatherfordPbmgzFilesToTifToolStripMenuItem.Size = New System.Drawing.Size(506, 26)
        Me.ConvertWeatherfordPbmgzFilesToTifToolStripMenuItem.Text = "Convert Weatherford pbmgz files to tif"
        Me.ConvertWeatherfordPbmgzFilesToTifToolStripMenuItem.Visible = False
        '
        'FilterLASFilesByTypewrapUnToolStripMenuItem
        '
        Me.FilterLASFilesByTypewrapUnToolStripMenuItem.Name = "FilterLASFilesByTypewrapUnToolStripMenuItem"
        Me.FilterLASFilesByTypewrapUnToolStripMenuItem.Size = New System.Drawing.Size(506, 26)
        Me.FilterLASFilesByTypewrapUnToolStripMenuItem.Text = "Filter LAS files by type (Unix, wrap, unwrap, vers 3.0, 2.0, 1.2)"
        '
        'CopyPasteAValueInLASToolStripMenuItem
        '
        Me.CopyPasteAValueInLASToolStripMenuItem.Name = "CopyPasteAValueInLASToolStripMenuItem"
        Me.CopyPasteAValueInLASToolStripMenuItem.Size = New System.Drawing.Size(506, 26)
        Me.CopyPasteAValueInLASToolStripMenuItem.Text = "Modify LAS heading information"
        '
        'ChangeTheNullValueToolStripMenuItem
        '
        Me.ChangeTheNullValueToolStripMenuItem.Name = "ChangeTheNullValueToolStripMenuItem"
        Me.ChangeTheNullValueToolStripMenuItem.Size = New System.Drawing.Size(506, 26)
        Me.ChangeTheNullValueToolStripMenuItem.Text = "Change the null value in LAS files"
        '
        'ChangeLAS30DelimiterDLMTABSPACECOMMAToolStripMenuItem
        '
        Me.ChangeLAS30DelimiterDLMTABSPACECOMMAToolStripMenuItem.Name = "ChangeLAS30DelimiterDLMTABSPACECOMMAToolStripMenuItem"
        Me.ChangeLAS30DelimiterDLMTABSPACECOMMAToolStripMenuItem.Size = New System.Drawing.Size(506, 26)
        Me.ChangeLAS30DelimiterDLMTABSPACECOMMAToolStripMenuItem.Text = "Change LAS 3.0 delimiter (TAB, SPACE, COMMA)"
        '
        'ArrangeLASFilesImproveLASToolStripMenuItem
        '
        Me.ArrangeLASFilesImproveLASToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArrangeLASFilesImproveLASToolStripMenuItem.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.ArrangeLASFilesImproveLASToolStripMenuItem.Name = "ArrangeLASFilesImproveLASToolStripMenuItem"
        Me.ArrangeLASFilesImproveLASToolStripMenuItem.Size = New System.Drawing.Size(506, 26)
        Me.ArrangeLASFilesImproveLASToolStripMenuItem.Text = "Re-allign colums in  LAS Files "
        '
        'ConvertCGMImageToTIFFToolStripMenuItem
        '
        Me.ConvertCGMImageToTIFFToolStripMenuItem.Enabled = False
        Me.ConvertCGMImageToTIFFToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConvertCGMImageToTIFFToolStripMenuItem.Name = "ConvertCGMImageToTIFFToolStripMenuItem"
        Me.ConvertCGMImageToTIFFToolStripMenuItem.Size = New System.Drawing.Size(506, 26)
        Me.ConvertCGMImageToTIFFToolStripMenuItem.Text = "Convert image file formats"
        Me.ConvertCGMImageToTIFFToolStripMenuItem.Visible = False
        '
        'ConvertDosToUnixFormatToolStripMenuItem
        '
        Me.ConvertDosToUnixFormatToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConvertDosToUnixFormatToolStripMenuItem.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ConvertDosToUnixFormatToolStripMenuItem.Name = "ConvertDosToUnixFormatToolStripMenuItem"
        Me.ConvertDosToUnixFormatToolStripMenuItem.Size = New System.Drawing.Size(506, 26)
        Me.ConvertDosToUnixFormatToolStripMenuItem.Text = "Convert PC/Windows line endings to Unix endings"
        Me.ConvertDosToUnixFormatToolStripMenuItem.Visible = False
        '
        'SplitFileInto100000LineFilesToolStripMenuItem
        '
        Me.SplitFileInto100000LineFilesToolStripMenuItem.Enabled = False
        Me.SplitFileInto100000LineFilesToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitFileInto100000LineFilesToolStripMenuItem.Name = "SplitFileInto100000LineFilesToolStripMenuItem"
        Me.SplitFileInto100000LineFilesToolStripMenuItem.Size = New System.Drawing.Size(506, 26)
        Me.SplitFileInto100000LineFilesToolStripMenuItem.Text = "Split a text file "
        Me.SplitFileInto100000LineFilesToolStripMenuItem.Visible = False
        '
        'GenBigFileToolStripMenuItem
        '
        Me.GenBigFileToolStripMenuItem.Enabled = False
        Me.GenBigFileToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GenBigFileToolStripMenuItem.Name = "GenBigFileToolStripMenuItem"
        Me.GenBigFileToolStripMenuItem.Size = New System.Drawing.Size(506, 26)
        Me.GenBigFileToolStripMenuItem.Text = "Generate a big file"
        Me.GenBigFileToolStripMenuItem.Visible = False
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.VideoToolStripMenuItem, Me.VeviewToolStripMenuItem})
        Me.HelpToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(53, 24)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(159, 26)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'VideoToolStripMenuItem
        '
        Me.VideoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OverviewToolStripMenuItem, Me.DemonstrationToolStripMenuItem})
        Me.VideoToolStripMenuItem.Name = "VideoToolStripMenuItem"
        Me.VideoToolStripMenuItem.Size = New System.Drawing.Size(159, 26)
        Me.VideoToolStripMenuItem.Text = "Videos"
        '
        'OverviewToolStripMenuItem
        '
        Me.OverviewToolStripMenuItem.Name = "OverviewToolStripMenuItem"
        Me.OverviewToolStripMenuItem.Size = New System.Drawing.Size(183, 26)
        Me.OverviewToolStripMenuItem.Text = "Overview"
        '
        'DemonstrationToolStripMenuItem
        '
        Me.DemonstrationToolStripMenuItem.Name = "DemonstrationToolStripMenuItem"
        Me.DemonstrationToolStripMenuItem.Size = New System.Drawing.Size(183, 26)
        Me.DemonstrationToolStripMenuItem.Text = "Demonstration"
        '
        'VeviewToolStripMenuItem
        '
        Me.VeviewToolStripMenuItem.Name = "VeviewToolStripMenuItem"
        Me.VeviewToolStripMenuItem.Size = New System.Drawing.Size(159, 26)
        Me.VeviewToolStripMenuItem.Text = "&Instructions"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripButton2, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 28)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1187, 27)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(30, 24)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Exit program"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(30, 24)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        Me.ToolStripButton3.ToolTipText = "Save files"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(30, 24)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStripButton2.ToolTipText = "Select files to process"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(26, 24)
        Me.ToolStripButton4.Text = "ToolStripButton4"
        Me.ToolStripButton4.ToolTipText = "Routine Operations"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(30, 24)
        Me.ToolStripButton5.Text = "ToolStripButton5"
        Me.ToolStripButton5.ToolTipText = "Run Certify"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton6.Text = "ToolStripButton6"
        '
        'Timer1
        '
        Me.Timer1.Interval = 6000
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(413, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(315, 18)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "The well identifier is located on the header line: "
        '
        'uxProLabel
        '
        Me.uxProLabel.AutoSize = True
        Me.uxProLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxProLabel.ForeColor = System.Drawing.Color.Blue
        Me.uxProLabel.Location = New System.Drawing.Point(883, 4)
        Me.uxProLabel.Name = "uxProLabel"
        Me.uxProLabel.Size = New System.Drawing.Size(184, 20)
        Me.uxProLabel.TabIndex = 0
        Me.uxProLabel.Text = "BradeRo Pro version"
        Me.uxProLabel.Visible = False
        '
        'UxWellIdButton
        '
        Me.UxWellIdButton.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UxWellIdButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UxWellIdButton.FormattingEnabled = True
        Me.UxWellIdButton.Location = New System.Drawing.Point(724, 3)
        Me.UxWellIdButton.Name = "UxWellIdButton"
        Me.UxWellIdButton.Size = New System.Drawing.Size(121, 26)
        Me.UxWellIdButton.TabIndex = 10
        '
        'MDIForm1
        '
        Me.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ClientSize = New System.Drawing.Size(1187, 645)
        Me.Controls.Add(Me.UxWellIdButton)
        Me.Controls.Add(Me.uxProLabel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Location = New System.Drawing.Point(11, 52)
        Me.Name = "MDIForm1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "e"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
