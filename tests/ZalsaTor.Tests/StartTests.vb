''' <summary>
''' StartTests starts the program and, on the UI thread, checks the main window built from the
''' shipped preferences: the File menu, the UWI and API choice with UWI shown, and the title. It
''' also checks that the log opens with a line of stars. ExitTests ends the program: after a No to
''' the unsaved-files question the window stays, and File Exit with Yes ends it.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsTheMainWindowFromTheShippedPreferences()
        App.Start()
        Ui(Sub()
               Assert.Equal("File", Main.mFile.Text)
               Assert.True(Main.MOpen.Available OrElse Main.mFile.HasDropDownItems)
               Assert.Equal(New Object() {"UWI", "API"}, Main.UxWellIdButton.Items.Cast(Of Object).ToArray())
               Assert.Equal("UWI", Main.UxWellIdButton.Text)
               Assert.StartsWith("Las Applications", Main.Text)
           End Sub)
        Dim log As String() = File.ReadAllLines(P("C:\BradeRo\BradeRo.log"))
        Assert.Contains("************************", log(0))
    End Sub

End Class

''' <summary>Runs last (see RunOrder): it ends the program.</summary>
Public Class ExitTests

    <Fact>
    Public Sub ANoToTheUnsavedFilesQuestionKeepsTheWindowAndFileExitEndsTheProgram()
        SelectNew("a")
        ' Clearing the private saved flag is what makes closing ask the question.
        GetType(ZalsaTor.MDIForm1).GetField("saved", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Main, False)
        Messages.Clear()
        App.Answer = DialogResult.No
        Ui(Sub() Main.Close())
        Assert.Equal({"The processed files have not been saved. Exit anyway?"}, Messages)
        Assert.False(App.Ended(1))
        Assert.True(Ui(Function() Main.Visible))
        App.Answer = DialogResult.Yes
        Ui(Sub() Main.MFileExit.PerformClick())
        Assert.True(App.Ended(20))
    End Sub

End Class
