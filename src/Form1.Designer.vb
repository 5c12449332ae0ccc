Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btnDispCh1 = New System.Windows.Forms.Button()
        Me.nudTransCh1 = New System.Windows.Forms.NumericUpDown()
        Me.btnDispCh2 = New System.Windows.Forms.Button()
        Me.nudTransCh2 = New System.Windows.Forms.NumericUpDown()
        Me.lbxColor = New System.Windows.Forms.ListBox()
        Me.btnEntryCustomColor = New System.Windows.Forms.Button()
        Me.nudRz = New System.Windows.Forms.NumericUpDown()
        Me.nudGz = New System.Windows.Forms.NumericUpDown()
        Me.nudBz = New System.Windows.Forms.NumericUpDown()
        Me.lblMunsell = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbxDiscrimination = New System.Windows.Forms.CheckBox()
        Me.gbxDispCh1 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.nudSizeYCh1 = New System.Windows.Forms.NumericUpDown()
        Me.nudSizeXCh1 = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lbxShape1 = New System.Windows.Forms.ListBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.gbxDispCh2 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.nudSizeYCh2 = New System.Windows.Forms.NumericUpDown()
        Me.nudSizeXCh2 = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lbxShape2 = New System.Windows.Forms.ListBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rbtnCh1 = New System.Windows.Forms.RadioButton()
        Me.rbtnCh2 = New System.Windows.Forms.RadioButton()
        Me.nudVz = New System.Windows.Forms.NumericUpDown()
        Me.nudSz = New System.Windows.Forms.NumericUpDown()
        Me.nudHz = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblColorTitle = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tslCustomColor = New System.Windows.Forms.ToolStripLabel()
        Me.tslHelp = New System.Windows.Forms.ToolStripLabel()
        Me.tslSetting = New System.Windows.Forms.ToolStripLabel()
        Me.tslInfoPosition = New System.Windows.Forms.ToolStripLabel()
        Me.tslGetPixcelInfo = New System.Windows.Forms.ToolStripLabel()
        Me.tslSaveImg = New System.Windows.Forms.ToolStripLabel()
        Me.gbxColorData = New System.Windows.Forms.GroupBox()
        Me.nudV = New DaToolPls.NumUD()
        Me.nudS = New DaToolPls.NumUD()
        Me.nudH = New DaToolPls.NumUD()
        Me.nudB = New DaToolPls.NumUD()
        Me.nudG = New DaToolPls.NumUD()
        Me.nudR = New DaToolPls.NumUD()
        Me.gbxCustomColor = New System.Windows.Forms.GroupBox()
        Me.lblMes_Custom = New System.Windows.Forms.Label()
        Me.btnDelCustomColor = New System.Windows.Forms.Button()
        Me.btnEnd_ColorCustom = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbxColorCustomName = New System.Windows.Forms.TextBox()
        Me.lblCustomRGB = New System.Windows.Forms.Label()
        Me.lblCustomDisp = New System.Windows.Forms.Label()
        Me.btnDelLoadData = New System.Windows.Forms.Button()
        Me.gbxSetting = New System.Windows.Forms.GroupBox()
        Me.rbxTypeDecimal = New System.Windows.Forms.RadioButton()
        Me.rbxTypeHex = New System.Windows.Forms.RadioButton()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lbxSendInfoPixcel_Size = New System.Windows.Forms.ListBox()
        Me.btnResetSystem = New System.Windows.Forms.Button()
        Me.btnEnd_Setting = New System.Windows.Forms.Button()
        Me.lblPathCustomData = New System.Windows.Forms.Label()
        Me.btnLoadCustomData = New System.Windows.Forms.Button()
        Me.lblPathOriginalData = New System.Windows.Forms.Label()
        Me.btnLoadOriginalData = New System.Windows.Forms.Button()
        Me.cbxLoadAuto = New System.Windows.Forms.CheckBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.gbxInfoPosition = New System.Windows.Forms.GroupBox()
        Me.lblMoveLeftCh2 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblMoveDownCh2 = New System.Windows.Forms.Label()
        Me.lblMoveDownCh1 = New System.Windows.Forms.Label()
        Me.lblMoveLeftCh1 = New System.Windows.Forms.Label()
        Me.lblMoveUpCh2 = New System.Windows.Forms.Label()
        Me.lblMoveUpCh1 = New System.Windows.Forms.Label()
        Me.lblMoveRightCh2 = New System.Windows.Forms.Label()
        Me.lblMoveRightCh1 = New System.Windows.Forms.Label()
        Me.tbxChPosDeltaY = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbxChPosDeltaX = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbxPosCh2Y = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tbxPosCh2X = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbxPosCh1Y = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbxPosCh1X = New System.Windows.Forms.TextBox()
        Me.btnEnd_InfoPosition = New System.Windows.Forms.Button()
        Me.gbxGetPixcelInfo = New System.Windows.Forms.GroupBox()
        Me.rbxInfoPx_Ch2 = New System.Windows.Forms.RadioButton()
        Me.rbxInfoPx_Ch1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbxInfoPx_B = New System.Windows.Forms.RadioButton()
        Me.rbxInfoPx_G = New System.Windows.Forms.RadioButton()
        Me.rbxInfoPx_R = New System.Windows.Forms.RadioButton()
        Me.rbxInfoPx_Y = New System.Windows.Forms.RadioButton()
        Me.rbxInfoPx_X = New System.Windows.Forms.RadioButton()
        Me.btnSendInfoPixcel = New System.Windows.Forms.Button()
        Me.btngbxGetPixcelInfo_End = New System.Windows.Forms.Button()
        Me.lblPxPosY = New System.Windows.Forms.Label()
        Me.lblPxPosX = New System.Windows.Forms.Label()
        Me.lblPx44 = New System.Windows.Forms.Label()
        Me.lblPx34 = New System.Windows.Forms.Label()
        Me.lblPx43 = New System.Windows.Forms.Label()
        Me.lblPx24 = New System.Windows.Forms.Label()
        Me.lblPx42 = New System.Windows.Forms.Label()
        Me.lblPx14 = New System.Windows.Forms.Label()
        Me.lblPx33 = New System.Windows.Forms.Label()
        Me.lblPx04 = New System.Windows.Forms.Label()
        Me.lblPx23 = New System.Windows.Forms.Label()
        Me.lblPx32 = New System.Windows.Forms.Label()
        Me.lblPx13 = New System.Windows.Forms.Label()
        Me.lblPx22 = New System.Windows.Forms.Label()
        Me.lblPx03 = New System.Windows.Forms.Label()
        Me.lblPx12 = New System.Windows.Forms.Label()
        Me.lblPx02 = New System.Windows.Forms.Label()
        Me.lblPx41 = New System.Windows.Forms.Label()
        Me.lblPx31 = New System.Windows.Forms.Label()
        Me.lblPx21 = New System.Windows.Forms.Label()
        Me.lblPx11 = New System.Windows.Forms.Label()
        Me.lblPx01 = New System.Windows.Forms.Label()
        Me.lblPx40 = New System.Windows.Forms.Label()
        Me.lblPx30 = New System.Windows.Forms.Label()
        Me.lblPx20 = New System.Windows.Forms.Label()
        Me.lblPx10 = New System.Windows.Forms.Label()
        Me.lblPx00 = New System.Windows.Forms.Label()
        Me.pbxImg = New System.Windows.Forms.PictureBox()
        Me.gbxSaveImg = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cbxSaveImgCh2 = New System.Windows.Forms.CheckBox()
        Me.cbxSaveImgCh1 = New System.Windows.Forms.CheckBox()
        Me.btnSaveImg = New System.Windows.Forms.Button()
        Me.btnEnd_SaveImg = New System.Windows.Forms.Button()
        Me.tbxSaveImgFileName = New System.Windows.Forms.TextBox()
        Me.lbxFileFormat = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnCSV2CNF = New System.Windows.Forms.Button()
        Me.btnCSV2COL = New System.Windows.Forms.Button()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        CType(Me.nudTransCh1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTransCh2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudGz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxDispCh1.SuspendLayout()
        CType(Me.nudSizeYCh1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSizeXCh1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxDispCh2.SuspendLayout()
        CType(Me.nudSizeYCh2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSizeXCh2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.gbxColorData.SuspendLayout()
        CType(Me.nudV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxCustomColor.SuspendLayout()
        Me.gbxSetting.SuspendLayout()
        Me.gbxInfoPosition.SuspendLayout()
        Me.gbxGetPixcelInfo.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pbxImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxSaveImg.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDispCh1
        '
        Me.btnDispCh1.Location = New System.Drawing.Point(168, 14)
        Me.btnDispCh1.Name = "btnDispCh1"
        Me.btnDispCh1.Size = New System.Drawing.Size(73, 46)
        Me.btnDispCh1.TabIndex = 0
        Me.btnDispCh1.Text = "表示"
        Me.btnDispCh1.UseVisualStyleBackColor = True
        '
        'nudTransCh1
        '
        Me.nudTransCh1.Location = New System.Drawing.Point(66, 69)
        Me.nudTransCh1.Name = "nudTransCh1"
        Me.nudTransCh1.Size = New System.Drawing.Size(49, 19)
        Me.nudTransCh1.TabIndex = 2
        '
        'btnDispCh2
        '
        Me.btnDispCh2.Location = New System.Drawing.Point(168, 11)
        Me.btnDispCh2.Name = "btnDispCh2"
        Me.btnDispCh2.Size = New System.Drawing.Size(73, 46)
        Me.btnDispCh2.TabIndex = 3
        Me.btnDispCh2.Text = "表示"
        Me.btnDispCh2.UseVisualStyleBackColor = True
        '
        'nudTransCh2
        '
        Me.nudTransCh2.Location = New System.Drawing.Point(66, 69)
        Me.nudTransCh2.Name = "nudTransCh2"
        Me.nudTransCh2.Size = New System.Drawing.Size(49, 19)
        Me.nudTransCh2.TabIndex = 4
        '
        'lbxColor
        '
        Me.lbxColor.FormattingEnabled = True
        Me.lbxColor.ItemHeight = 12
        Me.lbxColor.Location = New System.Drawing.Point(6, 64)
        Me.lbxColor.Name = "lbxColor"
        Me.lbxColor.Size = New System.Drawing.Size(133, 40)
        Me.lbxColor.TabIndex = 6
        '
        'btnEntryCustomColor
        '
        Me.btnEntryCustomColor.Location = New System.Drawing.Point(18, 80)
        Me.btnEntryCustomColor.Name = "btnEntryCustomColor"
        Me.btnEntryCustomColor.Size = New System.Drawing.Size(59, 34)
        Me.btnEntryCustomColor.TabIndex = 8
        Me.btnEntryCustomColor.Text = "登録"
        Me.btnEntryCustomColor.UseVisualStyleBackColor = True
        '
        'nudRz
        '
        Me.nudRz.Location = New System.Drawing.Point(1229, 388)
        Me.nudRz.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudRz.Name = "nudRz"
        Me.nudRz.Size = New System.Drawing.Size(51, 19)
        Me.nudRz.TabIndex = 9
        '
        'nudGz
        '
        Me.nudGz.Location = New System.Drawing.Point(1286, 388)
        Me.nudGz.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudGz.Name = "nudGz"
        Me.nudGz.Size = New System.Drawing.Size(51, 19)
        Me.nudGz.TabIndex = 10
        '
        'nudBz
        '
        Me.nudBz.Location = New System.Drawing.Point(1344, 388)
        Me.nudBz.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudBz.Name = "nudBz"
        Me.nudBz.Size = New System.Drawing.Size(51, 19)
        Me.nudBz.TabIndex = 11
        '
        'lblMunsell
        '
        Me.lblMunsell.AutoSize = True
        Me.lblMunsell.Location = New System.Drawing.Point(148, 80)
        Me.lblMunsell.Name = "lblMunsell"
        Me.lblMunsell.Size = New System.Drawing.Size(23, 12)
        Me.lblMunsell.TabIndex = 12
        Me.lblMunsell.Text = "***"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(145, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 12)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Munsell:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 12)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "R:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(61, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 12)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "G:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(119, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 12)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "B:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "不透明度"
        '
        'cbxDiscrimination
        '
        Me.cbxDiscrimination.AutoSize = True
        Me.cbxDiscrimination.Location = New System.Drawing.Point(251, 236)
        Me.cbxDiscrimination.Name = "cbxDiscrimination"
        Me.cbxDiscrimination.Size = New System.Drawing.Size(72, 16)
        Me.cbxDiscrimination.TabIndex = 18
        Me.cbxDiscrimination.Text = "識別表示"
        Me.cbxDiscrimination.UseVisualStyleBackColor = True
        '
        'gbxDispCh1
        '
        Me.gbxDispCh1.Controls.Add(Me.Label14)
        Me.gbxDispCh1.Controls.Add(Me.nudSizeYCh1)
        Me.gbxDispCh1.Controls.Add(Me.nudSizeXCh1)
        Me.gbxDispCh1.Controls.Add(Me.Label13)
        Me.gbxDispCh1.Controls.Add(Me.lbxShape1)
        Me.gbxDispCh1.Controls.Add(Me.Label11)
        Me.gbxDispCh1.Controls.Add(Me.nudTransCh1)
        Me.gbxDispCh1.Controls.Add(Me.btnDispCh1)
        Me.gbxDispCh1.Controls.Add(Me.Label5)
        Me.gbxDispCh1.Location = New System.Drawing.Point(243, 32)
        Me.gbxDispCh1.Name = "gbxDispCh1"
        Me.gbxDispCh1.Size = New System.Drawing.Size(247, 97)
        Me.gbxDispCh1.TabIndex = 19
        Me.gbxDispCh1.TabStop = False
        Me.gbxDispCh1.Text = "Ch1"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(98, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 12)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "✕"
        '
        'nudSizeYCh1
        '
        Me.nudSizeYCh1.Location = New System.Drawing.Point(119, 44)
        Me.nudSizeYCh1.Maximum = New Decimal(New Integer() {2160, 0, 0, 0})
        Me.nudSizeYCh1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSizeYCh1.Name = "nudSizeYCh1"
        Me.nudSizeYCh1.Size = New System.Drawing.Size(43, 19)
        Me.nudSizeYCh1.TabIndex = 36
        Me.nudSizeYCh1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudSizeXCh1
        '
        Me.nudSizeXCh1.Location = New System.Drawing.Point(49, 44)
        Me.nudSizeXCh1.Maximum = New Decimal(New Integer() {3840, 0, 0, 0})
        Me.nudSizeXCh1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSizeXCh1.Name = "nudSizeXCh1"
        Me.nudSizeXCh1.Size = New System.Drawing.Size(43, 19)
        Me.nudSizeXCh1.TabIndex = 34
        Me.nudSizeXCh1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 12)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "サイズ："
        '
        'lbxShape1
        '
        Me.lbxShape1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbxShape1.FormattingEnabled = True
        Me.lbxShape1.ItemHeight = 12
        Me.lbxShape1.Location = New System.Drawing.Point(66, 12)
        Me.lbxShape1.Name = "lbxShape1"
        Me.lbxShape1.Size = New System.Drawing.Size(62, 16)
        Me.lbxShape1.TabIndex = 33
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 12)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "形状："
        '
        'gbxDispCh2
        '
        Me.gbxDispCh2.Controls.Add(Me.Label15)
        Me.gbxDispCh2.Controls.Add(Me.nudSizeYCh2)
        Me.gbxDispCh2.Controls.Add(Me.nudSizeXCh2)
        Me.gbxDispCh2.Controls.Add(Me.Label16)
        Me.gbxDispCh2.Controls.Add(Me.lbxShape2)
        Me.gbxDispCh2.Controls.Add(Me.Label12)
        Me.gbxDispCh2.Controls.Add(Me.Label6)
        Me.gbxDispCh2.Controls.Add(Me.nudTransCh2)
        Me.gbxDispCh2.Controls.Add(Me.btnDispCh2)
        Me.gbxDispCh2.Location = New System.Drawing.Point(243, 130)
        Me.gbxDispCh2.Name = "gbxDispCh2"
        Me.gbxDispCh2.Size = New System.Drawing.Size(247, 97)
        Me.gbxDispCh2.TabIndex = 20
        Me.gbxDispCh2.TabStop = False
        Me.gbxDispCh2.Text = "Ch2"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(98, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        Me.Label15.TabIndex = 41
        Me.Label15.Text = "✕"
        '
        'nudSizeYCh2
        '
        Me.nudSizeYCh2.Location = New System.Drawing.Point(119, 43)
        Me.nudSizeYCh2.Maximum = New Decimal(New Integer() {2160, 0, 0, 0})
        Me.nudSizeYCh2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSizeYCh2.Name = "nudSizeYCh2"
        Me.nudSizeYCh2.Size = New System.Drawing.Size(43, 19)
        Me.nudSizeYCh2.TabIndex = 40
        Me.nudSizeYCh2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudSizeXCh2
        '
        Me.nudSizeXCh2.Location = New System.Drawing.Point(52, 43)
        Me.nudSizeXCh2.Maximum = New Decimal(New Integer() {3840, 0, 0, 0})
        Me.nudSizeXCh2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSizeXCh2.Name = "nudSizeXCh2"
        Me.nudSizeXCh2.Size = New System.Drawing.Size(43, 19)
        Me.nudSizeXCh2.TabIndex = 38
        Me.nudSizeXCh2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 43)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 12)
        Me.Label16.TabIndex = 39
        Me.Label16.Text = "サイズ："
        '
        'lbxShape2
        '
        Me.lbxShape2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbxShape2.FormattingEnabled = True
        Me.lbxShape2.ItemHeight = 12
        Me.lbxShape2.Location = New System.Drawing.Point(66, 15)
        Me.lbxShape2.Name = "lbxShape2"
        Me.lbxShape2.Size = New System.Drawing.Size(62, 16)
        Me.lbxShape2.TabIndex = 34
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 12)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "形状："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "不透明度"
        '
        'rbtnCh1
        '
        Me.rbtnCh1.AutoSize = True
        Me.rbtnCh1.Location = New System.Drawing.Point(6, 18)
        Me.rbtnCh1.Name = "rbtnCh1"
        Me.rbtnCh1.Size = New System.Drawing.Size(43, 16)
        Me.rbtnCh1.TabIndex = 21
        Me.rbtnCh1.TabStop = True
        Me.rbtnCh1.Text = "Ch1"
        Me.rbtnCh1.UseVisualStyleBackColor = True
        '
        'rbtnCh2
        '
        Me.rbtnCh2.AutoSize = True
        Me.rbtnCh2.Location = New System.Drawing.Point(81, 18)
        Me.rbtnCh2.Name = "rbtnCh2"
        Me.rbtnCh2.Size = New System.Drawing.Size(43, 16)
        Me.rbtnCh2.TabIndex = 22
        Me.rbtnCh2.TabStop = True
        Me.rbtnCh2.Text = "Ch2"
        Me.rbtnCh2.UseVisualStyleBackColor = True
        '
        'nudVz
        '
        Me.nudVz.Location = New System.Drawing.Point(1344, 423)
        Me.nudVz.Name = "nudVz"
        Me.nudVz.Size = New System.Drawing.Size(51, 19)
        Me.nudVz.TabIndex = 25
        '
        'nudSz
        '
        Me.nudSz.Location = New System.Drawing.Point(1286, 423)
        Me.nudSz.Name = "nudSz"
        Me.nudSz.Size = New System.Drawing.Size(51, 19)
        Me.nudSz.TabIndex = 24
        '
        'nudHz
        '
        Me.nudHz.Location = New System.Drawing.Point(1229, 423)
        Me.nudHz.Name = "nudHz"
        Me.nudHz.Size = New System.Drawing.Size(51, 19)
        Me.nudHz.TabIndex = 23
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(119, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 12)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "明度(V):"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(61, 170)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 12)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "彩度(S):"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 170)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 12)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "色相(H):"
        '
        'lblColorTitle
        '
        Me.lblColorTitle.AutoSize = True
        Me.lblColorTitle.Location = New System.Drawing.Point(4, 49)
        Me.lblColorTitle.Name = "lblColorTitle"
        Me.lblColorTitle.Size = New System.Drawing.Size(55, 12)
        Me.lblColorTitle.TabIndex = 29
        Me.lblColorTitle.Text = "ColorTitle"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslCustomColor, Me.tslHelp, Me.tslSetting, Me.tslInfoPosition, Me.tslGetPixcelInfo, Me.tslSaveImg})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(499, 25)
        Me.ToolStrip1.TabIndex = 30
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tslCustomColor
        '
        Me.tslCustomColor.Name = "tslCustomColor"
        Me.tslCustomColor.Size = New System.Drawing.Size(87, 22)
        Me.tslCustomColor.Text = "[カスタム色管理]"
        '
        'tslHelp
        '
        Me.tslHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tslHelp.Name = "tslHelp"
        Me.tslHelp.Size = New System.Drawing.Size(36, 22)
        Me.tslHelp.Text = "ヘルプ"
        '
        'tslSetting
        '
        Me.tslSetting.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tslSetting.Name = "tslSetting"
        Me.tslSetting.Size = New System.Drawing.Size(31, 22)
        Me.tslSetting.Text = "設定"
        '
        'tslInfoPosition
        '
        Me.tslInfoPosition.Name = "tslInfoPosition"
        Me.tslInfoPosition.Size = New System.Drawing.Size(90, 22)
        Me.tslInfoPosition.Text = "[座標 精密設定]"
        '
        'tslGetPixcelInfo
        '
        Me.tslGetPixcelInfo.Name = "tslGetPixcelInfo"
        Me.tslGetPixcelInfo.Size = New System.Drawing.Size(101, 22)
        Me.tslGetPixcelInfo.Text = "[ピクセル情報取得]"
        '
        'tslSaveImg
        '
        Me.tslSaveImg.Name = "tslSaveImg"
        Me.tslSaveImg.Size = New System.Drawing.Size(63, 22)
        Me.tslSaveImg.Text = "[画像保存]"
        '
        'gbxColorData
        '
        Me.gbxColorData.Controls.Add(Me.nudV)
        Me.gbxColorData.Controls.Add(Me.rbtnCh1)
        Me.gbxColorData.Controls.Add(Me.nudS)
        Me.gbxColorData.Controls.Add(Me.lbxColor)
        Me.gbxColorData.Controls.Add(Me.nudH)
        Me.gbxColorData.Controls.Add(Me.lblColorTitle)
        Me.gbxColorData.Controls.Add(Me.nudB)
        Me.gbxColorData.Controls.Add(Me.Label7)
        Me.gbxColorData.Controls.Add(Me.nudG)
        Me.gbxColorData.Controls.Add(Me.Label8)
        Me.gbxColorData.Controls.Add(Me.nudR)
        Me.gbxColorData.Controls.Add(Me.Label9)
        Me.gbxColorData.Controls.Add(Me.lblMunsell)
        Me.gbxColorData.Controls.Add(Me.Label1)
        Me.gbxColorData.Controls.Add(Me.Label2)
        Me.gbxColorData.Controls.Add(Me.Label3)
        Me.gbxColorData.Controls.Add(Me.rbtnCh2)
        Me.gbxColorData.Controls.Add(Me.Label4)
        Me.gbxColorData.Location = New System.Drawing.Point(12, 28)
        Me.gbxColorData.Name = "gbxColorData"
        Me.gbxColorData.Size = New System.Drawing.Size(215, 234)
        Me.gbxColorData.TabIndex = 31
        Me.gbxColorData.TabStop = False
        Me.gbxColorData.Text = "色指定"
        '
        'nudV
        '
        Me.nudV.Location = New System.Drawing.Point(121, 190)
        Me.nudV.Name = "nudV"
        Me.nudV.Size = New System.Drawing.Size(51, 19)
        Me.nudV.TabIndex = 50
        '
        'nudS
        '
        Me.nudS.Location = New System.Drawing.Point(63, 190)
        Me.nudS.Name = "nudS"
        Me.nudS.Size = New System.Drawing.Size(51, 19)
        Me.nudS.TabIndex = 49
        '
        'nudH
        '
        Me.nudH.Location = New System.Drawing.Point(6, 190)
        Me.nudH.Name = "nudH"
        Me.nudH.Size = New System.Drawing.Size(51, 19)
        Me.nudH.TabIndex = 48
        '
        'nudB
        '
        Me.nudB.Location = New System.Drawing.Point(121, 138)
        Me.nudB.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudB.Name = "nudB"
        Me.nudB.Size = New System.Drawing.Size(51, 19)
        Me.nudB.TabIndex = 47
        '
        'nudG
        '
        Me.nudG.Location = New System.Drawing.Point(63, 138)
        Me.nudG.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudG.Name = "nudG"
        Me.nudG.Size = New System.Drawing.Size(51, 19)
        Me.nudG.TabIndex = 46
        '
        'nudR
        '
        Me.nudR.Location = New System.Drawing.Point(6, 138)
        Me.nudR.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudR.Name = "nudR"
        Me.nudR.Size = New System.Drawing.Size(51, 19)
        Me.nudR.TabIndex = 45
        '
        'gbxCustomColor
        '
        Me.gbxCustomColor.Controls.Add(Me.lblMes_Custom)
        Me.gbxCustomColor.Controls.Add(Me.btnDelCustomColor)
        Me.gbxCustomColor.Controls.Add(Me.btnEnd_ColorCustom)
        Me.gbxCustomColor.Controls.Add(Me.Label10)
        Me.gbxCustomColor.Controls.Add(Me.tbxColorCustomName)
        Me.gbxCustomColor.Controls.Add(Me.lblCustomRGB)
        Me.gbxCustomColor.Controls.Add(Me.lblCustomDisp)
        Me.gbxCustomColor.Controls.Add(Me.btnEntryCustomColor)
        Me.gbxCustomColor.Location = New System.Drawing.Point(529, 28)
        Me.gbxCustomColor.Name = "gbxCustomColor"
        Me.gbxCustomColor.Size = New System.Drawing.Size(260, 234)
        Me.gbxCustomColor.TabIndex = 32
        Me.gbxCustomColor.TabStop = False
        Me.gbxCustomColor.Text = "カスタム色の管理"
        '
        'lblMes_Custom
        '
        Me.lblMes_Custom.AutoSize = True
        Me.lblMes_Custom.Location = New System.Drawing.Point(27, 140)
        Me.lblMes_Custom.Name = "lblMes_Custom"
        Me.lblMes_Custom.Size = New System.Drawing.Size(26, 12)
        Me.lblMes_Custom.TabIndex = 33
        Me.lblMes_Custom.Text = "mes"
        '
        'btnDelCustomColor
        '
        Me.btnDelCustomColor.Location = New System.Drawing.Point(93, 80)
        Me.btnDelCustomColor.Name = "btnDelCustomColor"
        Me.btnDelCustomColor.Size = New System.Drawing.Size(59, 34)
        Me.btnDelCustomColor.TabIndex = 33
        Me.btnDelCustomColor.Text = "削除"
        Me.btnDelCustomColor.UseVisualStyleBackColor = True
        '
        'btnEnd_ColorCustom
        '
        Me.btnEnd_ColorCustom.Location = New System.Drawing.Point(122, 207)
        Me.btnEnd_ColorCustom.Name = "btnEnd_ColorCustom"
        Me.btnEnd_ColorCustom.Size = New System.Drawing.Size(40, 25)
        Me.btnEnd_ColorCustom.TabIndex = 33
        Me.btnEnd_ColorCustom.Text = "戻る"
        Me.btnEnd_ColorCustom.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 12)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "色名："
        '
        'tbxColorCustomName
        '
        Me.tbxColorCustomName.Location = New System.Drawing.Point(48, 44)
        Me.tbxColorCustomName.Name = "tbxColorCustomName"
        Me.tbxColorCustomName.Size = New System.Drawing.Size(133, 19)
        Me.tbxColorCustomName.TabIndex = 35
        '
        'lblCustomRGB
        '
        Me.lblCustomRGB.AutoSize = True
        Me.lblCustomRGB.Location = New System.Drawing.Point(50, 22)
        Me.lblCustomRGB.Name = "lblCustomRGB"
        Me.lblCustomRGB.Size = New System.Drawing.Size(65, 12)
        Me.lblCustomRGB.TabIndex = 34
        Me.lblCustomRGB.Text = "カスタムRGB"
        '
        'lblCustomDisp
        '
        Me.lblCustomDisp.Location = New System.Drawing.Point(6, 22)
        Me.lblCustomDisp.Name = "lblCustomDisp"
        Me.lblCustomDisp.Size = New System.Drawing.Size(38, 12)
        Me.lblCustomDisp.TabIndex = 33
        Me.lblCustomDisp.Text = "カスタムRGB(色表示)"
        '
        'btnDelLoadData
        '
        Me.btnDelLoadData.Location = New System.Drawing.Point(24, 165)
        Me.btnDelLoadData.Name = "btnDelLoadData"
        Me.btnDelLoadData.Size = New System.Drawing.Size(124, 34)
        Me.btnDelLoadData.TabIndex = 34
        Me.btnDelLoadData.Text = "読み出しデータ削除"
        Me.btnDelLoadData.UseVisualStyleBackColor = True
        '
        'gbxSetting
        '
        Me.gbxSetting.Controls.Add(Me.rbxTypeDecimal)
        Me.gbxSetting.Controls.Add(Me.rbxTypeHex)
        Me.gbxSetting.Controls.Add(Me.Label25)
        Me.gbxSetting.Controls.Add(Me.Label24)
        Me.gbxSetting.Controls.Add(Me.Label23)
        Me.gbxSetting.Controls.Add(Me.lbxSendInfoPixcel_Size)
        Me.gbxSetting.Controls.Add(Me.btnDelLoadData)
        Me.gbxSetting.Controls.Add(Me.btnResetSystem)
        Me.gbxSetting.Controls.Add(Me.btnEnd_Setting)
        Me.gbxSetting.Controls.Add(Me.lblPathCustomData)
        Me.gbxSetting.Controls.Add(Me.btnLoadCustomData)
        Me.gbxSetting.Controls.Add(Me.lblPathOriginalData)
        Me.gbxSetting.Controls.Add(Me.btnLoadOriginalData)
        Me.gbxSetting.Controls.Add(Me.cbxLoadAuto)
        Me.gbxSetting.Location = New System.Drawing.Point(693, 380)
        Me.gbxSetting.Name = "gbxSetting"
        Me.gbxSetting.Size = New System.Drawing.Size(478, 234)
        Me.gbxSetting.TabIndex = 34
        Me.gbxSetting.TabStop = False
        Me.gbxSetting.Text = "設定"
        '
        'rbxTypeDecimal
        '
        Me.rbxTypeDecimal.AutoSize = True
        Me.rbxTypeDecimal.Location = New System.Drawing.Point(204, 111)
        Me.rbxTypeDecimal.Name = "rbxTypeDecimal"
        Me.rbxTypeDecimal.Size = New System.Drawing.Size(83, 16)
        Me.rbxTypeDecimal.TabIndex = 46
        Me.rbxTypeDecimal.TabStop = True
        Me.rbxTypeDecimal.Text = "10進数表記"
        Me.rbxTypeDecimal.UseVisualStyleBackColor = True
        '
        'rbxTypeHex
        '
        Me.rbxTypeHex.AutoSize = True
        Me.rbxTypeHex.Location = New System.Drawing.Point(204, 133)
        Me.rbxTypeHex.Name = "rbxTypeHex"
        Me.rbxTypeHex.Size = New System.Drawing.Size(83, 16)
        Me.rbxTypeHex.TabIndex = 47
        Me.rbxTypeHex.TabStop = True
        Me.rbxTypeHex.Text = "16進数表記"
        Me.rbxTypeHex.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label25.Location = New System.Drawing.Point(346, 10)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(1, 220)
        Me.Label25.TabIndex = 45
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label24.Location = New System.Drawing.Point(181, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(1, 220)
        Me.Label24.TabIndex = 44
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(202, 45)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(119, 12)
        Me.Label23.TabIndex = 44
        Me.Label23.Text = "ピクセル情報転送サイズ"
        '
        'lbxSendInfoPixcel_Size
        '
        Me.lbxSendInfoPixcel_Size.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbxSendInfoPixcel_Size.FormattingEnabled = True
        Me.lbxSendInfoPixcel_Size.ItemHeight = 12
        Me.lbxSendInfoPixcel_Size.Location = New System.Drawing.Point(204, 64)
        Me.lbxSendInfoPixcel_Size.Name = "lbxSendInfoPixcel_Size"
        Me.lbxSendInfoPixcel_Size.Size = New System.Drawing.Size(62, 16)
        Me.lbxSendInfoPixcel_Size.TabIndex = 44
        '
        'btnResetSystem
        '
        Me.btnResetSystem.Location = New System.Drawing.Point(361, 18)
        Me.btnResetSystem.Name = "btnResetSystem"
        Me.btnResetSystem.Size = New System.Drawing.Size(111, 34)
        Me.btnResetSystem.TabIndex = 43
        Me.btnResetSystem.Text = "初期設定に戻す"
        Me.btnResetSystem.UseVisualStyleBackColor = True
        '
        'btnEnd_Setting
        '
        Me.btnEnd_Setting.Location = New System.Drawing.Point(353, 206)
        Me.btnEnd_Setting.Name = "btnEnd_Setting"
        Me.btnEnd_Setting.Size = New System.Drawing.Size(40, 25)
        Me.btnEnd_Setting.TabIndex = 38
        Me.btnEnd_Setting.Text = "戻る"
        Me.btnEnd_Setting.UseVisualStyleBackColor = True
        '
        'lblPathCustomData
        '
        Me.lblPathCustomData.AutoSize = True
        Me.lblPathCustomData.Location = New System.Drawing.Point(22, 96)
        Me.lblPathCustomData.Name = "lblPathCustomData"
        Me.lblPathCustomData.Size = New System.Drawing.Size(44, 12)
        Me.lblPathCustomData.TabIndex = 37
        Me.lblPathCustomData.Text = "Custom"
        '
        'btnLoadCustomData
        '
        Me.btnLoadCustomData.Location = New System.Drawing.Point(22, 111)
        Me.btnLoadCustomData.Name = "btnLoadCustomData"
        Me.btnLoadCustomData.Size = New System.Drawing.Size(126, 34)
        Me.btnLoadCustomData.TabIndex = 36
        Me.btnLoadCustomData.Text = "カスタムデータ指定"
        Me.btnLoadCustomData.UseVisualStyleBackColor = True
        '
        'lblPathOriginalData
        '
        Me.lblPathOriginalData.AutoSize = True
        Me.lblPathOriginalData.Location = New System.Drawing.Point(20, 42)
        Me.lblPathOriginalData.Name = "lblPathOriginalData"
        Me.lblPathOriginalData.Size = New System.Drawing.Size(44, 12)
        Me.lblPathOriginalData.TabIndex = 35
        Me.lblPathOriginalData.Text = "Original"
        '
        'btnLoadOriginalData
        '
        Me.btnLoadOriginalData.Location = New System.Drawing.Point(20, 57)
        Me.btnLoadOriginalData.Name = "btnLoadOriginalData"
        Me.btnLoadOriginalData.Size = New System.Drawing.Size(128, 34)
        Me.btnLoadOriginalData.TabIndex = 11
        Me.btnLoadOriginalData.Text = "オリジナルデータ指定"
        Me.btnLoadOriginalData.UseVisualStyleBackColor = True
        '
        'cbxLoadAuto
        '
        Me.cbxLoadAuto.AutoSize = True
        Me.cbxLoadAuto.Location = New System.Drawing.Point(6, 18)
        Me.cbxLoadAuto.Name = "cbxLoadAuto"
        Me.cbxLoadAuto.Size = New System.Drawing.Size(167, 16)
        Me.cbxLoadAuto.TabIndex = 0
        Me.cbxLoadAuto.Text = "色情報を、起動時に読み出す"
        Me.cbxLoadAuto.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnEnd
        '
        Me.btnEnd.Location = New System.Drawing.Point(411, 236)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(73, 24)
        Me.btnEnd.TabIndex = 39
        Me.btnEnd.Text = "終了"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'gbxInfoPosition
        '
        Me.gbxInfoPosition.Controls.Add(Me.lblMoveLeftCh2)
        Me.gbxInfoPosition.Controls.Add(Me.Label30)
        Me.gbxInfoPosition.Controls.Add(Me.Label29)
        Me.gbxInfoPosition.Controls.Add(Me.lblMoveDownCh2)
        Me.gbxInfoPosition.Controls.Add(Me.lblMoveDownCh1)
        Me.gbxInfoPosition.Controls.Add(Me.lblMoveLeftCh1)
        Me.gbxInfoPosition.Controls.Add(Me.lblMoveUpCh2)
        Me.gbxInfoPosition.Controls.Add(Me.lblMoveUpCh1)
        Me.gbxInfoPosition.Controls.Add(Me.lblMoveRightCh2)
        Me.gbxInfoPosition.Controls.Add(Me.lblMoveRightCh1)
        Me.gbxInfoPosition.Controls.Add(Me.tbxChPosDeltaY)
        Me.gbxInfoPosition.Controls.Add(Me.Label21)
        Me.gbxInfoPosition.Controls.Add(Me.tbxChPosDeltaX)
        Me.gbxInfoPosition.Controls.Add(Me.Label19)
        Me.gbxInfoPosition.Controls.Add(Me.tbxPosCh2Y)
        Me.gbxInfoPosition.Controls.Add(Me.Label20)
        Me.gbxInfoPosition.Controls.Add(Me.tbxPosCh2X)
        Me.gbxInfoPosition.Controls.Add(Me.Label17)
        Me.gbxInfoPosition.Controls.Add(Me.tbxPosCh1Y)
        Me.gbxInfoPosition.Controls.Add(Me.Label18)
        Me.gbxInfoPosition.Controls.Add(Me.tbxPosCh1X)
        Me.gbxInfoPosition.Controls.Add(Me.btnEnd_InfoPosition)
        Me.gbxInfoPosition.Location = New System.Drawing.Point(93, 380)
        Me.gbxInfoPosition.Name = "gbxInfoPosition"
        Me.gbxInfoPosition.Size = New System.Drawing.Size(215, 234)
        Me.gbxInfoPosition.TabIndex = 40
        Me.gbxInfoPosition.TabStop = False
        Me.gbxInfoPosition.Text = "座標精密設定"
        '
        'lblMoveLeftCh2
        '
        Me.lblMoveLeftCh2.AutoSize = True
        Me.lblMoveLeftCh2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoveLeftCh2.Location = New System.Drawing.Point(122, 116)
        Me.lblMoveLeftCh2.Name = "lblMoveLeftCh2"
        Me.lblMoveLeftCh2.Size = New System.Drawing.Size(19, 19)
        Me.lblMoveLeftCh2.TabIndex = 61
        Me.lblMoveLeftCh2.Text = "◀"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Location = New System.Drawing.Point(141, 113)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(27, 27)
        Me.Label30.TabIndex = 60
        Me.Label30.Text = "Ch2"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Location = New System.Drawing.Point(67, 113)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(27, 27)
        Me.Label29.TabIndex = 38
        Me.Label29.Text = "Ch1"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoveDownCh2
        '
        Me.lblMoveDownCh2.AutoSize = True
        Me.lblMoveDownCh2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoveDownCh2.Location = New System.Drawing.Point(145, 142)
        Me.lblMoveDownCh2.Name = "lblMoveDownCh2"
        Me.lblMoveDownCh2.Size = New System.Drawing.Size(19, 19)
        Me.lblMoveDownCh2.TabIndex = 59
        Me.lblMoveDownCh2.Text = "▼"
        '
        'lblMoveDownCh1
        '
        Me.lblMoveDownCh1.AutoSize = True
        Me.lblMoveDownCh1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoveDownCh1.Location = New System.Drawing.Point(71, 142)
        Me.lblMoveDownCh1.Name = "lblMoveDownCh1"
        Me.lblMoveDownCh1.Size = New System.Drawing.Size(19, 19)
        Me.lblMoveDownCh1.TabIndex = 58
        Me.lblMoveDownCh1.Text = "▼"
        '
        'lblMoveLeftCh1
        '
        Me.lblMoveLeftCh1.AutoSize = True
        Me.lblMoveLeftCh1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoveLeftCh1.Location = New System.Drawing.Point(45, 116)
        Me.lblMoveLeftCh1.Name = "lblMoveLeftCh1"
        Me.lblMoveLeftCh1.Size = New System.Drawing.Size(19, 19)
        Me.lblMoveLeftCh1.TabIndex = 57
        Me.lblMoveLeftCh1.Text = "◀"
        '
        'lblMoveUpCh2
        '
        Me.lblMoveUpCh2.AutoSize = True
        Me.lblMoveUpCh2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoveUpCh2.Location = New System.Drawing.Point(145, 91)
        Me.lblMoveUpCh2.Name = "lblMoveUpCh2"
        Me.lblMoveUpCh2.Size = New System.Drawing.Size(19, 19)
        Me.lblMoveUpCh2.TabIndex = 55
        Me.lblMoveUpCh2.Text = "▲"
        '
        'lblMoveUpCh1
        '
        Me.lblMoveUpCh1.AutoSize = True
        Me.lblMoveUpCh1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoveUpCh1.Location = New System.Drawing.Point(71, 92)
        Me.lblMoveUpCh1.Name = "lblMoveUpCh1"
        Me.lblMoveUpCh1.Size = New System.Drawing.Size(19, 19)
        Me.lblMoveUpCh1.TabIndex = 54
        Me.lblMoveUpCh1.Text = "▲"
        '
        'lblMoveRightCh2
        '
        Me.lblMoveRightCh2.AutoSize = True
        Me.lblMoveRightCh2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoveRightCh2.Location = New System.Drawing.Point(166, 116)
        Me.lblMoveRightCh2.Name = "lblMoveRightCh2"
        Me.lblMoveRightCh2.Size = New System.Drawing.Size(19, 19)
        Me.lblMoveRightCh2.TabIndex = 53
        Me.lblMoveRightCh2.Text = "▶"
        '
        'lblMoveRightCh1
        '
        Me.lblMoveRightCh1.AutoSize = True
        Me.lblMoveRightCh1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoveRightCh1.Location = New System.Drawing.Point(96, 116)
        Me.lblMoveRightCh1.Name = "lblMoveRightCh1"
        Me.lblMoveRightCh1.Size = New System.Drawing.Size(19, 19)
        Me.lblMoveRightCh1.TabIndex = 52
        Me.lblMoveRightCh1.Text = "▶"
        '
        'tbxChPosDeltaY
        '
        Me.tbxChPosDeltaY.Location = New System.Drawing.Point(125, 69)
        Me.tbxChPosDeltaY.Name = "tbxChPosDeltaY"
        Me.tbxChPosDeltaY.ReadOnly = True
        Me.tbxChPosDeltaY.Size = New System.Drawing.Size(50, 19)
        Me.tbxChPosDeltaY.TabIndex = 46
        Me.tbxChPosDeltaY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(37, 69)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 19)
        Me.Label21.TabIndex = 51
        Me.Label21.Text = "距離"
        '
        'tbxChPosDeltaX
        '
        Me.tbxChPosDeltaX.Location = New System.Drawing.Point(76, 69)
        Me.tbxChPosDeltaX.Name = "tbxChPosDeltaX"
        Me.tbxChPosDeltaX.ReadOnly = True
        Me.tbxChPosDeltaX.Size = New System.Drawing.Size(50, 19)
        Me.tbxChPosDeltaX.TabIndex = 45
        Me.tbxChPosDeltaX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(136, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 12)
        Me.Label19.TabIndex = 48
        Me.Label19.Text = "[Y]"
        '
        'tbxPosCh2Y
        '
        Me.tbxPosCh2Y.Location = New System.Drawing.Point(125, 51)
        Me.tbxPosCh2Y.Name = "tbxPosCh2Y"
        Me.tbxPosCh2Y.ReadOnly = True
        Me.tbxPosCh2Y.Size = New System.Drawing.Size(50, 19)
        Me.tbxPosCh2Y.TabIndex = 44
        Me.tbxPosCh2Y.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(85, 19)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(20, 12)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = "[X]"
        '
        'tbxPosCh2X
        '
        Me.tbxPosCh2X.Location = New System.Drawing.Point(76, 51)
        Me.tbxPosCh2X.Name = "tbxPosCh2X"
        Me.tbxPosCh2X.ReadOnly = True
        Me.tbxPosCh2X.Size = New System.Drawing.Size(50, 19)
        Me.tbxPosCh2X.TabIndex = 43
        Me.tbxPosCh2X.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(37, 51)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 19)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "Ch2"
        '
        'tbxPosCh1Y
        '
        Me.tbxPosCh1Y.Location = New System.Drawing.Point(125, 33)
        Me.tbxPosCh1Y.Name = "tbxPosCh1Y"
        Me.tbxPosCh1Y.ReadOnly = True
        Me.tbxPosCh1Y.Size = New System.Drawing.Size(50, 19)
        Me.tbxPosCh1Y.TabIndex = 42
        Me.tbxPosCh1Y.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(37, 33)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 19)
        Me.Label18.TabIndex = 45
        Me.Label18.Text = "Ch1"
        '
        'tbxPosCh1X
        '
        Me.tbxPosCh1X.Location = New System.Drawing.Point(76, 33)
        Me.tbxPosCh1X.Name = "tbxPosCh1X"
        Me.tbxPosCh1X.ReadOnly = True
        Me.tbxPosCh1X.Size = New System.Drawing.Size(50, 19)
        Me.tbxPosCh1X.TabIndex = 41
        Me.tbxPosCh1X.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnEnd_InfoPosition
        '
        Me.btnEnd_InfoPosition.Location = New System.Drawing.Point(6, 176)
        Me.btnEnd_InfoPosition.Name = "btnEnd_InfoPosition"
        Me.btnEnd_InfoPosition.Size = New System.Drawing.Size(40, 25)
        Me.btnEnd_InfoPosition.TabIndex = 41
        Me.btnEnd_InfoPosition.Text = "戻る"
        Me.btnEnd_InfoPosition.UseVisualStyleBackColor = True
        '
        'gbxGetPixcelInfo
        '
        Me.gbxGetPixcelInfo.Controls.Add(Me.rbxInfoPx_Ch2)
        Me.gbxGetPixcelInfo.Controls.Add(Me.rbxInfoPx_Ch1)
        Me.gbxGetPixcelInfo.Controls.Add(Me.GroupBox2)
        Me.gbxGetPixcelInfo.Controls.Add(Me.btnSendInfoPixcel)
        Me.gbxGetPixcelInfo.Controls.Add(Me.btngbxGetPixcelInfo_End)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPxPosY)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPxPosX)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx44)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx34)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx43)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx24)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx42)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx14)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx33)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx04)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx23)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx32)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx13)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx22)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx03)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx12)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx02)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx41)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx31)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx21)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx11)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx01)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx40)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx30)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx20)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx10)
        Me.gbxGetPixcelInfo.Controls.Add(Me.lblPx00)
        Me.gbxGetPixcelInfo.Location = New System.Drawing.Point(380, 380)
        Me.gbxGetPixcelInfo.Name = "gbxGetPixcelInfo"
        Me.gbxGetPixcelInfo.Size = New System.Drawing.Size(264, 234)
        Me.gbxGetPixcelInfo.TabIndex = 41
        Me.gbxGetPixcelInfo.TabStop = False
        Me.gbxGetPixcelInfo.Text = "ピクセル情報"
        '
        'rbxInfoPx_Ch2
        '
        Me.rbxInfoPx_Ch2.AutoSize = True
        Me.rbxInfoPx_Ch2.Location = New System.Drawing.Point(197, 12)
        Me.rbxInfoPx_Ch2.Name = "rbxInfoPx_Ch2"
        Me.rbxInfoPx_Ch2.Size = New System.Drawing.Size(43, 16)
        Me.rbxInfoPx_Ch2.TabIndex = 43
        Me.rbxInfoPx_Ch2.TabStop = True
        Me.rbxInfoPx_Ch2.Text = "Ch2"
        Me.rbxInfoPx_Ch2.UseVisualStyleBackColor = True
        '
        'rbxInfoPx_Ch1
        '
        Me.rbxInfoPx_Ch1.AutoSize = True
        Me.rbxInfoPx_Ch1.Location = New System.Drawing.Point(148, 12)
        Me.rbxInfoPx_Ch1.Name = "rbxInfoPx_Ch1"
        Me.rbxInfoPx_Ch1.Size = New System.Drawing.Size(43, 16)
        Me.rbxInfoPx_Ch1.TabIndex = 42
        Me.rbxInfoPx_Ch1.TabStop = True
        Me.rbxInfoPx_Ch1.Text = "Ch1"
        Me.rbxInfoPx_Ch1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbxInfoPx_B)
        Me.GroupBox2.Controls.Add(Me.rbxInfoPx_G)
        Me.GroupBox2.Controls.Add(Me.rbxInfoPx_R)
        Me.GroupBox2.Controls.Add(Me.rbxInfoPx_Y)
        Me.GroupBox2.Controls.Add(Me.rbxInfoPx_X)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 22)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(260, 35)
        Me.GroupBox2.TabIndex = 65
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "表示"
        '
        'rbxInfoPx_B
        '
        Me.rbxInfoPx_B.AutoSize = True
        Me.rbxInfoPx_B.Location = New System.Drawing.Point(210, 15)
        Me.rbxInfoPx_B.Name = "rbxInfoPx_B"
        Me.rbxInfoPx_B.Size = New System.Drawing.Size(43, 16)
        Me.rbxInfoPx_B.TabIndex = 45
        Me.rbxInfoPx_B.TabStop = True
        Me.rbxInfoPx_B.Text = "B値"
        Me.rbxInfoPx_B.UseVisualStyleBackColor = True
        '
        'rbxInfoPx_G
        '
        Me.rbxInfoPx_G.AutoSize = True
        Me.rbxInfoPx_G.Location = New System.Drawing.Point(165, 15)
        Me.rbxInfoPx_G.Name = "rbxInfoPx_G"
        Me.rbxInfoPx_G.Size = New System.Drawing.Size(43, 16)
        Me.rbxInfoPx_G.TabIndex = 44
        Me.rbxInfoPx_G.TabStop = True
        Me.rbxInfoPx_G.Text = "G値"
        Me.rbxInfoPx_G.UseVisualStyleBackColor = True
        '
        'rbxInfoPx_R
        '
        Me.rbxInfoPx_R.AutoSize = True
        Me.rbxInfoPx_R.Location = New System.Drawing.Point(120, 15)
        Me.rbxInfoPx_R.Name = "rbxInfoPx_R"
        Me.rbxInfoPx_R.Size = New System.Drawing.Size(43, 16)
        Me.rbxInfoPx_R.TabIndex = 43
        Me.rbxInfoPx_R.TabStop = True
        Me.rbxInfoPx_R.Text = "R値"
        Me.rbxInfoPx_R.UseVisualStyleBackColor = True
        '
        'rbxInfoPx_Y
        '
        Me.rbxInfoPx_Y.AutoSize = True
        Me.rbxInfoPx_Y.Location = New System.Drawing.Point(63, 15)
        Me.rbxInfoPx_Y.Name = "rbxInfoPx_Y"
        Me.rbxInfoPx_Y.Size = New System.Drawing.Size(54, 16)
        Me.rbxInfoPx_Y.TabIndex = 42
        Me.rbxInfoPx_Y.TabStop = True
        Me.rbxInfoPx_Y.Text = "Y座標"
        Me.rbxInfoPx_Y.UseVisualStyleBackColor = True
        '
        'rbxInfoPx_X
        '
        Me.rbxInfoPx_X.AutoSize = True
        Me.rbxInfoPx_X.Location = New System.Drawing.Point(8, 15)
        Me.rbxInfoPx_X.Name = "rbxInfoPx_X"
        Me.rbxInfoPx_X.Size = New System.Drawing.Size(54, 16)
        Me.rbxInfoPx_X.TabIndex = 0
        Me.rbxInfoPx_X.TabStop = True
        Me.rbxInfoPx_X.Text = "X座標"
        Me.rbxInfoPx_X.UseVisualStyleBackColor = True
        '
        'btnSendInfoPixcel
        '
        Me.btnSendInfoPixcel.Location = New System.Drawing.Point(11, 176)
        Me.btnSendInfoPixcel.Name = "btnSendInfoPixcel"
        Me.btnSendInfoPixcel.Size = New System.Drawing.Size(40, 25)
        Me.btnSendInfoPixcel.TabIndex = 66
        Me.btnSendInfoPixcel.Text = "転送"
        Me.btnSendInfoPixcel.UseVisualStyleBackColor = True
        '
        'btngbxGetPixcelInfo_End
        '
        Me.btngbxGetPixcelInfo_End.Location = New System.Drawing.Point(10, 204)
        Me.btngbxGetPixcelInfo_End.Name = "btngbxGetPixcelInfo_End"
        Me.btngbxGetPixcelInfo_End.Size = New System.Drawing.Size(40, 25)
        Me.btngbxGetPixcelInfo_End.TabIndex = 43
        Me.btngbxGetPixcelInfo_End.Text = "戻る"
        Me.btngbxGetPixcelInfo_End.UseVisualStyleBackColor = True
        '
        'lblPxPosY
        '
        Me.lblPxPosY.AutoSize = True
        Me.lblPxPosY.Location = New System.Drawing.Point(24, 152)
        Me.lblPxPosY.Name = "lblPxPosY"
        Me.lblPxPosY.Size = New System.Drawing.Size(40, 12)
        Me.lblPxPosY.TabIndex = 43
        Me.lblPxPosY.Text = "[Y:***]"
        '
        'lblPxPosX
        '
        Me.lblPxPosX.Location = New System.Drawing.Point(127, 64)
        Me.lblPxPosX.Name = "lblPxPosX"
        Me.lblPxPosX.Size = New System.Drawing.Size(50, 12)
        Me.lblPxPosX.TabIndex = 42
        Me.lblPxPosX.Text = "[X:***]"
        Me.lblPxPosX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx44
        '
        Me.lblPx44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx44.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx44.Location = New System.Drawing.Point(200, 198)
        Me.lblPx44.Name = "lblPx44"
        Me.lblPx44.Size = New System.Drawing.Size(33, 30)
        Me.lblPx44.TabIndex = 56
        Me.lblPx44.Text = "4,4"
        Me.lblPx44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx34
        '
        Me.lblPx34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx34.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx34.Location = New System.Drawing.Point(168, 198)
        Me.lblPx34.Name = "lblPx34"
        Me.lblPx34.Size = New System.Drawing.Size(33, 30)
        Me.lblPx34.TabIndex = 57
        Me.lblPx34.Text = "3,4"
        Me.lblPx34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx43
        '
        Me.lblPx43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx43.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx43.Location = New System.Drawing.Point(200, 169)
        Me.lblPx43.Name = "lblPx43"
        Me.lblPx43.Size = New System.Drawing.Size(33, 30)
        Me.lblPx43.TabIndex = 56
        Me.lblPx43.Text = "4,3"
        Me.lblPx43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx24
        '
        Me.lblPx24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx24.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx24.Location = New System.Drawing.Point(136, 198)
        Me.lblPx24.Name = "lblPx24"
        Me.lblPx24.Size = New System.Drawing.Size(33, 30)
        Me.lblPx24.TabIndex = 59
        Me.lblPx24.Text = "2,4"
        Me.lblPx24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx42
        '
        Me.lblPx42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx42.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx42.Location = New System.Drawing.Point(200, 140)
        Me.lblPx42.Name = "lblPx42"
        Me.lblPx42.Size = New System.Drawing.Size(33, 30)
        Me.lblPx42.TabIndex = 61
        Me.lblPx42.Text = "4,2"
        Me.lblPx42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx14
        '
        Me.lblPx14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx14.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx14.Location = New System.Drawing.Point(104, 198)
        Me.lblPx14.Name = "lblPx14"
        Me.lblPx14.Size = New System.Drawing.Size(33, 30)
        Me.lblPx14.TabIndex = 58
        Me.lblPx14.Text = "1,4"
        Me.lblPx14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx33
        '
        Me.lblPx33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx33.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx33.Location = New System.Drawing.Point(168, 169)
        Me.lblPx33.Name = "lblPx33"
        Me.lblPx33.Size = New System.Drawing.Size(33, 30)
        Me.lblPx33.TabIndex = 57
        Me.lblPx33.Text = "3,3"
        Me.lblPx33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx04
        '
        Me.lblPx04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx04.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx04.Location = New System.Drawing.Point(72, 198)
        Me.lblPx04.Name = "lblPx04"
        Me.lblPx04.Size = New System.Drawing.Size(33, 30)
        Me.lblPx04.TabIndex = 55
        Me.lblPx04.Text = "0,4"
        Me.lblPx04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx23
        '
        Me.lblPx23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx23.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx23.Location = New System.Drawing.Point(136, 169)
        Me.lblPx23.Name = "lblPx23"
        Me.lblPx23.Size = New System.Drawing.Size(33, 30)
        Me.lblPx23.TabIndex = 59
        Me.lblPx23.Text = "2,3"
        Me.lblPx23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx32
        '
        Me.lblPx32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx32.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx32.Location = New System.Drawing.Point(168, 140)
        Me.lblPx32.Name = "lblPx32"
        Me.lblPx32.Size = New System.Drawing.Size(33, 30)
        Me.lblPx32.TabIndex = 62
        Me.lblPx32.Text = "3,2"
        Me.lblPx32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx13
        '
        Me.lblPx13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx13.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx13.Location = New System.Drawing.Point(104, 169)
        Me.lblPx13.Name = "lblPx13"
        Me.lblPx13.Size = New System.Drawing.Size(33, 30)
        Me.lblPx13.TabIndex = 58
        Me.lblPx13.Text = "1,3"
        Me.lblPx13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx22
        '
        Me.lblPx22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx22.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx22.Location = New System.Drawing.Point(136, 140)
        Me.lblPx22.Name = "lblPx22"
        Me.lblPx22.Size = New System.Drawing.Size(33, 30)
        Me.lblPx22.TabIndex = 64
        Me.lblPx22.Text = "2,2"
        Me.lblPx22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx03
        '
        Me.lblPx03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx03.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx03.Location = New System.Drawing.Point(72, 169)
        Me.lblPx03.Name = "lblPx03"
        Me.lblPx03.Size = New System.Drawing.Size(33, 30)
        Me.lblPx03.TabIndex = 55
        Me.lblPx03.Text = "0,3"
        Me.lblPx03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx12
        '
        Me.lblPx12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx12.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx12.Location = New System.Drawing.Point(104, 140)
        Me.lblPx12.Name = "lblPx12"
        Me.lblPx12.Size = New System.Drawing.Size(33, 30)
        Me.lblPx12.TabIndex = 63
        Me.lblPx12.Text = "1,2"
        Me.lblPx12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx02
        '
        Me.lblPx02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx02.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx02.Location = New System.Drawing.Point(72, 140)
        Me.lblPx02.Name = "lblPx02"
        Me.lblPx02.Size = New System.Drawing.Size(33, 30)
        Me.lblPx02.TabIndex = 60
        Me.lblPx02.Text = "0,2"
        Me.lblPx02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx41
        '
        Me.lblPx41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx41.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx41.Location = New System.Drawing.Point(200, 111)
        Me.lblPx41.Name = "lblPx41"
        Me.lblPx41.Size = New System.Drawing.Size(33, 30)
        Me.lblPx41.TabIndex = 56
        Me.lblPx41.Text = "4,1"
        Me.lblPx41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx31
        '
        Me.lblPx31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx31.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx31.Location = New System.Drawing.Point(168, 111)
        Me.lblPx31.Name = "lblPx31"
        Me.lblPx31.Size = New System.Drawing.Size(33, 30)
        Me.lblPx31.TabIndex = 57
        Me.lblPx31.Text = "3,1"
        Me.lblPx31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx21
        '
        Me.lblPx21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx21.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx21.Location = New System.Drawing.Point(136, 111)
        Me.lblPx21.Name = "lblPx21"
        Me.lblPx21.Size = New System.Drawing.Size(33, 30)
        Me.lblPx21.TabIndex = 59
        Me.lblPx21.Text = "2,1"
        Me.lblPx21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx11
        '
        Me.lblPx11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx11.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx11.Location = New System.Drawing.Point(104, 111)
        Me.lblPx11.Name = "lblPx11"
        Me.lblPx11.Size = New System.Drawing.Size(33, 30)
        Me.lblPx11.TabIndex = 58
        Me.lblPx11.Text = "1,1"
        Me.lblPx11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx01
        '
        Me.lblPx01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx01.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx01.Location = New System.Drawing.Point(72, 111)
        Me.lblPx01.Name = "lblPx01"
        Me.lblPx01.Size = New System.Drawing.Size(33, 30)
        Me.lblPx01.TabIndex = 55
        Me.lblPx01.Text = "0,1"
        Me.lblPx01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx40
        '
        Me.lblPx40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx40.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx40.Location = New System.Drawing.Point(200, 82)
        Me.lblPx40.Name = "lblPx40"
        Me.lblPx40.Size = New System.Drawing.Size(33, 30)
        Me.lblPx40.TabIndex = 53
        Me.lblPx40.Text = "4,0"
        Me.lblPx40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx30
        '
        Me.lblPx30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx30.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx30.Location = New System.Drawing.Point(168, 82)
        Me.lblPx30.Name = "lblPx30"
        Me.lblPx30.Size = New System.Drawing.Size(33, 30)
        Me.lblPx30.TabIndex = 53
        Me.lblPx30.Text = "3,0"
        Me.lblPx30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx20
        '
        Me.lblPx20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx20.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx20.Location = New System.Drawing.Point(136, 82)
        Me.lblPx20.Name = "lblPx20"
        Me.lblPx20.Size = New System.Drawing.Size(33, 30)
        Me.lblPx20.TabIndex = 54
        Me.lblPx20.Text = "2,0"
        Me.lblPx20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx10
        '
        Me.lblPx10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx10.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx10.Location = New System.Drawing.Point(104, 82)
        Me.lblPx10.Name = "lblPx10"
        Me.lblPx10.Size = New System.Drawing.Size(33, 30)
        Me.lblPx10.TabIndex = 53
        Me.lblPx10.Text = "1,0"
        Me.lblPx10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPx00
        '
        Me.lblPx00.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPx00.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPx00.Location = New System.Drawing.Point(72, 82)
        Me.lblPx00.Name = "lblPx00"
        Me.lblPx00.Size = New System.Drawing.Size(33, 30)
        Me.lblPx00.TabIndex = 52
        Me.lblPx00.Text = "0,0"
        Me.lblPx00.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbxImg
        '
        Me.pbxImg.Location = New System.Drawing.Point(12, 287)
        Me.pbxImg.Name = "pbxImg"
        Me.pbxImg.Size = New System.Drawing.Size(87, 96)
        Me.pbxImg.TabIndex = 42
        Me.pbxImg.TabStop = False
        '
        'gbxSaveImg
        '
        Me.gbxSaveImg.Controls.Add(Me.Label27)
        Me.gbxSaveImg.Controls.Add(Me.Label26)
        Me.gbxSaveImg.Controls.Add(Me.Label22)
        Me.gbxSaveImg.Controls.Add(Me.cbxSaveImgCh2)
        Me.gbxSaveImg.Controls.Add(Me.cbxSaveImgCh1)
        Me.gbxSaveImg.Controls.Add(Me.btnSaveImg)
        Me.gbxSaveImg.Controls.Add(Me.btnEnd_SaveImg)
        Me.gbxSaveImg.Controls.Add(Me.tbxSaveImgFileName)
        Me.gbxSaveImg.Controls.Add(Me.lbxFileFormat)
        Me.gbxSaveImg.Location = New System.Drawing.Point(829, 28)
        Me.gbxSaveImg.Name = "gbxSaveImg"
        Me.gbxSaveImg.Size = New System.Drawing.Size(215, 234)
        Me.gbxSaveImg.TabIndex = 43
        Me.gbxSaveImg.TabStop = False
        Me.gbxSaveImg.Text = "画像保存"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(17, 76)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(59, 12)
        Me.Label27.TabIndex = 50
        Me.Label27.Text = "保存対象："
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(17, 48)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(61, 12)
        Me.Label26.TabIndex = 49
        Me.Label26.Text = "フォーマット："
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(17, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(57, 12)
        Me.Label22.TabIndex = 48
        Me.Label22.Text = "ファイル名："
        '
        'cbxSaveImgCh2
        '
        Me.cbxSaveImgCh2.AutoSize = True
        Me.cbxSaveImgCh2.Location = New System.Drawing.Point(130, 75)
        Me.cbxSaveImgCh2.Name = "cbxSaveImgCh2"
        Me.cbxSaveImgCh2.Size = New System.Drawing.Size(44, 16)
        Me.cbxSaveImgCh2.TabIndex = 47
        Me.cbxSaveImgCh2.Text = "Ch2"
        Me.cbxSaveImgCh2.UseVisualStyleBackColor = True
        '
        'cbxSaveImgCh1
        '
        Me.cbxSaveImgCh1.AutoSize = True
        Me.cbxSaveImgCh1.Location = New System.Drawing.Point(80, 75)
        Me.cbxSaveImgCh1.Name = "cbxSaveImgCh1"
        Me.cbxSaveImgCh1.Size = New System.Drawing.Size(44, 16)
        Me.cbxSaveImgCh1.TabIndex = 46
        Me.cbxSaveImgCh1.Text = "Ch1"
        Me.cbxSaveImgCh1.UseVisualStyleBackColor = True
        '
        'btnSaveImg
        '
        Me.btnSaveImg.Location = New System.Drawing.Point(125, 129)
        Me.btnSaveImg.Name = "btnSaveImg"
        Me.btnSaveImg.Size = New System.Drawing.Size(84, 34)
        Me.btnSaveImg.TabIndex = 37
        Me.btnSaveImg.Text = "撮影実行"
        Me.btnSaveImg.UseVisualStyleBackColor = True
        '
        'btnEnd_SaveImg
        '
        Me.btnEnd_SaveImg.Location = New System.Drawing.Point(169, 208)
        Me.btnEnd_SaveImg.Name = "btnEnd_SaveImg"
        Me.btnEnd_SaveImg.Size = New System.Drawing.Size(40, 25)
        Me.btnEnd_SaveImg.TabIndex = 36
        Me.btnEnd_SaveImg.Text = "戻る"
        Me.btnEnd_SaveImg.UseVisualStyleBackColor = True
        '
        'tbxSaveImgFileName
        '
        Me.tbxSaveImgFileName.Location = New System.Drawing.Point(80, 19)
        Me.tbxSaveImgFileName.Name = "tbxSaveImgFileName"
        Me.tbxSaveImgFileName.Size = New System.Drawing.Size(123, 19)
        Me.tbxSaveImgFileName.TabIndex = 35
        '
        'lbxFileFormat
        '
        Me.lbxFileFormat.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbxFileFormat.FormattingEnabled = True
        Me.lbxFileFormat.ItemHeight = 12
        Me.lbxFileFormat.Location = New System.Drawing.Point(80, 44)
        Me.lbxFileFormat.Name = "lbxFileFormat"
        Me.lbxFileFormat.Size = New System.Drawing.Size(62, 16)
        Me.lbxFileFormat.TabIndex = 34
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnCSV2CNF)
        Me.GroupBox1.Controls.Add(Me.btnCSV2COL)
        Me.GroupBox1.Location = New System.Drawing.Point(1115, 77)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(341, 217)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "暗号化"
        '
        'btnCSV2CNF
        '
        Me.btnCSV2CNF.Location = New System.Drawing.Point(28, 83)
        Me.btnCSV2CNF.Name = "btnCSV2CNF"
        Me.btnCSV2CNF.Size = New System.Drawing.Size(198, 34)
        Me.btnCSV2CNF.TabIndex = 47
        Me.btnCSV2CNF.Text = "Confファイル CSV→CNF"
        Me.btnCSV2CNF.UseVisualStyleBackColor = True
        '
        'btnCSV2COL
        '
        Me.btnCSV2COL.Location = New System.Drawing.Point(28, 29)
        Me.btnCSV2COL.Name = "btnCSV2COL"
        Me.btnCSV2COL.Size = New System.Drawing.Size(198, 34)
        Me.btnCSV2COL.TabIndex = 45
        Me.btnCSV2COL.Text = "色データファイル　CSV→col"
        Me.btnCSV2COL.UseVisualStyleBackColor = True
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(499, 272)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbxSaveImg)
        Me.Controls.Add(Me.pbxImg)
        Me.Controls.Add(Me.nudRz)
        Me.Controls.Add(Me.gbxGetPixcelInfo)
        Me.Controls.Add(Me.nudGz)
        Me.Controls.Add(Me.gbxInfoPosition)
        Me.Controls.Add(Me.nudVz)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.nudBz)
        Me.Controls.Add(Me.nudSz)
        Me.Controls.Add(Me.gbxSetting)
        Me.Controls.Add(Me.gbxCustomColor)
        Me.Controls.Add(Me.nudHz)
        Me.Controls.Add(Me.gbxColorData)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.gbxDispCh2)
        Me.Controls.Add(Me.gbxDispCh1)
        Me.Controls.Add(Me.cbxDiscrimination)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.nudTransCh1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTransCh2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudGz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxDispCh1.ResumeLayout(False)
        Me.gbxDispCh1.PerformLayout()
        CType(Me.nudSizeYCh1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSizeXCh1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxDispCh2.ResumeLayout(False)
        Me.gbxDispCh2.PerformLayout()
        CType(Me.nudSizeYCh2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSizeXCh2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.gbxColorData.ResumeLayout(False)
        Me.gbxColorData.PerformLayout()
        CType(Me.nudV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxCustomColor.ResumeLayout(False)
        Me.gbxCustomColor.PerformLayout()
        Me.gbxSetting.ResumeLayout(False)
        Me.gbxSetting.PerformLayout()
        Me.gbxInfoPosition.ResumeLayout(False)
        Me.gbxInfoPosition.PerformLayout()
        Me.gbxGetPixcelInfo.ResumeLayout(False)
        Me.gbxGetPixcelInfo.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pbxImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxSaveImg.ResumeLayout(False)
        Me.gbxSaveImg.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
