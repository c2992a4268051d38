' Handles saving water and electric meter readings and looking up and opening bills. The two save
' routines work the same way. Each checks two reading boxes, then acts on `tab3_opt_chk`: mode 1
' inserts a new row stamped with today's date, and mode 2 replaces the last row loaded in
' `ds_namfai`, inside one transaction. After either mode the routine reloads `ds_namfai`, redraws
' it and disables its save button. Bill search looks up `bai_nee` by room number and puts the
' first unpaid bill's index into `bainee_paid_ID_txt`, which bill open then reads to fill the
' display labels and total. Every database step reopens the shared `conn1` with `strConn` and
' closes it afterwards, and the lookups reuse the shared `adap1`.
Imports System.Data.OleDb
Partial Public Class flat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both readings are required: an empty box gets focus and the method returns before touching
    ''' the database. If `tab3_opt_chk` is neither 1 nor 2, no database work is done, but the
    ''' reload, redraw and button disable at the end still run.
    ''' </summary>
    Private Sub process_nam_save()
        If nam_first_txt.Text = "" Then
            nam_first_txt.Focus()
            Exit Sub
        End If
        If nam_last_txt.Text = "" Then
            nam_last_txt.Focus()
            Exit Sub
        End If
        If tab3_opt_chk = 1 Then ' save data 
            Dim cmd1 As OleDbCommand, add_query As Object
            Try
                With conn1
                    ' `OleDbConnection.ConnectionString` may only be assigned while the connection
                    ' is closed, so any open state is closed first.
                    If .State <> ConnectionState.Closed Then .Close()
                    .ConnectionString = strConn : .Open()
                End With
                ' OLE DB placeholders are positional and the parameter names are ignored, so the
                ' six `AddWithValue` calls must follow the column order in `unit_water_cols`.
                add_query = "INSERT INTO unit_water (" & unit_water_cols & ") VALUES (?,?,?,?,?,?)"
                cmd1 = New OleDbCommand(add_query, conn1)
                ' The new key is the `W` prefix followed by the result of `create_list_number()`;
                ' the electric routine builds its key the same way with `E`.
                cmd1.Parameters.AddWithValue("@p1", "W" & create_list_number())
                cmd1.Parameters.AddWithValue("@p2", tab3 & "")
                ' `CInt` then `CStr` normalises the typed reading, so " 0045" is stored as "45".
                ' `CInt` rounds fractions to even, so "12.6" becomes 13 and "12.5" becomes 12.
                ' Non-numeric text throws, which sends control to the `Catch` below.
                cmd1.Parameters.AddWithValue("@p3", CStr(CInt(nam_first_txt.Text)))
                cmd1.Parameters.AddWithValue("@p4", CStr(CInt(nam_last_txt.Text)))
                ' The fifth column gets today's date as text in the current culture's format; the
                ' sixth gets the same date passed through
                ' `Global_function.Convert_for_compare_date`.
                cmd1.Parameters.AddWithValue("@p5", CStr(Now.Date))
                cmd1.Parameters.AddWithValue("@p6", Global_function.Convert_for_compare_date(Now.Date))
                cmd1.ExecuteNonQuery()

            Catch
                ' On an error the method leaves before the reload, so the grid and the save button
                ' stay as they were.
                If Err.Number <> 0 Then
                    ' After the error message, focus moves to `output_save_btn` and the connection
                    ' is closed.
                    MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                    output_save_btn.Focus()
                    conn1.Close()
                    Exit Sub
                End If
            Finally
            End Try
            ' Reached only when the insert succeeded; the message that follows is informational
            ' only.
            conn1.Close()
            MsgBox("บันทึกมิเตอร์น้ำเรียบร้อยแล้ว" & vbLf & "ถ้าต้องการแก้ไขข้อมูลสามารถแก้ไขได้โดยไปเปลี่ยนตัวเลือกที่ช่องตัวเลือกเป็น แก้ไขรายการที่ถูกบันทึกครั้งล่าสุด " & vbLf & "    คำเตือน" & vbLf & "โปรดอย่าบันทึกข้อมูลซ้ำซ้อน", MsgBoxStyle.Information, "แฟลต")
        ElseIf tab3_opt_chk = 2 Then 'edit data
            'delete old data
            Dim cmd2 As OleDbCommand, enter_row As Object, add_query As Object
            ' Edit mode deletes the last loaded row and inserts a replacement. Both commands share
            ' transaction `tr`, which is committed only after both succeed. If the connection is
            ' closed without a commit, `OleDbConnection.Close` rolls the pending transaction back.
            Try
                With conn1
                    If .State <> ConnectionState.Closed Then .Close()
                    .ConnectionString = strConn : .Open()
                End With
                Dim tr As OleDbTransaction = conn1.BeginTransaction()
                ' The edit always targets the last row of `ds_namfai`'s `unit_water` table as last
                ' loaded by `reload_ds_namfai`. With an empty table the index is -1, the row
                ' lookup throws, and the `Catch` shows the error message.
                enter_row = ds_namfai.Tables("unit_water").Rows.Count - 1
                add_query = "DELETE * FROM unit_water WHERE (index_DB=?)"
                cmd2 = New OleDbCommand(add_query, conn1, tr)
                ' The delete matches on the stored `index_DB` of that last row.
                cmd2.Parameters.AddWithValue("@index", ds_namfai.Tables("unit_water").Rows(enter_row).Item("index_DB") & "")
                cmd2.ExecuteNonQuery()
                'insert data
                add_query = "INSERT INTO unit_water (" & unit_water_cols & ") VALUES (?,?,?,?,?,?)"
                Dim cmd1 As OleDbCommand
                cmd1 = New OleDbCommand(add_query, conn1, tr)
                ' The replacement reuses the old row's index, room and date, so only the two
                ' readings change. For example, a row with readings 100 and 150 re-entered as 100
                ' and 160 keeps its key and date.
                cmd1.Parameters.AddWithValue("@p1", ds_namfai.Tables("unit_water").Rows(enter_row).Item("index_DB") & "")
                cmd1.Parameters.AddWithValue("@p2", ds_namfai.Tables("unit_water").Rows(enter_row).Item("room_number_DB") & "")
                cmd1.Parameters.AddWithValue("@p3", CStr(CInt(nam_first_txt.Text)))
                cmd1.Parameters.AddWithValue("@p4", CStr(CInt(nam_last_txt.Text)))
                cmd1.Parameters.AddWithValue("@p5", ds_namfai.Tables("unit_water").Rows(enter_row).Item("date_DB") & "")
                ' The sixth column is recomputed from the stored `date_DB`, not from today.
                cmd1.Parameters.AddWithValue("@p6", Global_function.Convert_for_compare_date(ds_namfai.Tables("unit_water").Rows(enter_row).Item("date_DB")))
                cmd1.ExecuteNonQuery()
                ' The commit runs only after both commands have executed.
                tr.Commit()

            Catch
                If Err.Number <> 0 Then
                    MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                    output_save_btn.Focus()
                    conn1.Close()
                    Exit Sub
                End If
            Finally
            End Try
            ' The success path closes the connection here, because the `Catch` is the only other
            ' place that closes it.
            conn1.Close()
            MsgBox("แก้ไขมิเตอร์น้ำเรียบร้อยแล้ว", MsgBoxStyle.Information, "แฟลต")
        End If
        ' Reloading after either mode makes the newly saved row the last one, which is the row a
        ' later edit will target.
        reload_ds_namfai()
        namfai_data_show()
        ' The water save button stays disabled until other code enables it again.
        nam_save_btn.Enabled = False
    End Sub
    ''' <summary>
    ''' Mirrors `process_fai_save`'s water counterpart: it uses the `fai_` boxes, the
    ''' `unit_electric` table and `unit_electric_cols`, builds the key with an `E` prefix, and
    ''' disables `fai_save_btn` at the end.
    ''' </summary>
    Private Sub process_fai_save()
        If fai_first_txt.Text = "" Then
            fai_first_txt.Focus()
            Exit Sub
        End If
        If fai_last_txt.Text = "" Then
            fai_last_txt.Focus()
            Exit Sub
        End If
        If tab3_opt_chk = 1 Then ' save data 
            Dim cmd1 As OleDbCommand, add_query As Object
            Try
                With conn1
                    If .State <> ConnectionState.Closed Then .Close()
                    .ConnectionString = strConn : .Open()
                End With
                add_query = "INSERT INTO unit_electric (" & unit_electric_cols & ") VALUES (?,?,?,?,?,?)"
                cmd1 = New OleDbCommand(add_query, conn1)
                ' `E` here plays the role that `W` plays in the water insert.
                cmd1.Parameters.AddWithValue("@p1", "E" & create_list_number())
                cmd1.Parameters.AddWithValue("@p2", tab3 & "")
                cmd1.Parameters.AddWithValue("@p3", CStr(CInt(fai_first_txt.Text)))
                cmd1.Parameters.AddWithValue("@p4", CStr(CInt(fai_last_txt.Text)))
                cmd1.Parameters.AddWithValue("@p5", CStr(Now.Date))
                cmd1.Parameters.AddWithValue("@p6", Global_function.Convert_for_compare_date(Now.Date))
                cmd1.ExecuteNonQuery()

            Catch
                If Err.Number <> 0 Then
                    MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                    output_save_btn.Focus()
                    conn1.Close()
                    Exit Sub
                End If
            Finally
            End Try
            conn1.Close()
            MsgBox("บันทึกมิเตอร์ไฟฟ้าเรียบร้อยแล้ว" & vbLf & "ถ้าต้องการแก้ไขข้อมูลสามารถแก้ไขได้โดยไปเปลี่ยนตัวเลือกที่ช่องตัวเลือกเป็น แก้ไขรายการที่ถูกบันทึกครั้งล่าสุด " & vbLf & "    คำเตือน" & vbLf & "โปรดอย่าบันทึกข้อมูลซ้ำซ้อน", MsgBoxStyle.Information, "แฟลต")
        ElseIf tab3_opt_chk = 2 Then 'edit data
            'delete old data
            Dim cmd2 As OleDbCommand, enter_row As Object, add_query As Object
            Try
                With conn1
                    If .State <> ConnectionState.Closed Then .Close()
                    .ConnectionString = strConn : .Open()
                End With
                Dim tr As OleDbTransaction = conn1.BeginTransaction()
                ' As in the water edit, only the last row of the loaded `unit_electric` table is
                ' replaced.
                enter_row = ds_namfai.Tables("unit_electric").Rows.Count - 1
                add_query = "DELETE * FROM unit_electric WHERE (index_DB=?)"
                cmd2 = New OleDbCommand(add_query, conn1, tr)
                cmd2.Parameters.AddWithValue("@index", ds_namfai.Tables("unit_electric").Rows(enter_row).Item("index_DB") & "")
                cmd2.ExecuteNonQuery()
                'insert data
                add_query = "INSERT INTO unit_electric (" & unit_electric_cols & ") VALUES (?,?,?,?,?,?)"
                Dim cmd1 As OleDbCommand
                cmd1 = New OleDbCommand(add_query, conn1, tr)
                cmd1.Parameters.AddWithValue("@p1", ds_namfai.Tables("unit_electric").Rows(enter_row).Item("index_DB") & "")
                cmd1.Parameters.AddWithValue("@p2", ds_namfai.Tables("unit_electric").Rows(enter_row).Item("room_number_DB") & "")
                cmd1.Parameters.AddWithValue("@p3", CStr(CInt(fai_first_txt.Text)))
                cmd1.Parameters.AddWithValue("@p4", CStr(CInt(fai_last_txt.Text)))
                cmd1.Parameters.AddWithValue("@p5", ds_namfai.Tables("unit_electric").Rows(enter_row).Item("date_DB") & "")
                cmd1.Parameters.AddWithValue("@p6", Global_function.Convert_for_compare_date(ds_namfai.Tables("unit_electric").Rows(enter_row).Item("date_DB")))
                cmd1.ExecuteNonQuery()
                ' Committing after both the delete and the insert keeps them together; if either
                ' command fails, no commit happens.
                tr.Commit()

            Catch
                If Err.Number <> 0 Then
                    MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                    output_save_btn.Focus()
                    conn1.Close()
                    Exit Sub
                End If
            Finally
            End Try
            conn1.Close()
            MsgBox("แก้ไขมิเตอร์ไฟฟ้าเรียบร้อยแล้ว", MsgBoxStyle.Information, "แฟลต")
        End If
        reload_ds_namfai()
        namfai_data_show()
        ' Only the electric save button is disabled here.
        fai_save_btn.Enabled = False
    End Sub

    ''' <summary>
    ''' This handler and the others below only delegate to their `process_` routines.
    ''' </summary>
    Private Sub nam_save_btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles nam_save_btn.Click
        process_nam_save()
    End Sub
    Private Sub fai_save_btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fai_save_btn.Click
        process_fai_save()

    End Sub
    Private Sub bainee_search_btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bainee_search_btn.Click
        process_bainee_search()
    End Sub
    ''' <summary>
    ''' Searches `bai_nee` by room number and hands the first bill with status "n" to the ID box for
    ''' `process_bainee_open`. An empty room box only receives focus.
    ''' </summary>
    Private Sub process_bainee_search()

        If bainee_search_room_number_txt.Text = "" Then
            bainee_search_room_number_txt.Focus()
            Exit Sub
        End If
        Dim ds_bainee_search As New DataSet, new_ As Object, i As Object
        ' The wait cursor is reset on both the error path and the normal end of the method.
        Cursor.Current = Cursors.WaitCursor
        Try
            With conn1
                If .State <> ConnectionState.Closed Then .Close()
                .ConnectionString = strConn : .Open()
            End With
            ds_bainee_search.Clear()
            ' `adap1` is replaced with a new adapter on each call. `Fill` runs on the connection
            ' already opened above and leaves it open, so `Finally` closes it.
            adap1 = New OleDbDataAdapter("SELECT * FROM bai_nee WHERE (room_number_DB=?)", conn1)
            adap1.SelectCommand.Parameters.AddWithValue("@room", bainee_search_room_number_txt.Text)
            adap1.Fill(ds_bainee_search, "bai_nee")
        Catch
            Cursor.Current = Cursors.Default
            Throw
        Finally
            conn1.Close()
        End Try

        ' The query has already run at this point. `Is_room_valid` picks which message appears,
        ' and a valid room with zero rows is reported separately from a valid room whose bills are
        ' all settled.
        If Is_room_valid(bainee_search_room_number_txt.Text) = True Then
            If ds_bainee_search.Tables("bai_nee").Rows.Count <> 0 Then
                Dim search_count As Object
                search_count = ds_bainee_search.Tables("bai_nee").Rows.Count
                ' `new_` starts as "y" and flips to "n" when an unpaid bill is found; it stays "y"
                ' when none of the rows have status "n".
                new_ = "y"
                ' The scan stops at the first row with status "n", in the order the adapter
                ' returned the rows. That bill's index goes into the ID box with its text
                ' selected, ready for opening.
                For i = 0 To search_count - 1
                    If ds_bainee_search.Tables("bai_nee").Rows(i).Item("status_DB") = "n" Then
                        new_ = "n"
                        bainee_paid_ID_txt.Text = ds_bainee_search.Tables("bai_nee").Rows(i).Item("index_DB")
                        bainee_paid_ID_txt.Focus()
                        bainee_paid_ID_txt.SelectAll()
                        Exit For
                    End If
                Next
                If new_ = "y" Then
                    MsgBox("ห้องนี้ไม่มียอดค้างชำระ", MsgBoxStyle.Information, "แฟลต")
                    bainee_search_room_number_txt.Focus()
                    bainee_search_room_number_txt.SelectAll()
                End If
            Else
                MsgBox("ห้องนี้ยังไม่เคยมีใครเช่าอยู่", MsgBoxStyle.Exclamation, "แฟลต")
                bainee_search_room_number_txt.Focus()
                bainee_search_room_number_txt.SelectAll()
            End If
        Else
            MsgBox("หมายเลขห้องไม่ถูกต้อง", MsgBoxStyle.Critical, "แฟลต")
            bainee_search_room_number_txt.Focus()
            bainee_search_room_number_txt.SelectAll()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub bainee_paid_open_btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bainee_paid_open_btn.Click
        process_bainee_open()
    End Sub
    ''' <summary>
    ''' Loads one bill by index into the form-level `ds_bainee_open` and fills the display labels
    ''' from it. An empty ID box only receives focus.
    ''' </summary>
    Private Sub process_bainee_open()
        If bainee_paid_ID_txt.Text = "" Then
            bainee_paid_ID_txt.Focus()
            Exit Sub
        End If
        Dim create_date, paid_date

        Cursor.Current = Cursors.WaitCursor
        Try
            With conn1
                If .State <> ConnectionState.Closed Then .Close()
                .ConnectionString = strConn : .Open()
            End With
            ' Clearing the dataset first keeps rows from a previously opened bill out of the new
            ' result.
            ds_bainee_open.Clear()
            adap1 = New OleDbDataAdapter("SELECT * FROM bai_nee WHERE (index_DB=?)", conn1)
            ' The typed ID is upper-cased before it is matched against `index_DB`.
            adap1.SelectCommand.Parameters.AddWithValue("@index", UCase(bainee_paid_ID_txt.Text))
            adap1.Fill(ds_bainee_open, "bai_nee")
        Catch
            Cursor.Current = Cursors.Default
            Throw
        Finally
            conn1.Close()
        End Try

        If ds_bainee_open.Tables("bai_nee").Rows.Count <> 0 Then
            show_room_number.Text = "ห้อง " & ds_bainee_open.Tables("bai_nee").Rows(0).Item("room_number_DB")
            ' The create date is read as text and split on "/" into day, month and year parts.
            ' Month part 3 selects `data_mount(2)`, because the name table is indexed from zero.
            create_date = CStr(ds_bainee_open.Tables("bai_nee").Rows(0).Item("create_date_DB")).Split("/") 'show title
            ' `lock_bainee_edit` runs before any labels are filled.
            lock_bainee_edit()
            'show create bainee data 
            show_create_date.Text = "ยอดของเดือน " & data_mount(create_date(1) - 1) & " " & create_date(2)
            ' For status "n", `find_charge` runs from the create date to today, and today is shown
            ' as the payment date. For other statuses, it runs up to the stored `paid_date_DB`,
            ' which is also the date shown.
            If ds_bainee_open.Tables("bai_nee").Rows(0).Item("status_DB") = "n" Then 'show paid bainee data
                show7.Text = find_charge(ds_bainee_open.Tables("bai_nee").Rows(0).Item("create_date_DB"), Now.Date)
                show_title8.Text = "รวมเงินที่ต้องชำระทั้งสิ้น"
                paid_date = CStr(Now.Date).Split("/")
                bainee_cancle_paid_btn.Text = "ปิดใบแจ้งหนี้(ยังไม่ชำระเงิน)"
            Else
                show7.Text = find_charge(ds_bainee_open.Tables("bai_nee").Rows(0).Item("create_date_DB"), ds_bainee_open.Tables("bai_nee").Rows(0).Item("paid_date_DB"))
                show_title8.Text = "รวมเงินที่ชำระแล้วทั้งสิ้น"
                paid_date = CStr(ds_bainee_open.Tables("bai_nee").Rows(0).Item("paid_date_DB")).Split("/")
                bainee_cancle_paid_btn.Text = "ปิดใบแจ้งหนี้(ชำระเงินแล้ว)"
            End If
            ' `paid_date` is split the same way as `create_date`: day, then month name, then year.
            show1.Text = paid_date(0) & " " & data_mount(paid_date(1) - 1) & " พ.ศ." & paid_date(2) 'show else bainee detail
            show2.Text = ds_bainee_open.Tables("bai_nee").Rows(0).Item("room_value_DB")
            show3.Text = ds_bainee_open.Tables("bai_nee").Rows(0).Item("water_meter_value_DB")
            show4.Text = ds_bainee_open.Tables("bai_nee").Rows(0).Item("center_value_DB")
            show5.Text = ds_bainee_open.Tables("bai_nee").Rows(0).Item("water_value_DB")
            show6.Text = ds_bainee_open.Tables("bai_nee").Rows(0).Item("electric_value_DB")
            ' The total is the integer sum of the six labels. For example, 3000+100+200+150+400+50
            ' gives 3900. Any label text that `CInt` cannot convert throws here.
            show8.Text = CInt(show2.Text) + CInt(show3.Text) + CInt(show4.Text) + CInt(show5.Text) + CInt(show6.Text) + CInt(show7.Text)

            'CHANGE button
            bainee_paid_cash_btn.Enabled = True
            ' Both buttons are enabled first, and the check below disables paying for settled
            ' statuses.
            bainee_cancle_paid_btn.Enabled = True
            bainee_paid_cash_btn.Focus()

            ' For statuses "y", "o" and "m", only the cancel button stays enabled and focus
            ' returns to the ID box. Any other status, such as "n", leaves the pay button enabled
            ' and focused.
            If ds_bainee_open.Tables("bai_nee").Rows(0).Item("status_DB") = "y" Or _
             ds_bainee_open.Tables("bai_nee").Rows(0).Item("status_DB") = "o" Or _
            ds_bainee_open.Tables("bai_nee").Rows(0).Item("status_DB") = "m" Then
                bainee_paid_cash_btn.Enabled = False
                bainee_cancle_paid_btn.Enabled = True
                bainee_paid_ID_txt.Focus()
                bainee_paid_ID_txt.SelectAll()
            End If
        Else
            ' When no bill has that index, both action buttons are disabled so a bill loaded
            ' earlier cannot be acted on.
            MsgBox("รหัสใบแจ้งหนี้ไม่ถูกต้อง", MsgBoxStyle.Exclamation, "แฟลต")
            bainee_paid_cash_btn.Enabled = False
            bainee_cancle_paid_btn.Enabled = False
            bainee_paid_ID_txt.Focus()
            bainee_paid_ID_txt.SelectAll()
        End If
        Cursor.Current = Cursors.Default
    End Sub

End Class
