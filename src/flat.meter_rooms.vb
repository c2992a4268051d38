' Handles the meter page of the form: picking a room, showing its meter history and preparing the
' water and electric reading boxes. Process_select_room is the hub, reached from the select
' button, the Enter key in the room box, and the left and right buttons. It checks the room number
' and looks up the room. It then reloads ds_namfai and refills both list views through
' namfai_data_show, and fills the reading boxes from the last row of each table. tab3_opt_chk
' chooses between recording a new reading (1) and editing the latest one (2). index_select_room
' and room_dat are shared with the left and right buttons, which step through room_dat and rerun
' the selection.
Partial Public Class flat
    Inherits System.Windows.Forms.Form

#Region " รวบรวม Sub Filter Data "
    ''' <summary>
    ''' Rebuilds both list views from ds_namfai, so it relies on reload_ds_namfai having filled the
    ''' unit_water and unit_electric tables first; nam_data_view takes unit_water rows and
    ''' fai_data_view takes unit_electric rows, each as index_DB, a reformatted date_DB and
    ''' unit_last_DB.
    ''' </summary>
    Private Sub namfai_data_show()
        Dim ix As Object
        Dim lvitem As ListViewItem

        ' Clear removes the columns as well as the items, which is why the three columns are added
        ' again on every call instead of piling up duplicates.
        nam_data_view.Clear()
        nam_data_view.Columns.Add("รหัสรายการบันทึก", 120, HorizontalAlignment.Left)
        nam_data_view.Columns.Add("บันทึกเมื่อวันที่", 110, HorizontalAlignment.Left)
        nam_data_view.Columns.Add("หน่วยที่ถูกบันทึกตามมิเตอร์", 160, HorizontalAlignment.Left)
        nam_data_view.View = View.Details
        nam_data_view.GridLines = True

        ' ix is declared As Object, so the loop and the Rows(ix) lookups are late-bound; an empty
        ' table gives an upper bound of -1 and the loop body never runs.
        For ix = 0 To ds_namfai.Tables("unit_water").Rows.Count - 1
            Dim data_ix As String = CType(ds_namfai.Tables("unit_water").Rows(ix).Item("date_DB"), String)
            ' date_DB is expected as day/month/year; for parts 15, 3 and the year, the month part
            ' minus one gives index 2 into Global_Var.data_mount, and the cell reads day, that
            ' entry, then year, separated by spaces.
            Dim data_split As Object = data_ix.Split("/")
            Dim data_list() As String = New String() {ds_namfai.Tables("unit_water").Rows(ix).Item("index_DB"), data_split(0) & " " & Global_Var.data_mount(data_split(1) - 1) & " " & data_split(2), ds_namfai.Tables("unit_water").Rows(ix).Item("unit_last_DB")}
            lvitem = New ListViewItem(data_list)
            nam_data_view.Items.Add(lvitem)
        Next
        ' The ListView sorts on each item's first cell as text, which here is index_DB, so the
        ' order is descending string order: "9" is placed above "10".
        nam_data_view.Sorting = SortOrder.Descending
        nam_data_view.Sort()

        fai_data_view.Clear()
        fai_data_view.Columns.Add("รหัสรายการบันทึก", 120, HorizontalAlignment.Left)
        fai_data_view.Columns.Add("บันทึกเมื่อวันที่", 110, HorizontalAlignment.Left)
        fai_data_view.Columns.Add("หน่วยที่ถูกบันทึกตามมิเตอร์", 160, HorizontalAlignment.Left)
        fai_data_view.View = View.Details
        fai_data_view.GridLines = True

        ' Same steps as the water loop, but date_DB is held As Object, so Split is called
        ' late-bound on whatever the column holds.
        For ix = 0 To ds_namfai.Tables("unit_electric").Rows.Count - 1
            Dim data_ix As Object = ds_namfai.Tables("unit_electric").Rows(ix).Item("date_DB")
            Dim data_split As Object = data_ix.split("/")
            Dim data_list() As String = New String() {ds_namfai.Tables("unit_electric").Rows(ix).Item("index_DB"), data_split(0) & " " & Global_Var.data_mount(data_split(1) - 1) & " " & data_split(2), ds_namfai.Tables("unit_electric").Rows(ix).Item("unit_last_DB")}
            lvitem = New ListViewItem(data_list)
            fai_data_view.Items.Add(lvitem)
        Next
        fai_data_view.Sorting = SortOrder.Descending
        fai_data_view.Sort()
    End Sub

    ''' <summary>
    ''' Runs the room selection in order: validate the number, reject a room that Is_room_spacing
    ''' flags, query the room, record the room in tab3 and index_select_room, then set up the meter
    ''' panels for the mode in tab3_opt_chk.
    ''' </summary>
    Private Sub Process_select_room()
        Dim ix As Object
        Dim ds_room As DataSet
        If Is_room_valid(namfai_select_number_txt.Text) Then
            If Not Is_room_spacing(namfai_select_number_txt.Text) Then
                With Me.conn1
                    ' Closes conn1 if it is open in any state, then reopens it with strConn, so
                    ' the query always runs on a freshly opened connection.
                    If .State <> ConnectionState.Closed Then .Close()
                    .ConnectionString = strConn
                    .Open()
                End With
                ds_room = New DataSet
                ds_room.Clear()
                ' OleDb parameters are positional, so the single "?" binds to the typed room
                ' number; only rooms whose status_DB is 'c' or 'd' are returned.
                adap1 = New OleDb.OleDbDataAdapter("SELECT * FROM room WHERE (room_number_DB=? AND (status_DB='c' OR status_DB='d'))", Me.conn1)
                adap1.SelectCommand.Parameters.AddWithValue("?", namfai_select_number_txt.Text)
                adap1.Fill(ds_room, "room")

                Me.conn1.Close()

                tab3 = namfai_select_number_txt.Text
                ' Finds the typed room in room_dat so the left and right buttons can step from it;
                ' if no entry matches, index_select_room keeps its previous value.
                For ix = 0 To room_dat.Length - 1
                    If room_dat(ix) = namfai_select_number_txt.Text Then
                        index_select_room = ix
                        Exit For
                    End If
                Next

                ' Mode 1 records a new reading: the first box is locked and shows the previous
                ' reading, and only the last box is left for input.
                If tab3_opt_chk = 1 Then
                    nam_group.Text = "บันทึกมิเตอร์น้ำห้อง " & namfai_select_number_txt.Text
                    nam_save_btn.Text = "บันทึกมิเตอร์น้ำ"
                    fai_group.Text = "บันทึกมิเตอร์ไฟห้อง " & namfai_select_number_txt.Text
                    fai_save_btn.Text = "บันทึกมิเตอร์ไฟ"
                    nam_group.Enabled = True
                    fai_group.Enabled = True
                    nam_detail_group.Enabled = True
                    nam_first_txt.Enabled = False
                    nam_last_txt.Enabled = True
                    fai_detail_group.Enabled = True
                    fai_first_txt.Enabled = False
                    fai_last_txt.Enabled = True
                    nam_first_label.Text = "จดครั้งล่าสุด"
                    fai_first_label.Text = "จดครั้งล่าสุด"
                    nam_date.Visible = True
                    fai_date.Visible = True

                    ' The reload must come first, because namfai_data_show and the last-row
                    ' lookups below both read ds_namfai.
                    Call reload_ds_namfai()
                    Call namfai_data_show()
                    'บันทึกปุ่มบันทึก
                    nam_save_btn.Enabled = True
                    fai_save_btn.Enabled = True
                    'เริ่มกำหนดตัวแปร=ค่าว่าง
                    nam_first_txt.Text = ""
                    nam_last_txt.Text = ""
                    fai_first_txt.Text = ""
                    fai_last_txt.Text = ""
                    nam_date2.Text = ""
                    fai_date2.Text = ""
                    'เลือกแถวสุดท้ายของมิเตอร์น้ำ
                    Dim nam_last_cc = ds_namfai.Tables("unit_water").Rows.Count - 1
                    'เลือกแถวสุดท้ายของมิเตอร์ไฟ
                    Dim fai_last_cc = ds_namfai.Tables("unit_electric").Rows.Count - 1
                    'ดึงข้อมูลหน่วยล่าสุดของมิเตอร์น้ำ
                    If ds_namfai.Tables("unit_water").Rows.Count <> 0 Then
                        ' The last row's unit_last_DB becomes the starting figure for the new
                        ' reading, and its date is shown in nam_date in the same day, month entry,
                        ' year form.
                        nam_first_txt.Text = ds_namfai.Tables("unit_water").Rows(nam_last_cc).Item("unit_last_DB")
                        Dim nam_date_split() As String = CStr(ds_namfai.Tables("unit_water").Rows(nam_last_cc).Item("date_DB")).Split("/")
                        nam_date.Text = "จดเมื่อวันที่ " & nam_date_split(0) & " " & Global_Var.data_mount(nam_date_split(1) - 1) & " " & nam_date_split(2)
                        nam_last_txt.Focus()
                    Else
                        ' With no earlier water rows there is no previous reading, so the first
                        ' box is unlocked for a starting value and the date label is hidden.
                        MsgBox("เป็นการจดครั้งแรกของมิเตอร์น้ำ" & vbLf & "โปรดระบุหน่วยมิเตอร์น้ำเริ่มต้นด้วย", MsgBoxStyle.Information, "แฟลต")
                        nam_first_label.Text = "ระบุมิเตอร์น้ำเริ่มต้นที่นี่"
                        nam_first_txt.Enabled = True
                        nam_date.Visible = False
                    End If

                    'ดึงข้อมูลหน่วยล่าสุดของมิเตอร์ไฟ
                    If ds_namfai.Tables("unit_electric").Rows.Count <> 0 Then
                        fai_first_txt.Text = ds_namfai.Tables("unit_electric").Rows(fai_last_cc).Item("unit_last_DB")
                        Dim fai_date_split() As String = ds_namfai.Tables("unit_electric").Rows(fai_last_cc).Item("date_DB").Split("/")
                        fai_date.Text = "จดเมื่อวันที่ " & fai_date_split(0) & " " & Global_Var.data_mount(fai_date_split(1) - 1) & " " & fai_date_split(2)
                    Else
                        MsgBox("เป็นการจดครั้งแรกของมิเตอร์ไฟฟ้า" & vbLf & "โปรดระบุหน่วยมิเตอร์ไฟฟ้าเริ่มต้นด้วย", MsgBoxStyle.Information, "แฟลต")
                        fai_first_label.Text = "ระบุมิเตอร์ไฟฟ้าเริ่มต้นที่นี่"
                        fai_first_txt.Enabled = True
                        fai_date.Visible = False
                    End If
                ElseIf tab3_opt_chk = 2 Then
                    ' Mode 2 edits the latest entry, using the same layout as mode 1 but with edit
                    ' wording on the group and button.
                    nam_group.Text = "แก้ไขมิเตอร์น้ำห้อง " & namfai_select_number_txt.Text
                    nam_save_btn.Text = "แก้ไขมิเตอร์น้ำ"
                    fai_group.Text = "แก้ไขมิเตอร์ไฟห้อง " & namfai_select_number_txt.Text
                    fai_save_btn.Text = "แก้ไขมิเตอร์ไฟ"
                    nam_group.Enabled = True
                    fai_group.Enabled = True
                    nam_detail_group.Enabled = True
                    nam_first_txt.Enabled = False
                    nam_last_txt.Enabled = True
                    fai_detail_group.Enabled = True
                    fai_first_txt.Enabled = False
                    fai_last_txt.Enabled = True
                    nam_first_label.Text = "จดครั้งล่าสุด"
                    fai_first_label.Text = "จดครั้งล่าสุด"
                    nam_date.Visible = True
                    fai_date.Visible = True

                    Call reload_ds_namfai()
                    Call namfai_data_show()
                    'บันทึกปุ่มบันทึก
                    nam_save_btn.Enabled = True
                    fai_save_btn.Enabled = True
                    'เริ่มกำหนดตัวแปร=ค่าว่าง
                    nam_first_txt.Text = ""
                    nam_last_txt.Text = ""
                    fai_first_txt.Text = ""
                    fai_last_txt.Text = ""
                    nam_date.Text = ""
                    fai_date.Text = ""
                    'เลือกแถวสุดท้ายของมิเตอร์น้ำ
                    Dim nam_last_cc = ds_namfai.Tables("unit_water").Rows.Count - 1
                    'เลือกแถวสุดท้ายของมิเตอร์ไฟ
                    Dim fai_last_cc = ds_namfai.Tables("unit_electric").Rows.Count - 1
                    'ดึงข้อมูลหน่วยล่าสุดของมิเตอร์น้ำ
                    If ds_namfai.Tables("unit_water").Rows.Count <> 0 Then
                        ' Both boxes are loaded from the last row, unit_first_DB and unit_last_DB,
                        ' and its date goes to nam_date2, while nam_date was cleared above.
                        nam_first_txt.Text = ds_namfai.Tables("unit_water").Rows(nam_last_cc).Item("unit_first_DB")
                        nam_last_txt.Text = ds_namfai.Tables("unit_water").Rows(nam_last_cc).Item("unit_last_DB")
                        Dim nam_date_split() As String = ds_namfai.Tables("unit_water").Rows(nam_last_cc).Item("date_DB").Split("/")
                        nam_date2.Text = "จดเมื่อวันที่ " & nam_date_split(0) & " " & Global_Var.data_mount(nam_date_split(1) - 1) & " " & nam_date_split(2)
                    Else
                        ' An empty table leaves nothing to edit, so the whole water group is
                        ' disabled after the message.
                        MsgBox("เป็นการจดครั้งแรกของมิเตอร์น้ำ" & vbLf & "ไม่สามารถแก้ไขข้อมูลล่าสุดได้", MsgBoxStyle.Information, "แฟลต")
                        nam_first_txt.Enabled = True
                        nam_date.Visible = False
                        nam_group.Enabled = False
                    End If

                    'ดึงข้อมูลหน่วยล่าสุดของมิเตอร์ไฟ
                    If ds_namfai.Tables("unit_electric").Rows.Count <> 0 Then
                        fai_first_txt.Text = ds_namfai.Tables("unit_electric").Rows(fai_last_cc).Item("unit_first_DB")
                        fai_last_txt.Text = ds_namfai.Tables("unit_electric").Rows(fai_last_cc).Item("unit_last_DB")
                        Dim fai_date_split() As String = ds_namfai.Tables("unit_electric").Rows(fai_last_cc).Item("date_DB").Split("/")
                        fai_date2.Text = "จดเมื่อวันที่ " & fai_date_split(0) & " " & Global_Var.data_mount(fai_date_split(1) - 1) & " " & fai_date_split(2)
                    Else
                        MsgBox("เป็นการจดครั้งแรกของมิเตอร์ไฟฟ้า" & vbLf & "ไม่สามารถแก้ไขข้อมูลล่าสุดได้", MsgBoxStyle.Information, "แฟลต")
                        fai_first_txt.Enabled = True
                        fai_date.Visible = False
                        fai_group.Enabled = False
                    End If
                End If
            Else
                ' Reached when Is_room_spacing returns True for the number; the message states the
                ' room is vacant, and both meter groups are disabled.
                MsgBox("ห้องนี้ว่าง ไม่อนุญาตให้ทำรายการได้", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                nam_group.Enabled = False
                fai_group.Enabled = False
            End If
        Else
            ' Reached when Is_room_valid rejects the text; both groups are disabled so no reading
            ' can be saved for a bad number.
            MsgBox("หมายเลขห้องไม่ถูกต้อง", MsgBoxStyle.Critical, "ข้อผิดพลาด")
            namfai_select_number_txt.Focus()
            namfai_select_number_txt.SelectAll()
            nam_group.Enabled = False
            fai_group.Enabled = False
        End If
        ' Runs on every path, so focus ends in the room box with its text selected, ready for the
        ' next number.
        namfai_select_number_txt.Focus()
        namfai_select_number_txt.SelectAll()
    End Sub

    Private Sub namfai_select_room_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles namfai_select_room_btn.Click
        Call Process_select_room()
    End Sub
    Private Sub namfai_select_number_txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles namfai_select_number_txt.KeyDown
        ' Enter on an empty box does nothing, so an empty number never reaches
        ' Process_select_room.
        If e.KeyCode = Keys.Enter And namfai_select_number_txt.Text <> "" Then
            Call Process_select_room()
        End If
    End Sub

    Private Sub namfai_select_room_left_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles namfai_select_room_left_btn.Click
        ' Stepping left stops at index 0, so at the first room the error message is shown and both
        ' groups are disabled instead of moving.
        If index_select_room - 1 >= 0 Then
            index_select_room = index_select_room - 1
            tab3 = room_dat(index_select_room)
            namfai_select_number_txt.Text = tab3
            Call Process_select_room()
        Else
            MsgBox("หมายเลขห้องไม่ถูกต้อง", MsgBoxStyle.Critical, "ข้อผิดพลาด")
            namfai_select_number_txt.Focus()
            namfai_select_number_txt.SelectAll()
            nam_group.Enabled = False
            fai_group.Enabled = False
        End If

    End Sub

    Private Sub namfai_select_room_right_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles namfai_select_room_right_btn.Click
        ' Stepping right stops at the last index of room_dat, so at the last room the same error
        ' path runs as at the left end.
        If index_select_room + 1 <= room_dat.Length - 1 Then
            index_select_room = index_select_room + 1
            tab3 = room_dat(index_select_room)
            namfai_select_number_txt.Text = tab3
            Call Process_select_room()
        Else
            MsgBox("หมายเลขห้องไม่ถูกต้อง", MsgBoxStyle.Critical, "ข้อผิดพลาด")
            namfai_select_number_txt.Focus()
            namfai_select_number_txt.SelectAll()
            nam_group.Enabled = False
            fai_group.Enabled = False
        End If

    End Sub

#End Region

End Class
