Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

' The program's link to the MBS host, as shared/host-protocol.md designs it: a command
' connection that answers each command line with one line, and an event connection whose
' lines are handed to EventDelegat.
Namespace Global.Clients

    ''' <summary>
    ''' Receives one event line from the host, without its line ending.
    ''' </summary>
    Public Delegate Sub MBSEDelegate(ByVal EText As String)

    Public Module Clients
        ''' <summary>
        ''' Invoked on the background thread that Connect starts, not on the caller's thread, so a
        ''' handler that touches controls must marshal to their thread; while it is Nothing, event
        ''' lines are read and dropped.
        ''' </summary>
        Public EventDelegat As MBSEDelegate
        ''' <summary>
        ''' Set only by a failed Connect and never cleared, so after a later success it still holds
        ''' the old exception.
        ''' </summary>
        Public CE_Error As Exception
        ''' <summary>
        ''' Counts every field of the last accepted answer, the echoed code included:
        ''' "108;120;80;100" gives 4 here and {"120","80","100"} in C_Parameter. A failed
        ''' Send_Command leaves both at the previous answer's values.
        ''' </summary>
        Public ResultLength As Integer
        Public C_Parameter As String() = New String() {}

        Private CommandClient As TcpClient
        Private CommandReader As StreamReader
        Private CommandWriter As StreamWriter
        Private EventClient As TcpClient

        Public Function Connect(ByVal host As String, ByVal commandPort As Integer, ByVal eventPort As Integer) As Boolean
            Try
                ' If the event port fails after the command port connected, the Catch's Disconnect
                ' closes the command client again.
                CommandClient = New TcpClient(host, commandPort)
                EventClient = New TcpClient(host, eventPort)
            Catch ex As Exception
                CE_Error = ex
                Disconnect()
                Return False
            End Try
            ' No byte order mark, so the first line the host reads does not start with one.
            Dim Utf8 As New UTF8Encoding(False)
            CommandReader = New StreamReader(CommandClient.GetStream(), Utf8)
            CommandWriter = New StreamWriter(CommandClient.GetStream(), Utf8)
            Dim EventReader As New StreamReader(EventClient.GetStream(), Utf8)
            ' Each Connect starts a new reader; as a background thread it does not keep the
            ' process alive.
            Dim Reader As New Thread(Sub() ReadEvents(EventReader))
            Reader.IsBackground = True
            Reader.Start()
            Return True
        End Function

        Public Sub Disconnect()
            If CommandClient IsNot Nothing Then CommandClient.Close()
            If EventClient IsNot Nothing Then EventClient.Close()
            CommandClient = Nothing
            EventClient = Nothing
        End Sub

        ''' <summary>
        ''' Sends one LF-ended line and blocks until the host answers one line. Returns True only
        ''' when the answer's first field equals the command's: "108;Haus" answered by "ERR;Haus not
        ''' found" returns False and keeps the link, while a connection that yields no line is
        ''' disconnected.
        ''' </summary>
        Public Function Send_Command(ByVal command As String) As Boolean
            If CommandClient Is Nothing Then Return False
            Dim Answer As String
            Try
                CommandWriter.Write(command & vbLf)
                CommandWriter.Flush()
                Answer = CommandReader.ReadLine()
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is ObjectDisposedException
                Answer = Nothing
            End Try
            If Answer Is Nothing Then
                Disconnect()
                Return False
            End If

            Dim Fields As String() = Answer.Split(";"c)
            If Fields(0) <> command.Split(";"c)(0) Then Return False
            ResultLength = Fields.Length
            C_Parameter = Fields.Skip(1).ToArray()
            Return True
        End Function

        ''' <summary>
        ''' Reads until the host closes the link or Disconnect closes the socket; both end the loop
        ''' and with it the thread.
        ''' </summary>
        Private Sub ReadEvents(ByVal reader As StreamReader)
            Try
                Dim Line As String = reader.ReadLine()
                While Line IsNot Nothing
                    If EventDelegat IsNot Nothing Then EventDelegat(Line)
                    Line = reader.ReadLine()
                End While
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is ObjectDisposedException
                ' The connection was closed by Disconnect or by the host.
            End Try
        End Sub
    End Module

End Namespace
