' Draws one printed page from a print-page event, choosing between two layouts by the form-level
' value print_state_now. With "bainee", each bai_nee row from start_index to stop_index becomes a
' full invoice, and the invoices stack down the page. With "rubjai", the rub_jai rows in the same
' range become lines of a monthly income and expense table, and the page where num_page_now equals
' num_page also gets a totals row and a profit summary. All output goes through AnyString,
' DrawTablePrt, DrawLinePrt and DrawBarcode, with x carried in j and y carried in break_page. The
' handler only reads shared form state (data_for_print, the index range, page counters, sums,
' user_now) and never sets e.HasMorePages, so that state must be ready before each page event.
Imports System.Drawing.Printing

Partial Public Class flat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The signature fits PrintDocument.PrintPage. Every mark goes onto e.Graphics, and only the
    ''' bai_nee, room, rub_jai and rub_jai_chk tables of data_for_print are read, plus one database
    ''' lookup per moved row in the report layout.
    ''' </summary>
    Private Sub StringToPrint_Print(ByVal sender As System.Object, ByVal e As PrintPageEventArgs)

        ' font_size is used only as a base x offset, not as a type size. The invoice margin i is
        ' derived from it as -30 + 112 = 82, and the report margin as -30 + 84 = 54.
        Dim font_size As Integer = -30
        Dim first_row As Integer = 0
        Dim j As Integer = font_size
        ' break_page is the running y coordinate. It starts at first_row (0), and each row of text
        ' adds one row pitch. It is never reset between invoices, so later invoices in the range
        ' are drawn further down the same page.
        Dim break_page As Integer = first_row
        Dim height_row As Integer = 11
        ' height_page is the row pitch (27 here, 28 in the report). Because it is an Object,
        ' arithmetic with it is late-bound, and height_row / 2 gives 5.5 rather than a truncated
        ' integer.
        Dim height_page As Object = 27
        'หาตำแหน่ง X
        Dim i As Object = font_size + 112
        'ความกว้าง
        Dim wide_table As Object = 572
        ' page_height keeps the row pitch as the base box height. Tall boxes are drawn as
        ' multiples of it, such as 12 or 13 rows for the invoice columns and 2 rows for the report
        ' header.
        Dim page_height As Object = height_page
        ' Today's date is split as text on "/". Index 0 is printed as the day, index 1 minus one
        ' indexes data_mount, and index 2 is printed as the year. The current culture's short date
        ' format must therefore be day/month/year with slashes, or the indexes shift or fall
        ' outside data_mount.
        Dim date_now As Object = CStr(Now.Date).Split("/")

        ' Any value of print_state_now other than "bainee" and "rubjai" draws nothing, leaving a
        ' blank page.
        If print_state_now = "bainee" Then

            'วนลูปปริ้นหน้า
            For k As Object = start_index - 1 To stop_index - 1

                'แต่ละหน้าระยะกระโดด
                j = font_size
                ' The title x is reset for each invoice to -30 + 310 = 280, inside the table that
                ' spans 82 to 654.
                j = j + 310

                'บรรทัดที่ 1
                ''ใบแจ้งหนี้
                break_page = break_page + height_page
                ' Each invoice adds one pitch before its title. The first invoice's title
                ' therefore sits at y 27, and later ones sit 540 units further down for each
                ' invoice before them.
                AnyString(e.Graphics, "ใบแจ้งหนี้ หอพักตัวอย่าง", height_row + 2, "b", j, break_page)

                break_page = break_page + height_page

                'บรรทัดที่2
                'เลขห้อง
                j = i + 5
                ' Second row x positions: label at 87, room number at 172, month label at 212,
                ' month text at 292. The print-date label follows at 422 plus lowlow, and its
                ' value 66 units further on.
                AnyString(e.Graphics, "หมายเลขห้อง:", height_row, "", j, break_page)

                j = j + 85
                AnyString(e.Graphics, data_for_print.Tables("bai_nee").Rows(k).Item("room_number_DB"), height_row, "", j, break_page)

                'กลยุทธการหาออกหรือเข้า
                j = j + 40
                ' ooo is a bracketed suffix added to the month text, and lowlow widens the gap
                ' after it so the print date does not overlap. Status "m" gets the move-out suffix
                ' and 20 extra units, and "o" gets the move-in suffix and 15. Any other status
                ' leaves the suffix empty and the print-date label at 422.
                Dim ooo As Object = ""
                Dim lowlow As Object = 0
                If data_for_print.Tables("bai_nee").Rows(k).Item("status_DB") = "m" Then
                    ooo = "(ย้ายออก)"
                    lowlow = lowlow + 20
                ElseIf data_for_print.Tables("bai_nee").Rows(k).Item("status_DB") = "o" Then
                    ooo = "(ย้ายเข้า)"
                    lowlow = lowlow + 15
                End If

                'บรรทัดที่3 ประจำเดือน
                AnyString(e.Graphics, "ประจำเดือน:", height_row, "", j, break_page)

                j = j + 80

                ' create_date_DB is split on "/". xx(1) is the month and xx(2) the year, as in
                ' date_now. xx is reused near the end for the payment-deadline note, so both
                ' places depend on this split.
                Dim xx As Object = CStr(data_for_print.Tables("bai_nee").Rows(k).Item("create_date_DB")).Split("/")
                ' data_mount is indexed with month minus one. A created month of "3" reads
                ' data_mount(2), and the late-bound subtraction converts the text to a number.
                AnyString(e.Graphics, data_mount(xx(1) - 1) & " " & xx(2) & ooo, height_row, "", j, break_page)

                'กำหนดการพิมพ์
                j = j + (130 + lowlow)
                'บรรทัดที่4
                AnyString(e.Graphics, "วันที่พิมพ์:", height_row, "", j, break_page)

                j = j + 66

                ' Str_Room becomes a suffix after the print date, taken from the room table's
                ' status for the same room number.
                Dim Str_Room As Object = ""
                Dim status As Object = ""
                ' Linear search through the room table. The first row with a matching
                ' room_number_DB decides the suffix and ends the loop through Exit For. Status "b"
                ' gives no suffix, and "c", "d" and "e" give bracketed room-type labels. No match,
                ' or any other status, leaves Str_Room empty.
                For index As Object = 0 To data_for_print.Tables("room").Rows.Count - 1

                    'ถ้าเลขห้องตรงกัน ให้หยุดถามห้อง
                    If data_for_print.Tables("bai_nee").Rows(k).Item("room_number_DB") = data_for_print.Tables("room").Rows(index).Item("room_number_DB") Then
                        'เช็คสถานะ
                        status = data_for_print.Tables("room").Rows(index).Item("status_DB") = "b"
                        If data_for_print.Tables("room").Rows(index).Item("status_DB") = "b" Then
                            Str_Room = ""
                        ElseIf data_for_print.Tables("room").Rows(index).Item("status_DB") = "c" Then
                            Str_Room = " " & "(ห้องแม่)"
                        ElseIf data_for_print.Tables("room").Rows(index).Item("status_DB") = "d" Then
                            Str_Room = " " & "(ห้องแม่บ้าน)"
                        ElseIf data_for_print.Tables("room").Rows(index).Item("status_DB") = "e" Then
                            Str_Room = " " & "(ห้องลูกน้อง)"
                        End If
                        Exit For
                    End If
                Next

                ' Prints day, month name and the year after the "พ.ศ." prefix. For example, a date
                ' split into "5", "3" and the year prints "5", data_mount(2) and the year,
                ' followed by any room suffix.
                AnyString(e.Graphics, date_now(0) & " " & data_mount(date_now(1) - 1) & " พ.ศ." & date_now(2) & Str_Room, height_row, "", j, break_page)

                ' The header row of the item table begins one pitch below the date row. Its y,
                ' called B below, anchors all the column boxes.
                break_page = break_page + height_page
                ' Box tops sit ((27 - 11) - 5.5) / 2 = 5.25 above the text y, so text is inset
                ' from the line above it. This strip runs from x 82 across 572 units, one row
                ' high.
                DrawTablePrt(e.Graphics, i, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_table, page_height)
                ' y_first_room is used as a width, not a y. The first column is 74 wide (27 * 2 +
                ' 20), and each of the other three columns is (572 - 74) / 3 = 166 wide.
                Dim y_first_room As Object = (height_page * 2) + 20
                'ลำดับ
                Dim func_bai_nee As Object = i
                ' The sequence column box is 12 rows (324) tall. It covers the header, the three
                ' single items and the two four-row meter items, ending just above the total row.
                DrawTablePrt(e.Graphics, i, break_page - (((height_page - height_row) - (height_row / 2)) / 2), y_first_room, page_height * 12)
                ' Column x positions are func_bai_nee = 82, func3 = 156, func4 = 322 and func5 =
                ' 488. Every item row writes its text at these plus 10.
                Dim func3 As Object = i + y_first_room

                'รายการ
                DrawTablePrt(e.Graphics, i + y_first_room, break_page - (((height_page - height_row) - (height_row / 2)) / 2), (wide_table - y_first_room) / 3, page_height * 12)
                ' The item column box is 12 rows tall like the sequence column, from x 156 with
                ' width 166.
                Dim func4 As Object = i + y_first_room + ((wide_table - y_first_room) / 3)

                'จำนวนหน่วย
                DrawTablePrt(e.Graphics, i + y_first_room + ((wide_table - y_first_room) / 3), break_page - (((height_page - height_row) - (height_row / 2)) / 2), (wide_table - y_first_room) / 3, page_height * 13)
                Dim func5 As Object = i + y_first_room + (2 * ((wide_table - y_first_room) / 3))

                'จำนวนเงิน
                DrawTablePrt(e.Graphics, i + y_first_room + (2 * ((wide_table - y_first_room) / 3)), break_page - (((height_page - height_row) - (height_row / 2)) / 2), (wide_table - y_first_room) / 3, page_height * 13)

                'หัวตาราง
                j = i + 18
                ' Header x positions are 100, 207, 365 and 532. They are set directly from i, so
                ' the j step after "ลำดับ" has no effect on them.
                AnyString(e.Graphics, "ลำดับ", height_row, "b", j, break_page)
                j = j + (height_page * 2)

                j = i + 125
                AnyString(e.Graphics, "รายการ", height_row, "b", j, break_page)

                j = i + 283
                AnyString(e.Graphics, "จำนวนหน่วย", height_row, "b", j, break_page)

                j = i + 450
                AnyString(e.Graphics, "จำนวนเงิน", height_row, "b", j, break_page)


                '' ชุดที่ 1
                break_page = break_page + height_page
                ' Each of items 1 to 3 gets a full-width 27-high row box. Its number goes at 92,
                ' its label at 166 and its amount at 498, while the unit column stays empty.
                DrawTablePrt(e.Graphics, i, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_table, page_height)

                'ลำดับ
                j = func_bai_nee + 10
                AnyString(e.Graphics, "1", height_row, "", j, break_page)

                'ค่าเช่าห้อง
                j = func3 + 10
                AnyString(e.Graphics, "ค่าเช่าห้อง", height_row, "", j, break_page)

                'จำนวนเงิน
                j = func5 + 10
                ' The amount comes straight from the field value. AnyString receives the object as
                ' it is stored, with no formatting here.
                AnyString(e.Graphics, data_for_print.Tables("bai_nee").Rows(k).Item("room_value_DB"), height_row, "", j, break_page)

                '' ชุดที่ 2
                break_page = break_page + height_page
                DrawTablePrt(e.Graphics, i, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_table, page_height)

                'ลำดับ
                j = func_bai_nee + 10
                AnyString(e.Graphics, "2", height_row, "", j, break_page)

                'ค่ารักษามิเตอร์น้ำ
                j = func3 + 10
                AnyString(e.Graphics, "ค่ารักษามิเตอร์น้ำ", height_row, "", j, break_page)

                'จำนวนเงิน
                j = func5 + 10
                AnyString(e.Graphics, data_for_print.Tables("bai_nee").Rows(k).Item("water_meter_value_DB"), height_row, "", j, break_page)


                '' ชุดที่ 3
                break_page = break_page + height_page
                DrawTablePrt(e.Graphics, i, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_table, page_height)

                'ลำดับ
                j = func_bai_nee + 10
                AnyString(e.Graphics, "3", height_row, "", j, break_page)

                'ค่าส่วนกลาง
                j = func3 + 10
                AnyString(e.Graphics, "ค่าส่วนกลาง", height_row, "", j, break_page)

                'จำนวนเงิน
                j = func5 + 10
                AnyString(e.Graphics, data_for_print.Tables("bai_nee").Rows(k).Item("center_value_DB"), height_row, "", j, break_page)


                '' ชุดที่ 4
                break_page = break_page + height_page
                Dim str_s As Object = ""
                ' The water item's box is 4 rows (108) tall. It holds the label row and the three
                ' reading rows below it, which get no boxes of their own.
                DrawTablePrt(e.Graphics, i, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_table, page_height * 4)

                'ลำดับ
                j = func_bai_nee + 10
                AnyString(e.Graphics, "4", height_row, "", j, break_page)

                'ค่าน้ำ
                j = func3 + 10
                AnyString(e.Graphics, "ค่าน้ำ", height_row, "", j, break_page)

                break_page = break_page + height_page

                j = func3 + 10
                AnyString(e.Graphics, "- จดครั้งก่อน", height_row, "", j, break_page)
                'จำนวนหน่วย
                j = func4 + 10
                ' Move-in rows (status "o") show "-" for all meter readings. Every other status
                ' prints the stored reading.
                If data_for_print.Tables("bai_nee").Rows(k).Item("status_DB") = "o" Then
                    str_s = "-"
                Else
                    str_s = data_for_print.Tables("bai_nee").Rows(k).Item("unit_water_first_DB")
                End If

                AnyString(e.Graphics, str_s, height_row, "", j, break_page)

                break_page = break_page + height_page

                j = func3 + 10
                AnyString(e.Graphics, "- จดครั้งสุดท้าย", height_row, "", j, break_page)

                'จำนวนหน่วย
                j = func4 + 10
                If data_for_print.Tables("bai_nee").Rows(k).Item("status_DB") = "o" Then
                    str_s = "-"
                Else
                    str_s = data_for_print.Tables("bai_nee").Rows(k).Item("unit_water_last_DB")
                End If
                AnyString(e.Graphics, str_s, height_row, "", j, break_page)

                break_page = break_page + height_page
                j = func3 + 10
                AnyString(e.Graphics, "- หน่วยที่เปลี่ยนแปลง", height_row, "", j, break_page)
                'จำนวนหน่วย
                j = func4 + 10

                If data_for_print.Tables("bai_nee").Rows(k).Item("status_DB") = "o" Then
                    str_s = "-"
                Else
                    ' Units used is the last reading minus the first, computed late-bound on the
                    ' field values. For example, 1250 and 1232 give 18. For status "o" the
                    ' subtraction is skipped and "-" is printed.
                    str_s = data_for_print.Tables("bai_nee").Rows(k).Item("unit_water_last_DB") - data_for_print.Tables("bai_nee").Rows(k).Item("unit_water_first_DB")
                End If
                AnyString(e.Graphics, str_s, height_row, "", j, break_page)

                'จำนวนเงิน
                j = func5 + 10
                ' The water amount goes on the label row's y advanced by three readings, so it
                ' lines up with the "units changed" row.
                AnyString(e.Graphics, data_for_print.Tables("bai_nee").Rows(k).Item("water_value_DB"), height_row, "", j, break_page)

                '' ชุดที่ 5
                break_page = break_page + height_page
                ' The electricity item repeats the water item's four-row layout and "o" rule, with
                ' the electric fields.
                DrawTablePrt(e.Graphics, i, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_table, page_height * 4)

                'ลำดับ
                j = func_bai_nee + 10
                AnyString(e.Graphics, "5", height_row, "", j, break_page)

                'ค่าไฟฟ้า
                j = func3 + 10
                AnyString(e.Graphics, "ค่าไฟฟ้า", height_row, "", j, break_page)
                break_page = break_page + height_page

                j = func3 + 10
                AnyString(e.Graphics, "- จดครั้งก่อน", height_row, "", j, break_page)
                'จำนวนหน่วย
                j = func4 + 10
                If data_for_print.Tables("bai_nee").Rows(k).Item("status_DB") = "o" Then
                    str_s = "-"
                Else
                    str_s = data_for_print.Tables("bai_nee").Rows(k).Item("unit_electric_first_DB")
                End If

                AnyString(e.Graphics, str_s, height_row, "", j, break_page)
                break_page = break_page + height_page

                j = func3 + 10
                AnyString(e.Graphics, "- จดครั้งสุดท้าย", height_row, "", j, break_page)
                'จำนวนหน่วย
                j = func4 + 10
                If data_for_print.Tables("bai_nee").Rows(k).Item("status_DB") = "o" Then
                    str_s = "-"
                Else
                    str_s = data_for_print.Tables("bai_nee").Rows(k).Item("unit_electric_last_DB")
                End If

                AnyString(e.Graphics, str_s, height_row, "", j, break_page)

                break_page = break_page + height_page

                j = func3 + 10
                AnyString(e.Graphics, "- หน่วยที่เปลี่ยนแปลง", height_row, "", j, break_page)
                'จำนวนหน่วย
                j = func4 + 10
                If data_for_print.Tables("bai_nee").Rows(k).Item("status_DB") = "o" Then
                    str_s = "-"
                Else
                    ' Same last-minus-first rule as for water, using the electric readings.
                    str_s = data_for_print.Tables("bai_nee").Rows(k).Item("unit_electric_last_DB") - data_for_print.Tables("bai_nee").Rows(k).Item("unit_electric_first_DB")
                End If
                AnyString(e.Graphics, str_s, height_row, "", j, break_page)

                'จำนวนเงิน
                j = func5 + 10
                AnyString(e.Graphics, data_for_print.Tables("bai_nee").Rows(k).Item("electric_value_DB"), height_row, "", j, break_page)

                '' ชุดที่ 6
                break_page = break_page + height_page

                j = func4 + 10
                ' The total row has no box of its own. It lies inside the 13-row unit and amount
                ' columns drawn at the start of the table.
                AnyString(e.Graphics, "รวมเงิน", height_row, "b", j, break_page)

                'จำนวนเงิน
                j = func5 + 10
                ' cal_total receives the whole data set and the row index k. Its result is printed
                ' in bold without further formatting.
                AnyString(e.Graphics, cal_total(data_for_print, k), height_row, "b", j, break_page)

                'ลายเซ็น
                break_page = break_page + height_page
                j = i
                ' The receiver signature line starts at x 82. The barcode follows at 82 + 310 =
                ' 392 on the same y.
                AnyString(e.Graphics, "ลงชื่อ                                   (ผู้รับเงิน)", height_row, "", j, break_page)
                j = j + 310

                'บาร์โค๊ด
                DrawBarcode(e.Graphics, data_for_print.Tables("bai_nee").Rows(k).Item("index_DB"), j, break_page, 1, 35)

                break_page = break_page + height_page

                j = i + 40
                ' The current user name is shown in brackets under the signature line, at x 122.
                AnyString(e.Graphics, "(" & user_now & ")", height_row, "b", j, break_page)

                break_page = break_page + height_page

                j = i
                ' The payment-deadline note appears only for rows whose status is none of "m", "o"
                ' or "y". j moves to 147 for the note text only inside this block.
                If (Not (data_for_print.Tables("bai_nee").Rows(k).Item("status_DB") = "m")) And (Not (data_for_print.Tables("bai_nee").Rows(k).Item("status_DB") = "o")) And (Not (data_for_print.Tables("bai_nee").Rows(k).Item("status_DB") = "y")) Then
                    AnyString(e.Graphics, "หมายเหตุ ", height_row, "b", j, break_page)
                    j = j + 65
                    ' ns takes the invoice month and wraps December to 0. data_mount(ns - 1 + 1)
                    ' is then data_mount(ns), the entry after the invoice month's own
                    ' data_mount(month - 1). Month 3 reads data_mount(3), and month 12 reads
                    ' data_mount(0).
                    Dim ns As Object = xx(1)
                    If ns = 12 Then
                        ns = 0
                    End If

                    AnyString(e.Graphics, "ชำระค่าห้องภายในวันที่ 1-5 " & data_mount(ns - 1 + 1) & " ชำระตั้งแต่วันที่ 6 " & data_mount(ns - 1 + 1) & "ขึ้นไป ปรับ วันละ 70.-บาท", height_row, "", j, break_page)
                End If

                ' For paid rows ("y"), j is still 82 because the deadline block was skipped. The
                ' paid-copy note uses paid_date_DB split day/month/year. The fine from
                ' find_charge(create date, paid date) is drawn at x 532 one row lower, without
                ' advancing break_page.
                If data_for_print.Tables("bai_nee").Rows(k).Item("status_DB") = "y" Then
                    Dim sss As Object = CStr(data_for_print.Tables("bai_nee").Rows(k).Item("paid_date_DB")).Split("/")

                    AnyString(e.Graphics, "(ใบแจ้งหนี้นี้ชำระเงินแล้วเมื่อวันที่ " & sss(0) & " " & data_mount(sss(1) - 1) & " " & sss(2) & " ถูกพิมพ์ขึ้นเพื่อสำเนาใบจริงเท่านั้น)", height_row, "b", j, break_page)
                    AnyString(e.Graphics, "ค่าปรับ " & find_charge(data_for_print.Tables("bai_nee").Rows(k).Item("create_date_DB"), data_for_print.Tables("bai_nee").Rows(k).Item("paid_date_DB")) & " บาท", height_row, "b", j + 450, break_page + height_page)
                End If

                ' Move-out and move-in rows get the paid-copy note only when paid_date_DB differs
                ' from today's date. The comparison is late-bound between the field and Now.Date.
                If (data_for_print.Tables("bai_nee").Rows(k).Item("status_DB") = "m") Or (data_for_print.Tables("bai_nee").Rows(k).Item("status_DB") = "o") Then

                    If Not data_for_print.Tables("bai_nee").Rows(k).Item("paid_date_DB") = Now.Date Then
                        Dim sss As Object = CStr(data_for_print.Tables("bai_nee").Rows(k).Item("paid_date_DB")).Split("/")
                        AnyString(e.Graphics, "(ใบแจ้งหนี้นี้ชำระเงินแล้วเมื่อวันที่ " & sss(0) & " " & data_mount(sss(1) - 1) & " " & sss(2) & " ถูกพิมพ์ขึ้นเพื่อสำเนาใบจริงเท่านั้น)", height_row, "b", j, break_page)
                    End If
                End If


                break_page = break_page + height_page
                j = i + 40
                ' The payer signature line is one row below the notes. With the final advance,
                ' each invoice moves break_page by 20 pitches, which is 540 units.
                AnyString(e.Graphics, "ลงชื่อ                                ผู้จ่ายเงิน  /วันที่จ่าย      /      /      ", height_row, "", j, break_page)
                break_page = break_page + height_page

            Next
        Else
            If print_state_now = "rubjai" Then

                ' The report resets the geometry with a 28 pitch, margin i = -30 + 84 = 54 and
                ' 90-wide columns. The table spans 8 * 90 = 720 units, from 54 to 774. Box tops
                ' here sit ((28 - 11) - 5.5) / 2 = 5.75 above the text.
                height_row = 11
                height_page = 28
                font_size = -30
                first_row = 0
                i = font_size + (height_page * 3)
                j = font_size
                Dim wide_col As Object = 90
                wide_table = wide_col * 8

                page_height = height_page

                '' เลขหน้า
                j = 725
                ' The page number has a fixed place (x 725, y 15), independent of break_page, and
                ' shows num_page_now as it is.
                AnyString(e.Graphics, "หน้าที่ " & num_page_now, height_row, "", j, 15)

                j = i + 285
                'หัวรายงาน
                break_page = break_page + height_page
                ' The title is at y 28 and the month line at y 56, both starting from break_page
                ' 0.
                AnyString(e.Graphics, "รายงานเงินสด รับ-จ่าย", height_row, "b", j, break_page)
                break_page = break_page + height_page

                j = i + 270
                ' The first rub_jai_chk row must exist. Its date_create_DB is split with a
                ' late-bound call, and index 0 is read as the month and index 1 as the year, so
                ' that text must be month/year.
                Dim LAKM As Object = data_for_print.Tables("rub_jai_chk").Rows(0).Item("date_create_DB").split("/")
                AnyString(e.Graphics, "เดือน  " & data_mount(LAKM(0) - 1) & "    พ.ศ. " & LAKM(1), height_row, "b", j, break_page)

                break_page = break_page + height_page
                j = i
                AnyString(e.Graphics, "ผู้ประกอบการ  นางสาว สมหญิง  ใจดี  นางสาว สมศรี  มีสุข  เลขประจำตัวประชาชน  0000000000000", height_row, "b", j, break_page)
                break_page = break_page + height_page
                AnyString(e.Graphics, "ชื่อสถานประกอบการ....................................................เลขประจำตัวผู้เสียภาษี..........................................", height_row, "b", j, break_page)
                ' The establishment name is drawn over the dotted field of the line above it, 150
                ' units in and 3 units higher.
                AnyString(e.Graphics, "หอพักตัวอย่าง", height_row, "b", j + 150, break_page - 3)


                ' Two advances leave one blank row. The table header's text y becomes 168 (28, 56,
                ' 84, 112, 140, 168).
                break_page = break_page + height_page
                break_page = break_page + height_page
                j = i
                ' The outer header box covers all 720 units and two rows. Column boxes go inside
                ' it: date at 54 (90 wide) and item at 144 (180 wide).
                DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_table, page_height * 2)

                DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height * 2)

                AnyString(e.Graphics, "วัน/เดือน/ปี", height_row, "b", j + 5, break_page)

                ''*******รายการ***********
                j = j + wide_col
                DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col * 2, page_height * 2)
                AnyString(e.Graphics, "รายการ", height_row, "b", j + 60, break_page)


                ''------- รายรับ ----------
                j = j + (wide_col * 2)

                ' The income group header spans three columns (270) on the first row. Room rent,
                ' water and electricity sit under it on the second row at x 324, 414 and 504.
                DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col * 3, page_height)
                AnyString(e.Graphics, "รายรับยังไม่หักส่วนต่าง(บาท)", height_row, "b", j + wide_col - 46, break_page)

                AnyString(e.Graphics, "ค่าห้องพัก", height_row, "b", j + 10, break_page + page_height)

                j = j + wide_col
                ' After j moves to 414, the expense header box is at 414 + 180 = 594, one row
                ' high. The other-expenses column sits under it on the second row.
                DrawTablePrt(e.Graphics, j + (2 * wide_col), break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height)
                AnyString(e.Graphics, "รายจ่าย(บาท)", height_row, "b", j + (2 * wide_col), break_page)

                DrawTablePrt(e.Graphics, j, break_page + height_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height)
                AnyString(e.Graphics, "ค่าน้ำ", height_row, "b", j + 25, break_page + height_page)

                j = j + wide_col
                DrawTablePrt(e.Graphics, j, break_page + height_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height)
                AnyString(e.Graphics, "ค่าไฟฟ้า", height_row, "b", j + 16, break_page + height_page)

                j = j + wide_col
                DrawTablePrt(e.Graphics, j, break_page + height_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height)
                AnyString(e.Graphics, "ค่าใช้จ่ายอื่นๆ", height_row, "b", j, break_page + height_page)

                j = j + wide_col
                ' The notes column at 684 is two rows high, because it has no group header above
                ' it.
                DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height * 2)
                AnyString(e.Graphics, "หมายเหตุ", height_row, "b", j + 12, break_page)


                ' Data rows start two rows below the header text, at y 224.
                break_page = break_page + (height_page * 2)

                ' sdghh holds the name of the rub_jai table. Lines that use the literal "rub_jai"
                ' read the same table and rows.
                Dim sdghh As Object = "rub_jai"
                For k As Object = start_index - 1 To stop_index - 1
                    j = i

                    DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height)

                    Dim xy As Object = ""
                    ' For move-out and move-in rows, the date column shows the related water
                    ' reading's date instead of create_date_DB.
                    If (data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "m") Or (data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "o") Then
                        Dim ds6 As DataSet

                        ds6 = New DataSet
                        ds6.Clear()
                        With conn1

                            ' conn1 is closed first if it is in any state other than Closed, so
                            ' Open does not fail on an already open connection. It is closed again
                            ' right after Fill.
                            If .State <> ConnectionState.Closed Then
                                .Close()
                            End If

                            .ConnectionString = strConn
                            .Open()
                        End With

                        ' The subquery finds the rub_jai row whose index_DB matches, and its
                        ' unit_water_ID_DB selects the unit_water row. OleDb binds "?" by
                        ' position, so the parameter name does not matter.
                        adap1 = New OleDb.OleDbDataAdapter("SELECT unit_water.date_DB FROM unit_water WHERE (unit_water.index_DB=(SELECT rub_jai.unit_water_ID_DB FROM rub_jai WHERE (rub_jai.index_DB=?)))", conn1)
                        adap1.SelectCommand.Parameters.AddWithValue("@index_DB", CStr(data_for_print.Tables("rub_jai").Rows(k).Item("index_DB")))
                        adap1.Fill(ds6, "unit_water")
                        conn1.Close()

                        ' Rows(0) needs the query to return a row. An empty result throws here and
                        ' ends the page event.
                        xy = ds6.Tables("unit_water").Rows(0).Item("date_DB")
                    Else
                        xy = data_for_print.Tables("rub_jai").Rows(k).Item("create_date_DB")
                    End If

                    AnyString(e.Graphics, xy, height_row, "", j + 5, break_page)
                    j = j + wide_col

                    DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col * 2, page_height)

                    AnyString(e.Graphics, "ห้อง " & data_for_print.Tables.Item(sdghh).Rows(k).Item("room_number_DB"), height_row, "", j + 5, break_page)
                    j = j + (wide_col * 2)

                    DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height)

                    'ค่าเช่าห้อง
                    If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "a" Then
                        xy = "ห้องว่าง"
                    Else
                        If (data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "b") Or (data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "e") Then
                            xy = data_for_print.Tables.Item(sdghh).Rows(k).Item("rub_room_value_DB")
                        Else
                            If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "c" Then
                                xy = "แม่"
                            Else
                                If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "d" Then
                                    xy = "แม่บ้าน"
                                Else
                                    If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "m" Then
                                        xy = data_for_print.Tables.Item(sdghh).Rows(k).Item("rub_room_value_DB")
                                    Else
                                        If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "o" Then
                                            xy = data_for_print.Tables.Item(sdghh).Rows(k).Item("rub_room_value_DB")
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                    AnyString(e.Graphics, xy, height_row, "", j + 5, break_page)

                    j = j + wide_col

                    ' ค่าน้ำ
                    DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height)

                    ' Water cell: "a" and "c" print "0". "b", "e", "d", "m" and "o" print
                    ' rub_water_value_DB, so "d" rows show water even though their rent cell is a
                    ' label.
                    If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "a" Then
                        xy = "0"
                    Else
                        If (data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "b") Or (data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "e") Then
                            xy = data_for_print.Tables.Item(sdghh).Rows(k).Item("rub_water_value_DB")
                        Else
                            If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "c" Then
                                xy = "0"
                            Else
                                If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "d" Then
                                    xy = data_for_print.Tables.Item(sdghh).Rows(k).Item("rub_water_value_DB")
                                Else
                                    If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "m" Then
                                        xy = data_for_print.Tables.Item(sdghh).Rows(k).Item("rub_water_value_DB")
                                    Else
                                        If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "o" Then
                                            xy = data_for_print.Tables.Item(sdghh).Rows(k).Item("rub_water_value_DB")
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                    AnyString(e.Graphics, xy, height_row, "", j + 5, break_page)

                    ' ค่าไฟฟ้า
                    j = j + wide_col

                    DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height)


                    ' Electricity cell uses the same status mapping as water, with
                    ' rub_electric_value_DB.
                    If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "a" Then
                        xy = "0"
                    Else
                        If (data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "b") Or (data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "e") Then
                            xy = data_for_print.Tables.Item(sdghh).Rows(k).Item("rub_electric_value_DB")
                        Else
                            If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "c" Then
                                xy = "0"
                            Else
                                If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "d" Then
                                    xy = data_for_print.Tables.Item(sdghh).Rows(k).Item("rub_electric_value_DB")
                                Else
                                    If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "m" Then
                                        xy = data_for_print.Tables.Item(sdghh).Rows(k).Item("rub_electric_value_DB")
                                    Else
                                        If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "o" Then
                                            xy = data_for_print.Tables.Item(sdghh).Rows(k).Item("rub_electric_value_DB")
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                    AnyString(e.Graphics, xy, height_row, "", j + 5, break_page)

                    ' ค่าใช้จ่ายอื่นๆ
                    j = j + wide_col

                    DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height)

                    ' Other-expenses cell uses the same mapping again, with jai_other_value_DB.
                    If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "a" Then
                        xy = "0"
                    Else
                        If (data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "b") Or (data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "e") Then
                            xy = data_for_print.Tables.Item(sdghh).Rows(k).Item("jai_other_value_DB")
                        Else
                            If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "c" Then
                                xy = "0"
                            Else
                                If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "d" Then
                                    xy = data_for_print.Tables.Item(sdghh).Rows(k).Item("jai_other_value_DB")
                                Else
                                    If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "m" Then
                                        xy = data_for_print.Tables.Item(sdghh).Rows(k).Item("jai_other_value_DB")
                                    Else
                                        If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "o" Then
                                            xy = data_for_print.Tables.Item(sdghh).Rows(k).Item("jai_other_value_DB")
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                    AnyString(e.Graphics, xy, height_row, "", j + 5, break_page)

                    ' หมายเหตุ
                    j = j + wide_col

                    DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height)
                    xy = ""
                    ' Moving back 5 and then adding 5 puts note text at the column's left edge,
                    ' where other cells are inset by 5.
                    j = j - 5

                    ' Only "m" and "o" rows get a note, for leaving or moving in mid-month. Other
                    ' statuses leave the cell blank.
                    If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "m" Then
                        xy = "ออกกลางเดือน"
                    Else
                        If data_for_print.Tables.Item(sdghh).Rows(k).Item("status_DB") = "o" Then
                            xy = "เข้ากลางเดือน"
                        End If
                    End If

                    AnyString(e.Graphics, xy, height_row, "", j + 5, break_page)
                    j = j + wide_col

                    ' Each data row adds one 28 pitch with no page-height check. How many rows fit
                    ' on a page depends only on the start_index to stop_index range.
                    break_page = break_page + height_page

                Next


                ' The totals row and summary are drawn only on the last page, when num_page_now
                ' equals num_page.
                If num_page_now = num_page Then
                    j = i

                    DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height)

                    ' The empty strings keep the call pattern for the date and notes cells, while
                    ' their boxes still complete the row.
                    AnyString(e.Graphics, "", height_row, "b", j + 5, break_page)
                    j = j + wide_col

                    DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col * 2, page_height)

                    AnyString(e.Graphics, "ผลรวม", height_row, "b", j + 5, break_page)
                    j = j + (wide_col * 2)

                    DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height)
                    ' The sum fields are printed as they stand. Nothing here adds up the rows, so
                    ' they cover whatever was summed before printing.
                    AnyString(e.Graphics, rairub_sum, height_row, "b", j + 5, break_page)

                    j = j + wide_col

                    DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height)
                    AnyString(e.Graphics, raijai_water_sum, height_row, "b", j + 5, break_page)

                    j = j + wide_col
                    DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height)
                    AnyString(e.Graphics, raijai_electric_sum, height_row, "b", j + 5, break_page)

                    j = j + wide_col
                    DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height)
                    AnyString(e.Graphics, raijai_other_sum, height_row, "b", j + 5, break_page)

                    j = j + wide_col
                    DrawTablePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), wide_col, page_height)
                    AnyString(e.Graphics, "", height_row, "b", j + 5, break_page)

                    j = j + wide_col

                    break_page = break_page + height_page
                    j = i

                    ' Summary layout: the heading is at x 84, the underlined group labels at 124,
                    ' the item labels at 174, and the amounts at 54 + 450 = 504.
                    AnyString(e.Graphics, "สรุป", height_row, "b", j + 30, break_page)
                    AnyString(e.Graphics, "รายรับ", height_row, "u", j + 30 + 40, break_page)
                    AnyString(e.Graphics, "ค่าเช่าห้อง", height_row, "", j + 30 + 40 + 50, break_page)

                    j = j + (wide_col * 5)
                    AnyString(e.Graphics, rairub_sum, height_row, "", j, break_page)


                    break_page = break_page + height_page
                    j = i
                    AnyString(e.Graphics, "ค่าน้ำ", height_row, "", j + 30 + 40 + 50, break_page)


                    j = j + (wide_col * 5)
                    AnyString(e.Graphics, raijai_water_sum, height_row, "", j, break_page)


                    break_page = break_page + height_page
                    j = i
                    AnyString(e.Graphics, "ค่าไฟฟ้า", height_row, "", j + 30 + 40 + 50, break_page)


                    j = j + (wide_col * 5)
                    AnyString(e.Graphics, raijai_electric_sum, height_row, "", j, break_page)

                    break_page = break_page + height_page
                    j = i
                    ' print_count is shown as the number of rooms that the meter-maintenance and
                    ' common-fee totals cover.
                    AnyString(e.Graphics, "ค่ารักษามิเตอร์น้ำ " & print_count & " ห้อง รวม", height_row, "", j + 30 + 40 + 50, break_page)


                    j = j + (wide_col * 5)
                    AnyString(e.Graphics, rairub_water_protect_sum, height_row, "", j, break_page)

                    break_page = break_page + height_page
                    j = i
                    AnyString(e.Graphics, "ค่าส่วนกลาง " & print_count & " ห้อง รวม", height_row, "", j + 30 + 40 + 50, break_page)


                    j = j + (wide_col * 5)
                    AnyString(e.Graphics, rairub_center_sum, height_row, "", j, break_page)

                    break_page = break_page + height_page
                    j = i

                    AnyString(e.Graphics, "รายจ่าย", height_row, "u", j + 30 + 40, break_page)
                    AnyString(e.Graphics, "ค่าใช้จ่ายอื่นๆ", height_row, "", j + 30 + 40 + 50, break_page)

                    j = j + (wide_col * 5)
                    AnyString(e.Graphics, raijai_other_sum, height_row, "", j, break_page)

                    break_page = break_page + height_page
                    j = i
                    AnyString(e.Graphics, "ฉะนั้นกำไรจากการประกอบกิจการ", height_row, "b", j + 30, break_page)
                    j = j + (wide_col * 5)
                    ' A single line above the profit figure (5.75 above the text) and a double
                    ' line below it, 23 and 25 units down (2 * (17 - 5.5) = 23), frame the result.
                    DrawLinePrt(e.Graphics, j, break_page - (((height_page - height_row) - (height_row / 2)) / 2), j + wide_col, break_page - (((height_page - height_row) - (height_row / 2)) / 2))
                    ' Profit adds rent, common fees, meter maintenance, water and electricity,
                    ' then subtracts other expenses. Water and electricity count as income,
                    ' matching their place under the income header.
                    AnyString(e.Graphics, rairub_sum + rairub_center_sum + rairub_water_protect_sum + raijai_water_sum + raijai_electric_sum - raijai_other_sum, height_row, "", j, break_page)
                    DrawLinePrt(e.Graphics, j, break_page + (2 * ((height_page - height_row) - (height_row / 2))), j + wide_col, break_page + (2 * ((height_page - height_row) - (height_row / 2))))
                    DrawLinePrt(e.Graphics, j, break_page + (2 * ((height_page - height_row) - (height_row / 2))) + 2, j + wide_col, break_page + (2 * ((height_page - height_row) - (height_row / 2))) + 2)

                    break_page = break_page + height_page
                    j = i
                    ' The report number comes from ID_DB of the first rub_jai_chk row, the same
                    ' row that gave the month in the header.
                    AnyString(e.Graphics, "(รายงานหมายเลขที่: " & data_for_print.Tables("rub_jai_chk").Rows(0).Item("ID_DB") & ")", height_row, "", j, break_page)

                End If
            End If
        End If
    End Sub
End Class
