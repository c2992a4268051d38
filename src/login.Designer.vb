Partial Class login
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents user_txt As System.Windows.Forms.TextBox
    Friend WithEvents pass_txt As System.Windows.Forms.TextBox
    Friend WithEvents login_btn As System.Windows.Forms.Button
    Friend WithEvents backup_btn As System.Windows.Forms.Button
    Friend WithEvents restore_btn As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.user_txt = New System.Windows.Forms.TextBox
        Me.pass_txt = New System.Windows.Forms.TextBox
        Me.login_btn = New System.Windows.Forms.Button
        Me.backup_btn = New System.Windows.Forms.Button
        Me.restore_btn = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User(ชื่อบัญชี)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Pass(รหัสผ่าน)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'user_txt
        '
        Me.user_txt.Location = New System.Drawing.Point(120, 24)
        Me.user_txt.Name = "user_txt"
        Me.user_txt.Size = New System.Drawing.Size(160, 20)
        Me.user_txt.TabIndex = 1
        Me.user_txt.Text = ""
        '
        'pass_txt
        '
        Me.pass_txt.Location = New System.Drawing.Point(120, 56)
        Me.pass_txt.Name = "pass_txt"
        Me.pass_txt.PasswordChar = Microsoft.VisualBasic.ChrW(126)
        Me.pass_txt.Size = New System.Drawing.Size(160, 20)
        Me.pass_txt.TabIndex = 3
        Me.pass_txt.Text = ""
        '
        'login_btn
        '
        Me.login_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.login_btn.Location = New System.Drawing.Point(120, 88)
        Me.login_btn.Name = "login_btn"
        Me.login_btn.Size = New System.Drawing.Size(160, 24)
        Me.login_btn.TabIndex = 4
        Me.login_btn.Text = "เข้าสู่ระบบ"
        '
        'backup_btn
        '
        Me.backup_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.backup_btn.Location = New System.Drawing.Point(24, 128)
        Me.backup_btn.Name = "backup_btn"
        Me.backup_btn.Size = New System.Drawing.Size(124, 24)
        Me.backup_btn.TabIndex = 5
        Me.backup_btn.Text = "สำรองข้อมูล"
        '
        'restore_btn
        '
        Me.restore_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.restore_btn.Location = New System.Drawing.Point(156, 128)
        Me.restore_btn.Name = "restore_btn"
        Me.restore_btn.Size = New System.Drawing.Size(124, 24)
        Me.restore_btn.TabIndex = 6
        Me.restore_btn.Text = "กู้คืนข้อมูล"
        '
        'login
        '
        Me.AcceptButton = Me.login_btn
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(304, 168)
        Me.Controls.Add(Me.restore_btn)
        Me.Controls.Add(Me.backup_btn)
        Me.Controls.Add(Me.login_btn)
        Me.Controls.Add(Me.pass_txt)
        Me.Controls.Add(Me.user_txt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "โปรแกรมสต๊อกสินค้า-เข้าสู่ระบบ"
        Me.ResumeLayout(False)

    End Sub

End Class
