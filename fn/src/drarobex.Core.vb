Imports System.IO
Imports System.Text
Imports System.Data.Common
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Security.Cryptography
Imports System.Data.SQLite
Imports MySql.Data.MySqlClient
Imports MiniExcelLibs

Partial Public Class drarobex

    Public Shared userName As String = ""
    Public Shared userNameFULL As String = ""
    Public Shared userNameEmpID As String = ""
    Public Shared AllowMaxLevel As Integer

    Public Shared currentLanguage As String = "en"
    Public Shared isRegisteredLicense As Boolean

    Public Shared myDateFormat As String
    Public Shared myNumericFormat As String
    Public Shared myNumericFormat_00 As String
    Public Shared myTimeFormat As String
    Public Shared mySpace As String
    Public Shared mainCurrency As String
    Public Shared yourCompany As String
    Public Shared VatRatio As Double
    Public Shared HoldingTaxRatio As Double

    Private Const EncodeKey As String = "drarobex"

    '---------------------------- start ----------------------------

    ''' <summary>
    ''' Sets what every part reads before its first form opens, and makes DB\data.db from
    ''' DB\schema.sql when the file is not there yet. The edition comes from the appSettings key
    ''' isDesktopVersion of the program's config; without the key it is the desktop edition.
    ''' </summary>
    Public Shared Sub startUp()
        ' Formatting rules default to en-US whatever the Windows regional settings are. The
        ' interface language is chosen separately from the Language table.
        Dim enUS As Globalization.CultureInfo = Globalization.CultureInfo.GetCultureInfo("en-US")
        Globalization.CultureInfo.DefaultThreadCurrentCulture = enUS
        Globalization.CultureInfo.DefaultThreadCurrentUICulture = enUS

        Dim edition As String = System.Configuration.ConfigurationManager.AppSettings("isDesktopVersion")
        isDesktopVerison = (edition Is Nothing OrElse CBool(edition))

        Dim dbDir As String = Path.Combine(Environment.CurrentDirectory, "DB")
        Directory.CreateDirectory(Path.Combine(dbDir, "TEM4", "8", "3", "TEMP"))
        Directory.CreateDirectory(Path.Combine(dbDir, "Mnt"))
        pathPIC = Environment.CurrentDirectory & "\DB\"
        PicWidth = 800
        PicMaxMb = 1
        AttachMaxMb = 10
        pwdEncryptFile = "attach"

        mySqlDate = "yyyy-MM-dd"
        mySqlTime = "yyyy-MM-dd HH:mm:ss"
        myDateFormat = "dd/MM/yyyy"
        myTimeFormat = "dd/MM/yyyy HH:mm"
        myNumericFormat = "##,###,##0.##"
        myNumericFormat_00 = "##,###,##0.00"

        Dim dbFile As String = Path.Combine(dbDir, "data.db")
        Dim isNew As Boolean = Not File.Exists(dbFile)
        connString = "Data Source=" & dbFile & ";Version=3;"
        connString_mySql = ""
        If isNew Then
            Dim schema As String = File.ReadAllText(Path.Combine(dbDir, "schema.sql"))
            For Each stmt As String In RegularExpressions.Regex.Split(schema, ";\s*$", RegularExpressions.RegexOptions.Multiline)
                If RegularExpressions.Regex.Replace(stmt, "^\s*--.*$", "", RegularExpressions.RegexOptions.Multiline).Trim() <> "" Then dbSAVE(stmt)
            Next
        End If

        Dim dt As DataTable = dbSELECT("SELECT * FROM Language")
        If dt.Rows.Count <> 0 Then currentLanguage = dt.Rows(0).Item("current")
    End Sub

    '---------------------------- database ----------------------------

    Private Shared Function newConnection() As DbConnection
        If isDesktopVerison OrElse String.IsNullOrEmpty(connString_mySql) Then
            Return New SQLiteConnection(connString)
        End If
        Return New MySqlConnection(connString_mySql)
    End Function

    Private Shared Function newCommand(connection As DbConnection, sql As String, values() As Object) As DbCommand
        Dim cmd As DbCommand = connection.CreateCommand()
        cmd.CommandText = sql
        For i As Integer = 0 To values.Length - 1
            Dim p As DbParameter = cmd.CreateParameter()
            p.ParameterName = "@p" & i
            p.Value = If(values(i), DBNull.Value)
            cmd.Parameters.Add(p)
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Runs a query on the database of the edition (SQLite while connString_mySql is empty).
    ''' values() bind to @p0, @p1 ... A failed query shows its message and gives an empty table.
    ''' </summary>
    Public Shared Function dbSELECT(sql As String, ParamArray values() As Object) As DataTable
        Dim dt As New DataTable
        Try
            Using connection As DbConnection = newConnection()
                Using cmd As DbCommand = newCommand(connection, sql, values)
                    Dim da As DbDataAdapter
                    If TypeOf connection Is SQLiteConnection Then
                        da = New SQLiteDataAdapter(CType(cmd, SQLiteCommand))
                    Else
                        da = New MySqlDataAdapter(CType(cmd, MySqlCommand))
                    End If
                    da.Fill(dt)
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return dt
    End Function

    Public Shared Sub dbSAVE(sql As String, ParamArray values() As Object)
        Try
            Using connection As DbConnection = newConnection()
                connection.Open()
                Using cmd As DbCommand = newCommand(connection, sql, values)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>The history tables live in the same database as the data.</summary>
    Public Shared Function dbSELECT_Log(sql As String) As DataTable
        Return dbSELECT(sql)
    End Function

    Public Shared Sub addLog(moduleName As String, targetID As String, detail As String)
        dbSAVE("INSERT INTO HistLog(ID, LogDate, Module, TargetID, ActionDetail, ActionBy, ActionByMachine) VALUES(@p0, @p1, @p2, @p3, @p4, @p5, @p6)",
               getID(), Now, moduleName, targetID, detail, userNameFULL, Environment.MachineName)
    End Sub

    Public Shared Sub addLog_SETTING(moduleName As String, targetID As String, action As String)
        dbSAVE("INSERT INTO HistLogSetting(ID, LogDate, Module, TargetID, Action, ActionBy, ActionByMachine) VALUES(@p0, @p1, @p2, @p3, @p4, @p5, @p6)",
               getID(), Now, moduleName, targetID, action, userNameFULL, Environment.MachineName)
    End Sub

    Public Shared Function GetMaxID(tableName As String) As Integer
        Dim dt As DataTable = dbSELECT("SELECT MAX(ID) AS m FROM " & tableName)
        If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)("m")) Then Return 0
        Return CInt(dt.Rows(0)("m"))
    End Function

    Public Shared Function checkExistID(fieldName As String, value As String, tableName As String) As Boolean
        Return dbSELECT("SELECT " & fieldName & " FROM " & tableName & " WHERE " & fieldName & "=@p0", value).Rows.Count <> 0
    End Function

    ''' <summary>A new record id: the time, then a random part so two ids in a row differ.</summary>
    Public Shared Function getID() As String
        Return Format(Now, "yyMMddHHmmss") & "-" & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>
    ''' Takes the next number of a series (HR, CT, RC, IV, SCH, an account type ...) and gives it
    ''' as the prefix and six digits: HR000001. The number is used up when drawn.
    ''' </summary>
    Public Shared Function getRunNumber(prefix As String) As String
        Dim dt As DataTable = dbSELECT("SELECT num FROM RunNumber WHERE id=@p0", prefix)
        Dim num As Integer = 1
        If dt.Rows.Count = 0 Then
            dbSAVE("INSERT INTO RunNumber(id, num) VALUES(@p0, 1)", prefix)
        Else
            num = CInt(dt.Rows(0)("num")) + 1
            dbSAVE("UPDATE RunNumber SET num=@p1 WHERE id=@p0", prefix, num)
        End If
        Return prefix & Format(num, "000000")
    End Function

    ''' <summary>
    ''' The rows of both tables, which have the same columns in the same order. The columns take
    ''' any value: a query that finds no rows may type a column otherwise than one that does.
    ''' </summary>
    Public Shared Function mergeDt(dt1 As DataTable, dt2 As DataTable) As DataTable
        Dim dt As DataTable = dt1.Clone()
        For Each c As DataColumn In dt.Columns
            c.DataType = GetType(Object)
        Next
        For Each r As DataRow In dt1.Rows.Cast(Of DataRow)().Concat(dt2.Rows.Cast(Of DataRow)())
            dt.Rows.Add(r.ItemArray)
        Next
        Return dt
    End Function

    '---------------------------- rights and licence ----------------------------

    Private Shared Function rightOf(tableName As String, rightName As String) As Integer
        Dim dt As DataTable = dbSELECT("SELECT * FROM " & tableName & " WHERE Username=@p0", userName)
        If dt.Rows.Count = 0 OrElse Not dt.Columns.Contains(rightName) OrElse IsDBNull(dt.Rows(0)(rightName)) Then Return 0
        Return CInt(dt.Rows(0)(rightName))
    End Function

    ''' <summary>0 = no access, 1 = read only, 2 = full.</summary>
    Public Shared Function GetRight(rightName As String) As Integer
        Return rightOf("RightRef", rightName)
    End Function

    Public Shared Function GetRight_APP(rightName As String) As Integer
        Return rightOf("RightAPP", rightName)
    End Function

    Public Shared Function GetRight_PIM(rightName As String) As Integer
        Return rightOf("RightPIM", rightName)
    End Function

    ''' <summary>
    ''' Licence check. The serial scheme belongs to the vendor and is not part of this program, so
    ''' this stand-in accepts no serial.
    ''' </summary>
    Public Shared Function checkSN(prodName As String, licenseTo As String, serial As String) As Boolean
        Return False
    End Function

    '---------------------------- encoding ----------------------------

    Private Shared Function newAes(key As String) As Aes
        Dim a As Aes = Aes.Create()
        a.Key = SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes(key))
        a.IV = MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(key))
        Return a
    End Function

    ''' <summary>Deterministic: the same text and key always give the same Base64 text.</summary>
    Public Shared Function AES_Encrypt(plain As String, key As String) As String
        Dim data As Byte() = Encoding.UTF8.GetBytes(plain)
        Using a As Aes = newAes(key)
            Return Convert.ToBase64String(a.CreateEncryptor().TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function

    ''' <summary>Text that is not AES_Encrypt's output under this key gives "".</summary>
    Public Shared Function AES_Decrypt(cipher As String, key As String) As String
        Try
            Dim data As Byte() = Convert.FromBase64String(cipher)
            Using a As Aes = newAes(key)
                Return Encoding.UTF8.GetString(a.CreateDecryptor().TransformFinalBlock(data, 0, data.Length))
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>Stored HR and payroll values. Base64 holds no quote, so callers may put it in SQL as it is.</summary>
    Public Shared Function Encode(value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) OrElse CStr(value) = "" Then Return ""
        Return AES_Encrypt(CStr(value), EncodeKey)
    End Function

    ''' <summary>Nothing, DBNull and "" give ""; a value that was never encoded comes back as it is.</summary>
    Public Shared Function Decode(value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) OrElse CStr(value) = "" Then Return ""
        Dim plain As String = AES_Decrypt(CStr(value), EncodeKey)
        If plain = "" Then Return CStr(value)
        Return plain
    End Function

    Private Shared Sub cryptFile(password As String, inFile As String, outFile As String, isEncrypt As Boolean)
        Dim data As Byte() = File.ReadAllBytes(inFile)
        Using a As Aes = newAes(password)
            Dim t As ICryptoTransform = If(isEncrypt, a.CreateEncryptor(), a.CreateDecryptor())
            File.WriteAllBytes(outFile, t.TransformFinalBlock(data, 0, data.Length))
        End Using
    End Sub

    Public Shared Sub DecryptFile(password As String, inFile As String, outFile As String)
        cryptFile(password, inFile, outFile, False)
    End Sub

    '---------------------------- pictures and attachments ----------------------------

    Private Shared Function pickFile(filter As String) As String
        Using dlg As New OpenFileDialog
            dlg.Filter = filter
            If dlg.ShowDialog() <> DialogResult.OK Then Return ""
            Return dlg.FileName
        End Using
    End Function

    ''' <summary>Scales the picture to the given width, keeping its shape, and saves it in the format named.</summary>
    Public Shared Sub ResizeAndSave(sourceFile As String, destFile As String, imgFormat As String, width As Integer)
        Using img As Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(sourceFile)))
            Using bmp As New Bitmap(img, width, CInt(img.Height * width / img.Width))
                Using fs As New FileStream(destFile, FileMode.Create)
                    bmp.Save(fs, If(LCase(imgFormat) = "png", ImageFormat.Png, ImageFormat.Jpeg))
                End Using
            End Using
        End Using
    End Sub

    Public Shared Function showPicture(fileName As String) As Image
        If Not File.Exists(fileName) Then Return Nothing
        Return Image.FromStream(New MemoryStream(File.ReadAllBytes(fileName)))
    End Function

    ''' <summary>Lets the user pick a picture, stores it as the only one of ID and gives the stored picture back.</summary>
    Public Shared Function changePictureSqlite(ID As String, tableName As String) As Image
        Dim f As String = pickFile("Pictures|*.jpg;*.jpeg;*.png;*.bmp;*.gif")
        If f <> "" Then uploadImageSqlite(ID, f, tableName, True)
        Return viewFileSqlite(ID, tableName)
    End Function

    Public Shared Function changePictureMySql(ID As String, tableName As String) As Image
        Dim f As String = pickFile("Pictures|*.jpg;*.jpeg;*.png;*.bmp;*.gif")
        If f <> "" Then uploadImageMySql(ID, f, tableName, True)
        Return viewFileMySql(ID, tableName)
    End Function

    ''' <summary>
    ''' Lets the user pick a file, stores an encrypted copy under ID with the file's own name, and
    ''' gives that name back ("" when nothing was picked).
    ''' </summary>
    Private Shared Function encryptPickedFile() As String
        Dim f As String = pickFile("All files|*.*")
        If f = "" Then Return ""
        Dim tem As String = Path.Combine(Environment.CurrentDirectory, "DB", "TEM4", "8", "3", "TEMP", Path.GetFileName(f))
        cryptFile(pwdEncryptFile, f, tem, True)
        Return tem
    End Function

    Public Shared Function AttachEncryptFile_Sqlite(ID As String, tableName As String) As String
        Dim tem As String = encryptPickedFile()
        If tem <> "" Then uploadAttachSqlite(ID, tem, tableName, False)
        Return Path.GetFileName(tem)
    End Function

    Public Shared Function AttachEncryptFile_MySql(ID As String, tableName As String) As String
        Dim tem As String = encryptPickedFile()
        If tem <> "" Then uploadAttachMySql(ID, tem, tableName, False)
        Return Path.GetFileName(tem)
    End Function

    ''' <summary>Writes the stored file of ID and name to TEMP, decrypts it and opens it.</summary>
    Public Shared Sub OpenEncryptFile_MySql(ID As String, fName As String, tableName As String)
        Try
            Dim dt As DataTable = dbSELECT("SELECT fData FROM " & tableName & " WHERE ID=@p0 AND Name=@p1", ID, fName)
            If dt.Rows.Count = 0 Then Return
            Dim tem As String = Path.Combine(Environment.CurrentDirectory, "DB", "TEM4", "8", "3", "TEMP")
            Try
                File.WriteAllBytes(Path.Combine(tem, "_" & fName), DirectCast(dt.Rows(0)("fData"), Byte()))
                DecryptFile(pwdEncryptFile, Path.Combine(tem, "_" & fName), Path.Combine(tem, fName))
            Finally
                File.Delete(Path.Combine(tem, "_" & fName))
            End Try
            Process.Start(Path.Combine(tem, fName))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    '---------------------------- language and input ----------------------------

    Public Shared Function lg(en As String, th As String) As String
        If currentLanguage = "en" Then Return en
        Return th
    End Function

    Public Shared Sub showMessage(th As String, en As String, style As MsgBoxStyle)
        MsgBox(lg(en, th), style)
    End Sub

    ''' <summary>KeyPress filter for amount boxes: digits, one point and editing keys.</summary>
    Public Shared Sub inputNumericOnly(sender As Object, e As KeyPressEventArgs)
        If Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) Then Return
        If e.KeyChar = "."c AndAlso Not CStr(sender.Text).Contains(".") Then Return
        e.Handled = True
    End Sub

    ''' <summary>The bar's next value: the share done of max, never going back.</summary>
    Public Shared Function progressInc(pos As Integer, done As Integer, total As Integer, max As Integer) As Integer
        If total = 0 Then Return max
        Return Math.Min(max, Math.Max(pos, CInt(done * max / total)))
    End Function

    Public Shared Function isFontInstalled(fontName As String) As Boolean
        Using fonts As New InstalledFontCollection
            Return fonts.Families.Any(Function(f) f.Name = fontName)
        End Using
    End Function

    '---------------------------- files ----------------------------

    Private Shared Function askSaveFile(defaultName As String, filter As String) As String
        Using dlg As New SaveFileDialog
            dlg.FileName = defaultName
            dlg.Filter = filter
            If dlg.ShowDialog() <> DialogResult.OK Then Return ""
            Return dlg.FileName
        End Using
    End Function

    ''' <summary>Writes the grid's visible columns and rows, as shown, to a CSV file the user names.</summary>
    Public Shared Sub ExportToCSV(grid As DataGridView, defaultName As String)
        Dim f As String = askSaveFile(defaultName, "CSV|*.csv")
        If f = "" Then Return
        Dim cols = grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
        Dim q = Function(v As Object) """" & Replace(If(v, "").ToString(), """", """""") & """"
        Dim sb As New StringBuilder
        sb.AppendLine(String.Join(",", cols.Select(Function(c) q(c.HeaderText))))
        For Each r As DataGridViewRow In grid.Rows
            If r.IsNewRow Then Continue For
            sb.AppendLine(String.Join(",", cols.Select(Function(c) q(r.Cells(c.Index).FormattedValue))))
        Next
        File.WriteAllText(f, sb.ToString(), New UTF8Encoding(True))
    End Sub

    ''' <summary>Writes dt, with its column names as the header row, to an .xlsx file the user names.</summary>
    Public Shared Function saveExcel(dt As DataTable, defaultName As String, sheetName As String) As Boolean
        Dim f As String = askSaveFile(defaultName, "Excel|*.xlsx")
        If f = "" Then Return False
        MiniExcel.SaveAs(f, dt, sheetName:=sheetName, overwriteFile:=True)
        Return True
    End Function

    ''' <summary>The first sheet's rows, the header row included, in columns col1, col2 ...</summary>
    Public Shared Function readExcel(fileName As String) As DataTable
        Dim dt As DataTable = MiniExcel.QueryAsDataTable(fileName, useHeaderRow:=False)
        For i As Integer = 0 To dt.Columns.Count - 1
            dt.Columns(i).ColumnName = "col" & (i + 1)
        Next
        Return dt
    End Function

    '---------------------------- money and dates ----------------------------

    ''' <summary>The company's VAT rate in percent (Company.VAT holds 0.07 for 7 %).</summary>
    Public Shared Function getVAT() As Double
        Dim dt As DataTable = dbSELECT("SELECT VAT FROM Company")
        If dt.Rows.Count = 0 Then Return 0
        Return Math.Round(100 * CDbl(dt.Rows(0)("VAT")), 2)
    End Function

    Public Shared Function dateFirst(d As Date) As Date
        Return New Date(d.Year, d.Month, 1)
    End Function

    Public Shared Function dateLast(d As Date) As Date
        Return dateFirst(d).AddMonths(1).AddDays(-1)
    End Function

    ''' <summary>Ranges that only touch do not overlap, so a break may start when work ends.</summary>
    Public Shared Function isTimeOverlap(aFrom As Date, aTo As Date, bFrom As Date, bTo As Date) As Boolean
        Return aFrom < bTo AndAlso bFrom < aTo
    End Function

    Private Shared Function yearDays(yr As Integer, day As DayOfWeek, everyWeeks As Integer) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("ondate", GetType(Date))
        Dim d As New Date(yr, 1, 1)
        While d.DayOfWeek <> day
            d = d.AddDays(1)
        End While
        While d.Year = yr
            dt.Rows.Add(d)
            d = d.AddDays(7 * everyWeeks)
        End While
        Return dt
    End Function

    Public Shared Function yearSaturday(yr As Integer) As DataTable
        Return yearDays(yr, DayOfWeek.Saturday, 1)
    End Function

    Public Shared Function yearSunday(yr As Integer) As DataTable
        Return yearDays(yr, DayOfWeek.Sunday, 1)
    End Function

    ''' <summary>Every other Saturday, from the first Saturday of the year.</summary>
    Public Shared Function yearSaturday14(yr As Integer) As DataTable
        Return yearDays(yr, DayOfWeek.Saturday, 2)
    End Function

    ''' <summary>Steps back the given weeks from year yr, week wk (52 weeks a year) and gives "yr,wk".</summary>
    Public Shared Function wkBackward(yr As Integer, wk As Integer, weeks As Integer) As String
        Dim n As Integer = yr * 52 + (wk - 1) - weeks
        Return (n \ 52) & "," & (n Mod 52 + 1)
    End Function

    ''' <summary>The index-th field (from 1) of s split at sep.</summary>
    Public Shared Function split2(s As String, index As Integer, sep As String) As String
        Return Split(s, sep)(index - 1)
    End Function
End Class
