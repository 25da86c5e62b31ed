''' <summary>
''' Checks the shared helpers (encoding, queries, run numbers, rights) and then the login window
''' driving main. Each test begins with FreshStart. Tests that open windows queue answers in a
''' Dialogs, which are used in the order the program raises message boxes and modal windows, so an
''' added or removed prompt shifts every later answer. SignInToMain signs in as admin and returns
''' the one main window, leaving main's dialogs to the caller's Dialogs.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub EncodeAndAesRoundTripAndStayDeterministic()
        Dim thai As String = "เงินเดือน 12,500.50"
        Assert.Equal(thai, Decode(Encode(thai)))
        Assert.Equal(Encode(thai), Encode(thai))
        Assert.DoesNotContain("'", Encode(thai))
        Assert.Equal("", Decode(DBNull.Value))
        ' The expected ciphertext is fixed, so encryption must give the same output for the same
        ' text and key on every run.
        Assert.Equal("o0ai9PfSwkoaOIpVffq3uQ==", AES_Encrypt("admin", "123456"))
        Assert.Equal("admin", AES_Decrypt("o0ai9PfSwkoaOIpVffq3uQ==", "123456"))
    End Sub

    <Fact>
    Public Sub FailingQueryShowsItsMessageAndGivesAnEmptyTable()
        FreshStart()
        Using d As New Dialogs()
            ' The failing query's message is taken by Dialogs, and dbSELECT still returns a table
            ' rather than Nothing.
            Dim dt As DataTable = dbSELECT("SELECT nothing FROM no_such_table")
            Assert.NotNull(dt)
            Assert.Equal(0, dt.Rows.Count)
        End Using
    End Sub
    <Fact>
    Public Sub RunNumbersCountPerSeries()
        FreshStart()
        ' Each prefix keeps its own counter, padded to six digits: HR goes 000001 then 000002
        ' while RC starts again at 000001.
        Assert.Equal("HR000001", getRunNumber("HR"))
        Assert.Equal("HR000002", getRunNumber("HR"))
        Assert.Equal("RC000001", getRunNumber("RC"))
    End Sub

    <Fact>
    Public Sub RightsComeFromTheSignedInUsersRow()
        FreshStart()
        dbSAVE("INSERT INTO RightRef(Username, sys_company) VALUES('clerk', 1)")
        ' With no user set, the right is 0; as admin it is 2 both here and through GetRight_PIM,
        ' and a right name that does not exist gives 0.
        Assert.Equal(0, GetRight("sys_company"))
        userName = "admin"
        Assert.Equal(2, GetRight("sys_company"))
        Assert.Equal(2, GetRight_PIM("Ref_PIM_Race"))
        Assert.Equal(0, GetRight("no_such_right"))
        userName = "clerk"
        ' For clerk the value comes from that user's RightRef row: 1 as inserted, and 0 for a
        ' right the insert left unset.
        Assert.Equal(1, GetRight("sys_company"))
        Assert.Equal(0, GetRight_APP("user"))
    End Sub

    ''' <summary>Signs in through the login window as the program starts it; main asks about the Kanit font (No).</summary>
    Private Shared Function SignInToMain(d As Dialogs) As app_main.main
        ' Uses the program's default login instance, the one LogOutReturnsToAnEmptyLoginWindow
        ' reads again after logout.
        Dim f As app_main.login = app_main.My.MyProject.Forms.login
        f.Show()
        f.tUsr.Text = "admin"
        f.tPwd.Text = "admin"
        f.bLogin.PerformClick()
        Return Application.OpenForms.OfType(Of app_main.main)().Single()
    End Function

    <Fact>
    Public Sub SignInOpensMainAndAWrongPasswordIsRefused()
        FreshStart()
        ' OK answers the wrong-password message, and No answers main's font question once sign-in
        ' succeeds.
        Using d As New Dialogs(DialogResult.OK, DialogResult.No)
            Dim f As app_main.login = app_main.My.MyProject.Forms.login
            f.Show()
            f.tUsr.Text = "admin"
            f.tPwd.Text = "wrong"
            f.bLogin.PerformClick()
            Assert.Equal("ชื่อหรือรหัสผ่านไม่ถูกต้อง !", d.Messages.Single())
            Assert.Empty(Application.OpenForms.OfType(Of app_main.main)())

            f.tPwd.Text = "admin"
            f.bLogin.PerformClick()
            Dim m As app_main.main = Application.OpenForms.OfType(Of app_main.main)().Single()
            ' A successful sign-in hides the login window rather than closing it.
            Assert.False(f.Visible)
            Assert.Equal("Administrator", userNameFULL)
            Assert.Equal("Company | Administrator", m.Text)
            Assert.Equal("Dormitory rent", m.m_dorm.Text)
            m.Close()
        End Using
    End Sub

    <Fact>
    Public Sub LockScreenAsksThePasswordToUnlock()
        FreshStart()
        ' After No to the font question, Yes and the handler answer the next two prompts, the last
        ' being a login window whose user name cannot be changed.
        Using d As New Dialogs(DialogResult.No, DialogResult.Yes,
                               New Action(Of Form)(Sub(f)
                                                       Dim l As app_main.login = f
                                                       Assert.False(l.tUsr.Enabled)
                                                       l.tPwd.Text = "admin"
                                                       l.bLogin.PerformClick()
                                                   End Sub))
            Dim m As app_main.main = SignInToMain(d)
            m.m_leavetype.PerformClick()
            Dim child As Form = m.MdiChildren.Single()
            m.M_LockScreen.PerformClick()
            ' Locking disables main's menu and its child window but leaves main enabled, so it can
            ' still take keys.
            Assert.False(m.MenuStrip1.Enabled Or child.Enabled)
            ' Ctrl+L reaches main's KeyDown only while main itself takes keys.
            Assert.True(m.Enabled)
            ' OnKeyDown is called by reflection to press Ctrl+L, which brings up the unlock login
            ' that the queued handler fills.
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m, {New KeyEventArgs(Keys.Control Or Keys.L)})
            Assert.True(m.MenuStrip1.Enabled And child.Enabled)
            m.Close()
        End Using
    End Sub

    <Fact>
    Public Sub LogOutReturnsToAnEmptyLoginWindow()
        FreshStart()
        Using d As New Dialogs(DialogResult.No)
            Dim m As app_main.main = SignInToMain(d)
            ' Logging out disposes main and shows the default login again with both fields
            ' cleared.
            m.M_fmLogin.PerformClick()
            Assert.True(m.IsDisposed)
            Dim f As app_main.login = app_main.My.MyProject.Forms.login
            Assert.True(f.Visible)
            Assert.Equal("", f.tUsr.Text)
            Assert.Equal("", f.tPwd.Text)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub LanguageToggleRelocalisesTheMenuAndIsSaved()
        FreshStart()
        Using d As New Dialogs(DialogResult.No, DialogResult.No)
            Dim m As app_main.main = SignInToMain(d)
            Dim english As String = m.M_About.Text
            m.bLanguage.PerformClick()
            ' The toggle stores the new language in the Language table and in currentLanguage;
            ' starting from English, one press gives "th".
            Assert.Equal("th", dbSELECT("SELECT current FROM Language").Rows(0)(0))
            Assert.Equal("th", currentLanguage)
            Assert.NotEqual(english, m.M_About.Text)
            m.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheProduct()
        FreshStart()
        Dim shown As String = ""
        Using d As New Dialogs(DialogResult.No,
                               New Action(Of Form)(Sub(f)
                                                       ' The product label is read before OK closes the
                                                       ' modal about window, so the value survives it.
                                                       shown = CType(f, app_main.about).lProduct.Text
                                                       CType(f, app_main.about).bOK.PerformClick()
                                                   End Sub))
            Dim m As app_main.main = SignInToMain(d)
            m.M_About.PerformClick()
            Assert.Equal("mini Dorm", shown)
            m.Close()
        End Using
    End Sub
End Class
