' STAND-IN: not the eBay Trading API. A small local server that answers the calls AuctionSpy
' makes (GetSessionID, FetchToken, GetFeedback) and the sign-in page, so that the program can be
' tried and tested here, where eBay cannot be reached. Feedback comes from a data file.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml
Imports System.Configuration

Public Module EbayStub
    Private Const Ns As String = "urn:ebay:apis:eBLBaseComponents"
    Private members As XmlDocument
    ' Session ID to whether the user has signed in on its page.
    Private ReadOnly sessions As New Dictionary(Of String, Boolean)
    Private ReadOnly tokens As New HashSet(Of String)
    ' A warning that every call that goes through then carries, with Ack Warning, as eBay adds one
    ' to a call that still has its result. Only a test sets it; Nothing gives plain Success.
    Public Warning As String

    Public Sub Main(ByVal args() As String)
        If args.Length <> 1 Then
            Console.WriteLine("usage: EbayStub.exe FEEDBACK-FILE")
            Environment.Exit(2)
        End If
        Start(args(0))
        Console.WriteLine("eBay stand-in listening on " & ConfigurationManager.AppSettings("PROD_ServerURL"))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Loads the feedback file and answers on the port of PROD_ServerURL, on a background thread.
    ''' </summary>
    Public Function Start(ByVal feedbackFile As String) As HttpListener
        members = New XmlDocument()
        members.Load(feedbackFile)
        Dim server As New Uri(ConfigurationManager.AppSettings("PROD_ServerURL"))
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://" & server.Authority & "/")
        listener.Start()
        Dim worker As New Threading.Thread(Sub() Serve(listener))
        worker.IsBackground = True
        worker.Start()
        Return listener
    End Function

    Private Sub Serve(ByVal listener As HttpListener)
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As HttpListenerException
                Return
            End Try
            Dim page As String
            SyncLock sessions
                If context.Request.HttpMethod = "GET" Then
                    context.Response.ContentType = "text/plain"
                    page = SignIn(context.Request)
                Else
                    context.Response.ContentType = "text/xml"
                    page = Answer(context.Request)
                End If
            End SyncLock
            Dim body() As Byte = Encoding.UTF8.GetBytes(page)
            context.Response.ContentLength64 = body.Length
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        End While
    End Sub

    ' The sign-in page: opening it with a session's SessID signs that session in.
    Private Function SignIn(ByVal request As HttpListenerRequest) As String
        Dim signInPath As String = New Uri(ConfigurationManager.AppSettings("PROD_SignInURL")).AbsolutePath
        Dim sessionID As String = request.QueryString("SessID")
        Console.WriteLine("SignIn page SessID " & sessionID)
        If request.Url.AbsolutePath <> signInPath OrElse sessionID Is Nothing OrElse Not sessions.ContainsKey(sessionID) Then
            Return "Unknown sign-in session."
        End If
        sessions(sessionID) = True
        Return "You are signed in. Return to AuctionSpy and press Fetch Token."
    End Function

    Private Function Answer(ByVal request As HttpListenerRequest) As String
        Dim callName As String = request.Headers("X-EBAY-API-CALL-NAME")
        Console.WriteLine(callName & " X-EBAY-API-SITEID " & request.Headers("X-EBAY-API-SITEID"))
        Dim requestDoc As New XmlDocument()
        requestDoc.Load(request.InputStream)
        Select Case callName
            Case "GetSessionID"
                Dim sessionID As String = Guid.NewGuid().ToString("N")
                sessions(sessionID) = False
                Return Reply(callName, "<SessionID>" & sessionID & "</SessionID>")
            Case "FetchToken"
                Dim sessionID As String = Field(requestDoc, "SessionID")
                If Not sessions.ContainsKey(sessionID) OrElse Not sessions(sessionID) Then
                    Return Failure(callName, "21916017", "The session has not been signed in.")
                End If
                sessions.Remove(sessionID)
                Dim token As String = Guid.NewGuid().ToString("N")
                tokens.Add(token)
                Return Reply(callName, "<eBayAuthToken>" & token & "</eBayAuthToken>")
            Case "GetFeedback"
                Return Feedback(requestDoc)
            Case Else
                Return Failure(callName, "2", "Unsupported requestDoc " & callName & ".")
        End Select
    End Function

    Private Function Feedback(ByVal requestDoc As XmlDocument) As String
        If Not tokens.Contains(Field(requestDoc, "eBayAuthToken")) Then
            Return Failure("GetFeedback", "127", "The token was not issued here.")
        End If
        Dim userID As String = Field(requestDoc, "UserID")
        Dim member As XmlElement = Nothing
        For Each candidate As XmlElement In members.GetElementsByTagName("Member")
            If candidate.GetAttribute("UserID") = userID Then member = candidate
        Next
        If member Is Nothing Then
            Return Failure("GetFeedback", "21", "The user " & userID & " is not a member.")
        End If

        Dim entries As XmlNodeList = member.GetElementsByTagName("Entry")
        Dim perPage As Integer = Integer.Parse(Field(requestDoc, "EntriesPerPage"))
        Dim pageNumber As Integer = Integer.Parse(Field(requestDoc, "PageNumber"))
        Dim pages As Integer = (entries.Count + perPage - 1) \ perPage
        Dim result As New StringBuilder()
        ' A member with no feedback gets no FeedbackDetailArray at all.
        If entries.Count > 0 Then
            result.Append("<FeedbackDetailArray>")
            For i As Integer = (pageNumber - 1) * perPage To Math.Min(pageNumber * perPage, entries.Count) - 1
                result.Append(Detail(CType(entries(i), XmlElement), i + 1))
            Next
            result.Append("</FeedbackDetailArray>")
        End If
        result.Append("<PaginationResult><TotalNumberOfPages>" & pages & "</TotalNumberOfPages><TotalNumberOfEntries>" & entries.Count & "</TotalNumberOfEntries></PaginationResult>")
        Return Reply("GetFeedback", result.ToString)
    End Function

    ' One FeedbackDetail, its elements in the API's order.
    Private Function Detail(ByVal entry As XmlElement, ByVal number As Integer) As String
        Dim commentTime As Date = Date.UtcNow.AddDays(-Integer.Parse(entry.GetAttribute("Days")))
        Dim fields As New StringBuilder("<FeedbackDetail>")
        Append(fields, "CommentingUser", entry.GetAttribute("User"))
        Append(fields, "CommentingUserScore", entry.GetAttribute("Score"))
        Append(fields, "CommentText", entry.GetAttribute("Text"))
        Append(fields, "CommentTime", commentTime.ToString("yyyy-MM-dd\THH:mm:ss.fff\Z", Globalization.CultureInfo.InvariantCulture))
        Append(fields, "CommentType", entry.GetAttribute("Type"))
        Append(fields, "ItemID", entry.GetAttribute("Item"))
        Append(fields, "Role", entry.GetAttribute("Role"))
        Append(fields, "FeedbackID", (5000000 + number).ToString)
        Append(fields, "TransactionID", (7000000 + number).ToString)
        Append(fields, "ItemTitle", entry.GetAttribute("Title"))
        If entry.HasAttribute("Price") Then
            fields.Append("<ItemPrice currencyID=""" & entry.GetAttribute("Ccy") & """>" & entry.GetAttribute("Price") & "</ItemPrice>")
        End If
        Return fields.Append("</FeedbackDetail>").ToString
    End Function

    Private Sub Append(ByVal fields As StringBuilder, ByVal name As String, ByVal value As String)
        fields.Append("<" & name & ">" & System.Security.SecurityElement.Escape(value) & "</" & name & ">")
    End Sub

    Private Function Field(ByVal requestDoc As XmlDocument, ByVal name As String) As String
        Dim found As XmlNodeList = requestDoc.GetElementsByTagName(name)
        If found.Count = 0 Then Return ""
        Return found(0).InnerText
    End Function

    Private Function Reply(ByVal callName As String, ByVal content As String, Optional ByVal ack As String = "Success") As String
        If ack = "Success" AndAlso Warning IsNot Nothing Then
            ack = "Warning"
            content = Errors("1", Warning, "Warning") & content
        End If
        Return "<?xml version=""1.0"" encoding=""utf-8""?><" & callName & "Response xmlns=""" & Ns & """><Timestamp>" & _
            Date.UtcNow.ToString("o") & "</Timestamp><Ack>" & ack & "</Ack>" & content & "</" & callName & "Response>"
    End Function

    Private Function Failure(ByVal callName As String, ByVal code As String, ByVal message As String) As String
        Return Reply(callName, Errors(code, message, "Error"), "Failure")
    End Function

    Private Function Errors(ByVal code As String, ByVal message As String, ByVal severity As String) As String
        Return "<Errors><ShortMessage>" & System.Security.SecurityElement.Escape(message) & "</ShortMessage><LongMessage>" & _
            System.Security.SecurityElement.Escape(message) & "</LongMessage><ErrorCode>" & code & "</ErrorCode><SeverityCode>" & severity & "</SeverityCode></Errors>"
    End Function
End Module
