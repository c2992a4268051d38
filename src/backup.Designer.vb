Partial Class backup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents backup_choose_path_btn As System.Windows.Forms.Button
    Friend WithEvents backup_path_txt As System.Windows.Forms.TextBox
    Friend WithEvents backup_path As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents start_backup_btn As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.backup_choose_path_btn = New System.Windows.Forms.Button
        Me.backup_path_txt = New System.Windows.Forms.TextBox
        Me.backup_path = New System.Windows.Forms.FolderBrowserDialog
        Me.start_backup_btn = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'backup_choose_path_btn
        '
        Me.backup_choose_path_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.backup_choose_path_btn.Location = New System.Drawing.Point(192, 32)
        Me.backup_choose_path_btn.Name = "backup_choose_path_btn"
        Me.backup_choose_path_btn.Size = New System.Drawing.Size(96, 24)
        Me.backup_choose_path_btn.TabIndex = 0
        Me.backup_choose_path_btn.Text = "เลือกเป้าหมาย"
        '
        'backup_path_txt
        '
        Me.backup_path_txt.Location = New System.Drawing.Point(24, 33)
        Me.backup_path_txt.Name = "backup_path_txt"
        Me.backup_path_txt.Size = New System.Drawing.Size(168, 20)
        Me.backup_path_txt.TabIndex = 1
        Me.backup_path_txt.Text = ""
        '
        'start_backup_btn
        '
        Me.start_backup_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.start_backup_btn.Location = New System.Drawing.Point(288, 32)
        Me.start_backup_btn.Name = "start_backup_btn"
        Me.start_backup_btn.Size = New System.Drawing.Size(72, 24)
        Me.start_backup_btn.TabIndex = 2
        Me.start_backup_btn.Text = "เริ่มสำรอง"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(336, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "เลือกเป้าหมายที่จะเก็บข้อมูลสำรองโดยกดที่ปุ่ม เลือกเป้าหมาย"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'backup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(386, 72)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.start_backup_btn)
        Me.Controls.Add(Me.backup_path_txt)
        Me.Controls.Add(Me.backup_choose_path_btn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "backup"
        Me.Text = "สำรองข้อมูล"
        Me.ResumeLayout(False)

    End Sub

End Class
