''' <summary>
''' Заполнение DataGridView результатом SQL-запроса к источнику OleDb
''' </summary>
Public Class DataForGrid

    ''' <summary>
    ''' Строка подключения
    ''' </summary>
    Public Property ConString As String

    ''' <summary>
    ''' SQL-запрос
    ''' </summary>
    Public Property SQL As String

    ''' <summary>
    ''' Заполняет Grid результатом SQL по ConString, заменив в ConString каждое a на b
    ''' </summary>
    ''' <returns>True - подключение успешно, False - ошибка подключения</returns>
    Public Function GetConection(ByVal Grid As DataGridView, ByVal a As String, ByVal b As String) As Boolean
        Return DataProcess.GetConection(Grid, SQL, ConString.Replace(a, b))
    End Function

End Class
