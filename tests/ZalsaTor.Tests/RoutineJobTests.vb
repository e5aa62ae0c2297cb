Imports BradeRo.SupportObj

''' <summary>The routine LAS processes and modify LAS heading, from their menu items.</summary>
Public Class RoutineJobTests

    <Fact>
    Public Sub RoutineProcessesMendAMixedListAndOpenTheEventsLog()
        ' The list mixes LAS 3.0, wrapped LAS 2.0, a 0.25-step copy of L20 and a non-LAS file.
        SelectNew(L30, L20W, L20.Replace("STEP.M   0.5", "STEP.M   0.25"), NotLas)
        Ui(Sub()
               Main.MToolsRoutine.PerformClick()
               Assert.Equal("p", Last(Of ZalsaTor.FrmToolsRoutine)().lblPro.Text)
               Last(Of ZalsaTor.FrmToolsRoutine)().uxContinue.PerformClick()
               Assert.StartsWith("Events log", Main.MdiChildren.Last().Text)
           End Sub)
        ' Afterward the three LAS files are all version 2.0, unwrapped and at step 0.5, while the
        ' non-LAS f3 is moved to FaultyFiles.
        Assert.Equal({"f0", "f1", "f2"}, Stems())
        Dim heads As HeadInfo.HeadInfo() = Wells().Select(Function(w) HeadInfo.GetHeadInfo2(w)).ToArray()
        Assert.Equal({"2.0", "NO", "0.5"}, heads.Select(Function(h) h.w_version & " " & h.Wrap & " " & h.DepthStep).Distinct().Single().Split(" "c))
        Assert.True(File.Exists(P("C:\BradeRo\FaultyFiles") & "/f3.las"))
    End Sub

    <Fact>
    Public Sub RoutineProcessesPassAStillWrappedFileOverTheStartStopStepCheck()
        SelectNew(L20W)
        Ui(Sub()
               Main.MToolsRoutine.PerformClick()
               Dim f As ZalsaTor.FrmToolsRoutine = Last(Of ZalsaTor.FrmToolsRoutine)()
               ' With conversion, unwrapping and arranging off, the wrapped file reaches the
               ' start/stop/step check still wrapped. It is passed over and left exactly as
               ' written.
               f.uxLas3ToLas2.Checked = False : f.uxUnwrap.Checked = False : f.uxArrange.Checked = False
               f.uxContinue.PerformClick()
           End Sub)
        Assert.Equal(L20W, Result())
        Assert.Contains("passed over, the file is wrapped", File.ReadAllText(P(LasFunctions.LogFile)))
    End Sub

    <Fact>
    Public Sub V4ExtractCurvesRewritesExponentialsAndText()
        Dim names As String() = SelectNew(L20.Replace("1001.0 60.0 2520", "1001.0 6.0E+01 abc"))
        ' rewrite calls V4_ExtractCurves on the first file with a curve list and returns the path
        ' of the rewritten file, which each assertion reads.
        Dim rewrite = Function(curves As String()) Ui(Function() Last(Of ZalsaTor.FrmToolsRoutine)().V4_ExtractCurves(names(0), HeadInfo.GetHeadInfo2(names(0)), curves))
        Ui(Sub() Main.MToolsRoutine.PerformClick())
        ' With a list holding one empty string, GR's 6.0E+01 becomes 60 and the text abc becomes
        ' the null. With only RHOB listed, GR keeps 6.0E+01 as written while abc still becomes the
        ' null.
        Assert.Contains(vbCrLf & "1001.0 60 -999.25" & vbCrLf, File.ReadAllText(rewrite({""})))
        Assert.Contains(vbCrLf & "1001.0 6.0E+01 -999.25" & vbCrLf, File.ReadAllText(rewrite({"RHOB.K/M3"})))
    End Sub

    <Fact>
    Public Sub IndexCurveOnLas3GoesThroughLas2AndTheNewStep()
        ' The tool lists the curves of a ~Curve section, which LAS 3.0 allows for ~Log_Definition.
        SelectNew(Crlf("~Version
VERS. 3.0 :
WRAP. NO :
DLM . SPACE :
~Well
STRT.M 1000.0 :
STOP.M 1001.0 :
STEP.M 0.5 :
NULL. -999.25 :
~Curve
DEPT.M : {F}
TVD.M : {F}
GR.GAPI : {F}
~Ascii
1000.0 900.0 50.0
1000.5 900.5 5.5E+01
1001.0 901.0 60.0
"))
        ' Choosing the second possible curve makes TVD the index. The file becomes LAS 2.0
        ' starting at 900 with step 0.5, the new index curve is named DEPTH, and 5.5E+01 comes out
        ' as 55.
        Ui(Sub()
               Main.IndexCurveToolStripMenuItem.PerformClick()
               Dim f As ZalsaTor.frmChangeIndexCurve = Last(Of ZalsaTor.frmChangeIndexCurve)()
               f.RdBtnSelectIndex.Checked = True
               f.UxPossibleCrvs.SelectedIndex = 1
               f.UxNewStep.Text = "0.5"
               f.UxExecute.PerformClick()
               f.UxClose.PerformClick()
           End Sub)
        Dim h As HeadInfo.HeadInfo = HeadInfo.GetHeadInfo2(Wells().Single())
        Assert.Equal({"2.0", "900", "0.5"}, {h.w_version, h.strStart, CStr(h.DepthStep)})
        Assert.StartsWith("DEPTH.M,", h.Curves)
        Assert.Matches("\r\n900.5\s.*\s55(\.0*)?\s", Result())
    End Sub

    <Fact>
    Public Sub ModifyLasHeadingGivesEveryFileTheNewValue()
        ' LAS 1.2 keeps the UWI right of the colon.
        SelectNew(L20, L20W.Replace("UWI .    100010200304W500", "UWI ."), L30, L12)
        Ui(Sub()
               Main.CopyPasteAValueInLASToolStripMenuItem.PerformClick()
               Dim f As ZalsaTor.frmModifyLasHeader = Last(Of ZalsaTor.frmModifyLasHeader)()
               ' The first Continue has no new value and only raises the please-enter message. The
               ' second applies the value.
               f.uxSection.Text = "~W"
               f.uxMnemonic.Text = "UWI"
               f.uxContinue.PerformClick()
               f.uxNewValue.Text = "100999999999W500"
               f.uxContinue.PerformClick()
           End Sub)
        Assert.Contains(Messages, Function(m) m.Contains("Please enter the section, the mnemonic and the new value"))
        ' The three files that are kept all get the new UWI, including the wrapped one whose UWI
        ' was empty. The L30 file, f2, is moved to FaultyFiles instead.
        Assert.Equal({"100999999999W500", "100999999999W500", "100999999999W500"}, Wells().Select(Function(w) HeadInfo.GetHeadInfo2(w).w_uwi).ToArray())
        Assert.True(File.Exists(P("C:\BradeRo\FaultyFiles") & "/f2.las"))
    End Sub

End Class
