<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputAlertBox_flat_input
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

    Friend WithEvents OK_btn As System.Windows.Forms.Button
    Friend WithEvents Cancle_btn As System.Windows.Forms.Button
    Friend WithEvents msg_txt_panel As System.Windows.Forms.Panel
    Friend WithEvents msg_txt As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents msg_fai_txt As System.Windows.Forms.TextBox
    Friend WithEvents msg_nam_txt As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OK_btn = New System.Windows.Forms.Button
        Me.Cancle_btn = New System.Windows.Forms.Button
        Me.msg_txt_panel = New System.Windows.Forms.Panel
        Me.msg_nam_txt = New System.Windows.Forms.TextBox
        Me.msg_fai_txt = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.msg_txt = New System.Windows.Forms.Label
        Me.msg_txt_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_btn
        '
        Me.OK_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OK_btn.Location = New System.Drawing.Point(8, 240)
        Me.OK_btn.Name = "OK_btn"
        Me.OK_btn.Size = New System.Drawing.Size(232, 24)
        Me.OK_btn.TabIndex = 0
        Me.OK_btn.Text = "บันทึกการชำระเงินและบันทึกการย้ายเข้า"
        '
        'Cancle_btn
        '
        Me.Cancle_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancle_btn.Location = New System.Drawing.Point(248, 240)
        Me.Cancle_btn.Name = "Cancle_btn"
        Me.Cancle_btn.Size = New System.Drawing.Size(64, 24)
        Me.Cancle_btn.TabIndex = 1
        Me.Cancle_btn.Text = "ยกเลิก"
        '
        'msg_txt_panel
        '
        Me.msg_txt_panel.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.msg_txt_panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.msg_txt_panel.Controls.Add(Me.msg_nam_txt)
        Me.msg_txt_panel.Controls.Add(Me.msg_fai_txt)
        Me.msg_txt_panel.Controls.Add(Me.Label2)
        Me.msg_txt_panel.Controls.Add(Me.Label1)
        Me.msg_txt_panel.Controls.Add(Me.msg_txt)
        Me.msg_txt_panel.Location = New System.Drawing.Point(8, 8)
        Me.msg_txt_panel.Name = "msg_txt_panel"
        Me.msg_txt_panel.Size = New System.Drawing.Size(320, 224)
        Me.msg_txt_panel.TabIndex = 2
        '
        'msg_nam_txt
        '
        Me.msg_nam_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.msg_nam_txt.Location = New System.Drawing.Point(144, 184)
        Me.msg_nam_txt.Name = "msg_nam_txt"
        Me.msg_nam_txt.Size = New System.Drawing.Size(64, 20)
        Me.msg_nam_txt.TabIndex = 4
        Me.msg_nam_txt.Text = ""
        '
        'msg_fai_txt
        '
        Me.msg_fai_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.msg_fai_txt.Location = New System.Drawing.Point(144, 152)
        Me.msg_fai_txt.Name = "msg_fai_txt"
        Me.msg_fai_txt.Size = New System.Drawing.Size(64, 20)
        Me.msg_fai_txt.TabIndex = 3
        Me.msg_fai_txt.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 24)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "หน่วยมิเตอร์น้ำที่บันทึกล่าสุด"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "หน่วยมิเตอร์ไฟที่บันทึกล่าสุด"
        '
        'msg_txt
        '
        Me.msg_txt.Location = New System.Drawing.Point(8, 8)
        Me.msg_txt.Name = "msg_txt"
        Me.msg_txt.Size = New System.Drawing.Size(296, 136)
        Me.msg_txt.TabIndex = 0
        Me.msg_txt.Text = "ห้อง xxx ราคา xxxx ต่อเดือน วันที่ย้ายเข้า xx/xx/xxxx  ระยะเวลาจนถึงสิ้นเดือน xx " & _
            "วัน เป็นจำนวนเงิน xxxx บาท "
        '
        'InputAlertBox_flat_input
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(338, 272)
        Me.ControlBox = False
        Me.Controls.Add(Me.msg_txt_panel)
        Me.Controls.Add(Me.Cancle_btn)
        Me.Controls.Add(Me.OK_btn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InputAlertBox_flat_input"
        Me.ShowInTaskbar = False
        Me.Text = "ย้ายเข้า"
        Me.msg_txt_panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
