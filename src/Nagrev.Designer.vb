<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Nagrev
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ФайлToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.НовыйПроектToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.РасчетТемпературыШиныПриКЗToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.РасчетТермическиСтойкогоСеченияШиныToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.РасчетДопустимогоТокаТермическойСтойкостиToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.РасчетИнтегралаДжоуляToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EKRFileOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.EKRFileSave = New System.Windows.Forms.ToolStripMenuItem
        Me.EKRFileSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.EKRclose = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.ВMicrosoftWordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ВNotePadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.СохранитьОтчетИПроектПодОднимИменемToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Command1 = New System.Windows.Forms.ToolStripButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GB_res = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Combo4 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Text4 = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Text5 = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Text6 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Command2 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.CMDialog1Open = New System.Windows.Forms.OpenFileDialog
        Me.CMDialog1Save = New System.Windows.Forms.SaveFileDialog
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GB_res.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ФайлToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(930, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'ФайлToolStripMenuItem
        '
        Me.ФайлToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.НовыйПроектToolStripMenuItem, Me.EKRFileOpen, Me.EKRFileSave, Me.EKRFileSaveAs, Me.ToolStripSeparator1, Me.EKRclose})
        Me.ФайлToolStripMenuItem.Name = "ФайлToolStripMenuItem"
        Me.ФайлToolStripMenuItem.Text = "Файл"
        '
        'НовыйПроектToolStripMenuItem
        '
        Me.НовыйПроектToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.РасчетТемпературыШиныПриКЗToolStripMenuItem, Me.РасчетТермическиСтойкогоСеченияШиныToolStripMenuItem, Me.РасчетДопустимогоТокаТермическойСтойкостиToolStripMenuItem, Me.РасчетИнтегралаДжоуляToolStripMenuItem})
        Me.НовыйПроектToolStripMenuItem.Name = "НовыйПроектToolStripMenuItem"
        Me.НовыйПроектToolStripMenuItem.Text = "Новый проект"
        '
        'РасчетТемпературыШиныПриКЗToolStripMenuItem
        '
        Me.РасчетТемпературыШиныПриКЗToolStripMenuItem.Name = "РасчетТемпературыШиныПриКЗToolStripMenuItem"
        Me.РасчетТемпературыШиныПриКЗToolStripMenuItem.Text = "Расчет температуры шины при КЗ"
        '
        'РасчетТермическиСтойкогоСеченияШиныToolStripMenuItem
        '
        Me.РасчетТермическиСтойкогоСеченияШиныToolStripMenuItem.Name = "РасчетТермическиСтойкогоСеченияШиныToolStripMenuItem"
        Me.РасчетТермическиСтойкогоСеченияШиныToolStripMenuItem.Text = "Расчет термически стойкого сечения шины"
        '
        'РасчетДопустимогоТокаТермическойСтойкостиToolStripMenuItem
        '
        Me.РасчетДопустимогоТокаТермическойСтойкостиToolStripMenuItem.Name = "РасчетДопустимогоТокаТермическойСтойкостиToolStripMenuItem"
        Me.РасчетДопустимогоТокаТермическойСтойкостиToolStripMenuItem.Text = "Расчет допустимого тока термической стойкости"
        '
        'РасчетИнтегралаДжоуляToolStripMenuItem
        '
        Me.РасчетИнтегралаДжоуляToolStripMenuItem.Name = "РасчетИнтегралаДжоуляToolStripMenuItem"
        Me.РасчетИнтегралаДжоуляToolStripMenuItem.Text = "Расчет интеграла Джоуля"
        '
        'EKRFileOpen
        '
        Me.EKRFileOpen.Name = "EKRFileOpen"
        Me.EKRFileOpen.Text = "Открыть проект..."
        '
        'EKRFileSave
        '
        Me.EKRFileSave.Name = "EKRFileSave"
        Me.EKRFileSave.Text = "Сохранить проект"
        '
        'EKRFileSaveAs
        '
        Me.EKRFileSaveAs.Name = "EKRFileSaveAs"
        Me.EKRFileSaveAs.Text = "Сохранить проект как..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'EKRclose
        '
        Me.EKRclose.Name = "EKRclose"
        Me.EKRclose.Text = "Выход"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Text = "Открыть"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Text = "Сохранить"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Сохранить как шаблон"
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Text = "Помощь"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Text = "Вид расчета:"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(300, 25)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ВMicrosoftWordToolStripMenuItem, Me.ВNotePadToolStripMenuItem, Me.СохранитьОтчетИПроектПодОднимИменемToolStripMenuItem})
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Text = "Отчет"
        '
        'ВMicrosoftWordToolStripMenuItem
        '
        Me.ВMicrosoftWordToolStripMenuItem.Name = "ВMicrosoftWordToolStripMenuItem"
        Me.ВMicrosoftWordToolStripMenuItem.Text = "В Microsoft Word"
        '
        'ВNotePadToolStripMenuItem
        '
        Me.ВNotePadToolStripMenuItem.Name = "ВNotePadToolStripMenuItem"
        Me.ВNotePadToolStripMenuItem.Text = "В NotePad"
        '
        'СохранитьОтчетИПроектПодОднимИменемToolStripMenuItem
        '
        Me.СохранитьОтчетИПроектПодОднимИменемToolStripMenuItem.Name = "СохранитьОтчетИПроектПодОднимИменемToolStripMenuItem"
        Me.СохранитьОтчетИПроектПодОднимИменемToolStripMenuItem.Text = "Сохранить отчет и проект под одним именем"
        '
        'Command1
        '
        Me.Command1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Command1.Name = "Command1"
        Me.Command1.Text = "Отмена"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripButton1, Me.HelpToolStripButton, Me.ToolStripLabel2, Me.ToolStripComboBox1, Me.ToolStripSeparator5, Me.ToolStripDropDownButton1, Me.Command1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(930, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(330, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Продолжительность КЗ, с"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(345, 60)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(95, 20)
        Me.TextBox19.TabIndex = 3
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(12, 89)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(330, 13)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "Действ. значение периодической составл. тока КЗ, кА"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(345, 86)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(95, 20)
        Me.TextBox18.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 115)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(330, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Постоянная времени затухания апериод. сост. тока КЗ, с"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(345, 112)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(95, 20)
        Me.TextBox17.TabIndex = 7
        '
        'Command2
        '
        Me.Command2.UseVisualStyleBackColor = True
        Me.Command2.Location = New System.Drawing.Point(455, 335)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(120, 27)
        Me.Command2.TabIndex = 8
        Me.Command2.Text = "Расчет"
        '
        'Label19
        '
        Me.Label19.Visible = False
        Me.Label19.Location = New System.Drawing.Point(455, 380)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(150, 13)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "Расчетная схема"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Visible = False
        Me.ComboBox2.Location = New System.Drawing.Point(610, 377)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox2.TabIndex = 10
        '
        'Label24
        '
        Me.Label24.Visible = False
        Me.Label24.Location = New System.Drawing.Point(455, 406)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(150, 13)
        Me.Label24.TabIndex = 11
        Me.Label24.Text = "Источник"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Visible = False
        Me.ComboBox3.Location = New System.Drawing.Point(610, 403)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox3.TabIndex = 12
        '
        'Label37
        '
        Me.Label37.Visible = False
        Me.Label37.Location = New System.Drawing.Point(455, 432)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(150, 13)
        Me.Label37.TabIndex = 13
        Me.Label37.Text = ""
        '
        'TextBox14
        '
        Me.TextBox14.Visible = False
        Me.TextBox14.Location = New System.Drawing.Point(610, 429)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(95, 20)
        Me.TextBox14.TabIndex = 14
        '
        'Label38
        '
        Me.Label38.Visible = False
        Me.Label38.Location = New System.Drawing.Point(455, 458)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(150, 13)
        Me.Label38.TabIndex = 15
        Me.Label38.Text = ""
        '
        'TextBox15
        '
        Me.TextBox15.Visible = False
        Me.TextBox15.Location = New System.Drawing.Point(610, 455)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(95, 20)
        Me.TextBox15.TabIndex = 16
        '
        'TextBox16
        '
        Me.TextBox16.Visible = False
        Me.TextBox16.Location = New System.Drawing.Point(610, 481)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(95, 20)
        Me.TextBox16.TabIndex = 17
        '
        'Label44
        '
        Me.Label44.Visible = False
        Me.Label44.Location = New System.Drawing.Point(455, 510)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(150, 13)
        Me.Label44.TabIndex = 18
        Me.Label44.Text = ""
        '
        'TextBox20
        '
        Me.TextBox20.Visible = False
        Me.TextBox20.Location = New System.Drawing.Point(610, 507)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(95, 20)
        Me.TextBox20.TabIndex = 19
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Combo4)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Text1)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Text2)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.TextBox5)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 140)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(440, 236)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Параметры материала шины"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(330, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Марка сплава"
        '
        'Combo4
        '
        Me.Combo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo4.FormattingEnabled = True
        Me.Combo4.Location = New System.Drawing.Point(150, 22)
        Me.Combo4.Name = "Combo4"
        Me.Combo4.Size = New System.Drawing.Size(280, 20)
        Me.Combo4.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(330, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Удельное электрическое сопротивление шины, Ом*м"
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(335, 50)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(95, 20)
        Me.Text1.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(330, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "при температуре, град С"
        '
        'Text2
        '
        Me.Text2.Location = New System.Drawing.Point(335, 76)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(95, 20)
        Me.Text2.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(330, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Температурный коэфф. эл. сопротивления, 1/град С"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(335, 102)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(95, 20)
        Me.TextBox2.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 131)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(330, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Удельная теплоемкость, Дж/(кг*К)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(335, 128)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(95, 20)
        Me.TextBox1.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 157)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(330, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "при температуре, град С"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(335, 154)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(95, 20)
        Me.TextBox3.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 183)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(330, 13)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Температурный коэфф. теплоемкости, 1/град С"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(335, 180)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(95, 20)
        Me.TextBox5.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 209)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(330, 13)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Плотность материала, кг/м^3"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(335, 206)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(95, 20)
        Me.TextBox4.TabIndex = 15
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.TextBox12)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.TextBox11)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.TextBox10)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.TextBox9)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.TextBox8)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.TextBox13)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 382)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(440, 160)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Параметры шины"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(6, 25)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(330, 13)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Профиль шины"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(150, 22)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(280, 20)
        Me.ComboBox1.TabIndex = 1
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 53)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(330, 13)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "Ширина шины, мм"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(335, 50)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(95, 20)
        Me.TextBox12.TabIndex = 3
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(6, 79)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(330, 13)
        Me.Label35.TabIndex = 4
        Me.Label35.Text = "Толщина шины, мм"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(335, 76)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(95, 20)
        Me.TextBox11.TabIndex = 5
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(6, 53)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(330, 13)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "Внешний диаметр шины, мм"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(335, 50)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(95, 20)
        Me.TextBox10.TabIndex = 7
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 53)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(330, 13)
        Me.Label32.TabIndex = 8
        Me.Label32.Text = "Высота стенки шины, мм"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(335, 50)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(95, 20)
        Me.TextBox9.TabIndex = 9
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 79)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(330, 13)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Толщина стенки, мм"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(335, 76)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(95, 20)
        Me.TextBox8.TabIndex = 11
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 53)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(330, 13)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Площадь поперечного сечения шины, мм^2"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(335, 50)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(95, 20)
        Me.TextBox7.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 105)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(330, 13)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Начальная (до КЗ) температура шины, град С"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(335, 102)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(95, 20)
        Me.TextBox6.TabIndex = 15
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 131)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(330, 13)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "Допустимая температура нагрева при КЗ, град С"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(335, 128)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(95, 20)
        Me.TextBox13.TabIndex = 17
        '
        'GB_res
        '
        Me.GB_res.Controls.Add(Me.Label2)
        Me.GB_res.Controls.Add(Me.TextBox21)
        Me.GB_res.Controls.Add(Me.Label41)
        Me.GB_res.Controls.Add(Me.Text3)
        Me.GB_res.Controls.Add(Me.Label42)
        Me.GB_res.Controls.Add(Me.Text4)
        Me.GB_res.Controls.Add(Me.Label45)
        Me.GB_res.Controls.Add(Me.Text5)
        Me.GB_res.Controls.Add(Me.Label46)
        Me.GB_res.Controls.Add(Me.Text6)
        Me.GB_res.Controls.Add(Me.Label5)
        Me.GB_res.Controls.Add(Me.TextBox22)
        Me.GB_res.Controls.Add(Me.Label1)
        Me.GB_res.Controls.Add(Me.Label22)
        Me.GB_res.Location = New System.Drawing.Point(455, 55)
        Me.GB_res.Name = "GB_res"
        Me.GB_res.Size = New System.Drawing.Size(460, 250)
        Me.GB_res.TabIndex = 22
        Me.GB_res.TabStop = False
        Me.GB_res.Text = "Результаты расчета"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(330, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Площадь поперечного сечения шины, мм^2"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(345, 22)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(100, 20)
        Me.TextBox21.TabIndex = 1
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 51)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(330, 13)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "Интеграл Джоуля, кА^2*с"
        '
        'Text3
        '
        Me.Text3.Location = New System.Drawing.Point(345, 48)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(100, 20)
        Me.Text3.TabIndex = 3
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(6, 77)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(330, 13)
        Me.Label42.TabIndex = 4
        Me.Label42.Text = "Площадь термически стойкого сечения шины, мм^2"
        '
        'Text4
        '
        Me.Text4.Location = New System.Drawing.Point(345, 74)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(100, 20)
        Me.Text4.TabIndex = 5
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(6, 103)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(330, 13)
        Me.Label45.TabIndex = 6
        Me.Label45.Text = "Допустимый ток термической стойкости, кА"
        '
        'Text5
        '
        Me.Text5.Location = New System.Drawing.Point(345, 100)
        Me.Text5.Name = "Text5"
        Me.Text5.Size = New System.Drawing.Size(100, 20)
        Me.Text5.TabIndex = 7
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(6, 129)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(330, 13)
        Me.Label46.TabIndex = 8
        Me.Label46.Text = "Температура шины при КЗ, град С"
        '
        'Text6
        '
        Me.Text6.Location = New System.Drawing.Point(345, 126)
        Me.Text6.Name = "Text6"
        Me.Text6.Size = New System.Drawing.Size(100, 20)
        Me.Text6.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 155)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(330, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Приращение температуры шины при КЗ, град С"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(345, 152)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(100, 20)
        Me.TextBox22.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(6, 182)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 17)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Температура шины не превышает допустимого значения"
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(6, 205)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(440, 34)
        Me.Label22.TabIndex = 13
        Me.Label22.Text = "Температура шины при КЗ больше допустимого значения! Шина не удовлетворяет условию термической стойкости!"
        '
        'Nagrev
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(930, 555)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GB_res)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Nagrev"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ПРОГРАММА TERMST"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GB_res.ResumeLayout(False)
        Me.GB_res.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ФайлToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents НовыйПроектToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents РасчетТемпературыШиныПриКЗToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents РасчетТермическиСтойкогоСеченияШиныToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EKRFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EKRFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EKRFileSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EKRclose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ВMicrosoftWordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ВNotePadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents СохранитьОтчетИПроектПодОднимИменемToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label

End Class
