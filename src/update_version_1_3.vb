' Runs a one-time upgrade of Access databases from a form. After a countdown driven by Timer1,
' Process backs up two .mdb files and applies a fixed sequence of schema and data changes through
' one reused OleDbConnection. It then deletes the '1_3' row from condition_update in a second
' database. Each database step opens the connection, runs its SQL inside its own Try, closes it,
' and prepends a numbered result line to update_msg_txt, so later steps still run after an earlier
' one fails. The IsStartProcess and IsStopProcess flags let Timer1 call Process only once per form
' instance, and the TitleBar mouse handlers let the user drag the form.
Imports System.IO
Imports System.Data.OleDb
Public Class update_version_1_3
    Inherits System.Windows.Forms.Form
    Dim chk = True
    ''' <summary>
    ''' IsStartProcess is raised by Timer1_Tick when the countdown ends. IsStopProcess is raised by
    ''' Process as its first state change, so after that every tick falls through both branches and
    ''' does nothing.
    ''' </summary>
    Dim IsStartProcess = False
    Dim IsStopProcess = False
    ''' <summary>
    ''' delay_count counts countdown ticks. The upgrade is armed once the count exceeds delay_fix,
    ''' which is the eleventh tick when delay_fix is 10.
    ''' </summary>
    Dim delay_count = 0
    Dim delay_fix = 10  'second
    Dim time_start = Now.Millisecond
    Dim IsAllowDrag = False
    ''' <summary>
    ''' Offset of the cursor from the form's top-left corner, taken at MouseDown on TitleBar and
    ''' held during the drag so the form follows the cursor without jumping.
    ''' </summary>
    Dim Where_on_plate_x = 0
    Dim Where_on_plate_y = 0

    Private Sub update_version_1_3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub close_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles close_btn.Click
        Me.Close()
    End Sub

    Private Sub update_version_1_3_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles Me.Invalidated
    End Sub

    Private Sub update_version_1_3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Validated
    End Sub

    Private Sub update_version_1_3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating
    End Sub

    Private Sub update_version_1_3_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Shown
        ' Puts the cursor at the form's horizontal center and 20 pixels above its vertical center.
        ' For a form at (100, 50) sized 400x300, the cursor goes to (300, 180). Because this
        ' handler also handles Activated, it runs again each time the form is reactivated.
        Cursor.Position = New Point(Me.DesktopBounds.X + Me.Width / 2, Me.DesktopBounds.Y - 20 + Me.Height / 2)
        ' Enabling the timer starts the countdown. Re-enabling it after Process has run has no
        ' effect on the upgrade, because IsStopProcess blocks both branches of Timer1_Tick.
        Timer1.Enabled = True
    End Sub

    Private Sub Label1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.MouseHover
    End Sub

    ''' <summary>
    ''' Runs on the UI thread inside a timer tick, so the message loop is blocked and the window
    ''' cannot repaint by itself; each Me.Update() forces the labels and progress bar to redraw
    ''' before the next blocking call. When every step completes, the bar goes 2, 5, 33, 45, then
    ''' rises by 8 for each of five tables to 85, and is set to 100 at the end.
    ''' </summary>
    Private Sub Process()
        Dim myConnection As OleDbConnection
        Dim Command
        Dim iCmd As OleDbCommand
        Dim loopnow = 0

        Dim check_OK

        Cursor.Current = Cursors.WaitCursor
        ' Set before any work, so later timer ticks never call Process again.
        IsStopProcess = True

        event_txt.Text = "กำลังสำรองฐานข้อมูล"
        Me.Update()
        ' Both backups run outside any Try. If a copy throws, Process ends here before any schema
        ' change and the exception leaves the timer handler. With overWrite False, each call picks
        ' a fresh numbered name, so earlier backups are kept.
        backupDB("\database_1_2.mdb", "\database_1_2_BACKUP.mdb", False)
        backupDB("\update1_0.mdb", "\update1_0_BACKUP.mdb", False)

        pgb.Value += 2
        Me.Update()

        event_txt.Text = "กำลังปรับปรุงฐานข้อมูลกรุณารอสักครู่"
        Me.Update()

        ' One connection object is reused by every step. Each step closes it if open, resets
        ' ConnectionString and opens it again, and its Finally closes it, so no step inherits an
        ' open connection from the one before.
        myConnection = New OleDbConnection
        check_OK = True

        pgb.Value += 3
        Me.Update()

        'Check field1
        Try
            Dim Sql_str, iCmdxx

            With myConnection
                If .State <> ConnectionState.Closed Then
                    .Close()
                End If
                .ConnectionString = strConn
                .Open()
            End With

            Status_msg_txt.Text = "กำลังตรวจสอบและเพิ่มคอลัมน์เงินมัดจำ"
            Me.Update()

            Sql_str = "ALTER TABLE room_inout ADD COLUMN madjam_DB TEXT(50);"
            iCmdxx = New OleDbCommand(Sql_str, myConnection)
            iCmdxx.ExecuteNonQuery()

            myConnection.Close()
        Catch
            ' Only an error whose Err.Number is 5 clears check_OK, which selects the message
            ' reporting the column as already present. With any other error number check_OK stays
            ' True, and the success message is shown.
            If Err.Number = 5 Then
                check_OK = False
            End If
        Finally
            myConnection.Close()
        End Try
        ' loopnow numbers the result lines. Each message is put in front of the existing text
        ' after a NewLine, so update_msg_txt lists the newest step first.
        loopnow += 1
        If check_OK = True Then
            update_msg_txt.Text = Environment.NewLine & loopnow & ") เพิ่มคอลัมน์เงินมัดจำ สำเร็จ!" & update_msg_txt.Text
        Else
            update_msg_txt.Text = Environment.NewLine & loopnow & ") การย้ายเข้าย้ายออก มีคอลัมน์เงินมัดจำอยู่แล้วไม่ต้องเพิ่ม ข้าม!" & update_msg_txt.Text
        End If
        Me.Update()


        'Check field2
        check_OK = True

        Try
            Dim Sql_str, iCmdxx

            Status_msg_txt.Text = "กำลังตรวจสอบและแก้ไขคอลัมน์เงินมัดจำตามความเหมาะสม"
            Me.Update()

            With myConnection
                If .State <> ConnectionState.Closed Then
                    .Close()
                End If
                .ConnectionString = strConn
                .Open()
            End With

            Dim _adapter
            Dim dsSource As New DataSet

            ' The table is loaded only to count its rows. The UPDATE that replaces NULL madjam_DB
            ' with 0 runs only when room_inout has at least one row.
            _adapter = New OleDbDataAdapter("SELECT * FROM room_inout", myConnection)
            _adapter.Fill(dsSource, "room_inout")
            If dsSource.Tables("room_inout").Rows.Count <> 0 Then
                Sql_str = "UPDATE room_inout SET madjam_DB=0 WHERE(madjam_DB IS NULL)"
                iCmdxx = New OleDbCommand(Sql_str, myConnection)
                iCmdxx.ExecuteNonQuery()
            End If
        Catch
            If Err.Number = 5 Then
                check_OK = False
            End If
        Finally
            myConnection.Close()
        End Try
        loopnow += 1
        If check_OK = True Then
            update_msg_txt.Text = Environment.NewLine & loopnow & ") ปรับปรุงเกี่ยวกับการจัดการคอลัมน์เงินมัดจำไม่ให้เป็นค่าว่างเปล่า  สำเร็จ!" & update_msg_txt.Text
        Else
            update_msg_txt.Text = Environment.NewLine & loopnow & ") มีปัญหาบางอย่างในกระบวนการจัดการคอลัมน์มัดจำ โปรดติดต่อผู้ดูแล!" & update_msg_txt.Text
        End If
        Me.Update()

        'Check field3
        'ทำการตรวจสอบและแทรกคอลัมน์บางอย่างสำหรับ Bug preveration

        check_OK = True

        Try
            Dim Sql_str, iCmdxx

            With myConnection
                If .State <> ConnectionState.Closed Then
                    .Close()
                End If
                .ConnectionString = strConn
                .Open()
            End With

            Status_msg_txt.Text = "กำลังตรวจสอบและแทรกคอลัมน์เพื่อการเปรียบเทียบวันที่"
            Me.Update()
            ' The five ALTER statements share one Try, so the first one that throws skips the
            ' rest. If unit_water already has date_compare_DB, none of the other four tables gets
            ' the column in this step.
            Sql_str = "ALTER TABLE unit_water ADD COLUMN date_compare_DB TEXT(20);"
            iCmdxx = New OleDbCommand(Sql_str, myConnection)
            iCmdxx.ExecuteNonQuery()

            Sql_str = "ALTER TABLE unit_electric ADD COLUMN date_compare_DB TEXT(20);"
            iCmdxx = New OleDbCommand(Sql_str, myConnection)
            iCmdxx.ExecuteNonQuery()

            Sql_str = "ALTER TABLE rub_jai ADD COLUMN date_compare_DB TEXT(20);"
            iCmdxx = New OleDbCommand(Sql_str, myConnection)
            iCmdxx.ExecuteNonQuery()

            Sql_str = "ALTER TABLE bai_nee ADD COLUMN date_compare_DB TEXT(20);"
            iCmdxx = New OleDbCommand(Sql_str, myConnection)
            iCmdxx.ExecuteNonQuery()

            Sql_str = "ALTER TABLE room_inout ADD COLUMN date_compare_DB TEXT(20);"
            iCmdxx = New OleDbCommand(Sql_str, myConnection)
            iCmdxx.ExecuteNonQuery()

            myConnection.Close()
        Catch
            If Err.Number = 5 Then
                check_OK = False
                myConnection.Close()
            End If
        Finally
            myConnection.Close()
        End Try


        loopnow += 1
        If check_OK = True Then
            update_msg_txt.Text = Environment.NewLine & loopnow & ") เพิ่มคอลัมน์เกี่ยวกับการเปรียบเทียบวันที่ สำเร็จ!" & update_msg_txt.Text
        Else
            update_msg_txt.Text = Environment.NewLine & loopnow & ") การเปรียบเทียบวันที่สมบูรณ์ดีอยู่แล้วไม่ต้องเพิ่ม ข้าม!" & update_msg_txt.Text
        End If
        ' The largest single jump: the bar reaches 33 here when the earlier increments have all
        ' run.
        pgb.Value += 28
        Me.Update()

        'Update field4 (convert field to date format)
        'แปลงข้อมูลใน field เกี่ยวกับวันที่  เพือให้ใช้กับการค้นหา SQL โดยง่าย
        check_OK = True

        Try

            Status_msg_txt.Text = "กำลังแปลงข้อมูลเพื่อนำมาใช้ในการเปรียบเทียบวันที่"
            Me.Update()

            Dim _adapter
            Dim dsSource As New DataSet
            Dim loop_i


            With myConnection
                If .State <> ConnectionState.Closed Then
                    .Close()
                End If
                .ConnectionString = strConn
                .Open()
            End With

            ' All five tables are read into one DataSet first. The connection is then closed and
            ' reopened before the per-row UPDATEs, which take their keys and dates from these
            ' in-memory copies.
            _adapter = New OleDbDataAdapter("SELECT * FROM unit_electric", myConnection)
            _adapter.Fill(dsSource, "unit_electric")

            _adapter = New OleDbDataAdapter("SELECT * FROM unit_water", myConnection)
            _adapter.Fill(dsSource, "unit_water")

            _adapter = New OleDbDataAdapter("SELECT * FROM rub_jai", myConnection)
            _adapter.Fill(dsSource, "rub_jai")

            _adapter = New OleDbDataAdapter("SELECT * FROM bai_nee", myConnection)
            _adapter.Fill(dsSource, "bai_nee")

            _adapter = New OleDbDataAdapter("SELECT * FROM room_inout", myConnection)
            _adapter.Fill(dsSource, "room_inout")
            myConnection.Close()

            pgb.Value += 12
            With myConnection
                If .State <> ConnectionState.Closed Then
                    .Close()
                End If
                .ConnectionString = strConn
                .Open()
            End With
            If dsSource.Tables.Count <> 0 Then
                If dsSource.Tables("unit_electric").Rows.Count <> 0 Then
                    For loop_i = 0 To dsSource.Tables("unit_electric").Rows.Count - 1
                        Dim iCmdxx
                        Dim iCmd_row As OleDbCommand
                        ' The value returned by Convert_for_compare_date goes into the SQL text
                        ' as-is, while index_DB is bound as the single ? parameter. OleDb binds
                        ' parameters by position, so the name passed to AddWithValue does not
                        ' select the placeholder.
                        iCmdxx = "UPDATE unit_electric SET date_compare_DB=" & Convert_for_compare_date(dsSource.Tables("unit_electric").Rows(loop_i)("date_DB")) & " WHERE (index_DB=?)"
                        iCmd_row = New OleDbCommand(iCmdxx, myConnection)
                        iCmd_row.Parameters.AddWithValue("@index_DB", dsSource.Tables("unit_electric").Rows(loop_i)("index_DB"))
                        iCmd_row.ExecuteNonQuery()
                    Next
                End If
                pgb.Value += 8
                If dsSource.Tables("unit_water").Rows.Count <> 0 Then
                    For loop_i = 0 To dsSource.Tables("unit_water").Rows.Count - 1
                        Dim iCmdxx
                        Dim iCmd_row As OleDbCommand
                        iCmdxx = "UPDATE unit_water SET date_compare_DB=" & Convert_for_compare_date(dsSource.Tables("unit_water").Rows(loop_i)("date_DB")) & " WHERE(index_DB=?)"
                        iCmd_row = New OleDbCommand(iCmdxx, myConnection)
                        iCmd_row.Parameters.AddWithValue("@index_DB", dsSource.Tables("unit_water").Rows(loop_i)("index_DB"))
                        iCmd_row.ExecuteNonQuery()
                    Next
                End If
                pgb.Value += 8
                If dsSource.Tables("rub_jai").Rows.Count <> 0 Then
                    For loop_i = 0 To dsSource.Tables("rub_jai").Rows.Count - 1
                        Dim iCmdxx
                        Dim iCmd_row As OleDbCommand
                        ' rub_jai and bai_nee take their date from create_date_DB, while the other
                        ' three tables use date_DB.
                        iCmdxx = "UPDATE rub_jai SET date_compare_DB=" & Convert_for_compare_date(dsSource.Tables("rub_jai").Rows(loop_i)("create_date_DB")) & " WHERE(index_DB=?)"
                        iCmd_row = New OleDbCommand(iCmdxx, myConnection)
                        iCmd_row.Parameters.AddWithValue("@index_DB", dsSource.Tables("rub_jai").Rows(loop_i)("index_DB"))
                        iCmd_row.ExecuteNonQuery()
                    Next
                End If
                pgb.Value += 8
                If dsSource.Tables("bai_nee").Rows.Count <> 0 Then
                    For loop_i = 0 To dsSource.Tables("bai_nee").Rows.Count - 1
                        Dim iCmdxx
                        Dim iCmd_row As OleDbCommand
                        iCmdxx = "UPDATE bai_nee SET date_compare_DB=" & Convert_for_compare_date(dsSource.Tables("bai_nee").Rows(loop_i)("create_date_DB")) & " WHERE(index_DB=?)"
                        iCmd_row = New OleDbCommand(iCmdxx, myConnection)
                        iCmd_row.Parameters.AddWithValue("@index_DB", dsSource.Tables("bai_nee").Rows(loop_i)("index_DB"))
                        iCmd_row.ExecuteNonQuery()
                    Next
                End If
                pgb.Value += 8
                If dsSource.Tables("room_inout").Rows.Count <> 0 Then
                    For loop_i = 0 To dsSource.Tables("room_inout").Rows.Count - 1
                        Dim iCmdxx
                        Dim iCmd_row As OleDbCommand
                        iCmdxx = "UPDATE room_inout SET date_compare_DB=" & Convert_for_compare_date(dsSource.Tables("room_inout").Rows(loop_i)("date_DB")) & " WHERE(index_DB=?)"
                        iCmd_row = New OleDbCommand(iCmdxx, myConnection)
                        iCmd_row.Parameters.AddWithValue("@index_DB", dsSource.Tables("room_inout").Rows(loop_i)("index_DB"))
                        iCmd_row.ExecuteNonQuery()
                    Next
                End If
                pgb.Value += 8
            End If
            myConnection.Close()
        Catch
            ' Unlike the other steps, this Catch clears check_OK for any error. Rows updated
            ' before the error keep their new values, since no transaction wraps the loops. The
            ' progress increments for the remaining tables are skipped.
            check_OK = False
            myConnection.Close()
        Finally
            myConnection.Close()
        End Try


        loopnow += 1
        If check_OK = True Then
            update_msg_txt.Text = Environment.NewLine & loopnow & ") ปรับปรุงเกี่ยวกับการเปรียบเทียบวันที่ สำเร็จ!" & update_msg_txt.Text
        Else
            update_msg_txt.Text = Environment.NewLine & loopnow & ") มีการผิดพลาดบางอย่างในการปรับปรุงเกี่ยวกับการเปรียบเทียบวันที่ โปรดติดต่อผู้ดูแล!" & update_msg_txt.Text
        End If
        Me.Update()


        'Check field5
        'ทำการตรวจสอบและแทรกคอลัมน์บางอย่างสำหรับ Bug preveration
        Status_msg_txt.Text = "กำลังตรวจสอบและแทรกคอลัมน์เงื่อนไขการลบสินค้าในโกดังสินค้า"
        Me.Update()
        check_OK = True

        Try
            Dim Sql_str, iCmdxx

            With myConnection
                If .State <> ConnectionState.Closed Then
                    .Close()
                End If
                .ConnectionString = strConn
                .Open()
            End With

            ' Adds the column that the orphan check below uses to tell existing stock rows from
            ' missing ones.
            Sql_str = "ALTER TABLE stock ADD COLUMN isdeleted_DB TEXT(1);"
            iCmdxx = New OleDbCommand(Sql_str, myConnection)
            iCmdxx.ExecuteNonQuery()
            myConnection.Close()
        Catch
            If Err.Number = 5 Then
                check_OK = False
                myConnection.Close()
            End If
        Finally
            myConnection.Close()
        End Try
        loopnow += 1
        If check_OK = True Then
            update_msg_txt.Text = Environment.NewLine & loopnow & ") แทรกคอลัมน์เงื่อนไขการลบสินค้าในโกดังสินค้า สำเร็จ!" & update_msg_txt.Text
        Else
            update_msg_txt.Text = Environment.NewLine & loopnow & ") คอลัมน์เงื่อนไขการลบสินค้าในโกดังสินค้าสมบูรณ์ดีอยู่แล้วไม่ต้องแทรก ข้าม!" & update_msg_txt.Text
        End If
        'update2
        Status_msg_txt.Text = "กำลังปรับปรุงคอลัมน์เงื่อนไขการลบสินค้าในโกดังสินค้า"
        Me.Update()
        check_OK = True

        Try
            Dim Sql_str, iCmdxx

            With myConnection
                If .State <> ConnectionState.Closed Then
                    .Close()
                End If
                .ConnectionString = strConn
                .Open()
            End With

            ' Runs whether or not the column was just added, so every existing stock row ends with
            ' isdeleted_DB = 'n'. This must come before the LEFT JOIN below, which depends on a
            ' NULL isdeleted_DB meaning that no stock row matched.
            Sql_str = "UPDATE stock SET isdeleted_DB='n'"
            iCmdxx = New OleDbCommand(Sql_str, myConnection)
            iCmdxx.ExecuteNonQuery()
            myConnection.Close()
        Catch
            If Err.Number = 5 Then
                check_OK = False
                myConnection.Close()
            End If
        Finally
            myConnection.Close()
        End Try
        loopnow += 1
        If check_OK = True Then
            update_msg_txt.Text = Environment.NewLine & loopnow & ") ปรับปรุงข้อมูลคอลัมน์เงื่อนไขการลบสินค้าในโกดังสินค้า สำเร็จ!" & update_msg_txt.Text
        Else
            update_msg_txt.Text = Environment.NewLine & loopnow & ") คอลัมน์เงื่อนไขการลบสินค้าในโกดังสินค้าสมบูรณ์ดีอยู่แล้วไม่ต้องปรับปรุง ข้าม!" & update_msg_txt.Text
        End If

        Status_msg_txt.Text = "กำลังตรวจสอบและแก้ไขข้อผิดผลาดของฐานข้อมูลที่เกิดจาก Bug ในเวอร์ชั่น 1.2.2"
        Me.Update()
        check_OK = True
        ' loopnow is increased before the Try here. When the query finds nothing, the skip line
        ' written inside the Try and the result line after it carry the same number.
        loopnow += 1
        Try

            Dim _adapter
            Dim Sql_str, iCmdxx
            Dim loopnow2

            With myConnection
                If .State <> ConnectionState.Closed Then
                    .Close()
                End If
                .ConnectionString = strConn
                .Open()
            End With

            Dim dsSource As New DataSet
            ' Because every stock row now holds 'n', stock.isdeleted_DB is NULL only where the
            ' LEFT JOIN found no stock row. The result therefore lists kodang_amount rows whose
            ' code_DB has no stock entry.
            _adapter = New OleDbDataAdapter("SELECT stock.isdeleted_DB, * FROM kodang_amount LEFT JOIN stock ON kodang_amount.code_DB = stock.code_DB WHERE (((stock.isdeleted_DB) Is Null))", myConnection)
            _adapter.Fill(dsSource, "kodang_amount")

            If dsSource.Tables("kodang_amount").Rows.Count <> 0 Then
                For loopnow2 = 0 To dsSource.Tables("kodang_amount").Rows.Count - 1
                    ' Each orphaned code gets a placeholder stock row with value 0 and
                    ' isdeleted_DB 'n'. A code that appears in several kodang_amount rows gets one
                    ' inserted row per occurrence.
                    Sql_str = "INSERT INTO stock(code_DB, name_DB, value_DB, detail_DB, isdeleted_DB) VALUES(?, 'สินค้านี้ถูกลบในขณะที่สินค้าค้างเหลือในโกดัง', 0, 'ซึ่งเกิดจาก Bug V1.2.2 ไม่สามารถกู้คืนข้อมูลนี้ได้', 'n')"
                    iCmdxx = New OleDbCommand(Sql_str, myConnection)
                    ' The row is read by its table-qualified name because both joined tables
                    ' contribute a code_DB column.
                    iCmdxx.Parameters.AddWithValue("@code_DB", dsSource.Tables("kodang_amount").Rows(loopnow2)("kodang_amount.code_DB"))
                    iCmdxx.ExecuteNonQuery()
                Next
            Else
                update_msg_txt.Text = Environment.NewLine & loopnow & ") ไม่มีข้อผิดผลาดของฐานข้อมูลที่เกิดจาก Bug ในเวอร์ชั่น 1.2.2 ข้าม!" & update_msg_txt.Text
            End If
            myConnection.Close()
        Catch
            If Err.Number = 5 Then
                check_OK = False

                ' The error text is shown in a message box only when Err.Number is 5.
                MsgBox(Err.Description)
                myConnection.Close()
            End If
        Finally
            myConnection.Close()
        End Try
        If check_OK = True Then
            update_msg_txt.Text = Environment.NewLine & loopnow & ") ตรวจสอบและแก้ไขข้อผิดผลาดของฐานข้อมูลที่เกิดจาก Bug ในเวอร์ชั่น 1.2.2 สำเร็จ!" & update_msg_txt.Text
        Else
            update_msg_txt.Text = Environment.NewLine & loopnow & ") เกิดข้อผิดพลาดบางอย่างระหว่างการตรวจสอบ Bug ในเวอร์ชั่น 1.2.2 โปรดติดต่อผู้ดูแลระบบ!" & update_msg_txt.Text
        End If

        ' This part switches to strConn_update_version and runs outside any Try. If it throws, the
        ' closing lines that set the bar to 100 and show close_btn are not reached.
        With myConnection
            If .State <> ConnectionState.Closed Then
                .Close()
            End If
            .ConnectionString = strConn_update_version
            .Open()
        End With

        'Delete condition
        Command = "DELETE * FROM condition_update WHERE (version_update='1_3')"
        iCmd = New OleDbCommand(Command, myConnection)
        iCmd.ExecuteNonQuery()
        myConnection.Close()

        loopnow += 1
        ' This final line is prepended without a leading NewLine, unlike the earlier result lines.
        update_msg_txt.Text = loopnow & ") ปรับปรุงเงื่อนไข สำเร็จ!" & update_msg_txt.Text

        pgb.Value = 100
        Status_msg_txt.Text = "การปรับปรุงสำเร็จ โปรดปิดโปรแกรมและเปิดใหม่อีกครั้ง"
        Me.Update()
        close_btn.Visible = True
        close_btn.Enabled = True
        event_txt.Text = "ปรับปรุงฐานข้อมูลสำเร็จแล้ว"
        ' Puts the caret at the start of the text, where the newest entry is.
        update_msg_txt.SelectionStart = 0
        Cursor.Current = Cursors.Default
    End Sub


    ''' <summary>
    ''' Works as a three-state machine. It counts down while neither flag is set, calls Process on
    ''' the first tick after IsStartProcess is raised, and does nothing once IsStopProcess is set.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If IsStartProcess And Not IsStopProcess Then
            Process()
        Else
            If Not IsStopProcess Then
                delay_count += 1
                ' Shows the remaining count. With delay_fix = 10, the first tick shows 10 and the
                ' tenth shows 1. On the eleventh tick delay_count is 11, the text is replaced
                ' below, and the following tick starts Process.
                event_txt.Text = "โปรแกรมกำลังเตรียมการปรับปรุงฐานข้อมูล " & (delay_fix - delay_count + 1)
                If delay_count > delay_fix Then
                    event_txt.Text = "กำลังปรับปรุงฐานข้อมูลกรุณารอสักครู่"
                    Cursor.Current = Cursors.WaitCursor
                    IsStartProcess = True
                    Cursor.Current = Cursors.Default
                End If
            End If
        End If

    End Sub

    Private Sub TitleBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TitleBar.MouseMove
        Drag_plate()
    End Sub

    Private Sub TitleBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TitleBar.MouseDown
        IsAllowDrag = True
        ' Stores where inside the form the cursor was pressed. A cursor at (350, 120) over a form
        ' at (300, 100) gives the offset (50, 20).
        Where_on_plate_x = Cursor.Position.X - Me.DesktopLocation.X
        Where_on_plate_y = Cursor.Position.Y - Me.DesktopLocation.Y
    End Sub
    Private Sub TitleBar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TitleBar.MouseLeave
        ' Leaving the title bar ends the drag just as releasing the button does, so a cursor that
        ' moves off TitleBar stops moving the form.
        IsAllowDrag = False
    End Sub
    Private Sub TitleBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TitleBar.MouseUp
        IsAllowDrag = False
    End Sub
    Private Sub Drag_plate()
        If IsAllowDrag Then
            ' Keeps the stored offset between cursor and form corner constant. With offset (50,
            ' 20) and the cursor at (500, 400), the form moves to (450, 380).
            Me.Location = New Point(Cursor.Position.X - Where_on_plate_x, Cursor.Position.Y - Where_on_plate_y)
            Do While Where_on_plate_x > TitleBar.Width Or Where_on_plate_y > TitleBar.Height
                Me.Where_on_plate_x = Math.Abs(Cursor.Position.X - Me.DesktopLocation.X)
                Me.Where_on_plate_y = Math.Abs(Cursor.Position.Y - Me.DesktopLocation.Y)
            Loop
        End If
    End Sub

