' Keeps the serial port object, the saved settings and the Modbus request previews in step with
' the form's controls. Each control handler does nothing while Status_Edit is True. Otherwise it
' copies the new value to SerialPort_Modbus or to a shared variable and stores it under the
' application's "Setup" settings with SaveSetting. Choosing a COM port reopens the port using the
' current control values. Read-request fields rebuild the read request, its text and the read
' grid, while write-request fields rebuild only the write request and its text. Showing the form
' runs Config, and hiding or closing it releases the port.
Imports System.IO.Ports

Partial Public Class Form_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VisibleChanged fires both when the form appears and when it is hidden, so the port is
    ''' configured each time the form is shown and closed each time it is hidden.
    ''' </summary>
    Private Sub Form_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            Config()
        Else
            ClosePort()
        End If
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown is raised only the first time the form is displayed, so the saved position and
        ' size are restored once, not on every re-show.
        Form_Position_And_Size_Get(Me)
    End Sub

    Private Sub Form_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' Runs on every activation, so Send_Enabled is re-evaluated whenever the user returns to
        ' this window.
        Send_Enabled()
    End Sub

    Private Sub Form_Main_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Dim Remark_Text As String
        ' Each grid row's remark is saved under a key built from its 1-based row number: row index
        ' 2 becomes Double_Char(3) + "_Remark".
        For row As Integer = 0 To DataGridView_Read.RowCount - 1
            Remark_Text = DataGridView_Read.Rows(row).Cells("Remark").Value
            ' A remark cell that was never filled holds Nothing, and it is stored as an empty
            ' string.
            If IsNothing(Remark_Text) Then Remark_Text = ""
            SaveSetting(Application.ProductName, "Setup\Tables\Read", Double_Char(row + 1) + "_Remark", Remark_Text)
        Next
        ' The port is released before the window geometry is saved and before the application may
        ' end below.
        ClosePort()
        Form_Position_And_Size_Save(Me)
        ' The process ends here only when Form_Mini is not showing, after recording Run as
        ' "False". If the mini form is visible, the application keeps running.
        If Form_Mini.Visible = False Then
            SaveSetting(Application.ProductName, "Setup", "Run", "False")
            End
        End If
    End Sub

    Private Sub ComboBox_Adapter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Adapter.SelectedIndexChanged
        If Status_Edit = False Then
            ' sender.text is late-bound, so the saved value is whatever text the combo box shows.
            SaveSetting(Application.ProductName, "Setup", "Adapter", sender.text)
        End If
    End Sub

    Private Sub ComboBox_COM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_COM.SelectedIndexChanged
        If Status_Edit = False Then                                                         ' Только за исключением редактирования интерфейса
            ' With no port name selected, nothing changes and an already open port stays open.
            If ComboBox_COM.Text <> "" Then
                ToolStripStatusLabel_RTS.BackColor = Color_Indicator_Deactive
                ToolStripStatusLabel_DTR.BackColor = Color_Indicator_Deactive
                ' PortName cannot be changed on an open SerialPort, so any open port is first
                ' dropped with RTS and DTR lowered. Pending UI messages are then pumped, followed
                ' by a 200 ms pause before the new name is applied.
                If SerialPort_Modbus.IsOpen Then
                    SerialPort_Modbus.RtsEnable = False
                    SerialPort_Modbus.DtrEnable = False
                    ClosePort()
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(200)
                End If
                SerialPort_Modbus.PortName = ComboBox_COM.Text
                ' The baud rate text is converted implicitly, so non-numeric text in the combo box
                ' throws here.
                SerialPort_Modbus.BaudRate = ComboBox_BaudRate.Text
                SerialPort_Modbus.ReadTimeout = NumericUpDown_ReadTimeout.Value
                SerialPort_Modbus.WriteTimeout = NumericUpDown_WriteTimeout.Value
                ' Buffer sizes can only be assigned while the port is closed, which is why they
                ' are applied at this point, before Open.
                SerialPort_Modbus.ReadBufferSize = NumericUpDown_ReadBufferSize.Value
                SerialPort_Modbus.WriteBufferSize = NumericUpDown_WriteBufferSize.Value
                ' An open failure is only reported in the status label. Execution continues, so
                ' the combo boxes below still show the port object's settings.
                Try
                    SerialPort_Modbus.Open()
                Catch ex As Exception
                    ToolStripStatusLabel_Info.Text = ex.Message
                End Try
                ComboBox_BaudRate.Text = SerialPort_Modbus.BaudRate.ToString
                ComboBox_DataBits.Text = SerialPort_Modbus.DataBits.ToString
                ComboBox_Parity.Text = SerialPort_Modbus.Parity.ToString
                ComboBox_Handshake.Text = SerialPort_Modbus.Handshake.ToString
                ' RTS, DTR and their indicators are switched on only when Open succeeded. After a
                ' failure both indicators stay in the inactive colour set above. Both lines are
                ' raised regardless of the RTS and DTR check boxes.
                If SerialPort_Modbus.IsOpen Then
                    SerialPort_Modbus.RtsEnable = True
                    ToolStripStatusLabel_RTS.BackColor = Color_Indicator_Active
                    SerialPort_Modbus.DtrEnable = True
                    ToolStripStatusLabel_DTR.BackColor = Color_Indicator_Active
                    Send_Enabled()
                    ToolStripStatusLabel_Info.Text = "Selected COM port"
                End If
            End If
        End If
    End Sub

    Private Sub ComboBox_BaudRate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_BaudRate.SelectedIndexChanged
        If Status_Edit = False Then
            ' The value stored is the port's converted baud rate, not the raw combo text.
            SerialPort_Modbus.BaudRate = ComboBox_BaudRate.Text
            SaveSetting(Application.ProductName, "Setup", "BaudRate", SerialPort_Modbus.BaudRate)
        End If
    End Sub

    Private Sub ComboBox_DataBits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_DataBits.SelectedIndexChanged
        If Status_Edit = False Then
            SerialPort_Modbus.DataBits = ComboBox_DataBits.Text
            SaveSetting(Application.ProductName, "Setup", "DataBits", SerialPort_Modbus.DataBits)
        End If
    End Sub

    Private Sub ComboBox_StopBits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_StopBits.SelectedIndexChanged
        If Status_Edit = False Then
            ' The selected text must be a StopBits member name such as "One", because Enum.Parse
            ' throws ArgumentException for any other text.
            SerialPort_Modbus.StopBits = [Enum].Parse(GetType(StopBits), sender.Text)
            SaveSetting(Application.ProductName, "Setup", "StopBits", SerialPort_Modbus.StopBits)
        End If
    End Sub

    Private Sub ComboBox_Parity_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Parity.SelectedIndexChanged
        If Status_Edit = False Then
            ' Parity is parsed by name in the same way as StopBits, so the combo items must match
            ' Parity member names.
            SerialPort_Modbus.Parity = [Enum].Parse(GetType(Parity), ComboBox_Parity.Text)
            SaveSetting(Application.ProductName, "Setup", "Parity", SerialPort_Modbus.Parity)
        End If
    End Sub

    Private Sub ComboBox_Handshake_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Handshake.SelectedIndexChanged
        If Status_Edit = False Then
            ' Handshake text must likewise be a Handshake member name.
            SerialPort_Modbus.Handshake = [Enum].Parse(GetType(Handshake), ComboBox_Handshake.Text)
            SaveSetting(Application.ProductName, "Setup", "Handshake", SerialPort_Modbus.Handshake)
        End If
    End Sub

    Private Sub CheckBox_DiscardNull_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_DiscardNull.CheckedChanged
        If Status_Edit = False Then
            ' Checked is read late-bound from sender and saved as the text of the Boolean.
            SerialPort_Modbus.DiscardNull = sender.Checked
            SaveSetting(Application.ProductName, "Setup", "DiscardNull", sender.Checked)
        End If
    End Sub

    Private Sub CheckBox_DtrEnable_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_DtrEnable.CheckedChanged
        If Status_Edit = False Then
            ' DTR and RTS take effect immediately, even on an open port.
            SerialPort_Modbus.DtrEnable = sender.Checked
            SaveSetting(Application.ProductName, "Setup", "DtrEnable", sender.Checked)
        End If
    End Sub

    Private Sub CheckBox_RtsEnable_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_RtsEnable.CheckedChanged
        If Status_Edit = False Then
            SerialPort_Modbus.RtsEnable = sender.Checked
            SaveSetting(Application.ProductName, "Setup", "RtsEnable", sender.Checked)
        End If
    End Sub

    Private Sub NumericUpDown_ReadBufferSize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_ReadBufferSize.ValueChanged
        If Status_Edit = False Then
            ' An open port keeps its size; the next port selection applies the saved value.
            If Not SerialPort_Modbus.IsOpen Then SerialPort_Modbus.ReadBufferSize = sender.value
            SaveSetting(Application.ProductName, "Setup", "ReadBufferSize", sender.value)
        End If
    End Sub

    Private Sub NumericUpDown_WriteBufferSize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_WriteBufferSize.ValueChanged
        If Status_Edit = False Then
            ' As with the read buffer, an open port keeps its current size and the saved value is
            ' applied at the next port selection.
            If Not SerialPort_Modbus.IsOpen Then SerialPort_Modbus.WriteBufferSize = sender.value
            SaveSetting(Application.ProductName, "Setup", "WriteBufferSize", sender.value)
        End If
    End Sub

    Private Sub NumericUpDown_ReadTimeout_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_ReadTimeout.ValueChanged
        If Status_Edit = False Then
            ' Timeouts can be changed on an open port and govern subsequent reads and writes.
            SerialPort_Modbus.ReadTimeout = sender.value
            SaveSetting(Application.ProductName, "Setup", "ReadTimeout", sender.value)
        End If
    End Sub

    Private Sub NumericUpDown_WriteTimeout_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_WriteTimeout.ValueChanged
        If Status_Edit = False Then
            SerialPort_Modbus.WriteTimeout = sender.value
            SaveSetting(Application.ProductName, "Setup", "WriteTimeout", sender.value)
        End If
    End Sub

    Private Sub ComboBox_SlaveID_R_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_SlaveID_R.SelectedIndexChanged
        If Status_Edit = False Then
            ' The read request is rebuilt first, then shown as text, then the read grid is
            ' reconfigured, so the grid follows the new request.
            Slave_ID_R = sender.Text
            SaveSetting(Application.ProductName, "Setup", "Slave_ID_R", Slave_ID_R)
            Request_R_Prepare()
            Request_R_Text_Out()
            DataGridView_Read_Config()
        End If
    End Sub

    Private Sub ComboBox_Unit_W_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ComboBox_Unit.SelectedIndexChanged
        If Status_Edit = False Then
            ' The stored code is the 1-based item position: the first item gives 1, the third
            ' gives 3, and no selection (-1) gives 0.
            Unit = ComboBox_Unit.SelectedIndex + 1
            SaveSetting(Application.ProductName, "Setup", "Unit_W", Unit)
            Request_W_Prepare()
            Request_W_Text_Out()
        End If
    End Sub

    Private Sub ComboBox_BoudRateW_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ComboBox_BaudRate_W.SelectedIndexChanged
        If Status_Edit = False Then
            ' Uses the same 1-based item code as Unit, and affects only the write request.
            BaudRate_W = ComboBox_BaudRate_W.SelectedIndex + 1
            SaveSetting(Application.ProductName, "Setup", "BaudRate_W", BaudRate_W)
            Request_W_Prepare()
            Request_W_Text_Out()
        End If
    End Sub

    Private Sub ComboBox_Modbus_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ComboBox_Modbus.SelectedIndexChanged
        If Status_Edit = False Then
            ' Uses the 1-based item code; like every write-side field, it rebuilds only the write
            ' request preview.
            Modbus = ComboBox_Modbus.SelectedIndex + 1
            SaveSetting(Application.ProductName, "Setup", "Modbus", Modbus)
            Request_W_Prepare()
            Request_W_Text_Out()
        End If
    End Sub

    Private Sub ComboBox_Analisis_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ComboBox_Analisis.SelectedIndexChanged
        If Status_Edit = False Then
            ' Uses the 1-based item code, as the other write-side combo boxes do.
            Analisis = ComboBox_Analisis.SelectedIndex + 1
            SaveSetting(Application.ProductName, "Setup", "Analisis", Analisis)
            Request_W_Prepare()
            Request_W_Text_Out()
        End If
    End Sub

    Private Sub CheckBox_View_WorkDot_CheckedChanged_1(sender As Object, e As EventArgs) Handles CheckBox_View_WorkDot.CheckedChanged
        If Status_Edit = False Then
            ' Flags are stored as Booleans and saved as their text. Each View, Relay and Buzzer
            ' flag feeds the next Request_W_Prepare.
            View_WorkDot = CheckBox_View_WorkDot.Checked
            SaveSetting(Application.ProductName, "Setup", "View_WorkDot", View_WorkDot)
            Request_W_Prepare()
            Request_W_Text_Out()
        End If
    End Sub

    Private Sub CheckBox_View_Unit_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_View_Unit.CheckedChanged
        If Status_Edit = False Then
            View_Unit = CheckBox_View_Unit.Checked
            SaveSetting(Application.ProductName, "Setup", "View_Unit", View_Unit)
            Request_W_Prepare()
            Request_W_Text_Out()
        End If
    End Sub

    Private Sub CheckBox_View_Level_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_View_Level.CheckedChanged
        If Status_Edit = False Then
            View_Level = CheckBox_View_Level.Checked
            SaveSetting(Application.ProductName, "Setup", "View_Level", View_Level)
            Request_W_Prepare()
            Request_W_Text_Out()
        End If
    End Sub

    Private Sub CheckBox_View_Limit_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_View_Limit.CheckedChanged
        If Status_Edit = False Then
            View_Limit = CheckBox_View_Limit.Checked
            SaveSetting(Application.ProductName, "Setup", "View_Limit", View_Limit)
            Request_W_Prepare()
            Request_W_Text_Out()
        End If
    End Sub

    Private Sub CheckBox_View_Status_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_View_Status.CheckedChanged
        If Status_Edit = False Then
            ' Like the other view flags, changing this rebuilds the write request immediately.
            View_Status = CheckBox_View_Status.Checked
            SaveSetting(Application.ProductName, "Setup", "View_Status", View_Status)
            Request_W_Prepare()
            Request_W_Text_Out()
        End If
    End Sub

    Private Sub CheckBox_Relay_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Relay.CheckedChanged
        If Status_Edit = False Then
            Relay = CheckBox_Relay.Checked
            SaveSetting(Application.ProductName, "Setup", "Relay", Relay)
            Request_W_Prepare()
            Request_W_Text_Out()
        End If
    End Sub

    Private Sub CheckBox_Buzzer_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Buzzer.CheckedChanged
        If Status_Edit = False Then
            ' Buzzer follows the same save-then-rebuild order as Relay.
            Buzzer = CheckBox_Buzzer.Checked
            SaveSetting(Application.ProductName, "Setup", "Buzzer", Buzzer)
            Request_W_Prepare()
            Request_W_Text_Out()
        End If
    End Sub

    Private Sub NumericUpDown_FirstRegister_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_Register_First.ValueChanged
        If Status_Edit = False Then
            Register_First = sender.value
            SaveSetting(Application.ProductName, "Setup", "Register_First", Register_First)
            ' Caps the register count so the read range never passes Register_Max. With
            ' Register_Max 100 and Register_First 95, at most 6 registers (95 to 100) can be
            ' requested. If the current count exceeds the new maximum, the control lowers it.
            NumericUpDown_Registers_N.Maximum = Register_Max - Register_First + 1
            Request_R_Prepare()
            Request_R_Text_Out()
            DataGridView_Read_Config()
        End If
    End Sub

    Private Sub NumericUpDown_Registers_N_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_Registers_N.ValueChanged
        If Status_Edit = False Then
            ' A new count rebuilds the request and the grid, so the grid's row count tracks
            ' Registers_N.
            Registers_N = sender.value
            SaveSetting(Application.ProductName, "Setup", "Registers_N", Registers_N)
            Request_R_Prepare()
            Request_R_Text_Out()
            DataGridView_Read_Config()
        End If
    End Sub

    Private Sub ComboBox_SlaveID_W_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_SlaveID_W.SelectedIndexChanged
        If Status_Edit = False Then
            ' The write slave ID is independent of the read slave ID. Only the write request is
            ' rebuilt, and the read grid is left as it is.
            Slave_ID_W = sender.Text
            SaveSetting(Application.ProductName, "Setup", "Slave_ID_W", Slave_ID_W)
            Request_W_Prepare()
            Request_W_Text_Out()
        End If
    End Sub

End Class
