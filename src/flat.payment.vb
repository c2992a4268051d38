' Drives the invoice screen of the flat form: it lists every invoice, marks one as paid, and
' prints invoice batches or the monthly cash report. Every database step reopens the shared conn1
' with strConn and fills a new DataSet through the shared adap1. Paying rewrites the invoice row
' with status "y" and then rebuilds the list. Each print handler first sets print_state_now, then
' loads its rows into data_for_print, calls Process_prt, and finally resets print_state_now to an
' empty string. The handlers read the month key from fields 1 and 2 of today's date string split
' on "/".
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Drawing.Graphics
Partial Public Class flat
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Rebuilds bainee_view_list from the whole bai_nee table, one row per invoice, and turns
    ''' status codes and stored dates into display text.
    ''' </summary>
    Private Sub process_view_bainee()
        Dim year As Object
        Dim i As Object
        Dim data_stta As Object
        Dim data_date As Object
        Dim date_block As Object
        Dim data As DataSet
        'เปิดฐานข้อมูล
        With conn1
            If .State = ConnectionState.Open Then
                conn1.Close()
            End If
            .ConnectionString = strConn
            .Open()
        End With
        Try

        'สั่งคำสั่ง
        date_block = CStr(Now.Date).Split("/")
        data = New DataSet
        data.Clear()
        adap1 = New OleDbDataAdapter("SELECT * FROM bai_nee_chk WHERE (date_create_DB='" & date_block(0 + 1) & "/" & date_block(0 + 2) & "')", conn1)
        adap1.Fill(data, "bai_nee_chk")

        adap1 = New OleDbDataAdapter("SELECT * FROM bai_nee ORDER by room_number_DB", conn1)
        adap1.Fill(data, "bai_nee")

        ' ListView.Clear removes columns as well as items, so the five columns are added again on
        ' every call and repeated refreshes never stack duplicate columns.
        With bainee_view_list
            'เคลียร์ cols ของ view
            .Clear()

            'ใส่ cols ให้ list 
            .Columns.Add("รหัสใบแจ้งหนี้", 100, HorizontalAlignment.Left)
            .Columns.Add("หมายเลขห้อง", 80, HorizontalAlignment.Left)
            .Columns.Add("ประจำเดือน", 100, HorizontalAlignment.Left)
            .Columns.Add("สถานะการจ่ายเงิน", 112, HorizontalAlignment.Left)
            .Columns.Add("วันที่ชำระ", 112, HorizontalAlignment.Left)

            'ตั้งค่าจอแสดงผล
            .View = View.Details
            .GridLines = True
        End With

        Dim LvItm As ListViewItem


        data_date = ""
        Dim j As Object
        For i = 0 To data.Tables("bai_nee").Rows.Count - 1

            ' create_date_DB is split on "/", and field 1 (month number) and field 2 (year) build
            ' the month column; for example "1/3/2567" gives data_mount(2) & " 2567".
            year = data.Tables("bai_nee").Rows(i).Item("create_date_DB").split("/")

            data_stta = data.Tables("bai_nee").Rows(i).Item("status_DB")
            ' Codes n, y, m and o get Thai labels. Any other code is shown exactly as stored,
            ' because data_stta keeps the raw value.
            If data.Tables("bai_nee").Rows(i).Item("status_DB") = "n" Then
                data_stta = "ยังไม่ได้ชำระ"
            ElseIf data.Tables("bai_nee").Rows(i).Item("status_DB") = "y" Then
                data_stta = "ชำระแล้ว"
            ElseIf data.Tables("bai_nee").Rows(i).Item("status_DB") = "m" Then
                data_stta = "ย้ายออกระหว่างเดือน"
            ElseIf data.Tables("bai_nee").Rows(i).Item("status_DB") = "o" Then
                data_stta = "ย้ายเข้าระหว่างเดือน"
            End If
            ' Only paid invoices ("y") show a payment date, formatted as day, month name and year
            ' from paid_date_DB. Every other status shows "-".
            If data.Tables("bai_nee").Rows(i).Item("status_DB") = "y" Then

                j = CStr(data.Tables("bai_nee").Rows(i).Item("paid_date_DB")).Split("/")
                data_date = j(0 + 0) & " " & data_mount(j(0 + 1) - 1) & " " & j(0 + 2)
            Else
                data_date = "-"
            End If


            ' The five cells follow the column order added above: invoice code, room, month,
            ' payment status and payment date.
            Dim arr As String() = New String(4) {}             'เก็บข้อมูลสมาชิกในแต่ละ row

            arr(0) = data.Tables("bai_nee").Rows(i).Item("index_DB")
            arr(1) = data.Tables("bai_nee").Rows(i).Item("room_number_DB")
            arr(2) = data_mount(year(0 + 1) - 1) & " " & year(0 + 2)
            arr(3) = data_stta
            arr(4) = data_date

            LvItm = New ListViewItem(arr)
            bainee_view_list.Items.Add(LvItm)
        Next

        ' Descending sort compares the item text, which is the invoice code, as strings. This
        ' replaces the room-number order from the query.
        bainee_view_list.Sorting = SortOrder.Descending
        bainee_view_list.Sort()

        Finally
            conn1.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Marks the invoice held in the first row of ds_bainee_open as paid by deleting it and
    ''' inserting it again with status "y", the amount from show7 and today's date. On success it
    ''' refreshes the list, clears the display fields and relocks editing. That dataset must already
    ''' hold a row, or the Catch shows the error.
    ''' </summary>
    Private Sub process_bainee_paid_cash()
        Try
            Dim data_date As Object
            Dim cmda As Object
            Dim sqlc As Object
            'เปิดฐานข้อมูล
            With conn1
                If .State <> ConnectionState.Closed Then
                    conn1.Close()
                End If
                .ConnectionString = strConn
                .Open()
            End With

            Dim row As DataRow = ds_bainee_open.Tables("bai_nee").Rows(0)

            'ลบใบแจ้งหนี้ทิ้งแชร์ไฟล์ตาราง
            sqlc = "DELETE * FROM bai_nee WHERE (index_DB=?)"
            ' The delete and the insert share one transaction. If anything throws before Commit,
            ' the connection is closed without committing, which rolls the delete back, so the
            ' invoice is never lost.
            Dim tran As OleDbTransaction = conn1.BeginTransaction()
            cmda = New OleDbCommand(sqlc, conn1, tran)
            cmda.Parameters.AddWithValue("@index_DB", "" & row.Item("index_DB"))
            cmda.ExecuteNonQuery()

            'สั่งคำสั่ง
            Dim values As String() = New String() { _
                "" & row.Item("index_DB"), _
                "" & row.Item("room_number_DB"), _
                "" & row.Item("create_date_DB"), _
                "y", _
                "" & row.Item("room_value_DB"), _
                "" & row.Item("water_meter_value_DB"), _
                "" & row.Item("center_value_DB"), _
                "" & row.Item("water_value_DB"), _
                "" & row.Item("electric_value_DB"), _
                "" & row.Item("unit_water_first_DB"), _
                "" & row.Item("unit_water_last_DB"), _
                "" & row.Item("unit_electric_first_DB"), _
                "" & row.Item("unit_electric_last_DB"), _
                "" & CInt(show7.Text), _
                "" & row.Item("ID_DB"), _
                "" & Now.Date, _
                "" & row.Item("unit_water_ID_DB"), _
                "" & row.Item("unit_electric_ID_DB"), _
                "" & Convert_for_compare_date(row.Item("create_date_DB"))}

            ' The values array holds 19 entries in a fixed order, so bainee_cols must name 19
            ' columns in that same order. CInt(show7.Text) throws on empty or non-numeric text,
            ' which ends in the Catch before anything is committed.
            sqlc = "INSERT INTO bai_nee (" & bainee_cols & ") VALUES ("
            ' Adds one "?" per value, separated by commas, so 19 values give "VALUES (?,?,…,?)"
            ' with 19 markers.
            For k As Integer = 0 To values.Length - 1
                If k > 0 Then
                    sqlc = sqlc & ","
                End If
                sqlc = sqlc & "?"
            Next
            sqlc = sqlc & ")"

            'เพิ่มข้อมูล
            cmda = New OleDbCommand(sqlc, conn1, tran)
            ' OleDb binds "?" markers by position and ignores the "@p" names, so the parameter
            ' order must match the values order.
            For k As Integer = 0 To values.Length - 1
                cmda.Parameters.AddWithValue("@p" & k, values(k))
            Next
            cmda.ExecuteNonQuery()
            tran.Commit()
            conn1.Close()

            ' The confirmation message takes its month and year from the invoice's create_date_DB,
            ' not from today's date.
            data_date = CStr(ds_bainee_open.Tables("bai_nee").Rows(0).Item("create_date_DB")).Split("/")
            MsgBox("ห้อง " & ds_bainee_open.Tables("bai_nee").Rows(0).Item("room_number_DB") & "ได้ชำระค่าห้องพักประจำเดือน" & _
            data_mount(data_date(0 + 1) - 1) & " พ.ศ." & data_date(0 + 2) & " เป็นที่เรียบร้อยแล้ว", MsgBoxStyle.Information, "แฟลต")

            'เรียกใช้ list view remind 
            process_view_bainee()

            ' The form is reset to wait for the next invoice code: both action buttons are
            ' disabled, every display field is emptied, and focus returns to the code box.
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
            lock_bainee_edit()
            bainee_paid_ID_txt.SelectAll()

        Catch
            ' Error number 5 shows the database message; any other failure shows its description. Finally
            ' closes the connection in every case.
            If Err.Number = 5 Then
                MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                conn1.Close()

            Else
                MsgBox(Err.Description, MsgBoxStyle.Critical, "ข้อผิดพลาด")
            End If
        Finally
            conn1.Close()
        End Try
    End Sub
    Private Sub bainee_paid_cash_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bainee_paid_cash_btn.Click
        process_bainee_paid_cash()
    End Sub
    ''' <summary>
    ''' Enter with a non-empty box upper-cases the code before process_bainee_open looks it up, so
    ''' codes typed in lower case still match.
    ''' </summary>
    Private Sub bainee_paid_ID_txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bainee_paid_ID_txt.KeyDown
        If e.KeyCode = Keys.Enter And bainee_paid_ID_txt.Text <> "" Then
            bainee_paid_ID_txt.Text = UCase(bainee_paid_ID_txt.Text)
            process_bainee_open()
        End If
    End Sub
    Private Sub bainee_search_room_number_txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bainee_search_room_number_txt.KeyDown
        If e.KeyCode = Keys.Enter And bainee_search_room_number_txt.Text <> "" Then
            process_bainee_search()
        End If
    End Sub
    Private Sub bainee_print_again_ID_txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bainee_print_again_ID_txt.KeyDown
        If e.KeyCode = Keys.Enter And bainee_print_again_ID_txt.Text <> "" Then
            bainee_print_again_ID_txt.Text = UCase(bainee_print_again_ID_txt.Text)
            process_bainee_print_again(bainee_print_again_ID_txt.Text)
        End If
    End Sub
    ''' <summary>
    ''' Leaving the box upper-cases the text, so the button path and the Enter path both pass the
    ''' same form of the code.
    ''' </summary>
    Private Sub bainee_print_again_ID_txt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles bainee_print_again_ID_txt.Leave
        bainee_print_again_ID_txt.Text = UCase(bainee_print_again_ID_txt.Text)

    End Sub

    ''' <summary>
    ''' After confirmation, prints every invoice in one creation batch. The batch is found through
    ''' bai_nee_chk, using this month's key if this_mounth_Is_created_bainee returns true, or else
    ''' the previous month's key.
    ''' </summary>
    Private Sub bainee_print_all_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bainee_print_all_btn.Click
        If MsgBox("คุณต้องการพิมพ์ใบแจ้งหนี้ชุดนี้ใช่หรือไม่", MsgBoxStyle.YesNo, "แฟลต") = MsgBoxResult.Yes Then
            print_state_now = "bainee"

            Dim data As DataSet
            Dim sp_date As Object

            'กำหนดตัวแปล ปี เดือน

            sp_date = CStr(Now.Date).Split("/")
            data = New DataSet
            data.Clear()

            'เช๊คดูว่าออกเดือนนี้ยัง
            If Not this_mounth_Is_created_bainee() Then
                Dim year As Integer
                Dim mounth As Integer
                ' year takes field 1 and mounth takes field 2, so the key becomes (field 1 −
                ' 1)/field 2, the previous month. For March 2567 that is "2/2567". In January,
                ' year becomes 13 and mounth drops by one, giving "12/2566".
                year = sp_date(0 + 1)
                mounth = sp_date(0 + 2)
                If sp_date(0 + 1) = 1 Then
                    year = 13
                    mounth = mounth - 1
                End If

                With conn1
                    If .State <> ConnectionState.Closed Then
                        conn1.Close()
                    End If
                    .ConnectionString = strConn
                    .Open()
                End With

                adap1 = New OleDbDataAdapter("SELECT * FROM bai_nee_chk WHERE (date_create_DB='" & year - 1 & "/" & mounth & "')", conn1)
                adap1.Fill(data, "bai_nee_chk")

                conn1.Close()

            Else
                'เปิดฐานข้อมูล
                With conn1
                    If .State <> ConnectionState.Closed Then
                        conn1.Close()
                    End If
                    .ConnectionString = strConn
                    .Open()

                End With

                'สั่งคำสั่ง
                adap1 = New OleDbDataAdapter("SELECT * FROM bai_nee_chk WHERE (date_create_DB='" & sp_date(0 + 1) & "/" & sp_date(0 + 2) & "')", conn1)
                adap1.Fill(data, "bai_nee_chk")

                conn1.Close()
            End If

            ' If no batch row matches the key, nothing is printed and no message appears, but
            ' print_state_now is still reset below.
            If data.Tables("bai_nee_chk").Rows.Count <> 0 Then

                ' conn1 is already closed at this point. DataAdapter.Fill opens a closed
                ' connection itself and closes it again afterwards, so these fills still work. The
                ' batch ID_DB comes from the first matching bai_nee_chk row.
                adap1 = New OleDbDataAdapter("SELECT * FROM bai_nee WHERE (ID_DB=?) ORDER by index_DB", conn1)
                adap1.SelectCommand.Parameters.AddWithValue("@ID_DB", "" & data.Tables("bai_nee_chk").Rows(0).Item("ID_DB"))
                adap1.Fill(data, "bai_nee")

                adap1 = New OleDbDataAdapter("SELECT room_number_DB, status_DB, name_DB, lastname_DB FROM room ORDER by room_number_DB", conn1)
                adap1.Fill(data, "room")

                ' data_for_print is cleared and then pointed at the new DataSet, so Process_prt
                ' reads the bai_nee and room tables loaded here.
                data_for_print.Clear()
                data_for_print = data

                Process_prt()

            End If

            ' print_state_now is reset even when nothing was printed.
            print_state_now = ""

        End If
    End Sub
    ''' <summary>
    ''' Reprints one invoice by its code after confirmation. It loads that bai_nee row and the whole
    ''' room table, and prints only if the code matched a row. An empty code skips the lookup and
    ''' clears the text box.
    ''' </summary>
    Private Sub process_bainee_print_again(ByVal bainee_id As String)
        If MsgBox("คุณต้องการพิมพ์ใบแจ้งหนี้รหัสนี้ใช่หรือไม่", MsgBoxStyle.YesNo, "แฟลต") = MsgBoxResult.Yes Then
            print_state_now = "bainee"

            If bainee_id <> "" Then
                Dim data As DataSet
                Dim sp_date As Object

                'เปิดฐานข้อมูล
                With conn1
                    If .State <> ConnectionState.Closed Then
                        conn1.Close()
                    End If
                    .ConnectionString = strConn
                    .Open()
                End With

                'กำหนดตัวแปล ปี เดือน

                sp_date = CStr(Now.Date).Split("/")
                data = New DataSet
                data.Clear()
                'เปิดฐานข้อมูลใบแจ้งหนี้
                adap1 = New OleDbDataAdapter("SELECT * FROM bai_nee WHERE (index_DB=?)", conn1)
                adap1.SelectCommand.Parameters.AddWithValue("@index_DB", bainee_id)
                adap1.Fill(data, "bai_nee")


                'เปิดฐานข้อมูลห้อง
                adap1 = New OleDbDataAdapter("SELECT * FROM room", conn1)
                adap1.Fill(data, "room")

                conn1.Close()

                If data.Tables("bai_nee").Rows.Count <> 0 Then

                    data_for_print.Clear()
                    data_for_print = data

                    Process_prt()

                End If
            Else
                bainee_print_again_ID_txt.Text = ""
            End If

            print_state_now = ""
        End If
    End Sub
    Private Sub bainee_print_again_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bainee_print_again_btn.Click
        process_bainee_print_again(UCase(bainee_print_again_ID_txt.Text))
    End Sub

    ''' <summary>
    ''' After confirmation, prints the current month's income and expense report. It finds the batch
    ''' in rub_jai_chk by this month's key and loads its rub_jai rows, ordered by room and then by
    ''' index descending.
    ''' </summary>
    Private Sub rubjai_print_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rubjai_print_btn.Click
        If MsgBox("คุณต้องการพิมพ์ใบรายงานเงินสด รายรับ รายจ่ายนี้ใช่หรือไม่", MsgBoxStyle.YesNo, "แฟลต") = MsgBoxResult.Yes Then
            print_state_now = "rubjai"
            'เปิดฐานข้อมูล
            With conn1
                If .State <> ConnectionState.Closed Then
                    conn1.Close()
                End If
                .ConnectionString = strConn
                .Open()
            End With

            Dim date_block As Object = CStr(Now.Date).Split("/")
            Dim data As DataSet = New DataSet
            data.Clear()

            'เช๊คดูว่าออกเดือนนี้ยัง
            'สั่งคำสั่ง
            adap1 = New OleDbDataAdapter("SELECT * FROM rub_jai_chk WHERE (date_create_DB='" & date_block(0 + 1) & "/" & date_block(0 + 2) & "')", conn1)
            adap1.Fill(data, "rub_jai_chk")

            conn1.Close()

            If data.Tables("rub_jai_chk").Rows.Count <> 0 Then
                'เปิดฐานข้อมูล
                With conn1
                    If .State <> ConnectionState.Closed Then
                        conn1.Close()
                    End If
                    .ConnectionString = strConn
                    .Open()
                End With

                adap1 = New OleDbDataAdapter("SELECT * FROM rub_jai WHERE (ID_DB=?)ORDER by room_number_DB ,index_DB DESC", conn1)
                adap1.SelectCommand.Parameters.AddWithValue("@ID_DB", "" & data.Tables("rub_jai_chk").Rows(0).Item("ID_DB"))
                adap1.Fill(data, "rub_jai")

                conn1.Close()
                data_for_print.Clear()
                data_for_print = data
                ' The four running totals are set to zero just before Process_prt, so every print
                ' starts its sums from nothing.
                rairub_sum = 0
                raijai_water_sum = 0
                raijai_electric_sum = 0
                raijai_other_sum = 0
                Process_prt()

            Else
                ' If no report batch exists for this month, a warning is shown instead of
                ' printing.
                MsgBox("ใบรายงานเงินสดประจำเดือนปีดังกล่าวยังไม่ถูกสร้าง", MsgBoxStyle.Exclamation, "แฟลต")
            End If

            print_state_now = ""
        End If

    End Sub
    Private Sub rubjai_create_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rubjai_create_btn.Click
        create_rubjai()

    End Sub

    ''' <summary>
    ''' If opt1 is unchecked while opt2 is also unchecked, opt1 is checked again, so one of the two
    ''' print options always stays selected.
    ''' </summary>
    Private Sub bainee_print_all_opt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bainee_print_all_opt1.CheckedChanged
        If Not bainee_print_all_opt1.Checked And Not bainee_print_all_opt2.Checked Then
            bainee_print_all_opt1.Checked = True
        End If
    End Sub
#End Region

End Class
