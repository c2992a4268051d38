''' <summary>
''' Asks for a whole-number amount and passes it back through stockMN.t. Key filtering allows only
''' digits and backspace. Enter or Button1 with non-empty text stores the value and leaves "1"
''' selected before closing. Button2 stores 0 and clears the box instead.
''' </summary>
Public Class Input_num_sell
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Private Sub txt1_KeyPress(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt1.KeyPress
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = vbBack Then
            ' Blocks typing 0 as the first character, so a typed amount does not start with zero.
            If txt1.SelectionStart = 0 And e.KeyChar = "0" Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt1_KeyDown(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt1.KeyDown
        ' Empty text is ignored here and in Button1 because CInt would fail on it.
        If e.KeyCode = Keys.Enter And txt1.Text <> "" Then
            p()
        End If
    End Sub

    Private Sub p()
        stockMN.t = CInt(txt1.Text)
        txt1.Text = "1"
        txt1.Focus()
        txt1.SelectAll()
        Me.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If txt1.Text <> "" Then
            p()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        stockMN.t = 0
        txt1.Text = ""
        txt1.Focus()
        txt1.SelectAll()
        Me.Close()
    End Sub

End Class
