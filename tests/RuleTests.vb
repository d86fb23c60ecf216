''' <summary>
''' The rules the jobs rest on: the requests byte for byte, the check of a reply, and the settings.
''' </summary>
Public Class RuleTests
    ''' <summary>
    ''' Renders the first TX_cnt bytes of TX_data as spaced two-digit hex, so a prepared request can
    ''' be compared with a written frame.
    ''' </summary>
    Private Shared Function Sent() As String
        Return String.Join(" ", TX_data.Take(TX_cnt).Select(Function(b) HexS(b)))
    End Function

    <Fact>
    Public Sub Read_request_with_its_CRC()
        ' Register 40001 goes out as address 00 00, and 40001 + &H6B as 00 6B; the last two bytes
        ' of each frame are its CRC.
        Slave_ID_R = 1 : Register_First = 40001 : Registers_N = 1
        Request_R_Prepare()
        Assert.Equal("01 03 00 00 00 01 84 0A", Sent())
        ' The example frame of the Modbus specification.
        Slave_ID_R = 17 : Register_First = 40001 + &H6B : Registers_N = 3
        Request_R_Prepare()
        Assert.Equal("11 03 00 6B 00 03 76 87", Sent())
    End Sub

    <Fact>
    Public Sub Write_request_lays_out_the_registers_the_read_side_decodes()
        Slave_ID_W = 2 : Ka = 2 : Kb = 0 : Limit = 50 : Unit = 3 : Analisis = 2 : BaudRate_W = 4 : Modbus = 2
        View_WorkDot = True : View_Unit = False : View_Level = True : View_Limit = False
        View_Status = True : Relay = False : Buzzer = True
        Request_W_Prepare()
        ' 14 registers (&H0E) give 28 data bytes (&H1C); with 7 header bytes that makes 35, and 35
        ' × 3 − 1 = 104 characters, so the CRC is left out here.
        Assert.Equal("02 10 00 00 00 0E 1C 0A 71 00 00 FF FF 00 00 FF FF 00 00 00 40 00 00 00 00 00 00 48 42 03 02 04 02 00 55", Sent().Substring(0, 104))
        Assert.Equal(37, TX_cnt)
        ' The CRC over the first 35 bytes must sit in bytes 35 and 36, low byte first.
        CRC(TX_data, 35)
        Assert.Equal({CRC16Lo, CRC16Hi}, {TX_data(35), TX_data(36)})
    End Sub

    <Fact>
    Public Sub Correct_Data_Received_takes_a_good_frame_and_refuses_a_bad_CRC_and_a_short_one()
        Dim message As String = Nothing
        Dim good() As Byte = {1, 3, 4, 0, 0, &H28, &H41}
        good.CopyTo(RX_data, 0)
        CRC(RX_data, 7)
        RX_data(7) = CRC16Lo : RX_data(8) = CRC16Hi : RX_cnt = 9
        ' False means the frame was accepted; True comes with the reason in message.
        Assert.False(Correct_Data_Received(message))

        ' One flipped bit in the CRC's high byte is enough to refuse the frame.
        RX_data(8) = RX_data(8) Xor 1
        Assert.True(Correct_Data_Received(message))
        Assert.Contains("CRC", message)

        ' The buffer still holds the frame, but three counted bytes are too few.
        RX_cnt = 3
        Assert.True(Correct_Data_Received(message))
        Assert.Contains("short", message)
    End Sub

    <Fact>
    Public Sub A_setting_a_form_saves_is_the_one_loaded_at_the_next_start()
        Ui.Run(Sub()
                   Dim form As Form_Main = Start_Detailed_View()
                   ' Steps to the next unit and wraps to the first, so the saved choice differs
                   ' from the loaded one.
                   Dim picked As Integer = (form.ComboBox_Unit.SelectedIndex + 1) Mod Unit_A.Length
                   form.ComboBox_Unit.SelectedIndex = picked
                   Dim new_limit As Single = If(Limit = 30, 40, 30)
                   form.TextBox_Limit.Text = new_limit
                   form.Hide()
                   ' The next start builds a new detailed view.
                   Global.A71.My.MyProject.Forms.Form_Main = Nothing
                   ' Cleared so that the assertion can only pass if the value is reloaded from the
                   ' saved settings.
                   Unit = 0
                   form = Start_Detailed_View()
                   Assert.Equal(picked + 1, Unit)
                   Assert.Equal(new_limit, CSng(form.TextBox_Limit.Text))
                   form.Hide()
                   ' Settings_Load alone, without a form, must bring back the saved limit.
                   Limit = 0
                   Settings_Load()
                   Assert.Equal(new_limit, Limit)
               End Sub)
    End Sub
End Class
