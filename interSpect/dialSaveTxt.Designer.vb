<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialSaveTxt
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
        Me.chkbNonShow = New System.Windows.Forms.CheckBox()
        Me.tbOtherSep = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtOther = New System.Windows.Forms.RadioButton()
        Me.rbtTab = New System.Windows.Forms.RadioButton()
        Me.rbtDash = New System.Windows.Forms.RadioButton()
        Me.rbtSpace = New System.Windows.Forms.RadioButton()
        Me.rbtPoint = New System.Windows.Forms.RadioButton()
        Me.rbtComma = New System.Windows.Forms.RadioButton()
        Me.chkbColHead = New System.Windows.Forms.CheckBox()
        Me.chkbRowHead = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rtb_Sample = New System.Windows.Forms.RichTextBox()
        Me.chkbPreview = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        Me.GroupBox1.Controls.Add(Me.rbtOther)
        Me.GroupBox1.Controls.Add(Me.rbtTab)
        Me.GroupBox1.Controls.Add(Me.rbtDash)
        Me.GroupBox1.Controls.Add(Me.rbtSpace)
        Me.GroupBox1.Controls.Add(Me.rbtPoint)
        Me.GroupBox1.Controls.Add(Me.rbtComma)
        Me.GroupBox1.Controls.Add(Me.tbOtherSep)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(270, 95)
        Me.GroupBox1.TabIndex = 50
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Выбор разделителя ячеек"
        '
        'rbtOther
        '
        Me.rbtOther.AutoSize = True
        Me.rbtOther.Location = New System.Drawing.Point(155, 66)
        Me.rbtOther.Name = "rbtOther"
        Me.rbtOther.Size = New System.Drawing.Size(62, 17)
        Me.rbtOther.TabIndex = 52
        Me.rbtOther.TabStop = True
        Me.rbtOther.Text = "Другой"
        Me.rbtOther.UseVisualStyleBackColor = True
        '
        'rbtTab
        '
        Me.rbtTab.AutoSize = True
        Me.rbtTab.Location = New System.Drawing.Point(155, 43)
        Me.rbtTab.Name = "rbtTab"
        Me.rbtTab.Size = New System.Drawing.Size(85, 17)
        Me.rbtTab.TabIndex = 52
        Me.rbtTab.TabStop = True
        Me.rbtTab.Text = "Таблуляция"
        Me.rbtTab.UseVisualStyleBackColor = True
        '
        'rbtDash
        '
        Me.rbtDash.AutoSize = True
        Me.rbtDash.Location = New System.Drawing.Point(155, 20)
        Me.rbtDash.Name = "rbtDash"
        Me.rbtDash.Size = New System.Drawing.Size(49, 17)
        Me.rbtDash.TabIndex = 52
        Me.rbtDash.TabStop = True
        Me.rbtDash.Text = "Тире"
        Me.rbtDash.UseVisualStyleBackColor = True
        '
        'rbtSpace
        '
        Me.rbtSpace.AutoSize = True
        Me.rbtSpace.Location = New System.Drawing.Point(26, 66)
        Me.rbtSpace.Name = "rbtSpace"
        Me.rbtSpace.Size = New System.Drawing.Size(62, 17)
        Me.rbtSpace.TabIndex = 51
        Me.rbtSpace.TabStop = True
        Me.rbtSpace.Text = "Пробел"
        Me.rbtSpace.UseVisualStyleBackColor = True
        '
        'rbtPoint
        '
        Me.rbtPoint.AutoSize = True
        Me.rbtPoint.Location = New System.Drawing.Point(26, 43)
        Me.rbtPoint.Name = "rbtPoint"
        Me.rbtPoint.Size = New System.Drawing.Size(55, 17)
        Me.rbtPoint.TabIndex = 51
        Me.rbtPoint.TabStop = True
        Me.rbtPoint.Text = "Точка"
        Me.rbtPoint.UseVisualStyleBackColor = True
        '
        'rbtComma
        '
        Me.rbtComma.AutoSize = True
        Me.rbtComma.Location = New System.Drawing.Point(26, 20)
        Me.rbtComma.Name = "rbtComma"
        Me.rbtComma.Size = New System.Drawing.Size(67, 17)
        Me.rbtComma.TabIndex = 50
        Me.rbtComma.TabStop = True
        Me.rbtComma.Text = "Запятая"
        Me.rbtComma.UseVisualStyleBackColor = True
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
        Me.GroupBox2.Text = "Записать заголовки"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rtb_Sample)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 105)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(414, 238)
        Me.GroupBox3.TabIndex = 52
        Me.GroupBox3.TabStop = False
        '
        'rtb_Sample
        '
        Me.rtb_Sample.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb_Sample.Location = New System.Drawing.Point(3, 16)
        Me.rtb_Sample.Name = "rtb_Sample"
        Me.rtb_Sample.ReadOnly = True
        Me.rtb_Sample.Size = New System.Drawing.Size(408, 219)
        Me.rtb_Sample.TabIndex = 0
        Me.rtb_Sample.Text = ""
        '
        'chkbPreview
        '
        Me.chkbPreview.AutoSize = True
        Me.chkbPreview.Location = New System.Drawing.Point(17, 100)
        Me.chkbPreview.Margin = New System.Windows.Forms.Padding(1)
        Me.chkbPreview.Name = "chkbPreview"
        Me.chkbPreview.Size = New System.Drawing.Size(170, 17)
        Me.chkbPreview.TabIndex = 48
        Me.chkbPreview.Text = "Предварительный просмотр"
        Me.chkbPreview.UseVisualStyleBackColor = True
        '
        'dialSaveTxt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(419, 375)
        Me.Controls.Add(Me.chkbPreview)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.chkbNonShow)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "dialSaveTxt"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Сохранение текстового файла с разделителями"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents chkbNonShow As System.Windows.Forms.CheckBox
    Friend WithEvents tbOtherSep As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkbColHead As System.Windows.Forms.CheckBox
    Friend WithEvents chkbRowHead As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtSpace As System.Windows.Forms.RadioButton
    Friend WithEvents rbtPoint As System.Windows.Forms.RadioButton
    Friend WithEvents rbtComma As System.Windows.Forms.RadioButton
    Friend WithEvents rbtOther As System.Windows.Forms.RadioButton
    Friend WithEvents rbtTab As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDash As System.Windows.Forms.RadioButton
    Friend WithEvents rtb_Sample As System.Windows.Forms.RichTextBox
    Friend WithEvents chkbPreview As System.Windows.Forms.CheckBox
End Class
