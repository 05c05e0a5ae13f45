Imports System.IO

Public Class ResearchTests

    ' The sample seller at USD 1, GBP 1.5 and AUD 0.5: ten titles, 48 priced Seller entries on
    ' three pages of 25, with Buyer entries and entries with no price among them.
    Private Function ResearchSample() As AuctionSpy.Form1
        Dim main As AuctionSpy.Form1 = UI.Fresh("USD", 1, "GBP", 1.5, "AUD", 0.5)
        UI.StubLog.GetStringBuilder().Clear()
        UI.Research("gadget_galaxy")
        Return main
    End Function

    <Fact>
    Public Sub ResearchFillsSummaryFiguresAndDetails()
        UI.Run(Sub()
                   Dim main As AuctionSpy.Form1 = ResearchSample()
                   Assert.Empty(UI.Dialogs)
                   Assert.Equal(3, Split(UI.StubLog.ToString, "GetFeedback X-EBAY-API-SITEID").Length - 1)
                   Dim top As DataGridViewRow = main.ResultsDataGrid.Rows(0)
                   Assert.Equal({"Bluetooth Speaker", "140", "4", "35"}, {top.Cells(0).Value, top.Cells(1).Value.ToString, top.Cells(2).Value.ToString, top.Cells(3).Value.ToString})
                   Dim totals = main.ResultsDataGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CDbl(r.Cells("totalDollars").Value)).ToList()
                   Assert.Equal(totals.OrderByDescending(Function(t) t).ToList(), totals)
                   ' Every entry of every page: the first of pages 2 and 3 too.
                   Assert.Equal({"667.82", "1,335.64", "48", "96", "10"}, {main.lblTotalSales.Text, main.lblEstTotalSales.Text, main.lblItemsSold.Text, main.lblEstItemsSold.Text, main.lblUniqueItems.Text})
                   ' The top 20% of 10 rows is 2 rows: 140 + 124.
                   Assert.Equal("264.00", main.lblPerato.Text)
                   Assert.Equal(2, main.ResultsDataGrid.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.DefaultCellStyle.BackColor = Drawing.Color.LightGreen))
                   Assert.Equal(4, main.DetailDataGrid.Rows.Count)
                   Assert.False(main.DetailDataGrid.Columns("CommentingUserScore").Visible)
                   Assert.False(main.DetailDataGrid.Columns("ItemID").Visible)
                   Assert.Equal(1, main.DetailDataGrid.Columns("CommentingUserScore").Index)
                   Assert.Equal(5, main.DetailDataGrid.Columns("ItemID").Index)
                   Assert.Equal("Completed", main.ToolStripStatusLabel1.Text)
                   Assert.True(main.Button1.Enabled)
                   UI.Pump(5500)
                   Assert.Equal("", main.ToolStripStatusLabel1.Text)
               End Sub)

        ' eBay's prices have a decimal point whatever the culture that the program runs under.
        UI.Run(Sub()
                   Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                   Try
                       Assert.Equal("667,82", ResearchSample().lblTotalSales.Text)
                   Finally
                       Threading.Thread.CurrentThread.CurrentCulture = culture
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub NewCurrencyIsAskedForOnceUntilItsRateIsDecimal()
        UI.Run(Sub()
                   Dim main As AuctionSpy.Form1 = UI.Fresh("USD", 1, "AUD", 0.5)
                   UI.Research("gadget_galaxy")
                   Assert.Equal("667.82", main.lblTotalSales.Text)
                   Assert.Equal(1.5D, New AuctionSpy.FXRates().m_FXList("GBP"))
               End Sub, Sub(dialog)
                            Dim ask As AuctionSpy.frmSingleFXRate = dialog
                            Assert.Equal("GBP", ask.lblCcy.Text)
                            ask.txtCcy.Text = "one and a half"
                            ask.btnOK.PerformClick()
                        End Sub, Sub(message) message.Close(),
                 Sub(dialog)
                     CType(dialog, AuctionSpy.frmSingleFXRate).txtCcy.Text = "1.5"
                     CType(dialog, AuctionSpy.frmSingleFXRate).btnOK.PerformClick()
                 End Sub)
        Assert.Equal({"New Currency | ", "AuctionSpy | The FX Rate must be a decimal value", "New Currency | "}, UI.Dialogs)
    End Sub

    <Fact>
    Public Sub EachFailureGivesItsMessageAndEnablesTheButton()
        Dim expected As New Dictionary(Of String, String) From {
            {"", "You have not entered an Ebay ID. Please Enter An Ebay Id"},
            {"nobody_here", "The user id nobody_here does not exist"},
            {"brand_new_member", "This user has NO feedback"}}
        For Each failure In expected
            UI.Run(Sub()
                       Dim main As AuctionSpy.Form1 = UI.Fresh("USD", 1)
                       UI.Research(failure.Key)
                       Assert.True(main.Button1.Enabled)
                   End Sub)
            Assert.Equal(failure.Value, UI.Dialogs.Single().Split("|"c)(1).Trim())
        Next

        UI.Run(Sub()
                   Dim main As AuctionSpy.Form1 = UI.Fresh("USD", 1)
                   Program.Settings.EbayToken = "not-issued-here"
                   UI.Research("gadget_galaxy")
                   Assert.True(main.Button1.Enabled)
                   Assert.Equal("", Program.Settings.EbayToken)
               End Sub)
        Assert.Contains("Connecting to Ebay (127)", UI.Dialogs.Single())

        UI.StopStub()
        Try
            UI.Run(Sub()
                       Dim main As AuctionSpy.Form1 = UI.Fresh("USD", 1)
                       UI.Research("gadget_galaxy")
                       Assert.True(main.Button1.Enabled)
                   End Sub)
        Finally
            UI.StartStub()
        End Try
        Assert.Equal("ERROR | Could Not Connect To Ebay - Please Retry", UI.Dialogs.Single())
    End Sub

    <Fact>
    Public Sub ChosenSiteIsInEveryCallAndOnTheDebugScreen()
        UI.Run(Sub()
                   Dim main As AuctionSpy.Form1 = UI.Fresh("USD", 1)
                   main.cboEbaySiteID.SelectedItem = "Ebay UK"
                   UI.StubLog.GetStringBuilder().Clear()
                   UI.Research("nobody_here")
                   Assert.Equal({"GetFeedback X-EBAY-API-SITEID 3"}, Split(UI.StubLog.ToString, vbLf).Where(Function(l) l.Contains("SITEID")))
                   Assert.Equal("3", Program.Forms.frmDebug.lblSiteID.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClickedTitleShowsItsEntriesAndEmptyRowsDoNothing()
        UI.Run(Sub()
                   Dim main As AuctionSpy.Form1 = UI.Fresh()
                   UI.ClickCell(main.ResultsDataGrid, 3)
                   Assert.Equal(0, main.DetailDataGrid.Rows.Count)

                   main = ResearchSample()
                   Dim watch = main.ResultsDataGrid.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(0).Value = "Children's Digital Watch")
                   UI.ClickCell(main.ResultsDataGrid, watch.Index)
                   Assert.Equal(5, main.DetailDataGrid.Rows.Count)
                   Assert.All(main.DetailDataGrid.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal("Children's Digital Watch", r.Cells("ItemTitle").Value))
                   ' Mono's grid cannot raise a click on the header row itself, so the handler is called as .NET's would be.
                   main.GetType().GetMethod("ResultsDataGrid_CellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {main.ResultsDataGrid, New DataGridViewCellEventArgs(0, -1)})
                   Assert.Equal(5, main.DetailDataGrid.Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportWritesEveryResultRow()
        Dim csv As String = Path.Combine(UI.Folder, "results.csv")
        Dim saveAs = Function(fileName As String) New Action(Of Form)(
            Sub(dialog)
                dialog.Controls.OfType(Of ComboBox).Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                dialog.Controls.OfType(Of Button).Single(Function(b) b.Text = "Save").PerformClick()
            End Sub)
        UI.Run(Sub()
                   UI.Fresh().ExportToCSVToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Equal("AuctionSpy | There are not any results to export", UI.Dialogs.Single())

        UI.Run(Sub()
                   ResearchSample()
                   Program.Forms.Form1.ExportToCSVToolStripMenuItem.PerformClick()
                   Assert.Equal("File Saved", Program.Forms.Form1.ToolStripStatusLabel1.Text)
               End Sub, saveAs(csv))
        Dim lines() As String = File.ReadAllLines(csv)
        Assert.StartsWith("CommentingUser,CommentingUserScore,CommentText,CommentTime,", lines(0))
        Assert.Equal(48, lines.Length - 1)
        Assert.Contains(lines, Function(l) l.Contains(",""Very pleased"",") AndAlso l.Contains(",""Children's Digital Watch"",12.00,GBP,18"))

        UI.Run(Sub()
                   Program.Forms.Form1.ExportToCSVToolStripMenuItem.PerformClick()
                   Assert.Equal("File NOT Saved", Program.Forms.Form1.ToolStripStatusLabel1.Text)
               End Sub, saveAs(Path.Combine(UI.Folder, New String("x"c, 300) & ".csv")))
        Assert.StartsWith("Unexpected Error | An Unexpected Error Has Occured Trying TO Save The CSV File", UI.Dialogs.Last())

        ' A research that fails after one that worked leaves the grid with no rows at all.
        UI.Run(Sub()
                   UI.Research("nobody_here")
                   Program.Forms.Form1.ExportToCSVToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Equal({"ERROR | The user id nobody_here does not exist", "AuctionSpy | There are not any results to export"}, UI.Dialogs)
    End Sub
End Class
