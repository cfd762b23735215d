Imports System.IO

' The shipped data folder game/: every database opens with the login its activ uses and holds its rows.
Public Class DataTests
    <Fact>
    Public Sub EachDatabaseOpensWithItsLoginAndHoldsItsRows()
        GameFolder.Fresh()
        Dim dbs As String(,) = {
            {"gameplay\mail", "888", "888", "2"}, {"gameplay\files", "888", "888", "2"},
            {"gameplay\user", "888", "888", "2"}, {"gameplay\prog", "888", "888", "2"},
            {"gameplay\offline", "888", "888", "4"}, {"lib\online", "null", "null", "4"},
            {"lib\expl\", "12345", "null", "4"}, {"lib\websoft\", "null", "", "2"},
            {"gameplay\bank", "888", "888", "3"}, {"gameplay\player\", "0", "", "4"},
            {"lib\soft\", "you", " lox", "2"}, {"gameplay\listexpl\", "888", "888", "1"},
            {"lib\skill\", "1111", "0101", "5"}, {"gameplay\listbd\", "888", "888", "1"},
            {"gameplay\news", "888", "888", "2"}, {"gameplay\mission", "888", "888", "2"},
            {"gameplay\dossier", "888", "888", "3"}, {"gameplay\ddos", "888", "888", "1"}}
        For i As Integer = 0 To dbs.GetLength(0) - 1
            Assert.Equal("ok", MiveLix_IV.Connect_db(dbs(i, 1), dbs(i, 2), CurDir() & "\" & dbs(i, 0)))
            Assert.Equal(dbs(i, 3), MiveLix_IV.Status(7))
            Assert.NotEqual("", MiveLix_IV.ReadCell("", 1, CInt(dbs(i, 3))))
        Next
        MiveLix_IV.Connect_db("888", "888", CurDir() & "\gameplay\user")
        Assert.Equal(20, MiveLix_IV.FiXTab("", 2, 1))
        MiveLix_IV.Connect_db("888", "888", CurDir() & "\gameplay\mission")
        For r As Integer = 1 To 2
            Assert.True(File.Exists("lib/scenario/chat_" & MiveLix_IV.ReadCell("chat", 0, r) & ".dat"))
        Next
        For Each f As String In {"gameplay/dimin/matrix.txt", "gameplay/dimin/report.txt", "wav/Sound 2.mp3"}
            Assert.True(File.Exists(f), f)
        Next
    End Sub
End Class
