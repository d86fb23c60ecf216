' Handles the main form's editing, menu and send actions for a Modbus serial link. Edits to Ka, Kb
' and Limit are range-checked, stored with SaveSetting and rebuilt into the write request shown in
' TextBox_Request_W. When the user leaves a box holding invalid text, LostFocus puts the last
' stored value back. The send buttons build a request into the shared TX_data/TX_cnt buffer, show
' it, and pass it to TX_Data_Send, which logs the frame in the terminal and writes it to
' SerialPort_Modbus. Display logs received RX_data/RX_cnt bytes and then either flags scan data or
' fills the read grid, whose rows DataGridView_Read_Config lays out from the requested register
' range.
Imports System.Threading
Imports System.IO.Ports
Imports System.Media

Partial Public Class Form_Main
    Inherits System.Windows.Forms.Form

#Region "Text boxes"
    Private Sub TextBox_Sensor_Ka_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Sensor_Ka.TextChanged
        ' While Status_Edit is True these handlers do nothing, so the box text can be set without
        ' storing a value or rebuilding the request.
        If Not Status_Edit Then
            ' IsNumeric guards CSng, which would throw on partial text such as a lone "-".
            If IsNumeric(sender.text) Then
                Dim d As Single = CSng(sender.text)
                ' Ka must lie in Ka_Min..Ka_Max and also be non-zero. Text that fails these checks
                ' stays in the box but leaves Ka unchanged.
                If d >= Ka_Min And d <= Ka_Max AndAlso d <> 0 Then
                    Ka = d
                    ' Each accepted keystroke is stored at once, and the write request is rebuilt
                    ' and redisplayed. Nothing is sent until Button_Send_W is clicked.
                    SaveSetting(Application.ProductName, "Setup", "Ka", Ka)
                    Request_W_Prepare()
                    Request_W_Text_Out()
                End If
            End If
        End If
    End Sub

    Private Sub TextBox_Sensor_Ka_LostFocus(sender As Object, e As EventArgs) Handles TextBox_Sensor_Ka.LostFocus
        If Not Status_Edit Then
            If IsNumeric(sender.text) Then
                Dim d As Single = CSng(sender.text)
                If d >= Ka_Min And d <= Ka_Max Then
                    ' Zero, an out-of-range value or non-numeric text is replaced by the last
                    ' accepted Ka, so on leaving the box its text matches Ka again.
                    If d = 0 Then sender.text = Ka : Exit Sub
                Else
                    sender.text = Ka : Exit Sub
                End If
            Else
                sender.text = Ka
                Exit Sub
            End If
        End If
    End Sub

    Private Sub TextBox_Sensor_Kb_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Sensor_Kb.TextChanged
        If Not Status_Edit Then
            If IsNumeric(sender.text) Then
                Dim d As Single = CSng(sender.text)
                ' Unlike Ka, zero is accepted for Kb whenever it lies within Kb_Min..Kb_Max.
                If d >= Kb_Min And d <= Kb_Max Then
                    Kb = d
                    SaveSetting(Application.ProductName, "Setup", "Kb", Kb)
                    Request_W_Prepare()
                    Request_W_Text_Out()
                End If
            End If
        End If
    End Sub

    Private Sub TextBox_Sensor_Kb_LostFocus(sender As Object, e As EventArgs) Handles TextBox_Sensor_Kb.LostFocus
        If Not Status_Edit Then
            If IsNumeric(sender.text) Then
                Dim d As Single = CSng(sender.text)
                ' Out-of-range or non-numeric text reverts to the stored Kb. Valid text needs
                ' nothing here because TextChanged has already stored it.
                If d < Kb_Min Or d > Kb_Max Then sender.text = Kb : Exit Sub
            Else
                sender.text = Kb
                Exit Sub
            End If
        End If
    End Sub

    Private Sub TextBox_Limit_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Limit.TextChanged
        If Not Status_Edit Then
            If IsNumeric(sender.text) Then
                Dim d As Single = CSng(sender.text)
                ' Same rule as Kb: any value in Limit_Min..Limit_Max, zero included, is stored and
                ' rebuilt into the request.
                If d >= Limit_Min And d <= Limit_Max Then
                    Limit = d
                    SaveSetting(Application.ProductName, "Setup", "Limit", Limit)
                    Request_W_Prepare()
                    Request_W_Text_Out()
                End If
            End If
        End If
    End Sub

    Private Sub TextBox_Limit_LostFocus(sender As Object, e As EventArgs) Handles TextBox_Limit.LostFocus
        If Not Status_Edit Then
            If IsNumeric(sender.text) Then
                Dim d As Single = CSng(sender.text)
                If d < Limit_Min Or d > Limit_Max Then sender.text = Limit : Exit Sub
            Else
                sender.text = Limit
                Exit Sub
            End If
        End If
    End Sub


    Private Sub TextBox_Remark_R_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Remark_R.TextChanged
        ' Remarks are stored on every keystroke with no validation, under separate keys for the
        ' read side and the write side.
        SaveSetting(Application.ProductName, "Setup", "Remark_User_R", sender.Text)
    End Sub
    Private Sub TextBox_Remark_W_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Remark_W.TextChanged
        SaveSetting(Application.ProductName, "Setup", "Remark_User_W", sender.Text)
    End Sub

    Private Sub TextBox_W_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
        TextBox_Limit.KeyPress, TextBox_Sensor_Kb.KeyPress, TextBox_Sensor_Ka.KeyPress
        ' Only digits, backspace, comma and minus get through, so a decimal separator must be
        ' typed as a comma. Whether IsNumeric and CSng then accept it depends on the current
        ' culture.
        If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> vbBack And e.KeyChar <> "," And e.KeyChar <> "-" Then e.Handled = True
    End Sub
