''' <summary>
''' Drives the sell form as a cashier. Open_sell seeds A1 at 12.5, B2 at 30 and C3 at 7 and opens
''' the form as admin. Enter_codes and Click_line act on the form, and Bill reduces it to line
''' codes, count and total for comparison after each step. Quantities go through Input_num_sell,
''' answered by handlers queued with On_dialog.
''' </summary>
Public Class SellTests

    ''' <summary>Signs out and closes the windows that a test opened.</summary>
    Friend Shared Sub Sign_out()
        xmain_start.menu_signout.PerformClick()
        ' Copied with ToList, since closing a form changes Application.OpenForms while the loop
        ' runs.
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) TypeOf x Is login Or TypeOf x Is sell Or TypeOf x Is account_manage).ToList()
            f.Close()
        Next
    End Sub

    Private Shared Function Open_sell() As sell
        For Each p In {({"A1", "ชาเขียว", 12.5}), ({"B2", "กาแฟ", 30}), ({"C3", "น้ำดื่ม", 7})}
            Execute("INSERT INTO stock (code_DB,name_DB,value_DB,detail_DB,isdeleted_DB) VALUES (?,?,?,?,'n')", p(0), p(1), p(2), "")
        Next
        Sign_in("admin", "admin")
        Return CType(Open_from_menu(xmain_start.menu_sell), sell)
    End Function

    ''' <summary>Types codes, each followed by Enter; a code after "*" goes through Input_num_sell with that quantity.</summary>
    Private Shared Sub Enter_codes(s As sell, ParamArray codes() As String)
        For Each c In codes
            Dim part = c.Split("*"c)
            If part.Length > 1 Then
                s.menu_option2.PerformClick()
                ' Queued before Enter, because the harness timer takes the next handler only when
                ' the dialog first appears, while Enter waits in its modal loop.
                On_dialog(Function(f)
                              CType(f, Input_num_sell).txt1.Text = part(1)
                              CType(f, Input_num_sell).Button1.PerformClick()
                              Return True
                          End Function)
            End If
            s.sell_code_txt.Text = part(0)
            Raise(s.sell_code_txt, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            ' Back to single-unit mode, so the next code opens no dialog.
            s.menu_option1.PerformClick()
        Next
    End Sub

    Private Shared Sub Click_line(s As sell, index As Integer)
        s.List1.SelectedIndex = index
        ' Setting SelectedIndex raises no Click, so OnClick is raised as a user's click would.
        Raise(s.List1, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Function Bill(s As sell) As String
        ' A line with an empty or null code_DB adds nothing between its commas, so blanks left by
        ' removals show as extra commas.
        Return String.Join(",", s.List1.Items.Cast(Of DataRowView).Select(Function(r) r("code_DB"))) & " n=" & s.cnt_show.Text & " sum=" & s.show_sum.Text
    End Function

    <Fact>
    Public Sub Add_an_item_by_code_with_Enter_the_button_the_menu_and_a_quantity()
        Run(Sub()
                Dim s = Open_sell()
                Enter_codes(s, "A1")
                Assert.Equal("A1 n=1 sum=12.5", Bill(s))
                s.sell_code_txt.Text = "B2"
                s.sell_add_btn.PerformClick()
                s.sell_code_txt.Text = "C3"
                s.menu_addlist.PerformClick()
                Enter_codes(s, "B2*3")
                ' 12.5 + 30 + 7 + 3 × 30 = 139.5; a quantity of 3 adds three separate B2 lines.
                Assert.Equal("A1,B2,C3,B2,B2,B2 n=6 sum=139.5", Bill(s))
                ' show_num shows the amount of the last change, here B2's 30.
                Assert.Equal("30", s.show_num.Text)
                Assert.Empty(Messages)
                Sign_out()
            End Sub)
    End Sub

    <Fact>
    Public Sub An_unknown_code_and_a_cancelled_quantity_add_nothing()
        Run(Sub()
                Dim s = Open_sell()
                Enter_codes(s, "A1", "ZZ9")
                s.menu_option2.PerformClick()
                On_dialog(Function(f)
                              ' Button2 closes the dialog without a quantity, so the B2 add that
                              ' opened it adds nothing.
                              CType(f, Input_num_sell).Button2.PerformClick()
                              Return True
                          End Function)
                s.sell_code_txt.Text = "B2"
                s.sell_add_btn.PerformClick()
                Assert.Equal("A1 n=1 sum=12.5", Bill(s))
                Assert.Equal({"รหัสสินค้า ZZ9 ไม่มีอยู่ในฐานข้อมูล"}, Messages)
                Sign_out()
            End Sub)
    End Sub

    <Fact>
    Public Sub Remove_a_line_with_the_button_and_the_menu()
        Run(Sub()
                Dim s = Open_sell()
                Enter_codes(s, "A1", "B2", "C3")
                ' Without a line clicked the button removes nothing.
                s.sell_code_txt.Text = "B2"
                s.sell_del_btn.PerformClick()
                Assert.Equal("A1,B2,C3 n=3 sum=49.5", Bill(s))
                Click_line(s, 1)
                s.sell_del_btn.PerformClick()
                ' Removing B2 leaves a blank entry, takes 49.5 − 30 = 19.5 and shows -30.
                Assert.Equal("A1,C3, n=2 sum=19.5", Bill(s))
                Assert.Equal("-30", s.show_num.Text)
                Click_line(s, 0)
                s.menu_dellist.PerformClick()
                Assert.Equal("C3,, n=1 sum=7", Bill(s))
                Sign_out()
            End Sub)
    End Sub

    <Fact>
    Public Sub Count_and_total_follow_lines_added_and_removed()
        Run(Sub()
                Dim s = Open_sell()
                Enter_codes(s, "A1", "B2", "C3", "B2")
                Click_line(s, 3)
                Raise(s.sell_code_txt, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                Assert.Equal("A1,B2,C3, n=3 sum=49.5", Bill(s))
                Enter_codes(s, "A1")
                Assert.Equal("A1,B2,C3,A1, n=4 sum=62", Bill(s))
                Click_line(s, 0)
                s.sell_del_btn.PerformClick()
                Click_line(s, 0)
                s.sell_del_btn.PerformClick()
                Enter_codes(s, "C3")
                Assert.Equal("C3,A1,C3,,, n=3 sum=26.5", Bill(s))
                ' Every unit of a quantity fills a blank left by the deletes, in order.
                Enter_codes(s, "B2*2")
                ' Two units at 30 give 86.5; n counts the five lines, not the blanks.
                Assert.Equal("C3,A1,C3,B2,B2,,, n=5 sum=86.5", Bill(s))
                Sign_out()
            End Sub)
    End Sub

    <Fact>
    Public Sub Print_the_receipt_of_several_lines_twice_from_one_form()
        Run(Sub()
                Dim s = Open_sell()
                Dim texts As New List(Of String)
                ' CObj makes the array Object so the Button and the MenuItem fit together;
                ' CallByName finds PerformClick on either at run time.
                For Each clicked In {s.sell_prt_btn, CObj(s.menu_print)}
                    ' 12.5 + 3 × 30 + 7 + 12.5 = 122, the total the pattern looks for.
                    Enter_codes(s, "A1", "B2*3", "C3", "A1")
                    Dim pdfs = Printed(Sub() CallByName(clicked, "PerformClick", CallType.Method))
                    Assert.Equal(1, Pages(pdfs))
                    texts.Add(Text_of(pdfs))
                    Assert.Equal(" n=0 sum=0", Bill(s))
                Next
                ' Some digits are drawn in a font that pdftotext can't read (the green tea line's 2, 12.5 and 25).
                Assert.Matches("ใบเสร็จรับเงินสด[\s\S]+ชาเขียว[\s\S]+กาแฟ\s+3\s+30[\s\S]+ดื่ม\s+7\s+7[\s\S]+122", texts(0))
                Assert.Equal(texts(0), texts(1))
                ' Only the first print's message is checked: one page, three kinds of product.
                Assert.Equal("ใบเสร็จรับเงินสดมีทั้งหมด 1แผ่น" & vbLf & "จากสินค้าทั้งหมด 3 ประเภท", Messages(0))
                Sign_out()
            End Sub)
    End Sub

    <Fact>
    Public Sub With_no_printer_the_receipt_job_says_so_and_prints_nothing()
        Run(Sub()
                Try
                    ' Removes the PDF printer so none is installed.
                    Shell_output("lpadmin", "-x PDF")
                    ' Mono keeps the default printer it saw first; make it look again.
                    Dim n = Drawing.Printing.PrinterSettings.InstalledPrinters.Count
                    GetType(Drawing.Printing.PrinterSettings).Assembly.GetType("System.Drawing.Printing.PrintingServicesUnix").GetField("default_printer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, "")
                    Dim s = Open_sell()
                    Enter_codes(s, "A1")
                    Assert.Empty(Printed(Sub() s.sell_prt_btn.PerformClick()))
                    Assert.Equal({"ยังไม่มีการติดตั้งเครื่องพิมพ์ในเครื่องของคุณ"}, Messages)
                Finally
                    ' Reinstalls the printer from stubs/printer.sh, found relative to the test
                    ' assembly's folder, so later tests can print; the assertion after checks that
                    ' it is the default again.
                    Shell_output("bash", Path.Combine(Path.GetDirectoryName(New Uri(GetType(SellTests).Assembly.CodeBase).LocalPath), "../../../../stubs/printer.sh"))
                End Try
                Assert.Contains("PDF", Shell_output("lpstat", "-d"))
                Sign_out()
            End Sub)
    End Sub

    <Fact>
    Public Sub A_new_bill_starts_empty_without_a_quantity()
        Run(Sub()
                Dim s = Open_sell()
                Enter_codes(s, "A1", "B2")
                s.menu_option2.PerformClick()
                s.sell_restart_btn.PerformClick()
                Assert.Equal(" n=0 sum=0", Bill(s))
                ' The restart also returns to single-unit mode, so C3 opens no quantity dialog.
                Assert.True(s.option1.Checked And Not s.option2.Checked)
                Enter_codes(s, "C3")
                Assert.Equal("C3 n=1 sum=7", Bill(s))
                Sign_out()
            End Sub)
    End Sub

End Class
