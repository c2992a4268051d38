' Lets a room's rates be looked up, edited and saved back to the database, and fills the form's
' year, month and type lists when it opens. A room number typed into set_roomname_txt is looked up
' through search_room, and the first matching row fills the rate textboxes. That lookup keeps the
' room number in tab4 and the row in ds_set_roomname. set_save_Click later reads both, so a
' successful lookup must come before any save. Each database step opens conn1 with strConn, works
' on it and closes it again.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Partial Public Class flat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Room number from the last lookup that found a row. set_save_Click uses it as the key for
    ''' both the delete and the insert.
    ''' </summary>
    Private tab4 As Object
    ''' <summary>
    ''' Set to "1" on load, in step with option 1 being the checked radio button.
    ''' </summary>
    Private bainee_print_all_opt_chk As Object

    ''' <summary>
    ''' Adds five money columns of row i of the bai_nee table in data_for_print and returns the sum
    ''' as an Integer. The addition is late-bound because each Item is an Object.
    ''' </summary>
    Private Function cal_total(ByVal ds As DataSet, ByVal i As Integer) As Integer
        Return data_for_print.Tables("bai_nee").Rows(i).Item("room_value_DB") + data_for_print.Tables("bai_nee").Rows(i).Item("water_meter_value_DB") + data_for_print.Tables("bai_nee").Rows(i).Item("center_value_DB") + data_for_print.Tables("bai_nee").Rows(i).Item("water_value_DB") + data_for_print.Tables("bai_nee").Rows(i).Item("electric_value_DB")
    End Function
    Private Function IsInstallPrinter() As Boolean
        IsInstallPrinter = False
        ' PrinterSettings reports this exact text as the printer name when Windows has no default
        ' printer, and an empty name under Mono, so any other name counts as installed.
        If prtDoc.PrinterSettings.PrinterName = "<no default printer>" Or prtDoc.PrinterSettings.PrinterName = "" Then
            IsInstallPrinter = False
        Else
            IsInstallPrinter = True
        End If
    End Function

    ''' <summary>
    ''' Reads rub_jai_chk, then builds the year list from a date, the month list from data_mount and
    ''' four fixed type rows, and sets the print options and focus.
    ''' </summary>
    Private Sub flat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With conn1
            If (.State <> ConnectionState.Closed) Then .Close()
            .ConnectionString = strConn
            .Open()
        End With

        'เก็บ  set ผู้เช่า
        ds_rubjai_tmp.Clear()
        adap1 = New OleDbDataAdapter("SELECT * FROM rub_jai_chk ORDER BY ID_DB", conn1)
        adap1.Fill(ds_rubjai_tmp, "rub_jai_chk")
        ' The adapter opens nothing here, because conn1 is already open; it is closed once Fill
        ' has copied the rows into ds_rubjai_tmp.
        conn1.Close()

        Dim DTA As Object
        DTA = CStr(Now.Date).Split("/")

        Dim y() As String
        Dim i, y_work, started As Object
        If ds_rubjai_tmp.Tables("rub_jai_chk").Rows.Count <> 0 Then
            ' Takes the row with the highest ID_DB, because of the ORDER BY, and splits its
            ' date_create_DB on "/". The second part becomes the newest year in the list.
            y = CStr(ds_rubjai_tmp.Tables("rub_jai_chk").Rows(ds_rubjai_tmp.Tables("rub_jai_chk").Rows.Count - 1)("date_create_DB")).Split("/")
            started = y(1)
        Else
            ' With no rows, the newest year is the third "/"-separated part of today's date
            ' string.
            started = DTA(2)
        End If
        y_work = started
        ' Adds started - 2550 + 1 rows, counting down from started. For started = 2553 the rows
        ' are 2553, 2552, 2551, 2550. If started is below 2550 the loop adds nothing.
        For i = 2550 To Int32.Parse(started)
            Ds_flat_rubjai_tmp.year_tb.Addyear_tbRow(y_work, y_work)
            y_work = y_work - 1
        Next

        ' Skips the last element of data_mount and gives each month the value i + 1. A 13-element
        ' array yields 12 rows valued 1 to 12.
        For i = 0 To data_mount.Length - 2
            Ds_flat_rubjai_tmp.month_tb.Addmonth_tbRow(data_mount(i), i + 1)
        Next
        ' The first month and year shown are the ones chosen.
        rubjai_month.SelectedIndex = 0
        ' The year list can be empty when the loop above adds no rows, and setting SelectedIndex
        ' to 0 on an empty list would throw.
        If rubjai_year.Items.Count <> 0 Then rubjai_year.SelectedIndex = 0

        ' Each type row pairs a display text with a one-letter code, b to e.
        Ds_flat_rubjai_tmp.inputoutput_type_tb.Addinputoutput_type_tbRow("ผู้เช่าห้องทั่วไป", "b")
        Ds_flat_rubjai_tmp.inputoutput_type_tb.Addinputoutput_type_tbRow("แม่", "c")
        Ds_flat_rubjai_tmp.inputoutput_type_tb.Addinputoutput_type_tbRow("แม่บ้าน", "d")
        Ds_flat_rubjai_tmp.inputoutput_type_tb.Addinputoutput_type_tbRow("ลูกน้อง", "e")

        ' Fixes the print choice to option 1 and disables both buttons, so the user cannot change
        ' it.
        bainee_print_all_opt2.Checked = False
        bainee_print_all_opt1.Checked = True
        bainee_print_all_opt2.Enabled = False
        bainee_print_all_opt1.Enabled = False

        bainee_print_all_opt_chk = "1"

        ' ----------------เริ่มต้น เรียกฟังก์ชั่นมาเช็คการตั้งค่า column ด้วย function ------------------------------------------
        process_Is_created_bainee()
        process_Is_created_rubjai()
        '-------------------- end เริ่มต้น เรียกฟังก์ชั่นมาเช็คการตั้งค่า column ด้วย function -----------------------------
        bainee_paid_ID_txt.Focus()
        bainee_paid_ID_txt.SelectAll()
    End Sub
    ''' <summary>
    ''' Clears the given DataSet, fills its "room" table with the rows whose room_number_DB equals
    ''' room_number, and returns that same object. OleDb binds the ? placeholder by position, so the
    ''' parameter name is only a label.
    ''' </summary>
    Private Function search_room(ByVal ds As DataSet, ByVal room_number As String) As DataSet
        With conn1
            If (.State <> ConnectionState.Closed) Then .Close()
            .ConnectionString = strConn
            .Open()
        End With
        ds.Clear()
        adap1 = New OleDbDataAdapter("SELECT * FROM room WHERE (room_number_DB=?)", conn1)
        adap1.SelectCommand.Parameters.AddWithValue("@room_number", room_number)
        adap1.Fill(ds, "room")
        conn1.Close()
        Return ds
    End Function

    Private Sub set_roomvalue_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles set_roomvalue_txt.KeyPress
        Dim cout As Object = set_roomvalue_txt.Text.Length
        ' Only the digits 0 to 9 and Backspace get through. Setting Handled to True drops any
        ' other key before it reaches the textbox. The same filter repeats in the five handlers
        ' below.
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub set_watervalue_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles set_watervalue_txt.KeyPress
        Dim cout As Object = set_watervalue_txt.Text.Length
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub set_electricvalue_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles set_electricvalue_txt.KeyPress
        Dim cout As Object = set_electricvalue_txt.Text.Length
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub set_detail_same_waterprotect_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles set_detail_same_waterprotect_txt.KeyPress
        Dim cout As Object = set_detail_same_waterprotect_txt.Text.Length
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub set_detail_same_center_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles set_detail_same_center_txt.KeyPress
        Dim cout As Object = set_detail_same_center_txt.Text.Length
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub set_room_rate_all_value_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles set_room_rate_all_value_txt.KeyPress
        Dim cout As Object = set_room_rate_all_value_txt.Text.Length
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub set_roomname_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles set_roomname_btn.Click
        Process_set_roomname_search()
    End Sub
    ''' <summary>
    ''' Enables both groups first and disables them again only when no row matches. A successful
    ''' lookup leaves the groups editable and updates tab4, the captions and all five rate textboxes
    ''' from row 0.
    ''' </summary>
    Private Sub Process_set_roomname_search()
        set_detail_once_group.Enabled = True
        set_detail_same_group.Enabled = True
        ds_set_roomname = search_room(Ds_flat_04, set_roomname_txt.Text)
        If ds_set_roomname.Tables("room").Rows.Count <> 0 Then
            tab4 = ds_set_roomname.Tables("room").Rows(0).Item("room_number_DB")
            set_detail_once_group.Text = "อัตราของห้อง " & tab4
            set_save.Text = "บันทึกการเปลี่ยนแปลงห้อง " & tab4
            set_roomvalue_txt.Text = ds_set_roomname.Tables("room").Rows(0).Item("room_rate_DB")
            set_watervalue_txt.Text = ds_set_roomname.Tables("room").Rows(0).Item("water_rate_DB")
            set_electricvalue_txt.Text = ds_set_roomname.Tables("room").Rows(0).Item("electric_rate_DB")
            set_detail_same_waterprotect_txt.Text = ds_set_roomname.Tables("room").Rows(0).Item("meter_protect_rate_DB")
            set_detail_same_center_txt.Text = ds_set_roomname.Tables("room").Rows(0).Item("center_rate_DB")
        Else
            set_detail_once_group.Enabled = False
            set_detail_same_group.Enabled = False
            MsgBox("หมายเลขห้องไม่ถูกต้อง", MsgBoxStyle.Critical, "แฟลต")
        End If
    End Sub
    Private Sub set_roomname_txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles set_roomname_txt.KeyDown
        ' Enter on an empty box is ignored, so no lookup runs without a room number.
        If e.KeyCode = Keys.Enter And set_roomname_txt.Text <> "" Then
            Process_set_roomname_search()
        End If
    End Sub
    ''' <summary>
    ''' Replaces the room row by deleting it and inserting a new one inside one transaction. If any
    ''' step throws before Commit, the delete is never committed.
    ''' </summary>
    Private Sub set_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles set_save.Click
        Try
            Dim str As Object
            With conn1
                If (.State <> ConnectionState.Closed) Then .Close()
                .ConnectionString = strConn
                .Open()
            End With

            Dim tran As OleDbTransaction = conn1.BeginTransaction()
            ' The delete keys on tab4, so it targets whichever room the last successful lookup
            ' found.
            str = "DELETE * FROM room WHERE (room_number_DB=?)"
            Dim sql_com As New OleDbCommand(str, conn1, tran)
            sql_com.Parameters.AddWithValue("@room_number", tab4)
            sql_com.ExecuteNonQuery()

            ' The twelve placeholders are bound by position, so the AddWithValue calls must follow
            ' the column order in room_cols.
            str = "INSERT INTO room (" & room_cols & ") VALUES (?,?,?,?,?,?,?,?,?,?,?,?)"
            Dim sql_com1 As New OleDbCommand(str, conn1, tran)
            sql_com1.Parameters.AddWithValue("@room_number", tab4)
            sql_com1.Parameters.AddWithValue("@status", ds_set_roomname.Tables("room").Rows(0).Item("status_DB"))
            sql_com1.Parameters.AddWithValue("@name", ds_set_roomname.Tables("room").Rows(0).Item("name_DB"))
            sql_com1.Parameters.AddWithValue("@lastname", ds_set_roomname.Tables("room").Rows(0).Item("lastname_DB"))
            sql_com1.Parameters.AddWithValue("@ident", ds_set_roomname.Tables("room").Rows(0).Item("ident_DB"))
            ' Only water, electric and room rates come from the textboxes. Meter protect and
            ' center rates, like every other column, are copied from the row loaded at lookup.
            sql_com1.Parameters.AddWithValue("@water_rate", set_watervalue_txt.Text)
            sql_com1.Parameters.AddWithValue("@electric_rate", set_electricvalue_txt.Text)
            sql_com1.Parameters.AddWithValue("@room_rate", set_roomvalue_txt.Text)
            sql_com1.Parameters.AddWithValue("@meter_protect_rate", ds_set_roomname.Tables("room").Rows(0).Item("meter_protect_rate_DB"))
            sql_com1.Parameters.AddWithValue("@center_rate", ds_set_roomname.Tables("room").Rows(0).Item("center_rate_DB"))
            sql_com1.Parameters.AddWithValue("@madjam", ds_set_roomname.Tables("room").Rows(0).Item("madjam_DB"))
            sql_com1.Parameters.AddWithValue("@input_date", ds_set_roomname.Tables("room").Rows(0).Item("input_date_DB"))
            sql_com1.ExecuteNonQuery()
            tran.Commit()
            conn1.Close()
            ' Runs after Commit and after conn1 is closed. The groups are then disabled, so
            ' another lookup is needed before the next save.
            Process_room_now_view("insetroom")
            set_detail_once_group.Enabled = False
            set_detail_same_group.Enabled = False
            MsgBox("แก้ไขรายการของห้อง " & tab4 & " เรียบร้อยแล้ว", MsgBoxStyle.Information, "แฟลต")
        Catch
            ' Error number 5 shows a message, disables the groups and closes the connection.
            ' Any other error shows the same message and leaves the form as it was.
            If Err.Number = 5 Then
                MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                set_detail_once_group.Enabled = False
                set_detail_same_group.Enabled = False
                output_save_btn.Focus()
                conn1.Close()
            Else
                MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", MsgBoxStyle.Critical, "ข้อผิดพลาด")
            End If
        Finally
            ' Runs on both success and failure, so conn1 is closed however the Try block ends.
            conn1.Close()
        End Try
    End Sub
    Private Sub set_room_rate_all_value_txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles set_room_rate_all_value_txt.KeyDown
        ' Enter with non-empty text starts the rate change for all rooms; an empty box does
        ' nothing.
        If e.KeyCode = Keys.Enter And set_room_rate_all_value_txt.Text <> "" Then
            process_set_room_rate_all()
        End If
    End Sub
End Class
