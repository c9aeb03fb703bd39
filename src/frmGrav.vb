Imports System.Drawing.Color
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGrav
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CbPetrographie As System.Windows.Forms.ComboBox
    Friend WithEvents LblPetrographie As System.Windows.Forms.Label
    ''' <summary>
    ''' RbtnKgGranulat and RbtnKg exclude each other only if they share a parent that holds no other
    ''' radio button pair.
    ''' </summary>
    Friend WithEvents RbtnKgGranulat As System.Windows.Forms.RadioButton
    Friend WithEvents TxtKg As System.Windows.Forms.TextBox
    Friend WithEvents RbtnKg As System.Windows.Forms.RadioButton
    Friend WithEvents BtnHlpQualite As System.Windows.Forms.Button
    Friend WithEvents LblQualiteGranulat As System.Windows.Forms.Label
    Friend WithEvents CbQualiteGranulat As System.Windows.Forms.ComboBox
    Friend WithEvents BtnHlpWabs As System.Windows.Forms.Button
    Friend WithEvents LblWabsPourcent As System.Windows.Forms.Label
    Friend WithEvents TxtWabs As System.Windows.Forms.TextBox
    Friend WithEvents LblWabs As System.Windows.Forms.Label
    Friend WithEvents BtnHlpWabs2 As System.Windows.Forms.Button
    Friend WithEvents LblWabs2Pourcent As System.Windows.Forms.Label
    Friend WithEvents TxtWabs2 As System.Windows.Forms.TextBox
    Friend WithEvents LblWabs2 As System.Windows.Forms.Label

    ''' <summary>
    ''' Starts False, as VB initializes Boolean fields to False.
    ''' </summary>
    Private Affichage_Termine As Boolean
End Class
