' Replacement of the MSComm serial-port ActiveX control (AxMSCommLib.AxMSComm), which exists only on
' Windows. It has only the members that frmMain calls and does the work through
' System.IO.Ports.SerialPort: port n is the one named "COMn".
Namespace AxMSCommLib
    Public Class AxMSComm
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly Port As New System.IO.Ports.SerialPort()
        ' Mono never raises SerialPort.DataReceived, so the open port is polled on the form's thread.
        Private WithEvents PollTimer As New Timer With {.Interval = 20}

        Public Event OnComm As EventHandler

        ' The ActiveX control's saved state, which this replacement has no use for.
        Public Property OcxState As AxHost.State

        ' Baud, parity, data bits, stop bits, for example "9600,n,8,1".
        Public Property Settings As String

        Public Property CommPort As Short

        Public Property PortOpen As Boolean
            Get
                Return Port.IsOpen
            End Get
            Set(ByVal value As Boolean)
                If value = Port.IsOpen Then Return
                If value Then
                    Dim Parts() As String = Settings.Split(","c)
                    Port.PortName = "COM" & CommPort
                    Port.BaudRate = CInt(Parts(0))
                    ' Parity letters n, o, e, m, s in the order of the Parity values.
                    Port.Parity = CType("noems".IndexOf(Char.ToLower(Parts(1)(0))), System.IO.Ports.Parity)
                    Port.DataBits = CInt(Parts(2))
                    Port.StopBits = If(Parts(3) = "2", System.IO.Ports.StopBits.Two, System.IO.Ports.StopBits.One)
                    ' Text passes through the ANSI code page, as VB's Chr and Asc do, so that each
                    ' character from 0 to 255 is one byte of the same value.
                    Port.Encoding = System.Text.Encoding.GetEncoding(System.Globalization.CultureInfo.CurrentCulture.TextInfo.ANSICodePage)
                    Port.Open()
                    PollTimer.Start()
                Else
                    PollTimer.Stop()
                    Port.Close()
                End If
            End Set
        End Property

        Public WriteOnly Property Output As String
            Set(ByVal value As String)
                Port.Write(value)
            End Set
        End Property

        ' The text that has arrived since the last read.
        Public ReadOnly Property Input As String
            Get
                Return Port.ReadExisting()
            End Get
        End Property

        Public Property DTREnable As Boolean
            Get
                Return Port.DtrEnable
            End Get
            Set(ByVal value As Boolean)
                Port.DtrEnable = value
            End Set
        End Property

        Public Property RTSEnable As Boolean
            Get
                Return Port.RtsEnable
            End Get
            Set(ByVal value As Boolean)
                Port.RtsEnable = value
            End Set
        End Property

        Private Sub PollTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles PollTimer.Tick
            If Port.IsOpen AndAlso Port.BytesToRead > 0 Then RaiseEvent OnComm(Me, EventArgs.Empty)
        End Sub

        ' The form disposes its controls when it closes, which releases the port.
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then PortOpen = False
            MyBase.Dispose(disposing)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
