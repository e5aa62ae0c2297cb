' Lets the user pick a spreadsheet of core data for several wells, copies it to a fixed temporary
' workbook, and then hands off to a second form. This form never reads the chosen file itself. On
' load it fills the instruction labels and, when the well list has entries, pre-fills the path
' with the first one. Continue checks the licence flag and that the path is not blank, makes the
' copy, then shows the second form as an MDI child and closes itself. A separate button loads a
' bundled example sheet into a help form's grid over OLE DB.
Imports BradeRo.SupportObj

Public Class frmCoreXlsToLas
    ''' <summary>
    ''' Holds at most one instance of the next-step form across clicks; a new one is created only
    ''' when this is Nothing or has been disposed.
    ''' </summary>
    Private CoreXlsToLas1frm As frmCoreXlsToLas1
    ''' <summary>
    ''' Built with the form; Load only ever reads its first entry.
    ''' </summary>
    Private nWellList As New WellList
    '-------------------------------------------------------------
    Private Sub uxCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub
    '-------------------------------------------------------------
    Private Sub uxBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxBrowse.Click
        Dim OpenFileDialog1 As New OpenFileDialog

        OpenFileDialog1.Filter = "All Files (*.*)|*.*|xls Files (*.xls)|*.xls"
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.InitialDirectory = "C:\"
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            uxTextBox1.Text = OpenFileDialog1.FileName
        End If
    End Sub

    '-------------------------------------------------------------
    Private Sub frmCoreXlsToLas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        uxLabel1.Text = "This program converts core data for multiple wells" + vbNewLine + "from MS Excel format to LAS files"
        Dim GS As String = "The MS Excel spread sheet requirments are:" + vbNewLine + vbNewLine
        GS = GS + "1) The work sheet must be called 'Sheet1'" + vbNewLine
        GS = GS + "2) A column containing the UWI/API or well name must exist" + vbNewLine
        GS = GS + "3) A column containing the top depth of the interval represented by the sample must exist " + vbNewLine
        GS = GS + "4) A column containing the represented length of the sample must exist. " + vbNewLine
        GS = GS + "5) Columns containing core data must exist" + vbNewLine
        GS = GS + "5a) Data needs to be numerical (not text)." + vbNewLine
        GS = GS + "5b) Any text encountered will be converted to a null value." + vbNewLine
        GS = GS + "5c) The null value is -9999.25." + vbNewLine
        GS = GS + "6) NOTE: any columns containing comments or descriptions must be deleted" + vbNewLine
        GS = GS + "7) Resulting LAS files will be stored in C:\BradeRo\Output\"
        uxLabel2.Text = GS
        ' The path box is pre-filled only when the list holds at least one entry; with an empty
        ' list it keeps its designed text.
        If (nWellList.GetWellList.Count = 0) Then
        Else
            uxTextBox1.Text = nWellList.GetWellList()(0)
        End If
        uxBrowse.Select()

    End Sub
    '-------------------------------------------------------------
    Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxContinue.Click
        ' The licence flag and the blank-path check both exit before any file is touched.
        If (MDIForm1.forPro = False) Then
            MessageBox.Show("This routine is only available in the commercial version of BradeRo." + vbNewLine + "- See www.melnonia.com to purchase ZalsaTor. " + vbNewLine + "- To activate software go to the menue item 'Help/Licence Info'.", "Routine not activated or has expired.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Trim(uxTextBox1.Text) = vbNullString Then
            MessageBox.Show("No input data specified")
            Exit Sub
        End If
        Dim ipfn As String
        ipfn = uxTextBox1.Text
        Try
            ' The copy is made before the next form is shown. Any failure, such as a missing
            ' source file or target folder, shows the message and leaves this form open.
            FileCopy(ipfn, "C:\BradeRo\Temp\Temp.xls")
            ' Resetting the copy's attributes clears flags such as read-only, so a later run's
            ' FileCopy can overwrite the same target.
            SetAttr("C:\BradeRo\Temp\Temp.xls", vbNormal)
        Catch ex As Exception
            MessageBox.Show("The input file could not be copied:" + vbNewLine + ex.Message, "Copy failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        If (CoreXlsToLas1frm Is Nothing OrElse CoreXlsToLas1frm.IsDisposed) Then
            CoreXlsToLas1frm = New frmCoreXlsToLas1
            CoreXlsToLas1frm.MdiParent = MDIForm1
        End If
        CoreXlsToLas1frm.Show()
        CoreXlsToLas1frm.BringToFront()
        ' Closing happens only after the next form is shown, so the hand-off never leaves the MDI
        ' parent without the next step.
        Me.Close()
    End Sub
    '----------------------------------------------------
    Private Sub uxExampleCoreFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxExampleCoreFile.Click
        Dim Frm As New frmHelp
        Frm.Show()

        Frm.ListBox1.Visible = False
        Frm.TextBox1.Visible = False
        Frm.DataGridView1.Visible = True

        Dim ConnString As String
        Dim Da As Data.Common.DataAdapter
        Dim Dt As Data.DataTable = Nothing
        Dim Ds As DataSet
        ' With HDR=Yes the first worksheet row becomes the column names. The query returns every
        ' row of the worksheet named Sheet1, matching rule 1 shown to the user.
        Dim sqlQuery As String = "Select*From [Sheet1$];"

        ConnString = "Provider=Microsoft.ACE.OLEDB.16.0;Data Source={0};Extended Properties=""Excel 12.0;HDR=Yes"""
        Dim FileName = "C:\BradeRo\Help\MultiCore.xls"
        Dim ConnStringParams As String = String.Format(ConnString, FileName)
        Da = New OleDb.OleDbDataAdapter(sqlQuery, ConnStringParams)
        Ds = New DataSet
        ' Fill opens and closes the connection itself. An absent or unreadable file throws here
        ' uncaught, after the help form is already visible.
        Da.Fill(Ds)
        Dt = Ds.Tables(0)
        Frm.DataGridView1.DataSource = Dt

        Frm.Text = "Example MS Excel Core Data Sheet"
        Frm.BringToFront()
        Frm.redo()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Opens a fixed web address through the system's default handler for it.
        Dim RemoteWeb As String = "https://www.youtube.com/watch?v=_HAzOmayWBY"
        System.Diagnostics.Process.Start(RemoteWeb)
    End Sub
End Class
