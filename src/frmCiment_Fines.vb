Public Class frmCiment_Fines

    Private Sub frmCiment_Fines_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Affichage()
    End Sub

    ''' <summary>
    ''' Shows Beton.Ciment and Beton.Addition. Selecting a list entry fires its handler, which offers
    ''' the family values; the stored density, FcE, MV and k are written after it, so they win.
    ''' </summary>
    Private Sub Affichage()
        With Beton.Ciment
            CbType.SelectedIndex = .Type - 1
            ' CbType's handler has filled CbClasse: A and B for CEM II, A, B and C for CEM III. A
            ' stored class that is not in the list is left unselected.
            If .Type > 1 And .Clinker <= CbClasse.Items.Count Then CbClasse.SelectedIndex = .Clinker - 1
            If .Type > 1 Then CbSousClasse.SelectedIndex = .Constituant - 1
            Select Case .ClasseResistance
                Case 32.5 : CbClasseResistance.SelectedIndex = 0
                Case 42.5 : CbClasseResistance.SelectedIndex = 1
                Case 52.5 : CbClasseResistance.SelectedIndex = 2
            End Select
            CbPrise.SelectedIndex = .Prise - 1
            TxtFcE.Text = .FcE.ToString("#0")
            TxtDensite.Text = .Densite.ToString("#0.00")
        End With
        With Beton.Addition
            CbAddition.SelectedIndex = .Addition
            TxtMV.Text = .MV.ToString("#0.00")
            TxtK.Text = .k.ToString("#0.00")
            ChkbComplementFines.Checked = .ComplementFines
            ChkbQImpose.Checked = .Q_Impose
            TxtQuantiteImpose.Text = .QuantiteImpose.ToString("#0")
            TxtQuantiteImpose.Enabled = .Q_Impose
        End With
    End Sub

    ''' <summary>
    ''' Reads the form into C and A. Verif is only ever set to False, and msg gathers the faults. A
    ''' value refused by a setter ends the reading; the values already read stay in C and A, which
    ''' is why OK reads into blank objects first.
    ''' </summary>
    Private Sub Lecture(C As clsCiment, A As clsAddition, ByRef Verif As Boolean, ByRef msg As String)
        Try
            With C
                .Type = CbType.SelectedIndex + 1
                ' As in Configuration, the clinker class and the second constituent are read for
                ' CEM II and CEM III only.
                If .Type > 1 Then
                    If CbClasse.SelectedIndex < 0 Then
                        EP1.SetError(CbClasse, "Indiquez le taux de clinker")
                        msg = msg & "Vous avez oublié de renseigner le taux de clinker" & Environment.NewLine
                        Verif = False
                    Else
                        .Clinker = CbClasse.SelectedIndex + 1
                    End If
                    If CbSousClasse.SelectedIndex < 0 Then
                        EP1.SetError(CbSousClasse, "Indiquez le 2ième constituant du ciment")
                        msg = msg & "Vous avez oublié de renseigner le 2ième constituant du ciment" & Environment.NewLine
                        Verif = False
                    Else
                        .Constituant = CbSousClasse.SelectedIndex + 1
                    End If
                End If
                Select Case CbClasseResistance.SelectedIndex
                    Case 0 : .ClasseResistance = 32.5
                    Case 1 : .ClasseResistance = 42.5
                    Case 2 : .ClasseResistance = 52.5
                End Select
                .Prise = CbPrise.SelectedIndex + 1
                If gestionderreur(TxtFcE, EP1) Then
                    .FcE = TxtFcE.Text
                    ' The true class is also kept as the one of its strength class, which this form
                    ' offers the next time that class is chosen.
                    Select Case CbClasseResistance.SelectedIndex
                        Case 0 : .FcE325 = .FcE
                        Case 1 : .FcE425 = .FcE
                        Case 2 : .FcE525 = .FcE
                    End Select
                Else
                    msg = msg & "Défaut de lecture Ciment: classe vraie." & Environment.NewLine
                    Verif = False
                End If
                If gestionderreur(TxtDensite, EP1) Then
                    .Densite = TxtDensite.Text
                Else
                    msg = msg & "Défaut de lecture Ciment: densité." & Environment.NewLine
                    Verif = False
                End If
            End With
            With A
                .Addition = CbAddition.SelectedIndex
                .ComplementFines = ChkbComplementFines.Checked
                .Q_Impose = ChkbQImpose.Checked
                ' Density and k are read only for an addition; the imposed mass only when ticked.
                If .Addition > 0 Then
                    If gestionderreur(TxtMV, EP1) Then
                        .MV = TxtMV.Text
                    Else
                        msg = msg & "Défaut de lecture Addition: masse volumique." & Environment.NewLine
                        Verif = False
                    End If
                    If gestionderreur(TxtK, EP1) Then
                        .k = TxtK.Text
                    Else
                        msg = msg & "Défaut de lecture Addition: coefficient k." & Environment.NewLine
                        Verif = False
                    End If
                End If
                If .Q_Impose Then
                    If gestionderreur(TxtQuantiteImpose, EP1) Then
                        .QuantiteImpose = TxtQuantiteImpose.Text
                    Else
                        msg = msg & "Défaut de lecture Addition: quantité imposée." & Environment.NewLine
                        Verif = False
                    End If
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
        ' The form is read into blank objects first, so a refused value leaves Beton.Ciment and
        ' Beton.Addition untouched; only then is it read into them.
        Lecture(New clsCiment, New clsAddition, Verif, msg)
        If Not Verif Then
            MessageBox.Show("Erreur dans la lecture des données du formulaire Ciment et Additions :" & Environment.NewLine & msg,
                            Text, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        Lecture(Beton.Ciment, Beton.Addition, Verif, msg)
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
    Private Sub BtnHlp_Click(sender As Object, e As EventArgs) Handles BtnHlpType.Click, BtnHlpFcE.Click, BtnHlpDensite.Click, BtnHlpAddition.Click, BtnHlpComplementFines.Click, BtnHlpQImpose.Click
        Dim Aide As New frmAide
        Aff.FichierAide = CInt(CType(sender, Button).Tag)
        Aide.Show()
    End Sub

    ''' <summary>
    ''' The rules of the Configuration cement tab: CEM I has neither clinker class nor second
    ''' constituent, CEM II takes the class A or B, CEM III A, B or C. The class chosen before is kept
    ''' when the new list has it.
    ''' </summary>
    Private Sub CbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbType.SelectedIndexChanged
        Dim i As Integer = CbClasse.SelectedIndex
        CbClasse.Items.Clear()
        Select Case CbType.SelectedIndex
            Case 1 : CbClasse.Items.AddRange({"A", "B"})
            Case 2 : CbClasse.Items.AddRange({"A", "B", "C"})
        End Select
        If i < CbClasse.Items.Count Then CbClasse.SelectedIndex = i
        LblClasse.Visible = CbType.SelectedIndex > 0
        CbClasse.Visible = LblClasse.Visible
        LblSousClasse.Visible = LblClasse.Visible
        CbSousClasse.Visible = LblClasse.Visible
        Densite_Famille()
    End Sub

    Private Sub CbSousClasse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbSousClasse.SelectedIndexChanged
        Densite_Famille()
    End Sub

    ''' <summary>
    ''' Offers the density of the cement family that Configuration keeps: CEM I, or the second
    ''' constituent's family (S; D; P, Q and T; V and W; L and LL). No constituent leaves the text.
    ''' </summary>
    Private Sub Densite_Famille()
        If CbType.SelectedIndex = 0 Then
            TxtDensite.Text = Beton.Ciment.Densite_CEM_I.ToString("#0.00")
        Else
            Select Case CbSousClasse.SelectedIndex
                Case 0 : TxtDensite.Text = Beton.Ciment.Densite_CEM_II_S.ToString("#0.00")
                Case 1 : TxtDensite.Text = Beton.Ciment.Densite_CEM_II_D.ToString("#0.00")
                Case 2, 3, 6 : TxtDensite.Text = Beton.Ciment.Densite_CEM_II_III.ToString("#0.00")
                Case 4, 5 : TxtDensite.Text = Beton.Ciment.Densite_CEM_II_VW.ToString("#0.00")
                Case 7, 8 : TxtDensite.Text = Beton.Ciment.Densite_CEM_II_L.ToString("#0.00")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Offers the true class kept for the chosen strength class.
    ''' </summary>
    Private Sub CbClasseResistance_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbClasseResistance.SelectedIndexChanged
        With Beton.Ciment
            Select Case CbClasseResistance.SelectedIndex
                Case 0 : TxtFcE.Text = .FcE325.ToString("#0")
                Case 1 : TxtFcE.Text = .FcE425.ToString("#0")
                Case 2 : TxtFcE.Text = .FcE525.ToString("#0")
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Offers the density and k that Configuration keeps for the chosen family. The list follows the
    ''' codes of the report: 1 limestone A (L), 2 limestone B (LL), 3 siliceous fly ash (V), 4 ground
    ''' slag (S), 5 silica fume (D), 6 siliceous addition (U), 7 metakaolin (MK).
    ''' </summary>
    Private Sub CbAddition_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbAddition.SelectedIndexChanged
        Dim i As Integer = CbAddition.SelectedIndex
        If i > 0 Then
            With Beton.Addition
                TxtMV.Text = {.L_dens, .LL_dens, .V_dens, .S_dens, .D_dens, .U_dens, .MK_dens}(i - 1).ToString("#0.00")
                TxtK.Text = {.L_k, .LL_k, .V_k, .S_k, .D_k, .U_k, .MK_k}(i - 1).ToString("#0.00")
            End With
        End If
        PnlAddition.Enabled = i > 0
    End Sub

    Private Sub ChkbQImpose_CheckedChanged(sender As Object, e As EventArgs) Handles ChkbQImpose.CheckedChanged
        TxtQuantiteImpose.Enabled = ChkbQImpose.Checked
    End Sub

    ''' <summary>
    ''' Selects the whole text on entry, so typing replaces the value instead of appending to it.
    ''' </summary>
    Private Sub Txt_Enter(sender As Object, e As EventArgs) Handles TxtFcE.Enter, TxtDensite.Enter, TxtMV.Enter, TxtK.Enter, TxtQuantiteImpose.Enter
        Dim Txt As TextBox = CType(sender, TextBox)
        Txt.SelectionStart = 0
        Txt.SelectionLength = Txt.Text.Length
    End Sub

    ''' <summary>
    ''' FcE and the imposed mass are whole numbers; the density, MV and k take decimals.
    ''' </summary>
    Private Sub Txt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtFcE.KeyPress, TxtDensite.KeyPress, TxtMV.KeyPress, TxtK.KeyPress, TxtQuantiteImpose.KeyPress
        Gestion_Keypress(e, CType(sender, TextBox), True, sender Is TxtFcE Or sender Is TxtQuantiteImpose)
    End Sub

End Class
