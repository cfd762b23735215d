Imports System.IO
Imports System.Collections.Generic
Imports System.Linq
Imports System.Text.RegularExpressions

' MiveLix IV: a small single-connection file database engine.
' A database is a folder holding one config.dat (UTF-8 text):
'   MIVELIX4 / name= / login= / password= / info= / columns= / widths= / then [row] blocks
'   of "c=value" (one item) or "c.k=value" (item k of the list in column c).
' Connect_db makes one folder current; every other member works on it. Every change is
' written through at once. No member throws; reads give "" for bad rows/items/columns.
Public Module MiveLix_IV

    Private Const NotLoaded As String = "error: База данных не загружена !"
    Private Const Magic As String = "MIVELIX4"
    Private Const ConfigName As String = "config.dat"
    Private Const MaxCol As Integer = 4096, MaxItem As Integer = 100000

    ' One loaded database: its folder, header lines, column names and rows.
    ' A row is a list of cells (column 1 at index 0); a cell is a list of items (item 1 at index 0).
    Private Class Db
        Public Dir As String
        Public Head As New List(Of KeyValuePair(Of String, String))   ' header lines in file order
        Public Cols As New List(Of String)
        Public Rows As New List(Of List(Of List(Of String)))
    End Class

    Private Cur As Db = Nothing   ' the current database, Nothing when none is loaded

    ' ---------------------------------------------------------------- connection / structure

    ' Builds Path & <db> & "\config.dat" from the one-line token file Path & Name_db
    ' ("createdb4=<db>","createtable=<col>-<size>",...,"info=<text>","endbilding").
    Public Function Building_db(ByVal Path As String, ByVal Name_db As String, ByVal lo As String, ByVal pa As String) As String
        Try
            Dim baseDir As String = FindDir(Path)
            If baseDir Is Nothing Then Return "error: папка не найдена: " & Path
            Dim tokFile As String = System.IO.Path.Combine(baseDir, NormPath(Name_db))
            If Not File.Exists(tokFile) Then tokFile = Path & Name_db   ' written verbatim by a caller without MONO_IOMAP
            Dim bytes As Byte() = File.ReadAllBytes(tokFile)
            Dim line As String
            Try
                line = New System.Text.UTF8Encoding(False, True).GetString(bytes)
            Catch ex As Exception
                line = System.Text.Encoding.Default.GetString(bytes)
            End Try
            line = line.Replace(ChrW(&HFEFF), "").Replace(vbCr, ",").Replace(vbLf, ",")

            Dim d As New Db
            Dim dbName As String = "", info As String = "", widths As New List(Of String)
            For Each tok As String In line.Split(","c)
                Dim t As String = tok.Trim().Trim(""""c).Trim()
                If t.Equals("endbilding", StringComparison.OrdinalIgnoreCase) Then Exit For
                Dim eq As Integer = t.IndexOf("="c)
                If eq <= 0 Then Continue For   ' stray piece (e.g. part of CurDir after a comma)
                Dim key As String = t.Substring(0, eq).ToLowerInvariant(), val As String = t.Substring(eq + 1)
                If key = "createdb4" OrElse key = "createdb" Then
                    dbName = val
                ElseIf key = "createtable" Then
                    Dim dash As Integer = val.LastIndexOf("-"c)
                    d.Cols.Add(If(dash > 0, val.Substring(0, dash), val))
                    widths.Add(If(dash > 0, val.Substring(dash + 1), ""))
                ElseIf key = "info" Then
                    info = val
                End If
            Next
            dbName = NormPath(dbName).Trim("/"c, "\"c)
            If dbName = "" Then Return "error: не указано имя базы данных (createdb4=)"

            d.Dir = FindDir(System.IO.Path.Combine(baseDir, dbName))
            If d.Dir Is Nothing Then d.Dir = Directory.CreateDirectory(System.IO.Path.Combine(baseDir, dbName)).FullName
            Dim h As String() = {"name", dbName, "login", If(lo, ""), "password", If(pa, ""), "info", info,
                                 "columns", String.Join(",", d.Cols), "widths", String.Join(",", widths)}
            For i As Integer = 0 To h.Length - 1 Step 2
                d.Head.Add(New KeyValuePair(Of String, String)(h(i), h(i + 1)))
            Next
            If Not Save(d) Then Return "error: не удалось записать " & ConfigName
            Return "ok"
        Catch ex As Exception
            Return "error: " & ex.Message
        End Try
    End Function

    ' Makes the database in folder `path` current, always re-reading config.dat.
    ' On any failure nothing stays loaded. Login and password are stored but not checked.
    Public Function Connect_db(ByVal login As String, ByVal pass As String, ByVal path As String) As String
        Cur = Nothing
        Try
            Dim dir As String = FindDir(path)
            If dir Is Nothing Then Return "error: папка базы данных не найдена: " & path
            If Not File.Exists(System.IO.Path.Combine(dir, ConfigName)) Then Return "error: нет " & ConfigName & " в " & path
            Cur = Load(dir)
            Return "ok"
        Catch ex As Exception
            Cur = Nothing
            Return "error: " & ex.Message
        End Try
    End Function

    ' Unloads the current database (nothing to flush: every change is already on disk).
    Public Sub OffConnect()
        Cur = Nothing
    End Sub

    ' Folder of the current database, "" when none is loaded (Form1.AddMail reopens it after its own).
    Public Function CurrentDb() As String
        Return If(Cur Is Nothing, "", Cur.Dir)
    End Function

    Public Function DirectoryE(ByVal path As String) As Boolean
        Return FindDir(path) IsNot Nothing
    End Function

    ' Status(7) = number of rows as text; other codes give "".
    Public Function Status(ByVal code As Integer) As String
        If Cur Is Nothing Then Return NotLoaded
        Return If(code = 7, CStr(Cur.Rows.Count), "")
    End Function

    ' ---------------------------------------------------------------- cells

    ' A list cell reads as its items joined with "|".
    Public Function ReadCell(ByVal Name As String, ByVal No As Integer, ByVal row As Integer) As String
        If Cur Is Nothing Then Return NotLoaded
        Return CellText(row, ColOf(Name, No))
    End Function

    ' Row 0 appends a new row; returns the row written, or -1 (bad row/column, nothing loaded, write failed).
    Public Function EditCell(ByVal Name As String, ByVal No As Integer, ByVal row As Integer, ByVal value As String) As Integer
        If Not Writable() Then Return -1
        Dim c As Integer = ColOf(Name, No)
        If c = 0 OrElse row < 0 OrElse row > Cur.Rows.Count Then Return -1
        If row = 0 Then Cur.Rows.Add(New List(Of List(Of String))) : row = Cur.Rows.Count
        Dim cell As List(Of String) = GetCell(row, c, True)
        cell.Clear() : cell.Add(If(value, ""))
        Return If(Save(Cur), row, -1)
    End Function

    ' Removes a row; later rows move up one.
    Public Sub DelCell(ByVal row As Integer)
        If Not Writable() OrElse row < 1 OrElse row > Cur.Rows.Count Then Exit Sub
        Cur.Rows.RemoveAt(row - 1)
        Save(Cur)
    End Sub

    ' First row after `after` whose cell contains text (ignoring case); 0 if none, -1 on error.
    Public Function FindCell(ByVal Name As String, ByVal No As Integer, ByVal text As String, Optional ByVal after As Integer = 0) As Integer
        Return FindRow(Name, No, text, after, False)
    End Function

    ' Like FindCell, but the whole cell must equal text (ignoring case).
    Public Function FindCellIT(ByVal Name As String, ByVal No As Integer, ByVal text As String, Optional ByVal after As Integer = 0) As Integer
        Return FindRow(Name, No, text, after, True)
    End Function

    ' ---------------------------------------------------------------- tabs (1-based item lists)

    Public Function ReadTab(ByVal Name As String, ByVal No As Integer, ByVal row As Integer, ByVal item As Integer) As String
        If Cur Is Nothing Then Return NotLoaded
        Dim cell As List(Of String) = GetCell(row, ColOf(Name, No), False)
        If cell Is Nothing OrElse item < 1 OrElse item > cell.Count Then Return ""
        Return cell(item - 1)
    End Function

    ' Overwrites item 1..count; item <= 0 or > count appends. Returns the index written, or -1.
    Public Function EditTab(ByVal Name As String, ByVal No As Integer, ByVal row As Integer, ByVal item As Integer, ByVal value As String) As Integer
        If Not Writable() Then Return -1
        Dim c As Integer = ColOf(Name, No)
        If c = 0 OrElse row < 1 OrElse row > Cur.Rows.Count Then Return -1
        Dim cell As List(Of String) = GetCell(row, c, True)
        If item < 1 OrElse item > cell.Count Then
            cell.Add(If(value, "")) : item = cell.Count
        Else
            cell(item - 1) = If(value, "")
        End If
        Return If(Save(Cur), item, -1)
    End Function

    ' Blanks the item in place, then drops trailing empty items.
    Public Sub DelTab(ByVal Name As String, ByVal No As Integer, ByVal row As Integer, ByVal item As Integer)
        If Not Writable() Then Exit Sub
        Dim cell As List(Of String) = GetCell(row, ColOf(Name, No), False)
        If cell Is Nothing OrElse item < 1 OrElse item > cell.Count Then Exit Sub
        cell(item - 1) = ""
        While cell.Count > 0 AndAlso cell(cell.Count - 1) = ""
            cell.RemoveAt(cell.Count - 1)
        End While
        Save(Cur)
    End Sub

    ' First item after `after` that contains text (ignoring case); 0 if none, -1 on error.
    Public Function FindTab(ByVal Name As String, ByVal No As Integer, ByVal row As Integer, ByVal text As String, Optional ByVal after As Integer = 0) As Integer
        If Cur Is Nothing Then Return -1
        Dim c As Integer = ColOf(Name, No)
        If c = 0 Then Return -1
        Dim cell As List(Of String) = GetCell(row, c, False)
        If cell Is Nothing OrElse String.IsNullOrEmpty(text) Then Return 0
        For i As Integer = Math.Max(after, 0) + 1 To cell.Count
            If cell(i - 1).IndexOf(text, StringComparison.OrdinalIgnoreCase) >= 0 Then Return i
        Next
        Return 0
    End Function

    ' Number of items in the cell; 0 on any error.
    Public Function FiXTab(ByVal Name As String, ByVal No As Integer, ByVal row As Integer) As Integer
        If Cur Is Nothing Then Return 0
        Dim cell As List(Of String) = GetCell(row, ColOf(Name, No), False)
        Return If(cell Is Nothing, 0, cell.Count)
    End Function

    ' ---------------------------------------------------------------- misc

    ' 32-char lowercase hex MD5 of the UTF-8 bytes of text.
    Public Function MD0(ByVal text As String) As String
        Using md5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
            Dim hash As Byte() = md5.ComputeHash(System.Text.Encoding.UTF8.GetBytes(If(text, "")))
            Return String.Concat(hash.Select(Function(b) b.ToString("x2")))
        End Using
    End Function

    ' ---------------------------------------------------------------- helpers

    ' Column number for (Name, No): a non-empty Name wins (case-insensitive); an unknown
    ' name falls back to No > 0. Returns 0 for "no such column".
    Private Function ColOf(ByVal Name As String, ByVal No As Integer) As Integer
        If Cur Is Nothing Then Return 0
        If Not String.IsNullOrEmpty(Name) Then
            For i As Integer = 0 To Cur.Cols.Count - 1
                If String.Equals(Cur.Cols(i).Trim(), Name.Trim(), StringComparison.OrdinalIgnoreCase) Then Return i + 1
            Next
        End If
        Return If(No > 0 AndAlso No <= MaxCol, No, 0)
    End Function

    ' The cell at (row, col), or Nothing if out of range; with grow the row gets enough cells.
    Private Function GetCell(ByVal row As Integer, ByVal col As Integer, ByVal grow As Boolean) As List(Of String)
        If Cur Is Nothing OrElse col < 1 OrElse row < 1 OrElse row > Cur.Rows.Count Then Return Nothing
        Dim r As List(Of List(Of String)) = Cur.Rows(row - 1)
        If col > r.Count Then
            If Not grow Then Return Nothing
            While r.Count < col : r.Add(New List(Of String)) : End While
        End If
        Return r(col - 1)
    End Function

    Private Function CellText(ByVal row As Integer, ByVal col As Integer) As String
        Dim cell As List(Of String) = GetCell(row, col, False)
        Return If(cell Is Nothing, "", String.Join("|", cell))
    End Function

    Private Function FindRow(ByVal Name As String, ByVal No As Integer, ByVal text As String, ByVal after As Integer, ByVal exact As Boolean) As Integer
        If Cur Is Nothing Then Return -1
        Dim c As Integer = ColOf(Name, No)
        If c = 0 Then Return -1
        If String.IsNullOrEmpty(text) Then Return 0
        For r As Integer = Math.Max(after, 0) + 1 To Cur.Rows.Count
            Dim v As String = CellText(r, c)
            If If(exact, String.Equals(v, text, StringComparison.OrdinalIgnoreCase),
                  v.IndexOf(text, StringComparison.OrdinalIgnoreCase) >= 0) Then Return r
        Next
        Return 0
    End Function

    ' A change may be made only while a database is loaded and its folder still exists.
    Private Function Writable() As Boolean
        Return Cur IsNot Nothing AndAlso Directory.Exists(Cur.Dir)
    End Function

    ' "\" to the platform separator (Mono on Unix), Nothing to "".
    Private Function NormPath(ByVal p As String) As String
        If p Is Nothing Then Return ""
        If System.IO.Path.DirectorySeparatorChar <> "\"c Then p = p.Replace("\"c, System.IO.Path.DirectorySeparatorChar)
        Return p
    End Function

    ' Full path of an existing folder (trailing "\", "\\" and "..\" allowed), or Nothing.
    ' On a case-sensitive file system a folder differing only in case is accepted too.
    Private Function FindDir(ByVal p As String) As String
        Try
            p = NormPath(p)
            If p.Trim() = "" Then Return Nothing
            Dim full As String = System.IO.Path.GetFullPath(p)
            If Directory.Exists(full) Then
                Dim t As String = full.TrimEnd(System.IO.Path.DirectorySeparatorChar)
                Return If(t = "" OrElse t.EndsWith(":", StringComparison.Ordinal), full, t)
            End If
            If System.IO.Path.DirectorySeparatorChar = "\"c OrElse Not full.StartsWith("/", StringComparison.Ordinal) Then Return Nothing
            Dim dir As String = "/"
            For Each seg As String In full.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim nxt As String = System.IO.Path.Combine(dir, seg)
                If Not Directory.Exists(nxt) Then
                    nxt = Directory.GetDirectories(dir).FirstOrDefault(
                        Function(x) String.Equals(System.IO.Path.GetFileName(x), seg, StringComparison.OrdinalIgnoreCase))
                    If nxt Is Nothing Then Return Nothing
                End If
                dir = nxt
            Next
            Return dir
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ' Reads config.dat of folder dir (UTF-8 with or without BOM, CRLF or LF).
    Private Function Load(ByVal dir As String) As Db
        Dim d As New Db With {.Dir = dir}
        Dim all As String = File.ReadAllText(System.IO.Path.Combine(dir, ConfigName), System.Text.Encoding.UTF8)
        Dim row As List(Of List(Of String)) = Nothing, first As Boolean = True
        For Each raw As String In all.Split(ChrW(10))
            Dim ln As String = If(raw.EndsWith(vbCr, StringComparison.Ordinal), raw.Substring(0, raw.Length - 1), raw)
            If first Then
                first = False : ln = ln.TrimStart(ChrW(&HFEFF))
                If ln.Trim() = Magic Then Continue For
            End If
            If ln.StartsWith(";", StringComparison.Ordinal) OrElse ln.Trim() = "" Then Continue For
            If ln.Trim().Equals("[row]", StringComparison.OrdinalIgnoreCase) Then
                row = New List(Of List(Of String)) : d.Rows.Add(row) : Continue For
            End If
            Dim eq As Integer = ln.IndexOf("="c)
            If eq < 0 Then Continue For
            Dim key As String = ln.Substring(0, eq).Trim(), val As String = Unescape(ln.Substring(eq + 1))
            If row Is Nothing Then
                d.Head.Add(New KeyValuePair(Of String, String)(key, val))
                If key.Equals("columns", StringComparison.OrdinalIgnoreCase) AndAlso val <> "" Then d.Cols = val.Split(","c).ToList()
                Continue For
            End If
            ' cell line: "c" or "c.k"
            Dim parts As String() = key.Split("."c), c As Integer, k As Integer = 1
            If parts.Length > 2 OrElse Not Integer.TryParse(parts(0), c) OrElse c < 1 OrElse c > MaxCol Then Continue For
            If parts.Length = 2 AndAlso (Not Integer.TryParse(parts(1), k) OrElse k < 1 OrElse k > MaxItem) Then Continue For
            While row.Count < c : row.Add(New List(Of String)) : End While
            Dim cell As List(Of String) = row(c - 1)
            While cell.Count < k : cell.Add("") : End While
            cell(k - 1) = val
        Next
        Return d
    End Function

    ' Writes config.dat (UTF-8 without BOM, CRLF) through a temp file. False on failure;
    ' never creates the folder.
    Private Function Save(ByVal d As Db) As Boolean
        Dim target As String = System.IO.Path.Combine(d.Dir, ConfigName), tmp As String = target & ".tmp"
        Try
            If Not Directory.Exists(d.Dir) Then Return False
            Dim sb As New System.Text.StringBuilder()
            sb.Append(Magic).Append(vbCrLf)
            For Each kv As KeyValuePair(Of String, String) In d.Head
                sb.Append(kv.Key).Append("="c).Append(Escape(kv.Value)).Append(vbCrLf)
            Next
            For Each r As List(Of List(Of String)) In d.Rows
                sb.Append("[row]").Append(vbCrLf)
                For c As Integer = 1 To r.Count
                    Dim cell As List(Of String) = r(c - 1)
                    If cell.Count = 1 Then
                        sb.Append(c).Append("="c).Append(Escape(cell(0))).Append(vbCrLf)
                    ElseIf cell.Count > 1 Then
                        For k As Integer = 1 To cell.Count
                            sb.Append(c).Append("."c).Append(k).Append("="c).Append(Escape(cell(k - 1))).Append(vbCrLf)
                        Next
                    End If
                Next
            Next
            File.WriteAllText(tmp, sb.ToString(), New System.Text.UTF8Encoding(False))
            If Not File.Exists(target) Then
                File.Move(tmp, target)
            Else
                Try
                    File.Replace(tmp, target, Nothing)
                Catch ex As Exception   ' file systems without Replace support
                    File.Delete(target) : File.Move(tmp, target)
                End Try
            End If
            Return True
        Catch ex As Exception
            Try : If File.Exists(tmp) Then File.Delete(tmp)
            Catch : End Try
            Return False
        End Try
    End Function

    ' Escapes: CR -> \r, LF -> \n, and a "\" that would start an escape is doubled; other "\" stay literal.
    Private Function Escape(ByVal v As String) As String
        Return Regex.Replace(If(v, ""), "\\(?=[\\nr\r\n])", "\\").Replace(vbCr, "\r").Replace(vbLf, "\n")
    End Function

    Private Function Unescape(ByVal v As String) As String
        Return Regex.Replace(v, "\\([\\nr])", Function(m) If(m.Groups(1).Value = "n", vbLf, If(m.Groups(1).Value = "r", vbCr, "\")))
    End Function

End Module
