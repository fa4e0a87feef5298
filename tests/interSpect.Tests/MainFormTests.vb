Imports System.IO

''' <summary>
''' The main window's jobs, through its buttons and menus.
''' </summary>
Public Class MainFormTests

    <Fact>
    Public Sub FirstLoadWritesDefaultSettingsAndShowsThem()
        ' Removing the settings folder forces the window to write its defaults on first show.
        Dim dir As String = Path.Combine(Application.StartupPath, "settings")
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Using f As New Main_Form
            f.Show()
            ' Nine default lines are written, and the five boxes below must show the matching
            ' defaults.
            Assert.Equal({"0", "1", "100", "1", "0", "0", "0", "1", "5"}, File.ReadAllLines(Path.Combine(dir, "sett")))
            Assert.Equal({"100", "1", "0", "1", "5"}, {f.tbPointCount.Text, f.tbXStep.Text, f.tbXStart.Text, f.tbHarm1.Text, f.tbHarm2.Text})
            ' The About test takes the version from the text after this prefix.
            Assert.StartsWith("interSpect ", f.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FieldWithLinearInterpolationFillsGridAndPlotsBothSeries()
        Using f As Main_Form = LoadedForm()
            ' With interpolation chosen, the field step opens dialInterpolate, which the handler
            ' below answers.
            f.rbtInterTrue.Checked = True
            Dim suggested() As String = Nothing
            ' The handler records the suggested range and step, picks the first method and sets
            ' step 0.75 before confirming.
            WhenShown(Of dialInterpolate)(Sub(d)
                                              suggested = {d.tbFrom.Text, d.tbTo.Text, d.tbStep.Text}
                                              d.cbMetods.SelectedIndex = 0
                                              d.tbStep.Text = CStr(0.75)
                                              d.Button1.PerformClick()
                                          End Sub)
            f.btField.PerformClick()

            ' The suggested range is the profile's x from −32 to 31, and the step equals the span
            ' 31 − (−32) = 63 over 64 points.
            Assert.Equal({"-32", "31", CStr(63 / 64)}, suggested)
            Assert.True(f.DGV_inter.Visible)
            Assert.Equal("X_i", f.DGV_inter.Columns(0).HeaderText)
            ' From -32 to 31 by 0.75: 85 points, the second three quarters of the way to x = -31.
            Assert.Equal(-31.25, CDbl(f.DGV_inter.Rows(1).Cells(0).Value))
            ' Linear interpolation at −31.25 mixes the values at −32 and −31, here 500/1049 and
            ' 500/986, with weight 0.75.
            Assert.Equal(500 / 1049 + 0.75 * (500 / 986 - 500 / 1049), CDbl(f.DGV_inter.Rows(1).Cells(1).Value), 9)
            ' Row 84 is the 85th point: −32 + 84 · 0.75 = 31.
            Assert.Equal(31.0, CDbl(f.DGV_inter.Rows(84).Cells(0).Value))
            Assert.True(CountColor(f.PicBox1, Color.Blue) > 0, "raw series")
            Assert.True(CountColor(f.PicBox1, Color.Red) > 0, "interpolated series")
            Assert.True(f.btCalcSpect.Enabled)

            ' A second run with a coarser step leaves only its own 43 points.
            WhenShown(Of dialInterpolate)(Sub(d)
                                              d.tbStep.Text = CStr(1.5)
                                              d.Button1.PerformClick()
                                          End Sub)
            f.btField.PerformClick()
            ' −32 + 42 · 1.5 = 31, and the new row right after it shows that none of the 85
            ' earlier rows remain.
            Assert.Equal(31.0, CDbl(f.DGV_inter.Rows(42).Cells(0).Value))
            Assert.True(f.DGV_inter.Rows(43).IsNewRow)
            ' The spectrum of the interpolated series takes its step from X_i: T = 43 · 1.5.
            f.btCalcSpect.PerformClick()
            Assert.Equal(64.5, CDbl(f.DGV_Spect.Rows(0).Cells(1).Value))
        End Using
    End Sub

    <Fact>
    Public Sub CancelledInterpolationLeavesTheFieldStepUndone()
        Using f As Main_Form = LoadedForm()
            f.rbtInterTrue.Checked = True
            Dim shown As Boolean = False
            ' Button2 cancels the dialog, and a second watcher waits for a message with the given
            ' caption.
            WhenShown(Of dialInterpolate)(Sub(d) d.Button2.PerformClick())
            Dim closer As Timer = WhenShown(Of Form)(Sub(m)
                                                         shown = True
                                                         m.Close()
                                                     End Sub, "Ошбика")
            f.btField.PerformClick()
            ' The watcher is stopped here because the message should never appear, and a running
            ' timer would otherwise outlive the check.
            closer.Stop()
            Assert.False(shown)
            ' With the dialog cancelled, nothing is plotted and the spectrum step stays locked.
            Assert.Null(f.PicBox1.Image)
            Assert.False(f.btCalcSpect.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StepsFromTheMenuUnlockTheNextStep()
        Using f As Main_Form = LoadedForm()
            f.mnCalcField.PerformClick()
            ' And, not AndAlso, so both flags are read; either being False fails the check.
            Assert.True(f.btCalcSpect.Enabled And f.mnCalcSpect.Enabled)
            f.mnCalcSpect.PerformClick()
            Assert.True(f.btCalcH.Enabled And f.mnCalcH.Enabled)
            f.mnCalcH.PerformClick()
            Assert.Equal("Спасибо! Расчет окончен.", f.tbCmd.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SpectrumFillsTableAndPlotsLnR()
        Using f As Main_Form = LoadedForm()
            f.btField.PerformClick()
            f.btCalcSpect.PerformClick()
            ' 64 points give harmonics 1 to 32.
            Assert.Equal(5, f.DGV_Spect.ColumnCount)
            Assert.Equal(32.0, CDbl(f.DGV_Spect.Rows(31).Cells(0).Value))
            ' The first harmonic's period is the whole profile: 64 points at step 1.
            Assert.Equal(64.0, CDbl(f.DGV_Spect.Rows(0).Cells(1).Value))
            ' The second tab must be brought forward.
            Assert.Equal(1, f.TabControl1.SelectedIndex)
            Assert.True(CountColor(f.PicBox2, Color.Blue) > 0)
            Assert.True(f.btCalcH.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub DepthOverHarmonicsPlotsSpectrumAndFittedLine()
        Using f As Main_Form = CalculatedForm()
            ' The results table ends with the harmonic range; row 3 holds the depth.
            Assert.StartsWith("H=", CStr(f.DGV_h.Rows(3).Cells(0).Value))
            Assert.Equal("от 1 гарм. до 5 гарм.", CStr(f.DGV_h.Rows(4).Cells(0).Value))
            Assert.True(CountColor(f.PicBox3, Color.Blue) > 0, "spectrum")
            Assert.True(CountColor(f.PicBox3, Color.Red) > 0, "fitted line")
            Assert.Equal("Спасибо! Расчет окончен.", f.tbCmd.Text)
            ' A harmonic past the 32 of the spectrum is reported.
            f.tbHarm2.Text = "40"
            Dim shown As Boolean = False
            WhenShown(Of Form)(Sub(m)
                                   shown = True
                                   m.Close()
                               End Sub, "Ошибка")
            ' Harmonic 40 is past the 32 available, so the depth step must show an error.
            f.btCalcH.PerformClick()
            Assert.True(shown)
        End Using
    End Sub

    <Fact>
    Public Sub DepthInWindowGivesOneDepthPerWindow()
        Using f As Main_Form = LoadedForm()
            f.btField.PerformClick()
            f.btCalcSpect.PerformClick()
            ' Switching to the second depth mode with 10 in tbHarm1 fills a table whose second
            ' column holds depths.
            f.rbtHType2.Checked = True
            f.tbHarm1.Text = "10"
            f.btCalcH.PerformClick()
            ' 32 harmonics and windows of 10: starts 0 to 22.
            Assert.Equal("Глубина,м", f.DGV_h.Columns(1).HeaderText)
            ' Row 22 holds the last start and row 23 nothing, so there are 23 windows in all.
            Assert.Equal(22.0, CDbl(f.DGV_h.Rows(22).Cells(0).Value))
            Assert.Null(f.DGV_h.Rows(23).Cells(0).Value)
            Assert.True(CountColor(f.PicBox3, Color.Blue) > 0)
        End Using
    End Sub

    <Fact>
    Public Sub RepeatedStepsWithoutResetKeepOnlyTheNewResults()
        Using f As New Main_Form
            f.Show()
            ' After the sheet and then LoadedForm, the grid must hold just x and field, starting
            ' at −32.
            OpenFile(f, Path.Combine(Application.StartupPath, "data", "profile.xlsx"))
            f.btTable.PerformClick()
            LoadedForm(f)
            Assert.Equal({"x", "field"}, f.DGV_in.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
            Assert.Equal(-32.0, CDbl(f.DGV_in.Rows(0).Cells(0).Value))
            f.btField.PerformClick()
            f.btCalcSpect.PerformClick()
            ' Running depth with rbtHType2 and then with rbtHType1 must leave only the second
            ' run's table: one Результаты column of five rows.
            f.rbtHType2.Checked = True
            f.tbHarm1.Text = "10"
            f.btCalcH.PerformClick()
            f.rbtHType1.Checked = True
            f.tbHarm1.Text = "1"
            f.btCalcH.PerformClick()
            Assert.Equal("Результаты", f.DGV_h.Columns.Cast(Of DataGridViewColumn).Single().HeaderText)
            Assert.Equal("от 1 гарм. до 5 гарм.", CStr(f.DGV_h.Rows(4).Cells(0).Value))
            Assert.True(f.DGV_h.Rows(5).IsNewRow)
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesTheVisibleTabsTable()
        Dim file As String = Path.Combine(Path.GetTempPath(), "interSpect-spectrum.txt")
        ' The file is deleted first so that a copy from an earlier run cannot pass the checks.
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Using f As Main_Form = LoadedForm()
            f.btField.PerformClick()
            f.btCalcSpect.PerformClick()
            WhenShown(Of dialSaveTxt)(Sub(d)
                                          ' ChooseFile is handed the path and the Save As and Save
                                          ' captions, and tab separators and a header row are
                                          ' chosen before confirming.
                                          ChooseFile(file, "Save As", "Save")
                                          d.rbtTab.Checked = True
                                          d.chkbColHead.Checked = True
                                          d.Button1.PerformClick()
                                      End Sub)
            f.btSave.PerformClick()
        End Using
        ' The file is read after the window is disposed.
        Dim lines() As String = IO.File.ReadAllLines(file)
        Assert.Equal(String.Join(vbTab, {"Гармоника", "T", "F", "ω", "Ln|R|"}), lines(0))
        ' Harmonic 1 has period 64, matching the spectrum test.
        Assert.Equal({"1", "64"}, lines(1).Split(CChar(vbTab)).Take(2))
    End Sub

    <Fact>
    Public Sub ResetAfterFullRunReturnsWindowToStart()
        Using f As Main_Form = CalculatedForm()
            f.btClear.PerformClick()
            ' Reset must empty all four grids, hide the interpolation grid, drop the images and
            ' lists and lock the later steps.
            For Each g In {f.DGV_in, f.DGV_inter, f.DGV_Spect, f.DGV_h}
                Assert.Equal(0, g.ColumnCount)
            Next
            Assert.False(f.DGV_inter.Visible)
            Assert.True({f.PicBox1, f.PicBox2, f.PicBox3}.All(Function(p) p.Image Is Nothing))
            Assert.Equal(0, f.cbField.Items.Count + f.cbCoordX.Items.Count + f.cbTable.Items.Count)
            Assert.Equal({True, False, False}, {f.gb1.Enabled, f.gb2.Enabled, f.gb3.Enabled})
            Assert.False(f.btField.Enabled Or f.btCalcSpect.Enabled Or f.btCalcH.Enabled Or f.btSave.Enabled Or f.btClear.Enabled)
            Assert.False(f.mnCalcField.Enabled Or f.mnCalcSpect.Enabled Or f.mnCalcH.Enabled Or f.mnFileSave.Enabled)
            Assert.Equal("Введите данные по профилю.", f.tbCmd.Text)
            ' A double-click on a cleared plot opens nothing.
            DoubleClick(f.PicBox1)
            Assert.Empty(Application.OpenForms.OfType(Of GraphClass.GraphLainArrSet))
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersion()
        Using f As New Main_Form
            f.Show()
            f.mnHalpAbout.PerformClick()
            Using about As frmAbout = Application.OpenForms.OfType(Of frmAbout).Single()
                ' The label must read Версия followed by the version part of the window title.
                Assert.Equal("Версия " & f.Text.Substring("interSpect ".Length), about.lbVersion.Text)
            End Using
        End Using
    End Sub

End Class
