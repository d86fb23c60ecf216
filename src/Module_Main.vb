Imports System.IO
Imports System.IO.Ports

''' <summary>
''' The start, the state and settings shared by the forms, and the Modbus RTU requests they send.
''' </summary>
Public Module Module_Main

#Region "State"
    ' A Modbus RTU frame is at most 256 bytes.
    Public Const RX_TXData_Max As Integer = 256
    Public TX_data(RX_TXData_Max - 1) As Byte
    Public RX_data(RX_TXData_Max - 1) As Byte
    Public TX_cnt As Integer
    Public RX_cnt As Integer
    Public Status_Edit As Boolean
    Public Error_Data_Received As Boolean
    Public Scanning_Run As Boolean
    Public Scanning_Data As Boolean
    Public Scanning_Send As Boolean
    Public CRC16Lo As Byte
    Public CRC16Hi As Byte
    Public Color_Indicator_Active As Color = Color.LimeGreen
    Public Color_Indicator_Deactive As Color = SystemColors.Control
    Public Color_TX_Text As Color = Color.Blue
    Public Color_RX_Text As Color = Color.DarkGreen
#End Region

#Region "Settings"
    Public Slave_ID_R As Integer
    Public Slave_ID_W As Integer
    Public Register_First As Integer
    Public Registers_N As Integer
    Public Ka As Single
    Public Kb As Single
    Public Limit As Single
    Public Unit As Integer
    Public Analisis As Integer
    Public BaudRate_W As Integer
    Public Modbus As Integer
    Public View_WorkDot As Boolean
    Public View_Unit As Boolean
    Public View_Level As Boolean
    Public View_Limit As Boolean
    Public View_Status As Boolean
    Public Relay As Boolean
    Public Buzzer As Boolean

    Public Const Register_Min As Integer = 40001
    Public Const Register_Max As Integer = 40014
    Public Const Register_N As Integer = 14
    Public Const Modbus_Min As Integer = 1
    Public Const Modbus_Max As Integer = 247
    Public Const Ka_Min As Single = -10000
    Public Const Ka_Max As Single = 10000
    Public Const Kb_Min As Single = -10000
    Public Const Kb_Max As Single = 10000
    Public Const Limit_Min As Single = -10000
    Public Const Limit_Max As Single = 10000

    ' Item numbers on the wire are 1-based indexes into these lists.
    Public Unit_A() As String = {"ppm", "%LEL", "%VOL", "mg/m3"}
    Public Analisis_A() As String = {"Above limit", "Below limit"}
    Public BaudRate_A() As String = {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"}
    Public Adapter_A() As String = {"USB - RS485", "RS232 - RS485"}
#End Region

    Public Sub Main()
        Settings_Load()
        SaveSetting(Application.ProductName, "Setup", "Run", "True")
        Application.Run(Form_Main)
    End Sub

    ''' <summary>
    ''' Loads section "Setup" under the names the forms save, with the designer's values as
    ''' defaults.
    ''' </summary>
    Public Sub Settings_Load()
        Slave_ID_R = Setup_Get("Slave_ID_R", "1")
        Slave_ID_W = Setup_Get("Slave_ID_W", "1")
        Register_First = Setup_Get("Register_First", Register_Min)
        Registers_N = Setup_Get("Registers_N", Register_N)
        Ka = Setup_Get("Ka", "1")
        Kb = Setup_Get("Kb", "1")
        Limit = Setup_Get("Limit", "1")
        Unit = Setup_Get("Unit_W", "1")
        Analisis = Setup_Get("Analisis", "1")
        BaudRate_W = Setup_Get("BaudRate_W", Array.IndexOf(BaudRate_A, "9600") + 1)
        Modbus = Setup_Get("Modbus", "1")
        View_WorkDot = Setup_Get("View_WorkDot", "True")
        View_Unit = Setup_Get("View_Unit", "True")
        View_Level = Setup_Get("View_Level", "True")
        View_Limit = Setup_Get("View_Limit", "True")
        View_Status = Setup_Get("View_Status", "True")
        Relay = Setup_Get("Relay", "True")
        Buzzer = Setup_Get("Buzzer", "True")
    End Sub

    Private Function Setup_Get(name As String, default_value As String) As String
        Return GetSetting(Application.ProductName, "Setup", name, default_value)
    End Function

#Region "Text"
    Public Function HexS(value As Integer) As String
        Return Hex(value).PadLeft(2, "0"c)
    End Function

    Public Function Double_Char(n As Integer) As String
        Return n.ToString("00")
    End Function
#End Region

#Region "Modbus RTU"
    ''' <summary>
    ''' Modbus CRC-16 (polynomial A001, start FFFF) of data(0) to data(count - 1), sent low byte
    ''' first.
    ''' </summary>
    Public Sub CRC(data() As Byte, count As Integer)
        Dim w As Integer = &HFFFF
        For i As Integer = 0 To count - 1
            w = w Xor data(i)
            For b As Integer = 1 To 8
                If (w And 1) <> 0 Then
                    w = (w >> 1) Xor &HA001
                Else
                    w >>= 1
                End If
            Next
        Next
        CRC16Lo = w And &HFF
        CRC16Hi = w >> 8
    End Sub

    ''' <summary>
    ''' True when RX_data(0) to RX_data(RX_cnt - 1) is not a good frame; message then holds the
    ''' status bar text.
    ''' </summary>
    Public Function Correct_Data_Received(ByRef message As String) As Boolean
        ' Slave ID, function and the two CRC bytes are the least a reply holds.
        If RX_cnt < 4 Then
            message = "Data received is too short"
            Return True
        End If
        CRC(RX_data, RX_cnt - 2)
        If RX_data(RX_cnt - 2) <> CRC16Lo Or RX_data(RX_cnt - 1) <> CRC16Hi Then
            message = "CRC error in data received"
            Return True
        End If
        message = ""
        Return False
    End Function

    ''' <summary>
    ''' True while RX_data(0) to RX_data(RX_cnt - 1) is shorter than the reply its function code
    ''' tells: 5 bytes for an exception, 8 for a write and 5 plus the byte count for a read. The
    ''' bytes of a reply come one at a time on the line, so an empty input buffer alone doesn't end
    ''' it.
    ''' </summary>
    Public Function Data_Received_Incomplete() As Boolean
        If RX_cnt < 3 Then Return True
        If (RX_data(1) And &H80) <> 0 Then Return RX_cnt < 5
        If RX_data(1) = 3 Then Return RX_cnt < 5 + RX_data(2)
        If RX_data(1) = 16 Then Return RX_cnt < 8
        Return False
    End Function

    ''' <summary>
    ''' Function 3: reads Registers_N registers from Register_First on Slave_ID_R.
    ''' </summary>
    Public Sub Request_R_Prepare()
        TX_cnt = 0
        TX_Add(Slave_ID_R)
        TX_Add(3)
        TX_Add_Word(Register_First - 40001)
        TX_Add_Word(Registers_N)
        TX_Add_CRC()
    End Sub

    ''' <summary>
    ''' Function 16: writes all Register_N registers from Register_Min on Slave_ID_W, laid out as
    ''' the read side decodes them.
    ''' </summary>
    Public Sub Request_W_Prepare()
        TX_cnt = 0
        TX_Add(Slave_ID_W)
        TX_Add(16)
        TX_Add_Word(Register_Min - 40001)
        TX_Add_Word(Register_N)
        TX_Add(2 * Register_N)
        ' 40001 to 40005: the name and the required data, read-only on a module.
        For Each b As Byte In New Byte() {&HA, &H71, 0, 0, &HFF, &HFF, 0, 0, &HFF, &HFF}
            TX_Add(b)
        Next
        ' 40006 to 40011: Ka, Kb and Limit, in the byte order BitConverter reads them back.
        For Each f As Single In New Single() {Ka, Kb, Limit}
            For Each b As Byte In BitConverter.GetBytes(f)
                TX_Add(b)
            Next
        Next
        TX_Add(Unit)
        TX_Add(Analisis)
        TX_Add(BaudRate_W)
        TX_Add(Modbus)
        TX_Add(0)
        TX_Add(If(View_WorkDot, 1, 0) Or If(View_Unit, 2, 0) Or If(View_Level, 4, 0) Or If(View_Limit, 8, 0) _
            Or If(View_Status, 16, 0) Or If(Relay, 32, 0) Or If(Buzzer, 64, 0))
        TX_Add_CRC()
    End Sub

    Private Sub TX_Add(value As Integer)
        TX_data(TX_cnt) = value And &HFF
        TX_cnt += 1
    End Sub

    Private Sub TX_Add_Word(value As Integer)
        TX_Add(value >> 8)
        TX_Add(value)
    End Sub

    Private Sub TX_Add_CRC()
        CRC(TX_data, TX_cnt)
        TX_Add(CRC16Lo)
        TX_Add(CRC16Hi)
    End Sub
