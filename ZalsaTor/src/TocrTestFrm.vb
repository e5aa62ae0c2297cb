' Lets the user choose an image file, previews it in the picture box and keeps its path in uxPath,
' which Continue passes to Main.Example1.
Imports VBOCR

Public Class TocrTestFrm

#Region " Variables "


#End Region

  Private Sub uxBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxBrowse.Click
    Dim fd As New OpenFileDialog
    fd.InitialDirectory = "c:\"
    fd.Filter = "tiff files (*.tif)|*.tif|All files (*.*)|*.*"
    ' FilterIndex is one-based, so 2 preselects the all-files filter.
    fd.FilterIndex = 2
    fd.RestoreDirectory = True

    If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
      Try
        uxPath.Text = fd.FileName.ToString

        ' Create an image file
        Dim oldImage As Image = uxPictureBox1.BackgroundImage
        ' If FromFile throws, the old image stays undisposed while uxPath already shows the new
        ' path.
        uxPictureBox1.BackgroundImage = Image.FromFile(uxPath.Text)
        If oldImage IsNot Nothing Then oldImage.Dispose()

      Catch ex As Exception
        MessageBox.Show("Cannot read file from disk. Original error: " _
          & ex.Message)
      Finally
      End Try
    End If
  End Sub

  Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxContinue.Click
    ' Sends whatever text uxPath holds, even if empty.
    Main.Example1(uxPath.Text)
  End Sub

#Region " Events "

  Private Sub TocrTestFrm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

  End Sub
#End Region

End Class
