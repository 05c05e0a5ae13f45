Public Class frmEbayWizard

    ''' <summary>
    ''' Step one: a new session, and its sign-in page handed to the system's browser.
    ''' </summary>
    Private Sub btnSignIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSignIn.Click
        Dim strSignInURL As String = EbayCode.GetSessionID()
        If strSignInURL <> "" Then EbayCode.OpenWebPage(strSignInURL)
    End Sub

    ''' <summary>
    ''' Step two: the token of the signed-in session is kept. An empty answer, which EbayCode has
    ''' already reported, leaves the wizard open.
    ''' </summary>
    Private Sub btnFetchToken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFetchToken.Click
        Dim strToken As String = EbayCode.GetToken()
        If strToken <> "" Then
            My.Settings.EbayToken = strToken
            My.Settings.Save()
            Me.Close()
        End If
    End Sub
End Class
