Imports ZALVEREX.RemoteableObject
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp
Imports System.Timers

''' <summary>
''' Generating threadsafe form:
''' http://stackoverflow.com/questions/12871622/how-to-access-ui-from-another-thread
''' </summary>
''' <remarks>Currently only 1 server will serve the connections (maybe more at future)</remarks>
<System.Runtime.InteropServices.ComVisibleAttribute(False)> _
Public Class Server : Implements IObserver

#Region " Internal class "
    Private Class UserContainer
        Public Property lastAccess As DateTime
        Public Property token As String
    End Class
#End Region

#Region " Properties "
    Private _remotableObject As RemoteableObject.MyRemotableObject
    Private _authenticatedUsers As New Dictionary(Of String, DateTime)
    Private WithEvents TokenTimer As New Timers.Timer(30000)
    Private _result As Boolean
    Private tas As New ZALVEREX.MyLocalDataTableAdapters.QueriesTableAdapter
#End Region

#Region " Form related "
    Delegate Sub SetTextFromUIThread(ByVal [text] As String)
    Private Sub Server_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim channel As TcpChannel
        channel = New TcpChannel(My.Settings.Port)

        ChannelServices.RegisterChannel(channel, False)

        RemotingConfiguration.RegisterWellKnownServiceType(GetType(RemoteableObject.MyRemotableObject), My.Settings.ServiceName, WellKnownObjectMode.Singleton)

        Cache.Attach(Me)

        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Hide))
        Me.Visible = False

        TokenTimer.AutoReset = True
        TokenTimer.Start()
    End Sub
#End Region

#Region " Setting Public values"

    ''' <summary>
    ''' Gets a non-custom value
    ''' </summary>
    ''' <param name="Name"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetValue(ByVal Name As String) As String Implements IObserver.GetValue
        Dim result As String = String.Empty
        SyncLock (tas)
            Dim obj = tas.GetValue(Name)
            Try
                If obj.GetType Is GetType(DBNull) Then
                    result = String.Empty
                Else
                    result = obj.ToString
                End If
            Catch ex As Exception
                result = String.Empty
            End Try
        End SyncLock
        Return result
    End Function

    ''' <summary>
    ''' Sets a non-custom value 
    ''' </summary>
    ''' <param name="Token"></param>
    ''' <param name="Name"></param>
    ''' <param name="Value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SetValue(ByVal Token As String, ByVal Name As String, ByVal Value As String) As Auxiliary.EResult Implements IObserver.SetValue

        SyncLock _authenticatedUsers
            If Token IsNot Nothing Then
                If _authenticatedUsers.ContainsKey(Token) Then
                    _authenticatedUsers(Token) = DateTime.Now
                    SyncLock tas
                        _result = False
                        If tas.UpdateValue(Value, Name) = 0 Then
                            If tas.InsertValue(Name, Value) = 0 Then
                                _result = False
                            Else
                                _result = True
                            End If
                        Else
                            _result = True
                        End If
                    End SyncLock

                    If _result Then
                        Return ZALVEREX.Auxiliary.EResult.OK
                    Else
                        Return ZALVEREX.Auxiliary.EResult.FAILED
                    End If

                End If
            End If
        End SyncLock

        Return ZALVEREX.Auxiliary.EResult.UNAUTHENTICATED
    End Function
#End Region

#Region "Return property Workaround"

    ''' <summary>
    ''' Getting result (thread safe)
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Result As Boolean
        Get
            Return _result
        End Get
        Set(ByVal value As Boolean)
            _result = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Deletes a value
    ''' </summary>
    ''' <param name="Token"></param>
    ''' <param name="Name"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DelValue(ByVal Token As String, ByVal Name As String) As Auxiliary.EResult Implements IObserver.DelValue
        SyncLock _authenticatedUsers
            If Token IsNot Nothing Then
                If _authenticatedUsers.ContainsKey(Token) Then
                    _authenticatedUsers(Token) = DateTime.Now
                    SyncLock tas
                        If tas.DeleteValue(Name) = 0 Then
                            _result = False
                        Else
                            _result = True
                        End If
                    End SyncLock

                    If _result Then
                        Return ZALVEREX.Auxiliary.EResult.OK
                    Else
                        Return ZALVEREX.Auxiliary.EResult.FAILED
                    End If
                End If
            End If
        End SyncLock

        Return ZALVEREX.Auxiliary.EResult.UNAUTHENTICATED
    End Function

    Public Function GetDB(ByVal Identifier As String, Optional ByVal createIfNotExist As Boolean = True) As String Implements IObserver.GetDB
        Dim result As String = String.Empty
        SyncLock (tas)
            Try
                If tas.GetID(Identifier) IsNot Nothing Then
                    result = tas.GetID(Identifier).Value.ToString
                ElseIf createIfNotExist Then
                    tas.CreateDB(Identifier, Guid.NewGuid)
                    result = tas.GetID(Identifier).Value.ToString
                Else
                    result = String.Empty
                End If
            Catch ex As Exception
                result = String.Empty
            End Try
        End SyncLock
        Return result
    End Function

    Public Function DelPrivateValue(ByVal Token As String, ByVal Identifier As Guid, ByVal Name As String) As Auxiliary.EResult Implements IObserver.DelPrivateValue
        SyncLock _authenticatedUsers
            If Token IsNot Nothing Then
                If _authenticatedUsers.ContainsKey(Token) Then
                    _authenticatedUsers(Token) = DateTime.Now
                    SyncLock tas
                        Try
                            If tas.PrivateDeleteValue(Name, Identifier) = 0 Then
                                _result = False
                            Else
                                _result = True
                            End If
                        Catch ex As Exception
                            _result = False
                        End Try
                    End SyncLock

                    If _result Then
                        Return ZALVEREX.Auxiliary.EResult.OK
                    Else
                        Return ZALVEREX.Auxiliary.EResult.FAILED
                    End If
                End If
            End If
        End SyncLock

        Return ZALVEREX.Auxiliary.EResult.UNAUTHENTICATED
    End Function

    Public Function GetPrivateValue(ByVal Identifier As Guid, ByVal Name As String) As String Implements IObserver.GetPrivateValue
        Dim result As String = String.Empty
        SyncLock (tas)
            Try
                Dim obj = tas.PrivateGetValue(Name, Identifier)
                If obj.GetType Is GetType(DBNull) Then
                    result = String.Empty
                Else
                    result = obj.ToString
                End If
            Catch ex As Exception
                result = String.Empty
            End Try
        End SyncLock
        Return result
    End Function

    ''' <summary>
    ''' Sets a private value to an object identified by an identifier. Create it or update it.
    ''' </summary>
    ''' <param name="Token"></param>
    ''' <param name="Identifier"></param>
    ''' <param name="Name"></param>
    ''' <param name="Value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SetPrivateValue(ByVal Token As String, ByVal Identifier As Guid, ByVal Name As String, ByVal Value As String) As Auxiliary.EResult Implements IObserver.SetPrivateValue
        SyncLock _authenticatedUsers
            If Token IsNot Nothing Then
                If _authenticatedUsers.ContainsKey(Token) Then
                    _authenticatedUsers(Token) = DateTime.Now
                    _result = False
                    SyncLock tas
                        Try
                            If tas.PrivateUpdateValue(Value, Name, Identifier) = 0 Then
                                If tas.PrivateInsertValue(Name, Value, Identifier) = 0 Then
                                    _result = False
                                Else
                                    _result = True
                                End If
                            Else
                                _result = True
                            End If
                        Catch ex As Exception
                            _result = False
                        End Try
                    End SyncLock

                    If _result Then
                        Return ZALVEREX.Auxiliary.EResult.OK
                    Else
                        Return ZALVEREX.Auxiliary.EResult.FAILED
                    End If
                End If
            End If
        End SyncLock

        Return ZALVEREX.Auxiliary.EResult.UNAUTHENTICATED
    End Function

    ''' <summary>
    ''' Not recomended for use. This will assume the existence of one or more objects with such name
    ''' </summary>
    ''' <param name="Token"></param>
    ''' <param name="Name"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DeleteDB(ByVal Token As String, ByVal Name As String) As Auxiliary.EResult Implements IObserver.DeleteDB
        SyncLock _authenticatedUsers
            If Token IsNot Nothing Then
                If _authenticatedUsers.ContainsKey(Token) Then
                    _authenticatedUsers(Token) = DateTime.Now
                    Dim result As Boolean = False
                    SyncLock (tas)
                        If tas.GetID(Name) IsNot Nothing Then
                            tas.DeleteDBValues(tas.GetID(Name).Value)
                            If tas.DeleteDB(tas.GetID(Name).Value) > 0 Then
                                result = True
                            Else
                                result = False
                            End If
                        Else
                            result = False
                        End If
                    End SyncLock

                    If result Then
                        Return ZALVEREX.Auxiliary.EResult.OK
                    Else
                        Return ZALVEREX.Auxiliary.EResult.FAILED
                    End If
                End If
            End If
        End SyncLock

        Return ZALVEREX.Auxiliary.EResult.UNAUTHENTICATED
    End Function

