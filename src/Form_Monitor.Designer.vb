<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_Monitor
    Inherits System.Windows.Forms.Form

    'Formen overskriver Dispose for å rydde opp i komponentlisten.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Kreves av Windows Form-designeren
    Private components As System.ComponentModel.IContainer

    'MERK: Følgende prosedyre er nødvendig for Windows Form-designeren
    'Den kan endres ved hjelp av Windows Form-designeren.  
    'Ikke endre den ved hjelp av kodeditoren.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Monitor))
        Me.DataGridView_A71 = New System.Windows.Forms.DataGridView()
        Me.Slave_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateAndTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Values = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Remarks = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuStrip_Monitor = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem_Start = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer_Scan = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip_Info = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel_Info = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.DataGridView_A71, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip_Monitor.SuspendLayout()
        Me.StatusStrip_Info.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView_A71
        '
        Me.DataGridView_A71.AllowUserToResizeRows = False
        Me.DataGridView_A71.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView_A71.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.DataGridView_A71.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.WindowFrame
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.WindowFrame
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowFrame
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_A71.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView_A71.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_A71.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Slave_ID, Me.DateAndTime, Me.Values, Me.Remarks})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_A71.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView_A71.EnableHeadersVisualStyles = False
        Me.DataGridView_A71.GridColor = System.Drawing.Color.Silver
        Me.DataGridView_A71.Location = New System.Drawing.Point(12, 36)
        Me.DataGridView_A71.MultiSelect = False
        Me.DataGridView_A71.Name = "DataGridView_A71"
        Me.DataGridView_A71.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_A71.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView_A71.RowHeadersVisible = False
        Me.DataGridView_A71.RowHeadersWidth = 20
        Me.DataGridView_A71.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView_A71.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_A71.Size = New System.Drawing.Size(341, 376)
        Me.DataGridView_A71.TabIndex = 19
        '
        'Slave_ID
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        Me.Slave_ID.DefaultCellStyle = DataGridViewCellStyle4
        Me.Slave_ID.Frozen = True
        Me.Slave_ID.HeaderText = "Slave ID"
        Me.Slave_ID.Name = "Slave_ID"
        Me.Slave_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Slave_ID.Width = 80
        '
        'DateAndTime
        '
        Me.DateAndTime.Frozen = True
        Me.DateAndTime.HeaderText = "Time"
        Me.DateAndTime.Name = "DateAndTime"
        Me.DateAndTime.Width = 80
        '
        'Values
        '
        Me.Values.Frozen = True
        Me.Values.HeaderText = "Value"
        Me.Values.Name = "Values"
        Me.Values.ReadOnly = True
        Me.Values.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Values.Width = 80
        '
        'Remarks
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        Me.Remarks.DefaultCellStyle = DataGridViewCellStyle5
        Me.Remarks.Frozen = True
        Me.Remarks.HeaderText = "Remark"
        Me.Remarks.Name = "Remarks"
        Me.Remarks.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Remarks.Width = 80
        '
        'MenuStrip_Monitor
        '
        Me.MenuStrip_Monitor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Start})
        Me.MenuStrip_Monitor.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip_Monitor.Name = "MenuStrip_Monitor"
        Me.MenuStrip_Monitor.Size = New System.Drawing.Size(365, 24)
        Me.MenuStrip_Monitor.TabIndex = 20
        Me.MenuStrip_Monitor.Text = "MenuStrip1"
        '
        'ToolStripMenuItem_Start
        '
        Me.ToolStripMenuItem_Start.Name = "ToolStripMenuItem_Start"
        Me.ToolStripMenuItem_Start.Size = New System.Drawing.Size(43, 20)
        Me.ToolStripMenuItem_Start.Text = "Start"
        '
        'Timer_Scan
        '
        '
        'StatusStrip_Info
        '
        Me.StatusStrip_Info.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel_Info})
        Me.StatusStrip_Info.Location = New System.Drawing.Point(0, 425)
        Me.StatusStrip_Info.Name = "StatusStrip_Info"
        Me.StatusStrip_Info.Size = New System.Drawing.Size(365, 22)
        Me.StatusStrip_Info.TabIndex = 21
        Me.StatusStrip_Info.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel_Info
        '
        Me.ToolStripStatusLabel_Info.Name = "ToolStripStatusLabel_Info"
        Me.ToolStripStatusLabel_Info.Size = New System.Drawing.Size(51, 17)
        Me.ToolStripStatusLabel_Info.Text = "Ready ..."
        '
        'Form_Monitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(365, 447)
        Me.Controls.Add(Me.StatusStrip_Info)
        Me.Controls.Add(Me.DataGridView_A71)
        Me.Controls.Add(Me.MenuStrip_Monitor)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip_Monitor
        Me.MinimumSize = New System.Drawing.Size(381, 178)
        Me.Name = "Form_Monitor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Monitor"
        CType(Me.DataGridView_A71, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip_Monitor.ResumeLayout(False)
        Me.MenuStrip_Monitor.PerformLayout()
        Me.StatusStrip_Info.ResumeLayout(False)
        Me.StatusStrip_Info.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView_A71 As DataGridView
    Friend WithEvents MenuStrip_Monitor As MenuStrip
    Friend WithEvents ToolStripMenuItem_Start As ToolStripMenuItem
    Friend WithEvents Timer_Scan As Timer
    Friend WithEvents StatusStrip_Info As StatusStrip
    Friend WithEvents ToolStripStatusLabel_Info As ToolStripStatusLabel
    Friend WithEvents Slave_ID As DataGridViewTextBoxColumn
    Friend WithEvents DateAndTime As DataGridViewTextBoxColumn
    Friend WithEvents Values As DataGridViewTextBoxColumn
    Friend WithEvents Remarks As DataGridViewTextBoxColumn
End Class