#Region " Copy Database Functions "
    ' Function that will copy the file selected, to the
    ' applications start up path.
    Public Sub backupDB(ByVal Origin As String, ByVal Purpose As String, ByVal overWrite As Boolean)
        Dim tmpFileName As String
        Dim startPath As String = Application.StartupPath
        Dim fileParts
        Dim myFiles() As String
        Dim loopnow = 1


        ' Origin and Purpose are appended directly to the startup path, so both must start with a
        ' path separator, as the calls in Process do. Purpose must also contain a '.', because
        ' LastIndexOf would return -1 and Remove would throw.
        tmpFileName = startPath & Purpose
        ' The split is at the last ".", the one before the extension; the folder may contain dots.
        fileParts = {tmpFileName.Remove(tmpFileName.LastIndexOf(".")), tmpFileName.Substring(tmpFileName.LastIndexOf(".") + 1)}
        ' The first candidate always carries the number 1, so \database_1_2_BACKUP.mdb becomes
        ' database_1_2_BACKUP1.mdb in the startup folder. With overWrite True, this name is used
        ' whether or not the file exists.
        tmpFileName = fileParts(0) & loopnow & "." & fileParts(1)

        If Not overWrite Then
            While File.Exists(tmpFileName)
                myFiles = {tmpFileName.Remove(tmpFileName.LastIndexOf(".")), tmpFileName.Substring(tmpFileName.LastIndexOf(".") + 1)}
                ' Strips the previous number's digits before appending the new one. With
                ' BACKUP1.mdb present, the first pass removes one character and appends 1, giving
                ' BACKUP1.mdb again, and the second pass gives BACKUP2.mdb. Going from 9 to 10
                ' removes one digit, and from 10 to 11 removes two.
                tmpFileName = myFiles(0).Substring(0, myFiles(0).Length - (loopnow - 1).ToString.Length) & loopnow & "." & myFiles(1)
                loopnow += 1
            End While
        End If
        FileSystem.FileCopy(startPath & Origin, tmpFileName)
    End Sub
#End Region

    Public Sub restoreDB()
        Dim sourcePath As String

        ' Shows a confirmation dialog whose default button is Cancel. Only on OK does it copy a
        ' fixed backup file over a database file below the startup folder.
        sourcePath = Application.StartupPath

        If MessageBox.Show("Restoring the database will erase any changes you have made since you last backup. Are you sure you want to do this?", "Confirm Delete", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
            FileSystem.FileCopy("C:\Program Files\PortfolioGen2.0\DBBACKUP.mdb", sourcePath & "\Information Sources\portfolioDB.mdb")
            MsgBox("Database Restoration Successful")
        End If
    End Sub

End Class
