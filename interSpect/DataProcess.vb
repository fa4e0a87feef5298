' Moves data between WinForms DataGridView grids and .NET arrays, and between grids and files or
' an OLE DB source. The readers scan a grid for its filled block, where a blank, DBNull or Nothing
' cell ends the scan, and convert each cell with CDbl, CInt, CStr or CDate. The writers first add
' any missing columns (typed Double, Integer, String, Date or Boolean) and rows, then assign
' cells, starting at row 0 and column 0 unless offsets or a target column are passed. The Excel
' exports reuse the two-dimensional double reader and drive Excel through late-bound COM; DGVtoTXT
' and OpenTxttoDGV write and parse delimited text; GetConection binds the grid to a filled
' DataSet. No state is shared, so each call works only on the grids it is given, and the overload
' chosen by the argument types decides where values land.
Imports System.Data.OleDb

''' <summary>
''' As a Module, every procedure here is shared and can be called anywhere in the project without a
''' qualifier; overloads differ by array element type, array rank and the trailing optional
''' parameters.
''' </summary>
Module DataProcess

    ''' <summary>
    ''' Read double array from DataGridView
    ''' </summary>
    ''' <param name="DGV">DataGridView name </param>
    ''' <returns>double array</returns>
    Function DGVRead(ByVal DGV As DataGridView) As Double(,)
        ' The block is sized by two scans that stop at the first empty cell: across row 0 for the
        ' width and down column 0 for the height. CStr turns Nothing into an empty string, so a
        ' Nothing cell ends a scan just as "" does. Example: if row 0 holds 1, 2, "", 4, iColumns
        ' is 2 and column 3 is left out although it is filled.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim i, j As Integer
        Dim iColumns As Integer = 0
        Dim iRows As Integer

        For j = 0 To Ncolumns - 1
            If CStr(DGV.Rows(0).Cells(j).Value) <> "" Then
                iColumns = iColumns + 1
            Else
                Exit For
            End If
        Next j

        For i = 0 To Nrows - 1
            If CStr(DGV.Rows(i).Cells(0).Value) <> "" Then
                iRows = iRows + 1
            Else
                Exit For
            End If
        Next i

        ' Only cells on row 0 and column 0 were checked, so an inner cell holding Nothing becomes
        ' 0 through CDbl, while one holding non-numeric text raises InvalidCastException. If cell
        ' (0,0) is empty, iRows is 0 and the array comes back with no rows.
        Dim Arr(0 To iRows - 1, 0 To iColumns - 1) As Double
        For j = 0 To iColumns - 1
            For i = 0 To iRows - 1
                Arr(i, j) = CDbl(DGV.Rows(i).Cells(j).Value)
            Next i
        Next j
        Return (Arr)
    End Function

    ''' <summary>
    ''' Read Integer array from DataGridView
    ''' </summary>
    ''' <param name="DGV">DataGridView name </param>
    ''' <returns>Integer array</returns>
    Function DGVReadInt(ByVal DGV As DataGridView) As Integer(,)
        ' The width scan here stops at the first DBNull or Nothing in row 0, not at an empty
        ' string, while the height scan still uses the CStr test on column 0, so the two bounds
        ' follow different rules.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim i, j As Integer
        Dim iColumns As Integer = 0
        Dim iRows As Integer

        For j = 0 To Ncolumns - 1
            If Not ((IsDBNull(DGV.Rows(0).Cells(j).Value)) Or (IsNothing(DGV.Rows(0).Cells(j).Value))) Then
                iColumns = iColumns + 1
            Else
                Exit For
            End If
        Next j

        For i = 0 To Nrows - 1
            If CStr(DGV.Rows(i).Cells(0).Value) <> "" Then
                iRows = iRows + 1
            Else
                Exit For
            End If
        Next i

        Dim Arr(0 To iRows - 1, 0 To iColumns - 1) As Integer
        For j = 0 To iColumns - 1
            For i = 0 To iRows - 1
                ' CInt rounds half values to the nearest even integer: 2.5 becomes 2 and 3.5
                ' becomes 4. Non-numeric text in the block raises InvalidCastException.
                Arr(i, j) = CInt(DGV.Rows(i).Cells(j).Value)
            Next i
        Next j
        Return (Arr)
    End Function

    ''' <summary>
    ''' Read string array from DataGridView
    ''' </summary>
    ''' <param name="DGV">DataGridView name </param>
    ''' <param name="Cstart">start colum</param>
    ''' <param name="Cstop">stop colum</param>
    ''' <returns>string array</returns>
    Function DGVReadCStr(ByVal DGV As DataGridView, ByVal Cstart As Integer, ByVal Cstop As Integer) As String(,)
        ' The caller gives an inclusive column range: Cstart 2 and Cstop 4 give three columns. The
        ' height comes from column Cstart alone, and only DBNull ends that scan, so empty strings
        ' and Nothing count as filled rows.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = Cstop - Cstart + 1
        Dim i, j As Integer
        Dim iRows As Integer = 0

        For i = 0 To Nrows - 1
            If Not IsDBNull(DGV.Rows(i).Cells(Cstart).Value) Then
                iRows = iRows + 1
            Else
                Exit For
            End If
        Next i

        ' The array has iRows - 1 rows, so the last counted row is not copied. Example: the scan
        ' counts iRows = 5, so the upper bound is 3 and rows 0 to 3 are returned.
        Dim Arr(0 To iRows - 2, 0 To Ncolumns - 1) As String
        For j = 0 To Ncolumns - 1
            For i = 0 To iRows - 2
                Arr(i, j) = CStr(DGV.Rows(i).Cells(Cstart + j).Value)
            Next i
        Next j
        Return (Arr)

    End Function

    ''' <summary>
    ''' Read double array from DataGridView
    ''' </summary>
    ''' <param name="DGV">DataGridView name </param>
    ''' <param name="Cstart">start colum</param>
    ''' <param name="Cstop">stop colum</param>
    ''' <returns>double array</returns>
    Function DGVReadDoub(ByVal DGV As DataGridView, ByVal Cstart As Integer, ByVal Cstop As Integer) As Double(,)
        ' Bounds are found as in DGVReadCStr: an inclusive Cstart..Cstop range, a height taken
        ' from the DBNull scan of column Cstart, and the last counted row left out.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = Cstop - Cstart + 1
        Dim i, j As Integer
        Dim iRows As Integer = 0

        For i = 0 To Nrows - 1
            If Not IsDBNull(DGV.Rows(i).Cells(Cstart).Value) Then
                iRows = iRows + 1
            Else
                Exit For
            End If
        Next i

        ' Other columns in the range are not scanned, so a DBNull in one of them raises
        ' InvalidCastException in CDbl, while Nothing becomes 0.
        Dim Arr(0 To iRows - 2, 0 To Ncolumns - 1) As Double
        For j = 0 To Ncolumns - 1
            For i = 0 To iRows - 2
                Arr(i, j) = CDbl(DGV.Rows(i).Cells(Cstart + j).Value)
            Next i
        Next j
        Return (Arr)

    End Function

    ''' <summary>
    ''' Read double array from DataGridView
    ''' </summary>
    ''' <param name="DGV">DataGridView name</param>
    ''' <param name="Nrows">count rows</param>
    ''' <param name="Ncolumns">coount columns</param>
    ''' <returns>double array</returns>
    Function DGVRead2(ByVal DGV As DataGridView, ByVal Nrows As Integer, ByVal Ncolumns As Integer) As Double(,)

        ' The size comes wholly from the caller and the grid is not scanned, so Nrows and Ncolumns
        ' must not exceed RowCount and ColumnCount. Cells holding Nothing become 0.
        Dim Arr(0 To Nrows - 1, 0 To Ncolumns - 1) As Double
        Dim i, j As Integer
        For j = 0 To Ncolumns - 1
            For i = 0 To Nrows - 1
                Arr(i, j) = CDbl(DGV.Rows(i).Cells(j).Value)
            Next i
        Next j
        Return (Arr)
    End Function

    ''' <summary>
    ''' Read double array from DataGridView
    ''' </summary>
    ''' <param name="DGV">DataGridView name</param>
    ''' <param name="K">number of column</param>
    ''' <returns>double array</returns>
    Function DGVRead(ByVal DGV As DataGridView, ByVal K As Integer) As Double()
        ' The length of column K is found from the bottom up, so gaps inside the data are kept and
        ' only empty cells after the last value are dropped; DBNull and Nothing both count as
        ' empty.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim i As Integer
        Dim Nmin As Integer = 0
        Dim Nmax As Integer = Nrows
        Dim Inc As Integer
        ' When AllowUserToAddRows is True, the grid's last row is the placeholder row for new
        ' entries, so Inc = 2 starts the scan one row higher. Example: with RowCount 10 the scan
        ' starts at row 8 with the placeholder and at row 9 without it.
        If DGV.AllowUserToAddRows = False Then
            Inc = 1
        Else
            Inc = 2
        End If

        For i = (Nrows - Inc) To 0 Step -1
            If Not ((IsDBNull(DGV.Rows(i).Cells(K).Value)) Or (IsNothing(DGV.Rows(i).Cells(K).Value))) Then Exit For
        Next i
        ' The loop exits with i at the last filled row, so the length is i + 1: a last value in
        ' row 6 gives Nmax = 7. If every cell is empty, the loop runs out with i = -1 and an empty
        ' array is returned.
        Nmax = i + 1
        Dim Arr(0 To Nmax - 1) As Double
        For i = 0 To Nmax - 1
            ' A DBNull gap becomes NaN and can be found with Double.IsNaN, but a Nothing gap goes
            ' through CDbl and becomes 0, which cannot be told apart from a real zero.
            If IsDBNull(DGV.Rows(i).Cells(K).Value) Then
                Arr(i) = System.Double.NaN
            Else
                Arr(i) = CDbl(DGV.Rows(i).Cells(K).Value)
            End If
        Next i
        Return (Arr)
    End Function

    ''' <summary>
    ''' Read string array from DataGridView
    ''' </summary>
    ''' <param name="DGV">DataGridView name</param>
    ''' <param name="K">number of column</param>
    ''' <returns>array of strings</returns>
    Function DGVReadS(ByVal DGV As DataGridView, ByVal K As Integer) As String()
        ' Uses the same bottom-up length search as the double column reader, with the same Inc
        ' handling for the placeholder row.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim i As Integer
        Dim Nmin As Integer = 0
        Dim Nmax As Integer = Nrows
        Dim Inc As Integer
        If DGV.AllowUserToAddRows = False Then
            Inc = 1
        Else
            Inc = 2
        End If

        For i = (Nrows - Inc) To 0 Step -1
            If Not ((IsDBNull(DGV.Rows(i).Cells(K).Value)) Or (IsNothing(DGV.Rows(i).Cells(K).Value))) Then Exit For
        Next i
        Nmax = i + 1
        Dim Arr(0 To Nmax - 1) As String
        For i = 0 To Nmax - 1
            ' A DBNull gap is returned as Nothing; every other cell goes through CStr.
            If IsDBNull(DGV.Rows(i).Cells(K).Value) Then
                Arr(i) = Nothing
            Else
                Arr(i) = CStr(DGV.Rows(i).Cells(K).Value)
            End If
        Next i
        Return (Arr)
    End Function

    ''' <summary>
    ''' Read int array from DataGridView
    ''' </summary>
    ''' <param name="DGV">DataGridView name</param>
    ''' <param name="K">Number of column</param>
    ''' <returns>int array</returns>
    Function DGVReadI(ByVal DGV As DataGridView, ByVal K As Integer) As Integer()
        ' Unlike the double and string column readers, this one counts from the top and stops at
        ' the first DBNull or Nothing cell, so values below a gap are not returned. Example:
        ' values in rows 0, 1 and 3 give a two-element array.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim i As Integer
        Dim Nmin As Integer = 0
        Dim Nmax As Integer
        Dim Inc As Integer

        For i = 0 To Nrows - 1
            If Not ((IsDBNull(DGV.Rows(i).Cells(K).Value)) Or (IsNothing(DGV.Rows(i).Cells(K).Value))) Then
                Nmax = Nmax + 1
            Else
                Exit For
            End If
        Next i
        If DGV.AllowUserToAddRows = False Then
            Inc = 1
        Else
            Inc = 2
        End If
        Dim Arr(0 To Nmax - 1) As Integer
        For i = 0 To Nmax - 1
            ' Each cell goes through CInt, which rounds half values to the nearest even integer
            ' and raises InvalidCastException on non-numeric text.
            Arr(i) = CInt(DGV.Rows(i).Cells(K).Value)
        Next i
        Return Arr

    End Function

    ''' <summary>
    ''' Read double array from DataGridView
    ''' </summary>
    ''' <param name="DGV">DataGridView name </param>
    ''' <param name="K">index columns</param>
    ''' <param name="Nrows">count rows</param>
    ''' <returns>double array</returns>
    Function DGVRead(ByVal DGV As DataGridView, ByVal K As Integer, ByVal Nrows As Integer) As Double()

        ' Nrows rows are taken from the top without checking the grid, so it must not exceed
        ' RowCount. DBNull cells become NaN.
        Dim Arr(0 To Nrows - 1) As Double
        Dim i As Integer
        For i = 0 To Nrows - 1
            If IsDBNull(DGV.Rows(i).Cells(K).Value) Then
                Arr(i) = System.Double.NaN
            Else
                Arr(i) = CDbl(DGV.Rows(i).Cells(K).Value)
            End If
        Next
        Return (Arr)

    End Function

    ''' <summary>
    ''' Read Date array from DataGridView
    ''' </summary>
    ''' <param name="DGV">DataGridView name</param>
    ''' <param name="K">Number of column</param>
    ''' <returns>Date array</returns>
    Function DGVReadD(ByVal DGV As DataGridView, ByVal K As Integer) As Date()
        ' The length is found bottom-up as in the double column reader, so inner gaps stay inside
        ' the returned range.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim i As Integer
        Dim Nmax As Integer = Nrows
        Dim Inc As Integer
        If DGV.AllowUserToAddRows = False Then
            Inc = 1
        Else
            Inc = 2
        End If

        For i = (Nrows - Inc) To 0 Step -1
            If Not ((IsDBNull(DGV.Rows(i).Cells(K).Value)) Or (IsNothing(DGV.Rows(i).Cells(K).Value))) Then Exit For
        Next i
        Nmax = i + 1
        Dim Arr(0 To Nmax - 1) As Date
        For i = 0 To Nmax - 1
            ' Gaps are not mapped here: a DBNull inside the range raises InvalidCastException in
            ' CDate, and Nothing becomes Date's default value.
            Arr(i) = CDate(DGV.Rows(i).Cells(K).Value)
        Next i
        Return (Arr)
    End Function

    ''' <summary>
    ''' Read double array from DataGridView
    ''' </summary>
    ''' <param name="DGV">DataGridView name </param>
    ''' <param name="Cstart">start colum</param>
    ''' <param name="Cstop">stop colum</param>
    ''' <returns>double array</returns>
    Function DGVReadC(ByVal DGV As DataGridView, ByVal Cstart As Integer, ByVal Cstop As Integer) As Double(,)
        ' Same result as DGVReadDoub: an inclusive Cstart..Cstop column range, a height taken from
        ' the DBNull scan of column Cstart, and the last counted row not copied.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = Cstop - Cstart + 1
        Dim i, j As Integer
        Dim iRows As Integer = 0

        For i = 0 To Nrows - 1
            If Not IsDBNull(DGV.Rows(i).Cells(Cstart).Value) Then
                iRows = iRows + 1
            Else
                Exit For
            End If
        Next i

        Dim Arr(0 To iRows - 2, 0 To Ncolumns - 1) As Double
        For j = 0 To Ncolumns - 1
            For i = 0 To iRows - 2
                Arr(i, j) = CDbl(DGV.Rows(i).Cells(Cstart + j).Value)
            Next i
        Next j
        Return (Arr)

    End Function

    ''' <summary>
    ''' Write array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">double array</param>
    ''' <param name="DGV">DataGridView name</param>
    'Когда надо добавить столбцы данных в конец таблицы в DataGridView, в 
    'параметре указываем True
    Sub DGVWrite(ByVal Arr1(,) As Double, ByVal DGV As DataGridView, Optional ByVal NewColAdd As Boolean = False)
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(0)
        Dim Ncolumns2 As Integer = Arr1.GetLength(1)
        Dim i, j As Integer
        ' With NewColAdd False the grid grows only to the array width. With True it appends as
        ' many columns as the array has, on top of the existing ones, and the values go into them;
        ' otherwise they are written from column 0. Rows start at row 0.
        If NewColAdd = False Then
            If Ncolumns2 - Ncolumns > 0 Then
                For i = 1 To Ncolumns2 - Ncolumns
                    DGV.Columns.Add("", "")
                    ' A FillWeight of 1 instead of the default 100 keeps the total of all column
                    ' fill weights, which DataGridView limits to 65535, from being reached when
                    ' hundreds of columns are added.
                    DGV.Columns(Ncolumns + i - 1).FillWeight = 1
                    DGV.Columns(Ncolumns + i - 1).ValueType = GetType(Double)
                Next i
            End If
        Else
            For i = 0 To Ncolumns2 - 1
                DGV.Columns.Add("", "")
                DGV.Columns(Ncolumns + i).FillWeight = 1
                DGV.Columns(Ncolumns + i).ValueType = GetType(Double)
            Next i
        End If
        ' Rows are only added, never removed, so grid rows below the array keep their old values.
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)
        End If
        For j = 0 To Ncolumns2 - 1
            For i = 0 To Nrows2 - 1
                ' Ncolumns still holds the width from before the new columns were added, so with
                ' NewColAdd it points at the first appended column. Example: a grid with 3 columns
                ' and an array 2 wide gets columns 3 and 4, and the array fills them.
                DGV.Rows(i).Cells(j + If(NewColAdd, Ncolumns, 0)).Value = Arr1(i, j)
            Next i
        Next j
    End Sub

    ''' <summary>
    ''' Write double array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">double array</param>
    ''' <param name="DGV">DataGridView name</param>
    Sub DGVWrite(ByVal Arr1(,) As Double, ByVal DGV As DataGridView, Optional ByVal NColStart As Integer = 0, Optional ByVal NRowStart As Integer = 0)
        ' The needed width and height are the array size plus the start offsets, and only the
        ' shortfall is added. Example: a grid of 4 rows and 5 columns and a 3×2 array at NRowStart
        ' 2, NColStart 4 needs 5 rows and 6 columns, so one of each is added and the values land
        ' in rows 2–4, columns 4–5.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(0)
        Dim Ncolumns2 As Integer = Arr1.GetLength(1)
        Dim i, j As Integer
        If Ncolumns2 + NColStart - Ncolumns > 0 Then
            For i = 1 To Ncolumns2 + NColStart - Ncolumns
                DGV.Columns.Add("", "")
                ' Only the new columns get the Double type and FillWeight 1; existing columns keep
                ' their own settings, even inside the written range.
                DGV.Columns(Ncolumns + i - 1).FillWeight = 1
                DGV.Columns(Ncolumns + i - 1).ValueType = GetType(Double)
            Next i
        End If
        If Nrows2 + NRowStart - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 + NRowStart - Nrows)
        End If
        For j = 0 To Ncolumns2 - 1
            For i = 0 To Nrows2 - 1
                ' Cells outside the target rectangle are left untouched, so this overload can
                ' patch a block into a grid that is already filled.
                DGV.Rows(i + NRowStart).Cells(j + NColStart).Value = Arr1(i, j)
            Next i
        Next j

    End Sub

    ''' <summary>
    ''' Write integer array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">integer array</param>
    ''' <param name="DGV">DataGridView name</param>
    Sub DGVWrite(ByVal Arr1(,) As Integer, ByVal DGV As DataGridView, Optional ByVal NColStart As Integer = 0, Optional ByVal NRowStart As Integer = 0)
        ' Same placement rules as the double overload with start offsets, but the columns it adds
        ' are typed Integer.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(0)
        Dim Ncolumns2 As Integer = Arr1.GetLength(1)
        Dim NR As Integer
        Dim i, j As Integer
        If Ncolumns2 + NColStart - Ncolumns > 0 Then
            For i = 1 To Ncolumns2 + NColStart - Ncolumns
                DGV.Columns.Add("", "")
                DGV.Columns(Ncolumns + i - 1).FillWeight = 1
                DGV.Columns(Ncolumns + i - 1).ValueType = GetType(Integer)
            Next i
        End If
        ' NR is the row shortfall; it is zero or negative when the grid is already tall enough,
        ' and then no rows are added.
        NR = Nrows2 + NRowStart - Nrows
        If Nrows2 + NRowStart - Nrows > 0 Then
            DGV.Rows.Add(NR)
        End If
        For j = 0 To Ncolumns2 - 1
            For i = 0 To Nrows2 - 1
                DGV.Rows(i + NRowStart).Cells(j + NColStart).Value = Arr1(i, j)
            Next i
        Next j

    End Sub
    ''' <summary>
    ''' Write string array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">string array</param>
    ''' <param name="DGV">DataGridView name</param>
    'Когда надо добавить столбцы данных в конец таблицы в DataGridView, в 
    'параметре указываем True
    Sub DGVWrite(ByVal Arr1(,) As String, ByVal DGV As DataGridView, Optional ByVal NewColAdd As Boolean = False)
        ' Behaves like the double overload with NewColAdd, but new columns are typed String, and
        ' in the appending branch their FillWeight is left at the default.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(0)
        Dim Ncolumns2 As Integer = Arr1.GetLength(1)
        Dim i, j As Integer
        If NewColAdd = False Then
            If Ncolumns2 - Ncolumns > 0 Then
                For i = 1 To Ncolumns2 - Ncolumns
                    DGV.Columns.Add("", "")
                    DGV.Columns(Ncolumns + i - 1).FillWeight = 1
                    DGV.Columns(Ncolumns + i - 1).ValueType = GetType(String)
                Next i
            End If
        Else
            For i = 0 To Ncolumns2 - 1
                DGV.Columns.Add("", "")
                DGV.Columns(Ncolumns + i).ValueType = GetType(String)
            Next i

        End If
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)

        End If
        For j = 0 To Ncolumns2 - 1
            For i = 0 To Nrows2 - 1
                ' With NewColAdd True the values go into the columns just appended, starting at
                ' the old column count; otherwise they go from column 0.
                DGV.Rows(i).Cells(j + If(NewColAdd, Ncolumns, 0)).Value = Arr1(i, j)
            Next i
        Next j

    End Sub

    ''' <summary>
    ''' Write double array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">double array</param>
    ''' <param name="DGV">DataGridView name</param>
    Sub DGVWrite(ByVal Arr1(,) As Double, ByVal DGV As DataGridView, ByVal ns As Boolean, ByVal st As Integer)
        ' ns chooses how the grid grows, as NewColAdd does, and st is the first grid column
        ' written. With ns False the grid only grows to the array width, so st + width - 1 must
        ' already be a valid column index. Example: 2 columns, an array 3 wide and st 0 adds one
        ' column. With ns True and st set to the old count, the values fill the appended columns:
        ' 2 columns and an array 3 wide add columns 2–4, and st 2 writes into them.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(0)
        Dim Ncolumns2 As Integer = Arr1.GetLength(1)
        Dim i, j As Integer
        If ns = False Then
            If Ncolumns2 - Ncolumns > 0 Then
                For i = 1 To Ncolumns2 - Ncolumns
                    DGV.Columns.Add("", "")
                    DGV.Columns(Ncolumns + i - 1).ValueType = GetType(Double)
                Next i
            End If
        Else
            For i = 0 To Ncolumns2 - 1
                DGV.Columns.Add("", "")
                DGV.Columns(Ncolumns + i).ValueType = GetType(Double)
            Next i
        End If
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)

        End If
        For j = st To Ncolumns2 - 1 + st
            For i = 0 To Nrows2 - 1
                ' j - st maps the grid column back to the array column, so array column 0 always
                ' lands in grid column st.
                DGV.Rows(i).Cells(j).Value = Arr1(i, j - st)
            Next i
        Next j

    End Sub
    ''' <summary>
    ''' Write transponat double array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">double array</param>
    ''' <param name="DGV">DataGridView name</param>
    Sub DGVWriteTranspon(ByVal Arr1(,) As Double, ByVal DGV As DataGridView, ByVal ns As Boolean, ByVal st As Integer)
        ' Writes the array turned sideways: array rows become grid columns and array columns
        ' become grid rows, so Nrows2 comes from dimension 1 and Ncolumns2 from dimension 0.
        ' Example: a 3×10 array needs 10 grid rows and 3 columns, and Arr(k, r) goes to row r,
        ' column st + k.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(1)
        Dim Ncolumns2 As Integer = Arr1.GetLength(0)
        Dim i, j, Nrows3, Ncolumns3 As Integer
        If ns = False Then
            If Ncolumns2 - Ncolumns > 0 Then
                For i = 1 To Ncolumns2 - Ncolumns
                    DGV.Columns.Add("", "")
                    DGV.Columns(Ncolumns + i - 1).ValueType = GetType(Double)
                Next i
            End If
        Else
            For i = 0 To Ncolumns2 - 1
                DGV.Columns.Add("", "")
                DGV.Columns(Ncolumns + i).ValueType = GetType(Double)
            Next i
        End If
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)

        End If
        Nrows3 = DGV.RowCount
        Ncolumns3 = DGV.ColumnCount

        For j = st To Ncolumns2 - 1 + st
            For i = 0 To Nrows2 - 1
                ' The first index picks the grid column (offset by st) and the second the grid
                ' row, which is the reverse of the plain DGVWrite overloads.
                DGV.Rows(i).Cells(j).Value = Arr1(j - st, i)
            Next i
        Next j

    End Sub
    ''' <summary>
    ''' Write transponat date double array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">double array</param>
    ''' <param name="DGV">DataGridView name</param>
    Sub DGVWriteTranspon(ByVal Arr1(,) As Date, ByVal DGV As DataGridView, ByVal ns As Boolean, ByVal st As Integer)
        ' Uses the same transposed mapping as the double version; the columns it adds are typed
        ' Date.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(1)
        Dim Ncolumns2 As Integer = Arr1.GetLength(0)
        Dim i, j, Nrows3, Ncolumns3 As Integer
        If ns = False Then
            If Ncolumns2 - Ncolumns > 0 Then
                For i = 1 To Ncolumns2 - Ncolumns
                    DGV.Columns.Add("", "")
                    DGV.Columns(Ncolumns + i - 1).ValueType = GetType(Date)
                Next i
            End If
        Else
            For i = 0 To Ncolumns2 - 1
                DGV.Columns.Add("", "")
                DGV.Columns(Ncolumns + i).ValueType = GetType(Date)
            Next i
        End If
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)

        End If
        Nrows3 = DGV.RowCount
        Ncolumns3 = DGV.ColumnCount

        For j = st To Ncolumns2 - 1 + st
            For i = 0 To Nrows2 - 1
                DGV.Rows(i).Cells(j).Value = Arr1(j - st, i)
            Next i
        Next j

    End Sub
    ''' <summary>
    ''' Write transponat integaer array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">double array</param>
    ''' <param name="DGV">DataGridView name</param>
    Sub DGVWriteTranspon(ByVal Arr1(,) As Integer, ByVal DGV As DataGridView, ByVal ns As Boolean, ByVal st As Integer)
        ' Uses the same transposed mapping as the double version; the columns it adds are typed
        ' Integer.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(1)
        Dim Ncolumns2 As Integer = Arr1.GetLength(0)
        Dim i, j, Nrows3, Ncolumns3 As Integer
        If ns = False Then
            If Ncolumns2 - Ncolumns > 0 Then
                For i = 1 To Ncolumns2 - Ncolumns
                    DGV.Columns.Add("", "")
                    DGV.Columns(Ncolumns + i - 1).ValueType = GetType(Integer)
                Next i
            End If
        Else
            For i = 0 To Ncolumns2 - 1
                DGV.Columns.Add("", "")
                DGV.Columns(Ncolumns + i).ValueType = GetType(Integer)
            Next i
        End If
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)

        End If
        Nrows3 = DGV.RowCount
        Ncolumns3 = DGV.ColumnCount

        For j = st To Ncolumns2 - 1 + st
            For i = 0 To Nrows2 - 1
                DGV.Rows(i).Cells(j).Value = Arr1(j - st, i)
            Next i
        Next j

    End Sub
    ''' <summary>
    ''' Write array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">integer array</param>
    ''' <param name="DGV">DataGridView name</param>
    Sub DGVWrite(ByVal Arr1(,) As Integer, ByVal DGV As DataGridView, Optional ByVal ns As Boolean = False, Optional ByVal st As Integer = 0)
        ' Places values like the double overload with ns and st; here the growth loop counts from
        ' 0, so Ncolumns + i indexes each new Integer column.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(0)
        Dim Ncolumns2 As Integer = Arr1.GetLength(1)
        Dim i, j As Integer
        If ns = False Then
            If Ncolumns2 - Ncolumns > 0 Then
                For i = 0 To Ncolumns2 - Ncolumns - 1
                    DGV.Columns.Add("", "")
                    DGV.Columns(Ncolumns + i).ValueType = GetType(Integer)
                Next i
            End If
        Else
            For i = 0 To Ncolumns2 - 1
                DGV.Columns.Add("", "")
                DGV.Columns(Ncolumns + i).ValueType = GetType(Integer)
            Next i
        End If
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)

        End If
        For j = st To Ncolumns2 - 1 + st
            For i = 0 To Nrows2 - 1
                ' Array column j - st goes into grid column j; rows always start at 0.
                DGV.Rows(i).Cells(j).Value = Arr1(i, j - st)
            Next i
        Next j

    End Sub

    ''' <summary>
    ''' Write array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">double array</param>
    ''' <param name="DGV">DataGridView name</param>
    Sub DGVWrite(ByVal Arr1() As Double, ByVal DGV As DataGridView)
        ' Writes to column 0 only. A column is added only when the grid has none, and column 0's
        ' ValueType is set to Double whether or not it already existed.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(0)
        Dim i As Integer
        If Ncolumns = 0 Then
            DGV.Columns.Add("", "")
        End If
        DGV.Columns(0).ValueType = GetType(Double)
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)
        End If
        ' Grid rows past the end of the array keep their old values.
        For i = 0 To Nrows2 - 1
            DGV.Rows(i).Cells(0).Value = Arr1(i)
        Next i
    End Sub

    ''' <summary>
    ''' Write array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">integer array</param>
    ''' <param name="DGV">DataGridView name</param>
    Sub DGVWrite(ByVal Arr1() As Integer, ByVal DGV As DataGridView)
        ' Same as the double overload: column 0 only, its ValueType set to Integer, and extra rows
        ' kept as they are.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(0)
        Dim i As Integer
        If Ncolumns = 0 Then
            DGV.Columns.Add("", "")
        End If
        DGV.Columns(0).ValueType = GetType(Integer)
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)
        End If
        For i = 0 To Nrows2 - 1
            DGV.Rows(i).Cells(0).Value = Arr1(i)
        Next i
    End Sub

    ''' <summary>
    ''' Write array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">double array</param>
    ''' <param name="DGV">DataGridView name</param>
    Sub DGVWrite(ByVal Arr1() As Double, ByVal DGV As DataGridView, ByVal Ncol As Integer)
        ' Columns are added one at a time until index Ncol exists, and every new one, including
        ' any in the gap before Ncol, is typed Double. Example: a grid with 2 columns and Ncol 4
        ' gets columns 2, 3 and 4. A column Ncol that already exists keeps its type.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(0)
        Dim i As Integer
        Do While DGV.ColumnCount - 1 < Ncol
            DGV.Columns.Add("", "")
            DGV.Columns(DGV.ColumnCount - 1).ValueType = GetType(Double)
        Loop
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)
        End If
        For i = 0 To Nrows2 - 1
            DGV.Rows(i).Cells(Ncol).Value = Arr1(i)
        Next i
    End Sub

    ''' <summary>
    ''' Write array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">string array</param>
    ''' <param name="DGV">DataGridView name</param>
    Sub DGVWrite(ByVal Arr1() As String, ByVal DGV As DataGridView, ByVal Ncol As Integer)
        ' Same growth as the double version with a target column, but new columns are typed
        ' String.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(0)
        Dim i As Integer
        Do While DGV.ColumnCount - 1 < Ncol
            DGV.Columns.Add("", "")
            DGV.Columns(DGV.ColumnCount - 1).ValueType = GetType(String)
        Loop
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)
        End If
        For i = 0 To Nrows2 - 1
            DGV.Rows(i).Cells(Ncol).Value = Arr1(i)
        Next i
    End Sub

    ''' <summary>
    ''' Write array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">double array</param>
    ''' <param name="DGV">DataGridView name</param>
    Sub DGVWrite(ByVal Arr1() As Integer, ByVal DGV As DataGridView, ByVal Ncol As Integer)
        ' Same growth as the double version with a target column, but new columns are typed
        ' Integer.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(0)
        Dim i As Integer
        Do While DGV.ColumnCount - 1 < Ncol
            DGV.Columns.Add("", "")
            DGV.Columns(DGV.ColumnCount - 1).ValueType = GetType(Integer)
        Loop
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)
        End If
        For i = 0 To Nrows2 - 1
            DGV.Rows(i).Cells(Ncol).Value = Arr1(i)
        Next i
    End Sub

    ''' <summary>
    ''' Write date array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">Date array</param>
    ''' <param name="DGV">DataGridView name</param>
    Sub DGVWrite(ByVal Arr1() As Date, ByVal DGV As DataGridView, ByVal Ncol As Integer)
        ' Same growth as the double version with a target column, but new columns are typed Date.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(0)
        Dim i As Integer
        Do While DGV.ColumnCount - 1 < Ncol
            DGV.Columns.Add("", "")
            DGV.Columns(DGV.ColumnCount - 1).ValueType = GetType(Date)
        Loop
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)
        End If
        For i = 0 To Nrows2 - 1
            DGV.Rows(i).Cells(Ncol).Value = Arr1(i)
        Next i
    End Sub

    ''' <summary>
    ''' Write bool array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">bool array </param>
    ''' <param name="DGV">DataGridView name </param>
    Sub DGVWrite(ByVal Arr1() As Boolean, ByVal DGV As DataGridView, ByVal Ncol As Integer)
        ' Same growth as the double version with a target column, but new columns are typed
        ' Boolean.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(0)
        Dim i As Integer
        Do While DGV.ColumnCount - 1 < Ncol
            DGV.Columns.Add("", "")
            DGV.Columns(DGV.ColumnCount - 1).ValueType = GetType(Boolean)
        Loop
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)
        End If
        For i = 0 To Nrows2 - 1
            DGV.Rows(i).Cells(Ncol).Value = Arr1(i)
        Next i
    End Sub

    ''' <summary>
    ''' Write array to DataGridView
    ''' </summary>
    ''' <param name="DGVin">DataGridView name for input</param>
    ''' <param name="DGVout">DataGridView name for output</param>
    Sub DGVWrite(ByVal DGVin As DataGridView, ByVal DGVout As DataGridView)
        ' Copies DGVin cell by cell into the same positions in DGVout. The output grows to the
        ' input's size but never shrinks, so its extra rows and columns keep their content.
        Dim Nrows As Integer = DGVin.RowCount
        Dim Ncolumns As Integer = DGVin.ColumnCount
        Dim Nrows2 As Integer
        Dim Ncolumns2 As Integer = DGVout.ColumnCount
        Dim i, j As Integer
        If Ncolumns - Ncolumns2 > 0 Then
            For i = 1 To Ncolumns - Ncolumns2
                DGVout.Columns.Add("", "")
                ' Each added output column takes the ValueType of the input column at the same
                ' index, so converted cell values keep the input's typing.
                DGVout.Columns(Ncolumns2 + i - 1).ValueType = DGVin.Columns(Ncolumns2 + i - 1).ValueType
            Next i
        End If
        ' RowCount is read only after the columns are added, so any rows that appeared along with
        ' them are counted before the shortfall is worked out.
        Nrows2 = DGVout.RowCount
        If Nrows - Nrows2 > 0 Then
            DGVout.Rows.Add(Nrows - Nrows2)
        End If
        For j = 0 To Ncolumns - 1
            For i = 0 To Nrows - 1
                DGVout.Rows(i).Cells(j).Value = DGVin.Rows(i).Cells(j).Value
            Next i
        Next j
    End Sub

    ''' <summary>
    ''' Write array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">Date() array</param>
    ''' <param name="DGV">DataGridView name </param>
    Sub DGVWriteD(ByVal Arr1() As Date, ByVal DGV As DataGridView)
        ' Like the one-dimensional double overload: writes to column 0, adds it only if the grid
        ' has none, and sets its ValueType to Date.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(0)
        Dim i As Integer
        If Ncolumns = 0 Then
            DGV.Columns.Add("", "")
        End If
        DGV.Columns(0).ValueType = GetType(Date)
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)
        End If
        For i = 0 To Nrows2 - 1
            DGV.Rows(i).Cells(0).Value = Arr1(i)
        Next i
    End Sub
    ''' <summary>
    ''' Write array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">Date(,) array</param>
    ''' <param name="DGV">DataGridView name</param>
    Sub DGVWriteD(ByVal Arr1(,) As Date, ByVal DGV As DataGridView)
        ' Adds any missing columns without setting a ValueType, then writes the array from row 0,
        ' column 0.
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(0)
        Dim Ncolumns2 As Integer = Arr1.GetLength(1)
        Dim i, j As Integer
        If Ncolumns2 - Ncolumns > 0 Then
            For i = 1 To Ncolumns2 - Ncolumns
                DGV.Columns.Add("", "")
            Next i
        End If
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)

        End If
        For j = 0 To Ncolumns2 - 1
            For i = 0 To Nrows2 - 1
                DGV.Rows(i).Cells(j).Value = Arr1(i, j)
            Next i
        Next j

    End Sub

    ''' <summary>
    ''' Write array to DataGridView
    ''' </summary>
    ''' <param name="Arr1">Date() array</param>
    ''' <param name="DGV">DataGridView name</param>
    Sub DGVWriteD(ByVal Arr1() As Date, ByVal DGV As DataGridView, ByVal Ncol As Integer)
        Dim Nrows As Integer = DGV.RowCount
        Dim Ncolumns As Integer = DGV.ColumnCount
        Dim Nrows2 As Integer = Arr1.GetLength(0)
        Dim i As Integer
        ' The loop runs Ncol - Ncolumns + 1 times when Ncol is at least the current count, and not
        ' at all otherwise. Example: 2 columns and Ncol 4 run i = 2, 3, 4, adding three columns so
        ' that index 4 exists. No ValueType is set.
        For i = Ncolumns To Ncol
            DGV.Columns.Add("", "")
        Next i
        If Nrows2 - Nrows > 0 Then
            DGV.Rows.Add(Nrows2 - Nrows)
        End If
        For i = 0 To Nrows2 - 1
            DGV.Rows(i).Cells(Ncol).Value = Arr1(i)
        Next i
    End Sub

    ''' <summary>
    ''' Deleet all column from DataGridView
    ''' </summary>
    ''' <param name="DGV">DataGridView name</param>
    Sub DGVCls(ByVal DGV As DataGridView)
        Dim i As Integer
        ' Columns are removed from the last index down, so each RemoveAt index is still valid
        ' after the columns to its right are gone.
        For i = DGV.ColumnCount - 1 To 0 Step -1
            DGV.Columns.RemoveAt(i)
        Next i
    End Sub

    ''' <summary>
    ''' save DataGridView to *.xls file
    ''' </summary>
    ''' <param name="DGV">DataGridView name</param>
    Sub SaveDGVtoXLS(ByVal DGV As DataGridView)
        Dim S As New SaveFileDialog
        S.Filter = "MS Excel | *.xls"
        S.FilterIndex = 1
        ' If the dialog is cancelled, the method returns before Excel is started.
        If S.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            'Create Excel document
            Dim Exlapp As Object = CreateObject("Excel.Application")
            Dim Exldoc As Object = Exlapp.Workbooks.Add
            Dim xlSheet As Object
            ' The data comes from DGVRead, so only the leading block is exported: its width is set
            ' by row 0 and its height by column 0. The header row spans all DGV.ColumnCount
            ' columns and can be wider than the data.
            Dim Arr2(,) As Double = DGVRead(DGV) 'Read data to array from DGV
            Dim Arr1(DGV.ColumnCount - 1) As String 'write DGV Header
            Dim i As Integer
            For i = 0 To DGV.ColumnCount - 1
                Arr1(i) = DGV.Columns(i).HeaderText
            Next i
            xlSheet = Exldoc.Worksheets(1)
            ' Resize(1, ColumnCount) gives a one-row range that matches the one-dimensional header
            ' array, so all headers go in with one assignment.
            xlSheet.Range("A1").Resize(1, DGV.ColumnCount).Value = Arr1 'Header write to first row
            ' Assigning the two-dimensional array to a range of the same size fills every data
            ' cell in one call, starting at row 2 under the headers.
            xlSheet.Range("A2").Resize(Arr2.GetLength(0), Arr2.GetLength(1)).Value = Arr2 'data write to next rows

            Exldoc.SaveAs(S.FileName)
            ' COM references are released from the innermost out (sheet, then workbook, then
            ' application), and each variable is set to Nothing. GC.Collect at the end finalizes
            ' any wrappers that are left.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(xlSheet)
            xlSheet = Nothing

            ' The workbook has already been saved, so it is closed with SaveChanges False, and
            ' Excel does not ask about saving again.
            Exldoc.Close(SaveChanges:=False) 'Close Excel document
            System.Runtime.InteropServices.Marshal.ReleaseComObject(Exldoc)
            Exldoc = Nothing
            Exlapp.Quit() 'Close Excel
            System.Runtime.InteropServices.Marshal.ReleaseComObject(Exlapp)
            Exlapp = Nothing
            GC.Collect()
        Else
            Return
        End If
    End Sub


    ''' <summary>
    ''' save DataGridView to *.xls file
    ''' </summary>
    ''' <param name="DGV">DataGridView name</param>
    Sub SaveDGVtoXLS2(ByVal DGV As DataGridView)
        Dim S As New SaveFileDialog
        S.Filter = "MS Excel | *.xls"
        S.FilterIndex = 1
        If S.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            'Create Excel document
            Dim Exlapp As Object = CreateObject("Excel.Application")
            Dim Exldoc As Object = Exlapp.Workbooks.Add
            Dim xlSheet As Object
            Dim Arr2(,) As Double = DGVRead(DGV) 'Read data to array from DGV
            Dim Arr1(DGV.ColumnCount - 1) As String 'write DGV Header
            Dim i As Integer
            For i = 0 To DGV.ColumnCount - 1
                Arr1(i) = DGV.Columns(i).HeaderText
            Next i
            xlSheet = Exldoc.Worksheets(1)
            xlSheet.Range("A1").Resize(1, DGV.ColumnCount).Value = Arr1 'Header write to first row
            ' The Text number format ("@") is applied to the data block before its values are
            ' written, so Excel stores the numbers as text; applying it afterwards would not
            ' change cells that already hold numbers. This is the only step that differs from
            ' SaveDGVtoXLS.
            xlSheet.Range("A2").Resize(Arr2.GetLength(0), Arr2.GetLength(1)).NumberFormat = "@"
            xlSheet.Range("A2").Resize(Arr2.GetLength(0), Arr2.GetLength(1)).Value = Arr2 'data write to next rows

            Exldoc.SaveAs(S.FileName)
            System.Runtime.InteropServices.Marshal.ReleaseComObject(xlSheet)
            xlSheet = Nothing

            Exldoc.Close(SaveChanges:=False) 'Close Excel document
            System.Runtime.InteropServices.Marshal.ReleaseComObject(Exldoc)
            Exldoc = Nothing
            Exlapp.Quit() 'Close Excel
            System.Runtime.InteropServices.Marshal.ReleaseComObject(Exlapp)
            Exlapp = Nothing
            GC.Collect()
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' save DataGridView to *.xls file
    ''' </summary>
    ''' <param name="DGV">DataGridView name</param>
    Sub SaveDGVtoTxt(ByVal DGV As DataGridView)
        ' Shows the Excel file filter and runs the same steps as SaveDGVtoXLS2, producing a
        ' workbook whose data block is formatted as text.
        Dim S As New SaveFileDialog
        S.Filter = "MS Excel | *.xls"
        S.FilterIndex = 1
        If S.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            'Create Excel document
            Dim Exlapp As Object = CreateObject("Excel.Application")
            Dim Exldoc As Object = Exlapp.Workbooks.Add
            Dim xlSheet As Object
            Dim Arr2(,) As Double = DGVRead(DGV) 'Read data to array from DGV
            Dim Arr1(DGV.ColumnCount - 1) As String 'write DGV Header
            Dim i As Integer
            For i = 0 To DGV.ColumnCount - 1
                Arr1(i) = DGV.Columns(i).HeaderText
            Next i
            xlSheet = Exldoc.Worksheets(1)
            xlSheet.Range("A1").Resize(1, DGV.ColumnCount).Value = Arr1 'Header write to first row
            xlSheet.Range("A2").Resize(Arr2.GetLength(0), Arr2.GetLength(1)).NumberFormat = "@"
            xlSheet.Range("A2").Resize(Arr2.GetLength(0), Arr2.GetLength(1)).Value = Arr2 'data write to next rows

            Exldoc.SaveAs(S.FileName)
            System.Runtime.InteropServices.Marshal.ReleaseComObject(xlSheet)
            xlSheet = Nothing

            Exldoc.Close(SaveChanges:=False) 'Close Excel document
            System.Runtime.InteropServices.Marshal.ReleaseComObject(Exldoc)
            Exldoc = Nothing
            Exlapp.Quit() 'Close Excel
            System.Runtime.InteropServices.Marshal.ReleaseComObject(Exlapp)
            Exlapp = Nothing
            GC.Collect()
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' DGV Write to TXT file
    ''' </summary>
    ''' <param name="DGV">DGV object</param>
    ''' <param name="Separator">разделитель полей</param>
    ''' <param name="ColHeader">наличие заголовка в первой строчке</param>
    ''' <param name="RowHeader">наличие заголовка первого столбка </param>
    Sub DGVtoTXT(ByVal DGV As DataGridView, Optional ByVal Separator As Char = " "c, _
        Optional ByVal ColHeader As Boolean = True, Optional ByVal RowHeader As Boolean = False)
        ' The file is an optional header line followed by one line per grid row; fields are joined
        ' by Separator with none after the last field, and each line ends with vbNewLine.
        Dim i As Integer
        Dim j As Integer
        Dim DLG As New SaveFileDialog
        DLG.Filter = "Text (*.txt)|*.txt|Все файлы|*.*"
        DLG.FilterIndex = 0
        If DLG.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim FileWritePath As String
            Dim TextFileWriter As System.IO.StreamWriter
            FileWritePath = DLG.FileName
            ' A StreamWriter built from a path alone overwrites any existing file and writes
            ' UTF-8.
            TextFileWriter = New System.IO.StreamWriter(FileWritePath)
            If ColHeader = True Then 'Имена столбцов
                If RowHeader Then
                    ' The label fills the row-header position of the header line, so the column
                    ' names stay in line with the data fields below them.
                    TextFileWriter.Write("Стр./Стл." & CStr(Separator))
                End If
                For i = 0 To DGV.ColumnCount - 1
                    TextFileWriter.Write(DGV.Columns(i).HeaderText)
                    If i <> DGV.ColumnCount - 1 Then
                        TextFileWriter.Write(Separator)
                    End If
                Next i
                TextFileWriter.Write(vbNewLine)
            End If
            'Let's write the rows to the file
            If RowHeader Then ' Имена строк
                For i = 0 To DGV.RowCount - 1
                    ' The & operator turns a Nothing header into an empty string, so a row without
                    ' header text still begins with a separator.
                    TextFileWriter.Write(DGV.Rows(i).HeaderCell.Value & Separator)
                    For j = 0 To DGV.ColumnCount - 1
                        ' A cell holding Nothing writes nothing, which leaves an empty field
                        ' between two separators.
                        TextFileWriter.Write(DGV.Rows(i).Cells(j).Value)
                        If j <> DGV.ColumnCount - 1 Then
                            TextFileWriter.Write(Separator)
                        End If
                    Next
                    TextFileWriter.Write(vbNewLine)
                Next
            Else
                ' Every row counted by RowCount is written, including the placeholder row when the
                ' grid shows one.
                For i = 0 To DGV.RowCount - 1
                    For j = 0 To DGV.ColumnCount - 1
                        TextFileWriter.Write(DGV.Rows(i).Cells(j).Value)
                        If j <> DGV.ColumnCount - 1 Then
                            TextFileWriter.Write(Separator)
                        End If
                    Next
                    TextFileWriter.Write(vbNewLine)
                Next
            End If
            TextFileWriter.Flush()
            TextFileWriter.Close()
            TextFileWriter = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Open  *.txt file to DataGridView
    ''' </summary>
    ''' <param name="DGV">DataGridView name</param>
    ''' <param name="Separator">Separator field</param>
    ''' <param name="ColHeader">True - Header, False - no Header</param>
    ''' <param name="RowHeader">True - Header, False - no Header</param>
    Sub OpenTxttoDGV(ByVal DGV As DataGridView, Optional ByVal Separator() As String = Nothing, _
            Optional ByVal ColHeader As Boolean = True, Optional ByVal RowHeader As Boolean = False)
        ' Columns and rows are appended with indices counted from 0 (i - HR and k), so the grid
        ' should have no columns or rows before the call.
        Dim HR As Integer
        ' A single space is the default delimiter; because the whole array goes to SetDelimiters,
        ' several delimiters can be given at once.
        If Separator Is Nothing Then Separator = {" "}
        Dim DLG As New OpenFileDialog
        DLG.Filter = "Text (*.txt)|*.txt|Все файлы|*.*"
        DLG.FilterIndex = 0
        If DLG.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim FileWritePath As String
            FileWritePath = DLG.FileName
            Using TextFileReader As New FileIO.TextFieldParser(FileWritePath)
                TextFileReader.TextFieldType = FileIO.FieldType.Delimited
                TextFileReader.SetDelimiters(Separator)
                Dim currentrow As String()
                Dim k As Integer = 0
                Dim i As Integer
                While Not TextFileReader.EndOfData
                    currentrow = TextFileReader.ReadFields()
                    ' Columns are created from the first line only. A later line with more fields
                    ' than it fills those columns and drops the rest.
                    If k = 0 Then
                        ' HR is 1 when the first field of each line is a row name, and then that
                        ' field is skipped when columns are made.
                        If RowHeader Then
                            HR = 1
                        Else
                            HR = 0
                        End If
                        If ColHeader Then
                            ' Example: with both headers on, the first line "id a b" creates two
                            ' columns named a and b. Without ColHeader the made-up names use the
                            ' field index i, so with RowHeader they start at 1.
                            For i = HR To currentrow.GetLength(0) - 1
                                DGV.Columns.Add("", currentrow(i))
                                DGV.Columns(i - HR).FillWeight = 1
                            Next
                        Else
                            For i = HR To currentrow.GetLength(0) - 1
                                DGV.Columns.Add("", "Поле " & CStr(i))
                                DGV.Columns(i - HR).FillWeight = 1
                            Next
                        End If

                    End If
                    ' With ColHeader the header line has been used up, so the next line is read at
                    ' once and the first data row lands at k = 0.
                    If ColHeader And k = 0 Then
                        currentrow = TextFileReader.ReadFields()
                    End If

                    ' Rows.Add puts the new row before any placeholder row, so it sits at index k
                    ' as long as the grid started with no data rows.
                    DGV.Rows.Add(1)
                    If RowHeader Then
                        DGV.Rows(k).HeaderCell.Value = currentrow(0)
                        ' Example: 3 columns with RowHeader and a line of 6 fields give i from 1
                        ' to Min(6, 4) - 1 = 3, so fields 1–3 go to cells 0–2. A shorter line
                        ' leaves its remaining cells empty.
                        For i = 1 To Math.Min(currentrow.GetLength(0), DGV.ColumnCount + 1) - 1
                            DGV.Rows(k).Cells(i - 1).Value = currentrow(i)
                        Next
                    Else
                        For i = 0 To Math.Min(currentrow.GetLength(0), DGV.ColumnCount) - 1
                            DGV.Rows(k).Cells(i).Value = currentrow(i)
                        Next
                    End If
                    k = k + 1
                End While
                TextFileReader.Close()
                TextFileReader.Dispose()
            End Using
        End If
    End Sub


    ''' <summary>
    ''' Добавление данных из одного объекта DataGridView в другую
    ''' </summary>
    ''' <param name="DGV_in">куда добавляется</param>
    ''' <param name="DGV_add">то, что добавляется</param>
    Sub DGVStich(ByVal DGV_in As DataGridView, ByVal DGV_add As DataGridView)
        ' st is the index the first copied column will get in DGV_in.
        Dim st As Integer = DGV_in.ColumnCount
        Dim column As DataGridViewColumn
        For Each column In DGV_add.Columns
            ' Clone copies a column's settings but not its cell values, which is why the values
            ' are copied row by row below.
            DGV_in.Columns.Add(CType(column.Clone, DataGridViewColumn))
        Next
        Dim i, j As Integer
        ' Rows are counted in DGV_in, so DGV_add needs at least that many rows; any extra rows in
        ' DGV_add are ignored.
        For j = st To DGV_in.ColumnCount - 1
            For i = 0 To DGV_in.RowCount - 1
                DGV_in.Rows(i).Cells(j).Value = DGV_add.Rows(i).Cells(j - st).Value
            Next i
        Next j
    End Sub

    ''' <summary>
    ''' BD conection
    ''' </summary>
    ''' <param name="Grid">DataGridView name</param>
    ''' <param name="ConSQL">BD query</param>
    ''' <param name="ConString">BD connection string parameters</param>
    ''' <returns>True - conection ok, False - conection error</returns>
    Public Function GetConection(ByVal Grid As DataGridView, ByVal ConSQL As String, ByVal ConString As String) As Boolean
        ' Any exception from the query, the connection or the binding is shown in a message box,
        ' and False is returned.
        Try
            Dim DS As New System.Data.DataSet()
            ' The adapter is built from the query text and the connection string, and Fill opens
            ' and closes the connection by itself.
            Dim Adapter As New System.Data.OleDb.OleDbDataAdapter(ConSQL, ConString)
            ' The table is named "DataTable", and DataMember uses that name below to pick it out
            ' of the DataSet.
            Adapter.Fill(DS, "DataTable")
            ' The old DataSource is cleared and every column removed before binding, so columns
            ' from an earlier binding or added by hand do not stay beside the new ones.
            Grid.DataSource = Nothing : Grid.Columns.Clear()
            Grid.DataSource = DS
            Grid.DataMember = "DataTable"
            ' Assigning to the function name sets the return value, and the method still runs the
            ' Dispose calls that follow before it returns.
            GetConection = True
            DS.Dispose()
            Adapter.Dispose()
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "Ошибка", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

End Module
