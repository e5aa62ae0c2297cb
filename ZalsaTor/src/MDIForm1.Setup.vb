' Declares the main MDI form's menu items, public option flags and private helper objects, with
' its constructor and Dispose. Construction runs the base form constructor, then
' InitializeComponent. Disposal releases the components container only when Disposing is True,
' then always passes on to the base form.
Imports System.Data.Odbc
Imports System.Math
Imports BradeRo.SupportObj
Imports System.Diagnostics
Partial Public Class MDIForm1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public WithEvents MOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MFileSaveAs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MViewWellList As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mView As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MToolsRoutine As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mTest As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip

    ''' <summary>
    ''' Public option flags with their starting values: Freebee and forOther start True, every other
    ''' flag starts False.
    ''' </summary>
    Public forCwls As Boolean = False
    Public Freebee As Boolean = True
    Public forArchive As Boolean = False
    Public forPro As Boolean = False
    Public limitListCount As Boolean = False
    Public forOther As Boolean = True
    Public flgReduceTemp As Boolean = False
    Public flgShowFaultyFiles As Boolean = False
    Public flgClearFaulty As Boolean = False
    Public CancelPro As Boolean = False
    Public HaveCreatedHeader As Boolean = False
    Public CreateHeaderWarning As Boolean = False

    Private nWellList As New WellList
    Private FolderBrowserDialog1 As New FolderBrowserDialog
    Private Timerfrm As New frmTimer
    Dim saved As Boolean = False
    Public selectedpath2 As String = "C:"
    Dim WshShell As New IWshRuntimeLibrary.WshShellClass
    Private ExtractCurvesfrm As New frmExtractCurves
    Private isActivated As Boolean = False
    Private qqq As Boolean = False

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base form is built before InitializeComponent sets up the controls on it.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            ' A Static local keeps its value between calls, so it turns True on the first
            ' disposing call and stays True; nothing shown here reads it.
            Static terminateCalled As Boolean
            If Not terminateCalled Then
                terminateCalled = True
            End If
            ' The Nothing check stops a null reference when no components container was created.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs whether Disposing is True or False, after this form's own cleanup.
        MyBase.Dispose(Disposing)
    End Sub
End Class
