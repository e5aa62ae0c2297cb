Imports System.IO
Imports System.Text
Imports Bradero.InstallKey.Inst
Imports LomaCons.InstallKey.ClientSide
Imports LomaCons.InstallKey.Common

''' <summary>
''' Form to allow user to get licence information. 
''' </summary>
''' <remarks></remarks>
Public Class frmLicenceInfo

  ''' <summary>
  ''' Class String Builder. 
  ''' </summary>
  ''' <remarks></remarks>
  Private sb As StringBuilder

  ''' <summary>
  ''' Handles the close button click. 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub uxClose_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles uxClose.Click

    Me.Close()

  End Sub

  ''' <summary>
  ''' Handles the load of the form. 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub Form1_Load(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles MyBase.Load

    ' The validator's IsValidated flag decides whether the form opens with the customer details or
    ' "Not validated".
    Dim cV As ClientSideValidator = InstallKey.GetValidator()

    If cV.IsValidated = False Then
      uxTextBox.Text = "Not validated"

    Else
      uxTextBox.Text = "Validated " + vbNewLine
      uxTextBox.Text = SuretyContentforDispaly(InstallKey.GetValidator())

    End If

    uxTextBox.Refresh()

  End Sub

  ''' <summary>
  ''' Handles the browse button click. 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub uxBrowse_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs)

    Return

  End Sub

  ''' <summary>
  ''' Handles the browse file button click. 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub uxBrowseFile_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs)

    Return

  End Sub

  ''' <summary>
  ''' Displays the surety content. 
  ''' </summary>
  ''' <param name="cv"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Private Function SuretyContentforDispaly(ByVal cv As ClientSideValidator) As String

    Dim sb As New StringBuilder()
    sb.Append("Customer Name:  ")
    sb.Append(cv.LocalSuretyContent.CustomerName)
    sb.AppendLine()
    Return sb.ToString()

  End Function

  ''' <summary>
  ''' Applies the validated surety. 
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub ApplyValidatedSurety()

    Dim ofd As New OpenFileDialog()
    ofd.DefaultExt = "xml"
    ofd.Filter = "Xml files (*.xml)|*.xml|All files (*.*)|*.*"
    ofd.Title = "Select a validated surety"

    ' Puts the process current directory back after the dialog closes, so later relative paths are
    ' not moved by the user's browsing.
    ofd.RestoreDirectory = True

    ' Cancelling the dialog returns before the validator is touched, so the licence state is
    ' unchanged.
    If ofd.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then

      Return

    End If

    Dim filePath As String = ofd.FileName

    Dim fs As FileStream

    Dim sb As New System.Text.StringBuilder()

    ' The file is read in full before the validator is fetched. Errors from opening or reading it
    ' are outside the Try below.
    fs = New FileStream(filePath, FileMode.Open, FileAccess.Read)
    Dim sw As StringWriter = New StringWriter(sb)
    Dim sr As StreamReader = New StreamReader(fs)

    sw.Write(sr.ReadToEnd())

    sr.Close()
    sw.Flush()
    sw.Close()
    fs.Close()

    Dim cV As ClientSideValidator = InstallKey.GetValidator()

    ' Only InstallKeyException is reported as a failure here. The success box is shown only when
    ' the apply step returns normally.
    Try
      cV.ApplyValidatedSurety(sb.ToString())

    Catch ex As InstallKeyException
      System.Windows.Forms.MessageBox.Show(ex.Message, "Failure", MessageBoxButtons.OK, _
                                           System.Windows.Forms.MessageBoxIcon.Error)
      Return
    End Try

    System.Windows.Forms.MessageBox.Show("Manual Validation Successful", "Success", MessageBoxButtons.OK, _
                                         System.Windows.Forms.MessageBoxIcon.Information)

  End Sub

  ''' <summary>
  ''' Exports the surety to file. 
  ''' </summary>
  ''' <param name="keyValue"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Private Function ExportSurety(ByVal keyValue As String) As Boolean
    ' In Visual Basic, comparing a String to Nothing is also true for an empty string, so an empty
    ' box stops here. A box holding only spaces does not.
    If (uxActivationCode.Text = Nothing) Then

      System.Windows.Forms.MessageBox.Show("Please enter your activation code")

      Return False
    End If

    Dim filePath As New StringBuilder()

    Dim fbd As New System.Windows.Forms.FolderBrowserDialog()
    fbd.Description = "Select the folder to export the unvalidated surety to"
    fbd.ShowNewFolderButton = True

    ' Cancelling the folder choice returns False before any surety is requested or file written.
    If fbd.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
      Return False
    End If

    filePath.Append(fbd.SelectedPath)
    filePath.Append(System.IO.Path.DirectorySeparatorChar)

    Dim fileName As New System.Text.StringBuilder()
    fileName.Append("Unvalidated")

    ' Characters that Windows does not allow in file names are dropped from the code to form the
    ' name, so "AB/12:C" becomes "UnvalidatedAB12C.xml".
    Dim invalidChars = New List(Of Char)(System.IO.Path.GetInvalidFileNameChars)

    For Each c As Char In uxActivationCode.Text
      If (invalidChars.Contains(c) = False) Then
        fileName.Append(c)
      End If
    Next

    filePath.Append(fileName.ToString())
    filePath.Append(".xml")

    Dim cV As ClientSideValidator = InstallKey.GetValidator()

    Dim unvalidatedSuretyContent As String

    Dim installPropertyBag As IDictionary(Of String, Object) = InstallKey.GetInitialPropertyBag()

    ' Uses the overload with the install property bag when one exists, and the key-only overload
    ' when it is Nothing.
    If (installPropertyBag IsNot Nothing) Then
      unvalidatedSuretyContent = cV.GetUnvalidatedSurety(keyValue, installPropertyBag)
    Else
      unvalidatedSuretyContent = cV.GetUnvalidatedSurety(keyValue)
    End If


    ' A second export with the same code replaces the earlier file in that folder.
    If (System.IO.File.Exists(filePath.ToString())) Then
      System.IO.File.Delete(filePath.ToString())
    End If
    Dim fs As New FileStream(filePath.ToString(), FileMode.Create, FileAccess.Write)
    Dim tw As TextWriter = New StreamWriter(fs)
    tw.Write(unvalidatedSuretyContent)
    tw.Flush()
    tw.Close()

    uxTextBox.Text = "The unvalidated surety has been saved to" + vbNewLine + vbNewLine + filePath.ToString() +
                     vbNewLine + vbNewLine + "Please email this file as an attachment to support@software-vendor.example" +
                     " We will then send you a validate surety key that will allow you to activate the software."

    Dim dr As System.Windows.Forms.DialogResult

    If dr <> System.Windows.Forms.DialogResult.OK Then
      Return False
    End If

    Return True
  End Function

  ''' <summary>
  ''' Handles the export unvalidated surety button click. 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub uxExportUnvalidatedSurety_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles uxExportUnvalidatedSurety.Click


    Dim sb As New StringBuilder()

    sb.AppendLine()
    uxTextBox.Text = sb.ToString()
    ' The code is passed exactly as typed. Invalid file name characters are stripped only from the
    ' file name, not from the key value.
    ExportSurety(uxActivationCode.Text)

  End Sub

  ''' <summary>
  ''' Handles the licence status button click. 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub uxLicenceStatus_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles uxLicenceStatus.Click

    ' Repeats the status check from load, so the panel can be refreshed after a validated surety
    ' has been applied.
    Dim cV As ClientSideValidator = InstallKey.GetValidator()

    If cV.IsValidated = False Then
      uxTextBox.Text = "Not validated"

    Else
      uxTextBox.Text = "Validated "
      uxTextBox.Text = SuretyContentforDispaly(InstallKey.GetValidator())

    End If

  End Sub

  ''' <summary>
  ''' Handles the import and apply surety button click. 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub uxImportAndApplyValidatedSurety_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles uxImportAndApplyValidatedSurety.Click

    ApplyValidatedSurety()

  End Sub

  ''' <summary>
  ''' Handles the go to website button click. 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub uxWebsite_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles uxWebsite.Click

    Dim strWebLink As String = ("https://software-vendor.example")
    ' The address is opened through the shell, which hands it to the default browser.
    Process.Start(strWebLink)

  End Sub

End Class
