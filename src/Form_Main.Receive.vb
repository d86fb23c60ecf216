' Reads replies from a serial port, checks them and lays them out field by field in the read
' table. It also loads the port and form settings from stored application settings and prints the
' outgoing read request in hex. The DataReceived handler runs off the UI thread and collects one
' frame into RX_data. It sets Error_Data_Received and then hands the frame to Display on the UI
' thread through Invoke. DataGridView_Read_Data reads that same RX_data and does nothing while the
' error flag is set. Config raises Status_Edit while it fills the controls and ends by preparing
' and printing both requests.
Imports System.IO.Ports

Partial Public Class Form_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the read table with one row per field of the reply in RX_data: three header bytes,
    ''' then each register from Register_First on, then the two bytes after the data.
    ''' Register_counter is the row, i the byte offset and i_first the register being shown, and
    ''' every block advances all three together. The If blocks are in register order, so a reply
    ''' starting at 40003 falls through 40003, 40004 and onward until Data_Left runs out. A start
    ''' outside 40001 to 40014 skips every block, and the trailing bytes then land on row 3.
    ''' </summary>
    Private Sub DataGridView_Read_Data()

        ' Skipped when the last frame failed its check, so a bad reply leaves the previous table
        ' as it was.
        If Error_Data_Received Then Exit Sub

        Dim s As String
        Dim i As Integer
        Dim i_first As Integer
        Dim i_value As Integer
        Dim Data_Left As Integer
        Dim Register_counter As Integer

        i = 0
        i_first = Register_First
        Register_counter = 0

        ' Bytes 0 and 1 of the reply each get their own row, shown both as hex and as a number.
        i_value = RX_data(i)
        DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(i_value)
        DataGridView_Read.Rows(Register_counter).Cells("Values").Value = i_value
        i += 1
        Register_counter += 1
        i_value = RX_data(i)
        DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(i_value)
        DataGridView_Read.Rows(Register_counter).Cells("Values").Value = i_value
        i += 1
        Register_counter += 1

        ' Data_Left counts down the data bytes still to show, and a block is left through Data_End
        ' once it reaches zero.
        Data_Left = RX_data(i)
        DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(Data_Left)
        DataGridView_Read.Rows(Register_counter).Cells("Values").Value = Data_Left
        i += 1
        Register_counter += 1

        ' Register 40001 is shown as its two bytes in hex run together, not as a number.
        If i_first = 40001 Then
            DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1))
            DataGridView_Read.Rows(Register_counter).Cells("Values").Value = HexS(RX_data(i)) & HexS(RX_data(i + 1))
            i += 2
            Register_counter += 1

            i_first += 1
            Data_Left -= 2
            If Data_Left <= 0 Then GoTo Data_End
        End If
        If i_first = 40002 Then
            DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1))
            ' Integer registers are high byte first: high byte times 256 plus low byte, so bytes
            ' 0x01 0x2C give 300.
            DataGridView_Read.Rows(Register_counter).Cells("Values").Value = RX_data(i) * 256 + RX_data(i + 1)
            i += 2
            Register_counter += 1

            i_first += 1
            Data_Left -= 2
            If Data_Left <= 0 Then GoTo Data_End
        End If
        If i_first = 40003 Then
            DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1))
            DataGridView_Read.Rows(Register_counter).Cells("Values").Value = RX_data(i) * 256 + RX_data(i + 1)
            i += 2
            Register_counter += 1

            i_first += 1
            Data_Left -= 2
            If Data_Left <= 0 Then GoTo Data_End
        End If
        If i_first = 40004 Then
            ' A float spans two registers. With four or more bytes left, BitConverter.ToSingle
            ' decodes it in the machine's byte order. With only two left, as when the request ends
            ' halfway, that half is shown with Error. Either way i and i_first step by a whole
            ' float and Data_Left drops to zero or below, so Data_End is reached. Example:
            ' Register_First 40003 with byte count 6 uses 2 bytes at 40003, leaving 4, decodes the
            ' float from offsets 5 to 8 here, and ends with Data_Left 0.
            If Data_Left >= 4 Then
                DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1)) & " " & HexS(RX_data(i + 2)) & " " & HexS(RX_data(i + 3))
                DataGridView_Read.Rows(Register_counter).Cells("Values").Value = BitConverter.ToSingle(RX_data, i)
            Else
                DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1))
                DataGridView_Read.Rows(Register_counter).Cells("Values").Value = "Error"
            End If
            i += 4
            Register_counter += 1

            i_first += 2
            Data_Left -= 4
            If Data_Left <= 0 Then GoTo Data_End
        End If
        ' 40005 is the second half of the float at 40004, so a reply starting here has no whole
        ' value to decode.
        If i_first = 40005 Then
            DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1))
            DataGridView_Read.Rows(Register_counter).Cells("Values").Value = "Error"
            i += 2
            Register_counter += 1

            i_first += 1
            Data_Left -= 2
            If Data_Left <= 0 Then GoTo Data_End
        End If
        If i_first = 40006 Then
            ' Same float layout as 40004, so the same cut-short case applies.
            If Data_Left >= 4 Then
                DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1)) & " " & HexS(RX_data(i + 2)) & " " & HexS(RX_data(i + 3))
                DataGridView_Read.Rows(Register_counter).Cells("Values").Value = BitConverter.ToSingle(RX_data, i)
            Else
                DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1))
                DataGridView_Read.Rows(Register_counter).Cells("Values").Value = "Error"
            End If
            i += 4
            Register_counter += 1

            i_first += 2
            Data_Left -= 4
            If Data_Left <= 0 Then GoTo Data_End
        End If
        ' Like 40005, a start here is the tail of a float and is marked Error.
        If i_first = 40007 Then
            DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1))
            DataGridView_Read.Rows(Register_counter).Cells("Values").Value = "Error"
            i += 2
            Register_counter += 1

            i_first += 1
            Data_Left -= 2
            If Data_Left <= 0 Then GoTo Data_End
        End If
        If i_first = 40008 Then
            If Data_Left >= 4 Then
                DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1)) & " " & HexS(RX_data(i + 2)) & " " & HexS(RX_data(i + 3))
                DataGridView_Read.Rows(Register_counter).Cells("Values").Value = BitConverter.ToSingle(RX_data, i)
            Else
                DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1))
                DataGridView_Read.Rows(Register_counter).Cells("Values").Value = "Error"
            End If
            i += 4
            Register_counter += 1

            i_first += 2
            Data_Left -= 4
            If Data_Left <= 0 Then GoTo Data_End
        End If
        If i_first = 40009 Then
            DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1))
            DataGridView_Read.Rows(Register_counter).Cells("Values").Value = "Error"
            i += 2
            Register_counter += 1

            i_first += 1
            Data_Left -= 2
            If Data_Left <= 0 Then GoTo Data_End
        End If
        If i_first = 40010 Then
            If Data_Left >= 4 Then
                DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1)) & " " & HexS(RX_data(i + 2)) & " " & HexS(RX_data(i + 3))
                DataGridView_Read.Rows(Register_counter).Cells("Values").Value = BitConverter.ToSingle(RX_data, i)
            Else
                DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1))
                DataGridView_Read.Rows(Register_counter).Cells("Values").Value = "Error"
            End If
            i += 4
            Register_counter += 1

            i_first += 2
            Data_Left -= 4
            If Data_Left <= 0 Then GoTo Data_End
        End If
        If i_first = 40011 Then
            DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1))
            DataGridView_Read.Rows(Register_counter).Cells("Values").Value = "Error"
            i += 2
            Register_counter += 1

            i_first += 1
            Data_Left -= 2
            If Data_Left <= 0 Then GoTo Data_End
        End If
        ' Both bytes here are indices, not numbers.
        If i_first = 40012 Then
            DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1))

            ' The indices are 1-based: 1 maps to element 0 of Unit_A. A value of 0, or one past
            ' the array length, shows ERROR with the raw number instead of failing.
            i_value = RX_data(i)
            If i_value >= 1 And i_value <= Unit_A.Length Then
                s = Unit_A(i_value - 1) & " (" & i_value & ")"
            Else
                s = "ERROR" & " (" & i_value & ")"
            End If
            s = s & ", "
            i_value = RX_data(i + 1)
            If i_value >= 1 And i_value <= Analisis_A.Length Then
                s = s & Analisis_A(i_value - 1) & " (" & i_value & ")"
            Else
                s = s & "ERROR" & " (" & i_value & ")"
            End If
            DataGridView_Read.Rows(Register_counter).Cells("Values").Value = s

            i += 2
            Register_counter += 1

            i_first += 1
            Data_Left -= 2
            If Data_Left <= 0 Then GoTo Data_End
        End If
        If i_first = 40013 Then
            DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1))

            i_value = RX_data(i)
            ' The same 1-based lookup, this time into BaudRate_A.
            If i_value >= 1 And i_value <= BaudRate_A.Length Then
                s = BaudRate_A(i_value - 1) & " (" & i_value & ")"
            Else
                s = "ERROR" & " (" & i_value & ")"
            End If
            s = s & ", "
            i_value = RX_data(i + 1)
            ' The low byte is an address and is accepted only inside Modbus_Min to Modbus_Max
            ' inclusive.
            If i_value >= Modbus_Min And i_value <= Modbus_Max Then
                s = s & i_value
            Else
                s = s & "ERROR" & " (" & i_value & ")"
            End If
            DataGridView_Read.Rows(Register_counter).Cells("Values").Value = s

            i += 2
            Register_counter += 1

            i_first += 1
            Data_Left -= 2
            If Data_Left <= 0 Then GoTo Data_End
        End If
        If i_first = 40014 Then
            DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1))

            s = "Workdot = "
            ' Only the low byte carries flags. Bits 0 to 6 (values 1 to 64) are each shown as On
            ' or Off, so 0x05 reads Workdot On, Level On and the rest Off. The high byte appears
            ' only in the Bytes column.
            i_value = RX_data(i + 1)
            If (i_value And 1) <> 0 Then
                s = s & "On"
            Else
                s = s & "Off"
            End If

            s = s & ", Unit = "
            If (i_value And 2) <> 0 Then
                s = s & "On"
            Else
                s = s & "Off"
            End If

            s = s & ", Level = "
            If (i_value And 4) <> 0 Then
                s = s & "On"
            Else
                s = s & "Off"
            End If

            s = s & ", Limit = "
            If (i_value And 8) <> 0 Then
                s = s & "On"
            Else
                s = s & "Off"
            End If

            s = s & ", Status = "
            If (i_value And 16) <> 0 Then
                s = s & "On"
            Else
                s = s & "Off"
            End If

            s = s & ", Relay = "
            If (i_value And 32) <> 0 Then
                s = s & "On"
            Else
                s = s & "Off"
            End If
            s = s & ", Buzzer = "
            If (i_value And 64) <> 0 Then
                s = s & "On"
            Else
                s = s & "Off"
            End If

            DataGridView_Read.Rows(Register_counter).Cells("Values").Value = s

            i += 2
            Register_counter += 1

            i_first += 1
            ' As the last register, this block needs no jump and falls straight into Data_End.
            Data_Left -= 2
        End If
