Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Goggle_Maps
Imports Xunit

Public Class MainTests
    Implements IDisposable

    ''' <summary>
    ''' Created once per test run; its Serve loop is never stopped, so every test can share the same
    ''' proxy.
    ''' </summary>
    Private Shared ReadOnly StandIn As WebProxy = StartHost(AddressOf WebStandIn.Serve)
    Private ReadOnly Messages As New List(Of String)
    Private WithEvents MessageCloser As Windows.Forms.Timer
    Private Form As Main

    Private Shared Function StartHost(ByVal serve As Action(Of TcpListener)) As WebProxy
        ' Port 0 lets the system choose a free port, and the port actually bound is read back from
        ' LocalEndpoint after Start.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        ' A background thread, so the accept loop, which may never end, does not keep the test
        ' process alive.
        Dim server As New Thread(Sub() serve(listener)) With {.IsBackground = True}
        server.Start()
        Return New WebProxy("http://127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port)
    End Function

    ' Answers one request as many servers do: in chunks, with no Content-Length.
    Private Shared Sub AnswerInChunks(ByVal listener As TcpListener)
        ' Accepts a single connection and then returns, which ends the thread that StartHost gave
        ' it.
        Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
            Dim reader As New IO.StreamReader(stream)
            ' Skips the request headers up to the blank line; VB treats Nothing as equal to "", so
            ' the loop also stops if the client closes early.
            Do While reader.ReadLine() <> ""
            Loop
            ' Each chunk size is hexadecimal: "2" covers the two bytes "ok", and the zero-size
            ' chunk followed by an empty line ends the body.
            Dim answer As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Transfer-Encoding: chunked" & vbCrLf &
                "Connection: close" & vbCrLf & vbCrLf & "2" & vbCrLf & "ok" & vbCrLf & "0" & vbCrLf & vbCrLf)
            stream.Write(answer, 0, answer.Length)
        End Using
    End Sub

    ' A message box is modal: the timer closes it from the message loop it runs, and keeps its caption.
    Private Sub WatchMessages()
        WebRequest.DefaultWebProxy = StandIn
        ' A Windows.Forms.Timer ticks on the UI thread's message loop, which a modal message box
        ' keeps pumping, so the box is closed within about 100 ms instead of blocking the test.
        MessageCloser = New Windows.Forms.Timer With {.Interval = 100}
        MessageCloser.Start()
    End Sub

    Private Sub MessageCloser_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles MessageCloser.Tick
        ' Closing a form changes OpenForms, so a copy is enumerated.
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not TypeOf open Is Main Then
                ' Captions are kept in the order the boxes were closed, so tests can assert on
                ' both their number and their text.
                Messages.Add(open.Text)
                open.Close()
            End If
        Next
    End Sub

    Private Function StartMain() As Main
        WatchMessages()
        Form = New Main()
        Form.Show()
        ' Runs the messages queued by showing the form, so anything it does on startup has
        ' finished before the asserts.
        Application.DoEvents()
        Return Form
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit makes a new instance for each test and calls Dispose after it, so each test leaves
        ' no timer or form behind.
        If MessageCloser IsNot Nothing Then MessageCloser.Dispose()
        If Form IsNot Nothing AndAlso Not Form.IsDisposed Then Form.Dispose()
    End Sub

    <Fact>
    Public Sub StartShowsTheSavedDefaultsAndMapsThem()
        ' Set before the form is created, so its startup reads these values.
        Goggle_Maps.My.MySettings.Default.MyAddress = "Rua Augusta 10"
        Goggle_Maps.My.MySettings.Default.MyPostalCode = "1100-053"
        Goggle_Maps.My.MySettings.Default.MyPostalCity = "Lisboa"
        Dim main As Main = StartMain()

        Assert.Equal("Rua Augusta 10", main.txtDefaultAddress.Text)
        Assert.Equal("1100-053", main.txtDefaultZipCode.Text)
        Assert.Equal("Lisboa", main.txtDefaultPostalCity.Text)
        Assert.Equal("Rua Augusta 10", main.txtAddress.Text)
        Assert.Equal("1100-053", main.txtPostalCode.Text)
        Assert.Equal("Lisboa", main.txtPostalCity.Text)
        Assert.Empty(Messages)
        Assert.Null(main.MapCustomerStreet)
    End Sub

    <Fact>
    Public Sub GoLooksUpTheTypedAddress()
        Dim main As Main = StartMain()
        main.txtAddress.Text = "Rua de Santa Catarina"
        main.txtPostalCode.Text = "4000-447"
        main.txtPostalCity.Text = "Porto"
        main.btnGo.PerformClick()

        Assert.Empty(Messages)
        Assert.Equal("Rua de Santa Catarina", main.txtAddress.Text)
        Assert.Equal("4000-447", main.txtPostalCode.Text)
        Assert.Equal("Porto", main.txtPostalCity.Text)
        Assert.Null(main.MapCity)
    End Sub

    <Fact>
    Public Sub GoStopsAtAnEmptySearchBox()
        Dim main As Main = StartMain()
        main.txtAddress.Text = "Rua de Santa Catarina"
        main.txtPostalCode.Text = ""
        main.txtPostalCity.Text = "Porto"
        main.btnGo.PerformClick()

        Assert.Empty(Messages)
        Assert.Equal("Rua de Santa Catarina", main.MapCustomerStreet)
    End Sub

    <Fact>
    Public Sub SetDefaultSavesTheDefaultsAndMapsThem()
        ' The TickCount suffix makes the value differ on each run, so the reload check cannot pass
        ' on a value saved earlier.
        Dim street As String = "Avenida dos Aliados " & Environment.TickCount
        Dim main As Main = StartMain()
        main.txtDefaultAddress.Text = street
        main.txtDefaultZipCode.Text = "4000-064"
        main.txtDefaultPostalCity.Text = "Porto"
        main.btnSetDefault.PerformClick()

        Assert.Empty(Messages)
        Assert.Equal(street, main.txtAddress.Text)
        Assert.Equal("4000-064", main.txtPostalCode.Text)
        Assert.Equal("Porto", main.txtPostalCity.Text)
        ' Overwriting the in-memory value and then reloading means the asserted values can only
        ' come from what was saved to the settings store.
        Goggle_Maps.My.MySettings.Default.MyAddress = "not saved"
        Goggle_Maps.My.MySettings.Default.Reload()
        Assert.Equal(street, Goggle_Maps.My.MySettings.Default.MyAddress)
        Assert.Equal("4000-064", Goggle_Maps.My.MySettings.Default.MyPostalCode)
        Assert.Equal("Porto", Goggle_Maps.My.MySettings.Default.MyPostalCity)
    End Sub

    <Fact>
    Public Sub CloseClosesTheForm()
        Dim main As Main = StartMain()
        main.btnClose.PerformClick()
        ' Processes the pending messages so that the close has completed before IsDisposed is
        ' checked.
        Application.DoEvents()

        Assert.True(main.IsDisposed)
    End Sub

    <Fact>
    Public Sub ConnectionCheckSucceedsThroughTheStandIn()
        WatchMessages()

        Assert.True(Main.IsInternetConnAvailable())
        ' A second host that answers in chunks with no Content-Length checks that the connection
        ' check still succeeds with that kind of response.
        WebRequest.DefaultWebProxy = StartHost(AddressOf AnswerInChunks)
        Assert.True(Main.IsInternetConnAvailable())
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub ConnectionCheckFailsWithTheErrorsMessageWhenTheHostIsUnreachable()
        WatchMessages()
        ' The listener is started only to get a free port and is then stopped, so nothing answers
        ' there and the request through this proxy fails.
        Dim closed As New TcpListener(IPAddress.Loopback, 0)
        closed.Start()
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & CType(closed.LocalEndpoint, IPEndPoint).Port)
        closed.Stop()

        Assert.False(Main.IsInternetConnAvailable())
        ' Exactly one message box is expected, and its caption is empty.
        Assert.Equal({""}, Messages)
    End Sub

End Class
