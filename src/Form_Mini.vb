' Lets the user open a serial port, read one device's settings block into the form's fields and
' write edited settings back, keeping each edited value in the application's stored settings.
' Config fills all controls from the shared setting variables with Status_Edit set, so the change
' handlers, which save each value as it is edited, stay silent during the fill. Read and Write
' have a prepare routine build the request in TX_data and then send it. The reply is gathered into
' RX_data and checked on the serial port's event thread, then Display decodes it on the UI thread.
' Scanning_Run decides what Display does: False lets it fill the fields, True only raises
' Scanning_Data.
Imports System.Threading
Imports System.Math

Public Class Form_Mini
    ''' <summary>
    ''' Showing the form reloads every control from the stored settings; hiding it closes the serial
    ''' port.
    ''' </summary>
    Private Sub Form_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Config()
        Else
            ClosePort()
        End If
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Form_Position_And_Size_Get(Me)
    End Sub

    Private Sub Form_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        Send_Enabled()
    End Sub

    ''' <summary>
    ''' Closing this form while the main form is hidden records Run as False and stops the whole
    ''' process with End; otherwise only this form goes away.
    ''' </summary>
    Private Sub Form_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Closed
        ClosePort()
        Form_Position_And_Size_Save(Me)
        If Not Form_Main.Visible Then
            SaveSetting(Application.ProductName, "Setup", "Run", "False")
            End
        End If
    End Sub

    ''' <summary>
    ''' Status_Edit stays True for the whole fill so that setting Text, SelectedIndex and Checked
    ''' below does not run the handlers' SaveSetting calls; it must be cleared last. GetSetting
    ''' returns strings, which VB converts on assignment to BaudRate and ReadTimeout, with defaults
    ''' of 9600 baud and 2000 ms.
    ''' </summary>
    Private Sub Config()
        Status_Edit = True
        ToolStripStatusLabel_Info.Text = "Please select COM port"
        SerialPort_Modbus.BaudRate = GetSetting(Application.ProductName, "Setup", "BaudRate", "9600")
        SerialPort_Modbus.ReadTimeout = GetSetting(Application.ProductName, "Setup", "ReadTimeout", "2000")
        ComboBox_Add_Values(ComboBox_Adapter, Adapter_A)
        ComboBox_Adapter.Text = GetSetting(Application.ProductName, "Setup", "Adapter", Adapter_A(0))

        Refresh_Com_Ports(ComboBox_COM)
        ComboBox_Add_Values(ComboBox_BaudRate, BaudRate_A)

        ComboBox_BaudRate.Text = SerialPort_Modbus.BaudRate
        ComboBox_SlaveID_RW.Items.Clear()
        ComboBox_Modbus.Items.Clear()
        ' Both slave-ID lists get the same values, Modbus_Min to Modbus_Max inclusive.
        For Slave_ID_Cnt = Modbus_Min To Modbus_Max
            ComboBox_SlaveID_RW.Items.Add(Slave_ID_Cnt)
            ComboBox_Modbus.Items.Add(Slave_ID_Cnt)
        Next
        ComboBox_SlaveID_RW.Text = Slave_ID_R

        TextBox_Sensor_Ka.Text = Ka
        TextBox_Sensor_Kb.Text = Kb
        TextBox_Limit.Text = Limit

        ComboBox_Add_Values(ComboBox_Unit, Unit_A)
        ' Stored choices are 1-based and combo indices are 0-based: Unit 1 selects item 0 and Unit
        ' 3 selects item 2. The SelectedIndexChanged handlers add the 1 back.
        ComboBox_Unit.SelectedIndex = Unit - 1
        ComboBox_Add_Values(ComboBox_Analisis, Analisis_A)
        ComboBox_Analisis.SelectedIndex = Analisis - 1

        ComboBox_Add_Values(ComboBox_BaudRate_W, BaudRate_A)
        ComboBox_BaudRate_W.SelectedIndex = BaudRate_W - 1
        ComboBox_Modbus.SelectedIndex = Modbus - 1

        CheckBox_View_WorkDot.Checked = View_WorkDot
        CheckBox_View_Unit.Checked = View_Unit
        CheckBox_View_Level.Checked = View_Level
        CheckBox_View_Limit.Checked = View_Limit
        CheckBox_View_Status.Checked = View_Status
        CheckBox_Relay.Checked = Relay
        CheckBox_Buzzer.Checked = Buzzer
        Status_Edit = False
    End Sub
    Private Sub ToolStripMenuItem_Refresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_Refresh.Click
        Refresh_Com_Ports(ComboBox_COM)
    End Sub
    Private Sub ToolStripMenuItem_Break_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_Break.Click
        If SerialPort_Modbus.IsOpen Then
            SerialPort_Modbus.BreakState = True
            ' The break lasts the time of 11 bits in milliseconds plus 10 ms. At 9600 baud, 11000
            ' / 9600 is about 1.15; adding 10 gives 11.15, which the conversion to Integer rounds
            ' to 11 ms.
            Thread.Sleep(11000 / SerialPort_Modbus.BaudRate + 10)
            SerialPort_Modbus.BreakState = False
        End If
    End Sub
    Private Sub ToolStripMenuItem_SaveConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_SaveConfig.Click
        Menu_File_SaveConfig()
    End Sub

    Private Sub ToolStripMenuItem_LoadConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_LoadConfig.Click
        ' The controls are refilled from the shared variables only when the load reports success;
        ' the reset below follows the same rule.
        If Menu_File_LoadConfig() Then
            Config()
        End If
    End Sub

    Private Sub ToolStripMenuItem_Reset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_Reset.Click
        If Menu_File_Reset() Then
            Config()
        End If
    End Sub

    Private Sub ToolStripMenuItem_View_Programmer_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem_View_Programmer.Click
        Menu_View_Detailed()
    End Sub

    Private Sub ToolStripMenuItem_Monitor_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Monitor.Click
        Menu_Monitor(Me)
    End Sub

    Private Sub ToolStripMenuItem_About_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem_About.Click
        Menu_About(Me)
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_Exit.Click
        Me.Close()
    End Sub

    Private Sub Button_Read_Click(sender As Object, e As EventArgs) Handles Button_Read.Click
        ' Clearing Scanning_Run sends the reply to the fields instead of only flagging
        ' Scanning_Data. The fields are emptied first, so a reply that fails its check or never
        ' completes leaves them blank rather than showing old values.
        Scanning_Run = False
        Clear_Fields()
        ' Display decodes a full reply, whatever range the detailed view asks for.
        Register_First = Register_Min
        Registers_N = Register_N
        Request_R_Prepare()
        If TX_Data_Send() Then
            ToolStripStatusLabel_Info.Text = "Data read"
        End If
    End Sub
    Private Sub Clear_Fields()
        TextBox_Name.Text = ""
        TextBox_SN.Text = ""
        TextBox_Revision.Text = ""
        TextBox_Value.Text = ""
        TextBox_Sensor_Ka.Text = ""
        TextBox_Sensor_Kb.Text = ""
        TextBox_Limit.Text = ""

        ComboBox_Unit.SelectedIndex = -1
        ComboBox_Analisis.SelectedIndex = -1
        ComboBox_BaudRate_W.SelectedIndex = -1
        ComboBox_Modbus.SelectedIndex = -1

        CheckBox_View_WorkDot.Checked = False
        CheckBox_View_Unit.Checked = False
        CheckBox_View_Level.Checked = False
        CheckBox_View_Limit.Checked = False
        CheckBox_View_Status.Checked = False
        CheckBox_Relay.Checked = False
        CheckBox_Buzzer.Checked = False
    End Sub

    ''' <summary>
    ''' Sends the first TX_cnt bytes of TX_data, which the prepare call before it must have filled.
    ''' Returns True only when Write returns without an exception. A closed port also ends a write
    ''' cycle by clearing Scanning_Run.
    ''' </summary>
    Private Function TX_Data_Send() As Boolean
        If SerialPort_Modbus.IsOpen Then
            Try
                SerialPort_Modbus.Write(TX_data, 0, TX_cnt)
                Return True
            Catch ex As Exception
                ToolStripStatusLabel_Info.Text = ex.Message + "  Check CTS signal or set Flow Control to None"
                Return False
            End Try
        Else
            ToolStripStatusLabel_Info.Text = "COM port is closed, please select a COM port"
            If Scanning_Run Then
                Scanning_Run = False
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Runs on the serial port's own event thread, not the UI thread. On Error sends any exception
    ''' to the Err label, which drops the partial frame without a status message. A ReadByte
    ''' timeout, when fewer bytes arrive than the frame needs, is one such exception.
    ''' </summary>
    Private Sub SerialPort_Modbus_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort_Modbus.DataReceived
    On Error GoTo Err
