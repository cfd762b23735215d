Imports System.IO

' The data engine MiveLix_IV, through Tool_MiveLix.Create_DB as the game builds its databases.
Public Class EngineTests
    ''' <summary>
    ''' A unique temp folder per test instance, so no two tests share a database.
    ''' </summary>
    Private ReadOnly root As String

    Public Sub New()
        root = Path.Combine(Path.GetTempPath(), "mivelix_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(root)
        ' createdb4 names the database folder, and each createtable adds one column, named before
        ' the dash. This gives the columns name, kolvo and sum, numbered 1 to 3.
        Dim cmd As String = "createdb4=sk,createtable=name-100,createtable=kolvo-10,createtable=sum-10"
        Dim where As String = root
        Tool_MiveLix.Create_DB(cmd, where, "888", "888")
        ' Every test starts with the empty sk database connected.
        Assert.Equal("ok", MiveLix_IV.Connect_db("888", "888", root & "\sk"))
    End Sub

    <Fact>
    Public Sub CreateDbRefusesAnEmptyPathAndBuildsUnderAnyDateFormat()
        ' An empty path is refused: Create_DB returns "" and shows one message naming the path.
        Using a As New Answers("")
            Assert.Equal("", Tool_MiveLix.Create_DB("createdb4=x,createtable=name-10", "", "888", "888"))
            Assert.Contains("Не верно указан путь", a.Said.Single())
        End Using
        ' The build must also succeed under en-US date formats. The thread culture is restored in
        ' Finally so that later tests keep theirs.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Assert.Equal("ok", Tool_MiveLix.Create_DB("createdb4=us,createtable=name-10", root, "888", "888"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub FieldsAreCountedAcrossAdjacentDelimiters()
        ' The empty field between the two dashes counts, so "a--b" has 3 fields.
        Assert.Equal(3, Tool_MiveLix.Exploid_Put("-", "a--b"))
    End Sub

    <Fact>
    Public Sub CreatedDatabaseOpensEmpty()
        ' Status(7) gives the row count as text, and DirectoryE accepts the folder with a trailing
        ' backslash.
        Assert.Equal("0", MiveLix_IV.Status(7))
        Assert.True(MiveLix_IV.DirectoryE(root & "\sk\"))
    End Sub

    <Fact>
    Public Sub EditCellRowZeroAppendsAndReturnsTheRow()
        ' Row 0 appends and returns the new row number, 1 and then 2. Editing existing row 2
        ' returns 2. A number is stored and read back as "5", and leading spaces are kept.
        Assert.Equal(1, MiveLix_IV.EditCell("", 1, 0, "чистые cd"))
        Assert.Equal(2, MiveLix_IV.EditCell("", 1, 0, "  Intel P4 = Всего 2"))
        Assert.Equal(2, MiveLix_IV.EditCell("", 2, 2, 5))
        Assert.Equal("2", MiveLix_IV.Status(7))
        Assert.Equal("  Intel P4 = Всего 2", MiveLix_IV.ReadCell("", 1, 2))
        Assert.Equal("5", MiveLix_IV.ReadCell("", 2, 2))
    End Sub

    <Fact>
    Public Sub NamedColumnWinsOverNumber()
        ' The name "sum" wins over column 1, so "10" goes to column 3. The name is matched without
        ' case, so "SUM" reads it too.
        Dim r As Integer = MiveLix_IV.EditCell("", 1, 0, "a")
        MiveLix_IV.EditCell("sum", 1, r, "10")
        Assert.Equal("a", MiveLix_IV.ReadCell("", 1, r))
        Assert.Equal("10", MiveLix_IV.ReadCell("", 3, r))
        Assert.Equal("10", MiveLix_IV.ReadCell("SUM", 2, r))
    End Sub

    <Fact>
    Public Sub FindCellIgnoresCaseAndContinuesAfterTheRow()
        ' FindCell matches a part of the cell and ignores case, Cyrillic included. The last
        ' argument is the row after which the search starts: from 0 it finds row 1, from 1 it
        ' finds row 3, and from 3 it finds nothing and returns 0.
        MiveLix_IV.EditCell("", 1, 0, " HDD 30000 мегабайт ")
        MiveLix_IV.EditCell("", 1, 0, "mysql-1")
        MiveLix_IV.EditCell("", 1, 0, "hdd 2")
        Assert.Equal(1, MiveLix_IV.FindCell("", 1, "hdd", 0))
        Assert.Equal(3, MiveLix_IV.FindCell("", 1, "hdd", 1))
        Assert.Equal(0, MiveLix_IV.FindCell("", 1, "hdd", 3))
        Assert.Equal(1, MiveLix_IV.FindCell("", 1, "МЕГАБАЙТ"))
        Assert.Equal(2, MiveLix_IV.FindCell("", 1, "sql-", 0))
    End Sub

    <Fact>
    Public Sub FindCellITMatchesWholeCells()
        ' FindCellIT needs the whole cell to match, ignoring case. "FTP-ne" finds row 2 and not
        ' "ftp-neo", while "ftp-n" finds nothing.
        MiveLix_IV.EditCell("", 1, 0, "ftp-neo")
        MiveLix_IV.EditCell("", 1, 0, "ftp-ne")
        Assert.Equal(2, MiveLix_IV.FindCellIT("", 1, "FTP-ne", 0))
        Assert.Equal(0, MiveLix_IV.FindCellIT("", 1, "ftp-n", 0))
    End Sub

    <Fact>
    Public Sub EditTabPastTheEndAppends()
        ' Item 0 appends and returns the new index, 1. Item 100 lies past the end and also
        ' appends, as item 2. Item 1 replaces the existing item in place, and FiXTab then counts 2
        ' items.
        Dim r As Integer = MiveLix_IV.EditCell("", 1, 0, "mail-box")
        Assert.Equal(1, MiveLix_IV.EditTab("", 2, r, 0, "pass"))
        Assert.Equal(2, MiveLix_IV.EditTab("", 2, r, 100, "10"))
        Assert.Equal(1, MiveLix_IV.EditTab("", 2, r, 1, "new"))
        Assert.Equal("new", MiveLix_IV.ReadTab("", 2, r, 1))
        Assert.Equal("10", MiveLix_IV.ReadTab("", 2, r, 2))
        Assert.Equal(2, MiveLix_IV.FiXTab("", 2, r))
    End Sub

    <Fact>
    Public Sub DelCellMovesLaterRowsUp()
        ' Deleting row 2 removes "b", moves "c" up into row 2 and leaves 2 rows.
        MiveLix_IV.EditCell("", 1, 0, "a")
        MiveLix_IV.EditCell("", 1, 0, "b")
        MiveLix_IV.EditCell("", 1, 0, "c")
        MiveLix_IV.DelCell(2)
        Assert.Equal("2", MiveLix_IV.Status(7))
        Assert.Equal("c", MiveLix_IV.ReadCell("", 1, 2))
    End Sub

    <Fact>
    Public Sub ReadsOutOfRangeGiveEmptyText()
        ' Row 0, rows past the end and items past the end all read as "". Editing a row more than
        ' one past the end returns -1 and adds nothing.
        Dim r As Integer = MiveLix_IV.EditCell("", 1, 0, "a")
        Assert.Equal("", MiveLix_IV.ReadCell("", 1, 0))
        Assert.Equal("", MiveLix_IV.ReadCell("", 1, r + 1))
        Assert.Equal("", MiveLix_IV.ReadTab("", 3, r, 5))
        Assert.Equal(-1, MiveLix_IV.EditCell("", 1, r + 5, "x"))
    End Sub

    <Fact>
    Public Sub NothingLoadedGivesTheError()
        ' After a failed connect, the sk database is no longer loaded either. Reads then return
        ' the error text instead of throwing.
        Assert.NotEqual("ok", MiveLix_IV.Connect_db("888", "888", root & "\missing"))
        Assert.Equal("error: База данных не загружена !", MiveLix_IV.ReadCell("", 1, 1))
        Assert.Equal("error: База данных не загружена !", MiveLix_IV.ReadTab("", 2, 1, 1))
        Assert.Equal("error: База данных не загружена !", MiveLix_IV.Status(7))
    End Sub

    <Fact>
    Public Sub ChangeIsOnDiskForTheNextConnect()
        ' After OffConnect, a new connect (here with a trailing backslash) finds the row and its
        ' column 3 item. FindTab reports "(!)" as item 1.
        Dim r As Integer = MiveLix_IV.EditCell("", 1, 0, "exploit 1")
        MiveLix_IV.EditTab("", 3, r, 0, "(!) Мне нужен SQL сервер")
        MiveLix_IV.OffConnect()
        Assert.Equal("ok", MiveLix_IV.Connect_db("888", "888", root & "\sk\"))
        Assert.Equal("exploit 1", MiveLix_IV.ReadCell("", 1, r))
        Assert.Equal(1, MiveLix_IV.FindTab("", 3, r, "(!)", 0))
    End Sub

    <Fact>
    Public Sub MD0IsTheSameForTheSameText()
        ' MD0 gives the same text for the same input, tells case apart and returns at least 27
        ' characters.
        Assert.Equal(MiveLix_IV.MD0("Neo"), MiveLix_IV.MD0("Neo"))
        Assert.NotEqual(MiveLix_IV.MD0("Neo"), MiveLix_IV.MD0("neo"))
        Assert.True(MiveLix_IV.MD0("1").Length >= 27)
    End Sub
End Class
