Public Class MenuTests

    <Fact>
    Public Sub StartShowsTwentyEmptyRowsAndTheUSSite()
        UI.Run(Sub()
                   Dim main As AuctionSpy.Form1 = UI.Fresh()
                   Assert.Equal(20, main.ResultsDataGrid.Rows.Count)
                   Assert.All(main.ResultsDataGrid.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Null(r.Cells(0).Value))
                   Assert.Equal("Ebay US", main.cboEbaySiteID.Text)
                   Assert.All({main.lblTotalSales, main.lblEstTotalSales, main.lblItemsSold, main.lblEstItemsSold, main.lblUniqueItems, main.lblPerato}, Sub(l) Assert.Equal("", l.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub EmailIsAskedForWhenMissingAndEditedFromTheMenu()
        Dim answer = Function(expected As String, typed As String) New Action(Of Form)(
            Sub(dialog)
                Dim email As AuctionSpy.frmEmail = dialog
                Assert.Equal(expected, email.txtEmail.Text)
                email.txtEmail.Text = typed
                email.btnOK.PerformClick()
            End Sub)
        UI.Run(Sub()
                   Dim main As AuctionSpy.Form1 = UI.Fresh()
                   Program.Settings.Email = ""
                   UI.Research("")
                   Assert.Equal("first@auctionspy.example", Program.Settings.Email)
                   main.EmailAddressToolStripMenuItem.PerformClick()
                   Program.Settings.Reload()
                   Assert.Equal("second@auctionspy.example", Program.Settings.Email)
               End Sub, answer("", "first@auctionspy.example"), Sub(message) message.Close(), answer("first@auctionspy.example", "second@auctionspy.example"))
    End Sub

    <Fact>
    Public Sub ShowValuesShowsTheLastCallAndClearsTheToken()
        UI.Run(Sub()
                   UI.Fresh().cboEbaySiteID.SelectedItem = "Ebay Australia"
                   UI.Research("nobody_here")
                   Program.Forms.Form1.ShowValuesToolStripMenuItem.PerformClick()
                   Assert.Equal("", Program.Settings.EbayToken)
               End Sub, Sub(message) message.Close(), Sub(dialog)
                                                          Dim values As AuctionSpy.frmDebug = dialog
                                                          Assert.Equal({"auctionspy-dev", "auctionspy-app", "http://localhost:8642/ws/api.dll", "15"}, {values.lblDevID.Text, values.lblAppID.Text, values.lblServerURL.Text, values.lblSiteID.Text})
                                                          Assert.Equal(Program.Settings.EbayToken, values.lblEbayToken.Text)
                                                          values.Button1.PerformClick()
                                                          Assert.Equal("", values.lblEbayToken.Text)
                                                          values.Close()
                                                      End Sub)
    End Sub

    <Fact>
    Public Sub EditOptionsSavesOnOKAndDropsOnCancel()
        Dim edit = Function(email As String, button As String) New Action(Of Form)(
            Sub(dialog)
                Dim options As AuctionSpy.OptionsForm = dialog
                Assert.Same(Program.Settings, options.PropertyGrid1.SelectedObject)
                Program.Settings.Email = email
                options.Controls.OfType(Of Button).Single(Function(b) b.Text = button).PerformClick()
            End Sub)
        UI.Run(Sub()
                   Dim main As AuctionSpy.Form1 = UI.Fresh()
                   Program.Settings.Save()
                   main.EditOptionsToolStripMenuItem.PerformClick()
                   Assert.Equal("tester@auctionspy.example", Program.Settings.Email)
                   main.EditOptionsToolStripMenuItem.PerformClick()
                   Program.Settings.Reload()
                   Assert.Equal("kept@auctionspy.example", Program.Settings.Email)
               End Sub, edit("dropped@auctionspy.example", "Cancel"), edit("kept@auctionspy.example", "OK"))
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsNameVersionAndDescription()
        UI.Run(Sub() UI.Fresh().AboutAuctionReserchToolToolStripMenuItem.PerformClick(),
               Sub(dialog)
                   Dim about As AuctionSpy.AboutBox1 = dialog
                   Assert.Equal({"About Auction Spy", "Auction Spy", "Version 1.0.0.0"}, {about.Text, about.LabelProductName.Text, about.LabelVersion.Text})
                   Assert.StartsWith("Find out what your competitors are selling", about.TextBoxDescription.Text)
                   about.OKButton.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpTopicsOpensTheHelpPageInTheBrowser()
        UI.Run(Sub() UI.Fresh().HelpTopicsToolStripMenuItem.PerformClick())
        Assert.Equal("http://www.sales-research.example/help.html", UI.Opened().Trim())
    End Sub

    <Fact>
    Public Sub ExitSavesTheSettingsAndClosesTheWindow()
        UI.Run(Sub()
                   Dim main As AuctionSpy.Form1 = UI.Fresh()
                   Program.Settings.Email = "exit@auctionspy.example"
                   main.ExitToolStripMenuItem.PerformClick()
                   Assert.True(main.IsDisposed)
                   Program.Settings.Reload()
                   Assert.Equal("exit@auctionspy.example", Program.Settings.Email)
               End Sub)
    End Sub
End Class
