''' <summary>
''' Sign-in screen. Process_login checks the account table; on success it stores the user in shared
''' variables and shows main_start, hiding itself until main_start is disposed. Process_chk_update
''' is shared and reads a separate update database for a marker naming an update form to show. The
''' backup and restore buttons open their dialogs from this screen.
''' </summary>
Public Class login

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The start: a marker row in condition_update (update1_0.mdb) names the update form that must
    ''' run before anyone signs in. The lowest version runs first; True when one ran.
    ''' </summary>
    Public Shared Function Process_chk_update() As Boolean
        Dim chk_conn As New OleDb.OleDbConnection
        ' Uses its own connection to the update database rather than fill_sql; the adapter opens
        ' and closes it during Fill.
        chk_conn.ConnectionString = strConn_update_version
        Dim dat As New DataSet
        Dim adap As New OleDb.OleDbDataAdapter("SELECT * FROM condition_update ORDER BY version_update", chk_conn)
        adap.Fill(dat, "condition_update")
        ' The row count is kept in chk_update.
        chk_update = dat.Tables("condition_update").Rows.Count
        If chk_update = 0 Then Return False

        Dim update_form As Form
        ' Rows are sorted as text, so 1_2 comes before 1_2_2, which comes before 1_3; only the
        ' first row decides. A version not listed returns False, as if there were no marker.
        Select Case CStr(dat.Tables("condition_update").Rows(0).Item("version_update"))
            Case "1_0"
                update_form = New update_version
            Case "1_1"
                update_form = New update_version_1_1
            Case "1_2"
                update_form = New update_version_1_2
            Case "1_2_2"
                update_form = New update_version_1_2_2
            Case "1_3"
                update_form = xupdate_version_1_3
            Case Else
                Return False
        End Select
        ' ShowDialog waits until the update form closes before True is returned.
        update_form.ShowDialog()
        Return True
    End Function

    ''' <summary>
    ''' Accounts are stored upper-case (account_manage), so what is typed is upper-cased first.
    ''' </summary>
    Private Sub Process_login()
        user_txt.Text = UCase(user_txt.Text)
        ' The password is upper-cased too, so the comparison below ignores case.
        pass_txt.Text = UCase(pass_txt.Text)

        Dim dat As New DataSet
        fill_sql(dat, "account", "SELECT * FROM account WHERE username_DB=?", user_txt.Text)

        If dat.Tables("account").Rows.Count = 0 Then
            MsgBox("ไม่มี User นี้ในระบบ", MsgBoxStyle.Critical, "เข้าสู่ระบบ")
            user_txt.Focus()
            user_txt.SelectAll()
            Return
        End If
        Dim usr As DataRow = dat.Tables("account").Rows(0)
        ' The lock is tested only after the password matches, so a locked account with a wrong
        ' password gets the wrong-password message.
        If usr.Item("password_DB") & "" <> pass_txt.Text Then
            MsgBox("รหัสผ่านไม่ถูกต้อง", MsgBoxStyle.Critical, "เข้าสู่ระบบ")
        ElseIf usr.Item("type_usr") & "" = "locked" Then
            MsgBox("ชื่อบัญชีผู้ใช้นี้ถูกล๊อค", MsgBoxStyle.Critical, "เข้าสู่ระบบ")
        Else
            ' user_now is the display name printed on the warehouse report, username_now is the
            ' account stored in kodang_doc_number, and user_type is the account's type.
            user_now = usr.Item("name_usr") & " " & usr.Item("lastname_usr")
            username_now = usr.Item("username_DB")
            user_type = usr.Item("type_usr")
            chk_login = True
            pass_txt.Text = ""

            ' Sign-out disposes main_start, so each later sign-in needs a new one.
            If xmain_start.IsDisposed Then xmain_start = New main_start
            AddHandler xmain_start.Disposed, AddressOf main_start_Disposed
            Me.Hide()
            xmain_start.Show()
            Return
        End If
        ' Reached only when the account was found but sign-in failed; the password is selected for
        ' retyping.
        pass_txt.Focus()
        pass_txt.SelectAll()
    End Sub

    ''' <summary>
    ''' Sign-out (or closing the main window) brings the sign-in screen back.
    ''' </summary>
    Private Sub main_start_Disposed(ByVal sender As Object, ByVal e As System.EventArgs)
        chk_login = False
        Me.Show()
        user_txt.Focus()
        user_txt.SelectAll()
    End Sub

    Private Sub login_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles login_btn.Click
        Process_login()
    End Sub

    Private Sub user_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles user_txt.KeyPress, pass_txt.KeyPress
        Chk_Escape_For_Login(e)
    End Sub

    Private Sub user_txt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles user_txt.Leave
        ' Upper-cased on leaving as well, so the box shows what will be looked up.
        user_txt.Text = UCase(user_txt.Text)
    End Sub

    Private Sub pass_txt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pass_txt.Leave
        pass_txt.Text = UCase(pass_txt.Text)
    End Sub

    Private Sub backup_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backup_btn.Click
        xbackup.ShowDialog()
    End Sub

    Private Sub restore_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles restore_btn.Click
        xrestore.ShowDialog()
    End Sub

End Class
