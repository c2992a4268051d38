' The flat form's tabs 2-4 (move in and out, meter readings, rates and rooms), opened from the
' main window's menu "แ&ฟลต" as the admin.
Public Class FlatRoomsTests

    ''' <summary>
    ''' Captured once when the class loads, as the CStr of the current date. Expected date columns
    ''' are built from this string, so they match only if the form writes today's date in that same
    ''' text form.
    ''' </summary>
    Private Shared ReadOnly Today As String = CStr(Now.Date)

    ''' <summary>Sets the data up, signs in, opens the flat form from the menu on a tab and runs
    ''' the body.</summary>
    Private Shared Sub With_flat(data As Action, tab As Integer, body As Action(Of flat))
        ' The data goes in before signing in and opening the form, so the form's first load
        ' already sees the rows. The tab is chosen before the body runs.
        Run(Sub()
                data()
                Sign_in("admin", "admin")
                Dim f = CType(Open_from_menu(xmain_start.menu_flat), flat)
                ' Changing SelectedIndex raises the tab's change handling. The short wait lets it
                ' finish, including any message it shows on entry, before the body acts.
                f.flat_tab.SelectedIndex = tab
                Wait(50)
                body(f)
            End Sub)
    End Sub

    ''' <summary>A room row in room_cols order (rates: water 18, electric 7, fees 20 and 130).</summary>
    Private Shared Sub Room(number As String, status As String, Optional name As String = "none", Optional rate As String = "3000")
        ' Columns are number, status, first name, last name, id, water rate, electric rate, rent,
        ' the two fees, the third '1' column and a fixed date. With name "none" the last name is
        ' also "none" and the id "0"; otherwise both get fixed values.
        Execute("INSERT INTO room VALUES (?,?,?,?,?,'18','7',?,'20','130','1','1/11/2569')", number, status, name,
                If(name = "none", "none", "ใจดี"), If(name = "none", "0", "1111111111119"), rate)
    End Sub

    Private Shared Sub Reading(table As String, id As String, number As String, first As Integer, last As Integer, day As String)
        ' The table name is concatenated because SQL parameters can't name a table. The sixth
        ' column holds the date converted by Convert_for_compare_date, the same helper the reading
        ' test checks against.
        Execute("INSERT INTO " & table & " VALUES (?,?,?,?,?,?)", id, number, CStr(first), CStr(last), day, Convert_for_compare_date(day))
    End Sub

    ''' <summary>An invoice P1 of November.</summary>
    Private Shared Sub Invoice(number As String, status As String)
        ' A paid ("y") invoice lets move-out go on, while an unpaid ("n") one makes it refuse with
        ' the outstanding-payment message. The fixed index P1 lets a test see that no further
        ' invoice was added.
        Execute("INSERT INTO bai_nee VALUES ('P1',?,'1/11/2569',?,3000,20,130,0,0,0,0,0,0,0,'L1','3/11/2569','W1','E1','25691101')", number, status)
    End Sub

    ''' <summary>The rows of a query, columns joined by "," and rows by ";".</summary>
    Private Shared Function Rows(sql As String) As String
        ' Yields "" when the query has no rows, so several empty tables can be checked at once by
        ' concatenating their results.
        Return String.Join(";", Query(sql).Rows.Cast(Of DataRow)().Select(Function(r) String.Join(",", r.ItemArray)))
    End Function

    ''' <summary>A user's click: the control's own OnClick (a check box toggles itself first).</summary>
    Private Shared Sub Click(c As Control)
        ' Raises the protected OnClick instead of PerformClick, so option and check boxes change
        ' their checked state as a user's click would before the form's handlers run.
        Raise(c, "OnClick", EventArgs.Empty)
        Wait(20)
    End Sub

    ''' <summary>Selects a row of a list view and releases the mouse on it.</summary>
    Private Shared Sub Click_row(list As ListView, text As String)
        ' Every item is set, so exactly the matching row ends up selected and any earlier
        ' selection is cleared before the form reads it.
        For Each i As ListViewItem In list.Items
            i.Selected = (i.Text = text)
        Next
        ' The form reacts on mouse-up, so selection alone would not load the row.
        Mouse_up(list)
        Wait(20)
    End Sub

    ''' <summary>Types over a box: each key goes through the box's KeyPress handlers first.</summary>
    Private Shared Sub Type(box As TextBox, keys As String)
        ' A user can't type into a disabled box or one in a disabled group. The tests rely on this
        ' to prove a box is open, e.g. the starting-value boxes of a first reading.
        Assert.True(box.Enabled AndAlso box.Parent.Enabled, box.Name & " can't be typed in")
        ' Selecting all first makes the typed keys replace the current text rather than append to
        ' it.
        box.SelectAll()
        For Each k In keys
            Dim e As New KeyPressEventArgs(k)
            ' A KeyPress handler may set Handled to reject a key. Only unhandled keys reach the
            ' text, so "5x2" becomes "52" when letters are rejected.
            Raise(box, "OnKeyPress", e)
            If Not e.Handled Then box.SelectedText = k
        Next
    End Sub

    ''' <summary>
    ''' Rent for the rest of the current month, worked out in Double and rounded by CInt. Example:
    ''' rent 3000 in a 30-day month on day 10 gives 3000 × 20 / 30 = 2000; in a 31-day month on day
    ''' 1 it gives 2903.2, rounded to 2903. On the month's last day it is 0.
    ''' </summary>
    Private Shared Function Rent_from_today(rate As Integer) As Integer
        Dim days = Date.DaysInMonth(Now.Year, Now.Month)
        Return CInt(rate * ((1.0 * (days - Now.Day)) / days))
    End Function

    ' ---- Tab 2: move in, edit, move out ----

    <Fact>
    Public Sub Move_in_saves_the_tenant_and_the_readings_and_prints_the_invoice()
        ' Room 101 is vacant with earlier readings ending at 40 (water) and 500 (electric). The
        ' move-in dialog must offer these as the current meter values.
        With_flat(Sub()
                      Room("101", "a")
                      Reading("unit_water", "W20260101000000", "101", 0, 40, "1/1/2569")
                      Reading("unit_electric", "E20260101000000", "101", 0, 500, "1/1/2569")
                  End Sub, 2,
                  Sub(f)
                      ' The number is set directly and then searched. Only a successful search of
                      ' a vacant room opens the tenant boxes for typing.
                      f.input_number_txt.Text = "101"
                      f.input_search_btn.PerformClick()
                      Type(f.input_name_txt, "สมชาย")
                      Type(f.input_lastname_txt, "ใจดี")
                      ' The stored id is 13 digits, so neither the "x" nor the trailing "9" gets
                      ' in.
                      Type(f.input_ident_txt, "1111111111119x9")
                      Type(f.input_madjam_txt, "2")
                      f.input_type.SelectedIndex = 1
                      Dim shown As String = Nothing
                      ' The handler is registered before save is clicked because the dialog opens
                      ' inside that click. It records the dialog's three texts, then enters new
                      ' readings 45 and 510 and confirms.
                      On_dialog(Function(d)
                                    Dim box = CType(d, InputAlertBox_flat_input)
                                    shown = box.msg_txt.Text & "|" & box.msg_nam_txt.Text & "|" & box.msg_fai_txt.Text
                                    box.msg_nam_txt.Text = "45"
                                    box.msg_fai_txt.Text = "510"
                                    box.OK_btn.PerformClick()
                                    Return True
                                End Function)
                      ' Printed runs the click and returns the PDFs produced during it, so only
                      ' the move-in invoice is counted.
                      Dim pdfs = Printed(Sub() f.input_save_btn.PerformClick())

                      ' Computed during the body so it uses the same day as the form's own
                      ' calculation.
                      Dim rent = Rent_from_today(3000)
                      Assert.StartsWith("ห้อง 101 ราคา 3000 บาทต่อเดือน", shown)
                      Assert.Contains("คิดค่าห้องเป็นจำนวนเงิน " & rent & " บาท", shown)
                      Assert.EndsWith("|40|500", shown)
                      ' Type index 1 stored status "c", the typed tenant and the third column 2
                      ' replace the vacant values, and the date becomes today.
                      Assert.Equal("101,c,สมชาย,ใจดี,1111111111119,18,7,3000,20,130,2," & Today, Rows("SELECT * FROM room"))
                      Assert.Equal("101,สมชาย,ใจดี," & Today & ",ADMIN,in,1111111111119,2", Rows("SELECT room_number_DB,name_DB,lastname_DB,date_DB,user_DB,type_DB,ident_DB,madjam_DB FROM room_inout"))
                      ' Move-in writes one new reading per meter whose first and last values are
                      ' both the figure typed in the dialog, here 45 → 45.
                      Assert.Equal("45,45," & Today, Rows("SELECT unit_first_DB,unit_last_DB,date_DB FROM unit_water WHERE index_DB<>'W20260101000000'"))
                      Assert.Equal("510,510," & Today, Rows("SELECT unit_first_DB,unit_last_DB,date_DB FROM unit_electric WHERE index_DB<>'E20260101000000'"))
                      Dim invoice = Query("SELECT * FROM bai_nee").Rows.Cast(Of DataRow)().Single()
                      ' Columns after the index are room, date, status "o", pro-rated rent, four
                      ' zero charges, water first/last, electric first/last, and a final 0. A
                      ' move-in invoice charges rent only.
                      Assert.Equal("101," & Today & ",o," & rent & ",0,0,0,0,45,45,510,510,0", String.Join(",", invoice.ItemArray.Skip(1).Take(13)))
                      ' The invoice's ID_DB is its index with the first character replaced by "L".
                      Assert.Equal("L" & CStr(invoice("index_DB")).Substring(1), invoice("ID_DB"))
                      Assert.StartsWith("บันทึกการย้ายเข้าเรียบร้อยแล้ว", Messages(0))
                      Assert.Equal(1, Pages(pdfs))
                      Dim text = Text_of(pdfs)
                      Assert.Contains("101", text)
                      Assert.Contains(CStr(invoice("index_DB")), text)
                      Assert.Contains(CStr(rent), text)
                      ' Save is disabled after success, so a second click can't write the move-in
                      ' again.
                      Assert.False(f.input_save_btn.Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Move_in_is_refused_for_a_taken_or_unknown_room_a_bad_id_or_a_cancelled_dialog()
        ' Room 102 is occupied and 999 does not exist, and each must leave save disabled after the
        ' search.
        With_flat(Sub()
                      Room("101", "a")
                      Room("102", "b", "สมชาย")
                  End Sub, 2,
                  Sub(f)
                      For Each number In {"102", "999"}
                          f.input_number_txt.Text = number
                          f.input_search_btn.PerformClick()
                          Assert.False(f.input_save_btn.Enabled)
                      Next
                      f.input_number_txt.Text = "101"
                      f.input_search_btn.PerformClick()
                      Type(f.input_name_txt, "สมศรี")
                      Type(f.input_lastname_txt, "ดีมาก")
                      ' An id ending in 8 is refused, while the same digits ending in 9 are
                      ' accepted later in this test.
                      Type(f.input_ident_txt, "1111111111118")
                      Type(f.input_madjam_txt, "1")
                      f.input_save_btn.PerformClick()
                      ' One message per refusal, in order: occupied room, unknown room, bad id.
                      Assert.Equal({"ห้องไม่ว่าง", "หมายเลขห้องไม่ถูกต้อง", "หมายเลขบัตรประจำตัวประชาชนไม่ถูกต้องโปรดตรวจสอบ"}, Messages)

                      ' Clearing first drops the refused id before the accepted one is typed.
                      f.input_ident_txt.Clear()
                      Type(f.input_ident_txt, "1111111111119")
                      Dim asked = False
                      ' Cancelling the dialog must abort the whole move-in: the room stays "a" and
                      ' no move, invoice or reading rows appear.
                      On_dialog(Function(d)
                                    asked = True
                                    CType(d, InputAlertBox_flat_input).Cancle_btn.PerformClick()
                                    Return True
                                End Function)
                      f.input_save_btn.PerformClick()
                      Assert.True(asked)
                      Assert.Equal("a", Rows("SELECT status_DB FROM room WHERE room_number_DB='101'"))
                      ' Each empty table gives "", so the joined text is empty only if all three
                      ' are.
                      Assert.Equal("", Rows("SELECT * FROM room_inout") & Rows("SELECT * FROM bai_nee") & Rows("SELECT * FROM unit_water"))
                      ' Cancelling adds no message to the three already shown.
                      Assert.Equal(3, Messages.Count)

                      ' Editing needs a tenant.
                      Click(f.inputoutput_opt3)
                      ' In edit mode a vacant room is refused at search time, before save can be
                      ' used.
                      f.input_number_txt.Text = "101"
                      f.input_search_btn.PerformClick()
                      Assert.Equal("ห้องนี้ว่าง ไม่สามารถแก้ไขข้อมูลได้", Messages.Last())
                      Assert.False(f.input_save_btn.Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Editing_a_move_in_rewrites_the_tenant_and_keeps_the_move_in_date()
        ' Room 102 is occupied with type index 0, its row loaded as status "b".
        With_flat(Sub() Room("102", "b", "สมชาย"), 2,
                  Sub(f)
                      Click(f.inputoutput_opt3)
                      Assert.Equal("แก้ไขรายการย้ายเข้า", f.input_save_btn.Text)
                      f.input_number_txt.Text = "102"
                      f.input_search_btn.PerformClick()
                      ' The search fills every box from the room row, including the third column
                      ' (1) and the type index (0).
                      Assert.Equal("สมชาย|ใจดี|1111111111119|1|0", String.Join("|", f.input_name_txt.Text, f.input_lastname_txt.Text, f.input_ident_txt.Text, f.input_madjam_txt.Text, f.input_type.SelectedIndex))
                      Type(f.input_name_txt, "สมหญิง")
                      Type(f.input_madjam_txt, "3")
                      ' Type index 3 is saved as status "e". Here status "b" loads as 0 and
                      ' move-in stores index 1 as "c".
                      f.input_type.SelectedIndex = 3
                      f.input_save_btn.PerformClick()
                      Assert.Equal({"แก้ไขข้อมูลรายการย้ายเข้าเรียบร้อยแล้ว"}, Messages)
                      ' The room keeps its original date; only tenant fields, the third column and
                      ' the status change.
                      Assert.Equal("102,e,สมหญิง,ใจดี,1111111111119,18,7,3000,20,130,3,1/11/2569", Rows("SELECT * FROM room"))
                      ' An edit adds a move row of type "e_in" dated today, rather than changing
                      ' the room's date.
                      Assert.Equal("102,สมหญิง,ADMIN,e_in,3," & Today, Rows("SELECT room_number_DB,name_DB,user_DB,type_DB,madjam_DB,date_DB FROM room_inout"))
                  End Sub)
    End Sub

    <Fact>
    Public Sub Move_out_empties_the_room_and_prints_the_last_invoice()
        ' Today's readings run 40 → 52 (water) and 500 → 620 (electric), and the only invoice is
        ' paid, so move-out can proceed.
        With_flat(Sub()
                      Room("102", "b", "สมชาย")
                      Reading("unit_water", "W20261101000000", "102", 0, 40, "1/11/2569")
                      Reading("unit_water", "W20261201000000", "102", 40, 52, Today)
                      Reading("unit_electric", "E20261201000000", "102", 500, 620, Today)
                      Invoice("102", "y")
                  End Sub, 2,
                  Sub(f)
                      ' The move-out option raises its click handler, switching the tab to the
                      ' output boxes.
                      Click(f.inputoutput_opt2)
                      f.output_number_txt.Text = "102"
                      f.output_search_btn.PerformClick()
                      Assert.Equal("สมชาย ใจดี ผู้เช่าห้องทั่วไป", f.output_name_txt.Text & " " & f.output_lastname_txt.Text & " " & f.output_type.Text)
                      Dim pdfs = Printed(Sub() f.output_save_btn.PerformClick())

                      Assert.StartsWith("บันทึกการย้ายออกเรียบร้อยแล้ว", Messages(0))
                      ' The room returns to "a" with both names "none". Its id, rates, third
                      ' column and date stay as they were.
                      Assert.Equal("102,a,none,none,1111111111119,18,7,3000,20,130,1,1/11/2569", Rows("SELECT * FROM room"))
                      Assert.Equal("102,สมชาย,ADMIN,out," & Today, Rows("SELECT room_number_DB,name_DB,user_DB,type_DB,date_DB FROM room_inout"))
                      ' Water 18 x (52 - 40), electricity 7 x (620 - 500), no rent.
                      Dim invoice = Query("SELECT * FROM bai_nee WHERE status_DB='m'").Rows.Cast(Of DataRow)().Single()
                      ' Charges: rent 0, fees 20 and 130, water 18 × (52 − 40) = 216, electric 7 ×
                      ' (620 − 500) = 840, then the readings used. The final invoice has status
                      ' "m".
                      Assert.Equal("102," & Today & ",m,0,20,130,216,840,40,52,500,620,0", String.Join(",", invoice.ItemArray.Skip(1).Take(13)))
                      ' The invoice links to the two readings dated today, not to the older water
                      ' reading.
                      Assert.Equal("W20261201000000,E20261201000000", invoice("unit_water_ID_DB") & "," & invoice("unit_electric_ID_DB"))
                      Assert.Equal(1, Pages(pdfs))
                      Dim text = Text_of(pdfs)
                      ' The total 20 + 130 + 216 + 840 = 1206 must appear on the printed invoice.
                      For Each s In {"102", CStr(invoice("index_DB")), "216", "840", "1206"}
                          Assert.Contains(s, text)
                      Next
                      Assert.False(f.output_save_btn.Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Move_out_is_refused_for_a_vacant_room_without_both_readings_of_today_or_with_an_unpaid_invoice()
        ' Electric has today's reading, but water only an older one, so move-out of 102 is first
        ' refused for the missing water reading.
        With_flat(Sub()
                      Room("101", "a")
                      Room("102", "b", "สมชาย")
                      Reading("unit_electric", "E20261201000000", "102", 500, 620, Today)
                      Reading("unit_water", "W20261101000000", "102", 0, 40, "1/11/2569")
                  End Sub, 2,
                  Sub(f)
                      Click(f.inputoutput_opt2)
                      f.output_number_txt.Text = "101"
                      f.output_search_btn.PerformClick()
                      Assert.False(f.output_save_btn.Enabled)
                      f.output_number_txt.Text = "102"
                      f.output_search_btn.PerformClick()
                      f.output_save_btn.PerformClick()
                      ' After that refusal the form fills the readings tab's room box with 102.
                      Assert.Equal("102", f.namfai_select_number_txt.Text)

                      Reading("unit_water", "W20261201000000", "102", 40, 52, Today)
                      ' Once the water reading exists, an unpaid invoice becomes the blocking
                      ' reason.
                      Invoice("102", "n")
                      f.output_save_btn.PerformClick()
                      Assert.Equal({"ห้องนี้ว่างอยู่แล้ว",
                                    "ยังไม่ได้บันทึกรายการมิเตอร์น้ำ จำเป็นต้องไปทำรายการบันทึกมิเตอร์น้ำก่อนทำรายการย้ายออก",
                                    "ห้อง 102 มีรายการค้างชำระ โปรดตรวจสอบ"}, Messages)
                      ' After both refusals the room is still occupied, only invoice P1 exists and
                      ' no move row was written.
                      Assert.Equal("b", Rows("SELECT status_DB FROM room WHERE room_number_DB='102'"))
                      Assert.Equal("P1", Rows("SELECT index_DB FROM bai_nee") & Rows("SELECT * FROM room_inout"))
                  End Sub)
    End Sub

    ' ---- Tab 3: meter readings ----

    <Fact>
    Public Sub A_room_for_readings_is_chosen_by_number_by_the_arrows_or_in_the_list()
        ' Rooms 101 and 103 are occupied and 102 is vacant. Each occupied room has both meters
        ' read.
        With_flat(Sub()
                      Room("101", "b", "สมชาย")
                      Room("102", "a")
                      Room("103", "c", "สมศรี")
                      Reading("unit_water", "W20261101000000", "101", 0, 40, "1/11/2569")
                      Reading("unit_water", "W20261201000000", "101", 40, 52, "1/12/2569")
                      Reading("unit_electric", "E20261201000000", "101", 500, 620, "1/12/2569")
                      Reading("unit_water", "W20261201000001", "103", 7, 9, "1/12/2569")
                      Reading("unit_electric", "E20261201000001", "103", 70, 90, "1/12/2569")
                  End Sub, 3,
                  Sub(f)
                      ' Only occupied rooms are listed for readings.
                      Assert.Equal({"101", "103"}, f.namfai_can_do_list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                      ' Reports whether the water group is open, its title, and the two "first"
                      ' boxes. These boxes show the last readings a new one will start from.
                      Dim shown = Function() f.nam_group.Enabled & " " & f.nam_group.Text & " " & f.nam_first_txt.Text & " " & f.fai_first_txt.Text
                      f.namfai_select_number_txt.Text = "101"
                      f.namfai_select_room_btn.PerformClick()
                      ' Water starts from 52, the later of the two water readings, and electricity
                      ' from 620.
                      Assert.Equal("True บันทึกมิเตอร์น้ำห้อง 101 52 620", shown())
                      Assert.Equal("จดเมื่อวันที่ 1 ธันวาคม 2569", f.nam_date.Text)
                      ' Readings are listed newest first.
                      Assert.Equal({"W20261201000000", "W20261101000000"}, f.nam_data_view.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                      Assert.Equal(1, f.fai_data_view.Items.Count)
                      ' The arrows step through all rooms, vacant ones too. On vacant 102 both
                      ' groups stay closed.
                      f.namfai_select_room_right_btn.PerformClick()
                      Assert.Equal("102", f.namfai_select_number_txt.Text)
                      Assert.False(f.nam_group.Enabled Or f.fai_group.Enabled)
                      f.namfai_select_room_right_btn.PerformClick()
                      Assert.Equal("True บันทึกมิเตอร์น้ำห้อง 103 9 90", shown())
                      Click_row(f.namfai_can_do_list, "101")
                      Assert.Equal("True บันทึกมิเตอร์น้ำห้อง 101 52 620", shown())
                      ' Stepping left from 101 finds no earlier room, which gives the third
                      ' message.
                      f.namfai_select_room_left_btn.PerformClick()
                      f.namfai_select_number_txt.Text = "999"
                      f.namfai_select_room_btn.PerformClick()
                      Assert.False(f.nam_group.Enabled Or f.fai_group.Enabled)
                      ' The first message comes from opening the tab with an empty room box.
                      Assert.Equal({"หมายเลขห้องไม่ถูกต้อง", "ห้องนี้ว่าง ไม่อนุญาตให้ทำรายการได้", "หมายเลขห้องไม่ถูกต้อง", "หมายเลขห้องไม่ถูกต้อง"}, Messages)
                  End Sub)
    End Sub

    <Fact>
    Public Sub A_new_reading_starts_from_the_last_one()
        ' Each meter has one reading, ending at 40 (water) and 500 (electric).
        With_flat(Sub()
                      Room("101", "b", "สมชาย")
                      Reading("unit_water", "W20261101000000", "101", 0, 40, "1/11/2569")
                      Reading("unit_electric", "E20261101000000", "101", 0, 500, "1/11/2569")
                  End Sub, 3,
                  Sub(f)
                      f.namfai_select_number_txt.Text = "101"
                      f.namfai_select_room_btn.PerformClick()
                      ' With a previous reading the starting values are taken from it and can't be
                      ' typed.
                      Assert.False(f.nam_first_txt.Enabled Or f.fai_first_txt.Enabled)
                      Type(f.nam_last_txt, "5x2")
                      f.nam_save_btn.PerformClick()
                      Type(f.fai_last_txt, "62a0")
                      f.fai_save_btn.PerformClick()
                      ' The new water reading runs from the previous last value 40 to 52 ("x"
                      ' dropped). Its compare column is today's date through the same converter.
                      Assert.Equal("101,40,52," & Today & "," & Convert_for_compare_date(Today), Rows("SELECT room_number_DB,unit_first_DB,unit_last_DB,date_DB,date_compare_DB FROM unit_water WHERE unit_first_DB='40'"))
                      Assert.Equal("101,500,620," & Today, Rows("SELECT room_number_DB,unit_first_DB,unit_last_DB,date_DB FROM unit_electric WHERE unit_first_DB='500'"))
                      ' Messages(0) is the tab-entry message, so the save messages are at 1 and 2.
                      Assert.StartsWith("บันทึกมิเตอร์น้ำเรียบร้อยแล้ว", Messages(1))
                      Assert.StartsWith("บันทึกมิเตอร์ไฟฟ้าเรียบร้อยแล้ว", Messages(2))
                      Assert.Equal(2, f.nam_data_view.Items.Count)
                      ' Both save buttons are disabled after saving, so a meter can't be saved
                      ' twice in one pass.
                      Assert.False(f.nam_save_btn.Enabled Or f.fai_save_btn.Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub A_first_reading_takes_its_starting_value_in_digits_only()
        ' With no reading yet for the room, the starting-value boxes open and are labelled for
        ' input.
        With_flat(Sub() Room("101", "b", "สมชาย"), 3,
                  Sub(f)
                      f.namfai_select_number_txt.Text = "101"
                      f.namfai_select_room_btn.PerformClick()
                      Assert.Equal("ระบุมิเตอร์น้ำเริ่มต้นที่นี่", f.nam_first_label.Text)
                      Type(f.nam_first_txt, "1a2")
                      Type(f.nam_last_txt, "20")
                      f.nam_save_btn.PerformClick()
                      Type(f.fai_first_txt, "3b4")
                      Type(f.fai_last_txt, "50")
                      f.fai_save_btn.PerformClick()
                      ' Letters are rejected as typed: "1a2" is stored as 12 and "3b4" as 34.
                      Assert.Equal("12,20", Rows("SELECT unit_first_DB,unit_last_DB FROM unit_water"))
                      Assert.Equal("34,50", Rows("SELECT unit_first_DB,unit_last_DB FROM unit_electric"))
                      Assert.StartsWith("เป็นการจดครั้งแรกของมิเตอร์น้ำ", Messages(1))
                      Assert.StartsWith("เป็นการจดครั้งแรกของมิเตอร์ไฟฟ้า", Messages(2))
                  End Sub)
    End Sub

    <Fact>
    Public Sub Editing_the_last_reading_replaces_it_in_place()
        With_flat(Sub()
                      Room("101", "b", "สมชาย")
                      Reading("unit_water", "W20261101000000", "101", 0, 40, "1/11/2569")
                      Reading("unit_water", "W20261201000000", "101", 40, 52, "1/12/2569")
                      Reading("unit_electric", "E20261201000000", "101", 500, 620, "1/12/2569")
                  End Sub, 3,
                  Sub(f)
                      f.namfai_select_number_txt.Text = "101"
                      f.namfai_select_room_btn.PerformClick()
                      ' The edit option loads the latest water reading (40 → 52) for change
                      ' instead of starting a new one.
                      Click(f.namfai_opt2)
                      Assert.Equal("แก้ไขมิเตอร์น้ำห้อง 101 40 52", f.nam_group.Text & " " & f.nam_first_txt.Text & " " & f.nam_last_txt.Text)
                      Assert.Equal("จดเมื่อวันที่ 1 ธันวาคม 2569", f.fai_date2.Text)
                      ' A number too large to save leaves the reading as it was.
                      Type(f.nam_last_txt, "99999999999")
                      f.nam_save_btn.PerformClick()
                      Type(f.nam_last_txt, "55")
                      f.nam_save_btn.PerformClick()
                      Type(f.fai_last_txt, "630")
                      f.fai_save_btn.PerformClick()
                      ' The edit keeps the reading's index, first value and dates, replacing only
                      ' the last value. The older reading is untouched.
                      Assert.Equal("W20261101000000,101,0,40,1/11/2569,25691101;W20261201000000,101,40,55,1/12/2569,25691201", Rows("SELECT * FROM unit_water ORDER BY index_DB"))
                      Assert.Equal("E20261201000000,101,500,630,1/12/2569,25691201", Rows("SELECT * FROM unit_electric"))
                      ' Skip(1) drops the tab-entry message.
                      Assert.Equal({"เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", "แก้ไขมิเตอร์น้ำเรียบร้อยแล้ว", "แก้ไขมิเตอร์ไฟฟ้าเรียบร้อยแล้ว"}, Messages.Skip(1))
                  End Sub)
    End Sub

    ' ---- Tab 4: rates and rooms ----

    Private Shared Sub Rooms_101_102()
        ' Occupied 101 at rent 3000 and vacant 102 at rent 2500. Both have water 18, electric 7
        ' and fees 20 and 130.
        Room("101", "b", "สมชาย")
        Room("102", "a", rate:="2500")
    End Sub

    Private Shared Function Listed(f As flat) As String
        ' One entry per list row: the subitems in order (room, rent, water, electric, the two
        ' fees) joined by ",".
        Return String.Join(";", f.room_now_view.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join(",", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))))
    End Function

    <Fact>
    Public Sub One_room_gets_new_rates()
        With_flat(AddressOf Rooms_101_102, 4,
                  Sub(f)
                      Assert.Equal("101,3000,18,7,20,130;102,2500,18,7,20,130", Listed(f))
                      ' The save button can't be used until a room has been loaded.
                      Assert.False(f.set_save.CanSelect)
                      f.set_roomname_txt.Text = "101"
                      f.set_roomname_btn.PerformClick()
                      Assert.Equal("3000 18 7 บันทึกการเปลี่ยนแปลงห้อง 101", f.set_roomvalue_txt.Text & " " & f.set_watervalue_txt.Text & " " & f.set_electricvalue_txt.Text & " " & f.set_save.Text)
                      Type(f.set_roomvalue_txt, "3200")
                      ' "2x0" is stored as 20.
                      Type(f.set_watervalue_txt, "2x0")
                      Type(f.set_electricvalue_txt, "8")
                      f.set_save.PerformClick()
                      ' Only rent and the two per-unit rates change; tenant, fees and other
                      ' columns stay.
                      Assert.Equal("101,b,สมชาย,ใจดี,1111111111119,20,8,3200,20,130,1,1/11/2569", Rows("SELECT * FROM room WHERE room_number_DB='101'"))
                      ' The list is refreshed from the table after saving.
                      Assert.Equal("101,3200,20,8,20,130;102,2500,18,7,20,130", Listed(f))
                      f.set_roomname_txt.Text = "999"
                      f.set_roomname_btn.PerformClick()
                      Assert.Equal({"แก้ไขรายการของห้อง 101 เรียบร้อยแล้ว", "หมายเลขห้องไม่ถูกต้อง"}, Messages)
                  End Sub)
    End Sub

    <Fact>
    Public Sub A_room_clicked_in_the_list_shows_and_saves_its_own_rates()
        With_flat(AddressOf Rooms_101_102, 4,
                  Sub(f)
                      f.set_roomname_txt.Text = "101"
                      f.set_roomname_btn.PerformClick()
                      ' Clicking a row switches the loaded room from 101 to 102, and saving writes
                      ' to 102 only.
                      Click_row(f.room_now_view, "102")
                      Assert.Equal("2500 18 บันทึกการเปลี่ยนแปลงห้อง 102", f.set_roomvalue_txt.Text & " " & f.set_watervalue_txt.Text & " " & f.set_save.Text)
                      Type(f.set_watervalue_txt, "16")
                      f.set_save.PerformClick()
                      ' Room 101 keeps its rates; only 102's water rate becomes 16.
                      Assert.Equal("101,b,สมชาย,ใจดี,1111111111119,18,7,3000,20,130,1,1/11/2569;102,a,none,none,0,16,7,2500,20,130,1,1/11/2569",
                                   Rows("SELECT * FROM room ORDER BY room_number_DB"))
                  End Sub)
    End Sub

    <Fact>
    Public Sub The_shared_fees_change_for_every_room()
        With_flat(AddressOf Rooms_101_102, 4,
                  Sub(f)
                      ' The two fees apply to every room at once, so both rows change.
                      Type(f.set_detail_same_waterprotect_txt, "25")
                      ' "15o0" is stored as 150.
                      Type(f.set_detail_same_center_txt, "15o0")
                      f.set_detail_same_save_btn.PerformClick()
                      Assert.Equal({"แก้ไขรายการเรียบร้อยแล้ว"}, Messages)
                      Assert.Equal("101,b,สมชาย,ใจดี,1111111111119,18,7,3000,25,150,1,1/11/2569;102,a,none,none,0,18,7,2500,25,150,1,1/11/2569",
                                   Rows("SELECT * FROM room ORDER BY room_number_DB"))
                      Assert.Equal("101,3000,18,7,25,150;102,2500,18,7,25,150", Listed(f))
                      ' The add-room boxes show the new fees too.
                      Assert.Equal("25 150", f.add_water_protect_txt.Text & " " & f.add_center_txt.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub The_same_rent_is_set_for_every_room_once_confirmed()
        With_flat(AddressOf Rooms_101_102, 4,
                  Sub(f)
                      ' "35z00" becomes 3500, as the confirmation text shows.
                      Type(f.set_room_rate_all_value_txt, "35z00")
                      Answer(DialogResult.No)
                      ' The queued No answers this click's confirmation, so rents stay 3000 and
                      ' 2500.
                      f.set_room_rate_all_btn.PerformClick()
                      Assert.Equal("3000;2500", Rows("SELECT room_rate_DB FROM room ORDER BY room_number_DB"))
                      ' The second confirmation is accepted, since every rent becomes 3500 and a
                      ' done message follows.
                      f.set_room_rate_all_btn.PerformClick()
                      Assert.Equal("3500;3500", Rows("SELECT room_rate_DB FROM room ORDER BY room_number_DB"))
                      Assert.Equal("101,3500,18,7,20,130;102,3500,18,7,20,130", Listed(f))
                      Dim ask = "คุณต้องการกำหนดค่าห้องพักทุกห้องเป็น 3500บาทต่อเดือน ใช่หรือไม่"
                      Assert.Equal({ask, ask, "เปลี่ยนแปลงราคาห้องต่อเดือน ทุกห้องแล้ว"}, Messages)
                  End Sub)
    End Sub

    <Fact>
    Public Sub A_room_is_added_vacant_with_the_shared_fees()
        With_flat(AddressOf Rooms_101_102, 4,
                  Sub(f)
                      ' Only "201a" gets into the room number box.
                      Type(f.add_room_txt, "201ab")
                      Type(f.add_room_value_txt, "2800")
                      Type(f.add_watervalue_txt, "17")
                      Type(f.add_electricvalue_txt, "6")
                      f.add_room_btn.PerformClick()
                      Assert.Equal({"ทำการเพิ่มห้องสำเร็จ"}, Messages)
                      ' A new room is vacant ("a", names "none", id "0"). It takes the typed
                      ' rates, the shared fees 20 and 130, and 0 for the last two columns.
                      Assert.Equal("201a,a,none,none,0,17,6,2800,20,130,0,0", Rows("SELECT * FROM room WHERE room_number_DB='201a'"))
                      Assert.EndsWith(";201a,2800,17,6,20,130", Listed(f))
                      ' Both boxes are cleared after adding, ready for the next room.
                      Assert.Equal("", f.add_room_txt.Text & f.add_room_value_txt.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub A_vacant_room_is_deleted_with_its_unused_readings()
        ' Vacant 201 has readings of 0 → 0, and vacant 102 has a real reading of 10 → 20.
        With_flat(Sub()
                      Rooms_101_102()
                      Room("201", "a")
                      Reading("unit_water", "W20261101000000", "102", 10, 20, "1/11/2569")
                      Reading("unit_water", "W20261101000001", "201", 0, 0, "1/11/2569")
                      Reading("unit_electric", "E20261101000001", "201", 0, 0, "1/11/2569")
                  End Sub, 4,
                  Sub(f)
                      ' Each number is typed over the previous one because Type selects all first.
                      For Each number In {"201", "102"}
                          Type(f.del_room_txt, number)
                          f.del_room_btn.PerformClick()
                      Next
                      Assert.Equal({"ทำการลบห้องสำเร็จ", "ทำการลบห้องสำเร็จ"}, Messages)
                      Assert.Equal("101", Rows("SELECT room_number_DB FROM room"))
                      ' Deleting 201 removed both its zero readings. Deleting 102 left its water
                      ' reading, so the water table holds "102" and the electric table nothing.
                      Assert.Equal("102", Rows("SELECT room_number_DB FROM unit_water") & Rows("SELECT room_number_DB FROM unit_electric"))
                      Assert.Equal("101,3000,18,7,20,130", Listed(f))
                  End Sub)
    End Sub

    <Fact>
    Public Sub A_room_is_not_added_twice_nor_deleted_while_occupied_or_unknown()
        With_flat(AddressOf Rooms_101_102, 4,
                  Sub(f)
                      Type(f.add_room_txt, "101")
                      Type(f.add_room_value_txt, "1")
                      Type(f.add_watervalue_txt, "1")
                      Type(f.add_electricvalue_txt, "1")
                      ' A room number that already exists is refused even with every field filled.
                      f.add_room_btn.PerformClick()
                      For Each number In {"101", "999"}
                          Type(f.del_room_txt, number)
                          f.del_room_btn.PerformClick()
                      Next
                      ' In order: duplicate add, occupied delete, unknown delete.
                      Assert.Equal({"ห้อง 101 มีอยู่ในฐานข้อมูลอยู่แล้ว",
                                    "ห้อง 101 ไม่ว่าง ไม่สามารถลบข้อมูลห้องจากฐานข้อมูลได้ในขณะที่มีผู้อยู่อาศัย",
                                    "ห้อง 999 ไม่มีอยู่ในฐานข้อมูล"}, Messages)
                      ' All three refusals leave both rooms, their status and rent as they were.
                      Assert.Equal("101,b,3000;102,a,2500", Rows("SELECT room_number_DB,status_DB,room_rate_DB FROM room ORDER BY room_number_DB"))
                  End Sub)
    End Sub

End Class
