''' <summary>
''' Tests the warehouse form as a keeper would use it, through its controls: adding goods-in and
''' goods-out lines, saving them, viewing and printing holdings, and resetting. Each test seeds rows
''' with Execute, opens the form through Open_kodang, and drives it with Add_line. It then checks
''' the saved tables with Rows or Query, the form's lists with Shown, and the message boxes in order
''' with Messages. Add_line goes through Type_text, so each quantity passes the text box's keystroke
''' filter before the add button judges it.
''' </summary>
Public Class WarehouseTests

    ''' <summary>
    ''' Signs in with lower-case text while the account row is stored in upper case, so every test
    ''' also relies on sign-in ignoring case. The three stock rows give the known codes, and only A1
    ''' to C3 are valid for lines.
    ''' </summary>
    Private Function Open_kodang() As kodang
        Execute("INSERT INTO account VALUES ('KEEPER', 'PW', 'SOMCHAI', 'RAKSA', 'kodang')")
        Execute("INSERT INTO stock VALUES ('A1', 'น้ำปลา', 30, '', 'n'), ('B2', 'ซีอิ๊ว', 25, '', 'n'), ('C3', 'น้ำส้ม', 40, '', 'n')")
        Sign_in("keeper", "pw")
        Return CType(Open_from_menu(xmain_start.menu_kodang), kodang)
    End Function

    ''' <summary>
    ''' The box is cleared first so that typed keys are not appended to an earlier quantity.
    ''' </summary>
    Private Shared Sub Add_line(f As kodang, code As String, num As String)
        f.code_txt.Text = code
        f.num_txt.Text = ""
        Type_text(f.num_txt, num)
        f.add_line_btn.PerformClick()
    End Sub

    ''' <summary>
    ''' Flattens each row to its columns joined by "|", so a table can be compared to a short string
    ''' array.
    ''' </summary>
    Private Shared Function Rows(sql As String) As String()
        Return Query(sql).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    <Fact>
    Public Sub Goods_in_saves_one_document_and_raises_the_holdings()
        Run(Sub()
                ' A1 already holds 2, so after lines of 5 and 1 it should hold 8. B2 has no
                ' holdings row yet and must get one.
                Execute("INSERT INTO kodang_amount VALUES ('A1', '2')")
                Dim f = Open_kodang()
                ' The code is typed in lower case but is saved as A1, so codes are matched and
                ' stored upper case.
                Add_line(f, "a1", "5")
                Add_line(f, "B2", "3")
                Add_line(f, "A1", "1")
                f.save_btn.PerformClick()
                Dim doc = Query("SELECT * FROM kodang_doc_number").Rows
                Assert.Equal(1, doc.Count)
                ' A single document row heads the whole save: its date is the day as CStr gives
                ' it, its user is the signed-in account, and its search date is the same day as
                ' yyyyMMdd text.
                Assert.Equal({CStr(Now.Date), "KEEPER", "in", Format(Now, "yyyyMMdd")}, {doc(0)("date_DB"), doc(0)("user_DB"), doc(0)("type_DB"), doc(0)("search_date_DB")})
                ' Lines are saved one per entry in the order added, and the two A1 lines stay
                ' separate rather than being merged.
                Assert.Equal({"A1|5", "B2|3", "A1|1"}, Rows("SELECT code_DB, num_DB FROM kodang_in"))
                Assert.Equal({"A1|8", "B2|3"}, Rows("SELECT * FROM kodang_amount ORDER BY code_DB"))
                ' After saving, the holdings list is reloaded and the pending-line list is
                ' emptied.
                Assert.Equal({"A1|น้ำปลา|8", "B2|ซีอิ๊ว|3"}, Shown(f.amount_view))
                Assert.Empty(f.line_view.Items)
                Assert.Equal({"บันทึกรายการนำเข้าสินค้าเรียบร้อยแล้ว"}, Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub Goods_out_lowers_the_holdings()
        Run(Sub()
                Execute("INSERT INTO kodang_amount VALUES ('A1', '8'), ('B2', '3')")
                Dim f = Open_kodang()
                f.out_opt.Checked = True
                Add_line(f, "A1", "6")
                Add_line(f, "B2", "3")
                f.save_btn.PerformClick()
                Assert.Equal("out", Query("SELECT type_DB FROM kodang_doc_number").Rows(0)(0))
                Assert.Equal({"A1|6", "B2|3"}, Rows("SELECT code_DB, num_DB FROM kodang_out"))
                ' 8 minus 6 leaves 2 and 3 minus 3 leaves 0. A row that reaches zero is kept, not
                ' deleted.
                Assert.Equal({"A1|2", "B2|0"}, Rows("SELECT * FROM kodang_amount ORDER BY code_DB"))
                Assert.Equal({"บันทึกรายการนำออกสินค้าเรียบร้อยแล้ว"}, Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub A_line_is_refused_for_an_unknown_code_a_quantity_not_above_zero_or_more_than_is_held()
        Run(Sub()
                Execute("INSERT INTO kodang_amount VALUES ('A1', '5')")
                Dim f = Open_kodang()
                Add_line(f, "X9", "1")
                ' An empty quantity and a zero quantity give the same message.
                Add_line(f, "A1", "")
                Add_line(f, "A1", "0")
                f.num_txt.Text = ""
                ' Typing "1.5x" keeps only the digits, so the box reads 15.
                Type_text(f.num_txt, "1.5x")
                Assert.Equal("15", f.num_txt.Text)
                f.out_opt.Checked = True
                Add_line(f, "A1", "4")
                ' A1 holds 5 and 4 are already on the pending list, so the check counts unsaved
                ' lines and refuses 2 with 1 left. B2 has no holdings row and is reported as 0.
                Add_line(f, "A1", "2")
                Add_line(f, "B2", "1")
                Assert.Equal({"A1|น้ำปลา|4"}, Shown(f.line_view))
                f.save_btn.PerformClick()
                Assert.Equal({"รหัสสินค้า X9 ไม่มีอยู่ในฐานข้อมูล", "โปรดระบุจำนวนสินค้าเป็นจำนวนเต็มที่มากกว่าศูนย์", "โปรดระบุจำนวนสินค้าเป็นจำนวนเต็มที่มากกว่าศูนย์",
                              "สินค้ารหัส A1 ในโกดังมีไม่พอ คงเหลือ 1", "สินค้ารหัส B2 ในโกดังมีไม่พอ คงเหลือ 0", "บันทึกรายการนำออกสินค้าเรียบร้อยแล้ว"}, Messages)
                ' Only the accepted line of 4 was saved, so 5 minus 4 leaves 1.
                Assert.Equal({"A1|1"}, Rows("SELECT * FROM kodang_amount"))
            End Sub)
    End Sub

    <Fact>
    Public Sub The_holdings_show_each_product_with_its_name_and_amount()
        Run(Sub()
                Dim f = Open_kodang()
                ' The rows are added after the form has opened, so the view button must requery.
                ' They come back in code order, and zero amounts are still listed.
                Execute("INSERT INTO kodang_amount VALUES ('C3', '7'), ('A1', '0')")
                f.view_btn.PerformClick()
                Assert.Equal({"A1|น้ำปลา|0", "C3|น้ำส้ม|7"}, Shown(f.amount_view))
            End Sub)
    End Sub

    <Fact>
    Public Sub Printing_the_holdings_prints_the_rows_the_option_chooses_the_same_again_and_nothing_on_cancel()
        Run(Sub()
                Execute("INSERT INTO kodang_amount VALUES ('A1', '5'), ('B2', '0'), ('C3', '2')")
                Dim f = Open_kodang()
                ' One dialog handler is queued per print, in this order, so each of the four
                ' prints answers the option dialog with the next choice.
                For Each choice In {xkodang_print_opt.opt_print1, xkodang_print_opt.opt_print2, xkodang_print_opt.opt_print3, xkodang_print_opt.opt_print3}
                    On_dialog(Function(d)
                                  Raise(choice, "OnClick", EventArgs.Empty)
                                  xkodang_print_opt.opt_print_btn.PerformClick()
                                  Return True
                              End Function)
                Next
                Dim text = Enumerable.Range(0, 4).Select(Function(n) Text_of(Printed(AddressOf f.print_btn.PerformClick))).ToArray()
                ' With the holdings above, the first choice prints only the codes with a non-zero
                ' amount and the second prints only B2, whose amount is zero. The third prints all
                ' three codes.
                Assert.Equal({"A1", "C3"}, {"A1", "B2", "C3"}.Where(Function(c) text(0).Contains(c)))
                Assert.Equal({"B2"}, {"A1", "B2", "C3"}.Where(Function(c) text(1).Contains(c)))
                Assert.Equal({"A1", "B2", "C3"}, {"A1", "B2", "C3"}.Where(Function(c) text(2).Contains(c)))
                Assert.Equal(text(2), text(3))
                ' With no handler left, the option dialog is not confirmed and nothing is printed.
                Assert.Empty(Printed(AddressOf f.print_btn.PerformClick))
            End Sub)
    End Sub

    <Fact>
    Public Sub Reset_empties_the_warehouse_only_when_confirmed()
        Run(Sub()
                Dim f = Open_kodang()
                Add_line(f, "A1", "5")
                f.save_btn.PerformClick()
                ' Only the first confirmation is answered No, so the first reset changes nothing
                ' and the second one goes through.
                Answer(DialogResult.No)
                f.reset_btn.PerformClick()
                Assert.Single(f.amount_view.Items)
                f.reset_btn.PerformClick()
                For Each table In {"kodang_amount", "kodang_doc_number", "kodang_in", "kodang_out"}
                    Assert.Empty(Query("SELECT * FROM " & table).Rows)
                Next
                Assert.Empty(f.amount_view.Items)
                ' The reset empties the four warehouse tables but leaves the product list
                ' untouched.
                Assert.Equal(3, Query("SELECT * FROM stock").Rows.Count)
            End Sub)
    End Sub

End Class
