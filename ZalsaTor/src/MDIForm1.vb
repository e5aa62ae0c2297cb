Imports System.Io
Imports BradeRo.SupportObj
Imports BradeRo.RoutineObj
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.DirectoryServices
Imports System.Data.OleDb
Imports System.Globalization.CultureInfo
Imports Ionic.Zip.ZipFile
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MDIForm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared fields exist once for the type, not once per form, so a value set through one form is
    ''' seen by every other form that reads it. These initializers give only the starting values.
    ''' </summary>
    Public Shared isSqlArchive As Boolean = False
    ''' <summary>
    ''' GetRefNumFromDb and SaveCounterToDb test this flag before isSqlArchive, so when both are
    ''' True the Access branch runs and the SQL Server branch is never reached. When both are False,
    ''' GetRefNumFromDb returns Nothing.
    ''' </summary>
    Public Shared isMsAccessArchive As Boolean = False
    ''' <summary>
    ''' Module1 never uses this on its own: every SQL Server connection there is built from this
    ''' text with sqlpwd appended straight after it, so it must end where the password value is
    ''' meant to start.
    ''' </summary>
    Public Shared sqlServerConStr As String = Nothing
    ''' <summary>
    ''' Passed unchanged to each OleDbConnection in GetRefNumFromDb, SaveCounterToDb and
    ''' AddToAccessDb.
    ''' </summary>
    Public Shared msAccessConStr As String = Nothing
    Public Shared archiveLocation As String = Nothing
    ''' <summary>
    ''' AddRefNumToFileName, AddToAccessDb and AddToSqlServerDb1 take their temp2 path as a
    ''' parameter of the same name, which hides this field inside them.
    ''' </summary>
    Public Shared temp2Location As String = Nothing
    ''' <summary>
    ''' Compared with the exact strings "uwi" and "api". In AddRefNumToFileName, any value other
    ''' than "uwi" makes the id come from GetUwi_KS. In AddToAccessDb, "api" stores w_uwi_ks in the
    ''' w_uwi column.
    ''' </summary>
    Public Shared wellId As String = Nothing
    ''' <summary>
    ''' A Nothing value adds no text to the connection string. GetRefNumFromDb sets this back to
    ''' Nothing after an SQL Server error, so later connections are built from sqlServerConStr alone
    ''' until it is set again.
    ''' </summary>
    Public Shared sqlpwd As String = Nothing
    Public Shared attemptToLicence As Integer = 0
    Public Shared headInfoM As BradeRo.SupportObj.HeadInfo.HeadInfo = Nothing
    Public Shared haveHeadInfo As Boolean = False
    Public Shared flgShowOverviewFrm As Boolean = False
    Public Shared flgShowActivateProFrm As Boolean = False
    ' Forms>============================================
    Private SelectFilesfrm As frmFileOpen
    Private OverViewfrm As frmHelp
    Public SummaryDatafrm As frmHelp
    Private WellListfrm As frmHelp
    Private OperationsLogfrm As frmHelp
    Private Routinefrm As FrmToolsRoutine
    Private ViewTifTagDlisfrm As frmHelp
    Private ViewOcrfrm As frmHelp
    Private ViewDlisFrm As frmHelp
    Private Mathfrm_1 As frmMath_1
    Private ExtractLasIntervalfrm As frmExtractLasInterval
    Private GenBigFilefrm As frmGenBigFile
    Private CreateHeaderfrm As FrmCreateHeader
    Public CreateHeaderFileName As String
    Private Certifyfrm As FrmCertify
    Private FilterLasfrm As frmFilterLAS
    Private ChangeExtensionfrm As frmChangeExtension
    ''' <summary>
    ''' Several tools use the same frmChangeExtension type, but each has its own field, so each tool
    ''' can hold a separate instance without reusing another tool's window.
    ''' </summary>
    Private ChangeLas3_DLMfrm As frmChangeExtension
    Private ChangeIndexCurvefrm As frmChangeIndexCurve
    Private ChangeNullValuefrm As frmChangeNullValue
    Private ReplaceCharInFileNamesfrm As frmChangeExtension
    Private UnzipFilesfrm As frmChangeExtension
    Private UnixToDosfrm As frmChangeExtension
    Private DosToUnixfrm As frmChangeExtension
    Private ArrangeLasHeaderfrm As frmChangeExtension
    Private RemoveUnprintablesfrm As frmChangeExtension
    Private ConvertImageFilefrm As frmChangeExtension
    Private Bin2Textfrm As frmChangeExtension
    Private CollectCrvMnmfrm As frmCollectCrvMnm
    Private CollectHeaderDatafrm As frmCollectHeaderData
    Private Ascii2Lasfrm As frmToolsASCII2LAS
    Private MsExcel2Lasfrm As FrmToolsMsExcel2LAS
    Private Csv2Spacefrm As frmChangeExtension
    Private CsvTime2LASfrm As frmToolsCsvTime2LAS
    Private DbViewerfrm As frmDbViewer
    Private LasViewerfrm As frmLasViewer
    Private PbmgzToTiffrm As frmCollectCrvMnm
    Private DeleteCrvsFrmLasfrm As frmChangeLasCurveMnm
    Private SumCurvefrm As frmSumCurve
    ''' <summary>
    ''' Shares the frmChangeLasCurveMnm type with DeleteCrvsFrmLasfrm and ChangeCurveMnemfrm but is
    ''' a field of its own.
    ''' </summary>
    Private ExtractCurvesMultiFilefrm As frmChangeLasCurveMnm
    Private ExtractQueryfrm As frmHelp
    Private ModifyLasHeaderfrm As frmModifyLasHeader
    Private CoreXlsToLasfrm As frmCoreXlsToLas
    Private DownSampleLas3frm As frmMiberixFilters
    Private Helpfrm As frmHelp
    Private ViewFaultyFileListfrm As frmHelp
    ' Variables==============================================
    Public InputDir As Integer
    Private Splashfrm As SplashScreen1
    Private message As String

    Private ChangeCurveMnemfrm As frmChangeLasCurveMnm
    Private MergeLasfrm As frmMergeLasFiles
    Public activationcode As String
    ' Declare variables.
    Private MyTrialThread As Threading.Thread
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public CommonDialog1Save As SaveFileDialog
End Class