#End Region

#Region "Menu clicks"
    Private Sub ToolStripMenuItem_Refresh_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Refresh.Click
        Refresh_Com_Ports(ComboBox_COM)
    End Sub

    Private Sub ToolStripMenuItem_Break_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Break.Click
        ' While BreakState is True the line is held in the break condition. 11000 / BaudRate is
        ' the length of 11 bit periods in milliseconds, plus 10 ms. At 9600 baud that is about
        ' 1.15 + 10, which converts to an 11 ms sleep on the UI thread.
        If SerialPort_Modbus.IsOpen Then
            SerialPort_Modbus.BreakState = True
            Thread.Sleep(11000 / SerialPort_Modbus.BaudRate + 10)
            SerialPort_Modbus.BreakState = False
        Else
            ToolStripStatusLabel_Info.Text = "No COM Port Selected"
        End If
    End Sub

    Private Sub ToolStripMenuItem_Monitor_Click(sender As Object, e As EventArgs)
        Form_Monitor.ShowDialog(Me)
    End Sub

    Private Sub ToolStripMenuItem_SaveConfig_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_SaveConfig.Click
        Menu_File_SaveConfig()
    End Sub

    Private Sub ToolStripMenuItem_LoadConfig_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_LoadConfig.Click
        ' Config runs only when loading reports success, and Reset follows the same rule.
        If Menu_File_LoadConfig() Then Config()
    End Sub

    Private Sub ToolStripMenuItem_Reset_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Reset.Click
        If Menu_File_Reset() Then Config()
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Exit.Click
        Close()
    End Sub
#End Region

#Region "Buttons clicks"
    Private Sub Button_Send_R_Click(sender As Object, e As EventArgs) Handles Button_Send_R.Click
        ' Request_R_Prepare fills TX_data and TX_cnt, which the text output and TX_Data_Send then
        ' read. The grid is laid out from Register_First and Registers_N before the request goes
        ' out.
        Request_R_Prepare()
        Request_R_Text_Out()
        DataGridView_Read_Config()
        TX_Data_Send()
    End Sub

    Private Sub Button_Send_W_Click(sender As Object, e As EventArgs) Handles Button_Send_W.Click
        ' Rebuilds the write frame from the current Ka, Kb and Limit before sending it.
        Request_W_Prepare()
        Request_W_Text_Out()
        TX_Data_Send()
    End Sub
#End Region

