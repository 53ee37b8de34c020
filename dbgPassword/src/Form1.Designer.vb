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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.txtMinLength = New ZenvaVex.CustomControl.cctTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMaxLength = New ZenvaVex.CustomControl.cctTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtUpperCount = New ZenvaVex.CustomControl.cctTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtLowerCount = New ZenvaVex.CustomControl.cctTextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtNumericCount = New ZenvaVex.CustomControl.cctTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtSignCount = New ZenvaVex.CustomControl.cctTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkUpper = New System.Windows.Forms.CheckBox
        Me.chkLower = New System.Windows.Forms.CheckBox
        Me.chkNumeric = New System.Windows.Forms.CheckBox
        Me.chkSign = New System.Windows.Forms.CheckBox
        Me.txtSignList = New ZenvaVex.CustomControl.cctTextBox
        Me.txtBlackList = New ZenvaVex.CustomControl.cctTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmdCheck = New System.Windows.Forms.Button
        Me.cmdCreate = New System.Windows.Forms.Button
        Me.txtCheckString = New ZenvaVex.CustomControl.cctTextBox
        Me.SuspendLayout()
        '
        'txtMinLength
        '
        Me.txtMinLength.BlackList = ""
        Me.txtMinLength.clrError = System.Drawing.Color.Pink
        Me.txtMinLength.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtMinLength.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMinLength.FormatString = ""
        Me.txtMinLength.Location = New System.Drawing.Point(141, 51)
        Me.txtMinLength.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        Me.txtMinLength.MaxFigure = 2
        Me.txtMinLength.MaxLength = 2
        Me.txtMinLength.MaxTime = New Date(1, 1, 1, 23, 59, 59, 0)
        Me.txtMinLength.MaxValue = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.txtMinLength.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtMinLength.MinTime = New Date(CType(0, Long))
        Me.txtMinLength.MinValue = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.txtMinLength.Name = "txtMinLength"
        Me.txtMinLength.Size = New System.Drawing.Size(22, 20)
        Me.txtMinLength.StyleMode = ZenvaVex.CustomControl.cctTextBox.genm_StyleMode.smNumeric
        Me.txtMinLength.TabIndex = 1
        Me.txtMinLength.Text = "0"
        Me.txtMinLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMinLength.Value = "0"
        Me.txtMinLength.WhiteList = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "プロパティ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(83, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "最大"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "桁数"
        '
        'txtMaxLength
        '
        Me.txtMaxLength.BlackList = ""
        Me.txtMaxLength.clrError = System.Drawing.Color.Pink
        Me.txtMaxLength.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtMaxLength.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMaxLength.FormatString = ""
        Me.txtMaxLength.Location = New System.Drawing.Point(89, 51)
        Me.txtMaxLength.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        Me.txtMaxLength.MaxFigure = 2
        Me.txtMaxLength.MaxLength = 2
        Me.txtMaxLength.MaxTime = New Date(1, 1, 1, 23, 59, 59, 0)
        Me.txtMaxLength.MaxValue = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.txtMaxLength.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtMaxLength.MinTime = New Date(CType(0, Long))
        Me.txtMaxLength.MinValue = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.txtMaxLength.Name = "txtMaxLength"
        Me.txtMaxLength.Size = New System.Drawing.Size(22, 20)
        Me.txtMaxLength.StyleMode = ZenvaVex.CustomControl.cctTextBox.genm_StyleMode.smNumeric
        Me.txtMaxLength.TabIndex = 0
        Me.txtMaxLength.Text = "0"
        Me.txtMaxLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMaxLength.Value = "0"
        Me.txtMaxLength.WhiteList = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "大文字"
        '
        'txtUpperCount
        '
        Me.txtUpperCount.BlackList = ""
        Me.txtUpperCount.clrError = System.Drawing.Color.Pink
        Me.txtUpperCount.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtUpperCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUpperCount.FormatString = ""
        Me.txtUpperCount.Location = New System.Drawing.Point(89, 101)
        Me.txtUpperCount.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        Me.txtUpperCount.MaxFigure = 2
        Me.txtUpperCount.MaxLength = 2
        Me.txtUpperCount.MaxTime = New Date(1, 1, 1, 23, 59, 59, 0)
        Me.txtUpperCount.MaxValue = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.txtUpperCount.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtUpperCount.MinTime = New Date(CType(0, Long))
        Me.txtUpperCount.MinValue = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.txtUpperCount.Name = "txtUpperCount"
        Me.txtUpperCount.Size = New System.Drawing.Size(22, 20)
        Me.txtUpperCount.StyleMode = ZenvaVex.CustomControl.cctTextBox.genm_StyleMode.smNumeric
        Me.txtUpperCount.TabIndex = 2
        Me.txtUpperCount.Text = "0"
        Me.txtUpperCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtUpperCount.Value = "0"
        Me.txtUpperCount.WhiteList = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(20, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "小文字"
        '
        'txtLowerCount
        '
        Me.txtLowerCount.BlackList = ""
        Me.txtLowerCount.clrError = System.Drawing.Color.Pink
        Me.txtLowerCount.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtLowerCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLowerCount.FormatString = ""
        Me.txtLowerCount.Location = New System.Drawing.Point(89, 123)
        Me.txtLowerCount.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        Me.txtLowerCount.MaxFigure = 2
        Me.txtLowerCount.MaxLength = 2
        Me.txtLowerCount.MaxTime = New Date(1, 1, 1, 23, 59, 59, 0)
        Me.txtLowerCount.MaxValue = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.txtLowerCount.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtLowerCount.MinTime = New Date(CType(0, Long))
        Me.txtLowerCount.MinValue = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.txtLowerCount.Name = "txtLowerCount"
        Me.txtLowerCount.Size = New System.Drawing.Size(22, 20)
        Me.txtLowerCount.StyleMode = ZenvaVex.CustomControl.cctTextBox.genm_StyleMode.smNumeric
        Me.txtLowerCount.TabIndex = 4
        Me.txtLowerCount.Text = "0"
        Me.txtLowerCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLowerCount.Value = "0"
        Me.txtLowerCount.WhiteList = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(20, 148)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "数字"
        '
        'txtNumericCount
        '
        Me.txtNumericCount.BlackList = ""
        Me.txtNumericCount.clrError = System.Drawing.Color.Pink
        Me.txtNumericCount.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtNumericCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNumericCount.FormatString = ""
        Me.txtNumericCount.Location = New System.Drawing.Point(89, 145)
        Me.txtNumericCount.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        Me.txtNumericCount.MaxFigure = 2
        Me.txtNumericCount.MaxLength = 2
        Me.txtNumericCount.MaxTime = New Date(1, 1, 1, 23, 59, 59, 0)
        Me.txtNumericCount.MaxValue = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.txtNumericCount.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtNumericCount.MinTime = New Date(CType(0, Long))
        Me.txtNumericCount.MinValue = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.txtNumericCount.Name = "txtNumericCount"
        Me.txtNumericCount.Size = New System.Drawing.Size(22, 20)
        Me.txtNumericCount.StyleMode = ZenvaVex.CustomControl.cctTextBox.genm_StyleMode.smNumeric
        Me.txtNumericCount.TabIndex = 6
        Me.txtNumericCount.Text = "0"
        Me.txtNumericCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNumericCount.Value = "0"
        Me.txtNumericCount.WhiteList = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(20, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "記号"
        '
        'txtSignCount
        '
        Me.txtSignCount.BlackList = ""
        Me.txtSignCount.clrError = System.Drawing.Color.Pink
        Me.txtSignCount.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtSignCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSignCount.FormatString = ""
        Me.txtSignCount.Location = New System.Drawing.Point(89, 167)
        Me.txtSignCount.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        Me.txtSignCount.MaxFigure = 2
        Me.txtSignCount.MaxLength = 2
        Me.txtSignCount.MaxTime = New Date(1, 1, 1, 23, 59, 59, 0)
        Me.txtSignCount.MaxValue = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.txtSignCount.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtSignCount.MinTime = New Date(CType(0, Long))
        Me.txtSignCount.MinValue = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.txtSignCount.Name = "txtSignCount"
        Me.txtSignCount.Size = New System.Drawing.Size(22, 20)
        Me.txtSignCount.StyleMode = ZenvaVex.CustomControl.cctTextBox.genm_StyleMode.smNumeric
        Me.txtSignCount.TabIndex = 8
        Me.txtSignCount.Text = "0"
        Me.txtSignCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSignCount.Value = "0"
        Me.txtSignCount.WhiteList = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(135, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "最小"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(66, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "要求桁数"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(135, 85)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "使用"
        '
        'chkUpper
        '
        Me.chkUpper.AutoSize = True
        Me.chkUpper.Checked = True
        Me.chkUpper.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUpper.Location = New System.Drawing.Point(147, 104)
        Me.chkUpper.Name = "chkUpper"
        Me.chkUpper.Size = New System.Drawing.Size(48, 16)
        Me.chkUpper.TabIndex = 3
        Me.chkUpper.Text = "許可"
        Me.chkUpper.UseVisualStyleBackColor = True
        '
        'chkLower
        '
        Me.chkLower.AutoSize = True
        Me.chkLower.Checked = True
        Me.chkLower.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLower.Location = New System.Drawing.Point(147, 126)
        Me.chkLower.Name = "chkLower"
        Me.chkLower.Size = New System.Drawing.Size(48, 16)
        Me.chkLower.TabIndex = 5
        Me.chkLower.Text = "許可"
        Me.chkLower.UseVisualStyleBackColor = True
        '
        'chkNumeric
        '
        Me.chkNumeric.AutoSize = True
        Me.chkNumeric.Checked = True
        Me.chkNumeric.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNumeric.Location = New System.Drawing.Point(147, 148)
        Me.chkNumeric.Name = "chkNumeric"
        Me.chkNumeric.Size = New System.Drawing.Size(48, 16)
        Me.chkNumeric.TabIndex = 7
        Me.chkNumeric.Text = "許可"
        Me.chkNumeric.UseVisualStyleBackColor = True
        '
        'chkSign
        '
        Me.chkSign.AutoSize = True
        Me.chkSign.Checked = True
        Me.chkSign.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSign.Location = New System.Drawing.Point(147, 170)
        Me.chkSign.Name = "chkSign"
        Me.chkSign.Size = New System.Drawing.Size(48, 16)
        Me.chkSign.TabIndex = 9
        Me.chkSign.Text = "許可"
        Me.chkSign.UseVisualStyleBackColor = True
        '
        'txtSignList
        '
        Me.txtSignList.BlackList = ""
        Me.txtSignList.clrError = System.Drawing.Color.Pink
        Me.txtSignList.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtSignList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSignList.FormatString = ""
        Me.txtSignList.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSignList.Location = New System.Drawing.Point(215, 167)
        Me.txtSignList.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        Me.txtSignList.MaxFigure = 2
        Me.txtSignList.MaxLength = 30
        Me.txtSignList.MaxTime = New Date(1, 1, 1, 23, 59, 59, 0)
        Me.txtSignList.MaxValue = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.txtSignList.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtSignList.MinTime = New Date(CType(0, Long))
        Me.txtSignList.MinValue = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.txtSignList.Name = "txtSignList"
        Me.txtSignList.Size = New System.Drawing.Size(209, 20)
        Me.txtSignList.StyleMode = ZenvaVex.CustomControl.cctTextBox.genm_StyleMode.smTextBox
        Me.txtSignList.TabIndex = 10
        Me.txtSignList.Value = ""
        Me.txtSignList.WhiteList = ""
        '
        'txtBlackList
        '
        Me.txtBlackList.BlackList = ""
        Me.txtBlackList.clrError = System.Drawing.Color.Pink
        Me.txtBlackList.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtBlackList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBlackList.FormatString = ""
        Me.txtBlackList.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBlackList.Location = New System.Drawing.Point(89, 213)
        Me.txtBlackList.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        Me.txtBlackList.MaxFigure = 2
        Me.txtBlackList.MaxLength = 70
        Me.txtBlackList.MaxTime = New Date(1, 1, 1, 23, 59, 59, 0)
        Me.txtBlackList.MaxValue = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.txtBlackList.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtBlackList.MinTime = New Date(CType(0, Long))
        Me.txtBlackList.MinValue = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.txtBlackList.Name = "txtBlackList"
        Me.txtBlackList.Size = New System.Drawing.Size(476, 20)
        Me.txtBlackList.StyleMode = ZenvaVex.CustomControl.cctTextBox.genm_StyleMode.smTextBox
        Me.txtBlackList.TabIndex = 11
        Me.txtBlackList.Value = ""
        Me.txtBlackList.WhiteList = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(20, 195)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "ブラックリスト"
        '
        'cmdCheck
        '
        Me.cmdCheck.Location = New System.Drawing.Point(490, 13)
        Me.cmdCheck.Name = "cmdCheck"
        Me.cmdCheck.Size = New System.Drawing.Size(75, 23)
        Me.cmdCheck.TabIndex = 12
        Me.cmdCheck.Text = "判定"
        Me.cmdCheck.UseVisualStyleBackColor = True
        '
        'cmdCreate
        '
        Me.cmdCreate.Location = New System.Drawing.Point(491, 44)
        Me.cmdCreate.Name = "cmdCreate"
        Me.cmdCreate.Size = New System.Drawing.Size(75, 23)
        Me.cmdCreate.TabIndex = 13
        Me.cmdCreate.Text = "生成"
        Me.cmdCreate.UseVisualStyleBackColor = True
        '
        'txtCheckString
        '
        Me.txtCheckString.BlackList = ""
        Me.txtCheckString.clrError = System.Drawing.Color.Pink
        Me.txtCheckString.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtCheckString.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCheckString.FormatString = ""
        Me.txtCheckString.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCheckString.Location = New System.Drawing.Point(342, 14)
        Me.txtCheckString.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        Me.txtCheckString.MaxFigure = 2
        Me.txtCheckString.MaxLength = 20
        Me.txtCheckString.MaxTime = New Date(1, 1, 1, 23, 59, 59, 0)
        Me.txtCheckString.MaxValue = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.txtCheckString.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtCheckString.MinTime = New Date(CType(0, Long))
        Me.txtCheckString.MinValue = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.txtCheckString.Name = "txtCheckString"
        Me.txtCheckString.Size = New System.Drawing.Size(142, 20)
        Me.txtCheckString.StyleMode = ZenvaVex.CustomControl.cctTextBox.genm_StyleMode.smTextBox
        Me.txtCheckString.TabIndex = 23
        Me.txtCheckString.Value = ""
        Me.txtCheckString.WhiteList = ""
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(581, 245)
        Me.Controls.Add(Me.txtCheckString)
        Me.Controls.Add(Me.cmdCreate)
        Me.Controls.Add(Me.cmdCheck)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtBlackList)
        Me.Controls.Add(Me.txtSignList)
        Me.Controls.Add(Me.chkSign)
        Me.Controls.Add(Me.chkNumeric)
        Me.Controls.Add(Me.chkLower)
        Me.Controls.Add(Me.chkUpper)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtSignCount)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtNumericCount)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtLowerCount)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtUpperCount)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtMaxLength)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtMinLength)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "パスワード判定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtMinLength As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMaxLength As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtUpperCount As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtLowerCount As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNumericCount As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSignCount As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkUpper As System.Windows.Forms.CheckBox
    Friend WithEvents chkLower As System.Windows.Forms.CheckBox
    Friend WithEvents chkNumeric As System.Windows.Forms.CheckBox
    Friend WithEvents chkSign As System.Windows.Forms.CheckBox
    Friend WithEvents txtSignList As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents txtBlackList As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdCheck As System.Windows.Forms.Button
    Friend WithEvents cmdCreate As System.Windows.Forms.Button
    Friend WithEvents txtCheckString As ZenvaVex.CustomControl.cctTextBox

End Class
