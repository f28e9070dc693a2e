Option Strict Off
Option Explicit On

Namespace MyLocalDataTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class QueriesTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private _commandCollection() As Global.System.Data.IDbCommand
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.IDbCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.IDbCommand(12) {}
            Me._commandCollection(0) = New Global.System.Data.SqlServerCe.SqlCeCommand()
            CType(Me._commandCollection(0),Global.System.Data.SqlServerCe.SqlCeCommand).Connection = New Global.System.Data.SqlServerCe.SqlCeConnection(My.MySettings.Default.Database1ConnectionString)
            CType(Me._commandCollection(0),Global.System.Data.SqlServerCe.SqlCeCommand).CommandText = "SELECT        Wert" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            Settings" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (Name = @Name)"
            CType(Me._commandCollection(0),Global.System.Data.SqlServerCe.SqlCeCommand).CommandType = Global.System.Data.CommandType.Text
            CType(Me._commandCollection(0),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Name", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Current, Nothing))
            Me._commandCollection(1) = New Global.System.Data.SqlServerCe.SqlCeCommand()
            CType(Me._commandCollection(1),Global.System.Data.SqlServerCe.SqlCeCommand).Connection = New Global.System.Data.SqlServerCe.SqlCeConnection(My.MySettings.Default.Database1ConnectionString)
            CType(Me._commandCollection(1),Global.System.Data.SqlServerCe.SqlCeCommand).CommandText = "UPDATE       Settings" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SET                Wert = @Wert" & Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (Name = @Name)"
            CType(Me._commandCollection(1),Global.System.Data.SqlServerCe.SqlCeCommand).CommandType = Global.System.Data.CommandType.Text
            CType(Me._commandCollection(1),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Wert", Global.System.Data.SqlDbType.NVarChar, 300, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Wert", Global.System.Data.DataRowVersion.Current, Nothing))
            CType(Me._commandCollection(1),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Name", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Original, Nothing))
            Me._commandCollection(2) = New Global.System.Data.SqlServerCe.SqlCeCommand()
            CType(Me._commandCollection(2),Global.System.Data.SqlServerCe.SqlCeCommand).Connection = New Global.System.Data.SqlServerCe.SqlCeConnection(My.MySettings.Default.Database1ConnectionString)
            CType(Me._commandCollection(2),Global.System.Data.SqlServerCe.SqlCeCommand).CommandText = "DELETE FROM Settings"& _ 
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (Name = @Name)"
            CType(Me._commandCollection(2),Global.System.Data.SqlServerCe.SqlCeCommand).CommandType = Global.System.Data.CommandType.Text
            CType(Me._commandCollection(2),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Name", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Original, Nothing))
            Me._commandCollection(3) = New Global.System.Data.SqlServerCe.SqlCeCommand()
            CType(Me._commandCollection(3),Global.System.Data.SqlServerCe.SqlCeCommand).Connection = New Global.System.Data.SqlServerCe.SqlCeConnection(My.MySettings.Default.Database1ConnectionString)
            CType(Me._commandCollection(3),Global.System.Data.SqlServerCe.SqlCeCommand).CommandText = "INSERT INTO Settings"& _ 
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         (Name, Wert)"& _ 
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VALUES        (@Name,@Wert)"
            CType(Me._commandCollection(3),Global.System.Data.SqlServerCe.SqlCeCommand).CommandType = Global.System.Data.CommandType.Text
            CType(Me._commandCollection(3),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Name", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Current, Nothing))
            CType(Me._commandCollection(3),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Wert", Global.System.Data.SqlDbType.NVarChar, 300, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Wert", Global.System.Data.DataRowVersion.Current, Nothing))
            Me._commandCollection(4) = New Global.System.Data.SqlServerCe.SqlCeCommand()
            CType(Me._commandCollection(4),Global.System.Data.SqlServerCe.SqlCeCommand).Connection = New Global.System.Data.SqlServerCe.SqlCeConnection(My.MySettings.Default.Database1ConnectionString)
            CType(Me._commandCollection(4),Global.System.Data.SqlServerCe.SqlCeCommand).CommandText = "SELECT        ID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            [Index]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (Identifier = @Identifier)"
            CType(Me._commandCollection(4),Global.System.Data.SqlServerCe.SqlCeCommand).CommandType = Global.System.Data.CommandType.Text
            CType(Me._commandCollection(4),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Identifier", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Identifier", Global.System.Data.DataRowVersion.Current, Nothing))
            Me._commandCollection(5) = New Global.System.Data.SqlServerCe.SqlCeCommand()
            CType(Me._commandCollection(5),Global.System.Data.SqlServerCe.SqlCeCommand).Connection = New Global.System.Data.SqlServerCe.SqlCeConnection(My.MySettings.Default.Database1ConnectionString)
            CType(Me._commandCollection(5),Global.System.Data.SqlServerCe.SqlCeCommand).CommandText = "DELETE FROM PrivateSettings"& _ 
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (Name = @Name) AND (ID = @Identifier)"
            CType(Me._commandCollection(5),Global.System.Data.SqlServerCe.SqlCeCommand).CommandType = Global.System.Data.CommandType.Text
            CType(Me._commandCollection(5),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Name", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Original, Nothing))
            CType(Me._commandCollection(5),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Identifier", Global.System.Data.SqlDbType.UniqueIdentifier, 16, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "ID", Global.System.Data.DataRowVersion.Original, Nothing))
            Me._commandCollection(6) = New Global.System.Data.SqlServerCe.SqlCeCommand()
            CType(Me._commandCollection(6),Global.System.Data.SqlServerCe.SqlCeCommand).Connection = New Global.System.Data.SqlServerCe.SqlCeConnection(My.MySettings.Default.Database1ConnectionString)
            CType(Me._commandCollection(6),Global.System.Data.SqlServerCe.SqlCeCommand).CommandText = "SELECT        Value"& _ 
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            PrivateSettings"& _ 
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (Name = @Name) AND (ID = @Identifier)"
            CType(Me._commandCollection(6),Global.System.Data.SqlServerCe.SqlCeCommand).CommandType = Global.System.Data.CommandType.Text
            CType(Me._commandCollection(6),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Name", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Current, Nothing))
            CType(Me._commandCollection(6),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Identifier", Global.System.Data.SqlDbType.UniqueIdentifier, 16, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "ID", Global.System.Data.DataRowVersion.Current, Nothing))
            Me._commandCollection(7) = New Global.System.Data.SqlServerCe.SqlCeCommand()
            CType(Me._commandCollection(7),Global.System.Data.SqlServerCe.SqlCeCommand).Connection = New Global.System.Data.SqlServerCe.SqlCeConnection(My.MySettings.Default.Database1ConnectionString)
            CType(Me._commandCollection(7),Global.System.Data.SqlServerCe.SqlCeCommand).CommandText = "INSERT INTO PrivateSettings"& _ 
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         (Name, Value, ID)"& _ 
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VALUES        (@Name,@Value,@Identifier)"
            CType(Me._commandCollection(7),Global.System.Data.SqlServerCe.SqlCeCommand).CommandType = Global.System.Data.CommandType.Text
            CType(Me._commandCollection(7),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Name", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Current, Nothing))
            CType(Me._commandCollection(7),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Value", Global.System.Data.SqlDbType.NVarChar, 300, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Value", Global.System.Data.DataRowVersion.Current, Nothing))
            CType(Me._commandCollection(7),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Identifier", Global.System.Data.SqlDbType.UniqueIdentifier, 16, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "ID", Global.System.Data.DataRowVersion.Current, Nothing))
            Me._commandCollection(8) = New Global.System.Data.SqlServerCe.SqlCeCommand()
            CType(Me._commandCollection(8),Global.System.Data.SqlServerCe.SqlCeCommand).Connection = New Global.System.Data.SqlServerCe.SqlCeConnection(My.MySettings.Default.Database1ConnectionString)
            CType(Me._commandCollection(8),Global.System.Data.SqlServerCe.SqlCeCommand).CommandText = "UPDATE       PrivateSettings"& _ 
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SET                Value = @Value"& _ 
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (Name = @Name) AND (ID = @Identifier)"
            CType(Me._commandCollection(8),Global.System.Data.SqlServerCe.SqlCeCommand).CommandType = Global.System.Data.CommandType.Text
            CType(Me._commandCollection(8),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Value", Global.System.Data.SqlDbType.NVarChar, 300, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Value", Global.System.Data.DataRowVersion.Current, Nothing))
            CType(Me._commandCollection(8),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Name", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Original, Nothing))
            CType(Me._commandCollection(8),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Identifier", Global.System.Data.SqlDbType.UniqueIdentifier, 16, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "ID", Global.System.Data.DataRowVersion.Original, Nothing))
            Me._commandCollection(9) = New Global.System.Data.SqlServerCe.SqlCeCommand()
            CType(Me._commandCollection(9),Global.System.Data.SqlServerCe.SqlCeCommand).Connection = New Global.System.Data.SqlServerCe.SqlCeConnection(My.MySettings.Default.Database1ConnectionString)
            CType(Me._commandCollection(9),Global.System.Data.SqlServerCe.SqlCeCommand).CommandText = "INSERT INTO [Index]"& _ 
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         (Identifier, ID)"& _ 
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VALUES        (@Identifier,@NewGuid)"
            CType(Me._commandCollection(9),Global.System.Data.SqlServerCe.SqlCeCommand).CommandType = Global.System.Data.CommandType.Text
            CType(Me._commandCollection(9),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Identifier", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Identifier", Global.System.Data.DataRowVersion.Current, Nothing))
            CType(Me._commandCollection(9),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@NewGuid", Global.System.Data.SqlDbType.UniqueIdentifier, 16, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "ID", Global.System.Data.DataRowVersion.Current, Nothing))
            Me._commandCollection(10) = New Global.System.Data.SqlServerCe.SqlCeCommand()
            CType(Me._commandCollection(10),Global.System.Data.SqlServerCe.SqlCeCommand).Connection = New Global.System.Data.SqlServerCe.SqlCeConnection(My.MySettings.Default.Database1ConnectionString)
            CType(Me._commandCollection(10),Global.System.Data.SqlServerCe.SqlCeCommand).CommandText = "DELETE FROM [Index]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (ID = @Identifier)"
            CType(Me._commandCollection(10),Global.System.Data.SqlServerCe.SqlCeCommand).CommandType = Global.System.Data.CommandType.Text
            CType(Me._commandCollection(10),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Identifier", Global.System.Data.SqlDbType.UniqueIdentifier, 16, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "ID", Global.System.Data.DataRowVersion.Original, Nothing))
            Me._commandCollection(11) = New Global.System.Data.SqlServerCe.SqlCeCommand()
            CType(Me._commandCollection(11),Global.System.Data.SqlServerCe.SqlCeCommand).Connection = New Global.System.Data.SqlServerCe.SqlCeConnection(My.MySettings.Default.Database1ConnectionString)
            CType(Me._commandCollection(11),Global.System.Data.SqlServerCe.SqlCeCommand).CommandText = "DELETE FROM PrivateSettings" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (ID = @Identifier)"
            CType(Me._commandCollection(11),Global.System.Data.SqlServerCe.SqlCeCommand).CommandType = Global.System.Data.CommandType.Text
            CType(Me._commandCollection(11),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Identifier", Global.System.Data.SqlDbType.UniqueIdentifier, 16, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "ID", Global.System.Data.DataRowVersion.Original, Nothing))
            Me._commandCollection(12) = New Global.System.Data.SqlServerCe.SqlCeCommand()
            CType(Me._commandCollection(12),Global.System.Data.SqlServerCe.SqlCeCommand).Connection = New Global.System.Data.SqlServerCe.SqlCeConnection(My.MySettings.Default.Database1ConnectionString)
            CType(Me._commandCollection(12),Global.System.Data.SqlServerCe.SqlCeCommand).CommandText = "SELECT        Identifier" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            [Index]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (Identifier LIKE '%' + @Identifier + '%'" & _ 
                ")"
            CType(Me._commandCollection(12),Global.System.Data.SqlServerCe.SqlCeCommand).CommandType = Global.System.Data.CommandType.Text
            CType(Me._commandCollection(12),Global.System.Data.SqlServerCe.SqlCeCommand).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Identifier", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Identifier", Global.System.Data.DataRowVersion.Current, Nothing))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetValue(ByVal Name As String) As Object
            Dim command As Global.System.Data.SqlServerCe.SqlCeCommand = CType(Me.CommandCollection(0),Global.System.Data.SqlServerCe.SqlCeCommand)
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                command.Parameters(0).Value = CType(Name,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Object
            Try 
                returnValue = command.ExecuteScalar
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            If ((returnValue Is Nothing)  _
                        OrElse (returnValue.GetType Is GetType(Global.System.DBNull))) Then
                Return Nothing
            Else
                Return CType(returnValue,Object)
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, false)>  _
        Public Overloads Overridable Function UpdateValue(ByVal Wert As String, ByVal Name As String) As Integer
            Dim command As Global.System.Data.SqlServerCe.SqlCeCommand = CType(Me.CommandCollection(1),Global.System.Data.SqlServerCe.SqlCeCommand)
            If (Wert Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Wert")
            Else
                command.Parameters(0).Value = CType(Wert,String)
            End If
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                command.Parameters(1).Value = CType(Name,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteValue(ByVal Name As String) As Integer
            Dim command As Global.System.Data.SqlServerCe.SqlCeCommand = CType(Me.CommandCollection(2),Global.System.Data.SqlServerCe.SqlCeCommand)
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                command.Parameters(0).Value = CType(Name,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, false)>  _
        Public Overloads Overridable Function InsertValue(ByVal Name As String, ByVal Wert As String) As Integer
            Dim command As Global.System.Data.SqlServerCe.SqlCeCommand = CType(Me.CommandCollection(3),Global.System.Data.SqlServerCe.SqlCeCommand)
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                command.Parameters(0).Value = CType(Name,String)
            End If
            If (Wert Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Wert")
            Else
                command.Parameters(1).Value = CType(Wert,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetID(ByVal Identifier As String) As Global.System.Nullable(Of System.Guid)
            Dim command As Global.System.Data.SqlServerCe.SqlCeCommand = CType(Me.CommandCollection(4),Global.System.Data.SqlServerCe.SqlCeCommand)
            If (Identifier Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Identifier")
            Else
                command.Parameters(0).Value = CType(Identifier,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Object
            Try 
                returnValue = command.ExecuteScalar
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            If ((returnValue Is Nothing)  _
                        OrElse (returnValue.GetType Is GetType(Global.System.DBNull))) Then
                Return New Global.System.Nullable(Of System.Guid)()
            Else
                Return New Global.System.Nullable(Of System.Guid)(CType(returnValue,System.Guid))
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function PrivateDeleteValue(ByVal Name As String, ByVal Identifier As System.Guid) As Integer
            Dim command As Global.System.Data.SqlServerCe.SqlCeCommand = CType(Me.CommandCollection(5),Global.System.Data.SqlServerCe.SqlCeCommand)
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                command.Parameters(0).Value = CType(Name,String)
            End If
            command.Parameters(1).Value = CType(Identifier,System.Guid)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function PrivateGetValue(ByVal Name As String, ByVal Identifier As System.Guid) As Object
            Dim command As Global.System.Data.SqlServerCe.SqlCeCommand = CType(Me.CommandCollection(6),Global.System.Data.SqlServerCe.SqlCeCommand)
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                command.Parameters(0).Value = CType(Name,String)
            End If
            command.Parameters(1).Value = CType(Identifier,System.Guid)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Object
            Try 
                returnValue = command.ExecuteScalar
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            If ((returnValue Is Nothing)  _
                        OrElse (returnValue.GetType Is GetType(Global.System.DBNull))) Then
                Return Nothing
            Else
                Return CType(returnValue,Object)
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, false)>  _
        Public Overloads Overridable Function PrivateInsertValue(ByVal Name As String, ByVal Value As String, ByVal Identifier As System.Guid) As Integer
            Dim command As Global.System.Data.SqlServerCe.SqlCeCommand = CType(Me.CommandCollection(7),Global.System.Data.SqlServerCe.SqlCeCommand)
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                command.Parameters(0).Value = CType(Name,String)
            End If
            If (Value Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Value")
            Else
                command.Parameters(1).Value = CType(Value,String)
            End If
            command.Parameters(2).Value = CType(Identifier,System.Guid)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, false)>  _
        Public Overloads Overridable Function PrivateUpdateValue(ByVal Value As String, ByVal Name As String, ByVal Identifier As System.Guid) As Integer
            Dim command As Global.System.Data.SqlServerCe.SqlCeCommand = CType(Me.CommandCollection(8),Global.System.Data.SqlServerCe.SqlCeCommand)
            If (Value Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Value")
            Else
                command.Parameters(0).Value = CType(Value,String)
            End If
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                command.Parameters(1).Value = CType(Name,String)
            End If
            command.Parameters(2).Value = CType(Identifier,System.Guid)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, false)>  _
        Public Overloads Overridable Function CreateDB(ByVal Identifier As String, ByVal NewGuid As System.Guid) As Integer
            Dim command As Global.System.Data.SqlServerCe.SqlCeCommand = CType(Me.CommandCollection(9),Global.System.Data.SqlServerCe.SqlCeCommand)
            If (Identifier Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Identifier")
            Else
                command.Parameters(0).Value = CType(Identifier,String)
            End If
            command.Parameters(1).Value = CType(NewGuid,System.Guid)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteDB(ByVal Identifier As System.Guid) As Integer
            Dim command As Global.System.Data.SqlServerCe.SqlCeCommand = CType(Me.CommandCollection(10),Global.System.Data.SqlServerCe.SqlCeCommand)
            command.Parameters(0).Value = CType(Identifier,System.Guid)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteDBValues(ByVal Identifier As System.Guid) As Integer
            Dim command As Global.System.Data.SqlServerCe.SqlCeCommand = CType(Me.CommandCollection(11),Global.System.Data.SqlServerCe.SqlCeCommand)
            command.Parameters(0).Value = CType(Identifier,System.Guid)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function ListDBs(ByVal Identifier As String) As String
            Dim command As Global.System.Data.SqlServerCe.SqlCeCommand = CType(Me.CommandCollection(12),Global.System.Data.SqlServerCe.SqlCeCommand)
            If (Identifier Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Identifier")
            Else
                command.Parameters(0).Value = CType(Identifier,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Object
            Try 
                returnValue = command.ExecuteScalar
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            If ((returnValue Is Nothing)  _
                        OrElse (returnValue.GetType Is GetType(Global.System.DBNull))) Then
                Return Nothing
            Else
                Return CType(returnValue,String)
            End If
        End Function
    End Class
    
End Namespace
