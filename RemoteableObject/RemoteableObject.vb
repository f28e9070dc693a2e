Namespace RemoteableObject

    ''' <summary>
    ''' The calls a server serves; MyRemotableObject hands each one to the attached observer
    ''' </summary>
    Public Interface IObserver
        Function Authenticate(User As String, Pass As String) As String
        Function Revoke(Token As String) As Boolean
        Function GetValue(Name As String) As String
        Function SetValue(Token As String, Name As String, Value As String) As Auxiliary.EResult
        Function DelValue(Token As String, Name As String) As Auxiliary.EResult
        Function GetDB(Identifier As String, Optional createIfNotExist As Boolean = True) As String
        Function DeleteDB(Token As String, Name As String) As Auxiliary.EResult
        Function GetPrivateValue(Identifier As Guid, Name As String) As String
        Function SetPrivateValue(Token As String, Identifier As Guid, Name As String, Value As String) As Auxiliary.EResult
        Function DelPrivateValue(Token As String, Identifier As Guid, Name As String) As Auxiliary.EResult
        Function ListValues(Optional Name As String = "") As Dictionary(Of String, String)
        Function ListPrivateValues(Identifier As Guid, Optional Name As String = "") As Dictionary(Of String, String)
        Function ListDBs(Optional Identifier As String = "") As List(Of String)
    End Interface

    ''' <summary>
    ''' Keeps the observer that serves the remote calls
    ''' </summary>
    Public Class Cache
        Friend Shared Observer As IObserver

        Public Shared Sub Attach(ByVal observer As IObserver)
            Cache.Observer = observer
        End Sub
    End Class

    ''' <summary>
    ''' The object published over remoting
    ''' </summary>
    Public Class MyRemotableObject
        Inherits MarshalByRefObject
        Implements IObserver

        Public Function Authenticate(User As String, Pass As String) As String Implements IObserver.Authenticate
            Return Cache.Observer.Authenticate(User, Pass)
        End Function

        Public Function Revoke(Token As String) As Boolean Implements IObserver.Revoke
            Return Cache.Observer.Revoke(Token)
        End Function

        Public Function GetValue(Name As String) As String Implements IObserver.GetValue
            Return Cache.Observer.GetValue(Name)
        End Function

        Public Function SetValue(Token As String, Name As String, Value As String) As Auxiliary.EResult Implements IObserver.SetValue
            Return Cache.Observer.SetValue(Token, Name, Value)
        End Function

        Public Function DelValue(Token As String, Name As String) As Auxiliary.EResult Implements IObserver.DelValue
            Return Cache.Observer.DelValue(Token, Name)
        End Function

        Public Function GetDB(Identifier As String, Optional createIfNotExist As Boolean = True) As String Implements IObserver.GetDB
            Return Cache.Observer.GetDB(Identifier, createIfNotExist)
        End Function

        Public Function DeleteDB(Token As String, Name As String) As Auxiliary.EResult Implements IObserver.DeleteDB
            Return Cache.Observer.DeleteDB(Token, Name)
        End Function

        Public Function GetPrivateValue(Identifier As Guid, Name As String) As String Implements IObserver.GetPrivateValue
            Return Cache.Observer.GetPrivateValue(Identifier, Name)
        End Function

        Public Function SetPrivateValue(Token As String, Identifier As Guid, Name As String, Value As String) As Auxiliary.EResult Implements IObserver.SetPrivateValue
            Return Cache.Observer.SetPrivateValue(Token, Identifier, Name, Value)
        End Function

        Public Function DelPrivateValue(Token As String, Identifier As Guid, Name As String) As Auxiliary.EResult Implements IObserver.DelPrivateValue
            Return Cache.Observer.DelPrivateValue(Token, Identifier, Name)
        End Function

        Public Function ListValues(Optional Name As String = "") As Dictionary(Of String, String) Implements IObserver.ListValues
            Return Cache.Observer.ListValues(Name)
        End Function

        Public Function ListPrivateValues(Identifier As Guid, Optional Name As String = "") As Dictionary(Of String, String) Implements IObserver.ListPrivateValues
            Return Cache.Observer.ListPrivateValues(Identifier, Name)
        End Function

        Public Function ListDBs(Optional Identifier As String = "") As List(Of String) Implements IObserver.ListDBs
            Return Cache.Observer.ListDBs(Identifier)
        End Function
    End Class

End Namespace
