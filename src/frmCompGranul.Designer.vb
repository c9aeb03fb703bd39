<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompGranul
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompGranul))
        Me.Pb = New System.Windows.Forms.PictureBox()
        Me.LblMelange = New System.Windows.Forms.Label()
        Me.BtnReinitialisation = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChkbMelange = New System.Windows.Forms.CheckBox()
        Me.ChkbAffichage2sables = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblGravillon = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblSable2Pourcent = New System.Windows.Forms.Label()
        Me.LblSable1Pourcent = New System.Windows.Forms.Label()
        Me.LblSable2Txt = New System.Windows.Forms.Label()
        Me.LblSable2 = New System.Windows.Forms.Label()
        Me.LblSable1 = New System.Windows.Forms.Label()
        Me.LblGravillon2Pourcent = New System.Windows.Forms.Label()
        Me.LblGravillon2Txt = New System.Windows.Forms.Label()
        Me.LblGravillon2 = New System.Windows.Forms.Label()
        Me.LblGravillon1Pourcent = New System.Windows.Forms.Label()
        Me.LblGravillon1 = New System.Windows.Forms.Label()
        Me.NudSable = New System.Windows.Forms.NumericUpDown()
        Me.NudSable1 = New System.Windows.Forms.NumericUpDown()
        Me.NudGravillon1 = New System.Windows.Forms.NumericUpDown()
        CType(Me.Pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudSable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudSable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudGravillon1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pb
        '
        Me.Pb.BackColor = System.Drawing.Color.White
        Me.Pb.Location = New System.Drawing.Point(12, 79)
        Me.Pb.Name = "Pb"
        Me.Pb.Size = New System.Drawing.Size(1070, 710)
        Me.Pb.TabIndex = 1
        Me.Pb.TabStop = False
        '
        'LblMelange
        '
        Me.LblMelange.AutoSize = True
        Me.LblMelange.Location = New System.Drawing.Point(12, 9)
        Me.LblMelange.Name = "LblMelange"
        Me.LblMelange.Size = New System.Drawing.Size(119, 13)
        Me.LblMelange.TabIndex = 2
        Me.LblMelange.Text = "Proportion du mélange :"
        '
        'BtnReinitialisation
        '
        Me.BtnReinitialisation.Location = New System.Drawing.Point(806, 4)
        Me.BtnReinitialisation.Name = "BtnReinitialisation"
        Me.BtnReinitialisation.Size = New System.Drawing.Size(138, 23)
        Me.BtnReinitialisation.TabIndex = 3
        Me.BtnReinitialisation.Text = "Réinitialisation"
        Me.ToolTip1.SetToolTip(Me.BtnReinitialisation, "Cliquez ici pour réinitialiser les proportions du mélange")
        Me.BtnReinitialisation.UseVisualStyleBackColor = True
        '
        'ChkbMelange
        '
        Me.ChkbMelange.AutoSize = True
        Me.ChkbMelange.ForeColor = System.Drawing.Color.Red
        Me.ChkbMelange.Location = New System.Drawing.Point(806, 33)
        Me.ChkbMelange.Name = "ChkbMelange"
        Me.ChkbMelange.Size = New System.Drawing.Size(267, 17)
        Me.ChkbMelange.TabIndex = 9
        Me.ChkbMelange.Text = "Affichage de la courbe de la composition granulaire"
        Me.ToolTip1.SetToolTip(Me.ChkbMelange, "Cochez si vous souhaitez afficher la courbe de composition granulaire")
        Me.ChkbMelange.UseVisualStyleBackColor = True
        '
        'ChkbAffichage2sables
        '
        Me.ChkbAffichage2sables.AutoSize = True
        Me.ChkbAffichage2sables.ForeColor = System.Drawing.Color.Black
        Me.ChkbAffichage2sables.Location = New System.Drawing.Point(806, 56)
        Me.ChkbAffichage2sables.Name = "ChkbAffichage2sables"
        Me.ChkbAffichage2sables.Size = New System.Drawing.Size(194, 17)
        Me.ChkbAffichage2sables.TabIndex = 28
        Me.ChkbAffichage2sables.Text = "Affichage des courbes des 2 sables"
        Me.ToolTip1.SetToolTip(Me.ChkbAffichage2sables, "Cochez si vous souhaitez afficher les courbes granulométriques des 2 sables")
        Me.ChkbAffichage2sables.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(424, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Sable :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(602, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Gravillon :"
        '
        'LblGravillon
        '
        Me.LblGravillon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblGravillon.Location = New System.Drawing.Point(662, 5)
        Me.LblGravillon.Name = "LblGravillon"
        Me.LblGravillon.Size = New System.Drawing.Size(49, 20)
        Me.LblGravillon.TabIndex = 6
        Me.LblGravillon.Text = "54"
        Me.LblGravillon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(532, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "(%)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(717, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "(%)"
        '
        'LblSable2Pourcent
        '
        Me.LblSable2Pourcent.AutoSize = True
        Me.LblSable2Pourcent.Location = New System.Drawing.Point(300, 42)
        Me.LblSable2Pourcent.Name = "LblSable2Pourcent"
        Me.LblSable2Pourcent.Size = New System.Drawing.Size(21, 13)
        Me.LblSable2Pourcent.TabIndex = 18
        Me.LblSable2Pourcent.Text = "(%)"
        '
        'LblSable1Pourcent
        '
        Me.LblSable1Pourcent.AutoSize = True
        Me.LblSable1Pourcent.Location = New System.Drawing.Point(145, 44)
        Me.LblSable1Pourcent.Name = "LblSable1Pourcent"
        Me.LblSable1Pourcent.Size = New System.Drawing.Size(21, 13)
        Me.LblSable1Pourcent.TabIndex = 17
        Me.LblSable1Pourcent.Text = "(%)"
        '
        'LblSable2Txt
        '
        Me.LblSable2Txt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSable2Txt.Location = New System.Drawing.Point(245, 39)
        Me.LblSable2Txt.Name = "LblSable2Txt"
        Me.LblSable2Txt.Size = New System.Drawing.Size(49, 20)
        Me.LblSable2Txt.TabIndex = 15
        Me.LblSable2Txt.Text = "54"
        Me.LblSable2Txt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblSable2
        '
        Me.LblSable2.AutoSize = True
        Me.LblSable2.Location = New System.Drawing.Point(180, 42)
        Me.LblSable2.Name = "LblSable2"
        Me.LblSable2.Size = New System.Drawing.Size(59, 13)
        Me.LblSable2.TabIndex = 14
        Me.LblSable2.Text = "Sable n°2 :"
        '
        'LblSable1
        '
        Me.LblSable1.AutoSize = True
        Me.LblSable1.Location = New System.Drawing.Point(18, 43)
        Me.LblSable1.Name = "LblSable1"
        Me.LblSable1.Size = New System.Drawing.Size(59, 13)
        Me.LblSable1.TabIndex = 13
        Me.LblSable1.Text = "Sable n°1 :"
        '
        'LblGravillon2Pourcent
        '
        Me.LblGravillon2Pourcent.AutoSize = True
        Me.LblGravillon2Pourcent.Location = New System.Drawing.Point(717, 44)
        Me.LblGravillon2Pourcent.Name = "LblGravillon2Pourcent"
        Me.LblGravillon2Pourcent.Size = New System.Drawing.Size(21, 13)
        Me.LblGravillon2Pourcent.TabIndex = 21
        Me.LblGravillon2Pourcent.Text = "(%)"
        '
        'LblGravillon2Txt
        '
        Me.LblGravillon2Txt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblGravillon2Txt.Location = New System.Drawing.Point(662, 40)
        Me.LblGravillon2Txt.Name = "LblGravillon2Txt"
        Me.LblGravillon2Txt.Size = New System.Drawing.Size(49, 20)
        Me.LblGravillon2Txt.TabIndex = 20
        Me.LblGravillon2Txt.Text = "54"
        Me.LblGravillon2Txt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblGravillon2
        '
        Me.LblGravillon2.AutoSize = True
        Me.LblGravillon2.Location = New System.Drawing.Point(583, 44)
        Me.LblGravillon2.Name = "LblGravillon2"
        Me.LblGravillon2.Size = New System.Drawing.Size(73, 13)
        Me.LblGravillon2.TabIndex = 19
        Me.LblGravillon2.Text = "Gravillon n°2 :"
        '
        'LblGravillon1Pourcent
        '
        Me.LblGravillon1Pourcent.AutoSize = True
        Me.LblGravillon1Pourcent.Location = New System.Drawing.Point(532, 43)
        Me.LblGravillon1Pourcent.Name = "LblGravillon1Pourcent"
        Me.LblGravillon1Pourcent.Size = New System.Drawing.Size(21, 13)
        Me.LblGravillon1Pourcent.TabIndex = 24
        Me.LblGravillon1Pourcent.Text = "(%)"
        '
        'LblGravillon1
        '
        Me.LblGravillon1.AutoSize = True
        Me.LblGravillon1.Location = New System.Drawing.Point(391, 44)
        Me.LblGravillon1.Name = "LblGravillon1"
        Me.LblGravillon1.Size = New System.Drawing.Size(73, 13)
        Me.LblGravillon1.TabIndex = 22
        Me.LblGravillon1.Text = "Gravillon n°1 :"
        '
        'NudSable
        '
        Me.NudSable.BackColor = System.Drawing.Color.White
        Me.NudSable.Enabled = False
        Me.NudSable.Location = New System.Drawing.Point(470, 7)
        Me.NudSable.Maximum = New Decimal(New Integer() {80, 0, 0, 0})
        Me.NudSable.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NudSable.Name = "NudSable"
        Me.NudSable.ReadOnly = True
        Me.NudSable.Size = New System.Drawing.Size(56, 20)
        Me.NudSable.TabIndex = 25
        Me.NudSable.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NudSable.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'NudSable1
        '
        Me.NudSable1.BackColor = System.Drawing.Color.White
        Me.NudSable1.Enabled = False
        Me.NudSable1.Location = New System.Drawing.Point(83, 41)
        Me.NudSable1.Maximum = New Decimal(New Integer() {80, 0, 0, 0})
        Me.NudSable1.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NudSable1.Name = "NudSable1"
        Me.NudSable1.ReadOnly = True
        Me.NudSable1.Size = New System.Drawing.Size(56, 20)
        Me.NudSable1.TabIndex = 26
        Me.NudSable1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NudSable1.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'NudGravillon1
        '
        Me.NudGravillon1.BackColor = System.Drawing.Color.White
        Me.NudGravillon1.Location = New System.Drawing.Point(470, 42)
        Me.NudGravillon1.Maximum = New Decimal(New Integer() {80, 0, 0, 0})
        Me.NudGravillon1.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NudGravillon1.Name = "NudGravillon1"
        Me.NudGravillon1.ReadOnly = True
        Me.NudGravillon1.Size = New System.Drawing.Size(56, 20)
        Me.NudGravillon1.TabIndex = 27
        Me.NudGravillon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NudGravillon1.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'frmCompGranul
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1098, 801)
        Me.Controls.Add(Me.ChkbAffichage2sables)
        Me.Controls.Add(Me.NudGravillon1)
        Me.Controls.Add(Me.NudSable1)
        Me.Controls.Add(Me.NudSable)
        Me.Controls.Add(Me.LblGravillon1Pourcent)
        Me.Controls.Add(Me.LblGravillon1)
        Me.Controls.Add(Me.LblGravillon2Pourcent)
        Me.Controls.Add(Me.LblGravillon2Txt)
        Me.Controls.Add(Me.LblGravillon2)
        Me.Controls.Add(Me.LblSable2Pourcent)
        Me.Controls.Add(Me.LblSable1Pourcent)
        Me.Controls.Add(Me.LblSable2Txt)
        Me.Controls.Add(Me.LblSable2)
        Me.Controls.Add(Me.LblSable1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ChkbMelange)
        Me.Controls.Add(Me.LblGravillon)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnReinitialisation)
        Me.Controls.Add(Me.LblMelange)
        Me.Controls.Add(Me.Pb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmCompGranul"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Composition Granulaire"
        CType(Me.Pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudSable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudSable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudGravillon1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Pb As PictureBox
    Friend WithEvents LblMelange As Label
    Friend WithEvents BtnReinitialisation As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents LblGravillon As Label
    Friend WithEvents ErrorProvider1 As ErrorProvider
    Friend WithEvents ChkbMelange As CheckBox
    Friend WithEvents LblGravillon1Pourcent As Label
    Friend WithEvents LblGravillon1 As Label
    Friend WithEvents LblGravillon2Pourcent As Label
    Friend WithEvents LblGravillon2Txt As Label
    Friend WithEvents LblGravillon2 As Label
    Friend WithEvents LblSable2Pourcent As Label
    Friend WithEvents LblSable1Pourcent As Label
    Friend WithEvents LblSable2Txt As Label
    Friend WithEvents LblSable2 As Label
    Friend WithEvents LblSable1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents NudSable As NumericUpDown
    Friend WithEvents NudGravillon1 As NumericUpDown
    Friend WithEvents NudSable1 As NumericUpDown
    Friend WithEvents ChkbAffichage2sables As CheckBox
End Class
