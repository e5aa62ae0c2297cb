''' <summary>The LAS text viewer, the file splitter, the big file, header data to csv, modify heading.</summary>
Public Class TextToolTests

    Private Shared Function Viewer() As ZalsaTor.frmLasViewer
        ' The form is looked up again on each use, so every step acts on the newest viewer that is
        ' not disposed.
        Return Application.OpenForms.OfType(Of ZalsaTor.frmLasViewer)().Last(Function(f) Not f.IsDisposed)
    End Function

    <Fact>
    Public Sub TheViewerShowsTheTextOfTheChosenFile()
        Dim names As String() = SelectNew(L20)
        Ui(Sub()
               Main.LASViewerToolStripMenuItem.PerformClick()
               Viewer().uxFilePath.Text = names(0)
               Viewer().Button1.PerformClick()
               Assert.Equal(names(0), Viewer().uxFilePath.Text)
               ' Carriage returns are removed from both sides so the comparison does not depend on
               ' line endings.
               Assert.Equal(L20.Replace(vbCr, ""), Viewer().TextBox1.Text.Replace(vbCr, ""))
               Viewer().Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub TheSplitterWritesPartsOfTheGivenLineCountAndTheRestLast()
        Dim names As String() = SelectNew(L20)
        Ui(Sub()
               ' The designer hides and disables this item.
               Main.SplitFileInto100000LineFilesToolStripMenuItem.Enabled = True
               Main.SplitFileInto100000LineFilesToolStripMenuItem.PerformClick()
               Assert.Equal("Split text file into multiple files", Viewer().Text)
               Viewer().uxNumLines.Text = "10"
               Viewer().uxFilePath.Text = names(0)
               Viewer().Button1.PerformClick()
               Viewer().Close()
           End Sub)
        Dim parts As String() = Enumerable.Range(1, 3).Select(Function(i) names(0).Replace(".las", "_" & i & ".las")).ToArray()
        ' With 10 lines per part, the 28-line file gives _1 and _2 of 10 lines each and _3 with
        ' the 8 left. Joined in order, the parts equal the source.
        Assert.Equal(New Integer() {10, 10, 8}, parts.Select(Function(f) File.ReadAllLines(f).Length).ToArray())
        Assert.Equal(File.ReadAllLines(names(0)), parts.SelectMany(Function(f) File.ReadAllLines(f)).ToArray())
        Assert.False(File.Exists(names(0).Replace(".las", "_4.las")))
    End Sub

    <Fact>
    Public Sub TheBigFileRepeatsTheDataLinesToTheLineCount()
        SelectNew(L20)
        Ui(Sub()
               ' The designer hides and disables this item.
               Main.GenBigFileToolStripMenuItem.Enabled = True
               Main.GenBigFileToolStripMenuItem.PerformClick()
               Last(Of ZalsaTor.frmGenBigFile)().uxNumLines.Text = "30"
               Last(Of ZalsaTor.frmGenBigFile)().uxContinue.PerformClick()
           End Sub)
        Dim lines As String() = File.ReadAllLines(P("C:\BradeRo\Output") & "/f0_big.las")
        Assert.Equal(30, lines.Length)
        ' The data lines repeat in order: the last three show 1002.0 followed by 1000.0 again as
        ' the cycle restarts.
        Assert.Equal({"1002.0 70.0 2540", "1000.0 50.0 2500", "1000.5 -999.25 2510"}, lines.Skip(27).ToArray())
    End Sub

    <Fact>
    Public Sub HeaderDataGoesToCsvWithCommasQuoted()
        Dim names As String() = SelectNew(L20.Replace("ACME OIL", "ACME, ""BIG"" OIL"), L12)
        ' Deleting the csv first means the lines read below come from this run only.
        File.Delete(P("C:\BradeRo\Output") & "/HeaderData.csv")
        Ui(Sub()
               Main.CollectLASHeaderDataIntoCvsFileToolStripMenuItem.PerformClick()
               Last(Of ZalsaTor.frmCollectHeaderData)().uxContinue.PerformClick()
           End Sub)
        Dim lines As String() = File.ReadAllLines(P("C:\BradeRo\Output") & "/HeaderData.csv")
        Assert.Equal("File,STRT,STOP,STEP,NULL,COMP,WELL,FLD,LOC,DATE,UWI,API", lines(0))
        ' The company value with a comma is wrapped in quotes and its inner quotes are doubled, so
        ' it stays one field.
        Assert.Equal(names(0) & ",1000.0,1002.0,0.5,-999.25,""ACME, """"BIG"""" OIL"",ACME 1-2,WILDCAT,01-02-003-04W5,2020-01-01,100010200304W500,42-501-20130-03-00", lines(1))
        ' Values are written as they stand in the header, four decimals kept, and fields the file
        ' lacks stay empty.
        Assert.Equal(names(1) & ",1000.0000,1000.5000,0.5000,-999.25,ANY OIL COMPANY INC.,,,,,100123401234W500,", lines(2))
    End Sub

End Class
