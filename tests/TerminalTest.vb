' Mono's Windows Forms works from one thread, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The stand-in serial device: a socat pty pair in the working folder. The form opens COM1 and the
' tests read and write COM1.peer. The modem-lines library must be preloaded (see README.md).
Public Class StandInDevice
    Implements IDisposable

    Private ReadOnly Socat As Process
    Public ReadOnly Peer As New IO.Ports.SerialPort("COM1.peer") With {.ReadTimeout = 1000}

    Public Sub New()
        IO.File.Delete("COM1")
        IO.File.Delete("COM1.peer")
        Socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=COM1 pty,raw,echo=0,link=COM1.peer") With {.UseShellExecute = False})
        Dim deadline As Date = Now.AddSeconds(5)
        Do Until (IO.File.Exists("COM1") And IO.File.Exists("COM1.peer")) Or Now > deadline
            Threading.Thread.Sleep(50)
        Loop
        Peer.Open()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Peer.Close()
        Socat.Kill()
    End Sub
End Class

<CollectionDefinition("Terminal")>
Public Class TerminalCollection
    Implements ICollectionFixture(Of StandInDevice)
End Class

' Each test starts frmMain as the program does, with no config.stc unless the test writes one.
<Collection("Terminal")>
Public MustInherit Class TerminalTest
    Implements IDisposable

    Protected ReadOnly ConfigFile As String = Application.StartupPath & "\config.stc"
    Protected ReadOnly Device As StandInDevice
    Protected Form As frmMain

    Public Sub New(ByVal device As StandInDevice)
        Me.Device = device
        IO.File.Delete(ConfigFile)
        device.Peer.DiscardInBuffer()
    End Sub

    Protected Sub StartForm()
        Form = New frmMain()
        Form.Show()
        Application.DoEvents()
    End Sub

    Protected Sub Connect()
        StartForm()
        Form.btnConnect.PerformClick()
    End Sub

    ' Runs the form's messages until the condition holds or three seconds pass.
    Protected Sub Pump(ByVal condition As Func(Of Boolean))
        Dim deadline As Date = Now.AddSeconds(3)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop Until condition() Or Now > deadline
    End Sub

    ' The bytes that arrive at the peer, as text with each byte one character.
    Protected Function Arrived(ByVal count As Integer) As String
        Dim data(count - 1) As Byte, got As Integer
        Try
            Do While got < count
                got += Device.Peer.Read(data, got, count - got)
            Loop
        Catch ex As TimeoutException
        End Try
        Return New String(Array.ConvertAll(data, Function(b) ChrW(b)), 0, got)
    End Function

    Protected Sub PeerSends(ByVal ParamArray bytes() As Byte)
        Device.Peer.Write(bytes, 0, bytes.Length)
    End Sub

    ' Each key goes through the box's own message handling: key down, character, key up. There is
    ' no window manager to activate the form for SendKeys.
    Protected Sub Type(ByVal box As Control, ByVal keys As String)
        Dim handle As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each key As Char In keys
            Dim virtualKey As New IntPtr(AscW(Char.ToUpper(key)))
            For Each keyMessage As Message In {Message.Create(box.Handle, &H100, virtualKey, IntPtr.Zero), Message.Create(box.Handle, &H102, New IntPtr(AscW(key)), IntPtr.Zero), Message.Create(box.Handle, &H101, virtualKey, IntPtr.Zero)}
                handle.Invoke(box, {keyMessage})
            Next
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form?.Dispose()
        IO.File.Delete(ConfigFile)
    End Sub
End Class
