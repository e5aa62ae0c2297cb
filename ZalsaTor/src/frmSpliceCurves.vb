Imports BradeRo.SupportObj

Public Class frmSpliceCurves

    ''' <summary>
    ''' The header of the file in UxFilePath, as LookAtLasFile read it; ShowPlot hands its depths and
    ''' depth unit to the plot.
    ''' </summary>
    Private lasHead As HeadInfo.HeadInfo
    Private ReadOnly colours() As String = {"Red", "Blue", "Green", "Black", "Magenta", "Brown"}

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

    Private Sub uxBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxBrowse.Click
        Dim fd As New OpenFileDialog
        fd.Title = "Select a LAS file"
        fd.Filter = "LAS files (*.las)|*.las|All files (*.*)|*.*"
        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            UxFilePath.Text = fd.FileName
            LookAtLasFile(UxFilePath.Text, False)
            PopulateDataGrid()
        End If
    End Sub

    ''' <summary>
    ''' The plot opens where the last one was (PlotLoc, kept by the plot window), or over the tool.
    ''' A file with no curve besides the index has nothing to plot.
    ''' </summary>
    Private Sub uxPlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxPlot.Click
        If UxFilePath.Text = Nothing OrElse UBound(CurveSetUp) < 0 Then Exit Sub
        If PlotLoc(4) = 1 Then
            ShowPlot(PlotLoc(0), PlotLoc(1), PlotLoc(2), PlotLoc(3))
        Else
            ShowPlot(Me.Left + 30, Me.Top + 30, 600, 870)
        End If
    End Sub

    ''' <summary>
    ''' Reads the header and the data lines of a LAS file and sets up CurveSetUp: one entry for each
    ''' curve after the index curve, CurveIndex counting from the first of them (its values are in
    ''' column CurveIndex + 1 of a data line), tracks 1, 2 and 3 in turn, the scale from the lowest
    ''' to the highest value that is not the null, a colour of its own, a solid line of width 1, no
    ''' log and no wrap. keepSetUp is given after a splice, when the file is the spliced copy of the
    ''' one plotted: a curve already in CurveSetUp then keeps its entry, and only the new curve is
    ''' set up afresh.
    ''' </summary>
    Public Sub LookAtLasFile(ByVal path As String, ByVal keepSetUp As Boolean)
        lasHead = HeadInfo.GetHeadInfo2(path)
        Dim names() As String = Split(lasHead.Curves, ",")
        Dim lowest(UBound(names)), highest(UBound(names)) As Double
        Dim c As Integer
        For c = 0 To UBound(names)
            lowest(c) = Double.MaxValue
            highest(c) = Double.MinValue
        Next
        Dim inData As Boolean = False
        For Each textLine As String In IO.File.ReadLines(path)
            Dim line As String = LasFunctions.TrimLine(textLine)
            If Mid(line, 1, 1) = "~" Then
                inData = Mid(line, 1, 2) = "~A"
            ElseIf inData AndAlso line <> "" AndAlso Mid(line, 1, 1) <> "#" Then
                Dim s() As String = Split(line, " ")
                For c = 1 To Math.Min(UBound(s), UBound(names))
                    If Val(s(c)) = Val(lasHead.NullValue) Then Continue For
                    lowest(c) = Math.Min(lowest(c), Val(s(c)))
                    highest(c) = Math.Max(highest(c), Val(s(c)))
                Next
            End If
        Next

        Dim setUp(UBound(names) - 1) As HeadInfo.PlotCurves
        For c = 1 To UBound(names)
            ' A curve with no value or a single one still needs a scale of some width.
            If lowest(c) > highest(c) Then lowest(c) = 0 : highest(c) = 1
            If lowest(c) = highest(c) Then highest(c) = lowest(c) + 1
            With setUp(c - 1)
                .CurveIndex = c - 1
                .CurveName = names(c)
                .Track = CStr((c - 1) Mod 3 + 1)
                .ShiftLabel = ((c - 1) \ 3) * 30
                .Left = lowest(c)
                .Right = highest(c)
                .Color = colours((c - 1) Mod colours.Length)
                .LineStyle = "solid"
                .LineWidth = "1"
                .Log = False
                .Null = lasHead.NullValue
                .WrapMode = "0"
            End With
            If keepSetUp AndAlso CurveSetUp IsNot Nothing Then
                For Each kept As HeadInfo.PlotCurves In CurveSetUp
                    If kept.CurveName = names(c) Then
                        setUp(c - 1) = kept
                        setUp(c - 1).CurveIndex = c - 1
                        setUp(c - 1).Null = lasHead.NullValue
                    End If
                Next
            End If
        Next
        CurveSetUp = setUp
    End Sub

    ''' <summary>
    ''' Shows CurveSetUp in the grid, one row a curve, for the user to change before plotting;
    ''' ShowPlot reads the rows back. The index and the null come from the file and stay.
    ''' </summary>
    Public Sub PopulateDataGrid()
        Dim table As New DataTable
        For Each name As String In New String() {"CurveName", "Track", "Left", "Right", "Color", "LineStyle", "LineWidth"}
            table.Columns.Add(name)
        Next
        table.Columns.Add("Log", GetType(Boolean))
        For Each name As String In New String() {"WrapMode", "ShiftLabel", "Null", "CurveIndex"}
            table.Columns.Add(name)
        Next
        For Each crv As HeadInfo.PlotCurves In CurveSetUp
            table.Rows.Add(crv.CurveName, crv.Track, crv.Left, crv.Right, crv.Color, crv.LineStyle, crv.LineWidth, crv.Log, crv.WrapMode, crv.ShiftLabel, crv.Null, crv.CurveIndex)
        Next
        DataGridView1.DataSource = table
        DataGridView1.Columns("Null").ReadOnly = True
        DataGridView1.Columns("CurveIndex").ReadOnly = True
    End Sub

    ''' <summary>
    ''' Takes the grid's rows into CurveSetUp and opens the plot of the file at the given place. The
    ''' plot reads its file, scale, depths, unit and grid from its hidden labels when it loads.
    ''' </summary>
    Public Sub ShowPlot(ByVal left As Integer, ByVal top As Integer, ByVal height As Integer, ByVal width As Integer)
        Dim table As DataTable = DataGridView1.DataSource
        Dim r As Integer
        For r = 0 To UBound(CurveSetUp)
            With table.Rows(r)
                CurveSetUp(r).CurveName = .Item("CurveName").ToString
                CurveSetUp(r).Track = .Item("Track").ToString
                CurveSetUp(r).Left = Val(.Item("Left").ToString)
                CurveSetUp(r).Right = Val(.Item("Right").ToString)
                CurveSetUp(r).Color = .Item("Color").ToString
                CurveSetUp(r).LineStyle = .Item("LineStyle").ToString
                CurveSetUp(r).LineWidth = .Item("LineWidth").ToString
                CurveSetUp(r).Log = .Item("Log")
                CurveSetUp(r).WrapMode = .Item("WrapMode").ToString
                CurveSetUp(r).ShiftLabel = Val(.Item("ShiftLabel").ToString)
            End With
        Next
        Dim plot As New frmSpliceLogPlot
        plot.MdiParent = Me.MdiParent
        plot.UxFileName.Text = UxFilePath.Text
        plot.uxScale.Text = "240"
        plot.uxStart.Text = lasHead.strStart
        plot.uxStop.Text = lasHead.strStop
        plot.UxMetres.Text = CStr(lasHead.w_depth_units = "m")
        ' A log curve in track 2 and 3 together, or in track 2, needs the log grid there.
        plot.UxGrid.Text = "Trk1-Lin,Trk2-Lin,Trk3-Lin"
        For Each crv As HeadInfo.PlotCurves In CurveSetUp
            If crv.Log AndAlso crv.Track = "23" Then plot.UxGrid.Text = "Trk1-Lin,Trk23-Log" : Exit For
            If crv.Log AndAlso crv.Track = "2" Then plot.UxGrid.Text = "Trk1-Lin,Trk2-Log,Trk3-Lin"
        Next
        plot.SetBounds(left, top, width, height)
        plot.Show()
        plot.BringToFront()
    End Sub

End Class
