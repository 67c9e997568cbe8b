<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formMain))
        Me.RigComList = New System.Windows.Forms.ListBox()
        Me.PCComList = New System.Windows.Forms.ListBox()
        Me.COMRig = New System.IO.Ports.SerialPort(Me.components)
        Me.COMPC = New System.IO.Ports.SerialPort(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RS38400 = New System.Windows.Forms.RadioButton()
        Me.RS19200 = New System.Windows.Forms.RadioButton()
        Me.RS9600 = New System.Windows.Forms.RadioButton()
        Me.RS4800 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Stop1R5 = New System.Windows.Forms.RadioButton()
        Me.Stop2 = New System.Windows.Forms.RadioButton()
        Me.Stop1 = New System.Windows.Forms.RadioButton()
        Me.txtRigID = New System.Windows.Forms.TextBox()
        Me.txtRigType = New System.Windows.Forms.TextBox()
        Me.txtFREQ = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1R9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3R5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MEMOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MEMODeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MEMOClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.StayTopToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtRIT = New System.Windows.Forms.TextBox()
        Me.txtMODE = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LSBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.USBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CWToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FSKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CWRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PKTLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FSKRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BFMNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CPKTUToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RigComList
        '
        Me.RigComList.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RigComList.FormattingEnabled = True
        Me.RigComList.ItemHeight = 14
        Me.RigComList.Location = New System.Drawing.Point(152, 202)
        Me.RigComList.Name = "RigComList"
        Me.RigComList.Size = New System.Drawing.Size(62, 60)
        Me.RigComList.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.RigComList, "COM for Rig")
        '
        'PCComList
        '
        Me.PCComList.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PCComList.FormattingEnabled = True
        Me.PCComList.ItemHeight = 14
        Me.PCComList.Location = New System.Drawing.Point(220, 202)
        Me.PCComList.Name = "PCComList"
        Me.PCComList.Size = New System.Drawing.Size(62, 60)
        Me.PCComList.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.PCComList, "COM for PC logging")
        '
        'COMRig
        '
        Me.COMRig.DtrEnable = True
        Me.COMRig.RtsEnable = True
        '
        'COMPC
        '
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RS38400)
        Me.GroupBox1.Controls.Add(Me.RS19200)
        Me.GroupBox1.Controls.Add(Me.RS9600)
        Me.GroupBox1.Controls.Add(Me.RS4800)
        Me.GroupBox1.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 115)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(131, 70)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Rig COM Speed"
        '
        'RS38400
        '
        Me.RS38400.AutoSize = True
        Me.RS38400.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RS38400.Location = New System.Drawing.Point(65, 44)
        Me.RS38400.Name = "RS38400"
        Me.RS38400.Size = New System.Drawing.Size(60, 18)
        Me.RS38400.TabIndex = 100
        Me.RS38400.Text = "38400"
        Me.RS38400.UseVisualStyleBackColor = True
        '
        'RS19200
        '
        Me.RS19200.AutoSize = True
        Me.RS19200.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RS19200.Location = New System.Drawing.Point(65, 20)
        Me.RS19200.Name = "RS19200"
        Me.RS19200.Size = New System.Drawing.Size(60, 18)
        Me.RS19200.TabIndex = 100
        Me.RS19200.Text = "19200"
        Me.RS19200.UseVisualStyleBackColor = True
        '
        'RS9600
        '
        Me.RS9600.AutoSize = True
        Me.RS9600.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RS9600.Location = New System.Drawing.Point(6, 44)
        Me.RS9600.Name = "RS9600"
        Me.RS9600.Size = New System.Drawing.Size(53, 18)
        Me.RS9600.TabIndex = 1
        Me.RS9600.Text = "9600"
        Me.RS9600.UseVisualStyleBackColor = True
        '
        'RS4800
        '
        Me.RS4800.AutoSize = True
        Me.RS4800.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RS4800.Location = New System.Drawing.Point(6, 20)
        Me.RS4800.Name = "RS4800"
        Me.RS4800.Size = New System.Drawing.Size(53, 18)
        Me.RS4800.TabIndex = 0
        Me.RS4800.Text = "4800"
        Me.RS4800.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Stop1R5)
        Me.GroupBox2.Controls.Add(Me.Stop2)
        Me.GroupBox2.Controls.Add(Me.Stop1)
        Me.GroupBox2.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 191)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(131, 70)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Stop Bits"
        '
        'Stop1R5
        '
        Me.Stop1R5.AutoSize = True
        Me.Stop1R5.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Stop1R5.Location = New System.Drawing.Point(6, 44)
        Me.Stop1R5.Name = "Stop1R5"
        Me.Stop1R5.Size = New System.Drawing.Size(61, 18)
        Me.Stop1R5.TabIndex = 100
        Me.Stop1R5.Text = "1.5 bit"
        Me.Stop1R5.UseVisualStyleBackColor = True
        '
        'Stop2
        '
        Me.Stop2.AutoSize = True
        Me.Stop2.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Stop2.Location = New System.Drawing.Point(65, 20)
        Me.Stop2.Name = "Stop2"
        Me.Stop2.Size = New System.Drawing.Size(50, 18)
        Me.Stop2.TabIndex = 3
        Me.Stop2.Text = "2 bit"
        Me.Stop2.UseVisualStyleBackColor = True
        '
        'Stop1
        '
        Me.Stop1.AutoSize = True
        Me.Stop1.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Stop1.Location = New System.Drawing.Point(6, 20)
        Me.Stop1.Name = "Stop1"
        Me.Stop1.Size = New System.Drawing.Size(50, 18)
        Me.Stop1.TabIndex = 1
        Me.Stop1.Text = "1 bit"
        Me.Stop1.UseVisualStyleBackColor = True
        '
        'txtRigID
        '
        Me.txtRigID.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRigID.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRigID.Location = New System.Drawing.Point(12, 73)
        Me.txtRigID.Name = "txtRigID"
        Me.txtRigID.ReadOnly = True
        Me.txtRigID.ShortcutsEnabled = False
        Me.txtRigID.Size = New System.Drawing.Size(37, 21)
        Me.txtRigID.TabIndex = 4
        Me.txtRigID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtRigID, "Double Click to get Rig ID")
        '
        'txtRigType
        '
        Me.txtRigType.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRigType.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRigType.Location = New System.Drawing.Point(55, 73)
        Me.txtRigType.Name = "txtRigType"
        Me.txtRigType.ReadOnly = True
        Me.txtRigType.ShortcutsEnabled = False
        Me.txtRigType.Size = New System.Drawing.Size(88, 21)
        Me.txtRigType.TabIndex = 5
        Me.txtRigType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFREQ
        '
        Me.txtFREQ.BackColor = System.Drawing.SystemColors.WindowText
        Me.txtFREQ.ContextMenuStrip = Me.ContextMenuStrip2
        Me.txtFREQ.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFREQ.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.txtFREQ.Location = New System.Drawing.Point(12, 12)
        Me.txtFREQ.Name = "txtFREQ"
        Me.txtFREQ.ReadOnly = True
        Me.txtFREQ.ShortcutsEnabled = False
        Me.txtFREQ.Size = New System.Drawing.Size(131, 28)
        Me.txtFREQ.TabIndex = 99
        Me.txtFREQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFREQ, "Select Band / Memo Freq. / Stay Top")
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1R9, Me.ToolStripMenuItem3R5, Me.ToolStripMenuItem7, Me.ToolStripMenuItem10, Me.ToolStripMenuItem14, Me.ToolStripMenuItem18, Me.ToolStripMenuItem21, Me.ToolStripMenuItem24, Me.ToolStripMenuItem28, Me.ToolStripMenuItem50, Me.ToolStripSeparator1, Me.MEMOToolStripMenuItem, Me.MEMODeleteToolStripMenuItem, Me.MEMOClearToolStripMenuItem, Me.ToolStripSeparator2, Me.StayTopToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(153, 346)
        '
        'ToolStripMenuItem1R9
        '
        Me.ToolStripMenuItem1R9.Name = "ToolStripMenuItem1R9"
        Me.ToolStripMenuItem1R9.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem1R9.Text = "1.9"
        '
        'ToolStripMenuItem3R5
        '
        Me.ToolStripMenuItem3R5.Name = "ToolStripMenuItem3R5"
        Me.ToolStripMenuItem3R5.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem3R5.Text = "3.5"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem7.Text = "7"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem10.Text = "10"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem14.Text = "14"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem18.Text = "18"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem21.Text = "21"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem24.Text = "24"
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem28.Text = "28"
        '
        'ToolStripMenuItem50
        '
        Me.ToolStripMenuItem50.Name = "ToolStripMenuItem50"
        Me.ToolStripMenuItem50.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem50.Text = "50"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'MEMOToolStripMenuItem
        '
        Me.MEMOToolStripMenuItem.Name = "MEMOToolStripMenuItem"
        Me.MEMOToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.MEMOToolStripMenuItem.Text = "MEMO Write"
        '
        'MEMODeleteToolStripMenuItem
        '
        Me.MEMODeleteToolStripMenuItem.Name = "MEMODeleteToolStripMenuItem"
        Me.MEMODeleteToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.MEMODeleteToolStripMenuItem.Text = "MEMO Delete"
        '
        'MEMOClearToolStripMenuItem
        '
        Me.MEMOClearToolStripMenuItem.Name = "MEMOClearToolStripMenuItem"
        Me.MEMOClearToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.MEMOClearToolStripMenuItem.Text = "MEMO Clear"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(149, 6)
        '
        'StayTopToolStripMenuItem1
        '
        Me.StayTopToolStripMenuItem1.Name = "StayTopToolStripMenuItem1"
        Me.StayTopToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.StayTopToolStripMenuItem1.Text = "Stay on Top"
        '
        'txtRIT
        '
        Me.txtRIT.BackColor = System.Drawing.SystemColors.WindowText
        Me.txtRIT.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRIT.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.txtRIT.Location = New System.Drawing.Point(55, 46)
        Me.txtRIT.Name = "txtRIT"
        Me.txtRIT.ReadOnly = True
        Me.txtRIT.ShortcutsEnabled = False
        Me.txtRIT.Size = New System.Drawing.Size(88, 21)
        Me.txtRIT.TabIndex = 8
        Me.txtRIT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMODE
        '
        Me.txtMODE.BackColor = System.Drawing.SystemColors.WindowText
        Me.txtMODE.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtMODE.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMODE.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.txtMODE.Location = New System.Drawing.Point(12, 46)
        Me.txtMODE.Name = "txtMODE"
        Me.txtMODE.ReadOnly = True
        Me.txtMODE.ShortcutsEnabled = False
        Me.txtMODE.Size = New System.Drawing.Size(37, 21)
        Me.txtMODE.TabIndex = 9
        Me.txtMODE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMODE, "Select Mode")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LSBToolStripMenuItem, Me.USBToolStripMenuItem, Me.CWToolStripMenuItem, Me.FMToolStripMenuItem, Me.AMToolStripMenuItem, Me.FSKToolStripMenuItem, Me.CWRToolStripMenuItem, Me.PKTLToolStripMenuItem, Me.FSKRToolStripMenuItem, Me.AToolStripMenuItem, Me.BFMNToolStripMenuItem, Me.CPKTUToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(135, 268)
        '
        'LSBToolStripMenuItem
        '
        Me.LSBToolStripMenuItem.Name = "LSBToolStripMenuItem"
        Me.LSBToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.LSBToolStripMenuItem.Text = "1. LSB"
        '
        'USBToolStripMenuItem
        '
        Me.USBToolStripMenuItem.Name = "USBToolStripMenuItem"
        Me.USBToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.USBToolStripMenuItem.Text = "2. USB"
        '
        'CWToolStripMenuItem
        '
        Me.CWToolStripMenuItem.Name = "CWToolStripMenuItem"
        Me.CWToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.CWToolStripMenuItem.Text = "3. CW"
        '
        'FMToolStripMenuItem
        '
        Me.FMToolStripMenuItem.Name = "FMToolStripMenuItem"
        Me.FMToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.FMToolStripMenuItem.Text = "4. FM"
        '
        'AMToolStripMenuItem
        '
        Me.AMToolStripMenuItem.Name = "AMToolStripMenuItem"
        Me.AMToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.AMToolStripMenuItem.Text = "5. AM"
        '
        'FSKToolStripMenuItem
        '
        Me.FSKToolStripMenuItem.Name = "FSKToolStripMenuItem"
        Me.FSKToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.FSKToolStripMenuItem.Text = "6. FSK"
        '
        'CWRToolStripMenuItem
        '
        Me.CWRToolStripMenuItem.Name = "CWRToolStripMenuItem"
        Me.CWRToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.CWRToolStripMenuItem.Text = "7. CW-R"
        '
        'PKTLToolStripMenuItem
        '
        Me.PKTLToolStripMenuItem.Name = "PKTLToolStripMenuItem"
        Me.PKTLToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.PKTLToolStripMenuItem.Text = "8. PKT-L"
        '
        'FSKRToolStripMenuItem
        '
        Me.FSKRToolStripMenuItem.Name = "FSKRToolStripMenuItem"
        Me.FSKRToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.FSKRToolStripMenuItem.Text = "9. FSK-R"
        '
        'AToolStripMenuItem
        '
        Me.AToolStripMenuItem.Name = "AToolStripMenuItem"
        Me.AToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.AToolStripMenuItem.Text = "A. PKT-FM"
        '
        'BFMNToolStripMenuItem
        '
        Me.BFMNToolStripMenuItem.Name = "BFMNToolStripMenuItem"
        Me.BFMNToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.BFMNToolStripMenuItem.Text = "B. FM-N"
        '
        'CPKTUToolStripMenuItem
        '
        Me.CPKTUToolStripMenuItem.Name = "CPKTUToolStripMenuItem"
        Me.CPKTUToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.CPKTUToolStripMenuItem.Text = "C. PKT-U"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(149, 185)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 14)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Rig"
        Me.ToolTip1.SetToolTip(Me.Label2, "Double Click to define settings in detail.")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(217, 185)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 14)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "PC"
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 14
        Me.ListBox1.Location = New System.Drawing.Point(152, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(130, 172)
        Me.ListBox1.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.ListBox1, "Select Memo Freq.")
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'formMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 273)
        Me.Controls.Add(Me.txtFREQ)
        Me.Controls.Add(Me.txtMODE)
        Me.Controls.Add(Me.txtRIT)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.txtRigID)
        Me.Controls.Add(Me.RigComList)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtRigType)
        Me.Controls.Add(Me.PCComList)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formMain"
        Me.Text = "zRig for FTDX v0.95"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RigComList As System.Windows.Forms.ListBox
    Friend WithEvents PCComList As System.Windows.Forms.ListBox
    Friend WithEvents COMRig As System.IO.Ports.SerialPort
    Friend WithEvents COMPC As System.IO.Ports.SerialPort
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RS4800 As System.Windows.Forms.RadioButton
    Friend WithEvents RS9600 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Stop2 As System.Windows.Forms.RadioButton
    Friend WithEvents Stop1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtRigID As System.Windows.Forms.TextBox
    Friend WithEvents txtRigType As System.Windows.Forms.TextBox
    Friend WithEvents txtFREQ As System.Windows.Forms.TextBox
    Friend WithEvents txtRIT As System.Windows.Forms.TextBox
    Friend WithEvents txtMODE As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LSBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents USBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CWToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FSKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CWRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PKTLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FSKRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BFMNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CPKTUToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1R9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3R5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MEMOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MEMODeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MEMOClearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RS38400 As System.Windows.Forms.RadioButton
    Friend WithEvents RS19200 As System.Windows.Forms.RadioButton
    Friend WithEvents Stop1R5 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StayTopToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class
