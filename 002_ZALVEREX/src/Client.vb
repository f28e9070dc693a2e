Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp
Imports ZALVEREX.Auxiliary
Imports ZALVEREX.RemoteableObject

Namespace Interop

    ''' <summary>
    ''' Connection to the server's remote object. Connect authenticates with the user and password
    ''' of the settings and keeps the token for the calls that take one.
    ''' </summary>
    Public Class Client
        Private _remote As MyRemotableObject
        Private _token As String

        Public Property ConnectedServer As String
        Public Property ConnectedServerPort As Integer

        ''' <summary>
        ''' Connects to the local service on the default port, as LCON does; where nothing answers there,
        ''' the client stays unconnected
        ''' </summary>
        Public Sub New()
            Connect("localhost", 12345)
        End Sub

        ''' <summary>
        ''' Answers False when the server can't be reached or refuses the user
        ''' </summary>
        Public Function Connect(ByVal server As String, ByVal port As Integer) As Boolean
            If ChannelServices.GetChannel("tcp") Is Nothing Then
                ChannelServices.RegisterChannel(New TcpChannel(), False)
            End If

            Try
                Dim remote = CType(Activator.GetObject(GetType(MyRemotableObject), String.Format("tcp://{0}:{1}/{2}", server, port, My.Settings.ServiceName)), MyRemotableObject)
                Dim token = remote.Authenticate(My.Settings.User, My.Settings.Pass)
                If String.IsNullOrEmpty(token) Then
                    Return False
                End If

                _remote = remote
                _token = token
                ConnectedServer = server
                ConnectedServerPort = port
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Revokes the token
        ''' </summary>
        Public Sub Close()
            If _remote IsNot Nothing Then
                _remote.Revoke(_token)
            End If
            _token = Nothing
        End Sub

        Public Function SetValue(ByVal name As String, ByVal value As String) As Boolean
            Return _remote.SetValue(_token, name, value) = EResult.OK
        End Function

        Public Function GetValue(ByVal name As String) As String
            Return _remote.GetValue(name)
        End Function

        Public Function DelValue(ByVal name As String) As Boolean
            Return _remote.DelValue(_token, name) = EResult.OK
        End Function

        Public Function GetDB(ByVal identifier As String, ByVal create As Boolean) As String
            Return _remote.GetDB(identifier, create)
        End Function

        Public Function DeleteDB(ByVal identifier As String) As Boolean
            Return _remote.DeleteDB(_token, identifier) = EResult.OK
        End Function

        ''' <remarks>id is the text GetDB returned; where it is no Guid, the call fails</remarks>
        Public Function SetPrivateValue(ByVal id As String, ByVal name As String, ByVal value As String) As Boolean
            Dim identifier As Guid
            Return Guid.TryParse(id, identifier) AndAlso _remote.SetPrivateValue(_token, identifier, name, value) = EResult.OK
        End Function

        Public Function GetPrivateValue(ByVal id As String, ByVal name As String) As String
            Dim identifier As Guid
            If Not Guid.TryParse(id, identifier) Then
                Return String.Empty
            End If
            Return _remote.GetPrivateValue(identifier, name)
        End Function

        Public Function DelPrivateValue(ByVal id As String, ByVal name As String) As Boolean
            Dim identifier As Guid
            Return Guid.TryParse(id, identifier) AndAlso _remote.DelPrivateValue(_token, identifier, name) = EResult.OK
        End Function

        Public Function ListValues(ByVal filter As String) As Dictionary(Of String, String)
            Return _remote.ListValues(filter)
        End Function

        Public Function ListPrivateValues(ByVal id As String, ByVal filter As String) As Dictionary(Of String, String)
            Dim identifier As Guid
            If Not Guid.TryParse(id, identifier) Then
                Return New Dictionary(Of String, String)
            End If
            Return _remote.ListPrivateValues(identifier, filter)
        End Function

        Public Function ListDBs(ByVal filter As String) As List(Of String)
            Return _remote.ListDBs(filter)
        End Function
    End Class

End Namespace
