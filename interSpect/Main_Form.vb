Imports System.Data.OleDb                                   ' подключаем пространство имен работы с оледб

Public Class Main_Form

#Region "Объявление переменных"

    Private NFile As String                                 ' переменная хранения пути и названия открытого файла
    Private x(), f(), spA() As Double                       ' объявление переменной под массив данных Х, F, Спектр
    Private xi(), fi() As Double                            ' объявления массива интерполирования
    Private PointCount As Integer
    Private XStart, XStep As Double
    ''' <summary>
    ''' Ngarm, Tspect, Fspect, Wspect and spA are parallel: index k holds harmonic k + 1 in all of
    ''' them.
    ''' </summary>
    Private Ngarm() As Double                               ' объявляем массив под натуральние гармоники
    Private Tspect() As Double                              ' объявляем массив под подсчета Прерода
    Private Fspect() As Double                              ' объявляем массив под подсчета Частоты
    Private Wspect() As Double                              ' объявляем массив под подсчета Омега
    ''' <summary>
    ''' Jagged arrays of plot series: index 0 is the primary series, index 1 a second one (the
    ''' interpolated field, or the fitted line for depth).
    ''' </summary>
    Private ResFX()(), ResFY()(), ResHX()(), ResHY()() As Double '  для построения графиков четыре меросха по 100 точек
    ''' <summary>
    ''' The settings folder and the help files are resolved relative to the executable's folder.
    ''' </summary>
    Private apppath As String = Application.StartupPath
    Private CGr1 As GraphClass.diagram.GraphLineArr2        ' Объявляем класс GraphClass.diagram.GraphLineArr2 
    Private CGr2 As GraphClass.diagram.GraphLine            ' Объявляем класс GraphClass.diagram.GraphLine 
    Private CGr3 As GraphClass.diagram.GraphLineArr2
    ''' <summary>
    ''' Entries 0, 1 and 2 mark field, spectrum and depth as computed.
    ''' </summary>
    Private CalcStatus() As Boolean = {False, False, False} ' Описываем массив статуса расчета

#End Region

#Region "Окно"

    ' Описываем начальную настройку формы
    Public Sub New()
        InitializeComponent()

        Me.BackColor = SystemColors.Control
        PicBox1.BackColor = SystemColors.Info
        PicBox2.BackColor = SystemColors.Info
        PicBox3.BackColor = SystemColors.Info
        ' Only the major and minor parts of the product version are shown: a.b.c.d becomes a.b.
        Me.Text = "interSpect " & Application.ProductVersion.Split("."c)(0) & "." & Application.ProductVersion.Split("."c)(1)

        ' These values are overwritten in Load from the settings file; setting the count and step
        ' text here already fires the length handler.
        tbPointCount.Text = "10"
        tbXStep.Text = "1"
        tbLen.Enabled = False
        tbLen.BackColor = SystemColors.Info
        tbXStart.Text = "0"

        tbCmd.BackColor = SystemColors.Info
        tbCmd.ReadOnly = True
        tbCmd.Multiline = True
        tbCmd.ForeColor = Color.DarkRed
        tbCmd.Text = "Введите данные по профилю."

        DGV_in.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        DGV_Spect.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        DGV_h.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

        StartAccess()

        ' Menu items reuse the button handlers, so those handlers see the menu item as sender.
        AddHandler mnFileSave.Click, AddressOf btSave_Click
        AddHandler mnCalcField.Click, AddressOf btField_Click
        AddHandler mnCalcSpect.Click, AddressOf btCalcSpect_Click
        AddHandler mnCalcH.Click, AddressOf btCalcH_Click
    End Sub

    ' Описываем действия при загрузке приложения
    Private Sub Main_Form_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' This default is replaced a few lines down by entry 0 of the settings file.
        rbtXType2.Checked = True                            ' Делаем активным 2-й пункт вызбора - количество точек

        ' Проверка и настройка параметров вобора
        If Not IO.Directory.Exists(apppath & "\settings") Then IO.Directory.CreateDirectory(apppath & "\settings")
        ' Заполняем настроечный файл стандартными значениями
        If Not IO.File.Exists(apppath & "\settings\sett") Then IO.File.WriteAllText(apppath & "\settings\sett", "0" & vbCrLf & "1" & vbCrLf & "100" & vbCrLf & "1" & vbCrLf & "0" & vbCrLf & "0" & vbCrLf & "0" & vbCrLf & "1" & vbCrLf & "5")
        ' Считываем параметры
        Dim as1 As String() = IO.File.ReadAllLines(apppath & "\settings\sett")


        ' Задаем отметки радиокнопок
        Dim arX() As RadioButton = {rbtXType1, rbtXType2} ' Описываем массив из объектов
        ' The settings file holds one value per line. Entries 0, 1 and 6 are radio-button indexes
        ' and must be 0 or 1, entries 2 to 4 fill point count, step and start, entries 7 and 8 the
        ' two harmonic boxes. The defaults written above follow this layout; any other index value
        ' throws, and this handler has no Catch.
        arX(CInt(as1(0))).Checked = True                    ' Задаем состояние отмены

        Dim arI() As RadioButton = {rbtInterFalse, rbtInterTrue} ' Описываем массив из объектов
        arI(CInt(as1(1))).Checked = True                    ' Задаем состояние отмены

        tbPointCount.Text = as1(2)                          ' Задаем количество точек
        tbXStep.Text = as1(3)                               ' Задаем шаг по X
        tbXStart.Text = as1(4)                              ' Задаем начальное значение X

        Dim arH() As RadioButton = {rbtHType1, rbtHType2}   ' Описываем массив из объектов
        arH(CInt(as1(6))).Checked = True                    ' Задаем состояние отмены

        tbHarm1.Text = as1(7)
        tbHarm2.Text = as1(8)

    End Sub

#End Region

#Region "Открытие файла в зависимости от расширения"

    ' Описываем действия при нажатии на btonOpenFile, которая открывает диалоговое окно выбора файла
    Private Sub btOpenFile_Click(sender As System.Object, e As System.EventArgs) Handles btOpenFile.Click
        ' One Catch covers every format, so all failures show the same message, except the dBASE
        ' branch, whose load reports its own error.
        Try
            cbTable.Items.Clear()                                                   ' Очищаем список таблиц
            Dim openf As New OpenFileDialog                                         ' Объявляем переменную типа OpenFileDialog
            openf.Filter = "Все распознаваемые|*.xls; *.xlsx; *.mdb; *.dbf; *.txt; *.csv|MS Excel (*.xls)|*.xls|MS Excel (*.xlsx)|*.xlsx|Access (*.mdb)|*.mdb|dBase IV (*.dbf)|*.dbf|Текстовый (*.txt; *.csv)|*.txt; *.csv|All files (*.*)|*.*" ' Задаем фильтры для окна
            openf.FilterIndex = 0                                                   ' Задаем фильтр по умолчанию
            If openf.ShowDialog = Windows.Forms.DialogResult.OK Then                ' Если пользователь нажал ОК
                NFile = openf.FileName                                              ' Узнаем полный путь открытого файла
                ' Выбираем файл открытия
                If System.IO.Path.GetExtension(openf.SafeFileName) = ".mdb" Then    ' Если файл имеет расширение mdb
                    ' Jet 4.0 serves .mdb and .xls; .xlsx needs the ACE 12.0 provider below. The
                    ' Jet provider exists only for 32-bit processes.
                    Dim conSource As String = "Provider=Microsoft.jet.oledb.4.0;" & _
                    "Data Source=" & NFile                                          ' Описываем источник подключения
                    Using cn As OleDbConnection = New OleDbConnection()             ' Создаем подключение
                        cn.ConnectionString = conSource                             ' Задаем строку подключения
                        cn.Open()                                                   ' Открываем базу
                        ' Restrictions are catalog, schema, table name and table type; "TABLE" keeps
                        ' user tables, and column 2 of each schema row is the table name.
                        Dim dbTables As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, _
                                                        New Object() {Nothing, Nothing, Nothing, "TABLE"}) ' Определяем таблицы в базе

                        For ii = 0 To dbTables.Rows.Count - 1                       ' В цикле проходим по всем таблицам
                            cbTable.Items.Add(dbTables.Rows(ii).Item(2))            ' Заполняем комбо таблиц значениями
                        Next
                        ' A source without tables makes this throw, and the outer Catch shows the
                        ' file-open error.
                        cbTable.SelectedIndex = 0                                   ' Делаем выбранной первую таблицу
                        dbTables.Dispose()                                          ' Освобождаем наборы таблиц
                        cn.Close()                                                  ' Закрываем базу
                    End Using
                    GC.Collect()                                                    ' Делаем сбор мусора, чтобы очистить память
                End If
                If System.IO.Path.GetExtension(openf.SafeFileName) = ".xls" Then    ' Если файл имеет расширение xls
                    Dim conSource As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                    "Data Source =" & NFile & ";Extended Properties=Excel 8.0"      ' Описываем источник подключения
                    Using cn As OleDbConnection = New OleDbConnection()             ' Создаем подключение
                        cn.ConnectionString = conSource                             ' Задаем строку подключения
                        cn.Open()                                                   ' Открываем базу
                        Dim dbTables As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, _
                                                    New Object() {Nothing, Nothing, Nothing, "TABLE"}) ' Определяем таблицы в базе

                        For ii = 0 To dbTables.Rows.Count - 1                       ' В цикле проходим по всем таблицам
                            cbTable.Items.Add(dbTables.Rows(ii).Item(2))            ' Заполняем комбо таблиц значениями
                        Next
                        cbTable.SelectedIndex = 0                                   ' Делаем выбранной первую таблицу
                        dbTables.Dispose()                                          ' Освобождаем наборы таблиц
                        cn.Close()                                                  ' Закрываем базу
                    End Using
                    GC.Collect()                                                    ' Делаем сбор мусора, чтобы очистить память
                End If
                If System.IO.Path.GetExtension(openf.SafeFileName) = ".xlsx" Then   ' Если файл имеет расширение xlsx
                    Dim conSource As String = "Provider=Microsoft.ACE.OLEDB.12.0;" & _
                    "Data Source =" & NFile & ";Extended Properties=Excel 12.0"     ' Описываем источник подключения
                    Using cn As OleDbConnection = New OleDbConnection()             ' Создаем подключение
                        cn.ConnectionString = conSource                             ' Задаем строку подключения
                        cn.Open()                                                   ' Открываем базу
                        Dim dbTables As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, _
                                                    New Object() {Nothing, Nothing, Nothing, "TABLE"}) ' Определяем таблицы в базе

                        For ii = 0 To dbTables.Rows.Count - 1                       ' В цикле проходим по всем таблицам
                            cbTable.Items.Add(dbTables.Rows(ii).Item(2))            ' Заполняем комбо таблиц значениями
                        Next
                        cbTable.SelectedIndex = 0                                   ' Делаем выбранной первую таблицу
                        dbTables.Dispose()                                          ' Освобождаем наборы таблиц
                        cn.Close()                                                  ' Закрываем базу
                    End Using
                    GC.Collect()                                                    ' Делаем сбор мусора, чтобы очистить память
                End If
                If System.IO.Path.GetExtension(openf.SafeFileName) = ".dbf" Then    ' Если файл имеет расширение dbf
                    Dim GrdDBF As New DataForGrid                                   ' Описываем открытие DBF
                    ' The dBASE provider treats the folder as the database and each file as a
                    ' table, so the connection points at the folder (the path minus the file name,
                    ' keeping the trailing separator) and the query names the file. Only the
                    ' GRID_CODE column is selected.
                    Dim path As String = Strings.Left(NFile, NFile.Length - openf.SafeFileName.Length) ' Узнаем папку
                    GrdDBF.ConString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                    "Data Source=" & path & ";Extended Properties=dBASE IV" ' Задаем строку подключения
                    GrdDBF.SQL = "select GRID_CODE from " & openf.SafeFileName      ' Задаем SQL-запрос
                    ' When the dBASE load reports failure, it has shown its error and the handler
                    ' stops; the outer Catch is never reached.
                    If Not GrdDBF.GetConection(DGV_in, "\", "\") Then Exit Sub      ' Открываем dbf
                    cbField.Items.Clear() : cbCoordX.Items.Clear()                  ' Очищаем списки полей и координат
                    For ii = 0 To DGV_in.ColumnCount - 1                            ' Проходим по всем столбцам
                        cbField.Items.Add(DGV_in.Columns(ii).HeaderText) : cbCoordX.Items.Add(DGV_in.Columns(ii).HeaderText) ' Записываем названия в списки
                    Next
                    cbField.SelectedIndex = 0                                       ' Делаем выбранным поле GRID_CODE
                    GetAccess(sender, e)                                            ' Открываем доступ
                    GC.Collect()                                                    ' Делаем сбор мусора, чтобы очистить память
                End If
                If System.IO.Path.GetExtension(openf.SafeFileName) = ".txt" Or System.IO.Path.GetExtension(openf.SafeFileName) = ".csv" Then ' Если файл имеет расширение txt
                    Dim dopftx As New dialOpenTxt(NFile)                            ' Описываем диалог открытия текстового файла
                    dopftx.ShowDialog()                                             ' Открываем диалог
                    If dopftx.DialogResult = Windows.Forms.DialogResult.OK Then     ' Если пользователь нажал ОК
                        Dim sep As String() = dopftx.Separator                      ' Определяем выбранный разделитель
                        Dim ch As Boolean = dopftx.chkbColHead.Checked              ' Узнаем нужно ли автоимя столбцам
                        Dim rh As Boolean = dopftx.chkbRowHead.Checked              ' Узнаем нужно ли автоимя строкам

                        ' Заполняем ДГВ
                        DGV_in.DataSource = Nothing : DGV_in.Columns.Clear()        ' Отвязываем и очищаем ДГВ
                        Using GRDr As New FileIO.TextFieldParser(NFile)             ' Объявляем переменную чтения данных
                            With GRDr
                                .TextFieldType = FileIO.FieldType.Delimited         ' Задаем метод загрузки с указанием разделителя
                                .SetDelimiters(sep)                                 ' Задаем разделитель
                                Dim ii As Integer = 0                               ' Задаем счетчик строк
                                ' В цикле перебираем строки файла
                                Do While Not .EndOfData                             ' Пока не конец данных
                                    Dim currentRow As String()                      ' Объявляем переменную строки считывания
                                    currentRow = .ReadFields()                      ' Заполняем строкой считывания.
                                    ' Columns are created from the first line only, so later lines
                                    ' must not have more fields than that; an extra field
                                    ' addresses a missing cell and the error ends the load through
                                    ' the Catch.
                                    If ii = 0 Then                                  ' Если строка первая
                                        Dim tmpRow As Integer                       ' Объявляем временную переменную для счета столбцов
                                        ' With row headings on, field 0 of every line becomes the
                                        ' row header and the remaining fields shift one column
                                        ' left.
                                        If rh Then tmpRow = 1 Else tmpRow = 0       ' Определяем нужно ли пропускать запись строки в ДГВ
                                        If ch Then                                  ' Если стоит автонумерация столбцов
                                            For jj = tmpRow To currentRow.GetLength(0) - 1 ' В цикле проходим по всем столбсам
                                                DGV_in.Columns.Add("", currentRow(jj)) ' Пишем в ДГВ наименование столбца
                                                ' A DataGridView rejects columns once the FillWeight
                                                ' total passes 65535; weight 1 per column keeps wide
                                                ' files loadable, where the default of 100 would
                                                ' stop at 655 columns.
                                                DGV_in.Columns(jj - tmpRow).FillWeight = 1 ' Задаем ширину столбцов 
                                            Next
                                        Else                                        ' Если нет автонумерации столбцов
                                            For jj = tmpRow To currentRow.GetLength(0) - 1 ' В цикле проходим по всем столбсам
                                                ' Generated names use the field's position in the
                                                ' line, so with row headings on they start at "Поле
                                                ' 1".
                                                DGV_in.Columns.Add("", "Поле " & jj)    ' Пишем в ДГВ наименование столбца
                                                DGV_in.Columns(jj - tmpRow).FillWeight = 1 ' Задаем ширину столбцов 
                                            Next
                                        End If
                                    End If
                                    ' When column names come from the file, the first line has
                                    ' just been used for them, so the next line is read as the
                                    ' first data row.
                                    If ch AndAlso ii = 0 Then currentRow = .ReadFields()    ' Считываем значение если строка 1 и нужны автозначения
                                    ' One grid row per data line, so ii matches the grid row
                                    ' index; the heading line is not counted.
                                    DGV_in.Rows.Add(1)                              ' Добавляем строку в ДГВ
                                    If rh Then                                      ' Если есть автоимена строк
                                        DGV_in.Rows(ii).HeaderCell.Value = currentRow(0) ' Пишем в столбец имя строки
                                        For jj = 1 To currentRow.GetLength(0) - 1     ' В цикле проходим по всем ячейкам строки
                                            DGV_in.Rows(ii).Cells(jj - 1).Value = currentRow(jj) ' Записываем значения в ДГВ
                                        Next
                                    Else                                            ' Если нет автоимени строк
                                        For jj = 0 To currentRow.GetLength(0) - 1 ' В цикле проходим по всем ячейкам строки
                                            DGV_in.Rows(ii).Cells(jj).Value = currentRow(jj) ' Записываем значения в ДГВ
                                        Next
                                    End If
                                    ii = ii + 1                                     ' Прибавляем счетчик
                                Loop
                                .Close()                                            ' Закрываем подключение
                                .Dispose()                                          ' Освобождаем элементы
                            End With
                        End Using

                        ' Делаем заполнение комбо-бар значениями
                        cbField.Items.Clear()                                       ' Очищаем список полей для расчета
                        cbCoordX.Items.Clear()                                      ' Очищаем список координат
                        For ii = 0 To DGV_in.ColumnCount - 1                        ' Проходим по всем столбцам
                            cbField.Items.Add(DGV_in.Columns(ii).HeaderText)        ' Записываем в список полей названия
                            cbCoordX.Items.Add(DGV_in.Columns(ii).HeaderText)       ' Записываем в список координат названия
                        Next
                        ' For text files the first column is preselected as the field and the
                        ' second as X; the table path below preselects them the other way round.
                        If DGV_in.ColumnCount >= 1 Then cbField.SelectedIndex = 0   ' Делаем выбранной первую строку
                        If DGV_in.ColumnCount >= 2 Then cbCoordX.SelectedIndex = 1   ' Делаем выбранной вторую строку
                        GetAccess(sender, e)                                        ' Открываем доступ
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Ошибка открытия файла.", "Ошибка", MessageBoxButtons.OK, MessageBoxIcon.Error) ' Открываем окно ошибки
        End Try
    End Sub

    ' Описываем открытие выбраной таблицы с помощью BTOn
    Private Sub btTable_Click(sender As System.Object, e As System.EventArgs) Handles btTable.Click
        Try
            Dim GrdMDB As New DataForGrid                                           ' Описываем открытие MDB
            ' File type is judged by the last three characters here: "xls" does not match a .xlsx
            ' name, which ends in "lsx", so the two Excel branches never both run.
            If Strings.Right(NFile, 3) = "mdb" Then                                 ' Если файл .mdb
                GrdMDB.ConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & NFile ' Задаем строку подключения
                ' Closing brackets are stripped from the chosen name so it cannot end the
                ' bracketed identifier early.
                GrdMDB.SQL = "select * from [" & cbTable.Text.Replace("]", "") & "]" ' Задаем SQL-запрос
                ' As with the dBASE load, a False result has shown its error and ends the handler.
                If Not GrdMDB.GetConection(DGV_in, "\", "\") Then Exit Sub          ' Открываем таблицу в ДГВ
            End If
            If Strings.Right(NFile, 3) = "xls" Then                                  ' Если файл .xls 
                ' Excel sheets are read through the Jet provider with its default header setting,
                ' so the first sheet row becomes the column names; a False result ends the
                ' handler.
                If Not DataProcess.GetConection(DGV_in, "select * from [" & cbTable.Text.Replace("]", "") & "]", _
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & NFile & ";Extended Properties=Excel 8.0;Mode=ReadWrite;Persist Security Info=False;") Then Exit Sub
            End If
            If IO.Path.GetExtension(NFile) = ".xlsx" Then                           ' Если файл.xlsx
                If Not DataProcess.GetConection(DGV_in, "select * from [" & cbTable.Text.Replace("]", "") & _
                "]", "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & NFile & ";Extended Properties=Excel 12.0;Mode=ReadWrite;Persist Security Info=False;") Then Exit Sub
            End If

            GC.WaitForPendingFinalizers()                                           ' Ждем завершения финализаторов
            GC.Collect()                                                            ' Делаем сбор мусора, чтобы очистить память
            DGV_in.AutoResizeColumns()                                              ' Авторазмер столбцов
            GetAccess(sender, e)                                                    ' Открываем доступ к кнопкам
            ' Combos are refilled only when btTable itself raised the click; any other sender
            ' keeps the current field and coordinate choices.
            If sender Is btTable Then
                ' Делаем заполнение комбо-бар значениями
                cbField.Items.Clear()                                               ' Очищаем список полей для расчета
                cbCoordX.Items.Clear()                                              ' Очищаем список координат
                For ii = 0 To DGV_in.ColumnCount - 1                                ' Проходим по всем столбцам
                    cbField.Items.Add(DGV_in.Columns(ii).HeaderText)                ' Записываем в список полей названия
                    cbCoordX.Items.Add(DGV_in.Columns(ii).HeaderText)               ' Записываем в список координат названия
                Next
                ' Both branches choose column 0 for X; with no columns this throws and the Catch
                ' reports a table error. With a single column, field and X both point at column 0.
                If DGV_in.ColumnCount >= 1 Then
                    cbCoordX.SelectedIndex = 0                                      ' Делаем выбранной первую строку
                Else
                    cbCoordX.SelectedIndex = 0                                      ' Делаем выбранной первую строку
                End If
                If DGV_in.ColumnCount >= 2 Then
                    cbField.SelectedIndex = 1                                   ' Делаем выбранной вторую строку
                Else
                    cbField.SelectedIndex = DGV_in.ColumnCount - 1                  ' Делаем выбранной последнюю строку
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Ошибка вывода таблицы.", "Ошибка", MessageBoxButtons.OK, MessageBoxIcon.Error) ' Открываем окно ошибки
        End Try
    End Sub

#End Region

#Region "Открытие пунктов меню"

    ' Описываем закрытие при нажатии на Выход
    Private Sub mnFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnFileExit.Click
        Me.Close()
    End Sub

    ' Описываем перезапуск программы при нажатии на мнемоники
    Private Sub mnFileRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnFileRestart.Click
        Application.Restart()
    End Sub

    ' Описываем открытие лицензии
    Private Sub mnHalpLic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnHalpLic.Click
        Try
            ' A missing file makes Process.Start throw, which the Catch turns into the message.
            Process.Start(apppath & "\License.txt")
        Catch
            MessageBox.Show("Ошибка! Возможно отсутсвует файл!", "Ошибка!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ' Описываем открытие руководства пользователя
    Private Sub mnHalpManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnHalpManual.Click
        Try
            Process.Start(apppath & "\InterSpect_Manual.pdf")
        Catch
            MessageBox.Show("Ошибка! Возможно отсутсвует файл!", "Ошибка!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Описываем нажатие на About
    Private Sub mnHalpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnHalpAbout.Click
        Dim aboutWindow As New frmAbout
        aboutWindow.Show()
    End Sub

    ' Описываем открытие Описание новых особенностей
    Private Sub mnHalpNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Process.Start(apppath & "\MMnew.txt", "Notepad.exe") ' Инструкция
        Catch
            MessageBox.Show("Ошибка! Возможно отсутсвует файл!", "Ошибка!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Расчеты"

    ' Описываем расчет поля
    Private Sub btField_Click(sender As System.Object, e As System.EventArgs) Handles btField.Click
        Try
            If rbtXType1.Checked Then
                x = DataProcess.DGVRead(DGV_in, cbCoordX.SelectedIndex)
            ElseIf rbtXType2.Checked Then
                PointCount = CInt(tbPointCount.Text)
                XStart = CDbl(tbXStart.Text)
                XStep = CDbl(tbXStep.Text)

                ' ReDim takes the upper bound, so PointCount values are generated: start 0, step 1
                ' and 10 points give 0 to 9. The count does not depend on how many rows the field
                ' column has.
                ReDim x(PointCount - 1)
                For i = 0 To PointCount - 1
                    x(i) = XStart + XStep * i
                Next
            End If

            f = DataProcess.DGVRead(DGV_in, cbField.SelectedIndex)  ' Читаем массив данных
            ' Series 0 is the raw data and series 1, added below, the interpolated data; arrays
            ' are reference types, so these slots share x and f rather than copying them.
            ReDim ResFX(0), ResFY(0)                                ' Увеличиваем размерность результирующего масива
            ResFX(0) = x : ResFY(0) = f                             ' Задаем значения в результирующий массив
            ' Делаем расчет интерполяции
            If rbtInterTrue.Checked Then
                Dim DlgIntr As New dialInterpolate
                DlgIntr.cbMetods.Items.AddRange(New Object() {"Линейная", "Квадратичная"})
                ' Quadratic is preselected; index 0 is linear and index 1 quadratic, matching the
                ' branches below.
                DlgIntr.cbMetods.SelectedIndex = 1
                DlgIntr.Text = "Интерполяция"
                Dim xfrom, xto As Double
                ' The default interpolation range is the full extent of x, whatever the order of
                ' its values.
                xfrom = StatCalc.MinArr(x) : xto = StatCalc.MaxArr(x)                    ' Определяем граници точек 
                DlgIntr.tbFrom.Text = CStr(xfrom)
                DlgIntr.tbTo.Text = CStr(xto)
                ' The suggested step divides the span by the point count, not by the number of
                ' intervals: 10 points from 0 to 9 suggest 0.9, slightly finer than the original
                ' step of 1.
                DlgIntr.tbStep.Text = CStr((xto - xfrom) / x.Length)

                DlgIntr.ShowDialog()
                If DlgIntr.DialogResult = DialogResult.OK Then
                    Dim IntIFrom As Double = CDbl(DlgIntr.tbFrom.Text)
                    Dim IntITo As Double = CDbl(DlgIntr.tbTo.Text)
                    Dim IntIStep As Double = CDbl(DlgIntr.tbStep.Text)
                    ' The point count is rounded away from zero and xi gets nxi + 1 points so both
                    ' ends are included: From 0, To 9, step 0.9 give nxi = 10 and 11 points 0,
                    ' 0.9, …, 9. A zero step divides to infinity and CInt throws, which lands in
                    ' the Catch.
                    Dim nxi As Integer = CInt(Math.Round(Math.Abs(IntITo - IntIFrom) / IntIStep, 0, MidpointRounding.AwayFromZero))   ' Определяем размер массива Xi
                    ReDim xi(nxi)
                    For i = 0 To nxi
                        ' Points always run upward from From by IntIStep; Abs only keeps the count
                        ' positive when To is below From, it does not reverse the direction.
                        xi(i) = IntIFrom + IntIStep * i                                                                       ' Задаем значение Xi
                    Next

                    If DlgIntr.cbMetods.SelectedIndex = 0 Then                              ' Линейный метод интерполяции
                        fi = approx.InterLineE(x, f, xi)                                          ' Вычисляем интерполяцию
                    ElseIf DlgIntr.cbMetods.SelectedIndex = 1 Then                          ' Квадратичный метод интерполяции
                        fi = approx.InterQuad(x, f, xi)                                         ' Вычисляем интерполяцию
                    End If
                Else
                    Exit Sub                                                                ' Интерполяция отменена
                End If
                ' ReDim Preserve keeps series 0 and adds slot 1.
                ReDim Preserve ResFX(1), ResFY(1)                       ' Увеличиваем размерность результирующего масива
                ResFX(1) = xi : ResFY(1) = fi                        ' Задаем значения в результирующий массив
                DGV_inter.Columns.Clear()                                   ' Очищаем таблицу
                DataProcess.DGVWrite(xi, DGV_inter, 0)
                DataProcess.DGVWrite(fi, DGV_inter, 1)
                DGV_inter.Columns(0).HeaderText = "X_i"
                DGV_inter.Columns(1).HeaderText = "F_i"
                DGV_inter.Show()
            End If

            GraphInData()                                           ' График исходных данных
            CalcStatus(0) = True                                    ' Меняем статус расчета
            TabControl1.SelectedIndex = 0                           ' Меняем вкладку
            GetAccess(sender, e)                                    ' Открываем доступ
        Catch ex As Exception
            MessageBox.Show("Ошибка ввода данных.", "Ошбика", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ' Описываем расчет глубины
    Private Sub btCalcH_Click(sender As System.Object, e As System.EventArgs) Handles btCalcH.Click
        Try
            If rbtHType1.Checked Then                                    ' Делаем обнаружение верхней кромки по всем гармоникам
                Dim Rf As String = ""                                    ' Объявляем строку результата
                Dim harm1, harm2 As Integer                              ' Объявляем переменные гармоник
                ' The text boxes take 1-based harmonic numbers; subtracting 1 gives indices into the
                ' spectrum arrays. Harmonics 1 to 5 give indices 0 to 4 and five fit points. Both
                ' numbers must lie between 1 and the spectrum length, the first not above the second;
                ' other input ends in the Catch's error message.
                harm1 = CInt(tbHarm1.Text) - 1                           ' Задаем первую гармонику
                harm2 = CInt(tbHarm2.Text) - 1                           ' Задаем последнюю гармонику
                Dim red1(), hx(), fr(), wa(), lp() As Double             ' Объявляем остальные массивы

                ReDim red1(harm2 - harm1)                                ' Задаем измерение массива Ln(A)                  
                ReDim hx(harm2 - harm1)                                  ' Задаем измерение массива Глубина
                ReDim fr(harm2 - harm1)                                  ' Задаем измерение массива Частота
                ReDim wa(harm2 - harm1)                                  ' Задаем измерение массива Омега
                ReDim lp(harm2 - harm1)                                  ' Задаем измерение массива Ln(F)

                For i = harm1 To harm2                                   ' В цикле проходим по все зваданым гармоникам 
                    ' red1 receives harmonic numbers, the X of the plotted fit, and hx receives
                    ' periods; only wa and lp enter the fit.
                    red1(i - harm1) = Ngarm(i)                           ' Задаем значение натуральных гармоник
                    hx(i - harm1) = Tspect(i)                            ' Задаем значение периода гармоник
                    fr(i - harm1) = Fspect(i)                            ' Задаем значение частоты гармоник
                    wa(i - harm1) = Wspect(i)                            ' Задаем значение омеги гармоник
                    lp(i - harm1) = spA(i)                               ' Задаем значение Ln(A)
                Next

                ' The fit is Ln|R| against ω over the chosen range; abc becomes the Y series of the
                ' fit plot, and Rf is then extended and split on ';'.
                Dim abc As Double() = approx.OLSLine(wa, lp, Rf)         ' Вычисляем коэффициент наклона и пома

                Dim ar() As String                                       ' Объявляем массив результата
                ' The harmonic range is appended as one more ';' field, so it becomes the last row of
                ' the results table.
                Rf = Rf & ";от " & tbHarm1.Text & " гарм. до " & tbHarm2.Text & " гарм."
                ResHX = New Double(1)() {}                               ' Задаем результирующий массив
                ResHY = New Double(1)() {}                               ' Задаем результирующий массив
                ' Series 0 is the full spectrum, harmonic number against Ln|R|; series 1 is the fit
                ' over the chosen range. GraphH draws both.
                ResHX(0) = Ngarm                                         ' Задаем значение X
                ResHY(0) = spA                                           ' Задаем значение Y
                ResHX(1) = red1                                          ' Задаем значение Х
                ResHY(1) = abc                                           ' Задаем значение Y
                ar = Rf.Split(";"c)                                ' Задаем массив в ярлыке
                GraphH()                                                 ' Запускаем метод прорисовки
                DGV_h.Columns.Clear()                                    ' Очищаем таблицу
                DataProcess.DGVWrite(ar, DGV_h, 0)                       ' Задаем значения в таблицу
                DGV_h.Columns(0).HeaderText = "Результаты"               ' Задаем заголовок таблицы
                TabControl1.SelectedIndex = 2                            ' Меняем вкладку
                DGV_h.AutoResizeColumns()                                ' Авторазмер столбцов
                CalcStatus(2) = True                                     ' Меняем статус расчета
            ElseIf rbtHType2.Checked Then                                ' Если делаем обнаружение верхней кромки в окне
                ' In window mode tbHarm1 holds the window length in harmonics, not a harmonic number.
                Dim winSize As Integer = CInt(tbHarm1.Text)              ' Задаем длину окна
                Dim leng As Integer = spA.GetLength(0)                   ' Узнаем длину масива по Y
                Dim step1 As Integer = 1                                 ' Вычисляем длину шага

                ' Windows slide by step1 harmonics and dim1 is the last window start, so there are
                ' dim1 + 1 windows and the last one ends on the final harmonic: 50 harmonics with
                ' winSize 10 give dim1 = 40 and 41 windows, the last covering indices 40 to 49.
                ' winSize must not exceed the spectrum length. The formula only meets the array bound
                ' exactly for step1 = 1, because CInt rounds halves to even.
                Dim dim1 As Integer = CInt((leng / step1) - CInt(winSize / step1)) ' Вычисляем размер массива
                Dim hx_(), lx_() As Double                               ' Объявляем массив под глубину
                ReDim hx_(dim1), lx_(dim1)                               ' Присваиваем новый размер массива
                For i = 0 To dim1                                        ' В цикле перебираем все расчетные значения

                    Dim ly_, wy_ As Double()                             ' Объявляем массивы под разбиение
                    ReDim ly_(winSize - 1), wy_(winSize - 1)             ' Присваиваем новый размер массива
                    Dim ii As Integer                                    ' Объявляем переменную под счет
                    For ii = 0 To winSize - 1                            ' В цикле проходим по всему размеру разбиения
                        ' Each window pairs Ln|R| and ω at the same indices, starting at index step1 ×
                        ' i.
                        ly_(ii) = spA(ii + step1 * i)                    ' Присваиваем значения 
                        wy_(ii) = Wspect(ii + step1 * i)
                    Next
                    Dim abc As Double()                                  ' Объявляем массив результата
                    Dim Rf As String = ""
                    abc = approx.OLSLine(wy_, ly_, Rf)                   ' Вычисляем коэффициент наклона и пома
                    ' The depth for a window is the fourth ';' field of the text OLSLine leaves in Rf,
                    ' with its first two characters dropped; CDbl parses the rest with the current
                    ' culture, so that field layout must stay in step with OLSLine.
                    hx_(i) = CDbl(Rf.Split(";"c)(3).Remove(0, 2))
                    ' The X of the depth plot is the window's 0-based starting index.
                    lx_(i) = i
                Next

                DGV_h.Columns.Clear()                                    ' Очищаем таблицу
                DataProcess.DGVWrite(lx_, DGV_h, 0)                      ' Запись данных в ДГВ
                DataProcess.DGVWrite(hx_, DGV_h, 1)                      ' Запись данных в ДГВ
                DGV_h.Columns(0).HeaderText = "№ п/п"                    ' Задаем заголовок таблицы
                DGV_h.Columns(1).HeaderText = "Глубина,м"                ' Задаем заголовок таблицы
                ' Window mode plots a single series, so the result arrays are reset to one slot.
                ReDim ResHX(0), ResHY(0)                                 ' Задаем результирующий массив
                ResHX(0) = lx_                                           ' Задаем значение X
                ResHY(0) = hx_                                           ' Задаем значение Y

                GraphH()                                                 ' Запускаем метод прорисовки
                TabControl1.SelectedIndex = 2                            ' Меняем вкладку
                DGV_h.AutoResizeColumns()                                ' Авторазмер столбцов
                CalcStatus(2) = True                                     ' Меняем статус расчета
            End If
            GetAccess(sender, e)                                         ' Делаем закрытие доступа к кнопоки
        Catch ex As Exception
            MessageBox.Show("Ошибка расчета глубины.", "Ошибка", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Описываем расчет спектра
    Private Sub btCalcSpect_Click(sender As System.Object, e As System.EventArgs) Handles btCalcSpect.Click
        Try
            ' Вычисляем спектр 
            Dim fur As Double(,)                                        ' Объявляем переменную подсчета Фурье
            ' The interpolation choice is read again here, so switching the radio button after the
            ' field step changes which series is transformed; with interpolation chosen, fi and xi
            ' must already be filled by the field step.
            Dim xs() As Double = x                                      ' Координаты преобразуемого ряда
            If rbtInterFalse.Checked Then
                fur = Spectr.fourier(f)                                 ' Для исходных данных
            Else
                fur = Spectr.fourier(fi)                                ' Для интерполированных данных
                xs = xi
            End If
            ' Row 0 of fur is skipped, so every spectrum array has one element fewer than fur has
            ' rows and index k holds harmonic k + 1. Column 2 of fur is taken as the amplitude;
            ' Math.Log gives negative infinity for a zero amplitude and NaN for a negative one.
            ReDim spA(fur.GetLength(0) - 2)                             ' Задаем количество Ln(A)
            ReDim Ngarm(fur.GetLength(0) - 2)                           ' Задаем количество Ngarm
            ReDim Tspect(fur.GetLength(0) - 2)                          ' Задаем количество T
            ReDim Fspect(fur.GetLength(0) - 2)                          ' Задаем количество F
            ReDim Wspect(fur.GetLength(0) - 2)                          ' Задаем количество ω
            ' The step is taken from the first two coordinates of the transformed series only, so
            ' they must hold at least two values and be evenly spaced for T, F and ω to be right.
            Dim shgx As Double = xs(1) - xs(0)                          ' Задаем шаг по оси X
            ' Profile length counts one step per point, matching tbLen: 10 points at step 1 give
            ' tx = 10, not 9.
            Dim tx As Double = shgx * xs.Length                          ' Определяем протяженность поля 
            ' fx is the spacing between harmonic frequencies: with tx = 10 it is 0.1, so harmonic
            ' i has frequency i × 0.1.
            Dim fx As Double = 1 / tx                                   ' Определяем центральную частоту
            Dim rasx As Double = 1 / shgx                               ' Определяем расстояние между гармониками

            ' For tx = 10, harmonic 1 gets T = 10, F = 0.1 and ω = 2π × 0.1 ≈ 0.628; harmonic 2
            ' gets T = 5, F = 0.2 and ω ≈ 1.257.
            For i = 1 To fur.GetLength(0) - 1                           ' В цикле задаем все массивы
                spA(i - 1) = Math.Log(fur(i, 2))                        ' Задаем Ln(A)
                Ngarm(i - 1) = i                                        ' Задаем N
                Tspect(i - 1) = tx / i                                  ' Задаем T
                Fspect(i - 1) = i * fx                                  ' Задаем F
                Wspect(i - 1) = i * fx * 2 * Math.PI                     ' Задаем ω
            Next

            DGV_Spect.Columns.Clear()                                   ' Очищаем ДГВ спектра

            DataProcess.DGVWrite(Ngarm, DGV_Spect, 0)                   ' Пишем значения таблицы
            DataProcess.DGVWrite(Tspect, DGV_Spect, 1)                  ' Пишем значения таблицы
            DataProcess.DGVWrite(Fspect, DGV_Spect, 2)                  ' Пишем значения таблицы
            DataProcess.DGVWrite(Wspect, DGV_Spect, 3)                  ' Пишем значения таблицы
            DataProcess.DGVWrite(spA, DGV_Spect, 4)                     ' Пишем значения таблицы
            DGV_Spect.Columns(0).HeaderText = "Гармоника"               ' Задаем наименование столбца
            DGV_Spect.Columns(1).HeaderText = "T"                       ' Задаем наименование столбца
            DGV_Spect.Columns(2).HeaderText = "F"                       ' Задаем наименование столбца
            DGV_Spect.Columns(3).HeaderText = "ω"                       ' Задаем наименование столбца
            DGV_Spect.Columns(4).HeaderText = "Ln|R|"                   ' Задаем наименование столбца

            GraphSpect()                                                ' Строим графики

            TabPage2.Select()                                           ' Выделяем таб 2
            TabPage2.Focus()                                            ' Делаем активным табо 2
            TabControl1.SelectedIndex = 1                               ' Меняем вкладку
            CalcStatus(1) = True                                        ' Меняем статус расчета
            GetAccess(sender, e)                                        ' Открываем доступоки
        Catch ex As Exception
            MessageBox.Show("Ошибка расчета спектра.", "Ошбика", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Описываем сохранение в текст табличных данных
    Private Sub btSave_Click(sender As System.Object, e As System.EventArgs) Handles btSave.Click
        Dim grid As DataGridView = Nothing
        ' The saved grid follows the visible tab: 0 input, 1 spectrum, 2 depth.
        If TabControl1.SelectedIndex = 0 Then grid = DGV_in
        If TabControl1.SelectedIndex = 1 Then grid = DGV_Spect
        If TabControl1.SelectedIndex = 2 Then grid = DGV_h

        Dim dsxt As New dialSaveTxt(grid)
        dsxt.ShowDialog()

        If dsxt.DialogResult = Windows.Forms.DialogResult.OK Then
            DataProcess.DGVtoTXT(grid, dsxt.Separator, dsxt.chkbColHead.Checked, dsxt.chkbRowHead.Checked) ' Пишем таблицу в текст
        End If
    End Sub
   
#End Region

#Region "Очистка"

    ' Описываем сброс окна к начальному состоянию; поля настроек остаются как есть
    Private Sub btClear_Click(sender As System.Object, e As System.EventArgs) Handles btClear.Click
        For Each dgv As DataGridView In {DGV_in, DGV_inter, DGV_Spect, DGV_h}
            dgv.DataSource = Nothing                    ' Отвязываем загруженную таблицу
            dgv.DataMember = ""
            dgv.Columns.Clear()                         ' Очищаем столбцы вместе со строками
        Next
        For Each gr As GraphClass.diagram.GraphLineArr2 In {CGr1, CGr2, CGr3}
            If gr IsNot Nothing Then gr.Clear()         ' Очищаем графики
        Next
        CGr1 = Nothing : CGr2 = Nothing : CGr3 = Nothing
        For Each cb As ComboBox In {cbTable, cbField, cbCoordX}
            cb.Items.Clear() : cb.Text = ""
        Next
        CalcStatus = New Boolean() {False, False, False}
        TabControl1.SelectedIndex = 0
        StartAccess()
        tbCmd.Text = "Введите данные по профилю."
    End Sub

    ' Описываем изменение количество точек
    Private Sub tbXStep_TextChanged(sender As Object, e As System.EventArgs) Handles tbPointCount.TextChanged, tbXStep.TextChanged
        Try
            ' Profile length is point count times step, e.g. 100 × 0.5 = 50; incomplete input
            ' while typing throws and is ignored, leaving the previous length.
            tbLen.Text = CStr(CInt(tbPointCount.Text) * CDbl(tbXStep.Text))
        Catch ex As Exception

        End Try
    End Sub

    ' Описываем событие при изменении типа расчета глубины
    Private Sub rbtHType1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtHType1.CheckedChanged, rbtHType2.CheckedChanged
        ' This handler serves both buttons and so fires twice per switch; it reads the current
        ' state each time, which makes the repeat harmless. In window mode only tbHarm1 is read.
        If rbtHType1.Checked Then                       ' Если делаем расчет всей линии
            lbHarm1.Text = "Первая гармоника"           ' Пишем первая гармоника
            lbHarm2.Text = "Последняя гармоника"        ' Пишем последняя гармоника
            tbHarm1.Enabled = True : tbHarm2.Enabled = True
        ElseIf rbtHType2.Checked Then                   ' Если дечаем расчет в окне
            lbHarm1.Text = "Размер окна"                ' Пишем размер окна
            lbHarm2.Text = ""
            tbHarm1.Enabled = True : tbHarm2.Enabled = False
        End If
    End Sub

#End Region

#Region "Графики"

    ' Описываем построение графика поля: исходные данные и интерполяция
    Private Sub GraphInData()
        CGr1 = New GraphClass.diagram.GraphLineArr2(PicBox1, ResFX, ResFY, "Поле по профилю", "X, км", "Поле")
        CGr1.Draw()
    End Sub

    ' Описываем построение графика спектра
    Private Sub GraphSpect()
        CGr2 = New GraphClass.diagram.GraphLine(PicBox2, Ngarm, spA, "Спектр", "Гармоника", "Ln|R|")
        CGr2.Draw()
    End Sub

    ' Описываем построение графика глубины: спектр с прямой МНК или глубина в окне
    Private Sub GraphH()
        If rbtHType1.Checked Then
            CGr3 = New GraphClass.diagram.GraphLineArr2(PicBox3, ResHX, ResHY, "Глубина верхней кромки", "Гармоника", "Ln|R|")
        Else
            CGr3 = New GraphClass.diagram.GraphLineArr2(PicBox3, ResHX, ResHY, "Глубина верхней кромки в окне", "№ п/п", "Глубина, м")
        End If
        CGr3.Draw()
    End Sub

#End Region

#Region "Открытие доступа к кнопкам"

    ' Описываем начальный доступ к кнопкам, как при открытии окна
    Private Sub StartAccess()
        ' Only the file group starts enabled; GetAccess unlocks later steps as each one completes.
        gb1.Enabled = True : gb2.Enabled = False : gb3.Enabled = False
        btField.Enabled = False
        btCalcSpect.Enabled = False
        btCalcH.Enabled = False
        btSave.Enabled = False
        btClear.Enabled = False

        mnCalcField.Enabled = False
        mnCalcSpect.Enabled = False
        mnCalcH.Enabled = False
        mnFileSave.Enabled = False

        ' The interpolation grid stays hidden until an interpolated series exists.
        DGV_inter.Hide()
    End Sub

    ' При открытии фалов открываем доступ ко всем формам
    Public Sub GetAccess(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Each branch keys on the button instance passed as sender, or on the menu item wired to
        ' the same handler in New, which passes itself as sender.
        If sender Is btOpenFile Or sender Is btTable Then
            gb1.Enabled = True : gb2.Enabled = True : gb3.Enabled = False
            btField.Enabled = True
            btCalcSpect.Enabled = False
            btCalcH.Enabled = False
            btSave.Enabled = True
            btClear.Enabled = True

            mnCalcField.Enabled = True
            mnCalcSpect.Enabled = False
            mnCalcH.Enabled = False
            mnFileSave.Enabled = True
            tbCmd.Text = "Введите магнитное или гравитационное поле и координаты точек."
        End If

        ' After the field step the spectrum becomes available; depth stays locked until a spectrum
        ' exists.
        If sender Is btField Or sender Is mnCalcField Then
            gb1.Enabled = True : gb2.Enabled = True : gb3.Enabled = False
            btField.Enabled = True
            btCalcSpect.Enabled = True
            btCalcH.Enabled = False
            btSave.Enabled = True
            btClear.Enabled = True

            mnCalcField.Enabled = True
            mnCalcSpect.Enabled = True
            mnCalcH.Enabled = False
            mnFileSave.Enabled = True
            tbCmd.Text = "Расчитайте спектр."
        End If

        If sender Is btCalcSpect Or sender Is mnCalcSpect Then
            gb1.Enabled = True : gb2.Enabled = True : gb3.Enabled = True
            btField.Enabled = True
            btCalcSpect.Enabled = True
            btCalcH.Enabled = True
            btSave.Enabled = True
            btClear.Enabled = True

            mnCalcField.Enabled = True
            mnCalcSpect.Enabled = True
            mnCalcH.Enabled = True
            mnFileSave.Enabled = True
            tbCmd.Text = "Задайте параметры определения глубины верхней кромки объекта."
        End If

        ' Finishing the depth step only updates the prompt; the enabled state from the spectrum
        ' step stays.
        If sender Is btCalcH Or sender Is mnCalcH Then
            tbCmd.Text = "Спасибо! Расчет окончен."
        End If

    End Sub

#End Region

End Class
