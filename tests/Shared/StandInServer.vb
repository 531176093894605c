Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Starts the stand-in server of stubs/ProjectServer on a free loopback port, with its own copy of
''' the data file, and stops it again.
''' </summary>
Friend Class StandInServer
    Implements IDisposable

    Public ReadOnly Url As String
    Public ReadOnly DataFile As String
    Private ReadOnly server As Process

    Public Sub New(Optional ByVal editData As Func(Of String, String) = Nothing)
        ' Binding port 0 makes the system choose a free loopback port. The listener stops at once
        ' so the server process can bind that port itself.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Dim here As String = AppDomain.CurrentDomain.BaseDirectory
        ' The copy is named after the port, so servers running at the same time, such as nested
        ' ones, each get their own file. editData changes only this copy.
        DataFile = Path.Combine(Path.GetTempPath(), "standin-" & port & ".xml")
        Dim data As String = File.ReadAllText(Path.Combine(here, "data.xml"))
        If editData IsNot Nothing Then data = editData(data)
        File.WriteAllText(DataFile, data)
        server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(here, "ProjectServer.exe") & """ " & port & " """ & DataFile & """") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardInput = True})
        ' Output is redirected and read asynchronously so the child's output pipe is drained.
        server.BeginOutputReadLine()
        Url = "http://127.0.0.1:" & port
        ' The server is polled every 100 ms. The constructor returns once a connection succeeds,
        ' or rethrows the SocketException after 20 seconds.
        Dim until As Date = Date.Now.AddSeconds(20)
        Do
            Try
                Using client As New TcpClient("127.0.0.1", port)
                End Using
                Exit Do
            Catch ex As SocketException
                If Date.Now > until Then Throw
                Threading.Thread.Sleep(100)
            End Try
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The process is waited for before its data file is deleted.
        If Not server.HasExited Then server.Kill()
        server.WaitForExit()
        File.Delete(DataFile)
    End Sub
End Class
