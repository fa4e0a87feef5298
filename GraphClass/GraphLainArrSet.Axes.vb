' Runs a fixed-size settings dialog for a graph's title, axes, grid, ticks and per-series drawing
' style. Chosen colors are kept as the BackColor of their picker buttons, chosen fonts in the
' AxisXFont and AxisYFont members, and weights and tick lengths as text in text boxes that scroll
' bars step within a lower floor. Per-series colors, weights and line types pass in and out
' through the array properties. Each exit button sets a distinct DialogResult (OK, Yes or No),
' which ends a modal showing, so the caller can tell the three outcomes apart before reading the
' controls and properties back.
Partial Public Class GraphLainArrSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each array property hands back and stores the array reference itself, so a caller that
    ''' changes elements of the returned array changes what the form holds; no length is checked
    ''' against the other arrays.
    ''' </summary>
    Public Property GraphLineColor() As System.Drawing.Color()
        Get
            Return GLC
        End Get
        Set(ByVal value As System.Drawing.Color())
            GLC = value
        End Set
    End Property
    '' Цвет точек для каждого графика
    Public Property GraphPointColor() As System.Drawing.Color()
        Get
            Return GPC
        End Get
        Set(ByVal value As System.Drawing.Color())
            GPC = value
        End Set
    End Property
    '' Толщина линии для каждого графика
    Public Property GraphLineWeight() As Integer()
        Get
            Return GLW
        End Get
        Set(ByVal value As Integer())
            GLW = value
        End Set
    End Property
    '' Размер точек для каждого графика
    Public Property GraphPointWeight() As Integer()
        Get
            Return GPW
        End Get
        Set(ByVal value As Integer())
            GPW = value
        End Set
    End Property
    '' Тип соединения точек
    Public Property GraphLineType() As Integer()
        Get
            Return GLT
        End Get
        Set(ByVal value As Integer())
            GLT = value
        End Set
    End Property
    Sub New()
        InitializeComponent()
        ' The form opens centred and cannot be maximised or resized.
        StartPosition = Windows.Forms.FormStartPosition.CenterScreen
        MaximizeBox = False
        ' Size is read after InitializeComponent, so the designer's size becomes both the upper
        ' and lower limit.
        MaximumSize = Size
        MinimumSize = Size
        ' Setting SelectedIndex to 0 needs every one of these combo boxes to hold at least one
        ' item from the designer; an empty list throws here.
        cbAxXScaleType.SelectedIndex = 0
        cbAxXGridLineType.SelectedIndex = 0
        cbAxYScaleType.SelectedIndex = 0
        cbAxYGridLineType.SelectedIndex = 0
        cbAxXLineType.SelectedIndex = 0
        cbAxYLineType.SelectedIndex = 0
        cbPointType.SelectedIndex = 0
        cbGraphLineType.SelectedIndex = 0
        cbAxXLabelPlace.SelectedIndex = 0
        cbAxYLabelPlace.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Points the title and axis-name preview labels at the stored fonts, and takes their text
    ''' colors from the picker buttons' current BackColor.
    ''' </summary>
    Private Sub GraphLainArrSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbGraphName.Font = GraphNameFont
        lbGraphName.ForeColor = btGraphNameColor.BackColor
        lbAxXName.Font = AxisXNameFont
        lbAxXName.ForeColor = btAxXNameColor.BackColor
        lbAxYName.Font = AxisYNameFont
        lbAxYName.ForeColor = btAxYNameColor.BackColor
    End Sub

    Private Sub btAxXColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAxXColor.Click

        ' Each color picker starts the dialog on the button's current color and writes the choice
        ' back only on OK, so cancelling leaves the stored color as it was.
        Dim ColorDialog = New Windows.Forms.ColorDialog()
        ColorDialog.Color = btAxXColor.BackColor
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            btAxXColor.BackColor = ColorDialog.Color
        End If

    End Sub

    Private Sub btAxXFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAxXFont.Click
        ' The dialog opens with the current axis font; only OK replaces AxisXFont, and the preview
        ' labels are not refreshed here.
        Dim FontDlg = New Windows.Forms.FontDialog
        FontDlg.Font = AxisXFont
        If FontDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            AxisXFont = FontDlg.Font
        End If
    End Sub

    Private Sub btAxXFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAxXFontColor.Click
        Dim ColorDialog = New Windows.Forms.ColorDialog()
        ColorDialog.Color = btAxXFontColor.BackColor
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            btAxXFontColor.BackColor = ColorDialog.Color
        End If
    End Sub

    Private Sub vsbAxXLineWeight_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsbAxXLineWeight.Scroll
        ' The floor of 1 is checked on the text as it stands, before this scroll's step. Text that
        ' is not a number, or a value below 1, is reset to 1 and the step is dropped; a step down
        ' stops at 1.
        If Not IsNumeric(tbAxXWeight.Text) OrElse (CType(tbAxXWeight.Text, Integer) < 1) Then
            Windows.Forms.MessageBox.Show("Толщина линии не может быть меньше 1", "ВНИМАНИЕ", MessageBoxButtons.OK)
            tbAxXWeight.Text = "1"
            Exit Sub
        End If
        ' On a vertical scroll bar SmallDecrement comes from the up arrow, so it raises the value:
        ' text "3" becomes "4".
        If (e.Type = ScrollEventType.SmallDecrement) Then tbAxXWeight.Text = CType(tbAxXWeight.Text, Integer) + 1
        ' The down arrow lowers by 1 but not below the floor: "3" gives 2, and "1" gives Max(0, 1)
        ' = 1.
        If (e.Type = ScrollEventType.SmallIncrement) Then tbAxXWeight.Text = Math.Max(CType(tbAxXWeight.Text, Integer) - 1, 1)
    End Sub

    Private Sub chkbAxXAutoScale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbAxXAutoScale.CheckedChanged
        ' While auto scale is checked the X maximum, minimum and step boxes are greyed out;
        ' unchecking enables all three again.
        If chkbAxXAutoScale.Checked = True Then
            tbAxXMax.Enabled = False
            tbAxXMin.Enabled = False
            tbAxXStep.Enabled = False
        Else
            tbAxXMax.Enabled = True
            tbAxXMin.Enabled = True
            tbAxXStep.Enabled = True
        End If
    End Sub

    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        ' Assigning DialogResult on a modally shown form closes it, so no Close call is needed.
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        ' Cancel reports No rather than Cancel, so a caller must test for No to detect it.
        DialogResult = Windows.Forms.DialogResult.No
        Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Yes is a third outcome, separate from OK, that the caller can check for.
        DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    ''' <summary>
    ''' Mirrors the X axis rule: checking auto scale disables the Y maximum, minimum and step boxes.
    ''' </summary>
    Private Sub chkbAxYAutoScale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbAxYAutoScale.CheckedChanged
        If chkbAxYAutoScale.Checked = True Then
            tbAxYMax.Enabled = False
            tbAxYMin.Enabled = False
            tbAxYStep.Enabled = False
        Else
            tbAxYMax.Enabled = True
            tbAxYMin.Enabled = True
            tbAxYStep.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' The Y axis color is kept in btAxYColor.BackColor, following the same OK-only update as the X
    ''' picker.
    ''' </summary>
    Private Sub btAxYColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAxYColor.Click
        Dim ColorDialog = New Windows.Forms.ColorDialog()
        ColorDialog.Color = btAxYColor.BackColor
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            btAxYColor.BackColor = ColorDialog.Color
        End If
    End Sub

    ''' <summary>
    ''' Only OK replaces AxisYFont.
    ''' </summary>
    Private Sub btAxYFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAxYFont.Click
        Dim FontDlg = New Windows.Forms.FontDialog
        FontDlg.Font = AxisYFont
        If FontDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            AxisYFont = FontDlg.Font
        End If
    End Sub

    Private Sub btAxYFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAxYFontColor.Click
        Dim ColorDialog = New Windows.Forms.ColorDialog()
        ColorDialog.Color = btAxYFontColor.BackColor
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            btAxYFontColor.BackColor = ColorDialog.Color
        End If
    End Sub

    Private Sub vsbAxYLineWeight_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsbAxYLineWeight.Scroll
        ' This follows the same rule as the X axis weight. The floor of 1 is checked before the
        ' step and kept by it, and the up arrow adds 1.
        If Not IsNumeric(tbAxYWeight.Text) OrElse (CType(tbAxYWeight.Text, Integer) < 1) Then
            Windows.Forms.MessageBox.Show("Толщина линии не может быть меньше 1", "ВНИМАНИЕ", MessageBoxButtons.OK)
            tbAxYWeight.Text = "1"
            Exit Sub
        End If
        ' Text "1" goes to "2" on the up arrow.
        If (e.Type = ScrollEventType.SmallDecrement) Then tbAxYWeight.Text = CType(tbAxYWeight.Text, Integer) + 1
        If (e.Type = ScrollEventType.SmallIncrement) Then tbAxYWeight.Text = Math.Max(CType(tbAxYWeight.Text, Integer) - 1, 1)
    End Sub


    ''' <summary>
    ''' The background color is stored only as the button's BackColor, for the caller to read back.
    ''' </summary>
    Private Sub btBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBackColor.Click
        Dim ColorDialog = New Windows.Forms.ColorDialog()
        ColorDialog.Color = btBackColor.BackColor
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            btBackColor.BackColor = ColorDialog.Color
        End If
    End Sub

    ''' <summary>
    ''' Tick weight keeps a floor of 1: text "0" or "abc" shows the warning, becomes "1", and the
    ''' scroll step is dropped.
    ''' </summary>
    Private Sub vsbAxXTickWeight_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsbAxXTickWeight.Scroll
        If Not IsNumeric(tbAxXTickWeight.Text) OrElse (CType(tbAxXTickWeight.Text, Integer) < 1) Then
            Windows.Forms.MessageBox.Show("Толщина линии не может быть меньше 1", "ВНИМАНИЕ", MessageBoxButtons.OK)
            tbAxXTickWeight.Text = "1"
            Exit Sub
        End If
        If (e.Type = ScrollEventType.SmallDecrement) Then tbAxXTickWeight.Text = CType(tbAxXTickWeight.Text, Integer) + 1
        If (e.Type = ScrollEventType.SmallIncrement) Then tbAxXTickWeight.Text = Math.Max(CType(tbAxXTickWeight.Text, Integer) - 1, 1)
    End Sub

    ''' <summary>
    ''' The Y tick weight uses the same floor of 1, with the up arrow adding 1.
    ''' </summary>
    Private Sub vsbAxYTickWeight_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsbAxYTickWeight.Scroll
        If Not IsNumeric(tbAxYTickWeight.Text) OrElse (CType(tbAxYTickWeight.Text, Integer) < 1) Then
            Windows.Forms.MessageBox.Show("Толщина линии не может быть меньше 1", "ВНИМАНИЕ", MessageBoxButtons.OK)
            tbAxYTickWeight.Text = "1"
            Exit Sub
        End If
        If (e.Type = ScrollEventType.SmallDecrement) Then tbAxYTickWeight.Text = CType(tbAxYTickWeight.Text, Integer) + 1
        If (e.Type = ScrollEventType.SmallIncrement) Then tbAxYTickWeight.Text = Math.Max(CType(tbAxYTickWeight.Text, Integer) - 1, 1)
    End Sub

    Private Sub vsbAxXTickLenght_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsbAxXTickLenght.Scroll
        ' Tick length uses a floor of 2 rather than 1. A smaller value is reset to 2 and this
        ' scroll's step is dropped; a step down stops at 2.
        If Not IsNumeric(tbAxXTickLenght.Text) OrElse (CType(tbAxXTickLenght.Text, Integer) < 2) Then
            Windows.Forms.MessageBox.Show("Толщина линии не может быть меньше 2", "ВНИМАНИЕ", MessageBoxButtons.OK)
            tbAxXTickLenght.Text = "2"
            Exit Sub
        End If
        If (e.Type = ScrollEventType.SmallDecrement) Then tbAxXTickLenght.Text = CType(tbAxXTickLenght.Text, Integer) + 1
        ' "3" steps down to 2, and "2" stays at Max(1, 2) = 2.
        If (e.Type = ScrollEventType.SmallIncrement) Then tbAxXTickLenght.Text = Math.Max(CType(tbAxXTickLenght.Text, Integer) - 1, 2)
    End Sub

    ''' <summary>
    ''' The Y tick length keeps the same floor of 2 as the X tick length: text "1" resets to "2" and
    ''' the step is dropped.
    ''' </summary>
    Private Sub vsbAxYTickLenght_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsbAxYTickLenght.Scroll
        If Not IsNumeric(tbAxYTickLenght.Text) OrElse (CType(tbAxYTickLenght.Text, Integer) < 2) Then
            Windows.Forms.MessageBox.Show("Толщина линии не может быть меньше 2", "ВНИМАНИЕ", MessageBoxButtons.OK)
            tbAxYTickLenght.Text = "2"
            Exit Sub
        End If
        If (e.Type = ScrollEventType.SmallDecrement) Then tbAxYTickLenght.Text = CType(tbAxYTickLenght.Text, Integer) + 1
        If (e.Type = ScrollEventType.SmallIncrement) Then tbAxYTickLenght.Text = Math.Max(CType(tbAxYTickLenght.Text, Integer) - 1, 2)
    End Sub

End Class
