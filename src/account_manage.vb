Imports System.Data.OleDb 'ใส่ตรงนี้
Partial Public Class account_manage

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Fills the user-type list on load; each row pairs a display label with a short code, the code
    ''' being what Process_add stores in type_usr.
    ''' </summary>
    Private Sub account_manage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Rows are added on every load, in this order, so index 0 is always the row whose code is
        ' "sell".
        Me.Ds1.type_usr_fix_tb.Addtype_usr_fix_tbRow("พนักงานขายของ", "sell")
        Me.Ds1.type_usr_fix_tb.Addtype_usr_fix_tbRow("ผู้ดูแลสินค้าในโกดัง", "kodang")
        Me.Ds1.type_usr_fix_tb.Addtype_usr_fix_tbRow("ผู้ดูแลระบบ", "admin")
        Me.Ds1.type_usr_fix_tb.Addtype_usr_fix_tbRow("ผู้ดูแลแฟลต", "flat")
        ' Preselecting the first row means type_usr_fix always has a selection when Process_add
        ' reads SelectedValue.
        Me.type_usr_fix.SelectedIndex = 0

        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Checks the four text boxes top to bottom and stops at the first empty one, putting focus
    ''' there so the user can type straight into it. The type combo is not checked, since Load
    ''' already preselected a row. Returns True only when all four have text.
    ''' </summary>
    Private Function chk_load() As Boolean
        If user_txt_fix.Text = "" Then
            user_txt_fix.Focus()
            user_txt_fix.SelectAll()
            Return False
        ElseIf pass_txt_fix.Text = "" Then
            pass_txt_fix.Focus()
            pass_txt_fix.SelectAll()
            Return False
        ElseIf name_txt_fix.Text = "" Then
            name_txt_fix.Focus()
            name_txt_fix.SelectAll()
            Return False
        ElseIf lastname_txt_fix.Text = "" Then
            lastname_txt_fix.Focus()
            lastname_txt_fix.SelectAll()
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Inserts one account row from the form fields, then clears the boxes for the next entry.
    ''' Callers run chk_load first, so no field arrives empty here.
    ''' </summary>
    Private Sub Process_add()
        Try
            Dim add_usr_query As String
            ' OleDb matches ? placeholders by position, not by name, so the five AddWithValue
            ' calls below must stay in this column order.
            add_usr_query = "INSERT INTO account (username_DB,password_DB,name_usr,lastname_usr,type_usr) VALUES (?,?,?,?,?)"

            With Me.conn5
                ' conn5 is shared with Process_lock_user, so it is closed if still open before its
                ' connection string is reset and it is reopened.
                If .State <> ConnectionState.Closed Then .Close()
                .ConnectionString = strConn
                .Open()
            End With

            Dim add_usr_cmd As OleDbCommand = New OleDbCommand(add_usr_query, conn5)
            add_usr_cmd.Parameters.AddWithValue("username_DB", user_txt_fix.Text)
            add_usr_cmd.Parameters.AddWithValue("password_DB", pass_txt_fix.Text)
            add_usr_cmd.Parameters.AddWithValue("name_usr", name_txt_fix.Text)
            add_usr_cmd.Parameters.AddWithValue("lastname_usr", lastname_txt_fix.Text)
            ' Stores whatever value the combo reports for the chosen row, converted to text; with
            ' nothing selected this gives an empty string.
            add_usr_cmd.Parameters.AddWithValue("type_usr", Convert.ToString(Me.type_usr_fix.SelectedValue))
            add_usr_cmd.ExecuteNonQuery()

            MsgBox("เพิ่มชื่อบัญชีผู้ใช้เรียบร้อยแล้ว", MsgBoxStyle.Information, "ดูแลจัดการชื่อผู้ใช้")

            ' Only the text boxes are reset; the chosen user type stays as it was for the next
            ' entry.
            user_txt_fix.Text = ""
            pass_txt_fix.Text = ""
            name_txt_fix.Text = ""
            lastname_txt_fix.Text = ""
            user_txt_fix.Focus()
            user_txt_fix.SelectAll()

        Catch
            ' Error number 5 gets its own message and puts focus back on the username box so it
            ' can be changed. Any other error shows its description text.
            If Err.Number = 5 Then
                MsgBox("ชื่อผู้ใช้นี้มีผู้ใช้แล้ว", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                user_txt_fix.Focus()
                user_txt_fix.SelectAll()
                conn5.Close()
            Else
                MsgBox(Err.Description, MsgBoxStyle.Critical, "ข้อผิดพลาด")
            End If
        Finally
            ' Runs on success and failure alike, so the connection is closed even when
            ' ExecuteNonQuery throws.
            conn5.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds the account only when every field passes chk_load.
    ''' </summary>
    Private Sub add_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles add_btn.Click
        If chk_load() Then
            Process_add()
        End If
    End Sub
    Private Sub user_txt_fix_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles user_txt_fix.KeyDown
        ' Enter moves on to the password box only when the username is not empty; with an empty
        ' box, focus stays where it is.
        If e.KeyCode = Keys.Enter And user_txt_fix.Text <> "" Then
            pass_txt_fix.Focus()
            pass_txt_fix.SelectAll()
        End If
    End Sub
    Private Sub user_txt_fix_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles user_txt_fix.KeyPress
        ' Blocks quotes, the backtick and several symbols in the username by marking the keypress
        ' handled. Pasted text does not pass through this check.
        If (e.KeyChar = "'") Or (e.KeyChar = """") Or _
            (e.KeyChar = "|") Or (e.KeyChar = "~") Or _
            (e.KeyChar = "$") Or (e.KeyChar = "&") Or _
            (e.KeyChar = "^") Or (e.KeyChar = "%") Or _
            (e.KeyChar = "#") Or (e.KeyChar = "`") Or _
            (e.KeyChar = ".") Or (e.KeyChar = ",") Or _
            (e.KeyChar = "?") Or (e.KeyChar = "@") Or _
            (e.KeyChar = "*") Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
    Private Sub user_txt_fix_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles user_txt_fix.Leave
        ' Usernames are kept in upper case, so a lookup in Process_lock_user only matches when its
        ' input is upper-cased the same way.
        user_txt_fix.Text = UCase(user_txt_fix.Text)
    End Sub
    Private Sub pass_txt_fix_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles pass_txt_fix.KeyDown
        If e.KeyCode = Keys.Enter And pass_txt_fix.Text <> "" Then
            name_txt_fix.Focus()
            name_txt_fix.SelectAll()
        End If
    End Sub
    Private Sub pass_txt_fix_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pass_txt_fix.KeyPress
        If (e.KeyChar = "'") Or (e.KeyChar = """") Or _
            (e.KeyChar = "|") Or (e.KeyChar = "~") Or _
            (e.KeyChar = "$") Or (e.KeyChar = "&") Or _
            (e.KeyChar = "^") Or (e.KeyChar = "%") Or _
            (e.KeyChar = "#") Or (e.KeyChar = "`") Or _
            (e.KeyChar = ".") Or (e.KeyChar = ",") Or _
            (e.KeyChar = "?") Or (e.KeyChar = "@") Or _
            (e.KeyChar = "*") Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
    Private Sub pass_txt_fix_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pass_txt_fix.Leave
        ' The password is upper-cased too, so "abc" is stored as "ABC".
        pass_txt_fix.Text = UCase(pass_txt_fix.Text)
    End Sub
    Private Sub name_txt_fix_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles name_txt_fix.KeyDown
        If e.KeyCode = Keys.Enter And name_txt_fix.Text <> "" Then
            lastname_txt_fix.Focus()
            lastname_txt_fix.SelectAll()
        End If
    End Sub
    Private Sub name_txt_fix_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles name_txt_fix.KeyPress
        ' Same filter as for username and password, except that single and double quotes are
        ' allowed in names.
        If (e.KeyChar = "|") Or (e.KeyChar = "~") Or _
            (e.KeyChar = "$") Or (e.KeyChar = "&") Or _
            (e.KeyChar = "^") Or (e.KeyChar = "%") Or _
            (e.KeyChar = "#") Or (e.KeyChar = "`") Or _
            (e.KeyChar = ".") Or (e.KeyChar = ",") Or _
            (e.KeyChar = "?") Or (e.KeyChar = "@") Or _
            (e.KeyChar = "*") Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
    Private Sub name_txt_fix_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles name_txt_fix.Leave
        name_txt_fix.Text = UCase(name_txt_fix.Text)
    End Sub
    Private Sub lastname_txt_fix_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lastname_txt_fix.KeyDown
        If e.KeyCode = Keys.Enter And lastname_txt_fix.Text <> "" Then
            ' From the last name, Enter goes to the type combo, where a second Enter submits.
            type_usr_fix.Focus()
        End If
    End Sub
    Private Sub lastname_txt_fix_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lastname_txt_fix.KeyPress
        If (e.KeyChar = "|") Or (e.KeyChar = "~") Or _
            (e.KeyChar = "$") Or (e.KeyChar = "&") Or _
            (e.KeyChar = "^") Or (e.KeyChar = "%") Or _
            (e.KeyChar = "#") Or (e.KeyChar = "`") Or _
            (e.KeyChar = ".") Or (e.KeyChar = ",") Or _
            (e.KeyChar = "?") Or (e.KeyChar = "@") Or _
            (e.KeyChar = "*") Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
    Private Sub lastname_txt_fix_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lastname_txt_fix.Leave
        lastname_txt_fix.Text = UCase(lastname_txt_fix.Text)
    End Sub
    Private Sub type_usr_fix_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles type_usr_fix.KeyDown
        ' Enter on the combo validates and adds, the same as pressing add_btn.
        If e.KeyCode = Keys.Enter And chk_load() Then
            Process_add()
        End If
    End Sub
    Private Sub lock_user_txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lock_user_txt.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter does not fire Leave, so the text is upper-cased here before the lookup.
            lock_user_txt.Text = UCase(lock_user_txt.Text)
            Process_lock_user()
        End If
    End Sub
    Private Sub lock_user_txt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lock_user_txt.Leave
        lock_user_txt.Text = UCase(lock_user_txt.Text)
    End Sub
    ''' <summary>
    ''' Locks an account by reading its row, deleting it and inserting it again with type_usr set to
    ''' 'locked', keeping the username, password and names. The read must come first, because the
    ''' reinsert takes its values from the local copy in Ds1 rather than from the database.
    ''' </summary>
    Private Sub Process_lock_user()
        Try
        With Me.conn5
            If .State <> ConnectionState.Closed Then .Close()
            .ConnectionString = strConn
            .Open()
        End With
        ' Clearing first ensures Rows(0) below is the row just fetched and not one left from an
        ' earlier lookup.
        Me.Ds1.Tables("account").Clear()
        adap5 = New OleDbDataAdapter("SELECT * FROM account WHERE username_DB=?", conn5)
        adap5.SelectCommand.Parameters.AddWithValue("username_DB", Me.lock_user_txt.Text)
        ' Fill adds every row whose username matches the typed text; the later steps use only the
        ' first.
        adap5.Fill(Ds1, "account")
        conn5.Close()
        ' The connection was closed after the read, so it is reopened for the delete and insert.
        If Not Ds1.Tables("account").Rows.Count = 0 Then

            With Me.conn5
                If .State <> ConnectionState.Closed Then .Close()
                .ConnectionString = strConn
                .Open()
            End With


            ' The delete removes every row with this username, while only the first fetched row is
            ' inserted again.
            Dim del_account_cmd As New OleDbCommand("DELETE * FROM account WHERE username_DB=?", conn5)
            del_account_cmd.Parameters.AddWithValue("username_DB", Convert.ToString(Me.Ds1.Tables("account").Rows(0).Item("username_DB")))
            del_account_cmd.ExecuteNonQuery()

            Dim temp2 As String
            ' The type is written as the literal 'locked', so four placeholders fill the other
            ' columns by position.
            temp2 = "INSERT INTO account (username_DB,password_DB,name_usr,lastname_usr,type_usr) VALUES (?,?,?,?,'locked')"

            Dim add_account_cmd2 As New OleDbCommand(temp2, conn5)
            add_account_cmd2.Parameters.AddWithValue("username_DB", Convert.ToString(Me.Ds1.Tables("account").Rows(0).Item("username_DB")))
            add_account_cmd2.Parameters.AddWithValue("password_DB", Convert.ToString(Me.Ds1.Tables("account").Rows(0).Item("password_DB")))
            add_account_cmd2.Parameters.AddWithValue("name_usr", Convert.ToString(Me.Ds1.Tables("account").Rows(0).Item("name_usr")))
            add_account_cmd2.Parameters.AddWithValue("lastname_usr", Convert.ToString(Me.Ds1.Tables("account").Rows(0).Item("lastname_usr")))
            add_account_cmd2.ExecuteNonQuery()
            MsgBox("ล๊อคชื่อบัญชีผู้ใช้เรียบร้อยแล้ว", vbInformation, "ดูแลจัดการชื่อผู้ใช้")
        Else
            ' No matching row: nothing in the database changes and only a message is shown.
            MsgBox("ไม่มี User นี้ในระบบ", vbCritical, "ดูแลจัดการชื่อบัญชีผู้ใช้")

        End If

        ' Closing here and again in Finally is harmless, because Close can be called on a
        ' connection that is already closed.
        conn5.Close()

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "ข้อผิดพลาด")
        Finally
            conn5.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The button locks whatever text is in lock_user_txt. The Enter path upper-cases the text
    ''' first; this path calls Process_lock_user directly.
    ''' </summary>
    Private Sub lock_user_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lock_user_btn.Click
        Process_lock_user()
    End Sub
End Class
