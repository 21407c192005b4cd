Imports System.IO
Imports System.Text
Imports System.Threading

' The tests share the host's fixed ports, so they run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs the stand-in host from stubs/ on a scene of the test's, as a user starts it, and reads
' what it prints.
Public Class HostStandIn
    Implements IDisposable

    Public Const Scene As String =
        "Haus;300;200;0;120;80;100" & vbLf &
        "Baum;400;-150;0;20;20;150" & vbLf &
        "Messwürfel 1;10;20;30;10;10;10" & vbLf &
        "Messwürfel 2;110;-60;76;10;10;10" & vbLf

    Private ReadOnly Host As Process
    Private ReadOnly SceneFile As String = Path.GetTempFileName()
    Private ReadOnly Output As New List(Of String)

    Public Sub New(Optional ByVal sceneText As String = Scene)
        File.WriteAllText(SceneFile, sceneText, New UTF8Encoding(False))
        Dim Exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MbsStandIn.exe")
        Dim Info As New ProcessStartInfo("mono", """" & Exe & """ """ & SceneFile & """")
        Info.UseShellExecute = False
        Info.RedirectStandardInput = True
        Info.RedirectStandardOutput = True
        Info.StandardOutputEncoding = New UTF8Encoding(False)
        Host = Process.Start(Info)
        AddHandler Host.OutputDataReceived, Sub(s, e)
                                                SyncLock Output
                                                    If e.Data IsNot Nothing Then Output.Add(e.Data)
                                                End SyncLock
                                            End Sub
        Host.BeginOutputReadLine()
        WaitFor("listening")
    End Sub

    ' Waits until the stand-in has printed a line that contains text, count times in all.
    Public Sub WaitFor(ByVal text As String, Optional ByVal count As Integer = 1)
        Dim Deadline As Date = Date.Now.AddSeconds(20)
        Do
            SyncLock Output
                If Output.Where(Function(l) l.Contains(text)).Count() >= count Then Exit Sub
            End SyncLock
            Thread.Sleep(20)
        Loop While Date.Now < Deadline
        Assert.True(False, "The stand-in did not print """ & text & """:" & vbLf & String.Join(vbLf, Output))
    End Sub

    ' Selects objects as a user does at the stand-in's console; no names clears the selection.
    Public Sub SelectObjects(ByVal names As String)
        Host.StandardInput.WriteLine(("select " & names).Trim())
        Host.StandardInput.Flush()
        WaitFor("selected: " & names)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Host.HasExited Then Host.Kill()
        Host.WaitForExit()
        File.Delete(SceneFile)
    End Sub
End Class
