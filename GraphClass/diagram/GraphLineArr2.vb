Imports System.Drawing.Drawing2D

Namespace diagram

    ''' <summary>
    ''' Settings of one axis as GraphLainArrSet edits them. Min, Max and StepValue are in drawn
    ''' units, that is after the scale type is applied.
    ''' </summary>
    Friend Class AxisSettings
        ''' <summary>
        ''' Manual Min, Max and StepValue take effect only when this is False, Max is above Min and
        ''' StepValue is positive; in any other case AxisRange finds the range from the data.
        ''' </summary>
        Public AutoScale As Boolean = True
        Public Min As Double = 0
        Public Max As Double = 1
        Public StepValue As Double = 0.1
        ''' <summary>
        ''' Scale sends any value other than 1, 2 or 3 to its Case Else, so a ScaleType of -1 (a
        ''' scale combo with nothing selected) draws the axis as linear.
        ''' </summary>
        Public ScaleType As Integer = 0                     ' 0 Line, 1 Ln, 2 Lg, 3 Exp
        Public LineColor As Color = Color.Black
        Public LineWeight As Integer = 1
        Public TickOn As Boolean = True
        Public TickWeight As Integer = 1
        Public TickLength As Integer = 5
        Public TickColor As Color = Color.Black
        ''' <summary>
        ''' DrawArea tests only for 0 and 1, so any other value, -1 included, places ticks like 2.
        ''' </summary>
        Public TickPlace As Integer = 0                     ' Низ/Лево, Центр, Верх/Право
        Public LabelOn As Boolean = True
        Public LabelFont As Font = Control.DefaultFont
        Public LabelColor As Color = Color.Black
        ''' <summary>
        ''' As with TickPlace, any value other than 0 or 1 places labels like 2.
        ''' </summary>
        Public LabelPlace As Integer = 0                    ' Низ/Лево, Центр, Верх/Право
        Public GridOn As Boolean = True
        Public GridWeight As Integer = 1
        Public GridColor As Color = Color.LightGray
        Public Name As String = ""
        Public NameFont As Font = Control.DefaultFont
        Public NameColor As Color = Color.Black

        ''' <summary>
        ''' The drawn value: v, ln v, lg v or e^v. A value the scale cannot take gives NaN or
        ''' infinity and is not drawn.
        ''' </summary>
        Public Function Scale(ByVal v As Double) As Double
            ' For example, Lg turns 100 into 2, and the tick labels then show 2 because labels are
            ' printed in drawn units.
            Select Case ScaleType
                Case 1 : Return Math.Log(v)
                Case 2 : Return Math.Log10(v)
                Case 3 : Return Math.Exp(v)
                Case Else : Return v
            End Select
        End Function
    End Class

    ''' <summary>
    ''' A plot of several series into a PictureBox: series k is the points X(k)(i), Y(k)(i). A
    ''' double-click on the picture opens GraphLainArrSet with the current settings.
    ''' </summary>
    Public Class GraphLineArr2

        ''' <summary>
        ''' Resize and DoubleClick are handled through this WithEvents field, so setting it to
        ''' Nothing detaches both handlers.
        ''' </summary>
        Private WithEvents Pic As PictureBox
        ''' <summary>
        ''' Series k pairs X(k) with Y(k). Their lengths may differ, and every loop stops at the
        ''' shorter one. The series count comes from X.Length, so Y needs at least as many series.
        ''' </summary>
        Private X()(), Y()() As Double
        ''' <summary>
        ''' Index 0 is the X axis and index 1 the Y axis. AxisControls.ForDialog returns the dialog
        ''' controls in the same order.
        ''' </summary>
        Private Ax() As AxisSettings = {New AxisSettings, New AxisSettings}
        Private GraphName As String
        Private GraphNameFont As Font = New Font(Control.DefaultFont, FontStyle.Bold)
        Private GraphNameColor As Color = Color.Black
        Private BackColor As Color = Color.White
        ''' <summary>
        ''' Each per-series array holds one entry per series. The constructor sizes them, and
        ''' ReadSettings replaces the colour, width and type arrays with the dialog's copies.
        ''' </summary>
        Private LineOn(), PointOn() As Boolean
        Private GLC(), GPC() As Color
        Private GLW(), GPW(), GLT() As Integer

        ''' <summary>
        ''' Series k gets Palette(k Mod 6), so the seventh series (k = 6) is Blue again.
        ''' </summary>
        Private Shared ReadOnly Palette() As Color = {Color.Blue, Color.Red, Color.Green, Color.Magenta, Color.DarkOrange, Color.Teal}

        ''' <summary>
        ''' The plot takes the picture box over from any plot drawn into it before.
        ''' </summary>
        Public Sub New(ByVal PicBox As PictureBox, ByVal X()() As Double, ByVal Y()() As Double, ByVal GraphName As String, ByVal AxisXName As String, ByVal AxisYName As String)
            ' The Tag marks which plot owns the box. Clearing the previous owner detaches its
            ' Resize and DoubleClick handlers and disposes its image, so two plots never draw into
            ' one box.
            Dim old As GraphLineArr2 = TryCast(PicBox.Tag, GraphLineArr2)
            If old IsNot Nothing Then old.Clear()
            Pic = PicBox
            Pic.Tag = Me
            ' The arrays are kept by reference, so values the caller changes in them show at the
            ' next Draw.
            Me.X = X : Me.Y = Y
            Me.GraphName = GraphName
            Ax(0).Name = AxisXName : Ax(1).Name = AxisYName
            ' With n = 0, ReDim to -1 gives empty arrays, and the plot draws only axes over the
            ' default 0 to 1 range.
            Dim n As Integer = X.Length
            ReDim LineOn(n - 1), PointOn(n - 1), GLC(n - 1), GPC(n - 1), GLW(n - 1), GPW(n - 1), GLT(n - 1)
            For k = 0 To n - 1
                LineOn(k) = True : PointOn(k) = True
                GLC(k) = Palette(k Mod Palette.Length) : GPC(k) = GLC(k)
                ' A width of 1 and a point size of 4 match the floors the dialog's scroll handlers
                ' keep. GLT 0 is DashStyle.Solid.
                GLW(k) = 1 : GPW(k) = 4 : GLT(k) = 0
            Next
        End Sub

        ''' <summary>
        ''' Removes the drawing and stops the picture box from redrawing or opening settings.
        ''' </summary>
        Public Sub Clear()
            ' This guard makes a second call do nothing.
            If Pic Is Nothing Then Exit Sub
            ' The image is detached from the box before it is disposed, so the box never paints a
            ' disposed bitmap.
            Dim img As Image = Pic.Image
            Pic.Image = Nothing
            If img IsNot Nothing Then img.Dispose()
            ' Tag is left alone when it no longer points to this plot.
            If Pic.Tag Is Me Then Pic.Tag = Nothing
            Pic = Nothing
        End Sub

        ''' <summary>
        ''' The bitmap is sized to ClientSize, so every resize needs a new one.
        ''' </summary>
        Private Sub Pic_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Pic.Resize
            Draw()
        End Sub

        Private Sub Pic_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Pic.DoubleClick
            ShowSettings()
        End Sub

        ''' <summary>
        ''' "Да" (OK) redraws with the dialog's values, "Применить" (Yes) redraws and opens the
        ''' dialog again, "Отмена" (No) or closing the window leaves the plot as it was.
        ''' </summary>
        Public Sub ShowSettings()
            ' Each pass builds a fresh dialog from the current state. The Using block disposes it
            ' on every exit, including Exit Sub.
            Do
                Using dlg As New GraphLainArrSet
                    LoadSettings(dlg)
                    Dim res As DialogResult = dlg.ShowDialog()
                    ' This also covers Cancel, which closing the window with its title-bar button
                    ' gives, so nothing is read back.
                    If res <> DialogResult.OK AndAlso res <> DialogResult.Yes Then Exit Sub
                    ReadSettings(dlg)
                    Draw()
                    ' Yes falls through to Loop, and the dialog reopens on the values just
                    ' applied.
                    If res = DialogResult.OK Then Exit Sub
                End Using
            Loop
        End Sub

        ''' <summary>
        ''' The order matters here. The arrays must be assigned before SelectedIndex is set, because
        ''' the list handlers index GLW, GLT, GLC, GPW and GPC at once and have no Try.
        ''' </summary>
        Private Sub LoadSettings(ByVal dlg As GraphLainArrSet)
            With dlg
                For k = 0 To X.Length - 1
                    .CheckedListBox1.Items.Add("График " & (k + 1), LineOn(k))
                    .CheckedListBox2.Items.Add("График " & (k + 1), PointOn(k))
                Next
                ' The dialog edits these arrays in place, so it gets copies: "Отмена" must leave
                ' the plot's own values as they were.
                .GraphLineColor = CType(GLC.Clone, Color()) : .GraphPointColor = CType(GPC.Clone, Color())
                .GraphLineWeight = CType(GLW.Clone, Integer()) : .GraphPointWeight = CType(GPW.Clone, Integer())
                .GraphLineType = CType(GLT.Clone, Integer())
                ' In a single-line If, both statements after Then depend on the test. With no
                ' series there is no index 0 to select.
                If X.Length > 0 Then .CheckedListBox1.SelectedIndex = 0 : .CheckedListBox2.SelectedIndex = 0
                ' Fonts and name colours are set before ShowDialog, so the dialog's Load handler
                ' copies them onto its preview labels.
                .tbGraphName.Text = GraphName : .GraphNameFont = GraphNameFont : .btGraphNameColor.BackColor = GraphNameColor
                .btBackColor.BackColor = BackColor
                .tbAxXName.Text = Ax(0).Name : .AxisXNameFont = Ax(0).NameFont : .btAxXNameColor.BackColor = Ax(0).NameColor
                .tbAxYName.Text = Ax(1).Name : .AxisYNameFont = Ax(1).NameFont : .btAxYNameColor.BackColor = Ax(1).NameColor
                .AxisXFont = Ax(0).LabelFont : .AxisYFont = Ax(1).LabelFont
            End With
            ' c(0) holds the X-axis controls and c(1) the Y-axis controls, matching Ax(0) and
            ' Ax(1).
            Dim c As AxisControls() = AxisControls.ForDialog(dlg)
            For k = 0 To 1
                With c(k)
                    ' When this changes the check state, it raises CheckedChanged, which enables
                    ' or disables the Min, Max and Step boxes to match.
                    .Auto.Checked = Ax(k).AutoScale
                    .Min.Text = CStr(Ax(k).Min) : .Max.Text = CStr(Ax(k).Max) : .StepValue.Text = CStr(Ax(k).StepValue)
                    ' Each SelectedIndex assignment here throws if the stored value is not a valid
                    ' index of that combo.
                    .ScaleType.SelectedIndex = Ax(k).ScaleType
                    .LineColor.BackColor = Ax(k).LineColor : .LineWeight.Text = CStr(Ax(k).LineWeight)
                    .TickOn.Checked = Ax(k).TickOn : .TickWeight.Text = CStr(Ax(k).TickWeight)
                    .TickLength.Text = CStr(Ax(k).TickLength) : .TickColor.BackColor = Ax(k).TickColor
                    .TickPlace.SelectedIndex = Ax(k).TickPlace
                    .LabelOn.Checked = Ax(k).LabelOn : .LabelColor.BackColor = Ax(k).LabelColor
                    .LabelPlace.SelectedIndex = Ax(k).LabelPlace
                    .GridOn.Checked = Ax(k).GridOn : .GridWeight.Text = CStr(Ax(k).GridWeight)
                    .GridColor.BackColor = Ax(k).GridColor
                End With
            Next
        End Sub

        Private Sub ReadSettings(ByVal dlg As GraphLainArrSet)
            With dlg
                For k = 0 To X.Length - 1
                    ' Item k is series k, because LoadSettings added the items in series order.
                    LineOn(k) = .CheckedListBox1.GetItemChecked(k)
                    PointOn(k) = .CheckedListBox2.GetItemChecked(k)
                Next
                ' These are the clones LoadSettings passed in, edited in place by the dialog. The
                ' plot takes them over, and they stay valid after the dialog is disposed.
                GLC = .GraphLineColor : GPC = .GraphPointColor
                GLW = .GraphLineWeight : GPW = .GraphPointWeight : GLT = .GraphLineType
                GraphName = .tbGraphName.Text : GraphNameFont = .GraphNameFont : GraphNameColor = .btGraphNameColor.BackColor
                BackColor = .btBackColor.BackColor
                Ax(0).Name = .tbAxXName.Text : Ax(0).NameFont = .AxisXNameFont : Ax(0).NameColor = .btAxXNameColor.BackColor
                Ax(1).Name = .tbAxYName.Text : Ax(1).NameFont = .AxisYNameFont : Ax(1).NameColor = .btAxYNameColor.BackColor
                Ax(0).LabelFont = .AxisXFont : Ax(1).LabelFont = .AxisYFont
            End With
            Dim c As AxisControls() = AxisControls.ForDialog(dlg)
            For k = 0 To 1
                With c(k)
                    Ax(k).AutoScale = .Auto.Checked
                    ' Min, Max and Step are read back even with auto scaling on, so typed values
                    ' are kept for a later switch to manual.
                    Ax(k).Min = Num(.Min.Text, Ax(k).Min) : Ax(k).Max = Num(.Max.Text, Ax(k).Max)
                    Ax(k).StepValue = Num(.StepValue.Text, Ax(k).StepValue)
                    ' An empty selection gives -1, which Scale treats as linear.
                    Ax(k).ScaleType = .ScaleType.SelectedIndex
                    ' CInt rounds the parsed number, so "2.6" becomes 3.
                    Ax(k).LineColor = .LineColor.BackColor : Ax(k).LineWeight = CInt(Num(.LineWeight.Text, Ax(k).LineWeight))
                    Ax(k).TickOn = .TickOn.Checked : Ax(k).TickWeight = CInt(Num(.TickWeight.Text, Ax(k).TickWeight))
                    Ax(k).TickLength = CInt(Num(.TickLength.Text, Ax(k).TickLength)) : Ax(k).TickColor = .TickColor.BackColor
                    Ax(k).TickPlace = .TickPlace.SelectedIndex
                    Ax(k).LabelOn = .LabelOn.Checked : Ax(k).LabelColor = .LabelColor.BackColor
                    Ax(k).LabelPlace = .LabelPlace.SelectedIndex
                    Ax(k).GridOn = .GridOn.Checked : Ax(k).GridWeight = CInt(Num(.GridWeight.Text, Ax(k).GridWeight))
                    Ax(k).GridColor = .GridColor.BackColor
                End With
            Next
        End Sub

        ''' <summary>
        ''' A number typed in the dialog; text that is no number keeps the previous value.
        ''' </summary>
        Private Shared Function Num(ByVal Text As String, ByVal Previous As Double) As Double
            Dim v As Double
            ' Both this parse and the CStr calls in LoadSettings use the current culture, so a
            ' value shown by the dialog parses back the same way. Empty text keeps Previous.
            If Double.TryParse(Text, v) Then Return v
            Return Previous
        End Function

        ''' <summary>
        ''' The range drawn on an axis and its major step. A manual range is used when Max is
        ''' above Min and the step is positive; otherwise the range is found from the series:
        ''' drawn values of every series shown, widened to whole steps of 1, 2 or 5 × 10^n.
        ''' </summary>
        Private Sub AxisRange(ByVal k As Integer, ByVal Values()() As Double, ByRef Min As Double, ByRef Max As Double, ByRef StepValue As Double)
            Dim a As AxisSettings = Ax(k)
            ' Manual values are used as given, without passing them through Scale.
            If Not a.AutoScale AndAlso a.Max > a.Min AndAlso a.StepValue > 0 Then
                Min = a.Min : Max = a.Max : StepValue = a.StepValue
                Exit Sub
            End If
            ' Starting with the bounds inverted lets the first finite value set both of them.
            Min = Double.PositiveInfinity : Max = Double.NegativeInfinity
            For s = 0 To Values.Length - 1
                ' A series hidden as both line and points does not widen the range.
                If Not (LineOn(s) Or PointOn(s)) Then Continue For
                ' Both axes stop at the shorter of X(s) and Y(s), as DrawArea does, so unpaired
                ' tail values never stretch a range.
                For i = 0 To Math.Min(X(s).Length, Y(s).Length) - 1
                    Dim v As Double = a.Scale(Values(s)(i))
                    If Double.IsNaN(v) OrElse Double.IsInfinity(v) Then Continue For
                    If v < Min Then Min = v
                    If v > Max Then Max = v
                Next
            Next
            ' If no value was finite, or no series is shown, Min is still +∞ and above Max, so the
            ' range becomes 0 to 1.
            If Min > Max Then Min = 0 : Max = 1
            ' For example, if every value is 3, the range becomes 2 to 4.
            If Min = Max Then Min -= 1 : Max += 1
            ' Example: Min 0.3 and Max 9.7 give raw 1.88 and mag 1. The step is 2, because 1.88 ≤
            ' 2 but 1.88 > 1. The bounds widen to 0 and 10, which gives ticks at 0, 2, 4, 6, 8 and
            ' 10.
            Dim raw As Double = (Max - Min) / 5
            ' mag is the largest power of ten not above raw, so raw lies between mag and ten times
            ' mag.
            Dim mag As Double = 10 ^ Math.Floor(Math.Log10(raw))
            ' The tests run from the largest candidate to the smallest, so the last one that holds
            ' wins. The step is mag, 2·mag or 5·mag, and the span holds about 2 to 10 steps before
            ' the ends are rounded out.
            StepValue = mag * 5
            If raw <= mag * 2 Then StepValue = mag * 2
            If raw <= mag Then StepValue = mag
            ' Both ends move outward to multiples of the step, so the first and last ticks fall on
            ' the edges of the area.
            Min = Math.Floor(Min / StepValue) * StepValue
            Max = Math.Ceiling(Max / StepValue) * StepValue
        End Sub

        ''' <summary>
        ''' Draws the plot into the picture box as a new image.
        ''' </summary>
        Public Sub Draw()
            If Pic Is Nothing Then Exit Sub
            ' The size is clamped to at least 1 pixel each way, because a Bitmap cannot have a
            ' zero size, as in a collapsed box.
            Dim bmp As New Bitmap(Math.Max(Pic.ClientSize.Width, 1), Math.Max(Pic.ClientSize.Height, 1))
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(BackColor)
                g.SmoothingMode = SmoothingMode.AntiAlias
                ' The margins are 70 on the left and 35 on top, leaving 20 on the right and 50 at
                ' the bottom. They give room for the Y labels and name, the X labels and name, and
                ' the title.
                Dim area As New Rectangle(70, 35, bmp.Width - 90, bmp.Height - 85)
                ' When the picture is smaller than the margins, only the background is drawn.
                If area.Width > 0 AndAlso area.Height > 0 Then DrawArea(g, area, bmp.Size)
            End Using
            ' The new image goes in before the old one is disposed, so the box always holds a live
            ' bitmap.
            Dim old As Image = Pic.Image
            Pic.Image = bmp
            If old IsNot Nothing Then old.Dispose()
        End Sub

        Private Sub DrawArea(ByVal g As Graphics, ByVal area As Rectangle, ByVal size As Size)
            Dim x0, x1, xs, y0, y1, ys As Double
            ' Each axis takes its range only from its own values, after its own scale.
            AxisRange(0, X, x0, x1, xs)
            AxisRange(1, Y, y0, y1, ys)
            ' AxisRange always returns x1 above x0. Example: with x0 = 0, x1 = 10, Left = 70 and
            ' Width = 200, the value 5 maps to 170.
            Dim px = Function(v As Double) CSng(area.Left + (v - x0) / (x1 - x0) * area.Width)
            ' Screen y grows downward, so y0 maps to Bottom and y1 to Top.
            Dim py = Function(v As Double) CSng(area.Bottom - (v - y0) / (y1 - y0) * area.Height)
            Dim tx As List(Of Double) = Ticks(x0, x1, xs)
            Dim ty As List(Of Double) = Ticks(y0, y1, ys)

            ' Сетка
            If Ax(0).GridOn Then
                ' Grid lines fall on every tick, the two edge ticks included.
                Using p As New Pen(Ax(0).GridColor, Ax(0).GridWeight)
                    For Each v In tx : g.DrawLine(p, px(v), area.Top, px(v), area.Bottom) : Next
                End Using
            End If
            If Ax(1).GridOn Then
                Using p As New Pen(Ax(1).GridColor, Ax(1).GridWeight)
                    For Each v In ty : g.DrawLine(p, area.Left, py(v), area.Right, py(v)) : Next
                End Using
            End If

            ' Графики
            g.SetClip(area)
            ' The clip set above keeps points outside a manual range inside the area. Each series
            ' is drawn as runs of drawable points, and a run is flushed when a bad point or the
            ' end is reached.
            For s = 0 To X.Length - 1
                Dim pts As New List(Of PointF)
                Dim n As Integer = Math.Min(X(s).Length, Y(s).Length)
                Using p As New Pen(GLC(s), GLW(s)), b As New SolidBrush(GPC(s))
                    ' The stored combo index is cast to DashStyle (0 Solid, 1 Dash, 2 Dot, 3
                    ' DashDot, 4 DashDotDot), so the combo's item order must follow that enum.
                    p.DashStyle = CType(GLT(s), DashStyle)
                    ' The loop runs one step past the last point. On that step ok stays False,
                    ' which flushes the final run.
                    For i = 0 To n
                        Dim ok As Boolean = False
                        Dim vx, vy As Double
                        If i < n Then
                            vx = Ax(0).Scale(X(s)(i)) : vy = Ax(1).Scale(Y(s)(i))
                            ok = Not (Double.IsNaN(vx) OrElse Double.IsInfinity(vx) OrElse Double.IsNaN(vy) OrElse Double.IsInfinity(vy))
                        End If
                        If ok Then
                            pts.Add(New PointF(px(vx), py(vy)))
                        Else
                            ' A value the scale cannot draw breaks the line.
                            If LineOn(s) AndAlso pts.Count > 1 Then g.DrawLines(p, pts.ToArray)
                            If PointOn(s) Then
                                ' Each dot is a circle GPW(s) across, centred on its point.
                                For Each q In pts : g.FillEllipse(b, q.X - GPW(s) / 2.0F, q.Y - GPW(s) / 2.0F, GPW(s), GPW(s)) : Next
                            End If
                            pts.Clear()
                        End If
                    Next
                End Using
            Next
            ' The clip is lifted so the axes, labels and names can draw in the margins.
            g.ResetClip()

            ' Оси, штрихи и подписи
            Dim ay As Single = area.Bottom, axx As Single = area.Left
            ' The axis lines always lie on the bottom and left edges of the area, wherever zero
            ' falls.
            Using p As New Pen(Ax(0).LineColor, Ax(0).LineWeight)
                g.DrawLine(p, area.Left, ay, area.Right, ay)
            End Using
            Using p As New Pen(Ax(1).LineColor, Ax(1).LineWeight)
                g.DrawLine(p, axx, area.Top, axx, area.Bottom)
            End Using
            For k = 0 To 1
                Dim a As AxisSettings = Ax(k)
                Dim t As List(Of Double) = If(k = 0, tx, ty)
                ' Place 0 is below (X) or left of (Y) the axis line, 1 across it, 2 above or right.
                Dim len As Single = a.TickLength
                ' Example: with a length of 5 and place 1, from is -2.5, so an X tick runs from
                ' ay-2.5 to ay+2.5 across the axis.
                Dim from As Single = If(a.TickPlace = 0, 0, If(a.TickPlace = 1, -len / 2, -len))
                Using p As New Pen(a.TickColor, a.TickWeight), b As New SolidBrush(a.LabelColor)
                    For Each v In t
                        If k = 0 Then
                            If a.TickOn Then g.DrawLine(p, px(v), ay + from, px(v), ay + from + len)
                        Else
                            ' Y ticks mirror X ticks leftward: place 0 draws from axx to axx-len,
                            ' left of the axis.
                            If a.TickOn Then g.DrawLine(p, axx - from, py(v), axx - from - len, py(v))
                        End If
                        If Not a.LabelOn Then Continue For
                        ' Rounding to 10 places hides float error from Min + i·step, so
                        ' 0.30000000000000004 prints as 0.3.
                        Dim txt As String = CStr(Math.Round(v, 10))
                        Dim sz As SizeF = g.MeasureString(txt, a.LabelFont)
                        ' For places 0 and 2 the label sits 2 pixels beyond the tick length. Place
                        ' 1 centres it on the axis line.
                        Dim off As Single = If(a.LabelPlace = 0, len + 2, If(a.LabelPlace = 1, 0, -len - 2))
                        If k = 0 Then
                            ' Place 0 sets the label's top edge at ay+len+2. Place 2 sets its
                            ' bottom edge at ay-len-2.
                            Dim top As Single = If(a.LabelPlace = 0, ay + off, If(a.LabelPlace = 1, ay - sz.Height / 2, ay + off - sz.Height))
                            g.DrawString(txt, a.LabelFont, b, px(v) - sz.Width / 2, top)
                        Else
                            Dim left As Single = If(a.LabelPlace = 0, axx - off - sz.Width, If(a.LabelPlace = 1, axx - sz.Width / 2, axx - off))
                            g.DrawString(txt, a.LabelFont, b, left, py(v) - sz.Height / 2)
                        End If
                    Next
                End Using
            Next

            ' Название и подписи осей
            Using b As New SolidBrush(GraphNameColor)
                Dim sz As SizeF = g.MeasureString(GraphName, GraphNameFont)
                ' The title is centred across the whole bitmap, 5 pixels from the top.
                g.DrawString(GraphName, GraphNameFont, b, (size.Width - sz.Width) / 2, 5)
            End Using
            Using b As New SolidBrush(Ax(0).NameColor)
                Dim sz As SizeF = g.MeasureString(Ax(0).Name, Ax(0).NameFont)
                ' The X name is centred under the plot area, 5 pixels above the bottom edge.
                g.DrawString(Ax(0).Name, Ax(0).NameFont, b, area.Left + (area.Width - sz.Width) / 2, size.Height - sz.Height - 5)
            End Using
            Using b As New SolidBrush(Ax(1).NameColor)
                Dim sz As SizeF = g.MeasureString(Ax(1).Name, Ax(1).NameFont)
                Dim state As GraphicsState = g.Save()
                ' After a -90° rotation, text runs upward from the origin. Placing the origin half
                ' the text width below the area's middle centres the name vertically, 5 pixels
                ' from the left edge.
                g.TranslateTransform(5, area.Top + (area.Height + sz.Width) / 2)
                g.RotateTransform(-90)
                g.DrawString(Ax(1).Name, Ax(1).NameFont, b, 0, 0)
                ' Restore undoes the transform, so later drawing is unaffected.
                g.Restore(state)
            End Using
        End Sub

        ''' <summary>
        ''' Major tick values from Min to Max by StepValue, at most 1000 of them.
        ''' </summary>
        Private Shared Function Ticks(ByVal Min As Double, ByVal Max As Double, ByVal StepValue As Double) As List(Of Double)
            Dim t As New List(Of Double)
            ' The small epsilon keeps a quotient such as 0.3/0.1 = 2.9999999999999996 from losing
            ' its last tick. The cap of 1000 bounds the list when a manual step is tiny next to
            ' its range.
            Dim n As Integer = CInt(Math.Min(Math.Floor((Max - Min) / StepValue + 0.000001), 1000))
            For i = 0 To n
                ' Each value is computed from Min rather than by summing steps, so float error
                ' does not build up along the axis.
                t.Add(Min + i * StepValue)
            Next
            Return t
        End Function

    End Class

    ''' <summary>
    ''' A plot of one series X(), Y().
    ''' </summary>
    Public Class GraphLine
        Inherits GraphLineArr2

        Public Sub New(ByVal PicBox As PictureBox, ByVal X() As Double, ByVal Y() As Double, ByVal GraphName As String, ByVal AxisXName As String, ByVal AxisYName As String)
            ' The single arrays are wrapped as one-series jagged arrays. Everything else is
            ' handled by the base class.
            MyBase.New(PicBox, New Double()() {X}, New Double()() {Y}, GraphName, AxisXName, AxisYName)
        End Sub
    End Class

    ''' <summary>
    ''' The controls of GraphLainArrSet that edit one axis, so both axes load and read alike.
    ''' </summary>
    Friend Class AxisControls
        Public Auto, TickOn, LabelOn, GridOn As CheckBox
        Public Min, Max, StepValue, LineWeight, TickWeight, TickLength, GridWeight As TextBox
        Public ScaleType, TickPlace, LabelPlace As ComboBox
        Public LineColor, TickColor, LabelColor, GridColor As Button

        ''' <summary>
        ''' Each call builds new objects that refer to the dialog's own controls, so reading them
        ''' sees the dialog's current values.
        ''' </summary>
        Public Shared Function ForDialog(ByVal d As GraphLainArrSet) As AxisControls()
            Return {New AxisControls With {.Auto = d.chkbAxXAutoScale, .TickOn = d.chkbAxXTickMajor, .LabelOn = d.chkbAxXTextMajor, .GridOn = d.chkbGridAxXOn,
                        .Min = d.tbAxXMin, .Max = d.tbAxXMax, .StepValue = d.tbAxXStep, .LineWeight = d.tbAxXWeight, .TickWeight = d.tbAxXTickWeight,
                        .TickLength = d.tbAxXTickLenght, .GridWeight = d.tbAxXGridLineWeight, .ScaleType = d.cbAxXScaleType, .TickPlace = d.cbAxXTickPlace,
                        .LabelPlace = d.cbAxXLabelPlace, .LineColor = d.btAxXColor, .TickColor = d.btAxXTickColor, .LabelColor = d.btAxXFontColor, .GridColor = d.btAxXGridLineColor},
                    New AxisControls With {.Auto = d.chkbAxYAutoScale, .TickOn = d.chkbAxYTickMajor, .LabelOn = d.chkbAxYTextMajor, .GridOn = d.chkbGridAxYOn,
                        .Min = d.tbAxYMin, .Max = d.tbAxYMax, .StepValue = d.tbAxYStep, .LineWeight = d.tbAxYWeight, .TickWeight = d.tbAxYTickWeight,
                        .TickLength = d.tbAxYTickLenght, .GridWeight = d.tbAxYGridLineWeight, .ScaleType = d.cbAxYScaleType, .TickPlace = d.cbAxYTickPlace,
                        .LabelPlace = d.cbAxYLabelPlace, .LineColor = d.btAxYColor, .TickColor = d.btAxYTickColor, .LabelColor = d.btAxYFontColor, .GridColor = d.btAxYGridLineColor}}
        End Function
    End Class

End Namespace
