''' <summary>
''' Drives a serial terminal window. It opens and closes a port through CM1, shows each received
''' chunk as text, decimal codes and hex codes, and sends typed keys, text, clipboard contents or
''' single byte values. Options are written to a nine-line config file beside the program on each
''' change and read back at load. StartupDone stays False while load fills the controls, so the
''' CheckedChanged handlers do not save half-restored settings. The Connect button's caption doubles
''' as the connection state that btnConnect_Click branches on.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Got holds the latest received chunk and OutTemp the latest typed key. SavedPort keeps the
    ''' port name read from the config until the port list is final; "PORT" never matches a list
    ''' entry, so without a loaded name the selection is left alone.
    ''' </summary>
    Dim Got As String, OutTemp As String, ConfigText As String, SavedPort As String = "PORT", StartupDone As Boolean = False
    ''' <summary>
    ''' The config file sits in the program's start folder and is overwritten whole on every save.
    ''' </summary>
    Dim FileName As String = Application.StartupPath & "\config.stc"
    ''' <summary>
    ''' Counts received chunks, not characters. It triggers the trimming of the display boxes once
    ''' it passes 870.
    ''' </summary>
    Dim CharCount As Integer
    ''' <summary>
    ''' The last character of the previous chunk, used to drop a line feed repeated across two
    ''' chunks.
    ''' </summary>
    Dim PrevChar As Char

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        StartupDone = False
        Dim b As Integer = 0
        ' Fills 256 entries in each list, so list index equals byte value: for example, index 31
        ' is "COM32", 31 and "1F".
        For b = 0 To 255
            cmbCOM.Items.Add("COM" & CStr(b + 1))
            cmbDec.Items.Add(b)
            cmbHex.Items.Add(Hex(b))
        Next
        cmbCOM.SelectedIndex = 0
        cmbDec.SelectedIndex = 0
        cmbHex.SelectedIndex = 0
        ' Fixed default baud entry, later replaced by the saved index if the config loads.
        cmbBaud.SelectedIndex = 5

        If IO.File.Exists(FileName) Then
            LoadValues()
        Else
            ' Once reached, this stays in force for the rest of the procedure, so a failing save
            ' or scan does not stop the load.
            On Error Resume Next
            SaveConfig()
        End If

        ' A scan replaces the COM list with the system's port names, so it must run before the
        ' saved port is looked up below.
        If chkAutoScanPorts.Checked = True Then btnScanPorts_Click(Nothing, Nothing)

        ' The saved port is only selected if it is still in the list, for example after a scan no
        ' longer reports it.
        If cmbCOM.Items.Contains(SavedPort) Then
            cmbCOM.SelectedItem = SavedPort
        End If

        StartupDone = True
    End Sub

    ''' <summary>
    ''' Field order is fixed: send-typed, send-LF, auto-scan, port name, baud index, enable-type,
    ''' echo, hex, decimal. LoadValues reads them by these positions, separated by CR; Booleans
    ''' concatenate as "True" or "False".
    ''' </summary>
    Sub SaveConfig()
        ConfigText = chkSendType.Checked & vbCr & chkSendCRLF.Checked & vbCr & chkAutoScanPorts.Checked & vbCr & cmbCOM.SelectedItem & vbCr & cmbBaud.SelectedIndex & vbCr & chkEnableTYpe.Checked & vbCr & chkEchoTyped.Checked & vbCr & chkEnableHex.Checked & vbCr & chkEnableDEC.Checked
        Dim ErrInfo As String = ""
        If Not SaveTextToFile(ConfigText, FileName, ErrInfo) Then lblStatusMsg.Text = ErrInfo
    End Sub

    Sub LoadValues()
        Dim ConfRead As String = ""
        Dim ConfParam() As String
        Dim sr As New System.IO.StreamReader(FileName)
        Dim AllValid As Boolean = True
        ConfRead = sr.ReadToEnd
        sr.Close()
        ' A file with fewer than nine fields makes a later index fail. That jumps to ErrorHandler,
        ' which rewrites the file from the current controls.
        ConfParam = ConfRead.Split(vbCr)

        On Error GoTo ErrorHandler
        ' Each check only looks for the word inside the field, while the assignments below need an
        ' exact match. A field that passes the check but is not exactly "True" or "False" leaves
        ' its checkbox unchanged.
        If (ConfParam(0).Contains("True") Or ConfParam(0).Contains("False")) = False Then
            AllValid = False
        End If
        If (ConfParam(1).Contains("True") Or ConfParam(1).Contains("False")) = False Then
            AllValid = False
        End If
        If (ConfParam(2).Contains("True") Or ConfParam(2).Contains("False")) = False Then
            AllValid = False
        End If
        If Not ConfParam(3).Contains("COM") Then
            AllValid = False
        End If
        ' The baud index must lie in 0 to 10; the check does not look at how many entries cmbBaud
        ' holds.
        If Not (Val(ConfParam(4)) >= 0 And Val(ConfParam(4)) <= 10) Then
            AllValid = False
        End If
        If (ConfParam(5).Contains("True") Or ConfParam(5).Contains("False")) = False Then
            AllValid = False
        End If
        If (ConfParam(6).Contains("True") Or ConfParam(6).Contains("False")) = False Then
            AllValid = False
        End If
        If (ConfParam(7).Contains("True") Or ConfParam(7).Contains("False")) = False Then
            AllValid = False
        End If
        If (ConfParam(8).Contains("True") Or ConfParam(8).Contains("False")) = False Then
            AllValid = False
        End If

        ' A single bad field discards the whole file's values, but the file itself is kept.
        If AllValid Then
            If ConfParam(0) = "True" Then
                chkSendType.Checked = True
            ElseIf ConfParam(0) = "False" Then
                chkSendType.Checked = False
            End If
            If ConfParam(1) = "True" Then
                chkSendCRLF.Checked = True
            ElseIf ConfParam(1) = "False" Then
                chkSendCRLF.Checked = False
            End If

            If ConfParam(2) = "True" Then
                chkAutoScanPorts.Checked = True
            ElseIf ConfParam(2) = "False" Then
                chkAutoScanPorts.Checked = False
            End If

            ' Only stored here; the selection happens in frmMain_Load after any port scan.
            SavedPort = ConfParam(3)
            cmbBaud.SelectedIndex = Val(ConfParam(4))
            If ConfParam(5) = "True" Then
                chkEnableTYpe.Checked = True
            ElseIf ConfParam(5) = "False" Then
                chkEnableTYpe.Checked = False
            End If
            If ConfParam(6) = "True" Then
                chkEchoTyped.Checked = True
            ElseIf ConfParam(6) = "False" Then
                chkEchoTyped.Checked = False
            End If
            If ConfParam(7) = "True" Then
                chkEnableHex.Checked = True
            ElseIf ConfParam(7) = "False" Then
                chkEnableHex.Checked = False
            End If
            If ConfParam(8) = "True" Then
                chkEnableDEC.Checked = True
            ElseIf ConfParam(8) = "False" Then
                chkEnableDEC.Checked = False
            End If
        End If
        Exit Sub
