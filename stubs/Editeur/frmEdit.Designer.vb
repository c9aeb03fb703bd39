' Small stand-in for the outside library Editeur, which can't be had: the window that shows a report.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEdit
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
        Me.RtbNote = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'RtbNote
        '
        Me.RtbNote.BackColor = System.Drawing.SystemColors.Window
        Me.RtbNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RtbNote.Location = New System.Drawing.Point(0, 0)
        Me.RtbNote.Name = "RtbNote"
        Me.RtbNote.ReadOnly = True
        Me.RtbNote.Size = New System.Drawing.Size(800, 600)
        Me.RtbNote.TabIndex = 0
        Me.RtbNote.Text = ""
        '
        'frmEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.RtbNote)
        Me.Name = "frmEdit"
        Me.Text = "Note de calcul"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RtbNote As System.Windows.Forms.RichTextBox
End Class
