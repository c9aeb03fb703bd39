<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLaboBeton
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLaboBeton))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuNouveau = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOuvrir = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuEnregistrer = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuEnregistrerSous = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuPrintImprimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintApercu = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintConfiguration = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuQuitter = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuExigence = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSable = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuGravillon = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuCiment = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuAdjuvant = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuFormulation = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuFormulBeton = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuCompGranul = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutilsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuCalculatrice = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuEnvironnement = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuConfiguration = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuFichierAide = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuApropos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.MnuExigence, Me.MnuSable, Me.MnuGravillon, Me.MnuCiment, Me.MnuAdjuvant, Me.MnuFormulation, Me.OutilsToolStripMenuItem, Me.MnuConfiguration, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1484, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuNouveau, Me.MnuOuvrir, Me.ToolStripSeparator3, Me.MnuEnregistrer, Me.MnuEnregistrerSous, Me.ToolStripSeparator4, Me.MnuPrintImprimer, Me.MnuPrintApercu, Me.MnuPrintConfiguration, Me.ToolStripSeparator5, Me.MnuQuitter})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(54, 20)
        Me.FileMenu.Text = "Fichier"
        '
        'MnuNouveau
        '
        Me.MnuNouveau.Image = CType(resources.GetObject("MnuNouveau.Image"), System.Drawing.Image)
        Me.MnuNouveau.ImageTransparentColor = System.Drawing.Color.Black
        Me.MnuNouveau.Name = "MnuNouveau"
        Me.MnuNouveau.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.MnuNouveau.Size = New System.Drawing.Size(231, 22)
        Me.MnuNouveau.Text = "&Nouveau"
        '
        'MnuOuvrir
        '
        Me.MnuOuvrir.Image = CType(resources.GetObject("MnuOuvrir.Image"), System.Drawing.Image)
        Me.MnuOuvrir.ImageTransparentColor = System.Drawing.Color.Black
        Me.MnuOuvrir.Name = "MnuOuvrir"
        Me.MnuOuvrir.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.MnuOuvrir.Size = New System.Drawing.Size(231, 22)
        Me.MnuOuvrir.Text = "&Ouvrir"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(228, 6)
        '
        'MnuEnregistrer
        '
        Me.MnuEnregistrer.Image = CType(resources.GetObject("MnuEnregistrer.Image"), System.Drawing.Image)
        Me.MnuEnregistrer.ImageTransparentColor = System.Drawing.Color.Black
        Me.MnuEnregistrer.Name = "MnuEnregistrer"
        Me.MnuEnregistrer.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MnuEnregistrer.Size = New System.Drawing.Size(231, 22)
        Me.MnuEnregistrer.Text = "&Enregistrer"
        '
        'MnuEnregistrerSous
        '
        Me.MnuEnregistrerSous.Name = "MnuEnregistrerSous"
        Me.MnuEnregistrerSous.Size = New System.Drawing.Size(231, 22)
        Me.MnuEnregistrerSous.Text = "Enregistrer &sous"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(228, 6)
        '
        'MnuPrintImprimer
        '
        Me.MnuPrintImprimer.Enabled = False
        Me.MnuPrintImprimer.Image = CType(resources.GetObject("MnuPrintImprimer.Image"), System.Drawing.Image)
        Me.MnuPrintImprimer.ImageTransparentColor = System.Drawing.Color.Black
        Me.MnuPrintImprimer.Name = "MnuPrintImprimer"
        Me.MnuPrintImprimer.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.MnuPrintImprimer.Size = New System.Drawing.Size(231, 22)
        Me.MnuPrintImprimer.Text = "&Imprimer"
        '
        'MnuPrintApercu
        '
        Me.MnuPrintApercu.Enabled = False
        Me.MnuPrintApercu.Image = CType(resources.GetObject("MnuPrintApercu.Image"), System.Drawing.Image)
        Me.MnuPrintApercu.ImageTransparentColor = System.Drawing.Color.Black
        Me.MnuPrintApercu.Name = "MnuPrintApercu"
        Me.MnuPrintApercu.Size = New System.Drawing.Size(231, 22)
        Me.MnuPrintApercu.Text = "&Aperçu avant impression"
        '
        'MnuPrintConfiguration
        '
        Me.MnuPrintConfiguration.Enabled = False
        Me.MnuPrintConfiguration.Name = "MnuPrintConfiguration"
        Me.MnuPrintConfiguration.Size = New System.Drawing.Size(231, 22)
        Me.MnuPrintConfiguration.Text = "Configuration de l'impression"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(228, 6)
        '
        'MnuQuitter
        '
        Me.MnuQuitter.Image = CType(resources.GetObject("MnuQuitter.Image"), System.Drawing.Image)
        Me.MnuQuitter.Name = "MnuQuitter"
        Me.MnuQuitter.Size = New System.Drawing.Size(231, 22)
        Me.MnuQuitter.Text = "&Quitter"
        '
        'MnuExigence
        '
        Me.MnuExigence.Name = "MnuExigence"
        Me.MnuExigence.Size = New System.Drawing.Size(153, 20)
        Me.MnuExigence.Text = "Exigences de formulation"
        '
        'MnuSable
        '
        Me.MnuSable.Name = "MnuSable"
        Me.MnuSable.Size = New System.Drawing.Size(52, 20)
        Me.MnuSable.Text = "Sables"
        Me.MnuSable.ToolTipText = "Caractéristiques du sable"
        '
        'MnuGravillon
        '
        Me.MnuGravillon.Name = "MnuGravillon"
        Me.MnuGravillon.Size = New System.Drawing.Size(71, 20)
        Me.MnuGravillon.Text = "Gravillons"
        '
        'MnuCiment
        '
        Me.MnuCiment.Name = "MnuCiment"
        Me.MnuCiment.Size = New System.Drawing.Size(125, 20)
        Me.MnuCiment.Text = "Ciment et Additions"
        Me.MnuCiment.ToolTipText = "Caractéristiques des ciments et Additions utilisés dans la formulation du béton"
        '
        'MnuAdjuvant
        '
        Me.MnuAdjuvant.Name = "MnuAdjuvant"
        Me.MnuAdjuvant.Size = New System.Drawing.Size(67, 20)
        Me.MnuAdjuvant.Text = "Adjuvant"
        '
        'MnuFormulation
        '
        Me.MnuFormulation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuFormulBeton, Me.MnuCompGranul})
        Me.MnuFormulation.Name = "MnuFormulation"
        Me.MnuFormulation.Size = New System.Drawing.Size(84, 20)
        Me.MnuFormulation.Text = "Formulation"
        Me.MnuFormulation.ToolTipText = "A cliquer pour lancer le calcul de la formulation du béton"
        '
        'MnuFormulBeton
        '
        Me.MnuFormulBeton.Name = "MnuFormulBeton"
        Me.MnuFormulBeton.Size = New System.Drawing.Size(254, 22)
        Me.MnuFormulBeton.Text = "Afficher la formulation du béton"
        '
        'MnuCompGranul
        '
        Me.MnuCompGranul.Name = "MnuCompGranul"
        Me.MnuCompGranul.Size = New System.Drawing.Size(254, 22)
        Me.MnuCompGranul.Text = "Afficher la composition granulaire"
        '
        'OutilsToolStripMenuItem
        '
        Me.OutilsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuCalculatrice, Me.MnuEnvironnement})
        Me.OutilsToolStripMenuItem.Name = "OutilsToolStripMenuItem"
        Me.OutilsToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.OutilsToolStripMenuItem.Text = "Outils"
        '
        'MnuCalculatrice
        '
        Me.MnuCalculatrice.Image = My.Resources.Resources.CalculatriceW
        Me.MnuCalculatrice.Name = "MnuCalculatrice"
        Me.MnuCalculatrice.Size = New System.Drawing.Size(175, 22)
        Me.MnuCalculatrice.Text = "Calculatrice"
        Me.MnuCalculatrice.ToolTipText = "Cliquez pour faire appel à la calculatrice de l'Ordinateur"
        '
        'MnuEnvironnement
        '
        Me.MnuEnvironnement.Name = "MnuEnvironnement"
        Me.MnuEnvironnement.Size = New System.Drawing.Size(175, 22)
        Me.MnuEnvironnement.Text = "Classe d'exposition"
        '
        'MnuConfiguration
        '
        Me.MnuConfiguration.Name = "MnuConfiguration"
        Me.MnuConfiguration.Size = New System.Drawing.Size(93, 20)
        Me.MnuConfiguration.Text = "Configuration"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuFichierAide, Me.ToolStripSeparator8, Me.MnuApropos})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(24, 20)
        Me.HelpMenu.Text = "?"
        '
        'MnuFichierAide
        '
        Me.MnuFichierAide.Image = CType(resources.GetObject("MnuFichierAide.Image"), System.Drawing.Image)
        Me.MnuFichierAide.ImageTransparentColor = System.Drawing.Color.Black
        Me.MnuFichierAide.Name = "MnuFichierAide"
        Me.MnuFichierAide.Size = New System.Drawing.Size(150, 22)
        Me.MnuFichierAide.Text = "&Aide"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(147, 6)
        '
        'MnuApropos
        '
        Me.MnuApropos.Image = CType(resources.GetObject("MnuApropos.Image"), System.Drawing.Image)
        Me.MnuApropos.Name = "MnuApropos"
        Me.MnuApropos.Size = New System.Drawing.Size(150, 22)
        Me.MnuApropos.Text = "A &propos de ..."
        '
        'frmLaboBeton
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1484, 861)
        Me.Controls.Add(Me.MenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.MaximizeBox = False
        Me.Name = "frmLaboBeton"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Laboratoire béton"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpMenu As ToolStripMenuItem
    Friend WithEvents MnuFichierAide As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents MnuApropos As ToolStripMenuItem
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents MnuPrintApercu As ToolStripMenuItem
    Friend WithEvents MnuPrintImprimer As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents MnuQuitter As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents MnuPrintConfiguration As ToolStripMenuItem
    Friend WithEvents MnuEnregistrerSous As ToolStripMenuItem
    Friend WithEvents MnuNouveau As ToolStripMenuItem
    Friend WithEvents FileMenu As ToolStripMenuItem
    Friend WithEvents MnuOuvrir As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents MnuEnregistrer As ToolStripMenuItem
    Friend WithEvents MenuStrip As MenuStrip
    Friend WithEvents MnuExigence As ToolStripMenuItem
    Friend WithEvents MnuSable As ToolStripMenuItem
    Friend WithEvents MnuGravillon As ToolStripMenuItem
    Friend WithEvents MnuCiment As ToolStripMenuItem
    Friend WithEvents MnuFormulation As ToolStripMenuItem
    Friend WithEvents MnuFormulBeton As ToolStripMenuItem
    Friend WithEvents MnuCompGranul As ToolStripMenuItem
    Friend WithEvents MnuConfiguration As ToolStripMenuItem
    Friend WithEvents OutilsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MnuEnvironnement As ToolStripMenuItem
    Friend WithEvents MnuCalculatrice As ToolStripMenuItem
    Friend WithEvents MnuAdjuvant As ToolStripMenuItem
End Class
