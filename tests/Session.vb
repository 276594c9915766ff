Imports System.IO
Imports NUnit.Framework

' The stand-in server for the whole run, on the port that http_proxy names, with its console
' kept for the tests.
<SetUpFixture>
Public Class Session

    Private Shared server As Process

    <OneTimeSetUp>
    Public Sub StartServer()
        Dim exe As String = Path.Combine(Path.GetDirectoryName(GetType(Session).Assembly.Location), "StandInServer.exe")
        Dim data As String = Path.Combine(Path.GetTempPath(), "serverdata" & Guid.NewGuid.ToString("N"))
        Dim port As Integer = New Uri(Environment.GetEnvironmentVariable("http_proxy")).Port
        server = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & port & " """ & data & """") With {.UseShellExecute = False, .RedirectStandardInput = True})
        Pump(Function()
                 Try
                     Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
                         Return True
                     End Using
                 Catch ex As Net.Sockets.SocketException
                     Return False
                 End Try
             End Function, 15)
    End Sub

    ' A line on the server's console: offline, online, disable, enable.
    Public Shared Sub Tell(ByVal command As String)
        server.StandardInput.WriteLine(command)
        Threading.Thread.Sleep(200)
    End Sub

    <OneTimeTearDown>
    Public Sub StopServer()
        server.Kill()
    End Sub

End Class