Data_End:
        ' A float cut short moved i two bytes past the data, so the place is taken from the byte count.
        i = 3 + RX_data(2)
        ' Example: byte count 4 gives i = 7, so the bytes at offsets 7 and 8 fill the final row.
        DataGridView_Read.Rows(Register_counter).Cells("Bytes").Value = HexS(RX_data(i)) & " " & HexS(RX_data(i + 1))
        DataGridView_Read.Rows(Register_counter).Cells("Values").Value = HexS(RX_data(i)) & HexS(RX_data(i + 1))
    End Sub
    ''' <summary>
    ''' Both send buttons follow the port's open state, so this has to be called again whenever the
    ''' port opens or closes.
    ''' </summary>
    Public Sub Send_Enabled()

        Dim v As Boolean

        v = SerialPort_Modbus.IsOpen
        Button_Send_R.Enabled = v
        Button_Send_W.Enabled = v

    End Sub

    ''' <summary>
    ''' Mirrors the modem control inputs: the DSR state is shown on ToolStripStatusLabel_DTR and the
    ''' CTS state on ToolStripStatusLabel_CTS.
    ''' </summary>
    Private Sub SerialPort_Modbus_PinChanged(sender As Object, e As SerialPinChangedEventArgs) Handles SerialPort_Modbus.PinChanged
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
    ''' Runs on the port's event thread. Any error jumps to label 10 and drops the bytes read so
    ''' far. That includes the TimeoutException ReadByte throws after ReadTimeout when a frame stops
    ''' short.
    ''' </summary>
    Private Sub SerialPort_Modbus_DataReceived(sender As Object, e As SerialDataReceivedEventArgs) Handles SerialPort_Modbus.DataReceived
        On Error GoTo 10
        Dim message As String = ""
        Do
            ' The bytes read until the reply their function code tells is complete and the buffer
            ' is empty are one frame.
            RX_cnt = 0
            ' And does not short-circuit here, so Data_Received_Incomplete is evaluated after
            ' every byte, even while more bytes are still waiting.
            Do
                ' ReadByte blocks until a byte arrives, which lets an incomplete frame wait for
                ' its remaining bytes.
                RX_data(RX_cnt) = SerialPort_Modbus.ReadByte
                RX_cnt += 1
                ' The check comes after the increment, so a frame reaching RX_TXData_Max bytes is
                ' abandoned and nothing is displayed.
                If RX_cnt >= RX_TXData_Max Then
                    Status_Text_Invoke(ToolStripStatusLabel_Info, "Exceeding the amount of data")
                    Exit Sub
                End If
            Loop Until SerialPort_Modbus.BytesToRead = 0 And Not Data_Received_Incomplete()
            ' True means the frame is bad, and the text left in message is shown in the status bar.
            Error_Data_Received = Correct_Data_Received(message)
            If Error_Data_Received Then Status_Text_Invoke(ToolStripStatusLabel_Info, message)
            ' Invoke waits until Display has finished on the UI thread, so the next frame cannot
            ' overwrite RX_data while it is shown. Bytes that arrived in the meantime are then
            ' read by the outer loop as a new frame.
            Invoke(New MethodInvoker(AddressOf Display))
        Loop Until SerialPort_Modbus.BytesToRead = 0
