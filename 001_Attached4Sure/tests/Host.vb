Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the Outlook host stand-in does around the add-in, and a way to answer its dialogs.
''' </summary>
Friend Module Host

    Private ReadOnly m_AdServers As New Dictionary(Of String, WebProxy)

    ''' <summary>
    ''' Redemption's server registered, "/" as the working directory, the add-in loaded and
    ''' connected to app, and the banners served.
    ''' </summary>
    Public Function Connect(ByVal app As OutlookHost.Application) As Extensibility.IDTExtensibility2
        Environment.CurrentDirectory = "/"
        RedemptionServer.Server.Register()
        ServeAds()
        Dim addIn As Extensibility.IDTExtensibility2 = OutlookHost.Program.Load(New Uri(GetType(Connect).Assembly.CodeBase).LocalPath)
        addIn.OnConnection(app, Extensibility.ext_ConnectMode.ext_cm_Startup, Nothing, New Object() {})
        Return addIn
    End Function

    ''' <summary>
    ''' Points the banner downloads at an ad server stand-in that leaves out the banners named.
    ''' </summary>
    Public Sub ServeAds(ByVal ParamArray leftOut() As String)
        Dim key As String = String.Join(" ", leftOut)
        If Not m_AdServers.ContainsKey(key) Then
            Dim port As Integer = FreePort()
            Dim args As String() = New String() {port.ToString()}.Concat(leftOut).ToArray()
            Dim server As New Thread(Sub() AdServer.Program.Main(args))
            server.IsBackground = True
            server.Start()
            Thread.Sleep(300)
            m_AdServers(key) = New WebProxy("127.0.0.1", port)
        End If
        WebRequest.DefaultWebProxy = m_AdServers(key)
    End Sub

    ''' <summary>
    ''' Points the banner downloads at a port where nothing listens.
    ''' </summary>
    Public Sub ServeNoAds()
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", FreePort())
    End Sub

    Private Function FreePort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    ''' <summary>
    ''' Runs action while a timer on this thread's message loop hands every visible form to onTick,
    ''' until action returns; gives the forms that opened.
    ''' </summary>
    Public Function Answer(ByVal onTick As Action(Of Form), ByVal action As Action) As List(Of Form)
        Dim opened As New List(Of Form)
        Dim timer As New System.Windows.Forms.Timer()
        timer.Interval = 50
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Visible).ToArray()
                                       If Not opened.Contains(f) Then opened.Add(f)
                                       onTick(f)
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return opened
    End Function

    ''' <summary>
    ''' A key pressed in a dialog, as the form receives it.
    ''' </summary>
    Public Sub Press(ByVal f As Form, ByVal key As Keys)
        GetType(Form).GetMethod("ProcessDialogKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, New Object() {key})
    End Sub

End Module
