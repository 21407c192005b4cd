Imports System.IO
Imports System.Text
Imports System.Threading
Imports Timer = System.Windows.Forms.Timer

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
    ' Closes any message box that Form1 opens, so that a test fails on it instead of waiting.
    Private ReadOnly BoxWatch As New Timer() With {.Interval = 100}
    Private ReadOnly Boxes As New List(Of String)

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
        WaitUntil(Function(l) l.Contains("listening"), 1, "listening")
    End Sub

    ' Waits until the stand-in has printed this line count times in all.
    Public Sub WaitFor(ByVal line As String, Optional ByVal count As Integer = 1)
        WaitUntil(Function(l) l = line, count, line)
    End Sub

    Private Sub WaitUntil(ByVal printed As Func(Of String, Boolean), ByVal count As Integer, ByVal what As String)
        Dim Deadline As Date = Date.Now.AddSeconds(20)
        Do
            SyncLock Output
                If Output.Where(printed).Count() >= count Then Exit Sub
            End SyncLock
            Thread.Sleep(20)
        Loop While Date.Now < Deadline
        Assert.True(False, "The stand-in did not print """ & what & """:" & vbLf & String.Join(vbLf, Output))
    End Sub

    ' Selects objects as a user does at the stand-in's console; no names clears the selection.
    Public Sub SelectObjects(ByVal names As String)
        Dim Answer As String = "selected: " & names
        Dim Before As Integer
        SyncLock Output
            Before = Output.Where(Function(l) l = Answer).Count()
        End SyncLock
        Host.StandardInput.WriteLine(("select " & names).Trim())
        Host.StandardInput.Flush()
        WaitFor(Answer, Before + 1)
    End Sub

    ' Opens Form1 and clicks its Connect button, as a user does.
    Public Function ConnectedForm() As Form1
        Dim F As New Form1()
        AddHandler BoxWatch.Tick, Sub()
                                      For Each Box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(o) o IsNot F).ToArray()
                                          Boxes.Add(Box.Text)
                                          Box.Close()
                                      Next
                                  End Sub
        BoxWatch.Start()
        F.Show()
        F.BConnect.PerformClick()
        WaitFor("< 43")
        Return F
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Host.HasExited Then Host.Kill()
        Host.WaitForExit()
        File.Delete(SceneFile)
        BoxWatch.Dispose()
        Assert.True(Boxes.Count = 0, "Form1 opened a message box: " & String.Join(", ", Boxes))
    End Sub
End Class
