Option Strict Off
Option Explicit On 
Public Class main_start

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'over fake transparency
    Private Sub main_start_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Restores full opacity on whichever form is active when this one closes, which need not
        ' be this form; ActiveForm is Nothing when the application has no active form, hence the
        ' check.
        If ActiveForm IsNot Nothing Then
            ActiveForm.Opacity = 100
        End If
    End Sub
    Private Sub main_start_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If ActiveForm IsNot Nothing Then
            ActiveForm.Opacity = 100
        End If
    End Sub
    ''' <summary>
    ''' Repeats the opacity reset on disposal so it also runs on the sign-out path, which calls
    ''' Dispose instead of Close.
    ''' </summary>
    Private Sub main_start_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        If ActiveForm IsNot Nothing Then
            ActiveForm.Opacity = 100
        End If
    End Sub
    Private Sub main_start_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The wait cursor and status text stay in place only until the end of this handler, which
        ' resets both.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        stBar_main.Text = "กำลังเปิด"
        ' Fills the shared month-name table, index 0 for January through 11 for December, so
        ' data_mount needs at least 12 slots.
        data_mount(0) = "มกราคม"
        data_mount(1) = "กุมภาพันธ์"
        data_mount(2) = "มีนาคม"
        data_mount(3) = "เมษายน"
        data_mount(4) = "พฤษภาคม"
        data_mount(5) = "มิถุนายน"
        data_mount(6) = "กรกฎาคม"
        data_mount(7) = "สิงหาคม"
        data_mount(8) = "กันยายน"
        data_mount(9) = "ตุลาคม"
        data_mount(10) = "พฤศจิกายน"
        data_mount(11) = "ธันวาคม"

        ' auto ปิด-เปิด สิทธิ์
        If user_type = "sell" Then
            menu_sell.Enabled = True
            menu_sell.Visible = True
        ElseIf user_type = "kodang" Then
            menu_kodang.Enabled = True
            menu_kodang.Visible = True
        ElseIf user_type = "flat" Then
            menu_flat.Enabled = True
            menu_flat.Visible = True
        Else
            menu_list.Enabled = True
            menu_kodang.Enabled = True
            menu_flat.Enabled = True
            menu_sell.Enabled = True
            menu_admin.Enabled = True
            menu_user_manage.Enabled = True

            menu_list.Visible = True
            menu_kodang.Visible = True
            menu_flat.Visible = True
            menu_sell.Visible = True
            menu_admin.Visible = True
            menu_user_manage.Visible = True
        End If

        ' The title shows the signed-in name from the shared user_now.
        Me.Text = "โปรแกรมสต๊อกสินค้า [Ver 1.3.1]-ผู้ใช้โปรแกรมปัจจุบันคือ " + user_now
        stBar_main.Text = ""
        Cursor.Current = Cursors.Default
    End Sub

    'control click----
    Private Sub menu_signout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_signout.Click
        ' Sign-out disposes the form directly, which also raises the Disposed handler above.
        Me.Dispose()
    End Sub

    Private Sub menu_list_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_list.Click
        Cursor.Current = Cursors.WaitCursor
        ' now_event must be set before event_page_open runs, because that routine picks the page
        ' to open from this string. The other menu handlers follow the same set-then-open order
        ' with their own event names.
        now_event = "xlist_open"
        stBar_main.Text = "กำลังเปิด"
        event_page_open()
        stBar_main.Text = ""
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub menu_sell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_sell.Click
        Cursor.Current = Cursors.WaitCursor
        now_event = "xsell_open"
        stBar_main.Text = "กำลังเปิด"
        event_page_open()
        stBar_main.Text = ""
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub menu_kodang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_kodang.Click
        Cursor.Current = Cursors.WaitCursor
        now_event = "xkodang_open"
        stBar_main.Text = "กำลังเปิด"
        event_page_open()
        stBar_main.Text = ""
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub flat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_flat.Click
        Cursor.Current = Cursors.WaitCursor
        now_event = "xflat_open"
        stBar_main.Text = "กำลังเปิด"
        event_page_open()
        stBar_main.Text = ""
        Cursor.Current = Cursors.Default
    End Sub

    'admin
    Private Sub menu_user_manage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_user_manage.Click
        Cursor.Current = Cursors.WaitCursor
        ' User management uses the same dispatch, and its menu is only enabled when the role falls
        ' through to the all-menus branch in Load.
        now_event = "xaccount_manage_open"
        stBar_main.Text = "กำลังเปิด"
        event_page_open()
        stBar_main.Text = ""
        Cursor.Current = Cursors.Default
    End Sub

    'help
    Private Sub menu_aboutprogram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_aboutprogram.Click
        ' Shows the about form modally, so the main form waits until it is closed.
        xabout_us.ShowDialog()
    End Sub

End Class
