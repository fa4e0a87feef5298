''' <summary>
''' A modal dialog for choosing the separator character and header options used to turn a
''' DataGridView into delimited text. The constructor stores the grid, locks the window size and
''' selects the space option. Any change to a separator option or header checkbox recomputes the
''' separator into Sep and, if preview is on, rebuilds a text sample of at most 20 rows. After the
''' dialog returns OK, the caller reads the chosen character through Separator.
''' </summary>
Public Class dialSaveTxt
    ''' <summary>
    ''' Holds the current separator. It stays Nothing until CheckedChanged runs, and it is also what
    ''' the preview uses.
    ''' </summary>
    Private Sep As Char = Nothing
    ''' <summary>
    ''' The grid to preview. It is kept so that every option change can rebuild the sample from it.
    ''' </summary>
    Private DGV_in As DataGridView

    Public Property Separator As Char
        Get
            Return Sep
        End Get
        Set(ByVal value As Char)
            Sep = value
        End Set
    End Property

    Public Sub New(ByVal DGV As DataGridView)
        DGV_in = DGV
        Me.InitializeComponent()
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False
        ' Setting MaximumSize and MinimumSize to the current Size pins the dialog at its designed
        ' size.
        Me.MaximumSize = Me.Size
        Me.MinimumSize = Me.Size

        Me.AcceptButton = Button1
        Me.CancelButton = Button2
        Me.ShowIcon = False
        Me.MaximizeBox = False
        Me.SizeGripStyle = Windows.Forms.SizeGripStyle.Hide

        ' If this changes the button's state, CheckedChanged fires and stores a space in Sep
        ' before the dialog is shown.
        rbtSpace.Checked = True
    End Sub

    Private Sub Button1_Click(ByVal sender As Object,
                              ByVal e As System.EventArgs) Handles Button1.Click
        ' Only this path reports OK, so the caller should read Separator only after checking for
        ' OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object,
                              ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A radio switch raises this handler twice, once for the button being unchecked and once for
    ''' the one being checked. Both runs read the current states and reach the same result.
    ''' </summary>
    Private Sub CheckedChanged(ByVal sender As Object,
                               ByVal e As System.EventArgs) Handles rbtComma.CheckedChanged,
                                                                    rbtDash.CheckedChanged,
                                                                    rbtOther.CheckedChanged,
                                                                    rbtPoint.CheckedChanged,
                                                                    rbtSpace.CheckedChanged,
                                                                    rbtTab.CheckedChanged,
                                                                    chkbColHead.CheckedChanged,
                                                                    chkbRowHead.CheckedChanged
        Dim Separator As Char = " "
        Dim i As Integer = 0
        If rbtComma.Checked = True Then
            Separator = ","
        ElseIf rbtPoint.Checked = True Then
            Separator = "."
        ElseIf rbtDash.Checked = True Then
            Separator = "-"
        ElseIf rbtSpace.Checked = True Then
            Separator = " "
        ElseIf rbtTab.Checked = True Then
            Separator = vbTab
        ElseIf rbtOther.Checked = True Then
            ' Only the first character of the text is used, so "ab" gives 'a'. Editing tbOtherSep
            ' does not raise this handler; the new text is picked up only on the next option
            ' change.
            Separator = CChar(tbOtherSep.Text)
        End If
        Sep = Separator
        ' The sample builder appends and never clears, so the box must be emptied first.
        rtb_Sample.Clear()
        If chkbPreview.Checked Then SamplDGVtoTXT(DGV_in, Sep, chkbColHead.Checked, chkbRowHead.Checked)
    End Sub

    ''' <summary>
    ''' Appends delimited text to rtb_Sample. No separator follows the last column. A grid with 35
    ''' rows gives 20 lines and one with 5 gives 5, plus the header line if it is requested.
    ''' </summary>
    Public Sub SamplDGVtoTXT(ByVal DGV1 As DataGridView,
                              Optional ByVal Separator As Char = " ",
                              Optional ByVal ColHeader As Boolean = True,
                              Optional ByVal RowHeader As Boolean = False)
        Dim NumCount As Integer = 0
        If DGV1.RowCount <= 20 Then
            NumCount = DGV1.RowCount
        Else
            NumCount = 20
        End If
        If ColHeader Then
            If RowHeader Then
                ' This corner label sits above the row-header column, so the header line has the
                ' same field count as the data lines.
                rtb_Sample.Text += "Стр./Стл." & Separator
            End If
            For i As Integer = 0 To DGV1.ColumnCount - 1
                rtb_Sample.Text += DGV1.Columns(i).HeaderText
                If Not i = DGV1.ColumnCount - 1 Then
                    rtb_Sample.Text += Separator
                End If
            Next
            rtb_Sample.Text += vbNewLine
        End If
        If RowHeader Then
            For i As Integer = 0 To NumCount - 1
                ' An empty header or cell writes nothing, but its separator is still written. With
                ' a comma, a row a, empty, c gives "a,,c".
                If Not DGV1.Rows(i).HeaderCell.Value Is Nothing Then
                    rtb_Sample.Text += DGV1.Rows(i).HeaderCell.Value.ToString
                End If
                rtb_Sample.Text += Separator
                For j As Integer = 0 To DGV1.ColumnCount - 1
                    If Not DGV1.Rows(i).Cells(j).Value Is Nothing Then
                        rtb_Sample.Text += DGV1.Rows(i).Cells(j).Value.ToString
                    End If
                    If Not j = DGV1.ColumnCount - 1 Then
                        rtb_Sample.Text += Separator
                    End If
                Next
                rtb_Sample.Text += vbNewLine
            Next
        Else
            For i As Integer = 0 To NumCount - 1
                For j As Integer = 0 To DGV1.ColumnCount - 1
                    If Not DGV1.Rows(i).Cells(j).Value Is Nothing Then
                        rtb_Sample.Text += DGV1.Rows(i).Cells(j).Value.ToString
                    Else
                        rtb_Sample.Text += ""
                    End If
                    If Not j = DGV1.ColumnCount - 1 Then
                        rtb_Sample.Text += Separator
                    End If
                Next
                rtb_Sample.Text += vbNewLine
            Next
        End If
    End Sub

    ''' <summary>
    ''' Turning preview off only empties the box. Turning it on rebuilds the sample from the stored
    ''' Sep and the current checkbox states.
    ''' </summary>
    Private Sub chkbPreview_CheckedChanged(sender As Object, e As EventArgs) Handles chkbPreview.CheckedChanged
        If chkbPreview.Checked Then
            rtb_Sample.Text = ""
            SamplDGVtoTXT(DGV_in, Sep, chkbColHead.Checked, chkbRowHead.Checked)
        Else
            rtb_Sample.Text = ""
        End If
    End Sub
End Class
