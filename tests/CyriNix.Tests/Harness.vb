Imports System.IO
Imports System.Net
Imports System.Net.Sockets

<Assembly: Apartment(Threading.ApartmentState.STA)>

''' <summary>
''' For the whole run: a fresh working folder (the program's c:\ralmeno\ paths land in it), the
''' stand-in server on a free port with a new database, and the program's service setting pointed
''' at it. The tests use the program's own main window, the default instance its forms use.
''' </summary>
<SetUpFixture>
Public Class Harness
    Public Shared Url As String
    Public Shared Folder As String
    Private Shared Server As Process

    Public Shared ReadOnly Property Form1 As CyriNix.Form1
        Get
            Return CyriNix.My.MyProject.Forms.Form1
        End Get
    End Property

    <OneTimeSetUp>
    Public Sub StartServer()
        Folder = Path.Combine(Path.GetTempPath(), "cyrinix-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        ' As the program's own config file sets it.
        ServicePointManager.DefaultConnectionLimit = 1000
        Dim Port As Integer = FreePort()
        Server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(TestContext.CurrentContext.TestDirectory, "Server.exe") & """ " & Port & " stand-in.db") With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Folder})
        Server.BeginOutputReadLine()
        Url = "http://127.0.0.1:" & Port & "/generalservices/servicesv1a.asmx"
        CyriNix.My.MySettings.Default("CyriNix_GeneralServices_GeneralServices") = Url
        For i As Integer = 1 To 100
            Try
                Using c As New TcpClient("127.0.0.1", Port)
                End Using
                Exit Sub
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Throw New Exception("the stand-in server did not start")
    End Sub

    <OneTimeTearDown>
    Public Sub StopServer()
        Server.Kill()
    End Sub

    Public Shared Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    ''' <summary>
    ''' Runs action; the first window of type T that it shows is handed to Reply, which must close
    ''' it, as a user answers a dialog. Returns that window.
    ''' </summary>
    Public Shared Function Answer(Of T As Form)(Reply As Action(Of T), action As Action) As T
        Dim Shown As T = Nothing
        Dim Timer As New Timer With {.Interval = 50}
        AddHandler Timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If TypeOf f Is T AndAlso f.Visible Then
                                           Timer.Stop()
                                           Shown = f
                                           Reply(Shown)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        Timer.Start()
        Try
            action()
        Finally
            Timer.Dispose()
        End Try
        Return Shown
    End Function

    ''' <summary>
    ''' Starts the main window as the program does, signing in as the stand-in's developer at the
    ''' sign-in window; with a page model, it is the user's forms.txt.
    ''' </summary>
    Public Shared Sub Start(Optional FormsJson As String = Nothing)
        If FormsJson IsNot Nothing Then File.WriteAllText("c:\ralmeno\oneapp\developer\forms.txt", FormsJson)
        Answer(Of CyriNix.Login)(Sub(l)
                                     l.UserNameTextBox.Text = "developer"
                                     l.PasswordTextBox.Text = "developer"
                                     l.SignInButton.PerformClick()
                                 End Sub,
                                 Sub()
                                     If Form1.Visible Then Form1.Form1_Load(Form1, EventArgs.Empty) Else Form1.Show()
                                 End Sub)
        Application.DoEvents()
    End Sub
End Class
