''' <summary>
''' Drives the main MDI window through its menus and buttons to check file selection, the ten-file
''' limit, saving, preferences, the well identifier box and the instructions screen. SelectNew is
''' used by the other test classes too. It writes each content string to f0.las, f1.las and so on in
''' a fresh folder, selects them through File &gt; Select Files, and returns their paths in argument
''' order. Child returns the last MDI child of a given type, so a test can reach the form that its
''' own click opened. The preferences test restores the shipped preferences file and the UWI setting
''' in Finally.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Takes the last MDI child of type T. Last throws when there is none, so a form that failed to
    ''' open fails the test at once.
    ''' </summary>
    Private Shared Function Child(Of T As Form)() As T
        Return Main.MdiChildren.OfType(Of T)().Last()
    End Function

    ''' <summary>Makes files in the working folder and selects them through File > Select Files.</summary>
    Public Shared Function SelectNew(ByVal ParamArray contents() As String) As String()
        App.Start()
        ' A random six-character folder name keeps the files of separate calls apart.
        Dim dir As String = Path.Combine(App.Folder, "in" & Guid.NewGuid().ToString("N").Substring(0, 6))
        Directory.CreateDirectory(dir)
        ' Each name follows its argument index: contents(0) goes to f0.las, contents(1) to f1.las.
        ' Other tests rely on this, for example when they look for FaultyFiles/f1.las.
        Dim names As String() = contents.Select(Function(c, i) Path.Combine(dir, "f" & i & ".las")).ToArray()
        For i As Integer = 0 To names.Length - 1
            File.WriteAllText(names(i), contents(i))
        Next
        Ui(Sub()
               Main.MOpen.PerformClick()
               Child(Of ZalsaTor.frmFileOpen)().SelectFiles(names)
           End Sub)
        Return names
    End Function

    <Fact>
    Public Sub SelectFilesFillsTheActiveListUpToTheTenFileLimit()
        Messages.Clear()
        ' The limit is switched on before the twelve files are selected, so only the first ten,
        ' names(0) to names(9), enter the list, and a "limited to 10" message appears.
        Ui(Sub() Main.limitListCount = True)
        Dim names As String() = SelectNew(Enumerable.Repeat("x", 12).ToArray())
        Ui(Sub()
               Main.limitListCount = False
               Assert.Equal("10", Child(Of ZalsaTor.frmFileOpen)().uxNumFiles.Text)
               Main.MViewWellList.PerformClick()
               Assert.Equal(names.Take(10).ToArray(), Child(Of ZalsaTor.frmHelp)().ListBox1.Items.Cast(Of String).ToArray())
           End Sub)
        Assert.Contains(Messages, Function(m) m.Contains("limited to 10"))
    End Sub

    <Fact>
    Public Sub SaveCopiesTheActiveFilesIntoTheChosenFolder()
        Dim names As String() = SelectNew("a", "b")
        ' A numeric extension is saved as .las.
        Dim w3 As String = Path.Combine(Path.GetDirectoryName(names(0)), "W3.005")
        ' W3.005 sits beside the other files and is added by the second SelectFiles call below.
        File.WriteAllText(w3, "c")
        Dim dest As String = Directory.CreateDirectory(Path.Combine(App.Folder, "saved")).FullName
        Ui(Sub()
               Child(Of ZalsaTor.frmFileOpen)().SelectFiles(names.Concat({w3}).ToArray())
               ' The save reads its destination folder from selectedpath2, so the path is set
               ' before the button is pressed.
               Main.selectedpath2 = dest
               Main.ToolStripButton3.PerformClick()
               Child(Of ZalsaTor.frmHelp)().UxSaveFiles.PerformClick()
           End Sub)
        ' The copies keep their names, except that the numeric extension .005 becomes .las. The
        ' active list then points at the copies in dest, in selection order.
        Assert.Equal({"f0.las", "f1.las", "W3.las"}.Select(Function(n) Path.Combine(dest, n)), Wells())
        Assert.Equal({"b", "c"}, {File.ReadAllText(Path.Combine(dest, "f1.las")), File.ReadAllText(Path.Combine(dest, "W3.las"))})
    End Sub

    <Fact>
    Public Sub PreferencesAreSavedAndReadBackByTheNextLoad()
        Dim prefs As String = P("C:\BradeRo\Help\Preferences.txt")
        ' The shipped text is kept so that Finally can restore it, even if an assertion fails.
        Dim shipped As String = File.ReadAllText(prefs)
        Try
            Ui(Sub()
                   Main.ProgramOptionsToolStripMenuItem1.PerformClick()
                   Dim options As ZalsaTor.frmOptions = Child(Of ZalsaTor.frmOptions)()
                   options.uxIsApi.Checked = True
                   options.uxOK.PerformClick()
                   Assert.True(options.IsDisposed)
                   Assert.Contains("wellIdentifier api", File.ReadAllText(prefs))
                   ' wellId is cleared and then the Load handler is called directly. This shows
                   ' that API comes back from the saved file, not from memory.
                   ZalsaTor.MDIForm1.wellId = Nothing
                   Main.MDIForm1_Load(Main, EventArgs.Empty)
                   Assert.Equal("API", Main.UxWellIdButton.Text)
                   Assert.Equal("api", ZalsaTor.MDIForm1.wellId)
               End Sub)
        Finally
            File.WriteAllText(prefs, shipped)
            ' Setting the box back to UWI also resets wellId to uwi, as the next test shows.
            Ui(Sub() Main.UxWellIdButton.SelectedItem = "UWI")
        End Try
    End Sub

    <Fact>
    Public Sub TheWellIdentifierBoxSetsUwiOrApi()
        Ui(Sub()
               Main.UxWellIdButton.SelectedItem = "API"
               Assert.Equal("api", ZalsaTor.MDIForm1.wellId)
               Main.UxWellIdButton.SelectedItem = "UWI"
               Assert.Equal("uwi", ZalsaTor.MDIForm1.wellId)
           End Sub)
    End Sub

    <Fact>
    Public Sub TheInstructionsCanBeKeptFromShowingOnStart()
        Ui(Sub()
               ' The flag starts True, so the test shows that checking the box, not the menu
               ' click, clears it.
               ZalsaTor.MDIForm1.flgShowOverviewFrm = True
               Main.VeviewToolStripMenuItem.PerformClick()
               Dim help As ZalsaTor.frmHelp = Child(Of ZalsaTor.frmHelp)()
               Assert.Equal("Instructions", help.Text)
               Assert.Contains("Select Files", help.TextBox1.Text)
               help.UxDoNotShowAgain.Checked = True
               Assert.False(ZalsaTor.MDIForm1.flgShowOverviewFrm)
           End Sub)
    End Sub

End Class
