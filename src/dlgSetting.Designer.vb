<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSetting
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.txtDcf = New System.Windows.Forms.TextBox()
        Me.optDDType2 = New System.Windows.Forms.RadioButton()
        Me.optDDType1 = New System.Windows.Forms.RadioButton()
        Me.optDDType0 = New System.Windows.Forms.RadioButton()
        Me.lblUnitTypeStr = New System.Windows.Forms.Label()
        Me.lblUnitName = New System.Windows.Forms.Label()
        Me.txtTrglevel = New System.Windows.Forms.TextBox()
        Me.txtPretrg = New System.Windows.Forms.TextBox()
        Me.txtDataNum = New System.Windows.Forms.TextBox()
        Me.cmbTrgtype = New System.Windows.Forms.ComboBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.optHPFilter2 = New System.Windows.Forms.RadioButton()
        Me.optHPFilter1 = New System.Windows.Forms.RadioButton()
        Me.optHPFilter0 = New System.Windows.Forms.RadioButton()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.optRange2 = New System.Windows.Forms.RadioButton()
        Me.optRange1 = New System.Windows.Forms.RadioButton()
        Me.optRange0 = New System.Windows.Forms.RadioButton()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cmbClkN = New System.Windows.Forms.ComboBox()
        Me.txtClkM = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblSmpclk = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._unit1_1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(266, 474)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.txtDcf)
        Me.Frame4.Controls.Add(Me.optDDType2)
        Me.Frame4.Controls.Add(Me.optDDType1)
        Me.Frame4.Controls.Add(Me.optDDType0)
        Me.Frame4.Controls.Add(Me.lblUnitTypeStr)
        Me.Frame4.Controls.Add(Me.lblUnitName)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(12, 12)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(385, 81)
        Me.Frame4.TabIndex = 46
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "表示データ形式"
        '
        'txtDcf
        '
        Me.txtDcf.AcceptsReturn = True
        Me.txtDcf.BackColor = System.Drawing.SystemColors.Window
        Me.txtDcf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDcf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDcf.Location = New System.Drawing.Point(216, 48)
        Me.txtDcf.MaxLength = 0
        Me.txtDcf.Name = "txtDcf"
        Me.txtDcf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDcf.Size = New System.Drawing.Size(81, 19)
        Me.txtDcf.TabIndex = 31
        '
        'optDDType2
        '
        Me.optDDType2.BackColor = System.Drawing.SystemColors.Control
        Me.optDDType2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDDType2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDDType2.Location = New System.Drawing.Point(248, 16)
        Me.optDDType2.Name = "optDDType2"
        Me.optDDType2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDDType2.Size = New System.Drawing.Size(105, 17)
        Me.optDDType2.TabIndex = 29
        Me.optDDType2.TabStop = True
        Me.optDDType2.Text = "加速度[m/s^2]"
        Me.optDDType2.UseVisualStyleBackColor = False
        '
        'optDDType1
        '
        Me.optDDType1.BackColor = System.Drawing.SystemColors.Control
        Me.optDDType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDDType1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDDType1.Location = New System.Drawing.Point(148, 16)
        Me.optDDType1.Name = "optDDType1"
        Me.optDDType1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDDType1.Size = New System.Drawing.Size(81, 17)
        Me.optDDType1.TabIndex = 28
        Me.optDDType1.TabStop = True
        Me.optDDType1.Text = "加速度[G]"
        Me.optDDType1.UseVisualStyleBackColor = False
        '
        'optDDType0
        '
        Me.optDDType0.BackColor = System.Drawing.SystemColors.Control
        Me.optDDType0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDDType0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDDType0.Location = New System.Drawing.Point(48, 16)
        Me.optDDType0.Name = "optDDType0"
        Me.optDDType0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDDType0.Size = New System.Drawing.Size(65, 17)
        Me.optDDType0.TabIndex = 27
        Me.optDDType0.TabStop = True
        Me.optDDType0.Text = "電圧[V]"
        Me.optDDType0.UseVisualStyleBackColor = False
        '
        'lblUnitTypeStr
        '
        Me.lblUnitTypeStr.BackColor = System.Drawing.SystemColors.Control
        Me.lblUnitTypeStr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnitTypeStr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitTypeStr.Location = New System.Drawing.Point(136, 49)
        Me.lblUnitTypeStr.Name = "lblUnitTypeStr"
        Me.lblUnitTypeStr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnitTypeStr.Size = New System.Drawing.Size(73, 17)
        Me.lblUnitTypeStr.TabIndex = 33
        Me.lblUnitTypeStr.Text = "データ変換率"
        Me.lblUnitTypeStr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUnitName
        '
        Me.lblUnitName.BackColor = System.Drawing.SystemColors.Control
        Me.lblUnitName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnitName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitName.Location = New System.Drawing.Point(304, 49)
        Me.lblUnitName.Name = "lblUnitName"
        Me.lblUnitName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnitName.Size = New System.Drawing.Size(73, 17)
        Me.lblUnitName.TabIndex = 32
        Me.lblUnitName.Text = "V"
        Me.lblUnitName.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtTrglevel
        '
        Me.txtTrglevel.AcceptsReturn = True
        Me.txtTrglevel.BackColor = System.Drawing.SystemColors.Window
        Me.txtTrglevel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTrglevel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTrglevel.Location = New System.Drawing.Point(124, 435)
        Me.txtTrglevel.MaxLength = 0
        Me.txtTrglevel.Name = "txtTrglevel"
        Me.txtTrglevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTrglevel.Size = New System.Drawing.Size(89, 19)
        Me.txtTrglevel.TabIndex = 45
        '
        'txtPretrg
        '
        Me.txtPretrg.AcceptsReturn = True
        Me.txtPretrg.BackColor = System.Drawing.SystemColors.Window
        Me.txtPretrg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPretrg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPretrg.Location = New System.Drawing.Point(124, 364)
        Me.txtPretrg.MaxLength = 0
        Me.txtPretrg.Name = "txtPretrg"
        Me.txtPretrg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPretrg.Size = New System.Drawing.Size(105, 19)
        Me.txtPretrg.TabIndex = 44
        '
        'txtDataNum
        '
        Me.txtDataNum.AcceptsReturn = True
        Me.txtDataNum.BackColor = System.Drawing.SystemColors.Window
        Me.txtDataNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDataNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDataNum.Location = New System.Drawing.Point(124, 332)
        Me.txtDataNum.MaxLength = 0
        Me.txtDataNum.Name = "txtDataNum"
        Me.txtDataNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDataNum.Size = New System.Drawing.Size(105, 19)
        Me.txtDataNum.TabIndex = 43
        '
        'cmbTrgtype
        '
        Me.cmbTrgtype.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTrgtype.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTrgtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTrgtype.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTrgtype.Items.AddRange(New Object() {"ソフト", "プラス", "マイナス", "絶対値", "立上り", "立下り"})
        Me.cmbTrgtype.Location = New System.Drawing.Point(124, 396)
        Me.cmbTrgtype.Name = "cmbTrgtype"
        Me.cmbTrgtype.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTrgtype.Size = New System.Drawing.Size(105, 20)
        Me.cmbTrgtype.TabIndex = 42
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.optHPFilter2)
        Me.Frame3.Controls.Add(Me.optHPFilter1)
        Me.Frame3.Controls.Add(Me.optHPFilter0)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(12, 276)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(385, 41)
        Me.Frame3.TabIndex = 37
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "ハイパスフィルタ"
        '
        'optHPFilter2
        '
        Me.optHPFilter2.BackColor = System.Drawing.SystemColors.Control
        Me.optHPFilter2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optHPFilter2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHPFilter2.Location = New System.Drawing.Point(248, 16)
        Me.optHPFilter2.Name = "optHPFilter2"
        Me.optHPFilter2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optHPFilter2.Size = New System.Drawing.Size(57, 17)
        Me.optHPFilter2.TabIndex = 17
        Me.optHPFilter2.TabStop = True
        Me.optHPFilter2.Text = "10Hz"
        Me.optHPFilter2.UseVisualStyleBackColor = False
        '
        'optHPFilter1
        '
        Me.optHPFilter1.BackColor = System.Drawing.SystemColors.Control
        Me.optHPFilter1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optHPFilter1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHPFilter1.Location = New System.Drawing.Point(148, 16)
        Me.optHPFilter1.Name = "optHPFilter1"
        Me.optHPFilter1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optHPFilter1.Size = New System.Drawing.Size(57, 17)
        Me.optHPFilter1.TabIndex = 16
        Me.optHPFilter1.TabStop = True
        Me.optHPFilter1.Text = "1Hz"
        Me.optHPFilter1.UseVisualStyleBackColor = False
        '
        'optHPFilter0
        '
        Me.optHPFilter0.BackColor = System.Drawing.SystemColors.Control
        Me.optHPFilter0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optHPFilter0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHPFilter0.Location = New System.Drawing.Point(48, 16)
        Me.optHPFilter0.Name = "optHPFilter0"
        Me.optHPFilter0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optHPFilter0.Size = New System.Drawing.Size(57, 17)
        Me.optHPFilter0.TabIndex = 15
        Me.optHPFilter0.TabStop = True
        Me.optHPFilter0.Text = "0.1Hz"
        Me.optHPFilter0.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optRange2)
        Me.Frame2.Controls.Add(Me.optRange1)
        Me.Frame2.Controls.Add(Me.optRange0)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(12, 220)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(385, 41)
        Me.Frame2.TabIndex = 36
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "レンジ"
        '
        'optRange2
        '
        Me.optRange2.BackColor = System.Drawing.SystemColors.Control
        Me.optRange2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRange2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRange2.Location = New System.Drawing.Point(248, 16)
        Me.optRange2.Name = "optRange2"
        Me.optRange2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRange2.Size = New System.Drawing.Size(57, 17)
        Me.optRange2.TabIndex = 14
        Me.optRange2.TabStop = True
        Me.optRange2.Text = "×100"
        Me.optRange2.UseVisualStyleBackColor = False
        '
        'optRange1
        '
        Me.optRange1.BackColor = System.Drawing.SystemColors.Control
        Me.optRange1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRange1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRange1.Location = New System.Drawing.Point(148, 16)
        Me.optRange1.Name = "optRange1"
        Me.optRange1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRange1.Size = New System.Drawing.Size(57, 17)
        Me.optRange1.TabIndex = 13
        Me.optRange1.TabStop = True
        Me.optRange1.Text = "×10"
        Me.optRange1.UseVisualStyleBackColor = False
        '
        'optRange0
        '
        Me.optRange0.BackColor = System.Drawing.SystemColors.Control
        Me.optRange0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRange0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRange0.Location = New System.Drawing.Point(48, 16)
        Me.optRange0.Name = "optRange0"
        Me.optRange0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRange0.Size = New System.Drawing.Size(57, 17)
        Me.optRange0.TabIndex = 12
        Me.optRange0.TabStop = True
        Me.optRange0.Text = "×1"
        Me.optRange0.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmbClkN)
        Me.Frame1.Controls.Add(Me.txtClkM)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Controls.Add(Me.lblSmpclk)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 108)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(385, 97)
        Me.Frame1.TabIndex = 35
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "サンプリングクロック"
        '
        'cmbClkN
        '
        Me.cmbClkN.BackColor = System.Drawing.SystemColors.Window
        Me.cmbClkN.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbClkN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClkN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbClkN.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.cmbClkN.Location = New System.Drawing.Point(248, 32)
        Me.cmbClkN.Name = "cmbClkN"
        Me.cmbClkN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbClkN.Size = New System.Drawing.Size(56, 20)
        Me.cmbClkN.TabIndex = 7
        '
        'txtClkM
        '
        Me.txtClkM.AcceptsReturn = True
        Me.txtClkM.BackColor = System.Drawing.SystemColors.Window
        Me.txtClkM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClkM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtClkM.Location = New System.Drawing.Point(96, 32)
        Me.txtClkM.MaxLength = 0
        Me.txtClkM.Name = "txtClkM"
        Me.txtClkM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClkM.Size = New System.Drawing.Size(89, 19)
        Me.txtClkM.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(37, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(60, 17)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "＜参考＞"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSmpclk
        '
        Me.lblSmpclk.BackColor = System.Drawing.SystemColors.Control
        Me.lblSmpclk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSmpclk.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSmpclk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSmpclk.Location = New System.Drawing.Point(208, 64)
        Me.lblSmpclk.Name = "lblSmpclk"
        Me.lblSmpclk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSmpclk.Size = New System.Drawing.Size(113, 17)
        Me.lblSmpclk.TabIndex = 9
        Me.lblSmpclk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(103, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(102, 17)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "サンプリングクロック"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(225, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(17, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "N"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(10, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(79, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "M(1～65536)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(200, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(177, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "( タイマー ： 48MHz / M ×10^N )"
        '
        '_unit1_1
        '
        Me._unit1_1.BackColor = System.Drawing.SystemColors.Control
        Me._unit1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._unit1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._unit1_1.Location = New System.Drawing.Point(220, 436)
        Me._unit1_1.Name = "_unit1_1"
        Me._unit1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._unit1_1.Size = New System.Drawing.Size(80, 17)
        Me._unit1_1.TabIndex = 47
        Me._unit1_1.Text = "V"
        Me._unit1_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(20, 436)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(81, 17)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "トリガレベル"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(20, 398)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(81, 17)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "トリガタイプ"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(20, 365)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(81, 17)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "プレトリガ長"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(20, 333)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(81, 17)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "全取り込み長"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dlgSetting
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(424, 512)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.txtTrglevel)
        Me.Controls.Add(Me.txtPretrg)
        Me.Controls.Add(Me.txtDataNum)
        Me.Controls.Add(Me.cmbTrgtype)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me._unit1_1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSetting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "サンプリング設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents txtDcf As System.Windows.Forms.TextBox
    Public WithEvents optDDType2 As System.Windows.Forms.RadioButton
    Public WithEvents optDDType1 As System.Windows.Forms.RadioButton
    Public WithEvents optDDType0 As System.Windows.Forms.RadioButton
    Public WithEvents lblUnitTypeStr As System.Windows.Forms.Label
    Public WithEvents lblUnitName As System.Windows.Forms.Label
    Public WithEvents txtTrglevel As System.Windows.Forms.TextBox
    Public WithEvents txtPretrg As System.Windows.Forms.TextBox
    Public WithEvents txtDataNum As System.Windows.Forms.TextBox
    Public WithEvents cmbTrgtype As System.Windows.Forms.ComboBox
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents optHPFilter2 As System.Windows.Forms.RadioButton
    Public WithEvents optHPFilter1 As System.Windows.Forms.RadioButton
    Public WithEvents optHPFilter0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents optRange2 As System.Windows.Forms.RadioButton
    Public WithEvents optRange1 As System.Windows.Forms.RadioButton
    Public WithEvents optRange0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmbClkN As System.Windows.Forms.ComboBox
    Public WithEvents txtClkM As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents lblSmpclk As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents _unit1_1 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
End Class
