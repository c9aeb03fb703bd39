Public Class frmAdjuvant

    Private Sub frmAdjuvant_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Affichage()
    End Sub

    ''' <summary>
    ''' Shows the plasticiser held by Beton. The rates are stored as fractions and shown in %, as in
    ''' the report. Type 0 (none chosen yet) ticks neither button.
    ''' </summary>
    Private Sub Affichage()
        With Beton
            ChkbPlastifiant.Checked = .Plastifiant
            GbAdjuvant.Enabled = .Plastifiant
            RbtnPlastifiant.Checked = (.PlastifiantAdjType = 1)
            RbtnSuperPlastifiant.Checked = (.PlastifiantAdjType = 2)
            TxtReduc.Text = (.PlastifiantReduc * 100).ToString("#0.0")
            TxtDosage.Text = (.PlastifiantDosage * 100).ToString("#0.00")
            TxtExtraitSec.Text = (.PlastifiantExtraitSec * 100).ToString("#0.0")
            TxtDensite.Text = .PlastifiantDensite.ToString("#0.000")
            ChkbMajFines.Checked = .PlastifiantMajFines
        End With
    End Sub

    ''' <summary>
    ''' Reads the form into B; without a plasticiser only the flag is read. Verif is only ever set
    ''' to False, and msg gathers the faults. A value refused by a setter ends the reading, which is
    ''' why OK reads into a blank clsBeton first.
    ''' </summary>
    Private Sub Lecture(B As clsBeton, ByRef Verif As Boolean, ByRef msg As String)
        Try
            With B
                .Plastifiant = ChkbPlastifiant.Checked
                If .Plastifiant Then
                    If RbtnPlastifiant.Checked Then
                        .PlastifiantAdjType = 1
                    ElseIf RbtnSuperPlastifiant.Checked Then
                        .PlastifiantAdjType = 2
                    Else
                        EP1.SetError(RbtnSuperPlastifiant, "Indiquez le type d'adjuvant")
                        msg = msg & "Vous avez oublié de renseigner le type d'adjuvant" & Environment.NewLine
                        Verif = False
                    End If
                    ' Typed in %, stored as fractions: 0.5 % of dosage becomes 0.005.
                    If gestionderreur(TxtReduc, EP1) Then
                        .PlastifiantReduc = TxtReduc.Text / 100
                    Else
                        msg = msg & "Défaut de lecture Adjuvant: taux de minoration." & Environment.NewLine
                        Verif = False
                    End If
                    If gestionderreur(TxtDosage, EP1) Then
                        .PlastifiantDosage = TxtDosage.Text / 100
                    Else
                        msg = msg & "Défaut de lecture Adjuvant: dosage." & Environment.NewLine
                        Verif = False
                    End If
                    If gestionderreur(TxtExtraitSec, EP1) Then
                        .PlastifiantExtraitSec = TxtExtraitSec.Text / 100
                    Else
                        msg = msg & "Défaut de lecture Adjuvant: extrait sec." & Environment.NewLine
                        Verif = False
                    End If
                    If gestionderreur(TxtDensite, EP1) Then
                        .PlastifiantDensite = TxtDensite.Text
                    Else
                        msg = msg & "Défaut de lecture Adjuvant: densité." & Environment.NewLine
                        Verif = False
                    End If
                    .PlastifiantMajFines = ChkbMajFines.Checked
                End If
            End With
        Catch ex As Exception
            msg = msg & ex.Message & Environment.NewLine
            Verif = False
        End Try
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        Dim Verif As Boolean = True
        Dim msg As String = String.Empty
        ' The form is read into a blank clsBeton first, so a refused value leaves Beton untouched;
        ' only then is it read into Beton.
        Lecture(New clsBeton, Verif, msg)
        If Not Verif Then
            MessageBox.Show("Erreur dans la lecture des données du formulaire Adjuvant :" & Environment.NewLine & msg,
                            Text, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        Lecture(Beton, Verif, msg)
        Dispose()
        Finalize()
    End Sub

    Private Sub BtnAnnuler_Click(sender As Object, e As EventArgs) Handles BtnAnnuler.Click
        Dispose()
        Finalize()
    End Sub

    ''' <summary>
    ''' Each help button holds its topic number (frmAide) in its Tag.
    ''' </summary>
    Private Sub BtnHlp_Click(sender As Object, e As EventArgs) Handles BtnHlpReduc.Click, BtnHlpDosage.Click, BtnHlpMajFines.Click
        Dim Aide As New frmAide
        Aff.FichierAide = CInt(CType(sender, Button).Tag)
        Aide.Show()
    End Sub

    Private Sub ChkbPlastifiant_CheckedChanged(sender As Object, e As EventArgs) Handles ChkbPlastifiant.CheckedChanged
        GbAdjuvant.Enabled = ChkbPlastifiant.Checked
    End Sub

    ''' <summary>
    ''' Selects the whole text on entry, so typing replaces the value instead of appending to it.
    ''' </summary>
    Private Sub Txt_Enter(sender As Object, e As EventArgs) Handles TxtReduc.Enter, TxtDosage.Enter, TxtExtraitSec.Enter, TxtDensite.Enter
        Dim Txt As TextBox = CType(sender, TextBox)
        Txt.SelectionStart = 0
        Txt.SelectionLength = Txt.Text.Length
    End Sub

    Private Sub Txt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtReduc.KeyPress, TxtDosage.KeyPress, TxtExtraitSec.KeyPress, TxtDensite.KeyPress
        Gestion_Keypress(e, CType(sender, TextBox), True, False)
    End Sub

End Class
