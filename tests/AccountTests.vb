''' <summary>
''' Drives the account-management form, opened from the main menu as admin, the way a user would:
''' each field is typed and then left so that its leave handler runs, and then the add or lock
''' control is used. Each test then checks the recorded messages, the stored account row and what a
''' later sign-in shows. Every test body runs inside Run and ends with SellTests.Sign_out.
''' </summary>
Public Class AccountTests

    ''' <summary>
    ''' Signs in as admin before opening the form from the menu; CType throws if the menu item gives
    ''' back a form of another type.
    ''' </summary>
    Private Shared Function Open_manage() As account_manage
        Sign_in("admin", "admin")
        Return CType(Open_from_menu(xmain_start.menu_user_manage), account_manage)
    End Function

    ''' <summary>
    ''' The values come in the order user, password, first name, last name and an optional type, so
    ''' at least four are needed or values(i) throws. OnLeave is raised after each box is typed so
    ''' its leave handler reshapes the text before the add step reads it.
    ''' </summary>
    Private Shared Sub Fill(m As account_manage, ParamArray values() As String)
        Dim boxes = {m.user_txt_fix, m.pass_txt_fix, m.name_txt_fix, m.lastname_txt_fix}
        For i = 0 To 3
            Type_text(boxes(i), values(i))
            Raise(boxes(i), "OnLeave", EventArgs.Empty)
        Next
        ' With no type given, the type stays as the box shows it.
        If values.Length > 4 Then m.type_usr_fix.SelectedValue = values(4)
    End Sub

    <Fact>
    Public Sub An_added_account_signs_in_with_the_menus_of_its_type_and_a_taken_name_is_refused()
        Run(Sub()
                Dim m = Open_manage()
                Fill(m, "clerk", "pw1", "somsri", "dee")
                m.add_btn.PerformClick()
                ' The same name in another case is refused, because the first account was stored
                ' upper-cased as CLERK; the type "admin" passed here never reaches the table.
                Fill(m, "Clerk", "other", "b", "c", "admin")
                m.add_btn.PerformClick()
                Assert.Equal({"เพิ่มชื่อบัญชีผู้ใช้เรียบร้อยแล้ว", "ชื่อผู้ใช้นี้มีผู้ใช้แล้ว"}, Messages)
                ' Every field is stored upper-cased, and the type is "sell" because the first Fill
                ' passed no type.
                Assert.Equal("CLERK PW1 SOMSRI DEE sell", String.Join(" ", Query("SELECT * FROM account WHERE username_DB='CLERK'").Rows(0).ItemArray))
                xmain_start.menu_signout.PerformClick()
                Sign_in("clerk", "pw1")
                Assert.True(xmain_start.Visible And xmain_start.menu_sell.Visible)
                ' A sell account sees the sell menu, while user management and the flat menu stay
                ' hidden.
                Assert.False(xmain_start.menu_user_manage.Visible Or xmain_start.menu_flat.Visible)
                Assert.Contains("SOMSRI DEE", xmain_start.Text)
                SellTests.Sign_out()
            End Sub)
    End Sub

    <Fact>
    Public Sub Key_filters_upper_case_Enter_and_missing_fields()
        Run(Sub()
                Dim m = Open_manage()
                ' The expected texts show what each leave handler drops: the username loses every
                ' listed sign, the password loses ' and ., and the name loses . and * but keeps ',
                ' " and spaces.
                Fill(m, "a'b""c|d~e$f&g^h%i#j`k.l,m?n@o*p", "x'y.z", "O'Neil ""Jo"" .*", "d'x", "flat")
                Assert.Equal({"ABCDEFGHIJKLMNOP", "XYZ", "O'NEIL ""JO"" ", "D'X"}, {m.user_txt_fix.Text, m.pass_txt_fix.Text, m.name_txt_fix.Text, m.lastname_txt_fix.Text})
                ' With the last name empty, Enter on the type box adds nothing and records no
                ' message at all.
                m.lastname_txt_fix.Text = ""
                Raise(m.type_usr_fix, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                Assert.Empty(Messages)
                m.lastname_txt_fix.Text = "D'X"
                Raise(m.type_usr_fix, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                Assert.Equal({"เพิ่มชื่อบัญชีผู้ใช้เรียบร้อยแล้ว"}, Messages)
                ' The name keeps its trailing space, which is why the joined row has two spaces
                ' before D'X.
                Assert.Equal("ABCDEFGHIJKLMNOP XYZ O'NEIL ""JO""  D'X flat", String.Join(" ", Query("SELECT * FROM account WHERE type_usr='flat'").Rows(0).ItemArray))
                SellTests.Sign_out()
            End Sub)
    End Sub

    <Fact>
    Public Sub A_locked_account_is_refused_at_sign_in_and_an_unknown_name_cannot_be_locked()
        Run(Sub()
                ' The account is inserted already upper-cased; the lower-case "clerk" typed into
                ' the lock box still finds it, and here Enter does the locking.
                Execute("INSERT INTO account VALUES ('CLERK', 'PW1', 'SOMSRI', 'DEE', 'sell')")
                Dim m = Open_manage()
                m.lock_user_txt.Text = "clerk"
                Raise(m.lock_user_txt, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                ' An unknown name is tried through the button, which gives the second message and
                ' changes no row.
                m.lock_user_txt.Text = "NOBODY"
                m.lock_user_btn.PerformClick()
                Assert.Equal("CLERK PW1 SOMSRI DEE locked", String.Join(" ", Query("SELECT * FROM account WHERE username_DB='CLERK'").Rows(0).ItemArray))
                xmain_start.menu_signout.PerformClick()
                ' Sign_in hands back the sign-in screen; a locked account leaves it showing and
                ' the main form hidden, with the locked message recorded last.
                Dim screen = Sign_in("clerk", "pw1")
                Assert.True(screen.Visible And Not xmain_start.Visible)
                Assert.Equal({"ล๊อคชื่อบัญชีผู้ใช้เรียบร้อยแล้ว", "ไม่มี User นี้ในระบบ", "ชื่อบัญชีผู้ใช้นี้ถูกล๊อค"}, Messages)
                SellTests.Sign_out()
            End Sub)
    End Sub

    <Fact>
    Public Sub About_shows_its_box()
        Run(Sub()
                Sign_in("admin", "admin")
                Dim shown As Form = Nothing
                ' The dialog handler keeps the form it is given and closes it, so the menu click
                ' returns and the test can compare the form afterwards.
                On_dialog(Function(f)
                              shown = f
                              f.Close()
                              Return True
                          End Function)
                xmain_start.menu_aboutprogram.PerformClick()
                Assert.Same(xabout_us, shown)
                Assert.Equal("1.3.1", xabout_us.type_label.Text)
                SellTests.Sign_out()
            End Sub)
    End Sub

End Class
