''' <summary>Math for LAS files and Sum curves, each as its menu item opens it.</summary>
Public Class MathTests

    ''' <summary>A curve's values on the data lines of the one file of the active list.</summary>
    Private Shared Function Values(ByVal mnem As String) As String()
        ' The mnemonics come from the header's comma-separated curve list, each cut at its first
        ' dot. Index i of curves therefore matches column i of a data line.
        Dim curves As List(Of String) = BradeRo.SupportObj.HeadInfo.GetHeadInfo2(Wells().Single()).Curves.Split(","c).Select(Function(c) c.Split("."c)(0)).ToList()
        Dim lines As String() = File.ReadAllLines(Wells().Single())
        ' Data lines begin after the first line starting with ~A. Each is split on runs of spaces,
        ' and the column is returned as text, so formatting such as 19.00000 is compared exactly.
        Return lines.Skip(Array.FindIndex(lines, Function(l) l.StartsWith("~A")) + 1).Select(Function(l) l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(curves.IndexOf(mnem))).ToArray()
    End Function

    ''' <summary>Sum curves where GR &gt; 55 and RHOB &lt; 2540, on L20 (GR null at 1000.5).</summary>
    Private Shared Function SumCurves(ByVal timesStep As Boolean) As ZalsaTor.frmSumCurve
        SelectNew(L20)
        Return Ui(Function()
                      Main.SumCurveToolStripMenuItem.PerformClick()
                      Dim form As ZalsaTor.frmSumCurve = Last(Of ZalsaTor.frmSumCurve)()
                      form.uxCrv1Name.Text = "GR" : form.uxCrv1Option.SelectedItem = " > " : form.uxCrv1Value.Text = "55"
                      form.uxCrv2Name.Text = "RHOB" : form.uxCrv2Option.SelectedItem = " < " : form.uxCrv2Value.Text = "2540"
                      form.uxCrv1ToSum.Text = "GR" : form.uxCrv2ToSum.Text = "RHOB"
                      ' Exactly one radio button is checked: a plain running sum, or a sum times
                      ' the depth step.
                      form.uxRadSum.Checked = Not timesStep : form.uxRadSumxStep.Checked = timesStep
                      form.uxContinue.PerformClick()
                      Return form
                  End Function)
    End Function

    <Fact>
    Public Sub MathAddsTheCurveAndSkipsAFileThatLacksOne()
        SelectNew(L20, L12)
        Ui(Sub()
               Main.LogAnalysisToolStripMenuItem.PerformClick()
               Dim form As ZalsaTor.frmMath_1 = Last(Of ZalsaTor.frmMath_1)()
               form.uxNewCurve.Text = "PHI"
               ' At depth 1000.0, RHOB is 2500, GR is 50 and RMF is 0.5, which gives Sqrt(16) + 30
               ' * 0.5 = 19. At 1001.0 it gives Sqrt(36) + 40 * 0.5 = 26. Where GR is null, the
               ' result is null.
               form.uxEquation.Text = "Sqrt('RHOB' - 2484) + ('GR' - 20) * 'RMF'"
               form.uxContinue.PerformClick()
               form.uxHelp.PerformClick()
               Assert.Contains("Sqrt(x)", Last(Of ZalsaTor.frmHelp)().TextBox1.Text)
           End Sub)
        Assert.Equal({"19.00000", "-999.25", "26.00000", "29.28233", "32.48331"}, Values("PHI"))
        Assert.Equal({"50.0", "-999.25", "60.0", "65.0", "70.0"}, Values("GR"))
        ' The second file lacks a curve that the equation needs, so it is moved to FaultyFiles
        ' instead of being computed.
        Assert.True(File.Exists(P("C:\BradeRo\FaultyFiles") & "/f1.las"))
    End Sub

    <Fact>
    Public Sub MathWritesTheNullWhereTheResultIsNotAFiniteNumber()
        ' A parameter of 0 is a number, not the null.
        SelectNew(L20.Replace("0.5 : Mud filtrate", "0 : Mud filtrate"))
        Ui(Sub()
               Main.LogAnalysisToolStripMenuItem.PerformClick()
               Dim form As ZalsaTor.frmMath_1 = Last(Of ZalsaTor.frmMath_1)()
               form.uxNewCurve.Text = "LGR"
               ' GR values of 50 and 60 give a Log10 of a negative number or zero, so those
               ' results are written as the null. GR 65 gives Log10(5) + 0 = 0.69897, and GR 70
               ' gives 1.
               form.uxEquation.Text = "Log10('GR' - 60) + 'RMF'"
               form.uxContinue.PerformClick()
           End Sub)
        Assert.Equal({"-999.25", "-999.25", "-999.25", "0.69897", "1.00000"}, Values("LGR"))
    End Sub

    <Fact>
    Public Sub SumCurvesWhereBothConditionsHold()
        Dim form As ZalsaTor.frmSumCurve = SumCurves(False)
        ' A row adds to the sum only when GR > 55 and RHOB < 2540. Depth 1000.0 (GR 50) leaves 0,
        ' and the null GR at 1000.5 gives null. 1001.0 adds 60 and 2520, 1001.5 adds 65 and 2530
        ' to reach 125 and 5050, and 1002.0 (RHOB 2540) keeps the total.
        Assert.Equal({"0", "-999.25", "60.00000", "125.00000", "125.00000"}, Values("SUM_GR"))
        Assert.Equal({"0", "-999.25", "2520.00000", "5050.00000", "5050.00000"}, Values("SUM_RHOB"))
        Assert.Equal("5050.00000", Ui(Function() form.uxCrv2SumValue.Text))
        ' The final totals are also appended to SumCurves.txt, separated by tabs after the file
        ' name.
        Assert.EndsWith("f0.las" & vbTab & "125.00000" & vbTab & "5050.00000" & vbCrLf, File.ReadAllText(P("C:\BradeRo\Output") & "/SumCurves.txt"))
    End Sub

    <Fact>
    Public Sub SumTimesTheDepthStep()
        SumCurves(True)
        ' Each addition is multiplied by the 0.5 step: 60 * 0.5 = 30, then 30 + 65 * 0.5 = 62.5.
        Assert.Equal({"0", "-999.25", "30.00000", "62.50000", "62.50000"}, Values("SUM_GRxStep"))
    End Sub

End Class
