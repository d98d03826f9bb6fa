''' <summary>
''' START.Main shows this notice while the photo, request and result folders are checked.
''' </summary>
Public Class IPFM2

    Private Sub IPFM2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TopMost = True
        Text = PROGRAM_GRA
    End Sub

End Class
