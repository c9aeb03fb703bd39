<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCiment_Fines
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
        Me.GbCiment = New System.Windows.Forms.GroupBox()
        Me.LblType = New System.Windows.Forms.Label()
        Me.CbType = New System.Windows.Forms.ComboBox()
        Me.LblClasse = New System.Windows.Forms.Label()
        Me.CbClasse = New System.Windows.Forms.ComboBox()
        Me.LblSousClasse = New System.Windows.Forms.Label()
        Me.CbSousClasse = New System.Windows.Forms.ComboBox()
        Me.BtnHlpType = New System.Windows.Forms.Button()
        Me.LblClasseResistance = New System.Windows.Forms.Label()
        Me.CbClasseResistance = New System.Windows.Forms.ComboBox()
        Me.LblPrise = New System.Windows.Forms.Label()
        Me.CbPrise = New System.Windows.Forms.ComboBox()
        Me.LblFcE = New System.Windows.Forms.Label()
        Me.TxtFcE = New System.Windows.Forms.TextBox()
        Me.LblFcEMPa = New System.Windows.Forms.Label()
        Me.BtnHlpFcE = New System.Windows.Forms.Button()
        Me.LblDensite = New System.Windows.Forms.Label()
        Me.TxtDensite = New System.Windows.Forms.TextBox()
        Me.LblDensiteT = New System.Windows.Forms.Label()
        Me.BtnHlpDensite = New System.Windows.Forms.Button()
        Me.GbAddition = New System.Windows.Forms.GroupBox()
        Me.LblAddition = New System.Windows.Forms.Label()
        Me.CbAddition = New System.Windows.Forms.ComboBox()
        Me.BtnHlpAddition = New System.Windows.Forms.Button()
        Me.PnlAddition = New System.Windows.Forms.Panel()
        Me.LblMV = New System.Windows.Forms.Label()
        Me.TxtMV = New System.Windows.Forms.TextBox()
        Me.LblMVT = New System.Windows.Forms.Label()
        Me.LblK = New System.Windows.Forms.Label()
        Me.TxtK = New System.Windows.Forms.TextBox()
        Me.ChkbComplementFines = New System.Windows.Forms.CheckBox()
        Me.BtnHlpComplementFines = New System.Windows.Forms.Button()
        Me.ChkbQImpose = New System.Windows.Forms.CheckBox()
        Me.TxtQuantiteImpose = New System.Windows.Forms.TextBox()
        Me.LblQuantiteKg = New System.Windows.Forms.Label()
        Me.BtnHlpQImpose = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.BtnAnnuler = New System.Windows.Forms.Button()
        Me.EP1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GbCiment.SuspendLayout()
        Me.GbAddition.SuspendLayout()
        Me.PnlAddition.SuspendLayout()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GbCiment
        '
        Me.GbCiment.Controls.Add(Me.BtnHlpDensite)
        Me.GbCiment.Controls.Add(Me.LblDensiteT)
        Me.GbCiment.Controls.Add(Me.TxtDensite)
        Me.GbCiment.Controls.Add(Me.LblDensite)
        Me.GbCiment.Controls.Add(Me.BtnHlpFcE)
        Me.GbCiment.Controls.Add(Me.LblFcEMPa)
        Me.GbCiment.Controls.Add(Me.TxtFcE)
        Me.GbCiment.Controls.Add(Me.LblFcE)
        Me.GbCiment.Controls.Add(Me.CbPrise)
        Me.GbCiment.Controls.Add(Me.LblPrise)
        Me.GbCiment.Controls.Add(Me.CbClasseResistance)
        Me.GbCiment.Controls.Add(Me.LblClasseResistance)
        Me.GbCiment.Controls.Add(Me.BtnHlpType)
        Me.GbCiment.Controls.Add(Me.CbSousClasse)
        Me.GbCiment.Controls.Add(Me.LblSousClasse)
        Me.GbCiment.Controls.Add(Me.CbClasse)
        Me.GbCiment.Controls.Add(Me.LblClasse)
        Me.GbCiment.Controls.Add(Me.CbType)
        Me.GbCiment.Controls.Add(Me.LblType)
        Me.GbCiment.Location = New System.Drawing.Point(12, 12)
        Me.GbCiment.Name = "GbCiment"
        Me.GbCiment.Size = New System.Drawing.Size(536, 170)
        Me.GbCiment.TabIndex = 0
        Me.GbCiment.TabStop = False
        Me.GbCiment.Text = "Ciment :"
        '
        'LblType
        '
        Me.LblType.AutoSize = True
        Me.LblType.Location = New System.Drawing.Point(15, 28)
        Me.LblType.Name = "LblType"
        Me.LblType.Size = New System.Drawing.Size(37, 13)
        Me.LblType.TabIndex = 0
        Me.LblType.Text = "Type :"
        '
        'CbType
        '
        Me.CbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbType.FormattingEnabled = True
        Me.CbType.Items.AddRange(New Object() {"CEM I", "CEM II", "CEM III"})
        Me.CbType.Location = New System.Drawing.Point(135, 25)
        Me.CbType.Name = "CbType"
        Me.CbType.Size = New System.Drawing.Size(75, 21)
        Me.CbType.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.CbType, "Type du ciment")
        '
        'LblClasse
        '
        Me.LblClasse.AutoSize = True
        Me.LblClasse.Location = New System.Drawing.Point(225, 28)
        Me.LblClasse.Name = "LblClasse"
        Me.LblClasse.Size = New System.Drawing.Size(54, 13)
        Me.LblClasse.TabIndex = 2
        Me.LblClasse.Text = "Clinker :"
        '
        'CbClasse
        '
        Me.CbClasse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbClasse.FormattingEnabled = True
        Me.CbClasse.Location = New System.Drawing.Point(280, 25)
        Me.CbClasse.Name = "CbClasse"
        Me.CbClasse.Size = New System.Drawing.Size(45, 21)
        Me.CbClasse.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.CbClasse, "Teneur en clinker : sous-type A, B ou C")
        '
        'LblSousClasse
        '
        Me.LblSousClasse.AutoSize = True
        Me.LblSousClasse.Location = New System.Drawing.Point(340, 28)
        Me.LblSousClasse.Name = "LblSousClasse"
        Me.LblSousClasse.Size = New System.Drawing.Size(76, 13)
        Me.LblSousClasse.TabIndex = 4
        Me.LblSousClasse.Text = "Constituant :"
        '
        'CbSousClasse
        '
        Me.CbSousClasse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbSousClasse.FormattingEnabled = True
        Me.CbSousClasse.Items.AddRange(New Object() {"S", "D", "P", "Q", "V", "W", "T", "L", "LL"})
        Me.CbSousClasse.Location = New System.Drawing.Point(415, 25)
        Me.CbSousClasse.Name = "CbSousClasse"
        Me.CbSousClasse.Size = New System.Drawing.Size(50, 21)
        Me.CbSousClasse.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.CbSousClasse, "Deuxième constituant principal du ciment")
        '
        'BtnHlpType
        '
        Me.BtnHlpType.AutoSize = True
        Me.BtnHlpType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpType.FlatAppearance.BorderSize = 0
        Me.BtnHlpType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpType.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpType.Image = My.Resources.Resources.aide
        Me.BtnHlpType.Location = New System.Drawing.Point(475, 23)
        Me.BtnHlpType.Name = "BtnHlpType"
        Me.BtnHlpType.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpType.TabIndex = 6
        Me.BtnHlpType.Tag = "20"
        Me.ToolTip1.SetToolTip(Me.BtnHlpType, "Cliquez pour afficher l'aide")
        Me.BtnHlpType.UseVisualStyleBackColor = True
        '
        'LblClasseResistance
        '
        Me.LblClasseResistance.AutoSize = True
        Me.LblClasseResistance.Location = New System.Drawing.Point(15, 63)
        Me.LblClasseResistance.Name = "LblClasseResistance"
        Me.LblClasseResistance.Size = New System.Drawing.Size(127, 13)
        Me.LblClasseResistance.TabIndex = 7
        Me.LblClasseResistance.Text = "Classe de résistance :"
        '
        'CbClasseResistance
        '
        Me.CbClasseResistance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbClasseResistance.FormattingEnabled = True
        Me.CbClasseResistance.Items.AddRange(New Object() {"32,5", "42,5", "52,5"})
        Me.CbClasseResistance.Location = New System.Drawing.Point(135, 60)
        Me.CbClasseResistance.Name = "CbClasseResistance"
        Me.CbClasseResistance.Size = New System.Drawing.Size(75, 21)
        Me.CbClasseResistance.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.CbClasseResistance, "Classe de résistance normale du ciment")
        '
        'LblPrise
        '
        Me.LblPrise.AutoSize = True
        Me.LblPrise.Location = New System.Drawing.Point(225, 63)
        Me.LblPrise.Name = "LblPrise"
        Me.LblPrise.Size = New System.Drawing.Size(43, 13)
        Me.LblPrise.TabIndex = 9
        Me.LblPrise.Text = "Prise :"
        '
        'CbPrise
        '
        Me.CbPrise.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbPrise.FormattingEnabled = True
        Me.CbPrise.Items.AddRange(New Object() {"N - normale", "R - rapide"})
        Me.CbPrise.Location = New System.Drawing.Point(280, 60)
        Me.CbPrise.Name = "CbPrise"
        Me.CbPrise.Size = New System.Drawing.Size(110, 21)
        Me.CbPrise.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.CbPrise, "Résistance à court terme : N ordinaire, R élevée")
        '
        'LblFcE
        '
        Me.LblFcE.AutoSize = True
        Me.LblFcE.Location = New System.Drawing.Point(15, 98)
        Me.LblFcE.Name = "LblFcE"
        Me.LblFcE.Size = New System.Drawing.Size(104, 13)
        Me.LblFcE.TabIndex = 11
        Me.LblFcE.Text = "Classe vraie FcE :"
        '
        'TxtFcE
        '
        Me.TxtFcE.Location = New System.Drawing.Point(135, 95)
        Me.TxtFcE.Name = "TxtFcE"
        Me.TxtFcE.Size = New System.Drawing.Size(60, 20)
        Me.TxtFcE.TabIndex = 12
        Me.TxtFcE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtFcE, "Classe vraie du ciment à 28 jours, de 30 à 70 MPa")
        '
        'LblFcEMPa
        '
        Me.LblFcEMPa.AutoSize = True
        Me.LblFcEMPa.Location = New System.Drawing.Point(200, 98)
        Me.LblFcEMPa.Name = "LblFcEMPa"
        Me.LblFcEMPa.Size = New System.Drawing.Size(20, 13)
        Me.LblFcEMPa.TabIndex = 13
        Me.LblFcEMPa.Text = "MPa"
        '
        'BtnHlpFcE
        '
        Me.BtnHlpFcE.AutoSize = True
        Me.BtnHlpFcE.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpFcE.FlatAppearance.BorderSize = 0
        Me.BtnHlpFcE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpFcE.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpFcE.Image = My.Resources.Resources.aide
        Me.BtnHlpFcE.Location = New System.Drawing.Point(235, 93)
        Me.BtnHlpFcE.Name = "BtnHlpFcE"
        Me.BtnHlpFcE.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpFcE.TabIndex = 14
        Me.BtnHlpFcE.Tag = "13"
        Me.ToolTip1.SetToolTip(Me.BtnHlpFcE, "Cliquez pour afficher l'aide")
        Me.BtnHlpFcE.UseVisualStyleBackColor = True
        '
        'LblDensite
        '
        Me.LblDensite.AutoSize = True
        Me.LblDensite.Location = New System.Drawing.Point(15, 133)
        Me.LblDensite.Name = "LblDensite"
        Me.LblDensite.Size = New System.Drawing.Size(54, 13)
        Me.LblDensite.TabIndex = 15
        Me.LblDensite.Text = "Densité :"
        '
        'TxtDensite
        '
        Me.TxtDensite.Location = New System.Drawing.Point(135, 130)
        Me.TxtDensite.Name = "TxtDensite"
        Me.TxtDensite.Size = New System.Drawing.Size(60, 20)
        Me.TxtDensite.TabIndex = 16
        Me.TxtDensite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtDensite, "Densité (masse volumique absolue) du ciment")
        '
        'LblDensiteT
        '
        Me.LblDensiteT.AutoSize = True
        Me.LblDensiteT.Location = New System.Drawing.Point(200, 133)
        Me.LblDensiteT.Name = "LblDensiteT"
        Me.LblDensiteT.Size = New System.Drawing.Size(26, 13)
        Me.LblDensiteT.TabIndex = 17
        Me.LblDensiteT.Text = "T/m3"
        '
        'BtnHlpDensite
        '
        Me.BtnHlpDensite.AutoSize = True
        Me.BtnHlpDensite.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpDensite.FlatAppearance.BorderSize = 0
        Me.BtnHlpDensite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpDensite.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpDensite.Image = My.Resources.Resources.aide
        Me.BtnHlpDensite.Location = New System.Drawing.Point(235, 128)
        Me.BtnHlpDensite.Name = "BtnHlpDensite"
        Me.BtnHlpDensite.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpDensite.TabIndex = 18
        Me.BtnHlpDensite.Tag = "14"
        Me.ToolTip1.SetToolTip(Me.BtnHlpDensite, "Cliquez pour afficher l'aide")
        Me.BtnHlpDensite.UseVisualStyleBackColor = True
        '
        'GbAddition
        '
        Me.GbAddition.Controls.Add(Me.PnlAddition)
        Me.GbAddition.Controls.Add(Me.BtnHlpAddition)
        Me.GbAddition.Controls.Add(Me.CbAddition)
        Me.GbAddition.Controls.Add(Me.LblAddition)
        Me.GbAddition.Location = New System.Drawing.Point(12, 192)
        Me.GbAddition.Name = "GbAddition"
        Me.GbAddition.Size = New System.Drawing.Size(536, 175)
        Me.GbAddition.TabIndex = 1
        Me.GbAddition.TabStop = False
        Me.GbAddition.Text = "Addition :"
        '
        'LblAddition
        '
        Me.LblAddition.AutoSize = True
        Me.LblAddition.Location = New System.Drawing.Point(15, 28)
        Me.LblAddition.Name = "LblAddition"
        Me.LblAddition.Size = New System.Drawing.Size(60, 13)
        Me.LblAddition.TabIndex = 0
        Me.LblAddition.Text = "Addition :"
        '
        'CbAddition
        '
        Me.CbAddition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbAddition.FormattingEnabled = True
        Me.CbAddition.Items.AddRange(New Object() {"Aucune addition", "Addition calcaire de catégorie A", "Addition calcaire de catégorie B", "Cendre volante siliceuse", "Laitier moulu", "Fumée de silice", "Addition siliceuse de minéralogie QZ", "Métakaolin de type A"})
        Me.CbAddition.Location = New System.Drawing.Point(135, 25)
        Me.CbAddition.Name = "CbAddition"
        Me.CbAddition.Size = New System.Drawing.Size(290, 21)
        Me.CbAddition.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.CbAddition, "Addition minérale entrant dans la composition du béton")
        '
        'BtnHlpAddition
        '
        Me.BtnHlpAddition.AutoSize = True
        Me.BtnHlpAddition.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpAddition.FlatAppearance.BorderSize = 0
        Me.BtnHlpAddition.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpAddition.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpAddition.Image = My.Resources.Resources.aide
        Me.BtnHlpAddition.Location = New System.Drawing.Point(435, 23)
        Me.BtnHlpAddition.Name = "BtnHlpAddition"
        Me.BtnHlpAddition.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpAddition.TabIndex = 2
        Me.BtnHlpAddition.Tag = "21"
        Me.ToolTip1.SetToolTip(Me.BtnHlpAddition, "Cliquez pour afficher l'aide")
        Me.BtnHlpAddition.UseVisualStyleBackColor = True
        '
        'PnlAddition
        '
        Me.PnlAddition.Controls.Add(Me.BtnHlpQImpose)
        Me.PnlAddition.Controls.Add(Me.LblQuantiteKg)
        Me.PnlAddition.Controls.Add(Me.TxtQuantiteImpose)
        Me.PnlAddition.Controls.Add(Me.ChkbQImpose)
        Me.PnlAddition.Controls.Add(Me.BtnHlpComplementFines)
        Me.PnlAddition.Controls.Add(Me.ChkbComplementFines)
        Me.PnlAddition.Controls.Add(Me.TxtK)
        Me.PnlAddition.Controls.Add(Me.LblK)
        Me.PnlAddition.Controls.Add(Me.LblMVT)
        Me.PnlAddition.Controls.Add(Me.TxtMV)
        Me.PnlAddition.Controls.Add(Me.LblMV)
        Me.PnlAddition.Location = New System.Drawing.Point(6, 55)
        Me.PnlAddition.Name = "PnlAddition"
        Me.PnlAddition.Size = New System.Drawing.Size(524, 112)
        Me.PnlAddition.TabIndex = 3
        '
        'LblMV
        '
        Me.LblMV.AutoSize = True
        Me.LblMV.Location = New System.Drawing.Point(9, 8)
        Me.LblMV.Name = "LblMV"
        Me.LblMV.Size = New System.Drawing.Size(99, 13)
        Me.LblMV.TabIndex = 0
        Me.LblMV.Text = "Masse volumique :"
        '
        'TxtMV
        '
        Me.TxtMV.Location = New System.Drawing.Point(129, 5)
        Me.TxtMV.Name = "TxtMV"
        Me.TxtMV.Size = New System.Drawing.Size(60, 20)
        Me.TxtMV.TabIndex = 1
        Me.TxtMV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtMV, "Masse volumique de l'addition")
        '
        'LblMVT
        '
        Me.LblMVT.AutoSize = True
        Me.LblMVT.Location = New System.Drawing.Point(194, 8)
        Me.LblMVT.Name = "LblMVT"
        Me.LblMVT.Size = New System.Drawing.Size(26, 13)
        Me.LblMVT.TabIndex = 2
        Me.LblMVT.Text = "T/m3"
        '
        'LblK
        '
        Me.LblK.AutoSize = True
        Me.LblK.Location = New System.Drawing.Point(260, 8)
        Me.LblK.Name = "LblK"
        Me.LblK.Size = New System.Drawing.Size(88, 13)
        Me.LblK.TabIndex = 3
        Me.LblK.Text = "Coefficient k :"
        '
        'TxtK
        '
        Me.TxtK.Location = New System.Drawing.Point(345, 5)
        Me.TxtK.Name = "TxtK"
        Me.TxtK.Size = New System.Drawing.Size(60, 20)
        Me.TxtK.TabIndex = 4
        Me.TxtK.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtK, "Coefficient de prise en compte k de l'addition")
        '
        'ChkbComplementFines
        '
        Me.ChkbComplementFines.AutoSize = True
        Me.ChkbComplementFines.Location = New System.Drawing.Point(12, 42)
        Me.ChkbComplementFines.Name = "ChkbComplementFines"
        Me.ChkbComplementFines.Size = New System.Drawing.Size(181, 17)
        Me.ChkbComplementFines.TabIndex = 5
        Me.ChkbComplementFines.Text = "Addition en complément des fines"
        Me.ToolTip1.SetToolTip(Me.ChkbComplementFines, "A cocher si l'addition ne sert qu'à compléter le volume de fines")
        Me.ChkbComplementFines.UseVisualStyleBackColor = True
        '
        'BtnHlpComplementFines
        '
        Me.BtnHlpComplementFines.AutoSize = True
        Me.BtnHlpComplementFines.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpComplementFines.FlatAppearance.BorderSize = 0
        Me.BtnHlpComplementFines.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpComplementFines.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpComplementFines.Image = My.Resources.Resources.aide
        Me.BtnHlpComplementFines.Location = New System.Drawing.Point(223, 38)
        Me.BtnHlpComplementFines.Name = "BtnHlpComplementFines"
        Me.BtnHlpComplementFines.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpComplementFines.TabIndex = 6
        Me.BtnHlpComplementFines.Tag = "35"
        Me.ToolTip1.SetToolTip(Me.BtnHlpComplementFines, "Cliquez pour afficher l'aide")
        Me.BtnHlpComplementFines.UseVisualStyleBackColor = True
        '
        'ChkbQImpose
        '
        Me.ChkbQImpose.AutoSize = True
        Me.ChkbQImpose.Location = New System.Drawing.Point(12, 78)
        Me.ChkbQImpose.Name = "ChkbQImpose"
        Me.ChkbQImpose.Size = New System.Drawing.Size(114, 17)
        Me.ChkbQImpose.TabIndex = 7
        Me.ChkbQImpose.Text = "Quantité imposée :"
        Me.ToolTip1.SetToolTip(Me.ChkbQImpose, "A cocher pour imposer la quantité d'addition")
        Me.ChkbQImpose.UseVisualStyleBackColor = True
        '
        'TxtQuantiteImpose
        '
        Me.TxtQuantiteImpose.Location = New System.Drawing.Point(129, 76)
        Me.TxtQuantiteImpose.Name = "TxtQuantiteImpose"
        Me.TxtQuantiteImpose.Size = New System.Drawing.Size(60, 20)
        Me.TxtQuantiteImpose.TabIndex = 8
        Me.TxtQuantiteImpose.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtQuantiteImpose, "Quantité d'addition imposée")
        '
        'LblQuantiteKg
        '
        Me.LblQuantiteKg.AutoSize = True
        Me.LblQuantiteKg.Location = New System.Drawing.Point(194, 79)
        Me.LblQuantiteKg.Name = "LblQuantiteKg"
        Me.LblQuantiteKg.Size = New System.Drawing.Size(32, 13)
        Me.LblQuantiteKg.TabIndex = 9
        Me.LblQuantiteKg.Text = "kg/m3"
        '
        'BtnHlpQImpose
        '
        Me.BtnHlpQImpose.AutoSize = True
        Me.BtnHlpQImpose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpQImpose.FlatAppearance.BorderSize = 0
        Me.BtnHlpQImpose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpQImpose.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpQImpose.Image = My.Resources.Resources.aide
        Me.BtnHlpQImpose.Location = New System.Drawing.Point(240, 74)
        Me.BtnHlpQImpose.Name = "BtnHlpQImpose"
        Me.BtnHlpQImpose.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpQImpose.TabIndex = 10
        Me.BtnHlpQImpose.Tag = "38"
        Me.ToolTip1.SetToolTip(Me.BtnHlpQImpose, "Cliquez pour afficher l'aide")
        Me.BtnHlpQImpose.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Image = My.Resources.Resources.valider
        Me.BtnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOK.Location = New System.Drawing.Point(198, 380)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(75, 25)
        Me.BtnOK.TabIndex = 2
        Me.BtnOK.Text = "   OK"
        Me.ToolTip1.SetToolTip(Me.BtnOK, "Cliquez pour valider et quitter le formulaire")
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Image = My.Resources.Resources.delete
        Me.BtnAnnuler.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAnnuler.Location = New System.Drawing.Point(288, 380)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(75, 25)
        Me.BtnAnnuler.TabIndex = 3
        Me.BtnAnnuler.Text = "     Annuler"
        Me.ToolTip1.SetToolTip(Me.BtnAnnuler, "Cliquez pour quitter le formulaire sans valider les données affichées")
        Me.BtnAnnuler.UseVisualStyleBackColor = True
        '
        'EP1
        '
        Me.EP1.ContainerControl = Me
        '
        'frmCiment_Fines
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(560, 417)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.GbAddition)
        Me.Controls.Add(Me.GbCiment)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmCiment_Fines"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ciment et Additions"
        Me.GbCiment.ResumeLayout(False)
        Me.GbCiment.PerformLayout()
        Me.GbAddition.ResumeLayout(False)
        Me.GbAddition.PerformLayout()
        Me.PnlAddition.ResumeLayout(False)
        Me.PnlAddition.PerformLayout()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GbCiment As GroupBox
    Friend WithEvents LblType As Label
    Friend WithEvents CbType As ComboBox
    Friend WithEvents LblClasse As Label
    Friend WithEvents CbClasse As ComboBox
    Friend WithEvents LblSousClasse As Label
    Friend WithEvents CbSousClasse As ComboBox
    Friend WithEvents BtnHlpType As Button
    Friend WithEvents LblClasseResistance As Label
    Friend WithEvents CbClasseResistance As ComboBox
    Friend WithEvents LblPrise As Label
    Friend WithEvents CbPrise As ComboBox
    Friend WithEvents LblFcE As Label
    Friend WithEvents TxtFcE As TextBox
    Friend WithEvents LblFcEMPa As Label
    Friend WithEvents BtnHlpFcE As Button
    Friend WithEvents LblDensite As Label
    Friend WithEvents TxtDensite As TextBox
    Friend WithEvents LblDensiteT As Label
    Friend WithEvents BtnHlpDensite As Button
    Friend WithEvents GbAddition As GroupBox
    Friend WithEvents LblAddition As Label
    Friend WithEvents CbAddition As ComboBox
    Friend WithEvents BtnHlpAddition As Button
    Friend WithEvents PnlAddition As Panel
    Friend WithEvents LblMV As Label
    Friend WithEvents TxtMV As TextBox
    Friend WithEvents LblMVT As Label
    Friend WithEvents LblK As Label
    Friend WithEvents TxtK As TextBox
    Friend WithEvents ChkbComplementFines As CheckBox
    Friend WithEvents BtnHlpComplementFines As Button
    Friend WithEvents ChkbQImpose As CheckBox
    Friend WithEvents TxtQuantiteImpose As TextBox
    Friend WithEvents LblQuantiteKg As Label
    Friend WithEvents BtnHlpQImpose As Button
    Friend WithEvents BtnOK As Button
    Friend WithEvents BtnAnnuler As Button
    Friend WithEvents EP1 As ErrorProvider
    Friend WithEvents ToolTip1 As ToolTip
End Class
