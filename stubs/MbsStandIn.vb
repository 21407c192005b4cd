' STAND-IN: this console program takes the part of MBS, the 3D model railway program that
' Messen01a measures in, which can't be had here. It is not MBS: it knows only the commands
' that Messen01a sends (../shared/host-protocol.md), on a scene read from a file, and the user's
' selection is typed at its console.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module MbsStandIn
    Private ReadOnly Utf8 As New UTF8Encoding(False)
    ' Each object's x, y, z, sizeX, sizeY, sizeZ in mm, by name.
    Private ReadOnly Scene As New Dictionary(Of String, Double())
    Private Selection As String() = New String() {}

    Sub Main(ByVal args As String())
        Console.InputEncoding = Utf8
        Console.OutputEncoding = Utf8
        If args.Length <> 1 Then
            Console.Error.WriteLine("usage: mono MbsStandIn.exe SCENEFILE   (one object a line: name;x;y;z;sizeX;sizeY;sizeZ)")
            Environment.Exit(2)
        End If
        For Each Line As String In File.ReadAllLines(args(0), Utf8)
            If Line.Trim() = "" Then Continue For
            Dim Fields As String() = Line.Split(";"c)
            Scene(Fields(0)) = Fields.Skip(1).Select(Function(v) Double.Parse(v, CultureInfo.InvariantCulture)).ToArray()
        Next

        Dim CommandListener As New TcpListener(IPAddress.Loopback, 31285)
        Dim EventListener As New TcpListener(IPAddress.Loopback, 31286)
        CommandListener.Start()
        EventListener.Start()
        Console.WriteLine("MBS stand-in: " & Scene.Count & " objects; listening on 127.0.0.1:31285 and 31286")
        Console.WriteLine("Type 'select NAME;NAME...' to select objects, 'select' to clear the selection.")
        Dim ConsoleReader As New Thread(AddressOf ReadConsole)
        ConsoleReader.IsBackground = True
        ConsoleReader.Start()

        Do
            Using CommandClient As TcpClient = CommandListener.AcceptTcpClient(), EventClient As TcpClient = EventListener.AcceptTcpClient()
                Console.WriteLine("program connected")
                Dim Reader As New StreamReader(CommandClient.GetStream(), Utf8)
                Dim Writer As New StreamWriter(CommandClient.GetStream(), Utf8)
                Try
                    Dim Command As String = Reader.ReadLine()
                    While Command IsNot Nothing
                        Dim Answer As String = Execute(Command)
                        Console.WriteLine("> " & Command)
                        Console.WriteLine("< " & Answer)
                        Writer.Write(Answer & vbLf)
                        Writer.Flush()
                        Command = Reader.ReadLine()
                    End While
                Catch ex As IOException
                End Try
                Console.WriteLine("program disconnected")
            End Using
        Loop
    End Sub

    ' Answers one command line.
    Private Function Execute(ByVal command As String) As String
        Dim Fields As String() = command.Split(";"c)
        SyncLock Scene
            Select Case Fields(0)
                Case "41", "43"
                    Return Fields(0)
                Case "130"
                    Return String.Join(";", New String() {"130"}.Concat(Selection))
                Case "108", "102", "103"
                    If Fields.Length < 2 OrElse Not Scene.ContainsKey(Fields(1)) Then
                        Return "ERR;" & If(Fields.Length < 2, "no object named", Fields(1) & " not found")
                    End If
                    Dim Values As Double() = Scene(Fields(1))
                    If Fields(0) = "108" Then Return "108;" & Numbers(Values.Skip(3))
                    If Fields(0) = "102" Then Return "102;" & Numbers(Values.Take(3))
                    Dim Position(2) As Double
                    If Fields.Length <> 5 OrElse Not Enumerable.Range(0, 3).All(Function(i) Double.TryParse(Fields(i + 2), NumberStyles.Float, CultureInfo.InvariantCulture, Position(i))) Then
                        Return "ERR;103 takes an object name and x;y;z"
                    End If
                    Array.Copy(Position, Values, 3)
                    Return "103"
                Case Else
                    Return "ERR;unknown command " & Fields(0)
            End Select
        End SyncLock
    End Function

    Private Function Numbers(ByVal values As IEnumerable(Of Double)) As String
        Return String.Join(";", values.Select(Function(v) v.ToString(CultureInfo.InvariantCulture)))
    End Function

    ' What a user would click in the 3D view is typed here.
    Private Sub ReadConsole()
        Dim Line As String = Console.ReadLine()
        While Line IsNot Nothing
            Line = Line.Trim()
            If Line = "select" OrElse Line.StartsWith("select ") Then
                Dim Names As String() = Line.Substring(6).Trim().Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
                SyncLock Scene
                    Dim Unknown As String() = Names.Where(Function(n) Not Scene.ContainsKey(n)).ToArray()
                    If Unknown.Length > 0 Then
                        Console.WriteLine("not in the scene: " & String.Join(";", Unknown))
                    Else
                        Selection = Names
                        Console.WriteLine("selected: " & String.Join(";", Names))
                    End If
                End SyncLock
            ElseIf Line <> "" Then
                Console.WriteLine("Type 'select NAME;NAME...' to select objects, 'select' to clear the selection.")
            End If
            Line = Console.ReadLine()
        End While
    End Sub
End Module
