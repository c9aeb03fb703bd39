<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnrobage
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEnrobage))
        Me.GBExposition = New System.Windows.Forms.GroupBox()
        Me.ChkbX0 = New System.Windows.Forms.CheckBox()
        Me.GBChimique = New System.Windows.Forms.GroupBox()
        Me.ChkbSulfate = New System.Windows.Forms.CheckBox()
        Me.RbtnXa3 = New System.Windows.Forms.RadioButton()
        Me.RbtnXa2 = New System.Windows.Forms.RadioButton()
        Me.RbtnXa1 = New System.Windows.Forms.RadioButton()
        Me.GbGel = New System.Windows.Forms.GroupBox()
        Me.RbtnXf4 = New System.Windows.Forms.RadioButton()
        Me.RbtnXf3 = New System.Windows.Forms.RadioButton()
        Me.RbtnXf2 = New System.Windows.Forms.RadioButton()
        Me.RbtnXf1 = New System.Windows.Forms.RadioButton()
        Me.GbMer = New System.Windows.Forms.GroupBox()
        Me.RbtnXs3 = New System.Windows.Forms.RadioButton()
        Me.RbtnXs2 = New System.Windows.Forms.RadioButton()
        Me.RbtnXs1 = New System.Windows.Forms.RadioButton()
        Me.GbChlorure = New System.Windows.Forms.GroupBox()
        Me.RbtnXd3 = New System.Windows.Forms.RadioButton()
        Me.RbtnXd2 = New System.Windows.Forms.RadioButton()
        Me.RbtnXd1 = New System.Windows.Forms.RadioButton()
        Me.GbCarbo = New System.Windows.Forms.GroupBox()
        Me.RbtnXc4 = New System.Windows.Forms.RadioButton()
        Me.RbtnXc3 = New System.Windows.Forms.RadioButton()
        Me.RbtnXc2 = New System.Windows.Forms.RadioButton()
        Me.RbtnXc1 = New System.Windows.Forms.RadioButton()
        Me.BtnCalcul = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnHlpEnrobageProjet = New System.Windows.Forms.Button()
        Me.RbtnEN206_2004 = New System.Windows.Forms.RadioButton()
        Me.ChkbOuvrageBP = New System.Windows.Forms.CheckBox()
        Me.BtnAnnuler = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.BtnCeribFib = New System.Windows.Forms.Button()
        Me.RbtnEN206_2022 = New System.Windows.Forms.RadioButton()
        Me.TxtAffichage = New System.Windows.Forms.TextBox()
        Me.BtnEffacer = New System.Windows.Forms.Button()
        Me.GBExposition.SuspendLayout()
        Me.GBChimique.SuspendLayout()
        Me.GbGel.SuspendLayout()
        Me.GbMer.SuspendLayout()
        Me.GbChlorure.SuspendLayout()
        Me.GbCarbo.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBExposition
        '
        Me.GBExposition.Controls.Add(Me.ChkbX0)
        Me.GBExposition.Controls.Add(Me.GBChimique)
        Me.GBExposition.Controls.Add(Me.GbGel)
        Me.GBExposition.Controls.Add(Me.GbMer)
        Me.GBExposition.Controls.Add(Me.GbChlorure)
        Me.GBExposition.Controls.Add(Me.GbCarbo)
        Me.GBExposition.Location = New System.Drawing.Point(12, 12)
        Me.GBExposition.Name = "GBExposition"
        Me.GBExposition.Size = New System.Drawing.Size(976, 278)
        Me.GBExposition.TabIndex = 1
        Me.GBExposition.TabStop = False
        Me.GBExposition.Text = "Classe d'exposition :"
        '
        'ChkbX0
        '
        Me.ChkbX0.AutoSize = True
        Me.ChkbX0.Location = New System.Drawing.Point(12, 39)
        Me.ChkbX0.Name = "ChkbX0"
        Me.ChkbX0.Size = New System.Drawing.Size(229, 17)
        Me.ChkbX0.TabIndex = 348
        Me.ChkbX0.Text = "X0 - aucun risque d'attaque et de corrosion"
        Me.ChkbX0.UseVisualStyleBackColor = True
        '
        'GBChimique
        '
        Me.GBChimique.Controls.Add(Me.ChkbSulfate)
        Me.GBChimique.Controls.Add(Me.RbtnXa3)
        Me.GBChimique.Controls.Add(Me.RbtnXa2)
        Me.GBChimique.Controls.Add(Me.RbtnXa1)
        Me.GBChimique.Location = New System.Drawing.Point(12, 202)
        Me.GBChimique.Name = "GBChimique"
        Me.GBChimique.Size = New System.Drawing.Size(724, 51)
        Me.GBChimique.TabIndex = 7
        Me.GBChimique.TabStop = False
        Me.GBChimique.Text = "Attaques chimiques :"
        '
        'ChkbSulfate
        '
        Me.ChkbSulfate.AutoSize = True
        Me.ChkbSulfate.Location = New System.Drawing.Point(509, 19)
        Me.ChkbSulfate.Name = "ChkbSulfate"
        Me.ChkbSulfate.Size = New System.Drawing.Size(125, 17)
        Me.ChkbSulfate.TabIndex = 349
        Me.ChkbSulfate.Text = "Présence de sulfates"
        Me.ToolTip1.SetToolTip(Me.ChkbSulfate, "Classement en XA en raison de la présence de sulfates dans le sol")
        Me.ChkbSulfate.UseVisualStyleBackColor = True
        '
        'RbtnXa3
        '
        Me.RbtnXa3.AutoSize = True
        Me.RbtnXa3.Location = New System.Drawing.Point(358, 19)
        Me.RbtnXa3.Name = "RbtnXa3"
        Me.RbtnXa3.Size = New System.Drawing.Size(128, 17)
        Me.RbtnXa3.TabIndex = 6
        Me.RbtnXa3.TabStop = True
        Me.RbtnXa3.Text = "XA3 - forte agressivité"
        Me.RbtnXa3.UseVisualStyleBackColor = True
        '
        'RbtnXa2
        '
        Me.RbtnXa2.AutoSize = True
        Me.RbtnXa2.Location = New System.Drawing.Point(172, 19)
        Me.RbtnXa2.Name = "RbtnXa2"
        Me.RbtnXa2.Size = New System.Drawing.Size(148, 17)
        Me.RbtnXa2.TabIndex = 4
        Me.RbtnXa2.TabStop = True
        Me.RbtnXa2.Text = "XA2 - agressivité modérée"
        Me.RbtnXa2.UseVisualStyleBackColor = True
        '
        'RbtnXa1
        '
        Me.RbtnXa1.AutoSize = True
        Me.RbtnXa1.Location = New System.Drawing.Point(6, 19)
        Me.RbtnXa1.Name = "RbtnXa1"
        Me.RbtnXa1.Size = New System.Drawing.Size(132, 17)
        Me.RbtnXa1.TabIndex = 3
        Me.RbtnXa1.TabStop = True
        Me.RbtnXa1.Text = "XA1 - faible agressivité"
        Me.RbtnXa1.UseVisualStyleBackColor = True
        '
        'GbGel
        '
        Me.GbGel.Controls.Add(Me.RbtnXf4)
        Me.GbGel.Controls.Add(Me.RbtnXf3)
        Me.GbGel.Controls.Add(Me.RbtnXf2)
        Me.GbGel.Controls.Add(Me.RbtnXf1)
        Me.GbGel.Location = New System.Drawing.Point(12, 145)
        Me.GbGel.Name = "GbGel"
        Me.GbGel.Size = New System.Drawing.Size(958, 51)
        Me.GbGel.TabIndex = 6
        Me.GbGel.TabStop = False
        Me.GbGel.Text = "Attaque gel / dégel :"
        '
        'RbtnXf4
        '
        Me.RbtnXf4.AutoSize = True
        Me.RbtnXf4.Location = New System.Drawing.Point(719, 19)
        Me.RbtnXf4.Name = "RbtnXf4"
        Me.RbtnXf4.Size = New System.Drawing.Size(218, 17)
        Me.RbtnXf4.TabIndex = 9
        Me.RbtnXf4.TabStop = True
        Me.RbtnXf4.Text = "XF4 - saturation forte avec déverglaçage"
        Me.RbtnXf4.UseVisualStyleBackColor = True
        '
        'RbtnXf3
        '
        Me.RbtnXf3.AutoSize = True
        Me.RbtnXf3.Location = New System.Drawing.Point(492, 19)
        Me.RbtnXf3.Name = "RbtnXf3"
        Me.RbtnXf3.Size = New System.Drawing.Size(216, 17)
        Me.RbtnXf3.TabIndex = 8
        Me.RbtnXf3.TabStop = True
        Me.RbtnXf3.Text = "XF3 - saturation forte sans déverglaçage"
        Me.RbtnXf3.UseVisualStyleBackColor = True
        '
        'RbtnXf2
        '
        Me.RbtnXf2.AutoSize = True
        Me.RbtnXf2.Location = New System.Drawing.Point(248, 19)
        Me.RbtnXf2.Name = "RbtnXf2"
        Me.RbtnXf2.Size = New System.Drawing.Size(238, 17)
        Me.RbtnXf2.TabIndex = 7
        Me.RbtnXf2.TabStop = True
        Me.RbtnXf2.Text = "XF2 - saturation modérée avec déverglaçage"
        Me.RbtnXf2.UseVisualStyleBackColor = True
        '
        'RbtnXf1
        '
        Me.RbtnXf1.AutoSize = True
        Me.RbtnXf1.Location = New System.Drawing.Point(6, 19)
        Me.RbtnXf1.Name = "RbtnXf1"
        Me.RbtnXf1.Size = New System.Drawing.Size(236, 17)
        Me.RbtnXf1.TabIndex = 3
        Me.RbtnXf1.TabStop = True
        Me.RbtnXf1.Text = "XF1 - saturation modérée sans déverglaçage"
        Me.RbtnXf1.UseVisualStyleBackColor = True
        '
        'GbMer
        '
        Me.GbMer.Controls.Add(Me.RbtnXs3)
        Me.GbMer.Controls.Add(Me.RbtnXs2)
        Me.GbMer.Controls.Add(Me.RbtnXs1)
        Me.GbMer.Location = New System.Drawing.Point(547, 76)
        Me.GbMer.Name = "GbMer"
        Me.GbMer.Size = New System.Drawing.Size(422, 51)
        Me.GbMer.TabIndex = 5
        Me.GbMer.TabStop = False
        Me.GbMer.Text = "Corrosion induite par les chlorures présents dans l'eau de mer :"
        '
        'RbtnXs3
        '
        Me.RbtnXs3.AutoSize = True
        Me.RbtnXs3.Location = New System.Drawing.Point(209, 19)
        Me.RbtnXs3.Name = "RbtnXs3"
        Me.RbtnXs3.Size = New System.Drawing.Size(199, 17)
        Me.RbtnXs3.TabIndex = 6
        Me.RbtnXs3.TabStop = True
        Me.RbtnXs3.Text = "XS3 - Marnage, projections, embruns"
        Me.RbtnXs3.UseVisualStyleBackColor = True
        '
        'RbtnXs2
        '
        Me.RbtnXs2.AutoSize = True
        Me.RbtnXs2.Location = New System.Drawing.Point(106, 19)
        Me.RbtnXs2.Name = "RbtnXs2"
        Me.RbtnXs2.Size = New System.Drawing.Size(97, 17)
        Me.RbtnXs2.TabIndex = 4
        Me.RbtnXs2.TabStop = True
        Me.RbtnXs2.Text = "XS2 - Immergé "
        Me.RbtnXs2.UseVisualStyleBackColor = True
        '
        'RbtnXs1
        '
        Me.RbtnXs1.AutoSize = True
        Me.RbtnXs1.Location = New System.Drawing.Point(6, 19)
        Me.RbtnXs1.Name = "RbtnXs1"
        Me.RbtnXs1.Size = New System.Drawing.Size(94, 17)
        Me.RbtnXs1.TabIndex = 3
        Me.RbtnXs1.TabStop = True
        Me.RbtnXs1.Text = "XS1 - Air marin"
        Me.RbtnXs1.UseVisualStyleBackColor = True
        '
        'GbChlorure
        '
        Me.GbChlorure.Controls.Add(Me.RbtnXd3)
        Me.GbChlorure.Controls.Add(Me.RbtnXd2)
        Me.GbChlorure.Controls.Add(Me.RbtnXd1)
        Me.GbChlorure.Location = New System.Drawing.Point(12, 76)
        Me.GbChlorure.Name = "GbChlorure"
        Me.GbChlorure.Size = New System.Drawing.Size(518, 51)
        Me.GbChlorure.TabIndex = 4
        Me.GbChlorure.TabStop = False
        Me.GbChlorure.Text = "Corrosion induite par les chlorures :"
        '
        'RbtnXd3
        '
        Me.RbtnXd3.AutoSize = True
        Me.RbtnXd3.Location = New System.Drawing.Point(312, 19)
        Me.RbtnXd3.Name = "RbtnXd3"
        Me.RbtnXd3.Size = New System.Drawing.Size(196, 17)
        Me.RbtnXd3.TabIndex = 6
        Me.RbtnXd3.TabStop = True
        Me.RbtnXd3.Text = "XD3 - alternativement humide et sec"
        Me.RbtnXd3.UseVisualStyleBackColor = True
        '
        'RbtnXd2
        '
        Me.RbtnXd2.AutoSize = True
        Me.RbtnXd2.Location = New System.Drawing.Point(150, 19)
        Me.RbtnXd2.Name = "RbtnXd2"
        Me.RbtnXd2.Size = New System.Drawing.Size(156, 17)
        Me.RbtnXd2.TabIndex = 4
        Me.RbtnXd2.TabStop = True
        Me.RbtnXd2.Text = "XD2 - humide, rarement sec"
        Me.RbtnXd2.UseVisualStyleBackColor = True
        '
        'RbtnXd1
        '
        Me.RbtnXd1.AutoSize = True
        Me.RbtnXd1.Location = New System.Drawing.Point(6, 19)
        Me.RbtnXd1.Name = "RbtnXd1"
        Me.RbtnXd1.Size = New System.Drawing.Size(138, 17)
        Me.RbtnXd1.TabIndex = 3
        Me.RbtnXd1.TabStop = True
        Me.RbtnXd1.Text = "XD1 - humidité modérée"
        Me.RbtnXd1.UseVisualStyleBackColor = True
        '
        'GbCarbo
        '
        Me.GbCarbo.Controls.Add(Me.RbtnXc4)
        Me.GbCarbo.Controls.Add(Me.RbtnXc3)
        Me.GbCarbo.Controls.Add(Me.RbtnXc2)
        Me.GbCarbo.Controls.Add(Me.RbtnXc1)
        Me.GbCarbo.Location = New System.Drawing.Point(246, 19)
        Me.GbCarbo.Name = "GbCarbo"
        Me.GbCarbo.Size = New System.Drawing.Size(723, 51)
        Me.GbCarbo.TabIndex = 3
        Me.GbCarbo.TabStop = False
        Me.GbCarbo.Text = "Corrosion induite par la carbonatation :"
        '
        'RbtnXc4
        '
        Me.RbtnXc4.AutoSize = True
        Me.RbtnXc4.Location = New System.Drawing.Point(524, 19)
        Me.RbtnXc4.Name = "RbtnXc4"
        Me.RbtnXc4.Size = New System.Drawing.Size(195, 17)
        Me.RbtnXc4.TabIndex = 6
        Me.RbtnXc4.TabStop = True
        Me.RbtnXc4.Text = "XC4 - alternativement humide et sec"
        Me.RbtnXc4.UseVisualStyleBackColor = True
        '
        'RbtnXc3
        '
        Me.RbtnXc3.AutoSize = True
        Me.RbtnXc3.Location = New System.Drawing.Point(373, 19)
        Me.RbtnXc3.Name = "RbtnXc3"
        Me.RbtnXc3.Size = New System.Drawing.Size(145, 17)
        Me.RbtnXc3.TabIndex = 5
        Me.RbtnXc3.TabStop = True
        Me.RbtnXc3.Text = "XC3 - humididité modérée"
        Me.RbtnXc3.UseVisualStyleBackColor = True
        '
        'RbtnXc2
        '
        Me.RbtnXc2.AutoSize = True
        Me.RbtnXc2.Location = New System.Drawing.Point(212, 19)
        Me.RbtnXc2.Name = "RbtnXc2"
        Me.RbtnXc2.Size = New System.Drawing.Size(155, 17)
        Me.RbtnXc2.TabIndex = 4
        Me.RbtnXc2.TabStop = True
        Me.RbtnXc2.Text = "XC2 - humide, rarement sec"
        Me.RbtnXc2.UseVisualStyleBackColor = True
        '
        'RbtnXc1
        '
        Me.RbtnXc1.AutoSize = True
        Me.RbtnXc1.Location = New System.Drawing.Point(6, 19)
        Me.RbtnXc1.Name = "RbtnXc1"
        Me.RbtnXc1.Size = New System.Drawing.Size(200, 17)
        Me.RbtnXc1.TabIndex = 3
        Me.RbtnXc1.TabStop = True
        Me.RbtnXc1.Text = "XC1 - sec ou humide en permanence"
        Me.RbtnXc1.UseVisualStyleBackColor = True
        '
        'BtnCalcul
        '
        Me.BtnCalcul.BackColor = System.Drawing.SystemColors.Control
        Me.BtnCalcul.Image = CType(resources.GetObject("BtnCalcul.Image"), System.Drawing.Image)
        Me.BtnCalcul.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCalcul.Location = New System.Drawing.Point(662, 379)
        Me.BtnCalcul.Name = "BtnCalcul"
        Me.BtnCalcul.Size = New System.Drawing.Size(255, 31)
        Me.BtnCalcul.TabIndex = 112
        Me.BtnCalcul.Text = "Afficher les valeurs limites "
        Me.ToolTip1.SetToolTip(Me.BtnCalcul, "Afficher les valeurs limites découlant des classes d'exposition suivant l'EN206-1" & _
        "")
        Me.BtnCalcul.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(9, 303)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 13)
        Me.Label17.TabIndex = 343
        Me.Label17.Text = "Résultats :"
        '
        'BtnHlpEnrobageProjet
        '
        Me.BtnHlpEnrobageProjet.AutoSize = True
        Me.BtnHlpEnrobageProjet.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpEnrobageProjet.FlatAppearance.BorderSize = 0
        Me.BtnHlpEnrobageProjet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpEnrobageProjet.Image = CType(resources.GetObject("BtnHlpEnrobageProjet.Image"), System.Drawing.Image)
        Me.BtnHlpEnrobageProjet.Location = New System.Drawing.Point(82, 298)
        Me.BtnHlpEnrobageProjet.Name = "BtnHlpEnrobageProjet"
        Me.BtnHlpEnrobageProjet.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpEnrobageProjet.TabIndex = 348
        Me.ToolTip1.SetToolTip(Me.BtnHlpEnrobageProjet, "Cliquez pour afficher l'aide")
        Me.BtnHlpEnrobageProjet.UseVisualStyleBackColor = True
        '
        'RbtnEN206_2004
        '
        Me.RbtnEN206_2004.AutoSize = True
        Me.RbtnEN206_2004.Location = New System.Drawing.Point(662, 329)
        Me.RbtnEN206_2004.Name = "RbtnEN206_2004"
        Me.RbtnEN206_2004.Size = New System.Drawing.Size(233, 17)
        Me.RbtnEN206_2004.TabIndex = 349
        Me.RbtnEN206_2004.Text = "Exigences suivant EN206-1:2000 + A1 + A2"
        Me.ToolTip1.SetToolTip(Me.RbtnEN206_2004, "En 206-1 d'avril 2004 + amendement A1 d'avril 2005 + amendement A2 d'octobre 2005" & _
        "")
        Me.RbtnEN206_2004.UseVisualStyleBackColor = True
        '
        'ChkbOuvrageBP
        '
        Me.ChkbOuvrageBP.AutoSize = True
        Me.ChkbOuvrageBP.Location = New System.Drawing.Point(662, 304)
        Me.ChkbOuvrageBP.Name = "ChkbOuvrageBP"
        Me.ChkbOuvrageBP.Size = New System.Drawing.Size(171, 17)
        Me.ChkbOuvrageBP.TabIndex = 351
        Me.ChkbOuvrageBP.Text = "Ouvrage en béton précontraint"
        Me.ToolTip1.SetToolTip(Me.ChkbOuvrageBP, "A cocher si la classe d'exposition s'applique à un ouvrage en béton précontraint")
        Me.ChkbOuvrageBP.UseVisualStyleBackColor = True
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.BackColor = System.Drawing.SystemColors.Control
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnAnnuler.FlatAppearance.BorderSize = 2
        Me.BtnAnnuler.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnAnnuler.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnAnnuler.Image = My.Resources.Resources.delete
        Me.BtnAnnuler.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAnnuler.Location = New System.Drawing.Point(817, 518)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(100, 25)
        Me.BtnAnnuler.TabIndex = 353
        Me.BtnAnnuler.Text = "Annuler"
        Me.ToolTip1.SetToolTip(Me.BtnAnnuler, "Cliquez sur le bouton pour quitter le formulaire sans valider")
        Me.BtnAnnuler.UseVisualStyleBackColor = False
        '
        'BtnOK
        '
        Me.BtnOK.BackColor = System.Drawing.SystemColors.Control
        Me.BtnOK.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnOK.FlatAppearance.BorderSize = 2
        Me.BtnOK.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnOK.Image = CType(resources.GetObject("BtnOK.Image"), System.Drawing.Image)
        Me.BtnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOK.Location = New System.Drawing.Point(662, 518)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(100, 25)
        Me.BtnOK.TabIndex = 352
        Me.BtnOK.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.BtnOK, "Cliquez sur le bouton pour valider le formulaire et quitter")
        Me.BtnOK.UseVisualStyleBackColor = False
        '
        'BtnCeribFib
        '
        Me.BtnCeribFib.BackColor = System.Drawing.SystemColors.Control
        Me.BtnCeribFib.Image = My.Resources.Resources.aide
        Me.BtnCeribFib.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCeribFib.Location = New System.Drawing.Point(662, 418)
        Me.BtnCeribFib.Name = "BtnCeribFib"
        Me.BtnCeribFib.Size = New System.Drawing.Size(255, 31)
        Me.BtnCeribFib.TabIndex = 354
        Me.BtnCeribFib.Text = "Classes d'exposition suivant CERIB - FIB"
        Me.ToolTip1.SetToolTip(Me.BtnCeribFib, "Accès au document Les classes d’exposition - Aides à la prescription - Recommanda" & _
        "tions professionnelles - CERIB - FIB - Décembre 2009")
        Me.BtnCeribFib.UseVisualStyleBackColor = False
        '
        'RbtnEN206_2022
        '
        Me.RbtnEN206_2022.AutoSize = True
        Me.RbtnEN206_2022.Location = New System.Drawing.Point(662, 354)
        Me.RbtnEN206_2022.Name = "RbtnEN206_2022"
        Me.RbtnEN206_2022.Size = New System.Drawing.Size(232, 17)
        Me.RbtnEN206_2022.TabIndex = 350
        Me.RbtnEN206_2022.Text = "Exigences suivant EN206 : 2013 + A2:2021"
        Me.RbtnEN206_2022.UseVisualStyleBackColor = True
        '
        'TxtAffichage
        '
        Me.TxtAffichage.Location = New System.Drawing.Point(12, 327)
        Me.TxtAffichage.Multiline = True
        Me.TxtAffichage.Name = "TxtAffichage"
        Me.TxtAffichage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtAffichage.Size = New System.Drawing.Size(586, 216)
        Me.TxtAffichage.TabIndex = 356
        '
        'BtnEffacer
        '
        Me.BtnEffacer.Location = New System.Drawing.Point(662, 457)
        Me.BtnEffacer.Name = "BtnEffacer"
        Me.BtnEffacer.Size = New System.Drawing.Size(255, 31)
        Me.BtnEffacer.TabIndex = 357
        Me.BtnEffacer.Text = "Effacer le texte de l'affichage des résultats"
        Me.BtnEffacer.UseVisualStyleBackColor = True
        '
        'frmEnrobage
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(1001, 555)
        Me.Controls.Add(Me.BtnEffacer)
        Me.Controls.Add(Me.TxtAffichage)
        Me.Controls.Add(Me.BtnCeribFib)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.ChkbOuvrageBP)
        Me.Controls.Add(Me.RbtnEN206_2022)
        Me.Controls.Add(Me.RbtnEN206_2004)
        Me.Controls.Add(Me.BtnHlpEnrobageProjet)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.BtnCalcul)
        Me.Controls.Add(Me.GBExposition)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnrobage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Classe d'exposition du béton"
        Me.GBExposition.ResumeLayout(False)
        Me.GBExposition.PerformLayout()
        Me.GBChimique.ResumeLayout(False)
        Me.GBChimique.PerformLayout()
        Me.GbGel.ResumeLayout(False)
        Me.GbGel.PerformLayout()
        Me.GbMer.ResumeLayout(False)
        Me.GbMer.PerformLayout()
        Me.GbChlorure.ResumeLayout(False)
        Me.GbChlorure.PerformLayout()
        Me.GbCarbo.ResumeLayout(False)
        Me.GbCarbo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GBExposition As System.Windows.Forms.GroupBox
    Friend WithEvents GBChimique As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnXa3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnXa2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnXa1 As System.Windows.Forms.RadioButton
    Friend WithEvents GbGel As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnXf4 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnXf3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnXf2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnXf1 As System.Windows.Forms.RadioButton
    Friend WithEvents GbMer As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnXs3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnXs2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnXs1 As System.Windows.Forms.RadioButton
    Friend WithEvents GbChlorure As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnXd3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnXd2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnXd1 As System.Windows.Forms.RadioButton
    Friend WithEvents GbCarbo As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnXc4 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnXc3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnXc2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnXc1 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnCalcul As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ChkbX0 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BtnHlpEnrobageProjet As System.Windows.Forms.Button
    Friend WithEvents RbtnEN206_2004 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnEN206_2022 As System.Windows.Forms.RadioButton
    Friend WithEvents ChkbOuvrageBP As CheckBox
    Friend WithEvents BtnAnnuler As Button
    Friend WithEvents BtnOK As Button
    Friend WithEvents ChkbSulfate As CheckBox
    Friend WithEvents BtnCeribFib As Button
    Friend WithEvents TxtAffichage As TextBox
    Friend WithEvents BtnEffacer As Button
End Class
