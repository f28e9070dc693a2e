' Runs a console front end that turns typed or scripted commands into calls on one shared Client
' connection. That connection stores general values, private values grouped under DB identifiers,
' and DB records. Main picks one of three input modes from the first command-line argument: a
' fixed token that runs the remaining arguments once, a script file read line by line, or an
' interactive prompt. The script and prompt modes can run several commands from one line. Every
' command goes through Run, which resolves abbreviations, checks and regroups the words, calls the
' Client, prints the outcome and returns a code that callers use to stop a sequence. The stay and
' exit flags let Main jump back to its start, so a finished script can hand over to the prompt.
Imports ZALVEREX.Interop
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Module Module1

    ''' <summary>
    ''' The one Client instance used by every Run call, so a connection opened by CON or LCON stays
    ''' open for later commands in the same script or prompt session until CLOSE.
    ''' </summary>
    Dim sql As New Client
    ''' <summary>
    ''' Every name Run accepts. Run checks the typed word against this list for an exact match
    ''' before it tries prefixes.
    ''' </summary>
    Private ReadOnly Commands As List(Of String) = ({cSET, cGET, cDEL, cPSET, cPGET, cDBDEL, cDBCREATE, cDBGET, cDBLIST, cLIST, cPLIST, cPDEL, cCON, cLCON, cCLOSE, cCLS, cSTATE, cHELP}).ToList
    ''' <summary>
    ''' Reset to False at the start of each pass through Main and set again only by a stay line in a
    ''' script. When it is True at CheckStay, Main starts another pass.
    ''' </summary>
    Dim _stay As Boolean = True
    ''' <summary>
    ''' Set from the second command-line argument. When True, an exit line in a script ends the
    ''' program at once and discards any earlier stay request. When False, exit ends only the
    ''' script.
    ''' </summary>
    Dim _IgnoreStayOnExit As Boolean = False

    ''' <summary>
    ''' Returns the process exit code. Script and prompt runs that finish normally return 0, and
    ''' only the token mode returns Run's code.
    ''' </summary>
    Function Main() As Integer
        Dim firstArgument As String

        ' GetCommandLineArgs puts the executable path at index 0, so user arguments start at index
        ' 1. That is why args(1) is read here and token mode skips two entries.
        Dim args As String() = Environment.GetCommandLineArgs

        If args.Count = 2 Then
            firstArgument = args(1).ToUpper
        ElseIf args.Count > 2 Then
            firstArgument = args(1).ToUpper
            ' Accepts any prefix of "true", so "t" or "TR" also sets the flag.
            If "true".StartsWith(args(2).ToLower.Trim) Then
                _IgnoreStayOnExit = True
            End If
        Else
            ' With no user argument the empty name matches neither the token nor an existing file,
            ' so control reaches the interactive prompt.
            firstArgument = String.Empty
        End If

Main:
        ' Each pass starts with the flag cleared, so only a stay line read in this pass can cause
        ' another pass. Without this, a script's stay would send every later prompt exit back to
        ' Main forever.
        _stay = False

        ' When the first argument equals this fixed token (firstArgument is upper-cased), the
        ' arguments after it go to Run, and its result becomes the exit code. Any exception is
        ' printed, and the exit code is 1.
        If firstArgument = "4as86d49egf4w65sdf13sd2f1s32f1sd".ToUpper Then
            Try
                Return Run(args.Skip(2).ToArray)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
                Console.WriteLine(ex.StackTrace)
                Return 1
            End Try
        ElseIf File.Exists(firstArgument) Then
            ' Encoding.Default is used unless the file starts with a byte order mark, which the
            ' True argument lets the reader detect.
            Using Reader = New IO.StreamReader(firstArgument, System.Text.Encoding.Default, True)
                Dim line As String = String.Empty
                Dim condition As String, afterIf As String, commandLine As String

                While Not Reader.EndOfStream
                    ' Lines are trimmed before every test, so indentation is ignored.
                    line = Reader.ReadLine.Trim

                    ' Any prefix of "stay", such as "st", counts. After the script ends,
                    ' firstArgument "0" makes the next pass fall through to the interactive prompt,
                    ' unless a file named 0 exists.
                    If Not String.IsNullOrWhiteSpace(line) AndAlso "stay".StartsWith(line.ToLower) Then
                        _stay = True
                        firstArgument = "0"
                    ElseIf line.ToLower.StartsWith("if") AndAlso line.ToLower.Contains("then") Then
                        afterIf = line.Substring(2).Trim

                        condition = Regex.Split(afterIf, "then", RegexOptions.IgnoreCase)(0)
                    ElseIf Not String.IsNullOrWhiteSpace(line) AndAlso Not line.StartsWith("#") Then
                        Console.WriteLine("")
                        Console.WriteLine(line.Trim)
                        ' Any prefix of "exit", such as "e", matches here. The line has already
                        ' been echoed, so it appears in the output.
                        If "exit".StartsWith(line.ToLower) Then
                            If Not _IgnoreStayOnExit Then
                                ' Leaves the loop and reaches CheckStay through EndCode, so a stay
                                ' line read earlier still hands control to the prompt.
                                Exit While
                            Else
                                _stay = False
                                ' Jumping out of the Using block still disposes the reader.
                                ' Clearing _stay first makes CheckStay return 0 even after a stay
                                ' line.
                                GoTo CheckStay
                            End If
                        End If

                        ' Text from the first # onward is dropped. A space left before the #
                        ' becomes an empty last word: "GET x #note" splits into GET, x and an
                        ' empty string, and Run's GET branch joins x and the empty word back to
                        ' "x".
                        commandLine = line.Split("#"c)(0)

                        ' A nonzero code stops the rest of the script. The program then goes to
                        ' CheckStay and returns 0 unless a stay line was read.
                        If Run(commandLine.Split(" "c)) <> 0 Then
                            GoTo EndCode
                        End If
                    End If
                End While
            End Using

EndCode:
        Else
            Dim line = String.Empty
            Dim prompt As Boolean = True

            Dim ampersandPart As String
            Dim andPart As String

            ' Each line read is one pass. prompt turns False only on an exit word or at end of
            ' input, and exceptions from Run are caught so the loop goes on.
            While prompt
                Console.Write("Command: ")
                ' At the end of the input ReadLine returns Nothing, which counts as exit.
                line = If(Console.ReadLine(), "exit")

                Try
                    ' A blank line only prints an empty line.
                    If String.IsNullOrWhiteSpace(line.ToLower.Trim) Then
                        Console.WriteLine("")
                    ElseIf "exit".StartsWith(line.ToLower) Then
                        prompt = False
                    ElseIf Regex.IsMatch(line, "\bAND\b", RegexOptions.IgnoreCase) Then
                        ' Parts run from left to right, and each one is echoed before it runs.
                        For Each andPart In Regex.Split(line.Trim, "\bAND\b", RegexOptions.IgnoreCase)
                            Console.WriteLine("")
                            Console.WriteLine(andPart.Trim)

                            ' An exit part ends the prompt and skips the parts after it. A blank
                            ' part, such as one from a trailing AND, is not taken as exit; it
                            ' reaches Run, which prints the help overview and returns 1, ending
                            ' the chain.
                            If Not String.IsNullOrWhiteSpace(andPart.Trim.ToLower) AndAlso "exit".StartsWith(andPart.Trim.ToLower) Then
                                prompt = False
                                ' Finish lies outside the Try block at the end of the loop body,
                                ' so the prompt reads the next line unless prompt was cleared.
                                GoTo Finish
                            End If

                            ' A nonzero code from any part skips the rest of the line but keeps
                            ' the prompt open.
                            If Run(andPart.Trim.Split(" "c)) <> 0 Then
                                GoTo Finish
                            End If
                        Next
                    ElseIf line.Contains("&&") Then
                        ' Regex.Escape keeps the pattern literal, and IgnoreCase has no effect on
                        ' these characters.
                        For Each ampersandPart In Regex.Split(line.Trim, Regex.Escape("&&"), RegexOptions.IgnoreCase)
                            Console.WriteLine("")
                            Console.WriteLine(ampersandPart.Trim)

                            If Not String.IsNullOrWhiteSpace(ampersandPart.Trim.ToLower) AndAlso "exit".StartsWith(ampersandPart.Trim.ToLower) Then
                                prompt = False
                                GoTo Finish
                            End If

                            If Run(ampersandPart.Trim.Split(" "c)) <> 0 Then
                                GoTo Finish
                            End If
                        Next
                    Else
                        ' A single command's return code is not used, and the prompt continues
                        ' either way.
                        Run(line.Trim.Split(" "c))
                    End If
                Catch ex As Exception
                    ' Exceptions from Run, such as a FormatException from a non-numeric port, are
                    ' printed here and the next line is read.
                    Console.WriteLine(ex.Message)
                    Console.WriteLine(ex.StackTrace)
                End Try
Finish:

            End While
        End If

CheckStay:
        ' Only a stay line read in a script sets _stay. After the prompt ends it is False here, so
        ' Main returns 0.
        If _stay Then
            GoTo Main
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Command names as users type them, matched after upper-casing.
    ''' </summary>
    Const cSET As String = "SET"
    Const cGET As String = "GET"
    Const cDEL As String = "DEL"
    Const cPSET As String = "PSET"
    Const cPGET As String = "PGET"
    Const cPDEL As String = "PDEL"
    Const cDBDEL As String = "DBDEL"
    Const cDBGET As String = "DBGET"
    Const cCON As String = "CON"
    Const cLCON As String = "LCON"
    Const cCLOSE As String = "CLOSE"
    Const cCLS As String = "CLS"
    Const cSTATE As String = "STATE"
    Const cDBCREATE As String = "DBCREATE"
    Const cDBLIST As String = "DBLIST"
    Const cLIST As String = "LIST"
    Const cPLIST As String = "PLIST"

    Const cHELP As String = "HELP"

    ''' <summary>
    ''' Prints the syntax for one command. Any other value, including HELP, prints the overview.
    ''' </summary>
    Private Sub ShowHelp(Command As String)
        Select Case Command
            Case cSET
                Console.WriteLine("Syntax: {0}SET [Name] [Value]{0}", ControlChars.Quote)
                Console.WriteLine("")
            Case cGET
                Console.WriteLine("Syntax: {0}GET [Name]{0}", ControlChars.Quote)
                Console.WriteLine("")
            Case cDEL
                Console.WriteLine("Syntax: {0}DEL [Name]{0}", ControlChars.Quote)
                Console.WriteLine("")
            Case cPSET
                Console.WriteLine("Syntax: {0}PSET [Identifier] [Name] [Value]{0}", ControlChars.Quote)
                Console.WriteLine("")
            Case cPGET
                Console.WriteLine("Syntax: {0}PGET [Identifier] [Name]{0}", ControlChars.Quote)
                Console.WriteLine("")
            Case cPDEL
                Console.WriteLine("Syntax: {0}PDEL [Identifier] [Name]{0}", ControlChars.Quote)
                Console.WriteLine("")
            Case cCON
                Console.WriteLine("Remote Service:")
                Console.WriteLine("Syntax: {0}CON [ServerName or IP]{0}", ControlChars.Quote)
                Console.WriteLine("")
                Console.WriteLine("Remote Service (Different Port):")
                Console.WriteLine("Syntax: {0}CON [ServerName or IP] [Port]{0}", ControlChars.Quote)
                Console.WriteLine("")
            Case cLCON
                Console.WriteLine("Local Service:")
                Console.WriteLine("Syntax: {0}CON{0}", ControlChars.Quote)
                Console.WriteLine("")
                Console.WriteLine("Local Service (Different Port):")
                Console.WriteLine("Syntax: {0}CON [Port]{0}", ControlChars.Quote)
                Console.WriteLine("")
            Case cDBGET
                Console.WriteLine("Syntax: {0}DBGET [Identifier]{0}", ControlChars.Quote)
                Console.WriteLine("")
            Case cDBCREATE
                Console.WriteLine("Syntax: {0}DBCREATE [Identifier]{0}", ControlChars.Quote)
                Console.WriteLine("")
            Case cDBDEL
                Console.WriteLine("Syntax: {0}DBDEL [Identifier]{0}", ControlChars.Quote)
                Console.WriteLine("")
            Case cDBLIST
                Console.WriteLine("Syntax: {0}DBLIST Optional:[Identifier]{0}", ControlChars.Quote)
                Console.WriteLine("")
            Case cLIST
                Console.WriteLine("Syntax: {0}LIST Optional:[Name]{0}", ControlChars.Quote)
                Console.WriteLine("")
            Case cPLIST
                Console.WriteLine("Syntax: {0}PLIST [Identifier] Optional:[Name]{0}", ControlChars.Quote)
                Console.WriteLine("")
            Case Else
                ' The braces are passed as format arguments because a literal "{" in a composite
                ' format string would otherwise have to be escaped.
                Console.WriteLine("Syntax: {0}Command {1}Argumentlist{2}{0}", ControlChars.Quote, "{", "}")
                Console.WriteLine("")
                Console.WriteLine("Commands:")
                Console.WriteLine(cCON)
                Console.WriteLine("Connects to a data service")
                Console.WriteLine("")
                Console.WriteLine(cLCON)
                Console.WriteLine("Connects to a local data service")
                Console.WriteLine("")
                Console.WriteLine(cCLOSE)
                Console.WriteLine("Closes the connection to a data service")
                Console.WriteLine("")
                Console.WriteLine(cSET)
                Console.WriteLine("Sets a general value")
                Console.WriteLine("")
                Console.WriteLine(cGET)
                Console.WriteLine("Gets a general value")
                Console.WriteLine("")
                Console.WriteLine(cDEL)
                Console.WriteLine("Deletes a general value")
                Console.WriteLine("")

                Console.WriteLine(cDBGET)
                Console.WriteLine("Gets a DB with the specified identifier")
                Console.WriteLine("")
                Console.WriteLine(cDBCREATE)
                Console.WriteLine("Creates a DB with the specified identifier")
                Console.WriteLine("")
                Console.WriteLine(cDBDEL)
                Console.WriteLine("Deletes all private values with the specified identifier")
                Console.WriteLine("")

                Console.WriteLine(cPSET)
                Console.WriteLine("Sets a private value")
                Console.WriteLine("")
                Console.WriteLine(cPGET)
                Console.WriteLine("Gets a private value")
                Console.WriteLine("")
                Console.WriteLine(cPDEL)
                Console.WriteLine("Deletes a private value")
                Console.WriteLine("")

                Console.WriteLine(cSTATE)
                Console.WriteLine("Shows the connection state")
                Console.WriteLine("")
                Console.WriteLine(cCLS)
                Console.WriteLine("Clears the Screen")
                Console.WriteLine("")
                Console.WriteLine("For detailed help, use the Command: {0}[CommandName]{0}", ControlChars.Quote)
                Console.WriteLine("")
                Console.WriteLine("")
        End Select
    End Sub

    ''' <summary>
    ''' Shared buffers for regrouping arguments. Run clears both before each use, so nothing carries
    ''' over between calls.
    ''' </summary>
    Private CommandBuilder As New StringBuilder
    Private _ArgList As New List(Of String)

    ''' <summary>
    ''' Runs one command given as words in args, with args(0) as the command name, prints the
    ''' outcome and returns 0 on success or a nonzero code. args must hold at least one element,
    ''' because args(0) is read unconditionally.
    ''' </summary>
    Private Function Run(args As String()) As Integer

        Dim command As String = args(0).ToUpper

        Dim unknownCommand = True
        Dim errorLevel As Integer = 0
        Dim running As Boolean = True
        Dim showArgumentHelp = False

        ' An exact command name skips the resolution loop.
        If Not Commands.Contains(command) Then
            ' The loop runs at most twice. A second pass happens only for HELP followed by a word,
            ' which is then resolved as the help topic: "H PS" turns H into HELP, then PS into
            ' PSET, and prints the PSET syntax.
            While running
                unknownCommand = True

                ' An abbreviation resolves to the first entry in Commands that starts with it, so
                ' the list order decides ties. For example, "D" becomes DEL rather than DBDEL,
                ' "CL" becomes CLOSE rather than CLS, and "L" becomes LIST rather than LCON.
                ' unknownCommand stays True only when nothing matched.
                If Not String.IsNullOrWhiteSpace(command.Trim) AndAlso Commands.FirstOrDefault(Function(s) s.StartsWith(command)) <> "" Then
                    unknownCommand = False

                    For Each val As String In Commands
                        If val.StartsWith(command) Then
                            command = val
                            Exit For
                        End If
                    Next
                End If

                ' showArgumentHelp guards the second pass, so "H HELP" stops at the next branch
                ' instead of looping again.
                If command = cHELP AndAlso args.Count > 1 AndAlso Not showArgumentHelp Then
                    running = True
                    showArgumentHelp = True
                    command = args(1).ToUpper
                ElseIf command = cHELP Then
                    ShowHelp(command)
                    Return 1
                Else
                    running = False

                    ' An unknown word, or any topic after HELP, prints help and returns 1 without
                    ' touching the connection. An unknown topic prints the overview.
                    If unknownCommand OrElse showArgumentHelp Then
                        ShowHelp(command)
                        Return 1
                    End If
                End If
            End While
        End If

        CommandBuilder.Clear()
        _ArgList.Clear()

        ' For SET the joined group is the value, and for PGET and PDEL, which share this check, it
        ' is the name. Extra words are joined with spaces into one argument: "SET greeting hello
        ' big world" becomes SET, greeting and "hello big world".
        If command = cSET OrElse command = cPGET OrElse command = cPDEL Then
            If args.Count < 3 Then
                Console.WriteLine("Wrong Parametercount!")
                Console.WriteLine("")
                ShowHelp(command)
                Return 1
            End If

            If args.Count > 3 Then
                For i = 2 To args.GetUpperBound(0)
                    CommandBuilder.Append(args(i))
                    CommandBuilder.Append(" ")
                Next

                For i = 0 To 1
                    _ArgList.Add(args(i))
                Next

                _ArgList.Add(CommandBuilder.ToString.Trim)

                args = _ArgList.ToArray
            End If
        ElseIf command = cGET OrElse command = cDEL Then
            If args.Count < 2 Then
                Console.WriteLine("Wrong Parametercount!")
                Console.WriteLine("")
                ShowHelp(command)
                Return 1
            End If

            If args.Count > 2 Then
                For i = 1 To args.GetUpperBound(0)
                    CommandBuilder.Append(args(i))
                    CommandBuilder.Append(" ")
                Next

                For i = 0 To 0
                    _ArgList.Add(args(i))
                Next

                _ArgList.Add(CommandBuilder.ToString.Trim)

                args = _ArgList.ToArray
            End If
        ElseIf command = cPSET Then
            If args.Count < 4 Then
                Console.WriteLine("Wrong Parametercount!")
                Console.WriteLine("")
                ShowHelp(command)
                Return 1
            End If

            If args.Count > 4 Then
                For i = 3 To args.GetUpperBound(0)
                    CommandBuilder.Append(args(i))
                    CommandBuilder.Append(" ")
                Next

                For i = 0 To 2
                    _ArgList.Add(args(i))
                Next

                _ArgList.Add(CommandBuilder.ToString.Trim)

                args = _ArgList.ToArray
            End If
        ElseIf command = cCON Then
            If args.Count < 2 AndAlso args.Count < 3 Then
                Console.WriteLine("Wrong Parametercount!")
                Console.WriteLine("")
                ShowHelp(command)
                Return 1
            End If
        ElseIf command = cLCON Then
            If args.Count < 2 AndAlso args.Count < 1 Then
                Console.WriteLine("Wrong Parametercount!")
                Console.WriteLine("")
                ShowHelp(command)
                Return 1
            End If
        ElseIf command = cCLOSE OrElse command = cCLS OrElse command = cSTATE Then
            If args.Count < 1 Then
                Console.WriteLine("Wrong Parametercount!")
                Console.WriteLine("")
                ShowHelp(command)
                Return 1
            End If
        ElseIf command = cDBDEL OrElse command = cDBGET OrElse command = cDBCREATE Then
            If args.Count < 2 Then
                Console.WriteLine("Wrong Parametercount!")
                Console.WriteLine("")
                ShowHelp(command)
                Return 1
            End If
        ElseIf command = cLIST OrElse command = cDBLIST Then
            If args.Count < 1 Then
                Console.WriteLine("Wrong Parametercount!")
                Console.WriteLine("")
                ShowHelp(command)
                Return 1
            End If
        ElseIf command = cPLIST Then
            If args.Count < 2 Then
                Console.WriteLine("Wrong Parametercount!")
                Console.WriteLine("")
                ShowHelp(command)
                Return 1
            End If
        Else
            ShowHelp(cHELP)
            Return 1
        End If

        ' Holds the text returned by GET, PGET, DBGET or DBCREATE. The code table below prints it
        ' as the ID for DB results.
        Dim result As String = String.Empty

        ' Each case sets a code for the table below: 0 or 1 for a query, 2 or 3 for a connection
        ' attempt, 4 and 6 for a created or found DB, 5 for CLOSE, and -1 for commands that print
        ' their own output.
        Select Case command
            Case cCON
                If args.Count = 2 Then
                    ' Without a port word, both CON and LCON use port 12345.
                    If sql.Connect(args(1), 12345) Then
                        errorLevel = 2
                    Else
                        errorLevel = 3
                    End If
                Else
                    ' Integer.Parse throws FormatException or OverflowException for a bad port,
                    ' and that exception leaves Run.
                    If sql.Connect(args(1), Integer.Parse(args(2))) Then
                        errorLevel = 2
                    Else
                        errorLevel = 3
                    End If
                End If
            Case cLCON
                If args.Count = 1 Then
                    ' LCON is CON with the host fixed to localhost, so its optional word is the
                    ' port.
                    If sql.Connect("localhost", 12345) Then
                        errorLevel = 2
                    Else
                        errorLevel = 3
                    End If
                Else
                    If sql.Connect("localhost", Integer.Parse(args(1))) Then
                        errorLevel = 2
                    Else
                        errorLevel = 3
                    End If
                End If
            Case cCLOSE
                sql.Close()
                errorLevel = 5
            Case cSET
                If sql.SetValue(args(1), args(2)) Then
                    errorLevel = 0
                Else
                    errorLevel = 1
                End If
            Case cGET
                result = sql.GetValue(args(1))

                ' A blank or whitespace result counts as failure, so a stored value of spaces
                ' cannot be told apart from a missing one here.
                If String.IsNullOrWhiteSpace(result) Then
                    errorLevel = 1
                Else
                    Console.WriteLine("Result: {0}", result)
                    errorLevel = 0
                End If
            Case cDEL
                If sql.DelValue(args(1)) Then
                    errorLevel = 0
                Else
                    errorLevel = 1
                End If
            Case cPSET
                ' Private-value commands first look up the identifier with GetDB(..., False) and
                ' pass that result, not the typed identifier, to the Client.
                If sql.SetPrivateValue(sql.GetDB(args(1), False), args(2), args(3)) Then
                    errorLevel = 0
                Else
                    errorLevel = 1
                End If
            Case cPGET
                result = sql.GetPrivateValue(sql.GetDB(args(1), False), args(2))

                If String.IsNullOrWhiteSpace(result) Then
                    errorLevel = 1
                Else
                    Console.WriteLine("Result: {0}", result)
                    errorLevel = 0
                End If
            Case cPDEL
                If sql.DelPrivateValue(sql.GetDB(args(1), False), args(2)) Then
                    errorLevel = 0
                Else
                    errorLevel = 1
                End If
            Case cDBDEL
                If sql.DeleteDB(args(1)) Then
                    errorLevel = 0
                Else
                    errorLevel = 1
                End If
            Case cDBGET
                ' DBGET and DBCREATE differ only in the True passed to GetDB, and both treat a
                ' blank result as failure.
                result = sql.GetDB(args(1), False)

                If Not String.IsNullOrWhiteSpace(result) Then
                    errorLevel = 6
                Else
                    errorLevel = 1
                End If
            Case cDBCREATE
                result = sql.GetDB(args(1), True)

                If Not String.IsNullOrWhiteSpace(result) Then
                    errorLevel = 4
                Else
                    errorLevel = 1
                End If
            Case cCLS
                Console.Clear()
                errorLevel = -1
            Case cSTATE
                ' Reports the server and port held by the shared Client.
                Console.WriteLine("Connected with {0}:{1}", sql.ConnectedServer, sql.ConnectedServerPort.ToString)
                Console.WriteLine("")
                errorLevel = -1
            Case cLIST
                Console.WriteLine("")

                ' With no second word ListValues gets an empty string, and otherwise it gets
                ' args(1). Each returned pair prints as key = value.
                If args.Count < 2 Then

                    For Each kvp In sql.ListValues("")
                        Console.WriteLine("{0} = {1}", kvp.Key, kvp.Value)
                    Next
                Else
                    For Each kvp In sql.ListValues(args(1))
                        Console.WriteLine("{0} = {1}", kvp.Key, kvp.Value)
                    Next
                End If

                Console.WriteLine("")
                errorLevel = -1
            Case cPLIST
                Console.WriteLine("")

                ' The identifier was checked above. A third word, if present, is passed as the
                ' second argument to ListPrivateValues.
                If args.Count < 3 Then

                    For Each kvp In sql.ListPrivateValues(sql.GetDB(args(1), False), "")
                        Console.WriteLine("{0} = {1}", kvp.Key, kvp.Value)
                    Next
                Else
                    For Each kvp In sql.ListPrivateValues(sql.GetDB(args(1), False), args(2))
                        Console.WriteLine("{0} = {1}", kvp.Key, kvp.Value)
                    Next
                End If

                Console.WriteLine("")
                errorLevel = -1
            Case cDBLIST
                Console.WriteLine("")

                If args.Count < 2 Then

                    For Each identifier In sql.ListDBs("")
                        Console.WriteLine(identifier)
                    Next
                Else
                    For Each identifier In sql.ListDBs(args(1))
                        Console.WriteLine(identifier)
                    Next
                End If

                Console.WriteLine("")
                errorLevel = -1
        End Select

        ' Turns the code into a message and a return value. -1, 2, 4 and 5 become 0, while 1, 3
        ' and 6 are returned unchanged, so a script or AND chain also stops after DBGET, whose
        ' found code 6 is nonzero.
        Select Case errorLevel
            Case 0
                Console.WriteLine("Query successful!")
                Console.WriteLine("")
            Case -1
                errorLevel = 0
            Case 2
                Console.WriteLine("Connection established!")
                Console.WriteLine("")
                errorLevel = 0
            Case 3
                Console.WriteLine("Connection error!")
                Console.WriteLine("")
            Case 4
                Console.WriteLine("DB created | Query successful!")
                Console.WriteLine("")
                Console.WriteLine("ID: {0}", result)
                Console.WriteLine("")
                errorLevel = 0
            Case 5 'Connection closed
                Console.WriteLine("Connection closed!")
                Console.WriteLine("")
                errorLevel = 0
            Case 6
                Console.WriteLine("DB found | Query successful!")
                Console.WriteLine("")
                Console.WriteLine("ID: {0}", result)
                Console.WriteLine("")
            ' Code 1, from any failed query, lands here.
            Case Else
                Console.WriteLine("Query failed!")
                Console.WriteLine("")
        End Select

        Return errorLevel
    End Function

End Module
