' Drives a room-rental form's tabs, its three mode options for room entry, and its printing. The
' option handlers keep one of three modes selected, then enable either the input or the output
' group box; `IsEdit` is true only in the third mode. Selecting a tab loads room data from the OLE
' DB database into list views and text boxes. Each query reuses `conn1`: it closes the connection
' if open, resets the connection string, opens it, fills a new `adap1`, then closes it. Printing
' totals the dataset rows, then splits them into pages, passing `start_index`, `stop_index` and
' `num_page_now` through fields to the `PrintPage` handler.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class flat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaced with a new adapter by every query in this class, so it only ever holds the most
    ''' recent query.
    ''' </summary>
    Private WithEvents adap1 As OleDbDataAdapter
    Private WithEvents conn1 As OleDbConnection

    ''' <summary>
    ''' Guard shared by all three options: if a change leaves none of the three checked, the control
    ''' that raised the event is checked again, so unchecking the last selected option has no
    ''' effect.
    ''' </summary>
    Private Sub inputoutput_opt1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles inputoutput_opt1.CheckedChanged
        If inputoutput_opt1.Checked = False And inputoutput_opt2.Checked = False And inputoutput_opt3.Checked = False Then
            inputoutput_opt1.Checked = True
        End If
    End Sub
    Private Sub inputoutput_opt2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles inputoutput_opt2.CheckedChanged
        If inputoutput_opt1.Checked = False And inputoutput_opt2.Checked = False And inputoutput_opt3.Checked = False Then
            inputoutput_opt2.Checked = True
        End If
    End Sub
    Private Sub inputoutput_opt3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles inputoutput_opt3.CheckedChanged
        If inputoutput_opt1.Checked = False And inputoutput_opt2.Checked = False And inputoutput_opt3.Checked = False Then
            inputoutput_opt3.Checked = True
        End If
    End Sub

    Private Sub inputoutput_opt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles inputoutput_opt1.Click
        Call inputoutput_opt1_process()
    End Sub
    ''' <summary>
    ''' First mode: enables the input group with the non-edit save caption and the first type item,
    ''' and disables the output group. The detail group and save button are disabled again, so the
    ''' user must start from the number box.
    ''' </summary>
    Private Sub inputoutput_opt1_process()
        inputoutput_opt3.Checked = False
        inputoutput_opt2.Checked = False
        inputoutput_opt1.Checked = True

        input_group.Text = "ย้ายเข้า"

        IsEdit = False
        input_save_btn.Text = "บันทึกการย้ายเข้า"
        input_type.SelectedItem = input_type.Items(0)

        input_group.Enabled = True
        output_group.Enabled = False
        input_number_txt.Focus()
        If input_detail_group.Enabled = True Or input_save_btn.Enabled = True Then
            input_detail_group.Enabled = False
            input_save_btn.Enabled = False
        End If
    End Sub
    Private Sub inputoutput_opt2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles inputoutput_opt2.Click
        Call inputoutput_opt2_process()
    End Sub
    ''' <summary>
    ''' Second mode swaps the groups: output is enabled and input disabled. Its detail group and
    ''' save button are reset to disabled in the same way as the input side.
    ''' </summary>
    Private Sub inputoutput_opt2_process()
        inputoutput_opt3.Checked = False
        inputoutput_opt1.Checked = False
        inputoutput_opt2.Checked = True

        IsEdit = False
        input_group.Enabled = False

        output_group.Enabled = True
        output_number_txt.Focus()
        If output_detail_group.Enabled = True Or output_save_btn.Enabled = True Then
            output_detail_group.Enabled = False
            output_save_btn.Enabled = False
        End If
    End Sub
    Private Sub inputoutput_opt3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles inputoutput_opt3.Click
        Call inputoutput_opt3_process()
    End Sub
    ''' <summary>
    ''' Same layout as the first mode, but `IsEdit` is set to True and the edit captions are used.
    ''' The input type selection is left unchanged here, unlike in the first mode.
    ''' </summary>
    Private Sub inputoutput_opt3_process()
        inputoutput_opt3.Checked = True
        inputoutput_opt2.Checked = False
        inputoutput_opt1.Checked = False

        IsEdit = True
        input_group.Text = "ย้ายเข้า(แก้ไขข้อมูล)"
        input_save_btn.Text = "แก้ไขรายการย้ายเข้า"

        input_group.Enabled = True
        output_group.Enabled = False
        input_number_txt.Focus()
        If input_detail_group.Enabled = True Or input_save_btn.Enabled = True Then
            input_detail_group.Enabled = False

            input_save_btn.Enabled = False
        End If
    End Sub

    Private Sub flat_tab_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles flat_tab.SelectedIndexChanged
        ' Index 0 disables the cash-paid button and selects the ID box text, so a new ID can be
        ' typed straight over the old one.
        If flat_tab.SelectedIndex = 0 Then 'tab บันทึกบัญชีลูกหนี้'
            bainee_paid_cash_btn.Enabled = False
            bainee_paid_ID_txt.Focus()
            bainee_paid_ID_txt.SelectAll()
        ElseIf flat_tab.SelectedIndex = 1 Then 'tab พิมพ์ใบแจ้งหนี้'

        ElseIf flat_tab.SelectedIndex = 2 Then 'tab รายการย้ายเข้าห้อง'
            ' Forces the first mode each time this tab is shown, whatever mode was left selected
            ' before.
            Call inputoutput_opt1_process()
            inputoutput_opt1.Checked = True
            inputoutput_opt2.Checked = False
            inputoutput_opt3.Checked = False
        ElseIf flat_tab.SelectedIndex = 3 Then 'tab บันทึกมิเตอร์แต่ละเดือน'
            namfai_opt1.Checked = True
            namfai_opt2.Checked = False
            namfai_select_number_txt.Focus()
            namfai_select_number_txt.SelectAll()

            ' The full ordered list of room numbers is reloaded before `Process_select_room`,
            ' which runs after `tab3_opt_chk` and `tab3` are set to the first room.
            room_dat = load_room_dat()

            tab3_opt_chk = 1 'ห้องแรก
            tab3 = "101a"

            Process_select_room()


            Dim strSQL As String
            Dim RoomDs As New DataSet
            Dim RoomTb As DataTable
            Dim RoomLi As ListViewItem
            Dim RoomItem() As String
            Dim i
            ' Reopens `conn1` from `strConn`; the `Finally` below closes it even when `Fill`
            ' throws.
            With conn1
                If .State <> ConnectionState.Closed Then .Close()
                .ConnectionString = strConn
                .Open()

            End With
            RoomDs.Clear() 'reset dataset
            ' Only rooms whose status is b, c, d or e are listed as rooms whose meters can be
            ' recorded.
            strSQL = "SELECT * FROM room WHERE(status_DB='b' OR status_DB='c' OR status_DB='d' OR status_DB='e') ORDER BY room_number_DB"
            Try
                adap1 = New OleDbDataAdapter(strSQL, conn1)
                adap1.Fill(RoomDs, "room")
            Finally
                conn1.Close()
            End Try

            ' `Clear` removes both the items and the columns, so the single column is added again
            ' on each visit and items from the earlier visit do not pile up.
            namfai_can_do_list.Clear()
            namfai_can_do_list.Columns.Add("ห้องที่ทำรายการได้", 115, HorizontalAlignment.Left)

            namfai_can_do_list.View = View.Details
            namfai_can_do_list.GridLines = True

            RoomTb = RoomDs.Tables("room")
            For i = 0 To RoomTb.Rows.Count - 1
                ReDim RoomItem(0)
                ' `CType` to `String` throws on a `DBNull` value, so every listed row needs a room
                ' number.
                RoomItem(0) = CType(RoomTb.Rows(i)("room_number_DB"), String)

                RoomLi = New ListViewItem(RoomItem)
                namfai_can_do_list.Items.Add(RoomLi)
            Next i

            ' Both group titles use whatever text the room number box holds at this point.
            nam_group.Text = "บันทึกมิเตอร์น้ำห้อง " & namfai_select_number_txt.Text
            fai_group.Text = "บันทึกมิเตอร์ไฟฟ้าห้อง " & namfai_select_number_txt.Text
        ElseIf flat_tab.SelectedIndex = 4 Then 'tab ตั้งค่าอัตรา'
            set_detail_once_group.Enabled = False
            set_detail_same_group.Enabled = True

            Dim strSQL As String
            Dim room_query_chkDs As New DataSet

            With conn1
                If .State <> ConnectionState.Closed Then .Close()
                .ConnectionString = strConn
                .Open()

            End With
            room_query_chkDs.Clear() 'reset dataset
            ' The protection and common-area rates are read from the first row returned, taken as
            ' the values to show for the whole building.
            strSQL = "SELECT meter_protect_rate_DB, center_rate_DB FROM room"
            adap1 = New OleDbDataAdapter(strSQL, conn1)
            adap1.Fill(room_query_chkDs, "room_chk")
            conn1.Close()

            ' An empty room table falls back to the defaults 20 and 130 instead of failing on
            ' `Rows(0)`.
            If room_query_chkDs.Tables("room_chk").Rows.Count <> 0 Then
                add_water_protect_txt.Text = room_query_chkDs.Tables("room_chk").Rows(0)("meter_protect_rate_DB")
                add_center_txt.Text = room_query_chkDs.Tables("room_chk").Rows(0)("center_rate_DB")
            Else
                add_water_protect_txt.Text = "20"
                add_center_txt.Text = "130"
            End If
            Call Process_room_now_view("insetroom")
        End If
    End Sub

    ''' <summary>
    ''' Acts only when `func` is "insetroom"; any other value does nothing. Rebuilds `room_now_view`
    ''' with six columns, one row per room, ordered by room number.
    ''' </summary>
    Private Sub Process_room_now_view(ByVal func As String)
        If func = "insetroom" Then
            Dim strSQL As String
            Dim RoomDs As New DataSet
            Dim RoomTb As DataTable
            Dim RoomLi As ListViewItem
            Dim RoomItem() As String
            Dim i

            With conn1
                If .State <> ConnectionState.Closed Then .Close()
                .ConnectionString = strConn
                .Open()

            End With
            strSQL = "SELECT * FROM room ORDER BY room_number_DB"
            adap1 = New OleDbDataAdapter(strSQL, conn1)
            adap1.Fill(RoomDs, "room")
            conn1.Close()

            room_now_view.Clear()
            room_now_view.Columns.Add("ชื่อห้อง", 60, HorizontalAlignment.Left)
            room_now_view.Columns.Add("อัตราค่าห้อง", 75, HorizontalAlignment.Left)
            room_now_view.Columns.Add("อัตราค่าน้ำ", 75, HorizontalAlignment.Left)
            room_now_view.Columns.Add("อัตราค่าไฟ", 75, HorizontalAlignment.Left)
            room_now_view.Columns.Add("ค่ารักษา" & Environment.NewLine & "มิเตอร์น้ำ", 98, HorizontalAlignment.Left)
            room_now_view.Columns.Add("ค่าส่วนกลาง", 85, HorizontalAlignment.Left)
            room_now_view.View = View.Details
            room_now_view.GridLines = True

            RoomTb = RoomDs.Tables("room")
            For i = 0 To RoomTb.Rows.Count - 1
                ' Sized to six slots, indexes 0 to 5, one per column. Each `CType` cast throws if
                ' its column is `DBNull`, so all six rate fields must be filled.
                ReDim RoomItem(5)
                RoomItem(0) = CType(RoomTb.Rows(i)("room_number_DB"), String)
                RoomItem(1) = CType(RoomTb.Rows(i)("room_rate_DB"), String)
                RoomItem(2) = CType(RoomTb.Rows(i)("water_rate_DB"), String)
                RoomItem(3) = CType(RoomTb.Rows(i)("electric_rate_DB"), String)
                RoomItem(4) = CType(RoomTb.Rows(i)("meter_protect_rate_DB"), String)
                RoomItem(5) = CType(RoomTb.Rows(i)("center_rate_DB"), String)

                RoomLi = New ListViewItem(RoomItem)
                room_now_view.Items.Add(RoomLi)
            Next i

            RoomDs.Clear() 'reset dataset
        End If
    End Sub


    ''' <summary>
    ''' Returns every room number, sorted. With no rows, `ReDim` to -1 gives an empty array rather
    ''' than `Nothing`.
    ''' </summary>
    Private Function load_room_dat() As String()
        Dim RoomDs As New DataSet

        Dim RoomTb() As String
        Dim RoomItem
        Dim strSQL As String

        With conn1
            If .State <> ConnectionState.Closed Then .Close()
            .ConnectionString = strConn
            .Open()

        End With
        RoomDs.Clear() 'reset dataset
        strSQL = "SELECT room_number_DB FROM room ORDER BY room_number_DB"
        adap1 = New OleDbDataAdapter(strSQL, conn1)
        adap1.Fill(RoomDs, "room")
        conn1.Close()

        ReDim RoomTb(RoomDs.Tables("room").Rows.Count - 1)
        For RoomItem = 0 To RoomDs.Tables("room").Rows.Count - 1
            RoomTb(RoomItem) = CType(RoomDs.Tables("room").Rows(RoomItem)("room_number_DB"), String)
        Next RoomItem

        Return RoomTb
    End Function

    ''' <summary>
    ''' Delegates to `Process_prt`, which does all the print setup.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Process_prt()
    End Sub

    Private Sub Process_prt()

        ' Removing before adding keeps exactly one `PrintPage` subscription, however often
        ' printing is started; otherwise each call would add another and draw every page again.
        RemoveHandler prtDoc.PrintPage, AddressOf StringToPrint_Print
        AddHandler prtDoc.PrintPage, AddressOf StringToPrint_Print

        ' For the income/expense report, the six totals and `print_count` are zeroed and
        ' recomputed before printing. Only rows with status b, d, e or m count toward them. `CInt`
        ' throws on a `DBNull` or non-numeric value.
        If print_state_now = "rubjai" Then
            rairub_sum = 0
            rairub_center_sum = 0
            rairub_water_protect_sum = 0
            raijai_water_sum = 0
            raijai_electric_sum = 0
            raijai_other_sum = 0

            print_count = 0
            Dim i
            For i = 0 To data_for_print.Tables("rub_jai").Rows.Count - 1
                If data_for_print.Tables("rub_jai").Rows(i)("status_DB") = "b" Or _
                    data_for_print.Tables("rub_jai").Rows(i)("status_DB") = "d" Or _
                    data_for_print.Tables("rub_jai").Rows(i)("status_DB") = "e" Or _
                    data_for_print.Tables("rub_jai").Rows(i)("status_DB") = "m" Then

                    rairub_sum = rairub_sum + CInt(data_for_print.Tables("rub_jai").Rows(i)("rub_room_value_DB"))
                    raijai_water_sum = raijai_water_sum + CInt(data_for_print.Tables("rub_jai").Rows(i)("rub_water_value_DB"))
                    raijai_electric_sum = raijai_electric_sum + CInt(data_for_print.Tables("rub_jai").Rows(i)("rub_electric_value_DB"))
                    raijai_other_sum = raijai_other_sum + CInt(data_for_print.Tables("rub_jai").Rows(i)("jai_other_value_DB"))
                    rairub_water_protect_sum = rairub_water_protect_sum + CInt(data_for_print.Tables("rub_jai").Rows(i)("rub_water_protect_value_DB"))
                    rairub_center_sum = rairub_center_sum + CInt(data_for_print.Tables("rub_jai").Rows(i)("rub_center_value_DB"))

                    print_count = print_count + 1
                End If
            Next i

        End If

        Call PrintNow()
    End Sub

    ''' <summary>
    ''' Aborts with a message when no printer is installed. Otherwise it pages the dataset and sets
    ''' `start_index` and `stop_index` (1-based, inclusive) for each `Print` call.
    ''' </summary>
    Private Sub PrintNow()
        If IsInstallPrinter() = False Then
            MsgBox("ยังไม่มีการติดตั้งเครื่องพิมพ์ในเครื่องของคุณ", MsgBoxStyle.Information, "Printer Checked !")
            Exit Sub
        End If

        If print_state_now = "bainee" Then
            ' Option "1" prints two invoices per sheet, one print job per sheet. Option "2",
            ' further down, sends all rows in a single job.
            If bainee_print_all_opt_chk = "1" Then
                start_index = 1
                stop_index = 0

                Dim count_item As Integer
                Dim i As Integer

                count_item = data_for_print.Tables("bai_nee").Rows.Count
                ' Page count is the ceiling of rows divided by two. For 5 rows: (5-1)/2 = 2, and
                ' the remainder raises it to 3.
                If count_item >= 2 Then
                    i = ((count_item - (count_item Mod 2)) / 2)
                    If count_item Mod 2 <> 0 Then
                        i = i + 1
                    End If
                Else
                    stop_index = data_for_print.Tables("bai_nee").Rows.Count - 1
                    i = 1
                End If

                num_page = i
                MsgBox("โปรแกรมจะพิมพ์เอกสารทั้งหมด " & i & "แผ่น A4", MsgBoxStyle.Information, "รายละเอียดการพิมพ์")
                Dim ii As Integer
                For ii = 1 To num_page
                    ' Only the last page adds the remainder. Tracing 5 rows: page 1 has stop 2,
                    ' page 2 has stop 4, and page 3 has stop (2*2)+1 = 5, while start steps 1, 3,
                    ' 5. For 4 rows the last stop is 2+2 = 4. For 1 row the single page has stop
                    ' 0+1 = 1; for 0 rows, stop 0 gives an empty range.
                    If ii = num_page Then
                        If num_page = 1 Then
                            stop_index = ((num_page - 1) * 2) + data_for_print.Tables("bai_nee").Rows.Count
                            count_item = count_item - 2
                        Else
                            If data_for_print.Tables("bai_nee").Rows.Count Mod 2 = 0 Then
                                stop_index = ((num_page - 1) * 2) + 2
                                count_item = count_item - 2
                            Else
                                stop_index = ((num_page - 1) * 2) + (data_for_print.Tables("bai_nee").Rows.Count Mod 2)
                                count_item = count_item - 2
                            End If
                        End If
                    End If
                    If ii < num_page Then
                        stop_index = stop_index + 2
                        count_item = count_item - 2
                    End If

                    ' Page number read by the `PrintPage` handler while `Print` runs for this
                    ' sheet.
                    num_page_now = ii

                    prtDoc.DocumentName = "รายการใบแจ้งหนี้ หน้าที่" & ii
                    prtDialog.Document = prtDoc
                    prtDoc.Print()
                    ' The modal box holds the loop until the user confirms, so the next sheet is
                    ' only sent after the current one is cut off.
                    MsgBox("เครื่องพิมพ์กำลังพิมพ์เอกสารหน้าที่ " & ii & vbLf & "เมื่อ Printer พิมพ์เสร็จให้ตัดกระดาษออกแล้วกดตกลง", MsgBoxStyle.Information, "เครื่องพิมพ์")
                    start_index = start_index + 2
                Next ii
            ElseIf bainee_print_all_opt_chk = "2" Then
                start_index = 1
                ' One job covering rows 1 through the row count.
                stop_index = data_for_print.Tables("bai_nee").Rows.Count

                prtDoc.DocumentName = "รายการใบแจ้งหนี้"
                prtDialog.Document = prtDoc
                prtDoc.Print()
            End If

        ElseIf print_state_now = "rubjai" Then
            Dim DatSet As Object
            DatSet = "rub_jai"

            start_index = 1
            stop_index = 0

            Dim count_item As Integer
            Dim i As Integer

            count_item = data_for_print.Tables(DatSet).Rows.Count
            ' Same paging as the invoices with 24 rows per page. For 50 rows: (50-2)/24 = 2, plus
            ' 1 for the remainder, gives 3 pages. The stops are 24, 48, then 48+2 = 50, and the
            ' starts are 1, 25, 49.
            If count_item >= 24 Then
                i = ((count_item - (count_item Mod 24)) / 24)
                If count_item Mod 24 <> 0 Then
                    i = i + 1
                End If
            Else
                stop_index = data_for_print.Tables(DatSet).Rows.Count - 1
                i = 1
            End If

            num_page = i
            MsgBox("โปรแกรมจะพิมพ์เอกสารทั้งหมด " & i & "แผ่น A4", MsgBoxStyle.Information, "รายละเอียดการพิมพ์")

            Dim ii As Integer
            For ii = 1 To num_page
                If ii = num_page Then
                    If num_page = 1 Then
                        stop_index = ((num_page - 1) * 24) + data_for_print.Tables(DatSet).Rows.Count
                        count_item = count_item - 24
                    Else
                        If data_for_print.Tables(DatSet).Rows.Count Mod 24 = 0 Then
                            stop_index = ((num_page - 1) * 24) + 24
                            count_item = count_item - 24
                        Else
                            stop_index = ((num_page - 1) * 24) + (data_for_print.Tables(DatSet).Rows.Count Mod 24)
                            count_item = count_item - 24
                        End If
                    End If
                End If
                If ii < num_page Then
                    stop_index = stop_index + 24
                    count_item = count_item - 24
                End If

                num_page_now = ii

                prtDoc.DocumentName = "รายการรายรับรายจ่าย หน้าที่" & ii
                prtDialog.Document = prtDoc
                ' No confirmation between pages here, so every page of this report is sent to the
                ' printer back to back.
                prtDoc.Print()

                start_index = start_index + 24
            Next ii
        End If
    End Sub


End Class
