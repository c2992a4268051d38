Partial Class main_start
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
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents menu_list As System.Windows.Forms.MenuItem
    Friend WithEvents menu_sell As System.Windows.Forms.MenuItem
    Friend WithEvents menu_program As System.Windows.Forms.MenuItem
    Friend WithEvents menu_signout As System.Windows.Forms.MenuItem
    Friend WithEvents stBar_main As System.Windows.Forms.StatusBar
    Friend WithEvents menu_kodang As System.Windows.Forms.MenuItem
    Friend WithEvents menu_admin As System.Windows.Forms.MenuItem
    Friend WithEvents menu_user_manage As System.Windows.Forms.MenuItem
    Friend WithEvents menu_aboutprogram As System.Windows.Forms.MenuItem
    Friend WithEvents menu_flat As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(main_start))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.menu_program = New System.Windows.Forms.MenuItem
        Me.menu_sell = New System.Windows.Forms.MenuItem
        Me.menu_list = New System.Windows.Forms.MenuItem
        Me.menu_kodang = New System.Windows.Forms.MenuItem
        Me.menu_flat = New System.Windows.Forms.MenuItem
        Me.menu_signout = New System.Windows.Forms.MenuItem
        Me.menu_admin = New System.Windows.Forms.MenuItem
        Me.menu_user_manage = New System.Windows.Forms.MenuItem
        Me.menu_aboutprogram = New System.Windows.Forms.MenuItem
        Me.stBar_main = New System.Windows.Forms.StatusBar
        Me.SuspendLayout()

        'MainMenu1

        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menu_program, Me.menu_admin, Me.menu_aboutprogram})

        'menu_program

        Me.menu_program.Index = 0
        Me.menu_program.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menu_sell, Me.menu_list, Me.menu_kodang, Me.menu_flat, Me.menu_signout})
        Me.menu_program.Text = "โ&ปรแกรม"

        'menu_sell

        Me.menu_sell.Enabled = False
        Me.menu_sell.Index = 0
        Me.menu_sell.Shortcut = System.Windows.Forms.Shortcut.ShiftF1
        Me.menu_sell.Text = "&ขายสินค้า"
        Me.menu_sell.Visible = False

        'menu_list

        Me.menu_list.Enabled = False
        Me.menu_list.Index = 1
        Me.menu_list.Shortcut = System.Windows.Forms.Shortcut.ShiftF2
        Me.menu_list.Text = "&ฐานข้อมูลสินค้า"
        Me.menu_list.Visible = False

        'menu_kodang

        Me.menu_kodang.Enabled = False
        Me.menu_kodang.Index = 2
        Me.menu_kodang.Shortcut = System.Windows.Forms.Shortcut.ShiftF3
        Me.menu_kodang.Text = "โ&กดังสินค้า"
        Me.menu_kodang.Visible = False

        'menu_flat

        Me.menu_flat.Enabled = False
        Me.menu_flat.Index = 3
        Me.menu_flat.Shortcut = System.Windows.Forms.Shortcut.ShiftF6
        Me.menu_flat.Text = "แ&ฟลต"
        Me.menu_flat.Visible = False

        'menu_signout

        Me.menu_signout.Index = 4
        Me.menu_signout.Shortcut = System.Windows.Forms.Shortcut.AltF4
        Me.menu_signout.Text = "&ออกจากระบบ"

        'menu_admin

        Me.menu_admin.Enabled = False
        Me.menu_admin.Index = 1
        Me.menu_admin.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menu_user_manage})
        Me.menu_admin.Text = "สำหรับผู้ดูแล"
        Me.menu_admin.Visible = False

        'menu_user_manage

        Me.menu_user_manage.Enabled = False
        Me.menu_user_manage.Index = 0
        Me.menu_user_manage.Shortcut = System.Windows.Forms.Shortcut.ShiftF4
        Me.menu_user_manage.Text = "จัดการเกี่ยวกับ User"
        Me.menu_user_manage.Visible = False

        'menu_aboutprogram

        Me.menu_aboutprogram.Index = 2
        Me.menu_aboutprogram.Text = "เกี่ยวกับโปรแกรม"

        'stBar_main

        Me.stBar_main.Location = New System.Drawing.Point(0, 328)
        Me.stBar_main.Name = "stBar_main"
        Me.stBar_main.Size = New System.Drawing.Size(728, 22)
        Me.stBar_main.TabIndex = 1

        'main_start

        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(728, 350)
        Me.Controls.Add(Me.stBar_main)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu1
        Me.Name = "main_start"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

End Class
