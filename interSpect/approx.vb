Module approx
    ''' <summary>
    ''' Интерполяционный полином Лагранжа
    ''' </summary>
    ''' <param name="Xi">массив аргумента</param>
    ''' <param name="Yi">массив функции или сигнала</param>
    ''' <param name="xn">значение аргумента в котором требуется вычислить значение функции</param>
    ''' <returns>Значение функции</returns>
    Function ALagrang(ByVal Xi() As Double, ByVal Yi() As Double, ByVal xn() As Double) As Double()
        ' Each Xi value must be distinct, since every weight divides by Xi(j) − Xi(k). Example: Xi
        ' = {0, 1, 2}, Yi = {0, 1, 4}, xn = 1.5 gives weights −0.125, 0.75 and 0.375, so the
        ' result is 2.25.
        Dim i As Integer, j As Integer
        Dim yl(xn.GetLength(0) - 1) As Double 'Массив значений для оценки
        Dim Ai As Double 'Вес

        For i = 0 To xn.GetLength(0) - 1
            yl(i) = 0
            For j = 0 To Xi.GetLength(0) - 1
                Ai = 1
                For k = 0 To Xi.GetLength(0) - 1
                    If Not j = k Then Ai *= (xn(i) - Xi(k)) / (Xi(j) - Xi(k))
                Next
                yl(i) += Ai * Yi(j)
            Next
        Next
        Return yl
    End Function
    ''' <summary>
    ''' Интерполяция линейная
    ''' </summary>
    ''' <param name="Xi">Входной массив аргументов</param>
    ''' <param name="Yi">Входной массив функции</param>
    ''' <param name="xn">Входной массив точек аргумента в которых требуется вычислить оценку</param>
    ''' <returns>Массив функций в точке xn()</returns>
    Function InterLine(ByVal Xi() As Double, ByVal Yi() As Double, ByVal xn() As Double) As Double()
        Dim i As Integer, j As Integer
        Dim a As Double, b As Double
        Dim yl(xn.GetLength(0) - 1) As Double

        For i = 0 To xn.GetLength(0) - 1
            ' Xi must be ascending. Intervals are half-open but for the last, which holds the last
            ' Xi, so an xn below Xi(0) or above the last Xi matches none and stays 0. Example: Xi =
            ' {0, 2}, Yi = {1, 5}, xn = 1 gives a = 2 and b = 1, so the result is 3.
            For j = 0 To Xi.GetLength(0) - 2
                If xn(i) >= Xi(j) And (xn(i) < Xi(j + 1) Or (j = Xi.GetLength(0) - 2 And xn(i) = Xi(j + 1))) Then
                    a = (Yi(j + 1) - Yi(j)) / (Xi(j + 1) - Xi(j))
                    b = Yi(j) - a * Xi(j)
                    yl(i) = a * xn(i) + b
                    Exit For
                End If
            Next
        Next
        Return yl
    End Function
    ''' <summary>
    ''' Интерполяция линейная с экстраполяцией
    ''' </summary>
    ''' <param name="Xi">Входной массив аргументов</param>
    ''' <param name="Yi">Входной массив функции</param>
    ''' <param name="xn">Входной массив точек аргумента в которых требуется вычислить оценку</param>
    ''' <returns>Массив функций в точке xn()</returns>
    Function InterLineE(ByVal Xi() As Double, ByVal Yi() As Double, ByVal xn() As Double) As Double()
        Dim i As Integer, j As Integer
        Dim a As Double, b As Double
        Dim yl(xn.GetLength(0) - 1) As Double

        For i = 0 To xn.GetLength(0) - 1
            ' At least two points are needed. a and b are not reset for each point; the last
            ' branch that matches sets them.
            For j = 0 To Xi.GetLength(0) - 2
                ' Left of Xi(0) the first segment is extended. For an xn inside the range this
                ' test stays false up to the matching interval.
                If xn(i) < Xi(j) Then
                    a = (Yi(0) - Yi(1)) / (Xi(0) - Xi(1))
                    b = Yi(0) - a * Xi(0)
                End If
                ' From the last Xi on the last segment is extended.
                If xn(i) >= Xi(Xi.GetLength(0) - 1) Then
                    a = (Yi(Xi.GetLength(0) - 1) - Yi(Xi.GetLength(0) - 2)) / (Xi(Xi.GetLength(0) - 1) - Xi(Xi.GetLength(0) - 2))
                    b = Yi(Xi.GetLength(0) - 2) - a * Xi(Xi.GetLength(0) - 2)
                End If
                If xn(i) >= Xi(j) And xn(i) < Xi(j + 1) Then
                    a = (Yi(j + 1) - Yi(j)) / (Xi(j + 1) - Xi(j))
                    b = Yi(j) - a * Xi(j)
                    Exit For
                End If
            Next
            yl(i) = a * xn(i) + b
        Next
        Return yl
    End Function
    ''' <summary>
    ''' Интерполяция квадратичная на основе опорных точек
    ''' </summary>
    ''' <param name="Xi">Входной массив аргументов</param>
    ''' <param name="Yi">Входной массив функции</param>
    ''' <param name="xn">Входной массив точек аргумента в которых требуется вычислить оценку</param>
    ''' <returns>Массив функции в точке xn()</returns>
    Function InterQuad(ByVal Xi() As Double, ByVal Yi() As Double, ByVal xn() As Double) As Double()
        Dim i As Integer, j As Integer, k As Integer
        Dim yl(xn.GetLength(0) - 1) As Double
        Dim A(2, 2) As Double, B(2, 2) As Double, Kxy() As Double
        Dim a0 As Double, a11 As Double

        ReDim Kxy(2)
        For j = 0 To xn.GetLength(0) - 1
            ' The coefficients come from the parabola through Xi(i), Xi(i+1) and Xi(i+2), and i
            ' only goes up to Length − 3, so the last parabola also serves the last interval up to
            ' and including the last Xi. A point outside Xi keeps the previous Kxy, which is zero
            ' for the first point.
            For i = 0 To Xi.GetLength(0) - 3
                Dim yxp(2) As Double
                If xn(j) >= Xi(i) And (xn(j) < Xi(i + 1) Or (i = Xi.GetLength(0) - 3 And xn(j) <= Xi(i + 2))) Then
                    For k = 0 To 2
                        A(k, 0) = Xi(i + k) ^ 2
                        A(k, 1) = Xi(i + k)
                        A(k, 2) = 1
                        yxp(k) = Yi(i + k) 'Матрица минора столбца
                    Next
                    ' Cramer's rule: Kxy(k) is det(A with column k replaced by the Y values)
                    ' divided by det(A). a0 is zero when two of the three Xi coincide.
                    a0 = MatrixCalc.MatDet(A)
                    For k = 0 To 2
                        For l = 0 To 2
                            B(l, 0) = A(l, 0)
                            B(l, 1) = A(l, 1)
                            B(l, 2) = A(l, 2)
                        Next
                        For l = 0 To 2
                            B(l, k) = yxp(l)
                        Next
                        a11 = MatrixCalc.MatDet(B)
                        Kxy(k) = a11 / a0
                    Next
                    Exit For
                End If
            Next
            yl(j) = Kxy(0) * (xn(j) ^ 2) + Kxy(1) * xn(j) + Kxy(2)
        Next
        Return yl
    End Function

    Sub test()
    End Sub

    ''' <summary>
    ''' Аппроксимация линейная МНК y=a0+a1*x
    ''' </summary>
    ''' <param name="Xi">Массив аргумента x</param>
    ''' <param name="Yi">Массив исходного сигнала</param>
    ''' <param name="Note">Строка информации о коэффициентах линейной аппроксимации</param>
    ''' <returns>Массив оценки по МНК</returns>
    Function OLSLine(ByVal Xi() As Double, ByVal Yi() As Double, Optional ByRef Note As String = "") As Double()
        ' Normal equations of y = a0 + a1*x with n = m + 1 points. Example: Xi = {0, 1, 2}, Yi =
        ' {1, 3, 5} give S1 = 9, S2 = 3, S3 = 13, s4 = 5, D = 6, a0 = 1 and a1 = 2.
        Dim ml(Xi.Length - 1) As Double
        Dim i As Integer, m As Integer = Xi.Length - 1
        Dim ek As Double = 0, D As Double
        Dim a0 As Double, a1 As Double
        Dim S1 As Double = 0, S2 As Double = 0, S3 As Double = 0, s4 As Double = 0, b As Double

        For i = 0 To m
            S1 += Yi(i)
            S2 += Xi(i)
            S3 += Xi(i) * Yi(i)
            s4 += Xi(i) ^ 2
        Next
        ' D is zero when all Xi are equal, which includes a single point.
        D = s4 * (m + 1) - S2 ^ 2
        a0 = (S1 * s4 - S2 * S3) / D
        a1 = ((m + 1) * S3 - S2 * S1) / D
        ' Note is overwritten here, so any value passed in is discarded. Numbers use the current
        ' culture's format, and fields are separated by ";".
        Note = "y = a0+a1*x = " & a0 & "+" & a1 & "*x"
        For i = 0 To m
            ek += (a0 + a1 * Xi(i) - Yi(i)) ^ 2
        Next
        Note += ";Сумма квадратов отклонений = " & ek
        ' Square root of the squared deviations divided by m = n − 1; a single point gives 0/0.
        b = Math.Sqrt(ek / m)
        Note += ";Дисперсия = " & b
        ' Reports the slope with its sign reversed.
        Note += ";H=" & (-a1)
        For i = 0 To m
            ml(i) = a0 + a1 * Xi(i)
        Next
        Return ml
    End Function
    ''' <summary>
    ''' Аппроксимация полиномиальная МНК Y=a0+a1*X+a2*X^2+a3*X^3+...+
    ''' </summary>
    ''' <param name="Xi">Массив аргумента X</param>
    ''' <param name="Yi">Массив исходного сигнала</param>
    ''' <param name="PowerPolynom">Степень полинома</param>
    ''' <param name="S">Сумма квадратов отклонений</param>
    ''' <param name="D">Дисперсия</param>
    ''' <returns>Массив оценки по МНК</returns>
    Function OLSPoly(ByVal Xi() As Double, ByVal Yi() As Double, ByVal PowerPolynom As Integer, Optional ByRef S As Double = 0, Optional ByRef D As Double = 0) As Double()
        Dim i As Integer = 0, j As Integer = 0, m As Integer = Xi.Length - 1
        Dim C(2 * PowerPolynom) As Double
        Dim yi2(PowerPolynom) As Double, a() As Double, A2(,) As Double
        Dim y As Double

        ' C(i) holds the sums of Xi^i for i up to 2*PowerPolynom. Xi^0 counts as 1 even at x = 0,
        ' so C(0) = n.
        For i = 0 To 2 * PowerPolynom
            For j = 0 To m
                C(i) += Xi(j) ^ i
            Next
        Next
        For i = 0 To PowerPolynom
            For j = 0 To m
                yi2(i) += (Xi(j) ^ i) * Yi(j)
            Next
        Next
        ' A2(i, j) = C(i + j) is the matrix of the normal equations, and yi2 is their right-hand
        ' side.
        ReDim A2(PowerPolynom, PowerPolynom)
        For j = 0 To PowerPolynom
            For i = 0 To PowerPolynom
                A2(i, j) = C(i + j)
            Next
        Next
        ' Gauss overwrites A2 and yi2. It returns Nothing when any entry of A2 is zero, for
        ' example an odd power sum over x values symmetric about 0; a(j) below then throws.
        a = matrix.Gauss(A2, yi2)
        S = 0
        For i = 0 To m
            y = 0
            For j = 0 To PowerPolynom
                y += a(j) * (Xi(i) ^ j)
            Next
            S += (y - Yi(i)) ^ 2
        Next
        ' Needs at least two points; this is the same root over m as in OLSLine.
        D = Math.Sqrt(S / m)
        Dim Yl(m) As Double
        For i = 0 To m
            For j = 0 To PowerPolynom
                Yl(i) += a(j) * (Xi(i) ^ j)
            Next
        Next
        Return Yl
    End Function
    ''' <summary>
    ''' Вычисление положения осевой линии скважины
    ''' </summary>
    Function inclino(ByVal h() As Double, ByVal x() As Double, ByVal y() As Double, ByVal z() As Double, ByVal hp() As Double) As Double(,)
        ' h holds ascending depths, and x, y, z hold the positions at those depths. Each hp is
        ' placed on the straight segment between the enclosing survey points, and each result row
        ' holds X, Y, Z.
        Dim i As Integer, j As Integer
        Dim ness As Integer
        Dim DH As Double
        Dim Lin As Double, DL As Double
        Dim dx As Double, dy As Double, dz As Double
        Dim sdx As Double, sdy As Double, sdz As Double
        Dim rx As Double, ry As Double
        Dim SR(hp.Length - 1, 2) As Double
        Dim X0 As Double, Y0 As Double, Z0 As Double

        Lin = 0
        For i = 0 To hp.Length - 1
            For j = 0 To h.Length - 2
                ' The last matching interval wins. An hp outside h keeps ness and Lin from the
                ' previous point, which are 0 for the first point.
                If hp(i) >= h(j) And hp(i) < h(j + 1) Then
                    Lin = h(j)
                    ness = j
                End If
            Next
            DH = h(ness + 1) - Lin
            dx = x(ness + 1) - x(ness)
            dy = y(ness + 1) - y(ness)
            dz = z(ness + 1) - z(ness)
            ' sdx is the horizontal length of the segment. A purely vertical segment makes it 0,
            ' and the point keeps the X and Y of its upper station.
            sdx = Math.Sqrt(dx ^ 2 + dy ^ 2)

            DL = hp(i) - Lin
            ' sdz is the horizontal share and sdy the z share covered after DL along the segment.
            ' Example: h = {0, 10}, x = {0, 6}, y = {0, 8}, z = {0, 5}, hp = 5 give sdz = 5, sdy =
            ' 2.5, rx = 3 and ry = 4, so the point is (3, 4, 2.5).
            sdz = sdx / DH * DL
            sdy = dz / DH * DL
            If sdx = 0 Then
                rx = 0 : ry = 0
            Else
                rx = dx / sdx * sdz
                ry = dy / sdx * sdz
            End If
            X0 = x(ness) + rx
            Y0 = y(ness) + ry
            Z0 = z(ness) + sdy

            SR(i, 0) = X0
            SR(i, 1) = Y0
            SR(i, 2) = Z0
        Next
        Return SR
    End Function
End Module
