''' <summary>
''' A topmost dialog shows the error text from the ACFM form, preferring PX_ERRMOJ over PT_ERRSTR.
''' It can always be closed, and when COM_LINE is "KEN" it also offers a button that ends the whole
''' program.
''' </summary>
Public Class ERRSB
    '************************************************
    '*               ERRSB　初期処理
    '************************************************
    Private Sub ERRSB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TopMost = True
        Text = PROGRAM_GRA
        If COM_LINE = "KEN" Then
            KEY_QUIT.Visible = True
        End If
        If ACFM.PX_ERRMOJ.Text = "" Then
            PT_ERRSTR.Text = ACFM.PT_ERRSTR.Text
        Else
            PT_ERRSTR.Text = ACFM.PX_ERRMOJ.Text
        End If
    End Sub
    '************************************************
    'ｸﾘｯｸ　閉じる
    '************************************************
    Private Sub KEY_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KEY_END.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' End stops the whole application at once, whereas KEY_END only closes this dialog.
    ''' </summary>
    Private Sub KEY_QUIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KEY_QUIT.Click
        End
    End Sub
End Class