#Region " Lists "
    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        NotifyIcon1.Visible = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns a list of all the database objects
    ''' </summary>
    ''' <param name="Identifier"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ListDBs(Optional ByVal Identifier As String = "") As List(Of String) Implements IObserver.ListDBs
        Dim result As New List(Of String)
        SyncLock (tas)
            Using t As New ZALVEREX.MyLocalDataTableAdapters.IndexTableAdapter
                t.ClearBeforeFill = True

                Using i As New MyLocalData.IndexDataTable
                    t.Fill(i, Identifier)

                    For Each ir As DataRow In i
                        result.Add(ir(0).ToString)
                    Next
                End Using
            End Using
        End SyncLock
        Return result
    End Function

    ''' <summary>
    ''' Returns a list of key/value elements tied to a specific object
    ''' </summary>
    ''' <param name="Identifier"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ListPrivateValues(ByVal Identifier As Guid, Optional ByVal Name As String = "") As Dictionary(Of String, String) Implements IObserver.ListPrivateValues
        Dim result As New Dictionary(Of String, String)
        SyncLock (tas)
            Using t As New ZALVEREX.MyLocalDataTableAdapters.PrivateSettingsTableAdapter
                t.ClearBeforeFill = True

                Using i As New MyLocalData.PrivateSettingsDataTable
                    t.Fill(i, Identifier, Name)

                    For Each ir As DataRow In i
                        result.Add(ir(0).ToString, ir(1).ToString)
                    Next
                End Using

            End Using
        End SyncLock
        Return result
    End Function

    ''' <summary>
    ''' Returns a list of key/value elements tied to the root object
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ListValues(Optional ByVal Name As String = "") As Dictionary(Of String, String) Implements IObserver.ListValues
        Dim result As New Dictionary(Of String, String)
        SyncLock (tas)
            Using t As New ZALVEREX.MyLocalDataTableAdapters.SettingsTableAdapter
                t.ClearBeforeFill = True

                Using i As New MyLocalData.SettingsDataTable
                    t.Fill(i, Name)

                    For Each ir As DataRow In i
                        result.Add(ir(0).ToString, ir(1).ToString)
                    Next

                End Using
            End Using
        End SyncLock
        Return result
    End Function
