' One test for each job in jobs.md, through frmMain as the program builds it.
Public Class JobTests
    Inherits TerminalTest

    ''' <summary>
    ''' The base constructor deletes any config file and discards bytes still waiting at the peer,
    ''' so no test sees what an earlier one left behind.
    ''' </summary>
    Public Sub New(ByVal device As StandInDevice)
        MyBase.New(device)
    End Sub

    <Fact>
    Public Sub StartFillsTheListsAndSelectsTheDefaults()
        StartForm()
        ' Index 255 is the 256th entry, so the port list ends at COM256; the decimal list holds
        ' integers, so it is compared with 255 and not "255", while the hex list holds strings.
        Assert.Equal(256, Form.cmbCOM.Items.Count)
        Assert.Equal("COM256", Form.cmbCOM.Items(255))
        Assert.Equal(255, Form.cmbDec.Items(255))
        Assert.Equal("FF", Form.cmbHex.Items(255))
        Assert.Equal("COM1", Form.cmbCOM.SelectedItem)
        Assert.Equal(0, Form.cmbDec.SelectedIndex)
        Assert.Equal(0, Form.cmbHex.SelectedIndex)
        Assert.Equal("9600", Form.cmbBaud.SelectedItem)
        Assert.Equal("Ready", Form.lblStatusMsg.Text)
    End Sub

    <Fact>
    Public Sub SettingsAreKeptBetweenRuns()
        StartForm()
        Form.cmbCOM.SelectedItem = "COM3"
        Form.cmbBaud.SelectedItem = "115200"
        Form.chkEnableHex.Checked = True
        Form.chkSendCRLF.Checked = False
        ' The file is read while the form is still open, so each change is saved as it is made.
        ' Compared with the defaults string in LoadDefaultsRestoresAndSavesThem, field 2 follows
        ' chkSendCRLF, field 4 the port name, field 5 the baud index (5 for 9600, 9 for 115200)
        ' and field 8 chkEnableHex.
        Assert.Equal("True|False|False|COM3|9|True|False|True|False", IO.File.ReadAllText(ConfigFile).Replace(vbCr, "|"))
        Form.Dispose()

        ' A new form instance has only the saved file to go by, so these checks show the values
        ' were loaded from it.
        StartForm()
        Assert.True(Form.chkEnableHex.Checked)
        Assert.False(Form.chkSendCRLF.Checked)
        Assert.Equal("COM3", Form.cmbCOM.SelectedItem)
        Assert.Equal("115200", Form.cmbBaud.SelectedItem)
    End Sub

    <Fact>
    Public Sub LoadDefaultsRestoresAndSavesThem()
        StartForm()
        Form.chkSendType.Checked = False
        Form.chkEnableDEC.Checked = True
        ' Emptying the port list shows that Load Defaults refills it to 256 entries instead of
        ' only reselecting.
        Form.cmbCOM.Items.Clear()
        Form.cmbBaud.SelectedIndex = 0
        Form.btnLoadDefaults.PerformClick()
        Assert.True(Form.chkSendType.Checked)
        Assert.False(Form.chkEnableDEC.Checked)
        Assert.Equal(256, Form.cmbCOM.Items.Count)
        Assert.Equal("9600", Form.cmbBaud.SelectedItem)
        Assert.Equal("Defaults Loaded", Form.lblStatusMsg.Text)
        Assert.Equal("True|True|False|COM1|5|True|False|False|False", IO.File.ReadAllText(ConfigFile).Replace(vbCr, "|"))
    End Sub

    <Fact>
    Public Sub ScanListsThePortsPresent()
        StartForm()
        Form.btnScanPorts.PerformClick()
        ' The list must equal the system's port names in the same order, with nothing else left in
        ' it.
        Assert.Equal(IO.Ports.SerialPort.GetPortNames(), Form.cmbCOM.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub ConnectAndDisconnect()
        ' Connect opens COM1, the pty link made by the device fixture, with the default settings
        ' "9600,n,8,1".
        Connect()
        Assert.Equal("Connected to COM1 @ 9600,n,8,1", Form.lblStatusMsg.Text)
        Assert.False(Form.cmbCOM.Enabled Or Form.cmbBaud.Enabled)
        Assert.True(Form.btnDTRon.Enabled And Form.btnRTSon.Enabled)
        ' A second click on the same button disconnects.
        Form.btnConnect.PerformClick()
        Assert.Equal("Disconnected", Form.lblStatusMsg.Text)
        Assert.True(Form.cmbCOM.Enabled And Form.cmbBaud.Enabled)
        Assert.False(Form.CM1.PortOpen)
    End Sub

    <Fact>
    Public Sub WhatArrivesIsShown()
        Connect()
        Form.chkEnableHex.Checked = True
        Form.chkEnableDEC.Checked = True
        ' "H" is 0x48 = 72 and "i" is 0x69 = 105. Each number is followed by one space.
        PeerSends(AscW("H"c), AscW("i"c))
        ' Input reaches the form only through the control's 20 ms poll timer, so messages are
        ' pumped until the hex view holds both bytes.
        Pump(Function() Form.txtHEX.Text = "48 69 ")
        Assert.Equal("Hi", Form.txtASC.Text)
        Assert.Equal("48 69 ", Form.txtHEX.Text)
        Assert.Equal("72 105 ", Form.txtDEC.Text)
    End Sub

    <Fact>
    Public Sub KeysTypedInTheSendBoxAreSent()
        Connect()
        Type(Form.txtSend, "a" & vbCr)
        ' Enter adds a line feed while chkSendCRLF is ticked by default, so three bytes arrive.
        ' Arrived waits up to the peer's one-second read timeout and returns fewer characters if
        ' fewer come.
        Assert.Equal("a" & vbCrLf, Arrived(3))
    End Sub

    <Fact>
    Public Sub KeysTypedInTheReceiveBoxAreSent()
        Connect()
        Type(Form.txtASC, "k")
        Assert.Equal("k", Arrived(1))
        ' The key is sent but not shown, because echo is off by default.
        Assert.Equal("", Form.txtASC.Text)
    End Sub

    <Fact>
    Public Sub SendTextSendsTheWholeBox()
        Connect()
        Form.txtSend.Text = "AT+GMR"
        Form.btnSendTxt.PerformClick()
        Assert.Equal("AT+GMR", Arrived(6))
    End Sub

    <Fact>
    Public Sub SendNewlineSendsCrLf()
        Connect()
        Form.btnSendNewline.PerformClick()
        Assert.Equal(vbCrLf, Arrived(2))
    End Sub

    <Fact>
    Public Sub SendHexAndDecimalSendTheChosenByte()
        Connect()
        Form.cmbHex.SelectedItem = "FF"
        Form.btnSendHex.PerformClick()
        Form.cmbDec.SelectedItem = 128
        Form.btnSendDec.PerformClick()
        ' 0xFF and 0x80 each arrive as a single byte because the port encodes through the ANSI
        ' code page. Arrived turns each byte into the character with the same code.
        Assert.Equal(ChrW(&HFF) & ChrW(&H80), Arrived(2))
        ' A value typed in the box sends the byte that the box shows.
        Type(Form.cmbHex, "41")
        Form.btnSendHex.PerformClick()
        ' The expected byte is taken from the box's own text, so whatever the box holds after
        ' typing, for example "41" giving 0x41, is what must arrive.
        Assert.Equal(ChrW(Convert.ToInt32(Form.cmbHex.Text, 16)), Arrived(1))
    End Sub

    <Fact>
    Public Sub SendClipboardSendsItsText()
        Connect()
        Clipboard.SetText("from the clipboard")
        Form.btnSendClipboard.PerformClick()
        ' 18 is the length of the clipboard text.
        Assert.Equal("from the clipboard", Arrived(18))
    End Sub

    <Fact>
    Public Sub DtrAndRtsSwitch()
        Connect()
        Form.btnDTRon.PerformClick()
        Form.btnRTSon.PerformClick()
        Assert.True(Form.CM1.DTREnable And Form.CM1.RTSEnable)
        ' Each caption names the action that the next click will take.
        Assert.Equal("TURN DTR OFF", Form.btnDTRon.Text)
        Assert.Equal("TURN RTS OFF", Form.btnRTSon.Text)
        Form.btnDTRon.PerformClick()
        Form.btnRTSon.PerformClick()
        Assert.False(Form.CM1.DTREnable Or Form.CM1.RTSEnable)
        Assert.Equal("TURN DTR ON", Form.btnDTRon.Text)
        Assert.Equal("TURN RTS ON", Form.btnRTSon.Text)
    End Sub

    <Fact>
    Public Sub ClearButtonsEmptyTheirBoxes()
        StartForm()
        Dim boxes() As Control = {Form.txtASC, Form.txtHEX, Form.txtDEC, Form.txtSend}
        Dim buttons() As Button = {Form.btnClearASC, Form.btnClearHex, Form.btnClearDec, Form.btnClearSend, Form.btnCLearAll}
        ' Each button empties its own box; Clear All empties the three views.
        Dim expected() As String = {"|x|x|x", "x||x|x", "x|x||x", "x|x|x|", "|||x"}
        ' Each expected string is the four box texts joined in the order of boxes, so for i = 4,
        ' "|||x" means Clear All emptied the three views and left the send box.
        For i As Integer = 0 To 4
            For Each box In boxes
                box.Text = "x"
            Next
            buttons(i).PerformClick()
            Assert.Equal(expected(i), String.Join("|", boxes.Select(Function(box) box.Text)))
        Next
    End Sub
End Class
