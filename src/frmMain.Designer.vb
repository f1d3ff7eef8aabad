<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.txtSend = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSendTxt = New System.Windows.Forms.Button()
        Me.btnSendNewline = New System.Windows.Forms.Button()
        Me.btnClearSend = New System.Windows.Forms.Button()
        Me.btnCLearAll = New System.Windows.Forms.Button()
        Me.btnClearASC = New System.Windows.Forms.Button()
        Me.btnClearHex = New System.Windows.Forms.Button()
        Me.btnClearDec = New System.Windows.Forms.Button()
        Me.cmbHex = New System.Windows.Forms.ComboBox()
        Me.cmbDec = New System.Windows.Forms.ComboBox()
        Me.btnSendHex = New System.Windows.Forms.Button()
        Me.btnSendDec = New System.Windows.Forms.Button()
        Me.cmbCOM = New System.Windows.Forms.ComboBox()
        Me.cmbBaud = New System.Windows.Forms.ComboBox()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnDTRon = New System.Windows.Forms.Button()
        Me.btnRTSon = New System.Windows.Forms.Button()
        Me.CM1 = New AxMSCommLib.AxMSComm()
        Me.chkSendType = New System.Windows.Forms.CheckBox()
        Me.chkSendCRLF = New System.Windows.Forms.CheckBox()
        Me.btnSendClipboard = New System.Windows.Forms.Button()
        Me.lblStatusMsg = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkAutoScanPorts = New System.Windows.Forms.CheckBox()
        Me.btnScanPorts = New System.Windows.Forms.Button()
        Me.btnLoadDefaults = New System.Windows.Forms.Button()
        Me.chkEnableTYpe = New System.Windows.Forms.CheckBox()
        Me.chkEchoTyped = New System.Windows.Forms.CheckBox()
        Me.chkEnableHex = New System.Windows.Forms.CheckBox()
        Me.chkEnableDEC = New System.Windows.Forms.CheckBox()
        Me.txtASC = New System.Windows.Forms.RichTextBox()
        Me.txtHEX = New System.Windows.Forms.RichTextBox()
        Me.txtDEC = New System.Windows.Forms.RichTextBox()
        CType(Me.CM1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSend
        '
        Me.txtSend.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSend.Location = New System.Drawing.Point(16, 556)
        Me.txtSend.Multiline = True
        Me.txtSend.Name = "txtSend"
        Me.txtSend.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSend.Size = New System.Drawing.Size(395, 141)
        Me.txtSend.TabIndex = 112
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 19)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "ASCII"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(413, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 19)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "HEX"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(814, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 19)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "DECIMAL"
        '
        'btnSendTxt
        '
        Me.btnSendTxt.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendTxt.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnSendTxt.Location = New System.Drawing.Point(417, 542)
        Me.btnSendTxt.Name = "btnSendTxt"
        Me.btnSendTxt.Size = New System.Drawing.Size(120, 28)
        Me.btnSendTxt.TabIndex = 113
        Me.btnSendTxt.Text = "Send Text"
        Me.btnSendTxt.UseVisualStyleBackColor = True
        '
        'btnSendNewline
        '
        Me.btnSendNewline.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendNewline.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnSendNewline.Location = New System.Drawing.Point(600, 610)
        Me.btnSendNewline.Name = "btnSendNewline"
        Me.btnSendNewline.Size = New System.Drawing.Size(190, 28)
        Me.btnSendNewline.TabIndex = 119
        Me.btnSendNewline.Text = "Send Newline(CR LF)"
        Me.btnSendNewline.UseVisualStyleBackColor = True
        '
        'btnClearSend
        '
        Me.btnClearSend.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearSend.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnClearSend.Location = New System.Drawing.Point(417, 576)
        Me.btnClearSend.Name = "btnClearSend"
        Me.btnClearSend.Size = New System.Drawing.Size(120, 28)
        Me.btnClearSend.TabIndex = 114
        Me.btnClearSend.Text = "Clear"
        Me.btnClearSend.UseVisualStyleBackColor = True
        '
        'btnCLearAll
        '
        Me.btnCLearAll.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCLearAll.ForeColor = System.Drawing.Color.SaddleBrown
        Me.btnCLearAll.Location = New System.Drawing.Point(1128, 3)
        Me.btnCLearAll.Name = "btnCLearAll"
        Me.btnCLearAll.Size = New System.Drawing.Size(85, 24)
        Me.btnCLearAll.TabIndex = 106
        Me.btnCLearAll.Text = "Clear All"
        Me.btnCLearAll.UseVisualStyleBackColor = True
        '
        'btnClearASC
        '
        Me.btnClearASC.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearASC.ForeColor = System.Drawing.Color.SaddleBrown
        Me.btnClearASC.Location = New System.Drawing.Point(74, 3)
        Me.btnClearASC.Name = "btnClearASC"
        Me.btnClearASC.Size = New System.Drawing.Size(66, 24)
        Me.btnClearASC.TabIndex = 101
        Me.btnClearASC.Text = "Clear"
        Me.btnClearASC.UseVisualStyleBackColor = True
        '
        'btnClearHex
        '
        Me.btnClearHex.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearHex.ForeColor = System.Drawing.Color.SaddleBrown
        Me.btnClearHex.Location = New System.Drawing.Point(461, 3)
        Me.btnClearHex.Name = "btnClearHex"
        Me.btnClearHex.Size = New System.Drawing.Size(66, 24)
        Me.btnClearHex.TabIndex = 104
        Me.btnClearHex.Text = "Clear"
        Me.btnClearHex.UseVisualStyleBackColor = True
        '
        'btnClearDec
        '
        Me.btnClearDec.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearDec.ForeColor = System.Drawing.Color.SaddleBrown
        Me.btnClearDec.Location = New System.Drawing.Point(904, 3)
        Me.btnClearDec.Name = "btnClearDec"
        Me.btnClearDec.Size = New System.Drawing.Size(66, 24)
        Me.btnClearDec.TabIndex = 105
        Me.btnClearDec.Text = "Clear"
        Me.btnClearDec.UseVisualStyleBackColor = True
        '
        'cmbHex
        '
        Me.cmbHex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHex.FormattingEnabled = True
        Me.cmbHex.Location = New System.Drawing.Point(543, 542)
        Me.cmbHex.Name = "cmbHex"
        Me.cmbHex.Size = New System.Drawing.Size(121, 21)
        Me.cmbHex.TabIndex = 115
        '
        'cmbDec
        '
        Me.cmbDec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDec.FormattingEnabled = True
        Me.cmbDec.Location = New System.Drawing.Point(543, 576)
        Me.cmbDec.Name = "cmbDec"
        Me.cmbDec.Size = New System.Drawing.Size(121, 21)
        Me.cmbDec.TabIndex = 117
        '
        'btnSendHex
        '
        Me.btnSendHex.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendHex.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnSendHex.Location = New System.Drawing.Point(670, 542)
        Me.btnSendHex.Name = "btnSendHex"
        Me.btnSendHex.Size = New System.Drawing.Size(120, 28)
        Me.btnSendHex.TabIndex = 116
        Me.btnSendHex.Text = "Send HEX"
        Me.btnSendHex.UseVisualStyleBackColor = True
        '
        'btnSendDec
        '
        Me.btnSendDec.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendDec.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnSendDec.Location = New System.Drawing.Point(670, 576)
        Me.btnSendDec.Name = "btnSendDec"
        Me.btnSendDec.Size = New System.Drawing.Size(120, 28)
        Me.btnSendDec.TabIndex = 118
        Me.btnSendDec.Text = "Send Decimal"
        Me.btnSendDec.UseVisualStyleBackColor = True
        '
        'cmbCOM
        '
        Me.cmbCOM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOM.ForeColor = System.Drawing.Color.Navy
        Me.cmbCOM.FormattingEnabled = True
        Me.cmbCOM.Location = New System.Drawing.Point(812, 602)
        Me.cmbCOM.Name = "cmbCOM"
        Me.cmbCOM.Size = New System.Drawing.Size(100, 21)
        Me.cmbCOM.TabIndex = 123
        '
        'cmbBaud
        '
        Me.cmbBaud.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBaud.ForeColor = System.Drawing.Color.Navy
        Me.cmbBaud.FormattingEnabled = True
        Me.cmbBaud.Items.AddRange(New Object() {"110", "300", "1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.cmbBaud.Location = New System.Drawing.Point(938, 602)
        Me.cmbBaud.Name = "cmbBaud"
        Me.cmbBaud.Size = New System.Drawing.Size(100, 21)
        Me.cmbBaud.TabIndex = 124
        '
        'btnConnect
        '
        Me.btnConnect.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnect.ForeColor = System.Drawing.Color.Purple
        Me.btnConnect.Location = New System.Drawing.Point(1056, 634)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(148, 28)
        Me.btnConnect.TabIndex = 125
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(812, 577)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 19)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "COM Port"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(938, 577)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 19)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Baud Rate"
        '
        'btnDTRon
        '
        Me.btnDTRon.Enabled = False
        Me.btnDTRon.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDTRon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDTRon.Location = New System.Drawing.Point(812, 636)
        Me.btnDTRon.Name = "btnDTRon"
        Me.btnDTRon.Size = New System.Drawing.Size(111, 28)
        Me.btnDTRon.TabIndex = 126
        Me.btnDTRon.Text = "TURN DTR ON"
        Me.btnDTRon.UseVisualStyleBackColor = True
        '
        'btnRTSon
        '
        Me.btnRTSon.Enabled = False
        Me.btnRTSon.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRTSon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRTSon.Location = New System.Drawing.Point(938, 636)
        Me.btnRTSon.Name = "btnRTSon"
        Me.btnRTSon.Size = New System.Drawing.Size(111, 28)
        Me.btnRTSon.TabIndex = 127
        Me.btnRTSon.Text = "TURN RTS ON"
        Me.btnRTSon.UseVisualStyleBackColor = True
        '
        'CM1
        '
        Me.CM1.Enabled = True
        Me.CM1.Location = New System.Drawing.Point(1065, -11)
        Me.CM1.Name = "CM1"
        Me.CM1.OcxState = CType(resources.GetObject("CM1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.CM1.Size = New System.Drawing.Size(38, 38)
        Me.CM1.TabIndex = 101
        '
        'chkSendType
        '
        Me.chkSendType.AutoSize = True
        Me.chkSendType.Checked = True
        Me.chkSendType.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSendType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSendType.Location = New System.Drawing.Point(16, 533)
        Me.chkSendType.Name = "chkSendType"
        Me.chkSendType.Size = New System.Drawing.Size(99, 17)
        Me.chkSendType.TabIndex = 110
        Me.chkSendType.Text = "Send as type"
        Me.chkSendType.UseVisualStyleBackColor = True
        '
        'chkSendCRLF
        '
        Me.chkSendCRLF.AutoSize = True
        Me.chkSendCRLF.Checked = True
        Me.chkSendCRLF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSendCRLF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSendCRLF.Location = New System.Drawing.Point(121, 533)
        Me.chkSendCRLF.Name = "chkSendCRLF"
        Me.chkSendCRLF.Size = New System.Drawing.Size(138, 17)
        Me.chkSendCRLF.TabIndex = 111
        Me.chkSendCRLF.Text = "Send CR LF on enter"
        Me.chkSendCRLF.UseVisualStyleBackColor = True
        '
        'btnSendClipboard
        '
        Me.btnSendClipboard.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendClipboard.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnSendClipboard.Location = New System.Drawing.Point(600, 644)
        Me.btnSendClipboard.Name = "btnSendClipboard"
        Me.btnSendClipboard.Size = New System.Drawing.Size(190, 28)
        Me.btnSendClipboard.TabIndex = 150
        Me.btnSendClipboard.Text = "Send Clipboard Text"
        Me.btnSendClipboard.UseVisualStyleBackColor = True
        '
        'lblStatusMsg
        '
        Me.lblStatusMsg.BackColor = System.Drawing.Color.Black
        Me.lblStatusMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatusMsg.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusMsg.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblStatusMsg.Location = New System.Drawing.Point(812, 673)
        Me.lblStatusMsg.Name = "lblStatusMsg"
        Me.lblStatusMsg.Size = New System.Drawing.Size(401, 24)
        Me.lblStatusMsg.TabIndex = 107
        Me.lblStatusMsg.Text = "Ready"
        Me.lblStatusMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(414, 681)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(132, 16)
        Me.Label6.TabIndex = 128
        Me.Label6.Text = "www.shop-one.example"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(626, 679)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(164, 16)
        Me.Label7.TabIndex = 129
        Me.Label7.Text = "www.shop-two.example"
        '
        'chkAutoScanPorts
        '
        Me.chkAutoScanPorts.AutoSize = True
        Me.chkAutoScanPorts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoScanPorts.Location = New System.Drawing.Point(812, 544)
        Me.chkAutoScanPorts.Name = "chkAutoScanPorts"
        Me.chkAutoScanPorts.Size = New System.Drawing.Size(247, 17)
        Me.chkAutoScanPorts.TabIndex = 120
        Me.chkAutoScanPorts.Text = "Auto-Detect Available Ports on Startup"
        Me.chkAutoScanPorts.UseVisualStyleBackColor = True
        '
        'btnScanPorts
        '
        Me.btnScanPorts.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScanPorts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnScanPorts.Location = New System.Drawing.Point(1056, 541)
        Me.btnScanPorts.Name = "btnScanPorts"
        Me.btnScanPorts.Size = New System.Drawing.Size(148, 48)
        Me.btnScanPorts.TabIndex = 121
        Me.btnScanPorts.Text = "Scan for Available COM Ports"
        Me.btnScanPorts.UseVisualStyleBackColor = True
        '
        'btnLoadDefaults
        '
        Me.btnLoadDefaults.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadDefaults.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnLoadDefaults.Location = New System.Drawing.Point(1056, 600)
        Me.btnLoadDefaults.Name = "btnLoadDefaults"
        Me.btnLoadDefaults.Size = New System.Drawing.Size(148, 28)
        Me.btnLoadDefaults.TabIndex = 122
        Me.btnLoadDefaults.Text = "Load Defualts"
        Me.btnLoadDefaults.UseVisualStyleBackColor = True
        '
        'chkEnableTYpe
        '
        Me.chkEnableTYpe.AutoSize = True
        Me.chkEnableTYpe.Checked = True
        Me.chkEnableTYpe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnableTYpe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnableTYpe.Location = New System.Drawing.Point(146, 3)
        Me.chkEnableTYpe.Name = "chkEnableTYpe"
        Me.chkEnableTYpe.Size = New System.Drawing.Size(104, 17)
        Me.chkEnableTYpe.TabIndex = 102
        Me.chkEnableTYpe.Text = "Enable Typing"
        Me.chkEnableTYpe.UseVisualStyleBackColor = True
        '
        'chkEchoTyped
        '
        Me.chkEchoTyped.AutoSize = True
        Me.chkEchoTyped.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEchoTyped.Location = New System.Drawing.Point(256, 3)
        Me.chkEchoTyped.Name = "chkEchoTyped"
        Me.chkEchoTyped.Size = New System.Drawing.Size(90, 17)
        Me.chkEchoTyped.TabIndex = 103
        Me.chkEchoTyped.Text = "Echo Typed"
        Me.chkEchoTyped.UseVisualStyleBackColor = True
        '
        'chkEnableHex
        '
        Me.chkEnableHex.AutoSize = True
        Me.chkEnableHex.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnableHex.Location = New System.Drawing.Point(533, 3)
        Me.chkEnableHex.Name = "chkEnableHex"
        Me.chkEnableHex.Size = New System.Drawing.Size(63, 17)
        Me.chkEnableHex.TabIndex = 151
        Me.chkEnableHex.Text = "Enable"
        Me.chkEnableHex.UseVisualStyleBackColor = True
        '
        'chkEnableDEC
        '
        Me.chkEnableDEC.AutoSize = True
        Me.chkEnableDEC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnableDEC.Location = New System.Drawing.Point(976, 3)
        Me.chkEnableDEC.Name = "chkEnableDEC"
        Me.chkEnableDEC.Size = New System.Drawing.Size(63, 17)
        Me.chkEnableDEC.TabIndex = 152
        Me.chkEnableDEC.Text = "Enable"
        Me.chkEnableDEC.UseVisualStyleBackColor = True
        '
        'txtASC
        '
        Me.txtASC.DetectUrls = False
        Me.txtASC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtASC.Location = New System.Drawing.Point(16, 30)
        Me.txtASC.Name = "txtASC"
        Me.txtASC.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.txtASC.Size = New System.Drawing.Size(395, 497)
        Me.txtASC.TabIndex = 107
        Me.txtASC.Text = ""
        '
        'txtHEX
        '
        Me.txtHEX.BackColor = System.Drawing.Color.AntiqueWhite
        Me.txtHEX.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHEX.Location = New System.Drawing.Point(417, 30)
        Me.txtHEX.Name = "txtHEX"
        Me.txtHEX.ReadOnly = True
        Me.txtHEX.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.txtHEX.Size = New System.Drawing.Size(395, 497)
        Me.txtHEX.TabIndex = 108
        Me.txtHEX.TabStop = False
        Me.txtHEX.Text = ""
        '
        'txtDEC
        '
        Me.txtDEC.BackColor = System.Drawing.Color.AntiqueWhite
        Me.txtDEC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDEC.Location = New System.Drawing.Point(818, 30)
        Me.txtDEC.Name = "txtDEC"
        Me.txtDEC.ReadOnly = True
        Me.txtDEC.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.txtDEC.Size = New System.Drawing.Size(395, 497)
        Me.txtDEC.TabIndex = 109
        Me.txtDEC.TabStop = False
        Me.txtDEC.Text = ""
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1216, 703)
        Me.Controls.Add(Me.txtDEC)
        Me.Controls.Add(Me.txtHEX)
        Me.Controls.Add(Me.txtASC)
        Me.Controls.Add(Me.chkEnableDEC)
        Me.Controls.Add(Me.chkEnableHex)
        Me.Controls.Add(Me.chkEchoTyped)
        Me.Controls.Add(Me.chkEnableTYpe)
        Me.Controls.Add(Me.btnLoadDefaults)
        Me.Controls.Add(Me.btnScanPorts)
        Me.Controls.Add(Me.chkAutoScanPorts)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblStatusMsg)
        Me.Controls.Add(Me.btnSendClipboard)
        Me.Controls.Add(Me.chkSendCRLF)
        Me.Controls.Add(Me.chkSendType)
        Me.Controls.Add(Me.CM1)
        Me.Controls.Add(Me.btnRTSon)
        Me.Controls.Add(Me.btnDTRon)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.cmbBaud)
        Me.Controls.Add(Me.cmbCOM)
        Me.Controls.Add(Me.btnSendDec)
        Me.Controls.Add(Me.btnSendHex)
        Me.Controls.Add(Me.cmbDec)
        Me.Controls.Add(Me.cmbHex)
        Me.Controls.Add(Me.btnClearDec)
        Me.Controls.Add(Me.btnClearHex)
        Me.Controls.Add(Me.btnClearASC)
        Me.Controls.Add(Me.btnCLearAll)
        Me.Controls.Add(Me.btnClearSend)
        Me.Controls.Add(Me.btnSendNewline)
        Me.Controls.Add(Me.btnSendTxt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSend)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Meltavio Super Terminal V1.0 - www.shop-one.example & www.shop-two.example"
        CType(Me.CM1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSend As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSendTxt As System.Windows.Forms.Button
    Friend WithEvents btnSendNewline As System.Windows.Forms.Button
    Friend WithEvents btnClearSend As System.Windows.Forms.Button
    Friend WithEvents btnCLearAll As System.Windows.Forms.Button
    Friend WithEvents btnClearASC As System.Windows.Forms.Button
    Friend WithEvents btnClearHex As System.Windows.Forms.Button
    Friend WithEvents btnClearDec As System.Windows.Forms.Button
    Friend WithEvents cmbHex As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDec As System.Windows.Forms.ComboBox
    Friend WithEvents btnSendHex As System.Windows.Forms.Button
    Friend WithEvents btnSendDec As System.Windows.Forms.Button
    Friend WithEvents cmbCOM As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBaud As System.Windows.Forms.ComboBox
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnDTRon As System.Windows.Forms.Button
    Friend WithEvents btnRTSon As System.Windows.Forms.Button
    Friend WithEvents CM1 As AxMSCommLib.AxMSComm
    Friend WithEvents chkSendType As System.Windows.Forms.CheckBox
    Friend WithEvents chkSendCRLF As System.Windows.Forms.CheckBox
    Friend WithEvents btnSendClipboard As System.Windows.Forms.Button
    Friend WithEvents lblStatusMsg As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkAutoScanPorts As System.Windows.Forms.CheckBox
    Friend WithEvents btnScanPorts As System.Windows.Forms.Button
    Friend WithEvents btnLoadDefaults As System.Windows.Forms.Button
    Friend WithEvents chkEnableTYpe As System.Windows.Forms.CheckBox
    Friend WithEvents chkEchoTyped As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableHex As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableDEC As System.Windows.Forms.CheckBox
    Friend WithEvents txtASC As System.Windows.Forms.RichTextBox
    Friend WithEvents txtHEX As System.Windows.Forms.RichTextBox
    Friend WithEvents txtDEC As System.Windows.Forms.RichTextBox

End Class
