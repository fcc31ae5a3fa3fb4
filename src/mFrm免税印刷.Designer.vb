<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mFrm免税印刷
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.CntFP = New cntFkeyPanel86.cntFkeyPanel86()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPassportData = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grpStatusOfResidence = New System.Windows.Forms.GroupBox()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.lblDateOfPurchase = New System.Windows.Forms.Label()
        Me.lblNo = New System.Windows.Forms.Label()
        Me.lblPassportEtc = New System.Windows.Forms.Label()
        Me.lblNationality = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblDateOfBirth = New System.Windows.Forms.Label()
        Me.txtDateOfLanding = New NnsTextBox.NnsTextBox()
        Me.txtDateOfBirth = New NnsTextBox.NnsTextBox()
        Me.txtNo = New NnsTextBox.NnsTextBox()
        Me.txtPassportEtc = New NnsTextBox.NnsTextBox()
        Me.txtNationality = New NnsTextBox.NnsTextBox()
        Me.txtName = New NnsTextBox.NnsTextBox()
        Me.txtPassportData2 = New System.Windows.Forms.TextBox()
        Me.lblVer = New System.Windows.Forms.Label()
        Me.grpStatusOfResidence.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Blue
        Me.lblTITLE.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.FloralWhite
        Me.lblTITLE.Location = New System.Drawing.Point(6, 4)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(780, 28)
        Me.lblTITLE.TabIndex = 79
        Me.lblTITLE.Text = "免税印刷"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CntFP
        '
        Me.CntFP.Location = New System.Drawing.Point(2, 476)
        Me.CntFP.Name = "CntFP"
        Me.CntFP.Size = New System.Drawing.Size(788, 92)
        Me.CntFP.TabIndex = 96
        Me.CntFP.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(151, 15)
        Me.Label1.TabIndex = 98
        Me.Label1.Text = "パスポート　データ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPassportData
        '
        Me.txtPassportData.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPassportData.Location = New System.Drawing.Point(26, 66)
        Me.txtPassportData.Name = "txtPassportData"
        Me.txtPassportData.Size = New System.Drawing.Size(740, 22)
        Me.txtPassportData.TabIndex = 0
        Me.txtPassportData.Text = "123456789112345678921234567893123456789412345678951234567896123456789712345678981" &
    "234567899"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(23, 196)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 15)
        Me.Label2.TabIndex = 98
        Me.Label2.Text = "購入年月日 :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(258, 196)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 15)
        Me.Label3.TabIndex = 98
        Me.Label3.Text = "番号 :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(503, 196)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 15)
        Me.Label4.TabIndex = 98
        Me.Label4.Text = "旅券の種類 :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(669, 196)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 15)
        Me.Label5.TabIndex = 98
        Me.Label5.Text = "国籍 :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(23, 227)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 15)
        Me.Label6.TabIndex = 98
        Me.Label6.Text = "購入者氏名 :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(573, 227)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 15)
        Me.Label7.TabIndex = 98
        Me.Label7.Text = "生年月日 :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(23, 332)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 15)
        Me.Label8.TabIndex = 98
        Me.Label8.Text = "上陸年月日 :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpStatusOfResidence
        '
        Me.grpStatusOfResidence.Controls.Add(Me.RadioButton6)
        Me.grpStatusOfResidence.Controls.Add(Me.RadioButton5)
        Me.grpStatusOfResidence.Controls.Add(Me.RadioButton4)
        Me.grpStatusOfResidence.Controls.Add(Me.RadioButton3)
        Me.grpStatusOfResidence.Controls.Add(Me.RadioButton2)
        Me.grpStatusOfResidence.Controls.Add(Me.RadioButton1)
        Me.grpStatusOfResidence.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpStatusOfResidence.Location = New System.Drawing.Point(26, 365)
        Me.grpStatusOfResidence.Name = "grpStatusOfResidence"
        Me.grpStatusOfResidence.Padding = New System.Windows.Forms.Padding(10)
        Me.grpStatusOfResidence.Size = New System.Drawing.Size(740, 68)
        Me.grpStatusOfResidence.TabIndex = 8
        Me.grpStatusOfResidence.TabStop = False
        Me.grpStatusOfResidence.Text = "在留資格"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(638, 28)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(89, 19)
        Me.RadioButton6.TabIndex = 14
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "印字なし"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(513, 28)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(89, 19)
        Me.RadioButton5.TabIndex = 13
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "文化活動"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(388, 28)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(89, 19)
        Me.RadioButton4.TabIndex = 12
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "興行"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(263, 28)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(89, 19)
        Me.RadioButton3.TabIndex = 11
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "就学"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(138, 28)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(89, 19)
        Me.RadioButton2.TabIndex = 10
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "留学"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(13, 28)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(89, 19)
        Me.RadioButton1.TabIndex = 9
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "短期滞在"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'lblDateOfPurchase
        '
        Me.lblDateOfPurchase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDateOfPurchase.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblDateOfPurchase.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDateOfPurchase.Location = New System.Drawing.Point(132, 192)
        Me.lblDateOfPurchase.Name = "lblDateOfPurchase"
        Me.lblDateOfPurchase.Size = New System.Drawing.Size(100, 22)
        Me.lblDateOfPurchase.TabIndex = 98
        Me.lblDateOfPurchase.Text = "2015/01/01"
        Me.lblDateOfPurchase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNo
        '
        Me.lblNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNo.Location = New System.Drawing.Point(319, 168)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(87, 22)
        Me.lblNo.TabIndex = 98
        Me.lblNo.Text = "WWWWWWWWW"
        Me.lblNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPassportEtc
        '
        Me.lblPassportEtc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassportEtc.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblPassportEtc.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPassportEtc.Location = New System.Drawing.Point(612, 168)
        Me.lblPassportEtc.Name = "lblPassportEtc"
        Me.lblPassportEtc.Size = New System.Drawing.Size(32, 22)
        Me.lblPassportEtc.TabIndex = 98
        Me.lblPassportEtc.Text = "WW"
        Me.lblPassportEtc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNationality
        '
        Me.lblNationality.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNationality.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblNationality.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNationality.Location = New System.Drawing.Point(730, 168)
        Me.lblNationality.Name = "lblNationality"
        Me.lblNationality.Size = New System.Drawing.Size(36, 22)
        Me.lblNationality.TabIndex = 98
        Me.lblNationality.Text = "WWW"
        Me.lblNationality.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName
        '
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblName.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.Location = New System.Drawing.Point(132, 249)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(435, 22)
        Me.lblName.TabIndex = 98
        Me.lblName.Text = "L.AN"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateOfBirth
        '
        Me.lblDateOfBirth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDateOfBirth.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblDateOfBirth.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDateOfBirth.Location = New System.Drawing.Point(666, 249)
        Me.lblDateOfBirth.Name = "lblDateOfBirth"
        Me.lblDateOfBirth.Size = New System.Drawing.Size(100, 22)
        Me.lblDateOfBirth.TabIndex = 98
        Me.lblDateOfBirth.Text = "2015/01/01"
        Me.lblDateOfBirth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateOfLanding
        '
        Me.txtDateOfLanding.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateOfLanding.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateOfLanding.Location = New System.Drawing.Point(132, 329)
        Me.txtDateOfLanding.MaxLength = 10
        Me.txtDateOfLanding.Name = "txtDateOfLanding"
        Me.txtDateOfLanding.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.NONE
        Me.txtDateOfLanding.NnsDecimal = 0
        Me.txtDateOfLanding.NnsDefault = ""
        Me.txtDateOfLanding.NnsErrValue = False
        Me.txtDateOfLanding.NnsExitCheck = True
        Me.txtDateOfLanding.NnsFormat = "0000/00/00"
        Me.txtDateOfLanding.NnsMaxByte = 32767
        Me.txtDateOfLanding.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtDateOfLanding.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDateOfLanding.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.MODE_TERMINAL_DATE
        Me.txtDateOfLanding.NnsMsg = "入力の日付が正しくありません"
        Me.txtDateOfLanding.NnsNextFocus = False
        Me.txtDateOfLanding.NnsOnlyChar = ""
        Me.txtDateOfLanding.NnsSelAll = True
        Me.txtDateOfLanding.Nnsﾏｲﾅｽ = False
        Me.txtDateOfLanding.Size = New System.Drawing.Size(100, 22)
        Me.txtDateOfLanding.TabIndex = 7
        Me.txtDateOfLanding.Text = "9999/99/99"
        Me.txtDateOfLanding.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDateOfBirth
        '
        Me.txtDateOfBirth.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateOfBirth.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateOfBirth.Location = New System.Drawing.Point(666, 224)
        Me.txtDateOfBirth.MaxLength = 10
        Me.txtDateOfBirth.Name = "txtDateOfBirth"
        Me.txtDateOfBirth.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.NONE
        Me.txtDateOfBirth.NnsDecimal = 0
        Me.txtDateOfBirth.NnsDefault = ""
        Me.txtDateOfBirth.NnsErrValue = False
        Me.txtDateOfBirth.NnsExitCheck = True
        Me.txtDateOfBirth.NnsFormat = "0000/00/00"
        Me.txtDateOfBirth.NnsMaxByte = 32767
        Me.txtDateOfBirth.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtDateOfBirth.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDateOfBirth.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.MODE_TERMINAL_DATE
        Me.txtDateOfBirth.NnsMsg = "入力の日付が正しくありません"
        Me.txtDateOfBirth.NnsNextFocus = False
        Me.txtDateOfBirth.NnsOnlyChar = ""
        Me.txtDateOfBirth.NnsSelAll = True
        Me.txtDateOfBirth.Nnsﾏｲﾅｽ = False
        Me.txtDateOfBirth.Size = New System.Drawing.Size(100, 22)
        Me.txtDateOfBirth.TabIndex = 6
        Me.txtDateOfBirth.Text = "9999/99/99"
        Me.txtDateOfBirth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNo
        '
        Me.txtNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNo.Location = New System.Drawing.Point(319, 193)
        Me.txtNo.MaxLength = 9
        Me.txtNo.Name = "txtNo"
        Me.txtNo.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EN_NUM
        Me.txtNo.NnsDecimal = 0
        Me.txtNo.NnsDefault = ""
        Me.txtNo.NnsErrValue = False
        Me.txtNo.NnsExitCheck = True
        Me.txtNo.NnsFormat = ""
        Me.txtNo.NnsMaxByte = 9
        Me.txtNo.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtNo.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtNo.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.LIMIT_BYTE
        Me.txtNo.NnsMsg = ""
        Me.txtNo.NnsNextFocus = False
        Me.txtNo.NnsOnlyChar = ""
        Me.txtNo.NnsSelAll = True
        Me.txtNo.Nnsﾏｲﾅｽ = False
        Me.txtNo.Size = New System.Drawing.Size(87, 22)
        Me.txtNo.TabIndex = 2
        Me.txtNo.Text = "WWW"
        '
        'txtPassportEtc
        '
        Me.txtPassportEtc.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPassportEtc.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPassportEtc.Location = New System.Drawing.Point(612, 193)
        Me.txtPassportEtc.MaxLength = 2
        Me.txtPassportEtc.Name = "txtPassportEtc"
        Me.txtPassportEtc.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EN_NUM
        Me.txtPassportEtc.NnsDecimal = 0
        Me.txtPassportEtc.NnsDefault = ""
        Me.txtPassportEtc.NnsErrValue = False
        Me.txtPassportEtc.NnsExitCheck = True
        Me.txtPassportEtc.NnsFormat = ""
        Me.txtPassportEtc.NnsMaxByte = 2
        Me.txtPassportEtc.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtPassportEtc.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPassportEtc.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.LIMIT_BYTE
        Me.txtPassportEtc.NnsMsg = ""
        Me.txtPassportEtc.NnsNextFocus = False
        Me.txtPassportEtc.NnsOnlyChar = ""
        Me.txtPassportEtc.NnsSelAll = True
        Me.txtPassportEtc.Nnsﾏｲﾅｽ = False
        Me.txtPassportEtc.Size = New System.Drawing.Size(32, 22)
        Me.txtPassportEtc.TabIndex = 3
        Me.txtPassportEtc.Text = "WW"
        '
        'txtNationality
        '
        Me.txtNationality.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNationality.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNationality.Location = New System.Drawing.Point(730, 193)
        Me.txtNationality.MaxLength = 3
        Me.txtNationality.Name = "txtNationality"
        Me.txtNationality.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EN_NUM
        Me.txtNationality.NnsDecimal = 0
        Me.txtNationality.NnsDefault = ""
        Me.txtNationality.NnsErrValue = False
        Me.txtNationality.NnsExitCheck = True
        Me.txtNationality.NnsFormat = ""
        Me.txtNationality.NnsMaxByte = 3
        Me.txtNationality.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtNationality.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtNationality.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.LIMIT_BYTE
        Me.txtNationality.NnsMsg = ""
        Me.txtNationality.NnsNextFocus = False
        Me.txtNationality.NnsOnlyChar = ""
        Me.txtNationality.NnsSelAll = True
        Me.txtNationality.Nnsﾏｲﾅｽ = False
        Me.txtNationality.Size = New System.Drawing.Size(36, 22)
        Me.txtNationality.TabIndex = 4
        Me.txtNationality.Text = "WWW"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtName.Location = New System.Drawing.Point(132, 224)
        Me.txtName.Name = "txtName"
        Me.txtName.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EN_NUM
        Me.txtName.NnsDecimal = 0
        Me.txtName.NnsDefault = ""
        Me.txtName.NnsErrValue = False
        Me.txtName.NnsExitCheck = True
        Me.txtName.NnsFormat = ""
        Me.txtName.NnsMaxByte = 32767
        Me.txtName.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtName.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtName.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.LIMIT_BYTE
        Me.txtName.NnsMsg = ""
        Me.txtName.NnsNextFocus = False
        Me.txtName.NnsOnlyChar = ""
        Me.txtName.NnsSelAll = True
        Me.txtName.Nnsﾏｲﾅｽ = False
        Me.txtName.Size = New System.Drawing.Size(435, 22)
        Me.txtName.TabIndex = 5
        Me.txtName.Text = "WWW"
        '
        'txtPassportData2
        '
        Me.txtPassportData2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPassportData2.Location = New System.Drawing.Point(26, 94)
        Me.txtPassportData2.Name = "txtPassportData2"
        Me.txtPassportData2.Size = New System.Drawing.Size(740, 22)
        Me.txtPassportData2.TabIndex = 1
        Me.txtPassportData2.Visible = False
        '
        'lblVer
        '
        Me.lblVer.BackColor = System.Drawing.Color.Blue
        Me.lblVer.ForeColor = System.Drawing.Color.White
        Me.lblVer.Location = New System.Drawing.Point(713, 16)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(67, 13)
        Me.lblVer.TabIndex = 99
        Me.lblVer.Text = "Ver 10.0.0.0"
        '
        'mFrm免税印刷
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblVer)
        Me.Controls.Add(Me.txtDateOfBirth)
        Me.Controls.Add(Me.txtNationality)
        Me.Controls.Add(Me.txtPassportEtc)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtNo)
        Me.Controls.Add(Me.txtDateOfLanding)
        Me.Controls.Add(Me.grpStatusOfResidence)
        Me.Controls.Add(Me.txtPassportData2)
        Me.Controls.Add(Me.txtPassportData)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblNationality)
        Me.Controls.Add(Me.lblPassportEtc)
        Me.Controls.Add(Me.lblNo)
        Me.Controls.Add(Me.lblDateOfBirth)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblDateOfPurchase)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CntFP)
        Me.Controls.Add(Me.lblTITLE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "mFrm免税印刷"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm免税印刷"
        Me.grpStatusOfResidence.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents CntFP As cntFkeyPanel86.cntFkeyPanel86
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPassportData As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents grpStatusOfResidence As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblDateOfPurchase As System.Windows.Forms.Label
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents lblPassportEtc As System.Windows.Forms.Label
    Friend WithEvents lblNationality As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblDateOfBirth As System.Windows.Forms.Label
    Friend WithEvents txtDateOfLanding As NnsTextBox.NnsTextBox
    Friend WithEvents txtDateOfBirth As NnsTextBox.NnsTextBox
    Friend WithEvents txtNo As NnsTextBox.NnsTextBox
    Friend WithEvents txtPassportEtc As NnsTextBox.NnsTextBox
    Friend WithEvents txtNationality As NnsTextBox.NnsTextBox
    Friend WithEvents txtName As NnsTextBox.NnsTextBox
    Friend WithEvents txtPassportData2 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton6 As RadioButton
    Friend WithEvents lblVer As Label
End Class