#Region "Serial Modbus"
    Public Sub TX_Data_Send()
        ' A zero-length selection at the end of the text makes SelectionColor apply to the text
        ' appended next, so the TX line is drawn in Color_TX_Text.
        RichTextBox_Terminal.SelectionStart = RichTextBox_Terminal.TextLength
        RichTextBox_Terminal.SelectionLength = 0
        RichTextBox_Terminal.SelectionColor = Color_TX_Text
        RichTextBox_Terminal.AppendText(Now + " - TX: ")
        ' Bytes are listed up to TX_cnt, not up to the size of TX_data, so the log and the write
        ' cover only the current frame.
        For d As Integer = 0 To TX_cnt - 1
            RichTextBox_Terminal.AppendText(HexS(TX_data(d)) + " ")
        Next
        RichTextBox_Terminal.AppendText(ControlChars.CrLf)
        ' Refresh repaints the log before Write runs.
        RichTextBox_Terminal.Refresh()
        ' The frame is logged even when the port is closed; only the write is skipped. A closed
        ' port also stops a running scan by clearing Scanning_Run.
        If SerialPort_Modbus.IsOpen Then
            Try
                SerialPort_Modbus.Write(TX_data, 0, TX_cnt)
            Catch ex As Exception
                ' A write failure is shown in the status bar and not rethrown. The text adds a
                ' hint about CTS and flow control.
                ToolStripStatusLabel_Info.Text = ex.Message + "  Check CTS signal or set Flow Control to None"
            End Try
        Else
            ToolStripStatusLabel_Info.Text = "COM port is closed, please select a COM port"
            If Scanning_Run Then Scanning_Run = False
        End If
    End Sub

    Private Sub ClosePort()
        If SerialPort_Modbus.IsOpen Then SerialPort_Modbus.Close()
    End Sub

    Private Sub Request_W_Text_Out()
        ' TX_data(0) is read before the loop, so TX_cnt must be at least 1. Three bytes give three
        ' HexS values joined by single spaces.
        TextBox_Request_W.Text = HexS(TX_data(0))
        For i As Integer = 1 To TX_cnt - 1
            TextBox_Request_W.AppendText(" " + HexS(TX_data(i)))
        Next
    End Sub

    Private Sub Display()
        ' Same colouring approach as TX_Data_Send, using Color_RX_Text; there is no Refresh call
        ' here.
        RichTextBox_Terminal.SelectionStart = RichTextBox_Terminal.TextLength
        RichTextBox_Terminal.SelectionLength = 0
        RichTextBox_Terminal.SelectionColor = Color_RX_Text
        RichTextBox_Terminal.AppendText(Now + " - RX: ")
        For d As Integer = 0 To RX_cnt - 1
            RichTextBox_Terminal.AppendText(HexS(RX_data(d)) + " ")
        Next
        RichTextBox_Terminal.AppendText(ControlChars.CrLf)
        ' During a scan the reply is only flagged through Scanning_Data. Otherwise it is decoded
        ' into the read grid at once.
        If Scanning_Run Then
            Scanning_Data = True
        Else
            DataGridView_Read_Data()
        End If
    End Sub

    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> vbBack And e.KeyChar <> "," Then e.Handled = True
    End Sub

    Private Sub DataGridView_Read_Config()
        ' i is the index of the next row. After Rows.Clear, each Rows.Add appends at index i, so
        ' the two stay in step.
        Dim i As Integer = 0
        DataGridView_Read.Rows.Clear()
        ' reg walks up from Register_First while cnt counts down from Registers_N. A register's
        ' block runs only if reg matches it. A start outside 40001 to 40014 therefore adds no
        ' register rows, and the walk stops after 40014 even if cnt is left.
        Dim reg As Integer = Register_First
        Dim cnt As Integer = Registers_N
        Dim Row_40004 As Boolean = False
        Dim Row_40006 As Boolean = False
        Dim Row_40008 As Boolean = False
        Dim Row_40010 As Boolean = False

        'cycle print (ID, F, -|L)
        DataGridView_Read.Rows.Add()
        DataGridView_Read.Rows(i).Cells("Registers").Value = "-"
        DataGridView_Read.Rows(i).Cells("Names").Value = "Slave ID"
        i += 1
        DataGridView_Read.Rows.Add()
        DataGridView_Read.Rows(i).Cells("Registers").Value = "-"
        DataGridView_Read.Rows(i).Cells("Names").Value = "Function"
        i += 1
        DataGridView_Read.Rows.Add()
        DataGridView_Read.Rows(i).Cells("Registers").Value = "-"
        DataGridView_Read.Rows(i).Cells("Names").Value = "Lenght"
        i += 1

        'cycle print (Register_First >> Register_Last)
        If reg = 40001 Then
            ' The cnt check comes after the row is added, so a start inside 40001 to 40014 gives
            ' at least one register row even when Registers_N is 0 or less.
            DataGridView_Read.Rows.Add()
            DataGridView_Read.Rows(i).Cells("Registers").Value = "40001"
            DataGridView_Read.Rows(i).Cells("Names").Value = "Name"
            i += 1
            reg += 1
            cnt -= 1
            If cnt <= 0 Then GoTo Exit_For
        End If
        If reg = 40002 Then
            DataGridView_Read.Rows.Add()
            DataGridView_Read.Rows(i).Cells("Registers").Value = "40002"
            DataGridView_Read.Rows(i).Cells("Names").Value = "SN"
            i += 1
            reg += 1
            cnt -= 1
            If cnt <= 0 Then GoTo Exit_For
        End If
        If reg = 40003 Then
            DataGridView_Read.Rows.Add()
            DataGridView_Read.Rows(i).Cells("Registers").Value = "40003"
            DataGridView_Read.Rows(i).Cells("Names").Value = "Revision"
            i += 1
            reg += 1
            cnt -= 1
            If cnt <= 0 Then GoTo Exit_For
        End If

        If reg = 40004 Then
            ' Row_40004 to Row_40010 mark that the first half of a pair got a row in this call. The
            ' second half then renames row i - 1 instead of adding a row. A range that starts on the
            ' second half gives that register its own "-" row.
            Row_40004 = True
            DataGridView_Read.Rows.Add()
            DataGridView_Read.Rows(i).Cells("Registers").Value = "40004"
            DataGridView_Read.Rows(i).Cells("Names").Value = "-"
            i += 1
            reg += 1
            cnt -= 1
            If cnt <= 0 Then GoTo Exit_For
        End If
        If reg = 40005 Then
            If Row_40004 Then
                ' Renaming row i - 1 instead of adding a row keeps i unchanged, so the pair shares
                ' one row. Example: Register_First 40004 with Registers_N 3 gives the rows Slave
                ' ID, Function, Lenght, "40004, 40005" Value, "40006" "-", CRC.
                DataGridView_Read.Rows(i - 1).Cells("Registers").Value = "40004, 40005"
                DataGridView_Read.Rows(i - 1).Cells("Names").Value = "Value"
            Else
                DataGridView_Read.Rows.Add()
                DataGridView_Read.Rows(i).Cells("Registers").Value = "40005"
                DataGridView_Read.Rows(i).Cells("Names").Value = "-"
                i += 1
            End If

            reg += 1
            cnt -= 1
            If cnt <= 0 Then GoTo Exit_For
        End If

        If reg = 40006 Then
            Row_40006 = True
            DataGridView_Read.Rows.Add()
            DataGridView_Read.Rows(i).Cells("Registers").Value = "40006"
            DataGridView_Read.Rows(i).Cells("Names").Value = "-"
            i += 1
            reg += 1
            cnt -= 1
            If cnt <= 0 Then GoTo Exit_For
        End If
        If reg = 40007 Then
            If Row_40006 Then
                DataGridView_Read.Rows(i - 1).Cells("Registers").Value = "40006, 40007"
                DataGridView_Read.Rows(i - 1).Cells("Names").Value = "Ka"
            Else
                DataGridView_Read.Rows.Add()
                DataGridView_Read.Rows(i).Cells("Registers").Value = "40007"
                DataGridView_Read.Rows(i).Cells("Names").Value = "-"
                i += 1
            End If
            reg += 1
            cnt -= 1
            If cnt <= 0 Then GoTo Exit_For
        End If

        If reg = 40008 Then
            Row_40008 = True
            DataGridView_Read.Rows.Add()
            DataGridView_Read.Rows(i).Cells("Registers").Value = "40008"
            DataGridView_Read.Rows(i).Cells("Names").Value = "-"
            i += 1
            reg += 1
            cnt -= 1
            If cnt <= 0 Then GoTo Exit_For
        End If
        If reg = 40009 Then
            If Row_40008 Then
                DataGridView_Read.Rows(i - 1).Cells("Registers").Value = "40008, 40009"
                DataGridView_Read.Rows(i - 1).Cells("Names").Value = "Kb"
            Else
                DataGridView_Read.Rows.Add()
                DataGridView_Read.Rows(i).Cells("Registers").Value = "40009"
                DataGridView_Read.Rows(i).Cells("Names").Value = "-"
                i += 1
            End If
            reg += 1
            cnt -= 1
            If cnt <= 0 Then GoTo Exit_For
        End If

        If reg = 40010 Then
            Row_40010 = True
            DataGridView_Read.Rows.Add()
            DataGridView_Read.Rows(i).Cells("Registers").Value = "40010"
            DataGridView_Read.Rows(i).Cells("Names").Value = "-"
            i += 1
            reg += 1
            cnt -= 1
            If cnt <= 0 Then GoTo Exit_For
        End If
        If reg = 40011 Then
            If Row_40010 Then
                DataGridView_Read.Rows(i - 1).Cells("Registers").Value = "40010, 40011"
                DataGridView_Read.Rows(i - 1).Cells("Names").Value = "Limit"
            Else
                DataGridView_Read.Rows.Add()
                DataGridView_Read.Rows(i).Cells("Registers").Value = "40011"
                DataGridView_Read.Rows(i).Cells("Names").Value = "-"
                i += 1
            End If
            reg += 1
            cnt -= 1
            If cnt <= 0 Then GoTo Exit_For
        End If

        If reg = 40012 Then
            DataGridView_Read.Rows.Add()
            DataGridView_Read.Rows(i).Cells("Registers").Value = "40012"
            DataGridView_Read.Rows(i).Cells("Names").Value = "Unit, Analysys"
            i += 1
            reg += 1
            cnt -= 1
            If cnt <= 0 Then GoTo Exit_For
        End If
        If reg = 40013 Then
            DataGridView_Read.Rows.Add()
            DataGridView_Read.Rows(i).Cells("Registers").Value = "40013"
            DataGridView_Read.Rows(i).Cells("Names").Value = "Baud rate, Slave ID"
            i += 1
            reg += 1
            cnt -= 1
            If cnt <= 0 Then GoTo Exit_For
        End If
        ' 40014 is the last register laid out, so there is no cnt check or jump here; control
        ' falls through to Exit_For.
        If reg = 40014 Then
            DataGridView_Read.Rows.Add()
            DataGridView_Read.Rows(i).Cells("Registers").Value = "40014"
            DataGridView_Read.Rows(i).Cells("Names").Value = "View"
            i += 1
            reg += 1
            cnt -= 1
        End If
Exit_For:
        'cycle print (CRC)
        DataGridView_Read.Rows.Add()
        ' The CRC row closes the table on every path. i is not advanced after it because no
        ' further rows are added.
        DataGridView_Read.Rows(i).Cells("Registers").Value = "-"
        DataGridView_Read.Rows(i).Cells("Names").Value = "CRC"

        'clear Bytes and Values columns
        For a As Integer = 0 To DataGridView_Read.Rows.Count - 1
            DataGridView_Read.Rows(a).Cells("Bytes").Value = ""
            DataGridView_Read.Rows(a).Cells("Values").Value = ""
        Next a

        'setup "Remark" colunn from Registry
        For a As Integer = 0 To DataGridView_Read.RowCount - 1
            ' Remarks are keyed by row position through Double_Char(a + 1), not by register.
            ' Changing Register_First or Registers_N therefore shifts which remark lands beside
            ' which register.
            DataGridView_Read.Rows(a).Cells("Remark").Value = GetSetting(Application.ProductName, "Setup\Tables\Read", Double_Char(a + 1) + "_Remark", "")
        Next a
    End Sub

#End Region

End Class
