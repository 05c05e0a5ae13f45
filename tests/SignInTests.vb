Public Class SignInTests

    <Fact>
    Public Sub ResearchWithNoTokenSignsInKeepsTheTokenAndGoesOn()
        UI.Run(Sub()
                   Dim main As AuctionSpy.Form1 = UI.Fresh("USD", 1, "GBP", 1.5, "AUD", 0.5)
                   ' Fresh stored a token, so clearing it makes the sign-in wizard the one dialog
                   ' that Research meets.
                   Program.Settings.EbayToken = ""
                   UI.Research("gadget_galaxy")
                   Assert.Equal("Completed", main.ToolStripStatusLabel1.Text)
                   Dim token As String = Program.Settings.EbayToken
                   Assert.NotEqual("", token)
                   ' A new start of the program reads the stored token.
                   Program.Settings.Reload()
                   Assert.Equal(token, Program.Settings.EbayToken)
               End Sub, Sub(dialog)
                            Dim wizard As AuctionSpy.frmEbayWizard = dialog
                            wizard.btnSignIn.PerformClick()
                            Dim signInPage As String = UI.Opened().Trim()
                            Assert.StartsWith("http://localhost:8642/signin?SignIn&runame=auctionspy-runame&SessID=", signInPage)
                            ' Fetching the page stands in for the user signing in on the stub, and
                            ' Fetch Token succeeds only after it.
                            Assert.StartsWith("You are signed in", New Net.WebClient().DownloadString(signInPage))
                            wizard.btnFetchToken.PerformClick()
                        End Sub)
        ' The text after the bar is empty because the wizard has no msgbox_text field for
        ' MessageText to read.
        Assert.Equal({"eBay Sign-In | "}, UI.Dialogs)

        ' A Warning from eBay still carries the session, the token and the feedback.
        EbayStub.Warning = "This version of the API is out of date."
        Try
            UI.Run(Sub()
                       Dim main As AuctionSpy.Form1 = UI.Fresh("USD", 1, "GBP", 1.5, "AUD", 0.5)
                       Program.Settings.EbayToken = ""
                       UI.Research("gadget_galaxy")
                       Assert.Equal("667.82", main.lblTotalSales.Text)
                       Assert.NotEqual("", Program.Settings.EbayToken)
                   End Sub, Sub(dialog)
                                CType(dialog, AuctionSpy.frmEbayWizard).btnSignIn.PerformClick()
                                Call New Net.WebClient().DownloadString(UI.Opened().Trim())
                                CType(dialog, AuctionSpy.frmEbayWizard).btnFetchToken.PerformClick()
                            End Sub)
        Finally
            ' Cleared even when an assertion fails, so later tests get plain answers from the
            ' stub.
            EbayStub.Warning = Nothing
        End Try
        Assert.Equal({"eBay Sign-In | "}, UI.Dialogs)
    End Sub

    <Fact>
    Public Sub TokenOfASessionNotSignedInIsRefusedAndTheWizardStaysOpen()
        UI.Run(Sub()
                   UI.Fresh()
                   Program.Settings.EbayToken = ""
                   Program.Forms.frmEbayWizard.ShowDialog()
                   Assert.Equal("", Program.Settings.EbayToken)
               End Sub, Sub(dialog)
                            Dim wizard As AuctionSpy.frmEbayWizard = dialog
                            wizard.btnSignIn.PerformClick()
                            ' This empties the address log, and the page is left unfetched so the
                            ' session stays unsigned.
                            UI.Opened()
                            wizard.btnFetchToken.PerformClick()
                            Assert.True(wizard.Visible)
                            wizard.Close()
                        End Sub)
        ' Index 1 is the error box, because the wizard itself is recorded first.
        Assert.StartsWith("Unexpected Error | An Unexpected Error Has Occured(2)", UI.Dialogs(1))

        ' With no server, neither step hands on an answer: no page opens and no token is kept.
        UI.StopStub()
        Try
            UI.Run(Sub()
                       Program.Forms.frmEbayWizard.ShowDialog()
                       Assert.Equal("", Program.Settings.EbayToken)
                   End Sub, Sub(dialog)
                                Dim wizard As AuctionSpy.frmEbayWizard = dialog
                                wizard.btnSignIn.PerformClick()
                                wizard.btnFetchToken.PerformClick()
                                Assert.True(wizard.Visible)
                                wizard.Close()
                            End Sub)
        Finally
            ' The one listener is restarted for every later test.
            UI.StartStub()
        End Try
        Assert.Equal("", UI.Opened())
        ' The wizard comes first, then one connect error for each button press.
        Assert.Equal({"eBay Sign-In | ", "ERROR | Could Not Connect To Ebay - Please Retry", "ERROR | Could Not Connect To Ebay - Please Retry"}, UI.Dialogs)
    End Sub
End Class
