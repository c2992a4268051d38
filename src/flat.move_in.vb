' Records a tenant moving into a flat room when the save button is pressed. It checks the entered
' fields, then takes one of two paths. In edit mode it rewrites the existing room row. Otherwise,
' after a confirmation dialog, it writes the room, a move-in log entry, the first meter readings
' and a first bill. All database work goes through the shared connection conn1 and reads room data
' from the shared DataSet ds_input. The new-room path must insert the meter rows before it reads
' them back for the bill, and it prints the bill only after that insert succeeds.
Imports System.Data.OleDb

Partial Public Class flat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole save: validation first, then one of two branches chosen by IsEdit. Each
    ''' failed check focuses the offending field and leaves before any database work. Only the
    ''' identity number check shows a message, and it also selects the text so the user can retype
    ''' it.
    ''' </summary>
    Private Sub input_save_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles input_save_btn.Click
        'Check Valid ข้อมูลที่ input-----------
        If input_name_txt.Text = "" Then
            input_name_txt.Focus()
            Exit Sub
        End If
        If input_lastname_txt.Text = "" Then
            input_lastname_txt.Focus()
            Exit Sub
        End If
        If input_ident_txt.Text = "" Then
            input_ident_txt.Focus()
            Exit Sub
        End If
        ' ChkIdent decides whether the identity number is accepted; an empty value never reaches
        ' it, because the check above leaves first.
        If Global_function.ChkIdent(input_ident_txt.Text) = False Then
            MsgBox("หมายเลขบัตรประจำตัวประชาชนไม่ถูกต้องโปรดตรวจสอบ", MsgBoxStyle.Information, "แฟลต")
            input_ident_txt.Focus()
            input_ident_txt.SelectAll()
            Exit Sub
        End If
        If input_madjam_txt.Text = "" Then
            input_madjam_txt.Focus()
            Exit Sub
        End If
        'Check Valid จบ--------------------------

        Dim status_inout As Object = ""
        Dim dateIn_outDisplay As Object = ""
        Dim dateTime As Object = ""
        Dim dateIn_outForSearch As Object
        Dim room_index As Object
        Dim xSql As String
        Dim xCmd As OleDbCommand
        Dim xCmd2 As OleDbCommand
        Dim xCmd3 As OleDbCommand

        Dim to_month As Object
        Dim BA_index As Object
        Dim bai_nee_sql As Object
        Dim bai_nee_cmd As Object
        Dim xDs As DataSet
        Dim water_row As Object
        Dim elect_row As Object
        Dim room_rate As Object
        Dim day_left As Object
        Dim electric_after_rate As Object
        Dim electric_total As Object
        Dim water_after_rate As Object
        Dim water_total As Object
        Dim biasamakan As Object

        Dim get_date As Object

        ' One create_list_number result is kept for the whole bill. It builds the bill id with
        ' prefix P and the value with prefix L, and the same P id is later passed to the print
        ' call, so all of them must come from this single call.
        BA_index = create_list_number()

        ' The date text is always built as day, month and year joined by "/", whatever the
        ' machine's short date format. Later code reads get_date(0) as the day, get_date(1) as
        ' the month and get_date(2) as the year.
        get_date = Now().Date.ToString("d\/M\/yyyy").Split("/")

        dateIn_outForSearch = get_date(1) & "/" & get_date(2)
        ' room_index stays 0, so every read of ds_input's room table by room_index uses its first
        ' row.
        room_index = 0

        ' Edit mode rewrites the room row and logs the change, but writes no meter readings and no
        ' bill.
        If IsEdit = True Then
            Try
                'ลบห้องเก่า
                xSql = "DELETE * FROM room WHERE (room_number_DB=?)"
                ' Every command in this handler first closes conn1 if it is open, resets its
                ' connection string to strConn and opens it again.
                If conn1.State <> ConnectionState.Closed Then conn1.Close()
                conn1.ConnectionString = strConn
                conn1.Open()

                xCmd = New OleDb.OleDbCommand(xSql, conn1)
                ' OleDb binds ? placeholders by position, not by name, so the order of
                ' AddWithValue calls must follow the column order of the column list in the SQL;
                ' the twelve values here fill twelve placeholders.
                xCmd.Parameters.AddWithValue("?", tab1_1 & "")
                xCmd.ExecuteNonQuery()
                conn1.Close()
                If conn1.State <> ConnectionState.Closed Then conn1.Close()
                conn1.ConnectionString = strConn
                conn1.Open()

                ' e_in marks the log entry as an edit of a move-in, unlike the in status written
                ' by the new-room branch.
                status_inout = "e_in"
                dateIn_outDisplay = "แก้ไขข้อมูลรายการย้ายเข้าเรียบร้อยแล้ว"
                ' Reusing input_date_DB from the loaded row keeps the room's original move-in date
                ' instead of today's.
                dateTime = ds_input.Tables("room").Rows(0)("input_date_DB")
                'บันทึกข้อมูลใหม่
                xSql = "INSERT INTO room (" & room_cols & ") VALUES ("
                xSql &= "?,?,?,?,?,?,?,?,?,?,?,?)"

                xCmd = New OleDb.OleDbCommand(xSql, conn1)
                ' Appending an empty string turns each value into text before it is bound, so
                ' every parameter goes in as a string.
                xCmd.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("room_number_DB") & "")
                xCmd.Parameters.AddWithValue("?", input_type.SelectedValue & "")
                xCmd.Parameters.AddWithValue("?", input_name_txt.Text)
                xCmd.Parameters.AddWithValue("?", input_lastname_txt.Text)
                xCmd.Parameters.AddWithValue("?", input_ident_txt.Text)
                xCmd.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("water_rate_DB") & "")
                xCmd.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("electric_rate_DB") & "")
                xCmd.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("room_rate_DB") & "")
                xCmd.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("meter_protect_rate_DB") & "")
                xCmd.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("center_rate_DB") & "")
                xCmd.Parameters.AddWithValue("?", input_madjam_txt.Text)
                xCmd.Parameters.AddWithValue("?", dateTime & "")
                xCmd.ExecuteNonQuery()
                conn1.Close()
                If conn1.State <> ConnectionState.Closed Then conn1.Close()
                conn1.ConnectionString = strConn
                conn1.Open()

                xSql = "INSERT INTO room_inout (" & room_inout_cols & ") VALUES ("
                xSql &= "?,?,?,?,?,?,?,?,?,?)"

                xCmd2 = New OleDb.OleDbCommand(xSql, conn1)
                ' Each create_list_number call here yields a separate id number, prefixed C for
                ' the move-in log entry.
                xCmd2.Parameters.AddWithValue("?", "C" & create_list_number())
                xCmd2.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("room_number_DB") & "")
                xCmd2.Parameters.AddWithValue("?", input_name_txt.Text)
                xCmd2.Parameters.AddWithValue("?", input_lastname_txt.Text)
                ' Today's date is stored twice: as plain date text here and as the result of
                ' Convert_for_compare_date in the last parameter.
                xCmd2.Parameters.AddWithValue("?", Now.Date & "")
                xCmd2.Parameters.AddWithValue("?", username_now & "")
                xCmd2.Parameters.AddWithValue("?", status_inout & "")
                xCmd2.Parameters.AddWithValue("?", input_ident_txt.Text)
                xCmd2.Parameters.AddWithValue("?", input_madjam_txt.Text)
                xCmd2.Parameters.AddWithValue("?", Convert_for_compare_date(Now.Date) & "")
                xCmd2.ExecuteNonQuery()
                conn1.Close()
            Catch
                ' Any error shows the message and leaves the handler, so the success message
                ' is not reached.
                If Err.Number <> 0 Then
                    MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ข้อผิดพลาด")
                    output_save_btn.Focus()
                    conn1.Close()
                    Exit Sub
                End If
            Finally
            End Try

            conn1.Close()
            MsgBox(dateIn_outDisplay, MsgBoxStyle.Information, "แฟลต")
        Else

