Partial Class MDIForm1
    Inherits System.Windows.Forms.Form

    Friend WithEvents SumCurveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VideoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OverviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DemonstrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitFileInto100000LineFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResampleLAS30FilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeTheNullValueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenBigFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConvertionToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConvertTextToLAS20FilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConvertPasonCsvTimeBasedFilesToLAS20LAS30ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConvertMSExcelToLAS20DoesNotHandleDateTimeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConvertCoreDateInMSExcelToLAS20ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents csvToSpaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConvertUnixLineEndingsToPCWindowsEndingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeLAS30DelimiterDLMTABSPACECOMMAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollectLASHeaderDataIntoCvsFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexCurveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
