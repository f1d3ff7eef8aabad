' The rules that the jobs rest on, related cases grouped.
Public Class RuleTests
    Inherits TerminalTest

    ''' <summary>
    ''' The fixture is shared by the whole "Terminal" collection, so the tests use one pty pair one
    ''' after another.
    ''' </summary>
    Public Sub New(ByVal device As StandInDevice)
        MyBase.New(device)
    End Sub

    <Fact>
    Public Sub ConfigFileThatFailsACheckIsIgnoredAndLeftAsItIs()
        ' "PORT" is not a COM name. None of the file's values is applied: the send-type box, the
        ' hex box and the baud all stay at their defaults.
        Dim text As String = Join({"False", "False", "False", "PORT", "9", "False", "True", "True", "True"}, vbCr)
        IO.File.WriteAllText(ConfigFile, text)
        StartForm()
        Assert.True(Form.chkSendType.Checked)
        Assert.False(Form.chkEnableHex.Checked)
        Assert.Equal("9600", Form.cmbBaud.SelectedItem)
        Assert.Equal(text, IO.File.ReadAllText(ConfigFile))
    End Sub

    <Fact>
    Public Sub ShortConfigFileIsRewrittenFromTheBoxes()
        ' A file of two fields is replaced by the full nine-field defaults, the same string that
        ' Load Defaults writes.
        IO.File.WriteAllText(ConfigFile, "False" & vbCr & "False")
        StartForm()
        Assert.True(Form.chkSendType.Checked)
        Assert.Equal("True|True|False|COM1|5|True|False|False|False", IO.File.ReadAllText(ConfigFile).Replace(vbCr, "|"))
    End Sub

    <Fact>
    Public Sub AutoScanRunsWhenTickedAndAtStart()
        StartForm()
        Form.chkAutoScanPorts.Checked = True
        ' Ticking the box scans at once, and after a restart the saved tick makes the scan run
        ' again at start.
        Assert.Equal(IO.Ports.SerialPort.GetPortNames(), Form.cmbCOM.Items.Cast(Of String)())
        Form.Dispose()
        StartForm()
        Assert.True(Form.chkAutoScanPorts.Checked)
        Assert.Equal(IO.Ports.SerialPort.GetPortNames(), Form.cmbCOM.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub PortThatCannotBeOpenedGivesAnError()
        StartForm()
        ' The fixture links only COM1, so opening COM2 fails. The status still names the settings
        ' that were tried.
        Form.cmbCOM.SelectedItem = "COM2"
        Form.btnConnect.PerformClick()
        Assert.Equal("Error Connecting COM2 @ 9600,n,8,1", Form.lblStatusMsg.Text)
        Assert.Equal("Connect", Form.btnConnect.Text)
        Assert.True(Form.btnConnect.Enabled And Form.cmbCOM.Enabled)
        Assert.False(Form.btnDTRon.Enabled)
    End Sub

    <Fact>
    Public Sub LineFeedAfterLineFeedIsLeftOutOfTheAsciiViewOnly()
        Connect()
        Form.chkEnableHex.Checked = True
        Form.chkEnableDEC.Checked = True
        PeerSends(10)
        Pump(Function() Form.txtHEX.Text = "A ")
        PeerSends(10)
        ' The second line feed follows the first, so only the hex and decimal views gain it. Hex
        ' shows 10 as "A" without a leading zero.
        Pump(Function() Form.txtHEX.Text = "A A ")
        Assert.Equal(vbLf, Form.txtASC.Text)
        Assert.Equal("A A ", Form.txtHEX.Text)
        Assert.Equal("10 10 ", Form.txtDEC.Text)
        ' In chunks of more than one byte, only a line feed that follows the last one is left out.
        PeerSends(10, AscW("a"c))
        ' The leading line feed follows the previous line feed, so the ASCII view gains only "a".
        Pump(Function() Form.txtHEX.Text = "A A A 61 ")
        PeerSends(10, AscW("b"c), 10)
        ' Here the leading line feed follows "a" and is kept, and so is the trailing one.
        Pump(Function() Form.txtHEX.Text = "A A A 61 A 62 A ")
        PeerSends(10, AscW("c"c))
        ' The leading line feed follows that trailing one and is dropped, which leaves the ASCII
        ' view as LF a LF b LF c.
        Pump(Function() Form.txtHEX.Text = "A A A 61 A 62 A A 63 ")
        Assert.Equal(vbLf & "a" & vbLf & "b" & vbLf & "c", Form.txtASC.Text)
    End Sub

    <Fact>
    Public Sub EachNumberViewShowsOnlyWhenEnabled()
        Connect()
        Form.chkEnableHex.Checked = True
        PeerSends(AscW("H"c))
        Pump(Function() Form.txtASC.Text = "H")
        Assert.Equal("48 ", Form.txtHEX.Text)
        Assert.Equal("", Form.txtDEC.Text)
        ' Clearing the tick stops later writes but leaves the view's text, so hex keeps "48 ".
        Form.chkEnableHex.Checked = False
        Form.chkEnableDEC.Checked = True
        PeerSends(AscW("i"c))
        Pump(Function() Form.txtASC.Text = "Hi")
        Assert.Equal("48 ", Form.txtHEX.Text)
        Assert.Equal("105 ", Form.txtDEC.Text)
    End Sub

    <Fact>
    Public Sub HighBytesArriveAsThemselves()
        Connect()
        Form.chkEnableHex.Checked = True
        Form.chkEnableDEC.Checked = True
        PeerSends(&H80)
        Pump(Function() Form.txtHEX.Text <> "")
        Assert.Equal("80 ", Form.txtHEX.Text)
        Assert.Equal("128 ", Form.txtDEC.Text)
        ' The ASCII view shows the character that the code page gives for byte 0x80, which this
        ' test expects to be "€".
        Assert.Equal("€", Form.txtASC.Text)
    End Sub

    <Fact>
    Public Sub SendBoxFollowsItsCheckBoxes()
        Connect()
        Form.chkSendCRLF.Checked = False
        Type(Form.txtSend, vbCr)
        ' Reading two bytes catches any line feed that follows. With CRLF off, only the CR comes,
        ' after the timeout.
        Assert.Equal(vbCr, Arrived(2))
        Form.chkSendType.Checked = False
        Type(Form.txtSend, "a")
        ' Nothing arrives, so Arrived returns "" after the peer's one-second timeout.
        Assert.Equal("", Arrived(1))
    End Sub

    <Fact>
    Public Sub ReceiveBoxSendsOnlyWithBothBoxesTicked()
        Connect()
        Form.chkEnableTYpe.Checked = False
        Type(Form.txtASC, "k")
        Form.chkEnableTYpe.Checked = True
        Form.chkSendType.Checked = False
        Type(Form.txtASC, "k")
        ' Two keys were typed, each with one box clear, and reading one byte would catch either of
        ' them, so the empty result shows that neither was sent.
        Assert.Equal("", Arrived(1))
    End Sub

    <Fact>
    Public Sub EchoTypedShowsTheKeyInTheReceiveBox()
        Connect()
        Form.chkEchoTyped.Checked = True
        Type(Form.txtASC, "k")
        ' With echo on, the key is shown in the receive box and also sent.
        Assert.Equal("k", Form.txtASC.Text)
        Assert.Equal("k", Arrived(1))
    End Sub
End Class
