''' <summary>
''' Dense matrix helpers on Double(,) arrays, with dimension 0 as the row and dimension 1 as the
''' column. Transpose, sum, scaling and product each build a new result array. MatDet expands
''' matrices larger than 3x3 through MatMinor recursively, MatUni signs the determinant of every
''' minor, and MatrixRev forms the inverse as the transposed cofactor matrix scaled by 1/MatDet.
''' </summary>
Module MatrixCalc
    'Транспонированная
    Public Function MatTransp(Arr1(,) As Double) As Double(,)
        Dim i, j As Integer
        Dim n, m As Integer
        n = Arr1.GetLength(0)
        m = Arr1.GetLength(1)

        ' Bounds are swapped, so a 2x3 input gives a 3x2 result.
        Dim Res(m - 1, n - 1) As Double
                For i = 0 To m - 1
                    For j = 0 To n - 1
                        Res(i, j) = Arr1(j, i)
                    Next
                Next

                Return Res
    End Function

    'Сумма
    Public Function MatSumm(Arr1(,) As Double, Arr2(,) As Double) As Double(,)
        Dim i, j As Integer
        Dim n, m As Integer
                n = Arr1.GetLength(0)
                m = Arr1.GetLength(1)

        ' Bounds come only from Arr1; Arr2 needs at least the same dimensions, or indexing throws
        ' IndexOutOfRangeException.
        Dim Res(n - 1, m - 1) As Double
                For i = 0 To m - 1
                    For j = 0 To n - 1
                        Res(j, i) = Arr1(j, i) + Arr2(j, i)
                    Next
                Next

                Return Res
    End Function

    'Умножение на число
    Public Function MatN(Arr1(,) As Double, k As Double) As Double(,)
        Dim i, j As Integer
        Dim n, m As Integer
                n = Arr1.GetLength(0)
                m = Arr1.GetLength(1)

        Dim Res(n - 1, m - 1) As Double
                For i = 0 To m - 1
                    For j = 0 To n - 1
                        Res(j, i) = Arr1(j, i) * k
                    Next
                Next

                Return Res
    End Function

    '[1][1]    [2][1]
    '{1][2]    [2][2]
    'Произведение матриц (левая * правая)
    Public Function MatMult(Arr1(,) As Double, Arr2(,) As Double) As Double(,)
        Dim i, j, k As Integer
        Dim q, n, m As Integer

                n = Arr1.GetLength(0)

                q = Arr2.GetLength(0)
                ' A mismatch of inner dimensions raises an exception for the caller.
                If Not q = Arr1.GetLength(1) Then Throw New ArgumentException("Число столбцов левой матрицы не равно числу строк правой.")

                m = Arr2.GetLength(1)

                Dim Res(n - 1, m - 1) As Double
                For i = 0 To n - 1
                    For j = 0 To m - 1
                        Res(i, j) = 0
                        ' Each entry is the dot product of left row i with right column j, so a
                        ' 2x3 times a 3x4 gives a 2x4 result.
                        For k = 0 To q - 1
                            Res(i, j) = Res(i, j) + Arr1(i, k) * Arr2(k, j)
                        Next
                    Next
                Next

        Return Res
    End Function

    'Определитель матрицы 
    Public Function MatDet(Arr1(,) As Double) As Double
        Dim i, j As Integer
        Dim q, n As Integer

        n = Arr1.GetLength(0)
        q = Arr1.GetLength(1)
        ' A non-square input returns 0 instead of raising an error.
        If Not q = n Then Return 0
        If n = 1 Then Return Arr1(0, 0)
        ' From 4x4 up the determinant is expanded along row 0 by its cofactors.
        If n > 3 Then
            Dim s As Double = 0
            For j = 0 To q - 1
                ' Each level shrinks the matrix by one, so a 5x5 makes five 4x4 calls, and each of
                ' those makes four 3x3 calls that end in the diagonal rule below.
                s += (-1) ^ j * Arr1(0, j) * MatDet(MatMinor(Arr1, 0, j))
            Next
            Return s
        End If
            ' Only a 3x3 reaches here, and it uses the rule of Sarrus: the first loop adds the
            ' three wrapped diagonals and the second subtracts the three wrapped anti-diagonals.
            ' For j = 0 the backward columns are 0, 2, 1, giving Arr1(0,0)·Arr1(1,2)·Arr1(2,1).
            If Arr1.GetLength(0) > 2 Then
                Dim A1, b1, c1 As Double
                Dim ip As Integer

                A1 = 0
                For j = 0 To q - 1
                    b1 = 1
                    For i = 0 To n - 1
                        If (i + j) > (q - 1) Then
                            ip = (i + j - q)
                        Else
                            ip = (i + j)
                        End If
                        b1 *= Arr1(i, ip)
                    Next
                    A1 += b1
                Next

                c1 = 0
                For j = (q - 1) To 0 Step -1
                    b1 = 1
                    For i = 0 To n - 1
                        If (j - i) < 0 Then
                            ip = (j - i + q)
                        Else
                            ip = (j - i)
                        End If
                        b1 *= Arr1(i, ip)
                    Next
                    c1 += b1
                Next

                Return (A1 - c1)
            Else
                Return (Arr1(0, 0) * Arr1(1, 1) - Arr1(0, 1) * Arr1(1, 0))
            End If

    End Function

    'Минор матрици по элементу
    Public Function MatMinor(Arr1(,) As Double, k As Integer, l As Integer) As Double(,)
        Dim i, j As Integer
        Dim n, m As Integer
        Dim ndex As Integer

                n = Arr1.GetLength(0)
                m = Arr1.GetLength(1)
                Dim temp1(n - 1, m - 2) As Double
                Dim temp2(n - 2, m - 2) As Double

        ' The first pass keeps every row and skips column l by reading index j + 1 once j reaches
        ' l; for l = 1 in a 3x3, columns 0 and 2 are copied.
        For j = 0 To m - 2
            For i = 0 To n - 1
                If j < l Then ndex = j Else ndex = j + 1
                temp1(i, j) = Arr1(i, ndex)
            Next
        Next

        ' The second pass drops row k the same way, leaving an (n−1)x(m−1) minor.
        For j = 0 To m - 2
            For i = 0 To n - 2
                If i < k Then ndex = i Else ndex = i + 1
                temp2(i, j) = temp1(ndex, j)
            Next
        Next

        Return temp2
    End Function

    'Матрица алгебраических дополнений
    Public Function MatUni(Arr1(,) As Double) As Double(,)
        Dim i, j As Integer
        Dim n, m As Integer

                n = Arr1.GetLength(0)
                m = Arr1.GetLength(1)
                Dim Res(n - 1, m - 1) As Double

        For j = 0 To m - 1
            For i = 0 To n - 1
                ' (-1) ^ (i + j) is a Double power of +1 or −1, so signs alternate like a
                ' checkerboard with + at (0,0).
                Res(i, j) = (-1) ^ (i + j) * MatDet(MatMinor(Arr1, i, j))
            Next
        Next

                Return Res
    End Function

    'Обратная матрица
    Public Function MatrixRev(Arr1(,) As Double) As Double(,)
        ' The transposed cofactor matrix is the adjugate, and scaling it by 1/det gives the
        ' inverse. An n x n input therefore costs n² minor determinants plus one full determinant.
        Return MatN(MatTransp(MatUni(Arr1)), 1 / MatDet(Arr1))
    End Function

End Module
