' After the user confirms, creates one batch of invoices for every room whose status is b, c, d or
' e. It records a batch row in bai_nee_chk, then, room by room, loads the water and electric meter
' readings, adds a zero reading where a room has none, and inserts one bai_nee invoice priced from
' the room's rates and its last reading of each kind. The shared conn1 is opened and closed around
' each database step, and adap1 is rebuilt for each read. Only a completed batch goes on to call
' process_Is_created_bainee, disable the create button and call create_rubjai.
Imports System.Data.OleDb
Partial Public Class flat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' สร้างใบแจ้งหนี้เดือนที่เปิดโปรแกรม
    ''' </summary>
    Private Sub create_bainee()
        Dim i
        ' Answering No leaves the method at once, with nothing read or written.
        If MsgBox("คุณต้องการสร้างใบแจ้งหนี้ใช่หรือไม่", MsgBoxStyle.YesNo, "แฟลต") = MsgBoxResult.Yes Then
            Cursor.Current = Cursors.WaitCursor ' change cursor
            Dim result_create
            ' This single number is reused: prefixed with L it is the batch id, and plus the
            ' room's index it is each invoice id. So with 12 here, the batch is L12 and the third
            ' room (i = 2) gets P14, because + binds tighter than &.
            Dim indexnumber_bai_nee_chk As Object = create_list_number()
            Dim day As String
            ' The string form of Now.Date follows the current culture's short date pattern. s1
            ' keeps its second and third slash-separated parts, which for a day/month/year pattern
            ' is month/year. A pattern with fewer than two slashes makes day_parts(2) fail, which
            ' the Catch below handles.
            day = Now.Date
            Dim day_parts As Object = day.Split("/")
            Dim s1 As Object = day_parts(1) & "/" & day_parts(2)
            result_create = 0
            Dim tbGrid1 As New DataSet
            ' open connection
            Try
                ' Open throws on a connection that is already open. So every step below closes
                ' conn1 when it is done, and one left open is closed here.
                If conn1.State <> ConnectionState.Closed Then
                    conn1.Close()
                End If
                conn1.ConnectionString = strconn
                conn1.Open()
                ' clear table
                tbGrid1.Clear()
                ' read database first column
                adap1 = New OleDbDataAdapter("SELECT * FROM room WHERE ( status_DB='b' OR status_DB='d' OR status_DB='c' OR status_DB='e')", conn1) 'อ่านฐานข้อมูล
                ' Rooms with any other status get no invoice. The row order here fixes each room's
                ' i, and so its P id.
                adap1.Fill(tbGrid1, "room") ' set adapter
                conn1.Close()                    ' close
                ' The room count is stored in the batch row and shown in the final message.
                result_create = tbGrid1.Tables("room").Rows.Count
                ' With no matching rooms, nothing is written and the create button stays enabled.
                If tbGrid1.Tables("room").Rows.Count <> 0 Then
                    ' open connection
                    If conn1.State <> ConnectionState.Closed Then
                        conn1.Close()
                    End If
                    conn1.ConnectionString = strconn
                    conn1.Open()
                    ' บันทึกค่าเริ่มต้น ใบแจ้งหนี้
                    Dim sql
                    sql = "INSERT INTO bai_nee_chk (" & bai_nee_chk_cols & ") VALUES ("
                    ' The batch row goes in before any invoice. Each INSERT runs on its own, so
                    ' rows written before an error stay in the database.
                    sql &= "'L" & indexnumber_bai_nee_chk & "','" & s1 & "','" & result_create & "')"
                    Dim oCmd As New OleDbCommand(sql, conn1)
                    oCmd.ExecuteNonQuery()
                    conn1.Close()
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    Dim tbGrid As New DataSet
                    ' start
                    ' loop create bainee
                    For i = 0 To (tbGrid1.Tables("room").Rows.Count - 1)
                        ' open connection

                        If conn1.State <> ConnectionState.Closed Then
                            conn1.Close()
                        End If
                        conn1.ConnectionString = strconn
                        conn1.Open()
                        ' clear table
                        tbGrid.Clear()
                        ' read database first column
                        'อ่านฐานข้อมูล มิเตอร์ไฟ
                        adap1 = New OleDbDataAdapter("SELECT * FROM unit_electric WHERE ( room_number_DB=?) ORDER BY index_DB", conn1)
                        ' tbGrid.Clear above empties both tables from the previous room but keeps
                        ' them. Each Fill therefore holds only this room's readings.
                        adap1.SelectCommand.Parameters.AddWithValue("?", tbGrid1.Tables("room").Rows(i)("room_number_DB"))
                        ' Ordering by index_DB makes the last row, picked by rowcheck below, the
                        ' reading used for the invoice.
                        adap1.Fill(tbGrid, "unit_electric") ' set adapter
                        'อ่านฐานข้อมูล มิเตอร์น้ำ
                        adap1 = New OleDbDataAdapter("SELECT * FROM unit_water WHERE ( room_number_DB=?) ORDER BY index_DB", conn1)
                        adap1.SelectCommand.Parameters.AddWithValue("?", tbGrid1.Tables("room").Rows(i)("room_number_DB"))
                        adap1.Fill(tbGrid, "unit_water") ' set adapter
                        conn1.Close()
                        ' check
                        ' check row water meter.
                        If tbGrid.Tables("unit_water").Rows.Count = 0 Then
                            ' open
                            If conn1.State <> ConnectionState.Closed Then
                                conn1.Close()
                            End If
                            conn1.ConnectionString = strconn
                            conn1.Open()
                            ' With no water reading, a zero reading is inserted and mirrored into
                            ' the local table. The lookup below then finds one row, and the water
                            ' usage is 0.
                            sql = "INSERT INTO unit_water (" & unit_water_cols & ") VALUES ("
                            ' This reading id comes from its own create_list_number call, not from
                            ' the batch number; the row kept below for the invoice carries the same id.
                            Dim id_w As String = "W" & create_list_number()
                            sql &= "'" & id_w & "',?,'" & 0 & "','" & 0 & "','" & Now.Date & "','" & Global_function.Convert_for_compare_date(Now.Date) & "')"
                            Dim oCmd2 As New OleDbCommand(sql, conn1)
                            oCmd2.Parameters.AddWithValue("?", tbGrid1.Tables("room").Rows(i)("room_number_DB"))
                            oCmd2.ExecuteNonQuery()
                            conn1.Close()
                            ' Rows.Add fills by column position, so this order must follow
                            ' unit_water's columns as read by SELECT *. The sixth, the compare
                            ' date, is left unset locally and is not read later.
                            Dim strAry() As String = {id_w, tbGrid1.Tables("room").Rows(i)("room_number_DB"), "0", "0", Now.Date}
                            tbGrid.Tables("unit_water").Rows.Add(strAry)
                        End If
                        ' check 
                        ' check row electric 1 meter.
                        If tbGrid.Tables("unit_electric").Rows.Count = 0 Then
                            ' open
                            If conn1.State <> ConnectionState.Closed Then
                                conn1.Close()
                            End If
                            conn1.ConnectionString = strconn
                            conn1.Open()
                            sql = "INSERT INTO unit_electric (" & unit_electric_cols & ") VALUES ("
                            ' The electric reading gets its own number from create_list_number,
                            ' apart from the water one and the batch.
                            Dim id_e As String = "E" & create_list_number()
                            sql &= "'" & id_e & "',?,'" & 0 & "','" & 0 & "','" & Now.Date & "','" & Global_function.Convert_for_compare_date(Now.Date) & "')"
                            Dim oCmd3 As New OleDbCommand(sql, conn1)
                            oCmd3.Parameters.AddWithValue("?", tbGrid1.Tables("room").Rows(i)("room_number_DB"))
                            oCmd3.ExecuteNonQuery()
                            conn1.Close()
                            Dim strAry() As String = {id_e, tbGrid1.Tables("room").Rows(i)("room_number_DB"), "0", "0", Now.Date}
                            tbGrid.Tables("unit_electric").Rows.Add(strAry)
                        End If
                        ' end check
                        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                        If conn1.State <> ConnectionState.Closed Then
                            conn1.Close()
                        End If
                        conn1.ConnectionString = strconn
                        conn1.Open()

                        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                        Dim rowcheck_water = tbGrid.Tables("unit_water").Rows.Count - 1
                        Dim rowcheck_electric1 = tbGrid.Tables("unit_electric").Rows.Count - 1
                        Dim water_rate_p, water_value_p, center_rate_p, meter_protect_rate_p, electric_rate_p, A, electric_value_p
                        ' The variable names don't follow their contents: water_rate_p takes
                        ' room_rate_DB, and electric_rate_p later takes the date. Only their
                        ' position in the INSERT decides the bai_nee column.
                        water_rate_p = CInt(tbGrid1.Tables("room").Rows(i)("room_rate_DB"))
                        A = "n"
                        meter_protect_rate_p = CInt(tbGrid1.Tables("room").Rows(i)("meter_protect_rate_DB"))
                        center_rate_p = CInt(tbGrid1.Tables("room").Rows(i)("center_rate_DB"))
                        ' Charge = rate × (last − first). With water_rate_DB 18, first 120 and
                        ' last 135, it is 18 × 15 = 270. CInt throws on a null field, which the
                        ' Catch below handles.
                        water_value_p = (CInt(tbGrid1.Tables("room").Rows(i)("water_rate_DB"))) * ((CInt(tbGrid.Tables("unit_water").Rows(rowcheck_water)("unit_last_DB"))) - (CInt(tbGrid.Tables("unit_water").Rows(rowcheck_water)("unit_first_DB"))))
                        electric_value_p = CInt(tbGrid1.Tables("room").Rows(i)("electric_rate_DB")) * ((CInt(tbGrid.Tables("unit_electric").Rows(rowcheck_electric1)("unit_last_DB"))) - (CInt(tbGrid.Tables("unit_electric").Rows(rowcheck_electric1)("unit_first_DB"))))
                        electric_rate_p = Now.Date
                        'สถานะห้องเป็น ค้าง
                        If tbGrid1.Tables("room").Rows(i)("status_DB") = "c" Then
                            water_rate_p = 0
                            A = "y"
                            center_rate_p = 0
                            meter_protect_rate_p = 0
                            water_value_p = 0
                            electric_value_p = 0
                            electric_rate_p = Now.Date
                        End If
                        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                        sql = "INSERT INTO bai_nee (" & bainee_cols & ") VALUES ("
                        ' The values follow bainee_cols in order: the P id, room, date, A, room
                        ' rate, meter protect, center, water charge, electric charge, water first
                        ' and last, electric first and last, 0, the L batch id, date, the two
                        ' reading ids and the compare date.
                        sql &= "'P" & indexnumber_bai_nee_chk + i & "',?,'" & Now.Date & "','" & A & "','" & CInt(water_rate_p) & "','" & meter_protect_rate_p & "','" & center_rate_p & "','" & water_value_p & "','" & electric_value_p & "','" & CInt(tbGrid.Tables("unit_water").Rows(rowcheck_water)("unit_first_DB")) & "','" & CInt(tbGrid.Tables("unit_water").Rows(rowcheck_water)("unit_last_DB")) & "','" & CInt(tbGrid.Tables("unit_electric").Rows(rowcheck_electric1)("unit_first_DB")) & "','" & CInt(tbGrid.Tables("unit_electric").Rows(rowcheck_electric1)("unit_last_DB")) & "','" & 0 & "','" & "L" & indexnumber_bai_nee_chk & "','" & electric_rate_p & "',?,?,'" & Global_function.Convert_for_compare_date(Now.Date) & "')"
                        Dim oCmd1 As Object = New OleDbCommand(sql, conn1)
                        ' OleDb fills ? placeholders by position, so these three AddWithValue
                        ' calls must stay in the order of the ? marks: room, water reading index,
                        ' electric reading index.
                        oCmd1.Parameters.AddWithValue("?", tbGrid1.Tables("room").Rows(i)("room_number_DB"))
                        oCmd1.Parameters.AddWithValue("?", tbGrid.Tables("unit_water").Rows(rowcheck_water)("index_DB"))
                        oCmd1.Parameters.AddWithValue("?", tbGrid.Tables("unit_electric").Rows(rowcheck_electric1)("index_DB"))
                        oCmd1.ExecuteNonQuery()
                        conn1.Close()
                        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                        conn1.Close()
                    Next i
                    ' end
                    MsgBox("ใบแจ้งหนี้ทั้งหมด " & result_create & " ใบ ถูกสร้างเรียบร้อยแล้ว" & Chr(10) & "", MsgBoxStyle.Information, "แฟลต")
                    ' disable butten create bainee
                    process_Is_created_bainee()
                    ' This runs only after every room succeeded. After an error, the button stays
                    ' enabled for another try.
                    bainee_create_bainee_btn.Enabled = False
                    ' create รับใบแจ้งหนี้
                    create_rubjai()
                Else
                    MsgBox("ห้องว่างทุกห้อง ไม่สามารถสร้างใบแจ้งหนี้ได้", MsgBoxStyle.Exclamation, "แฟลต")
                    conn1.Close()
                End If
            Catch
                ' Only error number 5 leaves early. Any other error shows its description and falls
                ' through to the cursor reset below.
                If Err.Number = 5 Then
                    ' Err reflects the exception caught here, so this branch depends on how that
                    ' error maps to number 5.
                    MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                    output_save_btn.Focus()
                    conn1.Close()
                    ' Exit Sub still runs Finally, but it skips the cursor reset after the Try.
                    Exit Sub
                Else
                    MsgBox(Err.Description, MsgBoxStyle.Critical, "ข้อผิดพลาด")
                End If
            Finally
                ' This runs on every path out of the Try, including Exit Sub. Closing an already
                ' closed OleDbConnection does nothing, so the repeated Close calls are harmless.
                conn1.Close()
            End Try
            conn1.Close()
            ' This is reached after success, after the no-rooms message, and after any error other
            ' than number 5.
            Cursor.Current = Cursors.Default ' change cursor
        End If
    End Sub

End Class
