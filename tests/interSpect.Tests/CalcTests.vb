''' <summary>
''' The matrix, interpolation, spectrum and grid rules the program's steps rest on.
''' </summary>
Public Class CalcTests

    ''' <summary>
    ''' MatrixCalc and an instance of matrix must agree on the determinant and on the inverse, and
    ''' the inverse is compared without a tolerance.
    ''' </summary>
    <Fact>
    Public Sub DeterminantsAndInversesHoldForEverySize()
        ' det = 3 · 4 · (2 · 5 − 1 · 1) = 108.
        Dim a4(,) As Double = {{2, 0, 0, 1}, {0, 3, 0, 0}, {0, 0, 4, 0}, {1, 0, 0, 5}}
        Dim a2(,) As Double = {{1, 2}, {3, 4}}
        ' The determinant is 1 · 4 − 2 · 3 = −2, so the adjugate {{4, −2}, {−3, 1}} divided by −2
        ' gives these entries.
        Dim inv(,) As Double = {{-2, 1}, {1.5, -0.5}}
        Dim m As New matrix(a2)
        Assert.Equal(108.0, MatrixCalc.MatDet(a4), 9)
        Assert.Equal(108.0, m.MatDet(a4), 9)
        Assert.Equal(inv, MatrixCalc.MatrixRev(a2))
        Assert.Equal(inv, m.MatrixRev(a2))
        ' The inner sizes 2 and 4 differ, so the product must raise ArgumentException.
        Assert.Throws(Of ArgumentException)(Function() matrix.MatMult(a2, a4))
    End Sub

    <Fact>
    Public Sub InterpolationReachesTheLastSupportPoint()
        Dim x() As Double = {0, 1, 2, 3}, y() As Double = {0, 1, 4, 9}
        ' The points lie on y = x², so a quadratic gives 2.5² = 6.25, and the last x must return
        ' its own y.
        Dim q() As Double = approx.InterQuad(x, y, {2.5, 3})
        Assert.Equal(6.25, q(0), 9)
        Assert.Equal(9.0, q(1), 9)
        Assert.Equal({9.0}, approx.InterLineE(x, y, {3}))
    End Sub

    <Fact>
    Public Sub VerticalSurveySegmentKeepsTheStationsXY()
        ' Both stations carry 1 in the second array and 2 in the third, so the row for the query 5
        ' must keep them.
        Dim r(,) As Double = approx.inclino({0, 10}, {1, 1}, {2, 2}, {0, 10}, {5})
        Assert.Equal({1.0, 2, 5}, {r(0, 0), r(0, 1), r(0, 2)})
    End Sub

    <Fact>
    Public Sub AmplitudesAndPhasesGiveTheSignalBack()
        ' A negative mean and a positive top harmonic.
        Dim s() As Double = {-3, 1, -2, 4, -5, 2, -1, 0}
        Dim col = Function(sp(,) As Double, c As Integer) Enumerable.Range(0, sp.GetLength(0)).Select(Function(k) sp(k, c)).ToArray()
        For Each sp In {Spectr.fourier(s), Spectr.fourier(s, 4)}
            ' Columns 2 and 3 fed to IFT must return the samples exactly, with or without the
            ' second argument to fourier.
            Assert.Equal(s, Spectr.IFT(col(sp, 2), col(sp, 3)))
        Next
        Dim c8(,) As Double = Spectr.fourierC(s)
        Assert.Equal(s, Spectr.IFT_C(col(c8, 2), col(c8, 3)))
    End Sub

    <Fact>
    Public Sub GridWritersFillTheColumnsTheyAdd()
        Dim a(,) As Double = {{1, 2}, {3, 4}}
        Using g As New DataGridView With {.AllowUserToAddRows = False}, t As New DataGridView With {.AllowUserToAddRows = False}, n As New DataGridView With {.AllowUserToAddRows = False}
            DataProcess.DGVWrite(a, g, False, 0)
            Assert.Equal(4.0, g.Rows(1).Cells(1).Value)
            DataProcess.DGVWriteTranspon(a, t, False, 0)
            Assert.Equal(3.0, t.Rows(0).Cells(1).Value)
            ' Appended columns take the values; the old one keeps its own.
            n.Columns.Add("", "old")
            ' With True the two columns of a land after the existing one, at indexes 1 and 2, so
            ' a(1, 1) = 4 sits in column 2.
            DataProcess.DGVWrite(a, n, True)
            Assert.Null(n.Rows(0).Cells(0).Value)
            Assert.Equal(4.0, n.Rows(1).Cells(2).Value)
        End Using
    End Sub

End Class
