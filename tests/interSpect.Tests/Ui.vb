Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's windows as a user would: answers modal dialogs, fills the input grid as the
''' text loader does, and reads the colours of a drawn plot.
''' </summary>
Module Ui

    ''' <summary>
    ''' Runs Act on the dialog of type T once a modal loop shows it.
    ''' </summary>
    Sub WhenShown(Of T As Form)(ByVal Act As Action(Of T))
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub(s, e)
                                For Each f As Form In Application.OpenForms
                                    If TypeOf f Is T AndAlso f.Visible Then
                                        tm.Stop()
                                        Act(CType(f, T))
                                        Exit For
                                    End If
                                Next
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>
    ''' A shown main window with a profile in DGV_in as the text loader leaves it: X in column 0,
    ''' the field (100·5 / (x² + 25)) in column 1, X from -32 to 31.
    ''' </summary>
    Function LoadedForm() As Main_Form
        Dim f As New Main_Form
        f.Show()
        f.DGV_in.Columns.Add("", "x")
        f.DGV_in.Columns.Add("", "field")
        For i = 0 To 63
            Dim x As Double = i - 32
            f.DGV_in.Rows.Add(CStr(x), CStr(500 / (x * x + 25)))
        Next
        For Each cb In {f.cbField, f.cbCoordX}
            cb.Items.AddRange({"x", "field"})
        Next
        f.cbCoordX.SelectedIndex = 0
        f.cbField.SelectedIndex = 1
        f.rbtXType1.Checked = True
        f.rbtInterFalse.Checked = True
        f.GetAccess(f.btOpenFile, EventArgs.Empty)
        Return f
    End Function

    ''' <summary>
    ''' The field, spectrum and depth steps of the window, by their buttons.
    ''' </summary>
    Function CalculatedForm() As Main_Form
        Dim f As Main_Form = LoadedForm()
        f.btField.PerformClick()
        f.btCalcSpect.PerformClick()
        f.btCalcH.PerformClick()
        Return f
    End Function

    ''' <summary>
    ''' How many pixels of the picture box's image have exactly this colour.
    ''' </summary>
    Function CountColor(ByVal Pic As PictureBox, ByVal c As Color) As Integer
        Dim n As Integer = 0
        Using bmp As New Bitmap(Pic.Image)
            For x = 0 To bmp.Width - 1
                For y = 0 To bmp.Height - 1
                    If bmp.GetPixel(x, y).ToArgb() = c.ToArgb() Then n += 1
                Next
            Next
        End Using
        Return n
    End Function

    ''' <summary>
    ''' A double-click on a control, as the mouse gives it.
    ''' </summary>
    Sub DoubleClick(ByVal c As Control)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

End Module
