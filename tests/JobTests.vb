Imports A71.My

''' <summary>
''' Each job through the forms as the program joins them, on the line of stubs/a71_line.sh: modules
''' 1 and 2 answer there, and no module has ID 3.
''' </summary>
Public Class JobTests
    Private Shared ReadOnly Port As String = If(Environment.GetEnvironmentVariable("A71_PORT"), "/dev/ttyUSB0")

    ''' <summary>
    ''' Starts the detailed view as Sub Main does, on the line's port.
    ''' </summary>
    Private Shared Function Main_On_Line() As Form_Main
        Settings_Load()
        Dim form As Form_Main = MyProject.Forms.Form_Main
        form.Show()
        form.ComboBox_COM.SelectedItem = Port
        Assert.True(form.SerialPort_Modbus.IsOpen, form.ToolStripStatusLabel_Info.Text)
        Return form
    End Function

    Private Shared Function Value(form As Form_Main, name As String) As String
        For Each row As DataGridViewRow In form.DataGridView_Read.Rows
            If CStr(row.Cells("Names").Value) = name Then Return CStr(row.Cells("Values").Value)
        Next
        Return Nothing
    End Function

    Private Shared Sub Read(form As Form_Main, id As Integer)
        form.ComboBox_SlaveID_R.Text = id
        form.NumericUpDown_Register_First.Value = 40001
        form.NumericUpDown_Registers_N.Value = 14
        form.Button_Send_R.PerformClick()
        Wait_For(Function() Value(form, "CRC") <> "")
    End Sub

    Private Shared Sub Write(form As Form_Main, id As Integer)
        form.ComboBox_SlaveID_W.Text = id
        form.ComboBox_Modbus.Text = id
        Dim lines As Integer = form.RichTextBox_Terminal.Lines.Length
        form.Button_Send_W.PerformClick()
        Wait_For(Function() form.RichTextBox_Terminal.Lines.Length >= lines + 2)
    End Sub

    <Fact>
    Public Sub Detailed_view_reads_a_module()
        Ui.Run(Sub()
                   Dim form As Form_Main = Main_On_Line()
                   Read(form, 1)
                   Assert.Equal("0A71", Value(form, "Name"))
                   Assert.Equal(CSng(Value(form, "Ka")) * 10.5 + CSng(Value(form, "Kb")), CSng(Value(form, "Value")), 3)
                   Assert.StartsWith("ppm (1), ", Value(form, "Unit, Analysys"))
                   Assert.EndsWith(", 1", Value(form, "Baud rate, Slave ID"))
                   Assert.StartsWith("Workdot = ", Value(form, "View"))
                   Assert.Matches("^[0-9A-F]{4}$", Value(form, "CRC"))
                   Assert.Contains(" - TX: 01 03 00 00 00 0E C4 0E", form.RichTextBox_Terminal.Text)
                   Assert.Contains(" - RX: 01 03 1C 0A 71 ", form.RichTextBox_Terminal.Text)
                   form.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub Detailed_view_writes_a_module()
        Ui.Run(Sub()
                   Dim form As Form_Main = Main_On_Line()
                   Dim ka As Single = If(Ka = 2, 3, 2)
                   form.TextBox_Sensor_Ka.Text = ka
                   form.TextBox_Sensor_Kb.Text = 1
                   form.TextBox_Limit.Text = 7.5
                   form.CheckBox_Relay.Checked = False
                   Write(form, 2)
                   Read(form, 2)
                   Assert.Equal(ka, CSng(Value(form, "Ka")))
                   Assert.Equal(7.5F, CSng(Value(form, "Limit")))
                   Assert.Equal(ka * 20.5F + 1, CSng(Value(form, "Value")))
                   Assert.Contains("Relay = Off", Value(form, "View"))
                   form.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub Read_grid_shows_the_last_baud_item()
        Ui.Run(Sub()
                   Dim form As Form_Main = Main_On_Line()
                   form.ComboBox_BaudRate_W.SelectedIndex = BaudRate_A.Length - 1
                   Write(form, 2)
                   Read(form, 2)
                   Assert.Equal(BaudRate_A.Last() & " (" & BaudRate_A.Length & "), 2", Value(form, "Baud rate, Slave ID"))
                   form.ComboBox_BaudRate_W.SelectedIndex = 3
                   Write(form, 2)
                   form.Hide()
               End Sub)
    End Sub
End Class
