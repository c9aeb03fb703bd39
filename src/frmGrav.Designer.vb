Partial Class frmGrav
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGrav))
        Me.TC1 = New System.Windows.Forms.TabControl()
        Me.TbpTamis = New System.Windows.Forms.TabPage()
        Me.ChkbMod45_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod45 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod50_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod48_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod47_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod46_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod44_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod43_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod42_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod49_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod41_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod40_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod39_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod38_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod37_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod36_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod35_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod34_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod33_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod32_2 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod31_2 = New System.Windows.Forms.CheckBox()
        Me.LblTamisSable2 = New System.Windows.Forms.Label()
        Me.ChkbMod41 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod40 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod39 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ChkbMod38 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod37 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod36 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod35 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod34 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod33 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod32 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod31 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod48 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod47 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod42 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod46 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod44 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod43 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod49 = New System.Windows.Forms.CheckBox()
        Me.ChkbMod50 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TbpGravillon1 = New System.Windows.Forms.TabPage()
        Me.BtnHlpWabs = New System.Windows.Forms.Button()
        Me.LblWabsPourcent = New System.Windows.Forms.Label()
        Me.TxtWabs = New System.Windows.Forms.TextBox()
        Me.LblWabs = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CbPetrographie = New System.Windows.Forms.ComboBox()
        Me.LblPetrographie = New System.Windows.Forms.Label()
        Me.RbtnKgGranulat = New System.Windows.Forms.RadioButton()
        Me.TxtKg = New System.Windows.Forms.TextBox()
        Me.RbtnKg = New System.Windows.Forms.RadioButton()
        Me.BtnHlpQualite = New System.Windows.Forms.Button()
        Me.LblQualiteGranulat = New System.Windows.Forms.Label()
        Me.CbQualiteGranulat = New System.Windows.Forms.ComboBox()
        Me.BtnReinitialisationGravillon1 = New System.Windows.Forms.Button()
        Me.btnHlpDensiteSeche = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtDensiteSeche = New System.Windows.Forms.TextBox()
        Me.LblDensiteSeche = New System.Windows.Forms.Label()
        Me.BtnHlpHumidite = New System.Windows.Forms.Button()
        Me.LblHumidite1Pourcent = New System.Windows.Forms.Label()
        Me.TxtHumidite = New System.Windows.Forms.TextBox()
        Me.LblHumidite1 = New System.Windows.Forms.Label()
        Me.BtnSauvegardeGravillon = New System.Windows.Forms.Button()
        Me.BtnChargerGravillon1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnGranulo = New System.Windows.Forms.Button()
        Me.BtnGranuloSauvegarde = New System.Windows.Forms.Button()
        Me.BtnCharger = New System.Windows.Forms.Button()
        Me.LvTamis = New System.Windows.Forms.ListView()
        Me.CbTamis = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CbRefus = New System.Windows.Forms.ComboBox()
        Me.LblRefusUnite = New System.Windows.Forms.Label()
        Me.TextRefus = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextMt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextDm = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Textd = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextNom = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GBoxTypeSable = New System.Windows.Forms.GroupBox()
        Me.BtnHlpTypeGravillon1 = New System.Windows.Forms.Button()
        Me.RbtnRoule = New System.Windows.Forms.RadioButton()
        Me.RBtnConcasse = New System.Windows.Forms.RadioButton()
        Me.TbpGravillon2 = New System.Windows.Forms.TabPage()
        Me.BtnHlpWabs2 = New System.Windows.Forms.Button()
        Me.LblWabs2Pourcent = New System.Windows.Forms.Label()
        Me.TxtWabs2 = New System.Windows.Forms.TextBox()
        Me.LblWabs2 = New System.Windows.Forms.Label()
        Me.BtnReinitialisationGravillon2 = New System.Windows.Forms.Button()
        Me.btnHlpDensiteSeche2 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtDensiteSeche2 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.BtnHlpHumidite2 = New System.Windows.Forms.Button()
        Me.LblHumidite2Pourcent = New System.Windows.Forms.Label()
        Me.TxtHumidite2 = New System.Windows.Forms.TextBox()
        Me.LblHumidite2 = New System.Windows.Forms.Label()
        Me.BtnSauvegardeGravillon2 = New System.Windows.Forms.Button()
        Me.BtnChargerGravillon2 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnGranulo2 = New System.Windows.Forms.Button()
        Me.BtnGranuloSauvegarde2 = New System.Windows.Forms.Button()
        Me.BtnCharger2 = New System.Windows.Forms.Button()
        Me.LvTamis2 = New System.Windows.Forms.ListView()
        Me.CbTamis2 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CbRefus2 = New System.Windows.Forms.ComboBox()
        Me.LblRefusUnite2 = New System.Windows.Forms.Label()
        Me.TextRefus2 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextMt2 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextDm2 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Textd2 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextNom2 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnHlpTypeGravillon2 = New System.Windows.Forms.Button()
        Me.RbtnRoule2 = New System.Windows.Forms.RadioButton()
        Me.RBtnConcasse2 = New System.Windows.Forms.RadioButton()
        Me.BtnAnnuler = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EP1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TC1.SuspendLayout()
        Me.TbpTamis.SuspendLayout()
        Me.TbpGravillon1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GBoxTypeSable.SuspendLayout()
        Me.TbpGravillon2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TC1
        '
        Me.TC1.Controls.Add(Me.TbpTamis)
        Me.TC1.Controls.Add(Me.TbpGravillon1)
        Me.TC1.Controls.Add(Me.TbpGravillon2)
        Me.TC1.Location = New System.Drawing.Point(12, 12)
        Me.TC1.Name = "TC1"
        Me.TC1.SelectedIndex = 0
        Me.TC1.Size = New System.Drawing.Size(576, 637)
        Me.TC1.TabIndex = 47
        '
        'TbpTamis
        '
        Me.TbpTamis.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbpTamis.Controls.Add(Me.ChkbMod45_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod45)
        Me.TbpTamis.Controls.Add(Me.ChkbMod50_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod48_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod47_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod46_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod44_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod43_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod42_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod49_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod41_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod40_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod39_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod38_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod37_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod36_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod35_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod34_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod33_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod32_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod31_2)
        Me.TbpTamis.Controls.Add(Me.LblTamisSable2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod41)
        Me.TbpTamis.Controls.Add(Me.ChkbMod40)
        Me.TbpTamis.Controls.Add(Me.ChkbMod39)
        Me.TbpTamis.Controls.Add(Me.Label10)
        Me.TbpTamis.Controls.Add(Me.ChkbMod38)
        Me.TbpTamis.Controls.Add(Me.ChkbMod37)
        Me.TbpTamis.Controls.Add(Me.ChkbMod36)
        Me.TbpTamis.Controls.Add(Me.ChkbMod35)
        Me.TbpTamis.Controls.Add(Me.ChkbMod34)
        Me.TbpTamis.Controls.Add(Me.ChkbMod33)
        Me.TbpTamis.Controls.Add(Me.ChkbMod32)
        Me.TbpTamis.Controls.Add(Me.ChkbMod31)
        Me.TbpTamis.Controls.Add(Me.ChkbMod48)
        Me.TbpTamis.Controls.Add(Me.ChkbMod47)
        Me.TbpTamis.Controls.Add(Me.ChkbMod42)
        Me.TbpTamis.Controls.Add(Me.ChkbMod46)
        Me.TbpTamis.Controls.Add(Me.ChkbMod44)
        Me.TbpTamis.Controls.Add(Me.ChkbMod43)
        Me.TbpTamis.Controls.Add(Me.ChkbMod49)
        Me.TbpTamis.Controls.Add(Me.ChkbMod50)
        Me.TbpTamis.Controls.Add(Me.Label9)
        Me.TbpTamis.Location = New System.Drawing.Point(4, 22)
        Me.TbpTamis.Name = "TbpTamis"
        Me.TbpTamis.Padding = New System.Windows.Forms.Padding(3)
        Me.TbpTamis.Size = New System.Drawing.Size(568, 611)
        Me.TbpTamis.TabIndex = 0
        Me.TbpTamis.Text = "Dimensions de tamis"
        '
        'ChkbMod45_2
        '
        Me.ChkbMod45_2.AutoSize = True
        Me.ChkbMod45_2.Location = New System.Drawing.Point(252, 400)
        Me.ChkbMod45_2.Name = "ChkbMod45_2"
        Me.ChkbMod45_2.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod45_2.TabIndex = 66
        Me.ChkbMod45_2.Text = "25 - Module 45"
        Me.ChkbMod45_2.UseVisualStyleBackColor = True
        '
        'ChkbMod45
        '
        Me.ChkbMod45.AutoSize = True
        Me.ChkbMod45.Location = New System.Drawing.Point(252, 112)
        Me.ChkbMod45.Name = "ChkbMod45"
        Me.ChkbMod45.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod45.TabIndex = 65
        Me.ChkbMod45.Text = "25 - Module 45"
        Me.ChkbMod45.UseVisualStyleBackColor = True
        '
        'ChkbMod50_2
        '
        Me.ChkbMod50_2.AutoSize = True
        Me.ChkbMod50_2.Location = New System.Drawing.Point(382, 368)
        Me.ChkbMod50_2.Name = "ChkbMod50_2"
        Me.ChkbMod50_2.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod50_2.TabIndex = 64
        Me.ChkbMod50_2.Text = "80 - Module 50"
        Me.ChkbMod50_2.UseVisualStyleBackColor = True
        '
        'ChkbMod48_2
        '
        Me.ChkbMod48_2.AutoSize = True
        Me.ChkbMod48_2.Location = New System.Drawing.Point(252, 496)
        Me.ChkbMod48_2.Name = "ChkbMod48_2"
        Me.ChkbMod48_2.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod48_2.TabIndex = 63
        Me.ChkbMod48_2.Text = "50 - Module 48"
        Me.ChkbMod48_2.UseVisualStyleBackColor = True
        '
        'ChkbMod47_2
        '
        Me.ChkbMod47_2.AutoSize = True
        Me.ChkbMod47_2.Location = New System.Drawing.Point(252, 464)
        Me.ChkbMod47_2.Name = "ChkbMod47_2"
        Me.ChkbMod47_2.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod47_2.TabIndex = 62
        Me.ChkbMod47_2.Text = "40 - Module 47"
        Me.ChkbMod47_2.UseVisualStyleBackColor = True
        '
        'ChkbMod46_2
        '
        Me.ChkbMod46_2.AutoSize = True
        Me.ChkbMod46_2.Location = New System.Drawing.Point(252, 432)
        Me.ChkbMod46_2.Name = "ChkbMod46_2"
        Me.ChkbMod46_2.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod46_2.TabIndex = 61
        Me.ChkbMod46_2.Text = "31.5 - Module 46"
        Me.ChkbMod46_2.UseVisualStyleBackColor = True
        '
        'ChkbMod44_2
        '
        Me.ChkbMod44_2.AutoSize = True
        Me.ChkbMod44_2.Location = New System.Drawing.Point(252, 368)
        Me.ChkbMod44_2.Name = "ChkbMod44_2"
        Me.ChkbMod44_2.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod44_2.TabIndex = 60
        Me.ChkbMod44_2.Text = "20 - Module 44"
        Me.ChkbMod44_2.UseVisualStyleBackColor = True
        '
        'ChkbMod43_2
        '
        Me.ChkbMod43_2.AutoSize = True
        Me.ChkbMod43_2.Location = New System.Drawing.Point(252, 336)
        Me.ChkbMod43_2.Name = "ChkbMod43_2"
        Me.ChkbMod43_2.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod43_2.TabIndex = 59
        Me.ChkbMod43_2.Text = "16 - Module 43"
        Me.ChkbMod43_2.UseVisualStyleBackColor = True
        '
        'ChkbMod42_2
        '
        Me.ChkbMod42_2.AutoSize = True
        Me.ChkbMod42_2.Location = New System.Drawing.Point(140, 496)
        Me.ChkbMod42_2.Name = "ChkbMod42_2"
        Me.ChkbMod42_2.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod42_2.TabIndex = 58
        Me.ChkbMod42_2.Text = "12.5 - Module 42"
        Me.ChkbMod42_2.UseVisualStyleBackColor = True
        '
        'ChkbMod49_2
        '
        Me.ChkbMod49_2.AutoSize = True
        Me.ChkbMod49_2.Location = New System.Drawing.Point(382, 336)
        Me.ChkbMod49_2.Name = "ChkbMod49_2"
        Me.ChkbMod49_2.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod49_2.TabIndex = 57
        Me.ChkbMod49_2.Text = "63 - Module 49"
        Me.ChkbMod49_2.UseVisualStyleBackColor = True
        '
        'ChkbMod41_2
        '
        Me.ChkbMod41_2.AutoSize = True
        Me.ChkbMod41_2.Location = New System.Drawing.Point(140, 464)
        Me.ChkbMod41_2.Name = "ChkbMod41_2"
        Me.ChkbMod41_2.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod41_2.TabIndex = 56
        Me.ChkbMod41_2.Text = "10 - Module 41"
        Me.ChkbMod41_2.UseVisualStyleBackColor = True
        '
        'ChkbMod40_2
        '
        Me.ChkbMod40_2.AutoSize = True
        Me.ChkbMod40_2.Location = New System.Drawing.Point(140, 432)
        Me.ChkbMod40_2.Name = "ChkbMod40_2"
        Me.ChkbMod40_2.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod40_2.TabIndex = 55
        Me.ChkbMod40_2.Text = "8 - Module 40"
        Me.ChkbMod40_2.UseVisualStyleBackColor = True
        '
        'ChkbMod39_2
        '
        Me.ChkbMod39_2.AutoSize = True
        Me.ChkbMod39_2.Location = New System.Drawing.Point(140, 400)
        Me.ChkbMod39_2.Name = "ChkbMod39_2"
        Me.ChkbMod39_2.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod39_2.TabIndex = 54
        Me.ChkbMod39_2.Text = "6.30 - Module 39"
        Me.ChkbMod39_2.UseVisualStyleBackColor = True
        '
        'ChkbMod38_2
        '
        Me.ChkbMod38_2.AutoSize = True
        Me.ChkbMod38_2.Location = New System.Drawing.Point(140, 368)
        Me.ChkbMod38_2.Name = "ChkbMod38_2"
        Me.ChkbMod38_2.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod38_2.TabIndex = 53
        Me.ChkbMod38_2.Text = "5 - Module 38"
        Me.ChkbMod38_2.UseVisualStyleBackColor = True
        '
        'ChkbMod37_2
        '
        Me.ChkbMod37_2.AutoSize = True
        Me.ChkbMod37_2.Location = New System.Drawing.Point(140, 336)
        Me.ChkbMod37_2.Name = "ChkbMod37_2"
        Me.ChkbMod37_2.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod37_2.TabIndex = 52
        Me.ChkbMod37_2.Text = "4 - Module 37"
        Me.ChkbMod37_2.UseVisualStyleBackColor = True
        '
        'ChkbMod36_2
        '
        Me.ChkbMod36_2.AutoSize = True
        Me.ChkbMod36_2.Location = New System.Drawing.Point(14, 496)
        Me.ChkbMod36_2.Name = "ChkbMod36_2"
        Me.ChkbMod36_2.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod36_2.TabIndex = 51
        Me.ChkbMod36_2.Text = "3.15 - Module 36"
        Me.ChkbMod36_2.UseVisualStyleBackColor = True
        '
        'ChkbMod35_2
        '
        Me.ChkbMod35_2.AutoSize = True
        Me.ChkbMod35_2.Location = New System.Drawing.Point(14, 464)
        Me.ChkbMod35_2.Name = "ChkbMod35_2"
        Me.ChkbMod35_2.Size = New System.Drawing.Size(100, 17)
        Me.ChkbMod35_2.TabIndex = 50
        Me.ChkbMod35_2.Text = "2.5 - Module 35"
        Me.ChkbMod35_2.UseVisualStyleBackColor = True
        '
        'ChkbMod34_2
        '
        Me.ChkbMod34_2.AutoSize = True
        Me.ChkbMod34_2.Location = New System.Drawing.Point(14, 432)
        Me.ChkbMod34_2.Name = "ChkbMod34_2"
        Me.ChkbMod34_2.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod34_2.TabIndex = 49
        Me.ChkbMod34_2.Text = "2 - Module 34"
        Me.ChkbMod34_2.UseVisualStyleBackColor = True
        '
        'ChkbMod33_2
        '
        Me.ChkbMod33_2.AutoSize = True
        Me.ChkbMod33_2.Location = New System.Drawing.Point(14, 400)
        Me.ChkbMod33_2.Name = "ChkbMod33_2"
        Me.ChkbMod33_2.Size = New System.Drawing.Size(100, 17)
        Me.ChkbMod33_2.TabIndex = 48
        Me.ChkbMod33_2.Text = "1.6 - Module 33"
        Me.ChkbMod33_2.UseVisualStyleBackColor = True
        '
        'ChkbMod32_2
        '
        Me.ChkbMod32_2.AutoSize = True
        Me.ChkbMod32_2.Location = New System.Drawing.Point(14, 368)
        Me.ChkbMod32_2.Name = "ChkbMod32_2"
        Me.ChkbMod32_2.Size = New System.Drawing.Size(112, 17)
        Me.ChkbMod32_2.TabIndex = 47
        Me.ChkbMod32_2.Text = "1.25 - Module 32"
        Me.ChkbMod32_2.UseVisualStyleBackColor = True
        '
        'ChkbMod31_2
        '
        Me.ChkbMod31_2.AutoSize = True
        Me.ChkbMod31_2.Location = New System.Drawing.Point(14, 336)
        Me.ChkbMod31_2.Name = "ChkbMod31_2"
        Me.ChkbMod31_2.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod31_2.TabIndex = 46
        Me.ChkbMod31_2.Text = "1 - Module 31"
        Me.ChkbMod31_2.UseVisualStyleBackColor = True
        '
        'LblTamisSable2
        '
        Me.LblTamisSable2.AutoSize = True
        Me.LblTamisSable2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTamisSable2.Location = New System.Drawing.Point(11, 296)
        Me.LblTamisSable2.Name = "LblTamisSable2"
        Me.LblTamisSable2.Size = New System.Drawing.Size(494, 15)
        Me.LblTamisSable2.TabIndex = 33
        Me.LblTamisSable2.Text = "Dimensions des tamis utilisés pour la détermination de la granulométrie du gravill" & _
            "on n°2 :"
        '
        'ChkbMod41
        '
        Me.ChkbMod41.AutoSize = True
        Me.ChkbMod41.Location = New System.Drawing.Point(140, 176)
        Me.ChkbMod41.Name = "ChkbMod41"
        Me.ChkbMod41.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod41.TabIndex = 32
        Me.ChkbMod41.Text = "10 - Module 41"
        Me.ChkbMod41.UseVisualStyleBackColor = True
        '
        'ChkbMod40
        '
        Me.ChkbMod40.AutoSize = True
        Me.ChkbMod40.Location = New System.Drawing.Point(140, 144)
        Me.ChkbMod40.Name = "ChkbMod40"
        Me.ChkbMod40.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod40.TabIndex = 31
        Me.ChkbMod40.Text = "8 - Module 40"
        Me.ChkbMod40.UseVisualStyleBackColor = True
        '
        'ChkbMod39
        '
        Me.ChkbMod39.AutoSize = True
        Me.ChkbMod39.Location = New System.Drawing.Point(140, 112)
        Me.ChkbMod39.Name = "ChkbMod39"
        Me.ChkbMod39.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod39.TabIndex = 30
        Me.ChkbMod39.Text = "6.30 - Module 39"
        Me.ChkbMod39.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 253)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(548, 26)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Cochez uniquement les dimensions de tamis utilisées pour l'analyse granulométriqu" & _
            "e du gravillon"
        '
        'ChkbMod38
        '
        Me.ChkbMod38.AutoSize = True
        Me.ChkbMod38.Location = New System.Drawing.Point(140, 80)
        Me.ChkbMod38.Name = "ChkbMod38"
        Me.ChkbMod38.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod38.TabIndex = 28
        Me.ChkbMod38.Text = "5 - Module 38"
        Me.ChkbMod38.UseVisualStyleBackColor = True
        '
        'ChkbMod37
        '
        Me.ChkbMod37.AutoSize = True
        Me.ChkbMod37.Location = New System.Drawing.Point(140, 48)
        Me.ChkbMod37.Name = "ChkbMod37"
        Me.ChkbMod37.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod37.TabIndex = 27
        Me.ChkbMod37.Text = "4 - Module 37"
        Me.ChkbMod37.UseVisualStyleBackColor = True
        '
        'ChkbMod36
        '
        Me.ChkbMod36.AutoSize = True
        Me.ChkbMod36.Location = New System.Drawing.Point(14, 208)
        Me.ChkbMod36.Name = "ChkbMod36"
        Me.ChkbMod36.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod36.TabIndex = 26
        Me.ChkbMod36.Text = "3.15 - Module 36"
        Me.ChkbMod36.UseVisualStyleBackColor = True
        '
        'ChkbMod35
        '
        Me.ChkbMod35.AutoSize = True
        Me.ChkbMod35.Location = New System.Drawing.Point(14, 176)
        Me.ChkbMod35.Name = "ChkbMod35"
        Me.ChkbMod35.Size = New System.Drawing.Size(100, 17)
        Me.ChkbMod35.TabIndex = 25
        Me.ChkbMod35.Text = "2.5 - Module 35"
        Me.ChkbMod35.UseVisualStyleBackColor = True
        '
        'ChkbMod34
        '
        Me.ChkbMod34.AutoSize = True
        Me.ChkbMod34.Location = New System.Drawing.Point(14, 144)
        Me.ChkbMod34.Name = "ChkbMod34"
        Me.ChkbMod34.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod34.TabIndex = 24
        Me.ChkbMod34.Text = "2 - Module 34"
        Me.ChkbMod34.UseVisualStyleBackColor = True
        '
        'ChkbMod33
        '
        Me.ChkbMod33.AutoSize = True
        Me.ChkbMod33.Location = New System.Drawing.Point(14, 112)
        Me.ChkbMod33.Name = "ChkbMod33"
        Me.ChkbMod33.Size = New System.Drawing.Size(100, 17)
        Me.ChkbMod33.TabIndex = 23
        Me.ChkbMod33.Text = "1.6 - Module 33"
        Me.ChkbMod33.UseVisualStyleBackColor = True
        '
        'ChkbMod32
        '
        Me.ChkbMod32.AutoSize = True
        Me.ChkbMod32.Location = New System.Drawing.Point(14, 80)
        Me.ChkbMod32.Name = "ChkbMod32"
        Me.ChkbMod32.Size = New System.Drawing.Size(112, 17)
        Me.ChkbMod32.TabIndex = 22
        Me.ChkbMod32.Text = "1.25 - Module 32"
        Me.ChkbMod32.UseVisualStyleBackColor = True
        '
        'ChkbMod31
        '
        Me.ChkbMod31.AutoSize = True
        Me.ChkbMod31.Location = New System.Drawing.Point(14, 48)
        Me.ChkbMod31.Name = "ChkbMod31"
        Me.ChkbMod31.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod31.TabIndex = 21
        Me.ChkbMod31.Text = "1 - Module 31"
        Me.ChkbMod31.UseVisualStyleBackColor = True
        '
        'ChkbMod48
        '
        Me.ChkbMod48.AutoSize = True
        Me.ChkbMod48.Location = New System.Drawing.Point(252, 208)
        Me.ChkbMod48.Name = "ChkbMod48"
        Me.ChkbMod48.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod48.TabIndex = 20
        Me.ChkbMod48.Text = "50 - Module 48"
        Me.ChkbMod48.UseVisualStyleBackColor = True
        '
        'ChkbMod47
        '
        Me.ChkbMod47.AutoSize = True
        Me.ChkbMod47.Location = New System.Drawing.Point(252, 176)
        Me.ChkbMod47.Name = "ChkbMod47"
        Me.ChkbMod47.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod47.TabIndex = 19
        Me.ChkbMod47.Text = "40 - Module 47"
        Me.ChkbMod47.UseVisualStyleBackColor = True
        '
        'ChkbMod42
        '
        Me.ChkbMod42.AutoSize = True
        Me.ChkbMod42.Location = New System.Drawing.Point(140, 208)
        Me.ChkbMod42.Name = "ChkbMod42"
        Me.ChkbMod42.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod42.TabIndex = 18
        Me.ChkbMod42.Text = "12.5 - Module 42"
        Me.ChkbMod42.UseVisualStyleBackColor = True
        '
        'ChkbMod46
        '
        Me.ChkbMod46.AutoSize = True
        Me.ChkbMod46.Location = New System.Drawing.Point(252, 144)
        Me.ChkbMod46.Name = "ChkbMod46"
        Me.ChkbMod46.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod46.TabIndex = 17
        Me.ChkbMod46.Text = "31.5 - Module 46"
        Me.ChkbMod46.UseVisualStyleBackColor = True
        '
        'ChkbMod44
        '
        Me.ChkbMod44.AutoSize = True
        Me.ChkbMod44.Location = New System.Drawing.Point(252, 80)
        Me.ChkbMod44.Name = "ChkbMod44"
        Me.ChkbMod44.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod44.TabIndex = 16
        Me.ChkbMod44.Text = "20 - Module 44"
        Me.ChkbMod44.UseVisualStyleBackColor = True
        '
        'ChkbMod43
        '
        Me.ChkbMod43.AutoSize = True
        Me.ChkbMod43.Location = New System.Drawing.Point(252, 48)
        Me.ChkbMod43.Name = "ChkbMod43"
        Me.ChkbMod43.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod43.TabIndex = 15
        Me.ChkbMod43.Text = "16 - Module 43"
        Me.ChkbMod43.UseVisualStyleBackColor = True
        '
        'ChkbMod49
        '
        Me.ChkbMod49.AutoSize = True
        Me.ChkbMod49.Location = New System.Drawing.Point(382, 48)
        Me.ChkbMod49.Name = "ChkbMod49"
        Me.ChkbMod49.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod49.TabIndex = 14
        Me.ChkbMod49.Text = "63 - Module 49"
        Me.ChkbMod49.UseVisualStyleBackColor = True
        '
        'ChkbMod50
        '
        Me.ChkbMod50.AutoSize = True
        Me.ChkbMod50.Location = New System.Drawing.Point(382, 80)
        Me.ChkbMod50.Name = "ChkbMod50"
        Me.ChkbMod50.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod50.TabIndex = 9
        Me.ChkbMod50.Text = "80 - Module 50"
        Me.ChkbMod50.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(11, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(472, 15)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Dimensions des tamis utilisés pour la détermination de la granulométrie du gravill" & _
            "on :"
        '
        'TbpGravillon1
        '
        Me.TbpGravillon1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbpGravillon1.Controls.Add(Me.BtnHlpWabs)
        Me.TbpGravillon1.Controls.Add(Me.LblWabsPourcent)
        Me.TbpGravillon1.Controls.Add(Me.TxtWabs)
        Me.TbpGravillon1.Controls.Add(Me.LblWabs)
        Me.TbpGravillon1.Controls.Add(Me.GroupBox2)
        Me.TbpGravillon1.Controls.Add(Me.BtnReinitialisationGravillon1)
        Me.TbpGravillon1.Controls.Add(Me.btnHlpDensiteSeche)
        Me.TbpGravillon1.Controls.Add(Me.Label16)
        Me.TbpGravillon1.Controls.Add(Me.TxtDensiteSeche)
        Me.TbpGravillon1.Controls.Add(Me.LblDensiteSeche)
        Me.TbpGravillon1.Controls.Add(Me.BtnHlpHumidite)
        Me.TbpGravillon1.Controls.Add(Me.LblHumidite1Pourcent)
        Me.TbpGravillon1.Controls.Add(Me.TxtHumidite)
        Me.TbpGravillon1.Controls.Add(Me.LblHumidite1)
        Me.TbpGravillon1.Controls.Add(Me.BtnSauvegardeGravillon)
        Me.TbpGravillon1.Controls.Add(Me.BtnChargerGravillon1)
        Me.TbpGravillon1.Controls.Add(Me.Label2)
        Me.TbpGravillon1.Controls.Add(Me.BtnGranulo)
        Me.TbpGravillon1.Controls.Add(Me.BtnGranuloSauvegarde)
        Me.TbpGravillon1.Controls.Add(Me.BtnCharger)
        Me.TbpGravillon1.Controls.Add(Me.LvTamis)
        Me.TbpGravillon1.Controls.Add(Me.CbTamis)
        Me.TbpGravillon1.Controls.Add(Me.Label15)
        Me.TbpGravillon1.Controls.Add(Me.CbRefus)
        Me.TbpGravillon1.Controls.Add(Me.LblRefusUnite)
        Me.TbpGravillon1.Controls.Add(Me.TextRefus)
        Me.TbpGravillon1.Controls.Add(Me.Label13)
        Me.TbpGravillon1.Controls.Add(Me.Label12)
        Me.TbpGravillon1.Controls.Add(Me.TextMt)
        Me.TbpGravillon1.Controls.Add(Me.Label4)
        Me.TbpGravillon1.Controls.Add(Me.TextDm)
        Me.TbpGravillon1.Controls.Add(Me.Label7)
        Me.TbpGravillon1.Controls.Add(Me.Textd)
        Me.TbpGravillon1.Controls.Add(Me.Label8)
        Me.TbpGravillon1.Controls.Add(Me.TextNom)
        Me.TbpGravillon1.Controls.Add(Me.Label5)
        Me.TbpGravillon1.Controls.Add(Me.GBoxTypeSable)
        Me.TbpGravillon1.Location = New System.Drawing.Point(4, 22)
        Me.TbpGravillon1.Name = "TbpGravillon1"
        Me.TbpGravillon1.Padding = New System.Windows.Forms.Padding(3)
        Me.TbpGravillon1.Size = New System.Drawing.Size(568, 611)
        Me.TbpGravillon1.TabIndex = 1
        Me.TbpGravillon1.Text = "Caractéristiques du gravillon"
        '
        'BtnHlpWabs
        '
        Me.BtnHlpWabs.AutoSize = True
        Me.BtnHlpWabs.FlatAppearance.BorderSize = 0
        Me.BtnHlpWabs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpWabs.Image = My.Resources.Resources.aide
        Me.BtnHlpWabs.Location = New System.Drawing.Point(518, 177)
        Me.BtnHlpWabs.Name = "BtnHlpWabs"
        Me.BtnHlpWabs.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpWabs.TabIndex = 146
        Me.ToolTip1.SetToolTip(Me.BtnHlpWabs, "Cliquez pour afficher l'aide correspondante")
        Me.BtnHlpWabs.UseVisualStyleBackColor = True
        Me.BtnHlpWabs.Visible = False
        '
        'LblWabsPourcent
        '
        Me.LblWabsPourcent.AutoSize = True
        Me.LblWabsPourcent.Location = New System.Drawing.Point(491, 183)
        Me.LblWabsPourcent.Name = "LblWabsPourcent"
        Me.LblWabsPourcent.Size = New System.Drawing.Size(21, 13)
        Me.LblWabsPourcent.TabIndex = 145
        Me.LblWabsPourcent.Text = "(%)"
        Me.LblWabsPourcent.Visible = False
        '
        'TxtWabs
        '
        Me.TxtWabs.Location = New System.Drawing.Point(425, 180)
        Me.TxtWabs.Name = "TxtWabs"
        Me.TxtWabs.Size = New System.Drawing.Size(60, 20)
        Me.TxtWabs.TabIndex = 144
        Me.ToolTip1.SetToolTip(Me.TxtWabs, "Coefficient d'absortion du granulat en % soit afficher 5 pour  5%.")
        Me.TxtWabs.Visible = False
        '
        'LblWabs
        '
        Me.LblWabs.AutoSize = True
        Me.LblWabs.Location = New System.Drawing.Point(296, 183)
        Me.LblWabs.Name = "LblWabs"
        Me.LblWabs.Size = New System.Drawing.Size(123, 13)
        Me.LblWabs.TabIndex = 143
        Me.LblWabs.Text = "Coefficient d'absorption :"
        Me.LblWabs.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CbPetrographie)
        Me.GroupBox2.Controls.Add(Me.LblPetrographie)
        Me.GroupBox2.Controls.Add(Me.RbtnKgGranulat)
        Me.GroupBox2.Controls.Add(Me.TxtKg)
        Me.GroupBox2.Controls.Add(Me.RbtnKg)
        Me.GroupBox2.Controls.Add(Me.BtnHlpQualite)
        Me.GroupBox2.Controls.Add(Me.LblQualiteGranulat)
        Me.GroupBox2.Controls.Add(Me.CbQualiteGranulat)
        Me.GroupBox2.Location = New System.Drawing.Point(277, 21)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(283, 117)
        Me.GroupBox2.TabIndex = 142
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Coefficient granulaire : "
        '
        'CbPetrographie
        '
        Me.CbPetrographie.FormattingEnabled = True
        Me.CbPetrographie.Items.AddRange(New Object() {"Siliceux, légèrement altérés", "Siliceux, roulés", "Calcaires, durs"})
        Me.CbPetrographie.Location = New System.Drawing.Point(84, 90)
        Me.CbPetrographie.Name = "CbPetrographie"
        Me.CbPetrographie.Size = New System.Drawing.Size(156, 21)
        Me.CbPetrographie.TabIndex = 139
        Me.CbPetrographie.Text = "Siliceux, légèrement altérés"
        '
        'LblPetrographie
        '
        Me.LblPetrographie.AutoSize = True
        Me.LblPetrographie.Location = New System.Drawing.Point(5, 93)
        Me.LblPetrographie.Name = "LblPetrographie"
        Me.LblPetrographie.Size = New System.Drawing.Size(73, 13)
        Me.LblPetrographie.TabIndex = 138
        Me.LblPetrographie.Text = "Pétrographie :"
        '
        'RbtnKgGranulat
        '
        Me.RbtnKgGranulat.AutoSize = True
        Me.RbtnKgGranulat.Location = New System.Drawing.Point(16, 43)
        Me.RbtnKgGranulat.Name = "RbtnKgGranulat"
        Me.RbtnKgGranulat.Size = New System.Drawing.Size(151, 17)
        Me.RbtnKgGranulat.TabIndex = 121
        Me.RbtnKgGranulat.TabStop = True
        Me.RbtnKgGranulat.Text = "Suivant qualité du granulat"
        Me.RbtnKgGranulat.UseVisualStyleBackColor = True
        '
        'TxtKg
        '
        Me.TxtKg.Location = New System.Drawing.Point(170, 18)
        Me.TxtKg.Name = "TxtKg"
        Me.TxtKg.Size = New System.Drawing.Size(60, 20)
        Me.TxtKg.TabIndex = 120
        Me.TxtKg.Visible = False
        '
        'RbtnKg
        '
        Me.RbtnKg.AutoSize = True
        Me.RbtnKg.Location = New System.Drawing.Point(16, 19)
        Me.RbtnKg.Name = "RbtnKg"
        Me.RbtnKg.Size = New System.Drawing.Size(148, 17)
        Me.RbtnKg.TabIndex = 113
        Me.RbtnKg.TabStop = True
        Me.RbtnKg.Text = "Directement par valeur Kg"
        Me.RbtnKg.UseVisualStyleBackColor = True
        '
        'BtnHlpQualite
        '
        Me.BtnHlpQualite.AutoSize = True
        Me.BtnHlpQualite.FlatAppearance.BorderSize = 0
        Me.BtnHlpQualite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpQualite.Image = My.Resources.Resources.aide
        Me.BtnHlpQualite.Location = New System.Drawing.Point(252, 11)
        Me.BtnHlpQualite.Name = "BtnHlpQualite"
        Me.BtnHlpQualite.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpQualite.TabIndex = 112
        Me.ToolTip1.SetToolTip(Me.BtnHlpQualite, "Cliquez pour afficher l'aide correspondante")
        Me.BtnHlpQualite.UseVisualStyleBackColor = True
        '
        'LblQualiteGranulat
        '
        Me.LblQualiteGranulat.AutoSize = True
        Me.LblQualiteGranulat.Location = New System.Drawing.Point(32, 66)
        Me.LblQualiteGranulat.Name = "LblQualiteGranulat"
        Me.LblQualiteGranulat.Size = New System.Drawing.Size(46, 13)
        Me.LblQualiteGranulat.TabIndex = 111
        Me.LblQualiteGranulat.Text = "Qualité :"
        '
        'CbQualiteGranulat
        '
        Me.CbQualiteGranulat.FormattingEnabled = True
        Me.CbQualiteGranulat.Items.AddRange(New Object() {"Caractéristiques indicées A", "Caractéristiques indicées B", "Caractéristiques indicées C", "Caractéristiques indicées D"})
        Me.CbQualiteGranulat.Location = New System.Drawing.Point(84, 63)
        Me.CbQualiteGranulat.Name = "CbQualiteGranulat"
        Me.CbQualiteGranulat.Size = New System.Drawing.Size(156, 21)
        Me.CbQualiteGranulat.TabIndex = 110
        Me.CbQualiteGranulat.Text = "Caractéristiques indicées A"
        '
        'BtnReinitialisationGravillon1
        '
        Me.BtnReinitialisationGravillon1.Location = New System.Drawing.Point(313, 527)
        Me.BtnReinitialisationGravillon1.Name = "BtnReinitialisationGravillon1"
        Me.BtnReinitialisationGravillon1.Size = New System.Drawing.Size(249, 25)
        Me.BtnReinitialisationGravillon1.TabIndex = 135
        Me.BtnReinitialisationGravillon1.Text = "Effacer toutes les données du gravillon"
        Me.ToolTip1.SetToolTip(Me.BtnReinitialisationGravillon1, "Cliquez pour remettre à 0 toutes les données du gravillon")
        Me.BtnReinitialisationGravillon1.UseVisualStyleBackColor = True
        '
        'btnHlpDensiteSeche
        '
        Me.btnHlpDensiteSeche.AutoSize = True
        Me.btnHlpDensiteSeche.FlatAppearance.BorderSize = 0
        Me.btnHlpDensiteSeche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHlpDensiteSeche.Image = My.Resources.Resources.aide
        Me.btnHlpDensiteSeche.Location = New System.Drawing.Point(240, 151)
        Me.btnHlpDensiteSeche.Name = "btnHlpDensiteSeche"
        Me.btnHlpDensiteSeche.Size = New System.Drawing.Size(25, 25)
        Me.btnHlpDensiteSeche.TabIndex = 134
        Me.ToolTip1.SetToolTip(Me.btnHlpDensiteSeche, "Cliquez pour afficher l'aide correspondante")
        Me.btnHlpDensiteSeche.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(195, 157)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 13)
        Me.Label16.TabIndex = 133
        Me.Label16.Text = "(T/m3)"
        '
        'TxtDensiteSeche
        '
        Me.TxtDensiteSeche.Location = New System.Drawing.Point(129, 154)
        Me.TxtDensiteSeche.Name = "TxtDensiteSeche"
        Me.TxtDensiteSeche.Size = New System.Drawing.Size(60, 20)
        Me.TxtDensiteSeche.TabIndex = 132
        '
        'LblDensiteSeche
        '
        Me.LblDensiteSeche.AutoSize = True
        Me.LblDensiteSeche.Location = New System.Drawing.Point(25, 157)
        Me.LblDensiteSeche.Name = "LblDensiteSeche"
        Me.LblDensiteSeche.Size = New System.Drawing.Size(81, 13)
        Me.LblDensiteSeche.TabIndex = 131
        Me.LblDensiteSeche.Text = "Densité sèche :"
        '
        'BtnHlpHumidite
        '
        Me.BtnHlpHumidite.AutoSize = True
        Me.BtnHlpHumidite.FlatAppearance.BorderSize = 0
        Me.BtnHlpHumidite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpHumidite.Image = My.Resources.Resources.aide
        Me.BtnHlpHumidite.Location = New System.Drawing.Point(518, 151)
        Me.BtnHlpHumidite.Name = "BtnHlpHumidite"
        Me.BtnHlpHumidite.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpHumidite.TabIndex = 130
        Me.ToolTip1.SetToolTip(Me.BtnHlpHumidite, "Cliquez pour afficher l'aide correspondante")
        Me.BtnHlpHumidite.UseVisualStyleBackColor = True
        Me.BtnHlpHumidite.Visible = False
        '
        'LblHumidite1Pourcent
        '
        Me.LblHumidite1Pourcent.AutoSize = True
        Me.LblHumidite1Pourcent.Location = New System.Drawing.Point(491, 157)
        Me.LblHumidite1Pourcent.Name = "LblHumidite1Pourcent"
        Me.LblHumidite1Pourcent.Size = New System.Drawing.Size(21, 13)
        Me.LblHumidite1Pourcent.TabIndex = 129
        Me.LblHumidite1Pourcent.Text = "(%)"
        Me.LblHumidite1Pourcent.Visible = False
        '
        'TxtHumidite
        '
        Me.TxtHumidite.Location = New System.Drawing.Point(425, 154)
        Me.TxtHumidite.Name = "TxtHumidite"
        Me.TxtHumidite.Size = New System.Drawing.Size(60, 20)
        Me.TxtHumidite.TabIndex = 128
        Me.TxtHumidite.Visible = False
        '
        'LblHumidite1
        '
        Me.LblHumidite1.AutoSize = True
        Me.LblHumidite1.Location = New System.Drawing.Point(315, 157)
        Me.LblHumidite1.Name = "LblHumidite1"
        Me.LblHumidite1.Size = New System.Drawing.Size(104, 13)
        Me.LblHumidite1.TabIndex = 127
        Me.LblHumidite1.Text = "Teneur en humidité :"
        Me.LblHumidite1.Visible = False
        '
        'BtnSauvegardeGravillon
        '
        Me.BtnSauvegardeGravillon.Location = New System.Drawing.Point(14, 568)
        Me.BtnSauvegardeGravillon.Name = "BtnSauvegardeGravillon"
        Me.BtnSauvegardeGravillon.Size = New System.Drawing.Size(259, 25)
        Me.BtnSauvegardeGravillon.TabIndex = 71
        Me.BtnSauvegardeGravillon.Text = "Sauvegarder les caractéristiques du gravillon"
        Me.BtnSauvegardeGravillon.UseVisualStyleBackColor = True
        '
        'BtnChargerGravillon1
        '
        Me.BtnChargerGravillon1.Location = New System.Drawing.Point(14, 527)
        Me.BtnChargerGravillon1.Name = "BtnChargerGravillon1"
        Me.BtnChargerGravillon1.Size = New System.Drawing.Size(259, 25)
        Me.BtnChargerGravillon1.TabIndex = 70
        Me.BtnChargerGravillon1.Text = "Charger les caractéristiques d'un gravillon ..."
        Me.BtnChargerGravillon1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 491)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(528, 15)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Bibliothèque de données du gravillon                                                                                                          "
        '
        'BtnGranulo
        '
        Me.BtnGranulo.Location = New System.Drawing.Point(313, 402)
        Me.BtnGranulo.Name = "BtnGranulo"
        Me.BtnGranulo.Size = New System.Drawing.Size(249, 25)
        Me.BtnGranulo.TabIndex = 68
        Me.BtnGranulo.Text = "Procéder à l'analyse granulométrique"
        Me.ToolTip1.SetToolTip(Me.BtnGranulo, "Cliquez sur le bouton pour lancer l'analyse granulométrique du gravillon renseign" & _
                "é")
        Me.BtnGranulo.UseVisualStyleBackColor = True
        '
        'BtnGranuloSauvegarde
        '
        Me.BtnGranuloSauvegarde.Image = My.Resources.Resources.data
        Me.BtnGranuloSauvegarde.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnGranuloSauvegarde.Location = New System.Drawing.Point(163, 402)
        Me.BtnGranuloSauvegarde.Name = "BtnGranuloSauvegarde"
        Me.BtnGranuloSauvegarde.Size = New System.Drawing.Size(110, 25)
        Me.BtnGranuloSauvegarde.TabIndex = 67
        Me.BtnGranuloSauvegarde.Text = "      Sauvegarder ..."
        Me.BtnGranuloSauvegarde.UseVisualStyleBackColor = True
        '
        'BtnCharger
        '
        Me.BtnCharger.Image = My.Resources.Resources.Ouvrir
        Me.BtnCharger.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCharger.Location = New System.Drawing.Point(15, 402)
        Me.BtnCharger.Name = "BtnCharger"
        Me.BtnCharger.Size = New System.Drawing.Size(110, 25)
        Me.BtnCharger.TabIndex = 66
        Me.BtnCharger.Text = "        Charger ..."
        Me.BtnCharger.UseVisualStyleBackColor = True
        '
        'LvTamis
        '
        Me.LvTamis.Location = New System.Drawing.Point(14, 315)
        Me.LvTamis.Name = "LvTamis"
        Me.LvTamis.Size = New System.Drawing.Size(546, 66)
        Me.LvTamis.TabIndex = 65
        Me.LvTamis.UseCompatibleStateImageBehavior = False
        '
        'CbTamis
        '
        Me.CbTamis.FormattingEnabled = True
        Me.CbTamis.Items.AddRange(New Object() {"0,063", "0,08", "0,10", "0,125", "0,16", "0,20", "0,25", "0,315", "0,40", "0,50", "0,63", "0,80", "1,00", "1,25", "1,60", "2,00", "2,50", "3,15", "4,00", "5,00", "6,30"})
        Me.CbTamis.Location = New System.Drawing.Point(427, 269)
        Me.CbTamis.Name = "CbTamis"
        Me.CbTamis.Size = New System.Drawing.Size(85, 21)
        Me.CbTamis.TabIndex = 59
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(340, 272)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(81, 13)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "pour le tamis de"
        '
        'CbRefus
        '
        Me.CbRefus.FormattingEnabled = True
        Me.CbRefus.Items.AddRange(New Object() {"Refus", "Refus cumulé en g", "Refus cumulé en %", "Tamisat cumulé en g", "Tamisat cumulé en %"})
        Me.CbRefus.Location = New System.Drawing.Point(71, 269)
        Me.CbRefus.Name = "CbRefus"
        Me.CbRefus.Size = New System.Drawing.Size(155, 21)
        Me.CbRefus.TabIndex = 57
        Me.CbRefus.Text = "Refus"
        '
        'LblRefusUnite
        '
        Me.LblRefusUnite.AutoSize = True
        Me.LblRefusUnite.Location = New System.Drawing.Point(315, 272)
        Me.LblRefusUnite.Name = "LblRefusUnite"
        Me.LblRefusUnite.Size = New System.Drawing.Size(19, 13)
        Me.LblRefusUnite.TabIndex = 56
        Me.LblRefusUnite.Text = "(g)"
        '
        'TextRefus
        '
        Me.TextRefus.Location = New System.Drawing.Point(247, 269)
        Me.TextRefus.Name = "TextRefus"
        Me.TextRefus.Size = New System.Drawing.Size(64, 20)
        Me.TextRefus.TabIndex = 55
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(315, 229)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 13)
        Me.Label13.TabIndex = 54
        Me.Label13.Text = "(g)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 195)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(527, 15)
        Me.Label12.TabIndex = 53
        Me.Label12.Text = "Analyse granulométrique du gravillon                                                                                                          "
        '
        'TextMt
        '
        Me.TextMt.Location = New System.Drawing.Point(247, 226)
        Me.TextMt.Name = "TextMt"
        Me.TextMt.Size = New System.Drawing.Size(60, 20)
        Me.TextMt.TabIndex = 52
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(48, 229)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(178, 13)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Masse totale sèche de l'échantillon :"
        '
        'TextDm
        '
        Me.TextDm.Location = New System.Drawing.Point(218, 57)
        Me.TextDm.Name = "TextDm"
        Me.TextDm.Size = New System.Drawing.Size(46, 20)
        Me.TextDm.TabIndex = 50
        Me.TextDm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextDm, "Dimension Maximale du tamis pour le gravillon n°1")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(186, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 13)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = "/  D"
        '
        'Textd
        '
        Me.Textd.Location = New System.Drawing.Point(134, 57)
        Me.Textd.Name = "Textd"
        Me.Textd.Size = New System.Drawing.Size(46, 20)
        Me.Textd.TabIndex = 48
        Me.Textd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.Textd, "Dimension minimale du tamis pour le gravillon n°1")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Classe granulaire :   d"
        '
        'TextNom
        '
        Me.TextNom.Location = New System.Drawing.Point(134, 21)
        Me.TextNom.Name = "TextNom"
        Me.TextNom.Size = New System.Drawing.Size(130, 20)
        Me.TextNom.TabIndex = 46
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 13)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Identité du gravillon :"
        '
        'GBoxTypeSable
        '
        Me.GBoxTypeSable.Controls.Add(Me.BtnHlpTypeGravillon1)
        Me.GBoxTypeSable.Controls.Add(Me.RbtnRoule)
        Me.GBoxTypeSable.Controls.Add(Me.RBtnConcasse)
        Me.GBoxTypeSable.Location = New System.Drawing.Point(23, 92)
        Me.GBoxTypeSable.Name = "GBoxTypeSable"
        Me.GBoxTypeSable.Size = New System.Drawing.Size(241, 46)
        Me.GBoxTypeSable.TabIndex = 7
        Me.GBoxTypeSable.TabStop = False
        Me.GBoxTypeSable.Text = "Forme du gravillon :"
        '
        'BtnHlpTypeGravillon1
        '
        Me.BtnHlpTypeGravillon1.AutoSize = True
        Me.BtnHlpTypeGravillon1.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpTypeGravillon1.FlatAppearance.BorderSize = 0
        Me.BtnHlpTypeGravillon1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpTypeGravillon1.Image = My.Resources.Resources.aide
        Me.BtnHlpTypeGravillon1.Location = New System.Drawing.Point(205, 14)
        Me.BtnHlpTypeGravillon1.Name = "BtnHlpTypeGravillon1"
        Me.BtnHlpTypeGravillon1.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpTypeGravillon1.TabIndex = 111
        Me.ToolTip1.SetToolTip(Me.BtnHlpTypeGravillon1, "Cliquez pour afficher l'aide correspondante")
        Me.BtnHlpTypeGravillon1.UseVisualStyleBackColor = True
        '
        'RbtnRoule
        '
        Me.RbtnRoule.AutoSize = True
        Me.RbtnRoule.Location = New System.Drawing.Point(111, 19)
        Me.RbtnRoule.Name = "RbtnRoule"
        Me.RbtnRoule.Size = New System.Drawing.Size(48, 17)
        Me.RbtnRoule.TabIndex = 1
        Me.RbtnRoule.Text = "roulé"
        Me.RbtnRoule.UseVisualStyleBackColor = True
        '
        'RBtnConcasse
        '
        Me.RBtnConcasse.AutoSize = True
        Me.RBtnConcasse.Checked = True
        Me.RBtnConcasse.Location = New System.Drawing.Point(6, 19)
        Me.RBtnConcasse.Name = "RBtnConcasse"
        Me.RBtnConcasse.Size = New System.Drawing.Size(71, 17)
        Me.RBtnConcasse.TabIndex = 0
        Me.RBtnConcasse.TabStop = True
        Me.RBtnConcasse.Text = "concassé"
        Me.RBtnConcasse.UseVisualStyleBackColor = True
        '
        'TbpGravillon2
        '
        Me.TbpGravillon2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbpGravillon2.Controls.Add(Me.BtnHlpWabs2)
        Me.TbpGravillon2.Controls.Add(Me.LblWabs2Pourcent)
        Me.TbpGravillon2.Controls.Add(Me.TxtWabs2)
        Me.TbpGravillon2.Controls.Add(Me.LblWabs2)
        Me.TbpGravillon2.Controls.Add(Me.BtnReinitialisationGravillon2)
        Me.TbpGravillon2.Controls.Add(Me.btnHlpDensiteSeche2)
        Me.TbpGravillon2.Controls.Add(Me.Label11)
        Me.TbpGravillon2.Controls.Add(Me.TxtDensiteSeche2)
        Me.TbpGravillon2.Controls.Add(Me.Label14)
        Me.TbpGravillon2.Controls.Add(Me.BtnHlpHumidite2)
        Me.TbpGravillon2.Controls.Add(Me.LblHumidite2Pourcent)
        Me.TbpGravillon2.Controls.Add(Me.TxtHumidite2)
        Me.TbpGravillon2.Controls.Add(Me.LblHumidite2)
        Me.TbpGravillon2.Controls.Add(Me.BtnSauvegardeGravillon2)
        Me.TbpGravillon2.Controls.Add(Me.BtnChargerGravillon2)
        Me.TbpGravillon2.Controls.Add(Me.Label3)
        Me.TbpGravillon2.Controls.Add(Me.BtnGranulo2)
        Me.TbpGravillon2.Controls.Add(Me.BtnGranuloSauvegarde2)
        Me.TbpGravillon2.Controls.Add(Me.BtnCharger2)
        Me.TbpGravillon2.Controls.Add(Me.LvTamis2)
        Me.TbpGravillon2.Controls.Add(Me.CbTamis2)
        Me.TbpGravillon2.Controls.Add(Me.Label18)
        Me.TbpGravillon2.Controls.Add(Me.CbRefus2)
        Me.TbpGravillon2.Controls.Add(Me.LblRefusUnite2)
        Me.TbpGravillon2.Controls.Add(Me.TextRefus2)
        Me.TbpGravillon2.Controls.Add(Me.Label20)
        Me.TbpGravillon2.Controls.Add(Me.Label21)
        Me.TbpGravillon2.Controls.Add(Me.TextMt2)
        Me.TbpGravillon2.Controls.Add(Me.Label22)
        Me.TbpGravillon2.Controls.Add(Me.TextDm2)
        Me.TbpGravillon2.Controls.Add(Me.Label23)
        Me.TbpGravillon2.Controls.Add(Me.Textd2)
        Me.TbpGravillon2.Controls.Add(Me.Label24)
        Me.TbpGravillon2.Controls.Add(Me.TextNom2)
        Me.TbpGravillon2.Controls.Add(Me.Label25)
        Me.TbpGravillon2.Controls.Add(Me.GroupBox1)
        Me.TbpGravillon2.Location = New System.Drawing.Point(4, 22)
        Me.TbpGravillon2.Name = "TbpGravillon2"
        Me.TbpGravillon2.Size = New System.Drawing.Size(568, 611)
        Me.TbpGravillon2.TabIndex = 2
        Me.TbpGravillon2.Text = "Caractéristiques du gravillon n°2"
        '
        'BtnHlpWabs2
        '
        Me.BtnHlpWabs2.AutoSize = True
        Me.BtnHlpWabs2.FlatAppearance.BorderSize = 0
        Me.BtnHlpWabs2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpWabs2.Image = My.Resources.Resources.aide
        Me.BtnHlpWabs2.Location = New System.Drawing.Point(518, 182)
        Me.BtnHlpWabs2.Name = "BtnHlpWabs2"
        Me.BtnHlpWabs2.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpWabs2.TabIndex = 147
        Me.ToolTip1.SetToolTip(Me.BtnHlpWabs2, "Cliquez pour afficher l'aide correspondante")
        Me.BtnHlpWabs2.UseVisualStyleBackColor = True
        Me.BtnHlpWabs2.Visible = False
        '
        'LblWabs2Pourcent
        '
        Me.LblWabs2Pourcent.AutoSize = True
        Me.LblWabs2Pourcent.Location = New System.Drawing.Point(491, 188)
        Me.LblWabs2Pourcent.Name = "LblWabs2Pourcent"
        Me.LblWabs2Pourcent.Size = New System.Drawing.Size(21, 13)
        Me.LblWabs2Pourcent.TabIndex = 146
        Me.LblWabs2Pourcent.Text = "(%)"
        Me.LblWabs2Pourcent.Visible = False
        '
        'TxtWabs2
        '
        Me.TxtWabs2.Location = New System.Drawing.Point(425, 185)
        Me.TxtWabs2.Name = "TxtWabs2"
        Me.TxtWabs2.Size = New System.Drawing.Size(60, 20)
        Me.TxtWabs2.TabIndex = 145
        Me.ToolTip1.SetToolTip(Me.TxtWabs2, "Coefficient d'absortion du granulat en % soit afficher 5 pour  5%.")
        Me.TxtWabs2.Visible = False
        '
        'LblWabs2
        '
        Me.LblWabs2.AutoSize = True
        Me.LblWabs2.Location = New System.Drawing.Point(296, 188)
        Me.LblWabs2.Name = "LblWabs2"
        Me.LblWabs2.Size = New System.Drawing.Size(123, 13)
        Me.LblWabs2.TabIndex = 144
        Me.LblWabs2.Text = "Coefficient d'absorption :"
        Me.LblWabs2.Visible = False
        '
        'BtnReinitialisationGravillon2
        '
        Me.BtnReinitialisationGravillon2.Location = New System.Drawing.Point(307, 527)
        Me.BtnReinitialisationGravillon2.Name = "BtnReinitialisationGravillon2"
        Me.BtnReinitialisationGravillon2.Size = New System.Drawing.Size(249, 25)
        Me.BtnReinitialisationGravillon2.TabIndex = 143
        Me.BtnReinitialisationGravillon2.Text = "Effacer toutes les données du gravillon"
        Me.ToolTip1.SetToolTip(Me.BtnReinitialisationGravillon2, "Cliquez pour remettre à 0 toutes les données du gravillon")
        Me.BtnReinitialisationGravillon2.UseVisualStyleBackColor = True
        '
        'btnHlpDensiteSeche2
        '
        Me.btnHlpDensiteSeche2.AutoSize = True
        Me.btnHlpDensiteSeche2.FlatAppearance.BorderSize = 0
        Me.btnHlpDensiteSeche2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHlpDensiteSeche2.Image = My.Resources.Resources.aide
        Me.btnHlpDensiteSeche2.Location = New System.Drawing.Point(240, 156)
        Me.btnHlpDensiteSeche2.Name = "btnHlpDensiteSeche2"
        Me.btnHlpDensiteSeche2.Size = New System.Drawing.Size(25, 25)
        Me.btnHlpDensiteSeche2.TabIndex = 142
        Me.ToolTip1.SetToolTip(Me.btnHlpDensiteSeche2, "Cliquez pour afficher l'aide correspondante")
        Me.btnHlpDensiteSeche2.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(195, 162)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 13)
        Me.Label11.TabIndex = 141
        Me.Label11.Text = "(T/m3)"
        '
        'TxtDensiteSeche2
        '
        Me.TxtDensiteSeche2.Location = New System.Drawing.Point(129, 159)
        Me.TxtDensiteSeche2.Name = "TxtDensiteSeche2"
        Me.TxtDensiteSeche2.Size = New System.Drawing.Size(60, 20)
        Me.TxtDensiteSeche2.TabIndex = 140
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(25, 162)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 13)
        Me.Label14.TabIndex = 139
        Me.Label14.Text = "Densité sèche :"
        '
        'BtnHlpHumidite2
        '
        Me.BtnHlpHumidite2.AutoSize = True
        Me.BtnHlpHumidite2.FlatAppearance.BorderSize = 0
        Me.BtnHlpHumidite2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpHumidite2.Image = My.Resources.Resources.aide
        Me.BtnHlpHumidite2.Location = New System.Drawing.Point(518, 156)
        Me.BtnHlpHumidite2.Name = "BtnHlpHumidite2"
        Me.BtnHlpHumidite2.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpHumidite2.TabIndex = 138
        Me.ToolTip1.SetToolTip(Me.BtnHlpHumidite2, "Cliquez pour afficher l'aide correspondante")
        Me.BtnHlpHumidite2.UseVisualStyleBackColor = True
        Me.BtnHlpHumidite2.Visible = False
        '
        'LblHumidite2Pourcent
        '
        Me.LblHumidite2Pourcent.AutoSize = True
        Me.LblHumidite2Pourcent.Location = New System.Drawing.Point(491, 162)
        Me.LblHumidite2Pourcent.Name = "LblHumidite2Pourcent"
        Me.LblHumidite2Pourcent.Size = New System.Drawing.Size(21, 13)
        Me.LblHumidite2Pourcent.TabIndex = 137
        Me.LblHumidite2Pourcent.Text = "(%)"
        Me.LblHumidite2Pourcent.Visible = False
        '
        'TxtHumidite2
        '
        Me.TxtHumidite2.Location = New System.Drawing.Point(425, 159)
        Me.TxtHumidite2.Name = "TxtHumidite2"
        Me.TxtHumidite2.Size = New System.Drawing.Size(60, 20)
        Me.TxtHumidite2.TabIndex = 136
        Me.TxtHumidite2.Visible = False
        '
        'LblHumidite2
        '
        Me.LblHumidite2.AutoSize = True
        Me.LblHumidite2.Location = New System.Drawing.Point(315, 162)
        Me.LblHumidite2.Name = "LblHumidite2"
        Me.LblHumidite2.Size = New System.Drawing.Size(104, 13)
        Me.LblHumidite2.TabIndex = 135
        Me.LblHumidite2.Text = "Teneur en humidité :"
        Me.LblHumidite2.Visible = False
        '
        'BtnSauvegardeGravillon2
        '
        Me.BtnSauvegardeGravillon2.Location = New System.Drawing.Point(14, 568)
        Me.BtnSauvegardeGravillon2.Name = "BtnSauvegardeGravillon2"
        Me.BtnSauvegardeGravillon2.Size = New System.Drawing.Size(259, 25)
        Me.BtnSauvegardeGravillon2.TabIndex = 99
        Me.BtnSauvegardeGravillon2.Text = "Sauvegarder les caractéristiques du gravillon"
        Me.BtnSauvegardeGravillon2.UseVisualStyleBackColor = True
        '
        'BtnChargerGravillon2
        '
        Me.BtnChargerGravillon2.Location = New System.Drawing.Point(14, 527)
        Me.BtnChargerGravillon2.Name = "BtnChargerGravillon2"
        Me.BtnChargerGravillon2.Size = New System.Drawing.Size(259, 25)
        Me.BtnChargerGravillon2.TabIndex = 98
        Me.BtnChargerGravillon2.Text = "Charger les caractéristiques d'un gravillon .."
        Me.BtnChargerGravillon2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 491)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(528, 15)
        Me.Label3.TabIndex = 97
        Me.Label3.Text = "Bibliothèque de données du gravillon                                                                                                          "
        '
        'BtnGranulo2
        '
        Me.BtnGranulo2.Location = New System.Drawing.Point(304, 415)
        Me.BtnGranulo2.Name = "BtnGranulo2"
        Me.BtnGranulo2.Size = New System.Drawing.Size(252, 25)
        Me.BtnGranulo2.TabIndex = 96
        Me.BtnGranulo2.Text = "Procéder à l'analyse granulométrique"
        Me.ToolTip1.SetToolTip(Me.BtnGranulo2, "Cliquez sur le bouton pour lancer l'analyse granulométrique du gravillon renseign" & _
                "é")
        Me.BtnGranulo2.UseVisualStyleBackColor = True
        '
        'BtnGranuloSauvegarde2
        '
        Me.BtnGranuloSauvegarde2.Image = My.Resources.Resources.data
        Me.BtnGranuloSauvegarde2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnGranuloSauvegarde2.Location = New System.Drawing.Point(163, 415)
        Me.BtnGranuloSauvegarde2.Name = "BtnGranuloSauvegarde2"
        Me.BtnGranuloSauvegarde2.Size = New System.Drawing.Size(110, 25)
        Me.BtnGranuloSauvegarde2.TabIndex = 95
        Me.BtnGranuloSauvegarde2.Text = "      Sauvegarder ..."
        Me.BtnGranuloSauvegarde2.UseVisualStyleBackColor = True
        '
        'BtnCharger2
        '
        Me.BtnCharger2.Image = My.Resources.Resources.Ouvrir
        Me.BtnCharger2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCharger2.Location = New System.Drawing.Point(10, 415)
        Me.BtnCharger2.Name = "BtnCharger2"
        Me.BtnCharger2.Size = New System.Drawing.Size(110, 25)
        Me.BtnCharger2.TabIndex = 94
        Me.BtnCharger2.Text = "        Charger ..."
        Me.BtnCharger2.UseVisualStyleBackColor = True
        '
        'LvTamis2
        '
        Me.LvTamis2.Location = New System.Drawing.Point(10, 324)
        Me.LvTamis2.Name = "LvTamis2"
        Me.LvTamis2.Size = New System.Drawing.Size(546, 66)
        Me.LvTamis2.TabIndex = 93
        Me.LvTamis2.UseCompatibleStateImageBehavior = False
        '
        'CbTamis2
        '
        Me.CbTamis2.FormattingEnabled = True
        Me.CbTamis2.Items.AddRange(New Object() {"0,063", "0,08", "0,10", "0,125", "0,16", "0,20", "0,25", "0,315", "0,40", "0,50", "0,63", "0,80", "1,00", "1,25", "1,60", "2,00", "2,50", "3,15", "4,00", "5,00", "6,30"})
        Me.CbTamis2.Location = New System.Drawing.Point(425, 282)
        Me.CbTamis2.Name = "CbTamis2"
        Me.CbTamis2.Size = New System.Drawing.Size(85, 21)
        Me.CbTamis2.TabIndex = 87
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(338, 285)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(81, 13)
        Me.Label18.TabIndex = 86
        Me.Label18.Text = "pour le tamis de"
        '
        'CbRefus2
        '
        Me.CbRefus2.FormattingEnabled = True
        Me.CbRefus2.Items.AddRange(New Object() {"Refus", "Refus cumulé en g", "Refus cumulé en %", "Tamisat cumulé en g", "Tamisat cumulé en %"})
        Me.CbRefus2.Location = New System.Drawing.Point(67, 282)
        Me.CbRefus2.Name = "CbRefus2"
        Me.CbRefus2.Size = New System.Drawing.Size(155, 21)
        Me.CbRefus2.TabIndex = 85
        Me.CbRefus2.Text = "Refus"
        '
        'LblRefusUnite2
        '
        Me.LblRefusUnite2.AutoSize = True
        Me.LblRefusUnite2.Location = New System.Drawing.Point(313, 285)
        Me.LblRefusUnite2.Name = "LblRefusUnite2"
        Me.LblRefusUnite2.Size = New System.Drawing.Size(19, 13)
        Me.LblRefusUnite2.TabIndex = 84
        Me.LblRefusUnite2.Text = "(g)"
        '
        'TextRefus2
        '
        Me.TextRefus2.Location = New System.Drawing.Point(243, 282)
        Me.TextRefus2.Name = "TextRefus2"
        Me.TextRefus2.Size = New System.Drawing.Size(64, 20)
        Me.TextRefus2.TabIndex = 83
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(309, 242)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(19, 13)
        Me.Label20.TabIndex = 82
        Me.Label20.Text = "(g)"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(7, 208)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(527, 15)
        Me.Label21.TabIndex = 81
        Me.Label21.Text = "Analyse granulométrique du gravillon                                                                                                          "
        '
        'TextMt2
        '
        Me.TextMt2.Location = New System.Drawing.Point(243, 239)
        Me.TextMt2.Name = "TextMt2"
        Me.TextMt2.Size = New System.Drawing.Size(60, 20)
        Me.TextMt2.TabIndex = 80
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(44, 242)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(178, 13)
        Me.Label22.TabIndex = 79
        Me.Label22.Text = "Masse totale sèche de l'échantillon :"
        '
        'TextDm2
        '
        Me.TextDm2.Location = New System.Drawing.Point(218, 57)
        Me.TextDm2.Name = "TextDm2"
        Me.TextDm2.Size = New System.Drawing.Size(46, 20)
        Me.TextDm2.TabIndex = 78
        Me.TextDm2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextDm2, "Dimension Maximale du tamis pour le gravillon n°2")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(186, 60)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(26, 13)
        Me.Label23.TabIndex = 77
        Me.Label23.Text = "/  D"
        '
        'Textd2
        '
        Me.Textd2.Location = New System.Drawing.Point(134, 57)
        Me.Textd2.Name = "Textd2"
        Me.Textd2.Size = New System.Drawing.Size(46, 20)
        Me.Textd2.TabIndex = 76
        Me.Textd2.Text = "0"
        Me.Textd2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.Textd2, "Dimension minimale du tamis pour le gravillon n°1")
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(20, 60)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(108, 13)
        Me.Label24.TabIndex = 75
        Me.Label24.Text = "Classe granulaire :   d"
        '
        'TextNom2
        '
        Me.TextNom2.Location = New System.Drawing.Point(134, 21)
        Me.TextNom2.Name = "TextNom2"
        Me.TextNom2.Size = New System.Drawing.Size(130, 20)
        Me.TextNom2.TabIndex = 74
        Me.ToolTip1.SetToolTip(Me.TextNom2, "Identification du gravillon n°2")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(20, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(105, 13)
        Me.Label25.TabIndex = 73
        Me.Label25.Text = "Identité du gravillon :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BtnHlpTypeGravillon2)
        Me.GroupBox1.Controls.Add(Me.RbtnRoule2)
        Me.GroupBox1.Controls.Add(Me.RBtnConcasse2)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 92)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(241, 46)
        Me.GroupBox1.TabIndex = 72
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Forme du gravillon :"
        '
        'BtnHlpTypeGravillon2
        '
        Me.BtnHlpTypeGravillon2.AutoSize = True
        Me.BtnHlpTypeGravillon2.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpTypeGravillon2.FlatAppearance.BorderSize = 0
        Me.BtnHlpTypeGravillon2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpTypeGravillon2.Image = My.Resources.Resources.aide
        Me.BtnHlpTypeGravillon2.Location = New System.Drawing.Point(195, 15)
        Me.BtnHlpTypeGravillon2.Name = "BtnHlpTypeGravillon2"
        Me.BtnHlpTypeGravillon2.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpTypeGravillon2.TabIndex = 112
        Me.ToolTip1.SetToolTip(Me.BtnHlpTypeGravillon2, "Cliquez pour afficher l'aide correspondante")
        Me.BtnHlpTypeGravillon2.UseVisualStyleBackColor = True
        '
        'RbtnRoule2
        '
        Me.RbtnRoule2.AutoSize = True
        Me.RbtnRoule2.Location = New System.Drawing.Point(109, 19)
        Me.RbtnRoule2.Name = "RbtnRoule2"
        Me.RbtnRoule2.Size = New System.Drawing.Size(48, 17)
        Me.RbtnRoule2.TabIndex = 1
        Me.RbtnRoule2.Text = "roulé"
        Me.RbtnRoule2.UseVisualStyleBackColor = True
        '
        'RBtnConcasse2
        '
        Me.RBtnConcasse2.AutoSize = True
        Me.RBtnConcasse2.Checked = True
        Me.RBtnConcasse2.Location = New System.Drawing.Point(6, 19)
        Me.RBtnConcasse2.Name = "RBtnConcasse2"
        Me.RBtnConcasse2.Size = New System.Drawing.Size(71, 17)
        Me.RBtnConcasse2.TabIndex = 0
        Me.RBtnConcasse2.TabStop = True
        Me.RBtnConcasse2.Text = "concassé"
        Me.RBtnConcasse2.UseVisualStyleBackColor = True
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.BackColor = System.Drawing.SystemColors.Control
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Image = My.Resources.Resources.delete
        Me.BtnAnnuler.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAnnuler.Location = New System.Drawing.Point(499, 655)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(85, 25)
        Me.BtnAnnuler.TabIndex = 49
        Me.BtnAnnuler.Text = "    Annuler"
        Me.BtnAnnuler.UseVisualStyleBackColor = False
        '
        'BtnOK
        '
        Me.BtnOK.BackColor = System.Drawing.SystemColors.Control
        Me.BtnOK.Image = My.Resources.Resources.valider
        Me.BtnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOK.Location = New System.Drawing.Point(398, 655)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(85, 25)
        Me.BtnOK.TabIndex = 48
        Me.BtnOK.Text = "OK"
        Me.BtnOK.UseVisualStyleBackColor = False
        '
        'EP1
        '
        Me.EP1.ContainerControl = Me
        '
        'frmGrav
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(615, 688)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.TC1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmGrav"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Caractéristiques des gravillons"
        Me.TC1.ResumeLayout(False)
        Me.TbpTamis.ResumeLayout(False)
        Me.TbpTamis.PerformLayout()
        Me.TbpGravillon1.ResumeLayout(False)
        Me.TbpGravillon1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GBoxTypeSable.ResumeLayout(False)
        Me.GBoxTypeSable.PerformLayout()
        Me.TbpGravillon2.ResumeLayout(False)
        Me.TbpGravillon2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
