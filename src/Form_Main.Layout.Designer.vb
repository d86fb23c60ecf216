Partial Class Form_Main
    Inherits System.Windows.Forms.Form

    'NOTE: THE FOLLOWING PROCEDURE IS REQUIRED BY THE WINDOWS FORM DESIGNER
    'IT CAN BE MODIFIED USING THE WINDOWS FORM DESIGNER.  
    'DO NOT MODIFY IT USING THE CODE EDITOR.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Main))
        Me.SerialPort_Modbus = New SerialPort_Mono(Me.components)
        Me.GroupBox_SerialPort = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ComboBox_Adapter = New System.Windows.Forms.ComboBox()
        Me.CheckBox_RtsEnable = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.NumericUpDown_ReadBufferSize = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.NumericUpDown_WriteBufferSize = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox_DtrEnable = New System.Windows.Forms.CheckBox()
        Me.CheckBox_DiscardNull = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown_ReadTimeout = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDown_WriteTimeout = New System.Windows.Forms.NumericUpDown()
        Me.Label_StopBits = New System.Windows.Forms.Label()
        Me.Label_COM = New System.Windows.Forms.Label()
        Me.ComboBox_StopBits = New System.Windows.Forms.ComboBox()
        Me.Label_Handshake = New System.Windows.Forms.Label()
        Me.ComboBox_Handshake = New System.Windows.Forms.ComboBox()
        Me.ComboBox_COM = New System.Windows.Forms.ComboBox()
        Me.Label_Parity = New System.Windows.Forms.Label()
        Me.ComboBox_Parity = New System.Windows.Forms.ComboBox()
        Me.Label_Bits = New System.Windows.Forms.Label()
        Me.ComboBox_DataBits = New System.Windows.Forms.ComboBox()
        Me.Label_BaudRate = New System.Windows.Forms.Label()
        Me.ComboBox_BaudRate = New System.Windows.Forms.ComboBox()
        Me.GroupBox_ReadValues = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox_Remark_R = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.DataGridView_Read = New System.Windows.Forms.DataGridView()
        Me.Bytes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Registers = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Names = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Values = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Remark = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NumericUpDown_Registers_N = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDown_Register_First = New System.Windows.Forms.NumericUpDown()
        Me.Label_Request = New System.Windows.Forms.Label()
        Me.TextBox_Request_R = New System.Windows.Forms.TextBox()
        Me.Label_SlaveID = New System.Windows.Forms.Label()
        Me.ComboBox_SlaveID_R = New System.Windows.Forms.ComboBox()
        Me.Button_Send_R = New System.Windows.Forms.Button()
        Me.GroupBox_WriteValues = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox_Remark_W = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox_Register_N_W = New System.Windows.Forms.TextBox()
        Me.TextBox_RegisterFirst_W = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel_Write = New System.Windows.Forms.FlowLayoutPanel()
        Me.TextBox_Name = New System.Windows.Forms.TextBox()
        Me.Label_Name_W = New System.Windows.Forms.Label()
        Me.CheckBox_View_WorkDot = New System.Windows.Forms.CheckBox()
        Me.TextBox_RequiredData1 = New System.Windows.Forms.TextBox()
        Me.Label_SN_W = New System.Windows.Forms.Label()
        Me.CheckBox_View_Unit = New System.Windows.Forms.CheckBox()
        Me.TextBox_RequiredData2 = New System.Windows.Forms.TextBox()
        Me.Label_Value_W = New System.Windows.Forms.Label()
        Me.CheckBox_View_Level = New System.Windows.Forms.CheckBox()
        Me.TextBox_Sensor_Ka = New System.Windows.Forms.TextBox()
        Me.Label_Sensor_K_W = New System.Windows.Forms.Label()
        Me.CheckBox_View_Limit = New System.Windows.Forms.CheckBox()
        Me.TextBox_Sensor_Kb = New System.Windows.Forms.TextBox()
        Me.Label_Sensor_C_W = New System.Windows.Forms.Label()
        Me.CheckBox_View_Status = New System.Windows.Forms.CheckBox()
        Me.TextBox_Limit = New System.Windows.Forms.TextBox()
        Me.Label_Limit_W = New System.Windows.Forms.Label()
        Me.CheckBox_Relay = New System.Windows.Forms.CheckBox()
        Me.ComboBox_Unit = New System.Windows.Forms.ComboBox()
        Me.Label_Unit_W = New System.Windows.Forms.Label()
        Me.CheckBox_Buzzer = New System.Windows.Forms.CheckBox()
        Me.ComboBox_Analisis = New System.Windows.Forms.ComboBox()
        Me.Label_Analisis_W = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboBox_BaudRate_W = New System.Windows.Forms.ComboBox()
        Me.Label_BaudRate_W = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboBox_Modbus = New System.Windows.Forms.ComboBox()
        Me.Label_Modbus_W = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox_Request_W = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox_SlaveID_W = New System.Windows.Forms.ComboBox()
        Me.Button_Send_W = New System.Windows.Forms.Button()
        Me.MenuStrip_Main = New System.Windows.Forms.MenuStrip()
        Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Break = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_View_Programmer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_View_Standard = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgrammerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Monitor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_SaveConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_LoadConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Reset = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox_Terminal = New System.Windows.Forms.GroupBox()
        Me.RichTextBox_Terminal = New System.Windows.Forms.RichTextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel_Info = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_RTS = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_DTR = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_DSR = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_CTS = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox_SerialPort.SuspendLayout()
        CType(Me.NumericUpDown_ReadBufferSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_WriteBufferSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ReadTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_WriteTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_ReadValues.SuspendLayout()
        CType(Me.DataGridView_Read, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Registers_N, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Register_First, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_WriteValues.SuspendLayout()
        Me.FlowLayoutPanel_Write.SuspendLayout()
        Me.MenuStrip_Main.SuspendLayout()
        Me.GroupBox_Terminal.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox_SerialPort
        '
        Me.GroupBox_SerialPort.Controls.Add(Me.Label26)
        Me.GroupBox_SerialPort.Controls.Add(Me.ComboBox_Adapter)
        Me.GroupBox_SerialPort.Controls.Add(Me.CheckBox_RtsEnable)
        Me.GroupBox_SerialPort.Controls.Add(Me.Label19)
        Me.GroupBox_SerialPort.Controls.Add(Me.NumericUpDown_ReadBufferSize)
        Me.GroupBox_SerialPort.Controls.Add(Me.Label23)
        Me.GroupBox_SerialPort.Controls.Add(Me.NumericUpDown_WriteBufferSize)
        Me.GroupBox_SerialPort.Controls.Add(Me.CheckBox_DtrEnable)
        Me.GroupBox_SerialPort.Controls.Add(Me.CheckBox_DiscardNull)
        Me.GroupBox_SerialPort.Controls.Add(Me.NumericUpDown_ReadTimeout)
        Me.GroupBox_SerialPort.Controls.Add(Me.Label2)
        Me.GroupBox_SerialPort.Controls.Add(Me.Label3)
        Me.GroupBox_SerialPort.Controls.Add(Me.NumericUpDown_WriteTimeout)
        Me.GroupBox_SerialPort.Controls.Add(Me.Label_StopBits)
        Me.GroupBox_SerialPort.Controls.Add(Me.Label_COM)
        Me.GroupBox_SerialPort.Controls.Add(Me.ComboBox_StopBits)
        Me.GroupBox_SerialPort.Controls.Add(Me.Label_Handshake)
        Me.GroupBox_SerialPort.Controls.Add(Me.ComboBox_Handshake)
        Me.GroupBox_SerialPort.Controls.Add(Me.ComboBox_COM)
        Me.GroupBox_SerialPort.Controls.Add(Me.Label_Parity)
        Me.GroupBox_SerialPort.Controls.Add(Me.ComboBox_Parity)
        Me.GroupBox_SerialPort.Controls.Add(Me.Label_Bits)
        Me.GroupBox_SerialPort.Controls.Add(Me.ComboBox_DataBits)
        Me.GroupBox_SerialPort.Controls.Add(Me.Label_BaudRate)
        Me.GroupBox_SerialPort.Controls.Add(Me.ComboBox_BaudRate)
        Me.GroupBox_SerialPort.Location = New System.Drawing.Point(16, 36)
        Me.GroupBox_SerialPort.Name = "GroupBox_SerialPort"
        Me.GroupBox_SerialPort.Size = New System.Drawing.Size(257, 619)
        Me.GroupBox_SerialPort.TabIndex = 61
        Me.GroupBox_SerialPort.TabStop = False
        Me.GroupBox_SerialPort.Text = "Serial port"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(167, 29)
        Me.Label26.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(44, 13)
        Me.Label26.TabIndex = 78
        Me.Label26.Text = "Adapter"
        '
        'ComboBox_Adapter
        '
        Me.ComboBox_Adapter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Adapter.FormattingEnabled = True
        Me.ComboBox_Adapter.Location = New System.Drawing.Point(17, 26)
        Me.ComboBox_Adapter.Name = "ComboBox_Adapter"
        Me.ComboBox_Adapter.Size = New System.Drawing.Size(144, 21)
        Me.ComboBox_Adapter.TabIndex = 0
        '
        'CheckBox_RtsEnable
        '
        Me.CheckBox_RtsEnable.AutoSize = True
        Me.CheckBox_RtsEnable.Location = New System.Drawing.Point(19, 274)
        Me.CheckBox_RtsEnable.Name = "CheckBox_RtsEnable"
        Me.CheckBox_RtsEnable.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox_RtsEnable.TabIndex = 9
        Me.CheckBox_RtsEnable.Text = "RTS Enable"
        Me.CheckBox_RtsEnable.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(86, 308)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(84, 13)
        Me.Label19.TabIndex = 76
        Me.Label19.Text = "Read buffer size"
        '
        'NumericUpDown_ReadBufferSize
        '
        Me.NumericUpDown_ReadBufferSize.Location = New System.Drawing.Point(19, 306)
        Me.NumericUpDown_ReadBufferSize.Maximum = New Decimal(New Integer() {16384, 0, 0, 0})
        Me.NumericUpDown_ReadBufferSize.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown_ReadBufferSize.Name = "NumericUpDown_ReadBufferSize"
        Me.NumericUpDown_ReadBufferSize.ReadOnly = True
        Me.NumericUpDown_ReadBufferSize.Size = New System.Drawing.Size(61, 20)
        Me.NumericUpDown_ReadBufferSize.TabIndex = 10
        Me.NumericUpDown_ReadBufferSize.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(86, 334)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(83, 13)
        Me.Label23.TabIndex = 75
        Me.Label23.Text = "Write buffer size"
        '
        'NumericUpDown_WriteBufferSize
        '
        Me.NumericUpDown_WriteBufferSize.Location = New System.Drawing.Point(19, 332)
        Me.NumericUpDown_WriteBufferSize.Maximum = New Decimal(New Integer() {16384, 0, 0, 0})
        Me.NumericUpDown_WriteBufferSize.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown_WriteBufferSize.Name = "NumericUpDown_WriteBufferSize"
        Me.NumericUpDown_WriteBufferSize.ReadOnly = True
        Me.NumericUpDown_WriteBufferSize.Size = New System.Drawing.Size(61, 20)
        Me.NumericUpDown_WriteBufferSize.TabIndex = 11
        Me.NumericUpDown_WriteBufferSize.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'CheckBox_DtrEnable
        '
        Me.CheckBox_DtrEnable.AutoSize = True
        Me.CheckBox_DtrEnable.Location = New System.Drawing.Point(19, 251)
        Me.CheckBox_DtrEnable.Name = "CheckBox_DtrEnable"
        Me.CheckBox_DtrEnable.Size = New System.Drawing.Size(85, 17)
        Me.CheckBox_DtrEnable.TabIndex = 8
        Me.CheckBox_DtrEnable.Text = "DTR Enable"
        Me.CheckBox_DtrEnable.UseVisualStyleBackColor = True
        '
        'CheckBox_DiscardNull
        '
        Me.CheckBox_DiscardNull.AutoSize = True
        Me.CheckBox_DiscardNull.Location = New System.Drawing.Point(19, 228)
        Me.CheckBox_DiscardNull.Name = "CheckBox_DiscardNull"
        Me.CheckBox_DiscardNull.Size = New System.Drawing.Size(83, 17)
        Me.CheckBox_DiscardNull.TabIndex = 7
        Me.CheckBox_DiscardNull.Text = "Discard Null"
        Me.CheckBox_DiscardNull.UseVisualStyleBackColor = True
        '
        'NumericUpDown_ReadTimeout
        '
        Me.NumericUpDown_ReadTimeout.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown_ReadTimeout.Location = New System.Drawing.Point(19, 367)
        Me.NumericUpDown_ReadTimeout.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ReadTimeout.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown_ReadTimeout.Name = "NumericUpDown_ReadTimeout"
        Me.NumericUpDown_ReadTimeout.ReadOnly = True
        Me.NumericUpDown_ReadTimeout.Size = New System.Drawing.Size(61, 20)
        Me.NumericUpDown_ReadTimeout.TabIndex = 12
        Me.NumericUpDown_ReadTimeout.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(86, 369)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 13)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Read Timeout, msec"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(86, 395)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 13)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "Write Timeout, msec"
        '
        'NumericUpDown_WriteTimeout
        '
        Me.NumericUpDown_WriteTimeout.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown_WriteTimeout.Location = New System.Drawing.Point(19, 393)
        Me.NumericUpDown_WriteTimeout.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_WriteTimeout.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown_WriteTimeout.Name = "NumericUpDown_WriteTimeout"
        Me.NumericUpDown_WriteTimeout.ReadOnly = True
        Me.NumericUpDown_WriteTimeout.Size = New System.Drawing.Size(61, 20)
        Me.NumericUpDown_WriteTimeout.TabIndex = 13
        Me.NumericUpDown_WriteTimeout.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'Label_StopBits
        '
        Me.Label_StopBits.AutoSize = True
        Me.Label_StopBits.Location = New System.Drawing.Point(167, 137)
        Me.Label_StopBits.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label_StopBits.Name = "Label_StopBits"
        Me.Label_StopBits.Size = New System.Drawing.Size(48, 13)
        Me.Label_StopBits.TabIndex = 62
        Me.Label_StopBits.Text = "Stop bits"
        '
        'Label_COM
        '
        Me.Label_COM.AutoSize = True
        Me.Label_COM.Location = New System.Drawing.Point(167, 56)
        Me.Label_COM.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label_COM.Name = "Label_COM"
        Me.Label_COM.Size = New System.Drawing.Size(52, 13)
        Me.Label_COM.TabIndex = 53
        Me.Label_COM.Text = "COM port"
        '
        'ComboBox_StopBits
        '
        Me.ComboBox_StopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_StopBits.FormattingEnabled = True
        Me.ComboBox_StopBits.Location = New System.Drawing.Point(17, 134)
        Me.ComboBox_StopBits.Name = "ComboBox_StopBits"
        Me.ComboBox_StopBits.Size = New System.Drawing.Size(144, 21)
        Me.ComboBox_StopBits.TabIndex = 4
        '
        'Label_Handshake
        '
        Me.Label_Handshake.AutoSize = True
        Me.Label_Handshake.Location = New System.Drawing.Point(167, 191)
        Me.Label_Handshake.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label_Handshake.Name = "Label_Handshake"
        Me.Label_Handshake.Size = New System.Drawing.Size(62, 13)
        Me.Label_Handshake.TabIndex = 60
        Me.Label_Handshake.Text = "Handshake"
        '
        'ComboBox_Handshake
        '
        Me.ComboBox_Handshake.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Handshake.FormattingEnabled = True
        Me.ComboBox_Handshake.Location = New System.Drawing.Point(17, 188)
        Me.ComboBox_Handshake.Name = "ComboBox_Handshake"
        Me.ComboBox_Handshake.Size = New System.Drawing.Size(144, 21)
        Me.ComboBox_Handshake.TabIndex = 6
        '
        'ComboBox_COM
        '
        Me.ComboBox_COM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_COM.FormattingEnabled = True
        Me.ComboBox_COM.Location = New System.Drawing.Point(17, 53)
        Me.ComboBox_COM.Name = "ComboBox_COM"
        Me.ComboBox_COM.Size = New System.Drawing.Size(144, 21)
        Me.ComboBox_COM.TabIndex = 1
        '
        'Label_Parity
        '
        Me.Label_Parity.AutoSize = True
        Me.Label_Parity.Location = New System.Drawing.Point(167, 164)
        Me.Label_Parity.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label_Parity.Name = "Label_Parity"
        Me.Label_Parity.Size = New System.Drawing.Size(33, 13)
        Me.Label_Parity.TabIndex = 58
        Me.Label_Parity.Text = "Parity"
        '
        'ComboBox_Parity
        '
        Me.ComboBox_Parity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Parity.FormattingEnabled = True
        Me.ComboBox_Parity.Location = New System.Drawing.Point(17, 161)
        Me.ComboBox_Parity.Name = "ComboBox_Parity"
        Me.ComboBox_Parity.Size = New System.Drawing.Size(144, 21)
        Me.ComboBox_Parity.TabIndex = 5
        '
        'Label_Bits
        '
        Me.Label_Bits.AutoSize = True
        Me.Label_Bits.Location = New System.Drawing.Point(167, 110)
        Me.Label_Bits.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label_Bits.Name = "Label_Bits"
        Me.Label_Bits.Size = New System.Drawing.Size(49, 13)
        Me.Label_Bits.TabIndex = 56
        Me.Label_Bits.Text = "Data bits"
        '
        'ComboBox_DataBits
        '
        Me.ComboBox_DataBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_DataBits.FormattingEnabled = True
        Me.ComboBox_DataBits.Location = New System.Drawing.Point(17, 107)
        Me.ComboBox_DataBits.Name = "ComboBox_DataBits"
        Me.ComboBox_DataBits.Size = New System.Drawing.Size(144, 21)
        Me.ComboBox_DataBits.TabIndex = 3
        '
        'Label_BaudRate
        '
        Me.Label_BaudRate.AutoSize = True
        Me.Label_BaudRate.Location = New System.Drawing.Point(167, 83)
        Me.Label_BaudRate.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label_BaudRate.Name = "Label_BaudRate"
        Me.Label_BaudRate.Size = New System.Drawing.Size(53, 13)
        Me.Label_BaudRate.TabIndex = 54
        Me.Label_BaudRate.Text = "Baud rate"
        '
        'ComboBox_BaudRate
        '
        Me.ComboBox_BaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BaudRate.FormattingEnabled = True
        Me.ComboBox_BaudRate.Location = New System.Drawing.Point(17, 80)
        Me.ComboBox_BaudRate.Name = "ComboBox_BaudRate"
        Me.ComboBox_BaudRate.Size = New System.Drawing.Size(144, 21)
        Me.ComboBox_BaudRate.TabIndex = 2
        '
        'GroupBox_ReadValues
        '
        Me.GroupBox_ReadValues.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_ReadValues.Controls.Add(Me.Label24)
        Me.GroupBox_ReadValues.Controls.Add(Me.TextBox_Remark_R)
        Me.GroupBox_ReadValues.Controls.Add(Me.TextBox2)
        Me.GroupBox_ReadValues.Controls.Add(Me.DataGridView_Read)
        Me.GroupBox_ReadValues.Controls.Add(Me.Label11)
        Me.GroupBox_ReadValues.Controls.Add(Me.Label5)
        Me.GroupBox_ReadValues.Controls.Add(Me.NumericUpDown_Registers_N)
        Me.GroupBox_ReadValues.Controls.Add(Me.Label4)
        Me.GroupBox_ReadValues.Controls.Add(Me.NumericUpDown_Register_First)
        Me.GroupBox_ReadValues.Controls.Add(Me.Label_Request)
        Me.GroupBox_ReadValues.Controls.Add(Me.TextBox_Request_R)
        Me.GroupBox_ReadValues.Controls.Add(Me.Label_SlaveID)
        Me.GroupBox_ReadValues.Controls.Add(Me.ComboBox_SlaveID_R)
        Me.GroupBox_ReadValues.Controls.Add(Me.Button_Send_R)
        Me.GroupBox_ReadValues.Location = New System.Drawing.Point(290, 36)
        Me.GroupBox_ReadValues.Name = "GroupBox_ReadValues"
        Me.GroupBox_ReadValues.Size = New System.Drawing.Size(376, 619)
        Me.GroupBox_ReadValues.TabIndex = 62
        Me.GroupBox_ReadValues.TabStop = False
        Me.GroupBox_ReadValues.Text = "Read values"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(155, 26)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(82, 13)
        Me.Label24.TabIndex = 73
        Me.Label24.Text = "Remark of user:"
        '
        'TextBox_Remark_R
        '
        Me.TextBox_Remark_R.Location = New System.Drawing.Point(158, 42)
        Me.TextBox_Remark_R.Multiline = True
        Me.TextBox_Remark_R.Name = "TextBox_Remark_R"
        Me.TextBox_Remark_R.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_Remark_R.Size = New System.Drawing.Size(201, 83)
        Me.TextBox_Remark_R.TabIndex = 20
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(17, 52)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(61, 20)
        Me.TextBox2.TabIndex = 17
        Me.TextBox2.Text = "3"
        '
        'DataGridView_Read
        '
        Me.DataGridView_Read.AllowUserToAddRows = False
        Me.DataGridView_Read.AllowUserToDeleteRows = False
        Me.DataGridView_Read.AllowUserToResizeRows = False
        Me.DataGridView_Read.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView_Read.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.DataGridView_Read.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.WindowFrame
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.WindowFrame
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowFrame
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_Read.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView_Read.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_Read.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Bytes, Me.Registers, Me.Names, Me.Values, Me.Remark})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_Read.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView_Read.EnableHeadersVisualStyles = False
        Me.DataGridView_Read.GridColor = System.Drawing.Color.Silver
        Me.DataGridView_Read.Location = New System.Drawing.Point(17, 252)
        Me.DataGridView_Read.MultiSelect = False
        Me.DataGridView_Read.Name = "DataGridView_Read"
        Me.DataGridView_Read.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_Read.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView_Read.RowHeadersVisible = False
        Me.DataGridView_Read.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Read.Size = New System.Drawing.Size(342, 350)
        Me.DataGridView_Read.TabIndex = 22
        '
        'Bytes
        '
        Me.Bytes.HeaderText = "Byte"
        Me.Bytes.Name = "Bytes"
        Me.Bytes.ReadOnly = True
        Me.Bytes.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Bytes.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Bytes.Width = 68
        '
        'Registers
        '
        Me.Registers.HeaderText = "Register"
        Me.Registers.Name = "Registers"
        Me.Registers.ReadOnly = True
        Me.Registers.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Registers.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Registers.Width = 75
        '
        'Names
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Names.DefaultCellStyle = DataGridViewCellStyle4
        Me.Names.HeaderText = "Name"
        Me.Names.Name = "Names"
        Me.Names.ReadOnly = True
        Me.Names.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Names.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Names.Width = 102
        '
        'Values
        '
        Me.Values.HeaderText = "Value"
        Me.Values.Name = "Values"
        Me.Values.ReadOnly = True
        Me.Values.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Values.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Values.Width = 318
        '
        'Remark
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        Me.Remark.DefaultCellStyle = DataGridViewCellStyle5
        Me.Remark.HeaderText = "Remark"
        Me.Remark.Name = "Remark"
        Me.Remark.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(83, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 13)
        Me.Label11.TabIndex = 71
        Me.Label11.Text = "Function"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(83, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 69
        Me.Label5.Text = "N of registers"
        '
        'NumericUpDown_Registers_N
        '
        Me.NumericUpDown_Registers_N.Location = New System.Drawing.Point(17, 105)
        Me.NumericUpDown_Registers_N.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NumericUpDown_Registers_N.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_Registers_N.Name = "NumericUpDown_Registers_N"
        Me.NumericUpDown_Registers_N.ReadOnly = True
        Me.NumericUpDown_Registers_N.Size = New System.Drawing.Size(61, 20)
        Me.NumericUpDown_Registers_N.TabIndex = 19
        Me.NumericUpDown_Registers_N.Value = New Decimal(New Integer() {14, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(83, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 67
        Me.Label4.Text = "First register"
        '
        'NumericUpDown_Register_First
        '
        Me.NumericUpDown_Register_First.Location = New System.Drawing.Point(17, 79)
        Me.NumericUpDown_Register_First.Maximum = New Decimal(New Integer() {40014, 0, 0, 0})
        Me.NumericUpDown_Register_First.Minimum = New Decimal(New Integer() {40001, 0, 0, 0})
        Me.NumericUpDown_Register_First.Name = "NumericUpDown_Register_First"
        Me.NumericUpDown_Register_First.ReadOnly = True
        Me.NumericUpDown_Register_First.Size = New System.Drawing.Size(61, 20)
        Me.NumericUpDown_Register_First.TabIndex = 18
        Me.NumericUpDown_Register_First.Value = New Decimal(New Integer() {40001, 0, 0, 0})
        '
        'Label_Request
        '
        Me.Label_Request.AutoSize = True
        Me.Label_Request.Location = New System.Drawing.Point(14, 136)
        Me.Label_Request.Name = "Label_Request"
        Me.Label_Request.Size = New System.Drawing.Size(67, 13)
        Me.Label_Request.TabIndex = 65
        Me.Label_Request.Text = "Request TX:"
        '
        'TextBox_Request_R
        '
        Me.TextBox_Request_R.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBox_Request_R.Location = New System.Drawing.Point(17, 156)
        Me.TextBox_Request_R.Multiline = True
        Me.TextBox_Request_R.Name = "TextBox_Request_R"
        Me.TextBox_Request_R.ReadOnly = True
        Me.TextBox_Request_R.Size = New System.Drawing.Size(342, 49)
        Me.TextBox_Request_R.TabIndex = 20
        '
        'Label_SlaveID
        '
        Me.Label_SlaveID.AutoSize = True
        Me.Label_SlaveID.Location = New System.Drawing.Point(83, 30)
        Me.Label_SlaveID.Name = "Label_SlaveID"
        Me.Label_SlaveID.Size = New System.Drawing.Size(48, 13)
        Me.Label_SlaveID.TabIndex = 63
        Me.Label_SlaveID.Text = "Slave ID"
        '
        'ComboBox_SlaveID_R
        '
        Me.ComboBox_SlaveID_R.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_SlaveID_R.FormattingEnabled = True
        Me.ComboBox_SlaveID_R.Location = New System.Drawing.Point(17, 26)
        Me.ComboBox_SlaveID_R.Name = "ComboBox_SlaveID_R"
        Me.ComboBox_SlaveID_R.Size = New System.Drawing.Size(61, 21)
        Me.ComboBox_SlaveID_R.TabIndex = 16
        '
        'Button_Send_R
        '
        Me.Button_Send_R.Location = New System.Drawing.Point(284, 211)
        Me.Button_Send_R.Name = "Button_Send_R"
        Me.Button_Send_R.Size = New System.Drawing.Size(75, 23)
        Me.Button_Send_R.TabIndex = 21
        Me.Button_Send_R.Text = "Send"
        Me.Button_Send_R.UseVisualStyleBackColor = True
        '
        'GroupBox_WriteValues
        '
        Me.GroupBox_WriteValues.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_WriteValues.Controls.Add(Me.Label25)
        Me.GroupBox_WriteValues.Controls.Add(Me.TextBox_Remark_W)
        Me.GroupBox_WriteValues.Controls.Add(Me.TextBox1)
        Me.GroupBox_WriteValues.Controls.Add(Me.TextBox_Register_N_W)
        Me.GroupBox_WriteValues.Controls.Add(Me.TextBox_RegisterFirst_W)
        Me.GroupBox_WriteValues.Controls.Add(Me.FlowLayoutPanel_Write)
        Me.GroupBox_WriteValues.Controls.Add(Me.Label12)
        Me.GroupBox_WriteValues.Controls.Add(Me.Label7)
        Me.GroupBox_WriteValues.Controls.Add(Me.Label8)
        Me.GroupBox_WriteValues.Controls.Add(Me.Label9)
        Me.GroupBox_WriteValues.Controls.Add(Me.TextBox_Request_W)
        Me.GroupBox_WriteValues.Controls.Add(Me.Label10)
        Me.GroupBox_WriteValues.Controls.Add(Me.ComboBox_SlaveID_W)
        Me.GroupBox_WriteValues.Controls.Add(Me.Button_Send_W)
        Me.GroupBox_WriteValues.Location = New System.Drawing.Point(682, 36)
        Me.GroupBox_WriteValues.Name = "GroupBox_WriteValues"
        Me.GroupBox_WriteValues.Size = New System.Drawing.Size(376, 619)
        Me.GroupBox_WriteValues.TabIndex = 64
        Me.GroupBox_WriteValues.TabStop = False
        Me.GroupBox_WriteValues.Text = "Write values"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(155, 26)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(82, 13)
        Me.Label25.TabIndex = 103
        Me.Label25.Text = "Remark of user:"
        '
        'TextBox_Remark_W
        '
        Me.TextBox_Remark_W.Location = New System.Drawing.Point(158, 42)
        Me.TextBox_Remark_W.Multiline = True
        Me.TextBox_Remark_W.Name = "TextBox_Remark_W"
        Me.TextBox_Remark_W.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_Remark_W.Size = New System.Drawing.Size(202, 82)
        Me.TextBox_Remark_W.TabIndex = 27
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(17, 52)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(61, 20)
        Me.TextBox1.TabIndex = 24
        Me.TextBox1.Text = "16"
        '
        'TextBox_Register_N_W
        '
        Me.TextBox_Register_N_W.Location = New System.Drawing.Point(17, 105)
        Me.TextBox_Register_N_W.Name = "TextBox_Register_N_W"
        Me.TextBox_Register_N_W.ReadOnly = True
        Me.TextBox_Register_N_W.Size = New System.Drawing.Size(61, 20)
        Me.TextBox_Register_N_W.TabIndex = 26
        Me.TextBox_Register_N_W.Text = "14"
        '
        'TextBox_RegisterFirst_W
        '
        Me.TextBox_RegisterFirst_W.Location = New System.Drawing.Point(17, 79)
        Me.TextBox_RegisterFirst_W.Name = "TextBox_RegisterFirst_W"
        Me.TextBox_RegisterFirst_W.ReadOnly = True
        Me.TextBox_RegisterFirst_W.Size = New System.Drawing.Size(61, 20)
        Me.TextBox_RegisterFirst_W.TabIndex = 25
        Me.TextBox_RegisterFirst_W.Text = "40001"
        '
        'FlowLayoutPanel_Write
        '
        Me.FlowLayoutPanel_Write.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel_Write.AutoScroll = True
        Me.FlowLayoutPanel_Write.Controls.Add(Me.TextBox_Name)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.Label_Name_W)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.CheckBox_View_WorkDot)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.TextBox_RequiredData1)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.Label_SN_W)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.CheckBox_View_Unit)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.TextBox_RequiredData2)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.Label_Value_W)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.CheckBox_View_Level)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.TextBox_Sensor_Ka)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.Label_Sensor_K_W)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.CheckBox_View_Limit)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.TextBox_Sensor_Kb)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.Label_Sensor_C_W)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.CheckBox_View_Status)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.TextBox_Limit)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.Label_Limit_W)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.CheckBox_Relay)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.ComboBox_Unit)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.Label_Unit_W)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.CheckBox_Buzzer)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.ComboBox_Analisis)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.Label_Analisis_W)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.Label18)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.ComboBox_BaudRate_W)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.Label_BaudRate_W)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.Label22)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.ComboBox_Modbus)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.Label_Modbus_W)
        Me.FlowLayoutPanel_Write.Controls.Add(Me.Label20)
        Me.FlowLayoutPanel_Write.Location = New System.Drawing.Point(17, 252)
        Me.FlowLayoutPanel_Write.Name = "FlowLayoutPanel_Write"
        Me.FlowLayoutPanel_Write.Size = New System.Drawing.Size(342, 350)
        Me.FlowLayoutPanel_Write.TabIndex = 101
        '
        'TextBox_Name
        '
        Me.TextBox_Name.Location = New System.Drawing.Point(3, 3)
        Me.TextBox_Name.Name = "TextBox_Name"
        Me.TextBox_Name.ReadOnly = True
        Me.TextBox_Name.Size = New System.Drawing.Size(76, 20)
        Me.TextBox_Name.TabIndex = 29
        Me.TextBox_Name.Text = "0A71"
        '
        'Label_Name_W
        '
        Me.Label_Name_W.Location = New System.Drawing.Point(85, 2)
        Me.Label_Name_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_Name_W.Name = "Label_Name_W"
        Me.Label_Name_W.Size = New System.Drawing.Size(80, 20)
        Me.Label_Name_W.TabIndex = 82
        Me.Label_Name_W.Text = "Name"
        Me.Label_Name_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_View_WorkDot
        '
        Me.CheckBox_View_WorkDot.Checked = True
        Me.CheckBox_View_WorkDot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_View_WorkDot.Location = New System.Drawing.Point(171, 3)
        Me.CheckBox_View_WorkDot.Name = "CheckBox_View_WorkDot"
        Me.CheckBox_View_WorkDot.Size = New System.Drawing.Size(160, 21)
        Me.CheckBox_View_WorkDot.TabIndex = 40
        Me.CheckBox_View_WorkDot.Text = "View WorkDot"
        Me.CheckBox_View_WorkDot.UseVisualStyleBackColor = True
        '
        'TextBox_RequiredData1
        '
        Me.TextBox_RequiredData1.Location = New System.Drawing.Point(3, 30)
        Me.TextBox_RequiredData1.Name = "TextBox_RequiredData1"
        Me.TextBox_RequiredData1.ReadOnly = True
        Me.TextBox_RequiredData1.Size = New System.Drawing.Size(76, 20)
        Me.TextBox_RequiredData1.TabIndex = 30
        Me.TextBox_RequiredData1.Text = "0000 FFFF"
        '
        'Label_SN_W
        '
        Me.Label_SN_W.Location = New System.Drawing.Point(85, 29)
        Me.Label_SN_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_SN_W.Name = "Label_SN_W"
        Me.Label_SN_W.Size = New System.Drawing.Size(80, 20)
        Me.Label_SN_W.TabIndex = 84
        Me.Label_SN_W.Text = "Required data"
        Me.Label_SN_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_View_Unit
        '
        Me.CheckBox_View_Unit.Checked = True
        Me.CheckBox_View_Unit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_View_Unit.Location = New System.Drawing.Point(171, 30)
        Me.CheckBox_View_Unit.Name = "CheckBox_View_Unit"
        Me.CheckBox_View_Unit.Size = New System.Drawing.Size(160, 21)
        Me.CheckBox_View_Unit.TabIndex = 41
        Me.CheckBox_View_Unit.Text = "View Unit"
        Me.CheckBox_View_Unit.UseVisualStyleBackColor = True
        '
        'TextBox_RequiredData2
        '
        Me.TextBox_RequiredData2.Location = New System.Drawing.Point(3, 57)
        Me.TextBox_RequiredData2.Name = "TextBox_RequiredData2"
        Me.TextBox_RequiredData2.ReadOnly = True
        Me.TextBox_RequiredData2.Size = New System.Drawing.Size(76, 20)
        Me.TextBox_RequiredData2.TabIndex = 32
        Me.TextBox_RequiredData2.Text = "0000 FFFF"
        '
        'Label_Value_W
        '
        Me.Label_Value_W.Location = New System.Drawing.Point(85, 56)
        Me.Label_Value_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_Value_W.Name = "Label_Value_W"
        Me.Label_Value_W.Size = New System.Drawing.Size(80, 20)
        Me.Label_Value_W.TabIndex = 87
        Me.Label_Value_W.Text = "Required data"
        Me.Label_Value_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_View_Level
        '
        Me.CheckBox_View_Level.Checked = True
        Me.CheckBox_View_Level.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_View_Level.Location = New System.Drawing.Point(171, 57)
        Me.CheckBox_View_Level.Name = "CheckBox_View_Level"
        Me.CheckBox_View_Level.Size = New System.Drawing.Size(160, 21)
        Me.CheckBox_View_Level.TabIndex = 42
        Me.CheckBox_View_Level.Text = "View Level"
        Me.CheckBox_View_Level.UseVisualStyleBackColor = True
        '
        'TextBox_Sensor_Ka
        '
        Me.TextBox_Sensor_Ka.Location = New System.Drawing.Point(3, 84)
        Me.TextBox_Sensor_Ka.Name = "TextBox_Sensor_Ka"
        Me.TextBox_Sensor_Ka.Size = New System.Drawing.Size(76, 20)
        Me.TextBox_Sensor_Ka.TabIndex = 33
        Me.TextBox_Sensor_Ka.Text = "1.0"
        '
        'Label_Sensor_K_W
        '
        Me.Label_Sensor_K_W.Location = New System.Drawing.Point(85, 83)
        Me.Label_Sensor_K_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_Sensor_K_W.Name = "Label_Sensor_K_W"
        Me.Label_Sensor_K_W.Size = New System.Drawing.Size(80, 20)
        Me.Label_Sensor_K_W.TabIndex = 103
        Me.Label_Sensor_K_W.Text = "Ka"
        Me.Label_Sensor_K_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_View_Limit
        '
        Me.CheckBox_View_Limit.Checked = True
        Me.CheckBox_View_Limit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_View_Limit.Location = New System.Drawing.Point(171, 84)
        Me.CheckBox_View_Limit.Name = "CheckBox_View_Limit"
        Me.CheckBox_View_Limit.Size = New System.Drawing.Size(160, 21)
        Me.CheckBox_View_Limit.TabIndex = 43
        Me.CheckBox_View_Limit.Text = "View Limit"
        Me.CheckBox_View_Limit.UseVisualStyleBackColor = True
        '
        'TextBox_Sensor_Kb
        '
        Me.TextBox_Sensor_Kb.Location = New System.Drawing.Point(3, 111)
        Me.TextBox_Sensor_Kb.Name = "TextBox_Sensor_Kb"
        Me.TextBox_Sensor_Kb.Size = New System.Drawing.Size(76, 20)
        Me.TextBox_Sensor_Kb.TabIndex = 34
        Me.TextBox_Sensor_Kb.Text = "1.0"
        '
        'Label_Sensor_C_W
        '
        Me.Label_Sensor_C_W.Location = New System.Drawing.Point(85, 110)
        Me.Label_Sensor_C_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_Sensor_C_W.Name = "Label_Sensor_C_W"
        Me.Label_Sensor_C_W.Size = New System.Drawing.Size(80, 20)
        Me.Label_Sensor_C_W.TabIndex = 105
        Me.Label_Sensor_C_W.Text = "Kb"
        Me.Label_Sensor_C_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_View_Status
        '
        Me.CheckBox_View_Status.Checked = True
        Me.CheckBox_View_Status.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_View_Status.Location = New System.Drawing.Point(171, 111)
        Me.CheckBox_View_Status.Name = "CheckBox_View_Status"
        Me.CheckBox_View_Status.Size = New System.Drawing.Size(160, 21)
        Me.CheckBox_View_Status.TabIndex = 44
        Me.CheckBox_View_Status.Text = "View Status"
        Me.CheckBox_View_Status.UseVisualStyleBackColor = True
        '
        'TextBox_Limit
        '
        Me.TextBox_Limit.Location = New System.Drawing.Point(3, 138)
        Me.TextBox_Limit.Name = "TextBox_Limit"
        Me.TextBox_Limit.Size = New System.Drawing.Size(76, 20)
        Me.TextBox_Limit.TabIndex = 35
        Me.TextBox_Limit.Text = "1.0"
        '
        'Label_Limit_W
        '
        Me.Label_Limit_W.Location = New System.Drawing.Point(85, 137)
        Me.Label_Limit_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_Limit_W.Name = "Label_Limit_W"
        Me.Label_Limit_W.Size = New System.Drawing.Size(80, 20)
        Me.Label_Limit_W.TabIndex = 109
        Me.Label_Limit_W.Text = "Limit"
        Me.Label_Limit_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Relay
        '
        Me.CheckBox_Relay.Checked = True
        Me.CheckBox_Relay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Relay.Location = New System.Drawing.Point(171, 138)
        Me.CheckBox_Relay.Name = "CheckBox_Relay"
        Me.CheckBox_Relay.Size = New System.Drawing.Size(160, 21)
        Me.CheckBox_Relay.TabIndex = 102
        Me.CheckBox_Relay.Text = "Relay"
        Me.CheckBox_Relay.UseVisualStyleBackColor = True
        '
        'ComboBox_Unit
        '
        Me.ComboBox_Unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Unit.FormattingEnabled = True
        Me.ComboBox_Unit.Location = New System.Drawing.Point(3, 165)
        Me.ComboBox_Unit.Name = "ComboBox_Unit"
        Me.ComboBox_Unit.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox_Unit.TabIndex = 36
        '
        'Label_Unit_W
        '
        Me.Label_Unit_W.Location = New System.Drawing.Point(85, 164)
        Me.Label_Unit_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_Unit_W.Name = "Label_Unit_W"
        Me.Label_Unit_W.Size = New System.Drawing.Size(80, 21)
        Me.Label_Unit_W.TabIndex = 107
        Me.Label_Unit_W.Text = "Unit"
        Me.Label_Unit_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Buzzer
        '
        Me.CheckBox_Buzzer.Checked = True
        Me.CheckBox_Buzzer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Buzzer.Location = New System.Drawing.Point(171, 165)
        Me.CheckBox_Buzzer.Name = "CheckBox_Buzzer"
        Me.CheckBox_Buzzer.Size = New System.Drawing.Size(160, 21)
        Me.CheckBox_Buzzer.TabIndex = 103
        Me.CheckBox_Buzzer.Text = "Buzzer"
        Me.CheckBox_Buzzer.UseVisualStyleBackColor = True
        '
        'ComboBox_Analisis
        '
        Me.ComboBox_Analisis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Analisis.FormattingEnabled = True
        Me.ComboBox_Analisis.Location = New System.Drawing.Point(3, 192)
        Me.ComboBox_Analisis.Name = "ComboBox_Analisis"
        Me.ComboBox_Analisis.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox_Analisis.TabIndex = 37
        '
        'Label_Analisis_W
        '
        Me.Label_Analisis_W.Location = New System.Drawing.Point(85, 191)
        Me.Label_Analisis_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_Analisis_W.Name = "Label_Analisis_W"
        Me.Label_Analisis_W.Size = New System.Drawing.Size(80, 20)
        Me.Label_Analisis_W.TabIndex = 117
        Me.Label_Analisis_W.Text = "Analisis"
        Me.Label_Analisis_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(171, 189)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(160, 23)
        Me.Label18.TabIndex = 130
        '
        'ComboBox_BaudRate_W
        '
        Me.ComboBox_BaudRate_W.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BaudRate_W.FormattingEnabled = True
        Me.ComboBox_BaudRate_W.Location = New System.Drawing.Point(3, 219)
        Me.ComboBox_BaudRate_W.Name = "ComboBox_BaudRate_W"
        Me.ComboBox_BaudRate_W.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox_BaudRate_W.TabIndex = 38
        '
        'Label_BaudRate_W
        '
        Me.Label_BaudRate_W.Location = New System.Drawing.Point(85, 218)
        Me.Label_BaudRate_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_BaudRate_W.Name = "Label_BaudRate_W"
        Me.Label_BaudRate_W.Size = New System.Drawing.Size(80, 20)
        Me.Label_BaudRate_W.TabIndex = 113
        Me.Label_BaudRate_W.Text = "Baud rate"
        Me.Label_BaudRate_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(171, 216)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(160, 23)
        Me.Label22.TabIndex = 134
        '
        'ComboBox_Modbus
        '
        Me.ComboBox_Modbus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Modbus.FormattingEnabled = True
        Me.ComboBox_Modbus.Location = New System.Drawing.Point(3, 246)
        Me.ComboBox_Modbus.Name = "ComboBox_Modbus"
        Me.ComboBox_Modbus.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox_Modbus.TabIndex = 39
        '
        'Label_Modbus_W
        '
        Me.Label_Modbus_W.Location = New System.Drawing.Point(85, 245)
        Me.Label_Modbus_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_Modbus_W.Name = "Label_Modbus_W"
        Me.Label_Modbus_W.Size = New System.Drawing.Size(80, 20)
        Me.Label_Modbus_W.TabIndex = 115
        Me.Label_Modbus_W.Text = "Slave ID"
        Me.Label_Modbus_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(171, 243)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(160, 23)
        Me.Label20.TabIndex = 132
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(83, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 13)
        Me.Label12.TabIndex = 80
        Me.Label12.Text = "Function"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(83, 107)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 13)
        Me.Label7.TabIndex = 78
        Me.Label7.Text = "N of registers"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(83, 81)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 13)
        Me.Label8.TabIndex = 76
        Me.Label8.Text = "First register"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 13)
        Me.Label9.TabIndex = 74
        Me.Label9.Text = "Request TX:"
        '
        'TextBox_Request_W
        '
        Me.TextBox_Request_W.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Request_W.Location = New System.Drawing.Point(17, 156)
        Me.TextBox_Request_W.Multiline = True
        Me.TextBox_Request_W.Name = "TextBox_Request_W"
        Me.TextBox_Request_W.ReadOnly = True
        Me.TextBox_Request_W.Size = New System.Drawing.Size(342, 49)
        Me.TextBox_Request_W.TabIndex = 27
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(83, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 13)
        Me.Label10.TabIndex = 72
        Me.Label10.Text = "Slave ID"
        '
        'ComboBox_SlaveID_W
        '
        Me.ComboBox_SlaveID_W.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_SlaveID_W.FormattingEnabled = True
        Me.ComboBox_SlaveID_W.Location = New System.Drawing.Point(17, 26)
        Me.ComboBox_SlaveID_W.Name = "ComboBox_SlaveID_W"
        Me.ComboBox_SlaveID_W.Size = New System.Drawing.Size(61, 21)
        Me.ComboBox_SlaveID_W.TabIndex = 23
        '
        'Button_Send_W
        '
        Me.Button_Send_W.Location = New System.Drawing.Point(284, 211)
        Me.Button_Send_W.Name = "Button_Send_W"
        Me.Button_Send_W.Size = New System.Drawing.Size(75, 23)
        Me.Button_Send_W.TabIndex = 28
        Me.Button_Send_W.Text = "Send"
        Me.Button_Send_W.UseVisualStyleBackColor = True
        '
        'MenuStrip_Main
        '
        Me.MenuStrip_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetupToolStripMenuItem})
        Me.MenuStrip_Main.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip_Main.Name = "MenuStrip_Main"
        Me.MenuStrip_Main.Size = New System.Drawing.Size(1074, 24)
        Me.MenuStrip_Main.TabIndex = 65
        Me.MenuStrip_Main.Text = "MenuStrip1"
        '
        'SetupToolStripMenuItem
        '
        Me.SetupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Refresh, Me.ToolStripMenuItem_Break, Me.ToolStripSeparator2, Me.ToolStripMenuItem_View_Programmer, Me.ToolStripSeparator5, Me.ToolStripMenuItem_Monitor, Me.ToolStripSeparator3, Me.ToolStripMenuItem_SaveConfig, Me.ToolStripMenuItem_LoadConfig, Me.ToolStripMenuItem_Reset, Me.ToolStripSeparator4, Me.ToolStripMenuItem_About, Me.ToolStripSeparator1, Me.ToolStripMenuItem_Exit})
        Me.SetupToolStripMenuItem.Name = "SetupToolStripMenuItem"
        Me.SetupToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.SetupToolStripMenuItem.Text = "Menu"
        '
        'ToolStripMenuItem_Refresh
        '
        Me.ToolStripMenuItem_Refresh.Name = "ToolStripMenuItem_Refresh"
        Me.ToolStripMenuItem_Refresh.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.ToolStripMenuItem_Refresh.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripMenuItem_Refresh.Text = "Refresh"
        '
        'ToolStripMenuItem_Break
        '
        Me.ToolStripMenuItem_Break.Name = "ToolStripMenuItem_Break"
        Me.ToolStripMenuItem_Break.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripMenuItem_Break.Text = "Break"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(180, 6)
        '
        'ToolStripMenuItem_View_Programmer
        '
        Me.ToolStripMenuItem_View_Programmer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_View_Standard, Me.ProgrammerToolStripMenuItem})
        Me.ToolStripMenuItem_View_Programmer.Name = "ToolStripMenuItem_View_Programmer"
        Me.ToolStripMenuItem_View_Programmer.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripMenuItem_View_Programmer.Text = "View"
        '
        'ToolStripMenuItem_View_Standard
        '
        Me.ToolStripMenuItem_View_Standard.Name = "ToolStripMenuItem_View_Standard"
        Me.ToolStripMenuItem_View_Standard.Size = New System.Drawing.Size(141, 22)
        Me.ToolStripMenuItem_View_Standard.Text = "Standard"
        '
        'ProgrammerToolStripMenuItem
        '
        Me.ProgrammerToolStripMenuItem.Checked = True
        Me.ProgrammerToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ProgrammerToolStripMenuItem.Name = "ProgrammerToolStripMenuItem"
        Me.ProgrammerToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.ProgrammerToolStripMenuItem.Text = "Programmer"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(180, 6)
        '
        'ToolStripMenuItem_Monitor
        '
        Me.ToolStripMenuItem_Monitor.Name = "ToolStripMenuItem_Monitor"
        Me.ToolStripMenuItem_Monitor.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripMenuItem_Monitor.Text = "Monitor"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(180, 6)
        '
        'ToolStripMenuItem_SaveConfig
        '
        Me.ToolStripMenuItem_SaveConfig.Name = "ToolStripMenuItem_SaveConfig"
        Me.ToolStripMenuItem_SaveConfig.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem_SaveConfig.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripMenuItem_SaveConfig.Text = "Save config"
        '
        'ToolStripMenuItem_LoadConfig
        '
        Me.ToolStripMenuItem_LoadConfig.Name = "ToolStripMenuItem_LoadConfig"
        Me.ToolStripMenuItem_LoadConfig.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripMenuItem_LoadConfig.Text = "Load config"
        '
        'ToolStripMenuItem_Reset
        '
        Me.ToolStripMenuItem_Reset.Name = "ToolStripMenuItem_Reset"
        Me.ToolStripMenuItem_Reset.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripMenuItem_Reset.Text = "Reset settings"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(180, 6)
        '
        'ToolStripMenuItem_About
        '
        Me.ToolStripMenuItem_About.Name = "ToolStripMenuItem_About"
        Me.ToolStripMenuItem_About.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripMenuItem_About.Text = "About"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(180, 6)
        '
        'ToolStripMenuItem_Exit
        '
        Me.ToolStripMenuItem_Exit.Name = "ToolStripMenuItem_Exit"
        Me.ToolStripMenuItem_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem_Exit.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripMenuItem_Exit.Text = "Exit"
        '
        'GroupBox_Terminal
        '
        Me.GroupBox_Terminal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_Terminal.Controls.Add(Me.RichTextBox_Terminal)
        Me.GroupBox_Terminal.Location = New System.Drawing.Point(16, 664)
        Me.GroupBox_Terminal.Name = "GroupBox_Terminal"
        Me.GroupBox_Terminal.Size = New System.Drawing.Size(1042, 161)
        Me.GroupBox_Terminal.TabIndex = 66
        Me.GroupBox_Terminal.TabStop = False
        Me.GroupBox_Terminal.Text = "Terminal"
        '
        'RichTextBox_Terminal
        '
        Me.RichTextBox_Terminal.AcceptsTab = True
        Me.RichTextBox_Terminal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBox_Terminal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox_Terminal.HideSelection = False
        Me.RichTextBox_Terminal.Location = New System.Drawing.Point(3, 19)
        Me.RichTextBox_Terminal.Name = "RichTextBox_Terminal"
        Me.RichTextBox_Terminal.ReadOnly = True
        Me.RichTextBox_Terminal.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedBoth
        Me.RichTextBox_Terminal.ShowSelectionMargin = True
        Me.RichTextBox_Terminal.Size = New System.Drawing.Size(1036, 138)
        Me.RichTextBox_Terminal.TabIndex = 16
        Me.RichTextBox_Terminal.Text = ""
        Me.RichTextBox_Terminal.WordWrap = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel_Info, Me.ToolStripStatusLabel_RTS, Me.ToolStripStatusLabel_DTR, Me.ToolStripStatusLabel_DSR, Me.ToolStripStatusLabel_CTS})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 840)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(1074, 24)
        Me.StatusStrip1.TabIndex = 68
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel_Info
        '
        Me.ToolStripStatusLabel_Info.Name = "ToolStripStatusLabel_Info"
        Me.ToolStripStatusLabel_Info.Size = New System.Drawing.Size(936, 19)
        Me.ToolStripStatusLabel_Info.Spring = True
        Me.ToolStripStatusLabel_Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel_RTS
        '
        Me.ToolStripStatusLabel_RTS.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabel_RTS.Name = "ToolStripStatusLabel_RTS"
        Me.ToolStripStatusLabel_RTS.Size = New System.Drawing.Size(29, 19)
        Me.ToolStripStatusLabel_RTS.Text = "RTS"
        Me.ToolStripStatusLabel_RTS.ToolTipText = "RTS indicator"
        '
        'ToolStripStatusLabel_DTR
        '
        Me.ToolStripStatusLabel_DTR.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabel_DTR.Name = "ToolStripStatusLabel_DTR"
        Me.ToolStripStatusLabel_DTR.Size = New System.Drawing.Size(31, 19)
        Me.ToolStripStatusLabel_DTR.Text = "DTR"
        Me.ToolStripStatusLabel_DTR.ToolTipText = "DTR indicator"
        '
        'ToolStripStatusLabel_DSR
        '
        Me.ToolStripStatusLabel_DSR.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabel_DSR.Name = "ToolStripStatusLabel_DSR"
        Me.ToolStripStatusLabel_DSR.Size = New System.Drawing.Size(32, 19)
        Me.ToolStripStatusLabel_DSR.Text = "DSR"
        Me.ToolStripStatusLabel_DSR.ToolTipText = "DSR indicator"
        '
        'ToolStripStatusLabel_CTS
        '
        Me.ToolStripStatusLabel_CTS.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabel_CTS.Name = "ToolStripStatusLabel_CTS"
        Me.ToolStripStatusLabel_CTS.Size = New System.Drawing.Size(31, 19)
        Me.ToolStripStatusLabel_CTS.Text = "CTS"
        Me.ToolStripStatusLabel_CTS.ToolTipText = "CTS indicator"
        '
        'Form_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1074, 864)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox_Terminal)
        Me.Controls.Add(Me.GroupBox_WriteValues)
        Me.Controls.Add(Me.GroupBox_ReadValues)
        Me.Controls.Add(Me.GroupBox_SerialPort)
        Me.Controls.Add(Me.MenuStrip_Main)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1090, 840)
        Me.Name = "Form_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "A71 Master"
        Me.GroupBox_SerialPort.ResumeLayout(False)
        Me.GroupBox_SerialPort.PerformLayout()
        CType(Me.NumericUpDown_ReadBufferSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_WriteBufferSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ReadTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_WriteTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_ReadValues.ResumeLayout(False)
        Me.GroupBox_ReadValues.PerformLayout()
        CType(Me.DataGridView_Read, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Registers_N, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Register_First, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_WriteValues.ResumeLayout(False)
        Me.GroupBox_WriteValues.PerformLayout()
        Me.FlowLayoutPanel_Write.ResumeLayout(False)
        Me.FlowLayoutPanel_Write.PerformLayout()
        Me.MenuStrip_Main.ResumeLayout(False)
        Me.MenuStrip_Main.PerformLayout()
        Me.GroupBox_Terminal.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