#End Region

#Region " Timer "
    Private Sub TokenTimer_Elapsed(sender As Object, e As Timers.ElapsedEventArgs) Handles TokenTimer.Elapsed
        SyncLock _authenticatedUsers
            Dim expired As New List(Of String)
            For Each au As KeyValuePair(Of String, DateTime) In _authenticatedUsers
                Dim span = au.Value - DateTime.Now
                If Math.Abs(span.TotalSeconds) > My.Settings.AuthenticationTimeout Then
                    expired.Add(au.Key)
                End If
            Next

            For Each k In expired
                _authenticatedUsers.Remove(k)
            Next
        End SyncLock

        GC.Collect()
    End Sub
#End Region

#Region " Authenticate "
    Public Function Authenticate(User As String, Pass As String) As String Implements IObserver.Authenticate
        If My.Settings.User.ToLower = User.ToLower AndAlso My.Settings.Pass = Pass Then
            Dim Token As String = Guid.NewGuid.ToString
            SyncLock _authenticatedUsers
                _authenticatedUsers.Add(Token, DateTime.Now)
            End SyncLock

            Return Token
        End If

        Return String.Empty
    End Function

    Public Function Revoke(ByVal Token As String) As Boolean Implements IObserver.Revoke
        SyncLock _authenticatedUsers
            If _authenticatedUsers.ContainsKey(Token) Then
                _authenticatedUsers.Remove(Token)
            End If
        End SyncLock

        Return True
    End Function
#End Region

End Class