Start:
        ' RX_cnt is reset for each frame, so each pass through Start overwrites RX_data from index
        ' 0.
        RX_cnt = 0
        ' A frame ends when the reply its function code tells is complete and the input buffer is
        ' empty; ReadByte waits up to the ReadTimeout for each byte still due.
        Do
            RX_data(RX_cnt) = SerialPort_Modbus.ReadByte
            RX_cnt = RX_cnt + 1
            ' At RX_TXData_Max the handler returns without checking or displaying, and bytes still
            ' buffered are not read here.
            If (RX_cnt >= RX_TXData_Max) Then
                Status_Text_Invoke(ToolStripStatusLabel_Info, "Exceeding the amount of data")
                Exit Sub
            End If
        Loop While SerialPort_Modbus.BytesToRead() <> 0 Or Data_Received_Incomplete()
        Dim message As String = ""
        Error_Data_Received = Correct_Data_Received(message)
        ' Display is invoked whether or not the check reported an error; it leaves the fields of a
        ' bad frame as they are. Status and fields are set on the UI thread.
        If Error_Data_Received Then
            Status_Text_Invoke(ToolStripStatusLabel_Info, message)
        End If
        ' Invoke blocks until Display has finished on the UI thread. RX_data and
        ' Error_Data_Received therefore cannot be refilled by the next frame while Display is
        ' decoding them.
        Me.Invoke(New MethodInvoker(AddressOf Display))
        ' Bytes already waiting are treated as a further frame and parsed from Start.
        If SerialPort_Modbus.BytesToRead() <> 0 Then GoTo Start
        Exit Sub
