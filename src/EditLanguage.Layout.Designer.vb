Partial Class EditLanguage
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblNewLanguage = New System.Windows.Forms.Label()
        Me.lblDefaultLanguage = New System.Windows.Forms.Label()
        Me.pnlLanguageWords = New System.Windows.Forms.Panel()
        Me.TextBox103 = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TextBox102 = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.TextBox101 = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.TextBox81 = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.TextBox97 = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.TextBox98 = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.TextBox99 = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.TextBox100 = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox104 = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.TextBox105 = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.TextBox106 = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.TextBox107 = New System.Windows.Forms.TextBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.TextBox108 = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.TextBox109 = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.TextBox110 = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.TextBox111 = New System.Windows.Forms.TextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.TextBox112 = New System.Windows.Forms.TextBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.TextBox82 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.TextBox83 = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.TextBox84 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.TextBox85 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TextBox86 = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.TextBox87 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TextBox88 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.TextBox89 = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TextBox90 = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.TextBox91 = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.TextBox92 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.TextBox93 = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.TextBox94 = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.TextBox95 = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.TextBox96 = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TextBox72 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TextBox74 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TextBox76 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TextBox77 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TextBox78 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.TextBox79 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TextBox80 = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextBox66 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbDefualtLanguage = New System.Windows.Forms.ComboBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cmbNewLanguage = New System.Windows.Forms.ComboBox()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.pnlLanguageWords.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNewLanguage
        '
        Me.lblNewLanguage.AutoSize = True
        Me.lblNewLanguage.Location = New System.Drawing.Point(13, 13)
        Me.lblNewLanguage.Name = "lblNewLanguage"
        Me.lblNewLanguage.Size = New System.Drawing.Size(99, 13)
        Me.lblNewLanguage.TabIndex = 0
        Me.lblNewLanguage.Text = "New/Edit language"
        '
        'lblDefaultLanguage
        '
        Me.lblDefaultLanguage.AutoSize = True
        Me.lblDefaultLanguage.Location = New System.Drawing.Point(12, 39)
        Me.lblDefaultLanguage.Name = "lblDefaultLanguage"
        Me.lblDefaultLanguage.Size = New System.Drawing.Size(88, 13)
        Me.lblDefaultLanguage.TabIndex = 1
        Me.lblDefaultLanguage.Text = "Defualt language"
        '
        'pnlLanguageWords
        '
        Me.pnlLanguageWords.AutoScroll = True
        Me.pnlLanguageWords.Controls.Add(Me.TextBox103)
        Me.pnlLanguageWords.Controls.Add(Me.Label103)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox102)
        Me.pnlLanguageWords.Controls.Add(Me.Label102)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox101)
        Me.pnlLanguageWords.Controls.Add(Me.Label101)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox81)
        Me.pnlLanguageWords.Controls.Add(Me.Label81)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox97)
        Me.pnlLanguageWords.Controls.Add(Me.Label97)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox98)
        Me.pnlLanguageWords.Controls.Add(Me.Label98)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox99)
        Me.pnlLanguageWords.Controls.Add(Me.Label99)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox100)
        Me.pnlLanguageWords.Controls.Add(Me.Label100)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox1)
        Me.pnlLanguageWords.Controls.Add(Me.Label1)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox53)
        Me.pnlLanguageWords.Controls.Add(Me.Label53)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox55)
        Me.pnlLanguageWords.Controls.Add(Me.Label55)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox104)
        Me.pnlLanguageWords.Controls.Add(Me.Label104)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox105)
        Me.pnlLanguageWords.Controls.Add(Me.Label105)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox106)
        Me.pnlLanguageWords.Controls.Add(Me.Label106)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox107)
        Me.pnlLanguageWords.Controls.Add(Me.Label107)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox108)
        Me.pnlLanguageWords.Controls.Add(Me.Label108)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox109)
        Me.pnlLanguageWords.Controls.Add(Me.Label109)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox110)
        Me.pnlLanguageWords.Controls.Add(Me.Label110)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox111)
        Me.pnlLanguageWords.Controls.Add(Me.Label111)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox112)
        Me.pnlLanguageWords.Controls.Add(Me.Label112)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox82)
        Me.pnlLanguageWords.Controls.Add(Me.Label82)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox83)
        Me.pnlLanguageWords.Controls.Add(Me.Label83)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox84)
        Me.pnlLanguageWords.Controls.Add(Me.Label84)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox85)
        Me.pnlLanguageWords.Controls.Add(Me.Label85)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox86)
        Me.pnlLanguageWords.Controls.Add(Me.Label86)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox87)
        Me.pnlLanguageWords.Controls.Add(Me.Label87)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox88)
        Me.pnlLanguageWords.Controls.Add(Me.Label88)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox89)
        Me.pnlLanguageWords.Controls.Add(Me.Label89)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox90)
        Me.pnlLanguageWords.Controls.Add(Me.Label90)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox91)
        Me.pnlLanguageWords.Controls.Add(Me.Label91)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox92)
        Me.pnlLanguageWords.Controls.Add(Me.Label92)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox93)
        Me.pnlLanguageWords.Controls.Add(Me.Label93)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox94)
        Me.pnlLanguageWords.Controls.Add(Me.Label94)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox95)
        Me.pnlLanguageWords.Controls.Add(Me.Label95)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox96)
        Me.pnlLanguageWords.Controls.Add(Me.Label96)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox71)
        Me.pnlLanguageWords.Controls.Add(Me.Label71)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox72)
        Me.pnlLanguageWords.Controls.Add(Me.Label72)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox73)
        Me.pnlLanguageWords.Controls.Add(Me.Label73)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox74)
        Me.pnlLanguageWords.Controls.Add(Me.Label74)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox75)
        Me.pnlLanguageWords.Controls.Add(Me.Label75)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox76)
        Me.pnlLanguageWords.Controls.Add(Me.Label76)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox77)
        Me.pnlLanguageWords.Controls.Add(Me.Label77)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox78)
        Me.pnlLanguageWords.Controls.Add(Me.Label78)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox79)
        Me.pnlLanguageWords.Controls.Add(Me.Label79)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox80)
        Me.pnlLanguageWords.Controls.Add(Me.Label80)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox70)
        Me.pnlLanguageWords.Controls.Add(Me.Label70)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox69)
        Me.pnlLanguageWords.Controls.Add(Me.Label69)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox68)
        Me.pnlLanguageWords.Controls.Add(Me.Label68)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox67)
        Me.pnlLanguageWords.Controls.Add(Me.Label67)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox66)
        Me.pnlLanguageWords.Controls.Add(Me.Label66)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox65)
        Me.pnlLanguageWords.Controls.Add(Me.Label65)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox64)
        Me.pnlLanguageWords.Controls.Add(Me.Label64)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox63)
        Me.pnlLanguageWords.Controls.Add(Me.Label63)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox62)
        Me.pnlLanguageWords.Controls.Add(Me.Label62)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox61)
        Me.pnlLanguageWords.Controls.Add(Me.Label61)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox60)
        Me.pnlLanguageWords.Controls.Add(Me.Label60)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox59)
        Me.pnlLanguageWords.Controls.Add(Me.Label59)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox58)
        Me.pnlLanguageWords.Controls.Add(Me.Label58)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox57)
        Me.pnlLanguageWords.Controls.Add(Me.Label57)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox56)
        Me.pnlLanguageWords.Controls.Add(Me.Label56)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox54)
        Me.pnlLanguageWords.Controls.Add(Me.Label54)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox52)
        Me.pnlLanguageWords.Controls.Add(Me.Label52)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox51)
        Me.pnlLanguageWords.Controls.Add(Me.Label51)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox50)
        Me.pnlLanguageWords.Controls.Add(Me.Label50)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox49)
        Me.pnlLanguageWords.Controls.Add(Me.Label49)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox48)
        Me.pnlLanguageWords.Controls.Add(Me.Label48)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox47)
        Me.pnlLanguageWords.Controls.Add(Me.Label47)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox46)
        Me.pnlLanguageWords.Controls.Add(Me.Label46)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox45)
        Me.pnlLanguageWords.Controls.Add(Me.Label45)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox44)
        Me.pnlLanguageWords.Controls.Add(Me.Label44)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox43)
        Me.pnlLanguageWords.Controls.Add(Me.Label43)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox42)
        Me.pnlLanguageWords.Controls.Add(Me.Label42)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox41)
        Me.pnlLanguageWords.Controls.Add(Me.Label41)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox40)
        Me.pnlLanguageWords.Controls.Add(Me.Label40)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox39)
        Me.pnlLanguageWords.Controls.Add(Me.Label39)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox38)
        Me.pnlLanguageWords.Controls.Add(Me.Label38)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox37)
        Me.pnlLanguageWords.Controls.Add(Me.Label37)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox36)
        Me.pnlLanguageWords.Controls.Add(Me.Label36)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox35)
        Me.pnlLanguageWords.Controls.Add(Me.Label35)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox34)
        Me.pnlLanguageWords.Controls.Add(Me.Label34)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox33)
        Me.pnlLanguageWords.Controls.Add(Me.Label33)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox32)
        Me.pnlLanguageWords.Controls.Add(Me.Label32)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox31)
        Me.pnlLanguageWords.Controls.Add(Me.Label31)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox30)
        Me.pnlLanguageWords.Controls.Add(Me.Label30)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox29)
        Me.pnlLanguageWords.Controls.Add(Me.Label29)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox28)
        Me.pnlLanguageWords.Controls.Add(Me.Label28)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox27)
        Me.pnlLanguageWords.Controls.Add(Me.Label27)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox26)
        Me.pnlLanguageWords.Controls.Add(Me.Label26)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox25)
        Me.pnlLanguageWords.Controls.Add(Me.Label25)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox24)
        Me.pnlLanguageWords.Controls.Add(Me.Label24)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox23)
        Me.pnlLanguageWords.Controls.Add(Me.Label23)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox22)
        Me.pnlLanguageWords.Controls.Add(Me.Label22)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox21)
        Me.pnlLanguageWords.Controls.Add(Me.Label21)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox20)
        Me.pnlLanguageWords.Controls.Add(Me.Label20)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox19)
        Me.pnlLanguageWords.Controls.Add(Me.Label19)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox18)
        Me.pnlLanguageWords.Controls.Add(Me.Label18)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox17)
        Me.pnlLanguageWords.Controls.Add(Me.Label17)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox16)
        Me.pnlLanguageWords.Controls.Add(Me.Label16)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox15)
        Me.pnlLanguageWords.Controls.Add(Me.Label15)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox14)
        Me.pnlLanguageWords.Controls.Add(Me.Label14)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox13)
        Me.pnlLanguageWords.Controls.Add(Me.Label13)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox12)
        Me.pnlLanguageWords.Controls.Add(Me.Label12)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox11)
        Me.pnlLanguageWords.Controls.Add(Me.Label11)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox10)
        Me.pnlLanguageWords.Controls.Add(Me.Label10)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox9)
        Me.pnlLanguageWords.Controls.Add(Me.Label9)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox8)
        Me.pnlLanguageWords.Controls.Add(Me.Label8)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox7)
        Me.pnlLanguageWords.Controls.Add(Me.Label7)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox6)
        Me.pnlLanguageWords.Controls.Add(Me.Label6)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox5)
        Me.pnlLanguageWords.Controls.Add(Me.Label5)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox4)
        Me.pnlLanguageWords.Controls.Add(Me.Label4)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox3)
        Me.pnlLanguageWords.Controls.Add(Me.Label3)
        Me.pnlLanguageWords.Controls.Add(Me.TextBox2)
        Me.pnlLanguageWords.Controls.Add(Me.Label2)
        Me.pnlLanguageWords.Location = New System.Drawing.Point(5, 68)
        Me.pnlLanguageWords.Name = "pnlLanguageWords"
        Me.pnlLanguageWords.Size = New System.Drawing.Size(1020, 577)
        Me.pnlLanguageWords.TabIndex = 2
        '
        'TextBox103
        '
        Me.TextBox103.Location = New System.Drawing.Point(900, 469)
        Me.TextBox103.Name = "TextBox103"
        Me.TextBox103.Size = New System.Drawing.Size(100, 20)
        Me.TextBox103.TabIndex = 237
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(753, 472)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(43, 13)
        Me.Label103.TabIndex = 238
        Me.Label103.Text = "lblWord"
        '
        'TextBox102
        '
        Me.TextBox102.Location = New System.Drawing.Point(900, 443)
        Me.TextBox102.Name = "TextBox102"
        Me.TextBox102.Size = New System.Drawing.Size(100, 20)
        Me.TextBox102.TabIndex = 235
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(753, 446)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(43, 13)
        Me.Label102.TabIndex = 236
        Me.Label102.Text = "lblWord"
        '
        'TextBox101
        '
        Me.TextBox101.Location = New System.Drawing.Point(900, 417)
        Me.TextBox101.Name = "TextBox101"
        Me.TextBox101.Size = New System.Drawing.Size(100, 20)
        Me.TextBox101.TabIndex = 233
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(753, 420)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(43, 13)
        Me.Label101.TabIndex = 234
        Me.Label101.Text = "lblWord"
        '
        'TextBox81
        '
        Me.TextBox81.Location = New System.Drawing.Point(649, 547)
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Size = New System.Drawing.Size(100, 20)
        Me.TextBox81.TabIndex = 159
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(503, 550)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(43, 13)
        Me.Label81.TabIndex = 232
        Me.Label81.Text = "lblWord"
        '
        'TextBox97
        '
        Me.TextBox97.Location = New System.Drawing.Point(900, 235)
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Size = New System.Drawing.Size(100, 20)
        Me.TextBox97.TabIndex = 177
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(753, 238)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(43, 13)
        Me.Label97.TabIndex = 230
        Me.Label97.Text = "lblWord"
        '
        'TextBox98
        '
        Me.TextBox98.Location = New System.Drawing.Point(900, 261)
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Size = New System.Drawing.Size(100, 20)
        Me.TextBox98.TabIndex = 178
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(753, 264)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(43, 13)
        Me.Label98.TabIndex = 228
        Me.Label98.Text = "lblWord"
        '
        'TextBox99
        '
        Me.TextBox99.Location = New System.Drawing.Point(900, 287)
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Size = New System.Drawing.Size(100, 20)
        Me.TextBox99.TabIndex = 179
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(753, 290)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(43, 13)
        Me.Label99.TabIndex = 226
        Me.Label99.Text = "lblWord"
        '
        'TextBox100
        '
        Me.TextBox100.Location = New System.Drawing.Point(900, 313)
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Size = New System.Drawing.Size(100, 20)
        Me.TextBox100.TabIndex = 180
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(753, 316)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(43, 13)
        Me.Label100.TabIndex = 224
        Me.Label100.Text = "lblWord"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(900, 339)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 181
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(753, 342)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 222
        Me.Label1.Text = "lblWord"
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(900, 365)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(100, 20)
        Me.TextBox53.TabIndex = 182
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(753, 368)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(43, 13)
        Me.Label53.TabIndex = 220
        Me.Label53.Text = "lblWord"
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(900, 391)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(100, 20)
        Me.TextBox55.TabIndex = 183
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(753, 394)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(43, 13)
        Me.Label55.TabIndex = 218
        Me.Label55.Text = "lblWord"
        '
        'TextBox104
        '
        Me.TextBox104.Location = New System.Drawing.Point(900, 495)
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.Size = New System.Drawing.Size(100, 20)
        Me.TextBox104.TabIndex = 184
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(753, 498)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(43, 13)
        Me.Label104.TabIndex = 216
        Me.Label104.Text = "lblWord"
        '
        'TextBox105
        '
        Me.TextBox105.Location = New System.Drawing.Point(900, 521)
        Me.TextBox105.Name = "TextBox105"
        Me.TextBox105.Size = New System.Drawing.Size(100, 20)
        Me.TextBox105.TabIndex = 185
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(753, 524)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(43, 13)
        Me.Label105.TabIndex = 214
        Me.Label105.Text = "lblWord"
        '
        'TextBox106
        '
        Me.TextBox106.Location = New System.Drawing.Point(900, 547)
        Me.TextBox106.Name = "TextBox106"
        Me.TextBox106.Size = New System.Drawing.Size(100, 20)
        Me.TextBox106.TabIndex = 186
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(753, 550)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(43, 13)
        Me.Label106.TabIndex = 212
        Me.Label106.Text = "lblWord"
        '
        'TextBox107
        '
        Me.TextBox107.Location = New System.Drawing.Point(900, 573)
        Me.TextBox107.Name = "TextBox107"
        Me.TextBox107.Size = New System.Drawing.Size(100, 20)
        Me.TextBox107.TabIndex = 187
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(753, 576)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(43, 13)
        Me.Label107.TabIndex = 210
        Me.Label107.Text = "lblWord"
        '
        'TextBox108
        '
        Me.TextBox108.Location = New System.Drawing.Point(900, 599)
        Me.TextBox108.Name = "TextBox108"
        Me.TextBox108.Size = New System.Drawing.Size(100, 20)
        Me.TextBox108.TabIndex = 188
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(753, 602)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(43, 13)
        Me.Label108.TabIndex = 208
        Me.Label108.Text = "lblWord"
        '
        'TextBox109
        '
        Me.TextBox109.Location = New System.Drawing.Point(900, 625)
        Me.TextBox109.Name = "TextBox109"
        Me.TextBox109.Size = New System.Drawing.Size(100, 20)
        Me.TextBox109.TabIndex = 189
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(753, 628)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(43, 13)
        Me.Label109.TabIndex = 206
        Me.Label109.Text = "lblWord"
        '
        'TextBox110
        '
        Me.TextBox110.Location = New System.Drawing.Point(900, 651)
        Me.TextBox110.Name = "TextBox110"
        Me.TextBox110.Size = New System.Drawing.Size(100, 20)
        Me.TextBox110.TabIndex = 190
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(753, 654)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(43, 13)
        Me.Label110.TabIndex = 204
        Me.Label110.Text = "lblWord"
        '
        'TextBox111
        '
        Me.TextBox111.Location = New System.Drawing.Point(900, 677)
        Me.TextBox111.Name = "TextBox111"
        Me.TextBox111.Size = New System.Drawing.Size(100, 20)
        Me.TextBox111.TabIndex = 191
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(753, 680)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(43, 13)
        Me.Label111.TabIndex = 202
        Me.Label111.Text = "lblWord"
        '
        'TextBox112
        '
        Me.TextBox112.Location = New System.Drawing.Point(900, 703)
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.Size = New System.Drawing.Size(100, 20)
        Me.TextBox112.TabIndex = 192
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(753, 706)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(43, 13)
        Me.Label112.TabIndex = 200
        Me.Label112.Text = "lblWord"
        '
        'TextBox82
        '
        Me.TextBox82.Location = New System.Drawing.Point(649, 573)
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(100, 20)
        Me.TextBox82.TabIndex = 160
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(503, 576)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(43, 13)
        Me.Label82.TabIndex = 194
        Me.Label82.Text = "lblWord"
        '
        'TextBox83
        '
        Me.TextBox83.Location = New System.Drawing.Point(649, 599)
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(100, 20)
        Me.TextBox83.TabIndex = 161
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(503, 602)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(43, 13)
        Me.Label83.TabIndex = 192
        Me.Label83.Text = "lblWord"
        '
        'TextBox84
        '
        Me.TextBox84.Location = New System.Drawing.Point(649, 625)
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(100, 20)
        Me.TextBox84.TabIndex = 162
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(503, 628)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(43, 13)
        Me.Label84.TabIndex = 190
        Me.Label84.Text = "lblWord"
        '
        'TextBox85
        '
        Me.TextBox85.Location = New System.Drawing.Point(649, 651)
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Size = New System.Drawing.Size(100, 20)
        Me.TextBox85.TabIndex = 163
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(503, 654)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(43, 13)
        Me.Label85.TabIndex = 188
        Me.Label85.Text = "lblWord"
        '
        'TextBox86
        '
        Me.TextBox86.Location = New System.Drawing.Point(649, 677)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(100, 20)
        Me.TextBox86.TabIndex = 164
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(503, 680)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(43, 13)
        Me.Label86.TabIndex = 186
        Me.Label86.Text = "lblWord"
        '
        'TextBox87
        '
        Me.TextBox87.Location = New System.Drawing.Point(649, 703)
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Size = New System.Drawing.Size(100, 20)
        Me.TextBox87.TabIndex = 165
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(503, 706)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(43, 13)
        Me.Label87.TabIndex = 184
        Me.Label87.Text = "lblWord"
        '
        'TextBox88
        '
        Me.TextBox88.Location = New System.Drawing.Point(900, 1)
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(100, 20)
        Me.TextBox88.TabIndex = 166
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(753, 4)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(43, 13)
        Me.Label88.TabIndex = 182
        Me.Label88.Text = "lblWord"
        '
        'TextBox89
        '
        Me.TextBox89.Location = New System.Drawing.Point(900, 27)
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(100, 20)
        Me.TextBox89.TabIndex = 167
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(753, 30)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(43, 13)
        Me.Label89.TabIndex = 180
        Me.Label89.Text = "lblWord"
        '
        'TextBox90
        '
        Me.TextBox90.Location = New System.Drawing.Point(900, 53)
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Size = New System.Drawing.Size(100, 20)
        Me.TextBox90.TabIndex = 170
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(753, 56)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(43, 13)
        Me.Label90.TabIndex = 178
        Me.Label90.Text = "lblWord"
        '
        'TextBox91
        '
        Me.TextBox91.Location = New System.Drawing.Point(900, 79)
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(100, 20)
        Me.TextBox91.TabIndex = 171
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(753, 82)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(43, 13)
        Me.Label91.TabIndex = 176
        Me.Label91.Text = "lblWord"
        '
        'TextBox92
        '
        Me.TextBox92.Location = New System.Drawing.Point(900, 105)
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Size = New System.Drawing.Size(100, 20)
        Me.TextBox92.TabIndex = 172
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(753, 108)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(43, 13)
        Me.Label92.TabIndex = 174
        Me.Label92.Text = "lblWord"
        '
        'TextBox93
        '
        Me.TextBox93.Location = New System.Drawing.Point(900, 131)
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.Size = New System.Drawing.Size(100, 20)
        Me.TextBox93.TabIndex = 173
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(753, 134)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(43, 13)
        Me.Label93.TabIndex = 172
        Me.Label93.Text = "lblWord"
        '
        'TextBox94
        '
        Me.TextBox94.Location = New System.Drawing.Point(900, 157)
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.Size = New System.Drawing.Size(100, 20)
        Me.TextBox94.TabIndex = 174
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(753, 160)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(43, 13)
        Me.Label94.TabIndex = 170
        Me.Label94.Text = "lblWord"
        '
        'TextBox95
        '
        Me.TextBox95.Location = New System.Drawing.Point(900, 183)
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Size = New System.Drawing.Size(100, 20)
        Me.TextBox95.TabIndex = 175
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(753, 186)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(43, 13)
        Me.Label95.TabIndex = 168
        Me.Label95.Text = "lblWord"
        '
        'TextBox96
        '
        Me.TextBox96.Location = New System.Drawing.Point(900, 209)
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Size = New System.Drawing.Size(100, 20)
        Me.TextBox96.TabIndex = 176
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(753, 212)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(43, 13)
        Me.Label96.TabIndex = 166
        Me.Label96.Text = "lblWord"
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(649, 521)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(100, 20)
        Me.TextBox71.TabIndex = 158
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(503, 524)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(43, 13)
        Me.Label71.TabIndex = 158
        Me.Label71.Text = "lblWord"
        '
        'TextBox72
        '
        Me.TextBox72.Location = New System.Drawing.Point(649, 495)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(100, 20)
        Me.TextBox72.TabIndex = 157
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(503, 498)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(43, 13)
        Me.Label72.TabIndex = 156
        Me.Label72.Text = "lblWord"
        '
        'TextBox73
        '
        Me.TextBox73.Location = New System.Drawing.Point(649, 469)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(100, 20)
        Me.TextBox73.TabIndex = 155
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(503, 472)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(43, 13)
        Me.Label73.TabIndex = 154
        Me.Label73.Text = "lblWord"
        '
        'TextBox74
        '
        Me.TextBox74.Location = New System.Drawing.Point(649, 443)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(100, 20)
        Me.TextBox74.TabIndex = 153
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(503, 446)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(43, 13)
        Me.Label74.TabIndex = 152
        Me.Label74.Text = "lblWord"
        '
        'TextBox75
        '
        Me.TextBox75.Location = New System.Drawing.Point(649, 417)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(100, 20)
        Me.TextBox75.TabIndex = 151
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(503, 420)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(43, 13)
        Me.Label75.TabIndex = 150
        Me.Label75.Text = "lblWord"
        '
        'TextBox76
        '
        Me.TextBox76.Location = New System.Drawing.Point(649, 391)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(100, 20)
        Me.TextBox76.TabIndex = 149
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(503, 394)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(43, 13)
        Me.Label76.TabIndex = 148
        Me.Label76.Text = "lblWord"
        '
        'TextBox77
        '
        Me.TextBox77.Location = New System.Drawing.Point(649, 365)
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(100, 20)
        Me.TextBox77.TabIndex = 147
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(503, 368)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(43, 13)
        Me.Label77.TabIndex = 146
        Me.Label77.Text = "lblWord"
        '
        'TextBox78
        '
        Me.TextBox78.Location = New System.Drawing.Point(649, 339)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(100, 20)
        Me.TextBox78.TabIndex = 145
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(503, 342)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(43, 13)
        Me.Label78.TabIndex = 144
        Me.Label78.Text = "lblWord"
        '
        'TextBox79
        '
        Me.TextBox79.Location = New System.Drawing.Point(649, 313)
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(100, 20)
        Me.TextBox79.TabIndex = 143
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(503, 316)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(43, 13)
        Me.Label79.TabIndex = 142
        Me.Label79.Text = "lblWord"
        '
        'TextBox80
        '
        Me.TextBox80.Location = New System.Drawing.Point(649, 287)
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(100, 20)
        Me.TextBox80.TabIndex = 141
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(503, 290)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(43, 13)
        Me.Label80.TabIndex = 140
        Me.Label80.Text = "lblWord"
        '
        'TextBox70
        '
        Me.TextBox70.Location = New System.Drawing.Point(649, 261)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(100, 20)
        Me.TextBox70.TabIndex = 139
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(503, 264)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(43, 13)
        Me.Label70.TabIndex = 138
        Me.Label70.Text = "lblWord"
        '
        'TextBox69
        '
        Me.TextBox69.Location = New System.Drawing.Point(649, 235)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(100, 20)
        Me.TextBox69.TabIndex = 137
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(503, 238)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(43, 13)
        Me.Label69.TabIndex = 136
        Me.Label69.Text = "lblWord"
        '
        'TextBox68
        '
        Me.TextBox68.Location = New System.Drawing.Point(649, 209)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(100, 20)
        Me.TextBox68.TabIndex = 135
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(503, 212)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(43, 13)
        Me.Label68.TabIndex = 134
        Me.Label68.Text = "lblWord"
        '
        'TextBox67
        '
        Me.TextBox67.Location = New System.Drawing.Point(649, 183)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(100, 20)
        Me.TextBox67.TabIndex = 133
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(503, 186)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(43, 13)
        Me.Label67.TabIndex = 132
        Me.Label67.Text = "lblWord"
        '
        'TextBox66
        '
        Me.TextBox66.Location = New System.Drawing.Point(649, 157)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(100, 20)
        Me.TextBox66.TabIndex = 131
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(503, 160)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(43, 13)
        Me.Label66.TabIndex = 130
        Me.Label66.Text = "lblWord"
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(649, 131)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(100, 20)
        Me.TextBox65.TabIndex = 129
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(503, 134)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(43, 13)
        Me.Label65.TabIndex = 128
        Me.Label65.Text = "lblWord"
        '
        'TextBox64
        '
        Me.TextBox64.Location = New System.Drawing.Point(649, 105)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(100, 20)
        Me.TextBox64.TabIndex = 127
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(503, 108)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(43, 13)
        Me.Label64.TabIndex = 126
        Me.Label64.Text = "lblWord"
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(649, 79)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(100, 20)
        Me.TextBox63.TabIndex = 125
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(503, 82)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(43, 13)
        Me.Label63.TabIndex = 124
        Me.Label63.Text = "lblWord"
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(649, 53)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(100, 20)
        Me.TextBox62.TabIndex = 123
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(503, 56)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(43, 13)
        Me.Label62.TabIndex = 122
        Me.Label62.Text = "lblWord"
        '
        'TextBox61
        '
        Me.TextBox61.Location = New System.Drawing.Point(649, 27)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(100, 20)
        Me.TextBox61.TabIndex = 121
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(503, 30)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(43, 13)
        Me.Label61.TabIndex = 120
        Me.Label61.Text = "lblWord"
        '
        'TextBox60
        '
        Me.TextBox60.Location = New System.Drawing.Point(649, 1)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(100, 20)
        Me.TextBox60.TabIndex = 119
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(503, 4)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(43, 13)
        Me.Label60.TabIndex = 118
        Me.Label60.Text = "lblWord"
        '
        'TextBox59
        '
        Me.TextBox59.Location = New System.Drawing.Point(398, 703)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(100, 20)
        Me.TextBox59.TabIndex = 117
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(253, 706)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(43, 13)
        Me.Label59.TabIndex = 116
        Me.Label59.Text = "lblWord"
        '
        'TextBox58
        '
        Me.TextBox58.Location = New System.Drawing.Point(398, 677)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(100, 20)
        Me.TextBox58.TabIndex = 115
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(253, 680)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(43, 13)
        Me.Label58.TabIndex = 114
        Me.Label58.Text = "lblWord"
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(398, 651)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(100, 20)
        Me.TextBox57.TabIndex = 113
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(253, 654)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(43, 13)
        Me.Label57.TabIndex = 112
        Me.Label57.Text = "lblWord"
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(398, 625)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(100, 20)
        Me.TextBox56.TabIndex = 111
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(253, 628)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(43, 13)
        Me.Label56.TabIndex = 110
        Me.Label56.Text = "lblWord"
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(398, 599)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(100, 20)
        Me.TextBox54.TabIndex = 107
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(253, 602)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(43, 13)
        Me.Label54.TabIndex = 106
        Me.Label54.Text = "lblWord"
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(398, 573)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(100, 20)
        Me.TextBox52.TabIndex = 103
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(253, 576)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(43, 13)
        Me.Label52.TabIndex = 102
        Me.Label52.Text = "lblWord"
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(398, 547)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(100, 20)
        Me.TextBox51.TabIndex = 101
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(253, 550)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(43, 13)
        Me.Label51.TabIndex = 100
        Me.Label51.Text = "lblWord"
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(398, 521)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(100, 20)
        Me.TextBox50.TabIndex = 99
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(253, 524)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(43, 13)
        Me.Label50.TabIndex = 98
        Me.Label50.Text = "lblWord"
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(398, 495)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(100, 20)
        Me.TextBox49.TabIndex = 97
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(253, 498)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(43, 13)
        Me.Label49.TabIndex = 96
        Me.Label49.Text = "lblWord"
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(398, 469)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(100, 20)
        Me.TextBox48.TabIndex = 95
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(253, 472)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(43, 13)
        Me.Label48.TabIndex = 94
        Me.Label48.Text = "lblWord"
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(398, 443)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(100, 20)
        Me.TextBox47.TabIndex = 93
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(253, 446)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(43, 13)
        Me.Label47.TabIndex = 92
        Me.Label47.Text = "lblWord"
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(398, 417)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(100, 20)
        Me.TextBox46.TabIndex = 91
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(253, 420)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(43, 13)
        Me.Label46.TabIndex = 90
        Me.Label46.Text = "lblWord"
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(398, 391)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(100, 20)
        Me.TextBox45.TabIndex = 89
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(253, 394)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(43, 13)
        Me.Label45.TabIndex = 88
        Me.Label45.Text = "lblWord"
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(398, 365)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(100, 20)
        Me.TextBox44.TabIndex = 87
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(253, 368)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(43, 13)
        Me.Label44.TabIndex = 86
        Me.Label44.Text = "lblWord"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(398, 339)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(100, 20)
        Me.TextBox43.TabIndex = 85
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(253, 342)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(43, 13)
        Me.Label43.TabIndex = 84
        Me.Label43.Text = "lblWord"
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(398, 313)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(100, 20)
        Me.TextBox42.TabIndex = 83
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(253, 316)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(43, 13)
        Me.Label42.TabIndex = 82
        Me.Label42.Text = "lblWord"
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(398, 287)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(100, 20)
        Me.TextBox41.TabIndex = 81
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(253, 290)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(43, 13)
        Me.Label41.TabIndex = 80
        Me.Label41.Text = "lblWord"
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(398, 261)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(100, 20)
        Me.TextBox40.TabIndex = 79
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(253, 264)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(43, 13)
        Me.Label40.TabIndex = 78
        Me.Label40.Text = "lblWord"
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(398, 235)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(100, 20)
        Me.TextBox39.TabIndex = 77
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(253, 238)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(43, 13)
        Me.Label39.TabIndex = 76
        Me.Label39.Text = "lblWord"
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(398, 209)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(100, 20)
        Me.TextBox38.TabIndex = 75
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(253, 212)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(43, 13)
        Me.Label38.TabIndex = 74
        Me.Label38.Text = "lblWord"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(398, 183)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(100, 20)
        Me.TextBox37.TabIndex = 73
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(253, 186)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(43, 13)
        Me.Label37.TabIndex = 72
        Me.Label37.Text = "lblWord"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(398, 157)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(100, 20)
        Me.TextBox36.TabIndex = 71
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(253, 160)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(43, 13)
        Me.Label36.TabIndex = 70
        Me.Label36.Text = "lblWord"
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(398, 131)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(100, 20)
        Me.TextBox35.TabIndex = 69
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(253, 134)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(43, 13)
        Me.Label35.TabIndex = 68
        Me.Label35.Text = "lblWord"
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(398, 105)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(100, 20)
        Me.TextBox34.TabIndex = 67
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(253, 108)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(43, 13)
        Me.Label34.TabIndex = 66
        Me.Label34.Text = "lblWord"
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(398, 79)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(100, 20)
        Me.TextBox33.TabIndex = 65
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(253, 82)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(43, 13)
        Me.Label33.TabIndex = 64
        Me.Label33.Text = "lblWord"
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(398, 53)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(100, 20)
        Me.TextBox32.TabIndex = 63
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(253, 56)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(43, 13)
        Me.Label32.TabIndex = 62
        Me.Label32.Text = "lblWord"
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(398, 27)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(100, 20)
        Me.TextBox31.TabIndex = 61
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(253, 30)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(43, 13)
        Me.Label31.TabIndex = 60
        Me.Label31.Text = "lblWord"
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(398, 1)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(100, 20)
        Me.TextBox30.TabIndex = 59
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(253, 4)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(43, 13)
        Me.Label30.TabIndex = 58
        Me.Label30.Text = "lblWord"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(147, 702)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(100, 20)
        Me.TextBox29.TabIndex = 57
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(4, 702)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(43, 13)
        Me.Label29.TabIndex = 56
        Me.Label29.Text = "lblWord"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(147, 676)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(100, 20)
        Me.TextBox28.TabIndex = 55
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(4, 679)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(43, 13)
        Me.Label28.TabIndex = 54
        Me.Label28.Text = "lblWord"
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(147, 650)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(100, 20)
        Me.TextBox27.TabIndex = 53
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(4, 653)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(43, 13)
        Me.Label27.TabIndex = 52
        Me.Label27.Text = "lblWord"
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(147, 624)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(100, 20)
        Me.TextBox26.TabIndex = 51
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 627)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(43, 13)
        Me.Label26.TabIndex = 50
        Me.Label26.Text = "lblWord"
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(147, 598)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(100, 20)
        Me.TextBox25.TabIndex = 49
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 601)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 13)
        Me.Label25.TabIndex = 48
        Me.Label25.Text = "lblWord"
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(147, 573)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(100, 20)
        Me.TextBox24.TabIndex = 47
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(2, 576)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(43, 13)
        Me.Label24.TabIndex = 46
        Me.Label24.Text = "lblWord"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(147, 547)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(100, 20)
        Me.TextBox23.TabIndex = 45
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(2, 550)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(43, 13)
        Me.Label23.TabIndex = 44
        Me.Label23.Text = "lblWord"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(147, 521)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(100, 20)
        Me.TextBox22.TabIndex = 43
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(2, 524)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(43, 13)
        Me.Label22.TabIndex = 42
        Me.Label22.Text = "lblWord"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(147, 495)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(100, 20)
        Me.TextBox21.TabIndex = 41
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(2, 498)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "lblWord"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(147, 469)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(100, 20)
        Me.TextBox20.TabIndex = 39
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(2, 472)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 13)
        Me.Label20.TabIndex = 38
        Me.Label20.Text = "lblWord"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(147, 443)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(100, 20)
        Me.TextBox19.TabIndex = 37
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(2, 446)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 13)
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "lblWord"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(147, 417)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(100, 20)
        Me.TextBox18.TabIndex = 35
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(2, 420)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 13)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "lblWord"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(147, 391)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(100, 20)
        Me.TextBox17.TabIndex = 33
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 394)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 13)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "lblWord"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(147, 365)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(100, 20)
        Me.TextBox16.TabIndex = 31
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 368)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 13)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "lblWord"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(147, 339)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(100, 20)
        Me.TextBox15.TabIndex = 29
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 342)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 13)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "lblWord"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(147, 313)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(100, 20)
        Me.TextBox14.TabIndex = 27
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 316)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 13)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "lblWord"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(147, 287)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(100, 20)
        Me.TextBox13.TabIndex = 25
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 290)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "lblWord"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(147, 261)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(100, 20)
        Me.TextBox12.TabIndex = 23
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 264)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 13)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "lblWord"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(147, 235)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(100, 20)
        Me.TextBox11.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 238)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "lblWord"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(147, 209)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(100, 20)
        Me.TextBox10.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 212)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "lblWord"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(147, 183)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(100, 20)
        Me.TextBox9.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 186)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "lblWord"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(147, 157)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(100, 20)
        Me.TextBox8.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "lblWord"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(147, 131)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(100, 20)
        Me.TextBox7.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 134)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "lblWord"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(147, 105)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(100, 20)
        Me.TextBox6.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "lblWord"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(147, 79)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(100, 20)
        Me.TextBox5.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "lblWord"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(147, 53)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(100, 20)
        Me.TextBox4.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "lblWord"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(147, 27)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 20)
        Me.TextBox3.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "lblWord"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(147, 1)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "lblWord"
        '
        'cmbDefualtLanguage
        '
        Me.cmbDefualtLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDefualtLanguage.Location = New System.Drawing.Point(122, 36)
        Me.cmbDefualtLanguage.Name = "cmbDefualtLanguage"
        Me.cmbDefualtLanguage.Size = New System.Drawing.Size(121, 21)
        Me.cmbDefualtLanguage.TabIndex = 201
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(930, 651)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 198
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(794, 651)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 23)
        Me.btnCancel.TabIndex = 199
        Me.btnCancel.Text = "Close/Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cmbNewLanguage
        '
        Me.cmbNewLanguage.FormattingEnabled = True
        Me.cmbNewLanguage.Location = New System.Drawing.Point(122, 10)
        Me.cmbNewLanguage.Name = "cmbNewLanguage"
        Me.cmbNewLanguage.Size = New System.Drawing.Size(121, 21)
        Me.cmbNewLanguage.TabIndex = 200
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(484, 8)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(75, 23)
        Me.btnImport.TabIndex = 203
        Me.btnImport.Text = "Import..."
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(403, 8)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 202
        Me.btnExport.Text = "Export..."
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'EditLanguage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1032, 686)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.cmbNewLanguage)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.cmbDefualtLanguage)
        Me.Controls.Add(Me.pnlLanguageWords)
        Me.Controls.Add(Me.lblDefaultLanguage)
        Me.Controls.Add(Me.lblNewLanguage)
        Me.Name = "EditLanguage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EditLanguage"
        Me.pnlLanguageWords.ResumeLayout(False)
        Me.pnlLanguageWords.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
