' The start (My.MyApplication's Startup calls login.Process_chk_update; True ends the program):
' a marker row in condition_update (update1_0.mdb) shows its update form instead of the sign-in.
Public Class UpdateTests

    ' The tables that update 1.3 changes, in their version 1.2 shape.
    Private Const Version_1_2 As String =
        "DROP TABLE room_inout; DROP TABLE unit_water; DROP TABLE unit_electric; DROP TABLE rub_jai; DROP TABLE bai_nee; DROP TABLE stock;
        CREATE TABLE stock (code_DB TEXT(30) NOT NULL COLLATE NOCASE PRIMARY KEY, name_DB TEXT(50), value_DB DOUBLE, detail_DB TEXT(50));
        CREATE TABLE room_inout (index_DB TEXT, room_number_DB TEXT, name_DB TEXT, lastname_DB TEXT, date_DB TEXT, user_DB TEXT, type_DB TEXT, ident_DB TEXT);
        CREATE TABLE unit_water (index_DB TEXT, room_number_DB TEXT, unit_first_DB TEXT, unit_last_DB TEXT, date_DB TEXT);
        CREATE TABLE unit_electric (index_DB TEXT, room_number_DB TEXT, unit_first_DB TEXT, unit_last_DB TEXT, date_DB TEXT);
        CREATE TABLE rub_jai (index_DB TEXT, room_number_DB TEXT, create_date_DB TEXT, status_DB TEXT, ID_DB TEXT);
        CREATE TABLE bai_nee (index_DB TEXT, room_number_DB TEXT, create_date_DB TEXT, status_DB TEXT, ID_DB TEXT);
        INSERT INTO stock VALUES ('A1', 'SOAP', 10, 'BAR'), ('A2', 'COMB', 5, 'RED');
        INSERT INTO kodang_amount VALUES ('A1', '5'), ('B2', '3');
        INSERT INTO room_inout VALUES ('1', '101', 'S', 'D', '5/3/2555', 'ADMIN', 'i', '123');
        INSERT INTO unit_water VALUES ('W1', '101', '0', '10', '5/3/2555');
        INSERT INTO unit_electric VALUES ('E1', '101', '0', '20', '15/11/2555');
        INSERT INTO rub_jai VALUES ('R1', '101', '1/12/2555', 'b', 'X');
        INSERT INTO bai_nee VALUES ('B1', '101', '1/12/2555', 'b', 'X');"

    <Fact>
    Public Sub Start_runs_update_1_3_on_a_version_1_2_database_then_signs_in_normally()
        Run(Sub()
                ' Rebuilds the tables that update 1.3 changes, and seeds kodang_amount with B2, a
                ' code that has no stock row, so the update must create one for it.
                Execute(Version_1_2)
                ' A move-in with an empty date: the date step stops there and says so.
                Execute("INSERT INTO room_inout (index_DB, room_number_DB) VALUES ('2', '102')")
                Execute_on("update1_0.mdb", "INSERT INTO condition_update VALUES ('1_3', 1)")
                ' Old backups are removed so the existence checks below can only pass for copies
                ' this run makes.
                For Each old In Directory.GetFiles(Folder, "*_BACKUP*.mdb")
                    File.Delete(old)
                Next
                ' The form counts down, updates, then waits for its exit button.
                Dim report = ""
                ' The handler declines until the close button shows, that is, after the countdown
                ' and the update have run. Only then does it read the report and press close.
                On_dialog(Function(f)
                              Dim u = DirectCast(f, update_version_1_3)
                              If Not u.close_btn.Visible Then Return False
                              report = u.update_msg_txt.Text
                              u.close_btn.PerformClick()
                              Return True
                          End Function)
                ' The update form must be gone afterwards, and it reports only through its text
                ' box, never through a message box.
                Assert.True(login.Process_chk_update())
                Assert.False(xupdate_version_1_3.Visible)
                Assert.Empty(Messages)
                Assert.Contains("มีการผิดพลาดบางอย่างในการปรับปรุงเกี่ยวกับการเปรียบเทียบวันที่", report)

                ' Only the first move-in is converted: madjam_DB starts at "0", and the
                ' day/month/year text becomes year, month and day digits with single-digit parts
                ' padded.
                Assert.Equal({"0", "25550305"}, Query("SELECT madjam_DB, date_compare_DB FROM room_inout").Rows(0).ItemArray)
                ' Each entry holds a table name and its expected first-row value, separated by a
                ' space.
                For Each filled In {"unit_water 25550305", "unit_electric 25551115", "rub_jai 25551201", "bai_nee 25551201"}
                    Assert.Equal(filled.Split(" "c)(1), Query("SELECT date_compare_DB FROM " & filled.Split(" "c)(0)).Rows(0)(0))
                Next
                ' Ordering by code puts the added B2 row third. Every row, old or added, gets "n"
                ' in the new isdeleted_DB column.
                Dim stock = Query("SELECT code_DB, name_DB, isdeleted_DB FROM stock ORDER BY code_DB")
                Assert.Equal({"A1", "A2", "B2"}, stock.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
                Assert.All(stock.Rows.Cast(Of DataRow), Sub(r) Assert.Equal("n", r(2)))
                Assert.Equal("สินค้านี้ถูกลบในขณะที่สินค้าค้างเหลือในโกดัง", stock.Rows(2)(1))
                ' Update 1.3 removes its marker instead of moving it, so the next start finds
                ' none.
                Assert.Equal(0, Query_on("update1_0.mdb", "SELECT * FROM condition_update").Rows.Count)
                ' Both files were copied first, beside the program (the test host's folder path has dots).
                For Each backup In {"database_1_2_BACKUP1.mdb", "update1_0_BACKUP1.mdb"}
                    ' Each backup carries the _BACKUP1 suffix. It is deleted here so that later
                    ' runs start without it.
                    Assert.True(File.Exists(Path.Combine(Folder, backup)))
                    File.Delete(Path.Combine(Folder, backup))
                Next

                ' The next start has no marker: the sign-in screen.
                Assert.False(login.Process_chk_update())
                ' Signing in and out through the main screen shows that the updated database still
                ' works normally.
                Dim screen = Sign_in("admin", "admin")
                Assert.True(xmain_start.Visible)
                xmain_start.menu_signout.PerformClick()
                screen.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Start_runs_update_1_0_that_names_the_warehouse_codes_without_a_product()
        Run(Sub()
                ' Here stock already has the isdeleted_DB column, unlike the 1.2 shape rebuilt in
                ' the test above.
                Execute("INSERT INTO stock VALUES ('A1', 'SOAP', 10, 'BAR', 'n')")
                ' A1 has a stock row and B2 and C3 do not, so only B2 and C3 should be offered for
                ' naming.
                Execute("INSERT INTO kodang_amount VALUES ('A1', '5'), ('B2', '3'), ('C3', '7')")
                Execute_on("update1_0.mdb", "INSERT INTO condition_update VALUES ('1_0', 1)")
                Dim listed As String() = Nothing
                ' Save with no code chosen first, then each listed code named in turn; naming the
                ' last one moves the marker and closes the form.
                On_dialog(Function(f)
                              Dim u = DirectCast(f, update_version)
                              listed = u.list_input.Items.Cast(Of Object).Select(Function(i) u.list_input.GetItemText(i)).ToArray()
                              ' Pressing edit before choosing a code gives the first expected
                              ' message and saves nothing.
                              u.edit_btn.PerformClick()
                              For Each product In {({"SHAMPOO", "BOTTLE", "25"}), ({"BRUSH", "SOFT", "40"})}
                                  ' Index 0 is chosen every time because each code saved leaves
                                  ' the list, which moves the next code to the top.
                                  u.list_input.SelectedIndex = 0
                                  ' Setting SelectedIndex does not raise Click, so the handler
                                  ' that loads the chosen code is invoked directly.
                                  Raise(u.list_input, "OnClick", EventArgs.Empty)
                                  u.edit_name_txt.Text = product(0)
                                  u.edit_detail_txt.Text = product(1)
                                  u.edit_value_txt.Text = product(2)
                                  u.edit_btn.PerformClick()
                              Next
                              Return True
                          End Function)
                Assert.True(login.Process_chk_update())

                Assert.Equal({"B2", "C3"}, listed)
                Assert.Equal({"เลือกรหัสสินค้าในรายการก่อน",
                              "อัพเดทข้อมูลสินค้ารหัส B2 ในฐานข้อมูลเรียบร้อยแล้ว",
                              "อัพเดทข้อมูลสินค้ารหัส C3 ในฐานข้อมูลเรียบร้อยแล้ว",
                              "อัพเดทข้อมูลเรียบร้อยแล้ว โปรแกรมจะปิดตัวเองอัตโนมัติ " & vbLf & "และเข้าโปรแกรมใหม่อีกครั้ง"}, Messages)
                ' Values typed as text are stored as numbers, so 25 reads back as 25.0, and A1 is
                ' left as it was.
                Assert.Equal({"A1 SOAP 10.0", "B2 SHAMPOO 25.0", "C3 BRUSH 40.0"},
                             Query("SELECT code_DB || ' ' || name_DB || ' ' || value_DB FROM stock ORDER BY code_DB").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
                ' Unlike update 1.3, this update leaves a marker for the next version instead of
                ' emptying the table.
                Assert.Equal({"1_1"}, Query_on("update1_0.mdb", "SELECT version_update FROM condition_update").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
            End Sub)
    End Sub

End Class
