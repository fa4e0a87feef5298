''' <summary>
''' Wraps a two-dimensional Double array and supplies dense-matrix arithmetic: element-wise sum,
''' scaling, product, transpose, determinant, minors, cofactors, inverse and a Gaussian solver. Most
''' routines take arrays directly and return new arrays, while MatTransp alone rewrites the wrapped
''' array. Determinants recurse through MatMinor down to the 3×3 diagonal rule or the 2×2 formula,
''' and MatUni and MatrixRev build on that chain. Gauss works on the caller's own arrays and stops
''' with a message box when it meets any zero coefficient.
''' </summary>
Public Class matrix
    Private Matr(,) As Double

    Public Sub New(ByVal M(,) As Double)
        ' The array reference is kept, not copied, so later changes by the caller show through
        ' Matr and the reverse.
        Matr = M
    End Sub

    Public Property SetM() As Double(,)
        Get
            Return Matr
        End Get
        Set(ByVal value As Double(,))
            Matr = value
        End Set
    End Property

    Public ReadOnly Property LenR() As Double
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property LenC() As Double
        Get
            Return 0
        End Get
    End Property

    Public Shared Operator +(ByVal M1 As matrix, ByVal M2 As matrix) As matrix
        ' Delegates to the array overload of MatSumm, so the result wraps a new array and neither
        ' operand changes.
        Return New matrix(MatSumm(M1.SetM, M2.SetM))
    End Operator

    ''' <summary>
    ''' Транспонирование матрицы
    ''' </summary>
    Public Sub MatTransp()
        ' Swaps the dimensions into a new array and points Matr at it, so an array shared through
        ' the constructor or SetM is left as it was. Example: a 2×3 matrix becomes 3×2 with B(2,1)
        ' = Matr(1,2).
        Dim L1 As Integer = Matr.GetLength(0), L2 As Integer = Matr.GetLength(1)
        Dim i As Integer, j As Integer
        Dim B(L2 - 1, L1 - 1) As Double

        For i = 0 To L2 - 1
            For j = 0 To L1 - 1
                B(i, j) = Matr(j, i)
            Next
        Next
        Matr = B
    End Sub
    ''' <summary>
    ''' Сложение двух матриц
    ''' </summary>
    Public Shared Function MatSumm(ByVal M1 As matrix, ByVal M2 As matrix) As matrix
        Dim Md1(,) As Double = M1.SetM
        Dim Md2(,) As Double = M2.SetM
        ' Sizes come from the first matrix only. A second matrix with fewer rows or columns makes
        ' the indexing throw, and any extra rows or columns are ignored.
        Dim L1 As Integer = Md1.GetLength(0), L2 As Integer = Md1.GetLength(1)
        Dim i As Integer, j As Integer
        Dim B(L1 - 1, L2 - 1) As Double

        For j = 0 To L2 - 1
            For i = 0 To L1 - 1
                B(i, j) = Md1(i, j) + Md2(i, j)
            Next
        Next
        Return New matrix(B)
    End Function
    ''' <summary>
    ''' Сложение матриц
    ''' </summary>
    Public Shared Function MatSumm(ByVal Arr1(,) As Double, ByVal Arr2(,) As Double) As Double(,)
        Dim L1 As Integer = Arr1.GetLength(0), L2 As Integer = Arr1.GetLength(1)
        Dim i As Integer, j As Integer
        Dim B(L1 - 1, L2 - 1) As Double

        For j = 0 To L2 - 1
            For i = 0 To L1 - 1
                B(i, j) = Arr1(i, j) + Arr2(i, j)
            Next
        Next
        Return B
    End Function

    ''' <summary>
    ''' Умножить матрицу на число
    ''' </summary>
    ''' <param name="Arr1">Матрица</param>
    ''' <param name="k">Число на которое умножаются все элементы</param>
    ''' <returns>Матрица</returns>
    Public Shared Function MatN(ByVal Arr1(,) As Double, ByVal k As Double) As Double(,)
        Dim L1 As Integer = Arr1.GetLength(0), L2 As Integer = Arr1.GetLength(1)
        Dim i As Integer, j As Integer
        Dim B(L1 - 1, L2 - 1) As Double

        For j = 0 To L2 - 1
            For i = 0 To L1 - 1
                B(i, j) = Arr1(i, j) * k
            Next
        Next
        Return B
    End Function
    ''' <summary>
    ''' Произведение двух матриц
    ''' </summary>
    Public Shared Function MatMult(ByVal Arr1(,) As Double, ByVal Arr2(,) As Double) As Double(,)
        Dim i As Integer, j As Integer, k As Integer
        Dim L1 As Integer = Arr1.GetLength(0)
        Dim LR As Integer = Arr2.GetLength(0), LC As Integer = Arr2.GetLength(1)

        ' A mismatch in the inner dimension raises an exception for the caller.
        If LR <> Arr1.GetLength(1) Then
            Throw New ArgumentException("Число столбцов левой матрицы не равно числу строк правой.")
        End If
        ' The result has the rows of Arr1 and the columns of Arr2. Example: 2×3 times 3×4 gives
        ' 2×4, each entry a sum of three products.
        Dim B(L1 - 1, LC - 1) As Double
        Dim C As Double

        For i = 0 To L1 - 1
            For j = 0 To LC - 1
                C = 0
                For k = 0 To LR - 1
                    C += Arr1(i, k) * Arr2(k, j)
                Next
                B(i, j) = C
            Next
        Next
        Return B
    End Function
    ''' <summary>
    ''' Вычисление определителя
    ''' </summary>
    Public Function MatDet(ByVal Arr1(,) As Double) As Double
        Dim LR As Integer = Arr1.GetLength(0), LC As Integer = Arr1.GetLength(1)
        Dim i As Integer, j As Integer
        Dim x As Double, p As Double, w As Double
        Dim l As Integer

        If LC <> LR Then 'Только если матрица квадратная
            Return 0
        ElseIf LR = 1 Then
            MatDet = Arr1(0, 0)
        ElseIf LR > 3 Then 'Разложение по первой строке для > 3х3
            MatDet = 0
            For i = 0 To LC - 1
                ' Cofactor expansion along row 0: each term drops row 0 and column i and recurses,
                ' so an n×n matrix needs on the order of n! products before reaching the 3×3 case.
                MatDet += ((-1) ^ i) * Arr1(0, i) * Me.MatDet(MatMinor(Arr1, 0, i))
            Next
        Else
            If Arr1.GetLength(0) > 2 Then 'Слагаемые для > 2х2 (алгоритм метода Саррюса)
                w = 0
                ' The column index wraps modulo 3, so i = 0, 1, 2 pick (0,0),(1,1),(2,2), then
                ' (0,1),(1,2),(2,0), then (0,2),(1,0),(2,1).
                For i = 0 To LC - 1 'Сумма произведений по прямым диоганалям
                    x = 1
                    For j = 0 To LR - 1
                        If j + i > LC - 1 Then
                            l = j + i - LC
                        Else
                            l = j + i
                        End If
                        x *= Arr1(j, l)
                    Next
                    w += x
                Next
                p = 0
                ' Anti-diagonals wrap the same way: i = 2 gives (0,2),(1,1),(2,0), i = 1 gives
                ' (0,1),(1,0),(2,2), and i = 0 gives (0,0),(1,2),(2,1).
                For i = LC - 1 To 0 Step -1 'Сумма произведений по обратным диоганалям
                    x = 1
                    For j = 0 To LR - 1
                        If i - j < 0 Then
                            l = i - j + LC
                        Else
                            l = i - j
                        End If
                        x *= Arr1(j, l)
                    Next
                    p += x
                Next
                MatDet = w - p 'Вычислить разность
            Else
                ' Example: {{1,2},{3,4}} gives 1·4 − 2·3 = −2.
                MatDet = Arr1(0, 0) * Arr1(1, 1) - Arr1(0, 1) * Arr1(1, 0)
            End If
        End If
    End Function

    ''' <summary>
    ''' Минор строки и столбца
    ''' </summary>
    ''' <param name="k">Строка которую необходимо убрать</param>
    ''' <param name="l">Столбец который необходимо убрать</param>
    ''' <returns>Матрицу после удаления строки и столбца</returns>
    Public Function MatMinor(ByVal Arr1(,) As Double, ByVal k As Integer, ByVal l As Integer) As Double(,)
        Dim L1 As Integer = Arr1.GetLength(0), L2 As Integer = Arr1.GetLength(1)
        Dim i As Integer, j As Integer, r As Integer
        ' Two passes: B1 drops column l, then B2 drops row k from B1. Example: for a 3×3 input, k
        ' = 0 and l = 1 keep columns 0 and 2 of rows 1 and 2.
        Dim B1(L1 - 1, L2 - 2) As Double
        Dim B2(L1 - 2, L2 - 2) As Double

        For j = 0 To L2 - 2
            For i = 0 To L1 - 1
                If j < l Then r = j Else r = j + 1
                B1(i, j) = Arr1(i, r)
            Next
        Next
        For j = 0 To L2 - 2
            For i = 0 To L1 - 2
                If i < k Then r = i Else r = i + 1
                B2(i, j) = B1(r, j)
            Next
        Next
        Return B2
    End Function
    ''' <summary>
    ''' Вычисление дополнительного минора
    ''' </summary>
    Public Function MatUni(ByVal Arr1(,) As Double) As Double(,)
        Dim L1 As Integer = Arr1.GetLength(0), L2 As Integer = Arr1.GetLength(1)
        Dim i As Integer, j As Integer
        Dim B(L1 - 1, L2 - 1) As Double

        ' B holds the cofactor matrix untransposed. For example, entry (0,1) is minus the
        ' determinant left after removing row 0 and column 1.
        For j = 0 To L2 - 1
            For i = 0 To L1 - 1
                B(i, j) = ((-1) ^ (i + j)) * Me.MatDet(MatMinor(Arr1, i, j)) '(-1)^(i+j)*DET
            Next
        Next
        Return B
    End Function

    ''' <summary>
    ''' Обратная матрица
    ''' </summary>
    Public Function MatrixRev(ByVal Arr1(,) As Double) As Double(,)
        ' The inverse is the transposed cofactor matrix over the determinant. A singular matrix
        ' makes 1/det infinite.
        Return MatN(MatrixCalc.MatTransp(MatUni(Arr1)), 1 / MatDet(Arr1))
    End Function

    ''' <summary>
    ''' Гауссова конструкция
    ''' </summary>
    Public Shared Function Gauss(ByVal a(,) As Double, ByVal b() As Double) As Double()
        Dim i As Integer, Sum As Double
        Dim j As Integer, l As Integer, k As Integer, p As Double, w As Double
        Dim N As Integer = a.GetLength(0), M As Integer = a.GetLength(1)
        ' These are the caller's arrays, not copies, so elimination rewrites a and b in place.
        Dim A_izm(,) As Double = a, B_izm() As Double = b

        For k = 0 To M - 1 'Приведение Аизм к треугольному виду
            For j = 0 To N - 1
                ' Every element is tested, not only the diagonal, so one zero anywhere shows the
                ' message and returns Nothing.
                If a(k, j) = 0 Then
                    MessageBox.Show("Не выполнены условния приведения матрицы.", "Внимание", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return Nothing
                End If
            Next
        Next
        ' Each row but the last is divided by its diagonal element and then subtracted from the
        ' rows below, leaving 1 on the diagonal of rows 0 to N−2. Rows are never exchanged, so a
        ' diagonal that becomes zero during elimination yields infinite or NaN values.
        For j = 0 To N - 2
            w = A_izm(j, j)
            For i = 0 To M - 1
                A_izm(j, i) /= w
            Next
            B_izm(j) /= w
            For k = j + 1 To N - 1
                p = A_izm(k, j)
                For l = 0 To M - 1
                    A_izm(k, l) -= (p * A_izm(j, l))
                Next
                B_izm(k) -= (p * B_izm(j))
            Next
        Next

        Dim Gxy(N - 1) As Double
        ' Only the last row still needs its diagonal divided out. The earlier rows already have
        ' diagonal 1, which is why Gxy(j) is simply B_izm(j) minus Sum.
        Gxy(N - 1) = B_izm(N - 1) / A_izm(N - 1, N - 1)
        For j = N - 2 To 0 Step -1
            Sum = 0
            For l = j + 1 To N - 1
                Sum += (A_izm(j, l) * Gxy(l))
            Next
            Gxy(j) = B_izm(j) - Sum
        Next
        Return Gxy
    End Function
End Class
