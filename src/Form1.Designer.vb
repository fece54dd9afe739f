<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.PanelContainer = New System.Windows.Forms.Panel()
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ФайлToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ОткрытьToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ЗавантажитиЗClipBoardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.СохранитьToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.СохранитькакToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ВыходToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ВідображенняToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.КолірФонаToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.КолірҐраткиToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.КолірОрганізмівToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ВікнаToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.МенюToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ПрикладиToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.СправкаToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.СодержаниеToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ИндексToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ПоискToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ОпрограммеToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelDraw = New System.Windows.Forms.PictureBox()
        Me.PanelContainer.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PanelDraw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Конфігурація LifeGame |*.lif|Конфігурація RLE|*.rle"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Всі файли|*.*"
        '
        'PanelContainer
        '
        Me.PanelContainer.AutoScroll = True
        Me.PanelContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelContainer.Controls.Add(Me.PanelDraw)
        Me.PanelContainer.Location = New System.Drawing.Point(15, 25)
        Me.PanelContainer.Name = "PanelContainer"
        Me.PanelContainer.Size = New System.Drawing.Size(105, 95)
        Me.PanelContainer.TabIndex = 16
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.Filter = "Файл зображення bmp | *.bmp |Файл зображення jpeg | *.jpg |Файл зображення png | *." & _
            "png"
        Me.SaveFileDialog2.Title = "Де зберегти зображення?"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ФайлToolStripMenuItem, Me.ВідображенняToolStripMenuItem, Me.ВікнаToolStripMenuItem, Me.СправкаToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(903, 24)
        Me.MenuStrip1.TabIndex = 17
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ФайлToolStripMenuItem
        '
        Me.ФайлToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ОткрытьToolStripMenuItem, Me.ЗавантажитиЗClipBoardToolStripMenuItem, Me.toolStripSeparator, Me.СохранитьToolStripMenuItem, Me.СохранитькакToolStripMenuItem, Me.toolStripSeparator2, Me.ВыходToolStripMenuItem})
        Me.ФайлToolStripMenuItem.Name = "ФайлToolStripMenuItem"
        Me.ФайлToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ФайлToolStripMenuItem.Text = "&Файл"
        '
        'ОткрытьToolStripMenuItem
        '
        Me.ОткрытьToolStripMenuItem.Image = CType(resources.GetObject("ОткрытьToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ОткрытьToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ОткрытьToolStripMenuItem.Name = "ОткрытьToolStripMenuItem"
        Me.ОткрытьToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ОткрытьToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ОткрытьToolStripMenuItem.Text = "Завантажити з файлу"
        '
        'ЗавантажитиЗClipBoardToolStripMenuItem
        '
        Me.ЗавантажитиЗClipBoardToolStripMenuItem.Name = "ЗавантажитиЗClipBoardToolStripMenuItem"
        Me.ЗавантажитиЗClipBoardToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ЗавантажитиЗClipBoardToolStripMenuItem.Text = "Завантажити з ClipBoard"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(231, 6)
        '
        'СохранитьToolStripMenuItem
        '
        Me.СохранитьToolStripMenuItem.Image = CType(resources.GetObject("СохранитьToolStripMenuItem.Image"), System.Drawing.Image)
        Me.СохранитьToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.СохранитьToolStripMenuItem.Name = "СохранитьToolStripMenuItem"
        Me.СохранитьToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.СохранитьToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.СохранитьToolStripMenuItem.Text = "&Зберегти в файл"
        '
        'СохранитькакToolStripMenuItem
        '
        Me.СохранитькакToolStripMenuItem.Name = "СохранитькакToolStripMenuItem"
        Me.СохранитькакToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.СохранитькакToolStripMenuItem.Text = "Зберегти зображення"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(231, 6)
        '
        'ВыходToolStripMenuItem
        '
        Me.ВыходToolStripMenuItem.Name = "ВыходToolStripMenuItem"
        Me.ВыходToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ВыходToolStripMenuItem.Text = "Ви&хід"
        '
        'ВідображенняToolStripMenuItem
        '
        Me.ВідображенняToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.КолірФонаToolStripMenuItem, Me.КолірҐраткиToolStripMenuItem, Me.КолірОрганізмівToolStripMenuItem})
        Me.ВідображенняToolStripMenuItem.Name = "ВідображенняToolStripMenuItem"
        Me.ВідображенняToolStripMenuItem.Size = New System.Drawing.Size(97, 20)
        Me.ВідображенняToolStripMenuItem.Text = "Відображення"
        '
        'КолірФонаToolStripMenuItem
        '
        Me.КолірФонаToolStripMenuItem.Name = "КолірФонаToolStripMenuItem"
        Me.КолірФонаToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.КолірФонаToolStripMenuItem.Text = "Колір фона..."
        '
        'КолірҐраткиToolStripMenuItem
        '
        Me.КолірҐраткиToolStripMenuItem.Name = "КолірҐраткиToolStripMenuItem"
        Me.КолірҐраткиToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.КолірҐраткиToolStripMenuItem.Text = "Колір ґратки..."
        '
        'КолірОрганізмівToolStripMenuItem
        '
        Me.КолірОрганізмівToolStripMenuItem.Name = "КолірОрганізмівToolStripMenuItem"
        Me.КолірОрганізмівToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.КолірОрганізмівToolStripMenuItem.Text = "Колір організмів..."
        '
        'ВікнаToolStripMenuItem
        '
        Me.ВікнаToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.МенюToolStripMenuItem, Me.ПрикладиToolStripMenuItem})
        Me.ВікнаToolStripMenuItem.Name = "ВікнаToolStripMenuItem"
        Me.ВікнаToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ВікнаToolStripMenuItem.Text = "Вікна"
        '
        'МенюToolStripMenuItem
        '
        Me.МенюToolStripMenuItem.Checked = True
        Me.МенюToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.МенюToolStripMenuItem.Name = "МенюToolStripMenuItem"
        Me.МенюToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.МенюToolStripMenuItem.Text = "Меню"
        '
        'ПрикладиToolStripMenuItem
        '
        Me.ПрикладиToolStripMenuItem.Checked = True
        Me.ПрикладиToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ПрикладиToolStripMenuItem.Name = "ПрикладиToolStripMenuItem"
        Me.ПрикладиToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.ПрикладиToolStripMenuItem.Text = "Приклади"
        '
        'СправкаToolStripMenuItem
        '
        Me.СправкаToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.СодержаниеToolStripMenuItem, Me.ИндексToolStripMenuItem, Me.ПоискToolStripMenuItem, Me.toolStripSeparator5, Me.ОпрограммеToolStripMenuItem})
        Me.СправкаToolStripMenuItem.Name = "СправкаToolStripMenuItem"
        Me.СправкаToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.СправкаToolStripMenuItem.Text = "Дов&ідка"
        '
        'СодержаниеToolStripMenuItem
        '
        Me.СодержаниеToolStripMenuItem.Name = "СодержаниеToolStripMenuItem"
        Me.СодержаниеToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.СодержаниеToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.СодержаниеToolStripMenuItem.Text = "&Інструкція користувача"
        '
        'ИндексToolStripMenuItem
        '
        Me.ИндексToolStripMenuItem.Name = "ИндексToolStripMenuItem"
        Me.ИндексToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ИндексToolStripMenuItem.Text = "&Опис програми"
        '
        'ПоискToolStripMenuItem
        '
        Me.ПоискToolStripMenuItem.Name = "ПоискToolStripMenuItem"
        Me.ПоискToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ПоискToolStripMenuItem.Text = "&Що таке гра ""Життя"""
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(218, 6)
        '
        'ОпрограммеToolStripMenuItem
        '
        Me.ОпрограммеToolStripMenuItem.Name = "ОпрограммеToolStripMenuItem"
        Me.ОпрограммеToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ОпрограммеToolStripMenuItem.Text = "&Про програму..."
        '
        'PanelDraw
        '
        Me.PanelDraw.Location = New System.Drawing.Point(0, 0)
        Me.PanelDraw.Name = "PanelDraw"
        Me.PanelDraw.Size = New System.Drawing.Size(67, 66)
        Me.PanelDraw.TabIndex = 18
        Me.PanelDraw.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(903, 455)
        Me.Controls.Add(Me.PanelContainer)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Программа моделювання клітинних автоматів"
        Me.PanelContainer.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PanelDraw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents PanelContainer As System.Windows.Forms.Panel
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ФайлToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ОткрытьToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents СохранитьToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents СохранитькакToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ВыходToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ВікнаToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents МенюToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ПрикладиToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ЗавантажитиЗClipBoardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ВідображенняToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents КолірФонаToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents КолірҐраткиToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents КолірОрганізмівToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents СправкаToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents СодержаниеToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ИндексToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ПоискToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ОпрограммеToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelDraw As System.Windows.Forms.PictureBox
End Class
