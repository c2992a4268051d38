' The flat form's tab 0 (rent collection) and tab 1 (cash report): jobs 24-32 of the job list.
' Dates are the program's: CStr(Now.Date) under th-TH is d/M/yyyy in the Buddhist era.
Public Class FlatBillingTests

    ' Signs in and runs the test on the flat form opened from the main menu.
    Private Sub With_flat(test As Action(Of flat))
        ' Signs in as admin each time; the cast throws if the menu gives back a form of another
        ' type.
        Sign_in("admin", "admin")
        test(CType(Open_from_menu(xmain_start.menu_flat), flat))
    End Sub

    ' A room as move-in writes it (rent 3000 + room number), with a water reading 100 -> 120
    ' (rate 18) and an electric one 1000 -> 1100 (rate 7) as the meter tab writes them.
    Private Sub Room(number As String, status As String, Optional readings As Boolean = True)
        ' today is the program's date text, and compare is whatever Convert_for_compare_date makes
        ' of it; the reading rows store both.
        Dim today = CStr(Now.Date), compare = Convert_for_compare_date(CStr(Now.Date))
        ' Rent is 3000 plus the room number, so room "101" gets "3101". The statuses used in these
        ' tests are b, e, c and a, and the first test shows how each is billed.
        Execute("INSERT INTO room VALUES (?,?,'SOMCHAI','DEE','1234567890123','18','7',?,'50','100','1',?)", number, status, CStr(3000 + CInt(number)), today)
        If readings Then
            ' The readings give 20 water units at 18, which is 360, and 100 electric units at 7,
            ' which is 700; these match the fixed amounts that Invoice writes.
            Execute("INSERT INTO unit_water VALUES (?,?,'100','120',?,?)", "W20261101000" & number, number, today, compare)
            Execute("INSERT INTO unit_electric VALUES (?,?,'1000','1100',?,?)", "E20261101000" & number, number, today, compare)
        End If
    End Sub

    ' An invoice as create_bainee writes it (rent 3000, fees 50 + 100, water 360, electric 700).
    Private Sub Invoice(code As String, room As String, made As Date, status As String)
        ' The same date text d is written twice, so a paid invoice's paid date equals its create
        ' date.
        Dim d = CStr(made)
        Execute("INSERT INTO bai_nee VALUES (?,?,?,?,3000,50,100,360,700,100,120,1000,1100,0,'L1',?,'W1','E1',?)", code, room, d, status, d, Convert_for_compare_date(d))
    End Sub

    ' "M/yyyy" of a date, as bai_nee_chk and rub_jai_chk store a month.
    Private Function Month_key(d As Date) As String
        ' Splitting d/M/yyyy on "/" gives day, month and year, and only the month and the year are
        ' kept.
        Dim p = CStr(d.Date).Split("/"c)
        Return p(1) & "/" & p(2)
    End Function

    ' The create button opens only after the 20th (fix_date); on an earlier day the test opens it
    ' as that day would.
    Private Sub Create_invoices(f As flat)
        ' The button is enabled exactly when the day is past the 20th; it is then forced on so the
        ' rest of the test runs on any day.
        Assert.Equal(Now.Day > 20, f.bainee_create_bainee_btn.Enabled)
        f.bainee_create_bainee_btn.Enabled = True
        f.bainee_create_bainee_btn.PerformClick()
    End Sub

    Private Function Invoice_of(room As String) As DataRow
        ' Rows(0) throws when the room has no invoice; when it has several, SQLite's row order
        ' decides which one comes back.
        Return Query("SELECT * FROM bai_nee WHERE room_number_DB=?", room).Rows(0)
    End Function

    <Fact>
    Public Sub Create_invoices_makes_one_per_occupied_room_and_the_cash_report()
        Run(Sub()
                ' Statuses b and e each get an invoice with charges, c gets one already marked y
                ' with nothing charged, and a gets none. Room 102 starts with no readings.
                Room("101", "b") : Room("102", "e", readings:=False) : Room("103", "c") : Room("104", "a")
                With_flat(Sub(f)
                              Create_invoices(f)
                              Dim month = Month_key(Now)
                              ' The count 3 covers rooms 101 to 103. data_mount is indexed from
                              ' zero, hence Now.Month - 1, and the year comes from the second part
                              ' of Month_key.
                              Assert.Equal({"คุณต้องการสร้างใบแจ้งหนี้ใช่หรือไม่", "ใบแจ้งหนี้ทั้งหมด 3 ใบ ถูกสร้างเรียบร้อยแล้ว" & vbLf,
                                            "โปรแกรมกำลังจะสร้างใบรายงานเงินสดรายรับรายจ่าย",
                                            "ใบรายงานเงินสดประจำเดือน " & data_mount(Now.Month - 1) & " พ.ศ." & month.Split("/"c)(1) & " ถูกสร้างเรียบร้อยแล้ว" & vbLf}, Messages)
                              Assert.False(f.bainee_create_bainee_btn.Enabled)
                              Assert.True(f.bainee_print_all_btn.Enabled)
                              ' Single fails unless exactly one batch row was written.
                              Dim batch = Query("SELECT * FROM bai_nee_chk").Rows.Cast(Of DataRow).Single()
                              Assert.Equal({month, "3"}, {batch("date_create_DB"), CStr(batch("amount_DB"))})
                              Dim r101 = Invoice_of("101")
                              ' Room 101 is billed 3101 rent, fees of 50 and 100, water 360 and
                              ' electric 700, and its ID_DB equals the batch ID, which links the
                              ' invoice to its batch.
                              Assert.Equal({"n", "3101", "50", "100", "360", "700", CStr(Now.Date), CStr(batch("ID_DB"))},
                                           {"status_DB", "room_value_DB", "water_meter_value_DB", "center_value_DB", "water_value_DB", "electric_value_DB", "create_date_DB", "ID_DB"}.Select(Function(c) CStr(r101(c))))
                              Dim r103 = Invoice_of("103")
                              ' Room 103, with status c, gets an invoice already marked y, with
                              ' rent and water at 0.
                              Assert.Equal({"y", "0", "0"}, {CStr(r103("status_DB")), CStr(r103("room_value_DB")), CStr(r103("water_value_DB"))})
                              Assert.Empty(Query("SELECT * FROM bai_nee WHERE room_number_DB='104'").Rows)
                              ' Room 102 had no reading: a 0/0 reading is written and its invoice names it.
                              Dim r102 = Invoice_of("102")
                              Assert.Single(Query("SELECT * FROM unit_water WHERE index_DB=? AND room_number_DB='102' AND unit_last_DB='0'", r102("unit_water_ID_DB")).Rows)
                              Assert.Single(Query("SELECT * FROM unit_electric WHERE index_DB=? AND room_number_DB='102' AND unit_last_DB='0'", r102("unit_electric_ID_DB")).Rows)
                              ' The cash report: one row per room with readings, naming the same readings.
                              Dim report = Query("SELECT * FROM rub_jai_chk").Rows.Cast(Of DataRow).Single()
                              Assert.Equal(month, report("date_create_DB"))
                              ' There are four report rows because rooms 101, 103 and 104 had
                              ' readings and a reading was written for room 102; room 104 is in
                              ' the report though it has no invoice.
                              Assert.Equal(4, Query("SELECT * FROM rub_jai WHERE ID_DB=?", report("ID_DB")).Rows.Count)
                              Assert.Single(Query("SELECT * FROM rub_jai WHERE room_number_DB='102' AND unit_water_ID_DB=? AND unit_electric_ID_DB=?", r102("unit_water_ID_DB"), r102("unit_electric_ID_DB")).Rows)
                              Assert.True(f.rubjai_print_btn.Enabled)
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub Print_all_invoices_prints_two_per_sheet_one_job_per_sheet_and_the_same_again()
        Run(Sub()
                ' Three status-b rooms give three invoices, and at two per sheet that needs two
                ' sheets.
                Room("101", "b") : Room("102", "b") : Room("103", "b")
                With_flat(Sub(f)
                              Create_invoices(f)
                              Messages.Clear()
                              Dim first = Printed(Sub() f.bainee_print_all_btn.PerformClick())
                              Assert.Equal({"คุณต้องการพิมพ์ใบแจ้งหนี้ชุดนี้ใช่หรือไม่", "โปรแกรมจะพิมพ์เอกสารทั้งหมด 2แผ่น A4",
                                            "เครื่องพิมพ์กำลังพิมพ์เอกสารหน้าที่ 1" & vbLf & "เมื่อ Printer พิมพ์เสร็จให้ตัดกระดาษออกแล้วกดตกลง",
                                            "เครื่องพิมพ์กำลังพิมพ์เอกสารหน้าที่ 2" & vbLf & "เมื่อ Printer พิมพ์เสร็จให้ตัดกระดาษออกแล้วกดตกลง"}, Messages)
                              Assert.Equal(2, first.Count)
                              Assert.Equal(2, Pages(first))
                              ' Rooms 101 and 102 share the first sheet, with rents 3101 and 3102;
                              ' room 103 appears only on the second sheet.
                              Dim sheet1 = Text_of({first(0)}.ToList()), sheet2 = Text_of({first(1)}.ToList())
                              For Each s In {"101", "3101", "102", "3102", "360", "700", CStr(Invoice_of("101")("index_DB"))}
                                  Assert.Contains(s, sheet1)
                              Next
                              Assert.Contains("3103", sheet2)
                              Assert.DoesNotContain("3103", sheet1)
                              ' Printing again from the same open form gives the same pages.
                              Assert.Equal(Text_of(first), Text_of(Printed(Sub() f.bainee_print_all_btn.PerformClick())))
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub List_all_invoices_shows_code_room_month_status_and_paid_date()
        Run(Sub()
                Room("101", "b") : Room("102", "b")
                ' P1 is this month's and unpaid; P2 is last month's and paid.
                Invoice("P1", "101", Now.Date, "n") : Invoice("P2", "102", Now.Date.AddMonths(-1), "y")
                With_flat(Sub(f)
                              ' The list is cleared first so that only the rows added by the
                              ' button are checked.
                              f.bainee_view_list.Items.Clear()
                              f.bainee_view_bainee_btn.PerformClick()
                              Dim rows = f.bainee_view_list.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToList()
                              Dim last = CStr(Now.Date.AddMonths(-1)).Split("/"c), this = CStr(Now.Date).Split("/"c)
                              ' A row reads code|room|month name and year|status text|paid date,
                              ' where the paid date is day, month name and year, or "-" when
                              ' unpaid. The month text is turned into a zero-based index by
                              ' subtracting 1. P2 is listed before P1.
                              Assert.Equal({"P2|102|" & data_mount(last(1) - 1) & " " & last(2) & "|ชำระแล้ว|" & last(0) & " " & data_mount(last(1) - 1) & " " & last(2),
                                            "P1|101|" & data_mount(this(1) - 1) & " " & this(2) & "|ยังไม่ได้ชำระ|-"}, rows)
                              ' Choosing a row puts its code into the payment box.
                              f.bainee_view_list.Items(0).Selected = True
                              Mouse_up(f.bainee_view_list)
                              Assert.Equal("P2", f.bainee_paid_ID_txt.Text)
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub Find_the_unpaid_invoice_of_a_room()
        Run(Sub()
                Room("101", "b") : Room("102", "b") : Room("103", "b")
                ' Room 101 has a paid P1 and an unpaid P2, room 102 has only a paid P3, room 103
                ' has none, and room 999 does not exist.
                Invoice("P1", "101", Now.Date.AddMonths(-1), "y") : Invoice("P2", "101", Now.Date, "n") : Invoice("P3", "102", Now.Date, "y")
                With_flat(Sub(f)
                              For Each number In {"101", "102", "103", "999"}
                                  f.bainee_search_room_number_txt.Text = number
                                  f.bainee_search_btn.PerformClick()
                              Next
                              ' Only the search for 101 finds an unpaid invoice and fills the box
                              ' with P2; the later searches that fail leave it as it is.
                              Assert.Equal("P2", f.bainee_paid_ID_txt.Text)
                              ' Room 101 gives no message, while rooms 102, 103 and 999 each give
                              ' one, in that order.
                              Assert.Equal({"ห้องนี้ไม่มียอดค้างชำระ", "ห้องนี้ยังไม่เคยมีใครเช่าอยู่", "หมายเลขห้องไม่ถูกต้อง"}, Messages)
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub Take_a_payment_with_the_late_fine_and_refuse_paying_twice()
        Run(Sub()
                Room("101", "b")
                Invoice("P1", "101", Now.Date.AddMonths(-1), "n")
                With_flat(Sub(f)
                              ' Due by the 5th of this month: 70 a day after it.
                              Dim fine = Math.Max(0, Now.Day - 5) * 70
                              ' The lower-case "p1" still opens P1.
                              f.bainee_paid_ID_txt.Text = "p1"
                              f.bainee_paid_open_btn.PerformClick()
                              ' The total is 3000 + 50 + 100 + 360 + 700 = 4210 plus the fine; on
                              ' the 12th, for example, the fine is 7 × 70 = 490 and the total is
                              ' 4700.
                              Assert.Equal({"ห้อง 101", "3000", "50", "100", "360", "700", CStr(fine), CStr(4210 + fine)},
                                           {f.show_room_number.Text, f.show2.Text, f.show3.Text, f.show4.Text, f.show5.Text, f.show6.Text, f.show7.Text, f.show8.Text})
                              f.bainee_paid_cash_btn.PerformClick()
                              Dim last = CStr(Now.Date.AddMonths(-1)).Split("/"c)
                              Assert.Equal("ห้อง 101ได้ชำระค่าห้องพักประจำเดือน" & data_mount(last(1) - 1) & " พ.ศ." & last(2) & " เป็นที่เรียบร้อยแล้ว", Messages.Single())
                              Dim paid = Invoice_of("101")
                              ' charge_DB stores the fine, the paid date becomes today and the
                              ' rent is left unchanged.
                              Assert.Equal({"y", CStr(fine), CStr(Now.Date), "3000"}, {CStr(paid("status_DB")), CStr(paid("charge_DB")), CStr(paid("paid_date_DB")), CStr(paid("room_value_DB"))})
                              ' A paid invoice opens for reading only: the pay button stays off.
                              f.bainee_paid_ID_txt.Text = "P1"
                              f.bainee_paid_open_btn.PerformClick()
                              Assert.False(f.bainee_paid_cash_btn.Enabled)
                              ' PerformClick on a disabled button does nothing, so no second
                              ' payment message is added.
                              f.bainee_paid_cash_btn.PerformClick()
                              Assert.Single(Messages)
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub Late_fine_starts_after_the_5th_of_the_next_month_also_for_December_invoices()
        Run(Sub()
                Room("101", "b")
                Invoice("P1", "101", Now.Date, "n")
                Invoice("P2", "101", Now.Date.AddMonths(-1), "n")
                ' P3 dates from December of last year and P4 from December two years back.
                Invoice("P3", "101", New Date(Now.Year - 1, 12, 1), "n")
                Invoice("P4", "101", New Date(Now.Year - 2, 12, 1), "n")
                With_flat(Sub(f)
                              Dim fines As New List(Of Integer)
                              For Each code In {"P1", "P2", "P3", "P4"}
                                  f.bainee_paid_ID_txt.Text = code
                                  f.bainee_paid_open_btn.PerformClick()
                                  fines.Add(CInt(f.show7.Text))
                              Next
                              ' This month's invoice is not yet due, so its fine is 0.
                              Assert.Equal(0, fines(0))
                              Assert.Equal(Math.Max(0, Now.Day - 5) * 70, fines(1))
                              ' December's invoice is due by 5 January of the next year; a year older, a year's fine more.
                              If Now.DayOfYear > 5 Then
                                  Assert.True(fines(2) > 0)
                                  Assert.InRange(fines(3) - fines(2), 365 * 70, 366 * 70)
                              End If
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub Print_one_invoice_again_by_its_code()
        Run(Sub()
                Room("101", "b")
                Invoice("P20261101000001", "101", Now.Date, "n")
                With_flat(Sub(f)
                              ' The lower-case code still finds the invoice.
                              f.bainee_print_again_ID_txt.Text = "p20261101000001"
                              Dim first = Printed(Sub() f.bainee_print_again_btn.PerformClick())
                              Assert.Equal(1, first.Count)
                              Assert.Equal(1, Pages(first))
                              Dim text = Text_of(first)
                              For Each s In {"101", "3000", "360", "700", "P20261101000001"}
                                  Assert.Contains(s, text)
                              Next
                              Assert.Equal(text, Text_of(Printed(Sub() f.bainee_print_again_btn.PerformClick())))
                              ' An unknown code prints nothing.
                              f.bainee_print_again_ID_txt.Text = "P9"
                              ' With no invoice found, nothing is printed at all.
                              Assert.Empty(Printed(Sub() f.bainee_print_again_btn.PerformClick()))
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub Correct_the_units_and_room_price_of_an_unpaid_invoice()
        Run(Sub()
                Room("101", "b") : Room("102", "b", readings:=False) : Room("103", "c")
                With_flat(Sub(f)
                              Create_invoices(f)
                              Messages.Clear()
                              ' This is the ID of the only report written by Create_invoices.
                              Dim report = CStr(Query("SELECT ID_DB FROM rub_jai_chk").Rows(0)(0))
                              Dim r102 = Invoice_of("102")
                              ' An edit needs the invoice code together with the report code that
                              ' goes with it.
                              f.bainee_edit_search_baineecode_txt.Text = CStr(r102("index_DB"))
                              f.bainee_edit_search_rubjaicode_txt.Text = report
                              f.bainee_edit_search_btn.PerformClick()
                              Assert.Empty(Messages)
                              ' Room 102's invoice carries its 0/0 readings, so both unit boxes
                              ' show 0 and the rent shows 3102.
                              Assert.Equal({"3102", "0", "0"}, {f.bainee_edit_room_rate_txt.Text, f.bainee_edit_nam_unit_txt.Text, f.bainee_edit_fai_unit_txt.Text})
                              f.bainee_edit_room_rate_txt.Text = "2500"
                              ' A reading too large for a whole number: the error is shown and the bill stays.
                              f.bainee_edit_nam_unit_txt.Text = "99999999999"
                              f.bainee_edit_btn.PerformClick()
                              Assert.NotEqual("แก้ไขรายการสำเร็จแล้ว", Messages.Single())
                              Assert.Equal("3102", CStr(Invoice_of("102")("room_value_DB")))
                              Messages.Clear()
                              f.bainee_edit_nam_unit_txt.Text = "10"
                              f.bainee_edit_fai_unit_txt.Text = "20"
                              f.bainee_edit_btn.PerformClick()
                              Assert.Equal("แก้ไขรายการสำเร็จแล้ว", Messages.Single())
                              r102 = Invoice_of("102")
                              ' From readings of 0, 10 water units at 18 give 180 and 20 electric
                              ' units at 7 give 140; the new rent is 2500, and the last readings
                              ' become 10 and 20.
                              Assert.Equal({"2500", "180", "140", "10", "20"}, {"room_value_DB", "water_value_DB", "electric_value_DB", "unit_water_last_DB", "unit_electric_last_DB"}.Select(Function(c) CStr(r102(c))))
                              ' The edit also reaches the room's rate, the report row and both
                              ' reading rows.
                              Assert.Equal("2500", Query("SELECT room_rate_DB FROM room WHERE room_number_DB='102'").Rows(0)(0))
                              Assert.Equal({"180", "140"}, Query("SELECT rub_water_value_DB, rub_electric_value_DB FROM rub_jai WHERE room_number_DB='102'").Rows(0).ItemArray.Select(Function(v) CStr(v)))
                              Assert.Equal("10", Query("SELECT unit_last_DB FROM unit_water WHERE index_DB=?", r102("unit_water_ID_DB")).Rows(0)(0))
                              Assert.Equal("20", Query("SELECT unit_last_DB FROM unit_electric WHERE index_DB=?", r102("unit_electric_ID_DB")).Rows(0)(0))
                              ' Refused: codes that don't belong together, a paid invoice, an unknown report, an unknown invoice.
                              Execute("INSERT INTO rub_jai_chk VALUES ('RJC1', '1/2560')")
                              Messages.Clear()
                              ' The four cases are 101 with RJC1 (not paired), 103 with the right
                              ' report (already y), 101 with the unknown RJC9, and the unknown P9.
                              ' The panel stays disabled in each case.
                              For Each codes In {({CStr(Invoice_of("101")("index_DB")), "RJC1"}), ({CStr(Invoice_of("103")("index_DB")), report}), ({CStr(Invoice_of("101")("index_DB")), "RJC9"}), ({"P9", report})}
                                  f.bainee_edit_search_baineecode_txt.Text = codes(0)
                                  f.bainee_edit_search_rubjaicode_txt.Text = codes(1)
                                  f.bainee_edit_search_btn.PerformClick()
                                  Assert.False(f.bainee_edit_showdata_panel.Enabled)
                              Next
                              Assert.Equal({"รหัสใบแจ้งหนี้และหมายเลขรายงานเงินสดไม่สอดคล้องกัน", "ใบหนี้นี้ไม่อนุญาติให้แก้ไขข้อมูล",
                                            "ใบรายงานเงินสด RJC9 ไม่มีอยู่ในฐานข้อมูล", "ใบแจ้งหนี้ P9 ไม่มีอยู่ในฐานข้อมูล"}, Messages)
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub Print_this_months_cash_report_and_the_same_again()
        Run(Sub()
                Room("101", "b") : Room("102", "b") : Room("103", "b")
                With_flat(Sub(f)
                              Create_invoices(f)
                              ' The cash report lives on tab 1, so the test switches to it before
                              ' printing.
                              f.flat_tab.SelectedIndex = 1
                              Messages.Clear()
                              Dim first = Printed(Sub() f.rubjai_print_btn.PerformClick())
                              Assert.Equal({"คุณต้องการพิมพ์ใบรายงานเงินสด รายรับ รายจ่ายนี้ใช่หรือไม่", "โปรแกรมจะพิมพ์เอกสารทั้งหมด 1แผ่น A4"}, Messages)
                              Assert.Equal(1, first.Count)
                              Assert.Equal(1, Pages(first))
                              Dim text = Text_of(first)
                              ' Rows of the rooms, and the sums of all three (rent 9306, water 1080, electric 2100);
                              ' a few digits are drawn in a font that pdftotext can't read, such as room 102's.
                              For Each s In {"101", "103", "3101", "3103", "700", "9306", "1080", "2100"}
                                  Assert.Contains(s, text)
                              Next
                              Assert.Equal(text, Text_of(Printed(Sub() f.rubjai_print_btn.PerformClick())))
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub Print_an_earlier_cash_report_chosen_by_month_and_year()
        Run(Sub()
                Dim earlier = Now.Date.AddYears(-1), compare = Convert_for_compare_date(CStr(earlier))
                ' Two report batches, one from a year back and this month's, each keyed by its
                ' Month_key.
                Execute("INSERT INTO rub_jai_chk VALUES ('RJC20251201000000', ?)", Month_key(earlier))
                Execute("INSERT INTO rub_jai_chk VALUES ('RJC20261201000000', ?)", Month_key(Now))
                ' RJ1, room 201 with 2777, 333 and 444, belongs to the earlier batch; RJ2 belongs
                ' to this month's.
                Execute("INSERT INTO rub_jai VALUES ('RJ1','201',?,'b',2777,50,100,333,444,0,0,0,'RJC20251201000000','W1','E1',?)", CStr(earlier), compare)
                Execute("INSERT INTO rub_jai VALUES ('RJ2','101',?,'b',3101,50,100,360,700,0,0,0,'RJC20261201000000','W2','E2',?)", CStr(Now.Date), compare)
                With_flat(Sub(f)
                              f.flat_tab.SelectedIndex = 1
                              ' Month indexes start at 0.
                              f.rubjai_month.SelectedIndex = Now.Month - 1
                              ' The year as shown, this year's, is the one chosen.
                              Assert.Contains("3101", Text_of(Printed(Sub() f.rubjai_printback_btn.PerformClick())))
                              f.rubjai_year.SelectedIndex = 1
                              ' The shown year is the Buddhist one, Gregorian plus 543, so index 1
                              ' shows Now.Year + 542, which is last year.
                              Assert.Equal(CStr(Now.Year + 542), f.rubjai_year.Text)
                              Dim pdfs = Printed(Sub() f.rubjai_printback_btn.PerformClick())
                              Assert.Equal(1, Pages(pdfs))
                              Dim text = Text_of(pdfs)
                              For Each s In {"201", "2777", "333", "444"}
                                  Assert.Contains(s, text)
                              Next
                              Assert.DoesNotContain("3101", text)
                              ' A month with no report prints nothing.
                              f.rubjai_year.SelectedIndex = 2
                              Assert.Empty(Printed(Sub() f.rubjai_printback_btn.PerformClick()))
                              Assert.Equal("เดือนปีดังกล่าวไม่มีข้อมูลใบรายงานเงินสด", Messages.Last())
                          End Sub)
            End Sub)
    End Sub

End Class