ErrorHandler:
        AllValid = False
        SaveConfig()
    End Sub
    ''' <summary>
    ''' Overwrites the file at FullPath with strData. On any exception it returns False and puts the
    ''' exception message in ErrInfo, which the caller shows in the status bar.
    ''' </summary>
    Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As Boolean
        Dim bAns As Boolean = False
        Dim objWriter As System.IO.StreamWriter
        Try
            objWriter = New System.IO.StreamWriter(FullPath)
            objWriter.Write(strData)
            objWriter.Close()
            bAns = True
        Catch Ex As Exception
            bAns = False
            ErrInfo = Ex.Message
        End Try

        Return bAns
    End Function

    Private Sub CM1_OnComm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CM1.OnComm
        ' Reads whatever CM1 has buffered; an empty read skips all display work.
        Got = CM1.Input

        On Error Resume Next

        If Not Got = Nothing Then
            CharCount = CharCount + 1
            ' Every 871st chunk trims the boxes. The first character plus the last 499 stay in the
            ' text box, and the first character plus the last 199 in the hex and decimal boxes;
            ' for example, 1200 characters become 500. A box shorter than its kept size raises in
            ' Remove, and Resume Next carries on with that box unchanged.
            If CharCount > 870 Then
                txtASC.Text = txtASC.Text.Remove(1, txtASC.TextLength - 500)
                txtHEX.Text = txtHEX.Text.Remove(1, txtHEX.TextLength - 200)
                txtDEC.Text = txtDEC.Text.Remove(1, txtDEC.TextLength - 200)
                txtASC.ScrollToCaret()
                txtHEX.ScrollToCaret()
                txtDEC.ScrollToCaret()
                CharCount = 1
            End If
            ' If the previous chunk ended in a line feed and this one starts with one, the leading
            ' line feed is dropped. For example, PrevChar = Chr(10) and Got = Chr(10) & "OK"
            ' appends just "OK".
            If Not (Asc(PrevChar) = 10 And Asc(Got) = 10) Then
                txtASC.AppendText(Got)
            Else
                txtASC.AppendText(Mid(Got, 2))
            End If

            txtASC.ScrollToCaret()
            Dim DecText As String = "", HexText As String = ""
            For Each Ch As Char In Got
                DecText &= Asc(Ch) & " "
                HexText &= Hex(Asc(Ch)) & " "
            Next
            If chkEnableDEC.Checked Then
                ' Each character of the received chunk is shown here, in one append. A line feed
                ' appears as "10 " in DEC and "A " in HEX.
                txtDEC.AppendText(DecText)
            End If
            If chkEnableHex.Checked Then
                txtHEX.AppendText(HexText)
            End If
            ' The last character received, which the next chunk's first character is compared with.
            PrevChar = Got.Chars(Got.Length - 1)
        End If
    End Sub
    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        On Error Resume Next
        If btnConnect.Text = "Connect" Then
            ' Builds a settings string such as "9600,n,8,1" from the chosen baud text: no parity,
            ' 8 data bits, 1 stop bit.
            CM1.Settings = cmbBaud.SelectedItem.ToString & ",n,8,1"
            ' Takes the digits after "COM": "COM12" gives Mid from position 4 for 2 characters,
            ' "12", so port 12.
            CM1.CommPort = Val(Mid(cmbCOM.SelectedItem.ToString, 4, cmbCOM.SelectedItem.ToString.Length - 3))
            lblStatusMsg.Text = "Trying to connect to COM" & CM1.CommPort & " @ " & CM1.Settings
            lblStatusMsg.Refresh()
            btnConnect.Enabled = False
            ' Under Resume Next a failed open does not raise here, so the PortOpen check below
            ' decides success or failure.
            CM1.PortOpen = True
            If CM1.PortOpen = True Then
                lblStatusMsg.Text = "Connected to COM" & CM1.CommPort & " @ " & CM1.Settings
                btnConnect.Text = "Disconnect"
                btnConnect.Enabled = True
                Beep()
                cmbCOM.Enabled = False
                cmbBaud.Enabled = False
                btnDTRon.Enabled = True
                btnRTSon.Enabled = True
                ' The chosen port and baud are saved only after a successful connection.
                SaveConfig()
            Else
                lblStatusMsg.Text = "Error Connecting COM" & CM1.CommPort & " @ " & CM1.Settings
                btnConnect.Text = "Connect"
                btnConnect.Enabled = True
                Beep()
            End If
        Else
            If CM1.PortOpen = True Then
                CM1.PortOpen = False
            End If
            btnConnect.Enabled = False
            If CM1.PortOpen = False Then
                lblStatusMsg.Text = "Disconnected"
                btnConnect.Text = "Connect"
                cmbCOM.Enabled = True
                cmbBaud.Enabled = True
                btnDTRon.Enabled = False
                btnRTSon.Enabled = False
                Beep()
                btnConnect.Enabled = True
            Else
                lblStatusMsg.Text = "Error disconnecting COM" & CM1.CommPort
                btnConnect.Text = "Disconnect"
                btnConnect.Enabled = True
                Beep()
            End If
        End If
    End Sub
    Private Sub btnSendHex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendHex.Click
        If CM1.PortOpen Then
            ' The index is the byte value because the hex list was filled in order: choosing "41"
            ' sends Chr(65).
            CM1.Output = Chr(cmbHex.SelectedIndex)
        End If
    End Sub

    Private Sub btnSendDec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendDec.Click
        If CM1.PortOpen Then
            CM1.Output = Chr(cmbDec.SelectedIndex)
        End If
    End Sub
    Private Sub btnDTRon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDTRon.Click
        If CM1.DTREnable = True Then
            CM1.DTREnable = False
            ' The caption shows the action the next click performs, not the current line state.
            btnDTRon.Text = "TURN DTR ON"
        Else
            CM1.DTREnable = True
            btnDTRon.Text = "TURN DTR OFF"
        End If
    End Sub

    Private Sub btnRTSon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRTSon.Click
        If CM1.RTSEnable = True Then
            CM1.RTSEnable = False
            btnRTSon.Text = "TURN RTS ON"
        Else
            CM1.RTSEnable = True
            btnRTSon.Text = "TURN RTS OFF"
        End If
    End Sub

    Private Sub txtSend_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSend.KeyPress
        On Error Resume Next
        OutTemp = e.KeyChar
        ' Sends each key as it is typed when per-key sending is on. Enter also arrives here as a
        ' carriage return, so with send-LF on, Enter goes out as CR followed by the LF from KeyUp.
        If OutTemp.Length = 1 And CM1.PortOpen And chkSendType.Checked Then
            CM1.Output = OutTemp
            OutTemp = ""
        End If
    End Sub

    Private Sub txtSend_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSend.KeyUp
        On Error Resume Next
        If e.KeyValue = Keys.Return And CM1.PortOpen And chkSendCRLF.Checked Then
            ' Only a line feed is sent here; the carriage return comes from the KeyPress handler.
            CM1.Output = vbLf
        End If
    End Sub

    Private Sub txtASC_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtASC.KeyPress
        On Error Resume Next
        OutTemp = e.KeyChar
        ' Typing into the receive box sends only when both per-key sending and
        ' typing-in-receive-box are on.
        If OutTemp.Length = 1 And CM1.PortOpen And chkSendType.Checked And chkEnableTYpe.Checked Then
            CM1.Output = OutTemp
            OutTemp = ""
        End If
        If chkEchoTyped.Checked Then
            e.Handled = False
        Else
            ' Marking the key handled keeps it out of the receive box, so without echo the box
            ' shows only received data.
            e.Handled = True
        End If

    End Sub

    Private Sub txtASC_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtASC.KeyUp
        On Error Resume Next
        If e.KeyValue = Keys.Return And CM1.PortOpen And chkSendCRLF.Checked Then
            CM1.Output = vbLf
        End If
        If chkEchoTyped.Checked Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    Private Sub btnSendNewline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendNewline.Click
        If CM1.PortOpen Then
            CM1.Output = vbCrLf
        End If
    End Sub

    Private Sub btnSendTxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendTxt.Click
        If CM1.PortOpen Then
            CM1.Output = txtSend.Text
        End If
    End Sub

    Private Sub btnClearASC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearASC.Click
        txtASC.Clear()
    End Sub

    Private Sub btnClearHex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearHex.Click
        txtHEX.Clear()
    End Sub

    Private Sub btnClearDec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearDec.Click
        txtDEC.Clear()
    End Sub

    Private Sub btnCLearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLearAll.Click
        txtASC.Clear()
        txtHEX.Clear()
        txtDEC.Clear()
    End Sub

    Private Sub btnClearSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSend.Click
        txtSend.Clear()
    End Sub

    Private Sub btnSendClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendClipboard.Click
        If Clipboard.ContainsText Then
            If CM1.PortOpen Then
                CM1.Output = Clipboard.GetText
            End If
        End If
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        System.Diagnostics.Process.Start("http://www.shop-one.example/shop")
    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click
        System.Diagnostics.Process.Start("http://www.shop-two.example")
    End Sub

    Private Sub btnLoadDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadDefaults.Click

        chkSendType.Checked = True
        chkSendCRLF.Checked = True
        chkAutoScanPorts.Checked = False
        chkEnableTYpe.Checked = True
        chkEchoTyped.Checked = False
        chkEnableDEC.Checked = False
        chkEnableHex.Checked = False
        cmbCOM.Items.Clear()
        cmbDec.Items.Clear()
        cmbHex.Items.Clear()
        ' Rebuilds the same 256-entry lists as the load. The checkbox changes above have each
        ' already saved, since StartupDone is True by now; the final SaveConfig records the reset
        ' port and baud.
        For b = 0 To 255
            cmbCOM.Items.Add("COM" & CStr(b + 1))
            cmbDec.Items.Add(b)
            cmbHex.Items.Add(Hex(b))
        Next
        cmbCOM.SelectedIndex = 0
        cmbDec.SelectedIndex = 0
        cmbHex.SelectedIndex = 0
        cmbBaud.SelectedIndex = 5
        SaveConfig()
        lblStatusMsg.Text = "Defaults Loaded"
    End Sub

    Private Sub btnScanPorts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanPorts.Click
        ' The list holds only the ports the system reports; with none, the list stays empty and
        ' nothing is selected.
        Dim ports() As String = IO.Ports.SerialPort.GetPortNames()
        Dim port As String
        cmbCOM.Items.Clear()
        For Each port In ports
            cmbCOM.Items.Add(port)
        Next
        If cmbCOM.Items.Count > 0 Then
            cmbCOM.SelectedIndex = 0
        End If

    End Sub

    Private Sub chkAutoScanPorts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoScanPorts.CheckedChanged
        If StartupDone Then
            SaveConfig()
            ' Checking the option rescans at once; unchecking keeps the current list.
            If chkAutoScanPorts.Checked = True Then btnScanPorts_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub chkSendType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSendType.CheckedChanged
        If StartupDone Then
            ' Each option toggle after startup rewrites the whole config file.
            SaveConfig()
        End If
    End Sub

    Private Sub chkSendCRLF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSendCRLF.CheckedChanged
        If StartupDone Then
            SaveConfig()
        End If
    End Sub

    Private Sub chkEnableTYpe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableTYpe.CheckedChanged
        If StartupDone Then
            SaveConfig()
        End If
    End Sub

    Private Sub chkEchoTyped_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEchoTyped.CheckedChanged
        If StartupDone Then
            SaveConfig()
        End If
    End Sub

    Private Sub chkEnableHex_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableHex.CheckedChanged
        If StartupDone Then
            SaveConfig()
        End If
    End Sub

    Private Sub chkEnableDEC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableDEC.CheckedChanged
        If StartupDone Then
            SaveConfig()
        End If
    End Sub

End Class
