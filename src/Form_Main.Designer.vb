<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Main
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' The designer's values are not the stored settings: handlers stay quiet until Config clears this.
        Status_Edit = True
        InitializeComponent()
    End Sub

    'Form переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SerialPort_Modbus As SerialPort_Mono
    Friend WithEvents GroupBox_SerialPort As System.Windows.Forms.GroupBox
    Friend WithEvents Label_StopBits As System.Windows.Forms.Label
    Friend WithEvents ComboBox_StopBits As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Handshake As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Handshake As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Parity As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Parity As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Bits As System.Windows.Forms.Label
    Friend WithEvents ComboBox_DataBits As System.Windows.Forms.ComboBox
    Friend WithEvents Label_BaudRate As System.Windows.Forms.Label
    Friend WithEvents Label_COM As System.Windows.Forms.Label
    Friend WithEvents ComboBox_BaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_COM As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox_ReadValues As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_Registers_N As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_Register_First As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Request As System.Windows.Forms.Label
    Friend WithEvents TextBox_Request_R As System.Windows.Forms.TextBox
    Friend WithEvents Label_SlaveID As System.Windows.Forms.Label
    Friend WithEvents ComboBox_SlaveID_R As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Send_R As System.Windows.Forms.Button
    Friend WithEvents GroupBox_WriteValues As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Request_W As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_SlaveID_W As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Send_W As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox_RequiredData1 As System.Windows.Forms.TextBox
    Friend WithEvents Label_SN_W As System.Windows.Forms.Label
    Friend WithEvents TextBox_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label_Name_W As System.Windows.Forms.Label
    Friend WithEvents MenuStrip_Main As System.Windows.Forms.MenuStrip
    Friend WithEvents SetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Reset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Break As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridView_Read As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox_Terminal As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown_ReadTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_WriteTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel_Info As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FlowLayoutPanel_Write As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label_Value_W As System.Windows.Forms.Label
    Friend WithEvents TextBox_RequiredData2 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Sensor_K_W As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Analisis As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Analisis_W As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Modbus As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Modbus_W As System.Windows.Forms.Label
    Friend WithEvents ComboBox_BaudRate_W As System.Windows.Forms.ComboBox
    Friend WithEvents Label_BaudRate_W As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Unit As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Unit_W As System.Windows.Forms.Label
    Friend WithEvents TextBox_Limit As System.Windows.Forms.TextBox
    Friend WithEvents Label_Limit_W As System.Windows.Forms.Label
    Friend WithEvents TextBox_Sensor_Kb As System.Windows.Forms.TextBox
    Friend WithEvents Label_Sensor_C_W As System.Windows.Forms.Label
    Friend WithEvents TextBox_Sensor_Ka As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Register_N_W As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_RegisterFirst_W As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripMenuItem_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_SaveConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_LoadConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox_View_Unit As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_View_Level As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_View_Limit As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_View_Status As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem_Refresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox_View_WorkDot As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_RtsEnable As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_ReadBufferSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_WriteBufferSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox_DtrEnable As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_DiscardNull As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripStatusLabel_RTS As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_DTR As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_DSR As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_CTS As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CheckBox_Relay As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Buzzer As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Remark_R As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Remark_W As System.Windows.Forms.TextBox
    Friend WithEvents RichTextBox_Terminal As System.Windows.Forms.RichTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Adapter As System.Windows.Forms.ComboBox
    Friend WithEvents Bytes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Registers As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Names As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Values As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Remark As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripMenuItem_Monitor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_View_Programmer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_View_Standard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgrammerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
