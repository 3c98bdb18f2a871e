Partial Public Class Form1
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "Protein (g)"
        Me.DataGridTextBoxColumn3.MappingName = "Protein"
        Me.DataGridTextBoxColumn3.ReadOnly = True
        Me.DataGridTextBoxColumn3.Width = 75
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Format = ""
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = "Fett (g)"
        Me.DataGridTextBoxColumn4.MappingName = "Fett"
        Me.DataGridTextBoxColumn4.ReadOnly = True
        Me.DataGridTextBoxColumn4.Width = 55
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(16, 304)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(48, 16)
        Me.Label56.TabIndex = 0
        Me.Label56.Text = "Namn"
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(176, 360)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(40, 16)
        Me.Label60.TabIndex = 4
        Me.Label60.Text = "Fett"
        '
        'TabPage7
        '
        Me.TabPage7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage7.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox49, Me.NumericUpDown4, Me.Label67, Me.Button20, Me.Label66, Me.Label65, Me.TextBox34, Me.TextBox31, Me.GroupBox1})
        Me.TabPage7.ImageIndex = 7
        Me.TabPage7.Location = New System.Drawing.Point(4, 46)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(512, 422)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Träningsformer"
        Me.TabPage7.ToolTipText = "Träningsformer"
        '
        'TextBox49
        '
        Me.TextBox49.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox49.ForeColor = System.Drawing.Color.Transparent
        Me.TextBox49.Location = New System.Drawing.Point(144, 360)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.ReadOnly = True
        Me.TextBox49.Size = New System.Drawing.Size(32, 13)
        Me.TextBox49.TabIndex = 18
        Me.TextBox49.Text = ""
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Enabled = False
        Me.NumericUpDown4.Location = New System.Drawing.Point(376, 328)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(112, 20)
        Me.NumericUpDown4.TabIndex = 11
        Me.NumericUpDown4.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(376, 304)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(128, 16)
        Me.Label67.TabIndex = 14
        Me.Label67.Text = "Längd på pass (minuter)"
        '
        'Button20
        '
        Me.Button20.Enabled = False
        Me.Button20.Image = CType(resources.GetObject("Button20.Image"), System.Drawing.Bitmap)
        Me.Button20.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button20.Location = New System.Drawing.Point(376, 360)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(112, 48)
        Me.Button20.TabIndex = 12
        Me.Button20.Text = "Lägg till dagens träning"
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(16, 360)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(112, 16)
        Me.Label66.TabIndex = 10
        Me.Label66.Text = "Energiåtgång (kcal)"
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(16, 304)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(40, 23)
        Me.Label65.TabIndex = 9
        Me.Label65.Text = "Namn"
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(16, 328)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.ReadOnly = True
        Me.TextBox34.Size = New System.Drawing.Size(312, 20)
        Me.TextBox34.TabIndex = 9
        Me.TextBox34.Text = ""
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(16, 384)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.ReadOnly = True
        Me.TextBox31.Size = New System.Drawing.Size(64, 20)
        Me.TextBox31.TabIndex = 10
        Me.TextBox31.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox15, Me.ExtendedDataGrid2, Me.Button19, Me.Button18, Me.Button17})
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(496, 288)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Träningsformer och dess energiåtgång (kcal per timme)"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox41, Me.RadioButton11, Me.RadioButton12, Me.CheckBox9})
        Me.GroupBox15.Location = New System.Drawing.Point(8, 200)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(480, 48)
        Me.GroupBox15.TabIndex = 18
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Filter"
        '
        'TextBox41
        '
        Me.TextBox41.Enabled = False
        Me.TextBox41.Location = New System.Drawing.Point(360, 16)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(104, 20)
        Me.TextBox41.TabIndex = 5
        Me.TextBox41.Text = ""
        '
        'RadioButton11
        '
        Me.RadioButton11.Enabled = False
        Me.RadioButton11.Location = New System.Drawing.Point(288, 16)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(72, 24)
        Me.RadioButton11.TabIndex = 4
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "innehåller"
        '
        'RadioButton12
        '
        Me.RadioButton12.Checked = True
        Me.RadioButton12.Enabled = False
        Me.RadioButton12.Location = New System.Drawing.Point(200, 16)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(80, 24)
        Me.RadioButton12.TabIndex = 3
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "börjar med"
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(16, 16)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(176, 24)
        Me.CheckBox9.TabIndex = 2
        Me.CheckBox9.Text = "Visa bara träningsformer som"
        '
        'ExtendedDataGrid2
        '
        Me.ExtendedDataGrid2.CaptionVisible = False
        Me.ExtendedDataGrid2.DataMember = ""
        Me.ExtendedDataGrid2.FullRowSelect = True
        Me.ExtendedDataGrid2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtendedDataGrid2.Location = New System.Drawing.Point(8, 16)
        Me.ExtendedDataGrid2.Name = "ExtendedDataGrid2"
        Me.ExtendedDataGrid2.ReadOnly = True
        Me.ExtendedDataGrid2.RowHeadersVisible = False
        Me.ExtendedDataGrid2.Size = New System.Drawing.Size(480, 176)
        Me.ExtendedDataGrid2.TabIndex = 1
        Me.ExtendedDataGrid2.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.ExtendedDataGridTableStyle2})
        '
        'ExtendedDataGridTableStyle2
        '
        Me.ExtendedDataGridTableStyle2.AlternatingBackColor = System.Drawing.Color.AliceBlue
        Me.ExtendedDataGridTableStyle2.DataGrid = Me.ExtendedDataGrid2
        Me.ExtendedDataGridTableStyle2.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn5, Me.DataGridTextBoxColumn6})
        Me.ExtendedDataGridTableStyle2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtendedDataGridTableStyle2.MappingName = "Motion"
        Me.ExtendedDataGridTableStyle2.PreferredColumnWidth = 0
        Me.ExtendedDataGridTableStyle2.PreferredRowHeight = 11
        Me.ExtendedDataGridTableStyle2.ReadOnly = True
        Me.ExtendedDataGridTableStyle2.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Format = ""
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = "Namn"
        Me.DataGridTextBoxColumn5.MappingName = "Namn"
        Me.DataGridTextBoxColumn5.ReadOnly = True
        Me.DataGridTextBoxColumn5.Width = 405
        '
        'DataGridTextBoxColumn6
        '
        Me.DataGridTextBoxColumn6.Format = ""
        Me.DataGridTextBoxColumn6.FormatInfo = Nothing
        Me.DataGridTextBoxColumn6.HeaderText = "Kcal"
        Me.DataGridTextBoxColumn6.MappingName = "Kcal"
        Me.DataGridTextBoxColumn6.ReadOnly = True
        Me.DataGridTextBoxColumn6.Width = 55
        '
        'Button19
        '
        Me.Button19.Enabled = False
        Me.Button19.Image = CType(resources.GetObject("Button19.Image"), System.Drawing.Bitmap)
        Me.Button19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button19.Location = New System.Drawing.Point(328, 256)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(160, 24)
        Me.Button19.TabIndex = 8
        Me.Button19.Text = "Ta bort markerad"
        '
        'Button18
        '
        Me.Button18.Enabled = False
        Me.Button18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Bitmap)
        Me.Button18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button18.Location = New System.Drawing.Point(168, 256)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(152, 24)
        Me.Button18.TabIndex = 7
        Me.Button18.Text = "Skriv in ny"
        '
        'Button17
        '
        Me.Button17.Image = CType(resources.GetObject("Button17.Image"), System.Drawing.Bitmap)
        Me.Button17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button17.Location = New System.Drawing.Point(8, 256)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(152, 24)
        Me.Button17.TabIndex = 6
        Me.Button17.Text = "Visa"
        '
        'TabPage9
        '
        Me.TabPage9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage9.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox45, Me.GroupBox17, Me.TextBox43, Me.TextBox42, Me.TextBox39, Me.TextBox38, Me.TextBox29, Me.PictureBox1, Me.Button40, Me.Button26, Me.Button25, Me.Button24, Me.ListView4, Me.PictureBox2, Me.Button41})
        Me.TabPage9.ImageIndex = 8
        Me.TabPage9.Location = New System.Drawing.Point(4, 46)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(512, 422)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Träningsdagbok"
        Me.TabPage9.ToolTipText = "Dagbok"
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(400, 288)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.ReadOnly = True
        Me.TextBox45.Size = New System.Drawing.Size(88, 20)
        Me.TextBox45.TabIndex = 17
        Me.TextBox45.Text = ""
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button50, Me.Label47, Me.NumericUpDown24, Me.NumericUpDown25, Me.NumericUpDown26, Me.NumericUpDown27, Me.NumericUpDown28, Me.NumericUpDown29, Me.CheckBox14, Me.ComboBox2, Me.Button45, Me.CheckBox10})
        Me.GroupBox17.Location = New System.Drawing.Point(16, 200)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(472, 80)
        Me.GroupBox17.TabIndex = 2
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Filter"
        '
        'Button50
        '
        Me.Button50.Image = CType(resources.GetObject("Button50.Image"), System.Drawing.Bitmap)
        Me.Button50.Location = New System.Drawing.Point(440, 48)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(24, 24)
        Me.Button50.TabIndex = 12
        '
        'Label47
        '
        Me.Label47.Enabled = False
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(280, 48)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(8, 24)
        Me.Label47.TabIndex = 105
        Me.Label47.Text = "-"
        '
        'NumericUpDown24
        '
        Me.NumericUpDown24.Enabled = False
        Me.NumericUpDown24.Location = New System.Drawing.Point(392, 48)
        Me.NumericUpDown24.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NumericUpDown24.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown24.Name = "NumericUpDown24"
        Me.NumericUpDown24.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown24.TabIndex = 11
        Me.NumericUpDown24.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown25
        '
        Me.NumericUpDown25.Enabled = False
        Me.NumericUpDown25.Location = New System.Drawing.Point(352, 48)
        Me.NumericUpDown25.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDown25.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown25.Name = "NumericUpDown25"
        Me.NumericUpDown25.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown25.TabIndex = 10
        Me.NumericUpDown25.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown26
        '
        Me.NumericUpDown26.Enabled = False
        Me.NumericUpDown26.Location = New System.Drawing.Point(296, 48)
        Me.NumericUpDown26.Maximum = New Decimal(New Integer() {2999, 0, 0, 0})
        Me.NumericUpDown26.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.NumericUpDown26.Name = "NumericUpDown26"
        Me.NumericUpDown26.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDown26.TabIndex = 9
        Me.NumericUpDown26.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'NumericUpDown27
        '
        Me.NumericUpDown27.Enabled = False
        Me.NumericUpDown27.Location = New System.Drawing.Point(232, 48)
        Me.NumericUpDown27.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NumericUpDown27.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown27.Name = "NumericUpDown27"
        Me.NumericUpDown27.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown27.TabIndex = 8
        Me.NumericUpDown27.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown28
        '
        Me.NumericUpDown28.Enabled = False
        Me.NumericUpDown28.Location = New System.Drawing.Point(192, 48)
        Me.NumericUpDown28.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDown28.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown28.Name = "NumericUpDown28"
        Me.NumericUpDown28.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown28.TabIndex = 7
        Me.NumericUpDown28.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown29
        '
        Me.NumericUpDown29.Enabled = False
        Me.NumericUpDown29.Location = New System.Drawing.Point(136, 48)
        Me.NumericUpDown29.Maximum = New Decimal(New Integer() {2999, 0, 0, 0})
        Me.NumericUpDown29.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.NumericUpDown29.Name = "NumericUpDown29"
        Me.NumericUpDown29.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDown29.TabIndex = 6
        Me.NumericUpDown29.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'CheckBox14
        '
        Me.CheckBox14.Enabled = False
        Me.CheckBox14.Location = New System.Drawing.Point(16, 48)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(120, 24)
        Me.CheckBox14.TabIndex = 5
        Me.CheckBox14.Text = "Visa bara perioden"
        '
        'ComboBox2
        '
        Me.ComboBox2.Enabled = False
        Me.ComboBox2.Location = New System.Drawing.Point(224, 16)
        Me.ComboBox2.MaxDropDownItems = 99
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(208, 21)
        Me.ComboBox2.TabIndex = 3
        '
        'Button45
        '
        Me.Button45.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button45.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button45.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button45.Location = New System.Drawing.Point(440, 16)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(24, 24)
        Me.Button45.TabIndex = 4
        Me.Button45.Text = "?"
        '
        'CheckBox10
        '
        Me.CheckBox10.Enabled = False
        Me.CheckBox10.Location = New System.Drawing.Point(16, 16)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(208, 24)
        Me.CheckBox10.TabIndex = 2
        Me.CheckBox10.Text = "Visa bara inlägg för följande aktivitet:"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(328, 288)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.ReadOnly = True
        Me.TextBox43.Size = New System.Drawing.Size(64, 20)
        Me.TextBox43.TabIndex = 16
        Me.TextBox43.Text = ""
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(176, 288)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.ReadOnly = True
        Me.TextBox42.Size = New System.Drawing.Size(144, 20)
        Me.TextBox42.TabIndex = 15
        Me.TextBox42.Text = ""
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(96, 288)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.ReadOnly = True
        Me.TextBox39.Size = New System.Drawing.Size(72, 20)
        Me.TextBox39.TabIndex = 14
        Me.TextBox39.Text = ""
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(16, 288)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.ReadOnly = True
        Me.TextBox38.Size = New System.Drawing.Size(72, 20)
        Me.TextBox38.TabIndex = 13
        Me.TextBox38.Text = ""
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(16, 320)
        Me.TextBox29.Multiline = True
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.ReadOnly = True
        Me.TextBox29.Size = New System.Drawing.Size(376, 56)
        Me.TextBox29.TabIndex = 18
        Me.TextBox29.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Bitmap)
        Me.PictureBox1.Location = New System.Drawing.Point(32, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(456, 176)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'Button40
        '
        Me.Button40.Image = CType(resources.GetObject("Button40.Image"), System.Drawing.Bitmap)
        Me.Button40.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button40.Location = New System.Drawing.Point(16, 384)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(120, 32)
        Me.Button40.TabIndex = 20
        Me.Button40.Text = "Öppna dagboken"
        Me.Button40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button26
        '
        Me.Button26.Enabled = False
        Me.Button26.Image = CType(resources.GetObject("Button26.Image"), System.Drawing.Bitmap)
        Me.Button26.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button26.Location = New System.Drawing.Point(400, 384)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(88, 32)
        Me.Button26.TabIndex = 23
        Me.Button26.Text = "Radera allt"
        Me.Button26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button25
        '
        Me.Button25.Enabled = False
        Me.Button25.Image = CType(resources.GetObject("Button25.Image"), System.Drawing.Bitmap)
        Me.Button25.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button25.Location = New System.Drawing.Point(280, 384)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(112, 32)
        Me.Button25.TabIndex = 22
        Me.Button25.Text = "Ta bort markerat"
        Me.Button25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button24
        '
        Me.Button24.Enabled = False
        Me.Button24.Image = CType(resources.GetObject("Button24.Image"), System.Drawing.Bitmap)
        Me.Button24.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button24.Location = New System.Drawing.Point(144, 384)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(128, 32)
        Me.Button24.TabIndex = 21
        Me.Button24.Text = "Lägg till nytt inlägg"
        Me.Button24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListView4
        '
        Me.ListView4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView4.FullRowSelect = True
        Me.ListView4.GridLines = True
        Me.ListView4.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView4.Location = New System.Drawing.Point(32, 16)
        Me.ListView4.MultiSelect = False
        Me.ListView4.Name = "ListView4"
        Me.ListView4.Size = New System.Drawing.Size(464, 176)
        Me.ListView4.TabIndex = 1
        Me.ListView4.View = System.Windows.Forms.View.Details
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Bitmap)
        Me.PictureBox2.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(40, 184)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Button41
        '
        Me.Button41.Enabled = False
        Me.Button41.Image = CType(resources.GetObject("Button41.Image"), System.Drawing.Bitmap)
        Me.Button41.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button41.Location = New System.Drawing.Point(400, 320)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(88, 56)
        Me.Button41.TabIndex = 19
        Me.Button41.Text = "Diagram"
        Me.Button41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(38, 39)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem9, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6, Me.MenuItem7, Me.MenuItem8, Me.MenuItem2})
        Me.MenuItem1.Text = "&Arkiv"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 0
        Me.MenuItem6.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.MenuItem6.Text = "&Ladda in inställningar"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.MenuItem7.Text = "&Spara inställningar"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "-"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Shortcut = System.Windows.Forms.Shortcut.AltF4
        Me.MenuItem2.Text = "&Avsluta"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 1
        Me.MenuItem9.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem10, Me.MenuItem11, Me.MenuItem13, Me.MenuItem12, Me.MenuItem14, Me.MenuItem15, Me.MenuItem16, Me.MenuItem17, Me.MenuItem18, Me.MenuItem19, Me.MenuItem20, Me.MenuItem22, Me.MenuItem21, Me.MenuItem28, Me.MenuItem27})
        Me.MenuItem9.Text = "&Visa"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 0
        Me.MenuItem10.Text = "Start"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 1
        Me.MenuItem11.Text = "Viktplan"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 2
        Me.MenuItem13.Text = "Kost"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 3
        Me.MenuItem12.Text = "Viktlogg"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 4
        Me.MenuItem14.Text = "Dagens intag"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 5
        Me.MenuItem15.Text = "Dagens träning"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 6
        Me.MenuItem16.Text = "Livsmedel"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 7
        Me.MenuItem17.Text = "Träningsformer"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 8
        Me.MenuItem18.Text = "Träningsdagbok"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 9
        Me.MenuItem19.Text = "-"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 10
        Me.MenuItem20.Text = "Ikoner"
        '
        'MenuItem22
        '
        Me.MenuItem22.Checked = True
        Me.MenuItem22.Index = 11
        Me.MenuItem22.Text = "Ikoner och text"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 12
        Me.MenuItem21.Text = "Enbart text"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 13
        Me.MenuItem28.Text = "-"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 14
        Me.MenuItem27.Text = "Popup-förklaringar"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem5, Me.MenuItem26, Me.MenuItem25, Me.MenuItem23})
        Me.MenuItem3.Text = "&Hjälp"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "Om programmet"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "Gå till hemsidan"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 2
        Me.MenuItem26.Text = "Skicka felanmälan"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 3
        Me.MenuItem25.Text = "-"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 4
        Me.MenuItem23.Shortcut = System.Windows.Forms.Shortcut.CtrlG
        Me.MenuItem23.Text = "Kom igång-&guide"
        '
        'db2index
        '
        Me.db2index.Name = "db2index"
        Me.db2index.TabIndex = 0
        Me.db2index.Text = ""
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 475)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(522, 24)
        Me.StatusBar1.SizingGrip = False
        Me.StatusBar1.TabIndex = 1
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Width = 425
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel2.Width = 80
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(522, 499)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.StatusBar1, Me.TabControl1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = apptitle
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        CType(Me.ExtendedDataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        CType(Me.ExtendedDataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        CType(Me.NumericUpDown24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
