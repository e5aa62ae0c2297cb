Imports System.Reflection

''' <summary>
''' The splice tool, opened as the plot window opens it (MDIForm1.ShowSpliceCurves), with its own
''' Browse and Plot buttons.
''' </summary>
Public Class SpliceTests

    <Fact>
    Public Sub TheSpliceToolSetsUpTheCurvesOfALasFileAndPlotsThem()
        App.Start()
        Dim las As String = P("splice.las")
        File.WriteAllText(las, L20)
        Ui(Sub()
               Main.ShowSpliceCurves()
               App.DialogPath = las
               Main.Splicefrm.uxBrowse.PerformClick()
               Assert.Equal(las, Main.Splicefrm.UxFilePath.Text)
               Dim curves = ZalsaTor.Module1.CurveSetUp
               Assert.Equal({"GR.GAPI", "RHOB.K/M3"}, curves.Select(Function(c) c.CurveName))
               Assert.Equal({0, 1}, curves.Select(Function(c) c.CurveIndex))
               ' The scale runs over the values that are not the null.
               Assert.Equal({50.0, 70.0, 2500.0, 2540.0}, {curves(0).Left, curves(0).Right, curves(1).Left, curves(1).Right})
               Assert.Equal("GR.GAPI", Main.Splicefrm.DataGridView1.Rows(0).Cells("CurveName").Value)
               Main.Splicefrm.uxPlot.PerformClick()
               Dim plot As ZalsaTor.frmSpliceLogPlot = Last(Of ZalsaTor.frmSpliceLogPlot)()
               Assert.Equal({las, "1000.0", "1002.0", "True"}, {plot.UxFileName.Text, plot.uxStart.Text, plot.uxStop.Text, plot.UxMetres.Text})
               ' The plot's private fields and methods, of the plot now shown.
               Dim field = Function(name As String) GetType(ZalsaTor.frmSpliceLogPlot).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(plot)
               Dim method = Function(name As String) GetType(ZalsaTor.frmSpliceLogPlot).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance)
               Dim data As BradeRo.RoutineObj.DataList = field("nDataList")
               Assert.Equal("1002.0 70.0 2540", data.GetDataList()(4))
               ' GR is drawn in red below the scale headers.
               Using bmp As New Drawing.Bitmap(plot.UxPicBox1.Width, plot.UxPicBox1.Height)
                   plot.UxPicBox1.DrawToBitmap(bmp, New Drawing.Rectangle(0, 0, bmp.Width, bmp.Height))
                   Assert.Contains(Enumerable.Range(0, 200 * 200), Function(n) bmp.GetPixel(n Mod 200, 60 + n \ 200).ToArgb() = Drawing.Color.Red.ToArgb())
                   ' Its first segment starts at GR 60, mid track 1: nothing red lies left of that.
                   Dim mid As Integer = (CInt(field("T1L")) + CInt(field("T1R"))) \ 2 - 2
                   Assert.DoesNotContain(Enumerable.Range(0, mid * (bmp.Height - 60)), Function(n) bmp.GetPixel(n Mod mid, 60 + n \ mid).ToArgb() = Drawing.Color.Red.ToArgb())
               End Using
               plot.Close()
               ' A blank data line, a GR of 0 on a log scale and a RHOB that wraps every 20.
               File.WriteAllText(las, L20.Replace("1001.0 60.0", vbCrLf & "1001.0 0"))
               App.DialogPath = las
               Main.Splicefrm.uxBrowse.PerformClick()
               Dim table As Data.DataTable = Main.Splicefrm.DataGridView1.DataSource
               table.Rows(0)("Log") = True : table.Rows(0)("Left") = "10" : table.Rows(0)("Right") = "100"
               table.Rows(1)("WrapMode") = "1" : table.Rows(1)("Right") = "2520"
               Main.Splicefrm.uxPlot.PerformClick()
               plot = Last(Of ZalsaTor.frmSpliceLogPlot)()
               data = field("nDataList")
               Assert.Equal(5, data.GetDataList().Count)
               plot.UxPicBox1.DrawToBitmap(New Drawing.Bitmap(plot.UxPicBox1.Width, plot.UxPicBox1.Height), New Drawing.Rectangle(0, 0, plot.UxPicBox1.Width, plot.UxPicBox1.Height))
               ' Clicks above and below the data pick nothing; a click on RHOB at 1000 picks it as the upper part.
               Dim click = Sub(x As Integer, y As Integer) method("UxPicBox1_MouseUp").Invoke(plot, {plot.UxPicBox1, New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
               Dim t2l As Integer = field("T2L")
               click(t2l, 0)
               click(t2l, plot.UxPicBox1.Height - 1)
               Assert.Equal("", plot.uxSpliceLabel.Text)
               click(t2l, method("Dep2Pix").Invoke(plot, {1000.0}))
               Assert.StartsWith("Upper part of:RHOB.K/M3", plot.uxSpliceLabel.Text)
               click(t2l, plot.UxPicBox1.Height - 1)
               Assert.DoesNotContain("Bottom part", plot.uxSpliceLabel.Text)
               plot.Close()
               Main.Splicefrm.Close()
           End Sub)
    End Sub

End Class
