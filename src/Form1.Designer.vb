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
        Me.b_tx = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt = New System.Windows.Forms.TextBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cmb_yark = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmb_color = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmb_stat = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmb_adres = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Ch_s = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.cmb_adres2 = New System.Windows.Forms.ComboBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Pan_TCP = New System.Windows.Forms.Panel()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ip_port = New System.Windows.Forms.TextBox()
        Me.ip_adress = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Btn_tcp = New System.Windows.Forms.Button()
        Me.Btn_com = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lbl_r = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_podkl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label14 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Pan_Com = New System.Windows.Forms.Panel()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.COMPortsBox = New System.Windows.Forms.ComboBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txt2 = New System.Windows.Forms.TextBox()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Pan_TCP.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Pan_Com.SuspendLayout()
        Me.SuspendLayout()
        '
        'b_tx
        '
        Me.b_tx.BackColor = System.Drawing.Color.White
        Me.b_tx.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.b_tx.Location = New System.Drawing.Point(672, 343)
        Me.b_tx.Name = "b_tx"
        Me.b_tx.Size = New System.Drawing.Size(30, 20)
        Me.b_tx.TabIndex = 46
        Me.b_tx.Text = "TX"
        Me.b_tx.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(50, 57)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(649, 23)
        Me.TextBox1.TabIndex = 5
        Me.TextBox1.Text = "Тест"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 58
        Me.Label11.Text = "Текст:"
        '
        'txt
        '
        Me.txt.BackColor = System.Drawing.SystemColors.Control
        Me.txt.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt.Location = New System.Drawing.Point(9, 83)
        Me.txt.Multiline = True
        Me.txt.Name = "txt"
        Me.txt.Size = New System.Drawing.Size(619, 42)
        Me.txt.TabIndex = 0
        Me.txt.Text = "FF D0 02 00 32 00 FA FD"
        '
        'ComboBox3
        '
        Me.ComboBox3.AutoCompleteCustomSource.AddRange(New String() {"D0", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "D9"})
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ComboBox3.ForeColor = System.Drawing.Color.Black
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(403, 31)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(52, 21)
        Me.ComboBox3.TabIndex = 52
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.Location = New System.Drawing.Point(363, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 13)
        Me.Label8.TabIndex = 53
        Me.Label8.Text = "Поз. Y:"
        '
        'ComboBox2
        '
        Me.ComboBox2.AutoCompleteCustomSource.AddRange(New String() {"D0", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "D9"})
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ComboBox2.ForeColor = System.Drawing.Color.Black
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(295, 31)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox2.TabIndex = 50
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.Location = New System.Drawing.Point(254, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "Поз. X:"
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteCustomSource.AddRange(New String() {"D0", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "D9"})
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ComboBox1.ForeColor = System.Drawing.Color.Black
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"01 – Шрифт 6х8", "02 – Шрифт 8х12", "03 – Шрифт 8х16", "04 – Шрифт 10х16", "05 – Шрифт 12х18 (только заглавные русские)", "06 - Шрифт 14х20 (только цифры)"})
        Me.ComboBox1.Location = New System.Drawing.Point(147, 6)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(308, 21)
        Me.ComboBox1.TabIndex = 48
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.Location = New System.Drawing.Point(102, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "Шрифт:"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button2.Location = New System.Drawing.Point(540, 129)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(159, 45)
        Me.Button2.TabIndex = 47
        Me.Button2.Text = "Отправить"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cmb_yark
        '
        Me.cmb_yark.AutoCompleteCustomSource.AddRange(New String() {"D0", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "D9"})
        Me.cmb_yark.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_yark.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmb_yark.ForeColor = System.Drawing.Color.Black
        Me.cmb_yark.FormattingEnabled = True
        Me.cmb_yark.Location = New System.Drawing.Point(647, 31)
        Me.cmb_yark.Name = "cmb_yark"
        Me.cmb_yark.Size = New System.Drawing.Size(52, 21)
        Me.cmb_yark.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.Location = New System.Drawing.Point(597, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Яркость:"
        '
        'cmb_color
        '
        Me.cmb_color.AutoCompleteCustomSource.AddRange(New String() {"D0", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "D9"})
        Me.cmb_color.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_color.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmb_color.ForeColor = System.Drawing.Color.Black
        Me.cmb_color.FormattingEnabled = True
        Me.cmb_color.Items.AddRange(New Object() {"Красный", "Зелёный", "Жёлтый", "Синий", "Пурпурный", "Голубой", "Белый"})
        Me.cmb_color.Location = New System.Drawing.Point(496, 31)
        Me.cmb_color.Name = "cmb_color"
        Me.cmb_color.Size = New System.Drawing.Size(92, 21)
        Me.cmb_color.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(461, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Цвет:"
        '
        'cmb_stat
        '
        Me.cmb_stat.AutoCompleteCustomSource.AddRange(New String() {"D0", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "D9"})
        Me.cmb_stat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_stat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmb_stat.ForeColor = System.Drawing.Color.Black
        Me.cmb_stat.FormattingEnabled = True
        Me.cmb_stat.Items.AddRange(New Object() {"Обновить экран", "Дополнить информацию"})
        Me.cmb_stat.Location = New System.Drawing.Point(50, 31)
        Me.cmb_stat.Name = "cmb_stat"
        Me.cmb_stat.Size = New System.Drawing.Size(185, 21)
        Me.cmb_stat.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Статус:"
        '
        'cmb_adres
        '
        Me.cmb_adres.AutoCompleteCustomSource.AddRange(New String() {"D0", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "D9"})
        Me.cmb_adres.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_adres.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmb_adres.ForeColor = System.Drawing.Color.Black
        Me.cmb_adres.FormattingEnabled = True
        Me.cmb_adres.Items.AddRange(New Object() {"A0", "A1", "A2", "A3", "A4", "A5", "A6", "A7", "A8", "A9", "AA", "AB", "AC", "AD", "AE", "AF", "B0", "B1", "B2", "B3", "B4", "B5", "B6", "B7", "B8", "B9", "BA", "BB", "BC", "BD", "BE", "BF"})
        Me.cmb_adres.Location = New System.Drawing.Point(50, 6)
        Me.cmb_adres.Name = "cmb_adres"
        Me.cmb_adres.Size = New System.Drawing.Size(41, 21)
        Me.cmb_adres.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Адрес:"
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(114, 511)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(422, 27)
        Me.TextBox2.TabIndex = 6
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(9, 129)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(125, 22)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "ТЕСТ - 2 матрицы"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Ch_s)
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Button19)
        Me.Panel3.Controls.Add(Me.ComboBox11)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Button18)
        Me.Panel3.Controls.Add(Me.cmb_adres2)
        Me.Panel3.Controls.Add(Me.Button14)
        Me.Panel3.Controls.Add(Me.Button15)
        Me.Panel3.Controls.Add(Me.Button16)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Button10)
        Me.Panel3.Controls.Add(Me.Button9)
        Me.Panel3.Controls.Add(Me.Button8)
        Me.Panel3.Controls.Add(Me.Button7)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.txt)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.ComboBox2)
        Me.Panel3.Controls.Add(Me.cmb_yark)
        Me.Panel3.Controls.Add(Me.ComboBox1)
        Me.Panel3.Controls.Add(Me.cmb_adres)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.ComboBox3)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.cmb_color)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.cmb_stat)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Enabled = False
        Me.Panel3.Location = New System.Drawing.Point(3, 74)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(707, 266)
        Me.Panel3.TabIndex = 9
        '
        'Ch_s
        '
        Me.Ch_s.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ch_s.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Ch_s.ForeColor = System.Drawing.Color.Black
        Me.Ch_s.FormattingEnabled = True
        Me.Ch_s.Items.AddRange(New Object() {"2", "3", "4", "5", "6", "7", "8", "9"})
        Me.Ch_s.Location = New System.Drawing.Point(199, 130)
        Me.Ch_s.Name = "Ch_s"
        Me.Ch_s.Size = New System.Drawing.Size(41, 21)
        Me.Ch_s.TabIndex = 82
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(138, 132)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(63, 17)
        Me.Label22.TabIndex = 83
        Me.Label22.Text = "Скорость:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(287, 238)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(243, 23)
        Me.Button19.TabIndex = 81
        Me.Button19.Text = "СБРОС НА ЗАВОДСКИЕ НАСТРОЙКИ"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'ComboBox11
        '
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Items.AddRange(New Object() {"9600", "19200", "38400"})
        Me.ComboBox11.Location = New System.Drawing.Point(635, 212)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(63, 21)
        Me.ComboBox11.TabIndex = 80
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(539, 214)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(98, 17)
        Me.Label20.TabIndex = 74
        Me.Label20.Text = "Новая скорость:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button18
        '
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button18.Location = New System.Drawing.Point(634, 83)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(65, 42)
        Me.Button18.TabIndex = 50
        Me.Button18.Text = "В буфер"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'cmb_adres2
        '
        Me.cmb_adres2.AutoCompleteCustomSource.AddRange(New String() {"D0", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "D9"})
        Me.cmb_adres2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_adres2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmb_adres2.ForeColor = System.Drawing.Color.Black
        Me.cmb_adres2.FormattingEnabled = True
        Me.cmb_adres2.Items.AddRange(New Object() {"A0", "A1", "A2", "A3", "A4", "A5", "A6", "A7", "A8", "A9", "AB", "AC", "AD", "AE", "AF", "B0", "B1", "B2", "B3", "B4", "B5", "B6", "B7", "B8", "B9", "BA", "BB", "BC", "BD", "BE", "BF"})
        Me.cmb_adres2.Location = New System.Drawing.Point(103, 212)
        Me.cmb_adres2.Name = "cmb_adres2"
        Me.cmb_adres2.Size = New System.Drawing.Size(41, 21)
        Me.cmb_adres2.TabIndex = 79
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(411, 212)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(119, 23)
        Me.Button14.TabIndex = 78
        Me.Button14.Text = "ПОКАЗАТЬ АДРЕС"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(286, 212)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(122, 23)
        Me.Button15.TabIndex = 77
        Me.Button15.Text = "СБРОСИТЬ АДРЕС"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(149, 212)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(131, 23)
        Me.Button16.TabIndex = 76
        Me.Button16.Text = "ИЗМЕНИТЬ АДРЕС"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.Location = New System.Drawing.Point(37, 216)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(68, 13)
        Me.Label18.TabIndex = 75
        Me.Label18.Text = "Нов. Адрес:"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Button13)
        Me.Panel4.Controls.Add(Me.ComboBox12)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Controls.Add(Me.ComboBox9)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.ComboBox7)
        Me.Panel4.Controls.Add(Me.ComboBox8)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Location = New System.Drawing.Point(-1, 177)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(707, 33)
        Me.Panel4.TabIndex = 65
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(358, 4)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(70, 23)
        Me.Button13.TabIndex = 60
        Me.Button13.Text = "Отправить"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'ComboBox12
        '
        Me.ComboBox12.AutoCompleteCustomSource.AddRange(New String() {"D0", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "D9"})
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ComboBox12.ForeColor = System.Drawing.Color.Black
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Items.AddRange(New Object() {"Включена", "Выключена"})
        Me.ComboBox12.Location = New System.Drawing.Point(488, 6)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox12.TabIndex = 75
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(421, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(69, 17)
        Me.Label21.TabIndex = 74
        Me.Label21.Text = "Заставка:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ComboBox9.ForeColor = System.Drawing.Color.Black
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Items.AddRange(New Object() {"Тип 1", "Тип 2", "Тип 3"})
        Me.ComboBox9.Location = New System.Drawing.Point(643, 4)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(55, 21)
        Me.ComboBox9.TabIndex = 72
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(573, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 17)
        Me.Label19.TabIndex = 73
        Me.Label19.Text = "Тип матриц:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox7
        '
        Me.ComboBox7.AutoCompleteCustomSource.AddRange(New String() {"D0", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "D9"})
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ComboBox7.ForeColor = System.Drawing.Color.Black
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(287, 5)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(42, 21)
        Me.ComboBox7.TabIndex = 63
        '
        'ComboBox8
        '
        Me.ComboBox8.AutoCompleteCustomSource.AddRange(New String() {"D0", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "D9"})
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ComboBox8.ForeColor = System.Drawing.Color.Black
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"ОТКЛЮЧЕНО", "ВКЛЮЧЕНО"})
        Me.ComboBox8.Location = New System.Drawing.Point(62, 5)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(105, 21)
        Me.ComboBox8.TabIndex = 62
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.Location = New System.Drawing.Point(10, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(349, 13)
        Me.Label16.TabIndex = 61
        Me.Label16.Text = "Гашение:                                     Таймер отображения:                 сек."
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(406, 130)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(78, 22)
        Me.Button10.TabIndex = 65
        Me.Button10.Text = "Светофор 3"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(326, 130)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(78, 22)
        Me.Button9.TabIndex = 64
        Me.Button9.Text = "Светофор 2"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(247, 129)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(78, 22)
        Me.Button8.TabIndex = 63
        Me.Button8.Text = "Светофор 1"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(247, 152)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(108, 22)
        Me.Button7.TabIndex = 62
        Me.Button7.Text = "Закрасить экран"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(135, 152)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(108, 22)
        Me.Button5.TabIndex = 61
        Me.Button5.Text = "Очистить экран"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(9, 152)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(125, 22)
        Me.Button1.TabIndex = 60
        Me.Button1.Text = "Перезагрузка табло"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(435, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(76, 22)
        Me.Button6.TabIndex = 59
        Me.Button6.Text = "Протокол"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'Pan_TCP
        '
        Me.Pan_TCP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pan_TCP.Controls.Add(Me.Button17)
        Me.Pan_TCP.Controls.Add(Me.Button4)
        Me.Pan_TCP.Controls.Add(Me.Label13)
        Me.Pan_TCP.Controls.Add(Me.ip_port)
        Me.Pan_TCP.Controls.Add(Me.ip_adress)
        Me.Pan_TCP.Controls.Add(Me.Label1)
        Me.Pan_TCP.Location = New System.Drawing.Point(314, 12)
        Me.Pan_TCP.Name = "Pan_TCP"
        Me.Pan_TCP.Size = New System.Drawing.Size(396, 34)
        Me.Pan_TCP.TabIndex = 47
        '
        'Button17
        '
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button17.Location = New System.Drawing.Point(291, 4)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(100, 23)
        Me.Button17.TabIndex = 49
        Me.Button17.Text = "Конфигуратор"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Location = New System.Drawing.Point(210, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(77, 23)
        Me.Button4.TabIndex = 48
        Me.Button4.Text = "Подключить"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.Location = New System.Drawing.Point(145, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "порт:"
        '
        'ip_port
        '
        Me.ip_port.Location = New System.Drawing.Point(180, 5)
        Me.ip_port.Name = "ip_port"
        Me.ip_port.Size = New System.Drawing.Size(27, 20)
        Me.ip_port.TabIndex = 7
        '
        'ip_adress
        '
        Me.ip_adress.Location = New System.Drawing.Point(57, 5)
        Me.ip_adress.Name = "ip_adress"
        Me.ip_adress.Size = New System.Drawing.Size(85, 20)
        Me.ip_adress.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "IP адрес:"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Button11)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.ComboBox6)
        Me.Panel2.Controls.Add(Me.ComboBox5)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.ComboBox4)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Location = New System.Drawing.Point(3, 45)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(707, 30)
        Me.Panel2.TabIndex = 48
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(582, 2)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(77, 23)
        Me.Button11.TabIndex = 51
        Me.Button11.Text = "РЕСТАРТ"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Green
        Me.Label12.Location = New System.Drawing.Point(661, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "REV.9"
        '
        'ComboBox6
        '
        Me.ComboBox6.AutoCompleteCustomSource.AddRange(New String() {"D0", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "D9"})
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ComboBox6.ForeColor = System.Drawing.Color.Black
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.ComboBox6.Location = New System.Drawing.Point(346, 3)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox6.TabIndex = 8
        '
        'ComboBox5
        '
        Me.ComboBox5.AutoCompleteCustomSource.AddRange(New String() {"D0", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "D9"})
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ComboBox5.ForeColor = System.Drawing.Color.Black
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBox5.Location = New System.Drawing.Point(259, 3)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox5.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.Location = New System.Drawing.Point(219, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(128, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Строк:                 рядов:"
        '
        'ComboBox4
        '
        Me.ComboBox4.AutoCompleteCustomSource.AddRange(New String() {"D0", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "D9"})
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Enabled = False
        Me.ComboBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ComboBox4.ForeColor = System.Drawing.Color.Black
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"A-128", "A-328"})
        Me.ComboBox4.Location = New System.Drawing.Point(73, 3)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(69, 21)
        Me.ComboBox4.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(152, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "МАТРИЦЫ:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.Location = New System.Drawing.Point(2, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Контроллер:"
        '
        'Btn_tcp
        '
        Me.Btn_tcp.Enabled = False
        Me.Btn_tcp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_tcp.Location = New System.Drawing.Point(162, 4)
        Me.Btn_tcp.Name = "Btn_tcp"
        Me.Btn_tcp.Size = New System.Drawing.Size(144, 23)
        Me.Btn_tcp.TabIndex = 51
        Me.Btn_tcp.Text = "TCP/IP (Ethernet)"
        Me.Btn_tcp.UseVisualStyleBackColor = True
        '
        'Btn_com
        '
        Me.Btn_com.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_com.Location = New System.Drawing.Point(3, 4)
        Me.Btn_com.Name = "Btn_com"
        Me.Btn_com.Size = New System.Drawing.Size(157, 23)
        Me.Btn_com.TabIndex = 50
        Me.Btn_com.Text = "COM порт (USB-COM)"
        Me.Btn_com.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Btn_com)
        Me.Panel1.Controls.Add(Me.Btn_tcp)
        Me.Panel1.Location = New System.Drawing.Point(3, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(312, 34)
        Me.Panel1.TabIndex = 52
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbl_r, Me.lbl_podkl, Me.Label14})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 341)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(712, 24)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.Stretch = False
        Me.StatusStrip1.TabIndex = 54
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lbl_r
        '
        Me.lbl_r.AutoSize = False
        Me.lbl_r.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_r.ForeColor = System.Drawing.Color.Black
        Me.lbl_r.Name = "lbl_r"
        Me.lbl_r.Size = New System.Drawing.Size(170, 19)
        Me.lbl_r.Text = "-"
        Me.lbl_r.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_podkl
        '
        Me.lbl_podkl.AutoSize = False
        Me.lbl_podkl.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.lbl_podkl.Name = "lbl_podkl"
        Me.lbl_podkl.Size = New System.Drawing.Size(230, 19)
        Me.lbl_podkl.Text = "-"
        Me.lbl_podkl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = False
        Me.Label14.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(180, 19)
        Me.Label14.Text = "-"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pan_Com
        '
        Me.Pan_Com.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pan_Com.Controls.Add(Me.ComboBox10)
        Me.Pan_Com.Controls.Add(Me.COMPortsBox)
        Me.Pan_Com.Controls.Add(Me.Button12)
        Me.Pan_Com.Controls.Add(Me.Label17)
        Me.Pan_Com.Location = New System.Drawing.Point(741, 136)
        Me.Pan_Com.Name = "Pan_Com"
        Me.Pan_Com.Size = New System.Drawing.Size(396, 34)
        Me.Pan_Com.TabIndex = 55
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Items.AddRange(New Object() {"9600", "19200", "38400"})
        Me.ComboBox10.Location = New System.Drawing.Point(132, 6)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(63, 21)
        Me.ComboBox10.TabIndex = 48
        '
        'COMPortsBox
        '
        Me.COMPortsBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COMPortsBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.COMPortsBox.FormattingEnabled = True
        Me.COMPortsBox.Location = New System.Drawing.Point(63, 6)
        Me.COMPortsBox.Name = "COMPortsBox"
        Me.COMPortsBox.Size = New System.Drawing.Size(63, 21)
        Me.COMPortsBox.TabIndex = 1
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(199, 6)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(92, 22)
        Me.Button12.TabIndex = 47
        Me.Button12.Text = "Подключить"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.Location = New System.Drawing.Point(4, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "COM порт:"
        '
        'txt2
        '
        Me.txt2.BackColor = System.Drawing.SystemColors.Control
        Me.txt2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt2.Location = New System.Drawing.Point(16, 439)
        Me.txt2.Multiline = True
        Me.txt2.Name = "txt2"
        Me.txt2.Size = New System.Drawing.Size(619, 26)
        Me.txt2.TabIndex = 81
        Me.txt2.Text = "FF D0 02 00 32 00 FA FD"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(712, 365)
        Me.Controls.Add(Me.txt2)
        Me.Controls.Add(Me.b_tx)
        Me.Controls.Add(Me.Pan_Com)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Pan_TCP)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.TextBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Static COM TCP rev.9 29.07.2023 universal"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Pan_TCP.ResumeLayout(False)
        Me.Pan_TCP.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Pan_Com.ResumeLayout(False)
        Me.Pan_Com.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents b_tx As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmb_yark As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmb_color As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb_stat As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmb_adres As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Pan_TCP As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ip_port As System.Windows.Forms.TextBox
    Friend WithEvents ip_adress As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Btn_tcp As System.Windows.Forms.Button
    Friend WithEvents Btn_com As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lbl_r As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbl_podkl As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Pan_Com As System.Windows.Forms.Panel
    Friend WithEvents COMPortsBox As System.Windows.Forms.ComboBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmb_adres2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txt2 As System.Windows.Forms.TextBox
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Ch_s As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label

End Class
