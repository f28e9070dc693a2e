Imports System.Reflection
Imports System.Runtime.Remoting.Channels
Imports System.Windows.Forms
Imports ZALVEREX.Auxiliary

Public Class ServerFixture
    Inherits ServerProcess

    Public Sub New()
        MyBase.New(12350)
    End Sub
End Class

''' <summary>
''' Every remote call of the server, made over TCP on this machine
''' </summary>
Public Class ServerTests
    Implements IClassFixture(Of ServerFixture)

    Private ReadOnly _server As ServerFixture
    Private ReadOnly _unique As String = Guid.NewGuid.ToString("N")

    Public Sub New(ByVal server As ServerFixture)
        _server = server
    End Sub

    Private Function Login() As String
        Return _server.Remote.Authenticate("admin", "admin")
    End Function

    <Fact>
    Public Sub StartsHiddenInTheTrayListensAndTheTrayCloseEndsIt()
        ' The program's own start, in this process: its settings here are the defaults
        Dim program As New Threading.Thread(Sub() GetType(Server).Assembly.EntryPoint.Invoke(Nothing, {New String() {}}))
        program.Start()
        Try
            Assert.True(WaitForPort(12345))
            Assert.NotEmpty(Remote(12345).Authenticate("admin", "admin"))

            Dim form = Application.OpenForms.OfType(Of Server).Single
            Dim member = Function(name As String) GetType(Server).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
            Dim icon = CType(member("NotifyIcon1"), NotifyIcon)
            Assert.Equal("GameServer", icon.Text)
            Assert.True(icon.Visible)
            Assert.True(Threading.SpinWait.SpinUntil(Function() Not CBool(form.Invoke(Function() form.Visible)), 10000))

            form.Invoke(Sub() CType(member("CloseToolStripMenuItem"), ToolStripMenuItem).PerformClick())
            Assert.True(program.Join(30000))
        Finally
            ChannelServices.UnregisterChannel(ChannelServices.GetChannel("tcp"))
        End Try
    End Sub

    <Fact>
    Public Sub AuthenticatesTheConfiguredUserAndRevokes()
        Dim remote = _server.Remote
        Assert.Equal("", remote.Authenticate("admin", "wrong"))
        Assert.Equal("", remote.Authenticate("other", "admin"))

        Dim token = remote.Authenticate("ADMIN", "admin")
        Assert.NotEmpty(token)
        Assert.Equal(EResult.OK, remote.SetValue(token, _unique, "1"))
        Assert.True(remote.Revoke(token))
        Assert.Equal(EResult.UNAUTHENTICATED, remote.SetValue(token, _unique, "2"))
    End Sub

    <Fact>
    Public Sub TheTimerDropsAnIdleToken()
        Using server As New ServerProcess(12351, 1)
            Dim token = server.Remote.Authenticate("admin", "admin")
            Threading.Thread.Sleep(32000)
            Assert.Equal(EResult.UNAUTHENTICATED, server.Remote.SetValue(token, _unique, "1"))
        End Using
    End Sub

    <Fact>
    Public Sub RefusesChangesWithAnUnknownOrMissingToken()
        Dim remote = _server.Remote
        Dim id = Guid.Parse(remote.GetDB(_unique, True))
        For Each refused In {"unknown", Nothing}
            Assert.Equal(EResult.UNAUTHENTICATED, remote.SetValue(refused, _unique, "1"))
            Assert.Equal(EResult.UNAUTHENTICATED, remote.DelValue(refused, _unique))
            Assert.Equal(EResult.UNAUTHENTICATED, remote.SetPrivateValue(refused, id, "name", "1"))
            Assert.Equal(EResult.UNAUTHENTICATED, remote.DelPrivateValue(refused, id, "name"))
            Assert.Equal(EResult.UNAUTHENTICATED, remote.DeleteDB(refused, _unique))
        Next
        Assert.Equal("", remote.GetValue(_unique))
        Assert.Equal(id.ToString, remote.GetDB(_unique, False))
    End Sub

    <Fact>
    Public Sub SetsUpdatesGetsAndDeletesValues()
        Dim remote = _server.Remote
        Dim token = Login()
        Assert.Equal("", remote.GetValue(_unique))
        Assert.Equal(EResult.OK, remote.SetValue(token, _unique, "first"))
        Assert.Equal(EResult.OK, remote.SetValue(token, _unique, "second value"))
        Assert.Equal("second value", remote.GetValue(_unique))
        Assert.Single(remote.ListValues(_unique))

        Assert.Equal(EResult.OK, remote.DelValue(token, _unique))
        Assert.Equal("", remote.GetValue(_unique))
        Assert.Equal(EResult.FAILED, remote.DelValue(token, _unique))
    End Sub

    <Fact>
    Public Sub FindsCreatesAndDeletesObjects()
        Dim remote = _server.Remote
        Dim token = Login()
        Assert.Equal("", remote.GetDB(_unique, False))
        Dim id = remote.GetDB(_unique, True)
        Assert.NotEqual(Guid.Empty, Guid.Parse(id))
        Assert.Equal(id, remote.GetDB(_unique, False))
        Assert.Equal(id, remote.GetDB(_unique))

        Assert.Equal(EResult.OK, remote.SetPrivateValue(token, Guid.Parse(id), "name", "value"))
        Assert.Equal(EResult.OK, remote.DeleteDB(token, _unique))
        Assert.Equal("", remote.GetDB(_unique, False))
        Assert.Equal("", remote.GetPrivateValue(Guid.Parse(id), "name"))
        Assert.Equal(EResult.FAILED, remote.DeleteDB(token, _unique))
    End Sub

    <Fact>
    Public Sub SetsUpdatesGetsAndDeletesPrivateValues()
        Dim remote = _server.Remote
        Dim token = Login()
        Dim id = Guid.Parse(remote.GetDB(_unique, True))
        Dim other = Guid.Parse(remote.GetDB(_unique & "other", True))
        Assert.Equal(EResult.OK, remote.SetPrivateValue(token, id, "name", "first"))
        Assert.Equal(EResult.OK, remote.SetPrivateValue(token, id, "name", "second"))
        Assert.Equal(EResult.OK, remote.SetPrivateValue(token, other, "name", "other"))
        Assert.Equal("second", remote.GetPrivateValue(id, "name"))
        Assert.Equal("other", remote.GetPrivateValue(other, "name"))

        Assert.Equal(EResult.OK, remote.DelPrivateValue(token, id, "name"))
        Assert.Equal("", remote.GetPrivateValue(id, "name"))
        Assert.Equal("other", remote.GetPrivateValue(other, "name"))
        Assert.Equal(EResult.FAILED, remote.DelPrivateValue(token, id, "name"))
    End Sub

    <Fact>
    Public Sub ListsByPartOfTheName()
        Dim remote = _server.Remote
        Dim token = Login()
        remote.SetValue(token, "a" & _unique & "z", "1")
        remote.SetValue(token, "b" & _unique, "2")
        remote.SetValue(token, "g" & _unique.Substring(1), "3")
        Dim id = Guid.Parse(remote.GetDB("a" & _unique, True))
        remote.GetDB("b" & _unique & "z", True)
        remote.SetPrivateValue(token, id, "x" & _unique, "4")
        remote.SetPrivateValue(token, id, "y", "5")

        Dim values = remote.ListValues(_unique)
        Assert.Equal({"a" & _unique & "z", "b" & _unique}, values.Keys.OrderBy(Function(k) k))
        Assert.Equal("1", values("a" & _unique & "z"))
        Assert.Equal({"a" & _unique, "b" & _unique & "z"}, remote.ListDBs(_unique).OrderBy(Function(k) k))
        Assert.Equal({"x" & _unique}, remote.ListPrivateValues(id, _unique).Keys)
        Assert.Equal(2, remote.ListPrivateValues(id).Count)
    End Sub
End Class
