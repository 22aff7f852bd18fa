<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GetChGalvivex
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    Public WithEvents Chifre As System.Windows.Forms.ListBox
    Public WithEvents Lcara As System.Windows.Forms.ListBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Chifre = New System.Windows.Forms.ListBox
        Me.Lcara = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'Chifre
        '
        Me.Chifre.BackColor = System.Drawing.SystemColors.Window
        Me.Chifre.Cursor = System.Windows.Forms.Cursors.Default
        Me.Chifre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Chifre.Items.AddRange(New Object() {"205", "156", "163", "217", "073", "130", "014", "243", "231", "216", "167", "071", "107", "103", "013", "142", "124", "220", "240", "067", "034", "136", "140", "223", "157", "135", "046", "203", "200", "153", "012", "141", "015", "045", "115", "003", "171", "226", "175", "237", "044", "026", "164", "050", "212", "051", "027", "104", "202", "005", "256", "056", "120", "033", "255", "144", "254", "123", "040", "134", "165", "154", "072", "234", "065", "016", "201", "143", "010", "121", "131", "075", "006", "174", "000", "160", "245", "253", "162", "043", "117", "064", "251", "035", "101", "236", "232", "001", "155", "113", "151", "132", "077", "147", "076", "020", "100", "116", "152", "250", "227", "023", "145", "112", "106", "066", "042", "204", "054", "125", "126", "246", "110", "241", "105", "211", "053", "170", "102", "047", "017", "063", "032", "137", "074", "233", "024", "215", "221", "206", "114", "257", "252", "011", "176", "070", "235", "172", "225", "127", "161", "230", "022", "242", "247", "061", "166", "060", "122", "133", "146", "062", "055", "207", "037", "213", "177", "057", "052", "173", "021", "222", "224", "002", "036", "210", "007", "031", "030", "244", "041", "214", "111", "025", "150", "004", "258"})
        Me.Chifre.Location = New System.Drawing.Point(222, 12)
        Me.Chifre.Name = "Chifre"
        Me.Chifre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Chifre.Size = New System.Drawing.Size(56, 43)
        Me.Chifre.TabIndex = 5
        Me.Chifre.Visible = False
        '
        'Lcara
        '
        Me.Lcara.BackColor = System.Drawing.SystemColors.Window
        Me.Lcara.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lcara.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lcara.Items.AddRange(New Object() {"#", "$", "%", "&", "'", "(", ")", "*", "+", "ء", "آ", "أ", "ؤ", "إ", "ئ", "ا", "ب", "ة", "ت", "ث", "ج", "ح", "خ", "د", "ذ", "ر", "ز", "س", "ش", "ص", "ض", "×", "ط", "ظ", "ع", "غ", "ـ", "ف", "ق", "ك", "à", "ل", "م", "ن", "ه", "و", "ç", "è", "é", "ë", "ى", "ي", "î", "ï", "ô", "÷", "ù", "ü", "ے", "NOM", "ص", "‘", "K", "j", "U", "±", "h", "s", "`", "8", ",", "ü", "‹", "خ", "ض", "‚", "f", "ع", ";", "t", "ش", "0", ".", "ٹ", "V", "3", "#", "گ", "]", "!", "ه", "؟", "Y", "}", "ل", "/", "ë", ":", "Z", "د", "6", "L", "w", "و", "ک", "ذ", "J", "d", "–", "»", "س", "ى", "­", "k", "ï", "¤", "¯", "9", "؛", "أ", "ژ", "ز", "چ", "آ", "غ", "C", "¨", "'", "g", "7", "ج", "ت", "پ", "ں", "v", "m", "<", "’", "S", "ئ", "ي", "م", "-", "z", "p", "q", "ˆ", "_", "G", "+", "·", "—", "ؤ", "y", "i", "x", "ھ", "M", "à", "N", "O", "T", "ہ", "÷", "«", "|", "b", "§", "u", "W", "c", "F", "D", "4", "ة", "ن", "ق", "2", "ر", "Q", "(", "ب", "I", "›", "ا", "%", "A", "5", "ڈ", "[", "@", "ف", "\", "l", "a", "E", "ح", "ے", "ƒ", "„", "{", "ء", "B", "ك", "ـ", "1", "r", "o", "n", "P", "$", "ô", "R", ">", "ط", "ث", "&", "H", "´", "،", "ù", "e", "¦", "ظ", "ç", "إ", "è", "×", "=", "é", "*", "X", "ڑ", ")", "î", "°", " "})
        Me.Lcara.Location = New System.Drawing.Point(145, 80)
        Me.Lcara.Name = "Lcara"
        Me.Lcara.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lcara.Size = New System.Drawing.Size(60, 56)
        Me.Lcara.TabIndex = 4
        Me.Lcara.Visible = False
        '
        'GetChGalvivex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(297, 145)
        Me.Controls.Add(Me.Chifre)
        Me.Controls.Add(Me.Lcara)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "GetChGalvivex"
        Me.ResumeLayout(False)

    End Sub

End Class
