' Handles a tenant moving out of a flat and switches the water and electric meter screen between
' recording and editing, using OleDb queries against the flat database. When the save button is
' clicked, two checks run first: whether today's meter readings exist for the room, and whether it
' has unpaid bills. Only if both pass is the room row rewritten, a move-out record added and a
' final bill built from the latest meter rows and printed. Every method reopens the shared conn1
' from strConn and closes it again, and all of them reuse the shared adap1 adapter, so no
' connection or adapter stays open between calls.
Imports System.Data.OleDb
Partial Public Class flat
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Passed as the key of the room DELETE; the "" &amp; concatenation there turns a Nothing value
    ''' into an empty string.
    ''' </summary>
    Dim tab1_2 As Object

#End Region


    ''' <summary>
    ''' Returns True only when mode is 0 and both unit_electric and unit_water hold a row for this
    ''' room dated today; any other mode returns False without querying.
    ''' </summary>
    Private Function IsNamFaiThisMonthWrited(ByVal mode As Integer, ByVal room_number As String) As Boolean
        ' Connection
        Dim result As Boolean = False
        Dim ds As DataSet
        Dim list_date

        With conn1
            ' Any state other than closed is closed here, so the Open below does not find it
            ' already open.
            If .State <> ConnectionState.Closed Then .Close()
            .ConnectionString = strConn
            .Open()
        End With

        If mode = 0 Then ' new input
            ' Today's date is matched as the text CStr(Now.Date), so stored date_DB values must
            ' use the same string format for a match.
            list_date = CStr(Now.Date).Split("/")
            ds = New DataSet
            ds.Clear()

            adap1 = New OleDbDataAdapter("SELECT * FROM unit_electric WHERE (date_DB=? AND room_number_DB=?)", conn1)
            adap1.SelectCommand.Parameters.AddWithValue("?", CStr(Now.Date))
            adap1.SelectCommand.Parameters.AddWithValue("?", room_number)
            adap1.Fill(ds, "unit_electric")

            adap1 = New OleDbDataAdapter("SELECT * FROM unit_water WHERE (date_DB=? AND room_number_DB=?)", conn1)
            adap1.SelectCommand.Parameters.AddWithValue("?", CStr(Now.Date))
            adap1.SelectCommand.Parameters.AddWithValue("?", room_number)
            adap1.Fill(ds, "unit_water")

            ' If both tables are empty, only the electric message is shown, because the ElseIf
            ' checks water only when electric rows exist.
            If ds.Tables("unit_electric").Rows.Count <> 0 And ds.Tables("unit_water").Rows.Count <> 0 Then
                ds.Clear()
                result = True
            Else
                If ds.Tables("unit_electric").Rows.Count = 0 Then
                    result = False
                    MsgBox("ยังไม่ได้บันทึกรายการมิเตอร์ไฟ จำเป็นต้องไปทำรายการบันทึกมิเตอร์ไฟก่อนทำรายการย้ายออก", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                ElseIf ds.Tables("unit_water").Rows.Count = 0 Then
                    result = False
                    MsgBox("ยังไม่ได้บันทึกรายการมิเตอร์น้ำ จำเป็นต้องไปทำรายการบันทึกมิเตอร์น้ำก่อนทำรายการย้ายออก", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                End If
                result = False
            End If
        End If

        conn1.Close()
        Return result
    End Function
    ''' <summary>
    ''' Returns False and warns when bai_nee has any row with status 'n' for the room; otherwise
    ''' returns True.
    ''' </summary>
    Private Function IsThisRoomPaided(ByVal room_number As String) As Boolean
        ' Connection
        Dim result As Boolean = False
        Dim ds As DataSet
        Dim list_date

        With conn1
            If .State <> ConnectionState.Closed Then .Close()
            .ConnectionString = strConn
            .Open()
        End With

        list_date = CStr(Now.Date).Split("/")

        ds = New DataSet : ds.Clear()
        ' search tenant

        adap1 = New OleDbDataAdapter("SELECT * FROM bai_nee WHERE (status_DB='n' AND room_number_DB=?)", conn1)
        adap1.SelectCommand.Parameters.AddWithValue("?", room_number)
        adap1.Fill(ds, "bai_nee")

        ' One matching row is enough to block the move-out.
        If ds.Tables("bai_nee").Rows.Count <> 0 Then
            MsgBox("ห้อง " & room_number & " มีรายการค้างชำระ โปรดตรวจสอบ", MsgBoxStyle.Critical, "ข้อผิดพลาด")
            ds.Clear()
            result = False
        Else
            ds.Clear()
            result = True
        End If

        conn1.Close()
        Return result
    End Function

    ''' <summary>
    ''' The move-out runs as separate commands with no transaction, in this order: delete and
    ''' re-insert the room row, add a room_inout "out" record, read the meter history, then insert
    ''' the final bill. A failure partway leaves the earlier steps in the database.
    ''' </summary>
    Private Sub output_save_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles output_save_btn.Click
        ' VB's And does not short-circuit, so both checks always run and both can show their
        ' messages.
        If IsNamFaiThisMonthWrited(0, ds_output.Tables("room").Rows(0).Item("room_number_DB")) And _
           IsThisRoomPaided(ds_output.Tables("room").Rows(0).Item("room_number_DB")) Then
            Dim str_sql As String
            ' One number, fetched once, is used for both the bill ID ("P") and the "L" field
            ' below, so the print call at the end can find the bill again.
            Dim list_for_print As Object = create_list_number()
            Dim cmmd As OleDb.OleDbCommand
            Dim current_rows_index, list_date, input_date
            Dim last_water_index, last_electric_index, rate_room, meter_contract_type, meter_protect_rate, center_rate, water_cost, electric_cost
            list_date = CStr(Now.Date).Split("/")
            ' Keeps only the second and third parts of the split date; these depend on the
            ' culture's date format.
            input_date = list_date(1) & "/" & list_date(2)

            current_rows_index = 0
            Try

                ' Removes room rows whose number equals tab1_2, before a fresh row for the room is
                ' inserted.
                str_sql = "DELETE * FROM room WHERE (room_number_DB=?)"

                With conn1
                    If .State <> ConnectionState.Closed Then .Close()
                    .ConnectionString = strConn
                    .Open()
                End With

                cmmd = New OleDbCommand(str_sql, conn1)
                cmmd.Parameters.AddWithValue("?", "" & tab1_2)
                cmmd.ExecuteNonQuery()
                conn1.Close()

                With conn1
                    If .State <> ConnectionState.Closed Then .Close()
                    .ConnectionString = strConn
                    .Open()
                End With

                ' add to room table
                str_sql = "INSERT INTO room (" & room_cols & ") VALUES ("
                ' Twelve placeholders, filled in the column order given by room_cols; OleDb binds
                ' "?" parameters by position, not by name.
                str_sql = str_sql & "?,?,?,?,?,?,?,?,?,?,?,?)"

                cmmd = New OleDbCommand(str_sql, conn1)
                With cmmd.Parameters
                    .AddWithValue("?", "" & ds_output.Tables("room").Rows(0).Item("room_number_DB"))
                    ' The room's number, ident, rates, madjam and input date are copied from
                    ' ds_output, while the second field becomes "a" and the next two become
                    ' "none".
                    .AddWithValue("?", "a")
                    .AddWithValue("?", "none")
                    .AddWithValue("?", "none")
                    .AddWithValue("?", "" & ds_output.Tables("room").Rows(0).Item("ident_DB"))
                    .AddWithValue("?", "" & ds_output.Tables("room").Rows(0).Item("water_rate_DB"))
                    .AddWithValue("?", "" & ds_output.Tables("room").Rows(0).Item("electric_rate_DB"))
                    .AddWithValue("?", "" & ds_output.Tables("room").Rows(0).Item("room_rate_DB"))
                    .AddWithValue("?", "" & ds_output.Tables("room").Rows(0).Item("meter_protect_rate_DB"))
                    .AddWithValue("?", "" & ds_output.Tables("room").Rows(0).Item("center_rate_DB"))
                    .AddWithValue("?", "" & ds_output.Tables("room").Rows(0).Item("madjam_DB"))
                    .AddWithValue("?", "" & ds_output.Tables("room").Rows(0).Item("input_date_DB"))
                End With
                cmmd.ExecuteNonQuery()

                conn1.Close()


                With conn1
                    If .State <> ConnectionState.Closed Then .Close()
                    .ConnectionString = strConn
                    .Open()
                End With


                ' add to room_inout table 
                str_sql = "INSERT INTO room_inout (" & room_inout_cols & ") VALUES ("
                str_sql = str_sql & "?,?,?,?,?,?,?,?,?,?)"

                cmmd = New OleDbCommand(str_sql, conn1)
                With cmmd.Parameters
                    ' This calls create_list_number again, separate from list_for_print, to build
                    ' the "C" ID of the move-out record.
                    .AddWithValue("?", "C" & create_list_number())
                    .AddWithValue("?", "" & ds_output.Tables("room").Rows(0).Item("room_number_DB"))
                    .AddWithValue("?", output_name_txt.Text)
                    .AddWithValue("?", output_lastname_txt.Text)
                    .AddWithValue("?", CStr(Now.Date))
                    .AddWithValue("?", "" & username_now)
                    .AddWithValue("?", "out")
                    .AddWithValue("?", output_ident_txt.Text)
                    .AddWithValue("?", "" & ds_output.Tables("room").Rows(0).Item("madjam_DB"))
                    ' The date is stored twice: as CStr text, and as Convert_for_compare_date
                    ' output used for comparisons.
                    .AddWithValue("?", "" & Convert_for_compare_date(Now.Date))
                End With
                cmmd.ExecuteNonQuery()

                conn1.Close()

                With conn1
                    If .State <> ConnectionState.Closed Then .Close()
                    .ConnectionString = strConn
                    .Open()
                End With

                Dim ds As DataSet
                ds = New DataSet
                ds.Clear()
                ' Ordered by index_DB, so the last row of each table is the latest reading used
                ' for the final bill.
                adap1 = New OleDbDataAdapter("SELECT * FROM unit_electric WHERE ( room_number_DB=?) ORDER BY index_DB", conn1)
                adap1.SelectCommand.Parameters.AddWithValue("?", "" & ds_output.Tables("room").Rows(0).Item("room_number_DB"))
                adap1.Fill(ds, "unit_electric")

                adap1 = New OleDbDataAdapter("SELECT * FROM unit_water WHERE ( room_number_DB=?) ORDER BY index_DB", conn1)
                adap1.SelectCommand.Parameters.AddWithValue("?", "" & ds_output.Tables("room").Rows(0).Item("room_number_DB"))
                adap1.Fill(ds, "unit_water")

                conn1.Close()

                With conn1
                    If .State <> ConnectionState.Closed Then .Close()
                    .ConnectionString = strConn
                    .Open()
                End With

                ' add to print table 
                last_water_index = ds.Tables("unit_water").Rows.Count - 1
                last_electric_index = ds.Tables("unit_electric").Rows.Count - 1

                rate_room = CInt(ds_output.Tables("room").Rows(current_rows_index).Item("room_rate_DB"))
                meter_contract_type = "n"
                meter_protect_rate = CInt(ds_output.Tables("room").Rows(current_rows_index).Item("meter_protect_rate_DB"))
                center_rate = CInt(ds_output.Tables("room").Rows(current_rows_index).Item("center_rate_DB"))

                ' Cost is rate times units used in the last reading, e.g. water_rate_DB 18 with
                ' unit_first_DB 1230 and unit_last_DB 1250 gives 18 * (1250 - 1230) = 360.
                water_cost = CInt(ds_output.Tables("room").Rows(current_rows_index).Item("water_rate_DB")) * (CInt(ds.Tables("unit_water").Rows(last_water_index).Item("unit_last_DB")) - CInt(ds.Tables("unit_water").Rows(last_water_index).Item("unit_first_DB")))
                electric_cost = CInt(ds_output.Tables("room").Rows(current_rows_index).Item("electric_rate_DB")) * (CInt(ds.Tables("unit_electric").Rows(last_electric_index).Item("unit_last_DB")) - CInt(ds.Tables("unit_electric").Rows(last_electric_index).Item("unit_first_DB")))
                ' The room rate read above is overwritten, so the bill row stores 0 for it and "m"
                ' as the contract type.
                rate_room = 0
                meter_contract_type = "m"
                str_sql = "INSERT INTO bai_nee (" & bainee_cols & ") VALUES ("
                ' Nineteen placeholders, bound by position in bainee_cols order.
                str_sql = str_sql & "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

                cmmd = New OleDbCommand(str_sql, conn1)
                With cmmd.Parameters
                    ' + binds tighter than &, so current_rows_index is added to the number before
                    ' "P" is put in front; with index 0 the ID is just "P" plus the number.
                    .AddWithValue("?", "P" & list_for_print + current_rows_index)
                    .AddWithValue("?", "" & ds_output.Tables("room").Rows(current_rows_index).Item("room_number_DB"))
                    .AddWithValue("?", CStr(Now.Date))
                    .AddWithValue("?", "" & meter_contract_type)
                    .AddWithValue("?", CStr(CInt(rate_room)))
                    .AddWithValue("?", "" & meter_protect_rate)
                    .AddWithValue("?", "" & center_rate)
                    .AddWithValue("?", "" & water_cost)
                    .AddWithValue("?", "" & electric_cost)
                    .AddWithValue("?", CStr(CInt(ds.Tables("unit_water").Rows(last_water_index).Item("unit_first_DB"))))
                    .AddWithValue("?", CStr(CInt(ds.Tables("unit_water").Rows(last_water_index).Item("unit_last_DB"))))
                    .AddWithValue("?", CStr(CInt(ds.Tables("unit_electric").Rows(last_electric_index).Item("unit_first_DB"))))
                    .AddWithValue("?", CStr(CInt(ds.Tables("unit_electric").Rows(last_electric_index).Item("unit_last_DB"))))
                    .AddWithValue("?", "0")
                    .AddWithValue("?", "L" & list_for_print)
                    .AddWithValue("?", CStr(Now.Date))
                    ' The index_DB of each meter row used is stored, linking the bill to those
                    ' readings.
                    .AddWithValue("?", "" & ds.Tables("unit_water").Rows(last_water_index).Item("index_DB"))
                    .AddWithValue("?", "" & ds.Tables("unit_electric").Rows(last_electric_index).Item("index_DB"))
                    .AddWithValue("?", "" & Convert_for_compare_date(Now.Date))
                End With
                cmmd.ExecuteNonQuery()

                conn1.Close()
            Catch
                ' On any error the method exits before printing, and the save button stays enabled
                ' so the move-out can be retried.
                If Err.Number <> 0 Then
                    MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                    output_save_btn.Focus()
                    conn1.Close()
                    Exit Sub
                End If
            Finally
            End Try

            conn1.Close()
            MsgBox("บันทึกการย้ายออกเรียบร้อยแล้ว " & vbLf & _
                        "กรุณาใส่กระดาษ โปรแกรมกำลังจะพิมพ์ใบแจ้งหนี้", MsgBoxStyle.Information, "แฟลต")
            ' Prints the bill by the same "P" ID inserted above, then locks the detail group and
            ' save button so the move-out can't be saved twice.
            process_bainee_print_again("P" & list_for_print)
            output_detail_group.Enabled = False
            output_save_btn.Enabled = False
        Else
            ' Copies the room number into the meter tab's selector so the missing readings or
            ' bills can be dealt with there.
            namfai_select_number_txt.Text = output_number_txt.Text
        End If
    End Sub

    Private Sub namfai_opt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles namfai_opt1.CheckedChanged
        ' Re-checks the option when both end up unchecked, so one of the two stays selected.
        If Not namfai_opt1.Checked And Not namfai_opt2.Checked Then
            namfai_opt1.Checked = True
        End If
    End Sub
    Private Sub namfai_opt2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles namfai_opt2.CheckedChanged
        If Not namfai_opt1.Checked And Not namfai_opt2.Checked Then
            namfai_opt2.Checked = True
        End If
    End Sub
    Private Sub namfai_opt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles namfai_opt1.Click
        namfai_opt1_process()
    End Sub
    ''' <summary>
    ''' Switches to recording mode (tab3_opt_chk = 1) only if editing mode was active, so clicking
    ''' the option that is already selected does nothing; it then relabels the groups and buttons
    ''' and reloads the room.
    ''' </summary>
    Private Sub namfai_opt1_process()
        If namfai_opt2.Checked Then
            namfai_opt2.Checked = False
            namfai_opt1.Checked = True

            tab3_opt_chk = 1
            nam_group.Text = "บันทึกมิเตอร์น้ำห้อง "
            nam_save_btn.Text = "บันทึกมิเตอร์น้ำ"
            fai_group.Text = "บันทึกมิเตอร์ไฟห้อง "
            fai_save_btn.Text = "บันทึกมิเตอร์ไฟ"

            Process_select_room()
            namfai_select_number_txt.Focus()
        End If
    End Sub
    Private Sub namfai_opt2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles namfai_opt2.Click
        namfai_opt2_process()
    End Sub
    ''' <summary>
    ''' Mirror of namfai_opt1_process: switches to editing mode (tab3_opt_chk = 2) only when
    ''' recording mode was active.
    ''' </summary>
    Private Sub namfai_opt2_process()
        If namfai_opt1.Checked Then
            namfai_opt1.Checked = False
            namfai_opt2.Checked = True

            tab3_opt_chk = 2
            nam_group.Text = "แก้ไขมิเตอร์น้ำห้อง "
            nam_save_btn.Text = "แก้ไขมิเตอร์น้ำ"
            fai_group.Text = "แก้ไขมิเตอร์ไฟห้อง "
            fai_save_btn.Text = "แก้ไขมิเตอร์ไฟ"

            Process_select_room()
            namfai_select_number_txt.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears the DataSet passed in, fills it with the room's water and electric rows ordered by
    ''' index_DB, and returns that same object.
    ''' </summary>
    Private Function search_room_namfai(ByVal ds As DataSet, ByVal room_number As String) As DataSet
        ' Connection
        With conn1
            If .State <> ConnectionState.Closed Then .Close()
            .ConnectionString = strConn
            .Open()
        End With

        ds.Clear()

        adap1 = New OleDbDataAdapter("SELECT * FROM unit_water WHERE (room_number_DB=?) ORDER BY index_DB", conn1)
        adap1.SelectCommand.Parameters.AddWithValue("?", room_number)
        adap1.Fill(ds, "unit_water")

        adap1 = New OleDbDataAdapter("SELECT * FROM unit_electric WHERE (room_number_DB=?) ORDER BY index_DB", conn1)
        adap1.SelectCommand.Parameters.AddWithValue("?", room_number)
        adap1.Fill(ds, "unit_electric")

        ' -- close connection --
        conn1.Close()
        Return ds
    End Function
    ''' <summary>
    ''' ds_namfai ends up pointing at Ds_flat_03, filled for the room typed in
    ''' namfai_select_number_txt.
    ''' </summary>
    Private Sub reload_ds_namfai()
        ds_namfai.Clear()
        ds_namfai = search_room_namfai(Ds_flat_03, namfai_select_number_txt.Text)
    End Sub

    ''' <summary>
    ''' True when the room table has at least one row with this number; the parameter is untyped and
    ''' is turned into text by the "" &amp; concatenation.
    ''' </summary>
    Public Function Is_room_valid(ByVal room_number) As Boolean
        ' Connection
        Dim ds As DataSet

        With conn1
            If .State <> ConnectionState.Closed Then .Close()
            .ConnectionString = strConn
            .Open()
        End With
        ' search room
        ds = New DataSet
        ds.Clear()

        adap1 = New OleDbDataAdapter("SELECT * FROM room WHERE (room_number_DB=?)", conn1)
        adap1.SelectCommand.Parameters.AddWithValue("?", "" & room_number)
        adap1.Fill(ds, "room")

        conn1.Close()

        If ds.Tables("room").Rows.Count = 0 Then
            Return False
        Else
            Return True
        End If
    End Function
End Class
