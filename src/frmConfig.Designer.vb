<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmConfig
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TbGeneral = New System.Windows.Forms.TabPage()
        Me.LblRedacteur = New System.Windows.Forms.Label()
        Me.TxtRedacteur = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtChantier = New System.Windows.Forms.TextBox()
        Me.GbDonnees = New System.Windows.Forms.GroupBox()
        Me.RbtnDatadefaut = New System.Windows.Forms.RadioButton()
        Me.RbtndataPerso = New System.Windows.Forms.RadioButton()
        Me.BtnDataModif = New System.Windows.Forms.Button()
        Me.LblData = New System.Windows.Forms.Label()
        Me.GbResult = New System.Windows.Forms.GroupBox()
        Me.RbtnResultDefaut = New System.Windows.Forms.RadioButton()
        Me.RbtnResultPerso = New System.Windows.Forms.RadioButton()
        Me.BtnResultModif = New System.Windows.Forms.Button()
        Me.LblResult = New System.Windows.Forms.Label()
        Me.lblDimAide = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtAide_Hauteur = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtAide_Largeur = New System.Windows.Forms.TextBox()
        Me.TbEdit = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.RbtnEditeurInterne = New System.Windows.Forms.RadioButton()
        Me.RbtnWordPad = New System.Windows.Forms.RadioButton()
        Me.RbtnWord = New System.Windows.Forms.RadioButton()
        Me.TbBeton = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CbFormulation = New System.Windows.Forms.ComboBox()
        Me.BtnHlpFormulation = New System.Windows.Forms.Button()
        Me.ChkbExigenceEN206 = New System.Windows.Forms.CheckBox()
        Me.BtnHlpExigenceEN206 = New System.Windows.Forms.Button()
        Me.BtnAffichageClasseExposition = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CbEN206 = New System.Windows.Forms.ComboBox()
        Me.BtnHlpResistanceCompression = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CbFc28 = New System.Windows.Forms.ComboBox()
        Me.TxtFc = New System.Windows.Forms.TextBox()
        Me.LblFcMpa = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CbConsistance = New System.Windows.Forms.ComboBox()
        Me.LblOuvrabilite_cm = New System.Windows.Forms.Label()
        Me.BtnHlpOuvrabilite = New System.Windows.Forms.Button()
        Me.LblCoefMajoration = New System.Windows.Forms.Label()
        Me.TxtFactMajorationFc28 = New System.Windows.Forms.TextBox()
        Me.BtnHlpCoefMajoration = New System.Windows.Forms.Button()
        Me.LblVibration = New System.Windows.Forms.Label()
        Me.CbVibration = New System.Windows.Forms.ComboBox()
        Me.BtnHlpVibration = New System.Windows.Forms.Button()
        Me.TbSable = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TxtNomSable = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TxtdSable = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TxtDmSable = New System.Windows.Forms.TextBox()
        Me.GbForme2 = New System.Windows.Forms.GroupBox()
        Me.RbtnConcasseSable = New System.Windows.Forms.RadioButton()
        Me.RbtnRouleSable = New System.Windows.Forms.RadioButton()
        Me.btnHlpFormeSable = New System.Windows.Forms.Button()
        Me.LblDensiteSeche = New System.Windows.Forms.Label()
        Me.TxtDensiteSecheSable = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnHlpDensiteSecheSable = New System.Windows.Forms.Button()
        Me.LblHumidite1 = New System.Windows.Forms.Label()
        Me.TxtHumiditeSable = New System.Windows.Forms.TextBox()
        Me.LblHumidite1Pourcent = New System.Windows.Forms.Label()
        Me.BtnHlpHumiditeSable = New System.Windows.Forms.Button()
        Me.LblWabs2 = New System.Windows.Forms.Label()
        Me.TxtWabsSable = New System.Windows.Forms.TextBox()
        Me.LblWabs2Pourcent = New System.Windows.Forms.Label()
        Me.BtnHlpWabsSable = New System.Windows.Forms.Button()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtFines = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.BtnHlpFines = New System.Windows.Forms.Button()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TxtMfCible = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.CbRefusSable = New System.Windows.Forms.ComboBox()
        Me.TbGravillon = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TxtNomGravillon = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TxtdGravillon = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TxtDmGravillon = New System.Windows.Forms.TextBox()
        Me.GBoxTypeSable = New System.Windows.Forms.GroupBox()
        Me.RBtnConcasseGravillon = New System.Windows.Forms.RadioButton()
        Me.RbtnRouleGravillon = New System.Windows.Forms.RadioButton()
        Me.BtnHlpTypeGravillon = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnHlpQualiteGravillon = New System.Windows.Forms.Button()
        Me.LblQualiteGranulat = New System.Windows.Forms.Label()
        Me.CbQualiteGranulat = New System.Windows.Forms.ComboBox()
        Me.LblPetrographie = New System.Windows.Forms.Label()
        Me.CbPetrographie = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtDensiteSecheGravillon = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnHlpDensiteSecheGravillon = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtHumiditeGravillon = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BtnHlpHumiditeGravillon = New System.Windows.Forms.Button()
        Me.LblWabs1 = New System.Windows.Forms.Label()
        Me.TxtWabsGravillon = New System.Windows.Forms.TextBox()
        Me.LblWabs1Pourcent = New System.Windows.Forms.Label()
        Me.BtnHlpWabsGravillon = New System.Windows.Forms.Button()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.CbRefusGravillon = New System.Windows.Forms.ComboBox()
        Me.TbCiment = New System.Windows.Forms.TabPage()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.CbType = New System.Windows.Forms.ComboBox()
        Me.BtnHlpCimentCaractéristique = New System.Windows.Forms.Button()
        Me.LblClasse = New System.Windows.Forms.Label()
        Me.CbClasse = New System.Windows.Forms.ComboBox()
        Me.LblSousClasse = New System.Windows.Forms.Label()
        Me.CbSousClasse = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtDensiteCiment = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.BtnHlpDensite = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.BtnHlpClasseVraiCiment = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtClasseVrai325 = New System.Windows.Forms.TextBox()
        Me.LblClasseVraiMPa = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtClasseVrai425 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtClasseVrai525 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.BtnHlpAddition = New System.Windows.Forms.Button()
        Me.LblFcalcaireCatA = New System.Windows.Forms.Label()
        Me.TxtFcalcaireCatA = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtkcalcaireCatA = New System.Windows.Forms.TextBox()
        Me.LblFcalcaireCatB = New System.Windows.Forms.Label()
        Me.TxtFcalcaireCatB = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtkcalcaireCatB = New System.Windows.Forms.TextBox()
        Me.LlbFMetakaolin = New System.Windows.Forms.Label()
        Me.TxtFMetakaolin = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TxtkMetakaolin = New System.Windows.Forms.TextBox()
        Me.LblFCV = New System.Windows.Forms.Label()
        Me.TxtFCV = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TxtkCV = New System.Windows.Forms.TextBox()
        Me.LblFLV = New System.Windows.Forms.Label()
        Me.TxtFLV = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TxtkLV = New System.Windows.Forms.TextBox()
        Me.lblFFS = New System.Windows.Forms.Label()
        Me.TxtFFS = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TxtkFS = New System.Windows.Forms.TextBox()
        Me.LblFsiliceuse = New System.Windows.Forms.Label()
        Me.TxtFsiliceuse = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Txtksiliceuse = New System.Windows.Forms.TextBox()
        Me.TbFormulationDreux = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtConsistancePlastiqueMolle = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.BtnHllpConsistance = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtConsistancePlastiqueFerme = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TbFormulationBaronOllivier = New System.Windows.Forms.TabPage()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtBaron_kTableauD = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.BtnHlpBaronCoefMajoration = New System.Windows.Forms.Button()
        Me.BtnReinit = New System.Windows.Forms.Button()
        Me.BtnSauvegarde = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.BtnQuit = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EP1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabControl1.SuspendLayout()
        Me.TbGeneral.SuspendLayout()
        Me.GbDonnees.SuspendLayout()
        Me.GbResult.SuspendLayout()
        Me.TbEdit.SuspendLayout()
        Me.TbBeton.SuspendLayout()
        Me.TbSable.SuspendLayout()
        Me.GbForme2.SuspendLayout()
        Me.TbGravillon.SuspendLayout()
        Me.GBoxTypeSable.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TbCiment.SuspendLayout()
        Me.TbFormulationDreux.SuspendLayout()
        Me.TbFormulationBaronOllivier.SuspendLayout()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TbGeneral)
        Me.TabControl1.Controls.Add(Me.TbEdit)
        Me.TabControl1.Controls.Add(Me.TbBeton)
        Me.TabControl1.Controls.Add(Me.TbSable)
        Me.TabControl1.Controls.Add(Me.TbGravillon)
        Me.TabControl1.Controls.Add(Me.TbCiment)
        Me.TabControl1.Controls.Add(Me.TbFormulationDreux)
        Me.TabControl1.Controls.Add(Me.TbFormulationBaronOllivier)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(620, 412)
        Me.TabControl1.TabIndex = 0
        '
        'TbGeneral
        '
        Me.TbGeneral.Controls.Add(Me.TxtAide_Largeur)
        Me.TbGeneral.Controls.Add(Me.Label6)
        Me.TbGeneral.Controls.Add(Me.TxtAide_Hauteur)
        Me.TbGeneral.Controls.Add(Me.Label2)
        Me.TbGeneral.Controls.Add(Me.lblDimAide)
        Me.TbGeneral.Controls.Add(Me.GbResult)
        Me.TbGeneral.Controls.Add(Me.GbDonnees)
        Me.TbGeneral.Controls.Add(Me.TxtChantier)
        Me.TbGeneral.Controls.Add(Me.Label22)
        Me.TbGeneral.Controls.Add(Me.TxtRedacteur)
        Me.TbGeneral.Controls.Add(Me.LblRedacteur)
        Me.TbGeneral.Location = New System.Drawing.Point(4, 22)
        Me.TbGeneral.Name = "TbGeneral"
        Me.TbGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TbGeneral.Size = New System.Drawing.Size(612, 386)
        Me.TbGeneral.TabIndex = 0
        Me.TbGeneral.Text = "Général"
        Me.TbGeneral.UseVisualStyleBackColor = True
        '
        'LblRedacteur
        '
        Me.LblRedacteur.AutoSize = True
        Me.LblRedacteur.Location = New System.Drawing.Point(20, 23)
        Me.LblRedacteur.Name = "LblRedacteur"
        Me.LblRedacteur.Size = New System.Drawing.Size(104, 13)
        Me.LblRedacteur.TabIndex = 0
        Me.LblRedacteur.Text = "Nom du rédacteur :"
        '
        'TxtRedacteur
        '
        Me.TxtRedacteur.Location = New System.Drawing.Point(150, 20)
        Me.TxtRedacteur.Name = "TxtRedacteur"
        Me.TxtRedacteur.Size = New System.Drawing.Size(300, 20)
        Me.TxtRedacteur.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TxtRedacteur, "Nom du rédacteur de la note de calcul")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(20, 53)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(99, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Nom du chantier :"
        '
        'TxtChantier
        '
        Me.TxtChantier.Location = New System.Drawing.Point(150, 50)
        Me.TxtChantier.Name = "TxtChantier"
        Me.TxtChantier.Size = New System.Drawing.Size(300, 20)
        Me.TxtChantier.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.TxtChantier, "Nom du chantier")
        '
        'GbDonnees
        '
        Me.GbDonnees.Controls.Add(Me.LblData)
        Me.GbDonnees.Controls.Add(Me.BtnDataModif)
        Me.GbDonnees.Controls.Add(Me.RbtndataPerso)
        Me.GbDonnees.Controls.Add(Me.RbtnDatadefaut)
        Me.GbDonnees.Location = New System.Drawing.Point(20, 85)
        Me.GbDonnees.Name = "GbDonnees"
        Me.GbDonnees.Size = New System.Drawing.Size(570, 75)
        Me.GbDonnees.TabIndex = 4
        Me.GbDonnees.TabStop = False
        Me.GbDonnees.Text = "Répertoire des fichiers de données :"
        '
        'RbtnDatadefaut
        '
        Me.RbtnDatadefaut.AutoSize = True
        Me.RbtnDatadefaut.Location = New System.Drawing.Point(15, 20)
        Me.RbtnDatadefaut.Name = "RbtnDatadefaut"
        Me.RbtnDatadefaut.Size = New System.Drawing.Size(141, 17)
        Me.RbtnDatadefaut.TabIndex = 0
        Me.RbtnDatadefaut.TabStop = True
        Me.RbtnDatadefaut.Text = "Répertoire par défaut"
        Me.RbtnDatadefaut.UseVisualStyleBackColor = True
        '
        'RbtndataPerso
        '
        Me.RbtndataPerso.AutoSize = True
        Me.RbtndataPerso.Location = New System.Drawing.Point(200, 20)
        Me.RbtndataPerso.Name = "RbtndataPerso"
        Me.RbtndataPerso.Size = New System.Drawing.Size(152, 17)
        Me.RbtndataPerso.TabIndex = 1
        Me.RbtndataPerso.TabStop = True
        Me.RbtndataPerso.Text = "Répertoire personnalisé"
        Me.RbtndataPerso.UseVisualStyleBackColor = True
        '
        'BtnDataModif
        '
        Me.BtnDataModif.Image = My.Resources.Resources.Ouvrir
        Me.BtnDataModif.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDataModif.Location = New System.Drawing.Point(400, 15)
        Me.BtnDataModif.Name = "BtnDataModif"
        Me.BtnDataModif.Size = New System.Drawing.Size(150, 25)
        Me.BtnDataModif.TabIndex = 2
        Me.BtnDataModif.Text = "     Modifier ..."
        Me.ToolTip1.SetToolTip(Me.BtnDataModif, "Cliquez pour choisir le répertoire des fichiers de données")
        Me.BtnDataModif.UseVisualStyleBackColor = True
        Me.BtnDataModif.Visible = False
        '
        'LblData
        '
        Me.LblData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblData.Location = New System.Drawing.Point(15, 47)
        Me.LblData.Name = "LblData"
        Me.LblData.Size = New System.Drawing.Size(540, 20)
        Me.LblData.TabIndex = 3
        Me.LblData.Text = ""
        Me.LblData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbResult
        '
        Me.GbResult.Controls.Add(Me.LblResult)
        Me.GbResult.Controls.Add(Me.BtnResultModif)
        Me.GbResult.Controls.Add(Me.RbtnResultPerso)
        Me.GbResult.Controls.Add(Me.RbtnResultDefaut)
        Me.GbResult.Location = New System.Drawing.Point(20, 170)
        Me.GbResult.Name = "GbResult"
        Me.GbResult.Size = New System.Drawing.Size(570, 75)
        Me.GbResult.TabIndex = 5
        Me.GbResult.TabStop = False
        Me.GbResult.Text = "Répertoire des notes de calcul :"
        '
        'RbtnResultDefaut
        '
        Me.RbtnResultDefaut.AutoSize = True
        Me.RbtnResultDefaut.Location = New System.Drawing.Point(15, 20)
        Me.RbtnResultDefaut.Name = "RbtnResultDefaut"
        Me.RbtnResultDefaut.Size = New System.Drawing.Size(141, 17)
        Me.RbtnResultDefaut.TabIndex = 0
        Me.RbtnResultDefaut.TabStop = True
        Me.RbtnResultDefaut.Text = "Répertoire par défaut"
        Me.RbtnResultDefaut.UseVisualStyleBackColor = True
        '
        'RbtnResultPerso
        '
        Me.RbtnResultPerso.AutoSize = True
        Me.RbtnResultPerso.Location = New System.Drawing.Point(200, 20)
        Me.RbtnResultPerso.Name = "RbtnResultPerso"
        Me.RbtnResultPerso.Size = New System.Drawing.Size(152, 17)
        Me.RbtnResultPerso.TabIndex = 1
        Me.RbtnResultPerso.TabStop = True
        Me.RbtnResultPerso.Text = "Répertoire personnalisé"
        Me.RbtnResultPerso.UseVisualStyleBackColor = True
        '
        'BtnResultModif
        '
        Me.BtnResultModif.Image = My.Resources.Resources.Ouvrir
        Me.BtnResultModif.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnResultModif.Location = New System.Drawing.Point(400, 15)
        Me.BtnResultModif.Name = "BtnResultModif"
        Me.BtnResultModif.Size = New System.Drawing.Size(150, 25)
        Me.BtnResultModif.TabIndex = 2
        Me.BtnResultModif.Text = "     Modifier ..."
        Me.ToolTip1.SetToolTip(Me.BtnResultModif, "Cliquez pour choisir le répertoire des notes de calcul")
        Me.BtnResultModif.UseVisualStyleBackColor = True
        Me.BtnResultModif.Visible = False
        '
        'LblResult
        '
        Me.LblResult.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblResult.Location = New System.Drawing.Point(15, 47)
        Me.LblResult.Name = "LblResult"
        Me.LblResult.Size = New System.Drawing.Size(540, 20)
        Me.LblResult.TabIndex = 3
        Me.LblResult.Text = ""
        Me.LblResult.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDimAide
        '
        Me.lblDimAide.AutoSize = True
        Me.lblDimAide.Location = New System.Drawing.Point(20, 268)
        Me.lblDimAide.Name = "lblDimAide"
        Me.lblDimAide.Size = New System.Drawing.Size(239, 13)
        Me.lblDimAide.TabIndex = 6
        Me.lblDimAide.Text = "Dimensions de la fenêtre d'aide (pixels) :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(240, 268)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Hauteur :"
        '
        'TxtAide_Hauteur
        '
        Me.TxtAide_Hauteur.Location = New System.Drawing.Point(295, 265)
        Me.TxtAide_Hauteur.Name = "TxtAide_Hauteur"
        Me.TxtAide_Hauteur.Size = New System.Drawing.Size(50, 20)
        Me.TxtAide_Hauteur.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(370, 268)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Largeur :"
        '
        'TxtAide_Largeur
        '
        Me.TxtAide_Largeur.Location = New System.Drawing.Point(425, 265)
        Me.TxtAide_Largeur.Name = "TxtAide_Largeur"
        Me.TxtAide_Largeur.Size = New System.Drawing.Size(50, 20)
        Me.TxtAide_Largeur.TabIndex = 10
        '
        'TbEdit
        '
        Me.TbEdit.Controls.Add(Me.RbtnWord)
        Me.TbEdit.Controls.Add(Me.RbtnWordPad)
        Me.TbEdit.Controls.Add(Me.RbtnEditeurInterne)
        Me.TbEdit.Controls.Add(Me.Label13)
        Me.TbEdit.Location = New System.Drawing.Point(4, 22)
        Me.TbEdit.Name = "TbEdit"
        Me.TbEdit.Padding = New System.Windows.Forms.Padding(3)
        Me.TbEdit.Size = New System.Drawing.Size(612, 386)
        Me.TbEdit.TabIndex = 1
        Me.TbEdit.Text = "Editeur"
        Me.TbEdit.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(20, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(278, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Editeur utilisé pour afficher la note de calcul :"
        '
        'RbtnEditeurInterne
        '
        Me.RbtnEditeurInterne.AutoSize = True
        Me.RbtnEditeurInterne.Location = New System.Drawing.Point(40, 50)
        Me.RbtnEditeurInterne.Name = "RbtnEditeurInterne"
        Me.RbtnEditeurInterne.Size = New System.Drawing.Size(108, 17)
        Me.RbtnEditeurInterne.TabIndex = 1
        Me.RbtnEditeurInterne.TabStop = True
        Me.RbtnEditeurInterne.Text = "Editeur interne"
        Me.RbtnEditeurInterne.UseVisualStyleBackColor = True
        '
        'RbtnWordPad
        '
        Me.RbtnWordPad.AutoSize = True
        Me.RbtnWordPad.Location = New System.Drawing.Point(40, 75)
        Me.RbtnWordPad.Name = "RbtnWordPad"
        Me.RbtnWordPad.Size = New System.Drawing.Size(63, 17)
        Me.RbtnWordPad.TabIndex = 2
        Me.RbtnWordPad.TabStop = True
        Me.RbtnWordPad.Text = "WordPad"
        Me.RbtnWordPad.UseVisualStyleBackColor = True
        '
        'RbtnWord
        '
        Me.RbtnWord.AutoSize = True
        Me.RbtnWord.Location = New System.Drawing.Point(40, 100)
        Me.RbtnWord.Name = "RbtnWord"
        Me.RbtnWord.Size = New System.Drawing.Size(102, 17)
        Me.RbtnWord.TabIndex = 3
        Me.RbtnWord.TabStop = True
        Me.RbtnWord.Text = "Microsoft Word"
        Me.RbtnWord.UseVisualStyleBackColor = True
        '
        'TbBeton
        '
        Me.TbBeton.Controls.Add(Me.BtnHlpVibration)
        Me.TbBeton.Controls.Add(Me.CbVibration)
        Me.TbBeton.Controls.Add(Me.LblVibration)
        Me.TbBeton.Controls.Add(Me.BtnHlpCoefMajoration)
        Me.TbBeton.Controls.Add(Me.TxtFactMajorationFc28)
        Me.TbBeton.Controls.Add(Me.LblCoefMajoration)
        Me.TbBeton.Controls.Add(Me.BtnHlpOuvrabilite)
        Me.TbBeton.Controls.Add(Me.LblOuvrabilite_cm)
        Me.TbBeton.Controls.Add(Me.CbConsistance)
        Me.TbBeton.Controls.Add(Me.Label4)
        Me.TbBeton.Controls.Add(Me.LblFcMpa)
        Me.TbBeton.Controls.Add(Me.TxtFc)
        Me.TbBeton.Controls.Add(Me.CbFc28)
        Me.TbBeton.Controls.Add(Me.Label5)
        Me.TbBeton.Controls.Add(Me.BtnHlpResistanceCompression)
        Me.TbBeton.Controls.Add(Me.CbEN206)
        Me.TbBeton.Controls.Add(Me.Label3)
        Me.TbBeton.Controls.Add(Me.BtnAffichageClasseExposition)
        Me.TbBeton.Controls.Add(Me.BtnHlpExigenceEN206)
        Me.TbBeton.Controls.Add(Me.ChkbExigenceEN206)
        Me.TbBeton.Controls.Add(Me.BtnHlpFormulation)
        Me.TbBeton.Controls.Add(Me.CbFormulation)
        Me.TbBeton.Controls.Add(Me.Label1)
        Me.TbBeton.Location = New System.Drawing.Point(4, 22)
        Me.TbBeton.Name = "TbBeton"
        Me.TbBeton.Padding = New System.Windows.Forms.Padding(3)
        Me.TbBeton.Size = New System.Drawing.Size(612, 386)
        Me.TbBeton.TabIndex = 2
        Me.TbBeton.Text = "Béton"
        Me.TbBeton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Méthode de formulation :"
        '
        'CbFormulation
        '
        Me.CbFormulation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbFormulation.FormattingEnabled = True
        Me.CbFormulation.Items.AddRange(New Object() {"Dreux-Gorisse", "Baron-Ollivier"})
        Me.CbFormulation.Location = New System.Drawing.Point(200, 20)
        Me.CbFormulation.Name = "CbFormulation"
        Me.CbFormulation.Size = New System.Drawing.Size(180, 21)
        Me.CbFormulation.TabIndex = 1
        '
        'BtnHlpFormulation
        '
        Me.BtnHlpFormulation.AutoSize = True
        Me.BtnHlpFormulation.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpFormulation.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpFormulation.FlatAppearance.BorderSize = 0
        Me.BtnHlpFormulation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpFormulation.Image = My.Resources.Resources.aide
        Me.BtnHlpFormulation.Location = New System.Drawing.Point(390, 18)
        Me.BtnHlpFormulation.Name = "BtnHlpFormulation"
        Me.BtnHlpFormulation.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpFormulation.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.BtnHlpFormulation, "Cliquez pour afficher l'aide")
        Me.BtnHlpFormulation.UseVisualStyleBackColor = True
        '
        'ChkbExigenceEN206
        '
        Me.ChkbExigenceEN206.AutoSize = True
        Me.ChkbExigenceEN206.Location = New System.Drawing.Point(20, 60)
        Me.ChkbExigenceEN206.Name = "ChkbExigenceEN206"
        Me.ChkbExigenceEN206.Size = New System.Drawing.Size(287, 17)
        Me.ChkbExigenceEN206.TabIndex = 3
        Me.ChkbExigenceEN206.Text = "Inclure les exigences de la classe d'exposition"
        Me.ToolTip1.SetToolTip(Me.ChkbExigenceEN206, "A cocher si vous souhaitez inclure les exigences de la norme EN 206-1")
        Me.ChkbExigenceEN206.UseVisualStyleBackColor = True
        '
        'BtnHlpExigenceEN206
        '
        Me.BtnHlpExigenceEN206.AutoSize = True
        Me.BtnHlpExigenceEN206.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpExigenceEN206.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpExigenceEN206.FlatAppearance.BorderSize = 0
        Me.BtnHlpExigenceEN206.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpExigenceEN206.Image = My.Resources.Resources.aide
        Me.BtnHlpExigenceEN206.Location = New System.Drawing.Point(270, 56)
        Me.BtnHlpExigenceEN206.Name = "BtnHlpExigenceEN206"
        Me.BtnHlpExigenceEN206.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpExigenceEN206.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.BtnHlpExigenceEN206, "Cliquez pour afficher l'aide")
        Me.BtnHlpExigenceEN206.UseVisualStyleBackColor = True
        '
        'BtnAffichageClasseExposition
        '
        Me.BtnAffichageClasseExposition.Location = New System.Drawing.Point(310, 56)
        Me.BtnAffichageClasseExposition.Name = "BtnAffichageClasseExposition"
        Me.BtnAffichageClasseExposition.Size = New System.Drawing.Size(270, 25)
        Me.BtnAffichageClasseExposition.TabIndex = 5
        Me.BtnAffichageClasseExposition.Text = "Affichage du formulaire des classes d'exposition"
        Me.ToolTip1.SetToolTip(Me.BtnAffichageClasseExposition, "Cliquez sur le bouton pour faire afficher le formulaire des classes d'exposition")
        Me.BtnAffichageClasseExposition.UseVisualStyleBackColor = True
        Me.BtnAffichageClasseExposition.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(166, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Résistance à la compression :"
        '
        'CbEN206
        '
        Me.CbEN206.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbEN206.FormattingEnabled = True
        Me.CbEN206.Items.AddRange(New Object() {"Classe de résistance EN 206", "Valeur de fck libre"})
        Me.CbEN206.Location = New System.Drawing.Point(200, 100)
        Me.CbEN206.Name = "CbEN206"
        Me.CbEN206.Size = New System.Drawing.Size(180, 21)
        Me.CbEN206.TabIndex = 7
        '
        'BtnHlpResistanceCompression
        '
        Me.BtnHlpResistanceCompression.AutoSize = True
        Me.BtnHlpResistanceCompression.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpResistanceCompression.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpResistanceCompression.FlatAppearance.BorderSize = 0
        Me.BtnHlpResistanceCompression.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpResistanceCompression.Image = My.Resources.Resources.aide
        Me.BtnHlpResistanceCompression.Location = New System.Drawing.Point(390, 98)
        Me.BtnHlpResistanceCompression.Name = "BtnHlpResistanceCompression"
        Me.BtnHlpResistanceCompression.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpResistanceCompression.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.BtnHlpResistanceCompression, "Cliquez pour afficher l'aide")
        Me.BtnHlpResistanceCompression.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(200, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Résistance visée :"
        '
        'CbFc28
        '
        Me.CbFc28.FormattingEnabled = True
        Me.CbFc28.Items.AddRange(New Object() {"C8/10", "C12/15", "C16/20", "C20/25", "C25/30", "C30/37", "C35/45", "C40/50", "C45/55", "C50/60", "C55/67"})
        Me.CbFc28.Location = New System.Drawing.Point(355, 138)
        Me.CbFc28.Name = "CbFc28"
        Me.CbFc28.Size = New System.Drawing.Size(70, 21)
        Me.CbFc28.TabIndex = 10
        Me.CbFc28.Text = "C25/30"
        '
        'TxtFc
        '
        Me.TxtFc.Location = New System.Drawing.Point(355, 138)
        Me.TxtFc.Name = "TxtFc"
        Me.TxtFc.Size = New System.Drawing.Size(55, 20)
        Me.TxtFc.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.TxtFc, "Indiquez la valeur numérique de fc")
        Me.TxtFc.Visible = False
        '
        'LblFcMpa
        '
        Me.LblFcMpa.AutoSize = True
        Me.LblFcMpa.Location = New System.Drawing.Point(415, 141)
        Me.LblFcMpa.Name = "LblFcMpa"
        Me.LblFcMpa.Size = New System.Drawing.Size(32, 13)
        Me.LblFcMpa.TabIndex = 12
        Me.LblFcMpa.Text = "(MPa)"
        Me.LblFcMpa.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 183)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Ouvrabilité du béton frais :"
        '
        'CbConsistance
        '
        Me.CbConsistance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbConsistance.FormattingEnabled = True
        Me.CbConsistance.Location = New System.Drawing.Point(200, 180)
        Me.CbConsistance.Name = "CbConsistance"
        Me.CbConsistance.Size = New System.Drawing.Size(60, 21)
        Me.CbConsistance.TabIndex = 14
        '
        'LblOuvrabilite_cm
        '
        Me.LblOuvrabilite_cm.AutoSize = True
        Me.LblOuvrabilite_cm.Location = New System.Drawing.Point(265, 183)
        Me.LblOuvrabilite_cm.Name = "LblOuvrabilite_cm"
        Me.LblOuvrabilite_cm.Size = New System.Drawing.Size(26, 13)
        Me.LblOuvrabilite_cm.TabIndex = 15
        Me.LblOuvrabilite_cm.Text = "(cm)"
        '
        'BtnHlpOuvrabilite
        '
        Me.BtnHlpOuvrabilite.AutoSize = True
        Me.BtnHlpOuvrabilite.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpOuvrabilite.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpOuvrabilite.FlatAppearance.BorderSize = 0
        Me.BtnHlpOuvrabilite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpOuvrabilite.Image = My.Resources.Resources.aide
        Me.BtnHlpOuvrabilite.Location = New System.Drawing.Point(300, 178)
        Me.BtnHlpOuvrabilite.Name = "BtnHlpOuvrabilite"
        Me.BtnHlpOuvrabilite.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpOuvrabilite.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.BtnHlpOuvrabilite, "Cliquez pour afficher l'aide")
        Me.BtnHlpOuvrabilite.UseVisualStyleBackColor = True
        '
        'LblCoefMajoration
        '
        Me.LblCoefMajoration.AutoSize = True
        Me.LblCoefMajoration.Location = New System.Drawing.Point(20, 218)
        Me.LblCoefMajoration.Name = "LblCoefMajoration"
        Me.LblCoefMajoration.Size = New System.Drawing.Size(211, 13)
        Me.LblCoefMajoration.TabIndex = 17
        Me.LblCoefMajoration.Text = "Coefficient de majoration fcm / fck :"
        '
        'TxtFactMajorationFc28
        '
        Me.TxtFactMajorationFc28.Location = New System.Drawing.Point(200, 215)
        Me.TxtFactMajorationFc28.Name = "TxtFactMajorationFc28"
        Me.TxtFactMajorationFc28.Size = New System.Drawing.Size(60, 20)
        Me.TxtFactMajorationFc28.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.TxtFactMajorationFc28, "Valeur du coefficient de majoration pour obtenir la valeur moyenne de compression à partir de la valeur caractéristique")
        '
        'BtnHlpCoefMajoration
        '
        Me.BtnHlpCoefMajoration.AutoSize = True
        Me.BtnHlpCoefMajoration.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpCoefMajoration.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpCoefMajoration.FlatAppearance.BorderSize = 0
        Me.BtnHlpCoefMajoration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpCoefMajoration.Image = My.Resources.Resources.aide
        Me.BtnHlpCoefMajoration.Location = New System.Drawing.Point(265, 213)
        Me.BtnHlpCoefMajoration.Name = "BtnHlpCoefMajoration"
        Me.BtnHlpCoefMajoration.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpCoefMajoration.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.BtnHlpCoefMajoration, "Cliquez pour afficher l'aide")
        Me.BtnHlpCoefMajoration.UseVisualStyleBackColor = True
        '
        'LblVibration
        '
        Me.LblVibration.AutoSize = True
        Me.LblVibration.Location = New System.Drawing.Point(20, 253)
        Me.LblVibration.Name = "LblVibration"
        Me.LblVibration.Size = New System.Drawing.Size(110, 13)
        Me.LblVibration.TabIndex = 20
        Me.LblVibration.Text = "Mode de vibration :"
        '
        'CbVibration
        '
        Me.CbVibration.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbVibration.FormattingEnabled = True
        Me.CbVibration.Items.AddRange(New Object() {"Leger", "Faible", "Normale", "Puissante"})
        Me.CbVibration.Location = New System.Drawing.Point(200, 250)
        Me.CbVibration.Name = "CbVibration"
        Me.CbVibration.Size = New System.Drawing.Size(100, 21)
        Me.CbVibration.TabIndex = 21
        '
        'BtnHlpVibration
        '
        Me.BtnHlpVibration.AutoSize = True
        Me.BtnHlpVibration.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpVibration.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpVibration.FlatAppearance.BorderSize = 0
        Me.BtnHlpVibration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpVibration.Image = My.Resources.Resources.aide
        Me.BtnHlpVibration.Location = New System.Drawing.Point(305, 248)
        Me.BtnHlpVibration.Name = "BtnHlpVibration"
        Me.BtnHlpVibration.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpVibration.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.BtnHlpVibration, "Cliquez pour afficher l'aide")
        Me.BtnHlpVibration.UseVisualStyleBackColor = True
        '
        'TbSable
        '
        Me.TbSable.Controls.Add(Me.CbRefusSable)
        Me.TbSable.Controls.Add(Me.Label49)
        Me.TbSable.Controls.Add(Me.Label50)
        Me.TbSable.Controls.Add(Me.TxtMfCible)
        Me.TbSable.Controls.Add(Me.Label48)
        Me.TbSable.Controls.Add(Me.BtnHlpFines)
        Me.TbSable.Controls.Add(Me.Label42)
        Me.TbSable.Controls.Add(Me.TxtFines)
        Me.TbSable.Controls.Add(Me.Label44)
        Me.TbSable.Controls.Add(Me.BtnHlpWabsSable)
        Me.TbSable.Controls.Add(Me.LblWabs2Pourcent)
        Me.TbSable.Controls.Add(Me.TxtWabsSable)
        Me.TbSable.Controls.Add(Me.LblWabs2)
        Me.TbSable.Controls.Add(Me.BtnHlpHumiditeSable)
        Me.TbSable.Controls.Add(Me.LblHumidite1Pourcent)
        Me.TbSable.Controls.Add(Me.TxtHumiditeSable)
        Me.TbSable.Controls.Add(Me.LblHumidite1)
        Me.TbSable.Controls.Add(Me.btnHlpDensiteSecheSable)
        Me.TbSable.Controls.Add(Me.Label16)
        Me.TbSable.Controls.Add(Me.TxtDensiteSecheSable)
        Me.TbSable.Controls.Add(Me.LblDensiteSeche)
        Me.TbSable.Controls.Add(Me.GbForme2)
        Me.TbSable.Controls.Add(Me.TxtDmSable)
        Me.TbSable.Controls.Add(Me.Label45)
        Me.TbSable.Controls.Add(Me.TxtdSable)
        Me.TbSable.Controls.Add(Me.Label46)
        Me.TbSable.Controls.Add(Me.TxtNomSable)
        Me.TbSable.Controls.Add(Me.Label47)
        Me.TbSable.Controls.Add(Me.Label7)
        Me.TbSable.Location = New System.Drawing.Point(4, 22)
        Me.TbSable.Name = "TbSable"
        Me.TbSable.Padding = New System.Windows.Forms.Padding(3)
        Me.TbSable.Size = New System.Drawing.Size(612, 386)
        Me.TbSable.TabIndex = 3
        Me.TbSable.Text = "Sable"
        Me.TbSable.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(205, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Caractéristiques par défaut du sable"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(20, 48)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(110, 13)
        Me.Label47.TabIndex = 1
        Me.Label47.Text = "Identité du sable :"
        '
        'TxtNomSable
        '
        Me.TxtNomSable.Location = New System.Drawing.Point(190, 45)
        Me.TxtNomSable.Name = "TxtNomSable"
        Me.TxtNomSable.Size = New System.Drawing.Size(150, 20)
        Me.TxtNomSable.TabIndex = 2
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(20, 78)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(132, 13)
        Me.Label46.TabIndex = 3
        Me.Label46.Text = "Classe granulaire :   d"
        '
        'TxtdSable
        '
        Me.TxtdSable.Location = New System.Drawing.Point(190, 75)
        Me.TxtdSable.Name = "TxtdSable"
        Me.TxtdSable.Size = New System.Drawing.Size(50, 20)
        Me.TxtdSable.TabIndex = 4
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(245, 78)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(26, 13)
        Me.Label45.TabIndex = 5
        Me.Label45.Text = "/  D"
        '
        'TxtDmSable
        '
        Me.TxtDmSable.Location = New System.Drawing.Point(275, 75)
        Me.TxtDmSable.Name = "TxtDmSable"
        Me.TxtDmSable.Size = New System.Drawing.Size(50, 20)
        Me.TxtDmSable.TabIndex = 6
        '
        'GbForme2
        '
        Me.GbForme2.Controls.Add(Me.btnHlpFormeSable)
        Me.GbForme2.Controls.Add(Me.RbtnRouleSable)
        Me.GbForme2.Controls.Add(Me.RbtnConcasseSable)
        Me.GbForme2.Location = New System.Drawing.Point(20, 105)
        Me.GbForme2.Name = "GbForme2"
        Me.GbForme2.Size = New System.Drawing.Size(260, 45)
        Me.GbForme2.TabIndex = 7
        Me.GbForme2.TabStop = False
        Me.GbForme2.Text = "Forme :"
        '
        'RbtnConcasseSable
        '
        Me.RbtnConcasseSable.AutoSize = True
        Me.RbtnConcasseSable.Location = New System.Drawing.Point(15, 18)
        Me.RbtnConcasseSable.Name = "RbtnConcasseSable"
        Me.RbtnConcasseSable.Size = New System.Drawing.Size(68, 17)
        Me.RbtnConcasseSable.TabIndex = 0
        Me.RbtnConcasseSable.TabStop = True
        Me.RbtnConcasseSable.Text = "Concassé"
        Me.RbtnConcasseSable.UseVisualStyleBackColor = True
        '
        'RbtnRouleSable
        '
        Me.RbtnRouleSable.AutoSize = True
        Me.RbtnRouleSable.Location = New System.Drawing.Point(110, 18)
        Me.RbtnRouleSable.Name = "RbtnRouleSable"
        Me.RbtnRouleSable.Size = New System.Drawing.Size(52, 17)
        Me.RbtnRouleSable.TabIndex = 1
        Me.RbtnRouleSable.TabStop = True
        Me.RbtnRouleSable.Text = "Roulé"
        Me.RbtnRouleSable.UseVisualStyleBackColor = True
        '
        'btnHlpFormeSable
        '
        Me.btnHlpFormeSable.AutoSize = True
        Me.btnHlpFormeSable.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnHlpFormeSable.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHlpFormeSable.FlatAppearance.BorderSize = 0
        Me.btnHlpFormeSable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHlpFormeSable.Image = My.Resources.Resources.aide
        Me.btnHlpFormeSable.Location = New System.Drawing.Point(225, 12)
        Me.btnHlpFormeSable.Name = "btnHlpFormeSable"
        Me.btnHlpFormeSable.Size = New System.Drawing.Size(23, 23)
        Me.btnHlpFormeSable.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnHlpFormeSable, "Cliquez pour afficher l'aide")
        Me.btnHlpFormeSable.UseVisualStyleBackColor = True
        '
        'LblDensiteSeche
        '
        Me.LblDensiteSeche.AutoSize = True
        Me.LblDensiteSeche.Location = New System.Drawing.Point(20, 168)
        Me.LblDensiteSeche.Name = "LblDensiteSeche"
        Me.LblDensiteSeche.Size = New System.Drawing.Size(88, 13)
        Me.LblDensiteSeche.TabIndex = 8
        Me.LblDensiteSeche.Text = "Densité sèche :"
        '
        'TxtDensiteSecheSable
        '
        Me.TxtDensiteSecheSable.Location = New System.Drawing.Point(190, 165)
        Me.TxtDensiteSecheSable.Name = "TxtDensiteSecheSable"
        Me.TxtDensiteSecheSable.Size = New System.Drawing.Size(60, 20)
        Me.TxtDensiteSecheSable.TabIndex = 9
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(255, 168)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(37, 13)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "(T/m3)"
        '
        'btnHlpDensiteSecheSable
        '
        Me.btnHlpDensiteSecheSable.AutoSize = True
        Me.btnHlpDensiteSecheSable.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnHlpDensiteSecheSable.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHlpDensiteSecheSable.FlatAppearance.BorderSize = 0
        Me.btnHlpDensiteSecheSable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHlpDensiteSecheSable.Image = My.Resources.Resources.aide
        Me.btnHlpDensiteSecheSable.Location = New System.Drawing.Point(300, 163)
        Me.btnHlpDensiteSecheSable.Name = "btnHlpDensiteSecheSable"
        Me.btnHlpDensiteSecheSable.Size = New System.Drawing.Size(23, 23)
        Me.btnHlpDensiteSecheSable.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.btnHlpDensiteSecheSable, "Cliquez pour afficher l'aide")
        Me.btnHlpDensiteSecheSable.UseVisualStyleBackColor = True
        '
        'LblHumidite1
        '
        Me.LblHumidite1.AutoSize = True
        Me.LblHumidite1.Location = New System.Drawing.Point(20, 198)
        Me.LblHumidite1.Name = "LblHumidite1"
        Me.LblHumidite1.Size = New System.Drawing.Size(116, 13)
        Me.LblHumidite1.TabIndex = 12
        Me.LblHumidite1.Text = "Teneur en humidité :"
        '
        'TxtHumiditeSable
        '
        Me.TxtHumiditeSable.Location = New System.Drawing.Point(190, 195)
        Me.TxtHumiditeSable.Name = "TxtHumiditeSable"
        Me.TxtHumiditeSable.Size = New System.Drawing.Size(60, 20)
        Me.TxtHumiditeSable.TabIndex = 13
        '
        'LblHumidite1Pourcent
        '
        Me.LblHumidite1Pourcent.AutoSize = True
        Me.LblHumidite1Pourcent.Location = New System.Drawing.Point(255, 198)
        Me.LblHumidite1Pourcent.Name = "LblHumidite1Pourcent"
        Me.LblHumidite1Pourcent.Size = New System.Drawing.Size(20, 13)
        Me.LblHumidite1Pourcent.TabIndex = 14
        Me.LblHumidite1Pourcent.Text = "(%)"
        '
        'BtnHlpHumiditeSable
        '
        Me.BtnHlpHumiditeSable.AutoSize = True
        Me.BtnHlpHumiditeSable.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpHumiditeSable.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpHumiditeSable.FlatAppearance.BorderSize = 0
        Me.BtnHlpHumiditeSable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpHumiditeSable.Image = My.Resources.Resources.aide
        Me.BtnHlpHumiditeSable.Location = New System.Drawing.Point(300, 193)
        Me.BtnHlpHumiditeSable.Name = "BtnHlpHumiditeSable"
        Me.BtnHlpHumiditeSable.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpHumiditeSable.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.BtnHlpHumiditeSable, "Cliquez pour afficher l'aide")
        Me.BtnHlpHumiditeSable.UseVisualStyleBackColor = True
        '
        'LblWabs2
        '
        Me.LblWabs2.AutoSize = True
        Me.LblWabs2.Location = New System.Drawing.Point(20, 228)
        Me.LblWabs2.Name = "LblWabs2"
        Me.LblWabs2.Size = New System.Drawing.Size(149, 13)
        Me.LblWabs2.TabIndex = 16
        Me.LblWabs2.Text = "Coefficient d'absorption :"
        '
        'TxtWabsSable
        '
        Me.TxtWabsSable.Location = New System.Drawing.Point(190, 225)
        Me.TxtWabsSable.Name = "TxtWabsSable"
        Me.TxtWabsSable.Size = New System.Drawing.Size(60, 20)
        Me.TxtWabsSable.TabIndex = 17
        '
        'LblWabs2Pourcent
        '
        Me.LblWabs2Pourcent.AutoSize = True
        Me.LblWabs2Pourcent.Location = New System.Drawing.Point(255, 228)
        Me.LblWabs2Pourcent.Name = "LblWabs2Pourcent"
        Me.LblWabs2Pourcent.Size = New System.Drawing.Size(20, 13)
        Me.LblWabs2Pourcent.TabIndex = 18
        Me.LblWabs2Pourcent.Text = "(%)"
        '
        'BtnHlpWabsSable
        '
        Me.BtnHlpWabsSable.AutoSize = True
        Me.BtnHlpWabsSable.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpWabsSable.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpWabsSable.FlatAppearance.BorderSize = 0
        Me.BtnHlpWabsSable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpWabsSable.Image = My.Resources.Resources.aide
        Me.BtnHlpWabsSable.Location = New System.Drawing.Point(300, 223)
        Me.BtnHlpWabsSable.Name = "BtnHlpWabsSable"
        Me.BtnHlpWabsSable.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpWabsSable.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.BtnHlpWabsSable, "Cliquez pour afficher l'aide")
        Me.BtnHlpWabsSable.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(20, 258)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(99, 13)
        Me.Label44.TabIndex = 20
        Me.Label44.Text = "Teneur en fines :"
        '
        'TxtFines
        '
        Me.TxtFines.Location = New System.Drawing.Point(190, 255)
        Me.TxtFines.Name = "TxtFines"
        Me.TxtFines.Size = New System.Drawing.Size(60, 20)
        Me.TxtFines.TabIndex = 21
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(255, 258)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(20, 13)
        Me.Label42.TabIndex = 22
        Me.Label42.Text = "(%)"
        '
        'BtnHlpFines
        '
        Me.BtnHlpFines.AutoSize = True
        Me.BtnHlpFines.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpFines.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpFines.FlatAppearance.BorderSize = 0
        Me.BtnHlpFines.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpFines.Image = My.Resources.Resources.aide
        Me.BtnHlpFines.Location = New System.Drawing.Point(300, 253)
        Me.BtnHlpFines.Name = "BtnHlpFines"
        Me.BtnHlpFines.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpFines.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.BtnHlpFines, "Cliquez pour afficher l'aide")
        Me.BtnHlpFines.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(20, 288)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(144, 13)
        Me.Label48.TabIndex = 24
        Me.Label48.Text = "Module de finesse cible :"
        '
        'TxtMfCible
        '
        Me.TxtMfCible.Location = New System.Drawing.Point(190, 285)
        Me.TxtMfCible.Name = "TxtMfCible"
        Me.TxtMfCible.Size = New System.Drawing.Size(60, 20)
        Me.TxtMfCible.TabIndex = 25
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(6, 320)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(132, 15)
        Me.Label50.TabIndex = 26
        Me.Label50.Text = "Analyse granulométrique"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(20, 348)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(88, 13)
        Me.Label49.TabIndex = 27
        Me.Label49.Text = "Mesure saisie :"
        '
        'CbRefusSable
        '
        Me.CbRefusSable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbRefusSable.FormattingEnabled = True
        Me.CbRefusSable.Items.AddRange(New Object() {"Refus", "Refus cumulé en g", "Refus cumulé en %", "Tamisat cumulé en g", "Tamisat cumulé en %"})
        Me.CbRefusSable.Location = New System.Drawing.Point(190, 345)
        Me.CbRefusSable.Name = "CbRefusSable"
        Me.CbRefusSable.Size = New System.Drawing.Size(155, 21)
        Me.CbRefusSable.TabIndex = 28
        '
        'TbGravillon
        '
        Me.TbGravillon.Controls.Add(Me.CbRefusGravillon)
        Me.TbGravillon.Controls.Add(Me.Label55)
        Me.TbGravillon.Controls.Add(Me.Label54)
        Me.TbGravillon.Controls.Add(Me.BtnHlpWabsGravillon)
        Me.TbGravillon.Controls.Add(Me.LblWabs1Pourcent)
        Me.TbGravillon.Controls.Add(Me.TxtWabsGravillon)
        Me.TbGravillon.Controls.Add(Me.LblWabs1)
        Me.TbGravillon.Controls.Add(Me.BtnHlpHumiditeGravillon)
        Me.TbGravillon.Controls.Add(Me.Label11)
        Me.TbGravillon.Controls.Add(Me.TxtHumiditeGravillon)
        Me.TbGravillon.Controls.Add(Me.Label12)
        Me.TbGravillon.Controls.Add(Me.btnHlpDensiteSecheGravillon)
        Me.TbGravillon.Controls.Add(Me.Label9)
        Me.TbGravillon.Controls.Add(Me.TxtDensiteSecheGravillon)
        Me.TbGravillon.Controls.Add(Me.Label10)
        Me.TbGravillon.Controls.Add(Me.GroupBox1)
        Me.TbGravillon.Controls.Add(Me.GBoxTypeSable)
        Me.TbGravillon.Controls.Add(Me.TxtDmGravillon)
        Me.TbGravillon.Controls.Add(Me.Label51)
        Me.TbGravillon.Controls.Add(Me.TxtdGravillon)
        Me.TbGravillon.Controls.Add(Me.Label52)
        Me.TbGravillon.Controls.Add(Me.TxtNomGravillon)
        Me.TbGravillon.Controls.Add(Me.Label53)
        Me.TbGravillon.Controls.Add(Me.Label8)
        Me.TbGravillon.Location = New System.Drawing.Point(4, 22)
        Me.TbGravillon.Name = "TbGravillon"
        Me.TbGravillon.Padding = New System.Windows.Forms.Padding(3)
        Me.TbGravillon.Size = New System.Drawing.Size(612, 386)
        Me.TbGravillon.TabIndex = 4
        Me.TbGravillon.Text = "Gravillon"
        Me.TbGravillon.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(228, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Caractéristiques par défaut du gravillon"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(20, 48)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(132, 13)
        Me.Label53.TabIndex = 1
        Me.Label53.Text = "Identité du gravillon :"
        '
        'TxtNomGravillon
        '
        Me.TxtNomGravillon.Location = New System.Drawing.Point(190, 45)
        Me.TxtNomGravillon.Name = "TxtNomGravillon"
        Me.TxtNomGravillon.Size = New System.Drawing.Size(150, 20)
        Me.TxtNomGravillon.TabIndex = 2
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(20, 78)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(132, 13)
        Me.Label52.TabIndex = 3
        Me.Label52.Text = "Classe granulaire :   d"
        '
        'TxtdGravillon
        '
        Me.TxtdGravillon.Location = New System.Drawing.Point(190, 75)
        Me.TxtdGravillon.Name = "TxtdGravillon"
        Me.TxtdGravillon.Size = New System.Drawing.Size(50, 20)
        Me.TxtdGravillon.TabIndex = 4
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(245, 78)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(26, 13)
        Me.Label51.TabIndex = 5
        Me.Label51.Text = "/  D"
        '
        'TxtDmGravillon
        '
        Me.TxtDmGravillon.Location = New System.Drawing.Point(275, 75)
        Me.TxtDmGravillon.Name = "TxtDmGravillon"
        Me.TxtDmGravillon.Size = New System.Drawing.Size(50, 20)
        Me.TxtDmGravillon.TabIndex = 6
        '
        'GBoxTypeSable
        '
        Me.GBoxTypeSable.Controls.Add(Me.BtnHlpTypeGravillon)
        Me.GBoxTypeSable.Controls.Add(Me.RbtnRouleGravillon)
        Me.GBoxTypeSable.Controls.Add(Me.RBtnConcasseGravillon)
        Me.GBoxTypeSable.Location = New System.Drawing.Point(20, 105)
        Me.GBoxTypeSable.Name = "GBoxTypeSable"
        Me.GBoxTypeSable.Size = New System.Drawing.Size(260, 45)
        Me.GBoxTypeSable.TabIndex = 7
        Me.GBoxTypeSable.TabStop = False
        Me.GBoxTypeSable.Text = "Forme :"
        '
        'RBtnConcasseGravillon
        '
        Me.RBtnConcasseGravillon.AutoSize = True
        Me.RBtnConcasseGravillon.Location = New System.Drawing.Point(15, 18)
        Me.RBtnConcasseGravillon.Name = "RBtnConcasseGravillon"
        Me.RBtnConcasseGravillon.Size = New System.Drawing.Size(68, 17)
        Me.RBtnConcasseGravillon.TabIndex = 0
        Me.RBtnConcasseGravillon.TabStop = True
        Me.RBtnConcasseGravillon.Text = "Concassé"
        Me.RBtnConcasseGravillon.UseVisualStyleBackColor = True
        '
        'RbtnRouleGravillon
        '
        Me.RbtnRouleGravillon.AutoSize = True
        Me.RbtnRouleGravillon.Location = New System.Drawing.Point(110, 18)
        Me.RbtnRouleGravillon.Name = "RbtnRouleGravillon"
        Me.RbtnRouleGravillon.Size = New System.Drawing.Size(52, 17)
        Me.RbtnRouleGravillon.TabIndex = 1
        Me.RbtnRouleGravillon.TabStop = True
        Me.RbtnRouleGravillon.Text = "Roulé"
        Me.RbtnRouleGravillon.UseVisualStyleBackColor = True
        '
        'BtnHlpTypeGravillon
        '
        Me.BtnHlpTypeGravillon.AutoSize = True
        Me.BtnHlpTypeGravillon.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpTypeGravillon.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpTypeGravillon.FlatAppearance.BorderSize = 0
        Me.BtnHlpTypeGravillon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpTypeGravillon.Image = My.Resources.Resources.aide
        Me.BtnHlpTypeGravillon.Location = New System.Drawing.Point(225, 12)
        Me.BtnHlpTypeGravillon.Name = "BtnHlpTypeGravillon"
        Me.BtnHlpTypeGravillon.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpTypeGravillon.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.BtnHlpTypeGravillon, "Cliquez pour afficher l'aide")
        Me.BtnHlpTypeGravillon.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CbPetrographie)
        Me.GroupBox1.Controls.Add(Me.LblPetrographie)
        Me.GroupBox1.Controls.Add(Me.CbQualiteGranulat)
        Me.GroupBox1.Controls.Add(Me.LblQualiteGranulat)
        Me.GroupBox1.Controls.Add(Me.BtnHlpQualiteGravillon)
        Me.GroupBox1.Location = New System.Drawing.Point(335, 160)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 85)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Coefficient granulaire :"
        '
        'BtnHlpQualiteGravillon
        '
        Me.BtnHlpQualiteGravillon.AutoSize = True
        Me.BtnHlpQualiteGravillon.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpQualiteGravillon.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpQualiteGravillon.FlatAppearance.BorderSize = 0
        Me.BtnHlpQualiteGravillon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpQualiteGravillon.Image = My.Resources.Resources.aide
        Me.BtnHlpQualiteGravillon.Location = New System.Drawing.Point(244, 15)
        Me.BtnHlpQualiteGravillon.Name = "BtnHlpQualiteGravillon"
        Me.BtnHlpQualiteGravillon.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpQualiteGravillon.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.BtnHlpQualiteGravillon, "Cliquez pour afficher l'aide")
        Me.BtnHlpQualiteGravillon.UseVisualStyleBackColor = True
        '
        'LblQualiteGranulat
        '
        Me.LblQualiteGranulat.AutoSize = True
        Me.LblQualiteGranulat.Location = New System.Drawing.Point(30, 25)
        Me.LblQualiteGranulat.Name = "LblQualiteGranulat"
        Me.LblQualiteGranulat.Size = New System.Drawing.Size(54, 13)
        Me.LblQualiteGranulat.TabIndex = 1
        Me.LblQualiteGranulat.Text = "Qualité :"
        '
        'CbQualiteGranulat
        '
        Me.CbQualiteGranulat.FormattingEnabled = True
        Me.CbQualiteGranulat.Items.AddRange(New Object() {"Caractéristiques indicées A", "Caractéristiques indicées B", "Caractéristiques indicées C", "Caractéristiques indicées D"})
        Me.CbQualiteGranulat.Location = New System.Drawing.Point(84, 22)
        Me.CbQualiteGranulat.Name = "CbQualiteGranulat"
        Me.CbQualiteGranulat.Size = New System.Drawing.Size(155, 21)
        Me.CbQualiteGranulat.TabIndex = 2
        Me.CbQualiteGranulat.Text = "Caractéristiques indicées A"
        '
        'LblPetrographie
        '
        Me.LblPetrographie.AutoSize = True
        Me.LblPetrographie.Location = New System.Drawing.Point(5, 55)
        Me.LblPetrographie.Name = "LblPetrographie"
        Me.LblPetrographie.Size = New System.Drawing.Size(82, 13)
        Me.LblPetrographie.TabIndex = 3
        Me.LblPetrographie.Text = "Pétrographie :"
        '
        'CbPetrographie
        '
        Me.CbPetrographie.FormattingEnabled = True
        Me.CbPetrographie.Items.AddRange(New Object() {"Siliceux, légèrement altérés", "Siliceux, roulés", "Calcaires, durs"})
        Me.CbPetrographie.Location = New System.Drawing.Point(84, 52)
        Me.CbPetrographie.Name = "CbPetrographie"
        Me.CbPetrographie.Size = New System.Drawing.Size(155, 21)
        Me.CbPetrographie.TabIndex = 4
        Me.CbPetrographie.Text = "Siliceux, légèrement altérés"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 168)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Densité sèche :"
        '
        'TxtDensiteSecheGravillon
        '
        Me.TxtDensiteSecheGravillon.Location = New System.Drawing.Point(190, 165)
        Me.TxtDensiteSecheGravillon.Name = "TxtDensiteSecheGravillon"
        Me.TxtDensiteSecheGravillon.Size = New System.Drawing.Size(60, 20)
        Me.TxtDensiteSecheGravillon.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(255, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "(T/m3)"
        '
        'btnHlpDensiteSecheGravillon
        '
        Me.btnHlpDensiteSecheGravillon.AutoSize = True
        Me.btnHlpDensiteSecheGravillon.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnHlpDensiteSecheGravillon.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHlpDensiteSecheGravillon.FlatAppearance.BorderSize = 0
        Me.btnHlpDensiteSecheGravillon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHlpDensiteSecheGravillon.Image = My.Resources.Resources.aide
        Me.btnHlpDensiteSecheGravillon.Location = New System.Drawing.Point(300, 163)
        Me.btnHlpDensiteSecheGravillon.Name = "btnHlpDensiteSecheGravillon"
        Me.btnHlpDensiteSecheGravillon.Size = New System.Drawing.Size(23, 23)
        Me.btnHlpDensiteSecheGravillon.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.btnHlpDensiteSecheGravillon, "Cliquez pour afficher l'aide")
        Me.btnHlpDensiteSecheGravillon.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(20, 198)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 13)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Teneur en humidité :"
        '
        'TxtHumiditeGravillon
        '
        Me.TxtHumiditeGravillon.Location = New System.Drawing.Point(190, 195)
        Me.TxtHumiditeGravillon.Name = "TxtHumiditeGravillon"
        Me.TxtHumiditeGravillon.Size = New System.Drawing.Size(60, 20)
        Me.TxtHumiditeGravillon.TabIndex = 14
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(255, 198)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(20, 13)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "(%)"
        '
        'BtnHlpHumiditeGravillon
        '
        Me.BtnHlpHumiditeGravillon.AutoSize = True
        Me.BtnHlpHumiditeGravillon.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpHumiditeGravillon.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpHumiditeGravillon.FlatAppearance.BorderSize = 0
        Me.BtnHlpHumiditeGravillon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpHumiditeGravillon.Image = My.Resources.Resources.aide
        Me.BtnHlpHumiditeGravillon.Location = New System.Drawing.Point(300, 193)
        Me.BtnHlpHumiditeGravillon.Name = "BtnHlpHumiditeGravillon"
        Me.BtnHlpHumiditeGravillon.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpHumiditeGravillon.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.BtnHlpHumiditeGravillon, "Cliquez pour afficher l'aide")
        Me.BtnHlpHumiditeGravillon.UseVisualStyleBackColor = True
        '
        'LblWabs1
        '
        Me.LblWabs1.AutoSize = True
        Me.LblWabs1.Location = New System.Drawing.Point(20, 228)
        Me.LblWabs1.Name = "LblWabs1"
        Me.LblWabs1.Size = New System.Drawing.Size(149, 13)
        Me.LblWabs1.TabIndex = 17
        Me.LblWabs1.Text = "Coefficient d'absorption :"
        '
        'TxtWabsGravillon
        '
        Me.TxtWabsGravillon.Location = New System.Drawing.Point(190, 225)
        Me.TxtWabsGravillon.Name = "TxtWabsGravillon"
        Me.TxtWabsGravillon.Size = New System.Drawing.Size(60, 20)
        Me.TxtWabsGravillon.TabIndex = 18
        '
        'LblWabs1Pourcent
        '
        Me.LblWabs1Pourcent.AutoSize = True
        Me.LblWabs1Pourcent.Location = New System.Drawing.Point(255, 228)
        Me.LblWabs1Pourcent.Name = "LblWabs1Pourcent"
        Me.LblWabs1Pourcent.Size = New System.Drawing.Size(20, 13)
        Me.LblWabs1Pourcent.TabIndex = 19
        Me.LblWabs1Pourcent.Text = "(%)"
        '
        'BtnHlpWabsGravillon
        '
        Me.BtnHlpWabsGravillon.AutoSize = True
        Me.BtnHlpWabsGravillon.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpWabsGravillon.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpWabsGravillon.FlatAppearance.BorderSize = 0
        Me.BtnHlpWabsGravillon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpWabsGravillon.Image = My.Resources.Resources.aide
        Me.BtnHlpWabsGravillon.Location = New System.Drawing.Point(300, 223)
        Me.BtnHlpWabsGravillon.Name = "BtnHlpWabsGravillon"
        Me.BtnHlpWabsGravillon.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpWabsGravillon.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.BtnHlpWabsGravillon, "Cliquez pour afficher l'aide")
        Me.BtnHlpWabsGravillon.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(6, 320)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(132, 15)
        Me.Label54.TabIndex = 21
        Me.Label54.Text = "Analyse granulométrique"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(20, 348)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(88, 13)
        Me.Label55.TabIndex = 22
        Me.Label55.Text = "Mesure saisie :"
        '
        'CbRefusGravillon
        '
        Me.CbRefusGravillon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbRefusGravillon.FormattingEnabled = True
        Me.CbRefusGravillon.Items.AddRange(New Object() {"Refus", "Refus cumulé en g", "Refus cumulé en %", "Tamisat cumulé en g", "Tamisat cumulé en %"})
        Me.CbRefusGravillon.Location = New System.Drawing.Point(190, 345)
        Me.CbRefusGravillon.Name = "CbRefusGravillon"
        Me.CbRefusGravillon.Size = New System.Drawing.Size(155, 21)
        Me.CbRefusGravillon.TabIndex = 23
        '
        'TbCiment
        '
        Me.TbCiment.Controls.Add(Me.Txtksiliceuse)
        Me.TbCiment.Controls.Add(Me.Label41)
        Me.TbCiment.Controls.Add(Me.TxtFsiliceuse)
        Me.TbCiment.Controls.Add(Me.LblFsiliceuse)
        Me.TbCiment.Controls.Add(Me.TxtkFS)
        Me.TbCiment.Controls.Add(Me.Label40)
        Me.TbCiment.Controls.Add(Me.TxtFFS)
        Me.TbCiment.Controls.Add(Me.lblFFS)
        Me.TbCiment.Controls.Add(Me.TxtkLV)
        Me.TbCiment.Controls.Add(Me.Label39)
        Me.TbCiment.Controls.Add(Me.TxtFLV)
        Me.TbCiment.Controls.Add(Me.LblFLV)
        Me.TbCiment.Controls.Add(Me.TxtkCV)
        Me.TbCiment.Controls.Add(Me.Label37)
        Me.TbCiment.Controls.Add(Me.TxtFCV)
        Me.TbCiment.Controls.Add(Me.LblFCV)
        Me.TbCiment.Controls.Add(Me.TxtkMetakaolin)
        Me.TbCiment.Controls.Add(Me.Label36)
        Me.TbCiment.Controls.Add(Me.TxtFMetakaolin)
        Me.TbCiment.Controls.Add(Me.LlbFMetakaolin)
        Me.TbCiment.Controls.Add(Me.TxtkcalcaireCatB)
        Me.TbCiment.Controls.Add(Me.Label35)
        Me.TbCiment.Controls.Add(Me.TxtFcalcaireCatB)
        Me.TbCiment.Controls.Add(Me.LblFcalcaireCatB)
        Me.TbCiment.Controls.Add(Me.TxtkcalcaireCatA)
        Me.TbCiment.Controls.Add(Me.Label34)
        Me.TbCiment.Controls.Add(Me.TxtFcalcaireCatA)
        Me.TbCiment.Controls.Add(Me.LblFcalcaireCatA)
        Me.TbCiment.Controls.Add(Me.BtnHlpAddition)
        Me.TbCiment.Controls.Add(Me.Label33)
        Me.TbCiment.Controls.Add(Me.Label19)
        Me.TbCiment.Controls.Add(Me.TxtClasseVrai525)
        Me.TbCiment.Controls.Add(Me.Label17)
        Me.TbCiment.Controls.Add(Me.Label18)
        Me.TbCiment.Controls.Add(Me.TxtClasseVrai425)
        Me.TbCiment.Controls.Add(Me.Label15)
        Me.TbCiment.Controls.Add(Me.LblClasseVraiMPa)
        Me.TbCiment.Controls.Add(Me.TxtClasseVrai325)
        Me.TbCiment.Controls.Add(Me.Label14)
        Me.TbCiment.Controls.Add(Me.BtnHlpClasseVraiCiment)
        Me.TbCiment.Controls.Add(Me.Label21)
        Me.TbCiment.Controls.Add(Me.BtnHlpDensite)
        Me.TbCiment.Controls.Add(Me.Label32)
        Me.TbCiment.Controls.Add(Me.TxtDensiteCiment)
        Me.TbCiment.Controls.Add(Me.Label31)
        Me.TbCiment.Controls.Add(Me.CbSousClasse)
        Me.TbCiment.Controls.Add(Me.LblSousClasse)
        Me.TbCiment.Controls.Add(Me.CbClasse)
        Me.TbCiment.Controls.Add(Me.LblClasse)
        Me.TbCiment.Controls.Add(Me.BtnHlpCimentCaractéristique)
        Me.TbCiment.Controls.Add(Me.CbType)
        Me.TbCiment.Controls.Add(Me.Label30)
        Me.TbCiment.Controls.Add(Me.Label20)
        Me.TbCiment.Location = New System.Drawing.Point(4, 22)
        Me.TbCiment.Name = "TbCiment"
        Me.TbCiment.Padding = New System.Windows.Forms.Padding(3)
        Me.TbCiment.Size = New System.Drawing.Size(612, 386)
        Me.TbCiment.TabIndex = 5
        Me.TbCiment.Text = "Ciment et additions"
        Me.TbCiment.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(211, 15)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Caractéristiques par défaut du ciment"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(15, 50)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(37, 13)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "Type :"
        '
        'CbType
        '
        Me.CbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbType.FormattingEnabled = True
        Me.CbType.Items.AddRange(New Object() {"CEM I", "CEM II", "CEM III"})
        Me.CbType.Location = New System.Drawing.Point(52, 47)
        Me.CbType.Name = "CbType"
        Me.CbType.Size = New System.Drawing.Size(70, 21)
        Me.CbType.TabIndex = 2
        '
        'BtnHlpCimentCaractéristique
        '
        Me.BtnHlpCimentCaractéristique.AutoSize = True
        Me.BtnHlpCimentCaractéristique.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpCimentCaractéristique.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpCimentCaractéristique.FlatAppearance.BorderSize = 0
        Me.BtnHlpCimentCaractéristique.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpCimentCaractéristique.Image = My.Resources.Resources.aide
        Me.BtnHlpCimentCaractéristique.Location = New System.Drawing.Point(419, 45)
        Me.BtnHlpCimentCaractéristique.Name = "BtnHlpCimentCaractéristique"
        Me.BtnHlpCimentCaractéristique.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpCimentCaractéristique.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.BtnHlpCimentCaractéristique, "Cliquez pour afficher l'aide")
        Me.BtnHlpCimentCaractéristique.UseVisualStyleBackColor = True
        '
        'LblClasse
        '
        Me.LblClasse.AutoSize = True
        Me.LblClasse.Location = New System.Drawing.Point(135, 50)
        Me.LblClasse.Name = "LblClasse"
        Me.LblClasse.Size = New System.Drawing.Size(48, 13)
        Me.LblClasse.TabIndex = 4
        Me.LblClasse.Text = "Classe :"
        '
        'CbClasse
        '
        Me.CbClasse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbClasse.FormattingEnabled = True
        Me.CbClasse.Location = New System.Drawing.Point(180, 47)
        Me.CbClasse.Name = "CbClasse"
        Me.CbClasse.Size = New System.Drawing.Size(40, 21)
        Me.CbClasse.TabIndex = 5
        '
        'LblSousClasse
        '
        Me.LblSousClasse.AutoSize = True
        Me.LblSousClasse.Location = New System.Drawing.Point(225, 50)
        Me.LblSousClasse.Name = "LblSousClasse"
        Me.LblSousClasse.Size = New System.Drawing.Size(76, 13)
        Me.LblSousClasse.TabIndex = 6
        Me.LblSousClasse.Text = "Constituant :"
        '
        'CbSousClasse
        '
        Me.CbSousClasse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbSousClasse.FormattingEnabled = True
        Me.CbSousClasse.Items.AddRange(New Object() {"S", "D", "P", "Q", "V", "W", "T", "L", "LL"})
        Me.CbSousClasse.Location = New System.Drawing.Point(300, 47)
        Me.CbSousClasse.Name = "CbSousClasse"
        Me.CbSousClasse.Size = New System.Drawing.Size(45, 21)
        Me.CbSousClasse.TabIndex = 7
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(20, 88)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(54, 13)
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "Densité :"
        '
        'TxtDensiteCiment
        '
        Me.TxtDensiteCiment.Location = New System.Drawing.Point(95, 85)
        Me.TxtDensiteCiment.Name = "TxtDensiteCiment"
        Me.TxtDensiteCiment.Size = New System.Drawing.Size(60, 20)
        Me.TxtDensiteCiment.TabIndex = 9
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(160, 88)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(37, 13)
        Me.Label32.TabIndex = 10
        Me.Label32.Text = "(T/m3)"
        '
        'BtnHlpDensite
        '
        Me.BtnHlpDensite.AutoSize = True
        Me.BtnHlpDensite.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpDensite.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpDensite.FlatAppearance.BorderSize = 0
        Me.BtnHlpDensite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpDensite.Image = My.Resources.Resources.aide
        Me.BtnHlpDensite.Location = New System.Drawing.Point(205, 83)
        Me.BtnHlpDensite.Name = "BtnHlpDensite"
        Me.BtnHlpDensite.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpDensite.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.BtnHlpDensite, "Cliquez pour afficher l'aide")
        Me.BtnHlpDensite.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(20, 123)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(317, 13)
        Me.Label21.TabIndex = 12
        Me.Label21.Text = "Classe vraie du ciment (résistance mesurée à 28 jours) :"
        '
        'BtnHlpClasseVraiCiment
        '
        Me.BtnHlpClasseVraiCiment.AutoSize = True
        Me.BtnHlpClasseVraiCiment.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpClasseVraiCiment.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpClasseVraiCiment.FlatAppearance.BorderSize = 0
        Me.BtnHlpClasseVraiCiment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpClasseVraiCiment.Image = My.Resources.Resources.aide
        Me.BtnHlpClasseVraiCiment.Location = New System.Drawing.Point(300, 118)
        Me.BtnHlpClasseVraiCiment.Name = "BtnHlpClasseVraiCiment"
        Me.BtnHlpClasseVraiCiment.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpClasseVraiCiment.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.BtnHlpClasseVraiCiment, "Cliquez pour afficher l'aide")
        Me.BtnHlpClasseVraiCiment.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(40, 153)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(76, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Classe 32,5 :"
        '
        'TxtClasseVrai325
        '
        Me.TxtClasseVrai325.Location = New System.Drawing.Point(115, 150)
        Me.TxtClasseVrai325.Name = "TxtClasseVrai325"
        Me.TxtClasseVrai325.Size = New System.Drawing.Size(45, 20)
        Me.TxtClasseVrai325.TabIndex = 15
        '
        'LblClasseVraiMPa
        '
        Me.LblClasseVraiMPa.AutoSize = True
        Me.LblClasseVraiMPa.Location = New System.Drawing.Point(165, 153)
        Me.LblClasseVraiMPa.Name = "LblClasseVraiMPa"
        Me.LblClasseVraiMPa.Size = New System.Drawing.Size(32, 13)
        Me.LblClasseVraiMPa.TabIndex = 16
        Me.LblClasseVraiMPa.Text = "(MPa)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(230, 153)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(76, 13)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Classe 42,5 :"
        '
        'TxtClasseVrai425
        '
        Me.TxtClasseVrai425.Location = New System.Drawing.Point(305, 150)
        Me.TxtClasseVrai425.Name = "TxtClasseVrai425"
        Me.TxtClasseVrai425.Size = New System.Drawing.Size(45, 20)
        Me.TxtClasseVrai425.TabIndex = 18
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(355, 153)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 13)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "(MPa)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(420, 153)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 13)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "Classe 52,5 :"
        '
        'TxtClasseVrai525
        '
        Me.TxtClasseVrai525.Location = New System.Drawing.Point(495, 150)
        Me.TxtClasseVrai525.Name = "TxtClasseVrai525"
        Me.TxtClasseVrai525.Size = New System.Drawing.Size(45, 20)
        Me.TxtClasseVrai525.TabIndex = 21
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(545, 153)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 13)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "(MPa)"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(6, 200)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(244, 15)
        Me.Label33.TabIndex = 23
        Me.Label33.Text = "Additions : densité (T/m3) et coefficient k"
        '
        'BtnHlpAddition
        '
        Me.BtnHlpAddition.AutoSize = True
        Me.BtnHlpAddition.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpAddition.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpAddition.FlatAppearance.BorderSize = 0
        Me.BtnHlpAddition.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpAddition.Image = My.Resources.Resources.aide
        Me.BtnHlpAddition.Location = New System.Drawing.Point(300, 195)
        Me.BtnHlpAddition.Name = "BtnHlpAddition"
        Me.BtnHlpAddition.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpAddition.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.BtnHlpAddition, "Cliquez pour afficher l'aide")
        Me.BtnHlpAddition.UseVisualStyleBackColor = True
        '
        'LblFcalcaireCatA
        '
        Me.LblFcalcaireCatA.AutoSize = True
        Me.LblFcalcaireCatA.Location = New System.Drawing.Point(20, 236)
        Me.LblFcalcaireCatA.Name = "LblFcalcaireCatA"
        Me.LblFcalcaireCatA.Size = New System.Drawing.Size(127, 13)
        Me.LblFcalcaireCatA.TabIndex = 25
        Me.LblFcalcaireCatA.Text = "Calcaire catégorie A :"
        '
        'TxtFcalcaireCatA
        '
        Me.TxtFcalcaireCatA.Location = New System.Drawing.Point(165, 233)
        Me.TxtFcalcaireCatA.Name = "TxtFcalcaireCatA"
        Me.TxtFcalcaireCatA.Size = New System.Drawing.Size(45, 20)
        Me.TxtFcalcaireCatA.TabIndex = 26
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(215, 236)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(20, 13)
        Me.Label34.TabIndex = 27
        Me.Label34.Text = "k :"
        '
        'TxtkcalcaireCatA
        '
        Me.TxtkcalcaireCatA.Location = New System.Drawing.Point(240, 233)
        Me.TxtkcalcaireCatA.Name = "TxtkcalcaireCatA"
        Me.TxtkcalcaireCatA.Size = New System.Drawing.Size(45, 20)
        Me.TxtkcalcaireCatA.TabIndex = 28
        '
        'LblFcalcaireCatB
        '
        Me.LblFcalcaireCatB.AutoSize = True
        Me.LblFcalcaireCatB.Location = New System.Drawing.Point(20, 266)
        Me.LblFcalcaireCatB.Name = "LblFcalcaireCatB"
        Me.LblFcalcaireCatB.Size = New System.Drawing.Size(127, 13)
        Me.LblFcalcaireCatB.TabIndex = 29
        Me.LblFcalcaireCatB.Text = "Calcaire catégorie B :"
        '
        'TxtFcalcaireCatB
        '
        Me.TxtFcalcaireCatB.Location = New System.Drawing.Point(165, 263)
        Me.TxtFcalcaireCatB.Name = "TxtFcalcaireCatB"
        Me.TxtFcalcaireCatB.Size = New System.Drawing.Size(45, 20)
        Me.TxtFcalcaireCatB.TabIndex = 30
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(215, 266)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(20, 13)
        Me.Label35.TabIndex = 31
        Me.Label35.Text = "k :"
        '
        'TxtkcalcaireCatB
        '
        Me.TxtkcalcaireCatB.Location = New System.Drawing.Point(240, 263)
        Me.TxtkcalcaireCatB.Name = "TxtkcalcaireCatB"
        Me.TxtkcalcaireCatB.Size = New System.Drawing.Size(45, 20)
        Me.TxtkcalcaireCatB.TabIndex = 32
        '
        'LlbFMetakaolin
        '
        Me.LlbFMetakaolin.AutoSize = True
        Me.LlbFMetakaolin.Location = New System.Drawing.Point(20, 296)
        Me.LlbFMetakaolin.Name = "LlbFMetakaolin"
        Me.LlbFMetakaolin.Size = New System.Drawing.Size(71, 13)
        Me.LlbFMetakaolin.TabIndex = 33
        Me.LlbFMetakaolin.Text = "Métakaolin :"
        '
        'TxtFMetakaolin
        '
        Me.TxtFMetakaolin.Location = New System.Drawing.Point(165, 293)
        Me.TxtFMetakaolin.Name = "TxtFMetakaolin"
        Me.TxtFMetakaolin.Size = New System.Drawing.Size(45, 20)
        Me.TxtFMetakaolin.TabIndex = 34
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(215, 296)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(20, 13)
        Me.Label36.TabIndex = 35
        Me.Label36.Text = "k :"
        '
        'TxtkMetakaolin
        '
        Me.TxtkMetakaolin.Location = New System.Drawing.Point(240, 293)
        Me.TxtkMetakaolin.Name = "TxtkMetakaolin"
        Me.TxtkMetakaolin.Size = New System.Drawing.Size(45, 20)
        Me.TxtkMetakaolin.TabIndex = 36
        '
        'LblFCV
        '
        Me.LblFCV.AutoSize = True
        Me.LblFCV.Location = New System.Drawing.Point(20, 326)
        Me.LblFCV.Name = "LblFCV"
        Me.LblFCV.Size = New System.Drawing.Size(149, 13)
        Me.LblFCV.TabIndex = 37
        Me.LblFCV.Text = "Cendre volante siliceuse :"
        '
        'TxtFCV
        '
        Me.TxtFCV.Location = New System.Drawing.Point(165, 323)
        Me.TxtFCV.Name = "TxtFCV"
        Me.TxtFCV.Size = New System.Drawing.Size(45, 20)
        Me.TxtFCV.TabIndex = 38
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(215, 326)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(20, 13)
        Me.Label37.TabIndex = 39
        Me.Label37.Text = "k :"
        '
        'TxtkCV
        '
        Me.TxtkCV.Location = New System.Drawing.Point(240, 323)
        Me.TxtkCV.Name = "TxtkCV"
        Me.TxtkCV.Size = New System.Drawing.Size(45, 20)
        Me.TxtkCV.TabIndex = 40
        '
        'LblFLV
        '
        Me.LblFLV.AutoSize = True
        Me.LblFLV.Location = New System.Drawing.Point(320, 236)
        Me.LblFLV.Name = "LblFLV"
        Me.LblFLV.Size = New System.Drawing.Size(138, 13)
        Me.LblFLV.TabIndex = 41
        Me.LblFLV.Text = "Laitier vitrifié moulu :"
        '
        'TxtFLV
        '
        Me.TxtFLV.Location = New System.Drawing.Point(465, 233)
        Me.TxtFLV.Name = "TxtFLV"
        Me.TxtFLV.Size = New System.Drawing.Size(45, 20)
        Me.TxtFLV.TabIndex = 42
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(515, 236)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(20, 13)
        Me.Label39.TabIndex = 43
        Me.Label39.Text = "k :"
        '
        'TxtkLV
        '
        Me.TxtkLV.Location = New System.Drawing.Point(540, 233)
        Me.TxtkLV.Name = "TxtkLV"
        Me.TxtkLV.Size = New System.Drawing.Size(45, 20)
        Me.TxtkLV.TabIndex = 44
        '
        'lblFFS
        '
        Me.lblFFS.AutoSize = True
        Me.lblFFS.Location = New System.Drawing.Point(320, 266)
        Me.lblFFS.Name = "lblFFS"
        Me.lblFFS.Size = New System.Drawing.Size(99, 13)
        Me.lblFFS.TabIndex = 45
        Me.lblFFS.Text = "Fumée de silice :"
        '
        'TxtFFS
        '
        Me.TxtFFS.Location = New System.Drawing.Point(465, 263)
        Me.TxtFFS.Name = "TxtFFS"
        Me.TxtFFS.Size = New System.Drawing.Size(45, 20)
        Me.TxtFFS.TabIndex = 46
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(515, 266)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(20, 13)
        Me.Label40.TabIndex = 47
        Me.Label40.Text = "k :"
        '
        'TxtkFS
        '
        Me.TxtkFS.Location = New System.Drawing.Point(540, 263)
        Me.TxtkFS.Name = "TxtkFS"
        Me.TxtkFS.Size = New System.Drawing.Size(45, 20)
        Me.TxtkFS.TabIndex = 48
        '
        'LblFsiliceuse
        '
        Me.LblFsiliceuse.AutoSize = True
        Me.LblFsiliceuse.Location = New System.Drawing.Point(320, 296)
        Me.LblFsiliceuse.Name = "LblFsiliceuse"
        Me.LblFsiliceuse.Size = New System.Drawing.Size(116, 13)
        Me.LblFsiliceuse.TabIndex = 49
        Me.LblFsiliceuse.Text = "Addition siliceuse :"
        '
        'TxtFsiliceuse
        '
        Me.TxtFsiliceuse.Location = New System.Drawing.Point(465, 293)
        Me.TxtFsiliceuse.Name = "TxtFsiliceuse"
        Me.TxtFsiliceuse.Size = New System.Drawing.Size(45, 20)
        Me.TxtFsiliceuse.TabIndex = 50
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(515, 296)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(20, 13)
        Me.Label41.TabIndex = 51
        Me.Label41.Text = "k :"
        '
        'Txtksiliceuse
        '
        Me.Txtksiliceuse.Location = New System.Drawing.Point(540, 293)
        Me.Txtksiliceuse.Name = "Txtksiliceuse"
        Me.Txtksiliceuse.Size = New System.Drawing.Size(45, 20)
        Me.Txtksiliceuse.TabIndex = 52
        '
        'TbFormulationDreux
        '
        Me.TbFormulationDreux.Controls.Add(Me.Label29)
        Me.TbFormulationDreux.Controls.Add(Me.Label28)
        Me.TbFormulationDreux.Controls.Add(Me.TxtConsistancePlastiqueFerme)
        Me.TbFormulationDreux.Controls.Add(Me.Label27)
        Me.TbFormulationDreux.Controls.Add(Me.BtnHllpConsistance)
        Me.TbFormulationDreux.Controls.Add(Me.Label26)
        Me.TbFormulationDreux.Controls.Add(Me.TxtConsistancePlastiqueMolle)
        Me.TbFormulationDreux.Controls.Add(Me.Label25)
        Me.TbFormulationDreux.Controls.Add(Me.Label24)
        Me.TbFormulationDreux.Location = New System.Drawing.Point(4, 22)
        Me.TbFormulationDreux.Name = "TbFormulationDreux"
        Me.TbFormulationDreux.Padding = New System.Windows.Forms.Padding(3)
        Me.TbFormulationDreux.Size = New System.Drawing.Size(612, 386)
        Me.TbFormulationDreux.TabIndex = 6
        Me.TbFormulationDreux.Text = "Méthode Dreux-Gorisse"
        Me.TbFormulationDreux.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(300, 15)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Bornes de consistance (affaissement au cône d'Abrams)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(20, 53)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(250, 13)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Borne entre consistance plastique et molle :"
        '
        'TxtConsistancePlastiqueMolle
        '
        Me.TxtConsistancePlastiqueMolle.Location = New System.Drawing.Point(250, 50)
        Me.TxtConsistancePlastiqueMolle.Name = "TxtConsistancePlastiqueMolle"
        Me.TxtConsistancePlastiqueMolle.Size = New System.Drawing.Size(50, 20)
        Me.TxtConsistancePlastiqueMolle.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(305, 53)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(26, 13)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "(cm)"
        '
        'BtnHllpConsistance
        '
        Me.BtnHllpConsistance.AutoSize = True
        Me.BtnHllpConsistance.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHllpConsistance.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHllpConsistance.FlatAppearance.BorderSize = 0
        Me.BtnHllpConsistance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHllpConsistance.Image = My.Resources.Resources.aide
        Me.BtnHllpConsistance.Location = New System.Drawing.Point(345, 48)
        Me.BtnHllpConsistance.Name = "BtnHllpConsistance"
        Me.BtnHllpConsistance.Size = New System.Drawing.Size(23, 23)
        Me.BtnHllpConsistance.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.BtnHllpConsistance, "Cliquez pour afficher l'aide")
        Me.BtnHllpConsistance.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(20, 83)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(250, 13)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "Borne entre consistance plastique et ferme :"
        '
        'TxtConsistancePlastiqueFerme
        '
        Me.TxtConsistancePlastiqueFerme.Location = New System.Drawing.Point(250, 80)
        Me.TxtConsistancePlastiqueFerme.Name = "TxtConsistancePlastiqueFerme"
        Me.TxtConsistancePlastiqueFerme.Size = New System.Drawing.Size(50, 20)
        Me.TxtConsistancePlastiqueFerme.TabIndex = 6
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(305, 83)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(26, 13)
        Me.Label28.TabIndex = 7
        Me.Label28.Text = "(cm)"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(20, 118)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(457, 13)
        Me.Label29.TabIndex = 8
        Me.Label29.Text = "Ces bornes classent l'affaissement visé en consistance ferme, plastique ou molle."
        '
        'TbFormulationBaronOllivier
        '
        Me.TbFormulationBaronOllivier.Controls.Add(Me.BtnHlpBaronCoefMajoration)
        Me.TbFormulationBaronOllivier.Controls.Add(Me.Label38)
        Me.TbFormulationBaronOllivier.Controls.Add(Me.TxtBaron_kTableauD)
        Me.TbFormulationBaronOllivier.Controls.Add(Me.Label23)
        Me.TbFormulationBaronOllivier.Controls.Add(Me.Label43)
        Me.TbFormulationBaronOllivier.Location = New System.Drawing.Point(4, 22)
        Me.TbFormulationBaronOllivier.Name = "TbFormulationBaronOllivier"
        Me.TbFormulationBaronOllivier.Padding = New System.Windows.Forms.Padding(3)
        Me.TbFormulationBaronOllivier.Size = New System.Drawing.Size(612, 386)
        Me.TbFormulationBaronOllivier.TabIndex = 7
        Me.TbFormulationBaronOllivier.Text = "Méthode Baron-Ollivier"
        Me.TbFormulationBaronOllivier.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(6, 16)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(216, 15)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Tableau D de la méthode Baron-Ollivier"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(20, 53)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(228, 13)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Coefficient de majoration du tableau D :"
        '
        'TxtBaron_kTableauD
        '
        Me.TxtBaron_kTableauD.Location = New System.Drawing.Point(230, 50)
        Me.TxtBaron_kTableauD.Name = "TxtBaron_kTableauD"
        Me.TxtBaron_kTableauD.Size = New System.Drawing.Size(50, 20)
        Me.TxtBaron_kTableauD.TabIndex = 2
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(285, 53)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(20, 13)
        Me.Label38.TabIndex = 3
        Me.Label38.Text = "(%)"
        '
        'BtnHlpBaronCoefMajoration
        '
        Me.BtnHlpBaronCoefMajoration.AutoSize = True
        Me.BtnHlpBaronCoefMajoration.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpBaronCoefMajoration.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpBaronCoefMajoration.FlatAppearance.BorderSize = 0
        Me.BtnHlpBaronCoefMajoration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpBaronCoefMajoration.Image = My.Resources.Resources.aide
        Me.BtnHlpBaronCoefMajoration.Location = New System.Drawing.Point(320, 48)
        Me.BtnHlpBaronCoefMajoration.Name = "BtnHlpBaronCoefMajoration"
        Me.BtnHlpBaronCoefMajoration.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpBaronCoefMajoration.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.BtnHlpBaronCoefMajoration, "Cliquez pour afficher l'aide")
        Me.BtnHlpBaronCoefMajoration.UseVisualStyleBackColor = True
        '
        'BtnReinit
        '
        Me.BtnReinit.Location = New System.Drawing.Point(12, 434)
        Me.BtnReinit.Name = "BtnReinit"
        Me.BtnReinit.Size = New System.Drawing.Size(120, 25)
        Me.BtnReinit.TabIndex = 1
        Me.BtnReinit.Text = "Réinitialisation"
        Me.ToolTip1.SetToolTip(Me.BtnReinit, "Cliquez pour revenir aux valeurs par défaut")
        Me.BtnReinit.UseVisualStyleBackColor = True
        '
        'BtnSauvegarde
        '
        Me.BtnSauvegarde.Image = My.Resources.Resources.data
        Me.BtnSauvegarde.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSauvegarde.Location = New System.Drawing.Point(260, 434)
        Me.BtnSauvegarde.Name = "BtnSauvegarde"
        Me.BtnSauvegarde.Size = New System.Drawing.Size(120, 25)
        Me.BtnSauvegarde.TabIndex = 2
        Me.BtnSauvegarde.Text = "      Sauvegarde"
        Me.ToolTip1.SetToolTip(Me.BtnSauvegarde, "Cliquez pour enregistrer ces valeurs dans le fichier de configuration")
        Me.BtnSauvegarde.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Image = My.Resources.Resources.valider
        Me.BtnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOK.Location = New System.Drawing.Point(395, 434)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(100, 25)
        Me.BtnOK.TabIndex = 3
        Me.BtnOK.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.BtnOK, "Cliquez pour valider et quitter le formulaire")
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'BtnQuit
        '
        Me.BtnQuit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnQuit.Image = My.Resources.Resources.delete
        Me.BtnQuit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnQuit.Location = New System.Drawing.Point(510, 434)
        Me.BtnQuit.Name = "BtnQuit"
        Me.BtnQuit.Size = New System.Drawing.Size(110, 25)
        Me.BtnQuit.TabIndex = 4
        Me.BtnQuit.Text = "    Quitter"
        Me.ToolTip1.SetToolTip(Me.BtnQuit, "Cliquez pour quitter le formulaire sans valider les données affichées")
        Me.BtnQuit.UseVisualStyleBackColor = True
        '
        'EP1
        '
        Me.EP1.ContainerControl = Me
        '
        'frmConfig
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnQuit
        Me.ClientSize = New System.Drawing.Size(644, 471)
        Me.Controls.Add(Me.BtnQuit)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.BtnSauvegarde)
        Me.Controls.Add(Me.BtnReinit)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuration du logiciel"
        Me.TabControl1.ResumeLayout(False)
        Me.TbGeneral.ResumeLayout(False)
        Me.TbGeneral.PerformLayout()
        Me.GbDonnees.ResumeLayout(False)
        Me.GbDonnees.PerformLayout()
        Me.GbResult.ResumeLayout(False)
        Me.GbResult.PerformLayout()
        Me.TbEdit.ResumeLayout(False)
        Me.TbEdit.PerformLayout()
        Me.TbBeton.ResumeLayout(False)
        Me.TbBeton.PerformLayout()
        Me.TbSable.ResumeLayout(False)
        Me.TbSable.PerformLayout()
        Me.GbForme2.ResumeLayout(False)
        Me.GbForme2.PerformLayout()
        Me.TbGravillon.ResumeLayout(False)
        Me.TbGravillon.PerformLayout()
        Me.GBoxTypeSable.ResumeLayout(False)
        Me.GBoxTypeSable.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TbCiment.ResumeLayout(False)
        Me.TbCiment.PerformLayout()
        Me.TbFormulationDreux.ResumeLayout(False)
        Me.TbFormulationDreux.PerformLayout()
        Me.TbFormulationBaronOllivier.ResumeLayout(False)
        Me.TbFormulationBaronOllivier.PerformLayout()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnReinit As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents EP1 As ErrorProvider
    Friend WithEvents BtnSauvegarde As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents BtnQuit As Button
    Friend WithEvents BtnOK As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TbGeneral As TabPage
    Friend WithEvents TxtChantier As TextBox
    Friend WithEvents TxtRedacteur As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents LblRedacteur As Label
    Friend WithEvents GbDonnees As GroupBox
    Friend WithEvents BtnDataModif As Button
    Friend WithEvents LblData As Label
    Friend WithEvents RbtndataPerso As RadioButton
    Friend WithEvents RbtnDatadefaut As RadioButton
    Friend WithEvents GbResult As GroupBox
    Friend WithEvents BtnResultModif As Button
    Friend WithEvents LblResult As Label
    Friend WithEvents RbtnResultPerso As RadioButton
    Friend WithEvents RbtnResultDefaut As RadioButton
    Friend WithEvents TbEdit As TabPage
    Friend WithEvents RbtnWordPad As RadioButton
    Friend WithEvents Label13 As Label
    Friend WithEvents RbtnWord As RadioButton
    Friend WithEvents RbtnEditeurInterne As RadioButton
    Friend WithEvents TbBeton As TabPage
    Friend WithEvents TxtFactMajorationFc28 As TextBox
    Friend WithEvents LblCoefMajoration As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents CbFormulation As ComboBox
    Friend WithEvents CbEN206 As ComboBox
    Friend WithEvents CbConsistance As ComboBox
    Friend WithEvents CbVibration As ComboBox
    Friend WithEvents LblVibration As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TbSable As TabPage
    Friend WithEvents TbGravillon As TabPage
    Friend WithEvents Label7 As Label
    Friend WithEvents btnHlpDensiteSecheSable As Button
    Friend WithEvents Label16 As Label
    Friend WithEvents TxtDensiteSecheSable As TextBox
    Friend WithEvents LblDensiteSeche As Label
    Friend WithEvents BtnHlpHumiditeSable As Button
    Friend WithEvents LblHumidite1Pourcent As Label
    Friend WithEvents TxtHumiditeSable As TextBox
    Friend WithEvents LblHumidite1 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents btnHlpDensiteSecheGravillon As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents TxtDensiteSecheGravillon As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents BtnHlpHumiditeGravillon As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents TxtHumiditeGravillon As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents BtnHlpFormulation As Button
    Friend WithEvents TbCiment As TabPage
    Friend WithEvents BtnHlpCoefMajoration As Button
    Friend WithEvents BtnHlpResistanceCompression As Button
    Friend WithEvents TxtFc As TextBox
    Friend WithEvents LblFcMpa As Label
    Friend WithEvents TxtClasseVrai525 As TextBox
    Friend WithEvents TxtClasseVrai425 As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents BtnHlpClasseVraiCiment As Button
    Friend WithEvents LblClasseVraiMPa As Label
    Friend WithEvents TxtClasseVrai325 As TextBox
    Friend WithEvents BtnHlpCimentCaractéristique As Button
    Friend WithEvents Label21 As Label
    Friend WithEvents BtnHlpVibration As Button
    Friend WithEvents BtnHlpOuvrabilite As Button
    Friend WithEvents TbFormulationDreux As TabPage
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents BtnHllpConsistance As Button
    Friend WithEvents TxtConsistancePlastiqueFerme As TextBox
    Friend WithEvents TxtConsistancePlastiqueMolle As TextBox
    Friend WithEvents CbSousClasse As ComboBox
    Friend WithEvents CbClasse As ComboBox
    Friend WithEvents LblSousClasse As Label
    Friend WithEvents LblClasse As Label
    Friend WithEvents CbType As ComboBox
    Friend WithEvents Label30 As Label
    Friend WithEvents BtnHlpDensite As Button
    Friend WithEvents Label31 As Label
    Friend WithEvents TxtDensiteCiment As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents BtnHlpAddition As Button
    Friend WithEvents Label33 As Label
    Friend WithEvents TxtkFS As TextBox
    Friend WithEvents TxtkLV As TextBox
    Friend WithEvents TxtkCV As TextBox
    Friend WithEvents Txtksiliceuse As TextBox
    Friend WithEvents TxtkMetakaolin As TextBox
    Friend WithEvents TxtkcalcaireCatB As TextBox
    Friend WithEvents TxtkcalcaireCatA As TextBox
    Friend WithEvents LlbFMetakaolin As Label
    Friend WithEvents TxtFMetakaolin As TextBox
    Friend WithEvents LblFcalcaireCatB As Label
    Friend WithEvents TxtFcalcaireCatB As TextBox
    Friend WithEvents lblFFS As Label
    Friend WithEvents TxtFFS As TextBox
    Friend WithEvents LblFLV As Label
    Friend WithEvents TxtFLV As TextBox
    Friend WithEvents LblFCV As Label
    Friend WithEvents TxtFCV As TextBox
    Friend WithEvents LblFsiliceuse As Label
    Friend WithEvents TxtFsiliceuse As TextBox
    Friend WithEvents LblFcalcaireCatA As Label
    Friend WithEvents TxtFcalcaireCatA As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents TbFormulationBaronOllivier As TabPage
    Friend WithEvents BtnHlpBaronCoefMajoration As Button
    Friend WithEvents TxtBaron_kTableauD As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents BtnHlpFines As Button
    Friend WithEvents Label42 As Label
    Friend WithEvents TxtFines As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents GbForme2 As GroupBox
    Friend WithEvents btnHlpFormeSable As Button
    Friend WithEvents RbtnConcasseSable As RadioButton
    Friend WithEvents RbtnRouleSable As RadioButton
    Friend WithEvents TxtDmSable As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents TxtdSable As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents TxtNomSable As TextBox
    Friend WithEvents Label47 As Label
    Friend WithEvents BtnHlpWabsSable As Button
    Friend WithEvents LblWabs2Pourcent As Label
    Friend WithEvents TxtWabsSable As TextBox
    Friend WithEvents LblWabs2 As Label
    Friend WithEvents CbRefusSable As ComboBox
    Friend WithEvents Label49 As Label
    Friend WithEvents TxtMfCible As TextBox
    Friend WithEvents Label48 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents BtnHlpWabsGravillon As Button
    Friend WithEvents LblWabs1Pourcent As Label
    Friend WithEvents TxtWabsGravillon As TextBox
    Friend WithEvents LblWabs1 As Label
    Friend WithEvents TxtDmGravillon As TextBox
    Friend WithEvents Label51 As Label
    Friend WithEvents TxtdGravillon As TextBox
    Friend WithEvents Label52 As Label
    Friend WithEvents TxtNomGravillon As TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents GBoxTypeSable As GroupBox
    Friend WithEvents BtnHlpTypeGravillon As Button
    Friend WithEvents RbtnRouleGravillon As RadioButton
    Friend WithEvents RBtnConcasseGravillon As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents LblQualiteGranulat As Label
    Friend WithEvents CbQualiteGranulat As ComboBox
    Friend WithEvents BtnHlpQualiteGravillon As Button
    Friend WithEvents CbPetrographie As ComboBox
    Friend WithEvents LblPetrographie As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents CbRefusGravillon As ComboBox
    Friend WithEvents BtnAffichageClasseExposition As Button
    Friend WithEvents BtnHlpExigenceEN206 As Button
    Friend WithEvents ChkbExigenceEN206 As CheckBox
    Friend WithEvents LblOuvrabilite_cm As Label
    Friend WithEvents CbFc28 As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtAide_Hauteur As TextBox
    Friend WithEvents TxtAide_Largeur As TextBox
    Friend WithEvents lblDimAide As Label
End Class
