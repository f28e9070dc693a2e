Imports System.IO
Imports System.Net.Sockets
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp
Imports System.Xml.Linq
Imports ZALVEREX.RemoteableObject

' The servers hold fixed ports, so the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The built programs beside this test project, started as users start them
''' </summary>
Public Module Programs
    Public Const Token As String = "4as86d49egf4w65sdf13sd2f1s32f1sd"

    ''' <summary>
    ''' The output folder of a project, built in the configuration of these tests
    ''' </summary>
    Public Function Folder(ByVal project As String) As String
        Dim output As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar))
        Return Path.Combine(output.Parent.Parent.Parent.Parent.FullName, project, "src", "bin", output.Parent.Name, output.Name)
    End Function

    Public Function WaitForPort(ByVal port As Integer) As Boolean
        Dim until = DateTime.Now.AddSeconds(60)
        Do
            Try
                Using client As New TcpClient("localhost", port)
                    Return True
                End Using
            Catch ex As SocketException
                Threading.Thread.Sleep(200)
            End Try
        Loop While DateTime.Now < until
        Return False
    End Function

    ''' <summary>
    ''' The remote object of the server on this machine at the port
    ''' </summary>
    Public Function Remote(ByVal port As Integer) As MyRemotableObject
        If ChannelServices.GetChannel("test") Is Nothing Then
            ChannelServices.RegisterChannel(New TcpClientChannel("test", Nothing), False)
        End If
        Return CType(Activator.GetObject(GetType(MyRemotableObject), "tcp://localhost:" & port & "/GameServer"), MyRemotableObject)
    End Function

    ''' <summary>
    ''' Runs the console in the folder with the lines on its standard input
    ''' </summary>
    Public Function RunConsole(ByVal folder As String, ByVal input As String, ParamArray args() As String) As (Output As String, ExitCode As Integer)
        Dim exe = Path.Combine(Programs.Folder("002_ZALVEREX"), "ZALVEREX.exe")
        Dim info As New ProcessStartInfo("mono", """" & exe & """ " & String.Join(" ", args)) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True, .WorkingDirectory = folder}
        Using p = Process.Start(info)
            Dim output = p.StandardOutput.ReadToEndAsync()
            p.StandardInput.Write(input)
            p.StandardInput.Close()
            If Not p.WaitForExit(60000) Then
                p.Kill()
                Throw New TimeoutException(output.Result)
            End If
            Return (output.Result, p.ExitCode)
        End Using
    End Function
End Module

''' <summary>
''' The server, started under the test's display from a copy of its folder whose settings give
''' the port and the token timeout
''' </summary>
Public Class ServerProcess
    Implements IDisposable

    Public ReadOnly Port As Integer
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "zalverex-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly _process As Process

    Public Sub New(ByVal port As Integer, Optional ByVal authenticationTimeout As Integer = 600)
        Me.Port = port
        Directory.CreateDirectory(Folder)
        For Each file In Directory.GetFiles(Programs.Folder("001_ZALVEREX"))
            IO.File.Copy(file, Path.Combine(Folder, Path.GetFileName(file)))
        Next

        Dim config = Path.Combine(Folder, "ZALVEREX.exe.config")
        Dim settings = XDocument.Load(config)
        For Each setting In settings.Descendants("setting")
            If setting.@name = "Port" Then setting.<value>.Value = port.ToString
            If setting.@name = "AuthenticationTimeout" Then setting.<value>.Value = authenticationTimeout.ToString
        Next
        settings.Save(config)

        _process = Process.Start(New ProcessStartInfo("mono", "ZALVEREX.exe") With {.UseShellExecute = False, .WorkingDirectory = Folder})
        If Not WaitForPort(port) Then
            Dispose()
            Throw New TimeoutException("The server does not listen on " & port)
        End If
    End Sub

    Public Function Remote() As MyRemotableObject
        Return Programs.Remote(Port)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _process.HasExited Then _process.Kill()
        _process.WaitForExit()
        Directory.Delete(Folder, True)
    End Sub
End Class
