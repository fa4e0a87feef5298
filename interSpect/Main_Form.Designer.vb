<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main_Form
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main_Form))
        Me.btCalcH = New System.Windows.Forms.Button()
        Me.btCalcSpect = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnFileRestart = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCalc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCalcField = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCalcSpect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCalcH = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHalp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHalpLic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHalpManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnHalpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btSave = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btField = New System.Windows.Forms.Button()
        Me.btClear = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tbCmd = New System.Windows.Forms.TextBox()
        Me.gb3 = New System.Windows.Forms.GroupBox()
        Me.tbHarm2 = New System.Windows.Forms.TextBox()
        Me.lbHarm1 = New System.Windows.Forms.Label()
        Me.tbHarm1 = New System.Windows.Forms.TextBox()
        Me.rbtHType2 = New System.Windows.Forms.RadioButton()
        Me.rbtHType1 = New System.Windows.Forms.RadioButton()
        Me.lbHarm2 = New System.Windows.Forms.Label()
        Me.gb2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbField = New System.Windows.Forms.ComboBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rbtInterFalse = New System.Windows.Forms.RadioButton()
        Me.rbtInterTrue = New System.Windows.Forms.RadioButton()
        Me.cbCoordX = New System.Windows.Forms.ComboBox()
        Me.rbtXType1 = New System.Windows.Forms.RadioButton()
        Me.rbtXType2 = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbXStart = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbLen = New System.Windows.Forms.TextBox()
        Me.tbXStep = New System.Windows.Forms.TextBox()
        Me.tbPointCount = New System.Windows.Forms.TextBox()
        Me.gb1 = New System.Windows.Forms.GroupBox()
        Me.cbTable = New System.Windows.Forms.ComboBox()
        Me.btTable = New System.Windows.Forms.Button()
        Me.btOpenFile = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.DGV_in = New System.Windows.Forms.DataGridView()
        Me.DGV_inter = New System.Windows.Forms.DataGridView()
        Me.PicBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.DGV_Spect = New System.Windows.Forms.DataGridView()
        Me.PicBox2 = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.DGV_h = New System.Windows.Forms.DataGridView()
        Me.PicBox3 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gb3.SuspendLayout()
        Me.gb2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.gb1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.DGV_in, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_inter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.DGV_Spect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.DGV_h, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btCalcH
        '
        Me.btCalcH.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btCalcH.Location = New System.Drawing.Point(232, 20)
        Me.btCalcH.Margin = New System.Windows.Forms.Padding(4)
        Me.btCalcH.Name = "btCalcH"
        Me.btCalcH.Size = New System.Drawing.Size(104, 64)
        Me.btCalcH.TabIndex = 3
        Me.btCalcH.Text = "3.Глубина"
        Me.btCalcH.UseVisualStyleBackColor = True
        '
        'btCalcSpect
        '
        Me.btCalcSpect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btCalcSpect.Location = New System.Drawing.Point(120, 20)
        Me.btCalcSpect.Margin = New System.Windows.Forms.Padding(4)
        Me.btCalcSpect.Name = "btCalcSpect"
        Me.btCalcSpect.Size = New System.Drawing.Size(104, 28)
        Me.btCalcSpect.TabIndex = 5
        Me.btCalcSpect.Text = "2.Спектр"
        Me.btCalcSpect.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnFile, Me.mnCalc, Me.mnHalp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1197, 28)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnFile
        '
        Me.mnFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnFileSave, Me.ToolStripSeparator4, Me.mnFileRestart, Me.mnFileExit})
        Me.mnFile.Name = "mnFile"
        Me.mnFile.Size = New System.Drawing.Size(57, 24)
        Me.mnFile.Text = "Файл"
        '
        'mnFileSave
        '
        Me.mnFileSave.Image = CType(resources.GetObject("mnFileSave.Image"), System.Drawing.Image)
        Me.mnFileSave.Name = "mnFileSave"
        Me.mnFileSave.Size = New System.Drawing.Size(246, 24)
        Me.mnFileSave.Text = "Сохранить результат"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(243, 6)
        '
        'mnFileRestart
        '
        Me.mnFileRestart.Image = CType(resources.GetObject("mnFileRestart.Image"), System.Drawing.Image)
        Me.mnFileRestart.Name = "mnFileRestart"
        Me.mnFileRestart.Size = New System.Drawing.Size(246, 24)
        Me.mnFileRestart.Text = "Перезапуск программы"
        '
        'mnFileExit
        '
        Me.mnFileExit.Name = "mnFileExit"
        Me.mnFileExit.Size = New System.Drawing.Size(246, 24)
        Me.mnFileExit.Text = "Выход"
        '
        'mnCalc
        '
        Me.mnCalc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnCalcField, Me.mnCalcSpect, Me.mnCalcH})
        Me.mnCalc.Name = "mnCalc"
        Me.mnCalc.Size = New System.Drawing.Size(77, 24)
        Me.mnCalc.Text = "Расчеты"
        '
        'mnCalcField
        '
        Me.mnCalcField.Name = "mnCalcField"
        Me.mnCalcField.Size = New System.Drawing.Size(135, 24)
        Me.mnCalcField.Text = "Поле"
        '
        'mnCalcSpect
        '
        Me.mnCalcSpect.Name = "mnCalcSpect"
        Me.mnCalcSpect.Size = New System.Drawing.Size(135, 24)
        Me.mnCalcSpect.Text = "Спектр"
        '
        'mnCalcH
        '
        Me.mnCalcH.Name = "mnCalcH"
        Me.mnCalcH.Size = New System.Drawing.Size(135, 24)
        Me.mnCalcH.Text = "Глубина"
        '
        'mnHalp
        '
        Me.mnHalp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnHalpLic, Me.mnHalpManual, Me.ToolStripSeparator6, Me.mnHalpAbout})
        Me.mnHalp.Name = "mnHalp"
        Me.mnHalp.Size = New System.Drawing.Size(81, 24)
        Me.mnHalp.Text = "Помощь"
        '
        'mnHalpLic
        '
        Me.mnHalpLic.Image = My.Resources.Resources.page_key
        Me.mnHalpLic.Name = "mnHalpLic"
        Me.mnHalpLic.Size = New System.Drawing.Size(255, 24)
        Me.mnHalpLic.Text = "Лицензия"
        '
        'mnHalpManual
        '
        Me.mnHalpManual.Image = My.Resources.Resources.book_open
        Me.mnHalpManual.Name = "mnHalpManual"
        Me.mnHalpManual.ShowShortcutKeys = False
        Me.mnHalpManual.Size = New System.Drawing.Size(255, 24)
        Me.mnHalpManual.Text = "Руководство польозвателя"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(252, 6)
        '
        'mnHalpAbout
        '
        Me.mnHalpAbout.Image = My.Resources.Resources.information
        Me.mnHalpAbout.Name = "mnHalpAbout"
        Me.mnHalpAbout.Size = New System.Drawing.Size(255, 24)
        Me.mnHalpAbout.Text = "О программе"
        '
        'ColZ
        '
        Me.ColZ.HeaderText = "Z"
        Me.ColZ.Name = "ColZ"
        Me.ColZ.Width = 50
        '
        'ColX
        '
        Me.ColX.HeaderText = "X"
        Me.ColX.Name = "ColX"
        Me.ColX.Width = 50
        '
        'btSave
        '
        Me.btSave.Location = New System.Drawing.Point(8, 57)
        Me.btSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(104, 28)
        Me.btSave.TabIndex = 17
        Me.btSave.Text = "Сохранить"
        Me.btSave.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btField)
        Me.GroupBox5.Controls.Add(Me.btClear)
        Me.GroupBox5.Controls.Add(Me.btCalcSpect)
        Me.GroupBox5.Controls.Add(Me.btCalcH)
        Me.GroupBox5.Controls.Add(Me.btSave)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox5.Location = New System.Drawing.Point(0, 460)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(357, 95)
        Me.GroupBox5.TabIndex = 27
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Расчеты"
        '
        'btField
        '
        Me.btField.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btField.Location = New System.Drawing.Point(8, 20)
        Me.btField.Margin = New System.Windows.Forms.Padding(4)
        Me.btField.Name = "btField"
        Me.btField.Size = New System.Drawing.Size(104, 28)
        Me.btField.TabIndex = 19
        Me.btField.Text = "1.Поле"
        Me.btField.UseVisualStyleBackColor = True
        '
        'btClear
        '
        Me.btClear.Location = New System.Drawing.Point(120, 57)
        Me.btClear.Margin = New System.Windows.Forms.Padding(4)
        Me.btClear.Name = "btClear"
        Me.btClear.Size = New System.Drawing.Size(104, 28)
        Me.btClear.TabIndex = 18
        Me.btClear.Text = "Сброс"
        Me.btClear.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tbCmd)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.gb3)
        Me.Panel1.Controls.Add(Me.gb2)
        Me.Panel1.Controls.Add(Me.gb1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 28)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(357, 706)
        Me.Panel1.TabIndex = 30
        '
        'tbCmd
        '
        Me.tbCmd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbCmd.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.tbCmd.Location = New System.Drawing.Point(0, 555)
        Me.tbCmd.Margin = New System.Windows.Forms.Padding(4)
        Me.tbCmd.Multiline = True
        Me.tbCmd.Name = "tbCmd"
        Me.tbCmd.Size = New System.Drawing.Size(357, 151)
        Me.tbCmd.TabIndex = 32
        '
        'gb3
        '
        Me.gb3.Controls.Add(Me.tbHarm2)
        Me.gb3.Controls.Add(Me.lbHarm1)
        Me.gb3.Controls.Add(Me.tbHarm1)
        Me.gb3.Controls.Add(Me.rbtHType2)
        Me.gb3.Controls.Add(Me.rbtHType1)
        Me.gb3.Controls.Add(Me.lbHarm2)
        Me.gb3.Dock = System.Windows.Forms.DockStyle.Top
        Me.gb3.Location = New System.Drawing.Point(0, 344)
        Me.gb3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gb3.Name = "gb3"
        Me.gb3.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gb3.Size = New System.Drawing.Size(357, 116)
        Me.gb3.TabIndex = 31
        Me.gb3.TabStop = False
        Me.gb3.Text = "3. Оценка глубины"
        '
        'tbHarm2
        '
        Me.tbHarm2.Location = New System.Drawing.Point(192, 79)
        Me.tbHarm2.Margin = New System.Windows.Forms.Padding(4)
        Me.tbHarm2.Name = "tbHarm2"
        Me.tbHarm2.Size = New System.Drawing.Size(148, 22)
        Me.tbHarm2.TabIndex = 61
        '
        'lbHarm1
        '
        Me.lbHarm1.AutoSize = True
        Me.lbHarm1.Location = New System.Drawing.Point(21, 52)
        Me.lbHarm1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbHarm1.Name = "lbHarm1"
        Me.lbHarm1.Size = New System.Drawing.Size(130, 17)
        Me.lbHarm1.TabIndex = 59
        Me.lbHarm1.Text = "Первая гармоника"
        '
        'tbHarm1
        '
        Me.tbHarm1.Location = New System.Drawing.Point(192, 48)
        Me.tbHarm1.Margin = New System.Windows.Forms.Padding(4)
        Me.tbHarm1.Name = "tbHarm1"
        Me.tbHarm1.Size = New System.Drawing.Size(148, 22)
        Me.tbHarm1.TabIndex = 60
        '
        'rbtHType2
        '
        Me.rbtHType2.AutoSize = True
        Me.rbtHType2.Location = New System.Drawing.Point(163, 22)
        Me.rbtHType2.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtHType2.Name = "rbtHType2"
        Me.rbtHType2.Size = New System.Drawing.Size(73, 21)
        Me.rbtHType2.TabIndex = 56
        Me.rbtHType2.TabStop = True
        Me.rbtHType2.Text = "В окне"
        Me.rbtHType2.UseVisualStyleBackColor = True
        '
        'rbtHType1
        '
        Me.rbtHType1.AutoSize = True
        Me.rbtHType1.Location = New System.Drawing.Point(21, 22)
        Me.rbtHType1.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtHType1.Name = "rbtHType1"
        Me.rbtHType1.Size = New System.Drawing.Size(129, 21)
        Me.rbtHType1.TabIndex = 57
        Me.rbtHType1.TabStop = True
        Me.rbtHType1.Text = "По гармоникам"
        Me.rbtHType1.UseVisualStyleBackColor = True
        '
        'lbHarm2
        '
        Me.lbHarm2.AutoSize = True
        Me.lbHarm2.Location = New System.Drawing.Point(19, 82)
        Me.lbHarm2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbHarm2.Name = "lbHarm2"
        Me.lbHarm2.Size = New System.Drawing.Size(154, 17)
        Me.lbHarm2.TabIndex = 58
        Me.lbHarm2.Text = "Последняя гармоника"
        '
        'gb2
        '
        Me.gb2.Controls.Add(Me.Label1)
        Me.gb2.Controls.Add(Me.Label5)
        Me.gb2.Controls.Add(Me.cbField)
        Me.gb2.Controls.Add(Me.Panel5)
        Me.gb2.Controls.Add(Me.cbCoordX)
        Me.gb2.Controls.Add(Me.rbtXType1)
        Me.gb2.Controls.Add(Me.rbtXType2)
        Me.gb2.Controls.Add(Me.Label10)
        Me.gb2.Controls.Add(Me.tbXStart)
        Me.gb2.Controls.Add(Me.Label4)
        Me.gb2.Controls.Add(Me.Label3)
        Me.gb2.Controls.Add(Me.tbLen)
        Me.gb2.Controls.Add(Me.tbXStep)
        Me.gb2.Controls.Add(Me.tbPointCount)
        Me.gb2.Dock = System.Windows.Forms.DockStyle.Top
        Me.gb2.Location = New System.Drawing.Point(0, 57)
        Me.gb2.Margin = New System.Windows.Forms.Padding(4)
        Me.gb2.Name = "gb2"
        Me.gb2.Padding = New System.Windows.Forms.Padding(4)
        Me.gb2.Size = New System.Drawing.Size(357, 287)
        Me.gb2.TabIndex = 29
        Me.gb2.TabStop = False
        Me.gb2.Text = "2. Ввод данных по профилю"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 255)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 17)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Поле"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(95, 21)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(147, 17)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Параметры профиля"
        '
        'cbField
        '
        Me.cbField.FormattingEnabled = True
        Me.cbField.Location = New System.Drawing.Point(192, 251)
        Me.cbField.Margin = New System.Windows.Forms.Padding(4)
        Me.cbField.Name = "cbField"
        Me.cbField.Size = New System.Drawing.Size(149, 24)
        Me.cbField.TabIndex = 27
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.rbtInterFalse)
        Me.Panel5.Controls.Add(Me.rbtInterTrue)
        Me.Panel5.Location = New System.Drawing.Point(5, 69)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(349, 37)
        Me.Panel5.TabIndex = 28
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 11)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 17)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Интерполяция:"
        '
        'rbtInterFalse
        '
        Me.rbtInterFalse.AutoSize = True
        Me.rbtInterFalse.Location = New System.Drawing.Point(213, 9)
        Me.rbtInterFalse.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtInterFalse.Name = "rbtInterFalse"
        Me.rbtInterFalse.Size = New System.Drawing.Size(91, 21)
        Me.rbtInterFalse.TabIndex = 30
        Me.rbtInterFalse.TabStop = True
        Me.rbtInterFalse.Text = "Не нужна"
        Me.rbtInterFalse.UseVisualStyleBackColor = True
        '
        'rbtInterTrue
        '
        Me.rbtInterTrue.AutoSize = True
        Me.rbtInterTrue.Location = New System.Drawing.Point(135, 9)
        Me.rbtInterTrue.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtInterTrue.Name = "rbtInterTrue"
        Me.rbtInterTrue.Size = New System.Drawing.Size(71, 21)
        Me.rbtInterTrue.TabIndex = 29
        Me.rbtInterTrue.TabStop = True
        Me.rbtInterTrue.Text = "Нужна"
        Me.rbtInterTrue.UseVisualStyleBackColor = True
        '
        'cbCoordX
        '
        Me.cbCoordX.FormattingEnabled = True
        Me.cbCoordX.Location = New System.Drawing.Point(192, 42)
        Me.cbCoordX.Margin = New System.Windows.Forms.Padding(4)
        Me.cbCoordX.Name = "cbCoordX"
        Me.cbCoordX.Size = New System.Drawing.Size(149, 24)
        Me.cbCoordX.TabIndex = 27
        '
        'rbtXType1
        '
        Me.rbtXType1.AutoSize = True
        Me.rbtXType1.Location = New System.Drawing.Point(21, 42)
        Me.rbtXType1.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtXType1.Name = "rbtXType1"
        Me.rbtXType1.Size = New System.Drawing.Size(124, 21)
        Me.rbtXType1.TabIndex = 21
        Me.rbtXType1.TabStop = True
        Me.rbtXType1.Text = "Координаты Х"
        Me.rbtXType1.UseVisualStyleBackColor = True
        '
        'rbtXType2
        '
        Me.rbtXType2.AutoSize = True
        Me.rbtXType2.Location = New System.Drawing.Point(19, 123)
        Me.rbtXType2.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtXType2.Name = "rbtXType2"
        Me.rbtXType2.Size = New System.Drawing.Size(149, 21)
        Me.rbtXType2.TabIndex = 20
        Me.rbtXType2.TabStop = True
        Me.rbtXType2.Text = "Количество точек"
        Me.rbtXType2.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(40, 217)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(184, 17)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Начальнная координата X"
        '
        'tbXStart
        '
        Me.tbXStart.Location = New System.Drawing.Point(261, 213)
        Me.tbXStart.Margin = New System.Windows.Forms.Padding(4)
        Me.tbXStart.Name = "tbXStart"
        Me.tbXStart.Size = New System.Drawing.Size(76, 22)
        Me.tbXStart.TabIndex = 7
        Me.tbXStart.Text = "0"
        Me.tbXStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 186)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(138, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Длина профиля, км"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 155)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(141, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Шаг по профилю, км"
        '
        'tbLen
        '
        Me.tbLen.Location = New System.Drawing.Point(261, 182)
        Me.tbLen.Margin = New System.Windows.Forms.Padding(4)
        Me.tbLen.Name = "tbLen"
        Me.tbLen.Size = New System.Drawing.Size(76, 22)
        Me.tbLen.TabIndex = 2
        Me.tbLen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbXStep
        '
        Me.tbXStep.Location = New System.Drawing.Point(261, 154)
        Me.tbXStep.Margin = New System.Windows.Forms.Padding(4)
        Me.tbXStep.Name = "tbXStep"
        Me.tbXStep.Size = New System.Drawing.Size(76, 22)
        Me.tbXStep.TabIndex = 1
        Me.tbXStep.Text = "1"
        Me.tbXStep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbPointCount
        '
        Me.tbPointCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPointCount.Location = New System.Drawing.Point(261, 122)
        Me.tbPointCount.Margin = New System.Windows.Forms.Padding(4)
        Me.tbPointCount.Name = "tbPointCount"
        Me.tbPointCount.Size = New System.Drawing.Size(76, 23)
        Me.tbPointCount.TabIndex = 0
        Me.tbPointCount.Text = "100"
        Me.tbPointCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'gb1
        '
        Me.gb1.Controls.Add(Me.cbTable)
        Me.gb1.Controls.Add(Me.btTable)
        Me.gb1.Controls.Add(Me.btOpenFile)
        Me.gb1.Dock = System.Windows.Forms.DockStyle.Top
        Me.gb1.Location = New System.Drawing.Point(0, 0)
        Me.gb1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gb1.Name = "gb1"
        Me.gb1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gb1.Size = New System.Drawing.Size(357, 57)
        Me.gb1.TabIndex = 30
        Me.gb1.TabStop = False
        Me.gb1.Text = "1. Открытие файла данных"
        '
        'cbTable
        '
        Me.cbTable.FormattingEnabled = True
        Me.cbTable.Location = New System.Drawing.Point(45, 22)
        Me.cbTable.Margin = New System.Windows.Forms.Padding(4)
        Me.cbTable.Name = "cbTable"
        Me.cbTable.Size = New System.Drawing.Size(260, 24)
        Me.cbTable.TabIndex = 23
        '
        'btTable
        '
        Me.btTable.Image = My.Resources.Resources.table
        Me.btTable.Location = New System.Drawing.Point(313, 18)
        Me.btTable.Margin = New System.Windows.Forms.Padding(4)
        Me.btTable.Name = "btTable"
        Me.btTable.Size = New System.Drawing.Size(31, 28)
        Me.btTable.TabIndex = 24
        Me.btTable.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btTable.UseVisualStyleBackColor = True
        '
        'btOpenFile
        '
        Me.btOpenFile.Image = CType(resources.GetObject("btOpenFile.Image"), System.Drawing.Image)
        Me.btOpenFile.Location = New System.Drawing.Point(7, 18)
        Me.btOpenFile.Margin = New System.Windows.Forms.Padding(4)
        Me.btOpenFile.Name = "btOpenFile"
        Me.btOpenFile.Size = New System.Drawing.Size(31, 28)
        Me.btOpenFile.TabIndex = 22
        Me.btOpenFile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btOpenFile.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TabControl1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(357, 28)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(840, 706)
        Me.Panel3.TabIndex = 32
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(840, 706)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.SplitContainer1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPage1.Size = New System.Drawing.Size(832, 677)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Входные данне"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 2)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DGV_in)
        Me.SplitContainer1.Panel1.Controls.Add(Me.DGV_inter)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.PicBox1)
        Me.SplitContainer1.Size = New System.Drawing.Size(826, 673)
        Me.SplitContainer1.SplitterDistance = 327
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 0
        '
        'DGV_in
        '
        Me.DGV_in.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_in.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_in.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_in.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_in.Location = New System.Drawing.Point(0, 0)
        Me.DGV_in.Margin = New System.Windows.Forms.Padding(4)
        Me.DGV_in.Name = "DGV_in"
        Me.DGV_in.Size = New System.Drawing.Size(515, 325)
        Me.DGV_in.TabIndex = 8
        '
        'DGV_inter
        '
        Me.DGV_inter.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_inter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_inter.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_inter.Dock = System.Windows.Forms.DockStyle.Right
        Me.DGV_inter.Location = New System.Drawing.Point(515, 0)
        Me.DGV_inter.Margin = New System.Windows.Forms.Padding(4)
        Me.DGV_inter.Name = "DGV_inter"
        Me.DGV_inter.Size = New System.Drawing.Size(309, 325)
        Me.DGV_inter.TabIndex = 9
        '
        'PicBox1
        '
        Me.PicBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicBox1.Location = New System.Drawing.Point(0, 0)
        Me.PicBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PicBox1.Name = "PicBox1"
        Me.PicBox1.Size = New System.Drawing.Size(824, 339)
        Me.PicBox1.TabIndex = 0
        Me.PicBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.SplitContainer2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPage2.Size = New System.Drawing.Size(832, 677)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Спектр"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(3, 2)
        Me.SplitContainer2.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.DGV_Spect)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.PicBox2)
        Me.SplitContainer2.Size = New System.Drawing.Size(826, 673)
        Me.SplitContainer2.SplitterDistance = 325
        Me.SplitContainer2.SplitterWidth = 5
        Me.SplitContainer2.TabIndex = 1
        '
        'DGV_Spect
        '
        Me.DGV_Spect.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_Spect.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Spect.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Spect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Spect.Location = New System.Drawing.Point(0, 0)
        Me.DGV_Spect.Margin = New System.Windows.Forms.Padding(4)
        Me.DGV_Spect.Name = "DGV_Spect"
        Me.DGV_Spect.Size = New System.Drawing.Size(824, 323)
        Me.DGV_Spect.TabIndex = 8
        '
        'PicBox2
        '
        Me.PicBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicBox2.Location = New System.Drawing.Point(0, 0)
        Me.PicBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.PicBox2.Name = "PicBox2"
        Me.PicBox2.Size = New System.Drawing.Size(824, 341)
        Me.PicBox2.TabIndex = 0
        Me.PicBox2.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.SplitContainer3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Size = New System.Drawing.Size(832, 677)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "Глубина"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'SplitContainer3
        '
        Me.SplitContainer3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(4, 4)
        Me.SplitContainer3.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.DGV_h)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.PicBox3)
        Me.SplitContainer3.Size = New System.Drawing.Size(824, 669)
        Me.SplitContainer3.SplitterDistance = 323
        Me.SplitContainer3.SplitterWidth = 5
        Me.SplitContainer3.TabIndex = 2
        '
        'DGV_h
        '
        Me.DGV_h.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_h.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_h.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_h.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_h.Location = New System.Drawing.Point(0, 0)
        Me.DGV_h.Margin = New System.Windows.Forms.Padding(4)
        Me.DGV_h.Name = "DGV_h"
        Me.DGV_h.Size = New System.Drawing.Size(822, 321)
        Me.DGV_h.TabIndex = 8
        '
        'PicBox3
        '
        Me.PicBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicBox3.Location = New System.Drawing.Point(0, 0)
        Me.PicBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.PicBox3.Name = "PicBox3"
        Me.PicBox3.Size = New System.Drawing.Size(822, 339)
        Me.PicBox3.TabIndex = 0
        Me.PicBox3.TabStop = False
        '
        'Main_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1197, 734)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(10, 10)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Main_Form"
        Me.Text = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gb3.ResumeLayout(False)
        Me.gb3.PerformLayout()
        Me.gb2.ResumeLayout(False)
        Me.gb2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.gb1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.DGV_in, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_inter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.DGV_Spect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.DGV_h, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btCalcH As System.Windows.Forms.Button
    Friend WithEvents btCalcSpect As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCalc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnHalp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mnCalcField As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnHalpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnFileRestart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btSave As System.Windows.Forms.Button
    Friend WithEvents mnHalpLic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnHalpManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnCalcSpect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btClear As System.Windows.Forms.Button
    Friend WithEvents btField As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents DGV_in As System.Windows.Forms.DataGridView
    Friend WithEvents PicBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents DGV_Spect As System.Windows.Forms.DataGridView
    Friend WithEvents PicBox2 As System.Windows.Forms.PictureBox
    Public WithEvents gb2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbField As System.Windows.Forms.ComboBox
    Friend WithEvents cbCoordX As System.Windows.Forms.ComboBox
    Friend WithEvents rbtXType1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtXType2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbXStart As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbLen As System.Windows.Forms.TextBox
    Friend WithEvents tbXStep As System.Windows.Forms.TextBox
    Friend WithEvents tbPointCount As System.Windows.Forms.TextBox
    Friend WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbTable As System.Windows.Forms.ComboBox
    Friend WithEvents btTable As System.Windows.Forms.Button
    Friend WithEvents btOpenFile As System.Windows.Forms.Button
    Friend WithEvents gb3 As System.Windows.Forms.GroupBox
    Friend WithEvents tbCmd As System.Windows.Forms.TextBox
    Friend WithEvents tbHarm2 As System.Windows.Forms.TextBox
    Friend WithEvents lbHarm1 As System.Windows.Forms.Label
    Friend WithEvents tbHarm1 As System.Windows.Forms.TextBox
    Friend WithEvents rbtHType2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtHType1 As System.Windows.Forms.RadioButton
    Friend WithEvents lbHarm2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents DGV_h As System.Windows.Forms.DataGridView
    Friend WithEvents PicBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents mnCalcH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbtInterFalse As System.Windows.Forms.RadioButton
    Friend WithEvents rbtInterTrue As System.Windows.Forms.RadioButton
    Friend WithEvents DGV_inter As System.Windows.Forms.DataGridView

End Class
