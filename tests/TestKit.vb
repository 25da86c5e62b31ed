Imports System.Reflection
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What the tests share: a fresh start of the program and answers to its dialogs.</summary>
Public Module TestKit

    ''' <summary>The program's own start-up routine on a new database file beside the test assembly, no window left open.</summary>
    Public Sub FreshStart()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        File.Delete(Path.Combine("DB", "data.db"))
        drarobex.startUp()
        drarobex.userName = ""
        drarobex.userNameFULL = ""
    End Sub

    Public Const ServerDb As String = "Server=127.0.0.1; User Id=enterprise; Password=enterprise_pwd; Database=enterprise; Pooling=False;"

    ''' <summary>
    ''' The server edition on a fresh database: the scratch MariaDB (.ci/mariadb) gets the shipped
    ''' schema again, and drarobex is set as for the server edition before sign-in (the DB row of
    ''' the SQLite file is still to be read).
    ''' </summary>
    Public Sub FreshServer()
        FreshStart()
        Using c As New MySqlConnection(ServerDb.Replace("Database=enterprise;", ""))
            c.Open()
            Dim cmd As New MySqlCommand("DROP DATABASE IF EXISTS enterprise; CREATE DATABASE enterprise CHARACTER SET utf8mb4 COLLATE utf8mb4_unicode_ci; USE enterprise;", c)
            cmd.ExecuteNonQuery()
            For Each stmt As String In SchemaStatements()
                cmd.CommandText = stmt
                cmd.ExecuteNonQuery()
            Next
        End Using
        drarobex.isDesktopVerison = False
    End Sub

    ''' <summary>DB\schema.sql cut at each ";" that ends a line, as the start-up routine loads it.</summary>
    Public Function SchemaStatements() As List(Of String)
        Return Regex.Split(File.ReadAllText(Path.Combine("DB", "schema.sql")), ";\s*$", RegexOptions.Multiline) _
            .Where(Function(s) Regex.Replace(s, "^\s*--.*$", "", RegexOptions.Multiline).Trim() <> "").ToList()
    End Function

    ''' <summary>The text of a message box form, or "" for another form.</summary>
    Public Function MessageText(f As Form) As String
        Dim fld As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If fld Is Nothing Then Return ""
        Return CStr(fld.GetValue(f))
    End Function

    ''' <summary>Types a path into an open or save file dialog and presses its Open/Save button.</summary>
    Public Sub FillFileDialog(f As Form, fileName As String)
        Dim all As List(Of Control) = Descendants(f)
        Dim box As ComboBox = all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
        box.Text = fileName
        all.OfType(Of Button)().First(Function(b) b.Text.Contains("Open") OrElse b.Text.Contains("Save")).PerformClick()
    End Sub

    Public Function Descendants(c As Control) As List(Of Control)
        Dim list As New List(Of Control)
        For Each child As Control In c.Controls
            list.Add(child)
            list.AddRange(Descendants(child))
        Next
        Return list
    End Function
End Module

''' <summary>
''' Answers the modal windows that open while it lives (not those already open), in the order they open: a DialogResult
''' closes the window with that result, an Action(Of Form) works the window itself. A message box
''' with no answer left is closed with OK; another window with no answer left is cancelled.
''' The texts of the message boxes are kept in Messages.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly replies As New Queue(Of Object)
    Private ReadOnly seen As New HashSet(Of Form)
    Private WithEvents tmr As New Timer With {.Interval = 100}

    Public Sub New(ParamArray answers() As Object)
        For Each a As Object In answers
            replies.Enqueue(a)
        Next
        seen.UnionWith(Application.OpenForms.Cast(Of Form)())
        tmr.Start()
    End Sub

    Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible OrElse seen.Contains(f) Then Continue For
            seen.Add(f)
            Dim isMessage As Boolean = f.GetType().Name = "MessageBoxForm"
            If isMessage Then Messages.Add(MessageText(f))
            Dim reply As Object = If(replies.Count > 0, replies.Dequeue(), Nothing)
            If TypeOf reply Is Action(Of Form) Then
                CType(reply, Action(Of Form))(f)
            Else
                Close(f, If(reply, If(isMessage, DialogResult.OK, DialogResult.Cancel)))
            End If
        Next
    End Sub

    ''' <summary>Closes the window with the result, on the thread that opened it (a worker thread's message box too).</summary>
    Public Shared Sub Close(f As Form, result As DialogResult)
        If f.InvokeRequired Then
            f.BeginInvoke(Sub() f.DialogResult = result)
        Else
            f.DialogResult = result
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmr.Stop()
        tmr.Dispose()
    End Sub
End Class
