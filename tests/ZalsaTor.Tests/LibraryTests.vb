Imports BradeRo.SupportObj
Imports ZalsaTor

''' <summary>
''' The well data library and the Excel converters, each from its menu item up to its
''' database call. No Access, Excel provider or SQL Server runs here, and Mono has no OleDb.
''' </summary>
Public Class LibraryTests

    ''' <summary>SQL Server at a port of 127.0.0.1 that nothing listens on; no password yet.</summary>
    Private Shared Sub ClosedSqlServer()
        ' Binding to port 0 makes the OS pick a free loopback port. Stopping the listener right
        ' away leaves that port closed, so the SQL Server connection is refused instead of
        ' reaching a real server.
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        MDIForm1.sqlServerConStr = "Data Source=127.0.0.1," & CType(free.LocalEndpoint, Net.IPEndPoint).Port & ";Connect Timeout=5;User ID=sa;Password="
        free.Stop()
        ' With no stored password, the SQL path has to pass through the LogIn form. The search
        ' test checks that sqlpwd is still Nothing when it ends.
        MDIForm1.sqlpwd = Nothing
    End Sub

    Private Shared Sub LogInWith(ByVal password As String)
        ' The handler fills in the LogIn form and presses OK. Afterward the tests assert App.Modal
        ' is Nothing, which shows that the login dialog was actually reached.
        App.Modal = Sub(f)
                        CType(f, LogIn).uxPassword.Text = password
                        CType(f, LogIn).uxOK.PerformClick()
                    End Sub
    End Sub

    ''' <summary>Makes a workbook in the working folder and selects it through File > Select Files.</summary>
    Private Shared Sub SelectBook(ByVal book As String, ByVal text As String)
        App.Start()
        File.WriteAllText(P(book), text)
        Ui(Sub()
               Main.MOpen.PerformClick()
               Last(Of frmFileOpen)().SelectFiles({book})
           End Sub)
    End Sub

    <Fact>
    Public Sub SearchALibraryShowsTheChosenArchiveUpToItsConnection()
        ' Both archive kinds use the same menu item. The isMsAccessArchive and isSqlArchive flags
        ' pick which viewer label and which connection path run.
        ClosedSqlServer()
        Messages.Clear()
        Try
            MDIForm1.isMsAccessArchive = True
            Ui(Sub()
                   Main.SearchLibraryToolStripMenuItem.PerformClick()
                   Assert.Equal("MS Access database", Last(Of frmDbViewer)().Label1.Text)
               End Sub)
            ' The Access flag is cleared before the SQL flag is set, so only one archive kind is
            ' chosen at a time.
            MDIForm1.isMsAccessArchive = False
            MDIForm1.isSqlArchive = True
            LogInWith("pw")
            Ui(Sub()
                   Main.SearchLibraryToolStripMenuItem.PerformClick()
                   Assert.Equal("SQL Server database", Last(Of frmDbViewer)().Label1.Text)
               End Sub)
        Finally
            ' Finally resets the shared SQL flag, so later tests start with no archive kind
            ' chosen.
            MDIForm1.isSqlArchive = False
        End Try
        Assert.Null(App.Modal)
        ' Messages holds one error per attempt, in click order. The Access path fails on OleDb,
        ' which Mono lacks, and the SQL path fails connecting to the port that ClosedSqlServer
        ' left closed.
        Assert.Equal("..Error..OleDb is not implemented.", Messages(0))
        Assert.StartsWith("..Error..Snix_Connect", Messages(1))
        Assert.Null(MDIForm1.sqlpwd)
    End Sub

    <Fact>
    Public Sub CreateALibraryTakesThePasswordAndRunsUpToTheReferenceCounter()
        Dim names As String() = SelectNew(L20)
        ' A leftover file in the staging folder, which the run must delete before it numbers
        ' anything.
        File.WriteAllText(P("C:\BradeRo\ReadyForArchiving\old.las"), "x")
        ClosedSqlServer()
        Messages.Clear()
        Try
            Ui(Sub()
                   Main.AddDataToLibraryToolStripMenuItem.PerformClick()
                   Dim pass As frmPassword = Last(Of frmPassword)()
                   ' A wrong password leaves the dialog open and opens no library form. The second
                   ' password closes the dialog and opens frmLibrary2.
                   pass.uxPassword.Text = "1234"
                   pass.uxContinue.PerformClick()
                   Assert.Empty(Main.MdiChildren.OfType(Of frmLibrary2))
                   pass.uxPassword.Text = "6659"
                   pass.uxContinue.PerformClick()
                   Assert.True(pass.IsDisposed)
                   Dim lib2 As frmLibrary2 = Last(Of frmLibrary2)()
                   ' The SQL route passes through the login at step 3. It then fails on the closed
                   ' port while reading the reference counter, and that failure becomes the single
                   ' logged message.
                   lib2.uxRadSql.Checked = True
                   lib2.uxContinue1.PerformClick()
                   LogInWith("pw")
                   lib2.uxContinue3.PerformClick()
                   Assert.Null(App.Modal)
                   ' After switching to Access, step 3 throws the OleDb NotImplementedException
                   ' straight out of the click. It adds nothing to Messages, which holds only the
                   ' SQL error.
                   lib2.uxRadAccess.Checked = True
                   Assert.Equal("OleDb is not implemented.", Assert.Throws(Of NotImplementedException)(Sub() lib2.uxContinue3.PerformClick()).Message)
               End Sub)
        Finally
            ' Clears the shared Access flag, so later tests do not inherit an archive kind.
            MDIForm1.isMsAccessArchive = False
        End Try
        ' The staging folder is emptied, then the counter that names the files is read first.
        Assert.StartsWith("..error getting ref number ..Snix_Connect", Messages.Single())
        Assert.False(File.Exists(P("C:\BradeRo\ReadyForArchiving\old.las")))
        Assert.Contains("Add ref num to files and zipped files ", File.ReadAllLines(P("C:\BradeRo\BradeRo.log")))
        ' The failed run leaves the selected files as the active list, in their original order.
        Assert.Equal(names, Wells())
        ' What RunLib does next with the file: its curves typed by the shipped alias table.
        Dim types As String() = Ui(Function() Module1.GetSubjectAreaType(Module1.ReadAliasTable(), HeadInfo.GetHeadInfo2(names(0))))
        Assert.Equal({"log", "nuclear"}, types.Take(2))
        Assert.Equal("Nu", Module1.GetShortSubject_AreaMnem(types(1)))
    End Sub

    <Fact>
    Public Sub MsExcelToLasCopiesTheWorkbookAndOpensStep2UpToItsOleDbCall()
        ' Mono hands an exception of a Load to Application.ThreadException, or ends the program.
        Dim err As Exception = Nothing
        ' Records the Load failure in err, so it does not end the test process.
        Dim caught As New Threading.ThreadExceptionEventHandler(Sub(o, e) err = e.Exception)
        ' The workbook is plain text. Only its copy to Temp.xls is checked, never its parsing.
        SelectBook("C:\book.xls", "xls")
        Messages.Clear()
        AddHandler Application.ThreadException, caught
        Try
            Ui(Sub()
                   Main.ConvertMSExcelToLAS20DoesNotHandleDateTimeToolStripMenuItem.PerformClick()
                   Dim step1 As FrmToolsMsExcel2LAS = Last(Of FrmToolsMsExcel2LAS)()
                   Assert.Equal("C:\book.xls", step1.uxTextBox1.Text)
                   ' With forPro False, Continue only shows the commercial-version message. With
                   ' forPro True, step 1 is disposed and step 2 opens as a child of Main.
                   Main.forPro = False
                   step1.UxContinue.PerformClick()
                   Main.forPro = True
                   step1.UxContinue.PerformClick()
                   Assert.True(step1.IsDisposed)
                   Assert.Same(Main, Last(Of frmToolsMsExcel2LAS1)().MdiParent)
               End Sub)
        Finally
            ' The handler is removed in Finally so that it cannot swallow exceptions from later
            ' tests.
            RemoveHandler Application.ThreadException, caught
        End Try
        Assert.StartsWith("This routine is only available in the commercial version", Messages.Single())
        Assert.Equal("xls", File.ReadAllText(P("C:\BradeRo\Temp\Temp.xls")))
        ' err is set only by the ThreadException handler. Its stack trace places the OleDb failure
        ' inside step 2's Load handler.
        Assert.Equal("OleDb is not implemented.", err.Message)
        Assert.Contains("frmToolsMsExcel2LAS1_Load", err.StackTrace)
    End Sub

    <Fact>
    Public Sub CoreDataInMsExcelCopiesTheWorkbookAndOpensStep2UpToItsOleDbCall()
        SelectBook("C:\core.xls", "core")
        Messages.Clear()
        Ui(Sub()
               Main.ConvertCoreDateInMSExcelToLAS20ToolStripMenuItem.PerformClick()
               Dim step1 As frmCoreXlsToLas = Last(Of frmCoreXlsToLas)()
               Assert.Equal("C:\core.xls", step1.uxTextBox1.Text)
               ' The same forPro switch as the Excel converter: refused first, then allowed.
               Main.forPro = False
               step1.uxContinue.PerformClick()
               Main.forPro = True
               step1.uxContinue.PerformClick()
               Assert.True(step1.IsDisposed)
               Assert.Same(Main, Last(Of frmCoreXlsToLas1)().MdiParent)
           End Sub)
        Assert.StartsWith("This routine is only available in the commercial version", Messages(0))
        ' Step 2 empties the active list for its output files, then its OleDb Fill fails.
        Assert.Equal("Error...Problems loading file..Possibly cause .xls sheet must be called 'Sheet1'", Messages(1))
        Assert.Equal("core", File.ReadAllText(P("C:\BradeRo\Temp\Temp.xls")))
        ' The active list is still empty, because the failed Fill produced no output files to add.
        Assert.Empty(Wells())
    End Sub

End Class
