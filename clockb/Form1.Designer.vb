Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.DomainUpDown1 = New System.Windows.Forms.DomainUpDown
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me.ComboBox12 = New System.Windows.Forms.ComboBox
        Me.ComboBox13 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.ComboBox14 = New System.Windows.Forms.ComboBox
        Me.ComboBox15 = New System.Windows.Forms.ComboBox
        Me.ComboBox16 = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.DomainUpDown2 = New System.Windows.Forms.DomainUpDown
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.DomainUpDown3 = New System.Windows.Forms.DomainUpDown
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.RichTextBox4 = New System.Windows.Forms.RichTextBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.DomainUpDown4 = New System.Windows.Forms.DomainUpDown
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.RichTextBox5 = New System.Windows.Forms.RichTextBox
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker
        Me.RichTextBox6 = New System.Windows.Forms.RichTextBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.RichTextBox7 = New System.Windows.Forms.RichTextBox
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.RichTextBox8 = New System.Windows.Forms.RichTextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Button20 = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboBox20 = New System.Windows.Forms.ComboBox
        Me.ComboBox19 = New System.Windows.Forms.ComboBox
        Me.ComboBox18 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBox17 = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.RichTextBox1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(376, 112)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "定刻15分アラーム音とスーパ文字設定"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(8, 64)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox2.TabIndex = 48
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(8, 24)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox1.TabIndex = 47
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(240, 24)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(24, 24)
        Me.Button6.TabIndex = 12
        Me.Button6.Text = "テスト"
        '
        'Button3
        '
        Me.Button3.ForeColor = System.Drawing.Color.Blue
        Me.Button3.Location = New System.Drawing.Point(216, 24)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(24, 23)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = ".........."
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Location = New System.Drawing.Point(25, 32)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(192, 12)
        Me.TextBox3.TabIndex = 5
        Me.TextBox3.Text = "TextBox3"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Location = New System.Drawing.Point(25, 64)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(335, 32)
        Me.RichTextBox1.TabIndex = 46
        Me.RichTextBox1.Text = "RichTextBox1"
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(240, 24)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(24, 23)
        Me.Button9.TabIndex = 15
        Me.Button9.Text = "テスト"
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(240, 24)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(24, 23)
        Me.Button8.TabIndex = 14
        Me.Button8.Text = "テスト"
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(240, 24)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(24, 24)
        Me.Button7.TabIndex = 13
        Me.Button7.Text = "テスト"
        '
        'Button5
        '
        Me.Button5.ForeColor = System.Drawing.Color.Blue
        Me.Button5.Location = New System.Drawing.Point(216, 24)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(24, 23)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = ".........."
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.Location = New System.Drawing.Point(25, 32)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(192, 12)
        Me.TextBox5.TabIndex = 10
        Me.TextBox5.Text = "TextBox5"
        '
        'Button2
        '
        Me.Button2.ForeColor = System.Drawing.Color.Blue
        Me.Button2.Location = New System.Drawing.Point(216, 24)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(24, 23)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "............"
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.Color.Blue
        Me.Button1.Location = New System.Drawing.Point(216, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 23)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "..........................."
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Location = New System.Drawing.Point(25, 32)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(192, 12)
        Me.TextBox2.TabIndex = 4
        Me.TextBox2.Text = "TextBox2"
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(25, 32)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(192, 12)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = "TextBox1"
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(280, 16)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(40, 20)
        Me.ComboBox5.TabIndex = 6
        Me.ComboBox5.Text = "ComboBox5"
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(248, 16)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(32, 20)
        Me.ComboBox4.TabIndex = 6
        Me.ComboBox4.Text = "ComboBox4"
        '
        'Button4
        '
        Me.Button4.ForeColor = System.Drawing.Color.Blue
        Me.Button4.Location = New System.Drawing.Point(272, 48)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(24, 23)
        Me.Button4.TabIndex = 16
        Me.Button4.Text = "......................."
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Location = New System.Drawing.Point(32, 56)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(192, 12)
        Me.TextBox4.TabIndex = 14
        Me.TextBox4.Text = "TextBox4"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(320, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 16)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "分"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(232, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "時"
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(184, 16)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(48, 20)
        Me.ComboBox3.TabIndex = 10
        Me.ComboBox3.Text = "ComboBox3"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "バージョン"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "ヘルプ"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(8, 128)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(288, 48)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "秒/分表示切替"
        '
        'RadioButton2
        '
        Me.RadioButton2.ForeColor = System.Drawing.Color.Black
        Me.RadioButton2.Location = New System.Drawing.Point(72, 16)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(64, 24)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "分表示"
        '
        'RadioButton1
        '
        Me.RadioButton1.ForeColor = System.Drawing.Color.Black
        Me.RadioButton1.Location = New System.Drawing.Point(8, 16)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(64, 24)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "秒表示"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New System.Drawing.Point(8, 32)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(48, 20)
        Me.ComboBox2.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "文字サイズ"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DomainUpDown1)
        Me.GroupBox4.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox4.Controls.Add(Me.CheckBox10)
        Me.GroupBox4.Controls.Add(Me.CheckBox9)
        Me.GroupBox4.Controls.Add(Me.TextBox4)
        Me.GroupBox4.Controls.Add(Me.Button4)
        Me.GroupBox4.Controls.Add(Me.ComboBox3)
        Me.GroupBox4.Controls.Add(Me.ComboBox4)
        Me.GroupBox4.Controls.Add(Me.ComboBox5)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Button10)
        Me.GroupBox4.Controls.Add(Me.RichTextBox2)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(376, 112)
        Me.GroupBox4.TabIndex = 17
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "指定時間アラーム音とスーパ文字設定1"
        '
        'DomainUpDown1
        '
        Me.DomainUpDown1.Location = New System.Drawing.Point(8, 16)
        Me.DomainUpDown1.Name = "DomainUpDown1"
        Me.DomainUpDown1.Size = New System.Drawing.Size(56, 19)
        Me.DomainUpDown1.TabIndex = 56
        Me.DomainUpDown1.Text = "DomainUpDown1"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(72, 16)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(112, 19)
        Me.DateTimePicker1.TabIndex = 54
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(8, 72)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox10.TabIndex = 52
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(8, 48)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox9.TabIndex = 51
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(296, 48)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(24, 23)
        Me.Button10.TabIndex = 16
        Me.Button10.Text = "テスト"
        '
        'RichTextBox2
        '
        Me.RichTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox2.Location = New System.Drawing.Point(32, 72)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(332, 32)
        Me.RichTextBox2.TabIndex = 47
        Me.RichTextBox2.Text = "RichTextBox2"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.ComboBox7)
        Me.GroupBox5.Controls.Add(Me.ComboBox6)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.ComboBox2)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox5.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(288, 64)
        Me.GroupBox5.TabIndex = 18
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "フォント設定"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(168, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "背景色"
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Location = New System.Drawing.Point(168, 32)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(48, 20)
        Me.ComboBox7.TabIndex = 17
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Location = New System.Drawing.Point(88, 32)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(48, 20)
        Me.ComboBox6.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(88, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "文字色"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.RadioButton8)
        Me.GroupBox7.Controls.Add(Me.RadioButton7)
        Me.GroupBox7.Controls.Add(Me.RadioButton6)
        Me.GroupBox7.Controls.Add(Me.RadioButton5)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox7.Location = New System.Drawing.Point(8, 72)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(288, 56)
        Me.GroupBox7.TabIndex = 20
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "ウィンドウ透明度"
        '
        'RadioButton8
        '
        Me.RadioButton8.ForeColor = System.Drawing.Color.Black
        Me.RadioButton8.Location = New System.Drawing.Point(216, 24)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(48, 24)
        Me.RadioButton8.TabIndex = 3
        Me.RadioButton8.Text = "100%"
        '
        'RadioButton7
        '
        Me.RadioButton7.ForeColor = System.Drawing.Color.Black
        Me.RadioButton7.Location = New System.Drawing.Point(144, 24)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(48, 24)
        Me.RadioButton7.TabIndex = 2
        Me.RadioButton7.Text = "70%"
        '
        'RadioButton6
        '
        Me.RadioButton6.ForeColor = System.Drawing.Color.Black
        Me.RadioButton6.Location = New System.Drawing.Point(72, 24)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(48, 24)
        Me.RadioButton6.TabIndex = 1
        Me.RadioButton6.Text = "30%"
        '
        'RadioButton5
        '
        Me.RadioButton5.ForeColor = System.Drawing.Color.Black
        Me.RadioButton5.Location = New System.Drawing.Point(8, 24)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(48, 24)
        Me.RadioButton5.TabIndex = 0
        Me.RadioButton5.Text = "10%"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Button19)
        Me.GroupBox8.Controls.Add(Me.Button11)
        Me.GroupBox8.Controls.Add(Me.Button12)
        Me.GroupBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GroupBox8.Location = New System.Drawing.Point(184, 488)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(216, 40)
        Me.GroupBox8.TabIndex = 21
        Me.GroupBox8.TabStop = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button19.Location = New System.Drawing.Point(152, 8)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(56, 23)
        Me.Button19.TabIndex = 2
        Me.Button19.Text = "適用"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button11.Location = New System.Drawing.Point(8, 8)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(64, 23)
        Me.Button11.TabIndex = 0
        Me.Button11.Text = "ＯＫ"
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button12.Location = New System.Drawing.Point(80, 8)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(64, 23)
        Me.Button12.TabIndex = 1
        Me.Button12.Text = "キャンセル"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton4)
        Me.GroupBox3.Controls.Add(Me.RadioButton3)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Location = New System.Drawing.Point(8, 176)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(288, 56)
        Me.GroupBox3.TabIndex = 22
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "タスクバー表示/非表示"
        '
        'RadioButton4
        '
        Me.RadioButton4.ForeColor = System.Drawing.Color.Black
        Me.RadioButton4.Location = New System.Drawing.Point(72, 24)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(64, 24)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.Text = "非表示"
        '
        'RadioButton3
        '
        Me.RadioButton3.ForeColor = System.Drawing.Color.Black
        Me.RadioButton3.Location = New System.Drawing.Point(8, 24)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(72, 24)
        Me.RadioButton3.TabIndex = 0
        Me.RadioButton3.Text = "表示"
        '
        'ComboBox8
        '
        Me.ComboBox8.Location = New System.Drawing.Point(184, 16)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(48, 20)
        Me.ComboBox8.TabIndex = 17
        Me.ComboBox8.Text = "ComboBox8"
        '
        'ComboBox9
        '
        Me.ComboBox9.Location = New System.Drawing.Point(248, 16)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(32, 20)
        Me.ComboBox9.TabIndex = 18
        Me.ComboBox9.Text = "ComboBox9"
        '
        'ComboBox10
        '
        Me.ComboBox10.Location = New System.Drawing.Point(280, 16)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(40, 20)
        Me.ComboBox10.TabIndex = 19
        Me.ComboBox10.Text = "ComboBox10"
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(320, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 16)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "分"
        '
        'Button13
        '
        Me.Button13.ForeColor = System.Drawing.Color.Blue
        Me.Button13.Location = New System.Drawing.Point(272, 48)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(24, 23)
        Me.Button13.TabIndex = 21
        Me.Button13.Text = ".........."
        '
        'Button14
        '
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(296, 48)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(24, 23)
        Me.Button14.TabIndex = 22
        Me.Button14.Text = "テスト"
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.Location = New System.Drawing.Point(32, 56)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(192, 12)
        Me.TextBox6.TabIndex = 23
        Me.TextBox6.Text = "TextBox6"
        '
        'ComboBox11
        '
        Me.ComboBox11.Location = New System.Drawing.Point(184, 16)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(48, 20)
        Me.ComboBox11.TabIndex = 24
        Me.ComboBox11.Text = "ComboBox11"
        '
        'ComboBox12
        '
        Me.ComboBox12.Location = New System.Drawing.Point(248, 16)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(32, 20)
        Me.ComboBox12.TabIndex = 25
        Me.ComboBox12.Text = "ComboBox12"
        '
        'ComboBox13
        '
        Me.ComboBox13.Location = New System.Drawing.Point(280, 16)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(40, 20)
        Me.ComboBox13.TabIndex = 26
        Me.ComboBox13.Text = "ComboBox13"
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(320, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 16)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "分"
        '
        'Button15
        '
        Me.Button15.ForeColor = System.Drawing.Color.Blue
        Me.Button15.Location = New System.Drawing.Point(272, 48)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(24, 23)
        Me.Button15.TabIndex = 28
        Me.Button15.Text = "......................"
        '
        'Button16
        '
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(296, 48)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(24, 23)
        Me.Button16.TabIndex = 29
        Me.Button16.Text = "テスト"
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox7.Location = New System.Drawing.Point(32, 56)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(192, 12)
        Me.TextBox7.TabIndex = 30
        Me.TextBox7.Text = "TextBox7"
        '
        'ComboBox14
        '
        Me.ComboBox14.Location = New System.Drawing.Point(184, 16)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(48, 20)
        Me.ComboBox14.TabIndex = 31
        Me.ComboBox14.Text = "ComboBox14"
        '
        'ComboBox15
        '
        Me.ComboBox15.Location = New System.Drawing.Point(248, 16)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(32, 20)
        Me.ComboBox15.TabIndex = 32
        Me.ComboBox15.Text = "ComboBox15"
        '
        'ComboBox16
        '
        Me.ComboBox16.Location = New System.Drawing.Point(280, 16)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(40, 20)
        Me.ComboBox16.TabIndex = 33
        Me.ComboBox16.Text = "ComboBox16"
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(320, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 16)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "分"
        '
        'Button17
        '
        Me.Button17.ForeColor = System.Drawing.Color.Blue
        Me.Button17.Location = New System.Drawing.Point(272, 48)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(24, 23)
        Me.Button17.TabIndex = 35
        Me.Button17.Text = ".........."
        '
        'Button18
        '
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(296, 48)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(24, 23)
        Me.Button18.TabIndex = 36
        Me.Button18.Text = "テスト"
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(232, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 16)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "時"
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(232, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 16)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "時"
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(232, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 16)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "時"
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox8.Location = New System.Drawing.Point(32, 56)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(192, 12)
        Me.TextBox8.TabIndex = 40
        Me.TextBox8.Text = "TextBox8"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.DomainUpDown2)
        Me.GroupBox9.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox9.Controls.Add(Me.CheckBox12)
        Me.GroupBox9.Controls.Add(Me.CheckBox11)
        Me.GroupBox9.Controls.Add(Me.RichTextBox3)
        Me.GroupBox9.Controls.Add(Me.ComboBox11)
        Me.GroupBox9.Controls.Add(Me.Label14)
        Me.GroupBox9.Controls.Add(Me.ComboBox12)
        Me.GroupBox9.Controls.Add(Me.ComboBox13)
        Me.GroupBox9.Controls.Add(Me.Label11)
        Me.GroupBox9.Controls.Add(Me.Button15)
        Me.GroupBox9.Controls.Add(Me.Button16)
        Me.GroupBox9.Controls.Add(Me.TextBox7)
        Me.GroupBox9.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox9.Location = New System.Drawing.Point(8, 120)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(376, 112)
        Me.GroupBox9.TabIndex = 41
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "指定時間アラーム音とスーパ文字設定2"
        '
        'DomainUpDown2
        '
        Me.DomainUpDown2.Location = New System.Drawing.Point(8, 16)
        Me.DomainUpDown2.Name = "DomainUpDown2"
        Me.DomainUpDown2.Size = New System.Drawing.Size(56, 19)
        Me.DomainUpDown2.TabIndex = 56
        Me.DomainUpDown2.Text = "DomainUpDown2"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(72, 16)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(112, 19)
        Me.DateTimePicker2.TabIndex = 55
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(8, 72)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox12.TabIndex = 52
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(8, 48)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox11.TabIndex = 51
        '
        'RichTextBox3
        '
        Me.RichTextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox3.Location = New System.Drawing.Point(32, 72)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.Size = New System.Drawing.Size(332, 32)
        Me.RichTextBox3.TabIndex = 48
        Me.RichTextBox3.Text = "RichTextBox3"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.DomainUpDown3)
        Me.GroupBox10.Controls.Add(Me.DateTimePicker3)
        Me.GroupBox10.Controls.Add(Me.CheckBox14)
        Me.GroupBox10.Controls.Add(Me.CheckBox13)
        Me.GroupBox10.Controls.Add(Me.RichTextBox4)
        Me.GroupBox10.Controls.Add(Me.ComboBox14)
        Me.GroupBox10.Controls.Add(Me.Label15)
        Me.GroupBox10.Controls.Add(Me.ComboBox15)
        Me.GroupBox10.Controls.Add(Me.ComboBox16)
        Me.GroupBox10.Controls.Add(Me.Label12)
        Me.GroupBox10.Controls.Add(Me.TextBox8)
        Me.GroupBox10.Controls.Add(Me.Button17)
        Me.GroupBox10.Controls.Add(Me.Button18)
        Me.GroupBox10.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox10.Location = New System.Drawing.Point(8, 232)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(376, 112)
        Me.GroupBox10.TabIndex = 42
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "指定時間アラーム音とスーパ文字設定3"
        '
        'DomainUpDown3
        '
        Me.DomainUpDown3.Location = New System.Drawing.Point(8, 16)
        Me.DomainUpDown3.Name = "DomainUpDown3"
        Me.DomainUpDown3.Size = New System.Drawing.Size(56, 19)
        Me.DomainUpDown3.TabIndex = 56
        Me.DomainUpDown3.Text = "DomainUpDown3"
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.Location = New System.Drawing.Point(72, 16)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(112, 19)
        Me.DateTimePicker3.TabIndex = 55
        '
        'CheckBox14
        '
        Me.CheckBox14.Location = New System.Drawing.Point(8, 72)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox14.TabIndex = 54
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(8, 48)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox13.TabIndex = 53
        '
        'RichTextBox4
        '
        Me.RichTextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox4.Location = New System.Drawing.Point(32, 72)
        Me.RichTextBox4.Name = "RichTextBox4"
        Me.RichTextBox4.Size = New System.Drawing.Size(332, 32)
        Me.RichTextBox4.TabIndex = 49
        Me.RichTextBox4.Text = "RichTextBox4"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.DomainUpDown4)
        Me.GroupBox11.Controls.Add(Me.CheckBox16)
        Me.GroupBox11.Controls.Add(Me.CheckBox15)
        Me.GroupBox11.Controls.Add(Me.RichTextBox5)
        Me.GroupBox11.Controls.Add(Me.ComboBox8)
        Me.GroupBox11.Controls.Add(Me.Label13)
        Me.GroupBox11.Controls.Add(Me.ComboBox9)
        Me.GroupBox11.Controls.Add(Me.ComboBox10)
        Me.GroupBox11.Controls.Add(Me.Label10)
        Me.GroupBox11.Controls.Add(Me.Button13)
        Me.GroupBox11.Controls.Add(Me.Button14)
        Me.GroupBox11.Controls.Add(Me.TextBox6)
        Me.GroupBox11.Controls.Add(Me.DateTimePicker4)
        Me.GroupBox11.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox11.Location = New System.Drawing.Point(8, 344)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(376, 112)
        Me.GroupBox11.TabIndex = 43
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "指定時間アラーム音とスーパ文字設定4"
        '
        'DomainUpDown4
        '
        Me.DomainUpDown4.Location = New System.Drawing.Point(8, 16)
        Me.DomainUpDown4.Name = "DomainUpDown4"
        Me.DomainUpDown4.Size = New System.Drawing.Size(56, 19)
        Me.DomainUpDown4.TabIndex = 57
        Me.DomainUpDown4.Text = "DomainUpDown4"
        '
        'CheckBox16
        '
        Me.CheckBox16.Location = New System.Drawing.Point(8, 72)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox16.TabIndex = 54
        '
        'CheckBox15
        '
        Me.CheckBox15.Location = New System.Drawing.Point(8, 48)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox15.TabIndex = 53
        '
        'RichTextBox5
        '
        Me.RichTextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox5.Location = New System.Drawing.Point(32, 72)
        Me.RichTextBox5.Name = "RichTextBox5"
        Me.RichTextBox5.Size = New System.Drawing.Size(332, 32)
        Me.RichTextBox5.TabIndex = 50
        Me.RichTextBox5.Text = "RichTextBox5"
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.Location = New System.Drawing.Point(72, 16)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Size = New System.Drawing.Size(112, 19)
        Me.DateTimePicker4.TabIndex = 56
        '
        'RichTextBox6
        '
        Me.RichTextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox6.Location = New System.Drawing.Point(25, 64)
        Me.RichTextBox6.Name = "RichTextBox6"
        Me.RichTextBox6.Size = New System.Drawing.Size(335, 32)
        Me.RichTextBox6.TabIndex = 47
        Me.RichTextBox6.Text = "RichTextBox6"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.CheckBox4)
        Me.GroupBox14.Controls.Add(Me.CheckBox3)
        Me.GroupBox14.Controls.Add(Me.RichTextBox6)
        Me.GroupBox14.Controls.Add(Me.TextBox2)
        Me.GroupBox14.Controls.Add(Me.Button2)
        Me.GroupBox14.Controls.Add(Me.Button7)
        Me.GroupBox14.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox14.Location = New System.Drawing.Point(8, 120)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(376, 112)
        Me.GroupBox14.TabIndex = 48
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "定刻30分アラーム音とスーパ文字設定"
        '
        'CheckBox4
        '
        Me.CheckBox4.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox4.Location = New System.Drawing.Point(8, 64)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox4.TabIndex = 50
        '
        'CheckBox3
        '
        Me.CheckBox3.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox3.Location = New System.Drawing.Point(8, 24)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox3.TabIndex = 49
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.CheckBox6)
        Me.GroupBox15.Controls.Add(Me.CheckBox5)
        Me.GroupBox15.Controls.Add(Me.RichTextBox7)
        Me.GroupBox15.Controls.Add(Me.TextBox5)
        Me.GroupBox15.Controls.Add(Me.Button5)
        Me.GroupBox15.Controls.Add(Me.Button8)
        Me.GroupBox15.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox15.Location = New System.Drawing.Point(8, 232)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(376, 112)
        Me.GroupBox15.TabIndex = 49
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "定刻45分アラーム音とスーパ文字設定"
        '
        'CheckBox6
        '
        Me.CheckBox6.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox6.Location = New System.Drawing.Point(8, 64)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox6.TabIndex = 52
        '
        'CheckBox5
        '
        Me.CheckBox5.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox5.Location = New System.Drawing.Point(8, 24)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox5.TabIndex = 51
        '
        'RichTextBox7
        '
        Me.RichTextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox7.Location = New System.Drawing.Point(25, 64)
        Me.RichTextBox7.Name = "RichTextBox7"
        Me.RichTextBox7.Size = New System.Drawing.Size(335, 32)
        Me.RichTextBox7.TabIndex = 48
        Me.RichTextBox7.Text = "RichTextBox7"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.CheckBox8)
        Me.GroupBox16.Controls.Add(Me.CheckBox7)
        Me.GroupBox16.Controls.Add(Me.RichTextBox8)
        Me.GroupBox16.Controls.Add(Me.TextBox1)
        Me.GroupBox16.Controls.Add(Me.Button1)
        Me.GroupBox16.Controls.Add(Me.Button9)
        Me.GroupBox16.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox16.Location = New System.Drawing.Point(8, 344)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(376, 112)
        Me.GroupBox16.TabIndex = 50
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "定刻60分アラーム音とスーパ文字設定"
        '
        'CheckBox8
        '
        Me.CheckBox8.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox8.Location = New System.Drawing.Point(8, 64)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox8.TabIndex = 52
        '
        'CheckBox7
        '
        Me.CheckBox7.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox7.Location = New System.Drawing.Point(8, 24)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox7.TabIndex = 51
        '
        'RichTextBox8
        '
        Me.RichTextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox8.Location = New System.Drawing.Point(25, 64)
        Me.RichTextBox8.Name = "RichTextBox8"
        Me.RichTextBox8.Size = New System.Drawing.Size(335, 32)
        Me.RichTextBox8.TabIndex = 48
        Me.RichTextBox8.Text = "RichTextBox8"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CheckBox17)
        Me.GroupBox6.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox6.Location = New System.Drawing.Point(8, 328)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(288, 48)
        Me.GroupBox6.TabIndex = 51
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "手前表示"
        '
        'CheckBox17
        '
        Me.CheckBox17.ForeColor = System.Drawing.Color.Black
        Me.CheckBox17.Location = New System.Drawing.Point(8, 16)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(120, 24)
        Me.CheckBox17.TabIndex = 0
        Me.CheckBox17.Text = "常に手前に表示"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.RadioButton10)
        Me.GroupBox12.Controls.Add(Me.RadioButton9)
        Me.GroupBox12.Controls.Add(Me.Label3)
        Me.GroupBox12.Controls.Add(Me.ComboBox1)
        Me.GroupBox12.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox12.Location = New System.Drawing.Point(8, 232)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(288, 48)
        Me.GroupBox12.TabIndex = 52
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "スーパ文字表示秒"
        '
        'RadioButton10
        '
        Me.RadioButton10.ForeColor = System.Drawing.Color.Black
        Me.RadioButton10.Location = New System.Drawing.Point(176, 16)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(80, 24)
        Me.RadioButton10.TabIndex = 3
        Me.RadioButton10.Text = "左にスライド"
        '
        'RadioButton9
        '
        Me.RadioButton9.ForeColor = System.Drawing.Color.Black
        Me.RadioButton9.Location = New System.Drawing.Point(88, 15)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.TabIndex = 2
        Me.RadioButton9.Text = "右にスライド"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(50, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "秒"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(8, 16)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(40, 20)
        Me.ComboBox1.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(392, 480)
        Me.TabControl1.TabIndex = 53
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox14)
        Me.TabPage1.Controls.Add(Me.GroupBox15)
        Me.TabPage1.Controls.Add(Me.GroupBox16)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(384, 455)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "定刻指定"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Controls.Add(Me.GroupBox11)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(384, 455)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "指定時間"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox18)
        Me.TabPage4.Controls.Add(Me.GroupBox17)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(384, 455)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "電源管理"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.CheckBox18)
        Me.GroupBox18.Controls.Add(Me.CheckBox19)
        Me.GroupBox18.Controls.Add(Me.CheckBox20)
        Me.GroupBox18.Location = New System.Drawing.Point(8, 128)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(80, 96)
        Me.GroupBox18.TabIndex = 10
        Me.GroupBox18.TabStop = False
        '
        'CheckBox18
        '
        Me.CheckBox18.Location = New System.Drawing.Point(8, 16)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(64, 24)
        Me.CheckBox18.TabIndex = 7
        Me.CheckBox18.Text = "休止"
        '
        'CheckBox19
        '
        Me.CheckBox19.Location = New System.Drawing.Point(8, 40)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(64, 24)
        Me.CheckBox19.TabIndex = 8
        Me.CheckBox19.Text = "電源断"
        '
        'CheckBox20
        '
        Me.CheckBox20.Location = New System.Drawing.Point(8, 64)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(69, 24)
        Me.CheckBox20.TabIndex = 9
        Me.CheckBox20.Text = "再起動"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label17)
        Me.GroupBox17.Controls.Add(Me.Button20)
        Me.GroupBox17.Controls.Add(Me.Label16)
        Me.GroupBox17.Controls.Add(Me.Label9)
        Me.GroupBox17.Controls.Add(Me.ComboBox20)
        Me.GroupBox17.Controls.Add(Me.ComboBox19)
        Me.GroupBox17.Controls.Add(Me.ComboBox18)
        Me.GroupBox17.Location = New System.Drawing.Point(88, 128)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(288, 96)
        Me.GroupBox17.TabIndex = 1
        Me.GroupBox17.TabStop = False
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.Color.Firebrick
        Me.Label17.Location = New System.Drawing.Point(8, 56)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(160, 32)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Label17"
        '
        'Button20
        '
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Location = New System.Drawing.Point(192, 64)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(88, 23)
        Me.Button20.TabIndex = 5
        Me.Button20.Text = "設定キャンセル"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(152, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 16)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "分"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(56, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 16)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "時"
        '
        'ComboBox20
        '
        Me.ComboBox20.Location = New System.Drawing.Point(112, 32)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(40, 20)
        Me.ComboBox20.TabIndex = 2
        Me.ComboBox20.Text = "ComboBox20"
        '
        'ComboBox19
        '
        Me.ComboBox19.Location = New System.Drawing.Point(72, 32)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(40, 20)
        Me.ComboBox19.TabIndex = 1
        Me.ComboBox19.Text = "ComboBox19"
        '
        'ComboBox18
        '
        Me.ComboBox18.Location = New System.Drawing.Point(8, 32)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(48, 20)
        Me.ComboBox18.TabIndex = 0
        Me.ComboBox18.Text = "ComboBox18"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(352, 56)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Label5"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox19)
        Me.TabPage3.Controls.Add(Me.GroupBox13)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.GroupBox12)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(384, 455)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "共通項目"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label19)
        Me.GroupBox19.Controls.Add(Me.Label18)
        Me.GroupBox19.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox19.Location = New System.Drawing.Point(8, 376)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(288, 56)
        Me.GroupBox19.TabIndex = 54
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "時刻修正間隔"
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(64, Byte))
        Me.Label18.Location = New System.Drawing.Point(56, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 23)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "時間"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(8, 24)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(48, 19)
        Me.NumericUpDown1.TabIndex = 0
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label4)
        Me.GroupBox13.Controls.Add(Me.ComboBox17)
        Me.GroupBox13.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox13.Location = New System.Drawing.Point(8, 280)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(288, 48)
        Me.GroupBox13.TabIndex = 53
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "音リピート回数"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(48, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "回"
        '
        'ComboBox17
        '
        Me.ComboBox17.Location = New System.Drawing.Point(8, 16)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(40, 20)
        Me.ComboBox17.TabIndex = 0
        Me.ComboBox17.Text = "ComboBox17"
        '
        'Label19
        '
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(104, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(176, 23)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "*0時間の場合は時刻修正なし"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(406, 524)
        Me.ContextMenu = Me.ContextMenu1
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.TabControl1)
        Me.ForeColor = System.Drawing.Color.Blue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "clocka オプション"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
