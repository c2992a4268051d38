''' <summary>
''' Checks the sign-in screen: the accounts it accepts, the refusal message for each rejected
''' attempt, and the menus the main window shows for an account type.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Sign_in_opens_the_main_window_with_the_menus_of_the_account_type()
        Run(Sub()
                Dim screen = Sign_in("admin", "admin")
                Assert.True(xmain_start.Visible)
                Assert.False(screen.Visible)
                Assert.Contains("ADMIN STOCKMN", xmain_start.Text)
                Assert.True(xmain_start.menu_user_manage.Visible)
                ' Typed as "admin" but held as "ADMIN".
                Assert.Equal("ADMIN", username_now)
                xmain_start.menu_signout.PerformClick()
                Assert.True(screen.Visible)

                Execute("INSERT INTO account VALUES ('SELLER', 'PW', 'SOMSRI', 'DEE', 'sell')")
                ' The account is stored as SELLER and PW but typed in lower case, so sign-in is
                ' expected to match regardless of case; type 'sell' hides the user management and
                ' warehouse menus.
                Sign_in("seller", "pw")
                Assert.True(xmain_start.menu_sell.Visible)
                Assert.False(xmain_start.menu_user_manage.Visible)
                Assert.False(xmain_start.menu_kodang.Visible)
                xmain_start.menu_signout.PerformClick()
                screen.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Sign_in_refuses_a_wrong_password_an_unknown_account_and_a_locked_account()
        Run(Sub()
                Execute("INSERT INTO account VALUES ('OLD', 'PW', 'A', 'B', 'locked')")
                For Each attempt In {({"admin", "wrong"}), ({"nobody", "x"}), ({"old", "pw"})}
                    Dim screen = Sign_in(attempt(0), attempt(1))
                    Assert.True(screen.Visible)
                    Assert.False(xmain_start.Visible)
                    screen.Close()
                Next
                ' One message per attempt, in order; "old" with "pw" matches the stored OLD
                ' account, but its type is locked.
                Assert.Equal({"รหัสผ่านไม่ถูกต้อง", "ไม่มี User นี้ในระบบ", "ชื่อบัญชีผู้ใช้นี้ถูกล๊อค"}, Messages)
            End Sub)
    End Sub

End Class
