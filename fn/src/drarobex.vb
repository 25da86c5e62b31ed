Imports System.IO
Imports System.Data.SQLite
Imports MySql.Data.MySqlClient

Partial Public Class drarobex

    ''' <summary>
    ''' Folder prefix for report pictures. reportPic and its variants write into its "Mnt\"
    ''' subfolder by plain concatenation, so it needs a trailing separator.
    ''' </summary>
    Public Shared pathPIC As String
    ''' <summary>
    ''' Selects the backend in reportPic: True reads from SQLite through connString, and False reads
    ''' from MySQL through connString_mySql.
    ''' </summary>
    Public Shared isDesktopVerison As Boolean

    ''' <summary>
    ''' SQLite connection string used by every *Sqlite method and by OpenEncryptFile_Sqlite.
    ''' </summary>
    Public Shared connString As String
    Public Shared connString_mySql As String

    ''' <summary>
    ''' Target width passed to ResizeAndSave when an image is over the size limit.
    ''' </summary>
    Public Shared PicWidth As Integer
    ''' <summary>
    ''' Image size limit in units of 1,000,000 bytes; larger images are resized before upload.
    ''' </summary>
    Public Shared PicMaxMb As Integer
    ''' <summary>
    ''' Attachment size limit in the same units; a larger file needs the user's confirmation before
    ''' it is stored.
    ''' </summary>
    Public Shared AttachMaxMb As Integer

    ''' <summary>
    ''' Password passed to DecryptFile when a stored encrypted file is opened.
    ''' </summary>
    Public Shared pwdEncryptFile As String


    ''' <summary>
    ''' Fetches one stored encrypted file by ID and Name, decrypts it and opens it with its
    ''' associated program. The blob is first written to a "_"-prefixed temp file, and DecryptFile
    ''' writes the real name from it. The Finally block deletes the temp copy even when decryption
    ''' throws. Any error is shown in a message box rather than raised.
    ''' </summary>
    Public Shared Sub OpenEncryptFile_Sqlite(ID As String, fName As String, tableName As String)
        Try
            Using connection As New SQLiteConnection(connString)
                connection.Open()

                Dim cmd As SQLiteCommand = New SQLiteCommand("SELECT Name, fData FROM " & tableName & " WHERE ID=@ID AND Name=@Name", connection)
                cmd.Parameters.AddWithValue("@ID", ID)
                cmd.Parameters.AddWithValue("@Name", fName)
                Dim myReader As SQLiteDataReader = cmd.ExecuteReader()

                If myReader.HasRows Then
                    myReader.Read()
                    ' Both paths sit in a fixed TEMP folder under the working directory. That
                    ' folder must already exist, because FileMode.Create makes files but not
                    ' folders.
                    Dim fTem As String = Environment.CurrentDirectory & "\DB\TEM4\8\3\TEMP\_" & myReader("Name")
                    Dim f As String = Environment.CurrentDirectory & "\DB\TEM4\8\3\TEMP\" & myReader("Name")

                    Dim raw As Byte() = DirectCast(myReader("fData"), Byte())

                    Dim stream1 As New MemoryStream(raw)
                    Try
                        Using fs As New FileStream(fTem, FileMode.Create, FileAccess.Write)
                            stream1.WriteTo(fs)
                        End Using
                        stream1.Close()

                        DecryptFile(pwdEncryptFile, fTem, f)
                    Finally
                        If My.Computer.FileSystem.FileExists(fTem) Then My.Computer.FileSystem.DeleteFile(fTem)
                    End Try

                    ' The program is launched only when decryption produced the output file.
                    If My.Computer.FileSystem.FileExists(f) Then
                        Process.Start(f)
                    End If

                End If

                cmd.Dispose()
                myReader.Close()
                connection.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Stores an image as a blob row (ID, Name, fData) in tableName and returns the insert count: 1
    ''' on success, 0 on any error. Files over PicMaxMb million bytes are first resized to PicWidth
    ''' as a timestamp-named JPEG, and that new file is what gets stored. With PicMaxMb 2, a
    ''' 3,500,000-byte photo is resized and a 1,500,000-byte one is stored as is.
    ''' </summary>
    Public Shared Function uploadImageMySql(ByVal ID As String, fname As String, ByVal tableName As String, isOverwrite As Boolean) As Integer
        If FileLen(fname) > 1000000 * (PicMaxMb) Then
            Dim f As String = Environment.CurrentDirectory & "\DB\TEM4\8\3\TEMP\" & Format(Now, "yyMMdd-HHmmss") & ".jpg"
            ResizeAndSave(fname, f, "jpeg", PicWidth)
            fname = f
        End If

        Dim cnt As Integer = 0

        Dim fs As New FileStream(fname, FileMode.Open, FileAccess.Read)
        Dim br As New BinaryReader(fs)
        ' The whole file is read into memory and closed before any database work starts.
        Dim imgArr As Byte() = br.ReadBytes(fs.Length)
        br.Close()
        fs.Close()


        Try
            Using sqlCon As New MySqlConnection(connString_mySql)
                sqlCon.Open()
                ' The overwrite delete and the insert share one transaction. Disposing it without
                ' Commit rolls back, so if the insert fails the old rows stay.
                Using tran As MySqlTransaction = sqlCon.BeginTransaction()
                    If isOverwrite = True Then
                        Using delCmd As New MySqlCommand("DELETE FROM " & tableName & " WHERE ID=@ID", sqlCon, tran)
                            delCmd.Parameters.AddWithValue("@ID", ID)
                            delCmd.ExecuteNonQuery()
                        End Using
                    End If

                    Dim sqlQuery As String = "INSERT INTO " & tableName & " (ID, Name, fData) VALUES(@ID, @Name, @fData)"
                    Using cmd As MySqlCommand = New MySqlCommand(sqlQuery, sqlCon, tran)
                        cmd.Parameters.AddWithValue("@ID", ID)
                        cmd.Parameters.AddWithValue("@Name", Path.GetFileName(fname))
                        cmd.Parameters.AddWithValue("@fData", imgArr)
                        ' Executing 'Insert SQL statement.
                        cnt = cmd.ExecuteNonQuery()
                    End Using
                    tran.Commit()
                End Using
            End Using
        Catch excpt As Exception
            cnt = 0
            MsgBox(excpt.Message, vbInformation + vbOKOnly, "")
        End Try

        Return cnt
    End Function

    ''' <summary>
    ''' SQLite counterpart of uploadImageMySql, with the same resize rule, transaction and return
    ''' values.
    ''' </summary>
    Public Shared Function uploadImageSqlite(ByVal ID As String, fname As String, ByVal tableName As String, isOverwrite As Boolean) As Integer
        If FileLen(fname) > 1000000 * (PicMaxMb) Then
            Dim f As String = Environment.CurrentDirectory & "\DB\TEM4\8\3\TEMP\" & Format(Now, "yyMMdd-HHmmss") & ".jpg"
            ResizeAndSave(fname, f, "jpeg", PicWidth)
            fname = f
        End If

        Dim cnt As Integer = 0

        Dim fs As New FileStream(fname, FileMode.Open, FileAccess.Read)
        Dim br As New BinaryReader(fs)
        Dim imgArr As Byte() = br.ReadBytes(fs.Length)
        br.Close()
        fs.Close()


        Try
            Using sqlCon As New SQLiteConnection(connString)
                sqlCon.Open()
                Using tran As SQLiteTransaction = sqlCon.BeginTransaction()
                    If isOverwrite = True Then
                        Using delCmd As New SQLiteCommand("DELETE FROM " & tableName & " WHERE ID=@ID", sqlCon, tran)
                            delCmd.Parameters.AddWithValue("@ID", ID)
                            delCmd.ExecuteNonQuery()
                        End Using
                    End If

                    Dim sqlQuery As String = "INSERT INTO " & tableName & " (ID, Name, fData) VALUES(@ID, @Name, @fData)"
                    Using cmd As SQLiteCommand = New SQLiteCommand(sqlQuery, sqlCon, tran)
                        cmd.Parameters.AddWithValue("@ID", ID)
                        cmd.Parameters.AddWithValue("@Name", Path.GetFileName(fname))
                        cmd.Parameters.AddWithValue("@fData", imgArr)
                        ' Executing 'Insert SQL statement.
                        cnt = cmd.ExecuteNonQuery()
                    End Using
                    tran.Commit()
                End Using
            End Using
        Catch excpt As Exception
            cnt = 0
            MsgBox(excpt.Message, vbInformation + vbOKOnly, "")
        End Try

        Return cnt
    End Function


    ''' <summary>
    ''' Stores any file as a blob row and then deletes the source file from disk. A file over
    ''' AttachMaxMb million bytes asks "Continue ?", and Cancel returns 0 before anything is read.
    ''' Returns the insert count, or 0 when an error was shown.
    ''' </summary>
    Public Shared Function uploadAttachMySql(ByVal ID As String, fname As String, ByVal tableName As String, isOverwrite As Boolean) As Integer
        If FileLen(fname) > 1000000 * (AttachMaxMb) Then
            ' The title shows the size in millions of bytes; for example, 12,345,678 bytes reads
            ' "12.35 MB".
            If MsgBox("Continue ?", vbOKCancel, "Big file size [" & Format(FileLen(fname) / 1000000, "##,###,###.##") & " MB]") = MsgBoxResult.Ok Then
            Else
                Return 0
            End If
        End If

        Dim cnt As Integer = 0

        Dim fs As New FileStream(fname, FileMode.Open, FileAccess.Read)
        Dim br As New BinaryReader(fs)
        Dim imgArr As Byte() = br.ReadBytes(fs.Length)
        br.Close()
        fs.Close()


        Try
            If isOverwrite = True Then
                ' Unlike the image upload, this delete runs on its own connection with no
                ' transaction. It is therefore already committed if the insert then fails.
                deleteByIdMySql(ID, tableName)
            End If

            Using sqlCon As New MySqlConnection(connString_mySql)
                Dim sqlQuery As String = "INSERT INTO " & tableName & " (ID, Name, fData) VALUES(@ID, @Name, @fData)"
                Using cmd As MySqlCommand = New MySqlCommand(sqlQuery, sqlCon)
                    cmd.Parameters.AddWithValue("@ID", ID)
                    cmd.Parameters.AddWithValue("@Name", Path.GetFileName(fname))
                    cmd.Parameters.AddWithValue("@fData", imgArr)
                    sqlCon.Open()
                    ' Executing 'Insert SQL statement.
                    cnt = cmd.ExecuteNonQuery()
                End Using
            End Using

            ' Reached only after the insert succeeded; an exception skips this step and the source
            ' file stays.
            If My.Computer.FileSystem.FileExists(fname) Then
                My.Computer.FileSystem.DeleteFile(fname)
            End If

        Catch excpt As Exception
            MsgBox(excpt.Message, vbInformation + vbOKOnly, "")
        End Try

        Return cnt
    End Function

    ''' <summary>
    ''' SQLite counterpart of uploadAttachMySql, with the same confirmation, separate delete and
    ''' source-file removal.
    ''' </summary>
    Public Shared Function uploadAttachSqlite(ByVal ID As String, fname As String, ByVal tableName As String, isOverwrite As Boolean) As Integer
        If FileLen(fname) > 1000000 * (AttachMaxMb) Then
            If MsgBox("Continue ?", vbOKCancel, "Big file size [" & Format(FileLen(fname) / 1000000, "##,###,###.##") & " MB]") = MsgBoxResult.Ok Then
            Else
                Return 0
            End If
        End If

        Dim cnt As Integer = 0

        Dim fs As New FileStream(fname, FileMode.Open, FileAccess.Read)
        Dim br As New BinaryReader(fs)
        Dim imgArr As Byte() = br.ReadBytes(fs.Length)
        br.Close()
        fs.Close()


        Try
            If isOverwrite = True Then
                deleteByIdSqlite(ID, tableName)
            End If

            Using sqlCon As New SQLiteConnection(connString)
                Dim sqlQuery As String = "INSERT INTO " & tableName & " (ID, Name, fData) VALUES(@ID, @Name, @fData)"
                Using cmd As SQLiteCommand = New SQLiteCommand(sqlQuery, sqlCon)
                    cmd.Parameters.AddWithValue("@ID", ID)
                    cmd.Parameters.AddWithValue("@Name", Path.GetFileName(fname))
                    cmd.Parameters.AddWithValue("@fData", imgArr)
                    sqlCon.Open()
                    ' Executing 'Insert SQL statement.
                    cnt = cmd.ExecuteNonQuery()
                End Using
            End Using

            If My.Computer.FileSystem.FileExists(fname) Then
                My.Computer.FileSystem.DeleteFile(fname)
            End If

        Catch excpt As Exception
            MsgBox(excpt.Message, vbInformation + vbOKOnly, "")
        End Try

        Return cnt
    End Function


    ''' <summary>
    ''' Loads the fData blob of the first row with this ID as an Image. Returns Nothing when no row
    ''' exists or when an error was shown.
    ''' </summary>
    Public Shared Function viewFileMySql(ByVal ID As String, ByVal tableName As String) As Image
        Dim img As Image = Nothing

        Try
            Using connection As New MySqlConnection(connString_mySql)
                connection.Open()

                Dim cmd As MySqlCommand = New MySqlCommand("SELECT fData FROM " & tableName & " WHERE ID=@ID", connection)
                cmd.Parameters.AddWithValue("@ID", ID)
                Dim myReader As MySqlDataReader = cmd.ExecuteReader()
                If myReader.HasRows Then
                    myReader.Read()
                    Dim raw As Byte()
                    raw = DirectCast(myReader("fData"), Byte())

                    ' The MemoryStream is left open, because GDI+ needs the source stream of an
                    ' Image made by FromStream for as long as the image is used.
                    Dim stream1 As New MemoryStream(raw)
                    img = Image.FromStream(stream1)

                End If

                cmd.Dispose()
                myReader.Close()
                connection.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


        Return img

    End Function

    ''' <summary>
    ''' SQLite counterpart of viewFileMySql; an empty ID returns Nothing without opening the
    ''' database.
    ''' </summary>
    Public Shared Function viewFileSqlite(ByVal ID As String, ByVal tableName As String) As Image
        Dim img As Image = Nothing

        If ID = "" Then Return img

        Try
            Using connection As New SQLiteConnection(connString)
                connection.Open()

                Dim cmd As SQLiteCommand = New SQLiteCommand("SELECT fData FROM " & tableName & " WHERE ID=@ID", connection)
                cmd.Parameters.AddWithValue("@ID", ID)
                Dim myReader As SQLiteDataReader = cmd.ExecuteReader()
                If myReader.HasRows Then
                    myReader.Read()
                    Dim raw As Byte()
                    raw = DirectCast(myReader("fData"), Byte())

                    Dim stream1 As New MemoryStream(raw)
                    img = Image.FromStream(stream1)

                End If

                cmd.Dispose()
                myReader.Close()
                connection.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return img

    End Function


    ''' <summary>
    ''' Writes the first stored file with this ID into the TEMP folder under its stored Name,
    ''' replacing any earlier copy. It then opens the file with its associated program. Returns True
    ''' only when the file was written and launched.
    ''' </summary>
    Public Shared Function openFileMySql(ID As String, ByVal tableName As String) As Boolean
        Dim isOpened As Boolean = False
        Try
            Using connection As New MySqlConnection(connString_mySql)
                connection.Open()

                Dim cmd As MySqlCommand = New MySqlCommand("SELECT Name, fData FROM " & tableName & " WHERE ID=@ID", connection)
                cmd.Parameters.AddWithValue("@ID", ID)
                Dim myReader As MySqlDataReader = cmd.ExecuteReader()
                If myReader.HasRows Then
                    myReader.Read()
                    Dim f As String = Environment.CurrentDirectory & "\DB\TEM4\8\3\TEMP\" & myReader("Name")

                    Dim raw As Byte() = DirectCast(myReader("fData"), Byte())

                    Dim stream1 As New MemoryStream(raw)
                    Dim fs As New FileStream(f, FileMode.Create, FileAccess.Write)
                    stream1.WriteTo(fs)
                    fs.Close()
                    stream1.Close()

                    If My.Computer.FileSystem.FileExists(f) Then
                        Call Process.Start(f)
                        isOpened = True
                    End If

                End If

                cmd.Dispose()
                myReader.Close()
                connection.Close()
            End Using
        Catch ex As Exception
            isOpened = False
            MessageBox.Show(ex.Message)
        End Try

        Return isOpened

    End Function

    ''' <summary>
    ''' SQLite counterpart of openFileMySql, with the same path and return rule.
    ''' </summary>
    Public Shared Function openFileSqlite(ID As String, ByVal tableName As String) As Boolean
        Dim isOpened As Boolean = False
        Try
            Using connection As New SQLiteConnection(connString)
                connection.Open()

                Dim cmd As SQLiteCommand = New SQLiteCommand("SELECT Name, fData FROM " & tableName & " WHERE ID=@ID", connection)
                cmd.Parameters.AddWithValue("@ID", ID)
                Dim myReader As SQLiteDataReader = cmd.ExecuteReader()
                If myReader.HasRows Then
                    myReader.Read()
                    Dim f As String = Environment.CurrentDirectory & "\DB\TEM4\8\3\TEMP\" & myReader("Name")

                    Dim raw As Byte() = DirectCast(myReader("fData"), Byte())

                    Dim stream1 As New MemoryStream(raw)
                    Dim fs As New FileStream(f, FileMode.Create, FileAccess.Write)
                    stream1.WriteTo(fs)
                    fs.Close()
                    stream1.Close()

                    If My.Computer.FileSystem.FileExists(f) Then
                        Call Process.Start(f)
                        isOpened = True
                    End If

                End If

                cmd.Dispose()
                myReader.Close()
                connection.Close()
            End Using
        Catch ex As Exception
            isOpened = False
            MessageBox.Show(ex.Message)
        End Try

        Return isOpened

    End Function

    ''' <summary>
    ''' Writes the stored picture for a report to pathPIC &amp; "Mnt\" &amp; Name and returns that
    ''' path. It reads from MySQL or SQLite according to isDesktopVerison. Returns "" when no row
    ''' exists or an error was shown, so callers must check for an empty path.
    ''' </summary>
    Public Shared Function reportPic(ID As String, ByVal tableName As String) As String

        Dim f As String = ""

        If isDesktopVerison = False Then
            Try
                Using connection As New MySqlConnection(connString_mySql)
                    connection.Open()

                    Dim cmd As MySqlCommand = New MySqlCommand("SELECT Name, fData FROM " & tableName & " WHERE ID=@ID", connection)
                    cmd.Parameters.AddWithValue("@ID", ID)
                    Dim myReader As MySqlDataReader = cmd.ExecuteReader()
                    If myReader.HasRows Then
                        myReader.Read()
                        Dim fTem As String = pathPIC & "Mnt\" & myReader("Name")

                        Dim raw As Byte() = DirectCast(myReader("fData"), Byte())

                        Dim stream1 As New MemoryStream(raw)
                        Dim fs As New FileStream(fTem, FileMode.Create, FileAccess.Write)
                        stream1.WriteTo(fs)
                        fs.Close()
                        stream1.Close()

                        f = fTem

                    End If

                    cmd.Dispose()
                    myReader.Close()
                    connection.Close()
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        Else
            If isDesktopVerison Then
                Try
                    Using connection As New SQLiteConnection(connString)
                        connection.Open()

                        Dim cmd As SQLiteCommand = New SQLiteCommand("SELECT Name, fData FROM " & tableName & " WHERE ID=@ID", connection)
                        cmd.Parameters.AddWithValue("@ID", ID)
                        Dim myReader As SQLiteDataReader = cmd.ExecuteReader()

                        If myReader.HasRows Then
                            myReader.Read()
                            Dim fTem As String = pathPIC & "Mnt\" & myReader("Name")

                            Dim raw As Byte() = DirectCast(myReader("fData"), Byte())

                            Dim stream1 As New MemoryStream(raw)
                            Dim fs As New FileStream(fTem, FileMode.Create, FileAccess.Write)
                            stream1.WriteTo(fs)
                            fs.Close()
                            stream1.Close()

                            f = fTem

                        End If

                        cmd.Dispose()
                        myReader.Close()
                        connection.Close()
                    End Using
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If

        Return f

    End Function


    ''' <summary>
    ''' MySQL-only form of reportPic that ignores isDesktopVerison.
    ''' </summary>
    Public Shared Function reportPicMySql(ID As String, ByVal tableName As String) As String
        Dim f As String = ""

        Try
            Using connection As New MySqlConnection(connString_mySql)
                connection.Open()

                Dim cmd As MySqlCommand = New MySqlCommand("SELECT Name, fData FROM " & tableName & " WHERE ID=@ID", connection)
                cmd.Parameters.AddWithValue("@ID", ID)
                Dim myReader As MySqlDataReader = cmd.ExecuteReader()

                If myReader.HasRows Then
                    myReader.Read()
                    Dim fTem As String = pathPIC & "Mnt\" & myReader("Name")

                    Dim raw As Byte() = DirectCast(myReader("fData"), Byte())

                    Dim stream1 As New MemoryStream(raw)
                    Dim fs As New FileStream(fTem, FileMode.Create, FileAccess.Write)
                    stream1.WriteTo(fs)
                    fs.Close()
                    stream1.Close()

                    f = fTem

                End If

                cmd.Dispose()
                myReader.Close()
                connection.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return f

    End Function

    ''' <summary>
    ''' SQLite-only form of reportPic that ignores isDesktopVerison.
    ''' </summary>
    Public Shared Function reportPicSqlite(ID As String, ByVal tableName As String) As String
        Dim f As String = ""

        Try
            Using connection As New SQLiteConnection(connString)
                connection.Open()

                Dim cmd As SQLiteCommand = New SQLiteCommand("SELECT Name, fData FROM " & tableName & " WHERE ID=@ID", connection)
                cmd.Parameters.AddWithValue("@ID", ID)
                Dim myReader As SQLiteDataReader = cmd.ExecuteReader()

                If myReader.HasRows Then
                    myReader.Read()
                    Dim fTem As String = pathPIC & "Mnt\" & myReader("Name")

                    Dim raw As Byte() = DirectCast(myReader("fData"), Byte())

                    Dim stream1 As New MemoryStream(raw)
                    Dim fs As New FileStream(fTem, FileMode.Create, FileAccess.Write)
                    stream1.WriteTo(fs)
                    fs.Close()
                    stream1.Close()

                    f = fTem

                End If

                cmd.Dispose()
                myReader.Close()
                connection.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return f

    End Function


    ''' <summary>
    ''' Removes every row with this ID from tableName. It has no Try, so failures reach the caller;
    ''' in uploadAttachMySql they end in that method's message box.
    ''' </summary>
    Private Shared Sub deleteByIdMySql(ByVal ID As String, ByVal tableName As String)
        Using sqlCon As New MySqlConnection(connString_mySql)
            sqlCon.Open()
            Using cmd As New MySqlCommand("DELETE FROM " & tableName & " WHERE ID=@ID", sqlCon)
                cmd.Parameters.AddWithValue("@ID", ID)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' SQLite counterpart of deleteByIdMySql, used by uploadAttachSqlite.
    ''' </summary>
    Private Shared Sub deleteByIdSqlite(ByVal ID As String, ByVal tableName As String)
        Using sqlCon As New SQLiteConnection(connString)
            sqlCon.Open()
            Using cmd As New SQLiteCommand("DELETE FROM " & tableName & " WHERE ID=@ID", sqlCon)
                cmd.Parameters.AddWithValue("@ID", ID)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub


    ''' <summary>
    ''' Accumulated straight-line depreciation after currentYear years: the yearly share (InitValue
    ''' − ScrapValue) / TotalYear times the years elapsed. currentYear is capped at TotalYear, so
    ''' the total never exceeds InitValue − ScrapValue. Example: 100000 and 10000 over 5 years gives
    ''' 18000 × 3 = 54000 in year 3 and 90000 in year 7.
    ''' </summary>
    Public Shared Function calDepreciation_StraightLine(InitValue As Double, ScrapValue As Double, TotalYear As Integer, currentYear As Integer) As Double
        Dim dblTotal As Double = 0
        Dim dblYear As Double

        dblYear = (InitValue - ScrapValue) / TotalYear

        If currentYear > TotalYear Then currentYear = TotalYear
        dblTotal = dblYear * currentYear

        Return dblTotal

    End Function

    ''' <summary>
    ''' Depreciation for the single year currentYear by double-declining balance, using Visual
    ''' Basic's Financial.DDB with its default factor of 2. Unlike the straight-line method, this is
    ''' that year's amount, not a running total. Example: cost 100000, salvage 10000 and 5 years
    ''' give 40000 in year 1 and 24000 in year 2. The cap keeps Period from exceeding Life, which
    ''' DDB rejects.
    ''' </summary>
    Public Shared Function calDepreciation_DoubleDecliningBalance(InitValue As Double, ScrapValue As Double, TotalYear As Integer, currentYear As Integer) As Double
        If currentYear > TotalYear Then currentYear = TotalYear

        'DDB(Cost As Double, Salvage As Double, Life As Double, Period As Double, Optional Factor As Double = 2) As Double
        Dim dblTotal As Double = 0

        dblTotal = DDB(InitValue, ScrapValue, TotalYear, currentYear)

        Return dblTotal

    End Function

    ''' <summary>
    ''' Depreciation for the units produced: the per-unit rate (InitValue − ScrapValue) / TotalUnit
    ''' times currentUnit. Example: 100000, 10000 and 90000 total units with 30000 produced give 1 ×
    ''' 30000 = 30000. currentUnit is not capped at TotalUnit.
    ''' </summary>
    Public Shared Function calDepreciation_UnitProduction(InitValue As Double, ScrapValue As Double, TotalUnit As Double, currentUnit As Double) As Double
        Dim dblTotal As Double = 0
        Dim dblYear As Double

        dblYear = (InitValue - ScrapValue) / TotalUnit

        dblTotal = dblYear * currentUnit

        Return dblTotal

    End Function

    ''' <summary>
    ''' Depreciation for the single year currentYear by sum of the years' digits. It takes the
    ''' remaining life (TotalYear + 1 − currentYear) over the digit sum, times InitValue −
    ''' ScrapValue. Example: 100000 and 10000 over 5 years give a digit sum of 15, so year 1 is 5 ×
    ''' 90000 / 15 = 30000 and year 5 is 6000.
    ''' </summary>
    Public Shared Function calDepreciation_SumYearDigit(InitValue As Double, ScrapValue As Double, TotalYear As Integer, currentYear As Integer) As Double
        Dim dblTotal As Double = 0

        Dim totalUnit As Integer = 0
        ' Adds TotalYear, TotalYear − 1, … down to 1, which equals TotalYear × (TotalYear + 1) /
        ' 2.
        For i As Integer = 0 To TotalYear - 1
            totalUnit += TotalYear - i
        Next

        ' currentYear is not capped here, so year TotalYear + 1 gives 0 and later years give
        ' negative amounts.
        dblTotal = (TotalYear + 1 - currentYear) * (InitValue - ScrapValue) / totalUnit

        Return dblTotal

    End Function

    ''' <summary>
    ''' Spells an amount as Thai text through NumberToThaiText. The whole part comes first with its
    ''' unit word. Then comes either the two-digit fraction with its unit word or, when the fraction
    ''' is zero, a closing word. Example: 125.5 is formatted as "125.50" and gives the text for
    ''' "125" and "50", each with its unit; 40 gives the text for "40" plus the closing word; 0
    ''' gives only the closing word.
    ''' </summary>
    Public Shared Function BahtText(ByVal dNumber As Double) As String
        Dim sReturn As String = ""

        Dim Satang As String = Format(dNumber, "0.00")
        Dim Baht() As String
        ' Splitting on "." assumes the current culture, which Format uses, writes "." as the
        ' decimal separator.
        Baht = Split(Satang, ".")
        Dim bahtPart As String = Trim(Baht(0))
        Dim satangText As String = Trim(Baht(1))

        ' A zero or negative whole part adds no whole-part text, because Val is then not greater
        ' than 0.
        If Val(bahtPart) > 0 Then
            sReturn = NumberToThaiText(bahtPart) + "บาท"
        End If

        If Val(satangText) > 0 Then
            sReturn &= NumberToThaiText(satangText) + "สตางค์"
        Else
            sReturn += "ถ้วน"
        End If

        Return sReturn

    End Function

End Class
