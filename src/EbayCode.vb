' Talks to eBay's XML API for a Windows Forms app by posting filled-in XML templates over HTTP.
' GetEbayKeys copies credentials from app settings into module fields, and
' GetHttpRequestWithHeaders turns those fields plus globalSiteID into request headers, so each
' public call runs GetEbayKeys before building a request. Sign-in takes two calls in order:
' GetSessionID stores the session ID in sess and returns the sign-in address, then GetToken sends
' that same sess to get the user's token. GetFeedback pages through one user's feedback and
' appends each page to a file until it reaches entries older than 91 days or the last page.
' Failures show a message box and return an empty string or False.
Imports System.IO
Imports System.Xml
Imports System.Net
Imports System.Configuration

Module EbayCode
    ''' <summary>
    ''' These credential and endpoint fields start empty and are filled only by GetEbayKeys;
    ''' GetHttpRequestWithHeaders reads them.
    ''' </summary>
    Private devID As String
    Private appID As String
    Private certID As String
    Private serverUrl As String
    Private userToken As String
    Private appPath As String
    Private ruName As String
    Private signInURL As String
    ''' <summary>
    ''' Written by a successful GetSessionID and read by GetToken, so GetToken sends an empty or
    ''' stale session ID unless GetSessionID succeeded first in this run.
    ''' </summary>
    Private sess As String
    ' The site chosen in Form1's site list; every call sends it in its header.
    Public globalSiteID As Integer

    Private localCatTree As XmlDocument = Nothing

    ''' <summary>
    ''' Reloads all keys on every call, so a changed config value takes effect on the next API call.
    ''' It also fills the labels on frmDebug.
    ''' </summary>
    Public Sub GetEbayKeys()
        Dim myDebug As Boolean = True

        Debug.Print("prod/debug: " & myDebug.ToString)
        ' With myDebug set to True just above, the PROD_ keys are read; the TEST_ branch runs only
        ' when it is False.
        If myDebug = True Then 'get prod settings
            devID = ConfigurationManager.AppSettings.Item("PROD_DevID")
            appID = ConfigurationManager.AppSettings.Item("PROD_AppID")
            certID = ConfigurationManager.AppSettings.Item("PROD_CertID")
            serverUrl = ConfigurationManager.AppSettings.Item("PROD_ServerURL")
            userToken = ConfigurationManager.AppSettings.Item("PROD_AuthToken")
            ruName = ConfigurationManager.AppSettings.Item("PROD_RuName")
            signInURL = ConfigurationManager.AppSettings.Item("PROD_SignInURL")
        Else 'test settings
            devID = ConfigurationManager.AppSettings.Item("TEST_DevID")
            appID = ConfigurationManager.AppSettings.Item("TEST_AppID")
            certID = ConfigurationManager.AppSettings.Item("TEST_CertID")
            serverUrl = ConfigurationManager.AppSettings.Item("TEST_ServerURL")
            userToken = ConfigurationManager.AppSettings.Item("TEST_AuthToken")
            ruName = ConfigurationManager.AppSettings.Item("TEST_RuName")
            signInURL = ConfigurationManager.AppSettings.Item("TEST_SignInURL")
        End If

        Debug.Print("Ebay Settings")
        Debug.Print("===============")
        Debug.Print("devID: " & devID.ToString)
        Debug.Print("appID: " & appID.ToString)
        ' The cert ID and user token print as asterisks of equal length, so only their lengths
        ' show in debug output. A missing setting leaves the field Nothing, and ToString then
        ' throws here.
        Debug.Print("certID: " & New String("*"c, certID.ToString.Length))
        Debug.Print("serverUrl: " & serverUrl.ToString)
        Debug.Print("user token: " & New String("*"c, userToken.ToString.Length))
        Debug.Print("ruName: " & ruName.ToString)
        Debug.Print("sign in Url: " & signInURL.ToString)

        ' Unlike the debug output, these labels show every value, token included, as stored.
        frmDebug.lblAppID.Text = appID
        frmDebug.lblDevID.Text = devID
        frmDebug.lblCertID.Text = certID
        frmDebug.lblServerURL.Text = serverUrl
        frmDebug.lblRUName.Text = ruName
        frmDebug.lblSiteID.Text = globalSiteID
        frmDebug.lblUserToken.Text = userToken
        ' The token from the settings, not userToken, is what GetFeedback sends.
        frmDebug.lblEbayToken.Text = My.Settings.EbayToken.ToString


    End Sub

    ''' <summary>
    ''' Returns the token text, or an empty string on a network failure or a non-success Ack.
    ''' Callers treat an empty string as failure.
    ''' </summary>
    Public Function GetToken() As String
        GetEbayKeys()
        Dim responseStr As String
        Dim responseDoc As XmlDocument = New XmlDocument()
        Dim fetchTokenDoc As XmlDocument = New XmlDocument()

        fetchTokenDoc.Load(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("AuctionSpy.GetToken.xml"))
        ' The template is used as is except for SessionID, which comes from the sess field that
        ' GetSessionID set.
        fetchTokenDoc("FetchTokenRequest")("SessionID").InnerText = sess

        Dim requestStr = fetchTokenDoc.InnerXml
        ' The buffer is sized in UTF-8 bytes, not characters, so text with multi-byte characters
        ' still fits, and bytes.Length becomes the Content-Length.
        Dim byteCount As Integer = System.Text.Encoding.UTF8.GetByteCount(requestStr)
        Dim bytes(byteCount - 1) As Byte
        System.Text.Encoding.UTF8.GetBytes(requestStr, 0, requestStr.Length, bytes, 0)
        Dim requestSend As HttpWebRequest = GetHttpRequestWithHeaders(bytes.Length, "FetchToken")
        ' The final ugly block. Exception handling to check for error codes.
        Dim requestStream As Stream = Nothing
        Try
            requestStream = requestSend.GetRequestStream()
            requestStream.Write(bytes, 0, bytes.Length)
            requestStream.Close()

            Dim webResponse As WebResponse = requestSend.GetResponse
            ' The same variable is reused for the response stream, which is read and closed after
            ' the Try block.
            requestStream = webResponse.GetResponseStream
        Catch e As WebException
            MessageBox.Show("Could Not Connect To Ebay - Please Retry", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)

            If e.Status = WebExceptionStatus.Timeout Then
                Console.WriteLine("Request Timed-Out.")
            Else
                Console.WriteLine(e.Message)
            End If
            ' A timeout or connection error returns an empty string after the message box; the
            ' cause goes only to the console.
            Return ""
        End Try

        Dim streamReader As StreamReader = New StreamReader(requestStream)
        responseDoc.LoadXml(streamReader.ReadToEnd)
        streamReader.Close()
        requestStream.Close()

        Dim xmlRoot As XmlNode = responseDoc("FetchTokenResponse")
        Dim callResult As String = xmlRoot("Ack").InnerText

        ' A Warning still carries the result, and a failure need not say why.
        If callResult <> "Success" And callResult <> "Warning" Then
            ' The ?. operators leave these Nothing when the response has no Errors block, and the
            ' message then shows just the text around them.
            Dim firstError = xmlRoot("Errors")?("ErrorCode")?.InnerText
            Dim shortMessage = xmlRoot("Errors")?("ShortMessage")?.InnerText
            Dim longMessage = xmlRoot("Errors")?("LongMessage")?.InnerText
            Debug.Print(firstError & " ERROR: " & shortMessage)
            Debug.Print(longMessage & vbLf)
            MessageBox.Show("An Unexpected Error Has Occured(2)" + ControlChars.CrLf + "Error: " + firstError & " " & longMessage, "Unexpected Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            responseStr = ""
        Else
            ' Reached for both Success and Warning, so a Warning response must still contain
            ' eBayAuthToken.
            Dim token As String = xmlRoot("eBayAuthToken").InnerText
            responseStr = token
            ' Returns the token to the form
        End If
        Return responseStr
    End Function

    ''' <summary>
    ''' Returns the browser sign-in address, or an empty string on failure. On success it also sets
    ''' sess for the later GetToken call.
    ''' </summary>
    Public Function GetSessionID() As String
        GetEbayKeys()
        Dim responseStr As String
        Dim responseDoc As XmlDocument = New XmlDocument()
        Dim sessionIDDoc As XmlDocument = New XmlDocument()

        sessionIDDoc.Load(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("AuctionSpy.GetSessionID.xml"))
        ' RuName comes from GetEbayKeys, which runs at the top of this function.
        sessionIDDoc("GetSessionIDRequest")("RuName").InnerText = ruName

        Dim requestStr As String = sessionIDDoc.InnerXml
        Dim byteCount As Integer = System.Text.Encoding.UTF8.GetByteCount(requestStr)
        Dim bytes(byteCount - 1) As Byte
        System.Text.Encoding.UTF8.GetBytes(requestStr, 0, requestStr.Length, bytes, 0)
        Dim requestSend As HttpWebRequest = GetHttpRequestWithHeaders(bytes.Length, "GetSessionID")
        Dim requestStream As Stream = Nothing
        Try
            requestStream = requestSend.GetRequestStream()
            requestStream.Write(bytes, 0, bytes.Length)
            requestStream.Close()

            Dim webResponse As WebResponse = requestSend.GetResponse
            requestStream = webResponse.GetResponseStream
        Catch e As WebException
            MessageBox.Show("Could Not Connect To Ebay - Please Retry", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)

            If e.Status = WebExceptionStatus.Timeout Then
                Console.WriteLine("Request Timed-Out.")
            Else
                Console.WriteLine(e.Message)
            End If
            Return ""
        End Try

        Dim streamReader As StreamReader = New StreamReader(requestStream)
        responseDoc.LoadXml(streamReader.ReadToEnd)
        streamReader.Close()
        requestStream.Close()

        Dim xmlRoot As XmlNode = responseDoc("GetSessionIDResponse")
        Dim callResult As String = xmlRoot("Ack").InnerText
        ' A Warning still carries the result, and a failure need not say why.
        If callResult <> "Success" And callResult <> "Warning" Then
            Dim firstError = xmlRoot("Errors")?("ErrorCode")?.InnerText
            Dim shortMessage = xmlRoot("Errors")?("ShortMessage")?.InnerText
            Dim longMessage = xmlRoot("Errors")?("LongMessage")?.InnerText
            Debug.Print(firstError & " ERROR: " & shortMessage)
            Debug.Print(longMessage & vbLf)
            MessageBox.Show("An Unexpected Error Has Occured(3)" + ControlChars.CrLf + "Error: " + firstError & " " & longMessage, "Unexpected Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            responseStr = ""
        Else
            sess = xmlRoot("SessionID").InnerText
            ' The session ID is appended as a query parameter, so the signInURL setting must
            ' already hold a query string for the leading "&" to fit.
            responseStr = signInURL & "&SessID=" & sess
        End If

        Return responseStr
    End Function

    ''' <summary>
    ''' Reports failure as False and waits for Enter on the console first; success returns True
    ''' after GetFeedback has written the file.
    ''' </summary>
    Public Function MainGetFeedback(ByVal id As String, ByVal fn As String) As Boolean
        GetEbayKeys()

        ' Sets the module's appPath field, which nothing else in this module reads.
        appPath = GetAppPath()

        Console.WriteLine("About to call getfeedback function")
        If GetFeedback(fn, id) Then
            Console.WriteLine("Category tree retrieved and saved locally.")
        Else
            Console.WriteLine("Press Enter to Continue...")
            Console.ReadLine()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fetches feedback pages one at a time, starting at page 1. It deletes the output file first
    ''' because each page is appended to it, and a rerun would otherwise keep old pages. Returns
    ''' False on a missing token, a network or API error, or a user with no feedback.
    ''' </summary>
    Private Function GetFeedback(ByVal FileName As String, ByVal EbayID As String) As Boolean
        Form1.ToolStripStatusLabel1.Text = "Initiaising Calls"
        Application.DoEvents()

        ' The first argument to this function is the name of the file used to save the results

        ' Delete the file if it exists.
        If File.Exists(FileName) Then File.Delete(FileName)

        ' requestDoc is kept across pages, and only PageNumber changes each pass. responseDoc is
        ' reloaded from each page's response.
        Dim requestDoc As XmlDocument = New XmlDocument()
        Dim responseDoc As XmlDocument = New XmlDocument()
        Dim DaysToCheck As Integer
        Dim DateReached As Boolean = False
        Dim PageCount As Integer = 1

        requestDoc.Load(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("AuctionSpy.GetFeedback.xml"))
        Dim strEbayToken As String = My.Settings.EbayToken
        ' An empty saved token stops the run before any request is sent. After an error 127 below
        ' clears the token, later runs stop here too.
        If strEbayToken = "" Then
            MsgBox("Your Ebay User Token Is Not Set")
            Return False
        End If
        requestDoc("GetFeedbackRequest")("RequesterCredentials")("eBayAuthToken").InnerText = My.Settings.EbayToken.ToString
        requestDoc("GetFeedbackRequest")("DetailLevel").InnerText = "ReturnAll"
        requestDoc("GetFeedbackRequest")("UserID").InnerText = EbayID

        Dim nextNode As XmlNode
        Dim lastCommentDate As String

        Debug.Print("about to enter loop:" & Now)
        Form1.ToolStripStatusLabel1.Text = "Setting the Call"
        Application.DoEvents()

        ' The loop ends only when DateReached is set. The date check and the page-count check
        ' below can each set it, and each error path returns from the function.
        While DateReached = False
            Debug.Print("Getting Page:" & PageCount.ToString & " time: " & Now)
            Form1.ToolStripStatusLabel1.Text = "Getting Page:" & PageCount.ToString
            Application.DoEvents()

            ' PageCount converts to its decimal text here, so page 2 is sent as "2".
            requestDoc("GetFeedbackRequest")("Pagination")("PageNumber").InnerText = PageCount

            Dim requestStr = requestDoc.InnerXml
            Dim byteCount As Integer = System.Text.Encoding.UTF8.GetByteCount(requestStr)
            Dim bytes(byteCount - 1) As Byte
            System.Text.Encoding.UTF8.GetBytes(requestStr, 0, requestStr.Length, bytes, 0)
            ' The request is rebuilt every pass because a sent HttpWebRequest cannot be reused and
            ' the body size can change with the page number.
            Dim requestSend As HttpWebRequest = GetHttpRequestWithHeaders(bytes.Length, "GetFeedback")
            ' The final ugly block. Exception handling to check for error codes.
            Dim requestStream As Stream = Nothing
            Try
                requestStream = requestSend.GetRequestStream()
                requestStream.Write(bytes, 0, bytes.Length)
                requestStream.Close()

                Dim webResponse As WebResponse = requestSend.GetResponse
                ' Application.DoEvents above keeps the status label repainting while these
                ' blocking calls run on the UI thread.
                requestStream = webResponse.GetResponseStream
            Catch e As WebException
                MessageBox.Show("Could Not Connect To Ebay - Please Retry", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)

                If e.Status = WebExceptionStatus.Timeout Then
                    Console.WriteLine("Request Timed-Out.")
                Else
                    Console.WriteLine(e.Message)
                End If
                Return False
            End Try

            Form1.ToolStripStatusLabel1.Text = "Getting the response for page: " & PageCount.ToString
            Application.DoEvents()
            Dim streamReader As StreamReader = New StreamReader(requestStream)
            responseDoc.LoadXml(streamReader.ReadToEnd)
            streamReader.Close()
            requestStream.Close()

            ' The rest of this pass relies on the root being GetFeedbackResponse with Ack and
            ' PaginationResult present.
            Dim xmlRoot As XmlNode = responseDoc("GetFeedbackResponse")
            ' An Errors element ends the run here, unless the call went through with a Warning.
            If xmlRoot("Errors") IsNot Nothing AndAlso xmlRoot("Ack").InnerText <> "Warning" Then
                Dim firstError = xmlRoot("Errors")("ErrorCode").InnerText
                Dim shortMessage = xmlRoot("Errors")("ShortMessage").InnerText
                Dim longMessage = xmlRoot("Errors")("LongMessage").InnerText
                Debug.Print(firstError & " ERROR: " & shortMessage)
                Debug.Print(longMessage & vbLf)
                ' Code 21 is shown to the user as an unknown user ID.
                If firstError = "21" Then
                    Dim strErrMsg As String = "The user id " & EbayID & " does not exist"
                    MessageBox.Show(strErrMsg, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                ElseIf firstError = 127 Then
                    My.Settings.EbayToken = ""
                    My.Settings.Save()
                    MessageBox.Show("An Unexpected Error Has Occured Connecting to Ebay (127) - Please Try Again" + ControlChars.CrLf + "Error: ", "Unexpected Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                Else
                    MessageBox.Show("An Unexpected Error Has Occured(1)" + ControlChars.CrLf + "Error: " + firstError & " " & longMessage, "Unexpected Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If

            Form1.ToolStripStatusLabel1.Text = "Saving Temporary Results for page:" & PageCount.ToString
            Application.DoEvents()

            ' Only the contents of FeedbackDetailArray are saved; pagination and Ack data are left
            ' out of the file.
            Dim xmlResults As XmlNode = responseDoc("GetFeedbackResponse")("FeedbackDetailArray")

            'Check for the case where no comments exist -- some members not yet matured
            If xmlResults Is Nothing Then
                MsgBox("This user has NO feedback")
                Return False
            End If

            ' And save it to disk
            Dim outFileStream As FileStream = New FileStream(FileName, FileMode.Append)

            ' Set the desired text output formatting.
            Dim xmlSettings As XmlWriterSettings = New XmlWriterSettings()
            xmlSettings.Indent = True
            xmlSettings.NewLineOnAttributes = True
            ' ConformanceLevel.Auto lets the writer emit the array's child elements with no single
            ' root. Appending page after page therefore gives a file of sibling entries rather
            ' than one well-formed document.
            xmlSettings.ConformanceLevel = Xml.ConformanceLevel.Auto
            Dim xmlWriter As XmlWriter = XmlWriter.Create(outFileStream, xmlSettings)

            ' Write the XML to the file.
            xmlResults.WriteContentTo(xmlWriter)
            xmlWriter.Close()
            outFileStream.Close()

            'Check the date of the last comment on this page
            nextNode = xmlResults.LastChild
            ' The cutoff rests on the page's last entry only, so the loop can stop on a page that
            ' still holds entries newer than 91 days.
            lastCommentDate = nextNode("CommentTime").InnerText
            Console.Write("Page Number returned: " & PageCount.ToString)
            Console.Write(lastCommentDate)
            'e.g. 2008-05-18T15:19:15.001Z  (yyyy-mm-ddThh:nn:ss.msmsZ)
            lastCommentDate = Microsoft.VisualBasic.Left(lastCommentDate, 10)
            'I think this is GMT -- so we'll need to do a zone adjustment
            DaysToCheck = DateDiff("d", lastCommentDate, Now)
            ' For example, if the last entry on page 3 is 92 days old, DaysToCheck is 92 and page
            ' 3 is the last one fetched; at exactly 91 days the loop goes on.
            If DaysToCheck > 91 Then
                DateReached = True
            End If

            'Also stop at the last page
            Dim mynode As XmlNode = responseDoc("GetFeedbackResponse")("PaginationResult")("TotalNumberOfPages")
            ' TotalNumberOfPages is read on every pass, so a response lacking PaginationResult
            ' fails here with an exception.
            Debug.Print("Number of pages of feedback according to Ebay: " & mynode.InnerText)

            ' Val turns the page-count text into a number. With a total of "3", the loop ends
            ' after page 3 unless the date check ended it sooner; with "0", PageCount never equals
            ' it, so only the date check can stop the loop.
            If Val(mynode.InnerText) = PageCount Then
                DateReached = True
            End If

            ' Incremented even when the loop is about to end, so PageCount is one past the last
            ' page fetched on exit.
            PageCount = PageCount + 1
        End While

        Return True
    End Function

    Private Function GetHttpRequestWithHeaders(ByVal dataLength As Long, ByVal callName As String) As HttpWebRequest
        ' Puts the necessary eBay API header info on the request.
        ' Same thing for every eBay API call.
        Dim request As HttpWebRequest = WebRequest.Create(serverUrl)
        ' Every call uses POST with an XML body, and the API chooses the operation from the
        ' call-name header, not from the address.
        request.Method = "POST"
        request.ContentType = "text/xml"
        ' Must equal the number of bytes the caller writes to the request stream, or sending
        ' fails.
        request.ContentLength = dataLength
        request.Headers.Add("X-EBAY-API-DEV-NAME: " + devID)
        request.Headers.Add("X-EBAY-API-APP-NAME: " + appID)
        request.Headers.Add("X-EBAY-API-CERT-NAME: " + certID)
        request.Headers.Add("X-EBAY-API-COMPATIBILITY-LEVEL: 557")
        request.Headers.Add("X-EBAY-API-CALL-NAME: " + callName)
        ' Sends the site chosen in Form1 as its integer value, so the same request can target
        ' different eBay sites.
        request.Headers.Add("X-EBAY-API-SITEID: " + globalSiteID.ToString)
        ' 15000 ms, so a call waiting more than 15 seconds throws a WebException with Timeout
        ' status, which the callers print to the console.
        request.Timeout = 15000
        Return request
    End Function


    ''' <summary>
    ''' Hands a web page to the system's browser. Mono cannot start an address by itself, so there
    ''' the address goes to xdg-open.
    ''' </summary>
    Public Sub OpenWebPage(ByVal url As String)
        Try
            System.Diagnostics.Process.Start(url)
        Catch ex As System.ComponentModel.Win32Exception
            ' If xdg-open also fails, this second exception is not caught and reaches the caller.
            System.Diagnostics.Process.Start("xdg-open", url)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the folder of the running assembly with its trailing backslash kept.
    ''' </summary>
    Public Function GetAppPath() As String
        Dim sAppPath As String
        sAppPath = System.Reflection.Assembly.GetExecutingAssembly.Location
        ' For "C:\Tools\app.exe" this gives "C:\Tools\". A path with no backslash, as under Mono
        ' on Linux, gives -1 + 1 = 0 and so an empty string.
        sAppPath = sAppPath.Substring(0, sAppPath.LastIndexOf("\") + 1)
        Return sAppPath
    End Function


End Module
