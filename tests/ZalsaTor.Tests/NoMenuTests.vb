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
        ' A validated surety with the same key, which the import further down is expected to
        ' refuse.
        File.WriteAllText(validated, "<Surety><SureKeyValue>ZT-1234</SureKeyValue></Surety>")
        Messages.Clear()
        Ui(Sub()
               Dim form As New ZalsaTor.frmLicenceInfo With {.MdiParent = Main}
               form.Show()
               Assert.Equal("Not validated", form.uxTextBox.Text)
               form.uxActivationCode.Text = "ZT-1234"
               ' App.DialogPath is set before each button: first the folder for the export, then
               ' the validated file for the import.
               App.DialogPath = dir
               form.uxExportUnvalidatedSurety.PerformClick()
               Assert.Contains(Path.Combine(dir, "UnvalidatedZT-1234.xml"), form.uxTextBox.Text)
               App.DialogPath = validated
               form.uxImportAndApplyValidatedSurety.PerformClick()
               ' The status still reads Not validated, because the import was refused with the
               ' single message checked at the end.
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
        ' A blank 2 x 2 bitmap is enough, since the test only needs an image that Browse can show
        ' before Continue reports the missing engine.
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

    ''' <summary>Serves the web folder as the README does, with the built assembly, on a free port.</summary>
    <Fact>
    Public Sub RegistrationServiceAnswersItsWsdlAndARegisterInstallationCall()
        ' The web folder is rebuilt beside the test binaries from the repository copy. The built
        ' executable is copied into bin as ZalsaTor.dll, so the service runs code from this build.
        Dim web As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "web")
        Directory.CreateDirectory(Path.Combine(web, "bin"))
        For Each f As String In Directory.GetFiles(Path.Combine(RepoRoot, "ZalsaTor", "web"))
            File.Copy(f, Path.Combine(web, Path.GetFileName(f)), True)
        Next
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ZalsaTor.exe"), Path.Combine(web, "bin", "ZalsaTor.dll"), True)
        ' Port 0 gets a free port from the OS. It is released at once and handed to the server
        ' through the PORT variable.
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim port As Integer = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
        ' -D keeps lighttpd in the foreground, so the started process is the server itself and can
        ' be killed in Finally.
        Dim info As New ProcessStartInfo("lighttpd", "-D -f lighttpd.conf") With {.WorkingDirectory = web, .UseShellExecute = False}
        info.EnvironmentVariables("PORT") = CStr(port)
        Dim url As String = "http://127.0.0.1:" & port & "/Registration.asmx"
        Using host As Process = Process.Start(info), client As New Net.WebClient
            Try
                Dim wsdl As String = Nothing
                ' Polls up to 100 times, 200 ms apart (about 20 s), while the server starts. The
                ' When filter lets the 100th WebException escape and fail the test.
                For i As Integer = 1 To 100
                    Try
                        wsdl = client.DownloadString(url & "?WSDL")
                        Exit For
                    Catch ex As Net.WebException When i < 100
                        Threading.Thread.Sleep(200)
                    End Try
                Next
                Assert.Contains("<s:element name=""RegisterInstallation"">", wsdl)
                client.Headers("Content-Type") = "text/xml; charset=utf-8"
                ' The SOAPAction header names the operation as its namespace plus its name, the
                ' value the service dispatches on.
                client.Headers("SOAPAction") = """http://registration.example/RegistrationService/RegisterInstallation"""
                ' Mono has no OLE DB: the connection's constructor throws, so the call ends in a fault.
                Dim fault As Net.WebException = Assert.Throws(Of Net.WebException)(
                    Sub() client.UploadString(url, "<Envelope xmlns=""http://schemas.xmlsoap.org/soap/envelope/""><Body>" &
                        "<RegisterInstallation xmlns=""http://registration.example/RegistrationService""><strComputerName>pc1</strComputerName>" &
                        "</RegisterInstallation></Body></Envelope>"))
                ' The fault body is read from the error response, which carries the SOAP fault
                ' text and its server stack trace.
                Dim answer As String = New StreamReader(fault.Response.GetResponseStream()).ReadToEnd()
                Assert.Contains("OleDb is not implemented", answer)
                Assert.Contains("at ZalsaTor.Service.RegisterInstallation", answer)
            Finally
                ' kill sends the default TERM signal. Waiting up to 20 s lets the server exit
                ' before Using disposes the handle.
                Process.Start("kill", CStr(host.Id)).WaitForExit()
                host.WaitForExit(20000)
            End Try
        End Using
    End Sub

End Class