10:
    End Sub
    ''' <summary>
    ''' Acts only while a scan is running: a line error then sets Scanning_Send.
    ''' </summary>
    Private Sub SerialPort_Modbus_ErrorReceived(sender As Object, e As SerialErrorReceivedEventArgs) Handles SerialPort_Modbus.ErrorReceived
        If Scanning_Run Then Scanning_Send = True
    End Sub

    ''' <summary>
    ''' Loads stored settings into the port and the form controls, then rebuilds and prints the read
    ''' and write requests.
    ''' </summary>
    Private Sub Config()

        Dim i As Integer

        ' Status_Edit stays True until the controls are filled, so the column widths restored
        ' below are not saved again by DataGridView_Read_ColumnWidthChanged.
        Status_Edit = True
        ToolStripStatusLabel_Info.Text = "Please select COM port"
        ' The port is closed first because SerialPort does not allow buffer sizes to change while
        ' it is open.
        ClosePort()

        ' Each stored string is converted implicitly to the property's type, and a value that does
        ' not convert throws here.
        SerialPort_Modbus.BaudRate = GetSetting(Application.ProductName, "Setup", "BaudRate", "9600")
        SerialPort_Modbus.DataBits = GetSetting(Application.ProductName, "Setup", "DataBits", "8")
        ' Enum names are stored as text. The combo items further down use the same names, so
        ' ToString and Enum.Parse round-trip them.
        SerialPort_Modbus.StopBits = [Enum].Parse(GetType(StopBits), GetSetting(Application.ProductName, "Setup", "StopBits", "One"))
        SerialPort_Modbus.Parity = [Enum].Parse(GetType(Parity), GetSetting(Application.ProductName, "Setup", "Parity", "None"))
        SerialPort_Modbus.Handshake = [Enum].Parse(GetType(Handshake), GetSetting(Application.ProductName, "Setup", "Handshake", "None"))
        SerialPort_Modbus.DiscardNull = GetSetting(Application.ProductName, "Setup", "DiscardNull", "False")
        SerialPort_Modbus.DtrEnable = GetSetting(Application.ProductName, "Setup", "DtrEnable", "False")
        SerialPort_Modbus.RtsEnable = GetSetting(Application.ProductName, "Setup", "RtsEnable", "False")
        SerialPort_Modbus.ReadBufferSize = GetSetting(Application.ProductName, "Setup", "ReadBufferSize", "2048")
        SerialPort_Modbus.WriteBufferSize = GetSetting(Application.ProductName, "Setup", "WriteBufferSize", "2048")
        SerialPort_Modbus.ReadTimeout = GetSetting(Application.ProductName, "Setup", "ReadTimeout", "2000")
        SerialPort_Modbus.WriteTimeout = GetSetting(Application.ProductName, "Setup", "WriteTimeout", "2000")

        ComboBox_Add_Values(ComboBox_Adapter, Adapter_A)
        ComboBox_Adapter.Text = GetSetting(Application.ProductName, "Setup", "Adapter", Adapter_A(0))
        Refresh_Com_Ports(ComboBox_COM)
        ComboBox_Add_Values(ComboBox_BaudRate, BaudRate_A)
        ComboBox_BaudRate.Text = SerialPort_Modbus.BaudRate

        ComboBox_DataBits.Items.Clear()
        ComboBox_DataBits.Items.Add("5")
        ComboBox_DataBits.Items.Add("6")
        ComboBox_DataBits.Items.Add("7")
        ComboBox_DataBits.Items.Add("8")
        ComboBox_DataBits.Text = SerialPort_Modbus.DataBits

        ComboBox_StopBits.Items.Clear()
        ComboBox_StopBits.Items.Add("One")
        ComboBox_StopBits.Items.Add("Two")
        ComboBox_StopBits.Items.Add("OnePointFive")
        ComboBox_StopBits.Text = SerialPort_Modbus.StopBits.ToString

        ComboBox_Parity.Items.Clear()
        ComboBox_Parity.Items.Add("None")
        ComboBox_Parity.Items.Add("Odd")
        ComboBox_Parity.Items.Add("Even")
        ComboBox_Parity.Items.Add("Mark")
        ComboBox_Parity.Items.Add("Space")
        ComboBox_Parity.Text = SerialPort_Modbus.Parity.ToString

        ComboBox_Handshake.Items.Clear()
        ComboBox_Handshake.Items.Add("None")
        ComboBox_Handshake.Items.Add("RequestToSend")
        ComboBox_Handshake.Items.Add("RequestToSendXOnXOff")
        ComboBox_Handshake.Items.Add("XOnXOff")
        ComboBox_Handshake.Text = SerialPort_Modbus.Handshake.ToString

        CheckBox_DiscardNull.Checked = SerialPort_Modbus.DiscardNull
        CheckBox_DtrEnable.Checked = SerialPort_Modbus.DtrEnable
        CheckBox_RtsEnable.Checked = SerialPort_Modbus.RtsEnable

        NumericUpDown_ReadBufferSize.Value = SerialPort_Modbus.ReadBufferSize

        NumericUpDown_WriteBufferSize.Value = SerialPort_Modbus.WriteBufferSize

        NumericUpDown_ReadTimeout.Value = SerialPort_Modbus.ReadTimeout

        NumericUpDown_WriteTimeout.Value = SerialPort_Modbus.WriteTimeout

        TextBox_Remark_R.Text = GetSetting(Application.ProductName, "Setup", "Remark_User_R", "")
        TextBox_Remark_W.Text = GetSetting(Application.ProductName, "Setup", "Remark_User_W", "")

        ComboBox_SlaveID_R.Items.Clear()
        ComboBox_SlaveID_W.Items.Clear()
        ComboBox_Modbus.Items.Clear()

        ' The three address lists share the range Modbus_Min to Modbus_Max inclusive.
        For i = Modbus_Min To Modbus_Max
            ComboBox_SlaveID_R.Items.Add(i)
            ComboBox_SlaveID_W.Items.Add(i)
            ComboBox_Modbus.Items.Add(i)
        Next
        ComboBox_SlaveID_R.Text = Slave_ID_R
        ComboBox_SlaveID_W.Text = Slave_ID_W
        ComboBox_Modbus.Text = Modbus

        NumericUpDown_Register_First.Minimum = Register_Min
        NumericUpDown_Register_First.Maximum = Register_Max
        NumericUpDown_Register_First.Value = Register_First

        NumericUpDown_Registers_N.Maximum = Register_N
        NumericUpDown_Registers_N.Value = Registers_N

        Dim s As String
        For i = 0 To DataGridView_Read.ColumnCount - 1
            s = GetSetting(Application.ProductName, "Setup\Tables\Read", "Column_Width_" & DataGridView_Read.Columns(i).Name, "")
            ' Only columns with a saved width are changed; an empty string means no width was ever
            ' saved.
            If s <> "" Then DataGridView_Read.Columns.Item(i).Width = s
        Next

        TextBox_RegisterFirst_W.Text = Register_Min
        TextBox_Register_N_W.Text = Register_N

        TextBox_Sensor_Ka.Text = Ka
        TextBox_Sensor_Kb.Text = Kb
        TextBox_Limit.Text = Limit

        ComboBox_Add_Values(ComboBox_Unit, Unit_A)
        ' Unit, Analisis and BaudRate_W are 1-based, like the indices decoded in
        ' DataGridView_Read_Data, so one is subtracted to get the list position.
        ComboBox_Unit.SelectedIndex = Unit - 1

        ComboBox_Add_Values(ComboBox_Analisis, Analisis_A)
        ComboBox_Analisis.SelectedIndex = Analisis - 1

        ComboBox_Add_Values(ComboBox_BaudRate_W, BaudRate_A)
        ComboBox_BaudRate_W.SelectedIndex = BaudRate_W - 1

        CheckBox_View_WorkDot.Checked = View_WorkDot
        CheckBox_View_Unit.Checked = View_Unit
        CheckBox_View_Level.Checked = View_Level
        CheckBox_View_Limit.Checked = View_Limit
        CheckBox_View_Status.Checked = View_Status

        CheckBox_Relay.Checked = Relay
        CheckBox_Buzzer.Checked = Buzzer

        Status_Edit = False

        ' Each Text_Out step prints only what its Prepare step has just built, so the pairs must
        ' run in this order.
        Request_R_Prepare()
        Request_R_Text_Out()
        DataGridView_Read_Config()

        Request_W_Prepare()
        Request_W_Text_Out()
    End Sub

    ''' <summary>
    ''' Saves each column width under the column's name, which is where Config reads it back.
    ''' Nothing is saved while Status_Edit is raised.
    ''' </summary>
    Private Sub DataGridView_Read_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles DataGridView_Read.ColumnWidthChanged
        If Status_Edit Then Exit Sub
        SaveSetting(Application.ProductName, "Setup\Tables\Read", "Column_Width_" & e.Column.Name, e.Column.Width)
    End Sub
    Private Sub ToolStripMenuItem_View_Standard_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem_View_Standard.Click
        Menu_View_Concise()
    End Sub
    Private Sub ToolStripMenuItem_Monitor_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Monitor.Click
        Menu_Monitor(Me)
    End Sub
    Private Sub ToolStripMenuItem_About_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem_About.Click
        Menu_About(Me)
    End Sub
    ''' <summary>
    ''' Prints TX_data(0) to TX_data(TX_cnt - 1) through HexS, with single spaces between them. Byte
    ''' 0 is written first without a leading space, so with TX_cnt 0 or 1 the box still shows byte 0
    ''' alone.
    ''' </summary>
    Private Sub Request_R_Text_Out()

        Dim y As Integer

        TextBox_Request_R.Text = HexS(TX_data(0))
        For y = 1 To TX_cnt - 1
            TextBox_Request_R.AppendText(" " & HexS(TX_data(y)))
        Next
    End Sub
End Class
