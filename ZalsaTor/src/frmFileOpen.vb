Imports BradeRo.SupportObj

Public Class frmFileOpen

    Private Sub uxBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxBrowse.Click
        Dim fd As New OpenFileDialog
        fd.InitialDirectory = MDIForm1.selectedpath2
        fd.Filter = "LAS files (*.las)|*.las|All files (*.*)|*.*"
        fd.FilterIndex = 2
        fd.Multiselect = True
        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SelectFiles(fd.FileNames)
        End If
    End Sub

    ''' <summary>
    ''' The chosen files become the active file list. With "Limit input to 10 files" set, only the
    ''' first ten are taken and the user is told.
    ''' </summary>
    Public Sub SelectFiles(ByVal fileNames() As String)
        Dim nWellList As New WellList
        nWellList.ClearWellList()
        ListBox1.Items.Clear()
        For Each fileName As String In fileNames
            If MDIForm1.limitListCount AndAlso nWellList.GetWellList.Count = 10 Then
                MessageBox.Show("The input is limited to 10 files: only the first 10 files were taken.")
                Exit For
            End If
            nWellList.AddWell(fileName)
            ListBox1.Items.Add(fileName)
        Next
        uxNumFiles.Text = nWellList.GetWellList.Count.ToString
    End Sub

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

End Class
