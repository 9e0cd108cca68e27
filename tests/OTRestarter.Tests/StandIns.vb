Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Starts the site stand-in on a free port and points the program at the stand-ins, as the
''' README's start command does: the browser engine, http_proxy, and stubs/ (where OTServ is
''' built) on PATH. The site serves a folder of its own, so a test can change the version page.
''' </summary>
Public Class StandIns
    Implements IDisposable

    ''' <summary>
    ''' Walks up from the test binary's folder to the first one holding stubs.
    ''' </summary>
    Public Shared ReadOnly Root As String = FindRoot(AppDomain.CurrentDomain.BaseDirectory)
    ''' <summary>
    ''' The process id in the name keeps two test runs from sharing one folder.
    ''' </summary>
    Public ReadOnly Pages As String = Path.Combine(Path.GetTempPath(), "otrestarter-site-" & Process.GetCurrentProcess().Id)
    Public ReadOnly Requests As New List(Of String)
    Private ReadOnly site As Process

    Public Sub New()
        Directory.CreateDirectory(Pages)
        ' Port 0 makes the system choose a free port, which is read back and released for the site
        ' to bind.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        ' Runs server.py with the port and pages folder; its standard error is redirected so each
        ' line it writes there, such as a request line, lands in Requests.
        site = Process.Start(New ProcessStartInfo("python3", String.Format("""{0}"" {1} ""{2}""", Path.Combine(Root, "stubs", "site", "server.py"), port, Pages)) With {.UseShellExecute = False, .RedirectStandardError = True})
        ' Lines arrive on another thread, hence the lock shared with Requested; the last event
        ' carries Nothing, which Requested skips.
        AddHandler site.ErrorDataReceived, Sub(sender, e)
                                               SyncLock Requests
                                                   Requests.Add(e.Data)
                                               End SyncLock
                                           End Sub
        site.BeginErrorReadLine()
        ' Set on this process, so the program under test and the processes it starts inherit them.
        Environment.SetEnvironmentVariable("MONO_BROWSER_ENGINE", "webkit")
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
        ' stubs comes first on PATH, so its OTServ is found before any other.
        Environment.SetEnvironmentVariable("PATH", Path.Combine(Root, "stubs") & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        ' The constructor returns only once the site accepts connections.
        Person.WaitUntil(Function() Answers(port))
    End Sub

    Public Function Requested(ByVal address As String) As Boolean
        SyncLock Requests
            Return Requests.Exists(Function(line) line IsNot Nothing AndAlso line.Contains("GET " & address & " "))
        End SyncLock
    End Function

    Private Shared Function Answers(ByVal port As Integer) As Boolean
        ' A refused connection counts as not yet listening.
        Try
            Using client As New TcpClient("127.0.0.1", port)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

    Private Shared Function FindRoot(ByVal folder As String) As String
        While Not Directory.Exists(Path.Combine(folder, "stubs"))
            ' TrimEnd drops BaseDirectory's trailing separator so GetDirectoryName climbs a level,
            ' e.g. /x/bin/ becomes /x/bin and then /x.
            folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))
        End While
        Return folder
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        site.Kill()
        Directory.Delete(Pages, True)
    End Sub
End Class

''' <summary>
''' xUnit builds one StandIns for every class in the OTRestarter collection, hands it to
''' constructors that ask for it, and disposes it after the last test; tests in the collection never
''' run in parallel.
''' </summary>
<CollectionDefinition("OTRestarter")>
Public Class OTRestarterCollection
    Implements ICollectionFixture(Of StandIns)
End Class
