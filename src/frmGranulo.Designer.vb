<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGranulo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGranulo))
        Me.Pb = New System.Windows.Forms.PictureBox()
        Me.LblQualité = New System.Windows.Forms.Label()
        Me.Lblmf = New System.Windows.Forms.Label()
        Me.LblTfines = New System.Windows.Forms.Label()
        Me.LblClasse = New System.Windows.Forms.Label()
        Me.lblIdentification = New System.Windows.Forms.Label()
        CType(Me.Pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pb
        '
        Me.Pb.Location = New System.Drawing.Point(12, 85)
        Me.Pb.Name = "Pb"
        Me.Pb.Size = New System.Drawing.Size(695, 400)
        Me.Pb.TabIndex = 0
        Me.Pb.TabStop = False
        '
        'LblQualité
        '
        Me.LblQualité.AutoSize = True
        Me.LblQualité.Location = New System.Drawing.Point(28, 60)
        Me.LblQualité.Name = "LblQualité"
        Me.LblQualité.Size = New System.Drawing.Size(46, 13)
        Me.LblQualité.TabIndex = 1
        Me.LblQualité.Text = "Qualité :"
        '
        'Lblmf
        '
        Me.Lblmf.AutoSize = True
        Me.Lblmf.Location = New System.Drawing.Point(28, 33)
        Me.Lblmf.Name = "Lblmf"
        Me.Lblmf.Size = New System.Drawing.Size(267, 13)
        Me.Lblmf.TabIndex = 2
        Me.Lblmf.Text = "Module de finesse : sable trop grossier, mf = 2.82  > 3,2"
        '
        'LblTfines
        '
        Me.LblTfines.AutoSize = True
        Me.LblTfines.Location = New System.Drawing.Point(407, 33)
        Me.LblTfines.Name = "LblTfines"
        Me.LblTfines.Size = New System.Drawing.Size(61, 13)
        Me.LblTfines.TabIndex = 3
        Me.LblTfines.Text = "Teneur fine"
        '
        'LblClasse
        '
        Me.LblClasse.AutoSize = True
        Me.LblClasse.Location = New System.Drawing.Point(407, 9)
        Me.LblClasse.Name = "LblClasse"
        Me.LblClasse.Size = New System.Drawing.Size(87, 13)
        Me.LblClasse.TabIndex = 4
        Me.LblClasse.Text = "Classe granulaire"
        '
        'lblIdentification
        '
        Me.lblIdentification.AutoSize = True
        Me.lblIdentification.Location = New System.Drawing.Point(28, 9)
        Me.lblIdentification.Name = "lblIdentification"
        Me.lblIdentification.Size = New System.Drawing.Size(73, 13)
        Me.lblIdentification.TabIndex = 5
        Me.lblIdentification.Text = "Identification :"
        '
        'frmGranulo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(719, 497)
        Me.Controls.Add(Me.lblIdentification)
        Me.Controls.Add(Me.LblClasse)
        Me.Controls.Add(Me.LblTfines)
        Me.Controls.Add(Me.Lblmf)
        Me.Controls.Add(Me.LblQualité)
        Me.Controls.Add(Me.Pb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmGranulo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Analyse granulométrique"
        CType(Me.Pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Pb As PictureBox
    Friend WithEvents LblQualité As Label
    Friend WithEvents Lblmf As Label
    Friend WithEvents LblTfines As Label
    Friend WithEvents LblClasse As Label
    Friend WithEvents lblIdentification As Label
End Class
