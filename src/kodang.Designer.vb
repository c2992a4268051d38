Partial Class kodang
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents in_opt As System.Windows.Forms.RadioButton
    Friend WithEvents out_opt As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents code_txt As System.Windows.Forms.TextBox
    Friend WithEvents num_txt As System.Windows.Forms.TextBox
    Friend WithEvents add_line_btn As System.Windows.Forms.Button
    Friend WithEvents del_line_btn As System.Windows.Forms.Button
    Friend WithEvents save_btn As System.Windows.Forms.Button
    Friend WithEvents line_view As System.Windows.Forms.ListView
    Friend WithEvents amount_view As System.Windows.Forms.ListView
    Friend WithEvents view_btn As System.Windows.Forms.Button
    Friend WithEvents print_btn As System.Windows.Forms.Button
    Friend WithEvents reset_btn As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.in_opt = New System.Windows.Forms.RadioButton
        Me.out_opt = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.code_txt = New System.Windows.Forms.TextBox
        Me.num_txt = New System.Windows.Forms.TextBox
        Me.add_line_btn = New System.Windows.Forms.Button
        Me.del_line_btn = New System.Windows.Forms.Button
        Me.save_btn = New System.Windows.Forms.Button
        Me.line_view = New System.Windows.Forms.ListView
        Me.amount_view = New System.Windows.Forms.ListView
        Me.view_btn = New System.Windows.Forms.Button
        Me.print_btn = New System.Windows.Forms.Button
        Me.reset_btn = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.save_btn)
        Me.GroupBox1.Controls.Add(Me.del_line_btn)
        Me.GroupBox1.Controls.Add(Me.line_view)
        Me.GroupBox1.Controls.Add(Me.add_line_btn)
        Me.GroupBox1.Controls.Add(Me.num_txt)
        Me.GroupBox1.Controls.Add(Me.code_txt)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.out_opt)
        Me.GroupBox1.Controls.Add(Me.in_opt)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(376, 400)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ทำรายการนำเข้า-นำออกสินค้า"
        '
        'in_opt
        '
        Me.in_opt.Checked = True
        Me.in_opt.Location = New System.Drawing.Point(16, 24)
        Me.in_opt.Name = "in_opt"
        Me.in_opt.Size = New System.Drawing.Size(120, 20)
        Me.in_opt.TabIndex = 0
        Me.in_opt.Text = "นำเข้าสินค้า"
        '
        'out_opt
        '
        Me.out_opt.Location = New System.Drawing.Point(144, 24)
        Me.out_opt.Name = "out_opt"
        Me.out_opt.Size = New System.Drawing.Size(120, 20)
        Me.out_opt.TabIndex = 1
        Me.out_opt.Text = "นำออกสินค้า"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "รหัสสินค้า"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'code_txt
        '
        Me.code_txt.Location = New System.Drawing.Point(88, 52)
        Me.code_txt.Name = "code_txt"
        Me.code_txt.Size = New System.Drawing.Size(128, 20)
        Me.code_txt.TabIndex = 3
        Me.code_txt.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "จำนวน"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'num_txt
        '
        Me.num_txt.Location = New System.Drawing.Point(88, 80)
        Me.num_txt.Name = "num_txt"
        Me.num_txt.Size = New System.Drawing.Size(72, 20)
        Me.num_txt.TabIndex = 5
        Me.num_txt.Text = ""
        '
        'add_line_btn
        '
        Me.add_line_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.add_line_btn.Location = New System.Drawing.Point(232, 52)
        Me.add_line_btn.Name = "add_line_btn"
        Me.add_line_btn.Size = New System.Drawing.Size(128, 24)
        Me.add_line_btn.TabIndex = 6
        Me.add_line_btn.Text = "เพิ่มรายการ"
        '
        'line_view
        '
        Me.line_view.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.line_view.Columns.Add("รหัสสินค้า", 90, System.Windows.Forms.HorizontalAlignment.Left)
        Me.line_view.Columns.Add("ชื่อสินค้า", 170, System.Windows.Forms.HorizontalAlignment.Left)
        Me.line_view.Columns.Add("จำนวน", 80, System.Windows.Forms.HorizontalAlignment.Right)
        Me.line_view.FullRowSelect = True
        Me.line_view.GridLines = True
        Me.line_view.Location = New System.Drawing.Point(16, 112)
        Me.line_view.MultiSelect = False
        Me.line_view.Name = "line_view"
        Me.line_view.Size = New System.Drawing.Size(344, 240)
        Me.line_view.TabIndex = 7
        Me.line_view.View = System.Windows.Forms.View.Details
        '
        'del_line_btn
        '
        Me.del_line_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.del_line_btn.Location = New System.Drawing.Point(16, 360)
        Me.del_line_btn.Name = "del_line_btn"
        Me.del_line_btn.Size = New System.Drawing.Size(128, 24)
        Me.del_line_btn.TabIndex = 8
        Me.del_line_btn.Text = "ลบรายการ"
        '
        'save_btn
        '
        Me.save_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.save_btn.Location = New System.Drawing.Point(232, 360)
        Me.save_btn.Name = "save_btn"
        Me.save_btn.Size = New System.Drawing.Size(128, 24)
        Me.save_btn.TabIndex = 9
        Me.save_btn.Text = "บันทึกรายการ"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.reset_btn)
        Me.GroupBox2.Controls.Add(Me.print_btn)
        Me.GroupBox2.Controls.Add(Me.view_btn)
        Me.GroupBox2.Controls.Add(Me.amount_view)
        Me.GroupBox2.Location = New System.Drawing.Point(392, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(376, 400)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "สินค้าคงเหลือในโกดัง"
        '
        'amount_view
        '
        Me.amount_view.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.amount_view.Columns.Add("รหัสสินค้า", 90, System.Windows.Forms.HorizontalAlignment.Left)
        Me.amount_view.Columns.Add("ชื่อสินค้า", 170, System.Windows.Forms.HorizontalAlignment.Left)
        Me.amount_view.Columns.Add("คงเหลือ", 80, System.Windows.Forms.HorizontalAlignment.Right)
        Me.amount_view.FullRowSelect = True
        Me.amount_view.GridLines = True
        Me.amount_view.Location = New System.Drawing.Point(16, 24)
        Me.amount_view.Name = "amount_view"
        Me.amount_view.Size = New System.Drawing.Size(344, 328)
        Me.amount_view.TabIndex = 0
        Me.amount_view.View = System.Windows.Forms.View.Details
        '
        'view_btn
        '
        Me.view_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.view_btn.Location = New System.Drawing.Point(16, 360)
        Me.view_btn.Name = "view_btn"
        Me.view_btn.Size = New System.Drawing.Size(104, 24)
        Me.view_btn.TabIndex = 1
        Me.view_btn.Text = "ดูสินค้าคงเหลือ"
        '
        'print_btn
        '
        Me.print_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.print_btn.Location = New System.Drawing.Point(128, 360)
        Me.print_btn.Name = "print_btn"
        Me.print_btn.Size = New System.Drawing.Size(120, 24)
        Me.print_btn.TabIndex = 2
        Me.print_btn.Text = "พิมพ์สินค้าคงเหลือ"
        '
        'reset_btn
        '
        Me.reset_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.reset_btn.Location = New System.Drawing.Point(256, 360)
        Me.reset_btn.Name = "reset_btn"
        Me.reset_btn.Size = New System.Drawing.Size(104, 24)
        Me.reset_btn.TabIndex = 3
        Me.reset_btn.Text = "รีเซ็ตข้อมูล"
        '
        'kodang
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(776, 416)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "kodang"
        Me.Text = "โกดังสินค้า"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
