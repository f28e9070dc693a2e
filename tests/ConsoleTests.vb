Imports System.IO

Public Class DefaultPortServer
    Inherits ServerProcess

    Public Sub New()
        MyBase.New(12345)
    End Sub
End Class

''' <summary>
''' The console run as users run it, against a server on the default port
''' </summary>
Public Class ConsoleTests
    Implements IClassFixture(Of DefaultPortServer), IDisposable

    Private ReadOnly _unique As String = Guid.NewGuid.ToString("N")
    Private ReadOnly _folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "console-" & Guid.NewGuid.ToString("N"))).FullName

    Public Sub New(ByVal server As DefaultPortServer)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_folder, True)
    End Sub

    Private Function Prompt(ByVal ParamArray lines() As String) As String
        Dim result = RunConsole(_folder, String.Join(vbLf, lines) & vbLf & "exit" & vbLf)
        Assert.Equal(0, result.ExitCode)
        Return result.Output
    End Function

    <Fact>
    Public Sub PromptRunsCommandsAndChainsStopAtTheFirstFailure()
        Dim output = Prompt("LCON", "SET " & _unique & " 1 AND GET " & _unique,
                            "GET " & _unique & "x && SET " & _unique & "y 2", "GET " & _unique & "y",
                            "SET " & _unique & "z candy and GET " & _unique & "z")
        Assert.Contains("Result: 1", output)
        Assert.Contains("Result: candy", output)
        Assert.DoesNotContain("Result: 2", output)
        Assert.Equal(2, output.Split({"Query failed!"}, StringSplitOptions.None).Length - 1)
        Assert.Equal(0, RunConsole(_folder, "LCON" & vbLf).ExitCode)
    End Sub

    <Fact>
    Public Sub ConnectsShowsTheStateAndCloses()
        Dim output = Prompt("STATE", "CON localhost", "STATE", "CLOSE", "CON localhost 1", "LCON 12345", "STATE")
        Assert.StartsWith("Command: Connected with localhost:12345", output)
        Assert.Equal(2, output.Split({"Connection established!"}, StringSplitOptions.None).Length - 1)
        Assert.Contains("Connected with localhost:12345", output)
        Assert.Contains("Connection closed!", output)
        Assert.Contains("Connection error!", output)
    End Sub

    <Fact>
    Public Sub SetsGetsListsAndDeletesValues()
        Dim output = Prompt("LCON", "SET " & _unique & " a  b", "GET " & _unique, "LIST " & _unique, "DEL " & _unique, "GET " & _unique)
        Assert.Contains("Result: a  b", output)
        Assert.Contains(_unique & " = a  b", output)
        Assert.Contains("Query successful!" & vbLf & vbLf & "Command: Query failed!", output)
    End Sub

    <Fact>
    Public Sub CreatesFindsListsAndDeletesObjects()
        Dim output = Prompt("LCON", "DBCREATE " & _unique, "DBGET " & _unique, "DBLIST " & _unique, "DBDEL " & _unique, "DBGET " & _unique, "DBDEL " & _unique)
        Dim id = output.Split({"ID: "}, StringSplitOptions.None)(1).Split(CChar(vbLf))(0)
        Assert.Contains("DB created | Query successful!", output)
        Assert.Contains("DB found | Query successful!" & vbLf & vbLf & "ID: " & id, output)
        Assert.Contains(vbLf & _unique & vbLf, output)
        Assert.EndsWith("Query successful!" & vbLf & vbLf & "Command: Query failed!" & vbLf & vbLf & "Command: Query failed!" & vbLf & vbLf & "Command: ", output)
    End Sub

    <Fact>
    Public Sub SetsGetsListsAndDeletesPrivateValues()
        Dim output = Prompt("LCON", "DBCREATE " & _unique, "PSET " & _unique & " name a b", "PGET " & _unique & " name",
                            "PSET " & _unique & " other 1", "PLIST " & _unique & " nam", "PDEL " & _unique & " name", "PLIST " & _unique,
                            "PSET " & _unique & "missing name 1")
        Assert.Contains("Result: a b", output)
        Assert.Contains("name = a b" & vbLf & vbLf, output)
        Assert.DoesNotContain("other = 1" & vbLf & "name", output)
        Assert.Contains(vbLf & "other = 1" & vbLf & vbLf & "Command: ", output)
        Assert.DoesNotContain("name = a b" & vbLf & "other", output)
        Assert.EndsWith("Query failed!" & vbLf & vbLf & "Command: ", output)
    End Sub

    <Fact>
    Public Sub HelpAbbreviationsParameterCountsUnknownCommandsAndCls()
        Dim output = Prompt("HELP", "HEL S", "LC", "D " & _unique, "CL", "PSET a b", "FOO", "CLS")
        Assert.Contains("For detailed help", output)
        Assert.Contains("Syntax: ""SET [Name] [Value]""", output)
        Assert.Contains("Connection established!", output)
        Assert.Contains("Connection closed!", output)
        Assert.Contains("Wrong Parametercount!" & vbLf & vbLf & "Syntax: ""PSET [Identifier] [Name] [Value]""", output)
        Assert.Equal(2, output.Split({"Commands:"}, StringSplitOptions.None).Length - 1)
        Assert.DoesNotContain("Exception", output)
    End Sub

    <Fact>
    Public Sub RunsAScriptUntilTheFirstFailure()
        File.WriteAllText(Path.Combine(_folder, "SCRIPT.TXT"), String.Join(vbLf,
            "# a comment", "LCON", "SET " & _unique & " 1 # set", "GET " & _unique & "missing", "SET " & _unique & " 2"))
        RunConsole(_folder, "", "SCRIPT.TXT")
        File.WriteAllText(Path.Combine(_folder, "SCRIPT.TXT"), String.Join(vbLf, "LCON", "GET " & _unique, "stay", "exit", "GET " & _unique & "x"))
        Dim output = RunConsole(_folder, "STATE" & vbLf & "exit" & vbLf, "SCRIPT.TXT").Output
        Assert.Contains("Result: 1", output)
        Assert.DoesNotContain("GET " & _unique & "x", output)
        Assert.Contains("Command: Connected with", output)

        Dim forced = RunConsole(_folder, "STATE" & vbLf & "exit" & vbLf, "SCRIPT.TXT", "true").Output
        Assert.DoesNotContain("Command:", forced)
    End Sub

    <Fact>
    Public Sub CommandLineRunsOneCommandAndReturnsItsResult()
        Dim connected = RunConsole(_folder, "", Token, "LCON", "12345")
        Assert.Equal(0, connected.ExitCode)
        Assert.Contains("Connection established!", connected.Output)
        Assert.Equal(3, RunConsole(_folder, "", Token, "CON", "localhost", "1").ExitCode)
        Assert.Equal(1, RunConsole(_folder, "", Token, "CON", "localhost", "x").ExitCode)
        Assert.Equal(1, RunConsole(_folder, "", Token, "GET").ExitCode)

        Assert.Equal(0, RunConsole(_folder, "", Token, "SET", _unique, "Welcome", "back").ExitCode)
        Dim value = RunConsole(_folder, "", Token, "GET", _unique)
        Assert.Equal(0, value.ExitCode)
        Assert.Contains("Result: Welcome back", value.Output)
        Assert.Equal(0, RunConsole(_folder, "", Token, "DBCREATE", _unique).ExitCode)
        Assert.Equal(6, RunConsole(_folder, "", Token, "DBGET", _unique).ExitCode)
    End Sub
End Class
