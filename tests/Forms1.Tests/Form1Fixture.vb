' Test fixture: puts the serial line (socat, COM1) and the camera stand-in (stubs/Camera) in the test's
' working directory, starts the DataReceived poller (stubs/Launcher), then shows the program's Form1.
Imports System.Diagnostics
Imports System.IO
Imports System.Threading

Public Module Form1Fixture
    Private ReadOnly Gate As New Object
    Private ReadOnly Received As New List(Of String)
    Private ReadOnly Started As New List(Of Process)
    Private _form As Global.Forms1.Form1

    ''' <summary>The program's default Form1, shown once per test run so Form1_Load has run.</summary>
    Public ReadOnly Property Form As Global.Forms1.Form1
        Get
            SyncLock Gate
                If _form Is Nothing Then
                    If Not File.Exists("COM1") Then StartLine()
                    Launcher.DataReceivedPoller.Start()
                    _form = Global.Forms1.My.MyProject.Forms.Form1
                    _form.Show()
                End If
                Return _form
            End SyncLock
        End Get
    End Property

    ''' <summary>Runs the action, answering OK to each message box it shows; returns the last box's title.</summary>
    Public Function AnsweringBoxes(action As Action) As String
        Dim shown = ""
        Using answer As New Windows.Forms.Timer With {.Interval = 100}
            AddHandler answer.Tick, Sub()
                                        Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(o) o.Modal)
                                        If box IsNot Nothing Then shown = box.Text : box.DialogResult = DialogResult.OK
                                    End Sub
            answer.Start()
            action()
        End Using
        Return shown
    End Function

    ''' <summary>What the camera stand-in printed so far: one line per frame, hex and "CRC ok"/"CRC bad".</summary>
    Public Function CameraLines() As String()
        SyncLock Received
            Return Received.ToArray()
        End SyncLock
    End Function

    Private Sub StartLine()
        File.Delete("COM1")
        File.Delete("CAM1")
        Run("socat", "pty,raw,echo=0,link=COM1 pty,raw,echo=0,link=CAM1")
        For i = 1 To 100
            If File.Exists("COM1") AndAlso File.Exists("CAM1") Then Exit For
            Thread.Sleep(50)
        Next
        Dim camera = Run("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Camera.exe") & """ CAM1")
        AddHandler camera.OutputDataReceived, Sub(s, e)
                                                  If e.Data Is Nothing Then Return
                                                  SyncLock Received
                                                      Received.Add(e.Data)
                                                  End SyncLock
                                              End Sub
        camera.BeginOutputReadLine()
        AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf StopLine
        AddHandler AppDomain.CurrentDomain.DomainUnload, AddressOf StopLine
    End Sub

    Private Function Run(file As String, args As String) As Process
        Dim p = Process.Start(New ProcessStartInfo(file, args) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Started.Add(p)
        Return p
    End Function

    ' SIGTERM, so socat removes its links.
    Private Sub StopLine(sender As Object, e As EventArgs)
        For Each p In Started
            If Not p.HasExited Then Process.Start("kill", p.Id.ToString()).WaitForExit()
        Next
        Started.Clear()
    End Sub
End Module
