Partial Class GraphLainArrSet
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GraphLainArrSet))
        Me.lbGraphName = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.btGraphNameColor = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.btGraphNameFont = New System.Windows.Forms.Button
        Me.tbGraphName = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.btAxYColor = New System.Windows.Forms.Button
        Me.cbAxYGridLineType = New System.Windows.Forms.ComboBox
        Me.vsbAxYLineWeight = New System.Windows.Forms.VScrollBar
        Me.tbAxYWeight = New System.Windows.Forms.TextBox
        Me.cbAxYScaleType = New System.Windows.Forms.ComboBox
        Me.tbAxYStep = New System.Windows.Forms.TextBox
        Me.tbAxYMax = New System.Windows.Forms.TextBox
        Me.tbAxYMin = New System.Windows.Forms.TextBox
        Me.chkbAxYAutoScale = New System.Windows.Forms.CheckBox
        Me.btAxXColor = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.vsbAxXLineWeight = New System.Windows.Forms.VScrollBar
        Me.cbAxXGridLineType = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cbAxXScaleType = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbAxXWeight = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbAxXStep = New System.Windows.Forms.TextBox
        Me.chkbAxXAutoScale = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbAxXMin = New System.Windows.Forms.TextBox
        Me.tbAxXMax = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btAxYFont = New System.Windows.Forms.Button
        Me.btAxYFontColor = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.btAxXFont = New System.Windows.Forms.Button
        Me.chkbAxYTextMajor = New System.Windows.Forms.CheckBox
        Me.btAxXFontColor = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkbAxXTextMajor = New System.Windows.Forms.CheckBox
        Me.btCancel = New System.Windows.Forms.Button
        Me.btOK = New System.Windows.Forms.Button
        Me.chkbSave = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.chkbAxYTickMajor = New System.Windows.Forms.CheckBox
        Me.chkbAxXTickMajor = New System.Windows.Forms.CheckBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.vsbAxYTickWeight = New System.Windows.Forms.VScrollBar
        Me.tbAxYTickWeight = New System.Windows.Forms.TextBox
        Me.vsbAxXTickWeight = New System.Windows.Forms.VScrollBar
        Me.Label23 = New System.Windows.Forms.Label
        Me.tbAxXTickWeight = New System.Windows.Forms.TextBox
        Me.vsbAxYTickLenght = New System.Windows.Forms.VScrollBar
        Me.tbAxYTickLenght = New System.Windows.Forms.TextBox
        Me.vsbAxXTickLenght = New System.Windows.Forms.VScrollBar
        Me.Label24 = New System.Windows.Forms.Label
        Me.tbAxXTickLenght = New System.Windows.Forms.TextBox
        Me.btAxYTickColor = New System.Windows.Forms.Button
        Me.btAxXTickColor = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.cbAxYTickPlace = New System.Windows.Forms.ComboBox
        Me.cbAxXTickPlace = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.cbAxYLabelPlace = New System.Windows.Forms.ComboBox
        Me.cbAxXLabelPlace = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.btBackColor = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cbAxYLineType = New System.Windows.Forms.ComboBox
        Me.cbAxXLineType = New System.Windows.Forms.ComboBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.lbAxYName = New System.Windows.Forms.Label
        Me.tbAxYName = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.btAxYNameFont = New System.Windows.Forms.Button
        Me.btAxYNameColor = New System.Windows.Forms.Button
        Me.Label38 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.lbAxXName = New System.Windows.Forms.Label
        Me.tbAxXName = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.btAxXNameFont = New System.Windows.Forms.Button
        Me.btAxXNameColor = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.CheckedListBox2 = New System.Windows.Forms.CheckedListBox
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.tbPointWeight = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cbPointType = New System.Windows.Forms.ComboBox
        Me.vsbGraphPointWeight = New System.Windows.Forms.VScrollBar
        Me.Label18 = New System.Windows.Forms.Label
        Me.btPointColor = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.tbGraphWeight = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.cbGraphLineType = New System.Windows.Forms.ComboBox
        Me.vsbGraphLineWeight = New System.Windows.Forms.VScrollBar
        Me.Label50 = New System.Windows.Forms.Label
        Me.btGraphColor = New System.Windows.Forms.Button
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.vsbAxXGridLineWeight = New System.Windows.Forms.VScrollBar
        Me.chkbGridAxXOn = New System.Windows.Forms.CheckBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.tbAxYGridLineWeight = New System.Windows.Forms.TextBox
        Me.btAxXGridLineColor = New System.Windows.Forms.Button
        Me.chkbGridAxYOn = New System.Windows.Forms.CheckBox
        Me.vsbAxYGridLineWeight = New System.Windows.Forms.VScrollBar
        Me.tbAxXGridLineWeight = New System.Windows.Forms.TextBox
        Me.btAxYGridLineColor = New System.Windows.Forms.Button
        Me.Label44 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.SuspendLayout()
        'lbGraphName
        Me.lbGraphName.AutoSize = True
        Me.lbGraphName.Location = New System.Drawing.Point(304, 55)
        Me.lbGraphName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbGraphName.Name = "lbGraphName"
        Me.lbGraphName.Size = New System.Drawing.Size(59, 17)
        Me.lbGraphName.TabIndex = 48
        Me.lbGraphName.Text = "Пример"
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 55)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(89, 17)
        Me.Label31.TabIndex = 48
        Me.Label31.Text = "Цвет текста"
        'btGraphNameColor
        Me.btGraphNameColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btGraphNameColor.Location = New System.Drawing.Point(108, 50)
        Me.btGraphNameColor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btGraphNameColor.Name = "btGraphNameColor"
        Me.btGraphNameColor.Size = New System.Drawing.Size(48, 26)
        Me.btGraphNameColor.TabIndex = 46
        Me.btGraphNameColor.UseVisualStyleBackColor = True
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(8, 23)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(46, 17)
        Me.Label29.TabIndex = 47
        Me.Label29.Text = "Текст"
        'btGraphNameFont
        Me.btGraphNameFont.Location = New System.Drawing.Point(181, 50)
        Me.btGraphNameFont.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btGraphNameFont.Name = "btGraphNameFont"
        Me.btGraphNameFont.Size = New System.Drawing.Size(88, 26)
        Me.btGraphNameFont.TabIndex = 45
        Me.btGraphNameFont.Text = "Шрифт"
        Me.btGraphNameFont.UseVisualStyleBackColor = True
        'tbGraphName
        Me.tbGraphName.Location = New System.Drawing.Point(65, 20)
        Me.tbGraphName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbGraphName.Name = "tbGraphName"
        Me.tbGraphName.Size = New System.Drawing.Size(324, 22)
        Me.tbGraphName.TabIndex = 29
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 20)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(50, 17)
        Me.Label17.TabIndex = 26
        Me.Label17.Text = "Шкала"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.Location = New System.Drawing.Point(296, 5)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 17)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Ординат"
        'btAxYColor
        Me.btAxYColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btAxYColor.Location = New System.Drawing.Point(305, 87)
        Me.btAxYColor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btAxYColor.Name = "btAxYColor"
        Me.btAxYColor.Size = New System.Drawing.Size(48, 26)
        Me.btAxYColor.TabIndex = 2
        Me.btAxYColor.UseVisualStyleBackColor = True
        'cbAxYGridLineType
        Me.cbAxYGridLineType.FormattingEnabled = True
        Me.cbAxYGridLineType.Items.AddRange(New Object() {"Сплошная"})
        Me.cbAxYGridLineType.Location = New System.Drawing.Point(283, 79)
        Me.cbAxYGridLineType.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbAxYGridLineType.Name = "cbAxYGridLineType"
        Me.cbAxYGridLineType.Size = New System.Drawing.Size(88, 24)
        Me.cbAxYGridLineType.TabIndex = 14
        'vsbAxYLineWeight
        Me.vsbAxYLineWeight.Location = New System.Drawing.Point(355, 21)
        Me.vsbAxYLineWeight.Name = "vsbAxYLineWeight"
        Me.vsbAxYLineWeight.Size = New System.Drawing.Size(14, 26)
        Me.vsbAxYLineWeight.TabIndex = 4
        'tbAxYWeight
        Me.tbAxYWeight.Location = New System.Drawing.Point(284, 22)
        Me.tbAxYWeight.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbAxYWeight.Name = "tbAxYWeight"
        Me.tbAxYWeight.Size = New System.Drawing.Size(68, 22)
        Me.tbAxYWeight.TabIndex = 8
        'cbAxYScaleType
        Me.cbAxYScaleType.FormattingEnabled = True
        Me.cbAxYScaleType.Items.AddRange(New Object() {"Line", "Ln", "Lg", "Exp"})
        Me.cbAxYScaleType.Location = New System.Drawing.Point(283, 139)
        Me.cbAxYScaleType.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbAxYScaleType.Name = "cbAxYScaleType"
        Me.cbAxYScaleType.Size = New System.Drawing.Size(88, 24)
        Me.cbAxYScaleType.TabIndex = 11
        'tbAxYStep
        Me.tbAxYStep.Location = New System.Drawing.Point(283, 107)
        Me.tbAxYStep.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbAxYStep.Name = "tbAxYStep"
        Me.tbAxYStep.Size = New System.Drawing.Size(88, 22)
        Me.tbAxYStep.TabIndex = 6
        'tbAxYMax
        Me.tbAxYMax.Location = New System.Drawing.Point(283, 75)
        Me.tbAxYMax.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbAxYMax.Name = "tbAxYMax"
        Me.tbAxYMax.Size = New System.Drawing.Size(88, 22)
        Me.tbAxYMax.TabIndex = 3
        'tbAxYMin
        Me.tbAxYMin.Location = New System.Drawing.Point(283, 43)
        Me.tbAxYMin.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbAxYMin.Name = "tbAxYMin"
        Me.tbAxYMin.Size = New System.Drawing.Size(88, 22)
        Me.tbAxYMin.TabIndex = 2
        'chkbAxYAutoScale
        Me.chkbAxYAutoScale.AutoSize = True
        Me.chkbAxYAutoScale.Location = New System.Drawing.Point(305, 18)
        Me.chkbAxYAutoScale.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkbAxYAutoScale.Name = "chkbAxYAutoScale"
        Me.chkbAxYAutoScale.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkbAxYAutoScale.Size = New System.Drawing.Size(61, 21)
        Me.chkbAxYAutoScale.TabIndex = 2
        Me.chkbAxYAutoScale.Text = "Авто"
        Me.chkbAxYAutoScale.UseVisualStyleBackColor = True
        'btAxXColor
        Me.btAxXColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btAxXColor.Location = New System.Drawing.Point(160, 87)
        Me.btAxXColor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btAxXColor.Name = "btAxXColor"
        Me.btAxXColor.Size = New System.Drawing.Size(48, 26)
        Me.btAxXColor.TabIndex = 2
        Me.btAxXColor.UseVisualStyleBackColor = True
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 92)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 17)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Цвет"
        'vsbAxXLineWeight
        Me.vsbAxXLineWeight.Location = New System.Drawing.Point(209, 21)
        Me.vsbAxXLineWeight.Name = "vsbAxXLineWeight"
        Me.vsbAxXLineWeight.Size = New System.Drawing.Size(14, 26)
        Me.vsbAxXLineWeight.TabIndex = 4
        'cbAxXGridLineType
        Me.cbAxXGridLineType.FormattingEnabled = True
        Me.cbAxXGridLineType.Items.AddRange(New Object() {"Сплошная"})
        Me.cbAxXGridLineType.Location = New System.Drawing.Point(137, 79)
        Me.cbAxXGridLineType.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbAxXGridLineType.Name = "cbAxXGridLineType"
        Me.cbAxXGridLineType.Size = New System.Drawing.Size(88, 24)
        Me.cbAxXGridLineType.TabIndex = 14
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 82)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 17)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Тип"
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 26)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 17)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Толщина"
        'cbAxXScaleType
        Me.cbAxXScaleType.FormattingEnabled = True
        Me.cbAxXScaleType.Items.AddRange(New Object() {"Line", "Ln", "Lg", "Exp"})
        Me.cbAxXScaleType.Location = New System.Drawing.Point(137, 139)
        Me.cbAxXScaleType.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbAxXScaleType.Name = "cbAxXScaleType"
        Me.cbAxXScaleType.Size = New System.Drawing.Size(88, 24)
        Me.cbAxXScaleType.TabIndex = 11
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 143)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 17)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Тип шкалы"
        'tbAxXWeight
        Me.tbAxXWeight.Location = New System.Drawing.Point(139, 22)
        Me.tbAxXWeight.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbAxXWeight.Name = "tbAxXWeight"
        Me.tbAxXWeight.Size = New System.Drawing.Size(68, 22)
        Me.tbAxXWeight.TabIndex = 8
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 111)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 17)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Шаг"
        'tbAxXStep
        Me.tbAxXStep.Location = New System.Drawing.Point(137, 107)
        Me.tbAxXStep.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbAxXStep.Name = "tbAxXStep"
        Me.tbAxXStep.Size = New System.Drawing.Size(88, 22)
        Me.tbAxXStep.TabIndex = 6
        'chkbAxXAutoScale
        Me.chkbAxXAutoScale.AutoSize = True
        Me.chkbAxXAutoScale.Location = New System.Drawing.Point(160, 18)
        Me.chkbAxXAutoScale.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkbAxXAutoScale.Name = "chkbAxXAutoScale"
        Me.chkbAxXAutoScale.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkbAxXAutoScale.Size = New System.Drawing.Size(61, 21)
        Me.chkbAxXAutoScale.TabIndex = 2
        Me.chkbAxXAutoScale.Text = "Авто"
        Me.chkbAxXAutoScale.UseVisualStyleBackColor = True
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 79)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Максимум"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 47)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Минимум"
        'tbAxXMin
        Me.tbAxXMin.Location = New System.Drawing.Point(137, 43)
        Me.tbAxXMin.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbAxXMin.Name = "tbAxXMin"
        Me.tbAxXMin.Size = New System.Drawing.Size(88, 22)
        Me.tbAxXMin.TabIndex = 2
        'tbAxXMax
        Me.tbAxXMax.Location = New System.Drawing.Point(137, 75)
        Me.tbAxXMax.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbAxXMax.Name = "tbAxXMax"
        Me.tbAxXMax.Size = New System.Drawing.Size(88, 22)
        Me.tbAxXMax.TabIndex = 3
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(160, 5)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Абсцисс"
        'btAxYFont
        Me.btAxYFont.Location = New System.Drawing.Point(283, 97)
        Me.btAxYFont.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btAxYFont.Name = "btAxYFont"
        Me.btAxYFont.Size = New System.Drawing.Size(88, 26)
        Me.btAxYFont.TabIndex = 18
        Me.btAxYFont.Text = "Шрифт"
        Me.btAxYFont.UseVisualStyleBackColor = True
        'btAxYFontColor
        Me.btAxYFontColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btAxYFontColor.Location = New System.Drawing.Point(307, 64)
        Me.btAxYFontColor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btAxYFontColor.Name = "btAxYFontColor"
        Me.btAxYFontColor.Size = New System.Drawing.Size(48, 26)
        Me.btAxYFontColor.TabIndex = 21
        Me.btAxYFontColor.UseVisualStyleBackColor = True
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 18)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 17)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "Главные"
        'btAxXFont
        Me.btAxXFont.Location = New System.Drawing.Point(139, 97)
        Me.btAxXFont.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btAxXFont.Name = "btAxXFont"
        Me.btAxXFont.Size = New System.Drawing.Size(88, 26)
        Me.btAxXFont.TabIndex = 18
        Me.btAxXFont.Text = "Шрифт"
        Me.btAxXFont.UseVisualStyleBackColor = True
        'chkbAxYTextMajor
        Me.chkbAxYTextMajor.AutoSize = True
        Me.chkbAxYTextMajor.Location = New System.Drawing.Point(316, 17)
        Me.chkbAxYTextMajor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkbAxYTextMajor.Name = "chkbAxYTextMajor"
        Me.chkbAxYTextMajor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkbAxYTextMajor.Size = New System.Drawing.Size(49, 21)
        Me.chkbAxYTextMajor.TabIndex = 19
        Me.chkbAxYTextMajor.Text = "Да"
        Me.chkbAxYTextMajor.UseVisualStyleBackColor = True
        'btAxXFontColor
        Me.btAxXFontColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btAxXFontColor.Location = New System.Drawing.Point(164, 64)
        Me.btAxXFontColor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btAxXFontColor.Name = "btAxXFontColor"
        Me.btAxXFontColor.Size = New System.Drawing.Size(48, 26)
        Me.btAxXFontColor.TabIndex = 21
        Me.btAxXFontColor.UseVisualStyleBackColor = True
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 69)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 17)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Цвет подписи"
        'chkbAxXTextMajor
        Me.chkbAxXTextMajor.AutoSize = True
        Me.chkbAxXTextMajor.Location = New System.Drawing.Point(172, 17)
        Me.chkbAxXTextMajor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkbAxXTextMajor.Name = "chkbAxXTextMajor"
        Me.chkbAxXTextMajor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkbAxXTextMajor.Size = New System.Drawing.Size(49, 21)
        Me.chkbAxXTextMajor.TabIndex = 19
        Me.chkbAxXTextMajor.Text = "Да"
        Me.chkbAxXTextMajor.UseVisualStyleBackColor = True
        'btCancel
        Me.btCancel.Location = New System.Drawing.Point(320, 410)
        Me.btCancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(100, 28)
        Me.btCancel.TabIndex = 0
        Me.btCancel.Text = "Отмена"
        Me.btCancel.UseVisualStyleBackColor = True
        'btOK
        Me.btOK.Location = New System.Drawing.Point(215, 410)
        Me.btOK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(100, 28)
        Me.btOK.TabIndex = 1
        Me.btOK.Text = "Да"
        Me.btOK.UseVisualStyleBackColor = True
        'chkbSave
        Me.chkbSave.AutoSize = True
        Me.chkbSave.Enabled = False
        Me.chkbSave.Location = New System.Drawing.Point(4, 415)
        Me.chkbSave.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkbSave.Name = "chkbSave"
        Me.chkbSave.Size = New System.Drawing.Size(99, 21)
        Me.chkbSave.TabIndex = 23
        Me.chkbSave.Text = "Сохранить"
        Me.chkbSave.UseVisualStyleBackColor = True
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.Location = New System.Drawing.Point(287, 4)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(73, 17)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "Ординат"
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 20)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, 17)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "Главные"
        'chkbAxYTickMajor
        Me.chkbAxYTickMajor.AutoSize = True
        Me.chkbAxYTickMajor.Location = New System.Drawing.Point(316, 18)
        Me.chkbAxYTickMajor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkbAxYTickMajor.Name = "chkbAxYTickMajor"
        Me.chkbAxYTickMajor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkbAxYTickMajor.Size = New System.Drawing.Size(49, 21)
        Me.chkbAxYTickMajor.TabIndex = 31
        Me.chkbAxYTickMajor.Text = "Да"
        Me.chkbAxYTickMajor.UseVisualStyleBackColor = True
        'chkbAxXTickMajor
        Me.chkbAxXTickMajor.AutoSize = True
        Me.chkbAxXTickMajor.Location = New System.Drawing.Point(172, 18)
        Me.chkbAxXTickMajor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkbAxXTickMajor.Name = "chkbAxXTickMajor"
        Me.chkbAxXTickMajor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkbAxXTickMajor.Size = New System.Drawing.Size(49, 21)
        Me.chkbAxXTickMajor.TabIndex = 30
        Me.chkbAxXTickMajor.Text = "Да"
        Me.chkbAxXTickMajor.UseVisualStyleBackColor = True
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.Location = New System.Drawing.Point(151, 4)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(69, 17)
        Me.Label20.TabIndex = 29
        Me.Label20.Text = "Абсцисс"
        'vsbAxYTickWeight
        Me.vsbAxYTickWeight.Location = New System.Drawing.Point(352, 63)
        Me.vsbAxYTickWeight.Name = "vsbAxYTickWeight"
        Me.vsbAxYTickWeight.Size = New System.Drawing.Size(14, 26)
        Me.vsbAxYTickWeight.TabIndex = 30
        'tbAxYTickWeight
        Me.tbAxYTickWeight.Location = New System.Drawing.Point(281, 64)
        Me.tbAxYTickWeight.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbAxYTickWeight.Name = "tbAxYTickWeight"
        Me.tbAxYTickWeight.Size = New System.Drawing.Size(68, 22)
        Me.tbAxYTickWeight.TabIndex = 32
        'vsbAxXTickWeight
        Me.vsbAxXTickWeight.Location = New System.Drawing.Point(208, 63)
        Me.vsbAxXTickWeight.Name = "vsbAxXTickWeight"
        Me.vsbAxXTickWeight.Size = New System.Drawing.Size(14, 26)
        Me.vsbAxXTickWeight.TabIndex = 29
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 68)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(68, 17)
        Me.Label23.TabIndex = 33
        Me.Label23.Text = "Толщина"
        'tbAxXTickWeight
        Me.tbAxXTickWeight.Location = New System.Drawing.Point(137, 64)
        Me.tbAxXTickWeight.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbAxXTickWeight.Name = "tbAxXTickWeight"
        Me.tbAxXTickWeight.Size = New System.Drawing.Size(68, 22)
        Me.tbAxXTickWeight.TabIndex = 31
        'vsbAxYTickLenght
        Me.vsbAxYTickLenght.Location = New System.Drawing.Point(352, 95)
        Me.vsbAxYTickLenght.Name = "vsbAxYTickLenght"
        Me.vsbAxYTickLenght.Size = New System.Drawing.Size(14, 26)
        Me.vsbAxYTickLenght.TabIndex = 38
        'tbAxYTickLenght
        Me.tbAxYTickLenght.Location = New System.Drawing.Point(281, 96)
        Me.tbAxYTickLenght.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbAxYTickLenght.Name = "tbAxYTickLenght"
        Me.tbAxYTickLenght.Size = New System.Drawing.Size(68, 22)
        Me.tbAxYTickLenght.TabIndex = 40
        'vsbAxXTickLenght
        Me.vsbAxXTickLenght.Location = New System.Drawing.Point(208, 95)
        Me.vsbAxXTickLenght.Name = "vsbAxXTickLenght"
        Me.vsbAxXTickLenght.Size = New System.Drawing.Size(14, 26)
        Me.vsbAxXTickLenght.TabIndex = 37
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 100)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(51, 17)
        Me.Label24.TabIndex = 41
        Me.Label24.Text = "Длина"
        'tbAxXTickLenght
        Me.tbAxXTickLenght.Location = New System.Drawing.Point(137, 96)
        Me.tbAxXTickLenght.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbAxXTickLenght.Name = "tbAxXTickLenght"
        Me.tbAxXTickLenght.Size = New System.Drawing.Size(68, 22)
        Me.tbAxXTickLenght.TabIndex = 39
        'btAxYTickColor
        Me.btAxYTickColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btAxYTickColor.Location = New System.Drawing.Point(303, 128)
        Me.btAxYTickColor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btAxYTickColor.Name = "btAxYTickColor"
        Me.btAxYTickColor.Size = New System.Drawing.Size(48, 26)
        Me.btAxYTickColor.TabIndex = 30
        Me.btAxYTickColor.UseVisualStyleBackColor = True
        'btAxXTickColor
        Me.btAxXTickColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btAxXTickColor.Location = New System.Drawing.Point(159, 128)
        Me.btAxXTickColor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btAxXTickColor.Name = "btAxXTickColor"
        Me.btAxXTickColor.Size = New System.Drawing.Size(48, 26)
        Me.btAxXTickColor.TabIndex = 29
        Me.btAxXTickColor.UseVisualStyleBackColor = True
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(8, 133)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 17)
        Me.Label25.TabIndex = 31
        Me.Label25.Text = "Цвет"
        'cbAxYTickPlace
        Me.cbAxYTickPlace.FormattingEnabled = True
        Me.cbAxYTickPlace.Items.AddRange(New Object() {"Лево", "Центр", "Право"})
        Me.cbAxYTickPlace.Location = New System.Drawing.Point(281, 159)
        Me.cbAxYTickPlace.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbAxYTickPlace.Name = "cbAxYTickPlace"
        Me.cbAxYTickPlace.Size = New System.Drawing.Size(88, 24)
        Me.cbAxYTickPlace.TabIndex = 30
        'cbAxXTickPlace
        Me.cbAxXTickPlace.AutoCompleteCustomSource.AddRange(New String() {"Низ", "Центр", "Верх"})
        Me.cbAxXTickPlace.FormattingEnabled = True
        Me.cbAxXTickPlace.Items.AddRange(New Object() {"Низ", "Центр", "Верх"})
        Me.cbAxXTickPlace.Location = New System.Drawing.Point(137, 159)
        Me.cbAxXTickPlace.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbAxXTickPlace.Name = "cbAxXTickPlace"
        Me.cbAxXTickPlace.Size = New System.Drawing.Size(88, 24)
        Me.cbAxXTickPlace.TabIndex = 31
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(8, 162)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(83, 17)
        Me.Label26.TabIndex = 29
        Me.Label26.Text = "Положение"
        'cbAxYLabelPlace
        Me.cbAxYLabelPlace.FormattingEnabled = True
        Me.cbAxYLabelPlace.Items.AddRange(New Object() {"Лево", "Центр", "Право"})
        Me.cbAxYLabelPlace.Location = New System.Drawing.Point(281, 129)
        Me.cbAxYLabelPlace.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbAxYLabelPlace.Name = "cbAxYLabelPlace"
        Me.cbAxYLabelPlace.Size = New System.Drawing.Size(88, 24)
        Me.cbAxYLabelPlace.TabIndex = 43
        'cbAxXLabelPlace
        Me.cbAxXLabelPlace.AutoCompleteCustomSource.AddRange(New String() {"Низ", "Центр", "Верх"})
        Me.cbAxXLabelPlace.FormattingEnabled = True
        Me.cbAxXLabelPlace.Items.AddRange(New Object() {"Низ", "Центр", "Верх"})
        Me.cbAxXLabelPlace.Location = New System.Drawing.Point(137, 129)
        Me.cbAxXLabelPlace.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbAxXLabelPlace.Name = "cbAxXLabelPlace"
        Me.cbAxXLabelPlace.Size = New System.Drawing.Size(88, 24)
        Me.cbAxXLabelPlace.TabIndex = 44
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 133)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(83, 17)
        Me.Label27.TabIndex = 42
        Me.Label27.Text = "Положение"
        'TabControl1
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(4, 1)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(417, 401)
        Me.TabControl1.TabIndex = 49
        'TabPage1
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(409, 372)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Оси"
        Me.TabPage1.UseVisualStyleBackColor = True
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.btBackColor)
        Me.GroupBox8.Controls.Add(Me.Label15)
        Me.GroupBox8.Location = New System.Drawing.Point(0, 318)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox8.Size = New System.Drawing.Size(149, 48)
        Me.GroupBox8.TabIndex = 50
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Фон"
        'btBackColor
        Me.btBackColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btBackColor.Location = New System.Drawing.Point(92, 15)
        Me.btBackColor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btBackColor.Name = "btBackColor"
        Me.btBackColor.Size = New System.Drawing.Size(48, 26)
        Me.btBackColor.TabIndex = 26
        Me.btBackColor.UseVisualStyleBackColor = True
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 20)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 17)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "Цвет фона"
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.tbAxXMax)
        Me.GroupBox2.Controls.Add(Me.tbAxXMin)
        Me.GroupBox2.Controls.Add(Me.cbAxYScaleType)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.tbAxYStep)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.tbAxYMax)
        Me.GroupBox2.Controls.Add(Me.chkbAxXAutoScale)
        Me.GroupBox2.Controls.Add(Me.tbAxYMin)
        Me.GroupBox2.Controls.Add(Me.tbAxXStep)
        Me.GroupBox2.Controls.Add(Me.chkbAxYAutoScale)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.cbAxXScaleType)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 17)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(407, 172)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Настройка осей"
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.cbAxYLineType)
        Me.GroupBox1.Controls.Add(Me.cbAxXLineType)
        Me.GroupBox1.Controls.Add(Me.tbAxXWeight)
        Me.GroupBox1.Controls.Add(Me.btAxYColor)
        Me.GroupBox1.Controls.Add(Me.vsbAxYLineWeight)
        Me.GroupBox1.Controls.Add(Me.vsbAxXLineWeight)
        Me.GroupBox1.Controls.Add(Me.tbAxYWeight)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.btAxXColor)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 190)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(407, 127)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Настройка линий осей"
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 58)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 17)
        Me.Label21.TabIndex = 50
        Me.Label21.Text = "Тип"
        'cbAxYLineType
        Me.cbAxYLineType.FormattingEnabled = True
        Me.cbAxYLineType.Items.AddRange(New Object() {"Сплошная"})
        Me.cbAxYLineType.Location = New System.Drawing.Point(283, 54)
        Me.cbAxYLineType.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbAxYLineType.Name = "cbAxYLineType"
        Me.cbAxYLineType.Size = New System.Drawing.Size(89, 24)
        Me.cbAxYLineType.TabIndex = 52
        'cbAxXLineType
        Me.cbAxXLineType.FormattingEnabled = True
        Me.cbAxXLineType.Items.AddRange(New Object() {"Сплошная"})
        Me.cbAxXLineType.Location = New System.Drawing.Point(137, 54)
        Me.cbAxXLineType.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbAxXLineType.Name = "cbAxXLineType"
        Me.cbAxXLineType.Size = New System.Drawing.Size(89, 24)
        Me.cbAxXLineType.TabIndex = 51
        'TabPage3
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(409, 372)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Штрихи"
        Me.TabPage3.UseVisualStyleBackColor = True
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.cbAxYLabelPlace)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.cbAxXLabelPlace)
        Me.GroupBox4.Controls.Add(Me.chkbAxYTextMajor)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.btAxYFont)
        Me.GroupBox4.Controls.Add(Me.btAxXFontColor)
        Me.GroupBox4.Controls.Add(Me.btAxYFontColor)
        Me.GroupBox4.Controls.Add(Me.chkbAxXTextMajor)
        Me.GroupBox4.Controls.Add(Me.btAxXFont)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 206)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Size = New System.Drawing.Size(407, 164)
        Me.GroupBox4.TabIndex = 42
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Подписи"
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.tbAxXTickLenght)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.vsbAxYTickWeight)
        Me.GroupBox3.Controls.Add(Me.cbAxYTickPlace)
        Me.GroupBox3.Controls.Add(Me.vsbAxXTickLenght)
        Me.GroupBox3.Controls.Add(Me.chkbAxXTickMajor)
        Me.GroupBox3.Controls.Add(Me.cbAxXTickPlace)
        Me.GroupBox3.Controls.Add(Me.tbAxYTickWeight)
        Me.GroupBox3.Controls.Add(Me.chkbAxYTickMajor)
        Me.GroupBox3.Controls.Add(Me.tbAxYTickLenght)
        Me.GroupBox3.Controls.Add(Me.btAxYTickColor)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.vsbAxXTickWeight)
        Me.GroupBox3.Controls.Add(Me.vsbAxYTickLenght)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.btAxXTickColor)
        Me.GroupBox3.Controls.Add(Me.tbAxXTickWeight)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 15)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(407, 192)
        Me.GroupBox3.TabIndex = 31
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Штрихи"
        'TabPage2
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(409, 372)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Подписи"
        Me.TabPage2.UseVisualStyleBackColor = True
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.lbAxYName)
        Me.GroupBox6.Controls.Add(Me.tbAxYName)
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Controls.Add(Me.btAxYNameFont)
        Me.GroupBox6.Controls.Add(Me.btAxYNameColor)
        Me.GroupBox6.Controls.Add(Me.Label38)
        Me.GroupBox6.Location = New System.Drawing.Point(0, 199)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox6.Size = New System.Drawing.Size(407, 87)
        Me.GroupBox6.TabIndex = 46
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Подпись по оси ординат"
        'lbAxYName
        Me.lbAxYName.AutoSize = True
        Me.lbAxYName.Location = New System.Drawing.Point(304, 55)
        Me.lbAxYName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbAxYName.Name = "lbAxYName"
        Me.lbAxYName.Size = New System.Drawing.Size(59, 17)
        Me.lbAxYName.TabIndex = 48
        Me.lbAxYName.Text = "Пример"
        'tbAxYName
        Me.tbAxYName.Location = New System.Drawing.Point(65, 20)
        Me.tbAxYName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbAxYName.Name = "tbAxYName"
        Me.tbAxYName.Size = New System.Drawing.Size(324, 22)
        Me.tbAxYName.TabIndex = 29
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(12, 55)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(89, 17)
        Me.Label37.TabIndex = 48
        Me.Label37.Text = "Цвет текста"
        'btAxYNameFont
        Me.btAxYNameFont.Location = New System.Drawing.Point(181, 50)
        Me.btAxYNameFont.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btAxYNameFont.Name = "btAxYNameFont"
        Me.btAxYNameFont.Size = New System.Drawing.Size(88, 26)
        Me.btAxYNameFont.TabIndex = 45
        Me.btAxYNameFont.Text = "Шрифт"
        Me.btAxYNameFont.UseVisualStyleBackColor = True
        'btAxYNameColor
        Me.btAxYNameColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btAxYNameColor.Location = New System.Drawing.Point(112, 50)
        Me.btAxYNameColor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btAxYNameColor.Name = "btAxYNameColor"
        Me.btAxYNameColor.Size = New System.Drawing.Size(48, 26)
        Me.btAxYNameColor.TabIndex = 46
        Me.btAxYNameColor.UseVisualStyleBackColor = True
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(8, 23)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(46, 17)
        Me.Label38.TabIndex = 47
        Me.Label38.Text = "Текст"
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.lbAxXName)
        Me.GroupBox7.Controls.Add(Me.tbAxXName)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.btAxXNameFont)
        Me.GroupBox7.Controls.Add(Me.btAxXNameColor)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Location = New System.Drawing.Point(0, 105)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox7.Size = New System.Drawing.Size(407, 87)
        Me.GroupBox7.TabIndex = 46
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Подпись оси абсцисс"
        'lbAxXName
        Me.lbAxXName.AutoSize = True
        Me.lbAxXName.Location = New System.Drawing.Point(304, 57)
        Me.lbAxXName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbAxXName.Name = "lbAxXName"
        Me.lbAxXName.Size = New System.Drawing.Size(59, 17)
        Me.lbAxXName.TabIndex = 48
        Me.lbAxXName.Text = "Пример"
        'tbAxXName
        Me.tbAxXName.Location = New System.Drawing.Point(65, 21)
        Me.tbAxXName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbAxXName.Name = "tbAxXName"
        Me.tbAxXName.Size = New System.Drawing.Size(324, 22)
        Me.tbAxXName.TabIndex = 29
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(12, 57)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(89, 17)
        Me.Label33.TabIndex = 48
        Me.Label33.Text = "Цвет текста"
        'btAxXNameFont
        Me.btAxXNameFont.Location = New System.Drawing.Point(181, 52)
        Me.btAxXNameFont.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btAxXNameFont.Name = "btAxXNameFont"
        Me.btAxXNameFont.Size = New System.Drawing.Size(88, 26)
        Me.btAxXNameFont.TabIndex = 45
        Me.btAxXNameFont.Text = "Шрифт"
        Me.btAxXNameFont.UseVisualStyleBackColor = True
        'btAxXNameColor
        Me.btAxXNameColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btAxXNameColor.Location = New System.Drawing.Point(108, 54)
        Me.btAxXNameColor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btAxXNameColor.Name = "btAxXNameColor"
        Me.btAxXNameColor.Size = New System.Drawing.Size(48, 26)
        Me.btAxXNameColor.TabIndex = 46
        Me.btAxXNameColor.UseVisualStyleBackColor = True
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(8, 25)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(46, 17)
        Me.Label34.TabIndex = 47
        Me.Label34.Text = "Текст"
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.lbGraphName)
        Me.GroupBox5.Controls.Add(Me.tbGraphName)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.btGraphNameColor)
        Me.GroupBox5.Controls.Add(Me.btGraphNameFont)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 7)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox5.Size = New System.Drawing.Size(407, 87)
        Me.GroupBox5.TabIndex = 45
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Название диаграммы"
        'TabPage4
        Me.TabPage4.Controls.Add(Me.CheckedListBox2)
        Me.TabPage4.Controls.Add(Me.CheckedListBox1)
        Me.TabPage4.Controls.Add(Me.Label43)
        Me.TabPage4.Controls.Add(Me.GroupBox10)
        Me.TabPage4.Controls.Add(Me.Label45)
        Me.TabPage4.Controls.Add(Me.GroupBox9)
        Me.TabPage4.Controls.Add(Me.GroupBox11)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(409, 372)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "График и сетка"
        Me.TabPage4.UseVisualStyleBackColor = True
        'CheckedListBox2
        Me.CheckedListBox2.CheckOnClick = True
        Me.CheckedListBox2.FormattingEnabled = True
        Me.CheckedListBox2.Location = New System.Drawing.Point(207, 4)
        Me.CheckedListBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckedListBox2.Name = "CheckedListBox2"
        Me.CheckedListBox2.Size = New System.Drawing.Size(199, 72)
        Me.CheckedListBox2.TabIndex = 52
        'CheckedListBox1
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(4, 4)
        Me.CheckedListBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(199, 72)
        Me.CheckedListBox1.TabIndex = 34
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label43.Location = New System.Drawing.Point(151, 207)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(69, 17)
        Me.Label43.TabIndex = 39
        Me.Label43.Text = "Абсцисс"
        'GroupBox10
        Me.GroupBox10.Controls.Add(Me.tbPointWeight)
        Me.GroupBox10.Controls.Add(Me.Label2)
        Me.GroupBox10.Controls.Add(Me.Label8)
        Me.GroupBox10.Controls.Add(Me.cbPointType)
        Me.GroupBox10.Controls.Add(Me.vsbGraphPointWeight)
        Me.GroupBox10.Controls.Add(Me.Label18)
        Me.GroupBox10.Controls.Add(Me.btPointColor)
        Me.GroupBox10.Location = New System.Drawing.Point(207, 82)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox10.Size = New System.Drawing.Size(200, 121)
        Me.GroupBox10.TabIndex = 51
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Узловые точки"
        'tbPointWeight
        Me.tbPointWeight.Location = New System.Drawing.Point(97, 23)
        Me.tbPointWeight.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbPointWeight.Name = "tbPointWeight"
        Me.tbPointWeight.Size = New System.Drawing.Size(68, 22)
        Me.tbPointWeight.TabIndex = 29
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 27)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Размер"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 59)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 17)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Тип"
        'cbPointType
        Me.cbPointType.FormattingEnabled = True
        Me.cbPointType.Items.AddRange(New Object() {"Круг"})
        Me.cbPointType.Location = New System.Drawing.Point(97, 55)
        Me.cbPointType.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbPointType.Name = "cbPointType"
        Me.cbPointType.Size = New System.Drawing.Size(88, 24)
        Me.cbPointType.TabIndex = 32
        'vsbGraphPointWeight
        Me.vsbGraphPointWeight.Location = New System.Drawing.Point(171, 22)
        Me.vsbGraphPointWeight.Name = "vsbGraphPointWeight"
        Me.vsbGraphPointWeight.Size = New System.Drawing.Size(14, 26)
        Me.vsbGraphPointWeight.TabIndex = 28
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 94)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 17)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Цвет"
        'btPointColor
        Me.btPointColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btPointColor.Location = New System.Drawing.Point(119, 86)
        Me.btPointColor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btPointColor.Name = "btPointColor"
        Me.btPointColor.Size = New System.Drawing.Size(48, 26)
        Me.btPointColor.TabIndex = 27
        Me.btPointColor.UseVisualStyleBackColor = True
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label45.Location = New System.Drawing.Point(287, 207)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(73, 17)
        Me.Label45.TabIndex = 48
        Me.Label45.Text = "Ординат"
        'GroupBox9
        Me.GroupBox9.Controls.Add(Me.tbGraphWeight)
        Me.GroupBox9.Controls.Add(Me.Label52)
        Me.GroupBox9.Controls.Add(Me.Label51)
        Me.GroupBox9.Controls.Add(Me.cbGraphLineType)
        Me.GroupBox9.Controls.Add(Me.vsbGraphLineWeight)
        Me.GroupBox9.Controls.Add(Me.Label50)
        Me.GroupBox9.Controls.Add(Me.btGraphColor)
        Me.GroupBox9.Location = New System.Drawing.Point(4, 82)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox9.Size = New System.Drawing.Size(200, 121)
        Me.GroupBox9.TabIndex = 50
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Свойства линии"
        'tbGraphWeight
        Me.tbGraphWeight.Location = New System.Drawing.Point(99, 21)
        Me.tbGraphWeight.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbGraphWeight.Name = "tbGraphWeight"
        Me.tbGraphWeight.Size = New System.Drawing.Size(68, 22)
        Me.tbGraphWeight.TabIndex = 29
        'Label52
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(9, 25)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(68, 17)
        Me.Label52.TabIndex = 30
        Me.Label52.Text = "Толщина"
        'Label51
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(9, 57)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(33, 17)
        Me.Label51.TabIndex = 31
        Me.Label51.Text = "Тип"
        'cbGraphLineType
        Me.cbGraphLineType.FormattingEnabled = True
        Me.cbGraphLineType.Items.AddRange(New Object() {"Сплошная", "Пунктирная", "Точечная", "Штрих-пунктир 1", "Штрих-пунктир 2"})
        Me.cbGraphLineType.Location = New System.Drawing.Point(52, 53)
        Me.cbGraphLineType.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbGraphLineType.Name = "cbGraphLineType"
        Me.cbGraphLineType.Size = New System.Drawing.Size(135, 24)
        Me.cbGraphLineType.TabIndex = 32
        'vsbGraphLineWeight
        Me.vsbGraphLineWeight.Location = New System.Drawing.Point(169, 20)
        Me.vsbGraphLineWeight.Name = "vsbGraphLineWeight"
        Me.vsbGraphLineWeight.Size = New System.Drawing.Size(14, 26)
        Me.vsbGraphLineWeight.TabIndex = 28
        'Label50
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(9, 91)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(41, 17)
        Me.Label50.TabIndex = 33
        Me.Label50.Text = "Цвет"
        'btGraphColor
        Me.btGraphColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btGraphColor.Location = New System.Drawing.Point(99, 86)
        Me.btGraphColor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btGraphColor.Name = "btGraphColor"
        Me.btGraphColor.Size = New System.Drawing.Size(48, 26)
        Me.btGraphColor.TabIndex = 27
        Me.btGraphColor.UseVisualStyleBackColor = True
        'GroupBox11
        Me.GroupBox11.Controls.Add(Me.Label47)
        Me.GroupBox11.Controls.Add(Me.vsbAxXGridLineWeight)
        Me.GroupBox11.Controls.Add(Me.chkbGridAxXOn)
        Me.GroupBox11.Controls.Add(Me.Label46)
        Me.GroupBox11.Controls.Add(Me.Label11)
        Me.GroupBox11.Controls.Add(Me.tbAxYGridLineWeight)
        Me.GroupBox11.Controls.Add(Me.cbAxYGridLineType)
        Me.GroupBox11.Controls.Add(Me.cbAxXGridLineType)
        Me.GroupBox11.Controls.Add(Me.btAxXGridLineColor)
        Me.GroupBox11.Controls.Add(Me.chkbGridAxYOn)
        Me.GroupBox11.Controls.Add(Me.vsbAxYGridLineWeight)
        Me.GroupBox11.Controls.Add(Me.tbAxXGridLineWeight)
        Me.GroupBox11.Controls.Add(Me.btAxYGridLineColor)
        Me.GroupBox11.Controls.Add(Me.Label44)
        Me.GroupBox11.Location = New System.Drawing.Point(0, 220)
        Me.GroupBox11.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox11.Size = New System.Drawing.Size(407, 148)
        Me.GroupBox11.TabIndex = 33
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Сетка"
        'Label47
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(9, 117)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(41, 17)
        Me.Label47.TabIndex = 43
        Me.Label47.Text = "Цвет"
        'vsbAxXGridLineWeight
        Me.vsbAxXGridLineWeight.Location = New System.Drawing.Point(209, 46)
        Me.vsbAxXGridLineWeight.Name = "vsbAxXGridLineWeight"
        Me.vsbAxXGridLineWeight.Size = New System.Drawing.Size(14, 26)
        Me.vsbAxXGridLineWeight.TabIndex = 38
        'chkbGridAxXOn
        Me.chkbGridAxXOn.AutoSize = True
        Me.chkbGridAxXOn.Location = New System.Drawing.Point(173, 23)
        Me.chkbGridAxXOn.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkbGridAxXOn.Name = "chkbGridAxXOn"
        Me.chkbGridAxXOn.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkbGridAxXOn.Size = New System.Drawing.Size(49, 21)
        Me.chkbGridAxXOn.TabIndex = 40
        Me.chkbGridAxXOn.Text = "Да"
        Me.chkbGridAxXOn.UseVisualStyleBackColor = True
        'Label46
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(9, 50)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(68, 17)
        Me.Label46.TabIndex = 49
        Me.Label46.Text = "Толщина"
        'tbAxYGridLineWeight
        Me.tbAxYGridLineWeight.Location = New System.Drawing.Point(283, 47)
        Me.tbAxYGridLineWeight.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbAxYGridLineWeight.Name = "tbAxYGridLineWeight"
        Me.tbAxYGridLineWeight.Size = New System.Drawing.Size(68, 22)
        Me.tbAxYGridLineWeight.TabIndex = 47
        'btAxXGridLineColor
        Me.btAxXGridLineColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btAxXGridLineColor.Location = New System.Drawing.Point(160, 112)
        Me.btAxXGridLineColor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btAxXGridLineColor.Name = "btAxXGridLineColor"
        Me.btAxXGridLineColor.Size = New System.Drawing.Size(48, 26)
        Me.btAxXGridLineColor.TabIndex = 37
        Me.btAxXGridLineColor.UseVisualStyleBackColor = True
        'chkbGridAxYOn
        Me.chkbGridAxYOn.AutoSize = True
        Me.chkbGridAxYOn.Location = New System.Drawing.Point(317, 23)
        Me.chkbGridAxYOn.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkbGridAxYOn.Name = "chkbGridAxYOn"
        Me.chkbGridAxYOn.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkbGridAxYOn.Size = New System.Drawing.Size(49, 21)
        Me.chkbGridAxYOn.TabIndex = 44
        Me.chkbGridAxYOn.Text = "Да"
        Me.chkbGridAxYOn.UseVisualStyleBackColor = True
        'vsbAxYGridLineWeight
        Me.vsbAxYGridLineWeight.Location = New System.Drawing.Point(353, 46)
        Me.vsbAxYGridLineWeight.Name = "vsbAxYGridLineWeight"
        Me.vsbAxYGridLineWeight.Size = New System.Drawing.Size(14, 26)
        Me.vsbAxYGridLineWeight.TabIndex = 41
        'tbAxXGridLineWeight
        Me.tbAxXGridLineWeight.Location = New System.Drawing.Point(139, 47)
        Me.tbAxXGridLineWeight.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbAxXGridLineWeight.Name = "tbAxXGridLineWeight"
        Me.tbAxXGridLineWeight.Size = New System.Drawing.Size(68, 22)
        Me.tbAxXGridLineWeight.TabIndex = 45
        'btAxYGridLineColor
        Me.btAxYGridLineColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btAxYGridLineColor.Location = New System.Drawing.Point(304, 112)
        Me.btAxYGridLineColor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btAxYGridLineColor.Name = "btAxYGridLineColor"
        Me.btAxYGridLineColor.Size = New System.Drawing.Size(48, 26)
        Me.btAxYGridLineColor.TabIndex = 42
        Me.btAxYGridLineColor.UseVisualStyleBackColor = True
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(9, 25)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(65, 17)
        Me.Label44.TabIndex = 46
        Me.Label44.Text = "Главные"
        'Button1
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(107, 410)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 50
        Me.Button1.Text = "Применить"
        Me.Button1.UseVisualStyleBackColor = True
        'GraphLainArrSet
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(425, 442)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.chkbSave)
        Me.Controls.Add(Me.btOK)
        Me.Controls.Add(Me.btCancel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "GraphLainArrSet"
        Me.Text = "Настройки графика"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
