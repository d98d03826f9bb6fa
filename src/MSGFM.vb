''' <summary>
''' TOPFM's 更新 shows this notice for 2 seconds while request files still wait in the request folder:
''' IPFM2's window with its own line.
''' </summary>
Public Class MSGFM
    Inherits IPFM2

    Private Sub MSGFM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "要求ファイルが送信待ちです．．．"
    End Sub

End Class
