Imports System.Text.RegularExpressions

''' <summary>
''' Checks that the schema builds both in the local file and on the server and that each view it
''' creates can be queried, then that writes follow connString_mySql. EveryViewAnswers takes the
''' view names from DB/schema.sql, expects 20 of them, and runs a SELECT on each.
''' </summary>
Public Class SchemaTests

    Private Shared Sub EveryViewAnswers()
        Dim views = Regex.Matches(File.ReadAllText(Path.Combine("DB", "schema.sql")), "CREATE VIEW (\w+)").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToList()
        Assert.Equal(20, views.Count)
        Using d As New Dialogs()
            For Each v As String In views
                dbSELECT("SELECT * FROM " & v)
            Next
            ' A failing query shows a message box rather than throwing, so an empty list of
            ' messages is what proves each view ran.
            Assert.Empty(d.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub SchemaLoadsAndEveryViewAnswersOnBothEngines()
        FreshStart()
        Assert.Equal(1, dbSELECT("SELECT * FROM Login WHERE Username='admin'").Rows.Count)
        EveryViewAnswers()

        FreshServer()
        connString_mySql = ServerDb
        Assert.Equal(1, dbSELECT("SELECT * FROM Login WHERE Username='admin'").Rows.Count)
        EveryViewAnswers()
    End Sub

    <Fact>
    Public Sub QueriesGoToSqliteUntilTheServerIsNamed()
        FreshServer()
        dbSAVE("UPDATE Login SET Owner=@p0", "on the desktop file")
        connString_mySql = ServerDb
        dbSAVE("UPDATE Login SET Owner=@p0", "on the server")
        Assert.Equal("on the server", dbSELECT("SELECT Owner FROM Login").Rows(0)(0))
        ' With the server string cleared, the read must return the first write, so the two writes
        ' went to separate stores.
        connString_mySql = ""
        Assert.Equal("on the desktop file", dbSELECT("SELECT Owner FROM Login").Rows(0)(0))
    End Sub
End Class
