' Stand-in for the third-party WinForms chart control C1.Win.C1Chart.C1Chart, which no registry
' here serves: it keeps what src/ gives it and draws it plainly and flat (see README.md).
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

''' <summary>
''' Draws the whole chart by itself, flat. It draws from the parts that callers fill in through its
''' properties, and each read of a part asks for a repaint. Render is the one drawing path: OnPaint
''' calls it directly, while SaveImage, PrintChart and Slices call it on an offscreen bitmap the
''' size of the control. Render also returns the pie slice shapes that CoordToDataIndex hit-tests.
''' The View3D settings and Use3D are kept but never read, so groups that ask for 3D still come out
''' flat in this stub, unlike the library, which draws them in depth.
''' </summary>
Public Class C1Chart
    Inherits Control
    Implements ISupportInitialize

    Private ReadOnly _header As New Title, _footer As New Title, _legend As New Legend
    Private ReadOnly _area As New Area, _labels As New ChartLabels, _groups As ChartGroups
    Private _colors As ColorGeneration

    ''' <summary>Kept as given; nothing is read from it.</summary>
    Public Property PropBag As String

    Public Sub New()
        _groups = New ChartGroups(Me)
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        BackColor = Color.White
    End Sub

    ' Every change to a part goes through one of these getters, so each one asks for a redraw.
    Public ReadOnly Property Header As Title
        Get
            Return Touch(_header)
        End Get
    End Property

    Public ReadOnly Property Footer As Title
        Get
            Return Touch(_footer)
        End Get
    End Property

    Public ReadOnly Property Legend As Legend
        Get
            Return Touch(_legend)
        End Get
    End Property

    Public ReadOnly Property ChartArea As Area
        Get
            Return Touch(_area)
        End Get
    End Property

    Public ReadOnly Property ChartGroups As ChartGroups
        Get
            Return Touch(_groups)
        End Get
    End Property

    Public ReadOnly Property ChartLabels As ChartLabels
        Get
            Return Touch(_labels)
        End Get
    End Property

    Public Property ColorGeneration As ColorGeneration
        Get
            Return _colors
        End Get
        Set(value As ColorGeneration)
            _colors = value
            Invalidate()
        End Set
    End Property

    Private Function Touch(Of T)(part As T) As T
        Invalidate()
        Return part
    End Function

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    ''' <summary>Asks for a file name and writes the chart, as drawn, in that format.</summary>
    Public Sub SaveImage(format As ImageFormat)
        Dim ext = format.ToString().ToLower()
        Using dlg As New SaveFileDialog With {.DefaultExt = ext, .Filter = format.ToString() & " (*." & ext & ")|*." & ext}
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            Using bmp = Rendered()
                bmp.Save(dlg.FileName, format)
            End Using
        End Using
    End Sub

    ''' <summary>A modal PropertyGrid on the chart, for its colours and font.</summary>
    Public Sub ShowVisualEffectsEditor()
        Using frm As New Form With {.Text = Name, .Size = New Size(400, 500), .StartPosition = FormStartPosition.CenterParent}
            frm.Controls.Add(New PropertyGrid With {.Dock = DockStyle.Fill, .SelectedObject = Me})
            frm.Controls.Add(New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK})
            frm.ShowDialog(FindForm())
        End Using
        Invalidate()
    End Sub

    ''' <summary>Prints the chart, as drawn, on one page of the default printer, fitted to the page.</summary>
    Public Sub PrintChart(scale As PrintScaleEnum)
        ' The scale argument is never read in this stub, so the image is always shrunk or grown to
        ' fit the page margins, whereas the library's PrintChart sizes the printout as that
        ' argument asks.
        Using doc As New PrintDocument, bmp = Rendered()
            AddHandler doc.PrintPage,
                Sub(sender, e)
                    Dim m = e.MarginBounds, k = Math.Min(m.Width / bmp.Width, m.Height / bmp.Height)
                    e.Graphics.DrawImage(bmp, New RectangleF(m.X, m.Y, CSng(bmp.Width * k), CSng(bmp.Height * k)))
                End Sub
            doc.Print()
        End Using
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Render(e.Graphics, ClientRectangle)
    End Sub

    ''' <summary>The pie slices as they are drawn now.</summary>
    Friend Function Slices() As List(Of Slice)
        ' Only the pie branch of Render adds slices, so on bar, line or step charts this list is
        ' empty and CoordToDataIndex reports no point, whereas the library's CoordToDataIndex also
        ' finds data points on those chart types.
        Dim drawn As List(Of Slice) = Nothing
        Rendered(drawn).Dispose()
        Return drawn
    End Function

    ''' <summary>The chart as drawn, with the pie slices drawn in it.</summary>
    Private Function Rendered(Optional ByRef slices As List(Of Slice) = Nothing) As Bitmap
        Rendered = New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
        Using g = Graphics.FromImage(Rendered)
            slices = Render(g, ClientRectangle)
        End Using
    End Function

    Private Shared Function Num(value As Object) As Double
        If IsNumeric(value) Then Return CDbl(value)
        Return 0
    End Function

    ''' <summary>Colour i of palette ColorGeneration: hue, saturation and brightness come from both numbers.</summary>
    Private Function SeriesColor(i As Integer) As Color
        Dim n = CInt(_colors)
        Dim hue = (n * 47 + i * 137.5) Mod 360, sat = 0.35 + (n Mod 4) * 0.2, bright = 0.95 - (n Mod 3) * 0.15
        Dim f = Function(o As Double) As Integer
                    Dim k = (o + hue / 60) Mod 6
                    Return CInt(255 * bright * (1 - sat * Math.Max(0, Math.Min(Math.Min(k, 4 - k), 1))))
                End Function
        Return Color.FromArgb(f(5), f(3), f(1))
    End Function

    ''' <summary>The indices of the series of a group that are shown.</summary>
    Private Shared Function Shown(grp As ChartGroup) As List(Of Integer)
        Return Enumerable.Range(0, grp.ChartData.SeriesList.Count).Where(Function(s) grp.ChartData.SeriesList(s).Display = SeriesDisplayEnum.Show).ToList()
    End Function

    ''' <summary>The texts along an axis between lo and hi, at their values.</summary>
    Private Shared Function Annotations(axis As Axis, lo As Double, hi As Double) As List(Of KeyValuePair(Of Double, String))
        If axis.AnnoMethod = AnnotationMethodEnum.ValueLabels Then Return axis.ValueLabels.Where(Function(v) v.Key >= lo AndAlso v.Key <= hi).ToList()
        Dim raw = (hi - lo) / 5, mag = Math.Pow(10, Math.Floor(Math.Log10(raw)))
        Dim stp = {1, 2, 5, 10}.Select(Function(m) m * mag).First(Function(m) m >= raw)
        Annotations = New List(Of KeyValuePair(Of Double, String))
        For v = Math.Ceiling(lo / stp) * stp To hi + stp / 1000 Step stp
            Annotations.Add(New KeyValuePair(Of Double, String)(v, Math.Round(v, 6).ToString("G6")))
        Next
    End Function

    ''' <summary>The size of a text turned by angle degrees.</summary>
    Private Function TurnedSize(g As Graphics, text As String, angle As Integer) As SizeF
        Dim s = g.MeasureString(text, Font), a = angle * Math.PI / 180
        Return New SizeF(CSng(Math.Abs(s.Width * Math.Cos(a)) + Math.Abs(s.Height * Math.Sin(a))), CSng(Math.Abs(s.Width * Math.Sin(a)) + Math.Abs(s.Height * Math.Cos(a))))
    End Function

    Private Sub DrawTurned(g As Graphics, text As String, brush As Brush, centre As PointF, angle As Integer)
        Dim state = g.Save()
        g.TranslateTransform(centre.X, centre.Y)
        g.RotateTransform(-angle)
        Using fmt As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            g.DrawString(text, Font, brush, 0, 0, fmt)
        End Using
        g.Restore(state)
    End Sub

    ''' <summary>Draws the whole chart in bounds and gives back the pie slices drawn.</summary>
    Private Function Render(g As Graphics, bounds As Rectangle) As List(Of Slice)
        Dim slices As New List(Of Slice), anchors As New Dictionary(Of String, PointF)
        Using fore As New SolidBrush(ForeColor), pen As New Pen(ForeColor), centre As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            Using back As New SolidBrush(BackColor)
                g.FillRectangle(back, bounds)
            End Using
            Dim r = Rectangle.Inflate(bounds, -4, -4), fh = Font.Height

            ' Header, footer and legend take their room from the sides; the plot gets the rest.
            If _header.Visible Then
                g.DrawString(_header.Text, Font, fore, New RectangleF(r.X, r.Y, r.Width, fh), centre)
                r = New Rectangle(r.X, r.Y + fh + 4, r.Width, r.Height - fh - 4)
            End If
            If _footer.Visible Then
                g.DrawString(_footer.Text, Font, fore, New RectangleF(r.X, r.Bottom - fh, r.Width, fh), centre)
                r.Height -= fh + 4
            End If
            Dim groups = {_groups.Group0, _groups.Group1}.Where(Function(grp) grp.Visible).ToList()
            Dim colorBase = Function(grp As ChartGroup) If(grp Is _groups.Group0, 0, _groups.Group0.ChartData.SeriesList.Count)
            If _legend.Visible Then
                Dim entries As New List(Of KeyValuePair(Of String, Color))
                For Each grp In groups
                    For s = 0 To grp.ChartData.SeriesList.Count - 1
                        If grp.ChartData.SeriesList(s).LegendEntry Then entries.Add(New KeyValuePair(Of String, Color)(grp.ChartData.SeriesList(s).Label, SeriesColor(colorBase(grp) + s)))
                    Next
                Next
                Dim w = CInt(entries.Select(Function(en) g.MeasureString(en.Key, Font).Width + 18).Concat({g.MeasureString(_legend.Text, Font).Width}).Max()) + 12
                Dim h = (entries.Count + 1) * (fh + 2) + 8
                Dim box As New Rectangle(r.Right - w, r.Y + (r.Height - h) \ 2, w, h)
                g.DrawRectangle(pen, box)
                g.DrawString(_legend.Text, Font, fore, box.X + 6, box.Y + 4)
                For e = 0 To entries.Count - 1
                    Dim y = box.Y + 4 + (e + 1) * (fh + 2)
                    Using b As New SolidBrush(entries(e).Value)
                        g.FillRectangle(b, box.X + 6, y + 2, fh - 4, fh - 4)
                    End Using
                    g.DrawString(entries(e).Key, Font, fore, box.X + 6 + fh, y)
                Next
                r.Width -= w + 8
            End If

            If _groups.Group0.Visible AndAlso _groups.Group0.ChartType = Chart2DTypeEnum.Pie Then
                ' One pie per point index, one slice per shown series, each pulled out by its Offset.
                Dim grp = _groups.Group0, list = grp.ChartData.SeriesList, shownList = Shown(grp)
                Dim n = If(shownList.Count = 0, 0, shownList.Max(Function(s) list(s).Y.Count))
                Dim cols = CInt(Math.Ceiling(Math.Sqrt(n))), rows = If(n = 0, 0, CInt(Math.Ceiling(n / cols)))
                For p = 0 To n - 1
                    Dim pt = p
                    Dim values = shownList.Select(Function(s) If(pt < list(s).Y.Count, Math.Abs(Num(list(s).Y(pt))), 0)).ToList()
                    Dim total = values.Sum(), cw = r.Width / cols, ch = r.Height / rows
                    Dim rad = CSng(Math.Min(cw, ch) / 2 - 10), cx = CSng(r.X + (p Mod cols + 0.5) * cw), cy = CSng(r.Y + (p \ cols + 0.5) * ch)
                    If total = 0 OrElse rad < 2 Then Continue For
                    Dim angle As Single = -90
                    For k = 0 To shownList.Count - 1
                        Dim s = shownList(k), sweep = CSng(values(k) / total * 360)
                        If sweep = 0 Then Continue For
                        Dim mid = (angle + sweep / 2) * Math.PI / 180
                        Dim ox = CSng(Math.Cos(mid) * list(s).Offset), oy = CSng(Math.Sin(mid) * list(s).Offset)
                        Dim path As New GraphicsPath
                        path.AddPie(cx - rad + ox, cy - rad + oy, 2 * rad, 2 * rad, angle, sweep)
                        Using b As New SolidBrush(SeriesColor(s))
                            g.FillPath(b, path)
                        End Using
                        If grp.ShowOutline Then g.DrawPath(pen, path)
                        slices.Add(New Slice With {.Group = 0, .Series = s, .Point = p, .Path = path})
                        anchors($"0,{s},{p}") = New PointF(CSng(cx + ox + Math.Cos(mid) * rad * 0.7), CSng(cy + oy + Math.Sin(mid) * rad * 0.7))
                        angle += sweep
                    Next
                Next
            ElseIf groups.Count > 0 Then
                ' Ranges from the data, stacked bars summed (each one's base kept for drawing), bars
                ' given half a step on each side.
                Dim xs As New List(Of Double), ys As New List(Of Double), bases As New Dictionary(Of (ChartDataSeries, Integer), Double)
                Dim hasBar = groups.Any(Function(grp) grp.ChartType = Chart2DTypeEnum.Bar)
                For Each grp In groups
                    Dim sums As New Dictionary(Of String, Double)
                    For Each s In Shown(grp)
                        Dim ser = grp.ChartData.SeriesList(s)
                        For k = 0 To Math.Min(ser.X.Count, ser.Y.Count) - 1
                            Dim x = Num(ser.X(k)), y = Num(ser.Y(k))
                            xs.Add(x)
                            If grp.ChartType = Chart2DTypeEnum.Bar AndAlso grp.Stacked Then
                                Dim key = x & If(y < 0, "-", "+")
                                bases((ser, k)) = If(sums.ContainsKey(key), sums(key), 0)
                                sums(key) = bases((ser, k)) + y
                                ys.Add(sums(key))
                            Else
                                ys.Add(y)
                            End If
                        Next
                    Next
                Next
                If hasBar Then ys.Add(0)
                Dim x0 = If(xs.Count = 0, 0, xs.Min() - If(hasBar, 0.5, 0)), x1 = If(xs.Count = 0, 1, xs.Max() + If(hasBar, 0.5, 0))
                Dim y0 = If(ys.Count = 0, 0, ys.Min()), y1 = If(ys.Count = 0, 1, ys.Max())
                If x0 = x1 Then x0 -= 1 : x1 += 1
                If y0 = y1 Then y0 -= 1 : y1 += 1
                If Not Double.IsNaN(_area.AxisX.Min) Then x0 = _area.AxisX.Min
                If Not Double.IsNaN(_area.AxisX.Max) Then x1 = _area.AxisX.Max
                If Not Double.IsNaN(_area.AxisY.Min) Then y0 = _area.AxisY.Min
                If Not Double.IsNaN(_area.AxisY.Max) Then y1 = _area.AxisY.Max
                If x1 <= x0 OrElse y1 <= y0 Then Return slices

                ' Inverted puts the X axis upright and the Y axis along the bottom.
                Dim inv = _area.Inverted
                Dim hAxis = If(inv, _area.AxisY, _area.AxisX), vAxis = If(inv, _area.AxisX, _area.AxisY)
                Dim hLo = If(inv, y0, x0), hHi = If(inv, y1, x1), vLo = If(inv, x0, y0), vHi = If(inv, x1, y1)
                Dim hAnno = Annotations(hAxis, hLo, hHi), vAnno = Annotations(vAxis, vLo, vHi)
                Dim hSize = hAnno.Select(Function(a) TurnedSize(g, a.Value, hAxis.AnnotationRotation).Height).DefaultIfEmpty(0).Max()
                Dim vSize = vAnno.Select(Function(a) TurnedSize(g, a.Value, vAxis.AnnotationRotation).Width).DefaultIfEmpty(0).Max()
                Dim left = CInt(vSize) + 8 + If(vAxis.Text = "", 0, fh + 4), bottom = CInt(hSize) + 8 + If(hAxis.Text = "", 0, fh + 4)
                Dim plot As New Rectangle(r.X + left, r.Y + fh \ 2, r.Width - left - 10, r.Height - bottom - fh \ 2)
                If plot.Width < 10 OrElse plot.Height < 10 Then Return slices
                Dim P = Function(x As Double, y As Double) As PointF
                            Dim fx = (x - x0) / (x1 - x0), fy = (y - y0) / (y1 - y0)
                            If inv Then Return New PointF(CSng(plot.Left + fy * plot.Width), CSng(plot.Bottom - fx * plot.Height))
                            Return New PointF(CSng(plot.Left + fx * plot.Width), CSng(plot.Bottom - fy * plot.Height))
                        End Function

                g.DrawLine(pen, plot.Left, plot.Top, plot.Left, plot.Bottom)
                g.DrawLine(pen, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
                For Each a In hAnno
                    Dim px = CSng(plot.Left + (a.Key - hLo) / (hHi - hLo) * plot.Width)
                    g.DrawLine(pen, px, plot.Bottom, px, plot.Bottom + 4)
                    DrawTurned(g, a.Value, fore, New PointF(px, plot.Bottom + 6 + TurnedSize(g, a.Value, hAxis.AnnotationRotation).Height / 2), hAxis.AnnotationRotation)
                Next
                For Each a In vAnno
                    Dim py = CSng(plot.Bottom - (a.Key - vLo) / (vHi - vLo) * plot.Height)
                    g.DrawLine(pen, plot.Left - 4, py, plot.Left, py)
                    DrawTurned(g, a.Value, fore, New PointF(plot.Left - 6 - TurnedSize(g, a.Value, vAxis.AnnotationRotation).Width / 2, py), vAxis.AnnotationRotation)
                Next
                g.DrawString(hAxis.Text, Font, fore, New RectangleF(plot.Left, r.Bottom - fh, plot.Width, fh), centre)
                DrawTurned(g, vAxis.Text, fore, New PointF(r.X + fh / 2.0F, plot.Top + plot.Height / 2.0F), 90)

                Dim clip = g.Save()
                g.SetClip(plot, CombineMode.Intersect)
                For Each grp In groups
                    Dim gi = If(grp Is _groups.Group0, 0, 1), shownList = Shown(grp)
                    For n = 0 To shownList.Count - 1
                        Dim s = shownList(n), ser = grp.ChartData.SeriesList(s)
                        Dim b As New SolidBrush(SeriesColor(colorBase(grp) + s)), line As New Pen(b.Color, 2)
                        Dim pts As New List(Of PointF)
                        For k = 0 To Math.Min(ser.X.Count, ser.Y.Count) - 1
                            Dim x = Num(ser.X(k)), y = Num(ser.Y(k))
                            If grp.ChartType = Chart2DTypeEnum.Bar Then
                                ' Side by side in 0.8 of a step, or one on top of the other when stacked.
                                Dim lo As Double = 0, a = x - 0.4 + n * 0.8 / shownList.Count, w = 0.8 / shownList.Count
                                If grp.Stacked Then
                                    lo = bases((ser, k))
                                    a = x - 0.4 : w = 0.8
                                End If
                                Dim c1 = P(a, lo), c2 = P(a + w, lo + y)
                                Dim bar = RectangleF.FromLTRB(Math.Min(c1.X, c2.X), Math.Min(c1.Y, c2.Y), Math.Max(c1.X, c2.X), Math.Max(c1.Y, c2.Y))
                                g.FillRectangle(b, bar)
                                If grp.ShowOutline Then g.DrawRectangle(pen, bar.X, bar.Y, bar.Width, bar.Height)
                                anchors($"{gi},{s},{k}") = P(a + w / 2, lo + y)
                            Else
                                If grp.ChartType = Chart2DTypeEnum.Step AndAlso k > 0 Then pts.Add(P(x, Num(ser.Y(k - 1))))
                                pts.Add(P(x, y))
                                anchors($"{gi},{s},{k}") = P(x, y)
                                g.FillRectangle(b, P(x, y).X - 3, P(x, y).Y - 3, 6, 6)
                            End If
                        Next
                        If pts.Count > 1 Then g.DrawLines(line, pts.ToArray())
                        b.Dispose() : line.Dispose()
                    Next
                Next
                g.Restore(clip)
            End If

            ' Each shown label in a box beside its point, Offset pixels toward its Compass.
            Dim style = _labels.DefaultLabelStyle
            For Each lab In _labels.LabelsCollection
                Dim a As PointF
                If Not lab.Visible OrElse Not anchors.TryGetValue($"{lab.AttachMethodData.GroupIndex},{lab.AttachMethodData.SeriesIndex},{lab.AttachMethodData.PointIndex}", a) Then Continue For
                Dim sz = g.MeasureString(lab.Text, Font) + New SizeF(4, 2), dx = If(lab.Compass = LabelCompassEnum.NorthWest, -1, 0)
                Dim mid As New PointF(a.X + dx * (lab.Offset + sz.Width / 2), a.Y - (lab.Offset + sz.Height / 2))
                Dim box As New RectangleF(mid.X - sz.Width / 2, mid.Y - sz.Height / 2, sz.Width, sz.Height)
                If lab.Connected Then g.DrawLine(pen, a, mid)
                If style.Opaque Then
                    Using b As New SolidBrush(style.BackColor)
                        g.FillRectangle(b, box)
                    End Using
                End If
                If style.Border.BorderStyle <> 0 Then g.DrawRectangle(pen, box.X, box.Y, box.Width, box.Height)
                g.DrawString(lab.Text, Font, fore, box, centre)
            Next
            Return slices
        End Using
    End Function
End Class

''' <summary>A pie slice as drawn: its shape and the data it stands for.</summary>
Friend Class Slice
    Public Group, Series, Point As Integer
    Public Path As GraphicsPath
End Class
