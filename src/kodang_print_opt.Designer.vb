Partial Class kodang_print_opt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.opt_print1 = New System.Windows.Forms.CheckBox
        Me.opt_print2 = New System.Windows.Forms.CheckBox
        Me.opt_print3 = New System.Windows.Forms.CheckBox
        Me.opt_print_btn = New System.Windows.Forms.Button
        Me.opt_cancle_btn = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'opt_print1
        '
        Me.opt_print1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.opt_print1.Location = New System.Drawing.Point(24, 16)
        Me.opt_print1.Name = "opt_print1"
        Me.opt_print1.Size = New System.Drawing.Size(216, 24)
        Me.opt_print1.TabIndex = 0
        Me.opt_print1.Text = "พิมพ์เฉพาะสินค้าที่ยอดคงเหลือไม่เป็นศูนย์"
        '
        'opt_print2
        '
        Me.opt_print2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.opt_print2.Location = New System.Drawing.Point(24, 48)
        Me.opt_print2.Name = "opt_print2"
        Me.opt_print2.Size = New System.Drawing.Size(216, 24)
        Me.opt_print2.TabIndex = 1
        Me.opt_print2.Text = "พิมพ์เฉพาะสินค้าที่ยอดคงเหลือเป็นศูนย์"
        '
        'opt_print3
        '
        Me.opt_print3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.opt_print3.Location = New System.Drawing.Point(24, 80)
        Me.opt_print3.Name = "opt_print3"
        Me.opt_print3.Size = New System.Drawing.Size(216, 24)
        Me.opt_print3.TabIndex = 2
        Me.opt_print3.Text = "พิมพ์ทุกยอดรายการสินค้า"
        '
        'opt_print_btn
        '
        Me.opt_print_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.opt_print_btn.Location = New System.Drawing.Point(24, 120)
        Me.opt_print_btn.Name = "opt_print_btn"
        Me.opt_print_btn.Size = New System.Drawing.Size(80, 24)
        Me.opt_print_btn.TabIndex = 3
        Me.opt_print_btn.Text = "เริ่มพิมพ์"
        '
        'opt_cancle_btn
        '
        Me.opt_cancle_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.opt_cancle_btn.Location = New System.Drawing.Point(112, 120)
        Me.opt_cancle_btn.Name = "opt_cancle_btn"
        Me.opt_cancle_btn.Size = New System.Drawing.Size(72, 24)
        Me.opt_cancle_btn.TabIndex = 4
        Me.opt_cancle_btn.Text = "ยกเลิก"
        '
        'kodang_print_opt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(242, 160)
        Me.ControlBox = False
        Me.Controls.Add(Me.opt_cancle_btn)
        Me.Controls.Add(Me.opt_print_btn)
        Me.Controls.Add(Me.opt_print3)
        Me.Controls.Add(Me.opt_print2)
        Me.Controls.Add(Me.opt_print1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "kodang_print_opt"
        Me.ShowInTaskbar = False
        Me.Text = "เลือก option การพิมพ์"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents opt_print1 As System.Windows.Forms.CheckBox
    Friend WithEvents opt_print2 As System.Windows.Forms.CheckBox
    Friend WithEvents opt_print3 As System.Windows.Forms.CheckBox
    Friend WithEvents opt_print_btn As System.Windows.Forms.Button
    Friend WithEvents opt_cancle_btn As System.Windows.Forms.Button
End Class
