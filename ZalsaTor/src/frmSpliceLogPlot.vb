' Loads the depth rows that follow the ~A marker of a LAS-style text file, paints them as well-log
' curves over a depth grid with linear or logarithmic tracks, and lets the user splice two curves
' by clicking. Each paint runs PlotGrid first, because it sets the depth range Dep1/Dep2 and the
' track edges T1L to T3R that DrawLine, DrawScale, Dep2Pix and X2Pix read. DrawLine and X2Pix also
' share the Graphics g, the point arrays pt1x/pt1y, the index di and the wrap counters. A first
' left click picks the upper curve and the depth of its base, a second picks the lower curve and
' the depth of its top, and a right click or Cancel clears both. Continue passes the two data
' columns and depths to SpliceCurveInLasFile, then reopens the splice form of MDIForm1 on the file
' it returns.
Imports BradeRo
Imports BradeRo.SupportObj.LasFunctions

Public Class frmSpliceLogPlot
    ''' <summary>
    ''' g is only set inside the Paint handler, to the paint's own Graphics; PlotGrid, DrawLine,
    ''' DrawScale and X2Pix all draw through this field.
    ''' </summary>
    Dim g, g1 As Graphics

    ''' <summary>
    ''' True makes the next PlotGrid redo its one-time setup: rounded start depth, Dep1/Dep2, divs,
    ''' tmpX and tmpa. PlotGrid clears it at once, and SizeChanged sets it again so that a new width
    ''' changes the grid.
    ''' </summary>
    Dim readPrepStuff As Boolean = True
    Dim pen1 As New Pen(Color.LightGray, 1)
    Dim pen2 As New Pen(Color.DarkGray, 1)
    Dim pen3 As New Pen(Color.Gray, 2)
    ''' <summary>
    ''' Field initializers run in declaration order while i is still 0, so pens 4 to 6 start from
    ''' the first CurveSetUp entry. DrawScale and DrawLine set their colour and width for each curve
    ''' before drawing.
    ''' </summary>
    Dim pen4 As New Pen(Color.FromName(CurveSetUp(i).Color), CInt(CurveSetUp(i).LineWidth))
    Dim pen5 As New Pen(Color.FromName(CurveSetUp(i).Color), CInt(CurveSetUp(i).LineWidth)) With {.DashStyle = Drawing2D.DashStyle.Dash}
    Dim pen6 As New Pen(Color.FromName(CurveSetUp(i).Color), CInt(CurveSetUp(i).LineWidth)) With {.DashStyle = Drawing2D.DashStyle.Dot}
    Dim pltScale As Boolean = True
    Dim MakePink As Boolean = False
    Dim GotCrv As Integer = 0
    ''' <summary>
    ''' Scratch array for the DrawRectangles calls in PlotGrid; each call replaces it with a new
    ''' array.
    ''' </summary>
    Dim rects() As Rectangle
    Dim j As Integer
    Dim i As Integer
    Dim i1 As Integer
    Dim l As Integer
    Dim f As Integer
    Dim jv As Integer
    Dim iv As Integer
    Dim iv1 As Integer
    Dim lv As Integer
    Dim edg As Integer
    Dim horzLen As Integer
    Dim tst As Integer
    Dim divs As Integer
    ''' <summary>
    ''' Pixel offsets of the minor lines inside one log cycle, recomputed by PlotGrid for the log
    ''' layouts; log_2 is the width of a whole cycle.
    ''' </summary>
    Dim log_2 As Integer
    Dim log_3 As Integer
    Dim log_4 As Integer
    Dim log_5 As Integer
    Dim log_6 As Integer
    Dim log_7 As Integer
    Dim log_8 As Integer
    Dim log_9 As Integer
    Dim log_10 As Integer
    Dim trks As Integer
    Dim twentyDivs As Integer
    ''' <summary>
    ''' Read from uxScale as an integer. PlotGrid divides 1200 by it to get tmpX, and a value below
    ''' 300 draws the finer depth boxes.
    ''' </summary>
    Dim InvRat As Integer
    Dim tmpX As Double
    Dim jNum As Integer
    Dim tmpa As Double
    ''' <summary>
    ''' Toggled at each heavy depth line so that only every other heavy line gets a depth label;
    ''' PlotGrid's setup chooses whether the first one is labelled.
    ''' </summary>
    Dim even As Boolean = False
    Dim strtDepth As Integer
    Dim stopDepth As Integer
    Dim interval As Integer
    Dim plotDepth As Integer
    Dim tmpHeight As Integer = 10
    ''' <summary>
    ''' m1 is the start depth's remainder within a 50-unit (metres) or 100-unit (feet) block, and m2
    ''' is its offset in 5- or 10-unit steps, less one. m2 also seeds the counter that picks which
    ''' horizontal lines are heavy.
    ''' </summary>
    Dim m1, m2 As Integer
    Dim ReadOnce As Boolean = True
    ''' <summary>
    ''' Depths at the top and bottom edges of UxPicBox1, set in PlotGrid's setup; Dep2Pix and
    ''' Pix2Depth map between them and pixel rows.
    ''' </summary>
    Dim Dep1, Dep2 As Integer
    ''' <summary>
    ''' Pixel edges of tracks 1, 2 and 3, set by PlotGrid on each paint; track 23 spans T2L to T3R.
    ''' DrawScale and X2Pix read them.
    ''' </summary>
    Dim T1L, T1R, T2L, T2R, T3L, T3R As Integer
    Dim L1 As Integer = 0
    Dim L2 As Integer = 0
    Dim L3 As Integer = 0
    Dim L23 As Integer = 0
    ''' <summary>
    ''' Data lines of the ~A section, with depth first and then the curve values, as read by
    ''' CollectCurvesAndArrayOfsecond; a curve's value is in column CurveIndex + 1.
    ''' </summary>
    Dim nDataList As New RoutineObj.DataList()
    Dim crvIndx1 As Integer
    Dim ppp As String = Nothing
    Dim ptCount As Integer = 0
    Dim tmpVal As Integer
    ''' <summary>
    ''' Index of the data line DrawLine is on. It is a field because X2Pix reads pt1x(di - 2) and
    ''' pt1y(di - 2) to draw a wrap crossing, and MouseUp passes pt1x(di - 2) using whatever value
    ''' DrawLine last left here.
    ''' </summary>
    Dim di As Integer
    ''' <summary>
    ''' Pixel point of each plotted data line, indexed like the data list; DrawLine resizes both
    ''' arrays to the list's size and fills only even indices.
    ''' </summary>
    Dim pt1x(40), pt1y(40) As Integer
    Dim previousValue As Double = 0
    ''' <summary>
    ''' Number of whole scale widths the current value lies past the curve's low end in wrap mode;
    ''' previousWrap holds the count for the previous point so X2Pix can detect a crossing.
    ''' </summary>
    Dim wrap As Integer = 0
    Dim previousWrap As Integer = 0
    ''' <summary>
    ''' Set by Load; the first wrap-mode call to X2Pix clears it and zeroes wrap.
    ''' </summary>
    Dim firstTime As Boolean = False
    ''' <summary>
    ''' Click points of the two splice picks. HighLightCurve tests plotted points against them, and
    ''' ClearSplice zeroes them.
    ''' </summary>
    Dim MouseX1, MouseY1 As Integer
    Dim MouseX2, MouseY2 As Integer
    Dim stepOneSplice As Boolean = True
    Dim strtOverSplice As Boolean = False
    Dim selectX1, selectY1 As Integer
    Dim selectX2, selectY2 As Integer
    Dim strtSelected As Boolean = False
    Dim SpliceToolfrm As frmHelp
    ''' <summary>
    ''' Splice state: both False waits for the upper pick, UpperSection alone waits for the lower
    ''' pick, and both True means the pick is ready for Continue.
    ''' </summary>
    Dim UpperSection As Boolean = False
    Dim LowerSection As Boolean = False
    Dim tmpRunningDep As String
    Dim SplicedCrv As String
    ''' <summary>
    ''' Depths at the first and second click rows, taken from Pix2Depth and passed to
    ''' SpliceCurveInLasFile.
    ''' </summary>
    Dim BaseOfTopCrv As Double
    Dim TopOfBotCrv As Double
    ''' <summary>
    ''' Data-column indexes of the picked curves, stored as CurveIndex + 1 because column 0 is
    ''' depth.
    ''' </summary>
    Dim TopCrvIndex, BotCrvIndex As Integer
    Dim TopCrvName, BotCrvName As String
    Dim CountY1, CountY2 As Integer

    Private Sub FrmSpliceLogPlot_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Sizes the picture box to the panel and to the full screen height before the first paint;
        ' PlotGrid later sets the height from the depth interval.
        UxPicBox1.Width = Panel1.Width - 20
        UxPicBox1.Height = Screen.FromControl(Me).Bounds.Height
        firstTime = True 'Resets the first time to see if the curve will wrap
        ' Reads the data rows before any paint, since DrawLine and MouseUp index into nDataList.
        CollectCurvesAndArrayOfsecond(UxFileName.Text)
        uxSplice.Visible = False
    End Sub

    Private Sub UxPicBox1_Paint(sender As Object, e As PaintEventArgs) Handles UxPicBox1.Paint
        ' Every drawing method draws through g, so g must point at this paint's Graphics before
        ' PlotGrid runs.
        g = e.Graphics
        ' PlotGrid must come first. It sets the track edges and, on its first run, Dep1 and Dep2,
        ' which the curve and scale drawing use.
        Call PlotGrid()
        Dim j As Integer
        For j = 0 To UBound(CurveSetUp)
            ' Entries with no curve name are empty slots and are skipped.
            If CurveSetUp(j).CurveName = Nothing Then Continue For
            Call DrawLine(j)
            Call DrawScale(j)
        Next j
    End Sub

    ''' <summary>
    ''' Draws the header for curve i: a sample line in the curve's style across its track, the left
    ''' and right scale values, and the name. Unless WrapMode is "0", it also draws a second row
    ''' showing the range of the first wrap cycle.
    ''' </summary>
    Private Sub DrawScale(i As Integer)
        Dim scaleRight As Double
        Dim scaleLeft As Double
        Dim XA1 As Integer
        Dim XA2 As Integer
        Dim yA1 As Integer
        Dim MidLab As Integer
        ' Track "1", "2", "3" or "23" picks the edges; any other value leaves XA1, XA2 and yA1 at
        ' 0.
        Select Case True
            Case CurveSetUp(i).Track = "1"
                XA1 = T1L
                XA2 = T1R
                yA1 = CurveSetUp(i).ShiftLabel
            Case CurveSetUp(i).Track = "2"
                XA1 = T2L
                XA2 = T2R
                yA1 = CurveSetUp(i).ShiftLabel
            Case CurveSetUp(i).Track = "3"
                XA1 = T3L
                XA2 = T3R
                yA1 = CurveSetUp(i).ShiftLabel
            Case CurveSetUp(i).Track = "23"
                XA1 = T2L
                XA2 = T3R
                yA1 = CurveSetUp(i).ShiftLabel
        End Select
        ' The name starts a third of the way across the track. For example, T2L 328 and T3R 828
        ' give 328 + 500 / 3, which rounds to 495.
        MidLab = CInt((XA2 - XA1) / 3 + XA1)
        scaleRight = CurveSetUp(i).Right
        If CurveSetUp(i).Log = True Then
            scaleRight = CurveSetUp(i).Right
            ' The next log cycle after Right spans the same ratio as Left to Right: Left 0.2 and
            ' Right 20 give 20 * 20 / 0.2 = 2000.
            scaleLeft = CurveSetUp(i).Right * CurveSetUp(i).Right / CurveSetUp(i).Left
        Else
            scaleRight = CurveSetUp(i).Right
            ' The next linear cycle continues from Right by the same span, using the ends rounded
            ' to integers: Left 0 and Right 150 give 150 + 150 - 0 = 300.
            scaleLeft = CurveSetUp(i).Right + CInt(CurveSetUp(i).Right) - CInt(CurveSetUp(i).Left)
        End If
        ' Only the solid style offsets the sample line and the end values by ShiftLabel. Dash and
        ' dot put them at fixed rows 7 and 25 and shift only the name.
        If CurveSetUp(i).LineStyle = "solid" Then
            pen4.Color = Color.FromName(CurveSetUp(i).Color)
            pen4.Width = CInt(CurveSetUp(i).LineWidth)
            g.DrawLine(pen4, XA1, yA1 + 25, XA2, yA1 + 25)
            g.DrawString(CurveSetUp(i).Left, New Font("Arial", 8), Brushes.Black, New Point(XA1, yA1 + 7))
            g.DrawString(CurveSetUp(i).Right, New Font("Arial", 8), Brushes.Black, New Point(XA2 - 30, yA1 + 7))
            g.DrawString(CurveSetUp(i).CurveName, New Font("Arial", 8), Brushes.Black, New Point(MidLab, yA1 + 7))
            If CurveSetUp(i).WrapMode = "0" Then
                'Don't show a right hand border
            Else
                ' The second row puts scaleRight at the left edge and scaleLeft at the right edge,
                ' since the wrapped cycle starts at the first cycle's right end.
                g.DrawString(scaleRight, New Font("Arial", 8), Brushes.Black, New Point(XA1, yA1 + 25))
                g.DrawString(scaleLeft, New Font("Arial", 8), Brushes.Black, New Point(XA2 - 30, yA1 + 25))
            End If
        ElseIf CurveSetUp(i).LineStyle = "dash" Then
            pen5.Color = Color.FromName(CurveSetUp(i).Color)
            pen5.Width = CInt(CurveSetUp(i).LineWidth)
            g.DrawLine(pen5, XA1, 25, XA2, 25)
            g.DrawString(CurveSetUp(i).Left, New Font("Arial", 8), Brushes.Black, New Point(XA1, 7))
            g.DrawString(CurveSetUp(i).Right, New Font("Arial", 8), Brushes.Black, New Point(XA2 - 30, 7))
            g.DrawString(CurveSetUp(i).CurveName, New Font("Arial", 8), Brushes.Black, New Point(MidLab, yA1 + 7))
            If CurveSetUp(i).WrapMode = "0" Then
                'Don't show a right hand border
            Else
                g.DrawString(scaleRight, New Font("Arial", 8), Brushes.Black, New Point(XA1, 25))
                g.DrawString(scaleLeft, New Font("Arial", 8), Brushes.Black, New Point(XA2 - 30, 25))
            End If
        ElseIf CurveSetUp(i).LineStyle = "dot" Then
            pen6.Color = Color.FromName(CurveSetUp(i).Color)
            pen6.Width = CInt(CurveSetUp(i).LineWidth)
            g.DrawLine(pen6, XA1, 25, XA2, 25)
            g.DrawString(CurveSetUp(i).Left, New Font("Arial", 8), Brushes.Black, New Point(XA1, 7))
            g.DrawString(CurveSetUp(i).Right, New Font("Arial", 8), Brushes.Black, New Point(XA2 - 30, 7))
            g.DrawString(CurveSetUp(i).CurveName, New Font("Arial", 8), Brushes.Black, New Point(MidLab, yA1 + 7))
            If CurveSetUp(i).WrapMode = "0" Then
                'Don't show a right hand border
            Else
                g.DrawString(scaleRight, New Font("Arial", 8), Brushes.Black, New Point(XA1, 25))
                g.DrawString(scaleLeft, New Font("Arial", 8), Brushes.Black, New Point(XA2 - 30, 25))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Plots curve i from every second data line, joining each point to the one two lines earlier.
    ''' A null value breaks the line so that no segment spans the gap.
    ''' </summary>
    Private Sub DrawLine(i As Integer)
        Dim X2PixOut As Integer
        Dim firstLine As Boolean = True
        Dim DataListTotalPoints As Integer = nDataList.GetDataList.Count
        Dim lnWdth As Integer = CurveSetUp(i).LineWidth
        Dim drkness As Integer = 0
        ' Sized to the list's count so that pt1x(di) and pt1y(di) exist for every index the loop
        ' reaches.
        ReDim pt1x(DataListTotalPoints)
        ReDim pt1y(DataListTotalPoints)
        Dim s() As String
        Dim noTK As Boolean = False
        Dim curve As Integer = CurveSetUp(i).CurveIndex
        ' The wrap counters restart for each curve so that crossings of one curve don't carry into
        ' the next.
        wrap = 0
        previousWrap = 0
        For di = 0 To DataListTotalPoints - 1 Step 2
            s = Split(nDataList.GetDataList(di))
            ' A value equal to the curve's null value sets noTK. The next real point is then
            ' stored but not joined back across the gap.
            If CDbl(s(CurveSetUp(i).CurveIndex + 1)) = CDbl(CurveSetUp(i).Null) Then
                noTK = True
            Else
                ' di 0 has no point before it; X2Pix would otherwise read pt1x(di - 2) at a
                ' negative index.
                If di < 1 Then
                    X2PixOut = 0
                    noTK = True
                Else
                    X2PixOut = X2Pix(s(CurveSetUp(i).CurveIndex + 1), CurveSetUp(i).Track, CurveSetUp(i).Left, CurveSetUp(i).Right, CurveSetUp(i).Log, CurveSetUp(i).WrapMode, pen4, pt1x(di - 2))
                End If
                pt1x(di) = X2PixOut
                ' Column 0 of the line is the depth.
                pt1y(di) = Dep2Pix(s(0))
                ' Points inside HighLightCurve's box around a click switch the curve's pen to
                ' fuchsia. The pen is chosen before drawing, so the segment ending at this point
                ' takes that colour.
                If HighLightCurve(pt1x(di), pt1y(di)) = True Then
                    Select Case True
                        Case CurveSetUp(i).LineStyle = "solid"
                            pen4.Color = Color.Fuchsia
                        Case CurveSetUp(i).LineStyle = "dash"
                            pen5.Color = Color.Fuchsia
                        Case CurveSetUp(i).LineStyle = "dot"
                            pen6.Color = Color.Fuchsia
                    End Select
                Else
                    Select Case True
                        Case CurveSetUp(i).LineStyle = "solid"
                            pen4.Color = Color.FromName(CurveSetUp(i).Color)
                        Case CurveSetUp(i).LineStyle = "dash"
                            pen5.Color = Color.FromName(CurveSetUp(i).Color)
                        Case CurveSetUp(i).LineStyle = "dot"
                            pen6.Color = Color.FromName(CurveSetUp(i).Color)
                    End Select
                End If

                ' With di stepping by 2, di < 3 covers indexes 0 and 2. The first segment drawn
                ' therefore runs from index 2 to index 4, and the point at index 0 is never
                ' joined.
                If di < 3 OrElse noTK Then
                    noTK = False
                Else
                    If CurveSetUp(i).LineStyle = "solid" Then
                        pen4.Width = CInt(CurveSetUp(i).LineWidth)
                        g.DrawLine(pen4, pt1x(di - 2), pt1y(di - 2), pt1x(di), pt1y(di))
                    ElseIf CurveSetUp(i).LineStyle = "dash" Then
                        pen5.Width = CInt(CurveSetUp(i).LineWidth)
                        g.DrawLine(pen5, pt1x(di - 2), pt1y(di - 2), pt1x(di), pt1y(di))
                    ElseIf CurveSetUp(i).LineStyle = "dot" Then
                        pen6.Width = CInt(CurveSetUp(i).LineWidth)
                        g.DrawLine(pen6, pt1x(di - 2), pt1y(di - 2), pt1x(di), pt1y(di))
                    End If
                End If
            End If
        Next di
    End Sub

    ''' <summary>
    ''' Draws the depth grid and sets the layout the curves need: pixels per depth unit in i, the
    ''' track width unit divs, the picture height, the track edges and the depth labels. The part
    ''' that reads the form's text boxes runs only while readPrepStuff is True.
    ''' </summary>
    Private Sub PlotGrid()
        ' edg is the left margin in pixels before track 1.
        edg = 3
        If readPrepStuff = True Then
            readPrepStuff = False
            'Read these variables from the graph control
            InvRat = uxScale.Text
            strtDepth = uxStart.Text
            interval = Math.Abs(CInt(uxStart.Text) - CInt(uxStop.Text))
            If UxMetres.Text = "True" Then
                ' Example: start 1012 gives m1 = 12 and m2 = CInt(2.4) - 1 = 1. The first label is
                ' then 1050, Dep1 = 1050 - 9 * 5 = 1005 and Dep2 = 1005 + interval + 10.
                m1 = strtDepth Mod 50
                m2 = CInt(m1 / 5) - 1
                If m2 > 0 And m2 < 6 Then
                    even = False
                    strtDepth = strtDepth \ 50
                    strtDepth = strtDepth * 50 + 50
                ElseIf m2 <= 0 Then
                    even = True
                    strtDepth = strtDepth \ 50
                    strtDepth = strtDepth * 50
                    m2 -= 1
                    interval = interval + 5
                Else
                    even = True
                    strtDepth = strtDepth \ 50
                    strtDepth = strtDepth * 50 + 50
                End If
                If m2 < 0 Then
                    Dep1 = strtDepth + m2 * 5
                    Dep2 = Dep1 + interval + 10
                Else
                    Dep1 = strtDepth - (10 - m2) * 5
                    Dep2 = Dep1 + interval + 10
                End If
            Else
                ' Feet use the same rounding with 100-unit blocks and 10-unit steps. Start 5230
                ' gives m1 = 30 and m2 = 2, so the first label is 5300, Dep1 = 5300 - 80 = 5220
                ' and Dep2 = 5220 + interval + 20.
                m1 = strtDepth Mod 100
                m2 = CInt(m1 / 10) - 1
                If m2 > 0 And m2 < 6 Then
                    even = False
                    strtDepth = strtDepth \ 100
                    strtDepth = strtDepth * 100 + 100
                ElseIf m2 <= 0 Then
                    even = True
                    strtDepth = strtDepth \ 100
                    strtDepth = strtDepth * 100
                    m2 -= 1
                    interval = interval + 10
                Else
                    even = True
                    strtDepth = strtDepth \ 100
                    strtDepth = strtDepth * 100 + 100
                End If
                If m2 < 0 Then
                    Dep1 = strtDepth + m2 * 20
                    Dep2 = Dep1 + interval + 10
                Else
                    Dep1 = strtDepth - (10 - m2) * 10
                    Dep2 = Dep1 + interval + 20
                End If
            End If
            ' plotDepth is the next depth label to draw; the grid loops add 50 or 100 after each
            ' label.
            plotDepth = strtDepth
            stopDepth = uxStop.Text
            'Calc Tracks and edge
            divs = (UxPicBox1.Width - 8 * edg) / 40
            divs = divs / 5
            divs = divs * 5
            twentyDivs = 20 * divs
            ' tmpX is 1200 / InvRat, and tmpa scales it by the grid width: InvRat 240 and divs 25
            ' give tmpX 5 and tmpa 5 / 5 * 500 = 500.
            tmpX = 1200 / InvRat
            tmpa = CInt(tmpX / 5 * twentyDivs)
        End If

        If UxMetres.Text = "True" Then
            ' i becomes pixels per depth unit, and divs is recomputed from it on every paint. tmpa
            ' 500 gives i = CInt(16.39) = 16 and divs = CInt(16 * 30.5 / 20) = 24, so the picture
            ' is (interval + 10) * 16 pixels high.
            i = CInt(tmpa / 30.5)  'Its in pixels/inch for ASCII dimentions
            divs = CInt(i * 30.5 * (5 / tmpX) / 20)
            twentyDivs = divs * 20
            UxPicBox1.Height = (interval + 10) * i
        Else
            ' For feet, tmpa 500 gives i = 10 and divs = CInt(10 * 50 / 20) = 25. The height uses
            ' i / 2 pixels per foot, so it is (interval + 20) * 5.
            i = CInt(tmpa / 50) : 'Its in pixels/inch for ASCII dimentions
            divs = CInt(i * 50 * (5 / tmpX) / 20)
            twentyDivs = divs * 20
            UxPicBox1.Height = (interval + 20) * i / 2
        End If
        tmpHeight = UxPicBox1.Height
        ' iv is one division, lv is five divisions (half a linear track), and iv1 is the running x
        ' of the track being drawn.
        iv = divs
        iv1 = 0
        lv = iv * 5
        Dim j As Integer
        Dim jv As Integer
        ' UxGrid.Text selects one of three layouts. Any other text draws no vertical grid, but the
        ' track edges below are still set.
        Select Case True
            Case UxGrid.Text = "Trk1-Lin,Trk2-Lin,Trk3-Lin"
                ' A linear track is two halves of lv. Each half has a heavy or dark line at its
                ' start plus light boxes on divisions 2 and 4, which together give a line at every
                ' division.
                For j = 0 To 2
                    For jv = 0 To 1
                        If jv = 0 Then
                            g.DrawLine(pen3, iv1 + edg, 0, iv1 + edg, UxPicBox1.Height)
                        Else
                            g.DrawLine(pen2, iv1 + edg, 0, iv1 + edg, UxPicBox1.Height)
                        End If
                        rects = New Rectangle() {New Rectangle(iv1 + iv + edg, 0, iv, UxPicBox1.Height), New Rectangle(iv1 + 3 * iv + edg, 0, iv, UxPicBox1.Height)}
                        g.DrawRectangles(pen1, rects)
                        iv1 = iv1 + lv
                    Next jv
                    g.DrawLine(pen3, iv1 + edg, 0, iv1 + edg, UxPicBox1.Height)
                    ' After track 1, a gap of 3 divs holds the depth column, so track 2 starts at
                    ' 13 divs, matching T2L.
                    If j = 0 Then iv1 = iv1 + 3 * divs 'skip a track at bottom
                Next j
            Case UxGrid.Text = "Trk1-Lin,Trk23-Log"
                For j = 0 To 1
                    If j = 0 Then
                        For jv = 0 To 1
                            If jv = 0 Then
                                g.DrawLine(pen3, iv1 + edg, 0, iv1 + edg, UxPicBox1.Height)
                            Else
                                g.DrawLine(pen2, iv1 + edg, 0, iv1 + edg, UxPicBox1.Height)
                            End If
                            rects = New Rectangle() {New Rectangle(iv1 + iv + edg, 0, iv, UxPicBox1.Height), New Rectangle(iv1 + 3 * iv + edg, 0, iv, UxPicBox1.Height)}
                            g.DrawRectangles(pen1, rects)
                            iv1 = iv1 + lv
                        Next jv
                        g.DrawLine(pen3, iv1 + edg, 0, iv1 + edg, UxPicBox1.Height)
                        If j = 0 Then iv1 = iv1 + 3 * divs 'skip a track at bottom
                    Else
                        ' This part of the code is creating the cycles in the second track and third track.
                        '************ logs for a width of 20 divs ****************32 x 34 pts ******
                        log_10 = 20 * divs * 0.699 / 4  '10/34 = 0.29
                        ' log_2 is one log cycle of 5 divs, so tracks 2 and 3 together hold four
                        ' cycles in 20 divs. Each other offset is the cycle width times 0.176 to
                        ' 0.699, which equal log10 of 1.5 to 5 in steps of 0.5. Assigning to
                        ' Integer rounds: divs 25 gives log_2 = 125 and log_10 = CInt(87.375) =
                        ' 87.
                        log_2 = (20 * divs) / 4
                        log_3 = 20 * divs * 0.176 / 4 '6/34 ==>  0.17
                        log_4 = 20 * divs * 0.301 / 4 '10/34 ==> 0.29
                        log_5 = 20 * divs * 0.398 / 4 '12/34 ==> 0.35
                        log_6 = 20 * divs * 0.477 / 4 '14/34 ==> 0.41
                        log_7 = 20 * divs * 0.544 / 4 '16/34 ==> 0.47
                        log_8 = 20 * divs * 0.602 / 4 '18/34 ==> 0.53
                        log_9 = 20 * divs * 0.653 / 4 '20/34 ==> 0.58
                        ' The 10 log is 26/34 ==> 0.76
                        g.DrawLine(pen3, iv1 + edg, 0, iv1 + edg, UxPicBox1.Height)
                        ' Two dark boxes, each one cycle wide and starting at log_10, put a dark
                        ' line at that offset in all four cycles.
                        rects = New Rectangle() {New Rectangle(iv1 + edg + log_10, 0, CInt(20 * divs / 4), UxPicBox1.Height), New Rectangle(iv1 + edg + log_10 + 2 * log_2, 0, CInt(20 * divs / 4), UxPicBox1.Height)}

                        g.DrawRectangles(pen2, rects)

                        ' Light boxes outline the gaps between paired minor offsets (log_3 to
                        ' log_4, log_5 to log_6, log_7 to log_8), shifted by whole cycles, so each
                        ' box adds two minor lines.
                        rects = New Rectangle() {New Rectangle(iv1 + edg + log_3, 0, log_4 - log_3, UxPicBox1.Height), New Rectangle(iv1 + edg + log_5, 0, log_6 - log_5, UxPicBox1.Height), New Rectangle(iv1 + edg + log_7, 0, log_8 - log_7, UxPicBox1.Height), New Rectangle(iv1 + edg + log_9, 0, CInt(20 * divs / 4), UxPicBox1.Height), New Rectangle(iv1 + edg + log_2, 0, CInt(20 * divs / 4), UxPicBox1.Height), New Rectangle(iv1 + edg + log_3 + log_2, 0, log_4 - log_3, UxPicBox1.Height), New Rectangle(iv1 + edg + log_5 + log_2, 0, log_6 - log_5, UxPicBox1.Height), New Rectangle(iv1 + edg + log_7 + log_2, 0, log_8 - log_7, UxPicBox1.Height), New Rectangle(iv1 + edg + log_3 + 2 * log_2, 0, log_4 - log_3, UxPicBox1.Height), New Rectangle(iv1 + edg + log_5 + 2 * log_2, 0, log_6 - log_5, UxPicBox1.Height), New Rectangle(iv1 + edg + log_7 + 2 * log_2, 0, log_8 - log_7, UxPicBox1.Height), New Rectangle(iv1 + edg + log_9 + 2 * log_2, 0, CInt(20 * divs / 4), UxPicBox1.Height), New Rectangle(iv1 + edg + log_3 + 3 * log_2, 0, log_4 - log_3, UxPicBox1.Height), New Rectangle(iv1 + edg + log_5 + 3 * log_2, 0, log_6 - log_5, UxPicBox1.Height), New Rectangle(iv1 + edg + log_7 + 3 * log_2, 0, log_8 - log_7, UxPicBox1.Height)}
                        g.DrawRectangles(pen1, rects)
                        ' A light line marks the start of the fourth cycle, and a heavy one marks
                        ' the right edge of track 3, 20 divs from the track's start.
                        g.DrawLine(pen1, iv1 + edg + 3 * log_2, 0, iv1 + edg + 3 * log_2, UxPicBox1.Height)
                        g.DrawLine(pen3, iv1 + edg + 4 * log_2, 0, iv1 + edg + 4 * log_2, UxPicBox1.Height)
                        iv1 = iv1 + 10 * divs
                    End If
                Next j
            Case UxGrid.Text = "Trk1-Lin,Trk2-Log,Trk3-Lin"
                For j = 0 To 2
                    If j = 0 OrElse j = 2 Then
                        For jv = 0 To 1
                            If jv = 0 Then
                                g.DrawLine(pen3, iv1 + edg, 0, iv1 + edg, UxPicBox1.Height)
                            Else
                                g.DrawLine(pen2, iv1 + edg, 0, iv1 + edg, UxPicBox1.Height)
                            End If
                            rects = New Rectangle() {New Rectangle(iv1 + iv + edg, 0, iv, UxPicBox1.Height), New Rectangle(iv1 + 3 * iv + edg, 0, iv, UxPicBox1.Height)}
                            g.DrawRectangles(pen1, rects)
                            iv1 = iv1 + lv
                        Next jv
                        g.DrawLine(pen3, iv1 + edg, 0, iv1 + edg, UxPicBox1.Height)
                        If j = 0 Then iv1 = iv1 + 3 * divs 'skip a track at bottom
                    Else
                        ' Track 2 alone as log holds two cycles of 5 divs in its 10 divs, with the
                        ' same minor offsets per cycle.
                        log_10 = 10 * divs * 0.699 / 2  '10/34 = 0.29
                        log_2 = (10 * divs) / 2
                        log_3 = 10 * divs * 0.176 / 2 '6/34 ==>  0.17
                        log_4 = 10 * divs * 0.301 / 2 '10/34 ==> 0.29
                        log_5 = 10 * divs * 0.398 / 2 '12/34 ==> 0.35
                        log_6 = 10 * divs * 0.477 / 2 '14/34 ==> 0.41
                        log_7 = 10 * divs * 0.544 / 2 '16/34 ==> 0.47
                        log_8 = 10 * divs * 0.602 / 2 '18/34 ==> 0.53
                        log_9 = 10 * divs * 0.653 / 2 '20/34 ==> 0.58

                        g.DrawLine(pen3, iv1 + edg, 0, iv1 + edg, UxPicBox1.Height)
                        rects = {New Rectangle(iv1 + edg + log_10, 0, CInt(10 * divs / 2), UxPicBox1.Height)}
                        g.DrawRectangles(pen2, rects)

                        rects = New Rectangle() {New Rectangle(iv1 + edg + log_3, 0, log_4 - log_3, UxPicBox1.Height), New Rectangle(iv1 + edg + log_5, 0, log_6 - log_5, UxPicBox1.Height), New Rectangle(iv1 + edg + log_7, 0, log_8 - log_7, UxPicBox1.Height), New Rectangle(iv1 + edg + log_9, 0, CInt(10 * divs / 2), UxPicBox1.Height), New Rectangle(iv1 + edg + log_2, 0, CInt(10 * divs / 2), UxPicBox1.Height), New Rectangle(iv1 + edg + log_3 + log_2, 0, log_4 - log_3, UxPicBox1.Height), New Rectangle(iv1 + edg + log_5 + log_2, 0, log_6 - log_5, UxPicBox1.Height), New Rectangle(iv1 + edg + log_7 + log_2, 0, log_8 - log_7, UxPicBox1.Height)}
                        g.DrawRectangles(pen1, rects)
                        iv1 = iv1 + 10 * divs
                    End If
                Next j
        End Select
        ' The edges follow the layout above. With edg 3 and divs 25, track 1 runs from 3 to 253,
        ' track 2 from 328 to 578 and track 3 from 578 to 828.
        T1L = edg
        T1R = edg + 2 * lv
        T2L = edg + 13 * divs
        T2R = edg + 23 * divs
        T3L = T2R
        T3R = edg + 33 * divs
        Select Case True
            Case UxMetres.Text = "True"
                ' One horizontal line is drawn every 5 depth units (l = 5 * i pixels); jNum lines
                ' fill the height less 20 pixels.
                jNum = CInt(((UxPicBox1.Height - 20) / (i * 5)))
                i1 = 0
                l = i * 5
                horzLen = lv * 2
                ' Counting from m2 ties the heavy-line pattern to the rounded start. tst is j mod
                ' 5 done by hand; because \ truncates toward zero, a negative j gives a negative
                ' remainder unless it is a multiple of 5.
                For j = 0 + m2 To jNum + m2
                    tst = j \ 5
                    tst = j - tst * 5
                    ' Every fifth line (25 metres) is heavy, and every second heavy line gets the
                    ' next label, so labels are 50 metres apart.
                    If tst = 0 Then
                        g.DrawLine(pen3, edg, i1, horzLen + edg, i1)
                        g.DrawLine(pen3, horzLen + edg + 3 * divs, i1, horzLen + edg + 23 * divs, i1)
                        If even = True Then
                            even = False
                            If InvRat > 300 Then
                                g.DrawString(plotDepth, New Font("Arial", 8), Brushes.Black, New Point(horzLen + edg, i1 - 2 * i))
                            Else
                                g.DrawString(plotDepth, New Font("Arial", 8), Brushes.Black, New Point(horzLen + edg, i1 - i))
                            End If
                            ' Exit Select ends the line loop too, so once a label past stopDepth +
                            ' 5 is drawn, no further lines are drawn.
                            If plotDepth > stopDepth + 5 Then
                                Exit Select
                            End If
                            plotDepth += 50
                        Else
                            even = True
                        End If
                    Else
                        g.DrawLine(pen2, edg, i1, horzLen + edg, i1)
                        g.DrawLine(pen2, horzLen + edg + 3 * divs, i1, horzLen + edg + 23 * divs, i1)
                    End If
                    ' Scales below 300 add light boxes whose edges mark every depth unit between
                    ' the 5-unit lines.
                    If InvRat < 300 Then
                        rects = New Rectangle() {New Rectangle(edg, i1 + i, horzLen, i), New Rectangle(edg + 13 * divs, i1 + i, horzLen * 2, i), New Rectangle(edg, i1 + 3 * i, horzLen, i), New Rectangle(edg + 13 * divs, i1 + 3 * i, horzLen * 2, i)}
                        g.DrawRectangles(pen1, rects)
                    Else
                    End If
                    i1 = i1 + l
                Next j

            Case UxMetres.Text = "False"
                twentyDivs = 20 * divs
                ' tmpX is rounded to an integer here, and the field keeps that value for the divs
                ' calculation of later paints.
                tmpX = CInt(1200 / InvRat) ' dots across for a percent of presentation
                ' Recomputes i for feet: tmpX 5 and divs 25 give 5 / 5 * 500 / 50 = 10. Lines then
                ' fall every 50 pixels, which is 10 feet at 5 pixels per foot; heavy lines come
                ' every 50 feet and labels every 100 feet.
                i = tmpX / 5 * twentyDivs
                i = i / 50 'This is now the interval between long lines ** CHANGE **

                jNum = CInt((UxPicBox1.Height - 20) / (i * 5))
                i1 = 0
                l = i * 5
                f = l / 2
                horzLen = lv * 2

                ' This is the part of code that labels each horizontal line.
                For j = 0 + m2 To jNum + m2
                    tst = j \ 5
                    tst = j - tst * 5
                    If tst = 0 Then
                        g.DrawLine(pen3, edg, i1, horzLen + edg, i1)
                        g.DrawLine(pen3, horzLen + edg + 3 * divs, i1, horzLen + edg + 23 * divs, i1)
                        If even = True Then
                            even = False
                            If InvRat > 300 Then
                                g.DrawString(plotDepth, New Font("Arial", 8), Brushes.Black, New Point(horzLen + edg, i1 - 3 * i))
                            Else
                                g.DrawString(plotDepth, New Font("Arial", 8), Brushes.Black, New Point(horzLen + edg, i1 - i))
                            End If
                            ' Exit For stops the line loop once a label past stopDepth has been
                            ' drawn.
                            If plotDepth > stopDepth Then Exit For
                            plotDepth += 100
                        Else
                            even = True
                        End If
                    Else
                        g.DrawLine(pen2, edg, i1, horzLen + edg, i1)
                        g.DrawLine(pen2, horzLen + edg + 3 * divs, i1, horzLen + edg + 23 * divs, i1)
                    End If
                    ' Below 300, the light boxes mark every 2 feet; otherwise a single light line
                    ' falls halfway between the 10-foot lines.
                    If InvRat < 300 Then
                        rects = New Rectangle() {New Rectangle(edg, i1 + i, horzLen, i), New Rectangle(edg + 13 * divs, i1 + i, horzLen * 2, i), New Rectangle(edg, i1 + 3 * i, horzLen, i), New Rectangle(edg + 13 * divs, i1 + 3 * i, horzLen * 2, i)}
                        g.DrawRectangles(pen1, rects)
                    Else
                        g.DrawLine(pen1, edg, i1 + f, horzLen + edg, i1 + f)
                        g.DrawLine(pen1, horzLen + edg + 3 * divs, i1 + f, horzLen + edg + 23 * divs, i1 + f)
                    End If
                    i1 = i1 + l
                Next j

        End Select
        Me.Height = Me.Height - 1  ' C H E A T !...has to a hack...There must be a bit of cache in the form.
        Me.Height = Me.Height + 1  ' This will pick up the last bit of rubbish from the pot
    End Sub

    Private Sub frmSpliceLogPlot_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Keeps the window's left, top, height and width in the shared PlotLoc, with index 4 set
        ' to 1; Continue writes the same values before reopening the splice form.
        PlotLoc(0) = Me.Left
        PlotLoc(1) = Me.Top
        PlotLoc(2) = Me.Height
        PlotLoc(3) = Me.Width
        PlotLoc(4) = 1
    End Sub

    Private Sub frmSpliceLogPlot_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        ' A width change takes effect only at the next paint, where readPrepStuff makes PlotGrid
        ' recompute divs and the depth range.
        UxPicBox1.Width = Panel1.Width - 10
        readPrepStuff = True
    End Sub

    Private Function Dep2Pix(dep As Double) As Integer
        ' The scale is pixels per depth unit, rounded to Integer first because that is the
        ' function's type. For example, height 1600 over 110 units gives 15, so depth Dep1 + 10
        ' maps to row 150.
        Dep2Pix = UxPicBox1.Height / (Dep2 - Dep1)
        Dep2Pix = (dep - Dep1) * Dep2Pix
    End Function

    Private Function Pix2Depth(Pix As Integer) As Double
        Dim picHeight As Integer
        ' Uses the same rounded scale as Dep2Pix, so a row converts back to the depth Dep2Pix gave
        ' it: row 150 at 15 pixels per unit is Dep1 + 10.
        picHeight = UxPicBox1.Height / (Dep2 - Dep1)
        Pix2Depth = Dep1 + Pix / picHeight
    End Function

    ''' <summary>
    ''' Maps a curve value to an x pixel in its track, linear or log, so that Left falls on one edge
    ''' and Right on the other. It then clamps the result (WrapMode "0") or folds it back into the
    ''' track (WrapMode "1"). In wrap mode, a change in cycle count draws the horizontal crossing to
    ''' the edge and moves Prevx, which is pt1x(di - 2) by reference, to the opposite edge, so the
    ''' caller's next segment starts there.
    ''' </summary>
    Private Function X2Pix(ByVal xValue As Double, ByVal trk As Integer, ByVal CrvValLft As Double, ByVal CrvValRt As Double, ByVal log As Boolean, ByVal WrapMode As String, ByVal pen4 As Pen, ByRef Prevx As Integer) As Integer
        Dim wrapDbl As Double
        Dim xVal As Double
        Dim wrapVal As Integer
        Dim Rt As Integer
        Dim Lt As Integer
        Dim PixVal As Double
        Dim f As Double
        ' On a log scale the value and both scale ends are compared as log10; a value of 0 or
        ' less, which has no log, is replaced by the low end of the scale first.
        If log = True Then
            If xValue <= 0 Then xValue = Math.Min(CrvValLft, CrvValRt)
            xValue = Math.Log10(xValue)
            CrvValLft = Math.Log10(CrvValLft)
            CrvValRt = Math.Log10(CrvValRt)
        End If
        Select Case True
            Case trk = 1
                ' Example: track 1 runs from 3 to 253, and Left 0, Right 150 give f = 250 / 150.
                ' Value 60 then maps to 3 + 100 = 103, or to 253 - 100 = 153 when Left and Right
                ' are swapped.
                f = (T1R - T1L) / Math.Abs(CrvValRt - CrvValLft)
                If CrvValRt > CrvValLft Then
                    X2Pix = T1L + CInt((xValue - CrvValLft) * f)
                Else
                    X2Pix = T1R - CInt((xValue - CrvValRt) * f)
                End If
                Rt = T1R
                Lt = T1L
                wrapVal = X2Pix
            Case trk = 2
                f = (T2R - T2L) / Math.Abs(CrvValRt - CrvValLft)
                If CrvValRt > CrvValLft Then
                    X2Pix = T2L + CInt((xValue - CrvValLft) * f)
                Else
                    X2Pix = T2R - CInt((xValue - CrvValRt) * f)
                End If
                Rt = T2R
                Lt = T2L
                wrapVal = X2Pix
            Case trk = 3
                f = (T3R - T3L) / Math.Abs(CrvValRt - CrvValLft)
                If CrvValRt > CrvValLft Then
                    X2Pix = T3L + CInt((xValue - CrvValLft) * f)
                Else
                    X2Pix = T3R - CInt((xValue - CrvValRt) * f)
                End If
                Rt = T3R
                Lt = T3L
                wrapVal = X2Pix
            Case trk = 23
                ' Log example on track 23 (328 to 828): Left 0.2 and Right 2000 become about
                ' -0.699 and 3.301, so f = 500 / 4 = 125. Value 20 then maps to 328 + CInt(2.0 *
                ' 125) = 578.
                f = (T3R - T2L) / Math.Abs(CrvValRt - CrvValLft)
                If CrvValRt > CrvValLft Then
                    X2Pix = T2L + CInt((xValue - CrvValLft) * f)
                Else
                    X2Pix = T3R - CInt((xValue - CrvValRt) * f)
                End If
                Rt = T3R
                Lt = T2L
                wrapVal = X2Pix
        End Select
        Select Case True
            Case WrapMode = "0" 'No wrap
                ' Clamps to the track, so an off-scale value draws along the nearer edge.
                If wrapVal > Rt Then X2Pix = Rt
                If wrapVal < Lt Then X2Pix = Lt
            Case WrapMode = "1" 'Wrap
                If firstTime = True Then
                    firstTime = False
                    wrap = 0
                End If
                If CrvValRt > CrvValLft Then
                    ' wrap counts whole scale widths past the low end, rounded down. Left 0, Right
                    ' 150 and value 200 give wrap 1 and a remainder PixVal of 50, so x = 3 +
                    ' CInt(50 * 250 / 150) = 86 in track 1.
                    wrapDbl = Math.Floor((xValue - CrvValLft) / (CrvValRt - CrvValLft)) * 100 / 100
                Else
                    wrapDbl = Math.Floor((xValue - CrvValRt) / (CrvValLft - CrvValRt)) * 100 / 100
                End If
                wrap = wrapDbl
                If CrvValRt > CrvValLft Then
                    PixVal = (CrvValRt - CrvValLft) * wrap
                Else
                    PixVal = (CrvValLft - CrvValRt) * wrap
                End If
                If CrvValRt > CrvValLft Then
                    PixVal = (xValue - CrvValLft) - PixVal
                Else
                    PixVal = (xValue - CrvValRt) - PixVal
                End If
                X2Pix = f * PixVal
                If CrvValRt > CrvValLft Then
                    X2Pix = Lt + X2Pix
                Else
                    X2Pix = Rt - X2Pix
                End If
                ' A value below the scale's low end sits at the track's left edge, for both scale
                ' directions.
                If xValue < CrvValLft And CrvValRt > CrvValLft Then
                    X2Pix = Lt
                    previousWrap = 0
                Else
                    If xValue < CrvValRt And CrvValRt < CrvValLft Then
                        X2Pix = Lt
                        previousWrap = 0
                    Else
                    End If
                    If CrvValRt > CrvValLft Then
                        ' On a move up a cycle, the previous point is joined to the right edge at
                        ' its own depth, and Prevx moves to the left edge so DrawLine's segment
                        ' runs from the left edge to the new point. A drop in cycle does the
                        ' mirror image, and a reversed scale swaps the edges.
                        If wrap > previousWrap Then
                            g.DrawLine(pen4, pt1x(di - 2), pt1y(di - 2), Rt, pt1y(di - 2))
                            Prevx = Lt
                        ElseIf wrap < previousWrap Then
                            g.DrawLine(pen4, pt1x(di - 2), pt1y(di - 2), Lt, pt1y(di - 2))
                            Prevx = Rt
                        End If
                    Else
                        If wrap > previousWrap Then
                            g.DrawLine(pen4, pt1x(di - 2), pt1y(di - 2), Lt, pt1y(di - 2))
                            Prevx = Rt
                        ElseIf wrap < previousWrap Then
                            g.DrawLine(pen4, pt1x(di - 2), pt1y(di - 2), Rt, pt1y(di - 2))
                            Prevx = Lt
                        End If
                    End If
                End If
                previousWrap = wrap
        End Select
        Return X2Pix
    End Function

    ''' <summary>
    ''' Reads file2 line by line with the VB file functions and skips everything up to the ~A
    ''' marker. It then adds each data line to nDataList until one whose first field equals
    ''' uxStop.Text, compared as strings rather than numbers.
    ''' </summary>
    Public Sub CollectCurvesAndArrayOfsecond(ByVal file2 As String)
        Dim field As Integer = 0
        Dim s() As String
        Dim textLine As String
        Dim file As String = Nothing
        Dim chan2 As Integer
        Dim Path As String
        Dim Fname As String
        Dim line1 As String = Nothing
        ' Clearing first makes a second call replace the data rather than append to it.
        nDataList.ClearDataList()
        Path = file2
        chan2 = FreeFile()
        FileOpen(chan2, Path, OpenMode.Input)
        Do While Not EOF(chan2)
            textLine = LineInput(chan2)
            line1 = TrimLine(textLine)
' The label lp lets the ~C loop hand the section line it stopped on back to this Select, so a ~A
' right after the curve section is not lost.
lp:
            Select Case True
                Case line1 = Nothing 'Blank line
                ' Lines after ~C are read and dropped until the next line that starts with ~.
                Case Mid(line1, 1, 2) = "~C"
                    Do
                        textLine = LineInput(chan2)
                        line1 = TrimLine(textLine)
                        If Mid(line1, 1, 1) = "~" Then GoTo lp
                        If Mid(line1, 1, 1) = "#" Then Continue Do
                    Loop
                ' Every line after ~A but a blank one is added, including the stop line itself.
                Case Mid(line1, 1, 2) = "~A"
                    Do
                        Try
                            textLine = LineInput(chan2)
                            line1 = TrimLine(textLine)
                            ' Split uses a single space as the separator, and column 0 is the
                            ' depth.
                            s = Split(line1)
                            If line1 <> Nothing Then nDataList.AddLine(line1)
                            If s(0) = uxStop.Text Then
                                FileClose(chan2)
                                Exit Sub
                            End If


                        Catch ex As System.Exception
                            ' LineInput past the end of the file throws and lands here, so a file
                            ' without the stop depth still loads all its data and the file is
                            ' closed.
                            FileClose(chan2)
                            Exit Sub
                        End Try
                    Loop
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Runs the two-click splice pick. The first left click takes the curve within 5 pixels of the
    ''' click at that depth as the upper curve, the second takes the lower curve at or below the
    ''' first, and a right click clears both.
    ''' </summary>
    Private Sub UxPicBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles UxPicBox1.MouseUp
        ' The field, as X2Pix draws a wrap crossing through it; Paint's own is disposed by now.
        g = UxPicBox1.CreateGraphics
        Dim s() As String
        Dim i, k As Integer
        Dim Pix As Integer
        If e.Button = Windows.Forms.MouseButtons.Left Then
            uxSplice.Top = 10
            uxSplice.Visible = True
            uxSplice.BringToFront()
            Select Case True
                Case UpperSection = False And LowerSection = False
                    MouseY1 = e.Y
                    MouseX1 = e.X
                    ' Turns the click depth into a data list index, made even to match the lines
                    ' DrawLine plots: Pix2Depth 1010.6 with start 1000 gives 53, which becomes 52.
                    k = (Pix2Depth(MouseY1) - uxStart.Text) / 0.2
                    If k Mod 2 = 0 Then
                    Else
                        k = k - 1
                    End If
                    ' A click above the first or below the last data line is near no curve.
                    If k < 0 Or k >= nDataList.GetDataList.Count Then
                        ClearSplice()
                        g.Dispose()
                        Exit Sub
                    End If
                    s = Split(nDataList.GetDataList(k))
                    For i = 0 To UBound(CurveSetUp)
                        ' Skips curves whose value on this line is their null value, since
                        ' DrawLine draws nothing there.
                        If CDbl(s(CurveSetUp(i).CurveIndex + 1)) = CDbl(CurveSetUp(i).Null) Then Continue For
                        Pix = X2Pix(s(CurveSetUp(i).CurveIndex + 1), CurveSetUp(i).Track, CurveSetUp(i).Left, CurveSetUp(i).Right, CurveSetUp(i).Log, CurveSetUp(i).WrapMode, pen4, pt1x(di - 2))
                        ' The hit test is ±5 pixels around the curve's x on that line. The loop
                        ' goes on after a hit, so the last curve within range is kept.
                        If MouseX1 + 5 >= Pix And MouseX1 - 5 <= Pix Then
                            TopCrvIndex = CurveSetUp(i).CurveIndex + 1
                            TopCrvName = CurveSetUp(i).CurveName
                            uxSpliceLabel.Text = "Upper part of:" & TopCrvName & vbCrLf & "    spliced to:" & vbCrLf
                        Else
                        End If
                    Next
                    If TopCrvName = Nothing Then
                        ClearSplice()
                        g.Dispose()
                        Exit Sub
                    End If
                    ' After a hit, the state moves on and a short heavy mark is drawn at the
                    ' click. The next paint's HighLightCurve then tints the picked curve near
                    ' MouseX1, MouseY1.
                    Me.Invalidate()
                    UpperSection = True
                    g.DrawLine(pen3, e.X + 50, e.Y, e.X - 50, e.Y)
                    BaseOfTopCrv = Pix2Depth(MouseY1)
                Case UpperSection = True And LowerSection = False
                    MouseY2 = e.Y
                    MouseX2 = e.X
                    ' A second click above the first is moved to the first click's row, so the
                    ' lower part never starts above the upper part's base.
                    If MouseY2 < MouseY1 Then MouseY2 = MouseY1
                    CountY2 = (Pix2Depth(MouseY2) - uxStart.Text) / 0.2
                    If CountY2 Mod 2 = 0 Then
                    Else
                        CountY2 -= 1
                    End If
                    ' An out-of-range index here clears only the lower pick and keeps the upper
                    ' one.
                    If CountY2 >= nDataList.GetDataList.Count Then
                        Call ClearBottomSplice()
                        g.Dispose()
                        Exit Sub
                    End If
                    s = Split(nDataList.GetDataList(CountY2))
                    For i = 0 To UBound(CurveSetUp)
                        If CDbl(s(CurveSetUp(i).CurveIndex + 1)) = CDbl(CurveSetUp(i).Null) Then Continue For
                        Pix = X2Pix(s(CurveSetUp(i).CurveIndex + 1), CurveSetUp(i).Track, CurveSetUp(i).Left, CurveSetUp(i).Right, CurveSetUp(i).Log, CurveSetUp(i).WrapMode, pen4, pt1x(di - 2))
                        If MouseX2 + 5 >= Pix And MouseX2 - 5 <= Pix Then
                            BotCrvIndex = CurveSetUp(i).CurveIndex + 1
                            BotCrvName = CurveSetUp(i).CurveName
                            uxSpliceLabel.Text &= "Bottom part of:" & BotCrvName & vbCrLf
                            ' The spliced name is LftOfDot of the upper curve's name, then
                            ' "_splice.", then RtOfDot of that name.
                            SplicedCrv = LftOfDot(TopCrvName) & "_splice." & RtOfDot(TopCrvName)
                            uxSpliceLabel.Text &= "Name of splicedcurve: " & SplicedCrv
                            uxSplice.Refresh()
                            ' Setting the loop variable to its end makes Next exit, so the first
                            ' curve within range is kept.
                            i = UBound(CurveSetUp)
                        Else

                        End If
                    Next i
                    If BotCrvName = Nothing Then
                        Call ClearBottomSplice()
                        g.Dispose()
                        Exit Sub
                    End If
                    Me.Invalidate()
                    LowerSection = True
                    g.DrawLine(pen3, e.X + 50, MouseY2, e.X - 50, MouseY2)
                    ' Joins the two click points so the splice span is visible.
                    g.DrawLine(pen3, MouseX2, MouseY2, MouseX1, MouseY1)
                    TopOfBotCrv = Pix2Depth(MouseY2)
            End Select
            ' g came from CreateGraphics, so it is disposed here; each early exit above disposes
            ' it too.
            g.Dispose()
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ClearSplice()
        End If
    End Sub

    ''' <summary>
    ''' True when the point lies strictly within 10 pixels across and 50 pixels down or up of either
    ''' click point.
    ''' </summary>
    Private Function HighLightCurve(x As Integer, y As Integer) As Boolean
        If x > MouseX1 - 10 And x < MouseX1 + 10 Then
            If y > MouseY1 - 50 And y < MouseY1 + 50 Then HighLightCurve = True : Exit Function
        End If
        If x > MouseX2 - 10 And x < MouseX2 + 10 Then
            If y > MouseY2 - 50 And y < MouseY2 + 50 Then HighLightCurve = True : Exit Function
        End If
        HighLightCurve = False
    End Function

    Private Sub uxSpliceCancel_Click(sender As Object, e As EventArgs) Handles uxSpliceCancel.Click
        ClearSplice()
    End Sub

    ''' <summary>
    ''' Returns to the first-pick state and invalidates the picture box, so the next paint draws
    ''' without the marks or highlight.
    ''' </summary>
    Private Sub ClearSplice()
        Me.Invalidate()
        UpperSection = False
        LowerSection = False
        MouseX1 = 0
        MouseX2 = 0
        MouseY1 = 0
        MouseY2 = 0
        CountY1 = 0
        CountY2 = 0
        BaseOfTopCrv = 0
        TopOfBotCrv = 0
        MakePink = False
        UxPicBox1.Invalidate()
        SplicedCrv = Nothing
        TopCrvName = Nothing
        BotCrvName = Nothing
        uxSpliceLabel.Text = Nothing
        GotCrv = 0
    End Sub

    ''' <summary>
    ''' Drops only the second pick, keeping the upper curve and its depth, so the next left click
    ''' picks the lower part again.
    ''' </summary>
    Private Sub ClearBottomSplice()
        LowerSection = False
        MouseX2 = 0
        MouseY2 = 0
        CountY2 = 0
        TopOfBotCrv = 0
        SplicedCrv = Nothing
    End Sub

    Private Sub uxSpliceContinue_Click(sender As Object, e As EventArgs) Handles uxSpliceContinue.Click
        Me.Cursor = Cursors.WaitCursor
        ' Writes the splice through SpliceCurveInLasFile using the data-column indexes and click
        ' depths, then passes the returned name through ArrangeLasHeader; the name it returns is
        ' the file shown next.
        Dim tmpFileName As String = SpliceCurveInLasFile(UxFileName.Text, TopCrvIndex, BaseOfTopCrv, BotCrvIndex, TopOfBotCrv, SplicedCrv)
        tmpFileName = ArrangeLasHeader(tmpFileName)
        Me.Cursor = Cursors.Default
        ' The geometry is read before closing, so the reopened splice form and its plot take this
        ' window's place.
        Dim Lft As Integer = Me.Left
        Dim topp As Integer = Me.Top
        Dim Hgt As Integer = Me.Height
        Dim Wdth As Integer = Me.Width
        PlotLoc(0) = Lft
        PlotLoc(1) = topp
        PlotLoc(2) = Hgt
        PlotLoc(3) = Wdth
        PlotLoc(4) = 1
        ' Closes and recreates the splice form, then loads the new file, fills its grid and shows
        ' its plot at the saved geometry, in that order.
        MDIForm1.Splicefrm.Close()
        MDIForm1.ShowSpliceCurves()
        MDIForm1.Splicefrm.UxFilePath.Text = tmpFileName
        MDIForm1.Splicefrm.LookAtLasFile(tmpFileName, True)
        MDIForm1.Splicefrm.PopulateDataGrid()
        MDIForm1.Splicefrm.ShowPlot(Lft, topp, Hgt, Wdth)
        MDIForm1.Splicefrm.Refresh()
        Me.Refresh()
        Me.Close()
    End Sub
End Class
