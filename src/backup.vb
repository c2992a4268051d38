''' <summary>
''' Form where the user picks a folder and has the database files copied into it as backups. The
''' path box starts at the application start-up folder or takes a folder from the browse dialog. The
''' start button runs process_backup, which checks the path before handing it to create_backup_file.
''' </summary>
Public Class backup

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The start-up path is given its trailing backslash here, so it already suits
        ' process_backup.
        backup_path_txt.Text = System.Windows.Forms.Application.StartupPath & "\"
    End Sub

    Private Sub backup_choose_path_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backup_choose_path_btn.Click
        backup_path.ShowNewFolderButton = True
        backup_path.RootFolder = System.Environment.SpecialFolder.MyComputer
        If backup_path.ShowDialog = DialogResult.OK Then
            ' process_backup adds the trailing backslash if the chosen path lacks one.
            backup_path_txt.Text = backup_path.SelectedPath
        End If
    End Sub

    Private Sub start_backup_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles start_backup_btn.Click
        process_backup()
    End Sub

    ''' <summary>
    ''' create_backup_file appends "stockMN_BACKUP\..." to the folder, so it gets the folder with a
    ''' trailing backslash, as restore hands it over.
    ''' </summary>
    Private Sub process_backup()
        If backup_path_txt.Text = "" Then
            MsgBox("โปรดกำหนดเป้าหมายที่จะเก็บข้อมูลสำรอง", MsgBoxStyle.Exclamation, "โกดังสินค้า-ระบบสำรองข้อมูล")
            Return
        End If
        ' The backslash is added before the existence check, so the box shows the exact path that
        ' is checked and passed on.
        If Not backup_path_txt.Text.EndsWith("\") Then backup_path_txt.Text &= "\"
        If Not IO.Directory.Exists(backup_path_txt.Text) Then
            MsgBox("เป้าหมายดังกล่าวไม่ถูกต้อง โปรดตรวจสอบ", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "โกดังสินค้า-ระบบสำรองข้อมูล")
            Return
        End If
        Cursor.Current = Cursors.WaitCursor
        Global_function.create_backup_file(backup_path_txt.Text)
        Cursor.Current = Cursors.Default
        MsgBox("สำรองข้อมูลเรียบร้อยแล้ว", MsgBoxStyle.Information, "ระบบสำรองข้อมูล")
    End Sub

End Class
