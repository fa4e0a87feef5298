Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's windows as a user would: answers modal dialogs, opens files, and reads the
''' colours of a drawn plot.
''' </summary>
Module Ui

    ''' <summary>
    ''' Runs Act on the dialog of type T (with this title, where one is given) once a modal loop
    ''' shows it. The timer it returns can be stopped where no such dialog came.
    ''' </summary>
    Function WhenShown(Of T As Form)(ByVal Act As Action(Of T), Optional ByVal Title As String = Nothing) As Timer
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub(s, e)
                                For Each f As Form In Application.OpenForms
                                    If TypeOf f Is T AndAlso f.Visible AndAlso (Title Is Nothing OrElse f.Text = Title) Then
                                        tm.Stop()
                                        Act(CType(f, T))
                                        Exit For
                                    End If
                                Next
                            End Sub
        tm.Start()
        Return tm
    End Function

    ''' <summary>
    ''' Answers the next file dialog with this title by typing File and pressing Button.
    ''' </summary>
    Sub ChooseFile(ByVal File As String, Optional ByVal Title As String = "Open", Optional ByVal Button As String = "Open")
        WhenShown(Of Form)(Sub(d)
                               d.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = File
                               d.Controls.OfType(Of Button).First(Function(b) b.Text = Button).PerformClick()
                           End Sub, Title)
    End Sub

    ''' <summary>
    ''' Opens a file through the main window's "open" button and its file dialog.
    ''' </summary>
    Sub OpenFile(ByVal f As Main_Form, ByVal File As String)
        ChooseFile(File)
        f.btOpenFile.PerformClick()
    End Sub

    ''' <summary>
    ''' A shown main window with a profile loaded from a text file of two columns, x from -32 to
    ''' 31 and the field 100·5 / (x² + 25), and chosen as X and field; a new one unless f is given.
    ''' </summary>
    Function LoadedForm(Optional ByVal f As Main_Form = Nothing) As Main_Form
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "interSpect-profile.txt")
        IO.File.WriteAllLines(file, {"x field"}.Concat(Enumerable.Range(-32, 64).Select(Function(x) x & " " & CStr(500 / (x * x + 25)))))
        If f Is Nothing Then f = New Main_Form
        f.Show()
        WhenShown(Of dialOpenTxt)(Sub(d) d.Button1.PerformClick())
        OpenFile(f, file)
        f.cbCoordX.SelectedIndex = 0
        f.cbField.SelectedIndex = 1
        f.rbtXType1.Checked = True
        f.rbtInterFalse.Checked = True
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
