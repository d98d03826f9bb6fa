''' <summary>
''' TOPFM's 更新 shows this notice for 2 seconds while request files still wait in the request folder.
''' </summary>
Public Class MSGFM

    Private Sub MSGFM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TopMost = True
        Text = PROGRAM_GRA
    End Sub

End Class
