Partial Class update_version_1_1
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pgb As System.Windows.Forms.ProgressBar
    Friend WithEvents close_btn As System.Windows.Forms.Button
    Friend WithEvents event_txt As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.event_txt = New System.Windows.Forms.Label
        Me.pgb = New System.Windows.Forms.ProgressBar
        Me.close_btn = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(480, 266)
        Me.Label1.TabIndex = 0
        '
        'event_txt
        '
        Me.event_txt.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.event_txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.event_txt.Location = New System.Drawing.Point(16, 72)
        Me.event_txt.Name = "event_txt"
        Me.event_txt.Size = New System.Drawing.Size(448, 80)
        Me.event_txt.TabIndex = 1
        Me.event_txt.Text = "กำลังปรับปรุงฐานข้อมูลกรุณารอสักครู่"
        Me.event_txt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pgb
        '
        Me.pgb.Location = New System.Drawing.Point(56, 160)
        Me.pgb.Name = "pgb"
        Me.pgb.Size = New System.Drawing.Size(368, 16)
        Me.pgb.TabIndex = 2
        '
        'close_btn
        '
        Me.close_btn.Enabled = False
        Me.close_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.close_btn.Location = New System.Drawing.Point(184, 200)
        Me.close_btn.Name = "close_btn"
        Me.close_btn.Size = New System.Drawing.Size(96, 24)
        Me.close_btn.TabIndex = 3
        Me.close_btn.Text = "ออกจากโปรแกรม"
        Me.close_btn.Visible = False
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(480, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "   ปรับปรุง stockMN เป็นเวอร์ชัน 1.1"
        '
        'update_version_1_1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(480, 266)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.close_btn)
        Me.Controls.Add(Me.pgb)
        Me.Controls.Add(Me.event_txt)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "update_version_1_1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "update_version_1_1"
        Me.ResumeLayout(False)

    End Sub
End Class
