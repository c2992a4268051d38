' Manages the flat's room records from the form: setting one rent for every room, adding and
' deleting rooms, rewriting every room's two shared charge fields, and looking up a room number
' before check-in entry or edit. Each database step reopens the shared connection conn1 from
' strConn, runs its queries through OleDb positional "?" parameters, and closes it again. The
' shared adapter adap1 and the dataset ds_input are reassigned on every lookup. Any change that
' succeeds ends with Process_room_now_view("insetroom") so the room view shows the new data. The
' row status "a" is what new rooms get, what deletion requires, and what the two lookup modes test
' for.
Imports System.Data.OleDb

Partial Public Class flat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An empty rate box only moves focus there. Otherwise a Yes/No box (style 4) must return Yes
    ''' before anything is written.
    ''' </summary>
    Private Sub process_set_room_rate_all()
        If set_room_rate_all_value_txt.Text = "" Then
            set_room_rate_all_value_txt.Focus()
            set_room_rate_all_value_txt.SelectAll()
            Exit Sub
        End If
        If MsgBox("คุณต้องการกำหนดค่าห้องพักทุกห้องเป็น " & set_room_rate_all_value_txt.Text & "บาทต่อเดือน ใช่หรือไม่", 4, "แฟลต") = MsgBoxResult.Yes Then
            Try
                With conn1
                    If .State <> ConnectionState.Closed Then
                        .Close()
                    End If

                    .ConnectionString = strConn
                    .Open()
                End With

                ' With no WHERE clause, every row in room gets the same rate, whatever its current
                ' status.
                Dim Command2 = "UPDATE room SET room_rate_DB=?"
                Dim cmd2 As New OleDbCommand(Command2, conn1)
                ' OleDb binds "?" markers by position, not by name, so the order of AddWithValue
                ' calls must match the markers. The text is passed as a string and the provider
                ' converts it to the column's type.
                cmd2.Parameters.AddWithValue("?", set_room_rate_all_value_txt.Text)
                cmd2.ExecuteNonQuery()
                conn1.Close()
                ' Reached only if the UPDATE did not throw, so the view refresh and the success
                ' message (style 64, information) follow a completed write.
                Process_room_now_view("insetroom")
                MsgBox("เปลี่ยนแปลงราคาห้องต่อเดือน ทุกห้องแล้ว", 64, "แฟลต")
            Catch
                ' Inside this Catch the exception has already set Err.Number, so this branch runs
                ' for any failure. Focus goes to output_save_btn, and the Finally still closes the
                ' connection after Exit Sub.
                If Err.Number <> 0 Then
                    MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", 16, "ข้อผิดพลาด")
                    output_save_btn.Focus()
                    conn1.Close()
                    Exit Sub
                End If
            Finally
                conn1.Close()
            End Try
            conn1.Close()
        End If
    End Sub

    Private Sub set_room_rate_all_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles set_room_rate_all_btn.Click
        process_set_room_rate_all()
    End Sub

    ''' <summary>
    ''' Four fields are required, checked in order, and the first empty one gets focus. The
    ''' water-protect and center boxes are not checked, so their current text, possibly empty, goes
    ''' straight into the insert.
    ''' </summary>
    Private Sub process_add_room()
        If add_room_txt.Text = "" Then
            add_room_txt.Focus()
            Exit Sub
        End If

        If add_room_value_txt.Text = "" Then
            add_room_value_txt.Focus()
            Exit Sub
        End If

        If add_watervalue_txt.Text = "" Then
            add_watervalue_txt.Focus()
            Exit Sub
        End If

        If add_electricvalue_txt.Text = "" Then
            add_electricvalue_txt.Focus()
            Exit Sub
        End If

        ' *** คีย์ถูกต้อง ดำเนิน ***
        Cursor.Current = Cursors.WaitCursor

        ' Closing first and then testing State again makes sure the connection string can be
        ' reassigned, since OleDbConnection rejects a new ConnectionString while open.
        conn1.Close()
        With conn1
            If .State <> ConnectionState.Closed Then
                .Close()
            End If

            .ConnectionString = strConn
            .Open()
        End With
        Dim ds1 As New DataSet
        ds1.Clear()
        'Check in table room
        adap1 = New OleDbDataAdapter("SELECT room_number_DB, status_DB FROM room WHERE room_number_DB=?", conn1)
        ' The room number is the duplicate key. A row found here sends control to the "already
        ' exists" message instead of the insert.
        adap1.SelectCommand.Parameters.AddWithValue("?", add_room_txt.Text)
        adap1.Fill(ds1, "room_chk")
        If ds1.Tables("room_chk").Rows.Count = 0 Then
            ' *** insert to database ***
            Try
                ' room_cols is spliced in as the column list, so the twelve VALUES must follow its
                ' order. Read against the order bound in set_detail_same_save_btn_Click, a new
                ' room gets status "a", name and lastname "none", ident "0", then water, electric
                ' and room rates, water protect and center from the form, and "0" for madjam and
                ' input date.
                Dim Command = "INSERT INTO room(" & room_cols & ") VALUES("
                Command &= "?,'a','none','none','0',?,?,?,?,?,'0','0')"

                Dim cmd As New OleDbCommand(Command, conn1)
                ' Six parameters fill the six "?" markers in order: room number, water rate,
                ' electric rate, room rate, water protect, center.
                cmd.Parameters.AddWithValue("?", add_room_txt.Text)
                cmd.Parameters.AddWithValue("?", add_watervalue_txt.Text)
                cmd.Parameters.AddWithValue("?", add_electricvalue_txt.Text)
                cmd.Parameters.AddWithValue("?", add_room_value_txt.Text)
                cmd.Parameters.AddWithValue("?", add_water_protect_txt.Text)
                cmd.Parameters.AddWithValue("?", add_center_txt.Text)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' On failure the method exits early and resets the cursor itself, because the
                ' cleanup after the If block is skipped. The Finally still closes the connection.
                MsgBox("เกิดการผิดพลาดในการติดต่อกับฐานข้อมูลโปรดตรวจสอบ", 16, "แฟลต")
                conn1.Close()
                Cursor.Current = Cursors.Default
                Exit Sub
            Finally
                conn1.Close()
            End Try
            ' Only the four required boxes are cleared. The water-protect and center boxes keep
            ' their values as defaults for the next room, and set_detail_same_save_btn_Click also
            ' refreshes them.
            add_room_txt.Text = ""
            add_room_value_txt.Text = ""
            add_watervalue_txt.Text = ""
            add_electricvalue_txt.Text = ""

            Process_room_now_view("insetroom")
            MsgBox("ทำการเพิ่มห้องสำเร็จ", 64, "แฟลต")
        Else
            ' Style 48 is a warning. The duplicate path still falls through to the shared cleanup
            ' below.
            MsgBox("ห้อง " & add_room_txt.Text & " มีอยู่ในฐานข้อมูลอยู่แล้ว", 48, "แฟลต")
        End If

        ' The cleanup runs for both the insert and the duplicate path, so the wait cursor is
        ' always cleared once validation has passed.
        ds1.Clear()
        conn1.Close()

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Deletion needs an existing room whose status is "a". The room row is removed first, then the
    ''' unit_water and unit_electric rows, each in its own open, query, close cycle.
    ''' </summary>
    Private Sub process_del_room()
        If del_room_txt.Text = "" Then
            del_room_txt.Focus()
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        conn1.Close()
        With conn1
            If .State <> ConnectionState.Closed Then
                .Close()
            End If

            .ConnectionString = strConn
            .Open()
        End With
        Dim ds1 As New DataSet
        ds1.Clear()

        'Check room hava in database
        adap1 = New OleDbDataAdapter("SELECT room_number_DB, status_DB FROM room WHERE room_number_DB=?", conn1)
        adap1.SelectCommand.Parameters.AddWithValue("?", del_room_txt.Text)
        adap1.Fill(ds1, "room_chk")
        ' The connection is closed before the status test, so a missing or non-"a" room ends with
        ' only a message and a close.
        conn1.Close()
        If ds1.Tables("room_chk").Rows.Count <> 0 Then
            'Check room status
            If ds1.Tables("room_chk").Rows(0).Item("status_DB") = "a" Then
                'deleted room in table room
                With conn1
                    If .State <> ConnectionState.Closed Then
                        .Close()
                    End If

                    .ConnectionString = strConn
                    .Open()
                End With
                Try
                    ' If this delete fails, its error box is shown but execution still goes on to
                    ' the meter tables and the success message.
                    Dim commandRW = "DELETE * FROM room WHERE(room_number_DB=?)"
                    Dim cmd5 As New OleDbCommand(commandRW, conn1)
                    cmd5.Parameters.AddWithValue("?", del_room_txt.Text)
                    cmd5.ExecuteNonQuery()
                    conn1.Close()
                Catch ex As Exception
                    MsgBox("เกิดการผิดพลาดในการติดต่อกับฐานข้อมูลโปรดตรวจสอบ", 16, "แฟลต")
                    conn1.Close()
                Finally
                    conn1.Close()
                End Try
                conn1.Close()

                'Delete in table unit_water
                With conn1
                    If .State <> ConnectionState.Closed Then
                        .Close()
                    End If

                    .ConnectionString = strConn
                    .Open()
                End With
                ' Ascending index_DB puts the lowest index first, and only that row is checked
                ' below.
                adap1 = New OleDbDataAdapter("SELECT * FROM unit_water WHERE room_number_DB=? ORDER BY index_DB", conn1)
                adap1.SelectCommand.Parameters.AddWithValue("?", del_room_txt.Text)
                adap1.Fill(ds1, "unit_water_chk")
                conn1.Close()

                ' All unit_water rows for the room are deleted only when the lowest-index row has
                ' unit_first_DB and unit_last_DB both "0". For example, rows (index 1: 0/0, index
                ' 2: 0/15) delete both, while a first row of 5/12 keeps every row. "And" here does
                ' not short-circuit, so both columns are always read.
                If Not (ds1.Tables("unit_water_chk").Rows.Count = 0) Then 'if find data in database
                    If (ds1.Tables("unit_water_chk").Rows(0).Item("unit_first_DB") = "0" And _
                        ds1.Tables("unit_water_chk").Rows(0).Item("unit_last_DB") = "0") Then 'find value for lock

                        With conn1
                            If .State <> ConnectionState.Closed Then
                                .Close()
                            End If

                            .ConnectionString = strConn
                            .Open()
                        End With
                        Try
                            Dim commandRW = "DELETE * FROM unit_water WHERE(room_number_DB=?)"

                            Dim cmdRW As New OleDbCommand(commandRW, conn1)
                            cmdRW.Parameters.AddWithValue("?", del_room_txt.Text)
                            cmdRW.ExecuteNonQuery()
                            conn1.Close()
                        Catch ex As Exception
                            MsgBox("เกิดการผิดพลาดในการติดต่อกับฐานข้อมูลโปรดตรวจสอบ", 16, "แฟลต")
                            conn1.Close()
                        Finally
                            conn1.Close()
                        End Try
                    End If
                End If
                conn1.Close()

                'Delete in table unit_electric
                With conn1
                    If .State <> ConnectionState.Closed Then
                        .Close()
                    End If

                    .ConnectionString = strConn
                    .Open()
                End With
                ' Same rule as for water: the lowest-index unit_electric row decides whether all
                ' of the room's electric rows are removed.
                adap1 = New OleDbDataAdapter("SELECT * FROM unit_electric WHERE room_number_DB=? ORDER BY index_DB", conn1)
                adap1.SelectCommand.Parameters.AddWithValue("?", del_room_txt.Text)
                adap1.Fill(ds1, "unit_electric_chk")
                conn1.Close()

                If Not (ds1.Tables("unit_electric_chk").Rows.Count = 0) Then 'if find data in database
                    If (ds1.Tables("unit_electric_chk").Rows(0).Item("unit_first_DB") = "0" And _
                        ds1.Tables("unit_electric_chk").Rows(0).Item("unit_last_DB") = "0") Then 'find value for lock

                        With conn1
                            If .State <> ConnectionState.Closed Then
                                .Close()
                            End If

                            .ConnectionString = strConn
                            .Open()
                        End With
                        Try
                            Dim commandRW = "DELETE * FROM unit_electric WHERE(room_number_DB=?)"

                            Dim cmdRW As New OleDbCommand(commandRW, conn1)
                            cmdRW.Parameters.AddWithValue("?", del_room_txt.Text)
                            cmdRW.ExecuteNonQuery()
                            conn1.Close()
                        Catch ex As Exception
                            MsgBox("เกิดการผิดพลาดในการติดต่อกับฐานข้อมูลโปรดตรวจสอบ", 16, "แฟลต")
                            conn1.Close()
                        Finally
                            conn1.Close()
                        End Try
                        conn1.Close()
                    End If
                End If
                conn1.Close()

                ' The refresh and success message run whenever the status was "a", even if one of
                ' the deletes above reported an error.
                Process_room_now_view("insetroom")
                MsgBox("ทำการลบห้องสำเร็จ", 64, "แฟลต")
            Else
                MsgBox("ห้อง " & del_room_txt.Text & " ไม่ว่าง ไม่สามารถลบข้อมูลห้องจากฐานข้อมูลได้ในขณะที่มีผู้อยู่อาศัย", 48, "แฟลต")
            End If
        Else
            MsgBox("ห้อง " & del_room_txt.Text & " ไม่มีอยู่ในฐานข้อมูล", 48, "แฟลต")
        End If
        ds1.Clear()
        conn1.Close()

        ' *** end ***
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub add_room_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles add_room_btn.Click
        process_add_room()
    End Sub

    Private Sub del_room_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles del_room_btn.Click
        process_del_room()
    End Sub

    ''' <summary>
    ''' Every room row is deleted and reinserted with the same values, except that water protect and
    ''' center take the two form values. Both boxes must be non-empty first.
    ''' </summary>
    Private Sub set_detail_same_save_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles set_detail_same_save_btn.Click
        Dim i
        Dim trans As OleDbTransaction = Nothing
        If set_detail_same_waterprotect_txt.Text = "" Then
            set_detail_same_waterprotect_txt.Focus()
            set_detail_same_waterprotect_txt.SelectAll()
            Exit Sub
        End If
        If set_detail_same_center_txt.Text = "" Then
            set_detail_same_center_txt.Focus()
            set_detail_same_center_txt.SelectAll()
            Exit Sub
        End If
        Try
            With conn1
                If .State <> ConnectionState.Closed Then
                    .Close()
                End If

                .ConnectionString = strConn
                .Open()
            End With
            Dim ds_check As New DataSet
            ds_check.Clear()

            ' All rooms are read before BeginTransaction, so the loop works from a snapshot and
            ' does not see its own deletes and inserts.
            adap1 = New OleDbDataAdapter("SELECT * FROM room", conn1)
            adap1.Fill(ds_check, "room")
            ' Once conn1 has a pending transaction, OleDb requires each command to carry it. That
            ' is why both commands in the loop are built with trans.
            trans = conn1.BeginTransaction()

            'Deleted and Insert  of room
            For i = 0 To ds_check.Tables("room").Rows.Count - 1
                Dim commandRW = "DELETE * FROM room WHERE (room_number_DB=?)"
                Dim cmdRW As New OleDbCommand(commandRW, conn1, trans)
                ' Appending "" turns each stored value into a string before binding, so every
                ' column is rewritten as text taken from the snapshot.
                cmdRW.Parameters.AddWithValue("?", ds_check.Tables("room").Rows(i).Item("room_number_DB") & "")
                cmdRW.ExecuteNonQuery()

                commandRW = "INSERT INTO room (" & room_cols & ") VALUES ("
                commandRW &= "?,?,?,?,?,?,?,?,?,?,?,?)"
                Dim cmd2 As New OleDbCommand(commandRW, conn1, trans)
                ' This binding order is the column order of room_cols: number, status, name,
                ' lastname, ident, water rate, electric rate, room rate, water protect, center,
                ' madjam, input date.
                cmd2.Parameters.AddWithValue("?", ds_check.Tables("room").Rows(i).Item("room_number_DB") & "")
                cmd2.Parameters.AddWithValue("?", ds_check.Tables("room").Rows(i).Item("status_DB") & "")
                cmd2.Parameters.AddWithValue("?", ds_check.Tables("room").Rows(i).Item("name_DB") & "")
                cmd2.Parameters.AddWithValue("?", ds_check.Tables("room").Rows(i).Item("lastname_DB") & "")
                cmd2.Parameters.AddWithValue("?", ds_check.Tables("room").Rows(i).Item("ident_DB") & "")
                cmd2.Parameters.AddWithValue("?", ds_check.Tables("room").Rows(i).Item("water_rate_DB") & "")
                cmd2.Parameters.AddWithValue("?", ds_check.Tables("room").Rows(i).Item("electric_rate_DB") & "")
                cmd2.Parameters.AddWithValue("?", ds_check.Tables("room").Rows(i).Item("room_rate_DB") & "")
                cmd2.Parameters.AddWithValue("?", set_detail_same_waterprotect_txt.Text)
                cmd2.Parameters.AddWithValue("?", set_detail_same_center_txt.Text)
                cmd2.Parameters.AddWithValue("?", ds_check.Tables("room").Rows(i).Item("madjam_DB") & "")
                cmd2.Parameters.AddWithValue("?", ds_check.Tables("room").Rows(i).Item("input_date_DB") & "")
                cmd2.ExecuteNonQuery()
            Next i
            ' The commit comes only after every room has been rewritten, so a failure partway
            ' leaves no room deleted without its reinsert.
            trans.Commit()

        Catch
            ' trans is still Nothing if the failure happened before BeginTransaction, so the
            ' rollback is skipped then.
            If trans IsNot Nothing Then trans.Rollback()
            If Err.Number <> 0 Then
                MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", 16, "ข้อผิดพลาด")
                output_save_btn.Focus()
                conn1.Close()
                Exit Sub
            End If
        Finally

        End Try
        ' Reached only on success. The Catch exits before this point whenever an exception is
        ' caught.
        conn1.Close()
        Process_room_now_view("insetroom")
        ' Copying the new values into the add-room boxes makes later rooms start with the same
        ' water protect and center as all existing ones.
        add_water_protect_txt.Text = set_detail_same_waterprotect_txt.Text
        add_center_txt.Text = set_detail_same_center_txt.Text
        MsgBox("แก้ไขรายการเรียบร้อยแล้ว", 64, "แฟลต")
    End Sub

    Private Sub input_number_txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles input_number_txt.KeyDown
        ' A search runs only on Enter with a non-empty box, and "And" evaluates both conditions.
        If e.KeyCode = Keys.Enter And input_number_txt.Text <> "" Then
            Process_input_number_search()
        End If
    End Sub

    Private Sub output_number_txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles output_number_txt.KeyDown
        If e.KeyCode = Keys.Enter And output_number_txt.Text <> "" Then
            Process_output_number_search()
        End If
    End Sub

    ''' <summary>
    ''' IsEdit selects the mode. Edit mode needs a room whose status is not "a" and loads its stored
    ''' occupant; the other mode needs status "a" and loads its meter history for a new entry. Both
    ''' store the room number in tab1_1 and enable the detail group only on success.
    ''' </summary>
    Private Sub Process_input_number_search()
        If IsEdit = True Then
            'search room number 
            ds_input.Clear()
            With conn1
                If .State <> ConnectionState.Closed Then
                    .Close()
                End If

                .ConnectionString = strConn
                .Open()
            End With
            'search room number 
            ds_input.Clear()
            ' Check-in records for the room are loaded newest first, into the same dataset as the
            ' room row below.
            adap1 = New OleDbDataAdapter("SELECT * FROM room_inout WHERE (room_number_DB=? AND type_DB='in') ORDER BY index_DB DESC", conn1)
            adap1.SelectCommand.Parameters.AddWithValue("?", input_number_txt.Text)
            adap1.Fill(ds_input, "room_inout")
            adap1 = New OleDbDataAdapter("SELECT * FROM room WHERE (room_number_DB=?)", conn1)
            adap1.SelectCommand.Parameters.AddWithValue("?", input_number_txt.Text)
            adap1.Fill(ds_input, "room")
            conn1.Close()
            ' No room row means an unknown number. The detail group and save button are disabled
            ' so no stale data can be saved.
            If Not (ds_input.Tables("room").Rows.Count = 0) Then

                If Not (ds_input.Tables("room").Rows(0).Item("status_DB") = "a") Then

                    input_detail_group.Enabled = True
                    input_save_btn.Enabled = True
                    input_name_txt.Enabled = True
                    input_lastname_txt.Enabled = True
                    input_ident_txt.Enabled = True
                    input_name_txt.Visible = True
                    input_lastname_txt.Visible = True
                    input_ident_txt.Visible = True

                    tab1_1 = ds_input.Tables("room").Rows(0).Item("room_number_DB") 'for update 
                    input_name_txt.Text = ds_input.Tables("room").Rows(0).Item("name_DB")
                    input_lastname_txt.Text = ds_input.Tables("room").Rows(0).Item("lastname_DB")
                    input_ident_txt.Text = ds_input.Tables("room").Rows(0).Item("ident_DB")
                    input_madjam_txt.Text = ds_input.Tables("room").Rows(0).Item("madjam_DB")
                    ' Status letters map to input_type items in order: "b" selects item 0, "c"
                    ' item 1, "d" item 2, "e" item 3. Any other letter leaves the current
                    ' selection unchanged.
                    If ds_input.Tables("room").Rows(0).Item("status_DB") = "b" Then
                        input_type.SelectedItem = input_type.Items(0)
                    ElseIf ds_input.Tables("room").Rows(0).Item("status_DB") = "c" Then
                        input_type.SelectedItem = input_type.Items(1)
                    ElseIf ds_input.Tables("room").Rows(0).Item("status_DB") = "d" Then
                        input_type.SelectedItem = input_type.Items(2)
                    ElseIf ds_input.Tables("room").Rows(0).Item("status_DB") = "e" Then
                        input_type.SelectedItem = input_type.Items(3)
                    End If
                    input_name_txt.Focus()
                Else
                    MsgBox("ห้องนี้ว่าง ไม่สามารถแก้ไขข้อมูลได้", 16, "แฟลต")
                    input_detail_group.Enabled = False
                    input_save_btn.Enabled = False
                    input_number_txt.Focus()
                    input_number_txt.SelectAll()
                End If
            Else
                MsgBox("หมายเลขห้องไม่ถูกต้อง", 16, "แฟลต")
                input_detail_group.Enabled = False
                input_save_btn.Enabled = False
                input_number_txt.Focus()
                input_number_txt.SelectAll()
            End If
        Else
            ds_input.Clear()
            ' ds_input is replaced by the dataset search_room returns, and the meter tables below
            ' are added to that returned dataset.
            ds_input = search_room(Ds_flat_01_1, input_number_txt.Text)
            If Not (ds_input.Tables("room").Rows.Count = 0) Then
                If ds_input.Tables("room").Rows(0).Item("status_DB") = "a" Then
                    With conn1
                        If .State <> ConnectionState.Closed Then
                            .Close()
                        End If

                        .ConnectionString = strConn
                        .Open()
                    End With
                    'Find Unit Electric
                    adap1 = New OleDbDataAdapter("SELECT * FROM unit_electric WHERE ( room_number_DB=?) ORDER BY index_DB DESC", conn1)
                    adap1.SelectCommand.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0).Item("room_number_DB") & "")
                    adap1.Fill(ds_input, "unit_electric")
                    'Find Unit Water
                    adap1 = New OleDbDataAdapter("SELECT * FROM unit_water WHERE ( room_number_DB=?) ORDER BY index_DB DESC", conn1)
                    adap1.SelectCommand.Parameters.AddWithValue("?", ds_input.Tables("room").Rows(0).Item("room_number_DB") & "")
                    adap1.Fill(ds_input, "unit_water")
                    conn1.Close()

                    input_detail_group.Enabled = True
                    input_save_btn.Enabled = True
                    input_name_txt.Enabled = True
                    input_lastname_txt.Enabled = True
                    input_ident_txt.Enabled = True
                    input_name_txt.Visible = True
                    input_lastname_txt.Visible = True
                    input_ident_txt.Visible = True

                    tab1_1 = ds_input.Tables("room").Rows(0).Item("room_number_DB") 'for update 
                    ' The occupant fields are cleared so a new entry starts empty, with focus on
                    ' the name box.
                    input_name_txt.Text = ""
                    input_lastname_txt.Text = ""
                    input_ident_txt.Text = ""
                    input_madjam_txt.Text = ""
                    input_name_txt.Focus()
                Else
                    ' A status other than "a" means the room cannot take a new entry, so the
                    ' detail group and save button are disabled.
                    MsgBox("ห้องไม่ว่าง", 16, "แฟลต")
                    input_detail_group.Enabled = False
                    input_save_btn.Enabled = False
                    input_number_txt.Focus()
                    input_number_txt.SelectAll()
                End If
            Else
                MsgBox("หมายเลขห้องไม่ถูกต้อง", 16, "แฟลต")
                input_detail_group.Enabled = False
                input_save_btn.Enabled = False
                input_number_txt.Focus()
                input_number_txt.SelectAll()
            End If
        End If
    End Sub

End Class
