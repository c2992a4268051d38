' Saves an edited bill for one room back to the OleDb database, and resets the payment panel
' afterwards. The edit handler reads the record being edited from row 0 of five tables in
' ds_bainee_edit. It recomputes the water and electricity charges from the new meter readings
' typed into the text boxes. Then, for bai_nee, room, rub_jai, unit_water and unit_electric in
' turn, it deletes the stored row and inserts it again with the edited values, all in one
' transaction on conn1. The cancel handler only clears the displayed details and returns focus to
' the ID box; it does not touch the database.
Imports System.Data.OleDb
Partial Public Class flat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The three required boxes are checked in turn, and the first empty one gets focus and stops
    ''' the save before any connection is opened. Only emptiness is checked here; text that is not a
    ''' number fails later at CInt, inside the Try, so the transaction is rolled back.
    ''' </summary>
    Private Sub bainee_edit_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bainee_edit_btn.Click
        If bainee_edit_room_rate_txt.Text = "" Then
            bainee_edit_room_rate_txt.Focus()
            Exit Sub
        End If
        If bainee_edit_fai_unit_txt.Text = "" Then
            bainee_edit_fai_unit_txt.Focus()
            Exit Sub
        End If
        If bainee_edit_nam_unit_txt.Text = "" Then
            bainee_edit_nam_unit_txt.Focus()
            Exit Sub
        End If
        ' Declared outside the Try so the Catch block can roll it back; it stays Nothing if
        ' opening the connection fails.
        Dim tx As OleDbTransaction = Nothing
        Try
            Cursor.Current = Cursors.WaitCursor
            With conn1
                ' An OleDbConnection only accepts a new ConnectionString while closed, so any open
                ' state left by earlier use is closed first.
                If .State <> ConnectionState.Closed Then .Close()
                .ConnectionString = strConn
                .Open()
                tx = .BeginTransaction()
            End With
            Dim sql1, cmd1 As Object
            Dim cmd2, cmd3, cmd4, cmd5 As OleDbCommand
            Dim price_water, price_electric As Object
            Dim sql4 As Object
            Dim cmd6, cmd7, cmd8, cmd9 As OleDbCommand
            ' Each table is updated by deleting the stored row and inserting a full replacement
            ' with the same key. Deleting first keeps the reinsert from clashing with the existing
            ' key, and the shared transaction means a failure in any later step also undoes the
            ' delete.
            sql4 = "DELETE * FROM bai_nee WHERE (index_DB=?)"
            cmd1 = New OleDbCommand(sql4, conn1, tx)
            ' Row 0 of each table in ds_bainee_edit holds the record being edited; if a table has
            ' no rows, this lookup throws and the Catch rolls back.
            cmd1.Parameters.AddWithValue("?", ds_bainee_edit.Tables("bai_nee").Rows(0).Item("index_DB") & "")
            cmd1.ExecuteNonQuery()
            ' The water charge is the room's water rate times the units used since the first
            ' reading held in the unit_water table, not the copy stored in bai_nee. For example,
            ' rate 18, new reading 150 and first reading 120 give 18 × 30 = 540. The result is
            ' written into both bai_nee and rub_jai.
            price_water = (ds_bainee_edit.Tables("room").Rows(0).Item("water_rate_DB") * (CInt(bainee_edit_nam_unit_txt.Text) - CInt(ds_bainee_edit.Tables("unit_water").Rows(0).Item("unit_first_DB"))))
            ' The electricity charge uses the same formula with the electric rate and the
            ' unit_electric first reading; for example, rate 7, new reading 1250 and first reading
            ' 1200 give 7 × 50 = 350.
            price_electric = (ds_bainee_edit.Tables("room").Rows(0).Item("electric_rate_DB") * (CInt(bainee_edit_fai_unit_txt.Text) - CInt(ds_bainee_edit.Tables("unit_electric").Rows(0).Item("unit_first_DB"))))
            ' OleDb parameters are positional, so the 19 AddWithValue calls below must follow the
            ' column order in bainee_cols exactly; a missing or swapped value shifts every later
            ' column. Concatenating with "" turns each loaded value into text before it is bound.
            sql4 = "INSERT INTO bai_nee (" & bainee_cols & ") VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            sql1 = New OleDbCommand(sql4, conn1, tx)
            'index_DB
            sql1.Parameters.AddWithValue("?", ds_bainee_edit.Tables("bai_nee").Rows(0).Item("index_DB") & "")
            'room_number_DB
            sql1.Parameters.AddWithValue("?", ds_bainee_edit.Tables("bai_nee").Rows(0).Item("room_number_DB") & "")
            'create_date_DB
            sql1.Parameters.AddWithValue("?", ds_bainee_edit.Tables("bai_nee").Rows(0).Item("create_date_DB") & "")
            'status_DB
            sql1.Parameters.AddWithValue("?", ds_bainee_edit.Tables("bai_nee").Rows(0).Item("status_DB") & "")
            'room_rate_DB
            sql1.Parameters.AddWithValue("?", bainee_edit_room_rate_txt.Text)
            'water_meter_value_DB
            sql1.Parameters.AddWithValue("?", ds_bainee_edit.Tables("bai_nee").Rows(0).Item("water_meter_value_DB") & "")
            'center_value_DB
            sql1.Parameters.AddWithValue("?", ds_bainee_edit.Tables("bai_nee").Rows(0).Item("center_value_DB") & "")
            'price_water
            sql1.Parameters.AddWithValue("?", price_water & "")
            'price_electric
            sql1.Parameters.AddWithValue("?", price_electric & "")
            'unit_water_first_DB
            sql1.Parameters.AddWithValue("?", ds_bainee_edit.Tables("bai_nee").Rows(0).Item("unit_water_first_DB") & "")
            'unit_water_second_DB
            sql1.Parameters.AddWithValue("?", bainee_edit_nam_unit_txt.Text)
            'unit_electric_first_DB
            sql1.Parameters.AddWithValue("?", ds_bainee_edit.Tables("bai_nee").Rows(0).Item("unit_electric_first_DB") & "")
            'unit_electric_second_DB
            sql1.Parameters.AddWithValue("?", bainee_edit_fai_unit_txt.Text)
            'charge_DB
            sql1.Parameters.AddWithValue("?", ds_bainee_edit.Tables("bai_nee").Rows(0).Item("charge_DB") & "")
            'ID_DB
            sql1.Parameters.AddWithValue("?", ds_bainee_edit.Tables("bai_nee").Rows(0).Item("ID_DB") & "")
            'paid_date_DB
            sql1.Parameters.AddWithValue("?", ds_bainee_edit.Tables("bai_nee").Rows(0).Item("paid_date_DB") & "")
            'unit_water_ID_DB
            sql1.Parameters.AddWithValue("?", ds_bainee_edit.Tables("bai_nee").Rows(0).Item("unit_water_ID_DB") & "")
            'unit_electric_ID_DB
            sql1.Parameters.AddWithValue("?", ds_bainee_edit.Tables("bai_nee").Rows(0).Item("unit_electric_ID_DB") & "")
            'create_date_compare_DB
            sql1.Parameters.AddWithValue("?", Global_function.Convert_for_compare_date(ds_bainee_edit.Tables("bai_nee").Rows(0).Item("create_date_DB")) & "")
            ' The edited fields in this row are the room rate, the two second meter readings and
            ' the two recomputed prices. Every other column is copied back from the loaded row,
            ' and the compare date is rebuilt from create_date_DB by
            ' Global_function.Convert_for_compare_date.
            sql1.ExecuteNonQuery()
            '-------------------------------------------------------------------------------------------
            'ห้อง
            '-------------------------------------------------------------------------------------------
            sql4 = "DELETE * FROM room WHERE (room_number_DB=?)"
            cmd6 = New OleDbCommand(sql4, conn1, tx)
            cmd6.Parameters.AddWithValue("?", ds_bainee_edit.Tables("room").Rows(0).Item("room_number_DB") & "")
            cmd6.ExecuteNonQuery()
            ' The room row is rebuilt from its loaded values with only room_rate_DB taken from the
            ' edit box, so the new rate lands on the room record as well as on the bill. The 12
            ' parameters must match room_cols in order.
            sql4 = "INSERT INTO room (" & room_cols & ") VALUES (?,?,?,?,?,?,?,?,?,?,?,?)"
            cmd2 = New OleDbCommand(sql4, conn1, tx)
            'room_number_DB
            cmd2.Parameters.AddWithValue("?", ds_bainee_edit.Tables("room").Rows(0).Item("room_number_DB") & "")
            'status_DB
            cmd2.Parameters.AddWithValue("?", ds_bainee_edit.Tables("room").Rows(0).Item("status_DB") & "")
            'name_DB
            cmd2.Parameters.AddWithValue("?", ds_bainee_edit.Tables("room").Rows(0).Item("name_DB") & "")
            'lastname_DB
            cmd2.Parameters.AddWithValue("?", ds_bainee_edit.Tables("room").Rows(0).Item("lastname_DB") & "")
            'ident_DB
            cmd2.Parameters.AddWithValue("?", ds_bainee_edit.Tables("room").Rows(0).Item("ident_DB") & "")
            'water_rate_DB
            cmd2.Parameters.AddWithValue("?", ds_bainee_edit.Tables("room").Rows(0).Item("water_rate_DB") & "")
            'electric_rate_DB
            cmd2.Parameters.AddWithValue("?", ds_bainee_edit.Tables("room").Rows(0).Item("electric_rate_DB") & "")
            'room_rate_DB
            cmd2.Parameters.AddWithValue("?", bainee_edit_room_rate_txt.Text)
            'meter_protect_rate_DB
            cmd2.Parameters.AddWithValue("?", ds_bainee_edit.Tables("room").Rows(0).Item("meter_protect_rate_DB") & "")
            'center_rate_DB
            cmd2.Parameters.AddWithValue("?", ds_bainee_edit.Tables("room").Rows(0).Item("center_rate_DB") & "")
            'madjam_DB
            cmd2.Parameters.AddWithValue("?", ds_bainee_edit.Tables("room").Rows(0).Item("madjam_DB") & "")
            'input_date_DB
            cmd2.Parameters.AddWithValue("?", ds_bainee_edit.Tables("room").Rows(0).Item("input_date_DB") & "")
            cmd2.ExecuteNonQuery()

            sql4 = "DELETE * FROM rub_jai WHERE (index_DB=?)"
            cmd7 = New OleDbCommand(sql4, conn1, tx)
            cmd7.Parameters.AddWithValue("?", ds_bainee_edit.Tables("rub_jai").Rows(0).Item("index_DB") & "")
            cmd7.ExecuteNonQuery()
            ' rub_jai takes room_number_DB and status_DB from the room row rather than from its
            ' own row, and stores the same two prices as bai_nee. The 16 parameters follow
            ' rubjai_cols in order.
            sql4 = "INSERT INTO rub_jai (" & rubjai_cols & ") VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            cmd3 = New OleDbCommand(sql4, conn1, tx)
            'index_DB
            cmd3.Parameters.AddWithValue("?", ds_bainee_edit.Tables("rub_jai").Rows(0).Item("index_DB") & "")
            'room_number_DB
            cmd3.Parameters.AddWithValue("?", ds_bainee_edit.Tables("room").Rows(0).Item("room_number_DB") & "")
            'create_date_DB
            cmd3.Parameters.AddWithValue("?", ds_bainee_edit.Tables("rub_jai").Rows(0).Item("create_date_DB") & "")
            'status_DB
            cmd3.Parameters.AddWithValue("?", ds_bainee_edit.Tables("room").Rows(0).Item("status_DB") & "")
            'rub_room_value_DB
            cmd3.Parameters.AddWithValue("?", ds_bainee_edit.Tables("rub_jai").Rows(0).Item("rub_room_value_DB") & "")
            'rub_water_protect_value_DB
            cmd3.Parameters.AddWithValue("?", ds_bainee_edit.Tables("rub_jai").Rows(0).Item("rub_water_protect_value_DB") & "")
            'rub_center_value_DB
            cmd3.Parameters.AddWithValue("?", ds_bainee_edit.Tables("rub_jai").Rows(0).Item("rub_center_value_DB") & "")
            'price_water
            cmd3.Parameters.AddWithValue("?", price_water & "")
            'price_electric
            cmd3.Parameters.AddWithValue("?", price_electric & "")
            'jai_water_value_DB
            cmd3.Parameters.AddWithValue("?", ds_bainee_edit.Tables("rub_jai").Rows(0).Item("jai_water_value_DB") & "")
            'jai_electric_value_DB
            cmd3.Parameters.AddWithValue("?", ds_bainee_edit.Tables("rub_jai").Rows(0).Item("jai_electric_value_DB") & "")
            'jai_other_value_DB
            cmd3.Parameters.AddWithValue("?", ds_bainee_edit.Tables("rub_jai").Rows(0).Item("jai_other_value_DB") & "")
            'ID_DB
            cmd3.Parameters.AddWithValue("?", ds_bainee_edit.Tables("rub_jai").Rows(0).Item("ID_DB") & "")
            'unit_water_ID_DB
            cmd3.Parameters.AddWithValue("?", ds_bainee_edit.Tables("rub_jai").Rows(0).Item("unit_water_ID_DB") & "")
            'unit_electric_ID_DB
            cmd3.Parameters.AddWithValue("?", ds_bainee_edit.Tables("rub_jai").Rows(0).Item("unit_electric_ID_DB") & "")
            'create_date_compare_DB
            cmd3.Parameters.AddWithValue("?", Global_function.Convert_for_compare_date(ds_bainee_edit.Tables("rub_jai").Rows(0).Item("create_date_DB")) & "")
            cmd3.ExecuteNonQuery()
            sql4 = "DELETE * FROM unit_water WHERE (index_DB=?)"
            cmd8 = New OleDbCommand(sql4, conn1, tx)
            cmd8.Parameters.AddWithValue("?", ds_bainee_edit.Tables("unit_water").Rows(0).Item("index_DB") & "")
            cmd8.ExecuteNonQuery()
            ' Only unit_second_DB changes, set to the new water reading. Passing it through CInt
            ' stores the same whole-number value the water charge was computed from.
            sql4 = "INSERT INTO unit_water (" & unit_water_cols & ") VALUES (?,?,?,?,?,?)"
            cmd4 = New OleDbCommand(sql4, conn1, tx)
            'index_DB
            cmd4.Parameters.AddWithValue("?", ds_bainee_edit.Tables("unit_water").Rows(0).Item("index_DB") & "")
            'room_number_DB
            cmd4.Parameters.AddWithValue("?", ds_bainee_edit.Tables("unit_water").Rows(0).Item("room_number_DB") & "")
            'unit_first_DB
            cmd4.Parameters.AddWithValue("?", ds_bainee_edit.Tables("unit_water").Rows(0).Item("unit_first_DB") & "")
            'unit_second_DB
            cmd4.Parameters.AddWithValue("?", CInt(bainee_edit_nam_unit_txt.Text) & "")
            'date_DB
            cmd4.Parameters.AddWithValue("?", ds_bainee_edit.Tables("unit_water").Rows(0).Item("date_DB") & "")
            'date_compare_DB
            cmd4.Parameters.AddWithValue("?", Global_function.Convert_for_compare_date(ds_bainee_edit.Tables("unit_water").Rows(0).Item("date_DB")) & "")
            cmd4.ExecuteNonQuery()
            sql4 = "DELETE * FROM unit_electric WHERE (index_DB=?)"
            cmd9 = New OleDbCommand(sql4, conn1, tx)
            cmd9.Parameters.AddWithValue("?", ds_bainee_edit.Tables("unit_electric").Rows(0).Item("index_DB") & "")
            cmd9.ExecuteNonQuery()
            ' Electricity follows the same pattern: the stored row is replaced, with
            ' unit_second_DB set to the new electric reading.
            sql4 = "INSERT INTO unit_electric (" & unit_electric_cols & ") VALUES (?,?,?,?,?,?)"
            cmd5 = New OleDbCommand(sql4, conn1, tx)
            'index_DB
            cmd5.Parameters.AddWithValue("?", ds_bainee_edit.Tables("unit_electric").Rows(0).Item("index_DB") & "")
            'room_number_DB
            cmd5.Parameters.AddWithValue("?", ds_bainee_edit.Tables("unit_electric").Rows(0).Item("room_number_DB") & "")
            'unit_first_DB
            cmd5.Parameters.AddWithValue("?", ds_bainee_edit.Tables("unit_electric").Rows(0).Item("unit_first_DB") & "")
            'unit_second_DB
            cmd5.Parameters.AddWithValue("?", CInt(bainee_edit_fai_unit_txt.Text) & "")
            'date_DB
            cmd5.Parameters.AddWithValue("?", ds_bainee_edit.Tables("unit_electric").Rows(0).Item("date_DB") & "")
            'date_compare_DB
            cmd5.Parameters.AddWithValue("?", Global_function.Convert_for_compare_date(ds_bainee_edit.Tables("unit_electric").Rows(0).Item("date_DB")) & "")
            cmd5.ExecuteNonQuery()
            ' Commit runs only after all five tables are rewritten. Either every row reflects the
            ' edit, or, on any exception before this point, none does.
            tx.Commit()
            conn1.Close()
            Cursor.Current = Cursors.Default
            MsgBox("แก้ไขรายการสำเร็จแล้ว", MsgBoxStyle.Information, "แฟลต")
            '----------------------------------------
            bainee_paid_cash_btn.Enabled = False
            bainee_cancle_paid_btn.Enabled = False
            'ล้างข้อมูลในกรอบเพื่อกรอกรายการใหม่
            show_room_number.Text = ""
            show_create_date.Text = ""
            show1.Text = ""
            show2.Text = ""
            show3.Text = ""
            show4.Text = ""
            show5.Text = ""
            show6.Text = ""
            show7.Text = ""
            show8.Text = ""
            lock_bainee_edit()
            bainee_edit_search_baineecode_txt.Text = ""
            bainee_edit_search_rubjaicode_txt.Text = ""
            bainee_paid_ID_txt.Focus()
            bainee_paid_ID_txt.SelectAll()
        Catch
            ' After Commit or Rollback, a transaction's Connection is Nothing, so this skips the
            ' rollback when the error came after the commit, for example from the message box or
            ' the screen reset. A failing rollback is swallowed so the user still sees an error
            ' message.
            If tx IsNot Nothing AndAlso tx.Connection IsNot Nothing Then
                Try
                    tx.Rollback()
                Catch
                End Try
            End If
            ' Error number 5 shows the database message and any other error its description; the
            ' screen stays as it was.
            If Err.Number = 5 Then
                MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                conn1.Close()
            Else
                MsgBox(Err.Description, MsgBoxStyle.Critical, "ข้อผิดพลาด")
            End If
        Finally
            ' This runs on every path; closing an OleDbConnection that is already closed does not
            ' throw, so repeating it after the earlier Close calls is allowed.
            conn1.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Abandons the bill on screen without saving: it disables the payment buttons, blanks the
    ''' displayed fields and empties the ID box for a new entry. Unlike the save path, it leaves the
    ''' edit search boxes as they are and does not call lock_bainee_edit.
    ''' </summary>
    Private Sub bainee_cancle_paid_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bainee_cancle_paid_btn.Click
        bainee_paid_cash_btn.Enabled = False
        bainee_cancle_paid_btn.Enabled = False
        show_room_number.Text = ""
        show_create_date.Text = ""
        show1.Text = ""
        show2.Text = ""
        show3.Text = ""
        show4.Text = ""
        show5.Text = ""
        show6.Text = ""
        show7.Text = ""
        show8.Text = ""
        bainee_paid_ID_txt.Text = ""
        bainee_paid_ID_txt.Focus()
        bainee_paid_ID_txt.SelectAll()
    End Sub
End Class
