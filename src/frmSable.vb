' Declares the designer-generated part of the form frmSable: text boxes with percent labels for
' Humidite, Wabs and Fines values, two correcteur check boxes, two reinitialisation buttons,
' several help buttons, and a Boolean flag. Every control field is declared WithEvents, so
' handlers can bind to it through Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSable
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets code anywhere in the same assembly reach these controls directly.
    ''' </summary>
    Friend WithEvents Label19 As Label
    Friend WithEvents BtnHlpHumidite2 As Button
    Friend WithEvents LblHumidite2Pourcent As Label
    Friend WithEvents TxtHumidite2 As TextBox
    Friend WithEvents LblHumidite2 As Label
    Friend WithEvents BtnReinitialisationSable1 As Button
    Friend WithEvents BtnReinitialisationSable2 As Button
    Friend WithEvents BtnHlpTamis As Button
    Friend WithEvents Label26 As Label
    Friend WithEvents BtnHlpWabs2 As Button
    Friend WithEvents LblWabs2Pourcent As Label
    Friend WithEvents TxtWabs2 As TextBox
    Friend WithEvents LblWabs2 As Label
    Friend WithEvents BtnHlpWabs As Button
    Friend WithEvents LblWabs1Pourcent As Label
    Friend WithEvents TxtWabs As TextBox
    Friend WithEvents LblWabs1 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents LblFinesPourcent1 As Label
    Friend WithEvents TxtFines1 As TextBox
    Friend WithEvents LblFines1 As Label
    ''' <summary>
    ''' Typed as a plain Button despite its Rbtn prefix, like RbtnHlpFines2.
    ''' </summary>
    Friend WithEvents RbtnHlpFines1 As Button
    Friend WithEvents LblFinesPourcent2 As Label
    Friend WithEvents TxtFines2 As TextBox
    Friend WithEvents LblFines2 As Label
    Friend WithEvents RbtnHlpFines2 As Button
    Friend WithEvents ChkbSableCorrecteur1 As CheckBox
    Friend WithEvents ChkbSableCorrecteur2 As CheckBox
    Friend WithEvents BtnHlpCorrecteur1 As Button
    Friend WithEvents BtnHlpCorrecteur2 As Button

    ''' <summary>
    ''' Dim at class level makes this a Private field, which is False until code assigns it.
    ''' </summary>
    Dim Affichage_Termine As Boolean
End Class
