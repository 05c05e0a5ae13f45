''' <summary>
''' Debug form whose button blanks the saved EbayToken setting and the label showing it.
''' </summary>
Public Class frmDebug

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.EbayToken = ""
        lblEbayToken.Text = ""
    End Sub
End Class
