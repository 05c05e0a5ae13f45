Imports System.IO
Imports System.Threading

' The tests share one UI thread and one stand-in, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one UI thread, as the program does (My.Forms keeps one set of forms
''' a thread), against the eBay stand-in, and answers the dialogs that they open.
''' </summary>
Public Module UI
    ' "caption | text" of every dialog met during the last Run, in order.
    Public ReadOnly Dialogs As New List(Of String)
    Public ReadOnly StubLog As New StringWriter()
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "auctionspy-tests-" & Process.GetCurrentProcess().Id)
    Private invoker As Control
    Private listener As Net.HttpListener

    Private Sub Start()
        Directory.CreateDirectory(Folder)
        ' The program keeps its working files in the current folder under Mono.
        Environment.CurrentDirectory = Folder
        Console.SetIn(TextReader.Null)
        Console.SetOut(StubLog)
        ' A browser stand-in: xdg-open writes down the address that it is handed.
        File.WriteAllText(Path.Combine(Folder, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & Folder & "/opened""" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(Folder, "xdg-open") & """").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Folder & ":" & Environment.GetEnvironmentVariable("PATH"))
        StartStub()
        Dim ready As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 invoker = New Control()
                                 invoker.CreateControl()
                                 ready.Set()
                                 Application.Run()
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        ready.WaitOne()
    End Sub

    Public Sub StartStub()
        listener = EbayStub.Start(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "feedback.xml"))
    End Sub

    Public Sub StopStub()
        listener.Close()
    End Sub

    ''' <summary>
    ''' Runs action on the UI thread. Each dialog that opens is handed to the next answer; one met
    ''' when no answer is left is closed.
    ''' </summary>
    Public Sub Run(ByVal action As Action, ByVal ParamArray answers() As Action(Of Form))
        If invoker Is Nothing Then Start()
        Dim failure As Exception = Nothing
        Dim done As IAsyncResult = invoker.BeginInvoke(New MethodInvoker(Sub()
                           Dialogs.Clear()
                           Dim pending As New Queue(Of Action(Of Form))(answers)
                           Dim handled As Form = Nothing
                           Dim timer As New System.Windows.Forms.Timer()
                           timer.Interval = 100
                           AddHandler timer.Tick, Sub()
                                                      Dim top As Form = Nothing
                                                      For Each f As Form In Application.OpenForms
                                                          If f.Modal AndAlso f.Visible Then top = f
                                                      Next
                                                      If top Is handled Then Return
                                                      handled = top
                                                      If top Is Nothing Then Return
                                                      ' The same form can be shown again once it is hidden.
                                                      AddHandler top.VisibleChanged, Sub(sender, e) If handled Is sender Then handled = Nothing
                                                      Dialogs.Add(top.Text & " | " & MessageText(top))
                                                      Dim answer As Action(Of Form) = If(pending.Count > 0, pending.Dequeue(), Sub(f) f.Close())
                                                      ' Answered after this tick, so that the timer goes on ticking in any
                                                      ' dialog that the answer opens.
                                                      top.BeginInvoke(New MethodInvoker(Sub()
                                                                                            Try
                                                                                                answer(top)
                                                                                            Catch ex As Exception
                                                                                                If failure Is Nothing Then failure = ex
                                                                                                top.Close()
                                                                                            End Try
                                                                                        End Sub))
                                                  End Sub
                           timer.Start()
                           Try
                               action()
                           Catch ex As Exception
                               If failure Is Nothing Then failure = ex
                           End Try
                           timer.Dispose()
                       End Sub))
        If Not done.AsyncWaitHandle.WaitOne(60000) Then Throw New TimeoutException("Stuck after the dialogs " & String.Join("; ", Dialogs))
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ' The text of Mono's message box, which keeps it in a field of its own.
    Private Function MessageText(ByVal box As Form) As String
        Dim field = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If field Is Nothing Then Return ""
        Return CStr(field.GetValue(box))
    End Function

    ''' <summary>
    ''' A new main window, shown as the program shows it, with an email address set, a token
    ''' that the stand-in issued, and the rates given as pairs of currency and rate.
    ''' </summary>
    Public Function Fresh(ByVal ParamArray rates() As Object) As AuctionSpy.Form1
        Program.Forms.Form1 = Nothing
        Program.Forms.Form1.Show()
        Program.Settings.Email = "tester@auctionspy.example"
        If token Is Nothing Then
            Dim signInURL As String = EbayCode.GetSessionID()
            Dim browser As New Net.WebClient()
            browser.DownloadString(signInURL)
            token = EbayCode.GetToken()
        End If
        Program.Settings.EbayToken = token
        File.Delete("FXRates.xml")
        Dim fx As New AuctionSpy.FXRates()
        For i As Integer = 0 To rates.Length - 1 Step 2
            fx.AddNewRate(rates(i), rates(i + 1))
        Next
        Return Program.Forms.Form1
    End Function
    Private token As String

    ''' <summary>
    ''' Types the Ebay ID into the main window and presses Start Research.
    ''' </summary>
    Public Sub Research(ByVal ebayID As String)
        Program.Forms.Form1.txtEbayID.Text = ebayID
        Program.Forms.Form1.Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' Clicks a cell of a grid, as the mouse does.
    ''' </summary>
    Public Sub ClickCell(ByVal grid As DataGridView, ByVal row As Integer)
        grid.GetType().GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, row)})
    End Sub

    ''' <summary>
    ''' The addresses that the xdg-open stand-in was handed.
    ''' </summary>
    Public Function Opened() As String
        Dim log As String = Path.Combine(Folder, "opened")
        For tries As Integer = 1 To 50
            If File.Exists(log) Then
                Dim addresses As String = File.ReadAllText(log)
                File.Delete(log)
                Return addresses
            End If
            Thread.Sleep(100)
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Lets the program's pending events run for a while on the UI thread.
    ''' </summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        While Now < until
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub
End Module
