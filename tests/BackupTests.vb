''' <summary>
''' Backs up and restores the program's four database files through the backup and restore dialogs,
''' which are opened from a freshly shown login screen into a new temporary folder for each test.
''' Files go into a stockMN_BACKUP subfolder and are named stockMNbackup, then the date, a run
''' number counting from 001 and one of the letters A to D. The tests compare the file listings, the
''' file bytes, the account rows and the recorded messages.
''' </summary>
Public Class BackupTests

    ''' <summary>
    ''' The invariant culture keeps the yyyy-MM-dd date in a Gregorian form, so it matches the names
    ''' the backup writes no matter what culture the program runs under.
    ''' </summary>
    Private Shared ReadOnly Today As String = Now.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)

    Private Shared Function New_folder() As String
        ' The "N" format gives 32 hex digits without dashes, so each test gets its own empty
        ' folder.
        Dim target = Path.Combine(Path.GetTempPath(), "stockmn.backup_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(target)
        Return target
    End Function

    Private Shared Function Backups(target As String) As String()
        ' The names are sorted, so with zero-padded run numbers the result lines up with the order
        ' Sets builds.
        Return Directory.GetFiles(Path.Combine(target, "stockMN_BACKUP")).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n).ToArray()
    End Function

    Private Shared Function Sets(ParamArray runs() As String) As String()
        ' Each run gives four names; for example Sets("001", "002") gives eight names, and
        ' Sets("002")(2) is the name ending _002_C.bak.
        Return runs.SelectMany(Function(r) {"A", "B", "C", "D"}.Select(Function(x) "stockMNbackup" & Today & "_" & r & "_" & x & ".bak")).ToArray()
    End Function

    ''' <summary>
    ''' The dialog handler fills the path, starts the backup and closes the dialog, so the button
    ''' click returns once the copy is done.
    ''' </summary>
    Private Shared Sub Back_up(screen As login, target As String)
        On_dialog(Function(d)
                      xbackup.backup_path_txt.Text = target
                      xbackup.start_backup_btn.PerformClick()
                      d.Close()
                      Return True
                  End Function)
        screen.backup_btn.PerformClick()
    End Sub

    <Fact>
    Public Sub A_backup_from_the_sign_in_screen_copies_the_four_databases_under_the_next_free_number()
        Run(Sub()
                Dim target = New_folder()
                Dim screen As New login()
                screen.Show()
                Back_up(screen, target)
                ' A trailing "/" still names the same folder, so the second run is numbered 002 in
                ' the same subfolder.
                Back_up(screen, target & "/")
                Assert.Equal(Sets("001", "002"), Backups(target))
                ' The C file of a set is a byte-for-byte copy of database_1_2.mdb.
                Assert.Equal(File.ReadAllBytes(Path.Combine(Folder, "database_1_2.mdb")), File.ReadAllBytes(Path.Combine(target, "stockMN_BACKUP", Sets("002")(2))))
                ' An empty path and a missing folder are each refused with their own message, and
                ' neither adds any files, so the count stays at 8.
                Back_up(screen, "")
                Back_up(screen, target & "/missing")
                Assert.Equal({"สำรองข้อมูลเรียบร้อยแล้ว", "สำรองข้อมูลเรียบร้อยแล้ว", "โปรดกำหนดเป้าหมายที่จะเก็บข้อมูลสำรอง", "เป้าหมายดังกล่าวไม่ถูกต้อง โปรดตรวจสอบ"}, Messages)
                Assert.Equal(8, Backups(target).Length)
            End Sub)
    End Sub

    <Fact>
    Public Sub Restore_lists_backups_by_date_and_puts_the_chosen_one_back_after_backing_up_the_current_data()
        Run(Sub()
                Dim target = New_folder()
                Dim screen As New login()
                screen.Show()
                Back_up(screen, target)
                ' Set 001 holds only the admin account, set 002 also holds CLERK, and LATE is
                ' added only after the second backup.
                Execute("INSERT INTO account VALUES ('CLERK', 'PW', 'A', 'B', 'sell')")
                Back_up(screen, target)
                Execute("INSERT INTO account VALUES ('LATE', 'PW', 'C', 'D', 'sell')")
                Dim listed As String() = Nothing
                On_dialog(Function(d)
                              xrestore.restore_path_txt.Text = target
                              xrestore.restore_view_btn.PerformClick()
                              ' Each list row reads as "date|run". With two backups made on the
                              ' same day, only one row, run 002, is listed.
                              listed = xrestore.dtGrid1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & "|" & i.SubItems(1).Text).ToArray()
                              ' Selecting the first row and raising mouse-up on the list and then
                              ' on the restore label takes the place of clicking them.
                              xrestore.dtGrid1.Items(0).Selected = True
                              Mouse_up(xrestore.dtGrid1)
                              Mouse_up(xrestore.start_restore_label_btn)
                              Return True
                          End Function)
                screen.restore_btn.PerformClick()
                Assert.Equal({Today & "|002"}, listed)
                ' The restore first backs up the current data as run 003 before it copies set 002
                ' back.
                Assert.Equal(Sets("001", "002", "003"), Backups(target))
                ' Only ADMIN and CLERK remain, which is the content of set 002; LATE is gone.
                Assert.Equal({"ADMIN", "CLERK"}, Query("SELECT username_DB FROM account ORDER BY 1").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
                Assert.Equal(File.ReadAllBytes(Path.Combine(target, "stockMN_BACKUP", Sets("002")(0))), File.ReadAllBytes(Path.Combine(Folder, "database.mdb")))
                ' The data from before the restore, LATE included, is kept in set 003.
                Assert.Contains("LATE", Query_on(Path.Combine(target, "stockMN_BACKUP", Sets("003")(2)), "SELECT username_DB FROM account").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
                Sign_in("late", "pw")
                Assert.False(xmain_start.Visible)
                Sign_in("clerk", "pw")
                Assert.True(xmain_start.Visible)
            End Sub)
    End Sub

End Class
