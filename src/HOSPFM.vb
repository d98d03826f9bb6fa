''' <summary>
''' 設定: the number of months of medication information asked for with each document request.
''' START_FIL_LOAD/START_FIL_SAVE keep YAKU_MUN in the per-PC INI.
''' </summary>
Public Class HOSPFM

    Public Shared YAKU_MUN As Integer = 3

    Private Sub HOSPFM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TopMost = True
        Text = PROGRAM_GRA & " 設定"
        YAKU_NUD.Value = YAKU_MUN
    End Sub

    Private Sub KEY_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KEY_OK.Click
        YAKU_MUN = CInt(YAKU_NUD.Value)
        Me.Close()
    End Sub

    Private Sub KEY_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KEY_END.Click
        Me.Close()
    End Sub

End Class
