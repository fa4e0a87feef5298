Imports System.IO

''' <summary>
''' Opening Excel, Access and dBASE files through the main window's OLE DB calls.
''' </summary>
Public Class LoadTests

    ''' <summary>
    ''' Test files are looked up in a data folder under Application.StartupPath.
    ''' </summary>
    Private Shared Function DataFile(ByVal Name As String) As String
        Return Path.Combine(Application.StartupPath, "data", Name)
    End Function

    <Theory>
    <InlineData("profile.xlsx")>
    <InlineData("profile.xls")>
    Public Sub ExcelSheetAfterATextFileLoadsOnlyItsColumnsAndRunsTheField(ByVal Name As String)
        Using f As Main_Form = LoadedForm()
            OpenFile(f, DataFile(Name))
            ' Sheets are listed as their name plus a dollar sign, which is how GetOleDbSchemaTable
            ' names Excel sheets.
            Assert.Equal({"profile$"}, f.cbTable.Items.Cast(Of String))
            f.btTable.PerformClick()
            ' Only the sheet's two columns may be offered, so nothing from the earlier profile
            ' survives the load.
            Assert.Equal({"x", "field"}, f.cbCoordX.Items.Cast(Of String))
            Assert.Equal(1, f.cbField.SelectedIndex)
            Assert.Equal(12.5, f.DGV_in.Rows(1).Cells(1).Value)
            f.rbtXType1.Checked = True
            f.rbtInterFalse.Checked = True
            f.btField.PerformClick()
            Assert.True(f.btCalcSpect.Enabled)
            Assert.NotNull(f.PicBox1.Image)
        End Using
    End Sub

    <Fact>
    Public Sub AccessTableListsAndLoads()
        ' The MIT-licensed npm package node-adodb ships an Access file with the table Users.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "interSpect-mdb")
        Dim mdb As String = Path.Combine(dir, "package", "examples", "node-adodb.mdb")
        ' The package is fetched and unpacked only when the file is not already in the temporary
        ' folder, so later runs reuse it.
        If Not File.Exists(mdb) Then
            Directory.CreateDirectory(dir)
            Run("npm", "pack node-adodb --silent --pack-destination .", dir)
            ' npm pack leaves a .tgz in the folder, and tar unpacks it under package, where the
            ' mdb path points.
            Run("tar", "-xzf " & Path.GetFileName(Directory.GetFiles(dir, "*.tgz")(0)), dir)
        End If
        Using f As New Main_Form
            f.Show()
            OpenFile(f, mdb)
            ' Table names come from mdb-tables -1, one per line, and the box must show Users.
            Assert.Equal("Users", f.cbTable.Text)
            f.btTable.PerformClick()
            Assert.Equal("UserName", f.DGV_in.Columns(1).HeaderText)
            Assert.Equal("Nuintun", f.DGV_in.Rows(0).Cells(1).Value)
            ' mdb-export gives text, and ToDataTable turns an all-numeric column into Double, so
            ' the first cell reads 1.0 rather than "1".
            Assert.Equal(1.0, f.DGV_in.Rows(0).Cells(0).Value)
        End Using
    End Sub

    ''' <summary>
    ''' Output is not redirected; the helper only waits for the process and requires exit code 0.
    ''' </summary>
    Private Shared Sub Run(ByVal Command As String, ByVal Args As String, ByVal Dir As String)
        Dim psi As New ProcessStartInfo(Command, Args) With {.WorkingDirectory = Dir, .UseShellExecute = False}
        Using p As Process = Process.Start(psi)
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub DBaseAfterATextFileLoadsOnlyTheGridCodeColumn()
        Using f As Main_Form = LoadedForm()
            OpenFile(f, DataFile("grid.dbf"))
            Assert.Equal("GRID_CODE", f.DGV_in.Columns.Cast(Of DataGridViewColumn).Single().HeaderText)
            ' DBaseFile.Read parses numeric dBASE fields to Double, so the eight values compare as
            ' numbers.
            Assert.Equal({10.0, 12.5, 15, 13, 11, 9.5, 8, 7.5}, DataProcess.DGVRead(f.DGV_in, 0))
            f.rbtXType2.Checked = True
            f.tbPointCount.Text = "8"
            f.rbtInterFalse.Checked = True
            f.btField.PerformClick()
            Assert.True(CountColor(f.PicBox1, Color.Blue) > 0)
            Assert.True(f.btCalcSpect.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub DBaseThatFailsToLoadIsReportedAndTheWindowKeepsItsProfile()
        Dim bad As String = Path.Combine(Path.GetTempPath(), "interSpect-bad.dbf")
        ' Eight bytes of text are too short for a dBASE header, whose header length is read at
        ' offset 8, so reading it must fail.
        File.WriteAllText(bad, "no table")
        Using f As Main_Form = LoadedForm()
            Dim shown As Boolean = False
            ' Records that a form captioned Ошибка appeared and closes it so the load can carry
            ' on.
            WhenShown(Of Form)(Sub(m)
                                   shown = True
                                   m.Close()
                               End Sub, "Ошибка")
            OpenFile(f, bad)
            Assert.True(shown)
            ' The columns of the profile loaded earlier must still be offered.
            Assert.Equal({"x", "field"}, f.cbCoordX.Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Public Sub TextPreviewTakesLongerLinesAndTheOtherSeparator()
        Dim file As String = Path.Combine(Path.GetTempPath(), "interSpect-ragged.txt")
        ' The third line has one more field than the header, yet the preview must still show its
        ' first value in row 1.
        IO.File.WriteAllLines(file, {"x field", "1 2", "3 4 5"})
        Using d As New dialOpenTxt(file)
            Assert.Equal("3", d.DataGridView1.Rows(1).Cells(0).Value)
            d.chkbOther.Checked = True
            d.tbOtherSep.Text = ";"
            ' Ticking the other separator adds ; to the space instead of replacing it.
            Assert.Equal({" ", ";"}, d.Separator)
        End Using
    End Sub

    <Theory>
    <InlineData("select * from [nosheet$]")>
    <InlineData("select x, field from [profile$]")>
    Public Sub UnknownTableOrSqlReportsFailure(ByVal Sql As String)
        Using dgv As New DataGridView
            Dim shown As Boolean = False
            WhenShown(Of Form)(Sub(m)
                                   shown = True
                                   m.Close()
                               End Sub, "Ошибка")
            Assert.False(DataProcess.GetConection(dgv, Sql, "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & DataFile("profile.xlsx") & ";Extended Properties=Excel 12.0"))
            Assert.True(shown)
            Assert.Null(dgv.DataSource)
        End Using
    End Sub

End Class
