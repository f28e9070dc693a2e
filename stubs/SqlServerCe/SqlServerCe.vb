' Stand-in for SQL Server Compact (System.Data.SqlServerCe), which has no package that runs on
' Mono: the classes that the table adapters use, handing the work on to SQLite through
' Microsoft.Data.Sqlite. The adapters' SQL stays as it is; see SqlCeCommand for what is changed.
Imports System.Data.Common

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Inherits SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            MyBase.New(connectionString)
        End Sub

        ''' <summary>
        ''' |DataDirectory| stands for the application's folder unless the domain names another
        ''' </summary>
        Public Overrides Property ConnectionString As String
            Get
                Return MyBase.ConnectionString
            End Get
            Set(ByVal value As String)
                Dim folder = If(CStr(AppDomain.CurrentDomain.GetData("DataDirectory")), AppDomain.CurrentDomain.BaseDirectory)
                MyBase.ConnectionString = value?.Replace("|DataDirectory|", folder)
            End Set
        End Property
    End Class

    Public Class SqlCeCommand
        Inherits SqliteCommand

        ''' <summary>
        ''' SQLite joins text with || where SQL Server Compact uses +
        ''' </summary>
        Public Overrides Property CommandText As String
            Get
                Return MyBase.CommandText
            End Get
            Set(ByVal value As String)
                MyBase.CommandText = value.Replace(" + ", " || ")
            End Set
        End Property

        ''' <summary>
        ''' A uniqueidentifier column comes back as a Guid, as it does from SQL Server Compact
        ''' </summary>
        Public Overrides Function ExecuteScalar() As Object
            Using reader = ExecuteReader()
                If Not reader.Read() Then
                    Return Nothing
                ElseIf Not reader.IsDBNull(0) AndAlso reader.GetDataTypeName(0).ToLower = "uniqueidentifier" Then
                    Return reader.GetGuid(0)
                End If
                Return reader.GetValue(0)
            End Using
        End Function
    End Class

    Public Class SqlCeParameter
        Inherits SqliteParameter

        ''' <summary>
        ''' SQLite takes the type and size from the value, so dbType, size, precision and scale are
        ''' not kept (a size would cut a Guid, which SQLite keeps as text)
        ''' </summary>
        Public Sub New(ByVal parameterName As String, ByVal dbType As SqlDbType, ByVal size As Integer, ByVal direction As ParameterDirection, ByVal isNullable As Boolean, ByVal precision As Byte, ByVal scale As Byte, ByVal sourceColumn As String, ByVal sourceVersion As DataRowVersion, ByVal value As Object)
            MyBase.New(parameterName, value)
            Me.Direction = direction
            Me.IsNullable = isNullable
            Me.SourceColumn = sourceColumn
            Me.SourceVersion = sourceVersion
        End Sub
    End Class

    Public Class SqlCeDataAdapter
        Inherits DbDataAdapter
    End Class

    ''' <summary>
    ''' Stands for a SQLite transaction, which the adapters hand on to their commands
    ''' </summary>
    Public Class SqlCeTransaction
        Private ReadOnly _transaction As SqliteTransaction

        Public Sub New(ByVal transaction As SqliteTransaction)
            _transaction = transaction
        End Sub

        Public Shared Widening Operator CType(ByVal transaction As SqlCeTransaction) As SqliteTransaction
            Return If(transaction Is Nothing, Nothing, transaction._transaction)
        End Operator
    End Class

End Namespace
