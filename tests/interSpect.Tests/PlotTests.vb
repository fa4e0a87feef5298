Imports System.Reflection
Imports GraphClass
Imports GraphClass.diagram

''' <summary>
''' The plot settings dialog and the rules the drawing rests on.
''' </summary>
Public Class PlotTests

    <Fact>
    Public Sub DoubleClickOpensSettingsOkRedrawsCancelKeepsPlot()
        Using f As Main_Form = LoadedForm()
            f.rbtInterTrue.Checked = True
            ' This handler is set up before the click because the dialog is modal. PerformClick
            ' does not return until the dialog closes, and the timer's tick runs inside that modal
            ' loop to press Button1.
            WhenShown(Of dialInterpolate)(Sub(d) d.Button1.PerformClick())
            f.btField.PerformClick()
            Dim items As Integer = 0
            WhenShown(Of GraphLainArrSet)(Sub(d)
                                              ' The checked entries of both lists are counted
                                              ' before anything is changed. The test expects 4 in
                                              ' all.
                                              items = d.CheckedListBox1.CheckedItems.Count + d.CheckedListBox2.CheckedItems.Count
                                              d.btBackColor.BackColor = Color.Yellow
                                              ' Selecting entry 1 of the first list makes the
                                              ' colour and weight set next apply to that series,
                                              ' which the test later finds as lime pixels.
                                              d.CheckedListBox1.SelectedIndex = 1
                                              d.btGraphColor.BackColor = Color.Lime
                                              d.tbGraphWeight.Text = "3"
                                              d.btOK.PerformClick()
                                          End Sub)
            ' OnDoubleClick is raised through reflection and opens the settings dialog. The
            ' handler armed above answers it inside that modal loop.
            DoubleClick(f.PicBox1)
            Assert.Equal(4, items)
            ' Pixel (1, 1) is read as the background, near the corner and away from the axes and
            ' lines.
            Assert.Equal(Color.Yellow.ToArgb(), CType(f.PicBox1.Image, Bitmap).GetPixel(1, 1).ToArgb())
            Assert.True(CountColor(f.PicBox1, Color.Lime) > 0, "series 2 line colour")

            ' This second round turns everything cyan and then cancels, so no cyan pixel may
            ' survive the redraw.
            WhenShown(Of GraphLainArrSet)(Sub(d)
                                              d.btBackColor.BackColor = Color.Cyan
                                              d.CheckedListBox1.SelectedIndex = 1
                                              d.btGraphColor.BackColor = Color.Cyan
                                              d.btCancel.PerformClick()
                                          End Sub)
            DoubleClick(f.PicBox1)
            ' Redrawn on resize, the plot still has its old settings.
            f.Width += 20
            ' The resize forces a redraw, so these checks test the stored settings and not just
            ' the last bitmap.
            Assert.Equal(Color.Yellow.ToArgb(), CType(f.PicBox1.Image, Bitmap).GetPixel(1, 1).ToArgb())
            Assert.True(CountColor(f.PicBox1, Color.Lime) > 0)
            Assert.Equal(0, CountColor(f.PicBox1, Color.Cyan))
        End Using
    End Sub

    <Fact>
    Public Sub WeightThatIsNoNumberIsResetToOneOnScroll()
        Using d As New GraphLainArrSet
            ' Each tuple pairs a weight text box (Item1) with the scroll bar that changes it
            ' (Item2).
            For Each w In {(d.tbGraphWeight, d.vsbGraphLineWeight), (d.tbAxXWeight, d.vsbAxXLineWeight)}
                w.Item1.Text = ""
                ' The warning titled "ВНИМАНИЕ" is modal, so it is answered in advance or the
                ' scroll call below would block.
                WhenShown(Of Form)(Sub(m) m.Close(), "ВНИМАНИЕ")
                ' OnScroll is protected, so reflection calls it to stand in for a small-increment
                ' scroll at value 0. The empty text is then expected to become "1".
                GetType(ScrollBar).GetMethod("OnScroll", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(w.Item2, {New ScrollEventArgs(ScrollEventType.SmallIncrement, 0)})
                Assert.Equal("1", w.Item1.Text)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' A plot of two series into a shown picture box, with its settings changed through the
    ''' dialog as SetUp leaves them and then "Да", unless SetUp closes it itself.
    ''' </summary>
    Private Function Plot(ByVal Y1() As Double, ByVal Y2() As Double, ByVal SetUp As Action(Of GraphLainArrSet)) As PictureBox
        ' The fixed 400×300 client area, filled by the docked picture box, fixes the size of the
        ' drawn bitmap.
        Dim frm As New Form With {.ClientSize = New Size(400, 300)}
        Dim pic As New PictureBox With {.Dock = DockStyle.Fill}
        frm.Controls.Add(pic)
        frm.Show()
        ' Both series share x values 1 to 4. The tests below expect series 1 in blue and series 2
        ' in red.
        Dim g As New GraphLineArr2(pic, {New Double() {1, 2, 3, 4}, New Double() {1, 2, 3, 4}}, {Y1, Y2}, "", "", "")
        g.Draw()
        WhenShown(Of GraphLainArrSet)(Sub(d)
                                          SetUp(d)
                                          If d.DialogResult = DialogResult.None Then d.btOK.PerformClick()
                                      End Sub)
        ' ShowSettings blocks in the modal loop, which is why the handler is armed just above.
        g.ShowSettings()
        Return pic
    End Function

    <Fact>
    Public Sub ManualRangeLeavesSeriesOutsideItUndrawn()
        ' With Y fixed to 0..5, series 1 (1 to 4) lies inside the range and series 2 (11 to 14)
        ' lies wholly above it. So blue must appear and red must not.
        Dim inside As PictureBox = Plot({1, 2, 3, 4}, {11, 12, 13, 14}, Sub(d)
                                                                             d.chkbAxYAutoScale.Checked = False
                                                                             d.tbAxYMin.Text = "0" : d.tbAxYMax.Text = "5" : d.tbAxYStep.Text = "1"
                                                                         End Sub)
        Assert.True(CountColor(inside, Color.Blue) > 0)
        Assert.Equal(0, CountColor(inside, Color.Red))
        inside.FindForm().Dispose()
    End Sub

    <Fact>
    Public Sub ScaleTypeDrawsLnOfValuesAndSkipsThoseItCannotTake()
        ' Ln: the negative series cannot be drawn; the other spans ln 1 to ln 4.
        Dim ln As PictureBox = Plot({1, 2, 3, 4}, {-1, -2, -3, -4}, Sub(d) d.cbAxYScaleType.SelectedIndex = 1)
        ' The ln values of 1 to 4 run from 0 to about 1.39 and are drawn. Ln of a negative value
        ' is undefined, so no red pixel may appear.
        Assert.True(CountColor(ln, Color.Blue) > 0)
        Assert.Equal(0, CountColor(ln, Color.Red))
        ln.FindForm().Dispose()
    End Sub

    <Fact>
    Public Sub HiddenSeriesIsNotDrawnAndApplyReopensTheDialog()
        Dim opened As Integer = 0
        Dim pic As PictureBox = Plot({1, 2, 3, 4}, {4, 3, 2, 1}, Sub(d)
                                                                     opened += 1
                                                                     ' Unchecking entry 1 in both lists hides series 2,
                                                                     ' which the red count of 0 checks.
                                                                     d.CheckedListBox1.SetItemChecked(1, False)
                                                                     d.CheckedListBox2.SetItemChecked(1, False)
                                                                     ' "Применить" first: the dialog comes back once more.
                                                                     If opened = 1 Then
                                                                         ' The answer for the dialog's second showing is
                                                                         ' armed before the first one closes.
                                                                         WhenShown(Of GraphLainArrSet)(Sub(d2)
                                                                                                           opened += 1
                                                                                                           d2.btOK.PerformClick()
                                                                                                       End Sub)
                                                                         ' Setting DialogResult closes the modal dialog with
                                                                         ' Yes, so Plot does not press OK. The dialog is then
                                                                         ' expected to come back.
                                                                         d.DialogResult = DialogResult.Yes
                                                                     End If
                                                                 End Sub)
        ' One showing from the first answer plus one from the second gives 2.
        Assert.Equal(2, opened)
        Assert.True(CountColor(pic, Color.Blue) > 0)
        Assert.Equal(0, CountColor(pic, Color.Red))
        pic.FindForm().Dispose()
    End Sub

End Class
