''' <summary>
''' Screens that nothing in the main window opens: the tests open them as the program would (New,
''' MdiParent = Main, Show) and use their own buttons. Then the registration web service.
''' </summary>
Public Class NoMenuTests

    <Fact>
    Public Sub LicenceInfoIsNotValidatedWritesTheUnvalidatedSuretyAndRefusesAValidatedOne()
        App.Start()
        Dim dir As String = Directory.CreateDirectory(P("surety")).FullName
        Dim validated As String = Path.Combine(dir, "Validated.xml")
        File.WriteAllText(validated, "<Surety><SureKeyValue>ZT-1234</SureKeyValue></Surety>")
        Messages.Clear()
        Ui(Sub()
               Dim form As New ZalsaTor.frmLicenceInfo With {.MdiParent = Main}
               form.Show()
               Assert.Equal("Not validated", form.uxTextBox.Text)
               form.uxActivationCode.Text = "ZT-1234"
               App.DialogPath = dir
               form.uxExportUnvalidatedSurety.PerformClick()
               Assert.Contains(Path.Combine(dir, "UnvalidatedZT-1234.xml"), form.uxTextBox.Text)
               App.DialogPath = validated
               form.uxImportAndApplyValidatedSurety.PerformClick()
               form.uxLicenceStatus.PerformClick()
               Assert.Equal("Not validated", form.uxTextBox.Text)
               form.Close()
           End Sub)
        Dim surety As String = File.ReadAllText(Path.Combine(dir, "UnvalidatedZT-1234.xml"))
        Assert.Contains("<SureKeyValue>ZT-1234</SureKeyValue>", surety)
        Assert.Contains("<Property Name=""YourNameValue"">v19</Property>", surety)
        Assert.Equal({"The validated surety could not be verified: the licence server refused it."}, Messages)
    End Sub

    <Fact>
    Public Sub OcrTestReportsThatTheEngineIsMissing()
        App.Start()
        Dim image As String = P("page.bmp")
        Using b As New Drawing.Bitmap(2, 2)
            b.Save(image)
        End Using
        Messages.Clear()
        Ui(Sub()
               Dim form As New ZalsaTor.TocrTestFrm With {.MdiParent = Main}
               form.Show()
               App.DialogPath = image
               form.uxBrowse.PerformClick()
               Assert.NotNull(form.uxPictureBox1.BackgroundImage)
               form.uxContinue.PerformClick()
               form.Close()
           End Sub)
        Assert.Equal({"The TOCR engine is not installed on this machine, so " & image & " was not read."}, Messages)
    End Sub

End Class