Err:
    End Sub
    ''' <summary>
    ''' Shows the input pin states: the DTR label's colour follows DsrHolding and the CTS label's
    ''' colour follows CtsHolding.
    ''' </summary>
    Private Sub SerialPort_Modbus_PinChanged(ByVal sender As Object, ByVal e As System.IO.Ports.SerialPinChangedEventArgs) Handles SerialPort_Modbus.PinChanged
        If SerialPort_Modbus.DsrHolding Then
            ToolStripStatusLabel_DTR.BackColor = Color_Indicator_Active
        Else
            ToolStripStatusLabel_DTR.BackColor = Color_Indicator_Deactive
        End If
        If SerialPort_Modbus.CtsHolding Then
            ToolStripStatusLabel_CTS.BackColor = Color_Indicator_Active
        Else
            ToolStripStatusLabel_CTS.BackColor = Color_Indicator_Deactive
        End If
    End Sub
    ''' <summary>
    ''' Decodes RX_data by fixed byte offsets. Byte 0 is the responding address. Bytes 5-6 and 7-8
    ''' are 16-bit numbers with the high byte first, so &amp;H01 &amp;H2C gives 1*256+44 = 300.
    ''' Four-byte floats start at 9, 13, 17 and 21 and are read by BitConverter in the machine's
    ''' byte order. Bytes 25 to 27 are 1-based list choices.
    ''' </summary>
    Private Sub Display()
        ' During a write cycle the reply is only signalled through Scanning_Data, and the edited
        ' fields are left as they are.
        If Scanning_Run Then
            Scanning_Data = True
            Exit Sub
        End If
        ' A frame that failed its check is neither shown nor saved.
        If Error_Data_Received Then Exit Sub
        ComboBox_Modbus.Text = RX_data(0)
        ' The two name bytes are joined as HexS text with no separator.
        TextBox_Name.Text = HexS(RX_data(3)) + HexS(RX_data(4))
        TextBox_SN.Text = RX_data(5) * &H100 + RX_data(6)
        TextBox_Revision.Text = RX_data(7) * &H100 + RX_data(8)
        ' Because Status_Edit is False here, setting these texts runs the TextChanged handlers, so
        ' in-range values are also stored as Ka, Kb and Limit.
        TextBox_Value.Text = BitConverter.ToSingle(RX_data, 9)
        TextBox_Sensor_Ka.Text = BitConverter.ToSingle(RX_data, 13)
        TextBox_Sensor_Kb.Text = BitConverter.ToSingle(RX_data, 17)
        TextBox_Limit.Text = BitConverter.ToSingle(RX_data, 21)
        ' A byte of 0 gives index -1, which clears the selection. A byte past the list's end
        ' throws, and Invoke passes that exception back to the receive handler's On Error.
        ComboBox_Unit.SelectedIndex = RX_data(25) - 1
        ComboBox_Analisis.SelectedIndex = RX_data(26) - 1
        ComboBox_BaudRate_W.SelectedIndex = RX_data(27) - 1
        ComboBox_Modbus.Text = RX_data(28)

        ' Byte 30 is a bit mask with one bit per checkbox, from &H01 to &H40. For example, &H25
        ' checks WorkDot, Level and Relay and clears the rest. Each assignment also runs the
        ' CheckedChanged handler, which saves the flag.
        If (RX_data(30) And &H01) <> 0 Then
            CheckBox_View_WorkDot.Checked = True
        Else
            CheckBox_View_WorkDot.Checked = False
        End If
        If (RX_data(30) And &H02) <> 0 Then
            CheckBox_View_Unit.Checked = True
        Else
            CheckBox_View_Unit.Checked = False
        End If
        If (RX_data(30) And &H04) <> 0 Then
            CheckBox_View_Level.Checked = True
        Else
            CheckBox_View_Level.Checked = False
        End If
        If (RX_data(30) And &H08) <> 0 Then
            CheckBox_View_Limit.Checked = True
        Else
            CheckBox_View_Limit.Checked = False
        End If
        If (RX_data(30) And &H10) <> 0 Then
            CheckBox_View_Status.Checked = True
        Else
            CheckBox_View_Status.Checked = False
        End If
        If (RX_data(30) And &H20) <> 0 Then
            CheckBox_Relay.Checked = True
        Else
            CheckBox_Relay.Checked = False
        End If
        If (RX_data(30) And &H40) <> 0 Then
            CheckBox_Buzzer.Checked = True
        Else
            CheckBox_Buzzer.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Setting Scanning_Run first means the device's reply to the write only sets Scanning_Data and
    ''' does not overwrite the fields.
    ''' </summary>
    Private Sub Button_Write_Click(sender As Object, e As EventArgs) Handles Button_Write.Click
        If Detect_Correct_Data() Then
            Scanning_Run = True
            Request_W_Prepare()
            If TX_Data_Send() Then
                ToolStripStatusLabel_Info.Text = "Data write"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Status_Edit guards this and every handler below, so nothing is saved while Config is filling
    ''' the controls.
    ''' </summary>
    Private Sub ComboBox_Adapter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Adapter.SelectedIndexChanged
        If Status_Edit = False Then
            SaveSetting(Application.ProductName, "Setup", "Adapter", sender.text)
        End If
    End Sub

    ''' <summary>
    ''' The new rate is applied to the port at once, even while it is open, and then saved.
    ''' </summary>
    Private Sub ComboBox_BaudRate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_BaudRate.SelectedIndexChanged
        If Status_Edit = False Then
            SerialPort_Modbus.BaudRate = ComboBox_BaudRate.Text
            SaveSetting(Application.ProductName, "Setup", "BaudRate", SerialPort_Modbus.BaudRate)
        End If
    End Sub

    ''' <summary>
    ''' One choice sets both the read and the write slave IDs to the same value, and each is stored
    ''' under its own key.
    ''' </summary>
    Private Sub ComboBox_SlaveID_RW_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_SlaveID_RW.SelectedIndexChanged
        If Status_Edit = False Then
            Slave_ID_R = sender.Text
            Slave_ID_W = sender.Text
            SaveSetting(Application.ProductName, "Setup", "Slave_ID_R", Slave_ID_R)
            SaveSetting(Application.ProductName, "Setup", "Slave_ID_W", Slave_ID_W)
        End If
    End Sub

    Private Function Detect_Correct_Data() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Text that is not numeric, or lies outside Ka_Min to Ka_Max, leaves Ka and its stored value
    ''' unchanged. Zero is refused even inside the range, so 0 is never saved as Ka.
    ''' </summary>
    Private Sub TextBox_Sensor_Ka_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Sensor_Ka.TextChanged
        If Status_Edit = False Then
            If IsNumeric(sender.text) Then
                Dim d As Single = sender.text
                If d >= Ka_Min And d <= Ka_Max AndAlso d <> 0 Then
                    Ka = d
                    SaveSetting(Application.ProductName, "Setup", "Ka", Ka)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as Ka, except that zero is accepted when Kb_Min to Kb_Max includes it.
    ''' </summary>
    Private Sub TextBox_Sensor_Kb_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Sensor_Kb.TextChanged
        If Status_Edit = False Then
            If IsNumeric(sender.text) Then
                Dim d As Single = sender.text
                If d >= Kb_Min And d <= Kb_Max Then
                    Kb = d
                    SaveSetting(Application.ProductName, "Setup", "Kb", Kb)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Out-of-range or non-numeric text keeps the previous Limit.
    ''' </summary>
    Private Sub TextBox_Limit_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Limit.TextChanged
        If Status_Edit = False Then
            If IsNumeric(sender.text) Then
                Dim d As Single = sender.text
                If d >= Limit_Min And d <= Limit_Max Then
                    Limit = d
                    SaveSetting(Application.ProductName, "Setup", "Limit", Limit)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' SelectedIndex + 1 turns the 0-based index back into the stored 1-based choice, so a cleared
    ''' selection (-1) stores 0. This value is saved under the key Unit_W.
    ''' </summary>
    Private Sub ComboBox_Unit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Unit.SelectedIndexChanged
        If Status_Edit = False Then
            Unit = ComboBox_Unit.SelectedIndex + 1
            SaveSetting(Application.ProductName, "Setup", "Unit_W", Unit)
        End If
    End Sub
    Private Sub ComboBox_Analisis_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Analisis.SelectedIndexChanged
        If Status_Edit = False Then
            Analisis = ComboBox_Analisis.SelectedIndex + 1
            SaveSetting(Application.ProductName, "Setup", "Analisis", Analisis)
        End If
    End Sub

    Private Sub ComboBox_BaudRate_W_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_BaudRate_W.SelectedIndexChanged
        If Status_Edit = False Then
            BaudRate_W = ComboBox_BaudRate_W.SelectedIndex + 1
            SaveSetting(Application.ProductName, "Setup", "BaudRate_W", BaudRate_W)
        End If
    End Sub

    Private Sub ComboBox_Modbus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Modbus.SelectedIndexChanged
        If Status_Edit = False Then
            Modbus = ComboBox_Modbus.SelectedIndex + 1
            SaveSetting(Application.ProductName, "Setup", "Modbus", Modbus)
        End If
    End Sub

    ''' <summary>
    ''' Each checkbox handler copies Checked into its shared flag and saves it under a key named
    ''' like the flag.
    ''' </summary>
    Private Sub CheckBox_View_WorkDot_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_View_WorkDot.CheckedChanged
        If Status_Edit = False Then
            View_WorkDot = CheckBox_View_WorkDot.Checked
            SaveSetting(Application.ProductName, "Setup", "View_WorkDot", View_WorkDot)
        End If
    End Sub

    Private Sub CheckBox_View_Unit_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_View_Unit.CheckedChanged
        If Status_Edit = False Then
            View_Unit = CheckBox_View_Unit.Checked
            SaveSetting(Application.ProductName, "Setup", "View_Unit", View_Unit)
        End If
    End Sub

    Private Sub CheckBox_View_Level_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_View_Level.CheckedChanged
        If Status_Edit = False Then
            View_Level = CheckBox_View_Level.Checked
            SaveSetting(Application.ProductName, "Setup", "View_Level", View_Level)
        End If
    End Sub

    Private Sub CheckBox_View_Limit_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_View_Limit.CheckedChanged
        If Status_Edit = False Then
            View_Limit = CheckBox_View_Limit.Checked
            SaveSetting(Application.ProductName, "Setup", "View_Limit", View_Limit)
        End If
    End Sub

    Private Sub CheckBox_View_Status_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_View_Status.CheckedChanged
        If Status_Edit = False Then
            View_Status = CheckBox_View_Status.Checked
            SaveSetting(Application.ProductName, "Setup", "View_Status", View_Status)
        End If
    End Sub

    Private Sub CheckBox_Relay_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Relay.CheckedChanged
        If Status_Edit = False Then
            Relay = CheckBox_Relay.Checked
            SaveSetting(Application.ProductName, "Setup", "Relay", Relay)
        End If
    End Sub

    Private Sub CheckBox_Buzzer_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Buzzer.CheckedChanged
        If Status_Edit = False Then
            Buzzer = CheckBox_Buzzer.Checked
            SaveSetting(Application.ProductName, "Setup", "Buzzer", Buzzer)
        End If
    End Sub

    ''' <summary>
    ''' Reopens the serial port on the chosen name. An open port first has RTS and DTR dropped and
    ''' is closed; DoEvents then lets pending UI messages run, and a 200 ms pause follows before the
    ''' new Open.
    ''' </summary>
    Private Sub ComboBox_COM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_COM.SelectedIndexChanged
        If Status_Edit Then
            Exit Sub
        End If
        If ComboBox_COM.Text = "" Then
            Exit Sub
        End If
        ToolStripStatusLabel_RTS.BackColor = Color_Indicator_Deactive
        ToolStripStatusLabel_DTR.BackColor = Color_Indicator_Deactive

        If SerialPort_Modbus.IsOpen Then
            SerialPort_Modbus.RtsEnable = False
            SerialPort_Modbus.DtrEnable = False
            ClosePort()
            Application.DoEvents()
            Thread.Sleep(200)
        End If
        SerialPort_Modbus.PortName = ComboBox_COM.Text
        SerialPort_Modbus.BaudRate = ComboBox_BaudRate.Text
        ' A failed Open only reports its message, and the RTS and DTR indicators stay inactive.
        Try
            SerialPort_Modbus.Open()
        Catch EX As Exception
            ToolStripStatusLabel_Info.Text = EX.Message
        End Try
        ' The combo is set back from the port's BaudRate whether or not Open succeeded.
        ComboBox_BaudRate.Text = SerialPort_Modbus.BaudRate.ToString
        ' RTS and DTR are raised only on an open port; Send_Enabled then enables the Read and
        ' Write buttons.
        If SerialPort_Modbus.IsOpen Then
            SerialPort_Modbus.RtsEnable = True
            ToolStripStatusLabel_RTS.BackColor = Color_Indicator_Active
            SerialPort_Modbus.DtrEnable = True
            ToolStripStatusLabel_DTR.BackColor = Color_Indicator_Active
            Send_Enabled()
            ToolStripStatusLabel_Info.Text = "Selected COM port"
        End If
    End Sub
    ''' <summary>
    ''' Close is called only on an open port, so the repeated calls from hiding and from closing the
    ''' form do nothing more.
    ''' </summary>
    Private Sub ClosePort()
        If SerialPort_Modbus.IsOpen Then
            SerialPort_Modbus.Close()
        End If
    End Sub
    ''' <summary>
    ''' The Read and Write buttons follow IsOpen. This runs when the form is activated and after a
    ''' port opens.
    ''' </summary>
    Private Sub Send_Enabled()
        Dim temp_status As Boolean = SerialPort_Modbus.IsOpen
        Button_Read.Enabled = temp_status
        Button_Write.Enabled = temp_status
    End Sub


End Class
