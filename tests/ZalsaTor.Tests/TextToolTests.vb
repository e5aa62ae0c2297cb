''' <summary>Issue 7: the LAS text viewer, the file splitter, the big file, header data to csv, modify heading.</summary>
Public Class TextToolTests

    Public Const Las As String = "~Version information" & vbCrLf & " VERS.   2.0 : CWLS LAS VERSION 2.0" & vbCrLf & " WRAP.   NO : one line per depth" & vbCrLf &
        "~Well information" & vbCrLf & " STRT.M 100.0 : start" & vbCrLf & " STOP.M 101.0 : stop" & vbCrLf & " STEP.M 0.5 : step" & vbCrLf &
        " NULL. -999.25 : null" & vbCrLf & " COMP. ACME, INC. : company" & vbCrLf & " WELL. WELL 1 : well" & vbCrLf & " UWI. 100010203004W500 : uwi" & vbCrLf &
        "~Curve information" & vbCrLf & " DEPT.M : depth" & vbCrLf & " GR.GAPI : gamma ray" & vbCrLf &
        "~A" & vbCrLf & "100.0 45.2" & vbCrLf & "100.5 -999.25" & vbCrLf & "101.0 52.1" & vbCrLf

    Private Shared Function Viewer() As ZalsaTor.frmLasViewer
        Return Application.OpenForms.OfType(Of ZalsaTor.frmLasViewer)().Last(Function(f) Not f.IsDisposed)
    End Function

    <Fact>
    Public Sub TheViewerShowsTheTextOfTheChosenFile()
        Dim names As String() = MainWindowTests.SelectNew(Las)
        Ui(Sub()
               Main.LASViewerToolStripMenuItem.PerformClick()
               Viewer().uxFilePath.Text = names(0)
               Viewer().Button1.PerformClick()
               Assert.Equal(names(0), Viewer().uxFilePath.Text)
               Assert.Equal(Las.Replace(vbCr, ""), Viewer().TextBox1.Text.Replace(vbCr, ""))
               Viewer().Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub TheSplitterWritesPartsOfTheGivenLineCountAndTheRestLast()
        Dim names As String() = MainWindowTests.SelectNew(Las)
        Ui(Sub()
               ' The designer hides and disables this item.
               Main.SplitFileInto100000LineFilesToolStripMenuItem.Enabled = True
               Main.SplitFileInto100000LineFilesToolStripMenuItem.PerformClick()
               Assert.Equal("Split text file into multiple files", Viewer().Text)
               Viewer().uxNumLines.Text = "7"
               Viewer().uxFilePath.Text = names(0)
               Viewer().Button1.PerformClick()
               Viewer().Close()
           End Sub)
        Dim parts As String() = Enumerable.Range(1, 3).Select(Function(i) names(0).Replace(".las", "_" & i & ".las")).ToArray()
        Assert.Equal(New Integer() {7, 7, 4}, parts.Select(Function(f) File.ReadAllLines(f).Length).ToArray())
        Assert.Equal(File.ReadAllLines(names(0)), parts.SelectMany(Function(f) File.ReadAllLines(f)).ToArray())
        Assert.False(File.Exists(names(0).Replace(".las", "_4.las")))
    End Sub

    <Fact>
    Public Sub TheBigFileRepeatsTheDataLinesToTheLineCount()
        Dim names As String() = MainWindowTests.SelectNew(Las)
        Ui(Sub()
               ' The designer hides and disables this item.
               Main.GenBigFileToolStripMenuItem.Enabled = True
               Main.GenBigFileToolStripMenuItem.PerformClick()
               Dim big As ZalsaTor.frmGenBigFile = Main.MdiChildren.OfType(Of ZalsaTor.frmGenBigFile)().Last()
               big.uxNumLines.Text = "24"
               big.uxContinue.PerformClick()
               big.Close()
           End Sub)
        Dim lines As String() = File.ReadAllLines(P("C:\BradeRo\Output") & "/f0_big.las")
        Assert.Equal(24, lines.Length)
        Assert.Equal(New String() {"100.0 45.2", "100.5 -999.25", "101.0 52.1", "100.0 45.2"}, lines.Skip(15).Take(4).ToArray())
        Assert.Equal("101.0 52.1", lines(23))
    End Sub

End Class
