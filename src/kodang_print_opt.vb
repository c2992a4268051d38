' A modal choice among three print options, backed by the shared value
' Global_Var.opt_print_amount_inkodang. Load checks the control matching the stored "opt1", "opt2"
' or "opt3". Each option's Click handler unchecks the other two and writes its code back to the
' shared value. The CheckedChanged handlers re-check the control whenever all three are cleared.
' Both buttons go through p, which sets DialogResult and closes the form.
Partial Public Class kodang_print_opt
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' "ok" maps to OK and "cancle" to Cancel. Any other string leaves DialogResult as it was, but
    ''' the form still closes.
    ''' </summary>
    Private Sub p(ByVal val As String)
        If val = "ok" Then
            Me.DialogResult = DialogResult.OK
        ElseIf val = "cancle" Then
            Me.DialogResult = DialogResult.Cancel
        End If
        Me.Close()
    End Sub

    Private Sub opt_print_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_print_btn.Click
        p("ok")
    End Sub

    Private Sub opt_cancle_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_cancle_btn.Click
        p("cancle")
    End Sub

    ''' <summary>
    ''' If the stored value is none of the three codes, the form opens with nothing checked.
    ''' </summary>
    Private Sub kodang_print_opt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Global_Var.opt_print_amount_inkodang = "opt1" Then
            opt_print1.Checked = True
        ElseIf Global_Var.opt_print_amount_inkodang = "opt2" Then
            opt_print2.Checked = True
        ElseIf Global_Var.opt_print_amount_inkodang = "opt3" Then
            opt_print3.Checked = True
        End If
    End Sub

    Private Sub opt_print1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_print1.CheckedChanged
        ' If this change left all three cleared, opt_print1 is checked again, so at least one
        ' option stays on.
        If opt_print1.Checked = False And opt_print2.Checked = False And opt_print3.Checked = False Then
            opt_print1.Checked = True
        End If
    End Sub

    Private Sub opt_print2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_print2.CheckedChanged
        If opt_print1.Checked = False And opt_print2.Checked = False And opt_print3.Checked = False Then
            opt_print2.Checked = True
        End If
    End Sub

    Private Sub opt_print3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_print3.CheckedChanged
        If opt_print1.Checked = False And opt_print2.Checked = False And opt_print3.Checked = False Then
            opt_print3.Checked = True
        End If
    End Sub

    Private Sub opt_print1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_print1.Click
        opt_print1_process()
    End Sub
    ''' <summary>
    ''' The other two are cleared before this one is set. The code is stored at once, so it stays
    ''' even if the dialog is then cancelled.
    ''' </summary>
    Private Sub opt_print1_process()
        opt_print2.Checked = False
        opt_print3.Checked = False
        opt_print1.Checked = True
        Global_Var.opt_print_amount_inkodang = "opt1"
    End Sub
    Private Sub opt_print2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_print2.Click
        opt_print2_process()
    End Sub
    ''' <summary>
    ''' Same pattern as opt_print1_process, storing "opt2".
    ''' </summary>
    Private Sub opt_print2_process()
        opt_print2.Checked = True
        opt_print3.Checked = False
        opt_print1.Checked = False
        Global_Var.opt_print_amount_inkodang = "opt2"
    End Sub
    Private Sub opt_print3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_print3.Click
        opt_print3_process()
    End Sub
    ''' <summary>
    ''' Same pattern again, storing "opt3".
    ''' </summary>
    Private Sub opt_print3_process()
        opt_print2.Checked = False
        opt_print3.Checked = True
        opt_print1.Checked = False
        Global_Var.opt_print_amount_inkodang = "opt3"
    End Sub

End Class
