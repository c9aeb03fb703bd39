<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmExigence
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExigence))
        Me.CbConsistance = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.EP1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.BtnHlpOuvrabilite = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TBtemperature = New System.Windows.Forms.TrackBar()
        Me.TextFc = New System.Windows.Forms.TextBox()
        Me.TxtFactMajorationFc28 = New System.Windows.Forms.TextBox()
        Me.BtnHlpMajCoefFcm = New System.Windows.Forms.Button()
        Me.BtnHlpFck = New System.Windows.Forms.Button()
        Me.BtnHlpVibration = New System.Windows.Forms.Button()
        Me.BtnHlpTabKdg = New System.Windows.Forms.Button()
        Me.ChkbBar_Olliv_ModulFinesse = New System.Windows.Forms.CheckBox()
        Me.ChkbExigenceEN206 = New System.Windows.Forms.CheckBox()
        Me.BtnHlpExigenceEN206 = New System.Windows.Forms.Button()
        Me.BtnHlpModeFabrication = New System.Windows.Forms.Button()
        Me.BtnHlpTransport = New System.Windows.Forms.Button()
        Me.BtnHlpTemperature = New System.Windows.Forms.Button()
        Me.BtnHlpDreuxGorisseCompPonderalHumide = New System.Windows.Forms.Button()
        Me.ChkbCompoPonderaleHumide = New System.Windows.Forms.CheckBox()
        Me.BtnHlpMajPateCiment = New System.Windows.Forms.Button()
        Me.ChkbMajPateCiment = New System.Windows.Forms.CheckBox()
        Me.TxtFcm = New System.Windows.Forms.TextBox()
        Me.BtnAffichageClasseExposition = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.BtnAnnuler = New System.Windows.Forms.Button()
        Me.BtnHlpBaronCorrectionYA = New System.Windows.Forms.Button()
        Me.TxtKdg = New System.Windows.Forms.TextBox()
        Me.BtnHlpTabE = New System.Windows.Forms.Button()
        Me.GBFabrication = New System.Windows.Forms.GroupBox()
        Me.LblFcmMPa = New System.Windows.Forms.Label()
        Me.RbtnFcm = New System.Windows.Forms.RadioButton()
        Me.RbtnChantier = New System.Windows.Forms.RadioButton()
        Me.RbtnCentrale = New System.Windows.Forms.RadioButton()
        Me.GBMiseenOeuvre = New System.Windows.Forms.GroupBox()
        Me.Rbtn30Plus = New System.Windows.Forms.RadioButton()
        Me.Rbtn30moins = New System.Windows.Forms.RadioButton()
        Me.LblTemp = New System.Windows.Forms.Label()
        Me.GbGranulo = New System.Windows.Forms.GroupBox()
        Me.ChkbPompe = New System.Windows.Forms.CheckBox()
        Me.RbtnMoins80 = New System.Windows.Forms.RadioButton()
        Me.RbtnPlus80 = New System.Windows.Forms.RadioButton()
        Me.RbtnNonArme = New System.Windows.Forms.RadioButton()
        Me.GBfC = New System.Windows.Forms.GroupBox()
        Me.LblCoefMajorationFc = New System.Windows.Forms.Label()
        Me.CbFc28 = New System.Windows.Forms.ComboBox()
        Me.RbtnFc = New System.Windows.Forms.RadioButton()
        Me.RbtnEn206 = New System.Windows.Forms.RadioButton()
        Me.GbFormulation = New System.Windows.Forms.GroupBox()
        Me.LblQtiteEau = New System.Windows.Forms.Label()
        Me.LblCoefGranulaire = New System.Windows.Forms.Label()
        Me.LblKdg = New System.Windows.Forms.Label()
        Me.CbTabE = New System.Windows.Forms.ComboBox()
        Me.CbTabKdg = New System.Windows.Forms.ComboBox()
        Me.RbtnBaronOllivier = New System.Windows.Forms.RadioButton()
        Me.RbtnDreuxGorisse = New System.Windows.Forms.RadioButton()
        Me.GbVibration = New System.Windows.Forms.GroupBox()
        Me.RbtnVibrationLeger = New System.Windows.Forms.RadioButton()
        Me.RbtnVibrationPuissante = New System.Windows.Forms.RadioButton()
        Me.RbtnVibrationNormale = New System.Windows.Forms.RadioButton()
        Me.RbtnVibrationFaible = New System.Windows.Forms.RadioButton()
        Me.ChkbPompe_Dreux = New System.Windows.Forms.CheckBox()
        Me.LblOuvrabilite_cm = New System.Windows.Forms.Label()
        Me.LblComposant = New System.Windows.Forms.Label()
        Me.LblSables = New System.Windows.Forms.Label()
        Me.LblGravillons = New System.Windows.Forms.Label()
        Me.NudSable = New System.Windows.Forms.NumericUpDown()
        Me.NudGravillon = New System.Windows.Forms.NumericUpDown()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBtemperature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBFabrication.SuspendLayout()
        Me.GBMiseenOeuvre.SuspendLayout()
        Me.GbGranulo.SuspendLayout()
        Me.GBfC.SuspendLayout()
        Me.GbFormulation.SuspendLayout()
        Me.GbVibration.SuspendLayout()
        CType(Me.NudSable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudGravillon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CbConsistance
        '
        Me.CbConsistance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbConsistance.FormattingEnabled = True
        Me.CbConsistance.Items.AddRange(New Object() {"S1", "S2", "S3", "S4"})
        Me.CbConsistance.Location = New System.Drawing.Point(155, 262)
        Me.CbConsistance.Name = "CbConsistance"
        Me.CbConsistance.Size = New System.Drawing.Size(53, 21)
        Me.CbConsistance.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 265)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(127, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Ouvrabilité du béton frais:"
        '
        'EP1
        '
        Me.EP1.ContainerControl = Me
        '
        'BtnHlpOuvrabilite
        '
        Me.BtnHlpOuvrabilite.AutoSize = True
        Me.BtnHlpOuvrabilite.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpOuvrabilite.FlatAppearance.BorderSize = 0
        Me.BtnHlpOuvrabilite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpOuvrabilite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnHlpOuvrabilite.Image = My.Resources.Resources.aide
        Me.BtnHlpOuvrabilite.Location = New System.Drawing.Point(244, 259)
        Me.BtnHlpOuvrabilite.Name = "BtnHlpOuvrabilite"
        Me.BtnHlpOuvrabilite.Size = New System.Drawing.Size(25, 25)
        Me.BtnHlpOuvrabilite.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.BtnHlpOuvrabilite, "Cliquez pour afficher l'aide")
        Me.BtnHlpOuvrabilite.UseVisualStyleBackColor = True
        '
        'TBtemperature
        '
        Me.TBtemperature.LargeChange = 1
        Me.TBtemperature.Location = New System.Drawing.Point(185, 449)
        Me.TBtemperature.Maximum = 35
        Me.TBtemperature.Minimum = 5
        Me.TBtemperature.Name = "TBtemperature"
        Me.TBtemperature.Size = New System.Drawing.Size(251, 45)
        Me.TBtemperature.TabIndex = 11
        Me.TBtemperature.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.TBtemperature, "Indiquer la valeur de la température du béton coulé")
        Me.TBtemperature.Value = 20
        Me.TBtemperature.Visible = False
        '
        'TextFc
        '
        Me.TextFc.Location = New System.Drawing.Point(621, 18)
        Me.TextFc.Name = "TextFc"
        Me.TextFc.Size = New System.Drawing.Size(55, 20)
        Me.TextFc.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TextFc, "Indiquez la valeur numérique de fc")
        '
        'TxtFactMajorationFc28
        '
        Me.TxtFactMajorationFc28.Location = New System.Drawing.Point(231, 45)
        Me.TxtFactMajorationFc28.Name = "TxtFactMajorationFc28"
        Me.TxtFactMajorationFc28.Size = New System.Drawing.Size(70, 20)
        Me.TxtFactMajorationFc28.TabIndex = 5
        Me.TxtFactMajorationFc28.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtFactMajorationFc28, "Valeur du coefficient de majoration pour obtenir la valeur moyenne de compression " &
        "à partir de la valeur caractéristique")
        '
        'BtnHlpMajCoefFcm
        '
        Me.BtnHlpMajCoefFcm.AutoSize = True
        Me.BtnHlpMajCoefFcm.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpMajCoefFcm.FlatAppearance.BorderSize = 0
        Me.BtnHlpMajCoefFcm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpMajCoefFcm.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpMajCoefFcm.Image = My.Resources.Resources.aide
        Me.BtnHlpMajCoefFcm.Location = New System.Drawing.Point(307, 43)
        Me.BtnHlpMajCoefFcm.Name = "BtnHlpMajCoefFcm"
        Me.BtnHlpMajCoefFcm.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpMajCoefFcm.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.BtnHlpMajCoefFcm, "Cliquez pour afficher l'aide")
        Me.BtnHlpMajCoefFcm.UseVisualStyleBackColor = True
        '
        'BtnHlpFck
        '
        Me.BtnHlpFck.AutoSize = True
        Me.BtnHlpFck.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpFck.FlatAppearance.BorderSize = 0
        Me.BtnHlpFck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpFck.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpFck.Image = My.Resources.Resources.aide
        Me.BtnHlpFck.Location = New System.Drawing.Point(693, 15)
        Me.BtnHlpFck.Name = "BtnHlpFck"
        Me.BtnHlpFck.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpFck.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.BtnHlpFck, "Cliquez pour afficher l'aide")
        Me.BtnHlpFck.UseVisualStyleBackColor = True
        '
        'BtnHlpVibration
        '
        Me.BtnHlpVibration.AutoSize = True
        Me.BtnHlpVibration.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpVibration.FlatAppearance.BorderSize = 0
        Me.BtnHlpVibration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpVibration.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpVibration.Image = My.Resources.Resources.aide
        Me.BtnHlpVibration.Location = New System.Drawing.Point(389, 15)
        Me.BtnHlpVibration.Name = "BtnHlpVibration"
        Me.BtnHlpVibration.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpVibration.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.BtnHlpVibration, "Cliquez pour afficher l'aide")
        Me.BtnHlpVibration.UseVisualStyleBackColor = True
        '
        'BtnHlpTabKdg
        '
        Me.BtnHlpTabKdg.AutoSize = True
        Me.BtnHlpTabKdg.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpTabKdg.FlatAppearance.BorderSize = 0
        Me.BtnHlpTabKdg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpTabKdg.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpTabKdg.Image = My.Resources.Resources.aide
        Me.BtnHlpTabKdg.Location = New System.Drawing.Point(497, 43)
        Me.BtnHlpTabKdg.Name = "BtnHlpTabKdg"
        Me.BtnHlpTabKdg.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpTabKdg.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.BtnHlpTabKdg, "Cliquez pour afficher l'aide")
        Me.BtnHlpTabKdg.UseVisualStyleBackColor = True
        '
        'ChkbBar_Olliv_ModulFinesse
        '
        Me.ChkbBar_Olliv_ModulFinesse.AutoSize = True
        Me.ChkbBar_Olliv_ModulFinesse.Location = New System.Drawing.Point(176, 52)
        Me.ChkbBar_Olliv_ModulFinesse.Name = "ChkbBar_Olliv_ModulFinesse"
        Me.ChkbBar_Olliv_ModulFinesse.Size = New System.Drawing.Size(162, 17)
        Me.ChkbBar_Olliv_ModulFinesse.TabIndex = 4
        Me.ChkbBar_Olliv_ModulFinesse.Text = "Correction module de finesse"
        Me.ToolTip1.SetToolTip(Me.ChkbBar_Olliv_ModulFinesse, "Pour prise en compte du module de finesse dans l'ordonnée du point de brisure A")
        Me.ChkbBar_Olliv_ModulFinesse.UseVisualStyleBackColor = True
        '
        'ChkbExigenceEN206
        '
        Me.ChkbExigenceEN206.AutoSize = True
        Me.ChkbExigenceEN206.Location = New System.Drawing.Point(25, 136)
        Me.ChkbExigenceEN206.Name = "ChkbExigenceEN206"
        Me.ChkbExigenceEN206.Size = New System.Drawing.Size(242, 17)
        Me.ChkbExigenceEN206.TabIndex = 24
        Me.ChkbExigenceEN206.Text = "Inclure les exigences de la classe d'exposition"
        Me.ToolTip1.SetToolTip(Me.ChkbExigenceEN206, "A cocher si vous souhaitez inclure les exigences de la norme EN 206-1")
        Me.ChkbExigenceEN206.UseVisualStyleBackColor = True
        '
        'BtnHlpExigenceEN206
        '
        Me.BtnHlpExigenceEN206.AutoSize = True
        Me.BtnHlpExigenceEN206.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpExigenceEN206.FlatAppearance.BorderSize = 0
        Me.BtnHlpExigenceEN206.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpExigenceEN206.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpExigenceEN206.Image = My.Resources.Resources.aide
        Me.BtnHlpExigenceEN206.Location = New System.Drawing.Point(273, 132)
        Me.BtnHlpExigenceEN206.Name = "BtnHlpExigenceEN206"
        Me.BtnHlpExigenceEN206.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpExigenceEN206.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.BtnHlpExigenceEN206, "Cliquez pour afficher l'aide")
        Me.BtnHlpExigenceEN206.UseVisualStyleBackColor = True
        '
        'BtnHlpModeFabrication
        '
        Me.BtnHlpModeFabrication.AutoSize = True
        Me.BtnHlpModeFabrication.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpModeFabrication.FlatAppearance.BorderSize = 0
        Me.BtnHlpModeFabrication.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpModeFabrication.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpModeFabrication.Image = My.Resources.Resources.aide
        Me.BtnHlpModeFabrication.Location = New System.Drawing.Point(692, 40)
        Me.BtnHlpModeFabrication.Name = "BtnHlpModeFabrication"
        Me.BtnHlpModeFabrication.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpModeFabrication.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.BtnHlpModeFabrication, "Cliquez pour afficher l'aide")
        Me.BtnHlpModeFabrication.UseVisualStyleBackColor = True
        '
        'BtnHlpTransport
        '
        Me.BtnHlpTransport.AutoSize = True
        Me.BtnHlpTransport.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpTransport.FlatAppearance.BorderSize = 0
        Me.BtnHlpTransport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpTransport.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpTransport.Image = My.Resources.Resources.aide
        Me.BtnHlpTransport.Location = New System.Drawing.Point(388, 16)
        Me.BtnHlpTransport.Name = "BtnHlpTransport"
        Me.BtnHlpTransport.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpTransport.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.BtnHlpTransport, "Cliquez pour afficher l'aide")
        Me.BtnHlpTransport.UseVisualStyleBackColor = True
        '
        'BtnHlpTemperature
        '
        Me.BtnHlpTemperature.AutoSize = True
        Me.BtnHlpTemperature.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpTemperature.FlatAppearance.BorderSize = 0
        Me.BtnHlpTemperature.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpTemperature.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpTemperature.Image = My.Resources.Resources.aide
        Me.BtnHlpTemperature.Location = New System.Drawing.Point(442, 452)
        Me.BtnHlpTemperature.Name = "BtnHlpTemperature"
        Me.BtnHlpTemperature.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpTemperature.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.BtnHlpTemperature, "Cliquez pour afficher l'aide")
        Me.BtnHlpTemperature.UseVisualStyleBackColor = True
        '
        'BtnHlpDreuxGorisseCompPonderalHumide
        '
        Me.BtnHlpDreuxGorisseCompPonderalHumide.AutoSize = True
        Me.BtnHlpDreuxGorisseCompPonderalHumide.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpDreuxGorisseCompPonderalHumide.FlatAppearance.BorderSize = 0
        Me.BtnHlpDreuxGorisseCompPonderalHumide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpDreuxGorisseCompPonderalHumide.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpDreuxGorisseCompPonderalHumide.Image = My.Resources.Resources.aide
        Me.BtnHlpDreuxGorisseCompPonderalHumide.Location = New System.Drawing.Point(632, 524)
        Me.BtnHlpDreuxGorisseCompPonderalHumide.Name = "BtnHlpDreuxGorisseCompPonderalHumide"
        Me.BtnHlpDreuxGorisseCompPonderalHumide.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpDreuxGorisseCompPonderalHumide.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.BtnHlpDreuxGorisseCompPonderalHumide, "Cliquez pour afficher l'aide")
        Me.BtnHlpDreuxGorisseCompPonderalHumide.UseVisualStyleBackColor = True
        '
        'ChkbCompoPonderaleHumide
        '
        Me.ChkbCompoPonderaleHumide.AutoSize = True
        Me.ChkbCompoPonderaleHumide.Location = New System.Drawing.Point(455, 529)
        Me.ChkbCompoPonderaleHumide.Name = "ChkbCompoPonderaleHumide"
        Me.ChkbCompoPonderaleHumide.Size = New System.Drawing.Size(171, 17)
        Me.ChkbCompoPonderaleHumide.TabIndex = 28
        Me.ChkbCompoPonderaleHumide.Text = "Composition Pondérale humide"
        Me.ToolTip1.SetToolTip(Me.ChkbCompoPonderaleHumide, "A cocher si vous souhaitez compléter la composition pondérale sèche par une compos" &
        "ition pondérale humide, tenant compte du degré d'humidité des granulats")
        Me.ChkbCompoPonderaleHumide.UseVisualStyleBackColor = True
        '
        'BtnHlpMajPateCiment
        '
        Me.BtnHlpMajPateCiment.AutoSize = True
        Me.BtnHlpMajPateCiment.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpMajPateCiment.FlatAppearance.BorderSize = 0
        Me.BtnHlpMajPateCiment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpMajPateCiment.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpMajPateCiment.Image = My.Resources.Resources.aide
        Me.BtnHlpMajPateCiment.Location = New System.Drawing.Point(598, 71)
        Me.BtnHlpMajPateCiment.Name = "BtnHlpMajPateCiment"
        Me.BtnHlpMajPateCiment.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpMajPateCiment.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.BtnHlpMajPateCiment, "Cliquez pour afficher l'aide")
        Me.BtnHlpMajPateCiment.UseVisualStyleBackColor = True
        '
        'ChkbMajPateCiment
        '
        Me.ChkbMajPateCiment.AutoSize = True
        Me.ChkbMajPateCiment.Location = New System.Drawing.Point(450, 77)
        Me.ChkbMajPateCiment.Name = "ChkbMajPateCiment"
        Me.ChkbMajPateCiment.Size = New System.Drawing.Size(142, 17)
        Me.ChkbMajPateCiment.TabIndex = 12
        Me.ChkbMajPateCiment.Text = "Majoration pâte à ciment"
        Me.ToolTip1.SetToolTip(Me.ChkbMajPateCiment, "A cocher si vous souhaitez majorer la quantité de ciment pour conserver le même r" &
        "apport E/C")
        Me.ChkbMajPateCiment.UseVisualStyleBackColor = True
        '
        'TxtFcm
        '
        Me.TxtFcm.Location = New System.Drawing.Point(174, 42)
        Me.TxtFcm.Name = "TxtFcm"
        Me.TxtFcm.Size = New System.Drawing.Size(55, 20)
        Me.TxtFcm.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.TxtFcm, "Indiquez la valeur numérique de fc")
        '
        'BtnAffichageClasseExposition
        '
        Me.BtnAffichageClasseExposition.Location = New System.Drawing.Point(330, 132)
        Me.BtnAffichageClasseExposition.Name = "BtnAffichageClasseExposition"
        Me.BtnAffichageClasseExposition.Size = New System.Drawing.Size(250, 23)
        Me.BtnAffichageClasseExposition.TabIndex = 30
        Me.BtnAffichageClasseExposition.Text = "Affichage du formulaire des classes d'exposition"
        Me.ToolTip1.SetToolTip(Me.BtnAffichageClasseExposition, "Cliquez sur le bouton pour faire afficher le formulaire des classes d'exposition")
        Me.BtnAffichageClasseExposition.UseVisualStyleBackColor = True
        Me.BtnAffichageClasseExposition.Visible = False
        '
        'BtnOK
        '
        Me.BtnOK.Image = My.Resources.Resources.valider
        Me.BtnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOK.Location = New System.Drawing.Point(280, 691)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(75, 25)
        Me.BtnOK.TabIndex = 3
        Me.BtnOK.Text = "   OK"
        Me.ToolTip1.SetToolTip(Me.BtnOK, "Cliquez pour valider et quitter le formulaire")
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Image = My.Resources.Resources.delete
        Me.BtnAnnuler.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAnnuler.Location = New System.Drawing.Point(375, 691)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(75, 25)
        Me.BtnAnnuler.TabIndex = 4
        Me.BtnAnnuler.Text = "     Annuler"
        Me.ToolTip1.SetToolTip(Me.BtnAnnuler, "Cliquez pour quitter le formulaire sans valider lesdonnées affichées")
        Me.BtnAnnuler.UseVisualStyleBackColor = True
        '
        'BtnHlpBaronCorrectionYA
        '
        Me.BtnHlpBaronCorrectionYA.AutoSize = True
        Me.BtnHlpBaronCorrectionYA.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpBaronCorrectionYA.FlatAppearance.BorderSize = 0
        Me.BtnHlpBaronCorrectionYA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpBaronCorrectionYA.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpBaronCorrectionYA.Image = My.Resources.Resources.aide
        Me.BtnHlpBaronCorrectionYA.Location = New System.Drawing.Point(689, 16)
        Me.BtnHlpBaronCorrectionYA.Name = "BtnHlpBaronCorrectionYA"
        Me.BtnHlpBaronCorrectionYA.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpBaronCorrectionYA.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.BtnHlpBaronCorrectionYA, "Cliquez pour afficher l'aide")
        Me.BtnHlpBaronCorrectionYA.UseVisualStyleBackColor = True
        '
        'TxtKdg
        '
        Me.TxtKdg.Location = New System.Drawing.Point(437, 45)
        Me.TxtKdg.Name = "TxtKdg"
        Me.TxtKdg.Size = New System.Drawing.Size(55, 20)
        Me.TxtKdg.TabIndex = 16
        Me.TxtKdg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtKdg, "Valeur directe du coefficient granulaire Kdg")
        '
        'BtnHlpTabE
        '
        Me.BtnHlpTabE.AutoSize = True
        Me.BtnHlpTabE.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpTabE.FlatAppearance.BorderSize = 0
        Me.BtnHlpTabE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpTabE.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpTabE.Image = My.Resources.Resources.aide
        Me.BtnHlpTabE.Location = New System.Drawing.Point(402, 73)
        Me.BtnHlpTabE.Name = "BtnHlpTabE"
        Me.BtnHlpTabE.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpTabE.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.BtnHlpTabE, "Cliquez pour afficher l'aide")
        Me.BtnHlpTabE.UseVisualStyleBackColor = True
        '
        'GBFabrication
        '
        Me.GBFabrication.Controls.Add(Me.LblFcmMPa)
        Me.GBFabrication.Controls.Add(Me.RbtnFcm)
        Me.GBFabrication.Controls.Add(Me.TxtFcm)
        Me.GBFabrication.Controls.Add(Me.BtnHlpModeFabrication)
        Me.GBFabrication.Controls.Add(Me.RbtnChantier)
        Me.GBFabrication.Controls.Add(Me.RbtnCentrale)
        Me.GBFabrication.Location = New System.Drawing.Point(24, 296)
        Me.GBFabrication.Name = "GBFabrication"
        Me.GBFabrication.Size = New System.Drawing.Size(723, 69)
        Me.GBFabrication.TabIndex = 9
        Me.GBFabrication.TabStop = False
        Me.GBFabrication.Text = "Mode de fabrication du béton :"
        Me.GBFabrication.Visible = False
        '
        'LblFcmMPa
        '
        Me.LblFcmMPa.AutoSize = True
        Me.LblFcmMPa.Location = New System.Drawing.Point(235, 45)
        Me.LblFcmMPa.Name = "LblFcmMPa"
        Me.LblFcmMPa.Size = New System.Drawing.Size(35, 13)
        Me.LblFcmMPa.TabIndex = 30
        Me.LblFcmMPa.Text = "(MPa)"
        '
        'RbtnFcm
        '
        Me.RbtnFcm.AutoSize = True
        Me.RbtnFcm.Location = New System.Drawing.Point(10, 43)
        Me.RbtnFcm.Name = "RbtnFcm"
        Me.RbtnFcm.Size = New System.Drawing.Size(158, 17)
        Me.RbtnFcm.TabIndex = 28
        Me.RbtnFcm.TabStop = True
        Me.RbtnFcm.Text = "Résistance moyenne visée :"
        Me.RbtnFcm.UseVisualStyleBackColor = True
        '
        'RbtnChantier
        '
        Me.RbtnChantier.AutoSize = True
        Me.RbtnChantier.Location = New System.Drawing.Point(420, 19)
        Me.RbtnChantier.Name = "RbtnChantier"
        Me.RbtnChantier.Size = New System.Drawing.Size(295, 17)
        Me.RbtnChantier.TabIndex = 1
        Me.RbtnChantier.TabStop = True
        Me.RbtnChantier.Text = "Fabrication sur chantier ou en centrale non régulé, etc ...."
        Me.RbtnChantier.UseVisualStyleBackColor = True
        '
        'RbtnCentrale
        '
        Me.RbtnCentrale.AutoSize = True
        Me.RbtnCentrale.Location = New System.Drawing.Point(10, 19)
        Me.RbtnCentrale.Name = "RbtnCentrale"
        Me.RbtnCentrale.Size = New System.Drawing.Size(404, 17)
        Me.RbtnCentrale.TabIndex = 0
        Me.RbtnCentrale.TabStop = True
        Me.RbtnCentrale.Text = "Fabrication en centrale équipé de sonde d'humidité, wattmètre différentiel, etc. ..."
        Me.RbtnCentrale.UseVisualStyleBackColor = True
        '
        'GBMiseenOeuvre
        '
        Me.GBMiseenOeuvre.Controls.Add(Me.BtnHlpTransport)
        Me.GBMiseenOeuvre.Controls.Add(Me.Rbtn30Plus)
        Me.GBMiseenOeuvre.Controls.Add(Me.Rbtn30moins)
        Me.GBMiseenOeuvre.Location = New System.Drawing.Point(25, 386)
        Me.GBMiseenOeuvre.Name = "GBMiseenOeuvre"
        Me.GBMiseenOeuvre.Size = New System.Drawing.Size(420, 48)
        Me.GBMiseenOeuvre.TabIndex = 10
        Me.GBMiseenOeuvre.TabStop = False
        Me.GBMiseenOeuvre.Text = "Transport et mise en oeuvre du béton :"
        Me.GBMiseenOeuvre.Visible = False
        '
        'Rbtn30Plus
        '
        Me.Rbtn30Plus.AutoSize = True
        Me.Rbtn30Plus.Location = New System.Drawing.Point(184, 19)
        Me.Rbtn30Plus.Name = "Rbtn30Plus"
        Me.Rbtn30Plus.Size = New System.Drawing.Size(136, 17)
        Me.Rbtn30Plus.TabIndex = 1
        Me.Rbtn30Plus.Text = "Délai supérieur à 30 mn"
        Me.Rbtn30Plus.UseVisualStyleBackColor = True
        '
        'Rbtn30moins
        '
        Me.Rbtn30moins.AutoSize = True
        Me.Rbtn30moins.Checked = True
        Me.Rbtn30moins.Location = New System.Drawing.Point(10, 19)
        Me.Rbtn30moins.Name = "Rbtn30moins"
        Me.Rbtn30moins.Size = New System.Drawing.Size(133, 17)
        Me.Rbtn30moins.TabIndex = 0
        Me.Rbtn30moins.TabStop = True
        Me.Rbtn30moins.Text = "Délai inférieur à 30 mn."
        Me.Rbtn30moins.UseVisualStyleBackColor = True
        '
        'LblTemp
        '
        Me.LblTemp.AutoSize = True
        Me.LblTemp.Location = New System.Drawing.Point(20, 457)
        Me.LblTemp.Name = "LblTemp"
        Me.LblTemp.Size = New System.Drawing.Size(159, 13)
        Me.LblTemp.TabIndex = 12
        Me.LblTemp.Text = "Température du béton frais : 20°"
        Me.LblTemp.Visible = False
        '
        'GbGranulo
        '
        Me.GbGranulo.Controls.Add(Me.BtnHlpBaronCorrectionYA)
        Me.GbGranulo.Controls.Add(Me.ChkbBar_Olliv_ModulFinesse)
        Me.GbGranulo.Controls.Add(Me.ChkbPompe)
        Me.GbGranulo.Controls.Add(Me.RbtnMoins80)
        Me.GbGranulo.Controls.Add(Me.RbtnPlus80)
        Me.GbGranulo.Controls.Add(Me.RbtnNonArme)
        Me.GbGranulo.Location = New System.Drawing.Point(27, 577)
        Me.GbGranulo.Name = "GbGranulo"
        Me.GbGranulo.Size = New System.Drawing.Size(722, 77)
        Me.GbGranulo.TabIndex = 13
        Me.GbGranulo.TabStop = False
        Me.GbGranulo.Text = "Corrections pour la composition de la courbe granulaire :"
        Me.GbGranulo.Visible = False
        '
        'ChkbPompe
        '
        Me.ChkbPompe.AutoSize = True
        Me.ChkbPompe.Location = New System.Drawing.Point(10, 52)
        Me.ChkbPompe.Name = "ChkbPompe"
        Me.ChkbPompe.Size = New System.Drawing.Size(156, 17)
        Me.ChkbPompe.TabIndex = 3
        Me.ChkbPompe.Text = "Béton destiné à être pompé"
        Me.ChkbPompe.UseVisualStyleBackColor = True
        '
        'RbtnMoins80
        '
        Me.RbtnMoins80.AutoSize = True
        Me.RbtnMoins80.Location = New System.Drawing.Point(176, 19)
        Me.RbtnMoins80.Name = "RbtnMoins80"
        Me.RbtnMoins80.Size = New System.Drawing.Size(197, 17)
        Me.RbtnMoins80.TabIndex = 2
        Me.RbtnMoins80.TabStop = True
        Me.RbtnMoins80.Text = "Densité de ferraillage =< à 80 kg/m3"
        Me.RbtnMoins80.UseVisualStyleBackColor = True
        '
        'RbtnPlus80
        '
        Me.RbtnPlus80.AutoSize = True
        Me.RbtnPlus80.Location = New System.Drawing.Point(428, 19)
        Me.RbtnPlus80.Name = "RbtnPlus80"
        Me.RbtnPlus80.Size = New System.Drawing.Size(191, 17)
        Me.RbtnPlus80.TabIndex = 1
        Me.RbtnPlus80.TabStop = True
        Me.RbtnPlus80.Text = "Densité de ferraillage > à 80 kg/m3"
        Me.RbtnPlus80.UseVisualStyleBackColor = True
        '
        'RbtnNonArme
        '
        Me.RbtnNonArme.AutoSize = True
        Me.RbtnNonArme.Location = New System.Drawing.Point(10, 19)
        Me.RbtnNonArme.Name = "RbtnNonArme"
        Me.RbtnNonArme.Size = New System.Drawing.Size(100, 17)
        Me.RbtnNonArme.TabIndex = 0
        Me.RbtnNonArme.TabStop = True
        Me.RbtnNonArme.Text = "Béton non armé"
        Me.RbtnNonArme.UseVisualStyleBackColor = True
        '
        'GBfC
        '
        Me.GBfC.Controls.Add(Me.BtnHlpFck)
        Me.GBfC.Controls.Add(Me.BtnHlpMajCoefFcm)
        Me.GBfC.Controls.Add(Me.LblCoefMajorationFc)
        Me.GBfC.Controls.Add(Me.TxtFactMajorationFc28)
        Me.GBfC.Controls.Add(Me.CbFc28)
        Me.GBfC.Controls.Add(Me.RbtnFc)
        Me.GBfC.Controls.Add(Me.RbtnEn206)
        Me.GBfC.Controls.Add(Me.TextFc)
        Me.GBfC.Location = New System.Drawing.Point(25, 170)
        Me.GBfC.Name = "GBfC"
        Me.GBfC.Size = New System.Drawing.Size(722, 81)
        Me.GBfC.TabIndex = 14
        Me.GBfC.TabStop = False
        Me.GBfC.Text = "Résistance à la compression du béton durci :"
        '
        'LblCoefMajorationFc
        '
        Me.LblCoefMajorationFc.AutoSize = True
        Me.LblCoefMajorationFc.Location = New System.Drawing.Point(46, 48)
        Me.LblCoefMajorationFc.Name = "LblCoefMajorationFc"
        Me.LblCoefMajorationFc.Size = New System.Drawing.Size(176, 13)
        Me.LblCoefMajorationFc.TabIndex = 6
        Me.LblCoefMajorationFc.Text = "Valeur du coefficient de majoration :"
        '
        'CbFc28
        '
        Me.CbFc28.FormattingEnabled = True
        Me.CbFc28.Items.AddRange(New Object() {"C8/10", "C12/15", "C16/20", "C20/25", "C25/30", "C30/37", "C35/45", "C40/50", "C45/55", "C50/60", "C55/67"})
        Me.CbFc28.Location = New System.Drawing.Point(231, 18)
        Me.CbFc28.Name = "CbFc28"
        Me.CbFc28.Size = New System.Drawing.Size(70, 21)
        Me.CbFc28.TabIndex = 4
        Me.CbFc28.Text = "C25/30"
        '
        'RbtnFc
        '
        Me.RbtnFc.AutoSize = True
        Me.RbtnFc.Location = New System.Drawing.Point(329, 18)
        Me.RbtnFc.Name = "RbtnFc"
        Me.RbtnFc.Size = New System.Drawing.Size(286, 17)
        Me.RbtnFc.TabIndex = 3
        Me.RbtnFc.TabStop = True
        Me.RbtnFc.Text = "Résistance caractéristique sur cylindre visée à 28 jours:"
        Me.RbtnFc.UseVisualStyleBackColor = True
        '
        'RbtnEn206
        '
        Me.RbtnEn206.AutoSize = True
        Me.RbtnEn206.Location = New System.Drawing.Point(10, 19)
        Me.RbtnEn206.Name = "RbtnEn206"
        Me.RbtnEn206.Size = New System.Drawing.Size(215, 17)
        Me.RbtnEn206.TabIndex = 2
        Me.RbtnEn206.TabStop = True
        Me.RbtnEn206.Text = "Normalisé suivant EN 206.1 (tableau 7) :"
        Me.RbtnEn206.UseVisualStyleBackColor = True
        '
        'GbFormulation
        '
        Me.GbFormulation.Controls.Add(Me.LblQtiteEau)
        Me.GbFormulation.Controls.Add(Me.LblCoefGranulaire)
        Me.GbFormulation.Controls.Add(Me.BtnHlpTabE)
        Me.GbFormulation.Controls.Add(Me.LblKdg)
        Me.GbFormulation.Controls.Add(Me.TxtKdg)
        Me.GbFormulation.Controls.Add(Me.CbTabE)
        Me.GbFormulation.Controls.Add(Me.CbTabKdg)
        Me.GbFormulation.Controls.Add(Me.BtnHlpMajPateCiment)
        Me.GbFormulation.Controls.Add(Me.ChkbMajPateCiment)
        Me.GbFormulation.Controls.Add(Me.BtnHlpTabKdg)
        Me.GbFormulation.Controls.Add(Me.RbtnBaronOllivier)
        Me.GbFormulation.Controls.Add(Me.RbtnDreuxGorisse)
        Me.GbFormulation.Location = New System.Drawing.Point(25, 12)
        Me.GbFormulation.Name = "GbFormulation"
        Me.GbFormulation.Size = New System.Drawing.Size(722, 109)
        Me.GbFormulation.TabIndex = 15
        Me.GbFormulation.TabStop = False
        Me.GbFormulation.Text = "Méthode de formulation du béton :"
        '
        'LblQtiteEau
        '
        Me.LblQtiteEau.AutoSize = True
        Me.LblQtiteEau.Location = New System.Drawing.Point(14, 77)
        Me.LblQtiteEau.Name = "LblQtiteEau"
        Me.LblQtiteEau.Size = New System.Drawing.Size(187, 13)
        Me.LblQtiteEau.TabIndex = 20
        Me.LblQtiteEau.Text = "Quantité d'eau Majoration/minoration :"
        '
        'LblCoefGranulaire
        '
        Me.LblCoefGranulaire.AutoSize = True
        Me.LblCoefGranulaire.Location = New System.Drawing.Point(89, 48)
        Me.LblCoefGranulaire.Name = "LblCoefGranulaire"
        Me.LblCoefGranulaire.Size = New System.Drawing.Size(112, 13)
        Me.LblCoefGranulaire.TabIndex = 19
        Me.LblCoefGranulaire.Text = "Coefficient granulaire :"
        '
        'LblKdg
        '
        Me.LblKdg.AutoSize = True
        Me.LblKdg.Location = New System.Drawing.Point(399, 48)
        Me.LblKdg.Name = "LblKdg"
        Me.LblKdg.Size = New System.Drawing.Size(32, 13)
        Me.LblKdg.TabIndex = 17
        Me.LblKdg.Text = "Kdg :"
        '
        'CbTabE
        '
        Me.CbTabE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTabE.FormattingEnabled = True
        Me.CbTabE.Items.AddRange(New Object() {"Tableau Dreux-Gorisse Strict", "Tableau ENS", "Tableau Composé"})
        Me.CbTabE.Location = New System.Drawing.Point(207, 75)
        Me.CbTabE.Name = "CbTabE"
        Me.CbTabE.Size = New System.Drawing.Size(168, 21)
        Me.CbTabE.TabIndex = 15
        '
        'CbTabKdg
        '
        Me.CbTabKdg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTabKdg.FormattingEnabled = True
        Me.CbTabKdg.Items.AddRange(New Object() {"Tableau Dreux-Gorisse Strict", "Tableau ENS", "Tableau Composé", "Kdg renseigné directement"})
        Me.CbTabKdg.Location = New System.Drawing.Point(207, 45)
        Me.CbTabKdg.Name = "CbTabKdg"
        Me.CbTabKdg.Size = New System.Drawing.Size(168, 21)
        Me.CbTabKdg.TabIndex = 14
        '
        'RbtnBaronOllivier
        '
        Me.RbtnBaronOllivier.AutoSize = True
        Me.RbtnBaronOllivier.Location = New System.Drawing.Point(525, 19)
        Me.RbtnBaronOllivier.Name = "RbtnBaronOllivier"
        Me.RbtnBaronOllivier.Size = New System.Drawing.Size(168, 17)
        Me.RbtnBaronOllivier.TabIndex = 1
        Me.RbtnBaronOllivier.Text = "Par la Méthode Baron - Ollivier"
        Me.RbtnBaronOllivier.UseVisualStyleBackColor = True
        '
        'RbtnDreuxGorisse
        '
        Me.RbtnDreuxGorisse.AutoSize = True
        Me.RbtnDreuxGorisse.Location = New System.Drawing.Point(10, 19)
        Me.RbtnDreuxGorisse.Name = "RbtnDreuxGorisse"
        Me.RbtnDreuxGorisse.Size = New System.Drawing.Size(172, 17)
        Me.RbtnDreuxGorisse.TabIndex = 0
        Me.RbtnDreuxGorisse.Text = "Par la Méthode Dreux - Gorisse"
        Me.RbtnDreuxGorisse.UseVisualStyleBackColor = True
        '
        'GbVibration
        '
        Me.GbVibration.Controls.Add(Me.BtnHlpVibration)
        Me.GbVibration.Controls.Add(Me.RbtnVibrationLeger)
        Me.GbVibration.Controls.Add(Me.RbtnVibrationPuissante)
        Me.GbVibration.Controls.Add(Me.RbtnVibrationNormale)
        Me.GbVibration.Controls.Add(Me.RbtnVibrationFaible)
        Me.GbVibration.Location = New System.Drawing.Point(487, 376)
        Me.GbVibration.Name = "GbVibration"
        Me.GbVibration.Size = New System.Drawing.Size(420, 46)
        Me.GbVibration.TabIndex = 16
        Me.GbVibration.TabStop = False
        Me.GbVibration.Text = "Mode de vibration pour la réalisation de l'ouvrage :"
        Me.GbVibration.Visible = False
        '
        'RbtnVibrationLeger
        '
        Me.RbtnVibrationLeger.AutoSize = True
        Me.RbtnVibrationLeger.Location = New System.Drawing.Point(17, 19)
        Me.RbtnVibrationLeger.Name = "RbtnVibrationLeger"
        Me.RbtnVibrationLeger.Size = New System.Drawing.Size(52, 17)
        Me.RbtnVibrationLeger.TabIndex = 3
        Me.RbtnVibrationLeger.Text = "Leger"
        Me.RbtnVibrationLeger.UseVisualStyleBackColor = True
        '
        'RbtnVibrationPuissante
        '
        Me.RbtnVibrationPuissante.AutoSize = True
        Me.RbtnVibrationPuissante.Location = New System.Drawing.Point(300, 19)
        Me.RbtnVibrationPuissante.Name = "RbtnVibrationPuissante"
        Me.RbtnVibrationPuissante.Size = New System.Drawing.Size(71, 17)
        Me.RbtnVibrationPuissante.TabIndex = 2
        Me.RbtnVibrationPuissante.Text = "Puissante"
        Me.RbtnVibrationPuissante.UseVisualStyleBackColor = True
        '
        'RbtnVibrationNormale
        '
        Me.RbtnVibrationNormale.AutoSize = True
        Me.RbtnVibrationNormale.Checked = True
        Me.RbtnVibrationNormale.Location = New System.Drawing.Point(198, 19)
        Me.RbtnVibrationNormale.Name = "RbtnVibrationNormale"
        Me.RbtnVibrationNormale.Size = New System.Drawing.Size(64, 17)
        Me.RbtnVibrationNormale.TabIndex = 1
        Me.RbtnVibrationNormale.TabStop = True
        Me.RbtnVibrationNormale.Text = "Normale"
        Me.RbtnVibrationNormale.UseVisualStyleBackColor = True
        '
        'RbtnVibrationFaible
        '
        Me.RbtnVibrationFaible.AutoSize = True
        Me.RbtnVibrationFaible.Location = New System.Drawing.Point(107, 19)
        Me.RbtnVibrationFaible.Name = "RbtnVibrationFaible"
        Me.RbtnVibrationFaible.Size = New System.Drawing.Size(53, 17)
        Me.RbtnVibrationFaible.TabIndex = 0
        Me.RbtnVibrationFaible.Text = "Faible"
        Me.RbtnVibrationFaible.UseVisualStyleBackColor = True
        '
        'ChkbPompe_Dreux
        '
        Me.ChkbPompe_Dreux.AutoSize = True
        Me.ChkbPompe_Dreux.Location = New System.Drawing.Point(289, 264)
        Me.ChkbPompe_Dreux.Name = "ChkbPompe_Dreux"
        Me.ChkbPompe_Dreux.Size = New System.Drawing.Size(156, 17)
        Me.ChkbPompe_Dreux.TabIndex = 17
        Me.ChkbPompe_Dreux.Text = "Béton destiné à être pompé"
        Me.ChkbPompe_Dreux.UseVisualStyleBackColor = True
        Me.ChkbPompe_Dreux.Visible = False
        '
        'LblOuvrabilite_cm
        '
        Me.LblOuvrabilite_cm.AutoSize = True
        Me.LblOuvrabilite_cm.Location = New System.Drawing.Point(212, 265)
        Me.LblOuvrabilite_cm.Name = "LblOuvrabilite_cm"
        Me.LblOuvrabilite_cm.Size = New System.Drawing.Size(27, 13)
        Me.LblOuvrabilite_cm.TabIndex = 18
        Me.LblOuvrabilite_cm.Text = "(cm)"
        '
        'LblComposant
        '
        Me.LblComposant.AutoSize = True
        Me.LblComposant.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblComposant.Location = New System.Drawing.Point(21, 497)
        Me.LblComposant.Name = "LblComposant"
        Me.LblComposant.Size = New System.Drawing.Size(472, 15)
        Me.LblComposant.TabIndex = 19
        Me.LblComposant.Text = "Granulats composant la formulation du béton :                                          "
        '
        'LblSables
        '
        Me.LblSables.AutoSize = True
        Me.LblSables.Location = New System.Drawing.Point(36, 530)
        Me.LblSables.Name = "LblSables"
        Me.LblSables.Size = New System.Drawing.Size(104, 13)
        Me.LblSables.TabIndex = 20
        Me.LblSables.Text = "Nombre de sable(s) :"
        '
        'LblGravillons
        '
        Me.LblGravillons.AutoSize = True
        Me.LblGravillons.Location = New System.Drawing.Point(211, 530)
        Me.LblGravillons.Name = "LblGravillons"
        Me.LblGravillons.Size = New System.Drawing.Size(118, 13)
        Me.LblGravillons.TabIndex = 21
        Me.LblGravillons.Text = "Nombre de gravillon(s) :"
        '
        'NudSable
        '
        Me.NudSable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NudSable.Location = New System.Drawing.Point(146, 526)
        Me.NudSable.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NudSable.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NudSable.Name = "NudSable"
        Me.NudSable.Size = New System.Drawing.Size(36, 22)
        Me.NudSable.TabIndex = 22
        Me.NudSable.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NudSable.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NudGravillon
        '
        Me.NudGravillon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NudGravillon.Location = New System.Drawing.Point(337, 526)
        Me.NudGravillon.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NudGravillon.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NudGravillon.Name = "NudGravillon"
        Me.NudGravillon.Size = New System.Drawing.Size(36, 22)
        Me.NudGravillon.TabIndex = 23
        Me.NudGravillon.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NudGravillon.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'frmExigence
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(963, 728)
        Me.Controls.Add(Me.BtnAffichageClasseExposition)
        Me.Controls.Add(Me.BtnHlpDreuxGorisseCompPonderalHumide)
        Me.Controls.Add(Me.ChkbCompoPonderaleHumide)
        Me.Controls.Add(Me.BtnHlpTemperature)
        Me.Controls.Add(Me.BtnHlpExigenceEN206)
        Me.Controls.Add(Me.ChkbExigenceEN206)
        Me.Controls.Add(Me.NudGravillon)
        Me.Controls.Add(Me.NudSable)
        Me.Controls.Add(Me.LblGravillons)
        Me.Controls.Add(Me.LblSables)
        Me.Controls.Add(Me.LblComposant)
        Me.Controls.Add(Me.LblOuvrabilite_cm)
        Me.Controls.Add(Me.ChkbPompe_Dreux)
        Me.Controls.Add(Me.GbVibration)
        Me.Controls.Add(Me.GbFormulation)
        Me.Controls.Add(Me.GBfC)
        Me.Controls.Add(Me.GbGranulo)
        Me.Controls.Add(Me.LblTemp)
        Me.Controls.Add(Me.TBtemperature)
        Me.Controls.Add(Me.GBMiseenOeuvre)
        Me.Controls.Add(Me.GBFabrication)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.BtnHlpOuvrabilite)
        Me.Controls.Add(Me.CbConsistance)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmExigence"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exigences de formulation"
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBtemperature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBFabrication.ResumeLayout(False)
        Me.GBFabrication.PerformLayout()
        Me.GBMiseenOeuvre.ResumeLayout(False)
        Me.GBMiseenOeuvre.PerformLayout()
        Me.GbGranulo.ResumeLayout(False)
        Me.GbGranulo.PerformLayout()
        Me.GBfC.ResumeLayout(False)
        Me.GBfC.PerformLayout()
        Me.GbFormulation.ResumeLayout(False)
        Me.GbFormulation.PerformLayout()
        Me.GbVibration.ResumeLayout(False)
        Me.GbVibration.PerformLayout()
        CType(Me.NudSable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudGravillon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CbConsistance As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents EP1 As ErrorProvider
    Friend WithEvents BtnHlpOuvrabilite As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnAnnuler As Button
    Friend WithEvents BtnOK As Button
    Friend WithEvents GBFabrication As GroupBox
    Friend WithEvents RbtnChantier As RadioButton
    Friend WithEvents RbtnCentrale As RadioButton
    Friend WithEvents GBMiseenOeuvre As GroupBox
    Friend WithEvents Rbtn30Plus As RadioButton
    Friend WithEvents Rbtn30moins As RadioButton
    Friend WithEvents LblTemp As Label
    Friend WithEvents TBtemperature As TrackBar
    Friend WithEvents GbGranulo As GroupBox
    Friend WithEvents RbtnPlus80 As RadioButton
    Friend WithEvents RbtnNonArme As RadioButton
    Friend WithEvents GBfC As GroupBox
    Friend WithEvents RbtnFc As RadioButton
    Friend WithEvents RbtnEn206 As RadioButton
    Friend WithEvents TextFc As TextBox
    Friend WithEvents CbFc28 As ComboBox
    Friend WithEvents ChkbPompe As CheckBox
    Friend WithEvents RbtnMoins80 As RadioButton
    Friend WithEvents GbFormulation As GroupBox
    Friend WithEvents RbtnBaronOllivier As RadioButton
    Friend WithEvents RbtnDreuxGorisse As RadioButton
    Friend WithEvents LblCoefMajorationFc As Label
    Friend WithEvents TxtFactMajorationFc28 As TextBox
    Friend WithEvents GbVibration As GroupBox
    Friend WithEvents RbtnVibrationPuissante As RadioButton
    Friend WithEvents RbtnVibrationNormale As RadioButton
    Friend WithEvents RbtnVibrationFaible As RadioButton
    Friend WithEvents ChkbPompe_Dreux As CheckBox
    Friend WithEvents BtnHlpMajCoefFcm As Button
    Friend WithEvents BtnHlpFck As Button
    Friend WithEvents BtnHlpVibration As Button
    Friend WithEvents RbtnVibrationLeger As RadioButton
    Friend WithEvents BtnHlpTabKdg As Button
    Friend WithEvents LblOuvrabilite_cm As Label
    Friend WithEvents NudGravillon As NumericUpDown
    Friend WithEvents NudSable As NumericUpDown
    Friend WithEvents LblGravillons As Label
    Friend WithEvents LblSables As Label
    Friend WithEvents LblComposant As Label
    Friend WithEvents ChkbBar_Olliv_ModulFinesse As CheckBox
    Friend WithEvents ChkbExigenceEN206 As CheckBox
    Friend WithEvents BtnHlpExigenceEN206 As Button
    Friend WithEvents BtnHlpModeFabrication As Button
    Friend WithEvents BtnHlpTemperature As Button
    Friend WithEvents BtnHlpTransport As Button
    Friend WithEvents BtnHlpDreuxGorisseCompPonderalHumide As Button
    Friend WithEvents ChkbCompoPonderaleHumide As CheckBox
    Friend WithEvents BtnHlpMajPateCiment As Button
    Friend WithEvents ChkbMajPateCiment As CheckBox
    Friend WithEvents RbtnFcm As RadioButton
    Friend WithEvents TxtFcm As TextBox
    Friend WithEvents LblFcmMPa As Label
    Friend WithEvents BtnAffichageClasseExposition As Button
    Friend WithEvents BtnHlpBaronCorrectionYA As Button
    Friend WithEvents LblKdg As Label
    Friend WithEvents TxtKdg As TextBox
    Friend WithEvents CbTabE As ComboBox
    Friend WithEvents CbTabKdg As ComboBox
    Friend WithEvents BtnHlpTabE As Button
    Friend WithEvents LblQtiteEau As Label
    Friend WithEvents LblCoefGranulaire As Label
End Class
