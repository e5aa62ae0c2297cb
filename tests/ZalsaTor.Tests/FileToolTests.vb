Imports System.IO.Compression

''' <summary>The file tools of frmChangeExtension, each as MDIForm1 opens it.</summary>
Public Class FileToolTests

    ''' <summary>
    ''' Each tool opens its own frmChangeExtension child; the newest is the one a menu click just
    ''' opened.
    ''' </summary>
    Private Shared Function Tool() As ZalsaTor.frmChangeExtension
        Return Last(Of ZalsaTor.frmChangeExtension)()
    End Function

    <Fact>
    Public Sub ChangeFileExtensions()
        SelectNew(L20, NotLas)
        Ui(Sub()
               Main.ChangeFileExtensionsToolStripMenuItem.PerformClick()
               ' The first Continue has no extension and shows the box checked below; the second,
               ' with .txt, renames both files.
               Tool().uxContinue.PerformClick()
               Tool().uxNewExtension.Text = ".txt"
               Tool().uxContinue.PerformClick()
           End Sub)
        Assert.Contains(Messages, Function(m) m.Contains("Please enter the new extension"))
        Assert.Equal(New String() {"f0.txt", "f1.txt"}, Wells().Select(AddressOf BradeRo.SupportObj.LasFunctions.FileNameWExt).ToArray())
        ' Renaming leaves the content as it was: f1 still holds the plain text.
        Assert.Equal(NotLas, File.ReadAllText(Wells()(1)))
    End Sub

    <Fact>
    Public Sub ChangeTheLas3Delimiter()
        SelectNew(L30, L20)
        Ui(Sub()
               Main.ChangeLAS30DelimiterDLMTABSPACECOMMAToolStripMenuItem.PerformClick()
               ' Only the LAS 3.0 file is converted; the LAS 2.0 input goes to the faulty folder
               ' and leaves the list.
               Tool().uxChangeDLM.Text = "TAB"
               Tool().uxContinue.PerformClick()
           End Sub)
        Dim lines As String() = File.ReadAllLines(Wells().Single())
        Assert.Contains(lines, Function(l) l.StartsWith("DLM.") And l.Contains("TAB"))
        ' The tops line Viking is kept, and the empty value at 1000.5 leaves a trailing tab.
        Assert.Equal({"Viking", "1000.0" & vbTab & "50.0", "1000.5" & vbTab, "1001.0" & vbTab & "60.0"}, lines.Where(Function(l) Char.IsDigit(l(0)) Or l = "Viking").ToArray())
        Assert.True(File.Exists(P("C:\BradeRo\FaultyFiles") & "/f1.las"))
    End Sub

    <Fact>
    Public Sub ReplaceACharacterInFileNames()
        SelectNew(L20)
        Ui(Sub()
               Main.ChangeACharInFileNameToolStripMenuItem.PerformClick()
               ' Every 0 in a file name becomes X, so f0.las becomes fX.las.
               Tool().uxOldChar.Text = "0"
               Tool().uxNewChar.Text = "X"
               Tool().uxContinue.PerformClick()
           End Sub)
        Assert.Equal("fX.las", BradeRo.SupportObj.LasFunctions.FileNameWExt(Wells()(0)))
    End Sub

    <Fact>
    Public Sub UnzipFilesWithAFolderInside()
        Dim zip As String = Path.Combine(App.Folder, "logs.zip")
        Using z As ZipArchive = ZipFile.Open(zip, ZipArchiveMode.Create)
            ' A LAS file inside a folder and an empty text file at the root.
            Using w As New StreamWriter(z.CreateEntry("deep/a.las").Open())
                w.Write(L20)
            End Using
            z.CreateEntry("b.txt").Open().Close()
        End Using
        Ui(Sub()
               Dim list As New BradeRo.SupportObj.WellList
               ' The list is emptied first, so the first click shows the empty-list box; the zip
               ' is then added and unpacked.
               list.ClearWellList()
               Main.UnzipFilesToolStripMenuItem1.PerformClick()
               list.AddWell(zip)
               Main.UnzipFilesToolStripMenuItem1.PerformClick()
           End Sub)
        Assert.Contains("No files in active file list!", Messages)
        ' Entries are unpacked under Temp2 with their folders kept, and the list holds the
        ' unpacked files instead of the zip.
        Assert.Equal({"C:\BradeRo\Temp2/deep/a.las", "C:\BradeRo\Temp2/b.txt"}, Wells())
        Assert.Equal(L20, File.ReadAllText(Wells()(0)))
    End Sub

    <Fact>
    Public Sub LineEndingsRoundTripKeepsTheContent()
        SelectNew("a" & vbLf & "b" & vbLf)
        ' The Unix-to-Windows tool waits for Continue; the reverse runs on the menu click alone.
        Ui(Sub() Main.ConvertUnixLineEndingsToPCWindowsEndingsToolStripMenuItem.PerformClick())
        Ui(Sub() Tool().uxContinue.PerformClick())
        Assert.Equal("a" & vbCrLf & "b" & vbCrLf, Result())
        Ui(Sub() Main.ConvertDosToUnixFormatToolStripMenuItem.PerformClick())
        Assert.Equal("a" & vbLf & "b" & vbLf, Result())
    End Sub

    <Fact>
    Public Sub RealignColumnsAndCsvToSpace()
        SelectNew(L20)
        Ui(Sub()
               Main.ArrangeLASFilesImproveLASToolStripMenuItem.PerformClick()
               Tool().uxContinue.PerformClick()
           End Sub)
        ' Realigning keeps the data rows; the row at 1001.5 is still there.
        Assert.Contains("1001.5", Result())
        SelectNew("DEPT,GR" & vbCrLf & "1000.0,50 " & vbCrLf)
        Ui(Sub()
               Main.csvToSpaceToolStripMenuItem.PerformClick()
               Tool().uxContinue.PerformClick()
           End Sub)
        ' Commas become spaces; lines are trimmed here because the spacing around the values is
        ' not checked.
        Assert.Equal({"DEPT GR", "1000.0 50"}, File.ReadAllLines(Wells().Single()).Select(Function(l) l.Trim()).ToArray())
    End Sub

    <Fact>
    Public Sub ImagesBecomeTiffFilesInOutput()
        Dim names As String() = SelectNew(NotLas, NotLas)
        Using bmp As New Drawing.Bitmap(4, 3)
            ' f0 is overwritten with a 4 by 3 PNG; f1 stays plain text, is logged as not converted
            ' and does not reach the list.
            bmp.Save(names(0), Drawing.Imaging.ImageFormat.Png)
        End Using
        Ui(Sub()
               ' The designer hides and disables this item.
               Main.ConvertCGMImageToTIFFToolStripMenuItem.Enabled = True
               Main.ConvertCGMImageToTIFFToolStripMenuItem.PerformClick()
               Tool().uxContinue.PerformClick()
           End Sub)
        ' The result replaces the list and lands in the Output folder as f0.tif.
        Assert.Equal({"C:\BradeRo\Output/f0.tif"}, Wells())
        Using img As Drawing.Image = Drawing.Image.FromFile(Wells()(0))
            Assert.Equal(Drawing.Imaging.ImageFormat.Tiff.Guid, img.RawFormat.Guid)
        End Using
        Assert.Contains(File.ReadAllLines(P("C:\BradeRo\BradeRo.log")), Function(l) l.Contains("not converted"))
    End Sub

End Class
