Public Class StartTests

    <Fact>
    Public Sub EncodeAndAesRoundTripAndStayDeterministic()
        Dim thai As String = "เงินเดือน 12,500.50"
        Assert.Equal(thai, Decode(Encode(thai)))
        Assert.Equal(Encode(thai), Encode(thai))
        Assert.DoesNotContain("'", Encode(thai))
        Assert.Equal("", Decode(DBNull.Value))
        Assert.Equal("o0ai9PfSwkoaOIpVffq3uQ==", AES_Encrypt("admin", "123456"))
        Assert.Equal("admin", AES_Decrypt("o0ai9PfSwkoaOIpVffq3uQ==", "123456"))
    End Sub

    <Fact>
    Public Sub FailingQueryShowsItsMessageAndGivesAnEmptyTable()
        FreshStart()
        Using d As New Dialogs()
            Dim dt As DataTable = dbSELECT("SELECT nothing FROM no_such_table")
            Assert.NotNull(dt)
            Assert.Equal(0, dt.Rows.Count)
        End Using
    End Sub
    <Fact>
    Public Sub RunNumbersCountPerSeries()
        FreshStart()
        Assert.Equal("HR000001", getRunNumber("HR"))
        Assert.Equal("HR000002", getRunNumber("HR"))
        Assert.Equal("RC000001", getRunNumber("RC"))
    End Sub

    <Fact>
    Public Sub RightsComeFromTheSignedInUsersRow()
        FreshStart()
        dbSAVE("INSERT INTO RightRef(Username, sys_company) VALUES('clerk', 1)")
        Assert.Equal(0, GetRight("sys_company"))
        userName = "admin"
        Assert.Equal(2, GetRight("sys_company"))
        Assert.Equal(2, GetRight_PIM("Ref_PIM_Race"))
        Assert.Equal(0, GetRight("no_such_right"))
        userName = "clerk"
        Assert.Equal(1, GetRight("sys_company"))
        Assert.Equal(0, GetRight_APP("user"))
    End Sub
End Class
