' Handles the options on the flat form: a pair of print options, digit-only filters for several
' text boxes, and a search that loads one invoice for editing. The two print options move a single
' check between them and store the choice as 1 or 2 in bainee_print_all_opt_chk. The search runs
' chained lookups on conn1 through adap1, and each lookup goes ahead only if the one before found
' a row. On success the filled DataSet goes to ds_bainee_edit and the edit panel is filled. Each
' not-found or not-editable result goes through lock_bainee_edit, which disables and blanks the
' panel.
Imports System.Data.OleDb

Partial Public Class flat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every change to opt2, including the changes the two process methods make in code. If
    ''' the change leaves both options unchecked, opt2 is checked again, so the pair falls back to
    ''' opt2 instead of having no selection.
    ''' </summary>
    Private Sub bainee_print_all_opt2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bainee_print_all_opt2.CheckedChanged
        If bainee_print_all_opt1.Checked = False And bainee_print_all_opt2.Checked = False Then
            bainee_print_all_opt2.Checked = True
        End If
    End Sub

    Private Sub bainee_print_all_opt1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bainee_print_all_opt1.Click
        bainee_print_all_opt1_process()
    End Sub
    ''' <summary>
    ''' Acts only while opt2 is checked: it moves the check to opt1 and records 1 in
    ''' bainee_print_all_opt_chk. If opt2 is already unchecked, nothing changes and the stored value
    ''' stays as it was. Unchecking opt2 raises its CheckedChanged handler before opt1 is set.
    ''' </summary>
    Private Sub bainee_print_all_opt1_process()
        If bainee_print_all_opt2.Checked = True Then
            bainee_print_all_opt2.Checked = False
            bainee_print_all_opt1.Checked = True
            bainee_print_all_opt_chk = 1
        End If
    End Sub
    Private Sub bainee_print_all_opt2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bainee_print_all_opt2.Click
        bainee_print_all_opt2_process()
    End Sub
    ''' <summary>
    ''' Mirror of the opt1 process: it moves the check from opt1 to opt2 and records 2. It does
    ''' nothing when opt1 is not checked.
    ''' </summary>
    Private Sub bainee_print_all_opt2_process()
        If bainee_print_all_opt1.Checked = True Then
            bainee_print_all_opt1.Checked = False
            bainee_print_all_opt2.Checked = True
            bainee_print_all_opt_chk = 2
        End If
    End Sub

    Private Sub bainee_paid_ID_txt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles bainee_paid_ID_txt.Leave
        ' Upper-cases the ID when the box loses focus, so "ab12" becomes "AB12".
        bainee_paid_ID_txt.Text = UCase(bainee_paid_ID_txt.Text)
    End Sub

    Private Sub rubkahong_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rubkahong.Click
        ' Puts the cursor in the paid-ID box and selects its text, so the next ID typed replaces
        ' the old one.
        bainee_paid_ID_txt.Focus()
        bainee_paid_ID_txt.SelectAll()

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shows the four totals rairub_sum, raijai_water_sum, raijai_electric_sum and
        ' raijai_other_sum in one message box, separated by spaces.
        MsgBox(CStr(rairub_sum) & " " & CStr(raijai_water_sum) & " " & CStr(raijai_electric_sum) & " " & CStr(raijai_other_sum))
    End Sub

    Private Sub nam_last_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nam_last_txt.KeyPress
        Dim my_txt_len
        my_txt_len = nam_last_txt.Text.Length
        ' Lets only the digits 0 to 9 and backspace (character code 8) through. Any other key is
        ' swallowed by setting Handled, so typing "12a3" leaves "123". Backspace is allowed so the
        ' user can still delete.
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = Chr(&H8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub fai_last_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fai_last_txt.KeyPress
        Dim my_txt_len
        my_txt_len = fai_last_txt.Text.Length
        ' Same digit-or-backspace filter as nam_last_txt.
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = Chr(&H8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The same rule for nam_first_txt, where the starting value of a room's first water reading
    ''' is typed.
    ''' </summary>
    Private Sub nam_first_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nam_first_txt.KeyPress
        Dim my_txt_len
        my_txt_len = nam_last_txt.Text.Length
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = Chr(&H8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The same rule for fai_first_txt, where the starting value of a room's first electric
    ''' reading is typed.
    ''' </summary>
    Private Sub fai_first_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fai_first_txt.KeyPress
        Dim my_txt_len
        my_txt_len = fai_last_txt.Text.Length
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = Chr(&H8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub input_ident_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles input_ident_txt.KeyPress
        Dim my_txt_len
        my_txt_len = input_ident_txt.Text.Length
        ' Digits are accepted only while the box holds fewer than 13 characters, so once 13 digits
        ' are present a 14th is ignored. Backspace sits outside the length check and always
        ' passes.
        If ((e.KeyChar >= "0" And e.KeyChar <= "9") And my_txt_len < 13) Or e.KeyChar = Chr(&H8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub input_madjam_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles input_madjam_txt.KeyPress
        Dim my_txt_len
        my_txt_len = input_madjam_txt.Text.Length
        ' Digits and backspace only, with no length limit.
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = Chr(&H8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Shows the result of find_diff_month for two fixed month/year strings in an information
        ' box.
        MsgBox(find_diff_month("2/2553", "3/2554"), MsgBoxStyle.Information, "แฟลต")
    End Sub

    Private Sub bainee_edit_search_btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bainee_edit_search_btn.Click
        ' Both the invoice code and the cash-report code are required. An empty box gets focus,
        ' and the search stops before the wait cursor is set or any query runs.
        If bainee_edit_search_baineecode_txt.Text = "" Then
            bainee_edit_search_baineecode_txt.Focus()
            Exit Sub
        End If
        If bainee_edit_search_rubjaicode_txt.Text = "" Then
            bainee_edit_search_rubjaicode_txt.Focus()
            Exit Sub
        End If
        Dim str, today_new_mm_yy As String
        Dim today_split
        Dim bainee_ds As DataSet
        Cursor.Current = Cursors.WaitCursor
        With conn1
            ' conn1 is closed before ConnectionString is set, because ADO.NET does not allow
            ' changing it on an open connection. The same pattern repeats before each later query,
            ' since every Fill is followed by Close.
            If .State <> ConnectionState.Closed Then .Close()
            .ConnectionString = strConn
            .Open()
        End With
        today_new_mm_yy = Now.Date
        today_split = today_new_mm_yy.Split("/"c)
        bainee_ds = New DataSet
        bainee_ds.Clear()
        ' OleDb uses positional ? markers, so only the order of the AddWithValue calls matters,
        ' not the names passed.
        str = "SELECT * FROM bai_nee WHERE (index_DB=?)"
        adap1 = New OleDbDataAdapter(str, conn1)
        adap1.SelectCommand.Parameters.AddWithValue("?", bainee_edit_search_baineecode_txt.Text)
        adap1.Fill(bainee_ds, "bai_nee")
        conn1.Close()
        If bainee_ds.Tables.Item("bai_nee").Rows.Count = 0 Then
            MsgBox("ใบแจ้งหนี้ " & bainee_edit_search_baineecode_txt.Text & " ไม่มีอยู่ในฐานข้อมูล", MsgBoxStyle.Exclamation, "แฟลต")
            lock_bainee_edit()
        Else
            ' Only an invoice whose status_DB is "n" may be edited; any other status takes the
            ' not-allowed branch at the end. Only the first row of each table is ever read.
            If bainee_ds.Tables.Item("bai_nee").Rows(0).Item("status_DB") = "n" Then
                With conn1
                    If .State <> ConnectionState.Closed Then .Close()
                    .ConnectionString = strConn
                    .Open()
                End With

                str = "SELECT * FROM rub_jai_chk WHERE (ID_DB=?)"
                adap1 = New OleDbDataAdapter(str, conn1)
                adap1.SelectCommand.Parameters.AddWithValue("?", bainee_edit_search_rubjaicode_txt.Text)
                adap1.Fill(bainee_ds, "rub_jai_chk")
                conn1.Close()
                If bainee_ds.Tables.Item("rub_jai_chk").Rows.Count = 0 Then
                    MsgBox("ใบรายงานเงินสด " & bainee_edit_search_rubjaicode_txt.Text & " ไม่มีอยู่ในฐานข้อมูล", MsgBoxStyle.Exclamation, "แฟลต")
                    lock_bainee_edit()
                Else
                    With conn1
                        If .State <> ConnectionState.Closed Then .Close()
                        .ConnectionString = strConn
                        .Open()
                    End With

                    ' Ties the two codes together: the rub_jai row must match the entered report's
                    ' ID_DB and also carry the invoice's water and electric unit IDs. For example,
                    ' an invoice with unit IDs 5 and 9 matches only a rub_jai row with that ID_DB
                    ' and those same 5 and 9. Values are added in the order of the three markers.
                    str = "SELECT * FROM rub_jai WHERE(ID_DB=? AND unit_water_ID_DB=? AND unit_electric_ID_DB=?)"

                    adap1 = New OleDbDataAdapter(str, conn1)
                    ' Appending "" turns each field into a string, and a DBNull field becomes
                    ' empty.
                    adap1.SelectCommand.Parameters.AddWithValue("?", bainee_ds.Tables.Item("rub_jai_chk").Rows(0).Item("ID_DB") & "")
                    adap1.SelectCommand.Parameters.AddWithValue("?", bainee_ds.Tables.Item("bai_nee").Rows(0).Item("unit_water_ID_DB") & "")
                    adap1.SelectCommand.Parameters.AddWithValue("?", bainee_ds.Tables.Item("bai_nee").Rows(0).Item("unit_electric_ID_DB") & "")
                    adap1.Fill(bainee_ds, "rub_jai")
                    conn1.Close()
                    If bainee_ds.Tables.Item("rub_jai").Rows.Count = 0 Then
                        MsgBox("รหัสใบแจ้งหนี้และหมายเลขรายงานเงินสดไม่สอดคล้องกัน", MsgBoxStyle.Exclamation, "แฟลต")
                        lock_bainee_edit()
                    Else
                        With conn1
                            If .State <> ConnectionState.Closed Then .Close()
                            .ConnectionString = strConn
                            .Open()
                        End With
                        ' The three detail lookups share one open connection. Each Fill adds its
                        ' own named table to bainee_ds alongside bai_nee, rub_jai_chk and rub_jai.
                        str = "SELECT * FROM unit_electric WHERE(index_DB=?)"
                        adap1 = New OleDbDataAdapter(str, conn1)
                        adap1.SelectCommand.Parameters.AddWithValue("?", bainee_ds.Tables.Item("bai_nee").Rows(0).Item("unit_electric_ID_DB") & "")
                        adap1.Fill(bainee_ds, "unit_electric")
                        str = "SELECT * FROM unit_water WHERE(index_DB=?)"
                        adap1 = New OleDbDataAdapter(str, conn1)
                        adap1.SelectCommand.Parameters.AddWithValue("?", bainee_ds.Tables.Item("bai_nee").Rows(0).Item("unit_water_ID_DB") & "")
                        adap1.Fill(bainee_ds, "unit_water")
                        str = "SELECT * FROM room WHERE(room_number_DB=?)"
                        adap1 = New OleDbDataAdapter(str, conn1)
                        adap1.SelectCommand.Parameters.AddWithValue("?", bainee_ds.Tables.Item("bai_nee").Rows(0).Item("room_number_DB") & "")
                        adap1.Fill(bainee_ds, "room")
                        conn1.Close()
                        ' The previous edit DataSet is emptied before the reference is replaced,
                        ' so ds_bainee_edit now holds all six tables from this search.
                        ds_bainee_edit.Clear()
                        ds_bainee_edit = bainee_ds
                        bainee_edit_showdata_panel.Enabled = True
                        bainee_edit_showdata_topic_label.Text = "ใบแจ้งหนี้ " & bainee_edit_search_baineecode_txt.Text
                        ' The edit boxes start from the invoice's stored room_value_DB,
                        ' unit_electric_last_DB and unit_water_last_DB.
                        bainee_edit_room_rate_txt.Text = CStr(bainee_ds.Tables.Item("bai_nee").Rows(0).Item("room_value_DB"))
                        bainee_edit_fai_unit_txt.Text = CStr(bainee_ds.Tables.Item("bai_nee").Rows(0).Item("unit_electric_last_DB"))
                        bainee_edit_nam_unit_txt.Text = CStr(bainee_ds.Tables.Item("bai_nee").Rows(0).Item("unit_water_last_DB"))
                    End If
                End If

            Else
                MsgBox("ใบหนี้นี้ไม่อนุญาติให้แก้ไขข้อมูล", MsgBoxStyle.Exclamation, "แฟลต")
                lock_bainee_edit()
            End If
        End If
        ' Restores the normal cursor on every path that set the wait cursor, whether the search
        ' succeeded or failed.
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Disables the edit panel and blanks its label and three boxes, so values from an earlier
    ''' successful search do not stay on screen after a failed one.
    ''' </summary>
    Private Sub lock_bainee_edit()
        bainee_edit_showdata_panel.Enabled = False
        bainee_edit_showdata_topic_label.Text = ""
        bainee_edit_room_rate_txt.Text = ""
        bainee_edit_fai_unit_txt.Text = ""
        bainee_edit_nam_unit_txt.Text = ""
    End Sub

End Class
