<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DEVOIR
    Inherits System.Windows.Forms.Form

    'Form a substitué Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DEVOIR))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.WebClient1 = New System.Net.WebClient
        Me.WebClient2 = New WebClientTls
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.TABLE1 = New System.Windows.Forms.DataGridView
        Me.NB1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NB3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NB2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NB4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Jauge2 = New System.Windows.Forms.ProgressBar
        Me.Label4 = New System.Windows.Forms.Label
        Me.WDMEENU = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TAHMIL1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button10 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.TABLE1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.WDMEENU.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(315, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 19)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "المحتوى :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.UseCompatibleTextRendering = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(7, 99)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(302, 51)
        Me.TextBox2.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(7, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(353, 32)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "****"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.UseCompatibleTextRendering = True
        '
        'WebClient1
        '
        Me.WebClient1.BaseAddress = ""
        Me.WebClient1.CachePolicy = Nothing
        Me.WebClient1.Credentials = Nothing
        Me.WebClient1.Encoding = CType(resources.GetObject("WebClient1.Encoding"), System.Text.Encoding)
        Me.WebClient1.Headers = CType(resources.GetObject("WebClient1.Headers"), System.Net.WebHeaderCollection)
        Me.WebClient1.QueryString = CType(resources.GetObject("WebClient1.QueryString"), System.Collections.Specialized.NameValueCollection)
        Me.WebClient1.UseDefaultCredentials = False
        '
        'WebClient2
        '
        Me.WebClient2.BaseAddress = ""
        Me.WebClient2.CachePolicy = Nothing
        Me.WebClient2.Credentials = Nothing
        Me.WebClient2.Encoding = CType(resources.GetObject("WebClient2.Encoding"), System.Text.Encoding)
        Me.WebClient2.Headers = CType(resources.GetObject("WebClient2.Headers"), System.Net.WebHeaderCollection)
        Me.WebClient2.QueryString = CType(resources.GetObject("WebClient2.QueryString"), System.Collections.Specialized.NameValueCollection)
        Me.WebClient2.UseDefaultCredentials = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Snow
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.ComboBox4)
        Me.Panel1.Controls.Add(Me.ComboBox3)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(194, 172)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(386, 229)
        Me.Panel1.TabIndex = 37
        Me.Panel1.Visible = False
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(315, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 19)
        Me.Label8.TabIndex = 112
        Me.Label8.Text = "المستوى :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.UseCompatibleTextRendering = True
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"السنة 1 متوسط", "السنة 2 متوسط", "السنة 3 متوسط", "السنة 4 متوسط", "السنة 1 آداب", "السنة 1 علوم و تكنولوجيا", "السنة 2 لغات أجنبية", "السنة 2 علوم تجريبية", "السنة 2 رياضيات", "السنة 2 تسيير وإقتصاد", "السنة 2 هندسة مدنية", "السنة 2 هندسة كهربائية", "السنة 2 هندسة ميكانيكية", "السنة 2 صناعة ميكانيكية", "السنة 2 بناء و أشغال عمومية", "السنة 2 تقني رياضي", "السنة 2 هندسة الطرائق", "السنة 2 آداب ع.إنسانية", "السنة 2 علوم دقيقة", "السنة 2 علوم ط.ح", "السنة 3 لغات أجنبية", "السنة 3 علوم ط.ح", "السنة 3 علوم دقيقة", "السنة 3 تسيير وإقتصاد", "السنة 3 هندسة مدنية", "السنة 3 هندسة كهربائية", "السنة 3" & _
                    " هندسة ميكانيكية", "السنة 3 صناعة ميكانيكية", "السنة 3 تقني رياضي", "السنة 3 هندسة الطرائق", "السنة 3 آداب و فلسفة", "السنة 3 علوم تجريبية", "السنة 3 رياضيات"})
        Me.ComboBox4.Location = New System.Drawing.Point(28, 37)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(281, 23)
        Me.ComboBox4.TabIndex = 111
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"رياضيات", "فيزياء ة كيمياء", "علوم طبيعية", "علوم إسلامية", "اللغة العربية", "فلسفة", "تاريخ و جغرافيا", "لغة فرنسية", "لغة انجليزية", "إعلام آلي", "موسيقى", "التربية الفنية", "الكهرباء", "ميكانيك عامة", "التكنولوجيا العامة", "تحليل الصنع", "القانون", "الإحصاء", "المحاسبة", "التربية الإسلامية", "التربية المدنية", "ألمانية", "إسبانية", "هندسة مدنية", "روسية", "إيطالية", "اللغة الأمازيغية", "رياضيات تطبيقية", "المحاسبة و التنظيم المحاسبي", "العلوم الإسلامية", "رسم صناعي", "إقتصاد و مناجمنت", "الأعمال التطبيقية", "ميكانيك تطبيقية", "علوم الطبيعة و الحياة", "علوم فيزيائية", "الإقتصاد", "التربية البدنية و الرياضية", "التربية التشكيلية", "التربية الموسيق" & _
                    "ية", " "})
        Me.ComboBox3.Location = New System.Drawing.Point(28, 66)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(281, 23)
        Me.ComboBox3.TabIndex = 110
        '
        'Button8
        '
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button8.Location = New System.Drawing.Point(271, 195)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(101, 22)
        Me.Button8.TabIndex = 10
        Me.Button8.Text = "إلغــاء"
        Me.Button8.UseCompatibleTextRendering = True
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(315, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 19)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "المواد :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.UseCompatibleTextRendering = True
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(65, 195)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(101, 22)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = "ملف مرتبط"
        Me.Button3.UseCompatibleTextRendering = True
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(172, 195)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(93, 22)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "إرسال"
        Me.Button2.UseCompatibleTextRendering = True
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(622, 486)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(78, 22)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "رجوع"
        Me.Button1.UseCompatibleTextRendering = True
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TABLE1
        '
        Me.TABLE1.AllowUserToAddRows = False
        Me.TABLE1.AllowUserToDeleteRows = False
        Me.TABLE1.AllowUserToResizeColumns = False
        Me.TABLE1.AllowUserToResizeRows = False
        Me.TABLE1.BackgroundColor = System.Drawing.Color.LavenderBlush
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.PaleTurquoise
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TABLE1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.TABLE1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TABLE1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NB1, Me.NB3, Me.NB2, Me.Column1, Me.NB4, Me.Column2, Me.Column3})
        Me.TABLE1.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TABLE1.Location = New System.Drawing.Point(14, 88)
        Me.TABLE1.Name = "TABLE1"
        Me.TABLE1.ReadOnly = True
        Me.TABLE1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TABLE1.RowHeadersVisible = False
        Me.TABLE1.RowHeadersWidth = 50
        Me.TABLE1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.TABLE1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TABLE1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.TABLE1.Size = New System.Drawing.Size(686, 392)
        Me.TABLE1.TabIndex = 97
        '
        'NB1
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.MistyRose
        Me.NB1.DefaultCellStyle = DataGridViewCellStyle3
        Me.NB1.HeaderText = "المستوى"
        Me.NB1.Name = "NB1"
        Me.NB1.ReadOnly = True
        Me.NB1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NB1.Width = 140
        '
        'NB3
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.NB3.DefaultCellStyle = DataGridViewCellStyle1
        Me.NB3.HeaderText = "المادة"
        Me.NB3.Name = "NB3"
        Me.NB3.ReadOnly = True
        Me.NB3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NB3.Width = 130
        '
        'NB2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.NB2.DefaultCellStyle = DataGridViewCellStyle4
        Me.NB2.HeaderText = "المحتوى"
        Me.NB2.Name = "NB2"
        Me.NB2.ReadOnly = True
        Me.NB2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NB2.Width = 216
        '
        'Column1
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Snow
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column1.HeaderText = "الموضوع"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 90
        '
        'NB4
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.AliceBlue
        Me.NB4.DefaultCellStyle = DataGridViewCellStyle6
        Me.NB4.HeaderText = "التصحيح"
        Me.NB4.Name = "NB4"
        Me.NB4.ReadOnly = True
        Me.NB4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NB4.Width = 90
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"السنة 1 متوسط", "السنة 2 متوسط", "السنة 3 متوسط", "السنة 4 متوسط", "السنة 1 آداب", "السنة 1 علوم و تكنولوجيا", "السنة 2 لغات أجنبية", "السنة 2 علوم تجريبية", "السنة 2 رياضيات", "السنة 2 تسيير وإقتصاد", "السنة 2 هندسة مدنية", "السنة 2 هندسة كهربائية", "السنة 2 هندسة ميكانيكية", "السنة 2 صناعة ميكانيكية", "السنة 2 بناء و أشغال عمومية", "السنة 2 تقني رياضي", "السنة 2 هندسة الطرائق", "السنة 2 آداب ع.إنسانية", "السنة 2 علوم دقيقة", "السنة 2 علوم ط.ح", "السنة 3 لغات أجنبية", "السنة 3 علوم ط.ح", "السنة 3 علوم دقيقة", "السنة 3 تسيير وإقتصاد", "السنة 3 هندسة مدنية", "السنة 3 هندسة كهربائية", "السنة 3" & _
                    " هندسة ميكانيكية", "السنة 3 صناعة ميكانيكية", "السنة 3 تقني رياضي", "السنة 3 هندسة الطرائق", "السنة 3 آداب و فلسفة", "السنة 3 علوم تجريبية", "السنة 3 رياضيات"})
        Me.ComboBox1.Location = New System.Drawing.Point(514, 29)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(184, 23)
        Me.ComboBox1.TabIndex = 99
        '
        'Button5
        '
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Location = New System.Drawing.Point(130, 29)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(58, 23)
        Me.Button5.TabIndex = 101
        Me.Button5.Text = "جلب"
        Me.Button5.UseCompatibleTextRendering = True
        Me.Button5.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Azure
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.Location = New System.Drawing.Point(194, 32)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(97, 17)
        Me.CheckBox1.TabIndex = 102
        Me.CheckBox1.Text = "المواضيع الخاصة"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackgroundImage = Global.WinProf.My.Resources.Resources.fermer
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Location = New System.Drawing.Point(62, 32)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(15, 15)
        Me.Button4.TabIndex = 103
        Me.Button4.UseCompatibleTextRendering = True
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(222, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(126, 13)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "مواضيع الإختبارات و حلولها"
        '
        'Button6
        '
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Location = New System.Drawing.Point(538, 486)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(78, 22)
        Me.Button6.TabIndex = 105
        Me.Button6.Text = "جديد"
        Me.Button6.UseCompatibleTextRendering = True
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Enabled = False
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button7.Location = New System.Drawing.Point(248, 486)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(123, 22)
        Me.Button7.TabIndex = 106
        Me.Button7.Text = "تعديل ملف الموضوع"
        Me.Button7.UseCompatibleTextRendering = True
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.Enabled = False
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button9.Location = New System.Drawing.Point(108, 486)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(134, 22)
        Me.Button9.TabIndex = 107
        Me.Button9.Text = "تعديل ملف الإجابة"
        Me.Button9.UseCompatibleTextRendering = True
        Me.Button9.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"كل المواد", "رياضيات", "فيزياء ة كيمياء", "علوم طبيعية", "علوم إسلامية", "اللغة العربية", "فلسفة", "تاريخ و جغرافيا", "لغة فرنسية", "لغة انجليزية", "إعلام آلي", "موسيقى", "التربية الفنية", "الكهرباء", "ميكانيك عامة", "التكنولوجيا العامة", "تحليل الصنع", "القانون", "الإحصاء", "المحاسبة", "التربية الإسلامية", "التربية المدنية", "ألمانية", "إسبانية", "هندسة مدنية", "روسية", "إيطالية", "اللغة الأمازيغية", "رياضيات تطبيقية", "المحاسبة و التنظيم المحاسبي", "العلوم الإسلامية", "رسم صناعي", "إقتصاد و مناجمنت", "الأعمال ا" & _
                    "لتطبيقية", "ميكانيك تطبيقية", "علوم الطبيعة و الحياة", "علوم فيزيائية", "الإقتصاد", "التربية البدنية و الرياضية", "التربية التشكيلية", "التربية الموسيقية"})
        Me.ComboBox2.Location = New System.Drawing.Point(300, 29)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(208, 23)
        Me.ComboBox2.TabIndex = 100
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightCyan
        Me.Panel2.Controls.Add(Me.Jauge2)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Location = New System.Drawing.Point(86, 412)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(259, 96)
        Me.Panel2.TabIndex = 149
        Me.Panel2.Visible = False
        '
        'Jauge2
        '
        Me.Jauge2.Location = New System.Drawing.Point(12, 63)
        Me.Jauge2.Name = "Jauge2"
        Me.Jauge2.Size = New System.Drawing.Size(231, 18)
        Me.Jauge2.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(253, 19)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "جاري ضغط قاعدة البيانات "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'WDMEENU
        '
        Me.WDMEENU.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TAHMIL1})
        Me.WDMEENU.Name = "WDMEENU"
        Me.WDMEENU.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.WDMEENU.Size = New System.Drawing.Size(105, 26)
        '
        'TAHMIL1
        '
        Me.TAHMIL1.Name = "TAHMIL1"
        Me.TAHMIL1.Size = New System.Drawing.Size(104, 22)
        Me.TAHMIL1.Text = "تحميل"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Navy
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(348, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(350, 28)
        Me.Label6.TabIndex = 150
        Me.Label6.Text = "Label6"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Navy
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(14, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(328, 28)
        Me.Label7.TabIndex = 151
        Me.Label7.Text = "Label7"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button10
        '
        Me.Button10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button10.Enabled = False
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button10.Location = New System.Drawing.Point(373, 486)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(159, 22)
        Me.Button10.TabIndex = 152
        Me.Button10.Text = "تعديل المعلومات"
        Me.Button10.UseCompatibleTextRendering = True
        Me.Button10.UseVisualStyleBackColor = True
        '
        'DEVOIR
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Azure
        Me.ClientSize = New System.Drawing.Size(710, 517)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.TABLE1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DEVOIR"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مواضيع الإختبارات و حلولها"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.TABLE1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.WDMEENU.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents WebClient1 As System.Net.WebClient
    Friend WithEvents WebClient2 As System.Net.WebClient
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TABLE1 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Jauge2 As System.Windows.Forms.ProgressBar
    Friend WithEvents WDMEENU As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TAHMIL1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NB1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NB3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NB2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NB4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
End Class