#End Region

#Region "Controls"
    Public Sub ComboBox_Add_Values(combo As ComboBox, list() As String)
        combo.Items.Clear()
        combo.Items.AddRange(list)
    End Sub

    Public Sub Refresh_Com_Ports(combo As ComboBox)
        ComboBox_Add_Values(combo, SerialPort.GetPortNames())
    End Sub

    Public Sub Form_Position_And_Size_Get(form As Form)
        Dim s As String = GetSetting(Application.ProductName, "Position\" & form.Name, "Bounds", "")
        If s = "" Then Exit Sub
        Dim v() As String = s.Split(","c)
        form.Bounds = New Rectangle(v(0), v(1), v(2), v(3))
    End Sub

    Public Sub Form_Position_And_Size_Save(form As Form)
        If form.WindowState <> FormWindowState.Normal Then Exit Sub
        Dim r As Rectangle = form.Bounds
        SaveSetting(Application.ProductName, "Position\" & form.Name, "Bounds", String.Join(",", r.X, r.Y, r.Width, r.Height))
    End Sub

    ''' <summary>
    ''' Sets a status label's text on the thread of the strip that shows it, for the serial port's
    ''' handlers, which run on a worker thread.
    ''' </summary>
    Public Sub Status_Text_Invoke(label As ToolStripStatusLabel, text As String)
        label.Owner.Invoke(New MethodInvoker(Sub() label.Text = text))
    End Sub
#End Region

#Region "Menu"
    Private Const Config_Filter As String = "Config files (*.cfg)|*.cfg|All files (*.*)|*.*"

    ''' <summary>
    ''' Writes the settings of section "Setup" to a file, one name=value a line.
    ''' </summary>
    Public Sub Menu_File_SaveConfig()
        Using d As New SaveFileDialog With {.Filter = Config_Filter}
            If d.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim settings As String(,) = GetAllSettings(Application.ProductName, "Setup")
            Dim lines As New List(Of String)
            If settings IsNot Nothing Then
                For i As Integer = 0 To settings.GetUpperBound(0)
                    lines.Add(settings(i, 0) & "=" & settings(i, 1))
                Next
            End If
            File.WriteAllLines(d.FileName, lines)
        End Using
    End Sub

    ''' <summary>
    ''' Stores the settings of a file written by Menu_File_SaveConfig and reloads them. True when
    ''' a file was loaded.
    ''' </summary>
    Public Function Menu_File_LoadConfig() As Boolean
        Using d As New OpenFileDialog With {.Filter = Config_Filter}
            If d.ShowDialog() <> DialogResult.OK Then Return False
            For Each line As String In File.ReadAllLines(d.FileName)
                Dim p As Integer = line.IndexOf("="c)
                If p > 0 Then SaveSetting(Application.ProductName, "Setup", line.Substring(0, p), line.Substring(p + 1))
            Next
        End Using
        Settings_Load()
        Return True
    End Function

    ''' <summary>
    ''' Deletes the settings of section "Setup" and reloads the defaults. True when the user
    ''' agreed.
    ''' </summary>
    Public Function Menu_File_Reset() As Boolean
        If MsgBox("Reset all settings to their defaults?", vbQuestion + vbYesNo, Application.ProductName) <> vbYes Then Return False
        If GetAllSettings(Application.ProductName, "Setup") IsNot Nothing Then DeleteSetting(Application.ProductName, "Setup")
        Settings_Load()
        Return True
    End Function

    Public Sub Menu_View_Concise()
        Form_Mini.Show()
        Form_Main.Hide()
    End Sub

    Public Sub Menu_View_Detailed()
        Form_Main.Show()
        Form_Mini.Hide()
    End Sub

    Public Sub Menu_Monitor(owner As Form)
        ' The monitor polls through the detailed view, so the concise view hands it its port.
        If owner Is Form_Mini Then
            Dim port As Object = Form_Mini.ComboBox_COM.SelectedItem
            Menu_View_Detailed()
            Form_Main.ComboBox_COM.SelectedItem = port
            owner = Form_Main
        End If
        Form_Monitor.ShowDialog(owner)
    End Sub

    Public Sub Menu_About(owner As Form)
        MessageBox.Show(owner, Application.ProductName & " " & Application.ProductVersion, "About")
    End Sub
#End Region

End Module
