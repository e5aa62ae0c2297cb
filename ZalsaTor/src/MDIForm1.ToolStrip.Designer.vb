Partial Class MDIForm1
    Inherits System.Windows.Forms.Form

    Friend WithEvents CustomToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewProcessLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents VeviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CertifyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListOfFaultyFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MergeLASFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgramOptionsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OtherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnzipFilesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeFileExtensionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollectMnemonicsFromLASFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollectRmfDataFromLASFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConvertWeatherfordPbmgzFilesToTifToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FilterLASFilesByTypewrapUnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogAnalysisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtractADepthIntervalFromLASFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurvesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtractCurvesFromAnLASFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeCurveMnemonicsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveCurvesFromAnLASFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uxProLabel As System.Windows.Forms.Label
    Friend WithEvents CopyPasteAValueInLASToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenameLASFilesToUWIAPIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrangeLASFilesImproveLASToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConvertCGMImageToTIFFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConvertDosToUnixFormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LASViewerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibraryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchLibraryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddDataToLibraryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeACharInFileNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UxWellIdButton As System.Windows.Forms.ComboBox

End Class
