<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HtmlForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents Command2 As Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HtmlForm))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Command2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.TABLE1 = New System.Windows.Forms.DataGridView
        Me.WebClient1 = New System.Net.WebClient
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Check7 = New System.Windows.Forms.CheckBox
        Me.WebClient2 = New WebClientTls
        Me.Zalnotro3D1 = New System.Windows.Forms.Panel
        Me.Jauge1 = New System.Windows.Forms.ProgressBar
        Me.Label2 = New System.Windows.Forms.Label
        Me.NPR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NB1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NB2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NB3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NB4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CHAINE1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CHAINE2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.TABLE1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Zalnotro3D1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.Color.SeaShell
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Command2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(10, 11)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(116, 23)
        Me.Command2.TabIndex = 2
        Me.Command2.Text = "مسح ثم إعادة الجلب"
        Me.Command2.UseCompatibleTextRendering = True
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.SeaShell
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(537, 405)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 40
        Me.Button1.Text = "غلق"
        Me.Button1.UseVisualStyleBackColor = False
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
        Me.TABLE1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NPR, Me.NB1, Me.NB2, Me.NB3, Me.NB4, Me.CHAINE1, Me.CHAINE2})
        Me.TABLE1.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TABLE1.Location = New System.Drawing.Point(10, 71)
        Me.TABLE1.Name = "TABLE1"
        Me.TABLE1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TABLE1.RowHeadersVisible = False
        Me.TABLE1.RowHeadersWidth = 50
        Me.TABLE1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.TABLE1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TABLE1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.TABLE1.Size = New System.Drawing.Size(602, 328)
        Me.TABLE1.TabIndex = 96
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
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.Color.LavenderBlush
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboBox2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(132, 12)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox2.Size = New System.Drawing.Size(322, 23)
        Me.ComboBox2.TabIndex = 212
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(460, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 214
        Me.Label1.Text = "المواد :"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.LavenderBlush
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboBox1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"الفصل الأول", "الفصل الثاني", "الفصل الثالث"})
        Me.ComboBox1.Location = New System.Drawing.Point(507, 12)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox1.Size = New System.Drawing.Size(105, 23)
        Me.ComboBox1.TabIndex = 216
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.SeaShell
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(353, 405)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(178, 23)
        Me.Button2.TabIndex = 217
        Me.Button2.Text = "إرسال النتائج الى الموقع"
        Me.Button2.UseCompatibleTextRendering = True
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Check7
        '
        Me.Check7.AutoSize = True
        Me.Check7.BackColor = System.Drawing.Color.Azure
        Me.Check7.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Check7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Check7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check7.Location = New System.Drawing.Point(10, 48)
        Me.Check7.Name = "Check7"
        Me.Check7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Check7.Size = New System.Drawing.Size(145, 17)
        Me.Check7.TabIndex = 218
        Me.Check7.Text = "السماح للإدارة بأخد النتائج"
        Me.Check7.UseVisualStyleBackColor = False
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
        'Zalnotro3D1
        '
        Me.Zalnotro3D1.BackColor = System.Drawing.Color.AliceBlue
        Me.Zalnotro3D1.Controls.Add(Me.Jauge1)
        Me.Zalnotro3D1.Controls.Add(Me.Label2)
        Me.Zalnotro3D1.Location = New System.Drawing.Point(211, 183)
        Me.Zalnotro3D1.Name = "Zalnotro3D1"
        Me.Zalnotro3D1.Size = New System.Drawing.Size(200, 73)
        Me.Zalnotro3D1.TabIndex = 219
        Me.Zalnotro3D1.Visible = False
        '
        'Jauge1
        '
        Me.Jauge1.Location = New System.Drawing.Point(6, 50)
        Me.Jauge1.Name = "Jauge1"
        Me.Jauge1.Size = New System.Drawing.Size(187, 16)
        Me.Jauge1.TabIndex = 46
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(3, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(194, 24)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "الرجاء الانتظـار ..."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NPR
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Ivory
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NPR.DefaultCellStyle = DataGridViewCellStyle3
        Me.NPR.HeaderText = "اللقب و الإسم"
        Me.NPR.Name = "NPR"
        Me.NPR.ReadOnly = True
        Me.NPR.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.NPR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NPR.Width = 130
        '
        'NB1
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.MistyRose
        Me.NB1.DefaultCellStyle = DataGridViewCellStyle4
        Me.NB1.HeaderText = "م.تق"
        Me.NB1.Name = "NB1"
        Me.NB1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NB1.Width = 50
        '
        'NB2
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LavenderBlush
        Me.NB2.DefaultCellStyle = DataGridViewCellStyle5
        Me.NB2.HeaderText = "ف1"
        Me.NB2.Name = "NB2"
        Me.NB2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NB2.Width = 45
        '
        'NB3
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.NB3.DefaultCellStyle = DataGridViewCellStyle6
        Me.NB3.HeaderText = "ف2"
        Me.NB3.Name = "NB3"
        Me.NB3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NB3.Width = 45
        '
        'NB4
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.AliceBlue
        Me.NB4.DefaultCellStyle = DataGridViewCellStyle7
        Me.NB4.HeaderText = "الإختبار"
        Me.NB4.Name = "NB4"
        Me.NB4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NB4.Width = 50
        '
        'CHAINE1
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LavenderBlush
        Me.CHAINE1.DefaultCellStyle = DataGridViewCellStyle8
        Me.CHAINE1.HeaderText = "الملاحظة"
        Me.CHAINE1.Name = "CHAINE1"
        Me.CHAINE1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAINE1.Width = 130
        '
        'CHAINE2
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Honeydew
        Me.CHAINE2.DefaultCellStyle = DataGridViewCellStyle9
        Me.CHAINE2.HeaderText = "ارشادات"
        Me.CHAINE2.Name = "CHAINE2"
        Me.CHAINE2.Width = 130
        '
        'HtmlForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Azure
        Me.ClientSize = New System.Drawing.Size(623, 434)
        Me.Controls.Add(Me.Zalnotro3D1)
        Me.Controls.Add(Me.Check7)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.TABLE1)
        Me.Controls.Add(Me.Button1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 21)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HtmlForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "إرسال النتــائج الى الموقـــع.........."
        CType(Me.TABLE1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Zalnotro3D1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TABLE1 As System.Windows.Forms.DataGridView
    Friend WithEvents WebClient1 As System.Net.WebClient
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Check7 As System.Windows.Forms.CheckBox
    Friend WithEvents WebClient2 As System.Net.WebClient
    Friend WithEvents Zalnotro3D1 As System.Windows.Forms.Panel
    Friend WithEvents Jauge1 As System.Windows.Forms.ProgressBar
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NPR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NB1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NB2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NB3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NB4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAINE1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAINE2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
