' Opens the tool windows of the main MDI form, with one Show method per tool. Each method keeps
' its window in a form-level field. It builds a new instance only when that field is Nothing or
' the window has been disposed, and in almost every case it makes this form the MdiParent. Most
' methods first close every MDI child so that one tool is open at a time. Several methods reuse a
' multipurpose form type (frmChangeExtension, frmHelp, frmChangeLasCurveMnm) and adapt it to the
' task by setting the caption, label texts and control visibility. Some methods read shared state,
' namely the active well list, forPro, forCwls and temp2Location, to decide what to show or
' whether to open a window at all.
Imports BradeRo.SupportObj
Imports BradeRo.SupportObj.LasFunctions
Imports System.IO
Imports System.Collections.ObjectModel
Imports Ionic.Zip
Partial Public Class MDIForm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the certify window is closed here, so other open tools stay open beside the log. The
    ''' frmHelp instance is laid out as a fixed 740 by 425 window at offset 10,10 inside the MDI
    ''' area.
    ''' </summary>
    Public Sub ShowOperationsLogForm()
        If Certifyfrm IsNot Nothing Then Certifyfrm.Close()
        If OperationsLogfrm Is Nothing OrElse OperationsLogfrm.IsDisposed Then
            OperationsLogfrm = New frmHelp
            OperationsLogfrm.MdiParent = Me
        End If
        OperationsLogfrm.Show()
        OperationsLogfrm.BringToFront()
        OperationsLogfrm.Left = 10
        OperationsLogfrm.Top = 10
        OperationsLogfrm.Width = 740
        OperationsLogfrm.Height = 425
        OperationsLogfrm.TextBox1.Visible = True
        OperationsLogfrm.ListBox1.Visible = False
        ' A Panel2 height of 0 collapses that panel for the log view. ShowFaultyFiles gives its
        ' own frmHelp instance a 25-high Panel2 instead.
        OperationsLogfrm.Panel2.Height = 0
        OperationsLogfrm.Text = "Events log: Describes operations performed and errors encountered"
        OperationsLogfrm.UxClearEvents.Visible = True
        ' The log path and the control layout are both in place before redo() is called, which
        ' happens last.
        OperationsLogfrm.strFile = "C:\BradeRo\BradeRo.log"
        OperationsLogfrm.redo()
    End Sub
    Public Sub ShowRoutineOperationsForm()
        ' Closing a modeless child disposes it, and that includes an earlier Routinefrm. The
        ' IsDisposed test below then normally builds a fresh instance, unless a child cancels its
        ' close.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        If Routinefrm Is Nothing OrElse Routinefrm.IsDisposed Then
            Routinefrm = New FrmToolsRoutine
            Routinefrm.MdiParent = Me
        End If
        ' The forPro flag reaches the routine form through lblPro: its text is "p" when forPro is
        ' true and empty otherwise.
        If forPro Then
            Routinefrm.lblPro.Text = "p"
        Else
            Routinefrm.lblPro.Text = Nothing
        End If
        Routinefrm.Show()
        Routinefrm.BringToFront()
    End Sub
    Private Sub ShowCertifyForm()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        ' A previous Certifyfrm was just closed by the loop, so this test normally yields a new
        ' FrmCertify with its default state.
        If Certifyfrm Is Nothing OrElse Certifyfrm.IsDisposed Then
            Certifyfrm = New FrmCertify
            Certifyfrm.MdiParent = Me
        End If
        Certifyfrm.Show()
        Certifyfrm.BringToFront()

    End Sub
    Private Sub ShowFilterLASForm()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        If FilterLasfrm Is Nothing OrElse FilterLasfrm.IsDisposed Then
            FilterLasfrm = New frmFilterLAS
            FilterLasfrm.MdiParent = Me
        End If
        FilterLasfrm.Show()
        ' The size is set after Show, as fractions of the MDI form. The Double result is rounded
        ' to Integer, so a parent 900 high and 1200 wide gives a window 630 high and 960 wide.
        FilterLasfrm.Height = 0.7 * Me.Height
        FilterLasfrm.Width = 0.8 * Me.Width
        FilterLasfrm.BringToFront()
    End Sub
    Private Sub ShowChangeLAS3_DLM_Form()
        For Each ChildForm As FORM In Me.MdiChildren
            ChildForm.Close()
        Next
        ' UnzipFilesfrm is still Nothing if the unzip tool was never opened. The exception from
        ' Close is swallowed so that opening this tool goes on regardless.
        Try
            UnzipFilesfrm.Close()
        Catch ex As Exception

        End Try
        ' frmChangeExtension serves several tools. Each tool has its own field, so the settings
        ' made here (caption, uxChangeDLM shown, uxNewExtension hidden) stay on this instance and
        ' do not reach the other tools.
        If ChangeLas3_DLMfrm Is Nothing OrElse ChangeLas3_DLMfrm.IsDisposed Then
            ChangeLas3_DLMfrm = New frmChangeExtension
            ChangeLas3_DLMfrm.MdiParent = Me
        End If
        ChangeLas3_DLMfrm.Text = "Change LAS 3.0 Delimiter"

        ChangeLas3_DLMfrm.uxNewExtension.Visible = False
        ChangeLas3_DLMfrm.uxChangeDLM.Visible = True

        ChangeLas3_DLMfrm.Show()
        ChangeLas3_DLMfrm.BringToFront()
    End Sub
    Private Sub ShowChangeExtensionForm()
        For Each ChildForm As FORM In Me.MdiChildren
            ChildForm.Close()
        Next
        Try
            UnzipFilesfrm.Close()
        Catch ex As Exception

        End Try

        If ChangeExtensionfrm Is Nothing OrElse ChangeExtensionfrm.IsDisposed Then
            ChangeExtensionfrm = New frmChangeExtension
            ChangeExtensionfrm.MdiParent = Me
        End If
        ' Only uxNewExtension is changed here. Every other control keeps the state of a new
        ' frmChangeExtension, or the state left on this instance by its previous use.
        ChangeExtensionfrm.uxNewExtension.Visible = True
        ChangeExtensionfrm.Show()
        ChangeExtensionfrm.BringToFront()
    End Sub
    Private Sub ShowDownSampleLas3()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next

        If DownSampleLas3frm Is Nothing OrElse DownSampleLas3frm.IsDisposed Then
            ' This field holds a frmMiberixFilters. Unlike most tools here, it is shown without
            ' BringToFront.
            DownSampleLas3frm = New frmMiberixFilters
            DownSampleLas3frm.MdiParent = Me
        End If
        DownSampleLas3frm.Show()

    End Sub
    Private Sub ShowReplaceCharinFileNames()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        Try
            UnzipFilesfrm.Close()
        Catch ex As Exception

        End Try
        ' ChangeExtensionfrm gets its own empty Catch, so a field that was never assigned raises
        ' no error here.
        Try
            ChangeExtensionfrm.Close()
        Catch
        End Try
        If ReplaceCharInFileNamesfrm Is Nothing OrElse ReplaceCharInFileNamesfrm.IsDisposed Then
            ' This is a third frmChangeExtension instance. Hiding uxNewExtension and showing
            ' uxReplaceCharInFileNames switches it to renaming by character replacement.
            ReplaceCharInFileNamesfrm = New frmChangeExtension
            ReplaceCharInFileNamesfrm.MdiParent = Me
        End If
        ReplaceCharInFileNamesfrm.Text = "Replace a character in file names"
        ReplaceCharInFileNamesfrm.uxNewExtension.Visible = False
        ReplaceCharInFileNamesfrm.uxReplaceCharInFileNames.Visible = True

        ReplaceCharInFileNamesfrm.Show()
        ReplaceCharInFileNamesfrm.BringToFront()
    End Sub
    Private Sub ShowExtractLasInterval()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next

        If ExtractLasIntervalfrm Is Nothing OrElse ExtractLasIntervalfrm.IsDisposed Then
            ExtractLasIntervalfrm = New frmExtractLasInterval
            ExtractLasIntervalfrm.MdiParent = Me
        End If
        ExtractLasIntervalfrm.Show()
    End Sub
    Private Sub ShowConvertImageFileFormats()
        For Each ChildForm As FORM In Me.MdiChildren
            ChildForm.Close()
        Next

        If ConvertImageFilefrm Is Nothing OrElse ConvertImageFilefrm.IsDisposed Then
            ConvertImageFilefrm = New frmChangeExtension
            ConvertImageFilefrm.MdiParent = Me
        End If
        ConvertImageFilefrm.Text = "Convert Image Files"

        ' BringToFront is called before the controls are set up and before Show.
        ConvertImageFilefrm.BringToFront()

        ' temp2Location is compared as a string, and VB treats Nothing as an empty string in that
        ' comparison. Either an empty value or Nothing therefore falls back to the default Temp2
        ' folder.
        If temp2Location <> Nothing Then
            ConvertImageFilefrm.uxTemp2Location.Text = temp2Location
        Else
            ConvertImageFilefrm.uxTemp2Location.Text = "C:\BradeRo\Temp2"
        End If

        ConvertImageFilefrm.Label2.Visible = True
        ' Label2 explains the conversion to the user. This window is never told to hide its input
        ' box or continue button, so those keep their defaults.
        ConvertImageFilefrm.Label2.Text = vbNewLine + "This routine converts image files (CGM-CalComp, HPGL, HPGL/2, CALS,RS274-D, RS274X, TIF, PNG, JPEG, BMP) to PDF, PDF-A, DWF, DXF, CALS, CGM, RS-274, JPEG, PCX, PNG, SVG, TIFF, BMP. The resulting files are stored in the directory 'C:\BradeRo\Output'."
        ConvertImageFilefrm.Show()
    End Sub
    Private Sub ShowUnzipFiles()
        For Each ChildForm As FORM In Me.MdiChildren
            ChildForm.Close()
        Next

        ' Unzipping needs at least one file in the active list. With an empty list the method
        ' returns after the message, with every MDI child already closed and no unzip window
        ' created.
        If nWellList.GetWellList.Count = 0 Then
            MessageBox.Show("No files in active file list!")
            Exit Sub
        End If

        'CREATE NEW FORM
        If UnzipFilesfrm Is Nothing OrElse UnzipFilesfrm.IsDisposed Then
            UnzipFilesfrm = New frmChangeExtension
            UnzipFilesfrm.MdiParent = Me
        End If
        UnzipFilesfrm.Text = "Unzipping files"

        If temp2Location <> Nothing Then
            UnzipFilesfrm.uxTemp2Location.Text = temp2Location
        Else
            UnzipFilesfrm.uxTemp2Location.Text = "C:\BradeRo\Temp2"
        End If
        ' The input box, the continue button and both labels are hidden, leaving the Temp2
        ' location box among the visible controls. Refresh after Show repaints with that layout.
        UnzipFilesfrm.txtInput.Visible = False
        UnzipFilesfrm.uxContinue.Visible = False
        UnzipFilesfrm.Label2.Visible = False
        UnzipFilesfrm.Label1.Visible = False

        UnzipFilesfrm.Show()
        UnzipFilesfrm.Refresh()

    End Sub

    Private Sub ShowUnixToDos()
        For Each ChildForm As FORM In Me.MdiChildren
            ChildForm.Close()
        Next
        ' Only the caption and the Temp2 location are set here. Unlike the Dos-to-Unix window, the
        ' controls stay at their defaults.
        If UnixToDosfrm Is Nothing OrElse UnixToDosfrm.IsDisposed Then
            UnixToDosfrm = New frmChangeExtension
            UnixToDosfrm.MdiParent = Me
        End If
        UnixToDosfrm.Text = "Converting Unix line endings to PC/Windows line endings"
        If temp2Location <> Nothing Then
            UnixToDosfrm.uxTemp2Location.Text = temp2Location
        Else
            UnixToDosfrm.uxTemp2Location.Text = "C:\BradeRo\Temp2"
        End If
        UnixToDosfrm.Show()
    End Sub
    Private Sub ShowDosToUnix()
        For Each ChildForm As FORM In Me.MdiChildren
            ChildForm.Close()
        Next
        'CREATE NEW DosToUnixfrm
        If DosToUnixfrm Is Nothing OrElse DosToUnixfrm.IsDisposed Then
            DosToUnixfrm = New frmChangeExtension
            DosToUnixfrm.MdiParent = Me
        End If
        DosToUnixfrm.Text = "Converting PC/Windows line endings to Unix line endings"
        DosToUnixfrm.Show()
        ' Label2 is first hidden along with the other controls. After BringToFront it gets a
        ' completion message and is shown again, so in the end txtInput, uxContinue and Label1 are
        ' hidden and only Label2 is visible.
        DosToUnixfrm.txtInput.Visible = False
        DosToUnixfrm.uxContinue.Visible = False
        DosToUnixfrm.Label2.Visible = False
        DosToUnixfrm.Label1.Visible = False

        DosToUnixfrm.BringToFront()
        DosToUnixfrm.Label2.Text = vbNewLine + "Files have been converted. The resulting files will be used as input to the next process. REMEMBER to save the results if you are done."
        DosToUnixfrm.Label2.Visible = True
    End Sub
    ''' <summary>
    ''' Other MDI children are not closed, so this window opens beside any tool already open. Its
    ''' control setup is the same as in ShowDosToUnix.
    ''' </summary>
    Private Sub ShowBinToText()
        'CREATE NEW Bin2Text form
        If Bin2Textfrm Is Nothing OrElse Bin2Textfrm.IsDisposed Then
            Bin2Textfrm = New frmChangeExtension
            Bin2Textfrm.MdiParent = Me
        End If
        Bin2Textfrm.Text = "Converting binary to text"
        Bin2Textfrm.Show()
        Bin2Textfrm.txtInput.Visible = False
        Bin2Textfrm.uxContinue.Visible = False
        Bin2Textfrm.Label2.Visible = False
        Bin2Textfrm.Label1.Visible = False

        Bin2Textfrm.BringToFront()
        Bin2Textfrm.Label2.Text = vbNewLine + "Files have been converted. The resulting files will be used as input to the next process. REMEMBER to save the results if you are done."
        Bin2Textfrm.Label2.Visible = True
    End Sub
    Private Sub ShowPbmgzToTif()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        If PbmgzToTiffrm Is Nothing OrElse PbmgzToTiffrm.IsDisposed Then
            ' This window uses the same type as CollectCrvMnmfrm, with uxConvertToTif made visible
            ' to select the tif conversion.
            PbmgzToTiffrm = New frmCollectCrvMnm
            PbmgzToTiffrm.MdiParent = Me
        End If
        PbmgzToTiffrm.Text = "Convert Weatherford pbmgz files to tif"
        PbmgzToTiffrm.uxConvertToTif.Visible = True
        PbmgzToTiffrm.Show()
        PbmgzToTiffrm.BringToFront()
    End Sub
    Private Sub ShowExtractQuery()
        For Each ChildForm As FORM In Me.MdiChildren
            ChildForm.Close()
        Next
        If ExtractQueryfrm Is Nothing OrElse ExtractQueryfrm.IsDisposed Then
            ' This frmHelp instance gets the same position and size as the log window. It is not
            ' given the log file, Panel2 or ListBox changes, and redo() is not called.
            ExtractQueryfrm = New frmHelp
            ExtractQueryfrm.MdiParent = Me
        End If
        ExtractQueryfrm.Show()
        ExtractQueryfrm.BringToFront()
        ExtractQueryfrm.Left = 10
        ExtractQueryfrm.Top = 10
        ExtractQueryfrm.Width = 740
        ExtractQueryfrm.Height = 425
        ExtractQueryfrm.TextBox1.Visible = True
        ExtractQueryfrm.Text = "Select Method"

    End Sub
    ''' <summary>
    ''' No children are closed here. The wait cursor on the MDI form covers creation and showing,
    ''' and is reset once the window is up.
    ''' </summary>
    Public Sub ShowDeleteCurvesFromLas()
        If DeleteCrvsFrmLasfrm Is Nothing OrElse DeleteCrvsFrmLasfrm.IsDisposed Then
            DeleteCrvsFrmLasfrm = New frmChangeLasCurveMnm
            DeleteCrvsFrmLasfrm.MdiParent = Me
        End If
        Me.Cursor = Cursors.WaitCursor
        DeleteCrvsFrmLasfrm.Text = "Remove curves from LAS files"
        DeleteCrvsFrmLasfrm.Label3.Visible = False
        DeleteCrvsFrmLasfrm.uxScript.Visible = False
        DeleteCrvsFrmLasfrm.uxSaveFile.Visible = False

        DeleteCrvsFrmLasfrm.Show()
        DeleteCrvsFrmLasfrm.BringToFront()
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' The caller supplies the file. tempFile is assigned before PopulateList, so the list is
    ''' filled after the path is set.
    ''' </summary>
    Public Sub ShowExtractCurves(ByVal tempFile As String)
        Dim w As New WellList
        If ExtractCurvesfrm Is Nothing OrElse ExtractCurvesfrm.IsDisposed Then
            ExtractCurvesfrm = New frmExtractCurves
            ExtractCurvesfrm.MdiParent = Me
        End If
        Me.Cursor = Cursors.WaitCursor
        ExtractCurvesfrm.tempFile = tempFile

        ExtractCurvesfrm.PopulateList()
        ExtractCurvesfrm.Show()
        ExtractCurvesfrm.BringToFront()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ShowExtractCurvesMultipleFiles()
        ' The method continues only when forPro is true. Otherwise it shows a message and returns,
        ' closing nothing and opening nothing.
        If forPro Then

        Else
            MessageBox.Show("This routine is only available in the BradeRo Pro version. See http://products.example")
            Exit Sub

        End If
        For Each ChildForm As FORM In Me.MdiChildren
            ' ExtractCurvesfrm is skipped, so a single-file extraction window stays open while
            ' every other child is closed.
            If ChildForm Is ExtractCurvesfrm Then Continue For
            ChildForm.Close()
        Next
        If ExtractCurvesMultiFilefrm Is Nothing OrElse ExtractCurvesMultiFilefrm.IsDisposed Then
            ExtractCurvesMultiFilefrm = New frmChangeLasCurveMnm
            ExtractCurvesMultiFilefrm.MdiParent = Me
        End If
        ' isExtract and uxWithDepthColumn are set before the file count is checked. With an empty
        ' list the instance therefore already exists and is configured, but it is never shown.
        ExtractCurvesMultiFilefrm.isExtract = True
        ExtractCurvesMultiFilefrm.uxWithDepthColumn.Visible = False
        If nWellList.GetWellList.Count < 1 Then
            MessageBox.Show("ERROR!.... no files selected")
            Exit Sub
        ElseIf nWellList.GetWellList.Count = 1 THEN
            ' With exactly one file, isOneFile is set and tempFile takes the single list entry.
            ' The save and direct-method controls are hidden, as is Label3.
            ExtractCurvesMultiFilefrm.isOneFile = True
            ExtractCurvesMultiFilefrm.tempFile = nWellList.GetWellList.Item(0).ToString
            ExtractCurvesMultiFilefrm.Text = "Extract curves from LAS file"
            ExtractCurvesMultiFilefrm.Label3.Visible = False

            ExtractCurvesMultiFilefrm.uxSaveFile.Visible = False
            ExtractCurvesMultiFilefrm.uxdirectMethod.Visible = False
            ExtractCurvesMultiFilefrm.Show()
            ExtractCurvesMultiFilefrm.BringToFront()


        Else

            ' With two or more files, the window runs in lookup-table mode: Label4 is shown, the
            ' preserve-original option is hidden, and Label1 gives the user the steps.
            ExtractCurvesMultiFilefrm.Label4.Visible = True
            ExtractCurvesMultiFilefrm.uxPreserveOriginalCurve.Visible = False
            ExtractCurvesMultiFilefrm.Text = "Extract curves from LAS files"
            ExtractCurvesMultiFilefrm.Label1.Text = "This program extracts curves from LAS files through the use of a look-up table. 'C:\BradeRo\tblExtractCurves.txt' is an example file." + vbNewLine + vbNewLine + _
            "step 1: Select desired lookup table (modify table in advance as desired)" + vbNewLine + _
            "step 2: Click 'continue' button" + vbNewLine + _
            " ... see example lookup table for required format...."


            ExtractCurvesMultiFilefrm.Show()
            ExtractCurvesMultiFilefrm.BringToFront()
        End If
    End Sub
    Private Sub ShowChangeCurveMnem()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next

        If ChangeCurveMnemfrm Is Nothing OrElse ChangeCurveMnemfrm.IsDisposed Then
            ChangeCurveMnemfrm = New frmChangeLasCurveMnm
            ChangeCurveMnemfrm.MdiParent = Me
        End If
        ' The caption, uxdirectMethod and the instructions are all set after Show. The final
        ' Refresh repaints with the new Label1 text.
        ChangeCurveMnemfrm.Show()
        ChangeCurveMnemfrm.Text = "Change curve mnemonics"

        ChangeCurveMnemfrm.BringToFront()
        ChangeCurveMnemfrm.uxdirectMethod.Visible = True
        ChangeCurveMnemfrm.Label1.Text = "This program makes changes to the curve mnemonics (but NOT the measurement units) through the use of a lookup table. 'C:\BradeRo\tblCurveAlias.txt' is an example lookup table." + vbNewLine + vbNewLine + _
            "step 1: Select desired lookup table (modify table as desired)" + vbNewLine + _
            "step 2: Mark checkbox below to preserve original curve names as a comment line." + vbNewLine + _
            "step 3: Click 'continue' button. NOTE: This program is case sensitive."
        ChangeCurveMnemfrm.Refresh()

    End Sub
    Private Sub ShowChangeIndexCurve()
        ' No children are closed here, so the index-curve window can open beside the current tool.
        If ChangeIndexCurvefrm Is Nothing OrElse ChangeIndexCurvefrm.IsDisposed Then
            ChangeIndexCurvefrm = New frmChangeIndexCurve
            ChangeIndexCurvefrm.MdiParent = Me
        End If

        ' With an empty list, tempFile and uxFilePath keep their previous values, which are the
        ' defaults on a new instance. Otherwise both take the first entry: the field through
        ' ToString and the text box directly.
        If nWellList.GetWellList.Count < 1 Then
        Else
            ChangeIndexCurvefrm.tempFile = nWellList.GetWellList.Item(0).ToString
            ChangeIndexCurvefrm.uxFilePath.Text = nWellList.GetWellList.Item(0)
        End If

        ChangeIndexCurvefrm.Show()
        ChangeIndexCurvefrm.BringToFront()


    End Sub
    Private Sub ShowMathForm()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        If Mathfrm_1 Is Nothing OrElse Mathfrm_1.IsDisposed Then
            Mathfrm_1 = New frmMath_1
            Mathfrm_1.MdiParent = Me
        End If
        Mathfrm_1.Show()
        ' As for the filter window, the size is 70% of the MDI form's height and 80% of its width,
        ' set after Show.
        Mathfrm_1.Height = 0.7 * Me.Height
        Mathfrm_1.Width = 0.8 * Me.Width

        Mathfrm_1.BringToFront()
    End Sub
    Private Sub ShowCollectCrvMnmForm()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        If CollectCrvMnmfrm Is Nothing OrElse CollectCrvMnmfrm.IsDisposed Then
            CollectCrvMnmfrm = New frmCollectCrvMnm
            CollectCrvMnmfrm.MdiParent = Me
        End If
        CollectCrvMnmfrm.Show()
        ' This frmCollectCrvMnm instance is separate from PbmgzToTiffrm, so its uxConvertToTif
        ' keeps the default of a new form.
        CollectCrvMnmfrm.Height = 0.7 * Me.Height
        CollectCrvMnmfrm.Width = 0.8 * Me.Width

        CollectCrvMnmfrm.BringToFront()
    End Sub
    Private Sub ShowAsciiToLas()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        If Ascii2Lasfrm Is Nothing OrElse Ascii2Lasfrm.IsDisposed Then
            Ascii2Lasfrm = New frmToolsASCII2LAS
            Ascii2Lasfrm.MdiParent = Me
        End If
        Ascii2Lasfrm.Show()
        Ascii2Lasfrm.BringToFront()
    End Sub
    Private Sub ShowMsExcelToLas()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        If MsExcel2Lasfrm Is Nothing OrElse MsExcel2Lasfrm.IsDisposed Then
            MsExcel2Lasfrm = New FrmToolsMsExcel2LAS
            MsExcel2Lasfrm.MdiParent = Me
        End If
        MsExcel2Lasfrm.Show()
        MsExcel2Lasfrm.BringToFront()
    End Sub
    Private Sub ShowFaultyFiles()
        ' No children are closed here, so the faulty-file list opens beside the current tool.
        If ViewFaultyFileListfrm Is Nothing OrElse ViewFaultyFileListfrm.IsDisposed Then
            ViewFaultyFileListfrm = New frmHelp
            ViewFaultyFileListfrm.MdiParent = Me
        End If
        ViewFaultyFileListfrm.Show()
        ViewFaultyFileListfrm.BringToFront()
        ViewFaultyFileListfrm.ListBox1.Visible = False
        ViewFaultyFileListfrm.UxNumberOfFilesInList.Visible = True
        ViewFaultyFileListfrm.uxLblNumFiles.Visible = True
        ' The folder is read twice: through My.Computer.FileSystem.GetFiles for the count label
        ' and through Directory.GetFiles for the names. Both calls throw if the folder does not
        ' exist.
        Dim filelist As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles("C:\BradeRo\FaultyFiles")
        ViewFaultyFileListfrm.UxNumberOfFilesInList.Text = filelist.Count.ToString
        ViewFaultyFileListfrm.Panel2.Height = 25
        ViewFaultyFileListfrm.TextBox1.Visible = True
        ViewFaultyFileListfrm.UxSaveFiles.Visible = True
        ViewFaultyFileListfrm.UxSaveFiles.Text = "Save faulty files"
        ViewFaultyFileListfrm.uxLabel.Text = "These files are located in C:\BradeRo\FaultyFiles"
        ViewFaultyFileListfrm.Text = "Files with errors or files dropped by a process."
        Dim entries As String()
        Dim name As String
        ' title starts as Nothing, and VB string concatenation treats Nothing as empty. Files
        ' A.las and B.las yield "A.las", line break, "B.las", line break. An empty folder leaves
        ' title as Nothing, so the text box ends up empty.
        Dim title As String = Nothing
        entries = Directory.GetFiles("C:\BradeRo\FaultyFiles")
        For Each name In entries
            title += FileNameWExt(name) + vbNewLine
        Next name

        ViewFaultyFileListfrm.TextBox1.Text = title


    End Sub
    Private Sub ShowMergeLasfrm()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        If MergeLasfrm Is Nothing OrElse MergeLasfrm.IsDisposed Then
            MergeLasfrm = New frmMergeLasFiles
            MergeLasfrm.MdiParent = Me
        End If
        ' There are three cases. With forPro, uxMultiFile is shown. Without forPro and with
        ' forCwls False, it is shown but disabled. Without forPro and with forCwls True, it is
        ' hidden.
        If forPro Then
            MergeLasfrm.uxMultiFile.Visible = True
        Else
            If forCwls = False Then
                MergeLasfrm.uxMultiFile.Enabled = False
                MergeLasfrm.uxMultiFile.Visible = True
            Else
                MergeLasfrm.uxMultiFile.Visible = False
            End If

        End If
        MergeLasfrm.Show()
        MergeLasfrm.BringToFront()
    End Sub
    Private Sub ShowTimerfrm()
        ' Opened without closing other children, like the other Public-style helpers.
        If Timerfrm Is Nothing OrElse Timerfrm.IsDisposed Then
            Timerfrm = New frmTimer
            Timerfrm.MdiParent = Me
        End If
        Timerfrm.Show()
        Timerfrm.BringToFront()
    End Sub
    Public Sub ShowSplitFiles()
        ' No MdiParent is set, so LasViewerfrm opens as a separate top-level window, and the
        ' MdiChildren loops in other methods never close it.
        If LasViewerfrm Is Nothing OrElse LasViewerfrm.IsDisposed Then
            LasViewerfrm = New frmLasViewer
        End If
        LasViewerfrm.Text = "Split text file into multiple files"
        ' ShowLasViewer uses the same LasViewerfrm field and resets nothing. The split-file
        ' caption, the button text and the visible uxNumLines and uxLabel therefore stay on the
        ' instance for as long as it is not disposed.
        LasViewerfrm.Button1.Text = "Browse_2"
        LasViewerfrm.uxNumLines.Visible = True
        LasViewerfrm.uxLabel.Visible = True

        LasViewerfrm.Show()
        LasViewerfrm.BringToFront()
    End Sub
    Public Sub ShowSumCurve()
        If SumCurvefrm Is Nothing OrElse SumCurvefrm.IsDisposed Then
            SumCurvefrm = New frmSumCurve
            SumCurvefrm.MdiParent = Me
        End If
        SumCurvefrm.Show()
        SumCurvefrm.BringToFront()
    End Sub
    Public Sub ShowGenBigFile()
        ' The window is created and shown without BringToFront and without closing other children.
        If GenBigFilefrm Is Nothing OrElse GenBigFilefrm.IsDisposed Then
            GenBigFilefrm = New frmGenBigFile
            GenBigFilefrm.MdiParent = Me
        End If
        GenBigFilefrm.Show()
    End Sub

    Private Sub ShowArrangeLasHeader()
        For Each ChildForm As FORM In Me.MdiChildren
            ChildForm.Close()
        Next

        'CREATE NEW ARRANGELASHEADER
        If ArrangeLasHeaderfrm Is Nothing OrElse ArrangeLasHeaderfrm.IsDisposed Then
            ArrangeLasHeaderfrm = New frmChangeExtension
            ArrangeLasHeaderfrm.MdiParent = Me
        End If
        ' Label2 explains the column alignment to the user. The control settings below override
        ' one another in sequence, so only the last value of each counts.
        ArrangeLasHeaderfrm.Text = "Re-aligning columns in LAS 2.0 files"
        ArrangeLasHeaderfrm.Label2.Text = "LAS files sometimes have a messy visual appearance because the columns in the header and data sections are not aligned. This routine straightens the columns to improve the visual appearance. This routine does not re-allign the  data sections of LAS 3.0 files."
        ArrangeLasHeaderfrm.Show()
        ArrangeLasHeaderfrm.BringToFront()
        ArrangeLasHeaderfrm.Refresh()
        If temp2Location <> Nothing Then
            ArrangeLasHeaderfrm.uxTemp2Location.Text = temp2Location
        Else
            ArrangeLasHeaderfrm.uxTemp2Location.Text = "C:\BradeRo\Temp2"
        End If

        ' In the final state txtInput, Label1 and uxTemp2Location are hidden, while Label2 and
        ' uxContinue are visible. The Temp2 text is still filled in even though its box is hidden.
        ArrangeLasHeaderfrm.txtInput.Visible = False
        ArrangeLasHeaderfrm.uxContinue.Visible = False
        ArrangeLasHeaderfrm.Label2.Visible = True

        ArrangeLasHeaderfrm.Label1.Visible = False
        ArrangeLasHeaderfrm.txtInput.Visible = False

        ArrangeLasHeaderfrm.uxContinue.Visible = True
        ArrangeLasHeaderfrm.uxTemp2Location.Visible = False
        ' Focus is put on the continue button so the user can start the routine right away.
        ArrangeLasHeaderfrm.uxContinue.Select()

        ArrangeLasHeaderfrm.Refresh()
    End Sub
    Private Sub Show_CSV_to_Space()
        For Each ChildForm As FORM In Me.MdiChildren
            ChildForm.Close()
        Next

        'CREATE NEW CVS_TO_SPACE FORM
        If Csv2Spacefrm Is Nothing OrElse Csv2Spacefrm.IsDisposed Then
            Csv2Spacefrm = New frmChangeExtension
            Csv2Spacefrm.Text = "Convert csv file to a space delimited file"
            Csv2Spacefrm.uxContinue.Visible = True

            Csv2Spacefrm.MdiParent = Me
        End If
        Csv2Spacefrm.Show()
        Csv2Spacefrm.BringToFront()
        Csv2Spacefrm.Show()
    End Sub
    Private Sub ShowCsvTime2LAS()

        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        ' This is a dedicated frmToolsCsvTime2LAS instance, shown with its default settings.
        If CsvTime2LASfrm Is Nothing OrElse CsvTime2LASfrm.IsDisposed Then
            CsvTime2LASfrm = New frmToolsCsvTime2LAS
            CsvTime2LASfrm.MdiParent = Me
        End If
        CsvTime2LASfrm.Show()
        CsvTime2LASfrm.BringToFront()
    End Sub
    Private Sub ShowChangeNullValue()
        For Each ChildForm As FORM In Me.MdiChildren
            ChildForm.Close()
        Next

        ' The null-value tool uses a dedicated form type and is shown with its default settings.
        If ChangeNullValuefrm Is Nothing OrElse ChangeNullValuefrm.IsDisposed Then
            ChangeNullValuefrm = New frmChangeNullValue
            ChangeNullValuefrm.MdiParent = Me
        End If
        ChangeNullValuefrm.Show()

        ChangeNullValuefrm.BringToFront()

    End Sub
    Public Sub ShowCreateHeader()
        ' Public, and it does not close other children, so the header window can be opened from
        ' other tools without ending them.
        If CreateHeaderfrm Is Nothing OrElse CreateHeaderfrm.IsDisposed Then
            CreateHeaderfrm = New FrmCreateHeader
            CreateHeaderfrm.MdiParent = Me
        End If
        CreateHeaderfrm.Show()
        CreateHeaderfrm.BringToFront()
    End Sub
    Private Sub ShowLasViewer()
        ' This window is also top-level, with no MdiParent. It reuses the same LasViewerfrm
        ' instance that ShowSplitFiles configures.
        If LasViewerfrm Is Nothing OrElse LasViewerfrm.IsDisposed Then
            LasViewerfrm = New frmLasViewer
        End If
        LasViewerfrm.Show()
        LasViewerfrm.BringToFront()

    End Sub

End Class
