Module StatCalc

    ''' <summary>
    ''' Минимальное значение массива
    ''' </summary>
    ''' <param name="Arr">массив значений</param>
    ''' <returns>наименьшее значение</returns>
    Function MinArr(ByVal Arr() As Double) As Double
        Dim Res As Double = Arr(0)
        For i = 1 To Arr.Length - 1
            If Arr(i) < Res Then Res = Arr(i)
        Next
        Return Res
    End Function

    ''' <summary>
    ''' Максимальное значение массива
    ''' </summary>
    ''' <param name="Arr">массив значений</param>
    ''' <returns>наибольшее значение</returns>
    Function MaxArr(ByVal Arr() As Double) As Double
        Dim Res As Double = Arr(0)
        For i = 1 To Arr.Length - 1
            If Arr(i) > Res Then Res = Arr(i)
        Next
        Return Res
    End Function

End Module
