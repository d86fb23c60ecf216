Imports A71.My

''' <summary>
''' Each job through the forms as the program joins them, on the line of stubs/a71_line.sh: modules
''' 1 and 2 answer there, and no module has ID 3.
''' </summary>
Public Class JobTests
    Private Shared ReadOnly Port As String = If(Environment.GetEnvironmentVariable("A71_PORT"), "/dev/ttyUSB0")
    ' The settings' name as the program's code sees it: under the test host, Application.ProductName
    ' called from here would name the tests.
    Private Shared ReadOnly Product As String = GetType(Form_Main).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyProductAttribute), False)(0).Product

    ''' <summary>
    ''' Starts the detailed view on the line's port.
    ''' </summary>
    Private Shared Function Main_On_Line() As Form_Main
        Dim form As Form_Main = Start_Detailed_View()
        ' Selecting the item is expected to open the port; if it doesn't, the status bar text
        ' becomes the assertion's message and says why.
        form.ComboBox_COM.SelectedItem = Port
        Assert.True(form.SerialPort_Modbus.IsOpen, form.ToolStripStatusLabel_Info.Text)
        Return form
    End Function

    ''' <summary>
    ''' Finds the read grid's row by its "Names" cell and returns its "Values" cell as text, or
    ''' Nothing when no row has that name.
    ''' </summary>
    Private Shared Function Value(form As Form_Main, name As String) As String
        For Each row As DataGridViewRow In form.DataGridView_Read.Rows
            If CStr(row.Cells("Names").Value) = name Then Return CStr(row.Cells("Values").Value)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Sets the detailed view's read request through its boxes, as a user would.
    ''' </summary>
    Private Shared Sub Ask_For(form As Form_Main, id As Integer, Optional first As Integer = 40001, Optional n As Integer = 14)
        ' Setting NumericUpDown.Value outside the control's Minimum to Maximum throws, so first
        ' and n must stay within the ranges the form gives its boxes.
        form.ComboBox_SlaveID_R.Text = id
        form.NumericUpDown_Register_First.Value = first
        form.NumericUpDown_Registers_N.Value = n
    End Sub

    Private Shared Sub Read(form As Form_Main, id As Integer, Optional first As Integer = 40001, Optional n As Integer = 14)
        Ask_For(form, id, first, n)
        form.Button_Send_R.PerformClick()
        ' A filled CRC row is taken as the sign that a reply was decoded; Nothing compares equal
        ' to "" here, so a missing row keeps the wait going.
        Wait_For(Function() Value(form, "CRC") <> "")
    End Sub

    Private Shared Sub Write(form As Form_Main, id As Integer)
        form.ComboBox_SlaveID_W.Text = id
        form.ComboBox_Modbus.Text = id
        Dim lines As Integer = form.RichTextBox_Terminal.Lines.Length
        form.Button_Send_W.PerformClick()
        ' Two more terminal lines than before the click leave room for the request's TX line and
        ' the reply's RX line.
        Wait_For(Function() form.RichTextBox_Terminal.Lines.Length >= lines + 2)
    End Sub

    <Fact>
    Public Sub Detailed_view_reads_a_module_in_full_and_in_part()
        Ui.Run(Sub()
                   Dim form As Form_Main = Main_On_Line()
                   form.ComboBox_Parity.SelectedItem = "Even"
                   form.ComboBox_DataBits.SelectedItem = "7"
                   Read(form, 1)
                   Assert.Equal("0A71", Value(form, "Name"))
                   Assert.Equal(CSng(Value(form, "Ka")) * 10.5 + CSng(Value(form, "Kb")), CSng(Value(form, "Value")), 3)
                   ' Unit item 1 on the wire is the first entry of Unit_A, "ppm".
                   Assert.StartsWith("ppm (1), ", Value(form, "Unit, Analysys"))
                   Assert.EndsWith(", 1", Value(form, "Baud rate, Slave ID"))
                   Assert.StartsWith("Workdot = ", Value(form, "View"))
                   Assert.Matches("^[0-9A-F]{4}$", Value(form, "CRC"))
                   ' Slave 1, function 3, start 0 (40001 - 40001), 14 registers (0E), then the CRC
                   ' low byte first.
                   Assert.Contains(" - TX: 01 03 00 00 00 0E C4 0E", form.RichTextBox_Terminal.Text)
                   ' 1C is the byte count, 28 = 2 * 14, and 0A 71 is the name held in 40001.
                   Assert.Contains(" - RX: 01 03 1C 0A 71 ", form.RichTextBox_Terminal.Text)

                   ' 40006 to 40010 ends in the first half of Limit; the CRC row shows the frame's last two bytes.
                   Read(form, 1, 40006, 5)
                   ' Lines end in a space, so Trim comes before Split; the last two tokens are the
                   ' frame's CRC bytes.
                   Dim rx() As String = form.RichTextBox_Terminal.Lines.Last(Function(l) l.Contains(" - RX: ")).Trim().Split(" "c)
                   Assert.Equal(rx(rx.Length - 2) & rx(rx.Length - 1), Value(form, "CRC"))
                   form.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub Detailed_view_writes_a_module()
        Ui.Run(Sub()
                   Dim form As Form_Main = Main_On_Line()
                   Read(form, 2)
                   ' Picking a Ka that differs from the one read proves the write took effect: 2
                   ' unless Ka is already 2, otherwise 3.
                   Dim new_ka As Single = If(CSng(Value(form, "Ka")) = 2, 3, 2)
                   form.TextBox_Sensor_Ka.Text = new_ka
                   form.TextBox_Sensor_Kb.Text = 1
                   form.TextBox_Limit.Text = 7.5
                   form.CheckBox_Relay.Checked = False
                   Write(form, 2)
                   Read(form, 2)
                   Assert.Equal(new_ka, CSng(Value(form, "Ka")))
                   Assert.Equal(7.5F, CSng(Value(form, "Limit")))
                   ' Module 2's raw reading is 10 * 2 + 0.5 = 20.5; with Kb = 1 and Ka = 2 the
                   ' Value is 2 * 20.5 + 1 = 42.
                   Assert.Equal(new_ka * 20.5F + 1, CSng(Value(form, "Value")))
                   ' Relay is bit 32 of the view flags byte, left clear when the box is unchecked.
                   Assert.Contains("Relay = Off", Value(form, "View"))
                   form.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub Read_grid_shows_the_last_baud_item()
        Ui.Run(Sub()
                   Dim form As Form_Main = Main_On_Line()
                   ' The last item, 115200, is index 7 in the box and goes on the wire as item 8,
                   ' so the grid shows "115200 (8), 2".
                   form.ComboBox_BaudRate_W.SelectedIndex = BaudRate_A.Length - 1
                   Write(form, 2)
                   Read(form, 2)
                   Assert.Equal(BaudRate_A.Last() & " (" & BaudRate_A.Length & "), 2", Value(form, "Baud rate, Slave ID"))
                   form.ComboBox_BaudRate_W.SelectedIndex = 3
                   Write(form, 2)
                   form.Hide()
               End Sub)
    End Sub

    Private Shared Function Concise_On_Line(main As Form_Main) As Form_Mini
        main.ToolStripMenuItem_View_Standard.PerformClick()
        ' The default instance used here is the same Form_Mini that Module_Main shows and hides.
        Dim mini As Form_Mini = MyProject.Forms.Form_Mini
        Assert.True(mini.Visible And Not main.Visible)
        mini.ComboBox_COM.SelectedItem = Port
        Return mini
    End Function

    <Fact>
    Public Sub Concise_view_reads_and_writes_a_module()
        Ui.Run(Sub()
                   Dim main As Form_Main = Main_On_Line()
                   ' The detailed view is left asking for only 40006 to 40010, yet the concise
                   ' read below must show 40001 to 40003, so that read doesn't depend on these
                   ' boxes.
                   Ask_For(main, 1, 40006, 5)
                   Dim mini As Form_Mini = Concise_On_Line(main)
                   mini.ComboBox_SlaveID_RW.Text = 1
                   mini.Button_Read.PerformClick()
                   Wait_For(Function() mini.TextBox_Name.Text <> "")
                   Assert.Equal({"0A71", "1", "3"}, {mini.TextBox_Name.Text, mini.TextBox_SN.Text, mini.TextBox_Revision.Text})
                   Assert.Equal(CSng(mini.TextBox_Sensor_Ka.Text) * 10.5F + CSng(mini.TextBox_Sensor_Kb.Text), CSng(mini.TextBox_Value.Text), 3)
                   Assert.Equal("ppm", mini.ComboBox_Unit.Text)
                   Assert.Equal(1, CInt(mini.ComboBox_Modbus.Text))
                   Assert.True(mini.CheckBox_View_WorkDot.Checked)

                   ' The new limit differs from the current one, 25 if it is already 12.5,
                   ' otherwise 12.5, so the read-back below shows the write took.
                   Dim new_limit As Single = If(CSng(mini.TextBox_Limit.Text) = 12.5F, 25, 12.5F)
                   mini.TextBox_Limit.Text = new_limit
                   mini.Button_Write.PerformClick()
                   Wait_For(Function() Scanning_Data)
                   mini.Button_Read.PerformClick()
                   Wait_For(Function() mini.TextBox_Name.Text <> "")
                   Assert.Equal(new_limit, CSng(mini.TextBox_Limit.Text))

                   ' A reply spoilt on the line is reported from the UI thread, and leaves the fields
                   ' and the settings as they were.
                   Dim set_on As Threading.Thread = Nothing
                   Dim record As EventHandler = Sub() set_on = Threading.Thread.CurrentThread
                   AddHandler mini.ToolStripStatusLabel_Info.TextChanged, record
                   Dim spoilt(32) As Byte
                   ' The 33-byte array holds a function-3 header with byte count 28, so 5 + 28
                   ' bytes make the reply complete; its zero CRC bytes don't match, which is why
                   ' the wait below expects "CRC error in data received".
                   spoilt(0) = 1 : spoilt(1) = 3 : spoilt(2) = 28
                   ' The wait below relies on these bytes reaching the concise view's port as a
                   ' reply from module 1.
                   IO.File.WriteAllBytes(Environment.GetEnvironmentVariable("A71_MODULE_END"), spoilt)
                   Wait_For(Function() mini.ToolStripStatusLabel_Info.Text = "CRC error in data received")
                   ' A further 300 ms lets any later change of the status text be recorded before
                   ' the handler is removed.
                   Dim shown As Date = Now.AddMilliseconds(300)
                   Wait_For(Function() Now > shown)
                   RemoveHandler mini.ToolStripStatusLabel_Info.TextChanged, record
                   ' The handler stores the thread of the last text change, which must be the
                   ' thread running this test.
                   Assert.Same(Threading.Thread.CurrentThread, set_on)
                   Assert.Equal({"0A71", CStr(new_limit)}, {mini.TextBox_Name.Text, mini.TextBox_Limit.Text})
                   ' The spoilt reply must also leave the shared Limit setting at the value
                   ' written.
                   Assert.Equal(new_limit, Limit)

                   mini.ToolStripMenuItem_View_Programmer.PerformClick()
                   Assert.True(main.Visible And Not mini.Visible)
                   main.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub Monitor_from_the_concise_view_polls_a_present_and_an_absent_module()
        Ui.Run(Sub()
                   Dim main As Form_Main = Main_On_Line()
                   Dim mini As Form_Mini = Concise_On_Line(main)
                   Dim failure As Exception = Nothing
                   ' The callback is set up before the click, because ShowDialog on the monitor
                   ' doesn't return until m.Close() runs inside it.
                   Answer_Dialog(Sub(monitor)
                                     Dim m As Form_Monitor = monitor
                                     Try
                                         m.DataGridView_A71.Rows.Clear()
                                         m.DataGridView_A71.Rows.Add("1")
                                         ' Row 1 is a module that answers and row 3 a module that
                                         ' doesn't, so both outcomes of a poll are seen.
                                         m.DataGridView_A71.Rows.Add("3")
                                         Answer_Dialog(Sub(box) Find(Of Button)(box, "Yes").PerformClick())
                                         m.ToolStripMenuItem_Start.PerformClick()
                                         ' A row's value shows until the poll comes round to it again.
                                         Dim value As String = Nothing
                                         Dim timed_out As Boolean = False
                                         Wait_For(Function()
                                                      If IsNumeric(m.DataGridView_A71.Rows(0).Cells("Values").Value) Then value = m.DataGridView_A71.Rows(0).Cells("Values").Value
                                                      ' The timeout is latched with OrElse because the
                                                      ' row's text can change once the poll comes round to
                                                      ' it again.
                                                      timed_out = timed_out OrElse CStr(m.DataGridView_A71.Rows(1).Cells("Values").Value) = "? (Time out)"
                                                      Return value IsNot Nothing And timed_out
                                                  End Function, 15)
                                         ' Module 1 starts with Ka 1 and Kb 0, so its Value is 1 *
                                         ' 10.5 + 0 = 10.5.
                                         Assert.Equal(10.5F, CSng(value))
                                         Assert.NotNull(m.DataGridView_A71.Rows(0).Cells("DateAndTime").Value)
                                         ' The monitor also stores each value and its time under
                                         ' "OPC\<slave ID>" in the settings, read here under the
                                         ' program's product name.
                                         Assert.Equal(value, GetSetting(Product, "OPC\1", "Value"))
                                         Assert.NotEqual("", GetSetting(Product, "OPC\1", "DateAndTime"))
                                         Answer_Dialog(Sub(box) Find(Of Button)(box, "Yes").PerformClick())
                                         m.ToolStripMenuItem_Start.PerformClick()
                                         Assert.False(m.Timer_Scan.Enabled)
                                     Catch ex As Exception
                                         ' The failure is kept and the scan stopped so that the
                                         ' dialog can still close; the failure is thrown once
                                         ' ShowDialog has returned.
                                         failure = ex
                                         m.Timer_Scan.Enabled = False
                                     End Try
                                     m.Close()
                                 End Sub)
                   mini.ToolStripMenuItem_Monitor.PerformClick()
                   ' Menu_Monitor switches to the detailed view before showing the monitor, so the
                   ' monitor is expected to leave that view shown.
                   Assert.True(main.Visible And Not mini.Visible)
                   main.Hide()
                   If failure IsNot Nothing Then Throw failure
               End Sub)
    End Sub

    <Fact>
    Public Sub Break_goes_out_on_the_open_port()
        Ui.Run(Sub()
                   Dim form As Form_Main = Main_On_Line()
                   form.ToolStripMenuItem_Break.PerformClick()
                   Assert.Equal("Selected COM port", form.ToolStripStatusLabel_Info.Text)
                   ' After the break the line must be back in its normal state, and the following
                   ' read checks that the port still works.
                   Assert.False(form.SerialPort_Modbus.BreakState)
                   Read(form, 1)
                   form.Hide()
               End Sub)
    End Sub

    ''' <summary>
    ''' Names the file in an open or save dialog and presses its button, as a user would.
    ''' </summary>
    Private Shared Sub Answer_File(path As String, button As String)
        Answer_Dialog(Sub(dialog)
                          ' Fills in the dialog's file-name combo box, then clicks the button
                          ' whose text is given.
                          Find(Of ComboBox)(dialog, "").Text = path
                          Find(Of Button)(dialog, button).PerformClick()
                      End Sub)
    End Sub

    <Fact>
    Public Sub Config_is_saved_loaded_and_reset_through_the_menu()
        ' A unique temporary file keeps runs apart; it is deleted once the UI part has returned.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "a71_" & Guid.NewGuid().ToString("N") & ".cfg")
        Ui.Run(Sub()
                   Dim form As Form_Main = Main_On_Line()
                   ' Changing ReadBufferSize shows that the form stores port settings in section
                   ' "Setup", since only that section is written to the file.
                   form.NumericUpDown_ReadBufferSize.UpButton()
                   form.TextBox_Limit.Text = 33
                   Answer_File(path, "Save")
                   form.ToolStripMenuItem_SaveConfig.PerformClick()
                   Dim saved() As String = IO.File.ReadAllLines(path)
                   Assert.Contains("Limit=33", saved)
                   Assert.Contains("ReadBufferSize=" & form.NumericUpDown_ReadBufferSize.Value, saved)

                   ' The 44 typed here must be replaced by the 33 that was saved, both in Limit
                   ' and in the box.
                   form.TextBox_Limit.Text = 44
                   Answer_File(path, "Open")
                   form.ToolStripMenuItem_LoadConfig.PerformClick()
                   Assert.Equal(33.0F, Limit)
                   Assert.Equal("33", form.TextBox_Limit.Text)

                   Answer_Dialog(Sub(box) Find(Of Button)(box, "Yes").PerformClick())
                   form.ToolStripMenuItem_Reset.PerformClick()
                   ' Reset deletes section "Setup", so Settings_Load falls back to the default "1"
                   ' for Limit.
                   Assert.Equal(1.0F, Limit)
                   Assert.Equal("1", form.TextBox_Limit.Text)
                   form.Hide()
               End Sub)
        IO.File.Delete(path)
    End Sub

    <Fact>
    Public Sub A_send_with_no_port_open_is_logged_and_refused()
        Ui.Run(Sub()
                   Dim form As Form_Main = Start_Detailed_View()
                   Assert.False(form.SerialPort_Modbus.IsOpen)
                   Ask_For(form, 1)
                   ' Ask_For has set the request boxes, and Request_R_Prepare builds the frame
                   ' from the shared settings that those boxes are expected to update.
                   Request_R_Prepare()
                   form.TX_Data_Send()
                   Assert.Equal("COM port is closed, please select a COM port", form.ToolStripStatusLabel_Info.Text)
                   ' The frame is logged even though it is refused; the TX line is second from the
                   ' end and ends with a space.
                   Assert.EndsWith(" - TX: 01 03 00 00 00 0E C4 0E ", form.RichTextBox_Terminal.Lines(form.RichTextBox_Terminal.Lines.Length - 2))
                   form.Hide()
               End Sub)
    End Sub
End Class
