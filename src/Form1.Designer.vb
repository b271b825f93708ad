<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.cmbCom = New System.Windows.Forms.ComboBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.btnFlash = New System.Windows.Forms.Button()
        Me.btnOpenMOT = New System.Windows.Forms.Button()
        Me.btnCS = New System.Windows.Forms.Button()
        Me.txtCS2 = New System.Windows.Forms.TextBox()
        Me.txtCS1 = New System.Windows.Forms.TextBox()
        Me.txtCS0 = New System.Windows.Forms.TextBox()
        Me.txtVer = New System.Windows.Forms.TextBox()
        Me.btnVer = New System.Windows.Forms.Button()
        Me.txtMOT = New System.Windows.Forms.TextBox()
        Me.txtFlash = New System.Windows.Forms.TextBox()
        Me.pbar = New System.Windows.Forms.ProgressBar()
        Me.chkEcho = New System.Windows.Forms.CheckBox()
        Me.cmbBaud = New System.Windows.Forms.ComboBox()
        Me.cmbBaudFlash = New System.Windows.Forms.ComboBox()
        Me.grpBlock = New System.Windows.Forms.GroupBox()
        Me.btn256 = New System.Windows.Forms.Button()
        Me.btn384 = New System.Windows.Forms.Button()
        Me.btn512 = New System.Windows.Forms.Button()
        Me.chk0 = New System.Windows.Forms.CheckBox()
        Me.chk1 = New System.Windows.Forms.CheckBox()
        Me.chk2 = New System.Windows.Forms.CheckBox()
        Me.chk3 = New System.Windows.Forms.CheckBox()
        Me.chk4 = New System.Windows.Forms.CheckBox()
        Me.chk5 = New System.Windows.Forms.CheckBox()
        Me.chk6 = New System.Windows.Forms.CheckBox()
        Me.chk7 = New System.Windows.Forms.CheckBox()
        Me.chk8 = New System.Windows.Forms.CheckBox()
        Me.chk9 = New System.Windows.Forms.CheckBox()
        Me.rdoManual = New System.Windows.Forms.RadioButton()
        Me.rdoAuto = New System.Windows.Forms.RadioButton()
        Me.chkCrLf = New System.Windows.Forms.CheckBox()
        Me.chkOS = New System.Windows.Forms.CheckBox()
        Me.chkSkipFont = New System.Windows.Forms.CheckBox()
        Me.chkNoCr = New System.Windows.Forms.CheckBox()
        Me.chkSkipModel = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnCSMclr = New System.Windows.Forms.Button()
        Me.btnSerClr = New System.Windows.Forms.Button()
        Me.txtCSM = New System.Windows.Forms.TextBox()
        Me.btnCSM = New System.Windows.Forms.Button()
        Me.txtSer = New System.Windows.Forms.TextBox()
        Me.btnSer = New System.Windows.Forms.Button()
        Me.btnVerClr = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtMOTver = New System.Windows.Forms.TextBox()
        Me.txtMOTmodel = New System.Windows.Forms.TextBox()
        Me.txtMOTcomment = New System.Windows.Forms.TextBox()
        Me.txtMotDspVer = New System.Windows.Forms.TextBox()
        Me.txtMOTcommentLong = New System.Windows.Forms.TextBox()
        Me.lblOutOfDay = New System.Windows.Forms.Label()
        Me.grpBlock.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbCom
        '
        Me.cmbCom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCom.FormattingEnabled = True
        Me.cmbCom.Location = New System.Drawing.Point(265, 17)
        Me.cmbCom.Name = "cmbCom"
        Me.cmbCom.Size = New System.Drawing.Size(75, 20)
        Me.cmbCom.Sorted = True
        Me.cmbCom.TabIndex = 3
        '
        'Timer1
        '
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnFlash
        '
        Me.btnFlash.Enabled = False
        Me.btnFlash.Location = New System.Drawing.Point(30, 18)
        Me.btnFlash.Name = "btnFlash"
        Me.btnFlash.Size = New System.Drawing.Size(75, 23)
        Me.btnFlash.TabIndex = 8
        Me.btnFlash.Text = "ファーム書換"
        Me.btnFlash.UseVisualStyleBackColor = True
        '
        'btnOpenMOT
        '
        Me.btnOpenMOT.Location = New System.Drawing.Point(64, 84)
        Me.btnOpenMOT.Name = "btnOpenMOT"
        Me.btnOpenMOT.Size = New System.Drawing.Size(75, 23)
        Me.btnOpenMOT.TabIndex = 9
        Me.btnOpenMOT.Text = "mot file"
        Me.btnOpenMOT.UseVisualStyleBackColor = True
        '
        'btnCS
        '
        Me.btnCS.Location = New System.Drawing.Point(64, 215)
        Me.btnCS.Name = "btnCS"
        Me.btnCS.Size = New System.Drawing.Size(75, 23)
        Me.btnCS.TabIndex = 23
        Me.btnCS.Text = "checksum"
        Me.btnCS.UseVisualStyleBackColor = True
        '
        'txtCS2
        '
        Me.txtCS2.Location = New System.Drawing.Point(145, 219)
        Me.txtCS2.Name = "txtCS2"
        Me.txtCS2.ReadOnly = True
        Me.txtCS2.Size = New System.Drawing.Size(75, 19)
        Me.txtCS2.TabIndex = 22
        '
        'txtCS1
        '
        Me.txtCS1.Location = New System.Drawing.Point(145, 190)
        Me.txtCS1.Name = "txtCS1"
        Me.txtCS1.Size = New System.Drawing.Size(75, 19)
        Me.txtCS1.TabIndex = 21
        Me.txtCS1.Text = "FFFFF"
        '
        'txtCS0
        '
        Me.txtCS0.Location = New System.Drawing.Point(64, 190)
        Me.txtCS0.Name = "txtCS0"
        Me.txtCS0.Size = New System.Drawing.Size(75, 19)
        Me.txtCS0.TabIndex = 20
        Me.txtCS0.Text = "C0000"
        '
        'txtVer
        '
        Me.txtVer.Location = New System.Drawing.Point(111, 49)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.ReadOnly = True
        Me.txtVer.Size = New System.Drawing.Size(110, 19)
        Me.txtVer.TabIndex = 18
        '
        'btnVer
        '
        Me.btnVer.Location = New System.Drawing.Point(30, 47)
        Me.btnVer.Name = "btnVer"
        Me.btnVer.Size = New System.Drawing.Size(75, 23)
        Me.btnVer.TabIndex = 19
        Me.btnVer.Text = "Version"
        Me.btnVer.UseVisualStyleBackColor = True
        '
        'txtMOT
        '
        Me.txtMOT.Location = New System.Drawing.Point(145, 88)
        Me.txtMOT.Name = "txtMOT"
        Me.txtMOT.ReadOnly = True
        Me.txtMOT.Size = New System.Drawing.Size(391, 19)
        Me.txtMOT.TabIndex = 15
        '
        'txtFlash
        '
        Me.txtFlash.Location = New System.Drawing.Point(111, 20)
        Me.txtFlash.Name = "txtFlash"
        Me.txtFlash.ReadOnly = True
        Me.txtFlash.Size = New System.Drawing.Size(145, 19)
        Me.txtFlash.TabIndex = 14
        '
        'pbar
        '
        Me.pbar.Location = New System.Drawing.Point(30, 80)
        Me.pbar.Name = "pbar"
        Me.pbar.Size = New System.Drawing.Size(226, 25)
        Me.pbar.Step = 1
        Me.pbar.TabIndex = 12
        Me.pbar.Visible = False
        '
        'chkEcho
        '
        Me.chkEcho.AutoSize = True
        Me.chkEcho.Checked = True
        Me.chkEcho.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEcho.Location = New System.Drawing.Point(868, 153)
        Me.chkEcho.Name = "chkEcho"
        Me.chkEcho.Size = New System.Drawing.Size(55, 16)
        Me.chkEcho.TabIndex = 14
        Me.chkEcho.Text = "ECHO"
        Me.chkEcho.UseVisualStyleBackColor = True
        Me.chkEcho.Visible = False
        '
        'cmbBaud
        '
        Me.cmbBaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaud.FormattingEnabled = True
        Me.cmbBaud.Location = New System.Drawing.Point(848, 100)
        Me.cmbBaud.Name = "cmbBaud"
        Me.cmbBaud.Size = New System.Drawing.Size(75, 20)
        Me.cmbBaud.TabIndex = 15
        Me.cmbBaud.Visible = False
        '
        'cmbBaudFlash
        '
        Me.cmbBaudFlash.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudFlash.FormattingEnabled = True
        Me.cmbBaudFlash.Location = New System.Drawing.Point(542, 88)
        Me.cmbBaudFlash.Name = "cmbBaudFlash"
        Me.cmbBaudFlash.Size = New System.Drawing.Size(75, 20)
        Me.cmbBaudFlash.TabIndex = 16
        '
        'grpBlock
        '
        Me.grpBlock.Controls.Add(Me.btn256)
        Me.grpBlock.Controls.Add(Me.btn384)
        Me.grpBlock.Controls.Add(Me.btn512)
        Me.grpBlock.Controls.Add(Me.chk0)
        Me.grpBlock.Controls.Add(Me.chk1)
        Me.grpBlock.Controls.Add(Me.chk2)
        Me.grpBlock.Controls.Add(Me.chk3)
        Me.grpBlock.Controls.Add(Me.chk4)
        Me.grpBlock.Controls.Add(Me.chk5)
        Me.grpBlock.Controls.Add(Me.chk6)
        Me.grpBlock.Controls.Add(Me.chk7)
        Me.grpBlock.Controls.Add(Me.chk8)
        Me.grpBlock.Controls.Add(Me.chk9)
        Me.grpBlock.Controls.Add(Me.rdoManual)
        Me.grpBlock.Controls.Add(Me.rdoAuto)
        Me.grpBlock.Location = New System.Drawing.Point(322, 190)
        Me.grpBlock.Name = "grpBlock"
        Me.grpBlock.Size = New System.Drawing.Size(280, 127)
        Me.grpBlock.TabIndex = 27
        Me.grpBlock.TabStop = False
        Me.grpBlock.Text = "Block"
        Me.grpBlock.Visible = False
        '
        'btn256
        '
        Me.btn256.Location = New System.Drawing.Point(168, 83)
        Me.btn256.Name = "btn256"
        Me.btn256.Size = New System.Drawing.Size(56, 23)
        Me.btn256.TabIndex = 27
        Me.btn256.Text = "256KB"
        Me.btn256.UseVisualStyleBackColor = True
        '
        'btn384
        '
        Me.btn384.Location = New System.Drawing.Point(90, 83)
        Me.btn384.Name = "btn384"
        Me.btn384.Size = New System.Drawing.Size(56, 23)
        Me.btn384.TabIndex = 26
        Me.btn384.Text = "384KB"
        Me.btn384.UseVisualStyleBackColor = True
        '
        'btn512
        '
        Me.btn512.Location = New System.Drawing.Point(12, 83)
        Me.btn512.Name = "btn512"
        Me.btn512.Size = New System.Drawing.Size(56, 23)
        Me.btn512.TabIndex = 25
        Me.btn512.Text = "512KB"
        Me.btn512.UseVisualStyleBackColor = True
        '
        'chk0
        '
        Me.chk0.AutoSize = True
        Me.chk0.Location = New System.Drawing.Point(246, 52)
        Me.chk0.Name = "chk0"
        Me.chk0.Size = New System.Drawing.Size(30, 16)
        Me.chk0.TabIndex = 24
        Me.chk0.Text = "0"
        Me.chk0.UseVisualStyleBackColor = True
        '
        'chk1
        '
        Me.chk1.AutoSize = True
        Me.chk1.Checked = True
        Me.chk1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk1.Location = New System.Drawing.Point(220, 52)
        Me.chk1.Name = "chk1"
        Me.chk1.Size = New System.Drawing.Size(30, 16)
        Me.chk1.TabIndex = 23
        Me.chk1.Text = "1"
        Me.chk1.UseVisualStyleBackColor = True
        '
        'chk2
        '
        Me.chk2.AutoSize = True
        Me.chk2.Checked = True
        Me.chk2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk2.Location = New System.Drawing.Point(194, 52)
        Me.chk2.Name = "chk2"
        Me.chk2.Size = New System.Drawing.Size(30, 16)
        Me.chk2.TabIndex = 22
        Me.chk2.Text = "2"
        Me.chk2.UseVisualStyleBackColor = True
        '
        'chk3
        '
        Me.chk3.AutoSize = True
        Me.chk3.Checked = True
        Me.chk3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk3.Location = New System.Drawing.Point(168, 52)
        Me.chk3.Name = "chk3"
        Me.chk3.Size = New System.Drawing.Size(30, 16)
        Me.chk3.TabIndex = 21
        Me.chk3.Text = "3"
        Me.chk3.UseVisualStyleBackColor = True
        '
        'chk4
        '
        Me.chk4.AutoSize = True
        Me.chk4.Checked = True
        Me.chk4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk4.Location = New System.Drawing.Point(142, 52)
        Me.chk4.Name = "chk4"
        Me.chk4.Size = New System.Drawing.Size(30, 16)
        Me.chk4.TabIndex = 20
        Me.chk4.Text = "4"
        Me.chk4.UseVisualStyleBackColor = True
        '
        'chk5
        '
        Me.chk5.AutoSize = True
        Me.chk5.Checked = True
        Me.chk5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk5.Location = New System.Drawing.Point(116, 52)
        Me.chk5.Name = "chk5"
        Me.chk5.Size = New System.Drawing.Size(30, 16)
        Me.chk5.TabIndex = 19
        Me.chk5.Text = "5"
        Me.chk5.UseVisualStyleBackColor = True
        '
        'chk6
        '
        Me.chk6.AutoSize = True
        Me.chk6.Location = New System.Drawing.Point(90, 52)
        Me.chk6.Name = "chk6"
        Me.chk6.Size = New System.Drawing.Size(30, 16)
        Me.chk6.TabIndex = 18
        Me.chk6.Text = "6"
        Me.chk6.UseVisualStyleBackColor = True
        '
        'chk7
        '
        Me.chk7.AutoSize = True
        Me.chk7.Location = New System.Drawing.Point(64, 52)
        Me.chk7.Name = "chk7"
        Me.chk7.Size = New System.Drawing.Size(30, 16)
        Me.chk7.TabIndex = 17
        Me.chk7.Text = "7"
        Me.chk7.UseVisualStyleBackColor = True
        '
        'chk8
        '
        Me.chk8.AutoSize = True
        Me.chk8.Location = New System.Drawing.Point(38, 52)
        Me.chk8.Name = "chk8"
        Me.chk8.Size = New System.Drawing.Size(30, 16)
        Me.chk8.TabIndex = 16
        Me.chk8.Text = "8"
        Me.chk8.UseVisualStyleBackColor = True
        '
        'chk9
        '
        Me.chk9.AutoSize = True
        Me.chk9.Location = New System.Drawing.Point(12, 52)
        Me.chk9.Name = "chk9"
        Me.chk9.Size = New System.Drawing.Size(30, 16)
        Me.chk9.TabIndex = 15
        Me.chk9.Text = "9"
        Me.chk9.UseVisualStyleBackColor = True
        '
        'rdoManual
        '
        Me.rdoManual.AutoSize = True
        Me.rdoManual.Checked = True
        Me.rdoManual.Location = New System.Drawing.Point(86, 21)
        Me.rdoManual.Name = "rdoManual"
        Me.rdoManual.Size = New System.Drawing.Size(59, 16)
        Me.rdoManual.TabIndex = 1
        Me.rdoManual.TabStop = True
        Me.rdoManual.Text = "Manual"
        Me.rdoManual.UseVisualStyleBackColor = True
        '
        'rdoAuto
        '
        Me.rdoAuto.AutoSize = True
        Me.rdoAuto.Location = New System.Drawing.Point(24, 21)
        Me.rdoAuto.Name = "rdoAuto"
        Me.rdoAuto.Size = New System.Drawing.Size(47, 16)
        Me.rdoAuto.TabIndex = 0
        Me.rdoAuto.Text = "Auto"
        Me.rdoAuto.UseVisualStyleBackColor = True
        '
        'chkCrLf
        '
        Me.chkCrLf.AutoSize = True
        Me.chkCrLf.Checked = True
        Me.chkCrLf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCrLf.Location = New System.Drawing.Point(868, 197)
        Me.chkCrLf.Name = "chkCrLf"
        Me.chkCrLf.Size = New System.Drawing.Size(59, 16)
        Me.chkCrLf.TabIndex = 18
        Me.chkCrLf.Text = "CR+LF"
        Me.chkCrLf.UseVisualStyleBackColor = True
        Me.chkCrLf.Visible = False
        '
        'chkOS
        '
        Me.chkOS.AutoSize = True
        Me.chkOS.Location = New System.Drawing.Point(223, 257)
        Me.chkOS.Name = "chkOS"
        Me.chkOS.Size = New System.Drawing.Size(39, 16)
        Me.chkOS.TabIndex = 19
        Me.chkOS.Text = "OS"
        Me.chkOS.UseVisualStyleBackColor = True
        '
        'chkSkipFont
        '
        Me.chkSkipFont.AutoSize = True
        Me.chkSkipFont.Location = New System.Drawing.Point(223, 279)
        Me.chkSkipFont.Name = "chkSkipFont"
        Me.chkSkipFont.Size = New System.Drawing.Size(73, 16)
        Me.chkSkipFont.TabIndex = 20
        Me.chkSkipFont.Text = "Skip Font"
        Me.chkSkipFont.UseVisualStyleBackColor = True
        '
        'chkNoCr
        '
        Me.chkNoCr.AutoSize = True
        Me.chkNoCr.Location = New System.Drawing.Point(868, 175)
        Me.chkNoCr.Name = "chkNoCr"
        Me.chkNoCr.Size = New System.Drawing.Size(60, 16)
        Me.chkNoCr.TabIndex = 21
        Me.chkNoCr.Text = "NO CR"
        Me.chkNoCr.UseVisualStyleBackColor = True
        Me.chkNoCr.Visible = False
        '
        'chkSkipModel
        '
        Me.chkSkipModel.AutoSize = True
        Me.chkSkipModel.Location = New System.Drawing.Point(223, 301)
        Me.chkSkipModel.Name = "chkSkipModel"
        Me.chkSkipModel.Size = New System.Drawing.Size(80, 16)
        Me.chkSkipModel.TabIndex = 22
        Me.chkSkipModel.Text = "Skip Model"
        Me.chkSkipModel.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(420, 47)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(797, 610)
        Me.TabControl1.TabIndex = 50
        Me.TabControl1.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnCSMclr)
        Me.TabPage1.Controls.Add(Me.btnSerClr)
        Me.TabPage1.Controls.Add(Me.txtCSM)
        Me.TabPage1.Controls.Add(Me.btnCSM)
        Me.TabPage1.Controls.Add(Me.txtSer)
        Me.TabPage1.Controls.Add(Me.btnSer)
        Me.TabPage1.Controls.Add(Me.chkSkipModel)
        Me.TabPage1.Controls.Add(Me.btnOpenMOT)
        Me.TabPage1.Controls.Add(Me.cmbBaudFlash)
        Me.TabPage1.Controls.Add(Me.chkSkipFont)
        Me.TabPage1.Controls.Add(Me.chkOS)
        Me.TabPage1.Controls.Add(Me.txtCS0)
        Me.TabPage1.Controls.Add(Me.txtCS1)
        Me.TabPage1.Controls.Add(Me.txtMOT)
        Me.TabPage1.Controls.Add(Me.txtCS2)
        Me.TabPage1.Controls.Add(Me.btnCS)
        Me.TabPage1.Controls.Add(Me.grpBlock)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(789, 584)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Firmware"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnCSMclr
        '
        Me.btnCSMclr.Location = New System.Drawing.Point(517, 142)
        Me.btnCSMclr.Name = "btnCSMclr"
        Me.btnCSMclr.Size = New System.Drawing.Size(29, 23)
        Me.btnCSMclr.TabIndex = 35
        Me.btnCSMclr.Text = "x"
        Me.btnCSMclr.UseVisualStyleBackColor = True
        '
        'btnSerClr
        '
        Me.btnSerClr.Location = New System.Drawing.Point(517, 114)
        Me.btnSerClr.Name = "btnSerClr"
        Me.btnSerClr.Size = New System.Drawing.Size(29, 23)
        Me.btnSerClr.TabIndex = 34
        Me.btnSerClr.Text = "x"
        Me.btnSerClr.UseVisualStyleBackColor = True
        '
        'txtCSM
        '
        Me.txtCSM.Location = New System.Drawing.Point(403, 144)
        Me.txtCSM.Name = "txtCSM"
        Me.txtCSM.Size = New System.Drawing.Size(108, 19)
        Me.txtCSM.TabIndex = 32
        '
        'btnCSM
        '
        Me.btnCSM.Location = New System.Drawing.Point(322, 142)
        Me.btnCSM.Name = "btnCSM"
        Me.btnCSM.Size = New System.Drawing.Size(75, 23)
        Me.btnCSM.TabIndex = 33
        Me.btnCSM.Text = "CSM"
        Me.btnCSM.UseVisualStyleBackColor = True
        '
        'txtSer
        '
        Me.txtSer.Location = New System.Drawing.Point(403, 115)
        Me.txtSer.Name = "txtSer"
        Me.txtSer.Size = New System.Drawing.Size(108, 19)
        Me.txtSer.TabIndex = 31
        '
        'btnSer
        '
        Me.btnSer.Location = New System.Drawing.Point(322, 113)
        Me.btnSer.Name = "btnSer"
        Me.btnSer.Size = New System.Drawing.Size(75, 23)
        Me.btnSer.TabIndex = 30
        Me.btnSer.Text = "Ser."
        Me.btnSer.UseVisualStyleBackColor = True
        '
        'btnVerClr
        '
        Me.btnVerClr.Location = New System.Drawing.Point(227, 47)
        Me.btnVerClr.Name = "btnVerClr"
        Me.btnVerClr.Size = New System.Drawing.Size(29, 23)
        Me.btnVerClr.TabIndex = 36
        Me.btnVerClr.Text = "x"
        Me.btnVerClr.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnVerClr)
        Me.GroupBox3.Controls.Add(Me.btnFlash)
        Me.GroupBox3.Controls.Add(Me.txtFlash)
        Me.GroupBox3.Controls.Add(Me.btnVer)
        Me.GroupBox3.Controls.Add(Me.txtVer)
        Me.GroupBox3.Controls.Add(Me.pbar)
        Me.GroupBox3.Location = New System.Drawing.Point(58, 43)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(288, 121)
        Me.GroupBox3.TabIndex = 51
        Me.GroupBox3.TabStop = False
        '
        'txtMOTver
        '
        Me.txtMOTver.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txtMOTver.Location = New System.Drawing.Point(147, 195)
        Me.txtMOTver.Name = "txtMOTver"
        Me.txtMOTver.ReadOnly = True
        Me.txtMOTver.Size = New System.Drawing.Size(89, 19)
        Me.txtMOTver.TabIndex = 53
        '
        'txtMOTmodel
        '
        Me.txtMOTmodel.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txtMOTmodel.Location = New System.Drawing.Point(58, 195)
        Me.txtMOTmodel.Name = "txtMOTmodel"
        Me.txtMOTmodel.ReadOnly = True
        Me.txtMOTmodel.Size = New System.Drawing.Size(83, 19)
        Me.txtMOTmodel.TabIndex = 52
        '
        'txtMOTcomment
        '
        Me.txtMOTcomment.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txtMOTcomment.Location = New System.Drawing.Point(242, 195)
        Me.txtMOTcomment.Name = "txtMOTcomment"
        Me.txtMOTcomment.ReadOnly = True
        Me.txtMOTcomment.Size = New System.Drawing.Size(104, 19)
        Me.txtMOTcomment.TabIndex = 54
        '
        'txtMotDspVer
        '
        Me.txtMotDspVer.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txtMotDspVer.Location = New System.Drawing.Point(58, 220)
        Me.txtMotDspVer.Name = "txtMotDspVer"
        Me.txtMotDspVer.ReadOnly = True
        Me.txtMotDspVer.Size = New System.Drawing.Size(89, 19)
        Me.txtMotDspVer.TabIndex = 55
        '
        'txtMOTcommentLong
        '
        Me.txtMOTcommentLong.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txtMOTcommentLong.Location = New System.Drawing.Point(153, 220)
        Me.txtMOTcommentLong.Name = "txtMOTcommentLong"
        Me.txtMOTcommentLong.ReadOnly = True
        Me.txtMOTcommentLong.Size = New System.Drawing.Size(193, 19)
        Me.txtMOTcommentLong.TabIndex = 56
        '
        'lblOutOfDay
        '
        Me.lblOutOfDay.AutoSize = True
        Me.lblOutOfDay.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOutOfDay.ForeColor = System.Drawing.Color.Red
        Me.lblOutOfDay.Location = New System.Drawing.Point(12, 17)
        Me.lblOutOfDay.Name = "lblOutOfDay"
        Me.lblOutOfDay.Size = New System.Drawing.Size(35, 24)
        Me.lblOutOfDay.TabIndex = 57
        Me.lblOutOfDay.Text = "※"
        Me.lblOutOfDay.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 190)
        Me.Controls.Add(Me.lblOutOfDay)
        Me.Controls.Add(Me.txtMOTcommentLong)
        Me.Controls.Add(Me.txtMotDspVer)
        Me.Controls.Add(Me.txtMOTcomment)
        Me.Controls.Add(Me.txtMOTver)
        Me.Controls.Add(Me.txtMOTmodel)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.chkNoCr)
        Me.Controls.Add(Me.chkCrLf)
        Me.Controls.Add(Me.cmbBaud)
        Me.Controls.Add(Me.chkEcho)
        Me.Controls.Add(Me.cmbCom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.grpBlock.ResumeLayout(False)
        Me.grpBlock.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmbCom As ComboBox
    Friend WithEvents Timer1 As Timer
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents btnFlash As Button
    Friend WithEvents btnOpenMOT As Button
    Friend WithEvents pbar As ProgressBar
    Friend WithEvents txtFlash As TextBox
    Friend WithEvents txtMOT As TextBox
    Friend WithEvents btnVer As Button
    Friend WithEvents txtVer As TextBox
    Friend WithEvents btnCS As Button
    Friend WithEvents txtCS2 As TextBox
    Friend WithEvents txtCS1 As TextBox
    Friend WithEvents txtCS0 As TextBox
    Friend WithEvents btnCmd As Button
    Friend WithEvents chkEcho As CheckBox
    Friend WithEvents cmbBaud As ComboBox
    Friend WithEvents cmbBaudFlash As ComboBox
    Friend WithEvents grpBlock As GroupBox
    Friend WithEvents chk1 As CheckBox
    Friend WithEvents chk2 As CheckBox
    Friend WithEvents chk3 As CheckBox
    Friend WithEvents chk4 As CheckBox
    Friend WithEvents chk5 As CheckBox
    Friend WithEvents chk6 As CheckBox
    Friend WithEvents chk7 As CheckBox
    Friend WithEvents chk8 As CheckBox
    Friend WithEvents chk9 As CheckBox
    Friend WithEvents rdoManual As RadioButton
    Friend WithEvents rdoAuto As RadioButton
    Friend WithEvents chk0 As CheckBox
    Friend WithEvents btn256 As Button
    Friend WithEvents btn384 As Button
    Friend WithEvents btn512 As Button
    Friend WithEvents chkCrLf As CheckBox
    Friend WithEvents chkOS As CheckBox
    Friend WithEvents chkSkipFont As CheckBox
    Friend WithEvents chkNoCr As CheckBox
    Friend WithEvents chkSkipModel As CheckBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents txtCSM As TextBox
    Friend WithEvents btnCSM As Button
    Friend WithEvents txtSer As TextBox
    Friend WithEvents btnSer As Button
    Friend WithEvents btnCSMclr As Button
    Friend WithEvents btnSerClr As Button
    Friend WithEvents btnVerClr As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents txtMOTver As TextBox
    Friend WithEvents txtMOTmodel As TextBox
    Friend WithEvents txtMOTcomment As TextBox
    Friend WithEvents txtMotDspVer As TextBox
    Friend WithEvents txtMOTcommentLong As TextBox
    Friend WithEvents lblOutOfDay As Label
End Class
