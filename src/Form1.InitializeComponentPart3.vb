Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()

        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))

        Me.TextBox21.Location = New System.Drawing.Point(200, 136)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.ReadOnly = True
        Me.TextBox21.Size = New System.Drawing.Size(40, 20)
        Me.TextBox21.TabIndex = 6
        Me.TextBox21.Text = "0"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(200, 104)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.Size = New System.Drawing.Size(40, 20)
        Me.TextBox20.TabIndex = 4
        Me.TextBox20.Text = "0"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(200, 72)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.ReadOnly = True
        Me.TextBox19.Size = New System.Drawing.Size(40, 20)
        Me.TextBox19.TabIndex = 2
        Me.TextBox19.Text = "0"
        '
        'ProgressBar5
        '
        Me.ProgressBar5.Location = New System.Drawing.Point(80, 136)
        Me.ProgressBar5.Name = "ProgressBar5"
        Me.ProgressBar5.Size = New System.Drawing.Size(104, 16)
        Me.ProgressBar5.Step = 1
        Me.ProgressBar5.TabIndex = 18
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(80, 72)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(104, 16)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 11
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(24, 72)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(56, 16)
        Me.Label38.TabIndex = 14
        Me.Label38.Text = "Kolhydrat"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(24, 104)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(48, 16)
        Me.Label39.TabIndex = 15
        Me.Label39.Text = "Protein"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(24, 136)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(48, 16)
        Me.Label40.TabIndex = 16
        Me.Label40.Text = "Fett"
        '
        'ProgressBar3
        '
        Me.ProgressBar3.Location = New System.Drawing.Point(80, 104)
        Me.ProgressBar3.Name = "ProgressBar3"
        Me.ProgressBar3.Size = New System.Drawing.Size(104, 16)
        Me.ProgressBar3.Step = 1
        Me.ProgressBar3.TabIndex = 13
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(16, 24)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(48, 24)
        Me.RadioButton7.TabIndex = 12
        Me.RadioButton7.Text = "gram"
        '
        'RadioButton6
        '
        Me.RadioButton6.Checked = True
        Me.RadioButton6.Location = New System.Drawing.Point(80, 24)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(48, 24)
        Me.RadioButton6.TabIndex = 13
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "kcal"
        '
        'Button5
        '
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Bitmap)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(160, 176)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(144, 24)
        Me.Button5.TabIndex = 9
        Me.Button5.Text = "Nollställ"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadioButton5, Me.RadioButton4, Me.TextBox18, Me.Label37, Me.Label36, Me.ComboBox1, Me.Button3, Me.Button4})
        Me.GroupBox7.Location = New System.Drawing.Point(336, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(168, 216)
        Me.GroupBox7.TabIndex = 10
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Justera dagens intag"
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(96, 120)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(56, 24)
        Me.RadioButton5.TabIndex = 13
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "kcal"
        '
        'RadioButton4
        '
        Me.RadioButton4.Checked = True
        Me.RadioButton4.Location = New System.Drawing.Point(96, 96)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(56, 24)
        Me.RadioButton4.TabIndex = 12
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "gram"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(16, 112)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(64, 20)
        Me.TextBox18.TabIndex = 11
        Me.TextBox18.Text = ""
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(16, 96)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(80, 40)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "Ange mängd"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(16, 48)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(104, 16)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "Ange näringsämne"
        '
        'ComboBox1
        '
        Me.ComboBox1.Items.AddRange(New Object() {"Kolhydrat", "Protein", "Fett"})
        Me.ComboBox1.Location = New System.Drawing.Point(16, 64)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(96, 21)
        Me.ComboBox1.TabIndex = 10
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Bitmap)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(16, 152)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(144, 24)
        Me.Button3.TabIndex = 14
        Me.Button3.Text = "Lägg till"
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Bitmap)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(16, 176)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(144, 24)
        Me.Button4.TabIndex = 15
        Me.Button4.Text = "Dra ifrån"
        '
        'TabPage8
        '
        Me.TabPage8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage8.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox16, Me.GroupBox12, Me.GroupBox11})
        Me.TabPage8.ImageIndex = 5
        Me.TabPage8.Location = New System.Drawing.Point(4, 46)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(512, 422)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Dagens träning"
        Me.TabPage8.ToolTipText = "Dagens träning"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label75, Me.Label74, Me.NumericUpDown5, Me.CheckBox3, Me.Button23})
        Me.GroupBox16.Location = New System.Drawing.Point(336, 8)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(168, 216)
        Me.GroupBox16.TabIndex = 55
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Alternativ"
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(88, 120)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(38, 23)
        Me.Label75.TabIndex = 51
        Me.Label75.Text = "kcal"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(16, 96)
        Me.Label74.Name = "Label74"
        Me.Label74.TabIndex = 48
        Me.Label74.Text = "Grundförbränning:"
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Enabled = False
        Me.NumericUpDown5.Location = New System.Drawing.Point(16, 120)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown5.TabIndex = 8
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(16, 24)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(136, 48)
        Me.CheckBox3.TabIndex = 7
        Me.CheckBox3.Text = "Dra bort grundförbränning från förbränningskravet"
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.SystemColors.Control
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button23.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button23.Location = New System.Drawing.Point(128, 104)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(24, 24)
        Me.Button23.TabIndex = 9
        Me.Button23.Text = "?"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button48, Me.Label41, Me.NumericUpDown6, Me.NumericUpDown7, Me.NumericUpDown8, Me.NumericUpDown9, Me.NumericUpDown10, Me.NumericUpDown11, Me.CheckBox11, Me.Button35, Me.ListView5, Me.Button32, Me.Button27, Me.Button29})
        Me.GroupBox12.Location = New System.Drawing.Point(8, 232)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(496, 176)
        Me.GroupBox12.TabIndex = 54
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Träningshistorik"
        '
        'Button48
        '
        Me.Button48.Image = CType(resources.GetObject("Button48.Image"), System.Drawing.Bitmap)
        Me.Button48.Location = New System.Drawing.Point(448, 144)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(40, 24)
        Me.Button48.TabIndex = 22
        '
        'Label41
        '
        Me.Label41.Enabled = False
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(288, 144)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(8, 24)
        Me.Label41.TabIndex = 79
        Me.Label41.Text = "-"
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Enabled = False
        Me.NumericUpDown6.Location = New System.Drawing.Point(400, 144)
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NumericUpDown6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown6.TabIndex = 21
        Me.NumericUpDown6.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.Enabled = False
        Me.NumericUpDown7.Location = New System.Drawing.Point(360, 144)
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDown7.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown7.TabIndex = 20
        Me.NumericUpDown7.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown8
        '
        Me.NumericUpDown8.Enabled = False
        Me.NumericUpDown8.Location = New System.Drawing.Point(304, 144)
        Me.NumericUpDown8.Maximum = New Decimal(New Integer() {2999, 0, 0, 0})
        Me.NumericUpDown8.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDown8.TabIndex = 19
        Me.NumericUpDown8.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'NumericUpDown9
        '
        Me.NumericUpDown9.Enabled = False
        Me.NumericUpDown9.Location = New System.Drawing.Point(240, 144)
        Me.NumericUpDown9.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NumericUpDown9.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown9.TabIndex = 18
        Me.NumericUpDown9.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown10
        '
        Me.NumericUpDown10.Enabled = False
        Me.NumericUpDown10.Location = New System.Drawing.Point(200, 144)
        Me.NumericUpDown10.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDown10.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown10.TabIndex = 17
        Me.NumericUpDown10.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown11
        '
        Me.NumericUpDown11.Enabled = False
        Me.NumericUpDown11.Location = New System.Drawing.Point(144, 144)
        Me.NumericUpDown11.Maximum = New Decimal(New Integer() {2999, 0, 0, 0})
        Me.NumericUpDown11.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.NumericUpDown11.Name = "NumericUpDown11"
        Me.NumericUpDown11.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDown11.TabIndex = 16
        Me.NumericUpDown11.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'CheckBox11
        '
        Me.CheckBox11.Enabled = False
        Me.CheckBox11.Location = New System.Drawing.Point(8, 144)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(136, 24)
        Me.CheckBox11.TabIndex = 15
        Me.CheckBox11.Text = "Visa endast perioden"
        '
        'Button35
        '
        Me.Button35.Enabled = False
        Me.Button35.Image = CType(resources.GetObject("Button35.Image"), System.Drawing.Bitmap)
        Me.Button35.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button35.Location = New System.Drawing.Point(344, 64)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(144, 24)
        Me.Button35.TabIndex = 13
        Me.Button35.Text = "Töm historik"
        '
        'ListView5
        '
        Me.ListView5.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ListView5.FullRowSelect = True
        Me.ListView5.GridLines = True
        Me.ListView5.Location = New System.Drawing.Point(8, 16)
        Me.ListView5.MultiSelect = False
        Me.ListView5.Name = "ListView5"
        Me.ListView5.Size = New System.Drawing.Size(328, 120)
        Me.ListView5.Sorting = System.Windows.Forms.SortOrder.Descending
        Me.ListView5.TabIndex = 10
        '
        'Button32
        '
        Me.Button32.Image = CType(resources.GetObject("Button32.Image"), System.Drawing.Bitmap)
        Me.Button32.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button32.Location = New System.Drawing.Point(344, 16)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(144, 24)
        Me.Button32.TabIndex = 11
        Me.Button32.Text = "Visa träningshistorik"
        '
        'Button27
        '
        Me.Button27.Enabled = False
        Me.Button27.Image = CType(resources.GetObject("Button27.Image"), System.Drawing.Bitmap)
        Me.Button27.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button27.Location = New System.Drawing.Point(344, 40)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(144, 24)
        Me.Button27.TabIndex = 12
        Me.Button27.Text = "Justera historik"
        '
        'Button29
        '
        Me.Button29.Enabled = False
        Me.Button29.Image = CType(resources.GetObject("Button29.Image"), System.Drawing.Bitmap)
        Me.Button29.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button29.Location = New System.Drawing.Point(344, 88)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(144, 40)
        Me.Button29.TabIndex = 14
        Me.Button29.Text = "Visa diagram"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button47, Me.Button43, Me.Label72, Me.TextBox33, Me.Label73, Me.Label71, Me.Label69, Me.TextBox32, Me.Label70, Me.TextBox35, Me.Label68, Me.Button21})
        Me.GroupBox11.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(320, 216)
        Me.GroupBox11.TabIndex = 1
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Dagens träning"
        '
        'Button47
        '
        Me.Button47.BackColor = System.Drawing.SystemColors.Control
        Me.Button47.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button47.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button47.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button47.Location = New System.Drawing.Point(264, 88)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(24, 24)
        Me.Button47.TabIndex = 4
        Me.Button47.Text = "?"
        '
        'Button43
        '
        Me.Button43.Image = CType(resources.GetObject("Button43.Image"), System.Drawing.Bitmap)
        Me.Button43.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button43.Location = New System.Drawing.Point(16, 176)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(144, 24)
        Me.Button43.TabIndex = 5
        Me.Button43.Text = "Träningsdetaljer..."
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(216, 120)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(40, 16)
        Me.Label72.TabIndex = 50
        Me.Label72.Text = "kcal"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(160, 120)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.ReadOnly = True
        Me.TextBox33.Size = New System.Drawing.Size(56, 20)
        Me.TextBox33.TabIndex = 3
        Me.TextBox33.Text = ""
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(48, 120)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(112, 16)
        Me.Label73.TabIndex = 48
        Me.Label73.Text = "Återstår:"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(216, 56)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(32, 16)
        Me.Label71.TabIndex = 47
        Me.Label71.Text = "kcal"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(216, 88)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(40, 16)
        Me.Label69.TabIndex = 46
        Me.Label69.Text = "kcal"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(160, 88)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.ReadOnly = True
        Me.TextBox32.Size = New System.Drawing.Size(56, 20)
        Me.TextBox32.TabIndex = 2
        Me.TextBox32.Text = ""
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(48, 88)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(112, 16)
        Me.Label70.TabIndex = 44
        Me.Label70.Text = "Krav enligt viktplan:"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(160, 56)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.ReadOnly = True
        Me.TextBox35.Size = New System.Drawing.Size(56, 20)
        Me.TextBox35.TabIndex = 1
        Me.TextBox35.Text = "0"
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(48, 56)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(96, 16)
        Me.Label68.TabIndex = 42
        Me.Label68.Text = "Förbränt idag:"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button21
        '
        Me.Button21.Image = CType(resources.GetObject("Button21.Image"), System.Drawing.Bitmap)
        Me.Button21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button21.Location = New System.Drawing.Point(160, 176)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(144, 24)
        Me.Button21.TabIndex = 6
        Me.Button21.Text = "Nollställ"
        '
        'TabPage6
        '
        Me.TabPage6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage6.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox48, Me.TextBox47, Me.TextBox46, Me.Label29, Me.TextBox44, Me.NumericUpDown3, Me.Label59, Me.TextBox28, Me.Label58, Me.TextBox27, Me.Label57, Me.Button11, Me.TextBox26, Me.TextBox25, Me.GroupBox9, Me.Label56, Me.Label60})
        Me.TabPage6.ImageIndex = 6
        Me.TabPage6.Location = New System.Drawing.Point(4, 46)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(512, 422)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Livsmedel"
        Me.TabPage6.ToolTipText = "Livsmedel"
        '
        'TextBox48
        '
        Me.TextBox48.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox48.ForeColor = System.Drawing.Color.Transparent
        Me.TextBox48.Location = New System.Drawing.Point(312, 304)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.ReadOnly = True
        Me.TextBox48.Size = New System.Drawing.Size(32, 13)
        Me.TextBox48.TabIndex = 19
        Me.TextBox48.Text = ""
        '
        'TextBox47
        '
        Me.TextBox47.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox47.ForeColor = System.Drawing.Color.Transparent
        Me.TextBox47.Location = New System.Drawing.Point(264, 304)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.ReadOnly = True
        Me.TextBox47.Size = New System.Drawing.Size(32, 13)
        Me.TextBox47.TabIndex = 18
        Me.TextBox47.Text = ""
        '
        'TextBox46
        '
        Me.TextBox46.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox46.ForeColor = System.Drawing.Color.Transparent
        Me.TextBox46.Location = New System.Drawing.Point(216, 304)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.ReadOnly = True
        Me.TextBox46.Size = New System.Drawing.Size(32, 13)
        Me.TextBox46.TabIndex = 17
        Me.TextBox46.Text = ""
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(264, 360)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 16)
        Me.Label29.TabIndex = 16
        Me.Label29.Text = "Kcal"
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(264, 384)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.ReadOnly = True
        Me.TextBox44.Size = New System.Drawing.Size(80, 20)
        Me.TextBox44.TabIndex = 15
        Me.TextBox44.Text = ""
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Enabled = False
        Me.NumericUpDown3.Location = New System.Drawing.Point(376, 328)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(112, 20)
        Me.NumericUpDown3.TabIndex = 13
        Me.NumericUpDown3.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(376, 304)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(96, 16)
        Me.Label59.TabIndex = 12
        Me.Label59.Text = "Portionstorlek  (g)"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(16, 384)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.ReadOnly = True
        Me.TextBox28.Size = New System.Drawing.Size(56, 20)
        Me.TextBox28.TabIndex = 10
        Me.TextBox28.Text = ""
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(16, 360)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(72, 16)
        Me.Label58.TabIndex = 10
        Me.Label58.Text = "Kolhydrater"
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(96, 384)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.ReadOnly = True
        Me.TextBox27.Size = New System.Drawing.Size(56, 20)
        Me.TextBox27.TabIndex = 11
        Me.TextBox27.Text = ""
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(96, 360)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(48, 16)
        Me.Label57.TabIndex = 8
        Me.Label57.Text = "Protein"
        '
        'Button11
        '
        Me.Button11.Enabled = False
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Bitmap)
        Me.Button11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button11.Location = New System.Drawing.Point(376, 360)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(112, 48)
        Me.Button11.TabIndex = 14
        Me.Button11.Text = "Lägg till dagens intag"
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(176, 384)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.ReadOnly = True
        Me.TextBox26.Size = New System.Drawing.Size(56, 20)
        Me.TextBox26.TabIndex = 12
        Me.TextBox26.Text = ""
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(16, 328)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.ReadOnly = True
        Me.TextBox25.Size = New System.Drawing.Size(328, 20)
        Me.TextBox25.TabIndex = 9
        Me.TextBox25.Text = ""
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button39, Me.GroupBox14, Me.Button12, Me.Button9, Me.Button10, Me.ExtendedDataGrid1})
        Me.GroupBox9.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(496, 288)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Livsmedel och dess näringsvärden per 100g"
        '
        'Button39
        '
        Me.Button39.Enabled = False
        Me.Button39.Image = CType(resources.GetObject("Button39.Image"), System.Drawing.Bitmap)
        Me.Button39.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button39.Location = New System.Drawing.Point(368, 256)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(112, 24)
        Me.Button39.TabIndex = 18
        Me.Button39.Text = "Favoriter..."
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox40, Me.RadioButton10, Me.RadioButton9, Me.CheckBox8})
        Me.GroupBox14.Location = New System.Drawing.Point(8, 200)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(480, 48)
        Me.GroupBox14.TabIndex = 17
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Filter"
        '
        'TextBox40
        '
        Me.TextBox40.Enabled = False
        Me.TextBox40.Location = New System.Drawing.Point(360, 16)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(112, 20)
        Me.TextBox40.TabIndex = 5
        Me.TextBox40.Text = ""
        '
        'RadioButton10
        '
        Me.RadioButton10.Checked = True
        Me.RadioButton10.Enabled = False
        Me.RadioButton10.Location = New System.Drawing.Point(288, 16)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(72, 24)
        Me.RadioButton10.TabIndex = 4
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "innehåller"
        '
        'RadioButton9
        '
        Me.RadioButton9.Enabled = False
        Me.RadioButton9.Location = New System.Drawing.Point(200, 16)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(80, 24)
        Me.RadioButton9.TabIndex = 3
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "börjar med"
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(16, 16)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(152, 24)
        Me.CheckBox8.TabIndex = 2
        Me.CheckBox8.Text = "Visa bara livsmedel som"
        '
        'Button12
        '
        Me.Button12.Enabled = False
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Bitmap)
        Me.Button12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button12.Location = New System.Drawing.Point(248, 256)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(112, 24)
        Me.Button12.TabIndex = 8
        Me.Button12.Text = "Ta bort vald"
        '
        'Button9
        '
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Bitmap)
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.Location = New System.Drawing.Point(8, 256)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(112, 24)
        Me.Button9.TabIndex = 6
        Me.Button9.Text = "Visa"
        '
        'Button10
        '
        Me.Button10.Enabled = False
        Me.Button10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Bitmap)
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button10.Location = New System.Drawing.Point(128, 256)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(112, 24)
        Me.Button10.TabIndex = 7
        Me.Button10.Text = "Skriv in ny"
        '
        'ExtendedDataGrid1
        '
        Me.ExtendedDataGrid1.CaptionVisible = False
        Me.ExtendedDataGrid1.DataMember = ""
        Me.ExtendedDataGrid1.FullRowSelect = True
        Me.ExtendedDataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtendedDataGrid1.Location = New System.Drawing.Point(8, 16)
        Me.ExtendedDataGrid1.Name = "ExtendedDataGrid1"
        Me.ExtendedDataGrid1.ReadOnly = True
        Me.ExtendedDataGrid1.RowHeadersVisible = False
        Me.ExtendedDataGrid1.Size = New System.Drawing.Size(480, 176)
        Me.ExtendedDataGrid1.TabIndex = 1
        Me.ExtendedDataGrid1.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.ExtendedDataGridTableStyle1})
        '
        'ExtendedDataGridTableStyle1
        '
        Me.ExtendedDataGridTableStyle1.AlternatingBackColor = System.Drawing.Color.AliceBlue
        Me.ExtendedDataGridTableStyle1.DataGrid = Me.ExtendedDataGrid1
        Me.ExtendedDataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn2, Me.DataGridTextBoxColumn3, Me.DataGridTextBoxColumn4})
        Me.ExtendedDataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtendedDataGridTableStyle1.MappingName = "Mat"
        Me.ExtendedDataGridTableStyle1.PreferredColumnWidth = 0
        Me.ExtendedDataGridTableStyle1.ReadOnly = True
        Me.ExtendedDataGridTableStyle1.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "Namn"
        Me.DataGridTextBoxColumn1.MappingName = "Namn"
        Me.DataGridTextBoxColumn1.ReadOnly = True
        Me.DataGridTextBoxColumn1.Width = 245
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Kolhydrater (g)"
        Me.DataGridTextBoxColumn2.MappingName = "Kolhydrater"
        Me.DataGridTextBoxColumn2.ReadOnly = True
        Me.DataGridTextBoxColumn2.Width = 85
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Format = ""
    End Sub

#End Region


End Class
