<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAdjuvant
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
        Me.ChkbPlastifiant = New System.Windows.Forms.CheckBox()
        Me.GbAdjuvant = New System.Windows.Forms.GroupBox()
        Me.RbtnPlastifiant = New System.Windows.Forms.RadioButton()
        Me.RbtnSuperPlastifiant = New System.Windows.Forms.RadioButton()
        Me.LblReduc = New System.Windows.Forms.Label()
        Me.TxtReduc = New System.Windows.Forms.TextBox()
        Me.LblReducPct = New System.Windows.Forms.Label()
        Me.BtnHlpReduc = New System.Windows.Forms.Button()
        Me.LblDosage = New System.Windows.Forms.Label()
        Me.TxtDosage = New System.Windows.Forms.TextBox()
        Me.LblDosagePct = New System.Windows.Forms.Label()
        Me.BtnHlpDosage = New System.Windows.Forms.Button()
        Me.LblExtraitSec = New System.Windows.Forms.Label()
        Me.TxtExtraitSec = New System.Windows.Forms.TextBox()
        Me.LblExtraitSecPct = New System.Windows.Forms.Label()
        Me.LblDensite = New System.Windows.Forms.Label()
        Me.TxtDensite = New System.Windows.Forms.TextBox()
        Me.LblDensiteKg = New System.Windows.Forms.Label()
        Me.ChkbMajFines = New System.Windows.Forms.CheckBox()
        Me.BtnHlpMajFines = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.BtnAnnuler = New System.Windows.Forms.Button()
        Me.EP1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GbAdjuvant.SuspendLayout()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChkbPlastifiant
        '
        Me.ChkbPlastifiant.AutoSize = True
        Me.ChkbPlastifiant.Location = New System.Drawing.Point(24, 15)
        Me.ChkbPlastifiant.Name = "ChkbPlastifiant"
        Me.ChkbPlastifiant.Size = New System.Drawing.Size(280, 17)
        Me.ChkbPlastifiant.TabIndex = 0
        Me.ChkbPlastifiant.Text = "Emploi d'un adjuvant plastifiant ou superplastifiant"
        Me.ToolTip1.SetToolTip(Me.ChkbPlastifiant, "A cocher si le béton comporte un adjuvant plastifiant ou superplastifiant")
        Me.ChkbPlastifiant.UseVisualStyleBackColor = True
        '
        'GbAdjuvant
        '
        Me.GbAdjuvant.Controls.Add(Me.BtnHlpMajFines)
        Me.GbAdjuvant.Controls.Add(Me.ChkbMajFines)
        Me.GbAdjuvant.Controls.Add(Me.LblDensiteKg)
        Me.GbAdjuvant.Controls.Add(Me.TxtDensite)
        Me.GbAdjuvant.Controls.Add(Me.LblDensite)
        Me.GbAdjuvant.Controls.Add(Me.LblExtraitSecPct)
        Me.GbAdjuvant.Controls.Add(Me.TxtExtraitSec)
        Me.GbAdjuvant.Controls.Add(Me.LblExtraitSec)
        Me.GbAdjuvant.Controls.Add(Me.BtnHlpDosage)
        Me.GbAdjuvant.Controls.Add(Me.LblDosagePct)
        Me.GbAdjuvant.Controls.Add(Me.TxtDosage)
        Me.GbAdjuvant.Controls.Add(Me.LblDosage)
        Me.GbAdjuvant.Controls.Add(Me.BtnHlpReduc)
        Me.GbAdjuvant.Controls.Add(Me.LblReducPct)
        Me.GbAdjuvant.Controls.Add(Me.TxtReduc)
        Me.GbAdjuvant.Controls.Add(Me.LblReduc)
        Me.GbAdjuvant.Controls.Add(Me.RbtnSuperPlastifiant)
        Me.GbAdjuvant.Controls.Add(Me.RbtnPlastifiant)
        Me.GbAdjuvant.Location = New System.Drawing.Point(12, 42)
        Me.GbAdjuvant.Name = "GbAdjuvant"
        Me.GbAdjuvant.Size = New System.Drawing.Size(436, 232)
        Me.GbAdjuvant.TabIndex = 1
        Me.GbAdjuvant.TabStop = False
        Me.GbAdjuvant.Text = "Adjuvant :"
        '
        'RbtnPlastifiant
        '
        Me.RbtnPlastifiant.AutoSize = True
        Me.RbtnPlastifiant.Location = New System.Drawing.Point(15, 24)
        Me.RbtnPlastifiant.Name = "RbtnPlastifiant"
        Me.RbtnPlastifiant.Size = New System.Drawing.Size(74, 17)
        Me.RbtnPlastifiant.TabIndex = 0
        Me.RbtnPlastifiant.Text = "Plastifiant"
        Me.RbtnPlastifiant.UseVisualStyleBackColor = True
        '
        'RbtnSuperPlastifiant
        '
        Me.RbtnSuperPlastifiant.AutoSize = True
        Me.RbtnSuperPlastifiant.Location = New System.Drawing.Point(135, 24)
        Me.RbtnSuperPlastifiant.Name = "RbtnSuperPlastifiant"
        Me.RbtnSuperPlastifiant.Size = New System.Drawing.Size(102, 17)
        Me.RbtnSuperPlastifiant.TabIndex = 1
        Me.RbtnSuperPlastifiant.Text = "Superplastifiant"
        Me.RbtnSuperPlastifiant.UseVisualStyleBackColor = True
        '
        'LblReduc
        '
        Me.LblReduc.AutoSize = True
        Me.LblReduc.Location = New System.Drawing.Point(15, 60)
        Me.LblReduc.Name = "LblReduc"
        Me.LblReduc.Size = New System.Drawing.Size(228, 13)
        Me.LblReduc.TabIndex = 2
        Me.LblReduc.Text = "Taux de minoration de la teneur en eau :"
        '
        'TxtReduc
        '
        Me.TxtReduc.Location = New System.Drawing.Point(245, 57)
        Me.TxtReduc.Name = "TxtReduc"
        Me.TxtReduc.Size = New System.Drawing.Size(55, 20)
        Me.TxtReduc.TabIndex = 3
        Me.TxtReduc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtReduc, "Réduction de la teneur en eau apportée par l'adjuvant, de 0 à 30 %")
        '
        'LblReducPct
        '
        Me.LblReducPct.AutoSize = True
        Me.LblReducPct.Location = New System.Drawing.Point(305, 60)
        Me.LblReducPct.Name = "LblReducPct"
        Me.LblReducPct.Size = New System.Drawing.Size(9, 13)
        Me.LblReducPct.TabIndex = 4
        Me.LblReducPct.Text = "%"
        '
        'BtnHlpReduc
        '
        Me.BtnHlpReduc.AutoSize = True
        Me.BtnHlpReduc.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpReduc.FlatAppearance.BorderSize = 0
        Me.BtnHlpReduc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpReduc.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpReduc.Image = My.Resources.Resources.aide
        Me.BtnHlpReduc.Location = New System.Drawing.Point(330, 55)
        Me.BtnHlpReduc.Name = "BtnHlpReduc"
        Me.BtnHlpReduc.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpReduc.TabIndex = 5
        Me.BtnHlpReduc.Tag = "28"
        Me.ToolTip1.SetToolTip(Me.BtnHlpReduc, "Cliquez pour afficher l'aide")
        Me.BtnHlpReduc.UseVisualStyleBackColor = True
        '
        'LblDosage
        '
        Me.LblDosage.AutoSize = True
        Me.LblDosage.Location = New System.Drawing.Point(15, 95)
        Me.LblDosage.Name = "LblDosage"
        Me.LblDosage.Size = New System.Drawing.Size(205, 13)
        Me.LblDosage.TabIndex = 6
        Me.LblDosage.Text = "Dosage (en % de la masse de liant) :"
        '
        'TxtDosage
        '
        Me.TxtDosage.Location = New System.Drawing.Point(245, 92)
        Me.TxtDosage.Name = "TxtDosage"
        Me.TxtDosage.Size = New System.Drawing.Size(55, 20)
        Me.TxtDosage.TabIndex = 7
        Me.TxtDosage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtDosage, "Dosage de l'adjuvant en % de la masse de liant, au plus 2 %")
        '
        'LblDosagePct
        '
        Me.LblDosagePct.AutoSize = True
        Me.LblDosagePct.Location = New System.Drawing.Point(305, 95)
        Me.LblDosagePct.Name = "LblDosagePct"
        Me.LblDosagePct.Size = New System.Drawing.Size(9, 13)
        Me.LblDosagePct.TabIndex = 8
        Me.LblDosagePct.Text = "%"
        '
        'BtnHlpDosage
        '
        Me.BtnHlpDosage.AutoSize = True
        Me.BtnHlpDosage.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpDosage.FlatAppearance.BorderSize = 0
        Me.BtnHlpDosage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpDosage.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpDosage.Image = My.Resources.Resources.aide
        Me.BtnHlpDosage.Location = New System.Drawing.Point(330, 90)
        Me.BtnHlpDosage.Name = "BtnHlpDosage"
        Me.BtnHlpDosage.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpDosage.TabIndex = 9
        Me.BtnHlpDosage.Tag = "29"
        Me.ToolTip1.SetToolTip(Me.BtnHlpDosage, "Cliquez pour afficher l'aide")
        Me.BtnHlpDosage.UseVisualStyleBackColor = True
        '
        'LblExtraitSec
        '
        Me.LblExtraitSec.AutoSize = True
        Me.LblExtraitSec.Location = New System.Drawing.Point(15, 130)
        Me.LblExtraitSec.Name = "LblExtraitSec"
        Me.LblExtraitSec.Size = New System.Drawing.Size(76, 13)
        Me.LblExtraitSec.TabIndex = 10
        Me.LblExtraitSec.Text = "Extrait sec :"
        '
        'TxtExtraitSec
        '
        Me.TxtExtraitSec.Location = New System.Drawing.Point(245, 127)
        Me.TxtExtraitSec.Name = "TxtExtraitSec"
        Me.TxtExtraitSec.Size = New System.Drawing.Size(55, 20)
        Me.TxtExtraitSec.TabIndex = 11
        Me.TxtExtraitSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtExtraitSec, "Extrait sec de l'adjuvant, de 1 à 50 %")
        '
        'LblExtraitSecPct
        '
        Me.LblExtraitSecPct.AutoSize = True
        Me.LblExtraitSecPct.Location = New System.Drawing.Point(305, 130)
        Me.LblExtraitSecPct.Name = "LblExtraitSecPct"
        Me.LblExtraitSecPct.Size = New System.Drawing.Size(9, 13)
        Me.LblExtraitSecPct.TabIndex = 12
        Me.LblExtraitSecPct.Text = "%"
        '
        'LblDensite
        '
        Me.LblDensite.AutoSize = True
        Me.LblDensite.Location = New System.Drawing.Point(15, 165)
        Me.LblDensite.Name = "LblDensite"
        Me.LblDensite.Size = New System.Drawing.Size(54, 13)
        Me.LblDensite.TabIndex = 13
        Me.LblDensite.Text = "Densité :"
        '
        'TxtDensite
        '
        Me.TxtDensite.Location = New System.Drawing.Point(245, 162)
        Me.TxtDensite.Name = "TxtDensite"
        Me.TxtDensite.Size = New System.Drawing.Size(55, 20)
        Me.TxtDensite.TabIndex = 14
        Me.TxtDensite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtDensite, "Densité de l'adjuvant, de 0,5 à 3")
        '
        'LblDensiteKg
        '
        Me.LblDensiteKg.AutoSize = True
        Me.LblDensiteKg.Location = New System.Drawing.Point(305, 165)
        Me.LblDensiteKg.Name = "LblDensiteKg"
        Me.LblDensiteKg.Size = New System.Drawing.Size(26, 13)
        Me.LblDensiteKg.TabIndex = 15
        Me.LblDensiteKg.Text = "kg/L"
        '
        'ChkbMajFines
        '
        Me.ChkbMajFines.AutoSize = True
        Me.ChkbMajFines.Location = New System.Drawing.Point(18, 199)
        Me.ChkbMajFines.Name = "ChkbMajFines"
        Me.ChkbMajFines.Size = New System.Drawing.Size(214, 17)
        Me.ChkbMajFines.TabIndex = 16
        Me.ChkbMajFines.Text = "Majoration du volume optimal de fines"
        Me.ToolTip1.SetToolTip(Me.ChkbMajFines, "A cocher pour tenir compte de l'effet défloculant de l'adjuvant sur le volume de fines")
        Me.ChkbMajFines.UseVisualStyleBackColor = True
        '
        'BtnHlpMajFines
        '
        Me.BtnHlpMajFines.AutoSize = True
        Me.BtnHlpMajFines.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnHlpMajFines.FlatAppearance.BorderSize = 0
        Me.BtnHlpMajFines.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpMajFines.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnHlpMajFines.Image = My.Resources.Resources.aide
        Me.BtnHlpMajFines.Location = New System.Drawing.Point(245, 195)
        Me.BtnHlpMajFines.Name = "BtnHlpMajFines"
        Me.BtnHlpMajFines.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpMajFines.TabIndex = 17
        Me.BtnHlpMajFines.Tag = "34"
        Me.ToolTip1.SetToolTip(Me.BtnHlpMajFines, "Cliquez pour afficher l'aide")
        Me.BtnHlpMajFines.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Image = My.Resources.Resources.valider
        Me.BtnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOK.Location = New System.Drawing.Point(148, 288)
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
        Me.BtnAnnuler.Location = New System.Drawing.Point(238, 288)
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
        'frmAdjuvant
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(460, 325)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.GbAdjuvant)
        Me.Controls.Add(Me.ChkbPlastifiant)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmAdjuvant"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Adjuvant"
        Me.GbAdjuvant.ResumeLayout(False)
        Me.GbAdjuvant.PerformLayout()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ChkbPlastifiant As CheckBox
    Friend WithEvents GbAdjuvant As GroupBox
    Friend WithEvents RbtnPlastifiant As RadioButton
    Friend WithEvents RbtnSuperPlastifiant As RadioButton
    Friend WithEvents LblReduc As Label
    Friend WithEvents TxtReduc As TextBox
    Friend WithEvents LblReducPct As Label
    Friend WithEvents BtnHlpReduc As Button
    Friend WithEvents LblDosage As Label
    Friend WithEvents TxtDosage As TextBox
    Friend WithEvents LblDosagePct As Label
    Friend WithEvents BtnHlpDosage As Button
    Friend WithEvents LblExtraitSec As Label
    Friend WithEvents TxtExtraitSec As TextBox
    Friend WithEvents LblExtraitSecPct As Label
    Friend WithEvents LblDensite As Label
    Friend WithEvents TxtDensite As TextBox
    Friend WithEvents LblDensiteKg As Label
    Friend WithEvents ChkbMajFines As CheckBox
    Friend WithEvents BtnHlpMajFines As Button
    Friend WithEvents BtnOK As Button
    Friend WithEvents BtnAnnuler As Button
    Friend WithEvents EP1 As ErrorProvider
    Friend WithEvents ToolTip1 As ToolTip
End Class