#Region "รับห้องใหม่"
            ' ds_public gets a copy of ds_input before the dialog opens. On OK, ds_input is
            ' replaced by ds_public, so the inserts below read whatever ds_public holds when the
            ' dialog closes.
            ds_public.Clear()
            ds_public = ds_input.Copy

            ' Only OK continues. Cancel skips all database work but still falls through to the
            ' lock at the end of the handler.
            Dim xRes As Object = xInputAlertBox_flat_input.ShowDialog
            If xRes = Windows.Forms.DialogResult.OK Then

                ds_input = ds_public

                Try
                    'ลบห้องเก่า
                    xSql = "DELETE * FROM room WHERE (room_number_DB=?)"
                    If conn1.State <> ConnectionState.Closed Then conn1.Close()
                    conn1.ConnectionString = strConn
                    conn1.Open()

                    xCmd3 = New OleDb.OleDbCommand(xSql, conn1)
                    xCmd3.Parameters.AddWithValue("?", tab1_1 & "")
                    xCmd3.ExecuteNonQuery()
                    conn1.Close()
                    If conn1.State <> ConnectionState.Closed Then conn1.Close()
                    conn1.ConnectionString = strConn
                    conn1.Open()

                    status_inout = "in"
                    dateIn_outDisplay = "บันทึกการย้ายเข้าเรียบร้อยแล้ว" & vbLf & "กรุณาใส่กระดาษ โปรแกรมกะลังจะพิมพ์ใบแจ้งหนี้"
                    ' A new move-in stores today's date as the room's move-in date.
                    dateTime = CDate(Now.Date)

                    'บันทึกห้องใหม่
                    xSql = "INSERT INTO room (" & room_cols & ") VALUES ("
                    xSql &= "?,?,?,?,?,?,?,?,?,?,?,?)"

                    xCmd = New OleDb.OleDbCommand(xSql, conn1)
                    xCmd.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("room_number_DB") & "")
                    xCmd.Parameters.AddWithValue("?", input_type.SelectedValue & "")
                    xCmd.Parameters.AddWithValue("?", input_name_txt.Text)
                    xCmd.Parameters.AddWithValue("?", input_lastname_txt.Text)
                    xCmd.Parameters.AddWithValue("?", input_ident_txt.Text)
                    xCmd.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("water_rate_DB") & "")
                    xCmd.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("electric_rate_DB") & "")
                    xCmd.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("room_rate_DB") & "")
                    xCmd.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("meter_protect_rate_DB") & "")
                    xCmd.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("center_rate_DB") & "")
                    xCmd.Parameters.AddWithValue("?", input_madjam_txt.Text)
                    xCmd.Parameters.AddWithValue("?", dateTime & "")
                    xCmd.ExecuteNonQuery()
                    conn1.Close()
                    If conn1.State <> ConnectionState.Closed Then conn1.Close()
                    conn1.ConnectionString = strConn
                    conn1.Open()

                    'บันทึกย้ายเข้า
                    xSql = "INSERT INTO room_inout (" & room_inout_cols & ") VALUES ("
                    xSql &= "?,?,?,?,?,?,?,?,?,?)"

                    xCmd = New OleDb.OleDbCommand(xSql, conn1)
                    xCmd.Parameters.AddWithValue("?", "C" & create_list_number())
                    xCmd.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("room_number_DB") & "")
                    xCmd.Parameters.AddWithValue("?", input_name_txt.Text)
                    xCmd.Parameters.AddWithValue("?", input_lastname_txt.Text)
                    xCmd.Parameters.AddWithValue("?", Now.Date & "")
                    xCmd.Parameters.AddWithValue("?", username_now & "")
                    xCmd.Parameters.AddWithValue("?", status_inout & "")
                    xCmd.Parameters.AddWithValue("?", input_ident_txt.Text)
                    xCmd.Parameters.AddWithValue("?", input_madjam_txt.Text)
                    xCmd.Parameters.AddWithValue("?", Convert_for_compare_date(Now.Date) & "")
                    xCmd.ExecuteNonQuery()
                    conn1.Close()

                    'บันทึกหน่วยไฟ
                    If conn1.State <> ConnectionState.Closed Then conn1.Close()
                    conn1.ConnectionString = strConn
                    conn1.Open()

                    xSql = "INSERT INTO unit_electric (" & unit_electric_cols & ") VALUES ("
                    xSql &= "?,?,?,?,?,?)"

                    xCmd = New OleDb.OleDbCommand(xSql, conn1)
                    ' First and last readings are both set to the last reading held in ds_input,
                    ' so the new tenant starts with zero units used. The electric value goes
                    ' through CInt; the water value below is bound as it is stored. The E and W
                    ' ids each take a fresh create_list_number call.
                    xCmd.Parameters.AddWithValue("?", "E" & create_list_number())
                    xCmd.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("room_number_DB") & "")
                    xCmd.Parameters.AddWithValue("?", CInt(ds_input.Tables("unit_electric").Rows(0)("unit_last_DB")) & "")
                    xCmd.Parameters.AddWithValue("?", CInt(ds_input.Tables("unit_electric").Rows(0)("unit_last_DB")) & "")
                    xCmd.Parameters.AddWithValue("?", Now.Date & "")
                    xCmd.Parameters.AddWithValue("?", Convert_for_compare_date(Now.Date) & "")
                    xCmd.ExecuteNonQuery()
                    conn1.Close()

                    'บันทึกหน่วยน้ำ
                    If conn1.State <> ConnectionState.Closed Then conn1.Close()
                    conn1.ConnectionString = strConn
                    conn1.Open()

                    xSql = "INSERT INTO unit_water (" & unit_water_cols & ") VALUES ("
                    xSql &= "?,?,?,?,?,?)"

                    xCmd = New OleDb.OleDbCommand(xSql, conn1)
                    xCmd.Parameters.AddWithValue("?", "W" & create_list_number())
                    xCmd.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("room_number_DB") & "")
                    xCmd.Parameters.AddWithValue("?", ds_input.Tables("unit_water").Rows(0)("unit_last_DB") & "")
                    xCmd.Parameters.AddWithValue("?", ds_input.Tables("unit_water").Rows(0)("unit_last_DB") & "")
                    xCmd.Parameters.AddWithValue("?", Now.Date & "")
                    xCmd.Parameters.AddWithValue("?", Convert_for_compare_date(Now.Date) & "")
                    xCmd.ExecuteNonQuery()
                    conn1.Close()
                Catch
                    If Err.Number <> 0 Then
                        MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ข้อผิดพลาด")
                        output_save_btn.Focus()
                        conn1.Close()
                        Exit Sub
                    End If

                Finally

                End Try
                ' Reached only when every insert above succeeded, because the Catch leaves the
                ' handler.
                conn1.Close()
                ' This block runs only when the inserts above succeeded.
                Try
                    If conn1.State <> ConnectionState.Closed Then conn1.Close()
                    conn1.ConnectionString = strConn
                    conn1.Open()
                    xDs = New DataSet
                    xDs.Clear()

                    ' The meter rows for the room are read back from the database in index_DB
                    ' order, so the bill can link to the rows just inserted.
                    adap1 = New OleDb.OleDbDataAdapter("SELECT * FROM unit_electric WHERE ( room_number_DB=?) ORDER BY index_DB", conn1)
                    adap1.SelectCommand.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("room_number_DB") & "")
                    adap1.Fill(xDs, "unit_electric")
                    adap1 = New OleDb.OleDbDataAdapter("SELECT * FROM unit_water WHERE ( room_number_DB=?) ORDER BY index_DB", conn1)
                    adap1.SelectCommand.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0)("room_number_DB") & "")
                    adap1.Fill(xDs, "unit_water")

                    conn1.Close()
                    If conn1.State <> ConnectionState.Closed Then conn1.Close()
                    conn1.ConnectionString = strConn
                    conn1.Open()

                    ' set_date_in_month gives the month lengths for the year in get_date(2),
                    ' indexed by month minus one. day_left is that month's length minus today's
                    ' day number.
                    to_month = set_date_in_month(get_date(2))
                    day_left = CInt(to_month(get_date(1) - 1)) - CInt(get_date(0))
                    ' Count - 1 picks the last row of each table. If a room has no readings it is
                    ' -1, Rows(-1) throws, and the Catch reports the error without writing a bill.
                    water_row = xDs.Tables("unit_water").Rows.Count - 1
                    elect_row = xDs.Tables("unit_electric").Rows.Count - 1
                    room_rate = CInt(ds_input.Tables("room").Rows(room_index)("room_rate_DB"))
                    biasamakan = "n"
                    electric_after_rate = 0
                    electric_total = 0
                    water_after_rate = 0
                    water_total = 0
                    ' The room charge is prorated by day_left. For a rate of 3000 on day 10 of a
                    ' 31-day month, day_left is 21 and 3000 * 21 / 31 = 2032.26, which CInt rounds
                    ' to 2032. A move-in on the last day gives day_left 0 and a charge of 0.
                    room_rate = CInt(CInt(ds_input.Tables("room").Rows(room_index)("room_rate_DB")) * ((1.0 * day_left) / CInt(to_month(get_date(1) - 1))))

                    ' The bill is stored with type o and zero electric and water charges, so its
                    ' only charge is the prorated room rate; the unit values that follow just
                    ' record the starting readings.
                    biasamakan = "o"

                    bai_nee_sql = "INSERT INTO bai_nee (" & bainee_cols & ") VALUES ("
                    bai_nee_sql &= "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

                    ' Nineteen values fill the nineteen placeholders in column order, so adding or
                    ' moving a column means changing both the column list and this sequence.
                    bai_nee_cmd = New OleDb.OleDbCommand(bai_nee_sql, conn1)
                    ' Addition binds tighter than &, so room_index is added to BA_index before the
                    ' P is attached; with room_index at 0 the id comes from BA_index.
                    bai_nee_cmd.Parameters.AddWithValue("?", "P" & BA_index + room_index)
                    bai_nee_cmd.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(room_index)("room_number_DB") & "")
                    bai_nee_cmd.Parameters.AddWithValue("?", Now.Date & "")
                    bai_nee_cmd.Parameters.AddWithValue("?", biasamakan & "")
                    bai_nee_cmd.Parameters.AddWithValue("?", CInt(room_rate) & "")
                    bai_nee_cmd.Parameters.AddWithValue("?", electric_after_rate & "")
                    bai_nee_cmd.Parameters.AddWithValue("?", electric_total & "")
                    bai_nee_cmd.Parameters.AddWithValue("?", water_after_rate & "")
                    bai_nee_cmd.Parameters.AddWithValue("?", water_total & "")
                    bai_nee_cmd.Parameters.AddWithValue("?", CInt(xDs.Tables("unit_water").Rows(water_row)("unit_first_DB")) & "")
                    bai_nee_cmd.Parameters.AddWithValue("?", CInt(xDs.Tables("unit_water").Rows(water_row)("unit_last_DB")) & "")
                    bai_nee_cmd.Parameters.AddWithValue("?", CInt(xDs.Tables("unit_electric").Rows(elect_row)("unit_first_DB")) & "")
                    bai_nee_cmd.Parameters.AddWithValue("?", CInt(xDs.Tables("unit_electric").Rows(elect_row)("unit_last_DB")) & "")
                    ' The literal 0 and the L id sit between the reading columns and the date,
                    ' matching the bill's column order.
                    bai_nee_cmd.Parameters.AddWithValue("?", "0")
                    bai_nee_cmd.Parameters.AddWithValue("?", "L" & BA_index)
                    bai_nee_cmd.Parameters.AddWithValue("?", Now.Date & "")
                    ' These two index_DB values tie the bill to the water and electric reading
                    ' rows whose units it stores.
                    bai_nee_cmd.Parameters.AddWithValue("?", xDs.Tables("unit_water").Rows(water_row)("index_DB") & "")
                    bai_nee_cmd.Parameters.AddWithValue("?", xDs.Tables("unit_electric").Rows(elect_row)("index_DB") & "")
                    bai_nee_cmd.Parameters.AddWithValue("?", Convert_for_compare_date(Now.Date) & "")
                    bai_nee_cmd.ExecuteNonQuery()
                    conn1.Close()
                Catch
                    If Err.Number <> 0 Then
                        MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ข้อผิดพลาด")
                        output_save_btn.Focus()
                        conn1.Close()
                        Exit Sub
                    End If
                Finally

                End Try
                conn1.Close()

                ' The success message is shown before printing, so the user can load paper first.
                MsgBox(dateIn_outDisplay, MsgBoxStyle.Information, "แฟลต")

                ' The print call receives P followed by BA_index, the id of the bill written above
                ' while room_index is 0.
                process_bainee_print_again("P" & BA_index)

            ElseIf xRes = Windows.Forms.DialogResult.Cancel Then
            End If
#End Region
        End If

        ' The form locks after every path except an error exit, including Cancel in the dialog,
        ' so the same entry can't be saved twice.
        input_detail_group.Enabled = False
        input_save_btn.Enabled = False
    End Sub

End Class
