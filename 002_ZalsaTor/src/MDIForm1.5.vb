Partial Public Class MDIForm1
    Inherits System.Windows.Forms.Form

    Public Optionfrm As frmOptions
    Public Splicefrm As frmSpliceCurves
    Private Library2frm As frmLibrary2
    Private exiting As Boolean = False

    ''' <summary>
    ''' Reads one line of the open preferences file.
    ''' </summary>
    Private Function GetOptionLine(ByVal fileNumber As Short) As String
        Return LineInput(fileNumber)
    End Function

    ''' <summary>
    ''' The pro items are the menu items that the designer draws grey.
    ''' </summary>
    Private Function ProItems() As ToolStripMenuItem()
        Return New ToolStripMenuItem() {LibraryToolStripMenuItem, ExtractCurvesFromAnLASFileToolStripMenuItem, _
            ResampleLAS30FilesToolStripMenuItem, ExtractADepthIntervalFromLASFileToolStripMenuItem, LogAnalysisToolStripMenuItem, _
            SumCurveToolStripMenuItem, ArrangeLASFilesImproveLASToolStripMenuItem, ConvertDosToUnixFormatToolStripMenuItem}
    End Function

    Public Sub EnableProItems()
        For Each item As ToolStripMenuItem In ProItems()
            item.ForeColor = SystemColors.ControlText
        Next
        uxProLabel.Visible = True
    End Sub

    Public Sub DisableProItems()
        For Each item As ToolStripMenuItem In ProItems()
            item.ForeColor = SystemColors.GrayText
        Next
        uxProLabel.Visible = False
    End Sub

    Public Sub HideForProItems()
        For Each item As ToolStripMenuItem In ProItems()
            item.Visible = False
        Next
    End Sub

    Public Sub UnhideForProItems()
        For Each item As ToolStripMenuItem In ProItems()
            item.Visible = True
        Next
    End Sub

    ''' <summary>
    ''' Ends the program. Unsaved results are warned of first; FormClosing calls this again while
    ''' the program ends, and that call returns at once.
    ''' </summary>
    Public Sub CloseProgram()
        If exiting Then Exit Sub
        If saved = False AndAlso nWellList.GetWellList().Count > 0 Then
            If MessageBox.Show("The processed files have not been saved. Exit anyway?", "Exit", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        End If
        exiting = True
        Application.Exit()
    End Sub

    Public Sub ShowLibraryProcesses1a()
        If Library2frm Is Nothing OrElse Library2frm.IsDisposed Then
            Library2frm = New frmLibrary2
            Library2frm.MdiParent = Me
        End If
        Library2frm.Show()
        Library2frm.BringToFront()
    End Sub

    Public Sub ShowSpliceCurves()
        If Splicefrm Is Nothing OrElse Splicefrm.IsDisposed Then
            Splicefrm = New frmSpliceCurves
            Splicefrm.MdiParent = Me
        End If
        Splicefrm.Show()
        Splicefrm.BringToFront()
    End Sub

End Class
