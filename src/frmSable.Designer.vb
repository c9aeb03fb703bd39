Partial Class frmSable
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSable))
        Me.BtnAnnuler = New System.Windows.Forms.Button
        Me.BtnOK = New System.Windows.Forms.Button
        Me.EP1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChkbMod19 = New System.Windows.Forms.CheckBox
        Me.ChkbMod20 = New System.Windows.Forms.CheckBox
        Me.ChkbMod22 = New System.Windows.Forms.CheckBox
        Me.ChkbMod21 = New System.Windows.Forms.CheckBox
        Me.ChkbMod26 = New System.Windows.Forms.CheckBox
        Me.ChkbMod25 = New System.Windows.Forms.CheckBox
        Me.ChkbMod24 = New System.Windows.Forms.CheckBox
        Me.ChkbMod23 = New System.Windows.Forms.CheckBox
        Me.ChkbMod27 = New System.Windows.Forms.CheckBox
        Me.ChkbMod36 = New System.Windows.Forms.CheckBox
        Me.ChkbMod35 = New System.Windows.Forms.CheckBox
        Me.ChkbMod34 = New System.Windows.Forms.CheckBox
        Me.ChkbMod33 = New System.Windows.Forms.CheckBox
        Me.ChkbMod32 = New System.Windows.Forms.CheckBox
        Me.ChkbMod31 = New System.Windows.Forms.CheckBox
        Me.ChkbMod30 = New System.Windows.Forms.CheckBox
        Me.ChkbMod29 = New System.Windows.Forms.CheckBox
        Me.ChkbMod28 = New System.Windows.Forms.CheckBox
        Me.ChkbMod38 = New System.Windows.Forms.CheckBox
        Me.ChkbMod37 = New System.Windows.Forms.CheckBox
        Me.BtnCharger = New System.Windows.Forms.Button
        Me.BtnGranuloSauvegarde = New System.Windows.Forms.Button
        Me.ChkbMod40 = New System.Windows.Forms.CheckBox
        Me.ChkbMod39 = New System.Windows.Forms.CheckBox
        Me.ChkbMod41 = New System.Windows.Forms.CheckBox
        Me.BtnGranuloSauvegarde2 = New System.Windows.Forms.Button
        Me.BtnCharger2 = New System.Windows.Forms.Button
        Me.ChkbMod41_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod40_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod39_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod38_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod37_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod36_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod35_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod34_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod33_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod32_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod31_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod30_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod29_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod28_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod27_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod26_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod25_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod24_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod23_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod22_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod21_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod20_2 = New System.Windows.Forms.CheckBox
        Me.ChkbMod19_2 = New System.Windows.Forms.CheckBox
        Me.TextNomSable = New System.Windows.Forms.TextBox
        Me.BtnChargerSable2 = New System.Windows.Forms.Button
        Me.TxtMfCible = New System.Windows.Forms.TextBox
        Me.RbtnRoule2 = New System.Windows.Forms.RadioButton
        Me.RbtnConcasse2 = New System.Windows.Forms.RadioButton
        Me.btnHlpForme2 = New System.Windows.Forms.Button
        Me.BtnHlpForme1 = New System.Windows.Forms.Button
        Me.RbtnConcasse1 = New System.Windows.Forms.RadioButton
        Me.RbtnRoule1 = New System.Windows.Forms.RadioButton
        Me.BtnHlpHumidite2 = New System.Windows.Forms.Button
        Me.BtnHlpHumidite = New System.Windows.Forms.Button
        Me.btnHlpDensiteSeche = New System.Windows.Forms.Button
        Me.BtnHlpDensiteSeche2 = New System.Windows.Forms.Button
        Me.BtnGranulo = New System.Windows.Forms.Button
        Me.BtnGranulo2 = New System.Windows.Forms.Button
        Me.BtnReinitialisationSable1 = New System.Windows.Forms.Button
        Me.BtnReinitialisationSable2 = New System.Windows.Forms.Button
        Me.BtnHlpTamis = New System.Windows.Forms.Button
        Me.BtnHlpWabs2 = New System.Windows.Forms.Button
        Me.TxtWabs2 = New System.Windows.Forms.TextBox
        Me.BtnHlpWabs = New System.Windows.Forms.Button
        Me.TxtWabs = New System.Windows.Forms.TextBox
        Me.RbtnHlpFines1 = New System.Windows.Forms.Button
        Me.RbtnHlpFines2 = New System.Windows.Forms.Button
        Me.ChkbSableCorrecteur1 = New System.Windows.Forms.CheckBox
        Me.ChkbSableCorrecteur2 = New System.Windows.Forms.CheckBox
        Me.BtnHlpCorrecteur2 = New System.Windows.Forms.Button
        Me.BtnHlpCorrecteur1 = New System.Windows.Forms.Button
        Me.TC1 = New System.Windows.Forms.TabControl
        Me.TbpTamis = New System.Windows.Forms.TabPage
        Me.LblTamisSable2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TbpSable1 = New System.Windows.Forms.TabPage
        Me.LblFinesPourcent1 = New System.Windows.Forms.Label
        Me.TxtFines1 = New System.Windows.Forms.TextBox
        Me.LblFines1 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.LblWabs1Pourcent = New System.Windows.Forms.Label
        Me.LblWabs1 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtDensiteSeche = New System.Windows.Forms.TextBox
        Me.LblDensiteSeche = New System.Windows.Forms.Label
        Me.LblHumidite1Pourcent = New System.Windows.Forms.Label
        Me.TxtHumidite = New System.Windows.Forms.TextBox
        Me.LblHumidite1 = New System.Windows.Forms.Label
        Me.GbForme1 = New System.Windows.Forms.GroupBox
        Me.BtnSauvegardeSable = New System.Windows.Forms.Button
        Me.BtnChargerSable1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.LvTamis = New System.Windows.Forms.ListView
        Me.CbTamis = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.CbRefus = New System.Windows.Forms.ComboBox
        Me.LblRefusUnite = New System.Windows.Forms.Label
        Me.TextRefus = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextMt = New System.Windows.Forms.TextBox
        Me.LblMt = New System.Windows.Forms.Label
        Me.TextDm = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Textd = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TbpSable2 = New System.Windows.Forms.TabPage
        Me.LblFinesPourcent2 = New System.Windows.Forms.Label
        Me.TxtFines2 = New System.Windows.Forms.TextBox
        Me.LblFines2 = New System.Windows.Forms.Label
        Me.LblWabs2Pourcent = New System.Windows.Forms.Label
        Me.LblWabs2 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtDensiteSeche2 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.LblHumidite2Pourcent = New System.Windows.Forms.Label
        Me.TxtHumidite2 = New System.Windows.Forms.TextBox
        Me.LblHumidite2 = New System.Windows.Forms.Label
        Me.GbForme2 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnSauvegardeSable2 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.LvTamis2 = New System.Windows.Forms.ListView
        Me.CbTamis2 = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.CbRefus2 = New System.Windows.Forms.ComboBox
        Me.LblRefusUnite2 = New System.Windows.Forms.Label
        Me.TextRefus2 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextMt2 = New System.Windows.Forms.TextBox
        Me.LblMt2 = New System.Windows.Forms.Label
        Me.TextDm2 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Textd2 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TextNomSable2 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TC1.SuspendLayout()
        Me.TbpTamis.SuspendLayout()
        Me.TbpSable1.SuspendLayout()
        Me.GbForme1.SuspendLayout()
        Me.TbpSable2.SuspendLayout()
        Me.GbForme2.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.BackColor = System.Drawing.SystemColors.Control
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Image = My.Resources.Resources.delete
        Me.BtnAnnuler.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAnnuler.Location = New System.Drawing.Point(499, 706)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(85, 25)
        Me.BtnAnnuler.TabIndex = 5
        Me.BtnAnnuler.Text = "    Annuler"
        Me.BtnAnnuler.UseVisualStyleBackColor = False
        '
        'BtnOK
        '
        Me.BtnOK.BackColor = System.Drawing.SystemColors.Control
        Me.BtnOK.Image = My.Resources.Resources.valider
        Me.BtnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOK.Location = New System.Drawing.Point(398, 706)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(85, 25)
        Me.BtnOK.TabIndex = 4
        Me.BtnOK.Text = "OK"
        Me.BtnOK.UseVisualStyleBackColor = False
        '
        'EP1
        '
        Me.EP1.ContainerControl = Me
        '
        'ChkbMod19
        '
        Me.ChkbMod19.AutoSize = True
        Me.ChkbMod19.Location = New System.Drawing.Point(14, 52)
        Me.ChkbMod19.Name = "ChkbMod19"
        Me.ChkbMod19.Size = New System.Drawing.Size(112, 17)
        Me.ChkbMod19.TabIndex = 9
        Me.ChkbMod19.Text = "0.063 - Module 19"
        Me.ToolTip1.SetToolTip(Me.ChkbMod19, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod19.UseVisualStyleBackColor = True
        '
        'ChkbMod20
        '
        Me.ChkbMod20.AutoSize = True
        Me.ChkbMod20.Location = New System.Drawing.Point(14, 84)
        Me.ChkbMod20.Name = "ChkbMod20"
        Me.ChkbMod20.Size = New System.Drawing.Size(112, 17)
        Me.ChkbMod20.TabIndex = 10
        Me.ChkbMod20.Text = "0.080 - Module 20"
        Me.ToolTip1.SetToolTip(Me.ChkbMod20, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod20.UseVisualStyleBackColor = True
        '
        'ChkbMod22
        '
        Me.ChkbMod22.AutoSize = True
        Me.ChkbMod22.Location = New System.Drawing.Point(14, 148)
        Me.ChkbMod22.Name = "ChkbMod22"
        Me.ChkbMod22.Size = New System.Drawing.Size(112, 17)
        Me.ChkbMod22.TabIndex = 12
        Me.ChkbMod22.Text = "0.125 - Module 22"
        Me.ToolTip1.SetToolTip(Me.ChkbMod22, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod22.UseVisualStyleBackColor = True
        '
        'ChkbMod21
        '
        Me.ChkbMod21.AutoSize = True
        Me.ChkbMod21.Location = New System.Drawing.Point(14, 116)
        Me.ChkbMod21.Name = "ChkbMod21"
        Me.ChkbMod21.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod21.TabIndex = 11
        Me.ChkbMod21.Text = "0.10 - Module 21"
        Me.ToolTip1.SetToolTip(Me.ChkbMod21, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod21.UseVisualStyleBackColor = True
        '
        'ChkbMod26
        '
        Me.ChkbMod26.AutoSize = True
        Me.ChkbMod26.Location = New System.Drawing.Point(154, 84)
        Me.ChkbMod26.Name = "ChkbMod26"
        Me.ChkbMod26.Size = New System.Drawing.Size(112, 17)
        Me.ChkbMod26.TabIndex = 16
        Me.ChkbMod26.Text = "0.315 - Module 26"
        Me.ToolTip1.SetToolTip(Me.ChkbMod26, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod26.UseVisualStyleBackColor = True
        '
        'ChkbMod25
        '
        Me.ChkbMod25.AutoSize = True
        Me.ChkbMod25.Location = New System.Drawing.Point(154, 52)
        Me.ChkbMod25.Name = "ChkbMod25"
        Me.ChkbMod25.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod25.TabIndex = 15
        Me.ChkbMod25.Text = "0.25 - Module 25"
        Me.ToolTip1.SetToolTip(Me.ChkbMod25, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod25.UseVisualStyleBackColor = True
        '
        'ChkbMod24
        '
        Me.ChkbMod24.AutoSize = True
        Me.ChkbMod24.Location = New System.Drawing.Point(14, 212)
        Me.ChkbMod24.Name = "ChkbMod24"
        Me.ChkbMod24.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod24.TabIndex = 14
        Me.ChkbMod24.Text = "0.20 - Module 24"
        Me.ToolTip1.SetToolTip(Me.ChkbMod24, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod24.UseVisualStyleBackColor = True
        '
        'ChkbMod23
        '
        Me.ChkbMod23.AutoSize = True
        Me.ChkbMod23.Location = New System.Drawing.Point(14, 180)
        Me.ChkbMod23.Name = "ChkbMod23"
        Me.ChkbMod23.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod23.TabIndex = 13
        Me.ChkbMod23.Text = "0.16 - Module 23"
        Me.ToolTip1.SetToolTip(Me.ChkbMod23, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod23.UseVisualStyleBackColor = True
        '
        'ChkbMod27
        '
        Me.ChkbMod27.AutoSize = True
        Me.ChkbMod27.Location = New System.Drawing.Point(154, 116)
        Me.ChkbMod27.Name = "ChkbMod27"
        Me.ChkbMod27.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod27.TabIndex = 17
        Me.ChkbMod27.Text = "0.40 - Module 27"
        Me.ToolTip1.SetToolTip(Me.ChkbMod27, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod27.UseVisualStyleBackColor = True
        '
        'ChkbMod36
        '
        Me.ChkbMod36.AutoSize = True
        Me.ChkbMod36.Location = New System.Drawing.Point(288, 212)
        Me.ChkbMod36.Name = "ChkbMod36"
        Me.ChkbMod36.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod36.TabIndex = 26
        Me.ChkbMod36.Text = "3.15 - Module 36"
        Me.ToolTip1.SetToolTip(Me.ChkbMod36, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod36.UseVisualStyleBackColor = True
        '
        'ChkbMod35
        '
        Me.ChkbMod35.AutoSize = True
        Me.ChkbMod35.Location = New System.Drawing.Point(288, 180)
        Me.ChkbMod35.Name = "ChkbMod35"
        Me.ChkbMod35.Size = New System.Drawing.Size(100, 17)
        Me.ChkbMod35.TabIndex = 25
        Me.ChkbMod35.Text = "2.5 - Module 35"
        Me.ToolTip1.SetToolTip(Me.ChkbMod35, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod35.UseVisualStyleBackColor = True
        '
        'ChkbMod34
        '
        Me.ChkbMod34.AutoSize = True
        Me.ChkbMod34.Location = New System.Drawing.Point(288, 148)
        Me.ChkbMod34.Name = "ChkbMod34"
        Me.ChkbMod34.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod34.TabIndex = 24
        Me.ChkbMod34.Text = "2 - Module 34"
        Me.ToolTip1.SetToolTip(Me.ChkbMod34, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod34.UseVisualStyleBackColor = True
        '
        'ChkbMod33
        '
        Me.ChkbMod33.AutoSize = True
        Me.ChkbMod33.Location = New System.Drawing.Point(288, 116)
        Me.ChkbMod33.Name = "ChkbMod33"
        Me.ChkbMod33.Size = New System.Drawing.Size(100, 17)
        Me.ChkbMod33.TabIndex = 23
        Me.ChkbMod33.Text = "1.6 - Module 33"
        Me.ToolTip1.SetToolTip(Me.ChkbMod33, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod33.UseVisualStyleBackColor = True
        '
        'ChkbMod32
        '
        Me.ChkbMod32.AutoSize = True
        Me.ChkbMod32.Location = New System.Drawing.Point(288, 84)
        Me.ChkbMod32.Name = "ChkbMod32"
        Me.ChkbMod32.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod32.TabIndex = 22
        Me.ChkbMod32.Text = "1.25 - Module 32"
        Me.ToolTip1.SetToolTip(Me.ChkbMod32, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod32.UseVisualStyleBackColor = True
        '
        'ChkbMod31
        '
        Me.ChkbMod31.AutoSize = True
        Me.ChkbMod31.Location = New System.Drawing.Point(288, 52)
        Me.ChkbMod31.Name = "ChkbMod31"
        Me.ChkbMod31.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod31.TabIndex = 21
        Me.ChkbMod31.Text = "1 - Module 31"
        Me.ToolTip1.SetToolTip(Me.ChkbMod31, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod31.UseVisualStyleBackColor = True
        '
        'ChkbMod30
        '
        Me.ChkbMod30.AutoSize = True
        Me.ChkbMod30.Location = New System.Drawing.Point(154, 212)
        Me.ChkbMod30.Name = "ChkbMod30"
        Me.ChkbMod30.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod30.TabIndex = 20
        Me.ChkbMod30.Text = "0.80 - Module 30"
        Me.ToolTip1.SetToolTip(Me.ChkbMod30, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod30.UseVisualStyleBackColor = True
        '
        'ChkbMod29
        '
        Me.ChkbMod29.AutoSize = True
        Me.ChkbMod29.Location = New System.Drawing.Point(154, 180)
        Me.ChkbMod29.Name = "ChkbMod29"
        Me.ChkbMod29.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod29.TabIndex = 19
        Me.ChkbMod29.Text = "0.63 - Module 29"
        Me.ToolTip1.SetToolTip(Me.ChkbMod29, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod29.UseVisualStyleBackColor = True
        '
        'ChkbMod28
        '
        Me.ChkbMod28.AutoSize = True
        Me.ChkbMod28.Location = New System.Drawing.Point(154, 148)
        Me.ChkbMod28.Name = "ChkbMod28"
        Me.ChkbMod28.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod28.TabIndex = 18
        Me.ChkbMod28.Text = "0.50 - Module 28"
        Me.ToolTip1.SetToolTip(Me.ChkbMod28, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod28.UseVisualStyleBackColor = True
        '
        'ChkbMod38
        '
        Me.ChkbMod38.AutoSize = True
        Me.ChkbMod38.Location = New System.Drawing.Point(414, 84)
        Me.ChkbMod38.Name = "ChkbMod38"
        Me.ChkbMod38.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod38.TabIndex = 28
        Me.ChkbMod38.Text = "5 - Module 38"
        Me.ToolTip1.SetToolTip(Me.ChkbMod38, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod38.UseVisualStyleBackColor = True
        '
        'ChkbMod37
        '
        Me.ChkbMod37.AutoSize = True
        Me.ChkbMod37.Location = New System.Drawing.Point(414, 52)
        Me.ChkbMod37.Name = "ChkbMod37"
        Me.ChkbMod37.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod37.TabIndex = 27
        Me.ChkbMod37.Text = "4 - Module 37"
        Me.ToolTip1.SetToolTip(Me.ChkbMod37, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod37.UseVisualStyleBackColor = True
        '
        'BtnCharger
        '
        Me.BtnCharger.Image = My.Resources.Resources.Ouvrir
        Me.BtnCharger.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCharger.Location = New System.Drawing.Point(14, 434)
        Me.BtnCharger.Name = "BtnCharger"
        Me.BtnCharger.Size = New System.Drawing.Size(110, 25)
        Me.BtnCharger.TabIndex = 66
        Me.BtnCharger.Text = "        Charger ..."
        Me.ToolTip1.SetToolTip(Me.BtnCharger, "Cliquez pour charger le fichier de données de l'analyse granulométrique du sable " & _
                "....")
        Me.BtnCharger.UseVisualStyleBackColor = True
        '
        'BtnGranuloSauvegarde
        '
        Me.BtnGranuloSauvegarde.Image = My.Resources.Resources.data
        Me.BtnGranuloSauvegarde.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnGranuloSauvegarde.Location = New System.Drawing.Point(149, 434)
        Me.BtnGranuloSauvegarde.Name = "BtnGranuloSauvegarde"
        Me.BtnGranuloSauvegarde.Size = New System.Drawing.Size(110, 25)
        Me.BtnGranuloSauvegarde.TabIndex = 67
        Me.BtnGranuloSauvegarde.Text = "      Sauvegarder ..."
        Me.ToolTip1.SetToolTip(Me.BtnGranuloSauvegarde, "Cliquez pour sauvegarder le fichier de données de l'analyse granulométrique du sab" & _
                "le dans un fichier indépendant")
        Me.BtnGranuloSauvegarde.UseVisualStyleBackColor = True
        '
        'ChkbMod40
        '
        Me.ChkbMod40.AutoSize = True
        Me.ChkbMod40.Location = New System.Drawing.Point(414, 148)
        Me.ChkbMod40.Name = "ChkbMod40"
        Me.ChkbMod40.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod40.TabIndex = 31
        Me.ChkbMod40.Text = "8 - Module 40"
        Me.ToolTip1.SetToolTip(Me.ChkbMod40, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod40.UseVisualStyleBackColor = True
        '
        'ChkbMod39
        '
        Me.ChkbMod39.AutoSize = True
        Me.ChkbMod39.Location = New System.Drawing.Point(414, 116)
        Me.ChkbMod39.Name = "ChkbMod39"
        Me.ChkbMod39.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod39.TabIndex = 30
        Me.ChkbMod39.Text = "6.30 - Module 39"
        Me.ToolTip1.SetToolTip(Me.ChkbMod39, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod39.UseVisualStyleBackColor = True
        '
        'ChkbMod41
        '
        Me.ChkbMod41.AutoSize = True
        Me.ChkbMod41.Location = New System.Drawing.Point(414, 180)
        Me.ChkbMod41.Name = "ChkbMod41"
        Me.ChkbMod41.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod41.TabIndex = 32
        Me.ChkbMod41.Text = "10 - Module 41"
        Me.ToolTip1.SetToolTip(Me.ChkbMod41, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod41.UseVisualStyleBackColor = True
        '
        'BtnGranuloSauvegarde2
        '
        Me.BtnGranuloSauvegarde2.Image = My.Resources.Resources.data
        Me.BtnGranuloSauvegarde2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnGranuloSauvegarde2.Location = New System.Drawing.Point(144, 411)
        Me.BtnGranuloSauvegarde2.Name = "BtnGranuloSauvegarde2"
        Me.BtnGranuloSauvegarde2.Size = New System.Drawing.Size(110, 25)
        Me.BtnGranuloSauvegarde2.TabIndex = 95
        Me.BtnGranuloSauvegarde2.Text = "      Sauvegarder ..."
        Me.ToolTip1.SetToolTip(Me.BtnGranuloSauvegarde2, "Cliquez pour sauvegarder le fichier de données de l'analyse granulométrique du sab" & _
                "le dans un fichier indépendant")
        Me.BtnGranuloSauvegarde2.UseVisualStyleBackColor = True
        '
        'BtnCharger2
        '
        Me.BtnCharger2.Image = My.Resources.Resources.Ouvrir
        Me.BtnCharger2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCharger2.Location = New System.Drawing.Point(9, 411)
        Me.BtnCharger2.Name = "BtnCharger2"
        Me.BtnCharger2.Size = New System.Drawing.Size(110, 25)
        Me.BtnCharger2.TabIndex = 94
        Me.BtnCharger2.Text = "        Charger ..."
        Me.ToolTip1.SetToolTip(Me.BtnCharger2, "Cliquez pour charger le fichier de données de l'analyse granulométrique du sable " & _
                "....")
        Me.BtnCharger2.UseVisualStyleBackColor = True
        '
        'ChkbMod41_2
        '
        Me.ChkbMod41_2.AutoSize = True
        Me.ChkbMod41_2.Location = New System.Drawing.Point(414, 462)
        Me.ChkbMod41_2.Name = "ChkbMod41_2"
        Me.ChkbMod41_2.Size = New System.Drawing.Size(97, 17)
        Me.ChkbMod41_2.TabIndex = 56
        Me.ChkbMod41_2.Text = "10 - Module 41"
        Me.ToolTip1.SetToolTip(Me.ChkbMod41_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod41_2.UseVisualStyleBackColor = True
        Me.ChkbMod41_2.Visible = False
        '
        'ChkbMod40_2
        '
        Me.ChkbMod40_2.AutoSize = True
        Me.ChkbMod40_2.Location = New System.Drawing.Point(414, 430)
        Me.ChkbMod40_2.Name = "ChkbMod40_2"
        Me.ChkbMod40_2.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod40_2.TabIndex = 55
        Me.ChkbMod40_2.Text = "8 - Module 40"
        Me.ToolTip1.SetToolTip(Me.ChkbMod40_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod40_2.UseVisualStyleBackColor = True
        Me.ChkbMod40_2.Visible = False
        '
        'ChkbMod39_2
        '
        Me.ChkbMod39_2.AutoSize = True
        Me.ChkbMod39_2.Location = New System.Drawing.Point(414, 398)
        Me.ChkbMod39_2.Name = "ChkbMod39_2"
        Me.ChkbMod39_2.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod39_2.TabIndex = 54
        Me.ChkbMod39_2.Text = "6.30 - Module 39"
        Me.ToolTip1.SetToolTip(Me.ChkbMod39_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod39_2.UseVisualStyleBackColor = True
        Me.ChkbMod39_2.Visible = False
        '
        'ChkbMod38_2
        '
        Me.ChkbMod38_2.AutoSize = True
        Me.ChkbMod38_2.Location = New System.Drawing.Point(414, 366)
        Me.ChkbMod38_2.Name = "ChkbMod38_2"
        Me.ChkbMod38_2.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod38_2.TabIndex = 53
        Me.ChkbMod38_2.Text = "5 - Module 38"
        Me.ToolTip1.SetToolTip(Me.ChkbMod38_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod38_2.UseVisualStyleBackColor = True
        Me.ChkbMod38_2.Visible = False
        '
        'ChkbMod37_2
        '
        Me.ChkbMod37_2.AutoSize = True
        Me.ChkbMod37_2.Location = New System.Drawing.Point(414, 334)
        Me.ChkbMod37_2.Name = "ChkbMod37_2"
        Me.ChkbMod37_2.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod37_2.TabIndex = 52
        Me.ChkbMod37_2.Text = "4 - Module 37"
        Me.ToolTip1.SetToolTip(Me.ChkbMod37_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod37_2.UseVisualStyleBackColor = True
        Me.ChkbMod37_2.Visible = False
        '
        'ChkbMod36_2
        '
        Me.ChkbMod36_2.AutoSize = True
        Me.ChkbMod36_2.Location = New System.Drawing.Point(288, 494)
        Me.ChkbMod36_2.Name = "ChkbMod36_2"
        Me.ChkbMod36_2.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod36_2.TabIndex = 51
        Me.ChkbMod36_2.Text = "3.15 - Module 36"
        Me.ToolTip1.SetToolTip(Me.ChkbMod36_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod36_2.UseVisualStyleBackColor = True
        Me.ChkbMod36_2.Visible = False
        '
        'ChkbMod35_2
        '
        Me.ChkbMod35_2.AutoSize = True
        Me.ChkbMod35_2.Location = New System.Drawing.Point(288, 462)
        Me.ChkbMod35_2.Name = "ChkbMod35_2"
        Me.ChkbMod35_2.Size = New System.Drawing.Size(100, 17)
        Me.ChkbMod35_2.TabIndex = 50
        Me.ChkbMod35_2.Text = "2.5 - Module 35"
        Me.ToolTip1.SetToolTip(Me.ChkbMod35_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod35_2.UseVisualStyleBackColor = True
        Me.ChkbMod35_2.Visible = False
        '
        'ChkbMod34_2
        '
        Me.ChkbMod34_2.AutoSize = True
        Me.ChkbMod34_2.Location = New System.Drawing.Point(288, 430)
        Me.ChkbMod34_2.Name = "ChkbMod34_2"
        Me.ChkbMod34_2.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod34_2.TabIndex = 49
        Me.ChkbMod34_2.Text = "2 - Module 34"
        Me.ToolTip1.SetToolTip(Me.ChkbMod34_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod34_2.UseVisualStyleBackColor = True
        Me.ChkbMod34_2.Visible = False
        '
        'ChkbMod33_2
        '
        Me.ChkbMod33_2.AutoSize = True
        Me.ChkbMod33_2.Location = New System.Drawing.Point(288, 398)
        Me.ChkbMod33_2.Name = "ChkbMod33_2"
        Me.ChkbMod33_2.Size = New System.Drawing.Size(100, 17)
        Me.ChkbMod33_2.TabIndex = 48
        Me.ChkbMod33_2.Text = "1.6 - Module 33"
        Me.ToolTip1.SetToolTip(Me.ChkbMod33_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod33_2.UseVisualStyleBackColor = True
        Me.ChkbMod33_2.Visible = False
        '
        'ChkbMod32_2
        '
        Me.ChkbMod32_2.AutoSize = True
        Me.ChkbMod32_2.Location = New System.Drawing.Point(288, 366)
        Me.ChkbMod32_2.Name = "ChkbMod32_2"
        Me.ChkbMod32_2.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod32_2.TabIndex = 47
        Me.ChkbMod32_2.Text = "1.25 - Module 32"
        Me.ToolTip1.SetToolTip(Me.ChkbMod32_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod32_2.UseVisualStyleBackColor = True
        Me.ChkbMod32_2.Visible = False
        '
        'ChkbMod31_2
        '
        Me.ChkbMod31_2.AutoSize = True
        Me.ChkbMod31_2.Location = New System.Drawing.Point(288, 334)
        Me.ChkbMod31_2.Name = "ChkbMod31_2"
        Me.ChkbMod31_2.Size = New System.Drawing.Size(91, 17)
        Me.ChkbMod31_2.TabIndex = 46
        Me.ChkbMod31_2.Text = "1 - Module 31"
        Me.ToolTip1.SetToolTip(Me.ChkbMod31_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod31_2.UseVisualStyleBackColor = True
        Me.ChkbMod31_2.Visible = False
        '
        'ChkbMod30_2
        '
        Me.ChkbMod30_2.AutoSize = True
        Me.ChkbMod30_2.Location = New System.Drawing.Point(154, 494)
        Me.ChkbMod30_2.Name = "ChkbMod30_2"
        Me.ChkbMod30_2.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod30_2.TabIndex = 45
        Me.ChkbMod30_2.Text = "0.80 - Module 30"
        Me.ToolTip1.SetToolTip(Me.ChkbMod30_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod30_2.UseVisualStyleBackColor = True
        Me.ChkbMod30_2.Visible = False
        '
        'ChkbMod29_2
        '
        Me.ChkbMod29_2.AutoSize = True
        Me.ChkbMod29_2.Location = New System.Drawing.Point(154, 462)
        Me.ChkbMod29_2.Name = "ChkbMod29_2"
        Me.ChkbMod29_2.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod29_2.TabIndex = 44
        Me.ChkbMod29_2.Text = "0.63 - Module 29"
        Me.ToolTip1.SetToolTip(Me.ChkbMod29_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod29_2.UseVisualStyleBackColor = True
        Me.ChkbMod29_2.Visible = False
        '
        'ChkbMod28_2
        '
        Me.ChkbMod28_2.AutoSize = True
        Me.ChkbMod28_2.Location = New System.Drawing.Point(154, 430)
        Me.ChkbMod28_2.Name = "ChkbMod28_2"
        Me.ChkbMod28_2.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod28_2.TabIndex = 43
        Me.ChkbMod28_2.Text = "0.50 - Module 28"
        Me.ToolTip1.SetToolTip(Me.ChkbMod28_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod28_2.UseVisualStyleBackColor = True
        Me.ChkbMod28_2.Visible = False
        '
        'ChkbMod27_2
        '
        Me.ChkbMod27_2.AutoSize = True
        Me.ChkbMod27_2.Location = New System.Drawing.Point(154, 398)
        Me.ChkbMod27_2.Name = "ChkbMod27_2"
        Me.ChkbMod27_2.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod27_2.TabIndex = 42
        Me.ChkbMod27_2.Text = "0.40 - Module 27"
        Me.ToolTip1.SetToolTip(Me.ChkbMod27_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod27_2.UseVisualStyleBackColor = True
        Me.ChkbMod27_2.Visible = False
        '
        'ChkbMod26_2
        '
        Me.ChkbMod26_2.AutoSize = True
        Me.ChkbMod26_2.Location = New System.Drawing.Point(154, 366)
        Me.ChkbMod26_2.Name = "ChkbMod26_2"
        Me.ChkbMod26_2.Size = New System.Drawing.Size(112, 17)
        Me.ChkbMod26_2.TabIndex = 41
        Me.ChkbMod26_2.Text = "0.315 - Module 26"
        Me.ToolTip1.SetToolTip(Me.ChkbMod26_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod26_2.UseVisualStyleBackColor = True
        Me.ChkbMod26_2.Visible = False
        '
        'ChkbMod25_2
        '
        Me.ChkbMod25_2.AutoSize = True
        Me.ChkbMod25_2.Location = New System.Drawing.Point(154, 334)
        Me.ChkbMod25_2.Name = "ChkbMod25_2"
        Me.ChkbMod25_2.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod25_2.TabIndex = 40
        Me.ChkbMod25_2.Text = "0.25 - Module 25"
        Me.ToolTip1.SetToolTip(Me.ChkbMod25_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod25_2.UseVisualStyleBackColor = True
        Me.ChkbMod25_2.Visible = False
        '
        'ChkbMod24_2
        '
        Me.ChkbMod24_2.AutoSize = True
        Me.ChkbMod24_2.Location = New System.Drawing.Point(14, 494)
        Me.ChkbMod24_2.Name = "ChkbMod24_2"
        Me.ChkbMod24_2.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod24_2.TabIndex = 39
        Me.ChkbMod24_2.Text = "0.20 - Module 24"
        Me.ToolTip1.SetToolTip(Me.ChkbMod24_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod24_2.UseVisualStyleBackColor = True
        Me.ChkbMod24_2.Visible = False
        '
        'ChkbMod23_2
        '
        Me.ChkbMod23_2.AutoSize = True
        Me.ChkbMod23_2.Location = New System.Drawing.Point(14, 462)
        Me.ChkbMod23_2.Name = "ChkbMod23_2"
        Me.ChkbMod23_2.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod23_2.TabIndex = 38
        Me.ChkbMod23_2.Text = "0.16 - Module 23"
        Me.ToolTip1.SetToolTip(Me.ChkbMod23_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod23_2.UseVisualStyleBackColor = True
        Me.ChkbMod23_2.Visible = False
        '
        'ChkbMod22_2
        '
        Me.ChkbMod22_2.AutoSize = True
        Me.ChkbMod22_2.Location = New System.Drawing.Point(14, 430)
        Me.ChkbMod22_2.Name = "ChkbMod22_2"
        Me.ChkbMod22_2.Size = New System.Drawing.Size(112, 17)
        Me.ChkbMod22_2.TabIndex = 37
        Me.ChkbMod22_2.Text = "0.125 - Module 22"
        Me.ToolTip1.SetToolTip(Me.ChkbMod22_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod22_2.UseVisualStyleBackColor = True
        Me.ChkbMod22_2.Visible = False
        '
        'ChkbMod21_2
        '
        Me.ChkbMod21_2.AutoSize = True
        Me.ChkbMod21_2.Location = New System.Drawing.Point(14, 398)
        Me.ChkbMod21_2.Name = "ChkbMod21_2"
        Me.ChkbMod21_2.Size = New System.Drawing.Size(106, 17)
        Me.ChkbMod21_2.TabIndex = 36
        Me.ChkbMod21_2.Text = "0.10 - Module 21"
        Me.ToolTip1.SetToolTip(Me.ChkbMod21_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod21_2.UseVisualStyleBackColor = True
        Me.ChkbMod21_2.Visible = False
        '
        'ChkbMod20_2
        '
        Me.ChkbMod20_2.AutoSize = True
        Me.ChkbMod20_2.Location = New System.Drawing.Point(14, 366)
        Me.ChkbMod20_2.Name = "ChkbMod20_2"
        Me.ChkbMod20_2.Size = New System.Drawing.Size(112, 17)
        Me.ChkbMod20_2.TabIndex = 35
        Me.ChkbMod20_2.Text = "0.080 - Module 20"
        Me.ToolTip1.SetToolTip(Me.ChkbMod20_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod20_2.UseVisualStyleBackColor = True
        Me.ChkbMod20_2.Visible = False
        '
        'ChkbMod19_2
        '
        Me.ChkbMod19_2.AutoSize = True
        Me.ChkbMod19_2.Location = New System.Drawing.Point(14, 334)
        Me.ChkbMod19_2.Name = "ChkbMod19_2"
        Me.ChkbMod19_2.Size = New System.Drawing.Size(112, 17)
        Me.ChkbMod19_2.TabIndex = 34
        Me.ChkbMod19_2.Text = "0.063 - Module 19"
        Me.ToolTip1.SetToolTip(Me.ChkbMod19_2, "Dimension du tamis en mm - n° du module suivant norme AFNOR")
        Me.ChkbMod19_2.UseVisualStyleBackColor = True
        Me.ChkbMod19_2.Visible = False
        '
        'TextNomSable
        '
        Me.TextNomSable.Location = New System.Drawing.Point(129, 47)
        Me.TextNomSable.Name = "TextNomSable"
        Me.TextNomSable.Size = New System.Drawing.Size(130, 20)
        Me.TextNomSable.TabIndex = 46
        Me.ToolTip1.SetToolTip(Me.TextNomSable, "Identification du sable")
        '
        'BtnChargerSable2
        '
        Me.BtnChargerSable2.Location = New System.Drawing.Point(14, 569)
        Me.BtnChargerSable2.Name = "BtnChargerSable2"
        Me.BtnChargerSable2.Size = New System.Drawing.Size(245, 25)
        Me.BtnChargerSable2.TabIndex = 98
        Me.BtnChargerSable2.Text = "Charger les caractéristiques d'un sable ..."
        Me.ToolTip1.SetToolTip(Me.BtnChargerSable2, "Attention: en cliquant sur ce bouton, toutes les données précédement entrées sero" & _
                "nt perdues !")
        Me.BtnChargerSable2.UseVisualStyleBackColor = True
        '
        'TxtMfCible
        '
        Me.TxtMfCible.Location = New System.Drawing.Point(322, 497)
        Me.TxtMfCible.Name = "TxtMfCible"
        Me.TxtMfCible.Size = New System.Drawing.Size(60, 20)
        Me.TxtMfCible.TabIndex = 107
        Me.TxtMfCible.Text = "2.5"
        Me.TxtMfCible.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtMfCible, "La valeur de mf cible doit tourner autour de 2,5.")
        '
        'RbtnRoule2
        '
        Me.RbtnRoule2.AutoSize = True
        Me.RbtnRoule2.Location = New System.Drawing.Point(93, 20)
        Me.RbtnRoule2.Name = "RbtnRoule2"
        Me.RbtnRoule2.Size = New System.Drawing.Size(53, 17)
        Me.RbtnRoule2.TabIndex = 0
        Me.RbtnRoule2.Text = "Roulé"
        Me.ToolTip1.SetToolTip(Me.RbtnRoule2, "Dans le cas de sable roulé")
        Me.RbtnRoule2.UseVisualStyleBackColor = True
        '
        'RbtnConcasse2
        '
        Me.RbtnConcasse2.AutoSize = True
        Me.RbtnConcasse2.Checked = True
        Me.RbtnConcasse2.Location = New System.Drawing.Point(9, 20)
        Me.RbtnConcasse2.Name = "RbtnConcasse2"
        Me.RbtnConcasse2.Size = New System.Drawing.Size(72, 17)
        Me.RbtnConcasse2.TabIndex = 1
        Me.RbtnConcasse2.TabStop = True
        Me.RbtnConcasse2.Text = "Concassé"
        Me.ToolTip1.SetToolTip(Me.RbtnConcasse2, "Dans le cas de sable concassé")
        Me.RbtnConcasse2.UseVisualStyleBackColor = True
        '
        'btnHlpForme2
        '
        Me.btnHlpForme2.AutoSize = True
        Me.btnHlpForme2.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHlpForme2.FlatAppearance.BorderSize = 0
        Me.btnHlpForme2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHlpForme2.Image = My.Resources.Resources.aide
        Me.btnHlpForme2.Location = New System.Drawing.Point(169, 12)
        Me.btnHlpForme2.Name = "btnHlpForme2"
        Me.btnHlpForme2.Size = New System.Drawing.Size(25, 25)
        Me.btnHlpForme2.TabIndex = 110
        Me.ToolTip1.SetToolTip(Me.btnHlpForme2, "Cliquez pour afficher l'aide correspondante")
        Me.btnHlpForme2.UseVisualStyleBackColor = True
        '
        'BtnHlpForme1
        '
        Me.BtnHlpForme1.AutoSize = True
        Me.BtnHlpForme1.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpForme1.FlatAppearance.BorderSize = 0
        Me.BtnHlpForme1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpForme1.Image = My.Resources.Resources.aide
        Me.BtnHlpForme1.Location = New System.Drawing.Point(169, 12)
        Me.BtnHlpForme1.Name = "BtnHlpForme1"
        Me.BtnHlpForme1.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpForme1.TabIndex = 110
        Me.ToolTip1.SetToolTip(Me.BtnHlpForme1, "Cliquez pour afficher l'aide correspondante")
        Me.BtnHlpForme1.UseVisualStyleBackColor = True
        '
        'RbtnConcasse1
        '
        Me.RbtnConcasse1.AutoSize = True
        Me.RbtnConcasse1.Checked = True
        Me.RbtnConcasse1.Location = New System.Drawing.Point(6, 19)
        Me.RbtnConcasse1.Name = "RbtnConcasse1"
        Me.RbtnConcasse1.Size = New System.Drawing.Size(72, 17)
        Me.RbtnConcasse1.TabIndex = 1
        Me.RbtnConcasse1.TabStop = True
        Me.RbtnConcasse1.Text = "Concassé"
        Me.ToolTip1.SetToolTip(Me.RbtnConcasse1, "Dans le cas de sable concassé")
        Me.RbtnConcasse1.UseVisualStyleBackColor = True
        '
        'RbtnRoule1
        '
        Me.RbtnRoule1.AutoSize = True
        Me.RbtnRoule1.Location = New System.Drawing.Point(84, 19)
        Me.RbtnRoule1.Name = "RbtnRoule1"
        Me.RbtnRoule1.Size = New System.Drawing.Size(53, 17)
        Me.RbtnRoule1.TabIndex = 0
        Me.RbtnRoule1.Text = "Roulé"
        Me.ToolTip1.SetToolTip(Me.RbtnRoule1, "Dans le cas de sable roulé")
        Me.RbtnRoule1.UseVisualStyleBackColor = True
        '
        'BtnHlpHumidite2
        '
        Me.BtnHlpHumidite2.AutoSize = True
        Me.BtnHlpHumidite2.FlatAppearance.BorderSize = 0
        Me.BtnHlpHumidite2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpHumidite2.Image = My.Resources.Resources.aide
        Me.BtnHlpHumidite2.Location = New System.Drawing.Point(517, 177)
        Me.BtnHlpHumidite2.Name = "BtnHlpHumidite2"
        Me.BtnHlpHumidite2.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpHumidite2.TabIndex = 121
        Me.ToolTip1.SetToolTip(Me.BtnHlpHumidite2, "Cliquez pour afficher l'aide correspondante")
        Me.BtnHlpHumidite2.UseVisualStyleBackColor = True
        Me.BtnHlpHumidite2.Visible = False
        '
        'BtnHlpHumidite
        '
        Me.BtnHlpHumidite.AutoSize = True
        Me.BtnHlpHumidite.FlatAppearance.BorderSize = 0
        Me.BtnHlpHumidite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpHumidite.Image = My.Resources.Resources.aide
        Me.BtnHlpHumidite.Location = New System.Drawing.Point(518, 170)
        Me.BtnHlpHumidite.Name = "BtnHlpHumidite"
        Me.BtnHlpHumidite.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpHumidite.TabIndex = 122
        Me.ToolTip1.SetToolTip(Me.BtnHlpHumidite, "Cliquez pour afficher l'aide correspondante")
        Me.BtnHlpHumidite.UseVisualStyleBackColor = True
        Me.BtnHlpHumidite.Visible = False
        '
        'btnHlpDensiteSeche
        '
        Me.btnHlpDensiteSeche.AutoSize = True
        Me.btnHlpDensiteSeche.FlatAppearance.BorderSize = 0
        Me.btnHlpDensiteSeche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHlpDensiteSeche.Image = My.Resources.Resources.aide
        Me.btnHlpDensiteSeche.Location = New System.Drawing.Point(240, 170)
        Me.btnHlpDensiteSeche.Name = "btnHlpDensiteSeche"
        Me.btnHlpDensiteSeche.Size = New System.Drawing.Size(25, 25)
        Me.btnHlpDensiteSeche.TabIndex = 126
        Me.ToolTip1.SetToolTip(Me.btnHlpDensiteSeche, "Cliquez pour afficher l'aide correspondante")
        Me.btnHlpDensiteSeche.UseVisualStyleBackColor = True
        '
        'BtnHlpDensiteSeche2
        '
        Me.BtnHlpDensiteSeche2.AutoSize = True
        Me.BtnHlpDensiteSeche2.FlatAppearance.BorderSize = 0
        Me.BtnHlpDensiteSeche2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpDensiteSeche2.Image = My.Resources.Resources.aide
        Me.BtnHlpDensiteSeche2.Location = New System.Drawing.Point(240, 177)
        Me.BtnHlpDensiteSeche2.Name = "BtnHlpDensiteSeche2"
        Me.BtnHlpDensiteSeche2.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpDensiteSeche2.TabIndex = 130
        Me.ToolTip1.SetToolTip(Me.BtnHlpDensiteSeche2, "Cliquez pour afficher l'aide correspondante")
        Me.BtnHlpDensiteSeche2.UseVisualStyleBackColor = True
        '
        'BtnGranulo
        '
        Me.BtnGranulo.Location = New System.Drawing.Point(284, 434)
        Me.BtnGranulo.Name = "BtnGranulo"
        Me.BtnGranulo.Size = New System.Drawing.Size(249, 25)
        Me.BtnGranulo.TabIndex = 68
        Me.BtnGranulo.Text = "Procéder à l'analyse granulométrique"
        Me.ToolTip1.SetToolTip(Me.BtnGranulo, "Cliquez sur le bouton pour lancer l'analyse granulométrique du sable renseigné")
        Me.BtnGranulo.UseVisualStyleBackColor = True
        '
        'BtnGranulo2
        '
        Me.BtnGranulo2.Location = New System.Drawing.Point(279, 411)
        Me.BtnGranulo2.Name = "BtnGranulo2"
        Me.BtnGranulo2.Size = New System.Drawing.Size(252, 25)
        Me.BtnGranulo2.TabIndex = 96
        Me.BtnGranulo2.Text = "Procéder à l'analyse granulométrique" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ToolTip1.SetToolTip(Me.BtnGranulo2, "Cliquez sur le bouton pour lancer l'analyse granulométrique du sable renseigné")
        Me.BtnGranulo2.UseVisualStyleBackColor = True
        '
        'BtnReinitialisationSable1
        '
        Me.BtnReinitialisationSable1.Location = New System.Drawing.Point(284, 527)
        Me.BtnReinitialisationSable1.Name = "BtnReinitialisationSable1"
        Me.BtnReinitialisationSable1.Size = New System.Drawing.Size(249, 25)
        Me.BtnReinitialisationSable1.TabIndex = 127
        Me.BtnReinitialisationSable1.Text = "Effacer toutes les données du sable"
        Me.ToolTip1.SetToolTip(Me.BtnReinitialisationSable1, "Cliquez pour remettre à 0 toutes les données du sable")
        Me.BtnReinitialisationSable1.UseVisualStyleBackColor = True
        '
        'BtnReinitialisationSable2
        '
        Me.BtnReinitialisationSable2.Location = New System.Drawing.Point(279, 569)
        Me.BtnReinitialisationSable2.Name = "BtnReinitialisationSable2"
        Me.BtnReinitialisationSable2.Size = New System.Drawing.Size(249, 25)
        Me.BtnReinitialisationSable2.TabIndex = 131
        Me.BtnReinitialisationSable2.Text = "Effacer toutes les données du sable"
        Me.ToolTip1.SetToolTip(Me.BtnReinitialisationSable2, "Cliquez pour remettre à 0 toutes les données du sable")
        Me.BtnReinitialisationSable2.UseVisualStyleBackColor = True
        '
        'BtnHlpTamis
        '
        Me.BtnHlpTamis.AutoSize = True
        Me.BtnHlpTamis.FlatAppearance.BorderSize = 0
        Me.BtnHlpTamis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpTamis.Image = My.Resources.Resources.aide
        Me.BtnHlpTamis.Location = New System.Drawing.Point(537, 4)
        Me.BtnHlpTamis.Name = "BtnHlpTamis"
        Me.BtnHlpTamis.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpTamis.TabIndex = 111
        Me.ToolTip1.SetToolTip(Me.BtnHlpTamis, "Cliquez pour afficher l'aide correspondante")
        Me.BtnHlpTamis.UseVisualStyleBackColor = True
        '
        'BtnHlpWabs2
        '
        Me.BtnHlpWabs2.AutoSize = True
        Me.BtnHlpWabs2.FlatAppearance.BorderSize = 0
        Me.BtnHlpWabs2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpWabs2.Image = My.Resources.Resources.aide
        Me.BtnHlpWabs2.Location = New System.Drawing.Point(517, 203)
        Me.BtnHlpWabs2.Name = "BtnHlpWabs2"
        Me.BtnHlpWabs2.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpWabs2.TabIndex = 136
        Me.ToolTip1.SetToolTip(Me.BtnHlpWabs2, "Cliquez pour afficher l'aide correspondante")
        Me.BtnHlpWabs2.UseVisualStyleBackColor = True
        Me.BtnHlpWabs2.Visible = False
        '
        'TxtWabs2
        '
        Me.TxtWabs2.Location = New System.Drawing.Point(424, 206)
        Me.TxtWabs2.Name = "TxtWabs2"
        Me.TxtWabs2.Size = New System.Drawing.Size(60, 20)
        Me.TxtWabs2.TabIndex = 134
        Me.ToolTip1.SetToolTip(Me.TxtWabs2, "Coefficient d'absortion du granulat en % soit afficher 5 pour  5%.")
        Me.TxtWabs2.Visible = False
        '
        'BtnHlpWabs
        '
        Me.BtnHlpWabs.AutoSize = True
        Me.BtnHlpWabs.FlatAppearance.BorderSize = 0
        Me.BtnHlpWabs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpWabs.Image = My.Resources.Resources.aide
        Me.BtnHlpWabs.Location = New System.Drawing.Point(518, 196)
        Me.BtnHlpWabs.Name = "BtnHlpWabs"
        Me.BtnHlpWabs.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpWabs.TabIndex = 140
        Me.ToolTip1.SetToolTip(Me.BtnHlpWabs, "Cliquez pour afficher l'aide correspondante")
        Me.BtnHlpWabs.UseVisualStyleBackColor = True
        Me.BtnHlpWabs.Visible = False
        '
        'TxtWabs
        '
        Me.TxtWabs.Location = New System.Drawing.Point(425, 199)
        Me.TxtWabs.Name = "TxtWabs"
        Me.TxtWabs.Size = New System.Drawing.Size(60, 20)
        Me.TxtWabs.TabIndex = 138
        Me.ToolTip1.SetToolTip(Me.TxtWabs, "Coefficient d'absortion du granulat en % soit afficher 5 pour  5%.")
        Me.TxtWabs.Visible = False
        '
        'RbtnHlpFines1
        '
        Me.RbtnHlpFines1.AutoSize = True
        Me.RbtnHlpFines1.FlatAppearance.BorderSize = 0
        Me.RbtnHlpFines1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnHlpFines1.Image = My.Resources.Resources.aide
        Me.RbtnHlpFines1.Location = New System.Drawing.Point(518, 252)
        Me.RbtnHlpFines1.Name = "RbtnHlpFines1"
        Me.RbtnHlpFines1.Size = New System.Drawing.Size(25, 25)
        Me.RbtnHlpFines1.TabIndex = 143
        Me.ToolTip1.SetToolTip(Me.RbtnHlpFines1, "Cliquez pour afficher l'aide correspondante")
        Me.RbtnHlpFines1.UseVisualStyleBackColor = True
        Me.RbtnHlpFines1.Visible = False
        '
        'RbtnHlpFines2
        '
        Me.RbtnHlpFines2.AutoSize = True
        Me.RbtnHlpFines2.FlatAppearance.BorderSize = 0
        Me.RbtnHlpFines2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnHlpFines2.Image = My.Resources.Resources.aide
        Me.RbtnHlpFines2.Location = New System.Drawing.Point(517, 251)
        Me.RbtnHlpFines2.Name = "RbtnHlpFines2"
        Me.RbtnHlpFines2.Size = New System.Drawing.Size(25, 25)
        Me.RbtnHlpFines2.TabIndex = 148
        Me.ToolTip1.SetToolTip(Me.RbtnHlpFines2, "Cliquez pour afficher l'aide correspondante")
        Me.RbtnHlpFines2.UseVisualStyleBackColor = True
        Me.RbtnHlpFines2.Visible = False
        '
        'ChkbSableCorrecteur1
        '
        Me.ChkbSableCorrecteur1.AutoSize = True
        Me.ChkbSableCorrecteur1.Location = New System.Drawing.Point(318, 133)
        Me.ChkbSableCorrecteur1.Name = "ChkbSableCorrecteur1"
        Me.ChkbSableCorrecteur1.Size = New System.Drawing.Size(104, 17)
        Me.ChkbSableCorrecteur1.TabIndex = 147
        Me.ChkbSableCorrecteur1.Text = "Sable correcteur"
        Me.ToolTip1.SetToolTip(Me.ChkbSableCorrecteur1, "A cocher si le présent sable agit comme sable correcteur" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Attention: si la c" & _
                "ase est cochée, le logiciel ne vérifiera pas le module de finesse de ce sable.")
        Me.ChkbSableCorrecteur1.UseVisualStyleBackColor = True
        '
        'ChkbSableCorrecteur2
        '
        Me.ChkbSableCorrecteur2.AutoSize = True
        Me.ChkbSableCorrecteur2.Location = New System.Drawing.Point(317, 134)
        Me.ChkbSableCorrecteur2.Name = "ChkbSableCorrecteur2"
        Me.ChkbSableCorrecteur2.Size = New System.Drawing.Size(104, 17)
        Me.ChkbSableCorrecteur2.TabIndex = 152
        Me.ChkbSableCorrecteur2.Text = "Sable correcteur"
        Me.ToolTip1.SetToolTip(Me.ChkbSableCorrecteur2, "A cocher si le présent sable agit comme sable correcteur" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Attention: si la c" & _
                "ase est cochée, le logiciel ne vérifiera pas le module de finesse de ce sable.")
        Me.ChkbSableCorrecteur2.UseVisualStyleBackColor = True
        '
        'BtnHlpCorrecteur2
        '
        Me.BtnHlpCorrecteur2.AutoSize = True
        Me.BtnHlpCorrecteur2.FlatAppearance.BorderSize = 0
        Me.BtnHlpCorrecteur2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpCorrecteur2.Image = My.Resources.Resources.aide
        Me.BtnHlpCorrecteur2.Location = New System.Drawing.Point(424, 129)
        Me.BtnHlpCorrecteur2.Name = "BtnHlpCorrecteur2"
        Me.BtnHlpCorrecteur2.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpCorrecteur2.TabIndex = 153
        Me.ToolTip1.SetToolTip(Me.BtnHlpCorrecteur2, "Cliquez pour afficher l'aide correspondante")
        Me.BtnHlpCorrecteur2.UseVisualStyleBackColor = True
        '
        'BtnHlpCorrecteur1
        '
        Me.BtnHlpCorrecteur1.AutoSize = True
        Me.BtnHlpCorrecteur1.FlatAppearance.BorderSize = 0
        Me.BtnHlpCorrecteur1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpCorrecteur1.Image = My.Resources.Resources.aide
        Me.BtnHlpCorrecteur1.Location = New System.Drawing.Point(425, 128)
        Me.BtnHlpCorrecteur1.Name = "BtnHlpCorrecteur1"
        Me.BtnHlpCorrecteur1.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpCorrecteur1.TabIndex = 148
        Me.ToolTip1.SetToolTip(Me.BtnHlpCorrecteur1, "Cliquez pour afficher l'aide correspondante")
        Me.BtnHlpCorrecteur1.UseVisualStyleBackColor = True
        '
        'TC1
        '
        Me.TC1.Controls.Add(Me.TbpTamis)
        Me.TC1.Controls.Add(Me.TbpSable1)
        Me.TC1.Controls.Add(Me.TbpSable2)
        Me.TC1.Location = New System.Drawing.Point(12, 12)
        Me.TC1.Name = "TC1"
        Me.TC1.SelectedIndex = 0
        Me.TC1.Size = New System.Drawing.Size(576, 688)
        Me.TC1.TabIndex = 46
        '
        'TbpTamis
        '
        Me.TbpTamis.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbpTamis.Controls.Add(Me.BtnHlpTamis)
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
        Me.TbpTamis.Controls.Add(Me.ChkbMod30_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod29_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod28_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod27_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod26_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod25_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod24_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod23_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod22_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod21_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod20_2)
        Me.TbpTamis.Controls.Add(Me.ChkbMod19_2)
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
        Me.TbpTamis.Controls.Add(Me.ChkbMod30)
        Me.TbpTamis.Controls.Add(Me.ChkbMod29)
        Me.TbpTamis.Controls.Add(Me.ChkbMod28)
        Me.TbpTamis.Controls.Add(Me.ChkbMod27)
        Me.TbpTamis.Controls.Add(Me.ChkbMod26)
        Me.TbpTamis.Controls.Add(Me.ChkbMod25)
        Me.TbpTamis.Controls.Add(Me.ChkbMod24)
        Me.TbpTamis.Controls.Add(Me.ChkbMod23)
        Me.TbpTamis.Controls.Add(Me.ChkbMod22)
        Me.TbpTamis.Controls.Add(Me.ChkbMod21)
        Me.TbpTamis.Controls.Add(Me.ChkbMod20)
        Me.TbpTamis.Controls.Add(Me.ChkbMod19)
        Me.TbpTamis.Controls.Add(Me.Label9)
        Me.TbpTamis.Location = New System.Drawing.Point(4, 22)
        Me.TbpTamis.Name = "TbpTamis"
        Me.TbpTamis.Padding = New System.Windows.Forms.Padding(3)
        Me.TbpTamis.Size = New System.Drawing.Size(568, 662)
        Me.TbpTamis.TabIndex = 0
        Me.TbpTamis.Text = "Dimensions de tamis"
        '
        'LblTamisSable2
        '
        Me.LblTamisSable2.AutoSize = True
        Me.LblTamisSable2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTamisSable2.Location = New System.Drawing.Point(11, 296)
        Me.LblTamisSable2.Name = "LblTamisSable2"
        Me.LblTamisSable2.Size = New System.Drawing.Size(478, 15)
        Me.LblTamisSable2.TabIndex = 33
        Me.LblTamisSable2.Text = "Dimensions des tamis utilisés pour la détermination de la granulométrie du sable n" & _
            "°2 :"
        Me.LblTamisSable2.Visible = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 253)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(548, 26)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Cochez uniquement les dimensions de tamis utilisées pour l'analyse granulométrique" & _
            " du sable"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(11, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(456, 15)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Dimensions des tamis utilisés pour la détermination de la granulométrie du sable :"
        '
        'TbpSable1
        '
        Me.TbpSable1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbpSable1.Controls.Add(Me.BtnHlpCorrecteur1)
        Me.TbpSable1.Controls.Add(Me.ChkbSableCorrecteur1)
        Me.TbpSable1.Controls.Add(Me.LblFinesPourcent1)
        Me.TbpSable1.Controls.Add(Me.TxtFines1)
        Me.TbpSable1.Controls.Add(Me.LblFines1)
        Me.TbpSable1.Controls.Add(Me.RbtnHlpFines1)
        Me.TbpSable1.Controls.Add(Me.Label27)
        Me.TbpSable1.Controls.Add(Me.BtnHlpWabs)
        Me.TbpSable1.Controls.Add(Me.LblWabs1Pourcent)
        Me.TbpSable1.Controls.Add(Me.TxtWabs)
        Me.TbpSable1.Controls.Add(Me.LblWabs1)
        Me.TbpSable1.Controls.Add(Me.BtnReinitialisationSable1)
        Me.TbpSable1.Controls.Add(Me.btnHlpDensiteSeche)
        Me.TbpSable1.Controls.Add(Me.Label16)
        Me.TbpSable1.Controls.Add(Me.TxtDensiteSeche)
        Me.TbpSable1.Controls.Add(Me.LblDensiteSeche)
        Me.TbpSable1.Controls.Add(Me.BtnHlpHumidite)
        Me.TbpSable1.Controls.Add(Me.LblHumidite1Pourcent)
        Me.TbpSable1.Controls.Add(Me.TxtHumidite)
        Me.TbpSable1.Controls.Add(Me.LblHumidite1)
        Me.TbpSable1.Controls.Add(Me.GbForme1)
        Me.TbpSable1.Controls.Add(Me.BtnSauvegardeSable)
        Me.TbpSable1.Controls.Add(Me.BtnChargerSable1)
        Me.TbpSable1.Controls.Add(Me.Label2)
        Me.TbpSable1.Controls.Add(Me.BtnGranulo)
        Me.TbpSable1.Controls.Add(Me.BtnGranuloSauvegarde)
        Me.TbpSable1.Controls.Add(Me.BtnCharger)
        Me.TbpSable1.Controls.Add(Me.LvTamis)
        Me.TbpSable1.Controls.Add(Me.CbTamis)
        Me.TbpSable1.Controls.Add(Me.Label15)
        Me.TbpSable1.Controls.Add(Me.CbRefus)
        Me.TbpSable1.Controls.Add(Me.LblRefusUnite)
        Me.TbpSable1.Controls.Add(Me.TextRefus)
        Me.TbpSable1.Controls.Add(Me.Label13)
        Me.TbpSable1.Controls.Add(Me.Label12)
        Me.TbpSable1.Controls.Add(Me.TextMt)
        Me.TbpSable1.Controls.Add(Me.LblMt)
        Me.TbpSable1.Controls.Add(Me.TextDm)
        Me.TbpSable1.Controls.Add(Me.Label7)
        Me.TbpSable1.Controls.Add(Me.Textd)
        Me.TbpSable1.Controls.Add(Me.Label8)
        Me.TbpSable1.Controls.Add(Me.TextNomSable)
        Me.TbpSable1.Controls.Add(Me.Label5)
        Me.TbpSable1.Location = New System.Drawing.Point(4, 22)
        Me.TbpSable1.Name = "TbpSable1"
        Me.TbpSable1.Padding = New System.Windows.Forms.Padding(3)
        Me.TbpSable1.Size = New System.Drawing.Size(568, 662)
        Me.TbpSable1.TabIndex = 1
        Me.TbpSable1.Text = "Caractéristiques du sable"
        '
        'LblFinesPourcent1
        '
        Me.LblFinesPourcent1.AutoSize = True
        Me.LblFinesPourcent1.Location = New System.Drawing.Point(491, 258)
        Me.LblFinesPourcent1.Name = "LblFinesPourcent1"
        Me.LblFinesPourcent1.Size = New System.Drawing.Size(21, 13)
        Me.LblFinesPourcent1.TabIndex = 146
        Me.LblFinesPourcent1.Text = "(%)"
        Me.LblFinesPourcent1.Visible = False
        '
        'TxtFines1
        '
        Me.TxtFines1.Location = New System.Drawing.Point(425, 255)
        Me.TxtFines1.Name = "TxtFines1"
        Me.TxtFines1.Size = New System.Drawing.Size(60, 20)
        Me.TxtFines1.TabIndex = 145
        Me.TxtFines1.Visible = False
        '
        'LblFines1
        '
        Me.LblFines1.AutoSize = True
        Me.LblFines1.Location = New System.Drawing.Point(332, 258)
        Me.LblFines1.Name = "LblFines1"
        Me.LblFines1.Size = New System.Drawing.Size(87, 13)
        Me.LblFines1.TabIndex = 144
        Me.LblFines1.Text = "Teneur en fines :"
        Me.LblFines1.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(6, 16)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(511, 15)
        Me.Label27.TabIndex = 142
        Me.Label27.Text = "Généralités                                                                                                                                                   "
        '
        'LblWabs1Pourcent
        '
        Me.LblWabs1Pourcent.AutoSize = True
        Me.LblWabs1Pourcent.Location = New System.Drawing.Point(491, 202)
        Me.LblWabs1Pourcent.Name = "LblWabs1Pourcent"
        Me.LblWabs1Pourcent.Size = New System.Drawing.Size(21, 13)
        Me.LblWabs1Pourcent.TabIndex = 139
        Me.LblWabs1Pourcent.Text = "(%)"
        Me.LblWabs1Pourcent.Visible = False
        '
        'LblWabs1
        '
        Me.LblWabs1.AutoSize = True
        Me.LblWabs1.Location = New System.Drawing.Point(296, 202)
        Me.LblWabs1.Name = "LblWabs1"
        Me.LblWabs1.Size = New System.Drawing.Size(123, 13)
        Me.LblWabs1.TabIndex = 137
        Me.LblWabs1.Text = "Coefficient d'absorption :"
        Me.LblWabs1.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(195, 176)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 13)
        Me.Label16.TabIndex = 125
        Me.Label16.Text = "(T/m3)"
        '
        'TxtDensiteSeche
        '
        Me.TxtDensiteSeche.Location = New System.Drawing.Point(129, 173)
        Me.TxtDensiteSeche.Name = "TxtDensiteSeche"
        Me.TxtDensiteSeche.Size = New System.Drawing.Size(60, 20)
        Me.TxtDensiteSeche.TabIndex = 124
        '
        'LblDensiteSeche
        '
        Me.LblDensiteSeche.AutoSize = True
        Me.LblDensiteSeche.Location = New System.Drawing.Point(25, 176)
        Me.LblDensiteSeche.Name = "LblDensiteSeche"
        Me.LblDensiteSeche.Size = New System.Drawing.Size(81, 13)
        Me.LblDensiteSeche.TabIndex = 123
        Me.LblDensiteSeche.Text = "Densité sèche :"
        '
        'LblHumidite1Pourcent
        '
        Me.LblHumidite1Pourcent.AutoSize = True
        Me.LblHumidite1Pourcent.Location = New System.Drawing.Point(491, 176)
        Me.LblHumidite1Pourcent.Name = "LblHumidite1Pourcent"
        Me.LblHumidite1Pourcent.Size = New System.Drawing.Size(21, 13)
        Me.LblHumidite1Pourcent.TabIndex = 117
        Me.LblHumidite1Pourcent.Text = "(%)"
        Me.LblHumidite1Pourcent.Visible = False
        '
        'TxtHumidite
        '
        Me.TxtHumidite.Location = New System.Drawing.Point(425, 173)
        Me.TxtHumidite.Name = "TxtHumidite"
        Me.TxtHumidite.Size = New System.Drawing.Size(60, 20)
        Me.TxtHumidite.TabIndex = 116
        Me.TxtHumidite.Visible = False
        '
        'LblHumidite1
        '
        Me.LblHumidite1.AutoSize = True
        Me.LblHumidite1.Location = New System.Drawing.Point(315, 176)
        Me.LblHumidite1.Name = "LblHumidite1"
        Me.LblHumidite1.Size = New System.Drawing.Size(104, 13)
        Me.LblHumidite1.TabIndex = 115
        Me.LblHumidite1.Text = "Teneur en humidité :"
        Me.LblHumidite1.Visible = False
        '
        'GbForme1
        '
        Me.GbForme1.Controls.Add(Me.BtnHlpForme1)
        Me.GbForme1.Controls.Add(Me.RbtnConcasse1)
        Me.GbForme1.Controls.Add(Me.RbtnRoule1)
        Me.GbForme1.Location = New System.Drawing.Point(18, 113)
        Me.GbForme1.Name = "GbForme1"
        Me.GbForme1.Size = New System.Drawing.Size(200, 42)
        Me.GbForme1.TabIndex = 111
        Me.GbForme1.TabStop = False
        Me.GbForme1.Text = "Formes :"
        '
        'BtnSauvegardeSable
        '
        Me.BtnSauvegardeSable.Location = New System.Drawing.Point(14, 568)
        Me.BtnSauvegardeSable.Name = "BtnSauvegardeSable"
        Me.BtnSauvegardeSable.Size = New System.Drawing.Size(245, 25)
        Me.BtnSauvegardeSable.TabIndex = 71
        Me.BtnSauvegardeSable.Text = "Sauvegarder les caractéristiques du sable"
        Me.BtnSauvegardeSable.UseVisualStyleBackColor = True
        '
        'BtnChargerSable1
        '
        Me.BtnChargerSable1.Location = New System.Drawing.Point(14, 527)
        Me.BtnChargerSable1.Name = "BtnChargerSable1"
        Me.BtnChargerSable1.Size = New System.Drawing.Size(245, 25)
        Me.BtnChargerSable1.TabIndex = 70
        Me.BtnChargerSable1.Text = "Charger les caractéristiques d'un sable ..."
        Me.BtnChargerSable1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 491)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(512, 15)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Bibliothèque de données du sable                                                                                                          "
        '
        'LvTamis
        '
        Me.LvTamis.Location = New System.Drawing.Point(14, 343)
        Me.LvTamis.Name = "LvTamis"
        Me.LvTamis.Size = New System.Drawing.Size(495, 66)
        Me.LvTamis.TabIndex = 65
        Me.LvTamis.UseCompatibleStateImageBehavior = False
        '
        'CbTamis
        '
        Me.CbTamis.FormattingEnabled = True
        Me.CbTamis.Items.AddRange(New Object() {"0,063", "0,08", "0,10", "0,125", "0,16", "0,20", "0,25", "0,315", "0,40", "0,50", "0,63", "0,80", "1,00", "1,25", "1,60", "2,00", "2,50", "3,15", "4,00", "5,00", "6,30"})
        Me.CbTamis.Location = New System.Drawing.Point(425, 298)
        Me.CbTamis.Name = "CbTamis"
        Me.CbTamis.Size = New System.Drawing.Size(85, 21)
        Me.CbTamis.TabIndex = 59
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(338, 301)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(81, 13)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "pour le tamis de"
        '
        'CbRefus
        '
        Me.CbRefus.FormattingEnabled = True
        Me.CbRefus.Items.AddRange(New Object() {"Refus", "Refus cumulé en g", "Refus cumulé en %", "Tamisat cumulé en g", "Tamisat cumulé en %"})
        Me.CbRefus.Location = New System.Drawing.Point(67, 298)
        Me.CbRefus.Name = "CbRefus"
        Me.CbRefus.Size = New System.Drawing.Size(155, 21)
        Me.CbRefus.TabIndex = 57
        Me.CbRefus.Text = "Refus"
        '
        'LblRefusUnite
        '
        Me.LblRefusUnite.AutoSize = True
        Me.LblRefusUnite.Location = New System.Drawing.Point(313, 301)
        Me.LblRefusUnite.Name = "LblRefusUnite"
        Me.LblRefusUnite.Size = New System.Drawing.Size(19, 13)
        Me.LblRefusUnite.TabIndex = 56
        Me.LblRefusUnite.Text = "(g)"
        '
        'TextRefus
        '
        Me.TextRefus.Location = New System.Drawing.Point(243, 298)
        Me.TextRefus.Name = "TextRefus"
        Me.TextRefus.Size = New System.Drawing.Size(64, 20)
        Me.TextRefus.TabIndex = 55
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(332, 258)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 13)
        Me.Label13.TabIndex = 54
        Me.Label13.Text = "(g)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 220)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(511, 15)
        Me.Label12.TabIndex = 53
        Me.Label12.Text = "Analyse granulométrique du sable                                                                                                          "
        '
        'TextMt
        '
        Me.TextMt.Location = New System.Drawing.Point(247, 255)
        Me.TextMt.Name = "TextMt"
        Me.TextMt.Size = New System.Drawing.Size(60, 20)
        Me.TextMt.TabIndex = 52
        '
        'LblMt
        '
        Me.LblMt.AutoSize = True
        Me.LblMt.Location = New System.Drawing.Point(20, 258)
        Me.LblMt.Name = "LblMt"
        Me.LblMt.Size = New System.Drawing.Size(221, 13)
        Me.LblMt.TabIndex = 51
        Me.LblMt.Text = "Masse totale sèche de l'échantillon de sable :"
        '
        'TextDm
        '
        Me.TextDm.Location = New System.Drawing.Point(213, 87)
        Me.TextDm.Name = "TextDm"
        Me.TextDm.Size = New System.Drawing.Size(46, 20)
        Me.TextDm.TabIndex = 50
        Me.TextDm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(181, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 13)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = "/  D"
        '
        'Textd
        '
        Me.Textd.Location = New System.Drawing.Point(129, 87)
        Me.Textd.Name = "Textd"
        Me.Textd.Size = New System.Drawing.Size(46, 20)
        Me.Textd.TabIndex = 48
        Me.Textd.Text = "0"
        Me.Textd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Classe granulaire :   d"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 13)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Identité du sable :"
        '
        'TbpSable2
        '
        Me.TbpSable2.AccessibleDescription = ""
        Me.TbpSable2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbpSable2.Controls.Add(Me.BtnHlpCorrecteur2)
        Me.TbpSable2.Controls.Add(Me.ChkbSableCorrecteur2)
        Me.TbpSable2.Controls.Add(Me.LblFinesPourcent2)
        Me.TbpSable2.Controls.Add(Me.TxtFines2)
        Me.TbpSable2.Controls.Add(Me.LblFines2)
        Me.TbpSable2.Controls.Add(Me.RbtnHlpFines2)
        Me.TbpSable2.Controls.Add(Me.BtnHlpWabs2)
        Me.TbpSable2.Controls.Add(Me.LblWabs2Pourcent)
        Me.TbpSable2.Controls.Add(Me.TxtWabs2)
        Me.TbpSable2.Controls.Add(Me.LblWabs2)
        Me.TbpSable2.Controls.Add(Me.Label26)
        Me.TbpSable2.Controls.Add(Me.BtnReinitialisationSable2)
        Me.TbpSable2.Controls.Add(Me.BtnHlpDensiteSeche2)
        Me.TbpSable2.Controls.Add(Me.Label17)
        Me.TbpSable2.Controls.Add(Me.TxtDensiteSeche2)
        Me.TbpSable2.Controls.Add(Me.Label19)
        Me.TbpSable2.Controls.Add(Me.BtnHlpHumidite2)
        Me.TbpSable2.Controls.Add(Me.LblHumidite2Pourcent)
        Me.TbpSable2.Controls.Add(Me.TxtHumidite2)
        Me.TbpSable2.Controls.Add(Me.LblHumidite2)
        Me.TbpSable2.Controls.Add(Me.GbForme2)
        Me.TbpSable2.Controls.Add(Me.TxtMfCible)
        Me.TbpSable2.Controls.Add(Me.Label14)
        Me.TbpSable2.Controls.Add(Me.Label1)
        Me.TbpSable2.Controls.Add(Me.BtnSauvegardeSable2)
        Me.TbpSable2.Controls.Add(Me.BtnChargerSable2)
        Me.TbpSable2.Controls.Add(Me.Label3)
        Me.TbpSable2.Controls.Add(Me.BtnGranulo2)
        Me.TbpSable2.Controls.Add(Me.BtnGranuloSauvegarde2)
        Me.TbpSable2.Controls.Add(Me.BtnCharger2)
        Me.TbpSable2.Controls.Add(Me.LvTamis2)
        Me.TbpSable2.Controls.Add(Me.CbTamis2)
        Me.TbpSable2.Controls.Add(Me.Label18)
        Me.TbpSable2.Controls.Add(Me.CbRefus2)
        Me.TbpSable2.Controls.Add(Me.LblRefusUnite2)
        Me.TbpSable2.Controls.Add(Me.TextRefus2)
        Me.TbpSable2.Controls.Add(Me.Label20)
        Me.TbpSable2.Controls.Add(Me.Label21)
        Me.TbpSable2.Controls.Add(Me.TextMt2)
        Me.TbpSable2.Controls.Add(Me.LblMt2)
        Me.TbpSable2.Controls.Add(Me.TextDm2)
        Me.TbpSable2.Controls.Add(Me.Label23)
        Me.TbpSable2.Controls.Add(Me.Textd2)
        Me.TbpSable2.Controls.Add(Me.Label24)
        Me.TbpSable2.Controls.Add(Me.TextNomSable2)
        Me.TbpSable2.Controls.Add(Me.Label25)
        Me.TbpSable2.Location = New System.Drawing.Point(4, 22)
        Me.TbpSable2.Name = "TbpSable2"
        Me.TbpSable2.Size = New System.Drawing.Size(568, 662)
        Me.TbpSable2.TabIndex = 2
        Me.TbpSable2.Text = "Caractéristiques du sable n°2"
        '
        'LblFinesPourcent2
        '
        Me.LblFinesPourcent2.AutoSize = True
        Me.LblFinesPourcent2.Location = New System.Drawing.Point(490, 257)
        Me.LblFinesPourcent2.Name = "LblFinesPourcent2"
        Me.LblFinesPourcent2.Size = New System.Drawing.Size(21, 13)
        Me.LblFinesPourcent2.TabIndex = 151
        Me.LblFinesPourcent2.Text = "(%)"
        Me.LblFinesPourcent2.Visible = False
        '
        'TxtFines2
        '
        Me.TxtFines2.Location = New System.Drawing.Point(424, 254)
        Me.TxtFines2.Name = "TxtFines2"
        Me.TxtFines2.Size = New System.Drawing.Size(60, 20)
        Me.TxtFines2.TabIndex = 150
        Me.TxtFines2.Visible = False
        '
        'LblFines2
        '
        Me.LblFines2.AutoSize = True
        Me.LblFines2.Location = New System.Drawing.Point(331, 257)
        Me.LblFines2.Name = "LblFines2"
        Me.LblFines2.Size = New System.Drawing.Size(87, 13)
        Me.LblFines2.TabIndex = 149
        Me.LblFines2.Text = "Teneur en fines :"
        Me.LblFines2.Visible = False
        '
        'LblWabs2Pourcent
        '
        Me.LblWabs2Pourcent.AutoSize = True
        Me.LblWabs2Pourcent.Location = New System.Drawing.Point(490, 209)
        Me.LblWabs2Pourcent.Name = "LblWabs2Pourcent"
        Me.LblWabs2Pourcent.Size = New System.Drawing.Size(21, 13)
        Me.LblWabs2Pourcent.TabIndex = 135
        Me.LblWabs2Pourcent.Text = "(%)"
        Me.LblWabs2Pourcent.Visible = False
        '
        'LblWabs2
        '
        Me.LblWabs2.AutoSize = True
        Me.LblWabs2.Location = New System.Drawing.Point(295, 209)
        Me.LblWabs2.Name = "LblWabs2"
        Me.LblWabs2.Size = New System.Drawing.Size(123, 13)
        Me.LblWabs2.TabIndex = 133
        Me.LblWabs2.Text = "Coefficient d'absorption :"
        Me.LblWabs2.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(6, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(511, 15)
        Me.Label26.TabIndex = 132
        Me.Label26.Text = "Généralités                                                                                                                                                   "
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(195, 183)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 13)
        Me.Label17.TabIndex = 129
        Me.Label17.Text = "(T/m3)"
        '
        'TxtDensiteSeche2
        '
        Me.TxtDensiteSeche2.Location = New System.Drawing.Point(129, 180)
        Me.TxtDensiteSeche2.Name = "TxtDensiteSeche2"
        Me.TxtDensiteSeche2.Size = New System.Drawing.Size(60, 20)
        Me.TxtDensiteSeche2.TabIndex = 128
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(25, 183)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(81, 13)
        Me.Label19.TabIndex = 127
        Me.Label19.Text = "Densité sèche :"
        '
        'LblHumidite2Pourcent
        '
        Me.LblHumidite2Pourcent.AutoSize = True
        Me.LblHumidite2Pourcent.Location = New System.Drawing.Point(490, 183)
        Me.LblHumidite2Pourcent.Name = "LblHumidite2Pourcent"
        Me.LblHumidite2Pourcent.Size = New System.Drawing.Size(21, 13)
        Me.LblHumidite2Pourcent.TabIndex = 120
        Me.LblHumidite2Pourcent.Text = "(%)"
        Me.LblHumidite2Pourcent.Visible = False
        '
        'TxtHumidite2
        '
        Me.TxtHumidite2.Location = New System.Drawing.Point(424, 180)
        Me.TxtHumidite2.Name = "TxtHumidite2"
        Me.TxtHumidite2.Size = New System.Drawing.Size(60, 20)
        Me.TxtHumidite2.TabIndex = 119
        Me.TxtHumidite2.Visible = False
        '
        'LblHumidite2
        '
        Me.LblHumidite2.AutoSize = True
        Me.LblHumidite2.Location = New System.Drawing.Point(314, 183)
        Me.LblHumidite2.Name = "LblHumidite2"
        Me.LblHumidite2.Size = New System.Drawing.Size(104, 13)
        Me.LblHumidite2.TabIndex = 118
        Me.LblHumidite2.Text = "Teneur en humidité :"
        Me.LblHumidite2.Visible = False
        '
        'GbForme2
        '
        Me.GbForme2.Controls.Add(Me.btnHlpForme2)
        Me.GbForme2.Controls.Add(Me.RbtnConcasse2)
        Me.GbForme2.Controls.Add(Me.RbtnRoule2)
        Me.GbForme2.Location = New System.Drawing.Point(18, 113)
        Me.GbForme2.Name = "GbForme2"
        Me.GbForme2.Size = New System.Drawing.Size(200, 42)
        Me.GbForme2.TabIndex = 108
        Me.GbForme2.TabStop = False
        Me.GbForme2.Text = "Formes :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 500)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(305, 13)
        Me.Label14.TabIndex = 106
        Me.Label14.Text = "Module de finesse cible de l'assemblage des sables n°1 et n°2 :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 461)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(508, 15)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "Objectif fixé pour le module de finesse avec le complément de sable n°2                                    "
        '
        'BtnSauvegardeSable2
        '
        Me.BtnSauvegardeSable2.Location = New System.Drawing.Point(14, 610)
        Me.BtnSauvegardeSable2.Name = "BtnSauvegardeSable2"
        Me.BtnSauvegardeSable2.Size = New System.Drawing.Size(245, 25)
        Me.BtnSauvegardeSable2.TabIndex = 99
        Me.BtnSauvegardeSable2.Text = "Sauvegarder les caractéristiques du sable"
        Me.BtnSauvegardeSable2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 533)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(512, 15)
        Me.Label3.TabIndex = 97
        Me.Label3.Text = "Bibliothèque de données du sable                                                                                                          "
        '
        'LvTamis2
        '
        Me.LvTamis2.Location = New System.Drawing.Point(3, 324)
        Me.LvTamis2.Name = "LvTamis2"
        Me.LvTamis2.Size = New System.Drawing.Size(522, 66)
        Me.LvTamis2.TabIndex = 93
        Me.LvTamis2.UseCompatibleStateImageBehavior = False
        '
        'CbTamis2
        '
        Me.CbTamis2.FormattingEnabled = True
        Me.CbTamis2.Items.AddRange(New Object() {"0,063", "0,08", "0,10", "0,125", "0,16", "0,20", "0,25", "0,315", "0,40", "0,50", "0,63", "0,80", "1,00", "1,25", "1,60", "2,00", "2,50", "3,15", "4,00", "5,00", "6,30"})
        Me.CbTamis2.Location = New System.Drawing.Point(420, 297)
        Me.CbTamis2.Name = "CbTamis2"
        Me.CbTamis2.Size = New System.Drawing.Size(85, 21)
        Me.CbTamis2.TabIndex = 87
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(333, 300)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(81, 13)
        Me.Label18.TabIndex = 86
        Me.Label18.Text = "pour le tamis de"
        '
        'CbRefus2
        '
        Me.CbRefus2.FormattingEnabled = True
        Me.CbRefus2.Items.AddRange(New Object() {"Refus", "Refus cumulé en g", "Refus cumulé en %", "Tamisat cumulé en g", "Tamisat cumulé en %"})
        Me.CbRefus2.Location = New System.Drawing.Point(79, 296)
        Me.CbRefus2.Name = "CbRefus2"
        Me.CbRefus2.Size = New System.Drawing.Size(155, 21)
        Me.CbRefus2.TabIndex = 85
        Me.CbRefus2.Text = "Refus"
        '
        'LblRefusUnite2
        '
        Me.LblRefusUnite2.AutoSize = True
        Me.LblRefusUnite2.Location = New System.Drawing.Point(308, 300)
        Me.LblRefusUnite2.Name = "LblRefusUnite2"
        Me.LblRefusUnite2.Size = New System.Drawing.Size(19, 13)
        Me.LblRefusUnite2.TabIndex = 84
        Me.LblRefusUnite2.Text = "(g)"
        '
        'TextRefus2
        '
        Me.TextRefus2.Location = New System.Drawing.Point(242, 297)
        Me.TextRefus2.Name = "TextRefus2"
        Me.TextRefus2.Size = New System.Drawing.Size(60, 20)
        Me.TextRefus2.TabIndex = 83
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(308, 257)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(19, 13)
        Me.Label20.TabIndex = 82
        Me.Label20.Text = "(g)"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 226)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(511, 15)
        Me.Label21.TabIndex = 81
        Me.Label21.Text = "Analyse granulométrique du sable                                                                                                          "
        '
        'TextMt2
        '
        Me.TextMt2.Location = New System.Drawing.Point(242, 254)
        Me.TextMt2.Name = "TextMt2"
        Me.TextMt2.Size = New System.Drawing.Size(60, 20)
        Me.TextMt2.TabIndex = 80
        '
        'LblMt2
        '
        Me.LblMt2.AutoSize = True
        Me.LblMt2.Location = New System.Drawing.Point(15, 257)
        Me.LblMt2.Name = "LblMt2"
        Me.LblMt2.Size = New System.Drawing.Size(221, 13)
        Me.LblMt2.TabIndex = 79
        Me.LblMt2.Text = "Masse totale sèche de l'échantillon de sable :"
        '
        'TextDm2
        '
        Me.TextDm2.Location = New System.Drawing.Point(213, 86)
        Me.TextDm2.Name = "TextDm2"
        Me.TextDm2.Size = New System.Drawing.Size(46, 20)
        Me.TextDm2.TabIndex = 78
        Me.TextDm2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(181, 89)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(26, 13)
        Me.Label23.TabIndex = 77
        Me.Label23.Text = "/  D"
        '
        'Textd2
        '
        Me.Textd2.Location = New System.Drawing.Point(129, 87)
        Me.Textd2.Name = "Textd2"
        Me.Textd2.Size = New System.Drawing.Size(46, 20)
        Me.Textd2.TabIndex = 76
        Me.Textd2.Text = "0"
        Me.Textd2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(15, 90)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(108, 13)
        Me.Label24.TabIndex = 75
        Me.Label24.Text = "Classe granulaire :   d"
        '
        'TextNomSable2
        '
        Me.TextNomSable2.Location = New System.Drawing.Point(129, 47)
        Me.TextNomSable2.Name = "TextNomSable2"
        Me.TextNomSable2.Size = New System.Drawing.Size(130, 20)
        Me.TextNomSable2.TabIndex = 74
        Me.TextNomSable2.Text = "Identification du sable"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(15, 50)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(91, 13)
        Me.Label25.TabIndex = 73
        Me.Label25.Text = "Identité du sable :"
        '
        'frmSable
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(600, 743)
        Me.Controls.Add(Me.TC1)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sable"
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TC1.ResumeLayout(False)
        Me.TbpTamis.ResumeLayout(False)
        Me.TbpTamis.PerformLayout()
        Me.TbpSable1.ResumeLayout(False)
        Me.TbpSable1.PerformLayout()
        Me.GbForme1.ResumeLayout(False)
        Me.GbForme1.PerformLayout()
        Me.TbpSable2.ResumeLayout(False)
        Me.TbpSable2.PerformLayout()
        Me.GbForme2.ResumeLayout(False)
        Me.GbForme2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
