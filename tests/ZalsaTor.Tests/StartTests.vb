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
    Public Sub FileExitEndsTheProgram()
        Ui(Sub() Main.MFileExit.PerformClick())
        Assert.True(App.Ended(20))
    End Sub

End Class
