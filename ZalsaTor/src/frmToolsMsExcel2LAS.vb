' Shows a form that collects the path of one Excel workbook and checks it, then hands off to a
' second form. Load fills in the input box from the first entry of the well list, if there is one.
' Continue checks the licence flag, the path and the extension, and records the file in the well
' list when the list has no first entry. It then copies the workbook to a fixed temporary path and
' shows the second form as an MDI child. A separate button loads a bundled example workbook into a
' grid so the user can see the expected layout.
Imports System.Data.OleDb
Public Class FrmToolsMsExcel2LAS

    'Inputs a Microsoft Excel Spreadsheet read on Sheet1.
    'Row 1 must contain curve mnemonics followed by units, e.g. depth [m]
    'Row 2 must contain numerical values
    Private MsExcelToLas1frm As frmToolsMsExcel2LAS1
    ''' <summary>
    ''' Supplies the path shown on Load, and receives the chosen file on Continue when it has no
    ''' first entry.
    ''' </summary>
    Private nWellList As New BradeRo.SupportObj.WellList
    Private Sub FrmToolsMsExcel2LAS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        uxLabel1.Text = "This program converts Ms Excel data to an LAS 2.0 file." & vbCrLf
        uxLabel1.Text &= "WARNING: This routine is NOT designed to handle dates containing '/' or '-'" & vbCrLf
        uxLabel1.Text &= "or time data containing a colon (:) These are MS Excel limitations." & vbCrLf
        uxLabel1.Text &= "NOTE: THIS ROUTINE HANDLES ONLY ONE MICROSOFT EXCEL FILE AT A TIME."

        Dim xstr As String = "The MS Excel spread sheet requirments are:" & vbCrLf & vbCrLf
        xstr &= "1) The work sheet must be called 'Sheet1'" & vbCrLf
        xstr &= "2) The first row in the work sheet must contain curve mnemonics followed by the units in brackets (see example)." & vbCrLf
        xstr &= "3) The subsequent rows must contain numerical values. " & vbCrLf
        xstr &= "4) Any text encountered will be converted to a null value." & vbCrLf
        xstr &= "5) The resulting LAS file will be displayed when the routine is done." & vbCrLf
        xstr &= "6) TIME values containing ':' will convert to fractional days." & vbCrLf
        xstr &= "7) DATE values containing '/' or '-' will be converted to null values."
        uxLabel2.Text = xstr

        ' When the list is empty the text box stays blank, so the user must browse.
        If nWellList.GetWellList().Count = 0 Then
            'is empty
        Else
            uxTextBox1.Text = nWellList.GetWellList().Item(0)
        End If

        UxBrowse.Select()
    End Sub

    Private Sub UxCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UxCancel.Click
        Me.Close()
    End Sub

    Private Sub UxBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UxBrowse.Click
        Dim b As New OpenFileDialog
        ' The "All Files" filter comes first, so the dialog opens showing every file; only .xlsx
        ' has its own filter entry.
        b.Filter = "All Files (*.*)|*.*|xlsx Files (*.xlsx)|*.xlsx"
        b.CheckFileExists = True
        b.InitialDirectory = "C:\"
        If b.ShowDialog() = Windows.Forms.DialogResult.OK Then
            uxTextBox1.Text = b.FileName
        End If
    End Sub

    Private Sub UxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UxContinue.Click
        ' Checked before the wait cursor is set, so this exit leaves the cursor as it was.
        If MDIForm1.forPro = False Then
            MessageBox.Show("This routine is only available in the commercial version of BradeRo." & vbCrLf & _
                            "- See www.vendor.example to purchase ZalsaTor. " & vbCrLf & _
                            "- To activate software go to the menue item 'Help/Licence Info'.", _
                            "Routine not activated or has expired.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' In VB, a string equal to "" compares equal to Nothing, so a path that is empty or only
        ' spaces is rejected here; every early exit restores the default cursor.
        If Trim(uxTextBox1.Text) = Nothing Then
            MessageBox.Show("No input data specified")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The result is trimmed and uppercased, so the match against XLS or XLSX ignores case and
        ' surrounding spaces.
        Dim wellName As String = BradeRo.SupportObj.LasFunctions.RtOfDot(uxTextBox1.Text)
        wellName = wellName.Trim.ToUpper
        Select Case wellName
            Case "XLS", "XLSX"
                'ok
            Case Else
                MessageBox.Show("The input file must be a MS Excel file ending in .xls or .xlsx")
                Me.Cursor = Cursors.Default
                Exit Sub
        End Select

        Dim file1 As String = uxTextBox1.Text
        ' Reading the first entry of an empty list throws, and only then is the chosen file added;
        ' a list that already has a first entry is left unchanged.
        Try
            If nWellList.GetWellList().Item(0) Is Nothing Then
                'is empty
            End If
        Catch ex As Exception
            nWellList.AddWell(file1)
        End Try
        ' Every run writes its copy to the same path with an .xls name, even for .xlsx input;
        ' setting the attributes to normal afterwards clears any read-only flag carried over from
        ' the source, so the next run's copy is not blocked.
        FileCopy(file1, "C:\BradeRo\Temp\Temp.xls")
        SetAttr("C:\BradeRo\Temp\Temp.xls", vbNormal)

        ' An existing, undisposed second form is reused rather than opened a second time.
        If MsExcelToLas1frm Is Nothing OrElse MsExcelToLas1frm.IsDisposed = True Then
            MsExcelToLas1frm = frmToolsMsExcel2LAS1
            MsExcelToLas1frm.MdiParent = MDIForm1
        End If
        MsExcelToLas1frm.Show()
        MsExcelToLas1frm.BringToFront()

        Me.Close()
    End Sub

    Private Sub UxExampleCoreFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UxExampleCoreFile.Click
        ' The variable starts as Nothing, so each click creates a new help form.
        Dim coreInputfrm As frmHelp = Nothing
        If coreInputfrm Is Nothing OrElse coreInputfrm.IsDisposed = True Then
            coreInputfrm = New frmHelp
        End If
        coreInputfrm.Show()
        coreInputfrm.ListBox1.Visible = False
        coreInputfrm.TextBox1.Visible = False
        coreInputfrm.DataGridView1.Visible = True

        Dim xDataAdapter As System.Data.Common.DataAdapter
        Dim xDataTable As DataTable = Nothing
        Dim xdataSet As DataSet
        Dim xConnString As String
        ' Sheet1$ reads the worksheet named Sheet1, and HDR=Yes turns row 1 into column names,
        ' matching the rule that row 1 holds the mnemonics and units; the ACE 16.0 OLE DB provider
        ' must be installed.
        Dim sSql As String = "Select*From [Sheet1$];"
        xConnString = "Provider=Microsoft.ACE.OLEDB.16.0;Data Source={0};Extended Properties=""Excel 12.0;HDR=Yes"""
        Dim connString As String = String.Format(xConnString, "C:\BradeRo\Help\MsExcel2LAS_1.xlsx")
        xDataAdapter = New OleDbDataAdapter(sSql, connString)

        xdataSet = New DataSet
        xDataAdapter.Fill(xdataSet)
        xDataTable = xdataSet.Tables(0)

        coreInputfrm.DataGridView1.DataSource = xDataTable

        coreInputfrm.Text = "Example MS Excel Core Data Sheet"
        coreInputfrm.BringToFront()
        coreInputfrm.redo()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim uxstring As String
        uxstring = "https://www.youtube.com/watch?v=H2RcYTRUgcc"
        ' Opens the fixed web address with the system's default handler.
        Process.Start(uxstring)
    End Sub
End Class
