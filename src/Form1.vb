Imports System.Xml.Schema
Imports System.Xml
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Public Class Form1

    Dim dv As DataView
    Dim origData As DataTable

    Dim hacker1 As Boolean
    Dim hacker2 As Boolean
    Private Declare Function GetVolumeInformation Lib "kernel32" Alias _
"GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal _
    lpVolumeNameBuffer As StringBuilder, ByVal nVolumeNameSize As Int32, _
    ByRef lpVolumeSerialNumber As Int32, ByVal lpMaximumComponentLength As Int32, _
    ByVal lpFileSystemFlags As Int32, ByVal lpFileSystemNameBuffer As StringBuilder, _
    ByVal nFileSystemNameSize As Int32) As Int32
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'set things up
        If DetailDataGrid.Rows.Count > 0 Then DetailDataGrid.DataSource = Nothing
        lblTotalSales.Text = ""
        lblItemsSold.Text = ""
        lblEstItemsSold.Text = ""
        lblEstTotalSales.Text = ""
        lblPerato.Text = ""
        lblUniqueItems.Text = ""
        ' The button stays disabled until every exit path below enables it again. DoEvents lets
        ' the cleared labels and grid repaint first.
        Button1.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        With ResultsDataGrid
            .DataSource = Nothing
        End With
        Application.DoEvents()
        Dim volID As Integer
        volID = GetVol()

        Dim strEmail As String
        strEmail = My.Settings.Email
        If strEmail Is Nothing Or strEmail = "" Then
            frmEmail.ShowDialog()
        End If
        'now code to get around this silly hacker buggers
        hacker1 = False
        hacker2 = False
        Try
            Dim uri As String = "http://www.sales-research.example/test.php?emailID=" & My.Settings.Email
            Dim request As System.Net.WebRequest = System.Net.HttpWebRequest.Create(uri)
            Dim response As System.Net.WebResponse = request.GetResponse()
            Dim reader As StreamReader = New StreamReader(response.GetResponseStream())
            Dim urlText As String = reader.ReadToEnd()
            urlText = urlText.Trim()
            ' Any exception, whether from the request or from parsing the reply, is caught, and
            ' both flags stay False.
            If Decimal.Parse(urlText) > 100 Then
                hacker1 = True
                hacker2 = True
            End If

        Catch ex As Exception

        End Try

        'first we need to get copies of the required files
        Dim strDataPath As String
        strDataPath = EbayCode.GetAppPath

        Dim strToken As String
        strToken = My.Settings.EbayToken
        If strToken = "" Then
            Debug.Print("About to start ebay token process")
            frmEbayWizard.ShowDialog()

        End If

        Dim gotFeedback As Boolean
        Dim strFilename As String

        'check ebay ID has been entered 
        If txtEbayID.Text = "" Then
            MsgBox("You have not entered an Ebay ID. Please Enter An Ebay Id")
            txtEbayID.Focus()
            Button1.Enabled = True
            Exit Sub
        End If
        ToolStripStatusLabel1.Text = "Starting Processing"
        Application.DoEvents()

        ''''''''
        ' FIRST need to connect to server  - dll will download all files needed and lets us know if server is up or not
        '''''
        strFilename = strDataPath & "GetFeedbackResults.xml"
        Debug.Print("About to do call:" & Now)
        gotFeedback = EbayCode.MainGetFeedback(txtEbayID.Text, strFilename)

        ' A False result from MainGetFeedback ends the run with the status cleared and the button
        ' enabled again.
        If Not gotFeedback Then
            ToolStripStatusLabel1.Text = ""
            Button1.Enabled = True
            Exit Sub
        End If

        'ok now we have files, need to process xml to get ccy
        'now get ccy node and BusinessSellerDetails nodes

        '*********************************
        ' first we need to import all the nodes  from the xml docuement into a new dcouemnt
        ' we will then get all the data inot a dataset, 
        ' we will then crculate totals while the fields are still in numeric format, 
        'before creating a data table and then dataviewand formatting teh data for display 
        ' as part of this procese we need to convert the ItemPrice into $USD$ using the selected FX rate
        '*********************************
        ' Create an instance of the XmlReaderSettings class.
        Dim xReadSettings As New XmlReaderSettings()
        '' Set ConformanceLevel to Fragment because the XML fragment does not 
        '' contain a single root node. 
        xReadSettings.ConformanceLevel = ConformanceLevel.Fragment

        ' Create and instance of XmlDocument Class
        Dim xmlReader As XmlReader = XmlReader.Create(strFilename, xReadSettings)
        Dim xmlDataDoc As New XmlDataDocument

        'Create a new node element
        Dim root As XmlNode = xmlDataDoc.CreateNode(XmlNodeType.Element, "FeedbackResults", "FeedbackResults")
        ' A single FeedbackResults root gives the detail nodes one parent, which the source file
        ' read as a fragment does not need to have.
        xmlDataDoc.AppendChild(root)

        '*************
        ' Create a instance of the FXRate Class
        '*************

        Dim fxRates As New FXRates

        '********
        ' reading from the original file and checking the currancty
        '*******
        Dim currentNode As XmlNode
        Dim itemPriceNode As XmlElement
        Dim feedbackTypeNode As XmlElement
        Dim strCcy As String
        Dim docFrag As XmlDocumentFragment
        Dim strNode As String
        Dim newBaseAmount As Decimal
        Dim sglFXForm As frmSingleFXRate

        ' ReadNode consumes the whole FeedbackDetail element and leaves the reader on the node after
        ' it. Pages are appended with nothing between them, so that node can already be the next
        ' FeedbackDetail: it is read as it stands, and only otherwise does ReadToFollowing search on.
        While (xmlReader.NodeType = XmlNodeType.Element AndAlso xmlReader.Name = "FeedbackDetail") OrElse xmlReader.ReadToFollowing("FeedbackDetail")
            ' Create a new Feedback detail node
            currentNode = xmlDataDoc.ReadNode(xmlReader)

            'we have detail node. Now we need to look for the ccy, modify the node, and add the ccy on a new document fragment
            itemPriceNode = currentNode.Item("ItemPrice")
            If itemPriceNode Is Nothing Then
                'nothing to do here
            Else
                feedbackTypeNode = currentNode.Item("Role")
                ' Only Seller nodes that have an ItemPrice are added to the new root. Every other
                ' node never reaches the dataset.
                If feedbackTypeNode.InnerText = "Seller" Then
                    strCcy = itemPriceNode.GetAttribute("currencyID")
                    Debug.Print("Ccy: " & strCcy)
                    'first add ccy node
                    strNode = "<Currency>" & strCcy & "</Currency>"
                    docFrag = xmlDataDoc.CreateDocumentFragment
                    docFrag.InnerXml = strNode
                    ' Currency is added as a child element, not an attribute, so InferSchema turns
                    ' it into a column.
                    currentNode.AppendChild(docFrag)
                    'remove attributes from Itemprice node
                    itemPriceNode.RemoveAllAttributes()

                    'if not in list, then ask for rate
                    If fxRates.m_FXList.IndexOfKey(strCcy) = -1 Then
                        ' A rate is asked for once per currency. It is stored in fxRates, and
                        ' later nodes in the same currency reuse it.
                        sglFXForm = New frmSingleFXRate
                        sglFXForm.ccy = strCcy
                        sglFXForm.lblCcy.Text = strCcy
                        sglFXForm.ShowDialog()
                        fxRates.AddNewRate(strCcy, Decimal.Parse(sglFXForm.txtCcy.Text))
                    End If

                    'while we are at it, lets convet teh amount into USD at this stage
                    Try
                        ' eBay writes its prices with a decimal point, whatever the user's culture.
                        newBaseAmount = Decimal.Parse(itemPriceNode.InnerText, Globalization.CultureInfo.InvariantCulture)
                        newBaseAmount = Decimal.Multiply(newBaseAmount, fxRates.m_FXList.Item(strCcy))
                    Catch ex As Exception
                        ' A price that fails to parse or convert becomes 0. The row still counts
                        ' toward numItems but adds nothing to the totals.
                        newBaseAmount = 0
                    End Try

                    ' BaseCcyItemPrice is the price multiplied by the rate. For example, 10.00 at
                    ' a rate of 1.5 becomes 15.
                    strNode = "<BaseCcyItemPrice>" & newBaseAmount.ToString & "</BaseCcyItemPrice>"
                    docFrag = xmlDataDoc.CreateDocumentFragment
                    docFrag.InnerXml = strNode
                    currentNode.AppendChild(docFrag)

                    'Append this node with the Root element
                    xmlDataDoc.DocumentElement.AppendChild(currentNode)

                End If
            End If
        End While
        xmlReader.Close()


        'now lets show the count of nodes we have added
        Dim number As Integer = 0
        Dim counter As Integer = 0
        Debug.Print("number of nodes are: " & number.ToString)

        '*********************
        ' now need to write the xmlDataDoc to a file
        ' then we will read that file into the dataset
        '*********************
        Dim strTempFilename As String

        strTempFilename = strDataPath & "temp.xml"
        ' The document is written to temp.xml and read back so that ReadXml can infer columns from
        ' the added Currency and BaseCcyItemPrice elements.
        Dim myFileStream = New FileStream(strTempFilename, FileMode.Create)
        ' Create an instance of the XML Writer.
        Dim XMLWriteSettings As New XmlWriterSettings()
        XMLWriteSettings.Indent = True
        XMLWriteSettings.NewLineOnAttributes = False
        XMLWriteSettings.ConformanceLevel = ConformanceLevel.Auto

        Dim xmlWriter As XmlWriter = XmlWriter.Create(myFileStream, XMLWriteSettings)

        'save document
        xmlDataDoc.WriteContentTo(xmlWriter)

        'close the writers
        xmlWriter.Close()
        myFileStream.Close()

        'read it into the dataset
        Dim myObjectSet As New DataSet("results")
        myObjectSet.ReadXml(strTempFilename, XmlReadMode.InferSchema)

        'incase no records were returned from the call exit out
        If myObjectSet.Tables.Count = 0 Then
            MsgBox("There was no data returned for this ID", MsgBoxStyle.Exclamation)
            ToolStripStatusLabel1.Text = ""
            Cursor.Current = Cursors.Default
            Button1.Enabled = True
            Exit Sub
        End If

        System.Diagnostics.Debug.WriteLine("Number of rows in dataset are: " & myObjectSet.Tables(0).Rows.Count.ToString)
        Dim myObjecttable As DataTable
        ' Tables(0) is taken as the detail rows. origData keeps this unfiltered table for the CSV
        ' export.
        myObjecttable = myObjectSet.Tables(0)
        origData = myObjecttable

        '************
        'ok next loop through and save each line item, getting a count and ammount as we go.
        ' we will need a double for the currency amount, and an integer for the number of line items
        ' create an array to save all the lines as we go
        ' we will sort
        ' then display the datatable
        Debug.WriteLine("Number of rwos in datatable are: " & myObjecttable.Rows.Count.ToString)
        dv = New DataView(myObjecttable)
        ' The grouping loop below depends on this sort by ItemTitle. The same view is filtered
        ' later to fill the detail grid.
        dv.Sort = "ItemTitle"

        origData = myObjecttable
        Debug.WriteLine("number of rows in Dataview are: " & dv.Count.ToString)
        ' This flag is true until the first qualifying row has been seen.
        Dim newPosition As Boolean = True

        ' first define the output datatable
        Dim dtSummaryData As New DataTable("Summary")
        Dim dc As DataColumn

        dc = New DataColumn("title")
        dc.DataType = Type.GetType("System.String")
        dtSummaryData.Columns.Add(dc)

        dc = New DataColumn("totalDollars")
        dc.DataType = Type.GetType("System.Double")
        dtSummaryData.Columns.Add(dc)

        dc = New DataColumn("numItems")
        ' Int16 limits a single title's count to 32767.
        dc.DataType = Type.GetType("System.Int16")
        dtSummaryData.Columns.Add(dc)

        dc = New DataColumn("avgPrice")
        dc.DataType = Type.GetType("System.Double")
        dtSummaryData.Columns.Add(dc)

        Dim numItems As Integer = 0
        Dim oldTitle As String = ""
        Dim totalDollars As Double
        Dim totalDollarsOverall As Double = 0
        Dim totalItemsOverall As Integer = 0

        Dim x As Integer = 0

        ' The rows arrive sorted by title, so each title forms one contiguous run and is summed as
        ' a single group. Rows with no ItemTitle or with the Buyer role are skipped. Example: A
        ' 10.00, A 5.00, B 7.00 gives A with total 15.00, count 2 and average 7.50; B is written
        ' after the loop.
        For Each myobjectRow As DataRowView In dv
            x = x + 1
            If IsDBNull(myobjectRow.Row.Item("ItemTitle")) Then
                ' skip these guys
            Else
                If (myobjectRow.Row.Item("Role") = "Buyer") Then
                    ' skip these guys
                Else
                    If (myobjectRow.Row.Item("ItemTitle") = oldTitle) Then
                        'increment it up
                        totalDollars = totalDollars + myobjectRow.Row.Item("BaseCcyItemPrice")
                        numItems = numItems + 1
                    Else
                        If newPosition Then
                            newPosition = False
                            'no need to add anything
                            totalDollars = totalDollars + myobjectRow.Row.Item("BaseCcyItemPrice")
                            oldTitle = myobjectRow.Row.Item("ItemTitle")
                            numItems = 1
                        Else
                            'old one done, add new one and increment
                            totalDollars = Math.Round(totalDollars, 2)
                            Dim newrow As DataRow
                            newrow = dtSummaryData.NewRow
                            newrow.Item("title") = oldTitle
                            newrow.Item("totalDollars") = totalDollars
                            newrow.Item("numItems") = numItems
                            ' The average uses the already rounded total. For example, 15.00 over
                            ' 2 gives 7.50.
                            newrow.Item("avgPrice") = Math.Round(totalDollars / numItems, 2)
                            dtSummaryData.Rows.Add(newrow)

                            'now calcul toals
                            totalDollarsOverall = totalDollarsOverall + totalDollars
                            totalItemsOverall = totalItemsOverall + numItems

                            'and add new guy
                            oldTitle = myobjectRow.Row.Item("ItemTitle")
                        End If

                        ' This starts the next group from the current row's price. It runs both
                        ' for the very first row and after a finished group has been written.
                        totalDollars = myobjectRow.Row.Item("BaseCcyItemPrice")
                        numItems = 1
                    End If

                End If

            End If
        Next

        'also add last line
        totalDollars = Math.Round(totalDollars, 2)
        Dim newrow2 As DataRow
        newrow2 = dtSummaryData.NewRow
        newrow2.Item("title") = oldTitle
        newrow2.Item("totalDollars") = totalDollars
        newrow2.Item("numItems") = numItems
        newrow2.Item("avgPrice") = Math.Round(totalDollars / numItems, 2)
        dtSummaryData.Rows.Add(newrow2)
        'now calcul toals
        totalDollarsOverall = totalDollarsOverall + totalDollars
        totalItemsOverall = totalItemsOverall + numItems

        System.Diagnostics.Debug.WriteLine("number of rows in summary are: " & dtSummaryData.Rows.Count.ToString)
        System.Diagnostics.Debug.WriteLine("looping thru count: " & x.ToString)

        '********************
        ' to enable the datagrid sorting, have to manually sort again, extract the datatable back from the view and then 
        ' rebind the datagrid.  
        'this .sort property works as expected, but does not then bind the underlying datatable so you can't save or export the sorted data

        Dim viewSummaryData As DataView
        viewSummaryData = New DataView(dtSummaryData)
        ' Sorting by total descending puts the best-selling titles first, which the 20%
        ' highlighting below relies on.
        viewSummaryData.Sort = "totalDollars DESC"

        With ResultsDataGrid
            ' DataSource must be cleared before Rows.Clear, because clearing the rows of a bound
            ' grid throws. The columns are cleared so the unbound columns from Form1_Load do not
            ' stay next to the generated ones.
            .DataSource = Nothing
            .Rows.Clear()
            .Columns.Clear()
            .DataSource = viewSummaryData

        End With

        '******
        ' write final output to results
        '******
        'then fill in summary data
        counter = 0
        Dim paretoTotals As Double = 0
        ' The rows come in totalDollars descending order. Each row is coloured and added to
        ' paretoTotals before the 20% test. With 10 rows, rows 1 and 2 are coloured and summed,
        ' because row 2 is the first to reach 2; at least one row always is.
        For Each row As DataGridViewRow In ResultsDataGrid.Rows
            paretoTotals = paretoTotals + row.Cells("totalDollars").Value

            counter = counter + 1
            row.DefaultCellStyle.BackColor = Color.LightGreen
            If counter >= ResultsDataGrid.Rows.Count * 0.2 Then
                GoTo Line2
            End If


        Next

Line2:
        totalDollarsOverall = Math.Round(totalDollarsOverall, 2)
        ' The actual figures are shown before the same variables are doubled for the estimates.
        ' For example, 40 items and 1,234.50 become 80 and 2,469.00. A value below 1 shows with no
        ' leading digit, as in .50.
        lblTotalSales.Text = Format(totalDollarsOverall, "###,###,###.00")

        lblItemsSold.Text = totalItemsOverall.ToString
        totalItemsOverall = totalItemsOverall * 2
        lblEstItemsSold.Text = totalItemsOverall.ToString
        totalDollarsOverall = totalDollarsOverall * 2
        lblEstTotalSales.Text = Format(totalDollarsOverall, "###,###,###.00")

        ' This shows only the sum of the highlighted rows.
        lblPerato.Text = Format(paretoTotals, "###,###,###.00")
        lblUniqueItems.Text = ResultsDataGrid.Rows.Count.ToString

        'Now we want ot select the first row
        FormatResultsDG()
        Dim datagridCellEventArgs As New DataGridViewCellEventArgs(1, 0)
        ' A click on row 0 is simulated so the detail grid opens on the top-selling title.
        ResultsDataGrid_CellContentClick(Me, datagridCellEventArgs)
        If hacker2 = True Then
            ' Clearing the bound tables empties both grids after the labels have already been
            ' filled.
            myObjecttable.Clear()
            dtSummaryData.Clear()
        End If
        If hacker1 = True Then
            MsgBox("Your Version Of This Software Appears To Be Invalid - Please Contact The Support Team", MsgBoxStyle.Exclamation)
        End If

        Dim remainder As Integer
        remainder = SystemInformation.VerticalScrollBarWidth + ResultsDataGrid.RowHeadersWidth + 2
        System.Diagnostics.Debug.Print("width is :" & remainder.ToString)
        remainder = ResultsDataGrid.Width - remainder
        System.Diagnostics.Debug.Print("grid width is :" & ResultsDataGrid.Width.ToString)
        System.Diagnostics.Debug.Print("Remainder is :" & remainder.ToString)

        ToolStripStatusLabel1.Text = "Completed"
        Application.DoEvents()
        ' Timer1_Tick clears the status text 5 seconds later and then stops the timer.
        Timer1.Interval = 5000
        Timer1.Enabled = True


        Cursor.Current = Cursors.Default
        Button1.Enabled = True
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTotalSales.Text = ""
        lblItemsSold.Text = ""
        lblEstItemsSold.Text = ""
        lblEstTotalSales.Text = ""
        lblUniqueItems.Text = ""
        lblPerato.Text = ""
        ToolStripStatusLabel1.Text = ""

        Me.ResultsDataGrid.Columns.Add("title", "ITEM TITLE")
        Me.ResultsDataGrid.Columns.Add("totalDollars", "TOTAL DOLLARS")
        Me.ResultsDataGrid.Columns.Add("numItems", "NUMBER OF ITEMS")
        Me.ResultsDataGrid.Columns.Add("avgPrice", "AVG PRICE PER ITEM")
        ' Twenty empty placeholder rows make the grid look populated before the first search.
        ' Their cells hold Nothing.
        Me.ResultsDataGrid.Rows.Add(20)

        Me.FormatResultsDG()
        cboEbaySiteID.Items.Add("Ebay US")
        cboEbaySiteID.Items.Add("Ebay UK")
        cboEbaySiteID.Items.Add("Ebay Canada")
        cboEbaySiteID.Items.Add("Ebay Australia")
        cboEbaySiteID.SelectedIndex = 0

    End Sub

    Private Sub FormatResultsDG()
        ResultsDataGrid.Columns(0).Width = 377
        ResultsDataGrid.Columns(1).Width = 80
        ResultsDataGrid.Columns(2).Width = 80
        ResultsDataGrid.Columns(3).Width = 81

        ResultsDataGrid.Columns(0).HeaderText = "ITEM TITLE"
        ResultsDataGrid.Columns(1).HeaderText = "TOTAL DOLLARS"
        ResultsDataGrid.Columns(2).HeaderText = "NUMBER OF ITEMS"
        ResultsDataGrid.Columns(3).HeaderText = "AVG PRICE PER ITEM"
        ResultsDataGrid.EnableHeadersVisualStyles = False
        ResultsDataGrid.AllowUserToResizeColumns = False
        DetailDataGrid.EnableHeadersVisualStyles = False
        DetailDataGrid.AllowUserToResizeColumns = True
    End Sub

    Private Sub ResultsDataGrid_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ResultsDataGrid.CellClick
        'show the summary data
        Debug.Print("Cell clicked")

        Dim curRow As Integer
        curRow = e.RowIndex()
        ' A click on the header row reports -1.
        If curRow = -1 Then Exit Sub
        Dim curSku As String
        curSku = CType(ResultsDataGrid.Rows(curRow).Cells(0).Value, String)
        Debug.WriteLine("row selected is: " & curSku)
        ' In Visual Basic, Nothing compares equal to "", so the placeholder rows stop here.
        If curSku = "" Or curSku Is Nothing Then Exit Sub
        ' Single quotes are doubled so that a title such as Bob's becomes 'Bob''s' inside the
        ' RowFilter literal.
        curSku = curSku.Replace("'", "''")
        Me.dv.RowFilter = "ItemTitle ='" & curSku & "'"
        With DetailDataGrid

            .DataSource = Nothing
            .Rows.Clear()
            .Columns.Clear()
            .DataSource = Me.dv
            ' These column positions come from the order in which the elements appear in the feed,
            ' as inferred from temp.xml.
            DetailDataGrid.Columns(1).Visible = False
            DetailDataGrid.Columns(5).Visible = False
        End With
    End Sub

    Private Sub AboutAuctionReserchToolToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutAuctionReserchToolToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub EditOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditOptionsToolStripMenuItem.Click
        OptionsForm.ShowDialog()
    End Sub

    Private Sub ShowValuesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowValuesToolStripMenuItem.Click
        frmDebug.ShowDialog()
    End Sub

    Private Sub ExportToCSVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToCSVToolStripMenuItem.Click

        ' Before any search, row 0 is a placeholder row whose Nothing value compares equal to "";
        ' after a search that failed, the grid can have no rows at all.
        If ResultsDataGrid.Rows.Count = 0 OrElse ResultsDataGrid.Rows(0).Cells(0).Value = "" Then
            MsgBox("There are not any results to export", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim saveFileDialog1 As New SaveFileDialog()
        Dim result As DialogResult

        With saveFileDialog1
            .Title = "Export Results To CSV - Select Filename"
            .DefaultExt = "csv"
            .OverwritePrompt = True
            .Filter = "Comma Seperated Values (*.csv)|*.csv|All files (*.*)|*.*"
            .FilterIndex = 1
        End With

        result = saveFileDialog1.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
            ToolStripStatusLabel1.Text = "Saving File"
            Dim strFilename As String
            strFilename = saveFileDialog1.FileName
            'Read from original table

            ' Write TO A FILE.
            Dim outfile As System.IO.StreamWriter
            Try
                ' When the file cannot be opened, the error is shown and the status reads File NOT
                ' Saved until the timer clears it.
                outfile = New System.IO.StreamWriter(strFilename)
            Catch ex As Exception
                MessageBox.Show("An Unexpected Error Has Occured Trying TO Save The CSV File - Please Try Again" & vbCrLf & ex.Message, "Unexpected Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ToolStripStatusLabel1.Text = "File NOT Saved"
                Timer1.Interval = 5000
                Timer1.Enabled = True
                Exit Sub
            End Try


            Dim numdata As Integer
            ' This is the index of the last column, which is written without a trailing comma.
            numdata = origData.Columns.Count - 1
            'firstly export ghte column names
            For Each dcol As DataColumn In origData.Columns
                outfile.Write(dcol.ColumnName & If(dcol.Ordinal = numdata, "", ","))
            Next
            outfile.WriteLine()

            For Each drow As DataRow In origData.Rows
                ' Buyer rows are left out, matching the rows used in the summary.
                If drow("Role").ToString = "Buyer" Then
                    'skip it
                Else
                    For i As Integer = 0 To numdata

                        If i = numdata Then
                            outfile.Write(drow(i))
                        ElseIf i = 2 Or i = 9 Then
                            outfile.Write("""" & drow(i) & """" & ",")
                        Else
                            outfile.Write(drow(i) & ",")
                        End If
                    Next
                    outfile.WriteLine()
                End If
            Next

            'close writer
            outfile.Close()
            ToolStripStatusLabel1.Text = "File Saved"
            Timer1.Interval = 5000
            Timer1.Enabled = True
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ToolStripStatusLabel1.Text = ""
        Timer1.Enabled = False
    End Sub

    Private Sub cboEbaySiteID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEbaySiteID.SelectedIndexChanged
        ' Each index must match the order of the items added in Form1_Load.
        Select Case cboEbaySiteID.SelectedIndex
            Case 0
                globalSiteID = 0
            Case 1
                globalSiteID = 3
            Case 2
                globalSiteID = 2
            Case 3
                globalSiteID = 15
        End Select

    End Sub

    Private Sub FXRatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FXRatesToolStripMenuItem.Click
        frmFXRates.ShowDialog()
    End Sub
    ''' <summary>
    ''' This returns the serial number of the C:\ volume, or 0 if the call throws.
    ''' </summary>
    Private Function GetVol() As Int32
        Dim SN As Int32
        Dim MCIL As Int32
        Dim FSFlags As Int32
        Dim VolumeNameBuff As New System.Text.StringBuilder(260)
        Dim FileSystemNameBuff As New System.Text.StringBuilder(260)
        Try
            GetVolumeInformation("c:\", VolumeNameBuff, 260, SN, MCIL, FSFlags, FileSystemNameBuff, 260)
            System.Diagnostics.Debug.WriteLine(VolumeNameBuff.ToString & " : " & FileSystemNameBuff.ToString & " : " & SN.ToString)
        Catch ex As Exception
            SN = 0
        End Try
        Return SN
    End Function

    Private Sub EmailAddressToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailAddressToolStripMenuItem.Click
        frmEmail.ShowDialog()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' The settings are saved here before the form closes.
        My.Settings.Save()
        Me.Close()

    End Sub

    Private Sub HelpTopicsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpTopicsToolStripMenuItem.Click
        EbayCode.OpenWebPage("http://www.sales-research.example/help.html")
    End Sub


End Class
