''' <summary>
''' Drives the product list window as a user would and checks the stock table, the list view and the
''' message boxes. Each test runs through Run, seeds rows with Add_stock, signs in as admin and
''' opens the list from the main menu. The harness timer answers each message box, Yes unless Answer
''' queued another result, and records its text in Messages.
''' </summary>
Public Class ProductTests

    ''' <summary>
    ''' Parameters in order: code, name, price, detail, and the deleted flag, "y" for deleted and
    ''' "n" for live.
    ''' </summary>
    Private Const Add_stock As String = "INSERT INTO stock (code_DB,name_DB,value_DB,detail_DB,isdeleted_DB) VALUES (?,?,?,?,?)"

    Private Function Open_list() As list
        Sign_in("admin", "admin")
        Return CType(Open_from_menu(xmain_start.menu_list), list)
    End Function

    <Fact>
    Public Sub The_list_shows_the_products_that_are_not_deleted()
        Run(Sub()
                Execute(Add_stock, "P02", "กาแฟ", 35, "ถุง", "n")
                Execute(Add_stock, "P01", "น้ำตาล", 20, "กิโล", "n")
                Execute(Add_stock, "P03", "เกลือ", 10, "", "y")
                Dim f = Open_list()
                ' P03 is flagged "y" and left out, and P01 comes before P02 though it was inserted
                ' second, so rows are expected in code order.
                Assert.Equal({"P01|น้ำตาล|20|กิโล", "P02|กาแฟ|35|ถุง"}, Shown(f.list_view))
            End Sub)
    End Sub

    <Fact>
    Public Sub A_product_added_is_listed_and_found_by_code_in_the_sell_form()
        Run(Sub()
                Dim f = Open_list()
                f.code_txt.Text = "A100"
                f.name_txt.Text = "สบู่"
                ' Typed key by key so the price box's KeyPress filter applies; it refuses the
                ' leading 0, leaving "25".
                Type_text(f.value_txt, "025")
                f.detail_txt.Text = "ก้อน"
                f.add_btn.PerformClick()
                Dim row = Query("SELECT * FROM stock").Rows(0)
                Assert.Equal({"A100", "สบู่", "25", "ก้อน", "n"}, row.ItemArray.Select(Function(v) v.ToString()).ToArray())
                Assert.Equal({"A100|สบู่|25|ก้อน"}, Shown(f.list_view))
                Assert.Equal("", f.code_txt.Text)

                Dim shop = CType(Open_from_menu(xmain_start.menu_sell), sell)
                ' Lower-case "a100" finds A100, so the sell lookup ignores case; one unit at 25
                ' gives count 1 and total 25.
                shop.sell_code_txt.Text = "a100"
                shop.sell_add_btn.PerformClick()
                Assert.Equal("1", shop.cnt_show.Text)
                Assert.Equal("25", shop.show_sum.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub A_product_found_by_its_code_is_changed()
        Run(Sub()
                Execute(Add_stock, "A100", "สบู่", 25, "ก้อน", "n")
                Dim f = Open_list()
                f.code_txt.Text = "A100"
                ' Enter in the code box loads that product's name, price and detail into the other
                ' boxes.
                Key_down(f.code_txt, Keys.Enter)
                Assert.Equal({"สบู่", "25", "ก้อน"}, {f.name_txt.Text, f.value_txt.Text, f.detail_txt.Text})
                f.name_txt.Text = "สบู่หอม"
                f.value_txt.Text = "30"
                f.detail_txt.Text = "แพ็ค"
                f.edit_btn.PerformClick()
                Assert.Equal({"A100|สบู่หอม|30|แพ็ค"}, Shown(f.list_view))
                Assert.Equal(30.0, Query("SELECT value_DB FROM stock WHERE code_DB='A100'").Rows(0)(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub A_deleted_product_leaves_the_list_and_keeps_its_name_for_the_warehouse()
        Run(Sub()
                Execute(Add_stock, "A100", "สบู่", 25, "ก้อน", "n")
                Execute("INSERT INTO kodang_amount VALUES ('A100', '4')")
                Dim f = Open_list()
                f.code_txt.Text = "A100"
                ' No answers the delete confirmation, so the flag stays "n"; the second click gets
                ' the default Yes.
                Answer(DialogResult.No)
                f.del_btn.PerformClick()
                Assert.Equal("n", Query("SELECT isdeleted_DB FROM stock").Rows(0)(0))
                f.code_txt.Text = "A100"
                f.del_btn.PerformClick()
                Assert.Equal("y", Query("SELECT isdeleted_DB FROM stock").Rows(0)(0))
                Assert.Empty(f.list_view.Items)
                Dim store = CType(Open_from_menu(xmain_start.menu_kodang), kodang)
                ' The warehouse still shows A100's name and amount 4, so deleting only sets the
                ' flag.
                Assert.Equal({"A100|สบู่|4"}, Shown(store.amount_view))
            End Sub)
    End Sub

    <Fact>
    Public Sub Product_entry_refuses_empty_fields_a_taken_code_a_price_not_in_digits_and_unknown_codes()
        Run(Sub()
                Execute(Add_stock, "A100", "สบู่", 25, "ก้อน", "n")
                Execute(Add_stock, "OLD", "เก่า", 5, "", "y")
                Dim f = Open_list()
                f.code_txt.Text = "B200"
                f.name_txt.Text = "แชมพู"
                f.add_btn.PerformClick()
                ' x and . are refused along with the leading 0, so "0x1.5" becomes "15" and every
                ' field is now filled.
                Type_text(f.value_txt, "0x1.5")
                Assert.Equal("15", f.value_txt.Text)
                f.code_txt.Text = "a100"
                f.add_btn.PerformClick()
                ' OLD is flagged deleted, so the edit treats it as unknown.
                f.code_txt.Text = "OLD"
                f.edit_btn.PerformClick()
                f.code_txt.Text = "NONE"
                f.del_btn.PerformClick()
                ' One message per refused attempt, in order; deleting NONE asks no confirmation,
                ' since no fifth box appears.
                Assert.Equal({"โปรดกรอกรหัสสินค้า ชื่อสินค้า และราคาขายต่อชิ้น", "รหัสสินค้า a100 มีอยู่ในฐานข้อมูลแล้ว",
                              "รหัสสินค้า OLD ไม่มีอยู่ในฐานข้อมูล", "รหัสสินค้า NONE ไม่มีอยู่ในฐานข้อมูล"}, Messages)
                Assert.Equal({"A100|สบู่|25|ก้อน", "OLD|เก่า|5|"}, Query("SELECT code_DB, name_DB, value_DB, detail_DB FROM stock ORDER BY code_DB").Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
            End Sub)
    End Sub

End Class
