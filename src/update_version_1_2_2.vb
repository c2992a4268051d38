' Runs a one-time database upgrade from a form: once the form is shown, a timer counts down and
' then calls Process. Process backs up two database files, applies four schema and data steps
' through strConn, and finally removes the 1_2_2 row from condition_update through
' strConn_update_version. Control passes from the Activated/Shown handler, which enables Timer1,
' to Timer1_Tick, where IsStartProcess and IsStopProcess gate the single call to Process. Each
' step reports by prepending a numbered line to update_msg_txt. The shared flag update_ok decides
' whether the condition row is deleted, and the title-bar handlers share IsAllowDrag and two
' offset fields to move the window.
Imports System.Data.OleDb
Imports System.IO

Public Class update_version_1_2_2
  Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

  Public Sub New()
    MyBase.New()
    InitializeComponent()
  End Sub

#End Region

  Private chk = True
  ''' <summary>
  ''' Set by Timer1_Tick once the countdown ends; together with IsStopProcess it lets exactly one
  ''' tick call Process.
  ''' </summary>
  Private IsStartProcess = False
  ''' <summary>
  ''' Set at the very start of Process, before any backup or database work, and never reset here, so
  ''' no later tick, even after a failure, enters Process again.
  ''' </summary>
  Private IsStopProcess = False
  ''' <summary>
  ''' Countdown state: with delay_fix at 10, ticks 1 to 10 display 10 down to 1, tick 11 sets
  ''' IsStartProcess, and tick 12 runs Process.
  ''' </summary>
  Private delay_count = 0
  Private delay_fix = 10
  Private time_start = Now.Millisecond
  ''' <summary>
  ''' IsAllowDrag is true only between a MouseDown on TitleBar and the next MouseUp or MouseLeave;
  ''' the two offsets hold where on the form the cursor grabbed it.
  ''' </summary>
  Private IsAllowDrag = False
  Private Where_on_plate_x = 0
  Private Where_on_plate_y = 0
  '********************************************** start ฟังก์ชันการปรับปรุง **************************************************************

  Private Sub update_version_1_2_2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


  End Sub
  Private Sub close_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles close_btn.Click
    ' Process makes close_btn visible and enabled once it has finished all steps.
    Me.Close()

  End Sub


  Private Sub update_version_1_2_2_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles MyBase.Invalidated

  End Sub

  Private Sub update_version_1_2_2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Validated

  End Sub

  Private Sub update_version_1_2_2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Validating

  End Sub

  Private Sub update_version_1_2_2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Shown
    ' Runs on every activation as well as on first show, putting the cursor 20 pixels above the
    ' form's centre and enabling Timer1; re-enabling after Process does nothing further because
    ' IsStopProcess stays set.
    Cursor.Position = New Point(Me.DesktopBounds.X + (Me.Width / 2), Me.DesktopBounds.Y - 20 + (Me.Height / 2))
    Me.Timer1.Enabled = True
  End Sub

  Private Sub Label1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.MouseHover

  End Sub
  ''' <summary>
  ''' All steps run synchronously on the UI thread, so the Me.Update calls are what repaint the
  ''' labels and progress bar between steps. The bar grows by 2, 3, 28, 12 and then five times 8,
  ''' reaching 85, before it is set to 100.
  ''' </summary>
  Private Sub Process()
    Cursor.Current = Cursors.WaitCursor
    Dim chk_first_time
    Dim i As Object
    Dim sql As String
    Dim dataSet As System.Data.DataSet
    Dim dataAdapter As OleDb.OleDbDataAdapter
    Dim dataSet_load As System.Data.DataSet
    Dim dataAdapter_load As OleDb.OleDbDataAdapter
    Dim update_ok As Boolean = True
    IsStopProcess = True
    event_txt.Text = "กำลังสำรองฐานข้อมูล"
    Me.Update()
    ' Backups are taken before any change and with overWrite False, so an existing backup is kept
    ' and a new numbered name is chosen; a copy error is not caught and leaves the tick handler
    ' with IsStopProcess already set.
    backupDB("\database_1_2.mdb", "\database_1_2_BACKUP.mdb", False)
    backupDB("\update1_0.mdb", "\update1_0_BACKUP.mdb", False)
    pgb.Value += 2
    Me.Update()
    event_txt.Text = "กำลังปรับปรุงฐานข้อมูลกรุณารอสักครู่"
    Me.Update()
    Dim conn1 As New OleDb.OleDbConnection
    Dim sqlcommand As String
    Dim oleDBSelectCommand As OleDb.OleDbCommand
    chk_first_time = True
    'This part where first to add   madjam_DB  column 
    pgb.Value += 3
    Me.Update()
    Try
      With conn1
        ' The one connection object is closed and reopened at the start of each step, so every Try
        ' block works on a freshly opened connection to strConn.
        If .State <> ConnectionState.Closed Then .Close()
        .ConnectionString = strConn
        .Open()
      End With
      Status_msg_txt.Text = "กำลังตรวจสอบและเพิ่มคอลัมน์เงินมัดจำ"
      Me.Update()
      sqlcommand = "ALTER TABLE room_inout ADD COLUMN madjam_DB TEXT(50);"
      oleDBSelectCommand = New OleDb.OleDbCommand(sqlcommand, conn1)
      oleDBSelectCommand.ExecuteNonQuery()
      conn1.Close()
    Catch
      ' Error number 5 is taken to mean the column already exists; it only switches to the skip
      ' message. Any other error clears update_ok, which later stops the condition_update row from
      ' being deleted.
      If Err.Number = 5 Then chk_first_time = False Else update_ok = False
    Finally
      conn1.Close()
    End Try
    If chk_first_time Then
      update_msg_txt.Text = Environment.NewLine & "1) เพิ่มคอลัมน์เงินมัดจำ สำเร็จ!" & update_msg_txt.Text
    Else
      update_msg_txt.Text = Environment.NewLine & "1) การย้ายเข้าย้ายออก มีคอลัมน์เงินมัดจำอยู่แล้วไม่ต้องเพิ่ม ข้าม!" & update_msg_txt.Text
    End If
    Me.Update()
    'This part where must to update new column  madjam_DB to 0 in cell that is NULL
    chk_first_time = True
    Try
      Status_msg_txt.Text = "กำลังตรวจสอบและแก้ไขคอลัมน์เงินมัดจำตามความเหมาะสม"
      Me.Update()
      With conn1
        If .State <> ConnectionState.Closed Then .Close()
        .ConnectionString = strConn
        .Open()
      End With
      dataSet = New System.Data.DataSet
      dataAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM room_inout", conn1)
      dataAdapter.Fill(dataSet, "room_inout")
      ' The UPDATE runs only when room_inout has rows; the full table is loaded here only to get
      ' that count.
      If dataSet.Tables("room_inout").Rows.Count <> 0 Then
        sql = "UPDATE room_inout SET madjam_DB=0 WHERE(madjam_DB IS NULL)"
        oleDBSelectCommand = New OleDbCommand(sql, conn1)
        oleDBSelectCommand.ExecuteNonQuery()
      End If
    Catch
      ' Any error clears update_ok, but the message below depends only on error number 5, so other
      ' errors still print the step 2 success text.
      update_ok = False
      If Err.Number = 5 Then chk_first_time = False
    Finally
      conn1.Close()
    End Try
    If chk_first_time Then
      update_msg_txt.Text = Environment.NewLine & "2) ปรับปรุงเกี่ยวกับการจัดการคอลัมน์เงินมัดจำไม่ให้เป็นค่าว่างเปล่า  สำเร็จ!" & update_msg_txt.Text
    Else
      update_msg_txt.Text = Environment.NewLine & "2) มีปัญหาบางอย่างในกระบวนการจัดการคอลัมน์มัดจำ โปรดติดต่อผู้ดูแล!" & update_msg_txt.Text
    End If
    Me.Update()
    'This part where first to add   date_compare_DB  column 
    chk_first_time = True
    Try
      With conn1
        If .State <> ConnectionState.Closed Then .Close()
        .ConnectionString = strConn
        .Open()
      End With
      Status_msg_txt.Text = "กำลังตรวจสอบและแทรกคอลัมน์เพื่อการเปรียบเทียบวันที่"
      Me.Update()
      ' The five ALTERs share one Try, so the first one that fails ends the block, and the tables
      ' after it in this list are not altered in this run.
      sqlcommand = "ALTER TABLE unit_water ADD COLUMN date_compare_DB TEXT(20);"
      oleDBSelectCommand = New OleDb.OleDbCommand(sqlcommand, conn1)
      oleDBSelectCommand.ExecuteNonQuery()
      sqlcommand = "ALTER TABLE unit_electric ADD COLUMN date_compare_DB TEXT(20);"
      oleDBSelectCommand = New OleDb.OleDbCommand(sqlcommand, conn1)
      oleDBSelectCommand.ExecuteNonQuery()
      sqlcommand = "ALTER TABLE rub_jai ADD COLUMN date_compare_DB TEXT(20);"
      oleDBSelectCommand = New OleDb.OleDbCommand(sqlcommand, conn1)
      oleDBSelectCommand.ExecuteNonQuery()
      sqlcommand = "ALTER TABLE bai_nee ADD COLUMN date_compare_DB TEXT(20);"
      oleDBSelectCommand = New OleDb.OleDbCommand(sqlcommand, conn1)
      oleDBSelectCommand.ExecuteNonQuery()
      sqlcommand = "ALTER TABLE room_inout ADD COLUMN date_compare_DB TEXT(20);"
      oleDBSelectCommand = New OleDb.OleDbCommand(sqlcommand, conn1)
      oleDBSelectCommand.ExecuteNonQuery()
      conn1.Close()
    Catch
      If Err.Number = 5 Then
        chk_first_time = False
        conn1.Close()
      Else
        update_ok = False
      End If
    Finally
      conn1.Close()
    End Try
    If chk_first_time Then
      update_msg_txt.Text = Environment.NewLine & "3) เพิ่มคอลัมน์เกี่ยวกับการเปรียบเทียบวันที่ สำเร็จ!" & update_msg_txt.Text
    Else
      update_msg_txt.Text = Environment.NewLine & "3) การเปรียบเทียบวันที่สมบูรณ์ดีอยู่แล้วไม่ต้องเพิ่ม ข้าม!" & update_msg_txt.Text
    End If

    'update data to be ready for compare date
    pgb.Value += 28
    Me.Update()
    chk_first_time = True
    Try
      Status_msg_txt.Text = "กำลังแปลงข้อมูลเพื่อนำมาใช้ในการเปรียบเทียบวันที่"
      Me.Update()
      dataSet_load = New System.Data.DataSet
      With conn1
        If .State <> ConnectionState.Closed Then .Close()
        .ConnectionString = strConn
        .Open()
      End With
      ' All five tables are read into dataSet_load before any UPDATE, so the loops below work from
      ' this snapshot and visit each table's rows by position i.
      dataAdapter_load = New OleDb.OleDbDataAdapter("SELECT * FROM unit_electric", conn1)
      dataAdapter_load.Fill(dataSet_load, "unit_electric")
      dataAdapter_load = New OleDb.OleDbDataAdapter("SELECT * FROM unit_water", conn1)
      dataAdapter_load.Fill(dataSet_load, "unit_water")
      dataAdapter_load = New OleDb.OleDbDataAdapter("SELECT * FROM rub_jai", conn1)
      dataAdapter_load.Fill(dataSet_load, "rub_jai")
      dataAdapter_load = New OleDb.OleDbDataAdapter("SELECT * FROM bai_nee", conn1)
      dataAdapter_load.Fill(dataSet_load, "bai_nee")
      dataAdapter_load = New OleDb.OleDbDataAdapter("SELECT * FROM room_inout", conn1)
      dataAdapter_load.Fill(dataSet_load, "room_inout")
      conn1.Close()
      pgb.Value += 12
      With conn1
        If .State <> ConnectionState.Closed Then .Close()
        .ConnectionString = strConn
        .Open()
      End With
      If dataSet_load.Tables.Count <> 0 Then
        If dataSet_load.Tables("unit_electric").Rows.Count <> 0 Then
          For i = 0 To dataSet_load.Tables("unit_electric").Rows.Count - 1
            ' The value returned by Convert_for_compare_date is pasted straight into the SQL text,
            ' so it must already form valid SQL. Only index_DB is a parameter, and OleDb binds it
            ' to the ? by position; the name is not used for matching.
            sql = "UPDATE unit_electric SET date_compare_DB=" & Convert_for_compare_date(dataSet_load.Tables("unit_electric").Rows(i)("date_DB")) & " WHERE (index_DB=?)"
            oleDBSelectCommand = New OleDbCommand(sql, conn1)
            oleDBSelectCommand.Parameters.AddWithValue("@index_DB", dataSet_load.Tables("unit_electric").Rows(i)("index_DB"))
            oleDBSelectCommand.ExecuteNonQuery()
          Next
        End If
        pgb.Value += 8
        If dataSet_load.Tables("unit_water").Rows.Count <> 0 Then
          For i = 0 To dataSet_load.Tables("unit_water").Rows.Count - 1
            sql = "UPDATE unit_water SET date_compare_DB=" & Convert_for_compare_date(dataSet_load.Tables("unit_water").Rows(i)("date_DB")) & " WHERE(index_DB=?)"
            oleDBSelectCommand = New OleDbCommand(sql, conn1)
            oleDBSelectCommand.Parameters.AddWithValue("@index_DB", dataSet_load.Tables("unit_water").Rows(i)("index_DB"))
            oleDBSelectCommand.ExecuteNonQuery()
          Next
        End If
        pgb.Value += 8
        If dataSet_load.Tables("rub_jai").Rows.Count <> 0 Then
          For i = 0 To dataSet_load.Tables("rub_jai").Rows.Count - 1
            ' rub_jai and bai_nee take their date from create_date_DB, while the other three
            ' tables use date_DB.
            sql = "UPDATE rub_jai SET date_compare_DB=" & Convert_for_compare_date(dataSet_load.Tables("rub_jai").Rows(i)("create_date_DB")) & " WHERE(index_DB=?)"
            oleDBSelectCommand = New OleDbCommand(sql, conn1)
            oleDBSelectCommand.Parameters.AddWithValue("@index_DB", dataSet_load.Tables("rub_jai").Rows(i)("index_DB"))
            oleDBSelectCommand.ExecuteNonQuery()
          Next
        End If
        pgb.Value += 8
        If dataSet_load.Tables("bai_nee").Rows.Count <> 0 Then
          For i = 0 To dataSet_load.Tables("bai_nee").Rows.Count - 1
            sql = "UPDATE bai_nee SET date_compare_DB=" & Convert_for_compare_date(dataSet_load.Tables("bai_nee").Rows(i)("create_date_DB")) & " WHERE(index_DB=?)"
            oleDBSelectCommand = New OleDbCommand(sql, conn1)
            oleDBSelectCommand.Parameters.AddWithValue("@index_DB", dataSet_load.Tables("bai_nee").Rows(i)("index_DB"))
            oleDBSelectCommand.ExecuteNonQuery()
          Next
        End If
        pgb.Value += 8
        If dataSet_load.Tables("room_inout").Rows.Count <> 0 Then
          For i = 0 To dataSet_load.Tables("room_inout").Rows.Count - 1
            sql = "UPDATE room_inout SET date_compare_DB=" & Convert_for_compare_date(dataSet_load.Tables("room_inout").Rows(i)("date_DB")) & " WHERE(index_DB=?)"
            oleDBSelectCommand = New OleDbCommand(sql, conn1)
            oleDBSelectCommand.Parameters.AddWithValue("@index_DB", dataSet_load.Tables("room_inout").Rows(i)("index_DB"))
            oleDBSelectCommand.ExecuteNonQuery()
          Next
        End If
        pgb.Value += 8
      End If
      conn1.Close()
    Catch
      update_ok = False
      ' As in step 2, any error clears update_ok, while only error number 5 selects the failure
      ' message.
      If Err.Number = 5 Then
        chk_first_time = False
        conn1.Close()
      End If
    Finally
      conn1.Close()
    End Try
    If chk_first_time Then
      update_msg_txt.Text = Environment.NewLine & "4) ปรับปรุงเกี่ยวกับการเปรียบเทียบวันที่ สำเร็จ!" & update_msg_txt.Text
    Else
      update_msg_txt.Text = Environment.NewLine & "4) มีการผิดพลาดบางอย่างในการปรับปรุงเกี่ยวกับการเปรียบเทียบวันที่ โปรดติดต่อผู้ดูแล!" & update_msg_txt.Text
    End If
    Me.Update()
    ' This uses strConn_update_version, not strConn. The block is outside any Try and runs
    ' only when steps 1 to 4 reported no problem, so an error here leaves the Tick handler.
    If update_ok Then
    With conn1
      If .State <> ConnectionState.Closed Then .Close()
      .ConnectionString = strConn_update_version
      .Open()

    End With
    sql = "DELETE * FROM condition_update WHERE (version_update='1_2_2')"
    oleDBSelectCommand = New OleDbCommand(sql, conn1)
    oleDBSelectCommand.ExecuteNonQuery()

    conn1.Close()
    End If
    ' Reached whether or not update_ok allowed the deletion, so the step 5 text always appears;
    ' unlike the earlier lines, it is prepended without a leading newline.
    update_msg_txt.Text = "5) ปรับปรุงเงื่อนไข สำเร็จ!" & update_msg_txt.Text
    pgb.Value = 100
    Status_msg_txt.Text = "การปรับปรุงสำเร็จ โปรดปิดโปรแกรมและเปิดใหม่อีกครั้ง"
    Me.Update()

    close_btn.Visible = True
    close_btn.Enabled = True
    event_txt.Text = "ปรับปรุงฐานข้อมูลสำเร็จแล้ว"
    ' Messages were prepended, so the newest is first; the caret is placed at the start of the
    ' text, where that newest message sits.
    update_msg_txt.SelectionStart = 0
    Cursor.Current = Cursors.Default

  End Sub
  Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    ' Once Process has set IsStopProcess, neither branch runs, so the timer keeps firing but does
    ' nothing.
    If IsStartProcess And (Not IsStopProcess) Then
      Process()
    ElseIf Not IsStopProcess Then
      delay_count += 1
      ' The shown number is delay_fix - delay_count + 1, for example 10 - 3 + 1 = 8 on the third
      ' tick.
      event_txt.Text = "โปรแกรมกำลังเตรียมการปรับปรุงฐานข้อมูล " & delay_fix - delay_count + 1
      If delay_count > delay_fix Then
        event_txt.Text = "กำลังปรับปรุงฐานข้อมูลกรุณารอสักครู่"
        Cursor.Current = Cursors.WaitCursor
        IsStartProcess = True
        Cursor.Current = Cursors.Default
      End If
    End If


  End Sub
  Private Sub TitleBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TitleBar.MouseMove
    Drag_plate()
  End Sub

  Private Sub TitleBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TitleBar.MouseDown
    IsAllowDrag = True
    ' Records the cursor's offset from the form's top-left corner, so Drag_plate can keep that
    ' same point under the cursor.
    Where_on_plate_x = Cursor.Position.X - Me.Location.X
    Where_on_plate_y = Cursor.Position.Y - Me.Location.Y
  End Sub
  Private Sub TitleBar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TitleBar.MouseLeave
    ' Leaving the title bar ends the drag, so a move that outruns the bar stops moving the window.
    IsAllowDrag = False
  End Sub

  Private Sub TitleBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TitleBar.MouseUp
    IsAllowDrag = False
  End Sub
  Private Sub Drag_plate()
    If IsAllowDrag Then
      Me.Location = New Point(Cursor.Position.X - Where_on_plate_x, Cursor.Position.Y - Where_on_plate_y)
      ' If the stored offset lies beyond the title bar's width or height, it is recomputed from
      ' the current positions as absolute distances.
      If Where_on_plate_x > TitleBar.Width Or Where_on_plate_y > TitleBar.Height Then
        Where_on_plate_x = Math.Abs(Cursor.Position.X - Me.Location.X)
        Where_on_plate_y = Math.Abs(Cursor.Position.Y - Me.Location.Y)
      End If
    End If
  End Sub
  Public Sub backupDB(ByVal Origin As String, ByVal Purpose As String, ByVal overWrite As Boolean)
    Dim appPath As String = System.Windows.Forms.Application.StartupPath
    Dim copyNumber
    copyNumber = 1
    ' Origin and Purpose are appended directly to StartupPath, so they must begin with a
    ' backslash.
    Dim fileDestination As String = appPath & Purpose
    ' Splits at the last "." of the full path, the extension's; appPath may contain dots.
    Dim name = (fileDestination.Remove(fileDestination.LastIndexOf("."))) & copyNumber & "."
    ' Inserts copyNumber before the extension, so \database_1_2_BACKUP.mdb becomes
    ' StartupPath\database_1_2_BACKUP1.mdb.
    fileDestination = name & (fileDestination.Substring(fileDestination.LastIndexOf(".") + 1))
    If overWrite = False Then
      ' Each pass strips as many trailing characters as copyNumber - 1 has digits and appends
      ' copyNumber. The first pass rebuilds the same 1 name, so with BACKUP1 and BACKUP2 present
      ' the names tried are 1, 1, 2 and 3, and the copy goes to BACKUP3.
      Do While File.Exists(fileDestination) = True
        Dim tmp As String
        tmp = (fileDestination.Remove(fileDestination.LastIndexOf(".")).Substring(0, fileDestination.Remove(fileDestination.LastIndexOf(".")).Length - (copyNumber - 1).ToString.Length) & copyNumber & "." & (fileDestination.Substring(fileDestination.LastIndexOf(".") + 1)))
        fileDestination = tmp
        copyNumber += 1
      Loop
    End If
    FileCopy(appPath & Origin, fileDestination)
  End Sub

  Public Sub restoreDB()
    Dim appPath As String = System.Windows.Forms.Application.StartupPath
    ' Asks for confirmation with Cancel as the default button, and only on OK copies a backup from
    ' a fixed absolute path over a database under StartupPath; it does not read the numbered files
    ' that backupDB writes.
    If MessageBox.Show("Restoring the database will erase any changes you have made since you last backup. Are you sure you want to do this?", "Confirm Delete", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
      FileCopy("C:\Program Files\PortfolioGen2.0\DBBACKUP.mdb", appPath & "\Information Sources\portfolioDB.mdb")
      MsgBox("Database Restoration Successful")
    End If
  End Sub
End Class
