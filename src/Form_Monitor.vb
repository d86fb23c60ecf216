' Polls a list of Modbus slaves one at a time from a timer and shows each reply as a
' floating-point value with its time in the grid. Each value is also copied to the application's
' registry settings under OPC\<slave id>. The grid rows, their remarks and the column widths are
' restored from and saved to the same settings store. The Start/Stop menu flips Scanning_Run, and
' Scanning_Status switches the timer to match. Each tick then runs a small state machine on the
' shared Scanning_Send and Scanning_Data flags: send a request, wait for data or a timeout, then
' move to the next row.
Imports System.ComponentModel
Imports System.Threading
Public Class Form_Monitor

#Region "State"
    ''' <summary>
    ''' Stays False while Form_Load restores saved widths, so those changes are not written back; it
    ''' is set True at the end of Form_Load.
    ''' </summary>
    Private Status_Width_Edit As Boolean = False
    ''' <summary>
    ''' Index of the grid row the next request goes to; it is reset to 0 whenever scanning starts.
    ''' </summary>
    Dim Row_Scan As Integer = 0
    ''' <summary>
    ''' Milliseconds since the last request, summed from the timer interval each tick and compared
    ''' with the serial port's ReadTimeout.
    ''' </summary>
    Dim TimeOut_Wait As Integer = 0
    ''' <summary>
    ''' Slave address of the last request, so a timeout can be marked on every row holding that
    ''' address.
    ''' </summary>
    Dim Slave_ID_Scan As Integer
#End Region

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim Row_Count As Integer
        Dim my_setting As String
        DataGridView_A71.Rows.Clear()
        ' The setting comes back as a string and is converted implicitly; with no saved count, the
        ' default "0" leaves the grid empty.
        Row_Count = GetSetting(Application.ProductName, "Setup\Tables\Monitor", "Count", "0")
        If Row_Count > 0 Then
            DataGridView_A71.RowCount = Row_Count
            For q = 0 To Row_Count - 1
                DataGridView_A71.Rows(q).Cells("Slave_ID").Value = GetSetting(Application.ProductName, "Setup\Tables\Monitor", Double_Char(q + 1) & "_Slave_ID", "")
                DataGridView_A71.Rows(q).Cells("Remarks").Value = GetSetting(Application.ProductName, "Setup\Tables\Monitor", Double_Char(q + 1) & "_Remark", "")
            Next
        End If
        For i As Integer = 0 To DataGridView_A71.ColumnCount - 1
            my_setting = GetSetting(Application.ProductName, "Setup\Tables\Monitor", "Column_Width_" & DataGridView_A71.Columns(i).Name, "")
            If my_setting <> "" Then
                DataGridView_A71.Columns(i).Width = my_setting
            End If
        Next
        Status_Width_Edit = True
    End Sub

    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Form_Position_And_Size_Get(Me)
    End Sub

    Private Sub Form_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Closing is refused while the timer runs, so scanning must be stopped first; the rows are
        ' saved only once the form actually closes.
        If Timer_Scan.Enabled Then e.Cancel = True
    End Sub

    Private Sub Form_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Dim Cell_Value As String
        ' The count is saved so Form_Load knows how many numbered entries to read back; empty
        ' cells are stored as empty strings.
        SaveSetting(Application.ProductName, "Setup\Tables\Monitor", "Count", DataGridView_A71.RowCount)
        For q = 0 To DataGridView_A71.RowCount - 1
            Cell_Value = DataGridView_A71.Rows(q).Cells("Slave_ID").Value
            If IsNothing(Cell_Value) Then Cell_Value = ""
            SaveSetting(Application.ProductName, "Setup\Tables\Monitor", Double_Char(q + 1) & "_Slave_ID", Cell_Value)
            Cell_Value = DataGridView_A71.Rows(q).Cells("Remarks").Value
            If IsNothing(Cell_Value) Then Cell_Value = ""
            SaveSetting(Application.ProductName, "Setup\Tables\Monitor", Double_Char(q + 1) & "_Remark", Cell_Value)
        Next
        Form_Position_And_Size_Save(Me)
    End Sub

    Private Sub DataGridView_A71_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles DataGridView_A71.ColumnWidthChanged
        If Status_Width_Edit Then
            SaveSetting(Application.ProductName, "Setup\Tables\Monitor", "Column_Width_" & e.Column.Name, e.Column.Width)
        End If
    End Sub

    Private Sub ToolStripMenuItem_Start_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Start.Click
        If DataGridView_A71.RowCount <> 0 Then
            ' The menu text doubles as the current state: "Start" means the monitor is idle. With
            ' an empty grid, the click does nothing.
            If sender.text = "Start" Then
                If MsgBox("Start scanning?", vbQuestion + vbYesNo, "Monitor") = vbNo Then Exit Sub
            Else
                If MsgBox("Stop scanning?", vbQuestion + vbYesNo, "Monitor") = vbNo Then Exit Sub
            End If
            Scanning_Run = Not Scanning_Run
            Scanning_Status()
        End If
    End Sub

    Private Sub Timer_Scan_Tick(sender As Object, e As EventArgs) Handles Timer_Scan.Tick
        Dim Slave_ID_Text As String
        If DataGridView_A71.RowCount <> 0 Then
            ' A send that found the port closed has cleared Scanning_Run; the monitor then stops.
            ' While it runs, the poll goes on from the row it has reached.
            If Not Scanning_Run Then Scanning_Status()
            ' Time is counted even before the first reply. For example, with Interval 100 and
            ' ReadTimeout 1000, the tenth tick without data marks the slave as timed out and
            ' forces the next send.
            TimeOut_Wait += Timer_Scan.Interval
            If TimeOut_Wait >= Form_Main.SerialPort_Modbus.ReadTimeout Then
                For q As Integer = 0 To DataGridView_A71.RowCount - 1
                    If IsNumeric(DataGridView_A71.Rows(q).Cells("Slave_ID").Value) Then
                        If DataGridView_A71.Rows(q).Cells("Slave_ID").Value = Slave_ID_Scan Then
                            DataGridView_A71.Rows(q).Cells("Values").Value = "? (Time out)"
                        End If
                    End If
                Next
                TimeOut_Wait = 0
                ' Setting Send and dropping any pending data flag makes the send block below move
                ' on to the next row on this same tick.
                Scanning_Send = True
                Scanning_Data = False
            End If
            If Scanning_Send Then
                DataGridView_A71.Rows(Row_Scan).Cells("Values").Value = "?"
                DataGridView_A71.Rows(Row_Scan).Selected = True
                DataGridView_A71.Refresh()
                Slave_ID_Text = DataGridView_A71.Rows(Row_Scan).Cells("Slave_ID").Value
                If IsNumeric(Slave_ID_Text) Then
                    Slave_ID_Scan = Slave_ID_Text
                    If Slave_ID_Scan >= Modbus_Min And Slave_ID_Scan <= Modbus_Max Then
                        DataGridView_A71.Rows(Row_Scan).Cells("Values").Value = "Read ..."
                        DataGridView_A71.Refresh()
                        ' Builds a Modbus read-holding-registers request (slave, function 3, start
                        ' address 3, quantity 2), then appends the CRC low byte before the high
                        ' byte, giving 8 bytes.
                        TX_data(0) = Slave_ID_Scan
                        TX_data(1) = 3
                        TX_data(2) = 0
                        TX_data(3) = 3
                        TX_data(4) = 0
                        TX_data(5) = 2
                        TX_cnt = 6
                        CRC(TX_data, TX_cnt)
                        TX_data(TX_cnt) = CRC16Lo
                        TX_cnt += 1
                        TX_data(TX_cnt) = CRC16Hi
                        TX_cnt += 1
                        Form_Main.TX_Data_Send()
                        Scanning_Send = False
                        TimeOut_Wait = 0
                    Else
                        ' Rows with a non-numeric or out-of-range ID are marked "-". Because
                        ' Scanning_Send stays True, the next tick goes straight to the following
                        ' row.
                        DataGridView_A71.Rows(Row_Scan).Cells("Values").Value = "-"
                    End If
                Else
                    DataGridView_A71.Rows(Row_Scan).Cells("Values").Value = "-"
                End If
                DataGridView_A71.Refresh()
                Row_Scan += 1
                ' The index wraps before the last grid row: with RowCount 3 it runs 0, 1, then
                ' back to 0.
                If Row_Scan + 1 >= DataGridView_A71.RowCount Then Row_Scan = 0
            End If
            If Scanning_Data Then
                ' Only a function-3 reply carrying 4 data bytes is accepted; other content leaves
                ' Scanning_Data set until the timeout path clears it.
                If RX_data(1) = 3 And RX_data(2) = 4 Then
                    For q = 0 To DataGridView_A71.RowCount - 1
                        If IsNumeric(DataGridView_A71.Rows(q).Cells("Slave_ID").Value) Then
                            If DataGridView_A71.Rows(q).Cells("Slave_ID").Value = RX_data(0) Then
                                ' Bytes 3 to 6 are read as one Single in the machine's byte order,
                                ' and every row with the replying address gets the value and the
                                ' current time.
                                DataGridView_A71.Rows(q).Cells("Values").Value = BitConverter.ToSingle(RX_data, 3)
                                DataGridView_A71.Rows(q).Cells("DateAndTime").Value = Now
                                SaveSetting(Application.ProductName, "OPC\" & RX_data(0), "Value", DataGridView_A71.Rows(q).Cells("Values").Value)
                                SaveSetting(Application.ProductName, "OPC\" & RX_data(0), "DateAndTime", DataGridView_A71.Rows(q).Cells("DateAndTime").Value)
                            End If
                        End If
                    Next
                    Scanning_Data = False
                    Scanning_Send = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Brings the menu text, status label, flags and timer in line with Scanning_Run. Starting
    ''' restarts from row 0 with a send pending; stopping clears both flags.
    ''' </summary>
    Private Sub Scanning_Status()
        If Scanning_Run Then
            ToolStripMenuItem_Start.Text = "Stop"
            ToolStripStatusLabel_Info.Text = "Scanning ..."
            Scanning_Run = True
            Row_Scan = 0
            Scanning_Data = False
            Scanning_Send = True
        Else
            ToolStripMenuItem_Start.Text = "Start"
            ToolStripStatusLabel_Info.Text = "Ready ..."
            Scanning_Run = False
            Scanning_Send = False
            Scanning_Data = False
        End If
        Timer_Scan.Enabled = Scanning_Run

    End Sub

End Class
