Public Class SignInTests

    <Fact>
    Public Sub ResearchWithNoTokenSignsInKeepsTheTokenAndGoesOn()
        UI.Run(Sub()
                   Dim main As AuctionSpy.Form1 = UI.Fresh("USD", 1, "GBP", 1.5, "AUD", 0.5)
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
                            Assert.StartsWith("You are signed in", New Net.WebClient().DownloadString(signInPage))
                            wizard.btnFetchToken.PerformClick()
                        End Sub)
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
                            UI.Opened()
                            wizard.btnFetchToken.PerformClick()
                            Assert.True(wizard.Visible)
                            wizard.Close()
                        End Sub)
        Assert.StartsWith("Unexpected Error | An Unexpected Error Has Occured(2)", UI.Dialogs(1))
    End Sub
End Class
