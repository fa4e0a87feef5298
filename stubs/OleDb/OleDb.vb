' Stand-in for the Jet 4.0 and ACE 12.0 OLE DB providers, which are Windows DLLs and cannot be had
' off Windows. It holds only the members interSpect calls and does their work from the connection
' string and SQL the program builds: Access .mdb through mdbtools (mdb-tables, mdb-export), Excel
' .xls and .xlsx through ExcelDataReader, dBASE .dbf read here. interSpect.vbproj compiles it in
' only where it is not built on Windows; there the real providers serve the same calls.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' A connection: Data Source, Provider and Extended Properties of the connection string.
    ''' </summary>
    Public Class OleDbConnection
        Implements IDisposable

        Public Property ConnectionString As String = ""

        Public Sub Open()
            If Not File.Exists(Source) AndAlso Not Directory.Exists(Source) Then Throw New FileNotFoundException("Не удается найти файл '" & Source & "'.", Source)
        End Sub

        Public Sub Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Private Function Part(ByVal Key As String) As String
            For Each p As String In ConnectionString.Split(";"c)
                Dim i As Integer = p.IndexOf("="c)
                If i > 0 AndAlso String.Equals(p.Substring(0, i).Trim(), Key, StringComparison.OrdinalIgnoreCase) Then Return p.Substring(i + 1).Trim()
            Next
            Return ""
        End Function

        Friend ReadOnly Property Source As String
            Get
                Return Part("Data Source")
            End Get
        End Property

        Friend ReadOnly Property IsExcel As Boolean
            Get
                Return Part("Extended Properties").StartsWith("Excel", StringComparison.OrdinalIgnoreCase)
            End Get
        End Property

        Friend ReadOnly Property IsDBase As Boolean
            Get
                Return Part("Extended Properties").StartsWith("dBASE", StringComparison.OrdinalIgnoreCase)
            End Get
        End Property

        ''' <summary>
        ''' The user tables, one row each with the name in column 2 (TABLE_NAME), as Jet gives them:
        ''' Excel sheets as "Sheet$", Access tables as mdb-tables lists them.
        ''' </summary>
        Public Function GetOleDbSchemaTable(ByVal Schema As Guid, ByVal Restrictions As Object()) As DataTable
            Dim dt As New DataTable("Tables")
            For Each c In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                dt.Columns.Add(c, GetType(String))
            Next
            Dim names As New List(Of String)
            If IsExcel Then
                Using reader = OpenExcel()
                    Do
                        names.Add(reader.Name & "$")
                    Loop While reader.NextResult()
                End Using
            ElseIf Not IsDBase Then
                For Each l In Tools.Run("mdb-tables", "-1", Source).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                    names.Add(l.TrimEnd(vbCr))
                Next
            End If
            For Each n In names
                dt.Rows.Add(DBNull.Value, DBNull.Value, n, "TABLE")
            Next
            Return dt
        End Function

        Friend Function OpenExcel() As ExcelDataReader.IExcelDataReader
            Return ExcelDataReader.ExcelReaderFactory.CreateReader(New FileStream(Source, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
        End Function

        ''' <summary>
        ''' The whole table: cells as text or values, the first row giving the column names.
        ''' </summary>
        Friend Function ReadTable(ByVal Table As String) As List(Of Object())
            Dim rows As New List(Of Object())
            If IsExcel Then
                Using reader = OpenExcel()
                    Do
                        If String.Equals(reader.Name & "$", Table, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(reader.Name, Table, StringComparison.OrdinalIgnoreCase) Then
                            While reader.Read()
                                Dim r(reader.FieldCount - 1) As Object
                                For i = 0 To r.Length - 1
                                    r(i) = reader.GetValue(i)
                                Next
                                rows.Add(r)
                            End While
                            Return rows
                        End If
                    Loop While reader.NextResult()
                End Using
            ElseIf IsDBase Then
                Dim path As String = IO.Path.Combine(Source, Table)
                If IO.Path.GetExtension(path) = "" Then path &= ".dbf"
                If File.Exists(path) Then Return DBaseFile.Read(path)
            Else
                Dim csv As String = Tools.Run("mdb-export", "-D", "%Y-%m-%d %H:%M:%S", Source, Table)
                Using p As New FileIO.TextFieldParser(New StringReader(csv))
                    p.SetDelimiters(",")
                    p.HasFieldsEnclosedInQuotes = True
                    While Not p.EndOfData
                        rows.Add(p.ReadFields())
                    End While
                End Using
                Return rows
            End If
            Throw New InvalidOperationException("Ядро базы данных не может найти объект '" & Table & "'.")
        End Function
    End Class

    ''' <summary>
    ''' Runs the two queries the program sends, "select * from [T]" and "select COL from T", and fills
    ''' a DataSet with the result: numeric columns as Double, empty cells as DBNull.
    ''' </summary>
    Public Class OleDbDataAdapter
        Implements IDisposable

        Private ReadOnly Sql As String
        Private ReadOnly Connection As New OleDbConnection

        Public Sub New(ByVal SelectCommandText As String, ByVal SelectConnectionString As String)
            Sql = SelectCommandText
            Connection.ConnectionString = SelectConnectionString
        End Sub

        Public Function Fill(ByVal DataSet As DataSet, ByVal SrcTable As String) As Integer
            Dim m As Match = Regex.Match(Sql, "^\s*select\s+(\*|\[[^\]]+\]|[^\s,\[\]]+)\s+from\s+(\[[^\]]+\]|[^\s\[\]]+)\s*;?\s*$", RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New InvalidOperationException("Синтаксическая ошибка в запросе: " & Sql)
            Dim col As String = m.Groups(1).Value.Trim("["c, "]"c)
            Connection.Open()
            Dim rows As List(Of Object()) = Connection.ReadTable(m.Groups(2).Value.Trim("["c, "]"c))
            Dim dt As DataTable = Tools.ToDataTable(SrcTable, rows)
            If col <> "*" Then
                If Not dt.Columns.Contains(col) Then Throw New InvalidOperationException("Для одного или более требуемых параметров не задано значение: " & col)
                For i = dt.Columns.Count - 1 To 0 Step -1
                    If Not String.Equals(dt.Columns(i).ColumnName, col, StringComparison.OrdinalIgnoreCase) Then dt.Columns.RemoveAt(i)
                Next
            End If
            DataSet.Tables.Add(dt)
            Return dt.Rows.Count
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Friend Module Tools

        ''' <summary>
        ''' Runs an mdbtools command and returns what it prints; a failure throws with its message.
        ''' </summary>
        Function Run(ByVal Command As String, ParamArray Args() As String) As String
            Dim psi As New ProcessStartInfo(Command, String.Join(" ", Array.ConvertAll(Args, Function(a) """" & a.Replace("""", "\""") & """")))
            psi.UseShellExecute = False
            psi.RedirectStandardOutput = True
            psi.RedirectStandardError = True
            psi.StandardOutputEncoding = Encoding.UTF8
            Using p As Process = Process.Start(psi)
                Dim errTask = p.StandardError.ReadToEndAsync()
                Dim out As String = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                If p.ExitCode <> 0 Then Throw New InvalidOperationException(errTask.Result.Trim())
                Return out
            End Using
        End Function

        ''' <summary>
        ''' The first row names the columns (an empty name becomes F1, F2 …, as with Jet). A column
        ''' whose filled cells are all numbers is Double, one of dates DateTime, one of logicals
        ''' Boolean, any other String; empty cells are DBNull.
        ''' </summary>
        Function ToDataTable(ByVal Name As String, ByVal Rows As List(Of Object())) As DataTable
            Dim dt As New DataTable(Name)
            If Rows.Count = 0 Then Return dt
            Dim width As Integer = 0
            For Each r In Rows
                width = Math.Max(width, r.Length)
            Next
            For c = 0 To width - 1
                Dim values As New List(Of Object)
                For i = 1 To Rows.Count - 1
                    Dim v As Object = If(c < Rows(i).Length, Rows(i)(c), Nothing)
                    If TypeOf v Is String AndAlso CStr(v) = "" Then v = Nothing
                    values.Add(If(v, DBNull.Value))
                Next
                Dim type As Type = ColumnType(values)
                Dim head As Object = If(c < Rows(0).Length, Rows(0)(c), Nothing)
                Dim colName As String = If(head Is Nothing OrElse IsDBNull(head) OrElse CStr(head) = "", "F" & (c + 1), CStr(head))
                dt.Columns.Add(colName, type)
                For i = 0 To values.Count - 1
                    If IsDBNull(values(i)) Then Continue For
                    If type Is GetType(Double) AndAlso TypeOf values(i) Is String Then
                        values(i) = Double.Parse(CStr(values(i)), Globalization.CultureInfo.InvariantCulture)
                    ElseIf type Is GetType(String) Then
                        values(i) = Convert.ToString(values(i))
                    End If
                Next
                For i = 0 To values.Count - 1
                    If dt.Rows.Count <= i Then dt.Rows.Add(dt.NewRow())
                    dt.Rows(i)(c) = values(i)
                Next
            Next
            Return dt
        End Function

        Private Function ColumnType(ByVal Values As List(Of Object)) As Type
            Dim found As Type = Nothing
            For Each v In Values
                If IsDBNull(v) Then Continue For
                Dim t As Type
                Dim d As Double
                If TypeOf v Is Double OrElse TypeOf v Is Integer OrElse TypeOf v Is Decimal Then
                    t = GetType(Double)
                ElseIf TypeOf v Is String AndAlso Double.TryParse(CStr(v), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) Then
                    t = GetType(Double)
                ElseIf TypeOf v Is DateTime OrElse TypeOf v Is Boolean Then
                    t = v.GetType()
                Else
                    Return GetType(String)
                End If
                If found IsNot Nothing AndAlso found IsNot t Then Return GetType(String)
                found = t
            Next
            Return If(found, GetType(String))
        End Function
    End Module

    ''' <summary>
    ''' A dBASE III/IV table: header, field descriptors and records; deleted records are skipped.
    ''' Numbers come as Double, characters as String, dates and logicals as such. Returns the
    ''' field names as row 0.
    ''' </summary>
    Friend Module DBaseFile
        Function Read(ByVal Path As String) As List(Of Object())
            Dim b() As Byte = File.ReadAllBytes(Path)
            Dim count As Integer = BitConverter.ToInt32(b, 4)
            Dim headLen As Integer = BitConverter.ToInt16(b, 8)
            Dim recLen As Integer = BitConverter.ToInt16(b, 10)
            ' Language driver 0x65 is code page 866 and 0xC9 code page 1251.
            Dim enc As Encoding = If(b(29) = &H65, Encoding.GetEncoding(866), If(b(29) = &HC9, Encoding.GetEncoding(1251), Encoding.Default))
            Dim names As New List(Of Object), types As New List(Of Char), lens As New List(Of Integer)
            Dim pos As Integer = 32
            While b(pos) <> &HD
                names.Add(Encoding.ASCII.GetString(b, pos, 11).TrimEnd(ChrW(0)))
                types.Add(ChrW(b(pos + 11)))
                lens.Add(b(pos + 16))
                pos += 32
            End While
            Dim rows As New List(Of Object()) From {names.ToArray()}
            For r = 0 To count - 1
                Dim start As Integer = headLen + r * recLen
                If start + recLen > b.Length OrElse b(start) = &H1A Then Exit For
                If b(start) = AscW("*"c) Then Continue For
                Dim row(names.Count - 1) As Object
                Dim p As Integer = start + 1
                For f = 0 To names.Count - 1
                    Dim s As String = enc.GetString(b, p, lens(f)).Trim()
                    p += lens(f)
                    Select Case Char.ToUpper(types(f))
                        Case "N"c, "F"c
                            row(f) = If(s = "", DBNull.Value, CObj(Double.Parse(s, Globalization.CultureInfo.InvariantCulture)))
                        Case "D"c
                            row(f) = If(s = "", DBNull.Value, CObj(DateTime.ParseExact(s, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)))
                        Case "L"c
                            row(f) = If("TtYy".Contains(s) AndAlso s <> "", CObj(True), If("FfNn".Contains(s) AndAlso s <> "", CObj(False), DBNull.Value))
                        Case Else
                            row(f) = s
                    End Select
                Next
                rows.Add(row)
            Next
            Return rows
        End Function
    End Module

End Namespace
