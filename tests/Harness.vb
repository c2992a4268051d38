' Test helpers: the program's databases made fresh where its code looks for them
' (Application.StartupPath, here the test host's folder), one thread that owns every form, as
' in the program, and answers to the modal dialogs that a job opens.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Harness

    Public ReadOnly Folder As String = Application.StartupPath
    Private ReadOnly Schema As String = Path.GetDirectoryName(New Uri(GetType(Harness).Assembly.CodeBase).LocalPath)

    ''' <summary>Text of each message box shown during the test, in order.</summary>
    Public Messages As New List(Of String)
    Private ReadOnly message_answers As New Queue(Of DialogResult)
    Private ReadOnly dialog_answers As New Queue(Of Func(Of Form, Boolean))
    Private ReadOnly answering As New Dictionary(Of Form, Func(Of Form, Boolean))
    Private ReadOnly jobs As New Concurrent.BlockingCollection(Of Action)
    Private ui_thread As Thread
    Private job_started As Date
    Private handler_failure As Exception
    Private ReadOnly busy As New HashSet(Of Form)

    ''' <summary>Runs a test on the forms' thread, with fresh databases.</summary>
    Public Sub Run(body As Action)
        If ui_thread Is Nothing Then
            ui_thread = New Thread(AddressOf Ui_loop) With {.IsBackground = True}
            ui_thread.SetApartmentState(ApartmentState.STA)
            ui_thread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        jobs.Add(Sub()
                     Try
                         job_started = Now
                         Messages.Clear()
                         message_answers.Clear()
                         dialog_answers.Clear()
                         Fresh_databases()
                         handler_failure = Nothing
                         body()
                         If handler_failure IsNot Nothing Then Throw handler_failure
                     Catch ex As Exception
                         failure = ex
                     Finally
                         If Not xmain_start.IsDisposed Then xmain_start.Dispose()
                         For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Visible).ToList()
                             f.Dispose()
                         Next
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(TimeSpan.FromMinutes(5)) Then Throw New TimeoutException("the job did not end")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Ui_loop()
        Dim pump As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler pump.Tick, AddressOf Answer_dialogs
        pump.Start()
        For Each job In jobs.GetConsumingEnumerable()
            job()
        Next
    End Sub

    ''' <summary>The answers to the next message boxes (Yes or OK when none is left).</summary>
    Public Sub Answer(ParamArray results() As DialogResult)
        For Each r In results
            message_answers.Enqueue(r)
        Next
    End Sub

    ''' <summary>What to do with the next modal form (closed as Cancel when none is left): called
    ''' on each tick until it returns True.</summary>
    Public Sub On_dialog(handler As Func(Of Form, Boolean))
        dialog_answers.Enqueue(handler)
    End Sub

    Private Sub Answer_dialogs(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Modal AndAlso o.Visible).ToList()
            If Not answering.ContainsKey(f) Then
                AddHandler f.VisibleChanged, AddressOf Dialog_closed
                If f.GetType().Name = "MessageBoxForm" Then
                    Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                    Dim result = If(message_answers.Count > 0, message_answers.Dequeue(), DialogResult.Yes)
                    answering(f) = Function(d)
                                       d.DialogResult = result
                                       Return True
                                   End Function
                Else
                    answering(f) = If(dialog_answers.Count > 0, dialog_answers.Dequeue(), Function(d)
                                                                                            d.DialogResult = DialogResult.Cancel
                                                                                            Return True
                                                                                        End Function)
                End If
            End If
            If Now > job_started.AddMinutes(2) Then
                f.DialogResult = DialogResult.Cancel ' a dialog left open would hang every later test
            ElseIf answering(f) IsNot Nothing AndAlso Not busy.Contains(f) Then
                ' The handler runs after this tick, so that the timer answers its own message boxes.
                Dim handler = answering(f)
                busy.Add(f)
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    Dim done = True
                                                    Try
                                                        done = handler(f)
                                                    Catch ex As Exception
                                                        handler_failure = ex
                                                        f.DialogResult = DialogResult.Cancel
                                                    End Try
                                                    busy.Remove(f)
                                                    If done AndAlso answering.ContainsKey(f) Then answering(f) = Nothing
                                                End Sub))
            End If
        Next
    End Sub

    Private Sub Dialog_closed(sender As Object, e As EventArgs)
        Dim f = CType(sender, Form)
        If f.Visible Then Return
        RemoveHandler f.VisibleChanged, AddressOf Dialog_closed
        answering.Remove(f)
    End Sub

    ''' <summary>Lets the forms handle what is waiting for them, as the message loop does.</summary>
    Public Sub Wait(milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Now < until
    End Sub

    Private ReadOnly Files As String() = {"database.mdb", "database_1_1.mdb", "database_1_2.mdb", "update1_0.mdb"}

    Public Sub Fresh_databases()
        For Each f In Files
            File.Delete(Path.Combine(Folder, f))
        Next
        File.WriteAllBytes(Path.Combine(Folder, "database.mdb"), New Byte() {})
        Execute_on("database_1_1.mdb", File.ReadAllText(Path.Combine(Schema, "database_1_1.sql")))
        Execute_on("database_1_2.mdb", File.ReadAllText(Path.Combine(Schema, "database_1_2.sql")))
        Execute_on("update1_0.mdb", File.ReadAllText(Path.Combine(Schema, "update1_0.sql")))
    End Sub

    Private Function Open(file As String) As Mono.Data.Sqlite.SqliteConnection
        Dim c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(Folder, file))
        c.Open()
        Return c
    End Function

    Public Sub Execute_on(file As String, sql As String, ParamArray values() As Object)
        Using c = Open(file), cmd = c.CreateCommand()
            cmd.CommandText = sql
            For Each v In values
                cmd.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter With {.Value = v})
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Execute(sql As String, ParamArray values() As Object)
        Execute_on("database_1_2.mdb", sql, values)
    End Sub

    Public Function Query_on(file As String, sql As String, ParamArray values() As Object) As DataTable
        Using c = Open(file), cmd = c.CreateCommand()
            cmd.CommandText = sql
            For Each v In values
                cmd.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter With {.Value = v})
            Next
            Dim result As New DataTable()
            Using r = cmd.ExecuteReader()
                result.Load(r)
            End Using
            Return result
        End Using
    End Function

    Public Function Query(sql As String, ParamArray values() As Object) As DataTable
        Return Query_on("database_1_2.mdb", sql, values)
    End Function

    ''' <summary>Signs in through the sign-in screen, as the program starts.</summary>
    Public Function Sign_in(account As String, password As String) As login
        Dim screen As New login()
        screen.Show()
        screen.user_txt.Text = account
        screen.pass_txt.Text = password
        screen.login_btn.PerformClick()
        Return screen
    End Function

    ''' <summary>Clicks a main-window menu and returns the window it opened. (With no window
    ''' manager under Xvfb no form is active, so the window opens on its own, not inside the
    ''' main window.)</summary>
    Public Function Open_from_menu(item As MenuItem) As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        item.PerformClick()
        Wait(100)
        Return Application.OpenForms.Cast(Of Form)().Except(before).Single()
    End Function

    ''' <summary>The rows of a list view, their columns joined by "|".</summary>
    Public Function Shown(view As ListView) As String()
        Return view.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToArray()
    End Function

    ''' <summary>Raises a control's event as the user's key or mouse does (its protected On... method).</summary>
    Public Sub Raise(c As Control, on_method As String, args As EventArgs)
        GetType(Control).GetMethod(on_method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {args})
    End Sub

    Public Sub Key_down(c As Control, key As Keys)
        Raise(c, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    ''' <summary>Types into a box key by key: a key that its KeyPress filter refuses is not added.</summary>
    Public Sub Type_text(c As Control, text As String)
        For Each ch As Char In text
            Dim e As New KeyPressEventArgs(ch)
            Raise(c, "OnKeyPress", e)
            If Not e.Handled Then c.Text &= ch
        Next
    End Sub

    Public Sub Mouse_up(c As Control)
        Raise(c, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    ''' <summary>The PDF files that the job printed on the PDF printer of stubs/printer.sh, once
    ''' the print queue is empty.</summary>
    Public Function Printed(job As Action) As List(Of String)
        Dim out As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Directory.CreateDirectory(out)
        Dim before = Directory.GetFiles(out, "*.pdf")
        job()
        Dim until As Date = Now.AddSeconds(60)
        Do
            Wait(300)
        Loop While Now < until AndAlso Shell_output("lpstat", "-o").Trim() <> ""
        Wait(500)
        Return Directory.GetFiles(out, "*.pdf").Except(before).OrderBy(Function(f) File.GetLastWriteTime(f)).ToList()
    End Function

    Public Function Pages(pdfs As List(Of String)) As Integer
        Return pdfs.Sum(Function(f) CInt(Text.RegularExpressions.Regex.Match(Shell_output("pdfinfo", f), "Pages:\s+(\d+)").Groups(1).Value))
    End Function

    ''' <summary>The text printed on the pages, as pdftotext reads it.</summary>
    Public Function Text_of(pdfs As List(Of String)) As String
        Return String.Join(vbLf, pdfs.Select(Function(f) Shell_output("pdftotext", "-layout " & f & " -")))
    End Function

    Public Function Shell_output(command As String, arguments As String) As String
        Dim p = Process.Start(New ProcessStartInfo(command, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = System.Text.Encoding.UTF8})
        Dim text = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return text
    End Function

End Module
