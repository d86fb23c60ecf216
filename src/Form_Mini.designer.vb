<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Mini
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Mini))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label_SlaveID = New System.Windows.Forms.Label()
        Me.ComboBox_SlaveID_RW = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ComboBox_Adapter = New System.Windows.Forms.ComboBox()
        Me.Label_BaudRate = New System.Windows.Forms.Label()
        Me.Label_COM = New System.Windows.Forms.Label()
        Me.ComboBox_BaudRate = New System.Windows.Forms.ComboBox()
        Me.ComboBox_COM = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox_Revision = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox_SN = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox_Name = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button_Write = New System.Windows.Forms.Button()
        Me.Button_Read = New System.Windows.Forms.Button()
        Me.CheckBox_View_WorkDot = New System.Windows.Forms.CheckBox()
        Me.CheckBox_View_Unit = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Buzzer = New System.Windows.Forms.CheckBox()
        Me.CheckBox_View_Status = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Relay = New System.Windows.Forms.CheckBox()
        Me.CheckBox_View_Limit = New System.Windows.Forms.CheckBox()
        Me.CheckBox_View_Level = New System.Windows.Forms.CheckBox()
        Me.TextBox_Value = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_Sensor_Ka = New System.Windows.Forms.TextBox()
        Me.Label_Sensor_K_W = New System.Windows.Forms.Label()
        Me.TextBox_Sensor_Kb = New System.Windows.Forms.TextBox()
        Me.Label_Sensor_C_W = New System.Windows.Forms.Label()
        Me.ComboBox_Unit = New System.Windows.Forms.ComboBox()
        Me.Label_Unit_W = New System.Windows.Forms.Label()
        Me.TextBox_Limit = New System.Windows.Forms.TextBox()
        Me.Label_Modbus_W = New System.Windows.Forms.Label()
        Me.ComboBox_BaudRate_W = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Modbus = New System.Windows.Forms.ComboBox()
        Me.Label_BaudRate_W = New System.Windows.Forms.Label()
        Me.Label_Analisis_W = New System.Windows.Forms.Label()
        Me.ComboBox_Analisis = New System.Windows.Forms.ComboBox()
        Me.Label_Limit_W = New System.Windows.Forms.Label()
        Me.MenuStrip_Main = New System.Windows.Forms.MenuStrip()
        Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Break = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_View_Sandard = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_View_Programmer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Monitor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_SaveConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_LoadConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Reset = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.SerialPort_Modbus = New SerialPort_Mono(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel_Info = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_RTS = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_DTR = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_DSR = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_CTS = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.MenuStrip_Main.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label_SlaveID)
        Me.GroupBox1.Controls.Add(Me.ComboBox_SlaveID_RW)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Adapter)
        Me.GroupBox1.Controls.Add(Me.Label_BaudRate)
        Me.GroupBox1.Controls.Add(Me.Label_COM)
        Me.GroupBox1.Controls.Add(Me.ComboBox_BaudRate)
        Me.GroupBox1.Controls.Add(Me.ComboBox_COM)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(396, 78)
        Me.GroupBox1.TabIndex = 119
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Serial port"
        '
        'Label_SlaveID
        '
        Me.Label_SlaveID.AutoSize = True
        Me.Label_SlaveID.Location = New System.Drawing.Point(135, 50)
        Me.Label_SlaveID.Name = "Label_SlaveID"
        Me.Label_SlaveID.Size = New System.Drawing.Size(48, 13)
        Me.Label_SlaveID.TabIndex = 94
        Me.Label_SlaveID.Text = "Slave ID"
        '
        'ComboBox_SlaveID_RW
        '
        Me.ComboBox_SlaveID_RW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_SlaveID_RW.FormattingEnabled = True
        Me.ComboBox_SlaveID_RW.Location = New System.Drawing.Point(9, 47)
        Me.ComboBox_SlaveID_RW.Name = "ComboBox_SlaveID_RW"
        Me.ComboBox_SlaveID_RW.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox_SlaveID_RW.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(135, 23)
        Me.Label26.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(44, 13)
        Me.Label26.TabIndex = 92
        Me.Label26.Text = "Adapter"
        '
        'ComboBox_Adapter
        '
        Me.ComboBox_Adapter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Adapter.FormattingEnabled = True
        Me.ComboBox_Adapter.Location = New System.Drawing.Point(9, 20)
        Me.ComboBox_Adapter.Name = "ComboBox_Adapter"
        Me.ComboBox_Adapter.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox_Adapter.TabIndex = 1
        '
        'Label_BaudRate
        '
        Me.Label_BaudRate.AutoSize = True
        Me.Label_BaudRate.Location = New System.Drawing.Point(335, 50)
        Me.Label_BaudRate.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label_BaudRate.Name = "Label_BaudRate"
        Me.Label_BaudRate.Size = New System.Drawing.Size(53, 13)
        Me.Label_BaudRate.TabIndex = 91
        Me.Label_BaudRate.Text = "Baud rate"
        '
        'Label_COM
        '
        Me.Label_COM.AutoSize = True
        Me.Label_COM.Location = New System.Drawing.Point(335, 23)
        Me.Label_COM.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label_COM.Name = "Label_COM"
        Me.Label_COM.Size = New System.Drawing.Size(52, 13)
        Me.Label_COM.TabIndex = 90
        Me.Label_COM.Text = "COM port"
        '
        'ComboBox_BaudRate
        '
        Me.ComboBox_BaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BaudRate.FormattingEnabled = True
        Me.ComboBox_BaudRate.Location = New System.Drawing.Point(209, 47)
        Me.ComboBox_BaudRate.Name = "ComboBox_BaudRate"
        Me.ComboBox_BaudRate.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox_BaudRate.TabIndex = 4
        '
        'ComboBox_COM
        '
        Me.ComboBox_COM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_COM.FormattingEnabled = True
        Me.ComboBox_COM.Location = New System.Drawing.Point(209, 20)
        Me.ComboBox_COM.Name = "ComboBox_COM"
        Me.ComboBox_COM.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox_COM.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox_Revision)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TextBox_SN)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TextBox_Name)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Button_Write)
        Me.GroupBox2.Controls.Add(Me.Button_Read)
        Me.GroupBox2.Controls.Add(Me.CheckBox_View_WorkDot)
        Me.GroupBox2.Controls.Add(Me.CheckBox_View_Unit)
        Me.GroupBox2.Controls.Add(Me.CheckBox_Buzzer)
        Me.GroupBox2.Controls.Add(Me.CheckBox_View_Status)
        Me.GroupBox2.Controls.Add(Me.CheckBox_Relay)
        Me.GroupBox2.Controls.Add(Me.CheckBox_View_Limit)
        Me.GroupBox2.Controls.Add(Me.CheckBox_View_Level)
        Me.GroupBox2.Controls.Add(Me.TextBox_Value)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TextBox_Sensor_Ka)
        Me.GroupBox2.Controls.Add(Me.Label_Sensor_K_W)
        Me.GroupBox2.Controls.Add(Me.TextBox_Sensor_Kb)
        Me.GroupBox2.Controls.Add(Me.Label_Sensor_C_W)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Unit)
        Me.GroupBox2.Controls.Add(Me.Label_Unit_W)
        Me.GroupBox2.Controls.Add(Me.TextBox_Limit)
        Me.GroupBox2.Controls.Add(Me.Label_Modbus_W)
        Me.GroupBox2.Controls.Add(Me.ComboBox_BaudRate_W)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Modbus)
        Me.GroupBox2.Controls.Add(Me.Label_BaudRate_W)
        Me.GroupBox2.Controls.Add(Me.Label_Analisis_W)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Analisis)
        Me.GroupBox2.Controls.Add(Me.Label_Limit_W)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 111)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(396, 297)
        Me.GroupBox2.TabIndex = 120
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Data of module A71"
        '
        'TextBox_Revision
        '
        Me.TextBox_Revision.Location = New System.Drawing.Point(9, 73)
        Me.TextBox_Revision.Name = "TextBox_Revision"
        Me.TextBox_Revision.ReadOnly = True
        Me.TextBox_Revision.Size = New System.Drawing.Size(120, 20)
        Me.TextBox_Revision.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(135, 76)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 140
        Me.Label4.Text = "Revision"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_SN
        '
        Me.TextBox_SN.Location = New System.Drawing.Point(9, 47)
        Me.TextBox_SN.Name = "TextBox_SN"
        Me.TextBox_SN.ReadOnly = True
        Me.TextBox_SN.Size = New System.Drawing.Size(120, 20)
        Me.TextBox_SN.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(135, 50)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 13)
        Me.Label3.TabIndex = 138
        Me.Label3.Text = "SN"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Name
        '
        Me.TextBox_Name.Location = New System.Drawing.Point(9, 21)
        Me.TextBox_Name.Name = "TextBox_Name"
        Me.TextBox_Name.ReadOnly = True
        Me.TextBox_Name.Size = New System.Drawing.Size(120, 20)
        Me.TextBox_Name.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(135, 24)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 136
        Me.Label2.Text = "Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Write
        '
        Me.Button_Write.Enabled = False
        Me.Button_Write.Location = New System.Drawing.Point(317, 267)
        Me.Button_Write.Name = "Button_Write"
        Me.Button_Write.Size = New System.Drawing.Size(73, 23)
        Me.Button_Write.TabIndex = 24
        Me.Button_Write.Text = "Write"
        Me.Button_Write.UseVisualStyleBackColor = True
        '
        'Button_Read
        '
        Me.Button_Read.Enabled = False
        Me.Button_Read.Location = New System.Drawing.Point(236, 267)
        Me.Button_Read.Name = "Button_Read"
        Me.Button_Read.Size = New System.Drawing.Size(75, 23)
        Me.Button_Read.TabIndex = 23
        Me.Button_Read.Text = "Read"
        Me.Button_Read.UseVisualStyleBackColor = True
        '
        'CheckBox_View_WorkDot
        '
        Me.CheckBox_View_WorkDot.AutoSize = True
        Me.CheckBox_View_WorkDot.Location = New System.Drawing.Point(209, 20)
        Me.CheckBox_View_WorkDot.Name = "CheckBox_View_WorkDot"
        Me.CheckBox_View_WorkDot.Size = New System.Drawing.Size(95, 17)
        Me.CheckBox_View_WorkDot.TabIndex = 14
        Me.CheckBox_View_WorkDot.Text = "View WorkDot"
        Me.CheckBox_View_WorkDot.UseVisualStyleBackColor = True
        '
        'CheckBox_View_Unit
        '
        Me.CheckBox_View_Unit.AutoSize = True
        Me.CheckBox_View_Unit.Location = New System.Drawing.Point(209, 42)
        Me.CheckBox_View_Unit.Name = "CheckBox_View_Unit"
        Me.CheckBox_View_Unit.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox_View_Unit.TabIndex = 15
        Me.CheckBox_View_Unit.Text = "View Unit"
        Me.CheckBox_View_Unit.UseVisualStyleBackColor = True
        '
        'CheckBox_Buzzer
        '
        Me.CheckBox_Buzzer.AutoSize = True
        Me.CheckBox_Buzzer.Location = New System.Drawing.Point(209, 152)
        Me.CheckBox_Buzzer.Name = "CheckBox_Buzzer"
        Me.CheckBox_Buzzer.Size = New System.Drawing.Size(58, 17)
        Me.CheckBox_Buzzer.TabIndex = 20
        Me.CheckBox_Buzzer.Text = "Buzzer"
        Me.CheckBox_Buzzer.UseVisualStyleBackColor = True
        '
        'CheckBox_View_Status
        '
        Me.CheckBox_View_Status.AutoSize = True
        Me.CheckBox_View_Status.Location = New System.Drawing.Point(209, 108)
        Me.CheckBox_View_Status.Name = "CheckBox_View_Status"
        Me.CheckBox_View_Status.Size = New System.Drawing.Size(82, 17)
        Me.CheckBox_View_Status.TabIndex = 18
        Me.CheckBox_View_Status.Text = "View Status"
        Me.CheckBox_View_Status.UseVisualStyleBackColor = True
        '
        'CheckBox_Relay
        '
        Me.CheckBox_Relay.AutoSize = True
        Me.CheckBox_Relay.Location = New System.Drawing.Point(209, 130)
        Me.CheckBox_Relay.Name = "CheckBox_Relay"
        Me.CheckBox_Relay.Size = New System.Drawing.Size(53, 17)
        Me.CheckBox_Relay.TabIndex = 19
        Me.CheckBox_Relay.Text = "Relay"
        Me.CheckBox_Relay.UseVisualStyleBackColor = True
        '
        'CheckBox_View_Limit
        '
        Me.CheckBox_View_Limit.AutoSize = True
        Me.CheckBox_View_Limit.Location = New System.Drawing.Point(209, 86)
        Me.CheckBox_View_Limit.Name = "CheckBox_View_Limit"
        Me.CheckBox_View_Limit.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox_View_Limit.TabIndex = 17
        Me.CheckBox_View_Limit.Text = "View Limit"
        Me.CheckBox_View_Limit.UseVisualStyleBackColor = True
        '
        'CheckBox_View_Level
        '
        Me.CheckBox_View_Level.AutoSize = True
        Me.CheckBox_View_Level.Location = New System.Drawing.Point(209, 64)
        Me.CheckBox_View_Level.Name = "CheckBox_View_Level"
        Me.CheckBox_View_Level.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox_View_Level.TabIndex = 16
        Me.CheckBox_View_Level.Text = "View Level"
        Me.CheckBox_View_Level.UseVisualStyleBackColor = True
        '
        'TextBox_Value
        '
        Me.TextBox_Value.Location = New System.Drawing.Point(9, 99)
        Me.TextBox_Value.Name = "TextBox_Value"
        Me.TextBox_Value.ReadOnly = True
        Me.TextBox_Value.Size = New System.Drawing.Size(120, 20)
        Me.TextBox_Value.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(135, 102)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 134
        Me.Label1.Text = "Value"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Sensor_Ka
        '
        Me.TextBox_Sensor_Ka.Location = New System.Drawing.Point(9, 125)
        Me.TextBox_Sensor_Ka.Name = "TextBox_Sensor_Ka"
        Me.TextBox_Sensor_Ka.Size = New System.Drawing.Size(120, 20)
        Me.TextBox_Sensor_Ka.TabIndex = 9
        '
        'Label_Sensor_K_W
        '
        Me.Label_Sensor_K_W.AutoSize = True
        Me.Label_Sensor_K_W.Location = New System.Drawing.Point(135, 128)
        Me.Label_Sensor_K_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_Sensor_K_W.Name = "Label_Sensor_K_W"
        Me.Label_Sensor_K_W.Size = New System.Drawing.Size(20, 13)
        Me.Label_Sensor_K_W.TabIndex = 127
        Me.Label_Sensor_K_W.Text = "Ka"
        Me.Label_Sensor_K_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Sensor_Kb
        '
        Me.TextBox_Sensor_Kb.Location = New System.Drawing.Point(9, 151)
        Me.TextBox_Sensor_Kb.Name = "TextBox_Sensor_Kb"
        Me.TextBox_Sensor_Kb.Size = New System.Drawing.Size(120, 20)
        Me.TextBox_Sensor_Kb.TabIndex = 10
        '
        'Label_Sensor_C_W
        '
        Me.Label_Sensor_C_W.AutoSize = True
        Me.Label_Sensor_C_W.Location = New System.Drawing.Point(135, 154)
        Me.Label_Sensor_C_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_Sensor_C_W.Name = "Label_Sensor_C_W"
        Me.Label_Sensor_C_W.Size = New System.Drawing.Size(20, 13)
        Me.Label_Sensor_C_W.TabIndex = 128
        Me.Label_Sensor_C_W.Text = "Kb"
        Me.Label_Sensor_C_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox_Unit
        '
        Me.ComboBox_Unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Unit.FormattingEnabled = True
        Me.ComboBox_Unit.Location = New System.Drawing.Point(9, 203)
        Me.ComboBox_Unit.Name = "ComboBox_Unit"
        Me.ComboBox_Unit.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox_Unit.TabIndex = 12
        '
        'Label_Unit_W
        '
        Me.Label_Unit_W.AutoSize = True
        Me.Label_Unit_W.Location = New System.Drawing.Point(135, 206)
        Me.Label_Unit_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_Unit_W.Name = "Label_Unit_W"
        Me.Label_Unit_W.Size = New System.Drawing.Size(26, 13)
        Me.Label_Unit_W.TabIndex = 129
        Me.Label_Unit_W.Text = "Unit"
        Me.Label_Unit_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Limit
        '
        Me.TextBox_Limit.Location = New System.Drawing.Point(9, 177)
        Me.TextBox_Limit.Name = "TextBox_Limit"
        Me.TextBox_Limit.Size = New System.Drawing.Size(120, 20)
        Me.TextBox_Limit.TabIndex = 11
        '
        'Label_Modbus_W
        '
        Me.Label_Modbus_W.AutoSize = True
        Me.Label_Modbus_W.Location = New System.Drawing.Point(335, 207)
        Me.Label_Modbus_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_Modbus_W.Name = "Label_Modbus_W"
        Me.Label_Modbus_W.Size = New System.Drawing.Size(48, 13)
        Me.Label_Modbus_W.TabIndex = 132
        Me.Label_Modbus_W.Text = "Slave ID"
        Me.Label_Modbus_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox_BaudRate_W
        '
        Me.ComboBox_BaudRate_W.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BaudRate_W.FormattingEnabled = True
        Me.ComboBox_BaudRate_W.Location = New System.Drawing.Point(209, 230)
        Me.ComboBox_BaudRate_W.Name = "ComboBox_BaudRate_W"
        Me.ComboBox_BaudRate_W.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox_BaudRate_W.TabIndex = 22
        '
        'ComboBox_Modbus
        '
        Me.ComboBox_Modbus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Modbus.FormattingEnabled = True
        Me.ComboBox_Modbus.Location = New System.Drawing.Point(209, 203)
        Me.ComboBox_Modbus.Name = "ComboBox_Modbus"
        Me.ComboBox_Modbus.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox_Modbus.TabIndex = 21
        '
        'Label_BaudRate_W
        '
        Me.Label_BaudRate_W.AutoSize = True
        Me.Label_BaudRate_W.Location = New System.Drawing.Point(335, 233)
        Me.Label_BaudRate_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_BaudRate_W.Name = "Label_BaudRate_W"
        Me.Label_BaudRate_W.Size = New System.Drawing.Size(53, 13)
        Me.Label_BaudRate_W.TabIndex = 131
        Me.Label_BaudRate_W.Text = "Baud rate"
        Me.Label_BaudRate_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Analisis_W
        '
        Me.Label_Analisis_W.AutoSize = True
        Me.Label_Analisis_W.Location = New System.Drawing.Point(135, 233)
        Me.Label_Analisis_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_Analisis_W.Name = "Label_Analisis_W"
        Me.Label_Analisis_W.Size = New System.Drawing.Size(42, 13)
        Me.Label_Analisis_W.TabIndex = 133
        Me.Label_Analisis_W.Text = "Analisis"
        Me.Label_Analisis_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox_Analisis
        '
        Me.ComboBox_Analisis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Analisis.FormattingEnabled = True
        Me.ComboBox_Analisis.Location = New System.Drawing.Point(9, 230)
        Me.ComboBox_Analisis.Name = "ComboBox_Analisis"
        Me.ComboBox_Analisis.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox_Analisis.TabIndex = 13
        '
        'Label_Limit_W
        '
        Me.Label_Limit_W.AutoSize = True
        Me.Label_Limit_W.Location = New System.Drawing.Point(135, 180)
        Me.Label_Limit_W.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Label_Limit_W.Name = "Label_Limit_W"
        Me.Label_Limit_W.Size = New System.Drawing.Size(28, 13)
        Me.Label_Limit_W.TabIndex = 130
        Me.Label_Limit_W.Text = "Limit"
        Me.Label_Limit_W.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MenuStrip_Main
        '
        Me.MenuStrip_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetupToolStripMenuItem})
        Me.MenuStrip_Main.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip_Main.Name = "MenuStrip_Main"
        Me.MenuStrip_Main.Size = New System.Drawing.Size(402, 24)
        Me.MenuStrip_Main.TabIndex = 121
        Me.MenuStrip_Main.Text = "MenuStrip1"
        '
        'SetupToolStripMenuItem
        '
        Me.SetupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Refresh, Me.ToolStripMenuItem_Break, Me.ToolStripSeparator4, Me.ViewToolStripMenuItem, Me.ToolStripSeparator3, Me.ToolStripMenuItem_Monitor, Me.ToolStripSeparator5, Me.ToolStripMenuItem_SaveConfig, Me.ToolStripMenuItem_LoadConfig, Me.ToolStripMenuItem_Reset, Me.ToolStripSeparator1, Me.ToolStripMenuItem_About, Me.ToolStripSeparator2, Me.ToolStripMenuItem_Exit})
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(180, 6)
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_View_Sandard, Me.ToolStripMenuItem_View_Programmer})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'ToolStripMenuItem_View_Sandard
        '
        Me.ToolStripMenuItem_View_Sandard.Checked = True
        Me.ToolStripMenuItem_View_Sandard.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem_View_Sandard.Name = "ToolStripMenuItem_View_Sandard"
        Me.ToolStripMenuItem_View_Sandard.Size = New System.Drawing.Size(141, 22)
        Me.ToolStripMenuItem_View_Sandard.Text = "Standard"
        '
        'ToolStripMenuItem_View_Programmer
        '
        Me.ToolStripMenuItem_View_Programmer.Name = "ToolStripMenuItem_View_Programmer"
        Me.ToolStripMenuItem_View_Programmer.Size = New System.Drawing.Size(141, 22)
        Me.ToolStripMenuItem_View_Programmer.Text = "Programmer"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(180, 6)
        '
        'ToolStripMenuItem_Monitor
        '
        Me.ToolStripMenuItem_Monitor.Name = "ToolStripMenuItem_Monitor"
        Me.ToolStripMenuItem_Monitor.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripMenuItem_Monitor.Text = "Monitor"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(180, 6)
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(180, 6)
        '
        'ToolStripMenuItem_About
        '
        Me.ToolStripMenuItem_About.Name = "ToolStripMenuItem_About"
        Me.ToolStripMenuItem_About.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripMenuItem_About.Text = "About"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(180, 6)
        '
        'ToolStripMenuItem_Exit
        '
        Me.ToolStripMenuItem_Exit.Name = "ToolStripMenuItem_Exit"
        Me.ToolStripMenuItem_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem_Exit.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripMenuItem_Exit.Text = "Exit"
        '
        'SerialPort_Modbus
        '
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel_Info, Me.ToolStripStatusLabel_RTS, Me.ToolStripStatusLabel_DTR, Me.ToolStripStatusLabel_DSR, Me.ToolStripStatusLabel_CTS})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 408)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(402, 24)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 122
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel_Info
        '
        Me.ToolStripStatusLabel_Info.Name = "ToolStripStatusLabel_Info"
        Me.ToolStripStatusLabel_Info.Size = New System.Drawing.Size(233, 19)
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
        Me.ToolStripStatusLabel_CTS.ToolTipText = "CTS  indicator"
        '
        'Form_Mini
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 432)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip_Main)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Mini"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "A71 Master"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.MenuStrip_Main.ResumeLayout(False)
        Me.MenuStrip_Main.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label_SlaveID As System.Windows.Forms.Label
    Friend WithEvents ComboBox_SlaveID_RW As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Adapter As System.Windows.Forms.ComboBox
    Friend WithEvents Label_COM As System.Windows.Forms.Label
    Friend WithEvents ComboBox_COM As System.Windows.Forms.ComboBox
    Friend WithEvents Label_BaudRate As System.Windows.Forms.Label
    Friend WithEvents ComboBox_BaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_View_WorkDot As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_View_Unit As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_View_Level As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_View_Limit As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_View_Status As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Buzzer As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Relay As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Sensor_Ka As System.Windows.Forms.TextBox
    Friend WithEvents Label_Sensor_K_W As System.Windows.Forms.Label
    Friend WithEvents Label_Modbus_W As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Modbus As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_Sensor_Kb As System.Windows.Forms.TextBox
    Friend WithEvents Label_BaudRate_W As System.Windows.Forms.Label
    Friend WithEvents Label_Sensor_C_W As System.Windows.Forms.Label
    Friend WithEvents ComboBox_BaudRate_W As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Analisis_W As System.Windows.Forms.Label
    Friend WithEvents TextBox_Limit As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_Analisis As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Limit_W As System.Windows.Forms.Label
    Friend WithEvents Label_Unit_W As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Unit As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Write As System.Windows.Forms.Button
    Friend WithEvents Button_Read As System.Windows.Forms.Button
    Friend WithEvents MenuStrip_Main As System.Windows.Forms.MenuStrip
    Friend WithEvents SetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Refresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Break As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_SaveConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_LoadConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Reset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SerialPort_Modbus As SerialPort_Mono
    Friend WithEvents TextBox_Value As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel_Info As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TextBox_Revision As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox_SN As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel_RTS As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_DTR As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_DSR As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_CTS As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_View_Sandard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_View_Programmer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Monitor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
