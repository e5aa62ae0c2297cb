Partial Public Class MDIForm1
    Inherits System.Windows.Forms.Form

    Public Optionfrm As frmOptions
    Public Splicefrm As frmSpliceCurves
    Private Library2frm As frmLibrary2
    Private Passwordfrm As frmPassword
    ''' <summary>
    ''' Once set to True it is never reset, so every later call to CloseProgram returns before the
    ''' unsaved-results check.
    ''' </summary>
    Private exiting As Boolean = False

    ''' <summary>
    ''' Reads one line of the open preferences file.
    ''' </summary>
    Private Function GetOptionLine(ByVal fileNumber As Short) As String
        ' Each call moves on to the next line of the file opened under fileNumber, so callers must
        ' read the lines in the order the file stores them.
        Return LineInput(fileNumber)
    End Function

    ''' <summary>
    ''' The pro items are the menu items that the designer draws grey.
    ''' </summary>
    Private Function ProItems() As ToolStripMenuItem()
        ' A new array of these eight items is built on each call. All four Enable, Disable, Hide
        ' and Unhide methods walk this one list, so adding or removing an item here changes all
        ' four.
        Return New ToolStripMenuItem() {LibraryToolStripMenuItem, ExtractCurvesFromAnLASFileToolStripMenuItem, _
            ResampleLAS30FilesToolStripMenuItem, ExtractADepthIntervalFromLASFileToolStripMenuItem, LogAnalysisToolStripMenuItem, _
            SumCurveToolStripMenuItem, ArrangeLASFilesImproveLASToolStripMenuItem, ConvertDosToUnixFormatToolStripMenuItem}
    End Function

    Public Sub EnableProItems()
        For Each item As ToolStripMenuItem In ProItems()
            ' Only the text colour changes here. The Enabled property is left alone, so a greyed
            ' item can still be clicked.
            item.ForeColor = SystemColors.ControlText
        Next
        ' The label's visibility follows the same state as the item colours.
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
            ' Hide and Unhide change only Visible. Colour and uxProLabel keep whatever Enable or
            ' Disable last set, so the two pairs can be used together.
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
        ' The prompt appears only when saved is False and the active file list holds at least one
        ' file. With an empty list, the program exits without asking.
        If saved = False AndAlso nWellList.GetWellList().Count > 0 Then
            ' Answering No leaves exiting False, so the next call asks again.
            If MessageBox.Show("The processed files have not been saved. Exit anyway?", "Exit", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        End If
        ' The flag is set before Application.Exit, so the FormClosing call that the exit triggers
        ' returns at once instead of prompting a second time.
        exiting = True
        Application.Exit()
    End Sub

    Public Sub ShowLibraryProcesses1a()
        ' The cached window is rebuilt only when it is missing or disposed. Otherwise the same
        ' window is shown again with whatever state it kept.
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

    Private Sub ShowCollectRmfData()
        ' This loop also closes CollectCrvMnmfrm if it is open. The caption and radio settings
        ' below are therefore applied to a freshly built form.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        If CollectCrvMnmfrm Is Nothing OrElse CollectCrvMnmfrm.IsDisposed Then
            CollectCrvMnmfrm = New frmCollectCrvMnm
            CollectCrvMnmfrm.MdiParent = Me
        End If
        ' frmCollectCrvMnm picks its job by this exact caption, two leading spaces included.
        CollectCrvMnmfrm.Text = "  Rm and Rmf data"
        CollectCrvMnmfrm.Radio1.Text = "Collect the Rm, Rmt, Rmf and Rmft data with the UWI/API of each file into C:\BradeRo\CollectedRmfData.txt"
        CollectCrvMnmfrm.Radio2.Text = "Add the Rm, Rmt, Rmf and Rmft data to each LAS file as curves (the result keeps only the index curve and the new curves)"
        CollectCrvMnmfrm.Radio1.Visible = True
        CollectCrvMnmfrm.Radio2.Visible = True
        CollectCrvMnmfrm.Show()
        ' The label is hidden after Show, so this setting is applied after anything the form does
        ' while it loads.
        CollectCrvMnmfrm.lblInstruction.Visible = False
        CollectCrvMnmfrm.BringToFront()
    End Sub

    Private Sub ShowRenameToUwiApi()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        If CollectCrvMnmfrm Is Nothing OrElse CollectCrvMnmfrm.IsDisposed Then
            CollectCrvMnmfrm = New frmCollectCrvMnm
            CollectCrvMnmfrm.MdiParent = Me
        End If
        ' This uses the same form class and field as ShowCollectRmfData. Here the caption and the
        ' two controls made visible select the renaming job instead.
        CollectCrvMnmfrm.Text = "Change LAS file names to their UWI or API number"
        CollectCrvMnmfrm.uxRemoveDashesFromFileName.Visible = True
        CollectCrvMnmfrm.UxLookInUwiAndApi.Visible = True
        CollectCrvMnmfrm.Show()
        CollectCrvMnmfrm.lblInstruction.Visible = False
        CollectCrvMnmfrm.BringToFront()
    End Sub

    Private Sub ShowCoreXlsToLas()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        If CoreXlsToLasfrm Is Nothing OrElse CoreXlsToLasfrm.IsDisposed Then
            CoreXlsToLasfrm = New frmCoreXlsToLas
            CoreXlsToLasfrm.MdiParent = Me
        End If
        CoreXlsToLasfrm.Show()
        CoreXlsToLasfrm.BringToFront()
    End Sub

    Private Sub ShowModifyLasHeader()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        If ModifyLasHeaderfrm Is Nothing OrElse ModifyLasHeaderfrm.IsDisposed Then
            ModifyLasHeaderfrm = New frmModifyLasHeader
            ModifyLasHeaderfrm.MdiParent = Me
        End If
        ModifyLasHeaderfrm.Show()
        ModifyLasHeaderfrm.BringToFront()
    End Sub

    Private Sub ShowOptions()
        ' Unlike the tool windows around it, the options window does not close the other child
        ' windows first.
        If Optionfrm Is Nothing OrElse Optionfrm.IsDisposed Then
            Optionfrm = New frmOptions
            Optionfrm.MdiParent = Me
        End If
        Optionfrm.Show()
        Optionfrm.BringToFront()
    End Sub

    Private Sub ShowDbViewer()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        If DbViewerfrm Is Nothing OrElse DbViewerfrm.IsDisposed Then
            DbViewerfrm = New frmDbViewer
            DbViewerfrm.MdiParent = Me
        End If
        DbViewerfrm.Show()
        DbViewerfrm.BringToFront()
    End Sub

    ''' <summary>
    ''' The library window opens only through the password window (ShowLibraryProcesses1a).
    ''' </summary>
    Private Sub ShowPassword()
        ' Other child windows stay open, so the password window appears over whatever tool is
        ' showing.
        If Passwordfrm Is Nothing OrElse Passwordfrm.IsDisposed Then
            Passwordfrm = New frmPassword
            Passwordfrm.MdiParent = Me
        End If
        Passwordfrm.Show()
        Passwordfrm.BringToFront()
    End Sub

End Class
