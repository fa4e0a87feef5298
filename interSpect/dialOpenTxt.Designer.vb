<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialOpenTxt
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
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.chkbComma = New System.Windows.Forms.CheckBox()
        Me.chkbPoint = New System.Windows.Forms.CheckBox()
        Me.chkbSpace = New System.Windows.Forms.CheckBox()
        Me.chkbDash = New System.Windows.Forms.CheckBox()
        Me.chkbTab = New System.Windows.Forms.CheckBox()
        Me.chkbOther = New System.Windows.Forms.CheckBox()
        Me.chkbNonShow = New System.Windows.Forms.CheckBox()
        Me.tbOtherSep = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkbColHead = New System.Windows.Forms.CheckBox()
        Me.chkbRowHead = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.cancel
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(343, 349)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "Нет"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.accept
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(262, 349)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "Да"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'chkbComma
        '
        Me.chkbComma.AutoSize = True
        Me.chkbComma.Location = New System.Drawing.Point(26, 21)
        Me.chkbComma.Name = "chkbComma"
        Me.chkbComma.Size = New System.Drawing.Size(68, 17)
        Me.chkbComma.TabIndex = 47
        Me.chkbComma.Text = "Запятая"
        Me.chkbComma.UseVisualStyleBackColor = True
        '
        'chkbPoint
        '
        Me.chkbPoint.AutoSize = True
        Me.chkbPoint.Location = New System.Drawing.Point(26, 44)
        Me.chkbPoint.Name = "chkbPoint"
        Me.chkbPoint.Size = New System.Drawing.Size(56, 17)
        Me.chkbPoint.TabIndex = 47
        Me.chkbPoint.Text = "Точка"
        Me.chkbPoint.UseVisualStyleBackColor = True
        '
        'chkbSpace
        '
        Me.chkbSpace.AutoSize = True
        Me.chkbSpace.Location = New System.Drawing.Point(26, 67)
        Me.chkbSpace.Name = "chkbSpace"
        Me.chkbSpace.Size = New System.Drawing.Size(63, 17)
        Me.chkbSpace.TabIndex = 47
        Me.chkbSpace.Text = "Пробел"
        Me.chkbSpace.UseVisualStyleBackColor = True
        '
        'chkbDash
        '
        Me.chkbDash.AutoSize = True
        Me.chkbDash.Location = New System.Drawing.Point(155, 21)
        Me.chkbDash.Name = "chkbDash"
        Me.chkbDash.Size = New System.Drawing.Size(50, 17)
        Me.chkbDash.TabIndex = 47
        Me.chkbDash.Text = "Тире"
        Me.chkbDash.UseVisualStyleBackColor = True
        '
        'chkbTab
        '
        Me.chkbTab.AutoSize = True
        Me.chkbTab.Location = New System.Drawing.Point(155, 44)
        Me.chkbTab.Name = "chkbTab"
        Me.chkbTab.Size = New System.Drawing.Size(80, 17)
        Me.chkbTab.TabIndex = 47
        Me.chkbTab.Text = "Табуляция"
        Me.chkbTab.UseVisualStyleBackColor = True
        '
        'chkbOther
        '
        Me.chkbOther.AutoSize = True
        Me.chkbOther.Location = New System.Drawing.Point(155, 67)
        Me.chkbOther.Name = "chkbOther"
        Me.chkbOther.Size = New System.Drawing.Size(63, 17)
        Me.chkbOther.TabIndex = 47
        Me.chkbOther.Text = "Другой"
        Me.chkbOther.UseVisualStyleBackColor = True
        '
        'chkbNonShow
        '
        Me.chkbNonShow.AutoSize = True
        Me.chkbNonShow.Location = New System.Drawing.Point(7, 353)
        Me.chkbNonShow.Name = "chkbNonShow"
        Me.chkbNonShow.Size = New System.Drawing.Size(136, 17)
        Me.chkbNonShow.TabIndex = 47
        Me.chkbNonShow.Text = "Не показывать более"
        Me.chkbNonShow.UseVisualStyleBackColor = True
        '
        'tbOtherSep
        '
        Me.tbOtherSep.Location = New System.Drawing.Point(224, 65)
        Me.tbOtherSep.Name = "tbOtherSep"
        Me.tbOtherSep.Size = New System.Drawing.Size(33, 20)
        Me.tbOtherSep.TabIndex = 49
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkbOther)
        Me.GroupBox1.Controls.Add(Me.tbOtherSep)
        Me.GroupBox1.Controls.Add(Me.chkbComma)
        Me.GroupBox1.Controls.Add(Me.chkbPoint)
        Me.GroupBox1.Controls.Add(Me.chkbSpace)
        Me.GroupBox1.Controls.Add(Me.chkbTab)
        Me.GroupBox1.Controls.Add(Me.chkbDash)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(270, 95)
        Me.GroupBox1.TabIndex = 50
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Выбор разделителя ячеек"
        '
        'chkbColHead
        '
        Me.chkbColHead.AutoSize = True
        Me.chkbColHead.Location = New System.Drawing.Point(15, 31)
        Me.chkbColHead.Name = "chkbColHead"
        Me.chkbColHead.Size = New System.Drawing.Size(75, 17)
        Me.chkbColHead.TabIndex = 47
        Me.chkbColHead.Text = "Столбцов"
        Me.chkbColHead.UseVisualStyleBackColor = True
        '
        'chkbRowHead
        '
        Me.chkbRowHead.AutoSize = True
        Me.chkbRowHead.Location = New System.Drawing.Point(15, 54)
        Me.chkbRowHead.Name = "chkbRowHead"
        Me.chkbRowHead.Size = New System.Drawing.Size(57, 17)
        Me.chkbRowHead.TabIndex = 47
        Me.chkbRowHead.Text = "Строк"
        Me.chkbRowHead.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkbColHead)
        Me.GroupBox2.Controls.Add(Me.chkbRowHead)
        Me.GroupBox2.Location = New System.Drawing.Point(280, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(132, 95)
        Me.GroupBox2.TabIndex = 51
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Показать заголовки"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DataGridView1)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 106)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(414, 237)
        Me.GroupBox3.TabIndex = 52
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Предварительный просмотр"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(3, 16)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(408, 218)
        Me.DataGridView1.TabIndex = 0
        '
        'dialOpenTxt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(419, 375)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkbNonShow)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Name = "dialOpenTxt"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Открытие текстового файла с разделителями"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents chkbComma As System.Windows.Forms.CheckBox
    Friend WithEvents chkbPoint As System.Windows.Forms.CheckBox
    Friend WithEvents chkbSpace As System.Windows.Forms.CheckBox
    Friend WithEvents chkbDash As System.Windows.Forms.CheckBox
    Friend WithEvents chkbTab As System.Windows.Forms.CheckBox
    Friend WithEvents chkbOther As System.Windows.Forms.CheckBox
    Friend WithEvents chkbNonShow As System.Windows.Forms.CheckBox
    Friend WithEvents tbOtherSep As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkbColHead As System.Windows.Forms.CheckBox
    Friend WithEvents chkbRowHead As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
End Class
