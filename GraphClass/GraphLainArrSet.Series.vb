' A settings form for a graph: it edits per-series line width, line type, line color, point size
' and point color, plus title and axis name colors and fonts and grid and tick colors. Series
' values are kept in GLW, GLT, GLC, GPW and GPC, indexed by the selected item of CheckedListBox1
' (lines) or CheckedListBox2 (points). Selecting an item copies that series' values into the
' editors, and each editor's change handler writes its value back at the selected index. Color
' buttons keep the chosen color in their own BackColor, so for series colors the write-back
' happens through BackColorChanged rather than in the click handler.
Partial Public Class GraphLainArrSet
    Inherits System.Windows.Forms.Form

    'Массив цвет для линий графика
    'цвет точек
    'линейный или точечный график

    ''' <summary>
    ''' SmallDecrement (the up arrow) raises the width and SmallIncrement lowers it, down to 1 at
    ''' the least. Text that is not a number, or below 1, is warned about and reset to 1.
    ''' </summary>
    Private Sub vsbGraphLineWeight_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsbGraphLineWeight.Scroll
        ' OrElse short-circuits, so CInt never runs on non-numeric text. IsNumeric also accepts
        ' decimals, which CInt rounds, e.g. "2.7" becomes 3. The check runs on every scroll event
        ' type, not only arrow clicks.
        If Not IsNumeric(tbGraphWeight.Text) OrElse (CInt(tbGraphWeight.Text) < 1) Then
            MessageBox.Show("Толщина линии не может быть меньше 1", "ВНИМАНИЕ", MessageBoxButtons.OK)
            tbGraphWeight.Text = "1"
        Else
            ' Only the two small-step types change the value; other scroll types pass through
            ' unchanged. Example: "3" with the up arrow becomes "4".
            If e.Type = ScrollEventType.SmallDecrement Then tbGraphWeight.Text = CInt(tbGraphWeight.Text) + 1
            ' The Math.Max floor keeps the width at 1 or more: from "1" a down step gives Max(0,
            ' 1) = 1.
            If e.Type = ScrollEventType.SmallIncrement Then tbGraphWeight.Text = Math.Max(CInt(tbGraphWeight.Text) - 1, 1)
        End If
    End Sub

    ''' <summary>
    ''' Same inverted arrows as the line width, with a floor of 4: from 4 a lower step stays at 4.
    ''' </summary>
    Private Sub vsbGraphPointWeight_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsbGraphPointWeight.Scroll
        ' The same guard as the line width, but with 4 as the minimum; text such as "2" is reset
        ' to "4" after the warning.
        If Not IsNumeric(tbPointWeight.Text) OrElse (CInt(tbPointWeight.Text) < 4) Then
            MessageBox.Show("Размер точки не может быть меньше 4", "ВНИМАНИЕ", MessageBoxButtons.OK)
            tbPointWeight.Text = "4"
        Else
            If e.Type = ScrollEventType.SmallDecrement Then tbPointWeight.Text = CInt(tbPointWeight.Text) + 1
            If e.Type = ScrollEventType.SmallIncrement Then tbPointWeight.Text = Math.Max(CInt(tbPointWeight.Text) - 1, 4)
        End If
    End Sub


    ''' <summary>
    ''' The dialog opens on the button's current color; Cancel leaves both the button and the label
    ''' untouched.
    ''' </summary>
    Private Sub btGraphNameColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGraphNameColor.Click
        Dim ColorDlg As New ColorDialog
        ColorDlg.Color = btGraphNameColor.BackColor
        If ColorDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            btGraphNameColor.BackColor = ColorDlg.Color
            ' The label previews the title in the chosen color; the button's BackColor is where
            ' the choice is held.
            lbGraphName.ForeColor = ColorDlg.Color
        End If
    End Sub

    Private Sub btAxXNameColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAxXNameColor.Click
        Dim ColorDlg As New ColorDialog
        ColorDlg.Color = btAxXNameColor.BackColor
        If ColorDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            btAxXNameColor.BackColor = ColorDlg.Color
            lbAxXName.ForeColor = ColorDlg.Color
        End If
    End Sub

    Private Sub btAxYNameColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAxYNameColor.Click
        Dim ColorDlg As New ColorDialog
        ColorDlg.Color = btAxYNameColor.BackColor
        If ColorDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            btAxYNameColor.BackColor = ColorDlg.Color
            lbAxYName.ForeColor = ColorDlg.Color
        End If
    End Sub

    Private Sub btGraphNameFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGraphNameFont.Click
        Dim FontDlg As New FontDialog
        ' The form's GraphNameFont value seeds the dialog and is replaced only on OK, then the
        ' label shows it as a preview.
        FontDlg.Font = GraphNameFont
        If FontDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            GraphNameFont = FontDlg.Font
            lbGraphName.Font = GraphNameFont
        End If
    End Sub

    Private Sub btAxXNameFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAxXNameFont.Click
        Dim FontDlg As New FontDialog
        FontDlg.Font = AxisXNameFont
        If FontDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            AxisXNameFont = FontDlg.Font
            lbAxXName.Font = AxisXNameFont
        End If
    End Sub

    Private Sub btAxYNameFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAxYNameFont.Click
        Dim FontDlg As New FontDialog
        FontDlg.Font = AxisYNameFont
        If FontDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            AxisYNameFont = FontDlg.Font
            lbAxYName.Font = AxisYNameFont
        End If
    End Sub

    ''' <summary>
    ''' Same rules as the series line width: the minimum is 1, and the up arrow raises the value.
    ''' </summary>
    Private Sub vsbAxXGridLineWeight_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsbAxXGridLineWeight.Scroll
        If Not IsNumeric(tbAxXGridLineWeight.Text) OrElse (CInt(tbAxXGridLineWeight.Text) < 1) Then
            MessageBox.Show("Толщина линии не может быть меньше 1", "ВНИМАНИЕ", MessageBoxButtons.OK)
            tbAxXGridLineWeight.Text = "1"
        Else
            If e.Type = ScrollEventType.SmallDecrement Then tbAxXGridLineWeight.Text = CInt(tbAxXGridLineWeight.Text) + 1
            If e.Type = ScrollEventType.SmallIncrement Then tbAxXGridLineWeight.Text = Math.Max(CInt(tbAxXGridLineWeight.Text) - 1, 1)
        End If
    End Sub

    Private Sub vsbAxYGridLineWeight_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsbAxYGridLineWeight.Scroll
        If Not IsNumeric(tbAxYGridLineWeight.Text) OrElse (CInt(tbAxYGridLineWeight.Text) < 1) Then
            MessageBox.Show("Толщина линии не может быть меньше 1", "ВНИМАНИЕ", MessageBoxButtons.OK)
            tbAxYGridLineWeight.Text = "1"
        Else
            If e.Type = ScrollEventType.SmallDecrement Then tbAxYGridLineWeight.Text = CInt(tbAxYGridLineWeight.Text) + 1
            If e.Type = ScrollEventType.SmallIncrement Then tbAxYGridLineWeight.Text = Math.Max(CInt(tbAxYGridLineWeight.Text) - 1, 1)
        End If
    End Sub

    ''' <summary>
    ''' The grid and tick color handlers here do nothing besides set the button's BackColor; no
    ''' label preview and no series array is touched.
    ''' </summary>
    Private Sub btAxXGridLineColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAxXGridLineColor.Click
        Dim ColorDlg As New ColorDialog
        ColorDlg.Color = btAxXGridLineColor.BackColor
        If ColorDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            btAxXGridLineColor.BackColor = ColorDlg.Color
        End If
    End Sub

    Private Sub btAxYGridLineColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAxYGridLineColor.Click
        Dim ColorDlg As New ColorDialog
        ColorDlg.Color = btAxYGridLineColor.BackColor
        If ColorDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            btAxYGridLineColor.BackColor = ColorDlg.Color
        End If
    End Sub

    Private Sub btAxXTickColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAxXTickColor.Click
        Dim ColorDlg As New ColorDialog
        ColorDlg.Color = btAxXTickColor.BackColor
        If ColorDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            btAxXTickColor.BackColor = ColorDlg.Color
        End If
    End Sub

    Private Sub btAxYTickColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAxYTickColor.Click
        Dim ColorDlg As New ColorDialog
        ColorDlg.Color = btAxYTickColor.BackColor
        If ColorDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            btAxYTickColor.BackColor = ColorDlg.Color
        End If
    End Sub

    Private Sub btPointColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPointColor.Click
        Dim ColorDlg As New ColorDialog
        ColorDlg.Color = btPointColor.BackColor
        If ColorDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Setting BackColor raises btPointColor_BackColorChanged, which stores the color in
            ' GPC for the selected point series.
            btPointColor.BackColor = ColorDlg.Color
        End If
    End Sub

    Private Sub btGraphColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGraphColor.Click
        Dim ColorDlg As New ColorDialog
        ColorDlg.Color = btGraphColor.BackColor
        If ColorDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Setting BackColor raises btGraphColor_BackColorChanged, which stores the color in
            ' GLC for the selected line series.
            btGraphColor.BackColor = ColorDlg.Color
        End If
    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        ' Each assignment here raises that editor's own change handler, which writes the same
        ' value back to the same index, so loading a series leaves its stored values as they were.
        tbGraphWeight.Text = CStr(GLW(CheckedListBox1.SelectedIndex))
        cbGraphLineType.SelectedIndex = GLT(CheckedListBox1.SelectedIndex)
        btGraphColor.BackColor = GLC(CheckedListBox1.SelectedIndex)
    End Sub

    Private Sub CheckedListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox2.SelectedIndexChanged
        ' Same loading order for point series: the size text and the color button, each of which
        ' writes its value back through its change handler.
        tbPointWeight.Text = CStr(GPW(CheckedListBox2.SelectedIndex))
        btPointColor.BackColor = GPC(CheckedListBox2.SelectedIndex)
    End Sub

    Private Sub tbGraphWeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbGraphWeight.TextChanged
        Try
            ' A failing write is swallowed by the empty Catch and the stored width keeps its old
            ' value, e.g. for text that CInt cannot convert. No minimum is applied here; the floor
            ' of 1 is checked only in the scroll handler.
            GLW(CheckedListBox1.SelectedIndex) = CInt(tbGraphWeight.Text)
        Catch c As Exception

        End Try
    End Sub

    Private Sub tbPointWeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPointWeight.TextChanged
        Try
            ' Same silent write-back for point size; a typed value below 4 is stored as-is, since
            ' the floor of 4 lives only in the scroll handler.
            GPW(CheckedListBox2.SelectedIndex) = CInt(tbPointWeight.Text)
        Catch c As Exception
        End Try
    End Sub

    Private Sub btGraphColor_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGraphColor.BackColorChanged
        Try
            ' Runs for every BackColor change, including the one made when a line series is
            ' selected, so GLC always mirrors the button for the current index.
            GLC(CheckedListBox1.SelectedIndex) = btGraphColor.BackColor

        Catch c As Exception
        End Try
    End Sub

    Private Sub btPointColor_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPointColor.BackColorChanged
        Try
            ' Mirrors btPointColor's BackColor into GPC at the selected point series; any
            ' exception is swallowed.
            GPC(CheckedListBox2.SelectedIndex) = btPointColor.BackColor
        Catch c As Exception
        End Try
    End Sub

    Private Sub cbGraphLineType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGraphLineType.SelectedIndexChanged
        Try
            ' The combo box position is stored directly as the line type code, so the order of
            ' cbGraphLineType items defines the values kept in GLT.
            GLT(CheckedListBox1.SelectedIndex) = cbGraphLineType.SelectedIndex
        Catch c As Exception
        End Try
    End Sub



End Class
