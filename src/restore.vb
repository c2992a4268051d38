''' <summary>
''' Lets the user pick a folder, lists the complete backup sets found in its bk_fld_name subfolder,
''' and copies a chosen set over the application's four database files. Load fills the path box with
''' the startup folder and resets state. The folder dialog or the view button runs process_restore,
''' which checks the folder and has chk_exist_restore_dat scan it, fill restore_dat_arr1 and
''' restore_dat_arr2, and redraw dtGrid1. Clicking a grid row stores its date and run number and
''' sets isChoosedRestoreDat. Releasing the mouse on the start label then asks for confirmation,
''' calls Global_function.create_backup_file and replaces the files, rebuilding each backup name
''' from the remembered folder, date and run number.
''' </summary>
Public Class restore

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Parallel arrays filled by chk_exist_restore_dat: entry n of restore_dat_arr1 is a backup
    ''' date and entry n of restore_dat_arr2 is its run number, shown together as one grid row.
    ''' </summary>
    Private restore_dat_arr1() As String
    Private restore_dat_arr2() As String
    ''' <summary>
    ''' Folder that last passed chk_exist_restore_dat, or the startup folder after Load, ending in a
    ''' backslash in both cases. The restore reads from here rather than from the text box, so
    ''' editing the box without rescanning does not change the source.
    ''' </summary>
    Private restore_path_mem As String
    ''' <summary>
    ''' Date and run number of the row picked in dtGrid1; both stay empty until a row is clicked.
    ''' </summary>
    Private restore_dat_mem As String = ""
    Private restore_dat_num_mem As String = ""

    Private Sub start_restore_label_btn_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles start_restore_label_btn.MouseHover
        System.Windows.Forms.Cursor.Current = Cursors.Hand
    End Sub

    Private Sub start_restore_label_btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles start_restore_label_btn.MouseLeave
        System.Windows.Forms.Cursor.Current = Cursors.Default
        start_restore_label_btn.BackColor = System.Drawing.Color.Lavender
    End Sub

    Private Sub start_restore_label_btn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles start_restore_label_btn.MouseMove
        System.Windows.Forms.Cursor.Current = Cursors.Hand
        start_restore_label_btn.BackColor = System.Drawing.Color.GhostWhite
    End Sub

    ''' <summary>
    ''' The restore runs when any mouse button is released over the label, since e.Button is not
    ''' checked; the label's Click handler does nothing.
    ''' </summary>
    Private Sub start_restore_label_btn_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles start_restore_label_btn.MouseUp
        process_start_restore()
    End Sub

    Private Sub restore_choose_path_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles restore_choose_path_btn.Click
        process_choose_path()
    End Sub

    ''' <summary>
    ''' Opens the folder browser rooted at My Computer. On OK the chosen folder goes into the text
    ''' box and is scanned at once; on cancel nothing changes.
    ''' </summary>
    Private Sub process_choose_path()
        restore_path.ShowNewFolderButton = True
        restore_path.RootFolder = System.Environment.SpecialFolder.MyComputer
        Dim r As Object = restore_path.ShowDialog

        If r = DialogResult.OK Then
            restore_path_txt.Text = restore_path.SelectedPath
            process_restore()
        Else
            Return
        End If

    End Sub

    Private Sub process_restore()
        ' An empty box opens the folder dialog instead, which rescans only if a folder is picked.
        If restore_path_txt.Text = "" Then
            process_choose_path()
            Return
        End If
        ' The text is non-empty here, so its last character can be read; the trailing backslash
        ' lets later code append bk_fld_name directly.
        If Not restore_path_txt.Text.Chars(restore_path_txt.TextLength - 1) = "\" Then restore_path_txt.Text &= "\"
        If Not IO.Directory.Exists(restore_path_txt.Text) Then
            dtGrid1.Clear()
            isChoosedRestoreDat = False
            MsgBox("เป้าหมายดังกล่าวไม่ถูกต้องหรือไม่มีข้อมูลกู้คืน โปรดตรวจสอบ", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "โกดังสินค้า-ระบบสำรองข้อมูล")
            Return
        End If

        ' On success the scan has already redrawn the grid; the earlier row choice is dropped so
        ' the user must pick again from the new list before restoring.
        If chk_exist_restore_dat() Then
            restore_path_mem = restore_path_txt.Text
            isChoosedRestoreDat = False
        Else
            dtGrid1.Clear()
            isChoosedRestoreDat = False
            MsgBox("เป้าหมายดังกล่าวไม่มีข้อมูลกู้คืน โปรดตรวจสอบ", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "โกดังสินค้า-ระบบสำรองข้อมูล")
            Return
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when a subfolder named exactly bk_fld_name exists and holds at least one
    ''' file. Whenever that folder exists, it also rebuilds restore_dat_arr1, restore_dat_arr2 and
    ''' the grid, even if the result is False.
    ''' </summary>
    Private Function chk_exist_restore_dat() As Boolean
        Dim files1() As String = IO.Directory.GetDirectories(restore_path_txt.Text)
        Dim i As Object = 0
        Dim result1 As Object = False
        Dim result2 As Object = False
        Dim result3 As Object = False

        For i = 0 To files1.Length - 1
            ' This is an exact match of each entry's name, so a difference in letter case leaves
            ' result1 False even when the folder exists.
            If get_filename(files1(CInt(i))) = bk_fld_name Then
                result1 = True
                Exit For
            End If
        Next

        If IO.Directory.Exists(restore_path_txt.Text & bk_fld_name) Then
            Dim files2() As String = IO.Directory.GetFiles(restore_path_txt.Text & bk_fld_name)
            If files2.Length <> 0 Then result2 = True

            Dim k As Object = 0
            ' Bubble sort of the full paths into descending string order, so the files of one date
            ' sit together. Run numbers compare character by character, so for one date run 9
            ' comes before run 10.
            For i = 0 To files2.Length - 1
                For k = 1 To files2.Length - 1
                    If files2(CInt(k) - 1) < files2(CInt(k)) Then 'ถ้าค่าตัวเลขก่อนหน้าน้อยกว่าให้สลับที่
                        Dim tmp As Object = files2(CInt(k) - 1)
                        files2(CInt(k) - 1) = files2(CInt(k))
                        files2(CInt(k)) = CStr(tmp)
                    End If
                Next
            Next

            Dim result4 As Object = 0
            i = 0
            Dim num(0 To files2.Length - 1) As Integer
            Dim dat1(0 To files2.Length - 1) As String
            Dim dat2(0 To files2.Length - 1) As String
            Dim pre_dat As String = ""

            ' Each file that passes IsstockMNbackupFile is split into a date and a run number. The
            ' pair is listed only if the A, B, C and D parts all exist on disk, so incomplete sets
            ' are skipped.
            Do Until i >= files2.Length
                Dim result5 As Object = IsstockMNbackupFile(files2(CInt(i)))
                If result5 Then
                    ' For the placeholder name stockMNbackupYYYY-MM-DD_2_A.bak, intn becomes
                    ' YYYY-MM-DD_2_A, and convertdat holds the date, 2 and A.
                    Dim intn As Object = get_filename(files2(CInt(i))).Replace("stockMNbackup", "").Replace(".bak", "")
                    Dim convertdat As Object = intn.Split("_")
                    Dim data_a As Object = restore_path_txt.Text & bk_fld_name & "\" & "stockMNbackup" & convertdat(0) & "_" & convertdat(1) & "_" & "A" & ".bak"
                    Dim data_b As Object = restore_path_txt.Text & bk_fld_name & "\" & "stockMNbackup" & convertdat(0) & "_" & convertdat(1) & "_" & "B" & ".bak"
                    Dim data_c As Object = restore_path_txt.Text & bk_fld_name & "\" & "stockMNbackup" & convertdat(0) & "_" & convertdat(1) & "_" & "C" & ".bak"
                    Dim data_d As Object = restore_path_txt.Text & bk_fld_name & "\" & "stockMNbackup" & convertdat(0) & "_" & convertdat(1) & "_" & "D" & ".bak"
                    If IO.File.Exists(data_a) And IO.File.Exists(data_b) And IO.File.Exists(data_c) And IO.File.Exists(data_d) Then
                        If files2.Length > 1 Then
                            If Not pre_dat.Equals(convertdat(0)) Then 'เนื่องจาก file ที่หาพบอาจมี 2 ไฟล์คือ  วันที่_ครั้งที่สำรอง1.bak และ วันที่_ครั้งที่สำรอง2.bak เพื่อลดความซ้ำซ้อน จะเก็บแค่ไฟล์เดียว
                                dat1(CInt(result4)) = convertdat(0)
                                dat2(CInt(result4)) = convertdat(1)
                                num(CInt(result4)) = CInt(result4)
                                result4 += 1
                            End If
                        Else
                            dat1(CInt(result4)) = convertdat(0)
                            dat2(CInt(result4)) = convertdat(1)
                            num(CInt(result4)) = CInt(result4)
                            result4 += 1
                        End If
                        pre_dat = convertdat(0)
                    End If
                    ' pre_dat is set only for a complete set, so later files with the same date
                    ' are not listed once one complete set of that date is found.
                End If
                i += 1
            Loop

            ' Trims the lists to the result4 sets actually found; with none, both arrays are empty
            ' and the grid shows only its headers.
            Dim re_dat1(0 To result4 - 1) As String
            Dim re_dat2(0 To result4 - 1) As String
            For i = 0 To re_dat1.Length - 1
                re_dat1(CInt(i)) = dat1(CInt(i))
                re_dat2(CInt(i)) = dat2(CInt(i))
            Next
            restore_dat_arr1 = re_dat1
            restore_dat_arr2 = re_dat2

            load_data_to_dtGrid1()

        End If

        Return result1 And result2

    End Function

    ''' <summary>
    ''' Checks for the name pattern prefix plus year-month-day, then _run_, then a suffix. For
    ''' stockMNbackupYYYY-MM-DD_2_A.bak, fn1 has three parts with run 2, and fn2 gives a
    ''' four-character year, a month from 1 to 12 and a day no greater than 31. The suffix is not
    ''' checked here; the caller checks that all four part files exist.
    ''' </summary>
    Private Function IsstockMNbackupFile(ByVal path As String) As Boolean
        Dim filename As String = get_filename(path)
        Dim fn1() As String = filename.Split("_")
        Dim result1 As Object = False
        ' AndAlso keeps the parse from running unless there are three parts; a non-numeric run
        ' number leaves result1 False.
        Dim run_num As Integer = 0
        If fn1.Length = 3 AndAlso Integer.TryParse(fn1(1), run_num) AndAlso run_num >= 1 Then result1 = True

        '########### ส่วนตรวจสอบชื่อเปล่าๆก่อนที่จะมีการต่อท้าย #############
        Dim fn2() As String = fn1(0).Split("-")
        fn2(0) = fn2(0).Replace("stockMNbackup", "")
        Dim result2 As Object = False
        ' A non-numeric month or day leaves result2 False before the CInt calls run.
        If fn2.Length = 3 AndAlso fn2(0).Length = 4 AndAlso IsNumeric(fn2(1)) AndAlso IsNumeric(fn2(2)) AndAlso (CInt(fn2(1)) <= 12 And CInt(fn2(1)) > 0 And CInt(fn2(2)) <= 31) Then result2 = True
        '##### ค่อนข้างมั่นใจแล้วว่าชื่อไฟล์ถูกตามรูปแบบที่ต้องการ ########

        Return result1 And result2 'True = มีข้อมูลกู้คืน

    End Function

    ''' <summary>
    ''' Returns the text after the last backslash or slash; a path ending in a separator gives an
    ''' empty string.
    ''' </summary>
    Private Function get_filename(ByVal path As String) As String
        Dim data4 As String = path
        Dim data3() As Object = data4.Split("\"c, "/"c)
        Return CStr(data3(data3.Length - 1))
    End Function

    Private Sub load_data_to_dtGrid1()
        ' ListView.Clear removes columns as well as items, so both columns are added again on
        ' every refill.
        dtGrid1.Clear()
        dtGrid1.Columns.Add("วันที่สำรองข้อมูล", 100, HorizontalAlignment.Left)
        dtGrid1.Columns.Add("จำนวนครั้งที่สำรองข้อมูลต่อวัน", 140, HorizontalAlignment.Left)
        dtGrid1.View = View.Details
        dtGrid1.GridLines = True

        Dim m As Object
        For m = 0 To restore_dat_arr1.Length - 1
            Dim row() As String = {restore_dat_arr1(CInt(m)), restore_dat_arr2(CInt(m))}
            Dim listItem As New ListViewItem(row)
            dtGrid1.Items.Add(listItem)
        Next
    End Sub

    ''' <summary>
    ''' Resets the selection state and the prompt label. Because Load calls it, no restore can start
    ''' before a row is picked.
    ''' </summary>
    Private Sub init_component()
        restore_Ischoosed = False
        restore_choosed_dat = ""
        dtGrid1.Clear()
        restore_dat.Text = "เลือกข้อมูลกู้คืนด้านบน"
        isChoosedRestoreDat = False
        restore_dat_mem = ""
        restore_dat_num_mem = ""
    End Sub

    Private Sub restore_view_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles restore_view_btn.Click
        process_restore()
    End Sub


    Private Sub restore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The startup folder is shown but not scanned; the grid stays empty until the view button
        ' or the folder dialog is used.
        restore_path_txt.Text = System.Windows.Forms.Application.StartupPath & "\"
        restore_path_mem = restore_path_txt.Text
        init_component()
    End Sub

    Private Sub restore_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        process_restore_Activated()
    End Sub

    ''' <summary>
    ''' Only clears isFirstActivate on the first activation; no other code in this class reads it.
    ''' </summary>
    Private Sub process_restore_Activated()
        If Not isFirstActivate Then
        Else
            isFirstActivate = False
        End If
    End Sub

    ''' <summary>
    ''' Gate for the restore: only a row click in dtGrid1 sets it True, and every rescan, failed
    ''' check and init_component sets it False.
    ''' </summary>
    Private isChoosedRestoreDat As Object = False
    Private restore_Ischoosed As Object = False
    Private restore_choosed_dat As Object = ""
    Private isFirstActivate As Object = True

    ''' <summary>
    ''' Runs only after a row was picked and the user answers Yes. It checks that restore_path_mem
    ''' still exists, then calls Global_function.create_backup_file on it before any live file is
    ''' touched.
    ''' </summary>
    Private Sub process_start_restore()
        If isChoosedRestoreDat Then
            If (MsgBox("คุณต้องการกู้คืนข้อมูล " & restore_dat_mem & " ใช่หรือไม่?", MsgBoxStyle.YesNo, "ระบบสำรองข้อมูล")) = MsgBoxResult.Yes Then
                If IO.Directory.Exists(restore_path_mem) Then
                    MsgBox("ก่อนหน้ากู้คืนข้อมูลนี้ระบบจะทำการสำรองข้อมูลปัจจุบันให้อัตโนมัติ", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "ระบบสำรองข้อมูล")
                    Global_function.create_backup_file(restore_path_mem)

                    ' Parts A to D map in order onto database.mdb, database_1_1.mdb,
                    ' database_1_2.mdb and update1_0.mdb in the startup folder. Each target is
                    ' deleted just before its copy, so an exception from FileCopy stops the
                    ' sequence with the earlier parts already replaced.
                    IO.File.Delete(Application.StartupPath & "\database.mdb")
                    FileCopy(restore_path_mem & bk_fld_name & "\" & "stockMNbackup" & restore_dat_mem & "_" & restore_dat_num_mem & "_" & "A" & ".bak", System.Windows.Forms.Application.StartupPath & "\database.mdb")
                    IO.File.Delete(Application.StartupPath & "\database_1_1.mdb")
                    FileCopy(restore_path_mem & bk_fld_name & "\" & "stockMNbackup" & restore_dat_mem & "_" & restore_dat_num_mem & "_" & "B" & ".bak", System.Windows.Forms.Application.StartupPath & "\database_1_1.mdb")
                    IO.File.Delete(Application.StartupPath & "\database_1_2.mdb")
                    FileCopy(restore_path_mem & bk_fld_name & "\" & "stockMNbackup" & restore_dat_mem & "_" & restore_dat_num_mem & "_" & "C" & ".bak", System.Windows.Forms.Application.StartupPath & "\database_1_2.mdb")
                    IO.File.Delete(Application.StartupPath & "\update1_0.mdb")
                    FileCopy(restore_path_mem & bk_fld_name & "\" & "stockMNbackup" & restore_dat_mem & "_" & restore_dat_num_mem & "_" & "D" & ".bak", System.Windows.Forms.Application.StartupPath & "\update1_0.mdb")

                    ' Setting DialogResult closes the form when it was shown modally and reports
                    ' success to the caller.
                    Me.DialogResult = DialogResult.OK
                Else

                    Cursor.Current = Cursors.Default
                    MsgBox("คุณกำหนดเป้าหมายไม่ถูกต้องหรือไม่มีเป้าหมายดังกล่าวอยู่จริง โปรดตรวจสอบและกำหนดใหม่อีกครั้ง", MsgBoxStyle.Exclamation, "โกดังสินค้า-ระบบสำรองข้อมูล")
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Column 0 of the first selected row is the date and column 1 the run number; these are all
    ''' the restore needs to rebuild the four file names. A mouse release with no selection keeps
    ''' the previous choice.
    ''' </summary>
    Private Sub dtGrid1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dtGrid1.MouseUp
        If dtGrid1.SelectedItems.Count <> 0 Then
            Dim data1 As Object = dtGrid1.SelectedItems.Item(0).SubItems.Item(0).Text
            restore_dat.Text = CStr(data1)
            isChoosedRestoreDat = True
            restore_dat_mem = CStr(data1)
            restore_dat_num_mem = dtGrid1.SelectedItems.Item(0).SubItems.Item(1).Text
        End If
    End Sub

    Private Sub start_restore_label_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles start_restore_label_btn.Click

    End Sub
End Class
