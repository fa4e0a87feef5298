' Lets the user pick field separators and header options for a delimited text file while
' previewing its first lines in a grid. Each change to a checkbox or to the custom separator text
' rebuilds the separator array, stores it in Separator and reloads the preview through
' OpenTxttoDGV. The file path is fixed when the dialog is constructed, and the caller reads
' Separator after the dialog returns OK.
Imports System.Windows.Forms
Public Class dialOpenTxt
    Public Property Separator As String()
        Get
            Return Sep
        End Get
        Set(ByVal value As String())
            Sep = value
        End Set
    End Property
    ''' <summary>
    ''' Stays Nothing while no separator is chosen; OpenTxttoDGV then falls back to a single space.
    ''' </summary>
    Dim Sep As String() = Nothing
    Dim FilePath As String
    Public Sub New(ByVal Path As String)
        FilePath = Path
        InitializeComponent()
        StartPosition = Windows.Forms.FormStartPosition.CenterScreen
        MaximizeBox = False
        ' Pinning both the maximum and minimum size to the designed size keeps the dialog from
        ' being resized.
        MaximumSize = Size
        MinimumSize = Size
        AcceptButton = Button1
        CancelButton = Button2
        ShowIcon = False
        MaximizeBox = False
        SizeGripStyle = Windows.Forms.SizeGripStyle.Hide
        ' Setting these raises CheckedChanged whenever the value changes, so the preview can
        ' already be built before the form is shown.
        chkbSpace.Checked = True
        chkbColHead.Checked = True
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing a modal form without setting DialogResult gives Cancel, so the caller knows to
    ''' ignore Separator.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbTab.CheckedChanged, chkbSpace.CheckedChanged, chkbPoint.CheckedChanged, chkbOther.CheckedChanged, chkbDash.CheckedChanged, chkbComma.CheckedChanged, chkbColHead.CheckedChanged, chkbRowHead.CheckedChanged, tbOtherSep.TextChanged
        ' Each checked option appends one entry in a fixed order: comma, point, dash, space, tab,
        ' other. For example, comma and tab give {",", vbTab}.
        Dim separators As String() = Nothing
        Dim i As Integer = 0

        If chkbComma.Checked Then
            ReDim Preserve separators(i)
            separators(i) = ","
            i = i + 1
        End If
        If chkbPoint.Checked Then
            ReDim Preserve separators(i)
            separators(i) = "."
            i = i + 1
        End If
        If chkbDash.Checked Then
            ReDim Preserve separators(i)
            separators(i) = "-"
            i = i + 1
        End If

        If chkbSpace.Checked Then
            ReDim Preserve separators(i)
            separators(i) = " "
            i = i + 1
        End If
        If chkbTab.Checked Then
            ReDim Preserve separators(i)
            separators(i) = vbTab
            i = i + 1
        End If

        ' An empty "other" separator is left out: the parser takes no empty delimiter.
        If chkbOther.Checked AndAlso tbOtherSep.Text <> "" Then
            ReDim Preserve separators(i)
            separators(i) = tbOtherSep.Text
            i = i + 1
        End If

        Sep = separators
        ' Columns are cleared first because OpenTxttoDGV only ever adds columns.
        DataGridView1.Columns.Clear()
        Try
            OpenTxttoDGV(DataGridView1, Sep, chkbColHead.Checked, chkbRowHead.Checked)
        Catch ex As FileIO.MalformedLineException
            ' The preview stops at a line the parser cannot split; loading the file reports it.
        End Try
    End Sub
    Public Sub OpenTxttoDGV(ByVal DGV As DataGridView, Optional ByVal Separator As String() = Nothing, Optional ByVal ColHeader As Boolean = True, Optional ByVal RowHeader As Boolean = False)
        If Separator Is Nothing Then Separator = {" "}
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FilePath)
            MyReader.TextFieldType = FileIO.FieldType.Delimited
            MyReader.SetDelimiters(Separator)
            Dim i As Integer = 0
            Dim currentRow As String()
            Dim j As Integer
            ' LineNumber is the number of the next line to read, so the preview stops after about
            ' fifty lines of the file.
            While MyReader.LineNumber <= 50
                If MyReader.EndOfData() Then Exit While
                currentRow = MyReader.ReadFields()
                If i = 0 Then
                    ' j skips the first field when it is a row header, so grid column ii - j holds
                    ' field ii. For example, fields a,b,c with row headers give columns b and c at
                    ' 0 and 1.
                    If RowHeader Then j = 1 Else j = 0
                    If ColHeader Then
                        For ii As Integer = j To currentRow.GetLength(0) - 1
                            DGV.Columns.Add("", currentRow(ii))
                            DGV.Columns(ii - j).FillWeight = 1
                        Next
                    Else
                        For ii As Integer = j To currentRow.GetLength(0) - 1
                            DGV.Columns.Add("", "Поле " & CStr(ii))
                            DGV.Columns(ii - j).FillWeight = 1
                        Next
                    End If
                End If
                ' With column headers, the first line went to captions, so the first grid row
                ' takes the next line. That read returns Nothing at end of file, which ends the
                ' loop.
                If ColHeader AndAlso i = 0 Then currentRow = MyReader.ReadFields()
                If currentRow Is Nothing Then Exit While
                ' The row just added is Rows(i), since exactly one row is added per pass and i
                ' counts them.
                DGV.Rows.Add(1)

                If RowHeader Then
                    ' The first field becomes the row header, and the rest shift left by one to
                    ' match the columns built from field 1. Fields past the columns built from the
                    ' first line are not shown.
                    DGV.Rows(i).HeaderCell.Value = currentRow(0)
                    For ii As Integer = 1 To Math.Min(currentRow.GetLength(0), DGV.ColumnCount + 1) - 1
                        DGV.Rows(i).Cells(ii - 1).Value = currentRow(ii)
                    Next
                Else
                    ' Math.Min drops fields beyond the columns built from the first line.
                    For ii As Integer = 0 To Math.Min(currentRow.GetLength(0), DGV.ColumnCount) - 1
                        DGV.Rows(i).Cells(ii).Value = currentRow(ii)
                    Next
                End If

                i = i + 1

            End While
            MyReader.Close()
            MyReader.Dispose()
        End Using
    End Sub

    Private Sub dialOpenTxt_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
