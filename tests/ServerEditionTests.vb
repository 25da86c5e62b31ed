Imports System.Reflection
Imports MySql.Data.MySqlClient

''' <summary>The server edition: settings through dbconfig, sign-in, pictures and attachments on MariaDB.</summary>
Public Class ServerEditionTests

    ''' <summary>
    ''' Opens its own connection straight to ServerDb, so reads and changes here bypass dbSELECT and
    ''' dbSAVE and whatever connString_mySql currently points at; the tests use it to change the
    ''' server without the program knowing.
    ''' </summary>
    Private Shared Function ServerValue(sql As String) As Object
        Using c As New MySqlConnection(ServerDb)
            c.Open()
            Return New MySqlCommand(sql, c).ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Calls Control's protected On&lt;eventName&gt; method by reflection, since no public member
    ''' raises mouse events; the arguments make a left-button double click (count 2) at 5,5.
    ''' </summary>
    Private Shared Sub RaiseMouse(c As Control, eventName As String)
        GetType(Control).GetMethod("On" & eventName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)})
    End Sub

    <Fact>
    Public Sub DbconfigSavesTheSettingsThatLoginSignsInWithOnTheServer()
        FreshServer()
        ' Two dialogs raised while saving are answered OK in turn.
        Using d As New Dialogs(DialogResult.OK, DialogResult.OK)
            Dim f As New tool.dbconfig
            f.Show()
            Assert.Equal("127.0.0.1", f.tServer.Text)
            f.tServer.Text = "localhost"
            f.bSave.PerformClick()
            f.Dispose()
        End Using
        ' Clearing the server string sends the next read to the local file, where dbconfig stored
        ' the server name encrypted.
        connString_mySql = ""
        Assert.Equal("localhost", AES_Decrypt(dbSELECT("SELECT Server FROM DB").Rows(0)(0), "123456"))

        ' The server's own password for admin, so only a sign-in against the server can pass.
        ServerValue("UPDATE Login SET Password='" & AES_Encrypt("on-server", "123456") & "'")
        ' One OK answers the single wrong-password message the first attempt raises.
        Using d As New Dialogs(DialogResult.OK)
            Dim l As New app_main.login With {.isCallFromOther = True}
            l.Show()
            ' Showing login already builds connString_mySql from the saved settings, before anyone
            ' signs in.
            Assert.Contains("Server=localhost;", connString_mySql)
            l.tUsr.Text = "admin"
            l.tPwd.Text = "admin"
            l.bLogin.PerformClick()
            ' The local file's admin still has "admin", but the server row was changed, so this
            ' refusal shows the password was checked against the server.
            Assert.Equal("ชื่อหรือรหัสผ่านไม่ถูกต้อง !", d.Messages.Single())
            l.tPwd.Text = "on-server"
            l.bLogin.PerformClick()
            Assert.Equal(DialogResult.OK, l.DialogResult)
            Assert.Equal("admin", userName)
        End Using
    End Sub

    <Fact>
    Public Sub PicturesAndAttachmentsAreStoredOnTheServer()
        FreshServer()
        connString_mySql = ServerDb
        Dim png As String = Path.Combine(Path.GetTempPath(), "server-logo.png")
        Using b As New Bitmap(40, 20)
            b.Save(png, Imaging.ImageFormat.Png)
        End Using
        Dim doc As String = Path.Combine(Path.GetTempPath(), "server-note.txt")
        File.WriteAllText(doc, "สัญญาเช่า 12 เดือน")

        ' The two queued answers fill the file dialogs in the order they open: the PNG for the
        ' picture's double click, then the text file for the add button.
        Using host As New Form, d As New Dialogs(New Action(Of Form)(Sub(f) FillFileDialog(f, png)),
                                                  New Action(Of Form)(Sub(f) FillFileDialog(f, doc)))
            Dim pic As New fn.ctrlPicture With {.picTable = "imageRoom", .picID = "R1", .AddLogApp = "DORM"}
            Dim att As New fn.ctrlAttachFile With {.attachTable = "attachRoom", .attachID = "R1", .AddLogApp = "DORM"}
            host.Controls.Add(pic)
            host.Controls.Add(att)
            host.Show()

            RaiseMouse(pic.PictureBox1, "MouseDoubleClick")
            Assert.Equal(40, pic.PictureBox1.Image.Width)
            att.bAdd.PerformClick()
            Assert.Equal("server-note.txt", att.lbAttachFiles.Items(0))
        End Using
        Assert.Equal(1L, ServerValue("SELECT COUNT(*) FROM imageRoom WHERE ID='R1'"))
        ' The stored bytes differ from the text that was written, so the attachment is not kept as
        ' plain UTF-8.
        Assert.NotEqual("สัญญาเช่า 12 เดือน", Text.Encoding.UTF8.GetString(ServerValue("SELECT fData FROM attachRoom WHERE ID='R1'")))
        ' With isDesktopVerison set, dbSELECT reads the local file, whose attachRoom stays empty,
        ' so the attachment went only to the server; the flag is turned off again right after.
        isDesktopVerison = True
        Assert.Equal(0, dbSELECT("SELECT * FROM attachRoom").Rows.Count)
        isDesktopVerison = False

        ' Opening the attachment decrypts it beside the program (the opener may be missing here).
        Using host As New Form, d As New Dialogs()
            Dim att As New fn.ctrlAttachFile With {.attachTable = "attachRoom", .attachID = "R1"}
            host.Controls.Add(att)
            host.Show()
            att.listAttchFile()
            att.lbAttachFiles.SelectedIndex = 0
            RaiseMouse(att.lbAttachFiles, "MouseDoubleClick")
        End Using
        ' The double click wrote the attachment back out under the DB folder, with its original
        ' name and text.
        Assert.Equal("สัญญาเช่า 12 เดือน", File.ReadAllText(Path.Combine("DB", "TEM4", "8", "3", "TEMP", "server-note.txt")))
    End Sub
    <Fact>
    Public Sub EmergencyContactIsAddedOnTheServer()
        FreshServer()
        connString_mySql = ServerDb
        userName = "admin"
        ' EmpID goes through Encode, as in every HrEmp insert in these tests.
        dbSAVE("INSERT INTO HrEmp(ID, EmpID) VALUES('E1', @p0)", Encode("E001"))
        dbSAVE("INSERT INTO Relation(ID, Name) VALUES(1, 'Mother')")
        Using d As New Dialogs(), c As New emp.contact_emerg With {.targetID = "E1"}
            c.Show()
            c.tEmergencyName.Text = "Malee"
            c.bAddEContact.PerformClick()
            Assert.Empty(d.Messages)
        End Using
        ' The row must carry a LastUpdate, and the name is read back through Decode, so the
        ' control stored it encoded.
        Assert.Equal("Malee", Decode(ServerValue("SELECT EContactName FROM EmergencyContactPerEmp WHERE EmpID='E1' AND LastUpdate IS NOT NULL")))
    End Sub

    <Fact>
    Public Sub PartsStartedOnTheirOwnSignInOnTheServer()
        FreshServer()
        ServerValue("UPDATE Login SET Password='" & AES_Encrypt("on-server", "123456") & "'")
        ' signIn checks the password held on the server, and afterwards connString_mySql names the
        ' default address.
        Assert.False(signIn("admin", "admin"))
        Assert.True(signIn("admin", "on-server"))
        Assert.Contains("Server=127.0.0.1;", connString_mySql)
    End Sub
End Class
