''' <summary>
''' Edits the requirement settings held in the shared Beton object and keeps the Sable and Gravillon
''' lists sized to match. These settings are the mix-design method, the target strength, the sand
''' and gravel counts, the EN206 flag and the method-specific workability and placement options. On
''' load, Affichage copies Beton into the controls. When it checks a method radio button,
''' RbtnDreuxGorisse_CheckedChanged or RbtnBaronOllivier_CheckedChanged fires and rebuilds the
''' layout and the consistency list for Formulation 1 or 2. BtnOK runs Lecture, which writes the
''' controls back into Beton and clears the ByRef Verif flag on bad input, then Verification, which
''' applies range checks and yes/no confirmations; the form closes only if both leave Verif True.
''' </summary>
Public Class frmExigence


    ''' <summary>
    ''' Selecting the whole text on entry lets a typed value replace the old one instead of being
    ''' appended; TextFc and TxtFactMajorationFc28 use the same pattern.
    ''' </summary>
    Private Sub TxtKdg_Enter(sender As Object, e As EventArgs) Handles TxtKdg.Enter
        TxtKdg.SelectionStart = 0
        TxtKdg.SelectionLength = TxtKdg.Text.Length
    End Sub
    ''' <summary>
    ''' Key filtering goes to the shared Gestion_Keypress routine; this box and
    ''' TxtFactMajorationFc28 pass True, False, while TextFc and TxtFcm pass True, True.
    ''' </summary>
    Private Sub TxtKdg_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtKdg.KeyPress
        Gestion_Keypress(e, TxtKdg, True, False)
    End Sub

    Private Sub TextFc_Enter(sender As Object, e As EventArgs) Handles TextFc.Enter
        TextFc.SelectionStart = 0
        TextFc.SelectionLength = TextFc.Text.Length
    End Sub
    Private Sub TextFc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextFc.KeyPress
        Gestion_Keypress(e, TextFc, True, True)
    End Sub
    Private Sub TxtFactMajorationFc28_Enter(sender As Object, e As EventArgs) Handles TxtFactMajorationFc28.Enter
        TxtFactMajorationFc28.SelectionStart = 0
        TxtFactMajorationFc28.SelectionLength = TxtFactMajorationFc28.Text.Length
    End Sub
    Private Sub TxtFactMajorationFc28_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtFactMajorationFc28.KeyPress
        Gestion_Keypress(e, TxtFactMajorationFc28, True, False)
    End Sub
    Private Sub TxtFcm_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtFcm.KeyPress
        Gestion_Keypress(e, TxtFcm, True, True)
    End Sub

    ''' <summary>
    ''' Every help button stores a number in the shared Aff.FichierAide and then shows a new,
    ''' non-modal frmAide, so the number is set before the help form is displayed; only the number
    ''' differs between these handlers. The Handles clause wires this one to BtnHlpTabKdg, whatever
    ''' its method name says.
    ''' </summary>
    Private Sub BtnHlpAmendementENS_Click(sender As Object, e As EventArgs) Handles BtnHlpTabKdg.Click
        Dim Aide As New frmAide
        Aff.FichierAide = 24
        Aide.Show()
    End Sub
    Private Sub BtnHlpTabE_Click(sender As Object, e As EventArgs) Handles BtnHlpTabE.Click
        Dim Aide As New frmAide
        Aff.FichierAide = 37
        Aide.Show()
    End Sub
    Private Sub BtnHlpMajPateCiment_Click(sender As Object, e As EventArgs) Handles BtnHlpMajPateCiment.Click
        Dim Aide As New frmAide
        Aff.FichierAide = 23
        Aide.Show()
    End Sub
    Private Sub BtnHlpOuvrabilite_Click(sender As Object, e As EventArgs) Handles BtnHlpOuvrabilite.Click
        Dim Aide As New frmAide
        Aff.FichierAide = 2
        Aide.Show()
    End Sub
    Private Sub BtnHlpDreuxGorisseCompPonderalHumide_Click_1(sender As Object, e As EventArgs) Handles BtnHlpDreuxGorisseCompPonderalHumide.Click
        Dim Aide As New frmAide
        Aff.FichierAide = 3
        Aide.Show()
    End Sub
    Private Sub BtnHlpFck_Click(sender As Object, e As EventArgs) Handles BtnHlpFck.Click
        Dim Aide As New frmAide
        Aff.FichierAide = 9
        Aide.Show()
    End Sub
    Private Sub BtnHlpMajCoefFcm_Click(sender As Object, e As EventArgs) Handles BtnHlpMajCoefFcm.Click
        Dim Aide As New frmAide
        Aff.FichierAide = 8
        Aide.Show()
    End Sub
    Private Sub BtnHlpVibration_Click(sender As Object, e As EventArgs) Handles BtnHlpVibration.Click
        Dim Aide As New frmAide
        Aff.FichierAide = 12
        Aide.Show()
    End Sub
    Private Sub BtnHlpModeFabrication_Click(sender As Object, e As EventArgs) Handles BtnHlpModeFabrication.Click
        Dim Aide As New frmAide
        Aff.FichierAide = 11
        Aide.Show()
    End Sub
    Private Sub BtnHlpTransport_Click(sender As Object, e As EventArgs) Handles BtnHlpTransport.Click
        Dim Aide As New frmAide
        Aff.FichierAide = 17
        Aide.Show()
    End Sub
    Private Sub BtnHlpTemperature_Click(sender As Object, e As EventArgs) Handles BtnHlpTemperature.Click
        Dim Aide As New frmAide
        Aff.FichierAide = 18
        Aide.Show()
    End Sub
    Private Sub BtnHlpExigenceEN206_Click(sender As Object, e As EventArgs) Handles BtnHlpExigenceEN206.Click
        Dim Aide As New frmAide
        Aff.FichierAide = 22
        Aide.Show()
    End Sub
    Private Sub BtnHlpBaronCorrectionYA_Click(sender As Object, e As EventArgs) Handles BtnHlpBaronCorrectionYA.Click
        Dim Aide As New frmAide
        Aff.FichierAide = 33
        Aide.Show()
    End Sub

    ''' <summary>
    ''' The form is sized here first; if the method radio handlers fire from Affichage, they resize
    ''' it again (560 high for Formulation 1, 767 for Formulation 2).
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Width = 783
        Me.Height = 648
        Affichage()
    End Sub

    ''' <summary>
    ''' Copies Beton into the controls without validating anything. Checking RbtnDreuxGorisse or
    ''' RbtnBaronOllivier raises that button's CheckedChanged handler when its state changes, so the
    ''' layout and the consistency items are rebuilt before the second Formulation block below fills
    ''' them. A Formulation other than 1 or 2 checks neither button.
    ''' </summary>
    Private Sub Affichage()
        With Beton
            Select Case .Formulation
                Case 1
                    RbtnDreuxGorisse.Checked = True
                Case 2
                    RbtnBaronOllivier.Checked = True
            End Select

            ' EN206 0 means no requirement, and 1 and 2 both show the box ticked; any other value
            ' leaves the checkbox in whatever state it already had.
            Select Case .EN206
                Case 0 : ChkbExigenceEN206.Checked = False
                Case 1, 2 : ChkbExigenceEN206.Checked = True
            End Select

            ' EN206_Fc True means Fck came from the strength-class list, so Fck is matched to a
            ' list position. For example, Fck 25 selects Items(4), the entry that Lecture maps
            ' back to 25 through the text "C25/30".
            Select Case .EN206_Fc
                Case False
                    RbtnFc.Checked = True
                    TextFc.Text = .Fck.ToString("#0")
                Case True
                    RbtnEn206.Checked = True
                    Select Case .Fck
                        Case 8 : CbFc28.Text = CbFc28.Items(0)
                        Case 12 : CbFc28.Text = CbFc28.Items(1)
                        Case 16 : CbFc28.Text = CbFc28.Items(2)
                        Case 20 : CbFc28.Text = CbFc28.Items(3)
                        Case 25 : CbFc28.Text = CbFc28.Items(4)
                        Case 30 : CbFc28.Text = CbFc28.Items(5)
                        Case 35 : CbFc28.Text = CbFc28.Items(6)
                        Case 40 : CbFc28.Text = CbFc28.Items(7)
                        Case 45 : CbFc28.Text = CbFc28.Items(8)
                        Case 50 : CbFc28.Text = CbFc28.Items(9)
                        Case 55 : CbFc28.Text = CbFc28.Items(10)

                        ' An Fck that is not one of the eleven class values, for example 22, has
                        ' no list entry, so the display falls back to free entry in TextFc.
                        Case Else
                            RbtnFc.Checked = True
                            TextFc.Text = .Fck.ToString("#0")
                    End Select
            End Select
            Select Case .CompPondHumide
                Case True
                    ChkbCompoPonderaleHumide.Checked = True
                Case Else
                    ChkbCompoPonderaleHumide.Checked = False
            End Select
            ' Only one or two sands are handled; any other stored count is shown as 1, and Lecture
            ' writes that 1 back on OK.
            Select Case .NbSable
                Case 1, 2 : NudSable.Value = .NbSable
                Case Else : NudSable.Value = 1
            End Select
            Select Case .NbGravillon
                Case 1, 2 : NudGravillon.Value = .NbGravillon
                Case Else : NudGravillon.Value = 1
            End Select

            ' This second pass fills the method-specific controls after the radio handler has
            ' placed them.
            Select Case .Formulation
                Case 1
                    LblCoefGranulaire.Visible = True

                    LblKdg.Visible = False
                    TxtKdg.Visible = False
                    BtnHlpTabKdg.Visible = True
                    BtnHlpTabKdg.Left = 399
                    ' Dreux_TabKdg is 1-based, so it must lie between 1 and the number of items;
                    ' the value 4 selects the fourth entry, the one that uses the manually typed
                    ' Kg.
                    CbTabKdg.Text = CbTabKdg.Items(.Dreux_TabKdg - 1).ToString()

                    If .Dreux_TabKdg = 4 Then
                        LblKdg.Visible = True
                        TxtKdg.Visible = True
                        BtnHlpTabKdg.Left = 323
                        ' Kg is shown with two decimals, so 0.5 appears as 0.50 in the current
                        ' culture's decimal format.
                        TxtKdg.Text = .Kg.ToString("#0.00")
                    End If

                    LblQtiteEau.Visible = True

                    ' Dreux_TabE is 1-based in the same way as Dreux_TabKdg.
                    CbTabE.Text = CbTabE.Items(.Dreux_TabE - 1).ToString()

                    Select Case .Dreux_MajPateCiment
                        Case True
                            ChkbMajPateCiment.Checked = True
                        Case Else
                            ChkbMajPateCiment.Checked = False
                    End Select
                    TxtFactMajorationFc28.Text = .FcmCoef.ToString("#0.00")
                    CbConsistance.Items.Clear()
                    ' The Dreux-Gorisse consistency list runs from 1 to 12 in half steps, giving
                    ' 23 items written with a decimal comma. Slump is the 1-based position in this
                    ' list, so the value shown is (Slump + 1) / 2: Slump 1 shows "1", Slump 5
                    ' shows "3" and Slump 23 shows "12".
                    CbConsistance.Items.AddRange({"1", "1,5", "2", "2,5", "3", "3,5", "4", "4,5", "5", "5,5", "6", "6,5", "7", "7,5", "8", "8,5", "9", "9,5", "10", "10,5", "11", "11,5", "12"})
                    CbConsistance.Text = CbConsistance.Items(.Slump - 1).ToString()
                    LblOuvrabilite_cm.Visible = True
                    Select Case .Pompe
                        Case False
                            ChkbPompe_Dreux.Checked = False
                        Case True
                            ChkbPompe_Dreux.Checked = True
                    End Select
                    ' Vibration 1 to 4 checks one radio button; other values leave the group as it
                    ' was.
                    If .Vibration = 1 Then RbtnVibrationLeger.Checked = True
                    If .Vibration = 2 Then RbtnVibrationFaible.Checked = True
                    If .Vibration = 3 Then RbtnVibrationNormale.Checked = True
                    If .Vibration = 4 Then RbtnVibrationPuissante.Checked = True

                Case 2
                    LblCoefGranulaire.Visible = False
                    CbTabKdg.Visible = False
                    LblKdg.Visible = False
                    TxtKdg.Visible = False
                    BtnHlpTabKdg.Visible = False
                    LblQtiteEau.Visible = False
                    CbTabE.Visible = False
                    ' Baron-Ollivier uses the four slump classes S1 to S4, so Slump must be 1 to 4
                    ' here.
                    CbConsistance.Items.Clear()
                    CbConsistance.Items.AddRange({"S1", "S2", "S3", "S4"})
                    ' A Slump above 4, such as a position on the half-step scale, cannot be shown.
                    ' It is overwritten in Beton with 2 (S2) and the user is told, so the change
                    ' stays in Beton even if the form is later cancelled.
                    If .Slump < 5 Then
                        CbConsistance.Text = CbConsistance.Items(.Slump - 1).ToString()
                    Else
                        .Slump = 2
                        CbConsistance.Text = CbConsistance.Items(.Slump - 1).ToString()
                        MessageBox.Show("Affichage de la valeur de consistance par défaut, la valeur de la variable Slump > 4" & Environment.NewLine & "A corriger si nécessaire", "Formulaire Exigence - Affichage des données", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    LblOuvrabilite_cm.Visible = False

                    ' Temperature must lie within the track bar's Minimum and Maximum, because
                    ' setting a TrackBar Value outside that range throws.
                    TBtemperature.Value = .Temperature
                    LblTemp.Text = "Température du béton frais : " & TBtemperature.Value & "°"

                    ' Delai 0 checks Rbtn30moins and 1 checks Rbtn30Plus; any other value leaves
                    ' both unchanged.
                    Select Case .Delai
                        Case 0
                            Rbtn30moins.Checked = True
                        Case 1
                            Rbtn30Plus.Checked = True
                    End Select

                    ' Fabrication 3 is the only mode that carries its own Fcm value; checking
                    ' RbtnFcm also runs its handler, which reveals TxtFcm.
                    Select Case .Fabrication
                        Case 1 : RbtnCentrale.Checked = True
                        Case 2 : RbtnChantier.Checked = True
                        Case 3
                            RbtnFcm.Checked = True
                            TxtFcm.Text = .Fcm.ToString("#0")
                    End Select
                    Select Case .Pompe
                        Case False
                            ChkbPompe.Checked = False
                        Case True
                            ChkbPompe.Checked = True
                    End Select
                    ' DensiteFerraillage 0, 1 and 2 each check one radio button; other values
                    ' check none, and Lecture will then report the group as missing.
                    Select Case .DensiteFerraillage
                        Case 0 : RbtnNonArme.Checked = True
                        Case 1 : RbtnMoins80.Checked = True
                        Case 2 : RbtnPlus80.Checked = True
                    End Select
                    Select Case .Correction_Ks
                        Case True
                            ChkbBar_Olliv_ModulFinesse.Checked = True
                        Case Else
                            ChkbBar_Olliv_ModulFinesse.Checked = False
                    End Select

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Reads every control back into Beton and writes each field as soon as it is read, so when a
    ''' later check fails, the earlier fields already hold the new values. A failure clears Verif
    ''' and the method carries on, so one click can report several problems. It leaves early only
    ''' when the user refuses to drop a second sand or gravel. The caller must set Verif to True
    ''' first, because this method only ever sets it to False.
    ''' </summary>
    Private Sub Lecture(ByRef Verif As Boolean)
        With Beton
            ' If neither method radio is checked, Formulation keeps its previous value.
            If RbtnDreuxGorisse.Checked Then .Formulation = 1
            If RbtnBaronOllivier.Checked Then .Formulation = 2
            If RbtnEn206.Checked Then
                .EN206_Fc = True
                ' The class is recognised by its exact text, and Fck takes the first number of the
                ' class, so "C30/37" gives 30; any other text, including an empty selection, is
                ' reported as missing.
                Select Case CbFc28.Text
                    Case "C8/10" : .Fck = 8
                    Case "C12/15" : .Fck = 12
                    Case "C16/20" : .Fck = 16
                    Case "C20/25" : .Fck = 20
                    Case "C25/30" : .Fck = 25
                    Case "C30/37" : .Fck = 30
                    Case "C35/45" : .Fck = 35
                    Case "C40/50" : .Fck = 40
                    Case "C45/55" : .Fck = 45
                    Case "C50/60" : .Fck = 50
                    Case "C55/67" : .Fck = 55
                    Case Else
                        EP1.SetError(CbFc28, "Indiquez la valeur numérique de fc.")
                        MessageBox.Show("Vous avez oublié de renseigner la résistance caractéristique visée",
                                               Text, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                        Verif = False
                End Select
            Else
                .EN206_Fc = False
                ' Only when gestionderreur accepts TextFc is its text converted implicitly into
                ' Fck; otherwise Fck keeps its previous value.
                If gestionderreur(TextFc, EP1) Then
                    .Fck = TextFc.Text
                Else
                    Verif = False
                End If
            End If

            If ChkbCompoPonderaleHumide.Checked Then
                .CompPondHumide = True
            Else
                .CompPondHumide = False
            End If
            ' Both comparisons are Boolean, so And acts as a logical AND here; the count must be
            ' exactly 1 or 2.
            If Not NudSable.Value = 1 And Not NudSable.Value = 2 Then
                EP1.SetError(NudSable, "La valeur doit être égale à 1 ou 2")
                MessageBox.Show("Erreur dans la valeur du nombre de sables",
                                               Text, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Verif = False
            Else
                ' The Sable list is brought in line with NbSable. Missing entries are created as
                ' new clsSable objects, and going from two sands to one removes the second one
                ' (index 1) after a Yes/No confirmation. A list with more than two entries matches
                ' no case and is left alone.
                Beton.NbSable = NudSable.Value
                Select Case .NbSable
                    Case 1
                        Select Case Sable.Count
                            Case 0
                                Dim S As New clsSable
                                Sable.Add(S)
                            Case 1
                            Case 2
                                Dim Resp As DialogResult = MessageBox.Show("Attention :" & Environment.NewLine &
                                               "Votre formulation comporte 2 sables et en continuant, vous allez supprimer le 2ième sable." & Environment.NewLine &
                                               "Voulez-vous continuer(Oui/Non) ?", "Formulaire avec 1 seul sable", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                                ' Answering No stops the whole read. Verif is cleared and the
                                ' gravel count, EN206 and method options are not read, although
                                ' Formulation, Fck, CompPondHumide and NbSable have already been
                                ' written.
                                If Resp = Windows.Forms.DialogResult.No Then
                                    Verif = False
                                    Exit Sub
                                End If
                                Sable.RemoveAt(1)
                        End Select
                    Case 2
                        Select Case Sable.Count
                            Case 0
                                Dim S As New clsSable
                                Sable.Add(S)
                                Dim S1 As New clsSable
                                Sable.Add(S1)
                            Case 1
                                Dim S As New clsSable
                                Sable.Add(S)
                            Case 2
                        End Select
                End Select
            End If
            If Not NudGravillon.Value = 1 And Not NudGravillon.Value = 2 Then
                EP1.SetError(NudGravillon, "La valeur doit être égale à 1 ou 2")
                MessageBox.Show("Erreur dans la valeur du nombre de Gravillon",
                                               Text, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Verif = False
            Else
                ' The Gravillon list is kept in step with NbGravillon in the same way as the Sable
                ' list above.
                Beton.NbGravillon = NudGravillon.Value
                Select Case .NbGravillon
                    Case 1
                        Select Case Gravillon.Count
                            Case 0
                                Dim S As New clsGravillon
                                Gravillon.Add(S)
                            Case 1
                            Case 2
                                Dim Resp As DialogResult = MessageBox.Show("Attention :" & Environment.NewLine &
                                               "Votre formulation comporte 2 Gravillons et en continuant, vous allez supprimer le 2ième Gravillon." & Environment.NewLine &
                                               "Voulez-vous continuer(Oui/Non) ?", "Formulaire avec 1 seul Gravillon", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                                ' Refusing here likewise leaves EN206 and all method-specific
                                ' options unread.
                                If Resp = Windows.Forms.DialogResult.No Then
                                    Verif = False
                                    Exit Sub
                                End If
                                Gravillon.RemoveAt(1)
                        End Select
                    Case 2
                        Select Case Gravillon.Count
                            Case 0
                                Dim G As New clsGravillon
                                Gravillon.Add(G)
                                Dim G1 As New clsGravillon
                                Gravillon.Add(G1)
                            Case 1
                                Dim G As New clsGravillon
                                Gravillon.Add(G)
                            Case 2
                        End Select
                End Select
            End If
            ' Unticked stores 0. When the box is ticked, Beton.EN206 must already be 1 or 2,
            ' because this form never sets those values itself; the message sends the user to the
            ' exposure-class form to choose them.
            Select Case ChkbExigenceEN206.Checked
                Case False
                    .EN206 = 0
                Case True
                    If Not .EN206 = 1 And Not .EN206 = 2 Then
                        EP1.SetError(ChkbExigenceEN206, "La base réglementaire EN206-1 n'a pas été définie.")
                        MessageBox.Show("Vous ne vous êtes pas rendu dans le formulaire Classe d'exposition pour indiquer la base réglementaire EN206-1 sur laquelle vous contrôlez la formulation.", Text, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                        Verif = False
                    End If
            End Select

            Select Case .Formulation
                Case 1
                    ' SelectedIndex 0 to 3 maps to Dreux_TabKdg 1 to 4, and -1 (nothing selected)
                    ' keeps the stored value. Index 3 sets the table to 4 before the manual Kg is
                    ' checked, so a rejected Kg still leaves the table choice changed. For the
                    ' check, the text must pass gestionderreur and then lie between 0.35 and 0.65
                    ' inclusive: 0.70 is rejected and Kg is kept, while 0.35 is accepted.
                    Select Case CbTabKdg.SelectedIndex
                        Case 0 : .Dreux_TabKdg = 1
                        Case 1 : .Dreux_TabKdg = 2
                        Case 2 : .Dreux_TabKdg = 3
                        Case 3
                            .Dreux_TabKdg = 4
                            If gestionderreur(TxtKdg, EP1) Then
                                ' CDbl parses with the current culture, so the decimal separator
                                ' must match the user's settings.
                                Dim K As Double = CDbl(TxtKdg.Text)
                                If K < 0.35 OrElse K > 0.65 Then
                                    EP1.SetError(TxtKdg, "Pb de lecture du coefficient Kdg")
                                    MessageBox.Show("La valeur de Kg doit être comprise entre 0,35 et 0,65.",
                                               Text, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                                    Verif = False
                                Else
                                    .Kg = K
                                End If
                            Else
                                EP1.SetError(TxtKdg, "Pb de lecture du coefficient Kdg")
                                MessageBox.Show("Pb de lecture du coefficient Kdg",
                                               Text, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                                Verif = False
                            End If
                    End Select
                    Select Case CbTabE.SelectedIndex
                        Case 0 : .Dreux_TabE = 1
                        Case 1 : .Dreux_TabE = 2
                        Case 2 : .Dreux_TabE = 3
                    End Select
                    If ChkbMajPateCiment.Checked Then
                        .Dreux_MajPateCiment = True
                    Else
                        .Dreux_MajPateCiment = False
                    End If

                    ' The coefficient is only read here; its allowed range is enforced later in
                    ' Verification.
                    If gestionderreur(TxtFactMajorationFc28, EP1) Then
                        .FcmCoef = TxtFactMajorationFc28.Text
                    Else
                        Verif = False
                    End If

                    ' Slump becomes the 1-based position in the half-step list, the reverse of
                    ' Affichage: choosing "2,5" (index 3) stores 4.
                    If gestionderreurCB(CbConsistance, EP1) Then
                        .Slump = CbConsistance.SelectedIndex + 1
                    Else
                        Verif = False
                    End If

                    If ChkbPompe_Dreux.Checked Then
                        .Pompe = True
                    Else
                        .Pompe = False
                    End If
                    If RbtnVibrationLeger.Checked Then .Vibration = 1
                    If RbtnVibrationFaible.Checked Then .Vibration = 2
                    If RbtnVibrationNormale.Checked Then .Vibration = 3
                    If RbtnVibrationPuissante.Checked Then .Vibration = 4

                Case 2


                    If ChkbPompe.Checked Then
                        .Pompe = True
                    Else
                        .Pompe = False
                    End If
                    ' The slump class is recognised by its exact text; an empty or typed value
                    ' that is not S1 to S4 is reported and leaves Slump unchanged.
                    Select Case CbConsistance.Text
                        Case "S1"
                            .Slump = 1
                        Case "S2"
                            .Slump = 2
                        Case "S3"
                            .Slump = 3
                        Case "S4"
                            .Slump = 4
                        Case Else
                            EP1.SetError(CbConsistance, "Indiquez la valeur de la consistance")
                            MessageBox.Show("Vous avez oublié de renseigner la valeur de la consistance",
                                               Text, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                            Verif = False
                    End Select
                    ' Temperature is copied straight from the track bar, so it always stays within
                    ' the bar's range.
                    .Temperature = TBtemperature.Value

                    If Rbtn30moins.Checked Then .Delai = 0
                    If Rbtn30Plus.Checked Then .Delai = 1

                    ' Only mode 3 reads TxtFcm. CInt rounds a fractional entry to a whole number,
                    ' so an entry such as 30,6 is stored as 31 under a comma-decimal culture.
                    If RbtnCentrale.Checked Then .Fabrication = 1
                    If RbtnChantier.Checked Then .Fabrication = 2
                    If RbtnFcm.Checked Then
                        .Fabrication = 3
                        If gestionderreur(TxtFcm, EP1) Then
                            .Fcm = CInt(TxtFcm.Text)
                        Else
                            Verif = False
                        End If
                    End If
                    ' When no mode radio is checked, Fabrication keeps its old value and the error
                    ' is placed on the whole group box.
                    If Not RbtnCentrale.Checked _
                    And Not RbtnChantier.Checked _
                    And Not RbtnFcm.Checked Then
                        EP1.SetError(GBFabrication, "Indiquez le délai de transport et mise en oeuvre")
                        MessageBox.Show("Vous avez oublié de renseigner le délai de transport et mise en oeuvre",
                                               Text, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                        Verif = False
                    End If

                    If ChkbPompe.Checked Then
                        .Pompe = True
                    Else
                        .Pompe = False
                    End If

                    ' Reinforcement density is 0 to 2 by radio button, and the missing-choice
                    ' error is attached to the GbGranulo group.
                    If RbtnNonArme.Checked Then .DensiteFerraillage = 0
                    If RbtnMoins80.Checked Then .DensiteFerraillage = 1
                    If RbtnPlus80.Checked Then .DensiteFerraillage = 2
                    If Not RbtnNonArme.Checked _
                    And Not RbtnMoins80.Checked _
                    And Not RbtnPlus80.Checked Then
                        EP1.SetError(GbGranulo, "Indiquez la densité de ferraillage de l'ouvrage.")
                        MessageBox.Show("Vous avez oublié de renseigner la densité de ferraillage de l'ouvrage.",
                                               Text, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                        Verif = False
                    End If
                    ' Correction_Ks simply mirrors the checkbox and has no validation.
                    If ChkbBar_Olliv_ModulFinesse.Checked Then
                        .Correction_Ks = True
                    Else
                        .Correction_Ks = False
                    End If
                Case 3

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Runs only after Lecture has succeeded and checks the values now stored in Beton, not the
    ''' controls. Hard limits clear Verif. Soft limits ask Yes/No: Yes appends the warning text to
    ''' Aff.msg_Avertiss for later display, and No clears Verif.
    ''' </summary>
    Private Sub Verification(ByRef Verif As Boolean)
        Dim txt As String = String.Empty
        With Beton
            If .Formulation = 1 Then
                ' A coefficient below 1 is rejected, while exactly 1 passes. Values above 1.5 need
                ' confirmation, so 1.60 (a 60% margin) prompts and 1.50 passes silently.
                If .FcmCoef < 1 Then
                    EP1.SetError(TxtFactMajorationFc28, "Valeur du coefficient insuffisante")
                    MessageBox.Show("La valeur du coefficient de majoration doit être supérieure à 1.", "Module de vérification de cohérence des données",
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Verif = False
                Else
                    If .FcmCoef > 1.5 Then
                        Dim Rep As Integer = MessageBox.Show("La valeur du coefficient de majoration entre la résistance caractéristique et la résistance moyenne à la compression du béton, est égale à " & .FcmCoef.ToString("#0.00") & " supérieure à 1,5 soit plus de 50% de majoration." & Environment.NewLine &
                                      "Souhaitez-vous continuer avec cette valeur ?", "Module de vérification de cohérence des données",
                                     MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                        ' The dialog result is stored as an Integer, and 6 is the numeric value of
                        ' DialogResult.Yes.
                        If Rep = 6 Then
                            txt = "La valeur du coefficient de majoration entre la résistance caractéristique et la résistance moyenne à la compression du béton, est égale à " & .FcmCoef.ToString("#0.00") & " supérieure à 1,5 soit plus de 50% de majoration." & Environment.NewLine
                            Aff.msg_Avertiss.Add(txt)
                        Else
                            Verif = False
                        End If
                    End If
                End If
            End If
            ' Any Fck above 50 prompts, including the top class C55/67 (Fck 55) and any free entry
            ' such as 60; 50 itself passes without a question.
            If .Fck > 50 Then
                Dim Rep As Integer = MessageBox.Show("La valeur de la résistance caractéristique à la compression du béton, est égale à " & .Fck.ToString("#0.00") & " supérieure à celle d'un béton courant." & Environment.NewLine &
                                      "Souhaitez-vous continuer avec cette valeur ?", "Module de vérification de cohérence des données",
                                     MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                If Rep = 6 Then
                    txt = "La valeur de la résistance caractéristique à la compression du béton, est égale à " & .Fck.ToString("#0.00") & " supérieure à celle d'un béton courant." & Environment.NewLine
                    Aff.msg_Avertiss.Add(txt)
                Else
                    Verif = False
                End If
            End If
            If .Formulation = 2 Then
                ' Fabrication must be 1 to 3, which catches a Beton whose mode was never set,
                ' since Lecture leaves the value unchanged when no mode radio is checked.
                If .Fabrication < 1 OrElse .Fabrication > 3 Then
                    EP1.SetError(GBFabrication, "Indiquez le mode de fabrication")
                    MessageBox.Show("Vous avez oublié de renseigner le mode de fabrication du béton",
                                           "Module de vérification de cohérence des données", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Verif = False
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Verif starts True and only the two steps can clear it. Verification is skipped when Lecture
    ''' fails, so confirmation dialogs never appear on top of input errors. On failure the form
    ''' stays open with the EP1 marks visible; on success Dispose closes it, and Beton keeps the
    ''' values Lecture wrote.
    ''' </summary>
    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        Dim Verif As Boolean = True
        Lecture(Verif)
        If Not Verif Then Exit Sub
        Verification(Verif)
        If Not Verif Then Exit Sub
        Dispose()
        Finalize()
    End Sub

    ''' <summary>
    ''' Closes without reading the controls, but changes already made to Beton while the form was
    ''' open remain, such as a Slump reset to 2 or 15 by Affichage or by the method radio handlers.
    ''' </summary>
    Private Sub BtnAnnuler_Click(sender As Object, e As EventArgs) Handles BtnAnnuler.Click
        Dispose()
        Finalize()
    End Sub

    ''' <summary>
    ''' Keeps the label in step while the thumb is dragged, using the same wording that Affichage
    ''' builds.
    ''' </summary>
    Private Sub TBtemperature_Scroll(sender As Object, e As EventArgs) Handles TBtemperature.Scroll
        LblTemp.Text = "Température du béton frais : " & TBtemperature.Value & "°"
    End Sub
    ''' <summary>
    ''' The two strength radios share one area: the class list and the free-entry box are swapped
    ''' and focus moves to the one shown. Each handler also hides its own control when unchecked, so
    ''' the pair stays consistent whichever event fires first.
    ''' </summary>
    Private Sub RbtnEn206_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnEn206.CheckedChanged
        If RbtnEn206.Checked Then
            TextFc.Visible = False
            CbFc28.Visible = True
            CbFc28.Focus()
        Else
            CbFc28.Visible = False
        End If
    End Sub

    Private Sub RbtnFc_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnFc.CheckedChanged
        If RbtnFc.Checked Then
            CbFc28.Visible = False
            TextFc.Visible = True
            TextFc.Focus()
        Else
            TextFc.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Lays out the form for Dreux-Gorisse. It shows the coefficient tables, cement-paste and pump
    ''' options and the vibration group, and hides the placement, temperature and reinforcement
    ''' controls. It then moves the shared controls (counts, EN206, OK and Cancel) to fixed
    ''' positions for a form 560 pixels high.
    ''' </summary>
    Private Sub RbtnDreuxGorisse_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnDreuxGorisse.CheckedChanged
        If RbtnDreuxGorisse.Checked Then
            Me.Width = 783
            Me.Height = 560
            CbTabKdg.Visible = True
            LblKdg.Visible = False
            TxtKdg.Visible = False
            BtnHlpTabKdg.Left = 399
            BtnHlpTabKdg.Visible = True
            LblQtiteEau.Visible = True
            LblCoefGranulaire.Visible = True

            ' The fourth Kdg entry uses a typed coefficient, so the Kg box reappears and the help
            ' button shifts right.
            If CbTabKdg.Text = CbTabKdg.Items(3).ToString Then
                LblKdg.Visible = True
                TxtKdg.Visible = True
                BtnHlpTabKdg.Left = 499
            End If

            CbTabE.Visible = True
            BtnHlpTabE.Visible = True
            ChkbMajPateCiment.Visible = Visible
            BtnHlpMajPateCiment.Visible = True
            LblCoefMajorationFc.Visible = True
            BtnHlpMajCoefFcm.Visible = True
            TxtFactMajorationFc28.Visible = True
            ChkbPompe_Dreux.Visible = True
            GBFabrication.Visible = False
            GbVibration.Visible = True
            GbVibration.Left = 24
            GbVibration.Top = 296
            ' The half-step list is rebuilt on every switch because the Baron-Ollivier handler
            ' replaces it with S1 to S4.
            CbConsistance.Items.Clear()
            CbConsistance.Items.AddRange({"1", "1,5", "2", "2,5", "3", "3,5", "4", "4,5", "5", "5,5", "6", "6,5", "7", "7,5", "8", "8,5", "9", "9,5", "10", "10,5", "11", "11,5", "12"})

            ' Beton.Formulation still holds the method saved in Beton, not the radio just checked.
            ' When it is 2, Slump is an S-class position with no meaning on this scale, so it
            ' becomes 15, which shows "8". Otherwise the stored Slump must be 1 to 23 to index the
            ' list.
            If Beton.Formulation = 2 Then
                Beton.Slump = 15
                CbConsistance.Text = CbConsistance.Items(Beton.Slump - 1).ToString()
                LblOuvrabilite_cm.Visible = True
            Else
                CbConsistance.Text = CbConsistance.Items(Beton.Slump - 1).ToString()
                LblOuvrabilite_cm.Visible = True
            End If
            GBMiseenOeuvre.Visible = False
            LblTemp.Visible = False
            TBtemperature.Visible = False
            BtnHlpTemperature.Visible = False
            GbGranulo.Visible = False

            LblComposant.Top = 347
            LblComposant.Left = 21
            LblSables.Top = 380
            LblSables.Left = 36
            NudSable.Top = 376
            NudSable.Left = 146
            LblGravillons.Top = 380
            LblGravillons.Left = 210
            NudGravillon.Top = 376
            NudGravillon.Left = 330
            ChkbCompoPonderaleHumide.Top = 379
            ChkbCompoPonderaleHumide.Left = 455
            BtnHlpDreuxGorisseCompPonderalHumide.Top = 374
            BtnHlpDreuxGorisseCompPonderalHumide.Left = 632
            ChkbExigenceEN206.Top = 136
            ChkbExigenceEN206.Left = 25
            BtnHlpExigenceEN206.Top = 132
            BtnHlpExigenceEN206.Left = 273
            BtnOK.Top = 490
            BtnOK.Left = 289
            BtnAnnuler.Top = 490
            BtnAnnuler.Left = 370
        End If
    End Sub

    ''' <summary>
    ''' Lays out the form for Baron-Ollivier and makes it 767 pixels high. R records that Slump was
    ''' reset, so the notice is shown only after the layout is complete.
    ''' </summary>
    Private Sub RbtnBaronOllivier_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnBaronOllivier.CheckedChanged
        If RbtnBaronOllivier.Checked Then
            Dim R As Integer = 0
            Me.Width = 783
            Me.Height = 767
            CbTabKdg.Visible = False
            LblKdg.Visible = False
            TxtKdg.Visible = False
            BtnHlpTabKdg.Visible = False
            LblQtiteEau.Visible = False
            LblCoefGranulaire.Visible = False

            CbTabE.Visible = False
            BtnHlpTabE.Visible = False
            ChkbMajPateCiment.Visible = False
            BtnHlpMajPateCiment.Visible = False
            LblCoefMajorationFc.Visible = False
            BtnHlpMajCoefFcm.Visible = False
            TxtFactMajorationFc28.Visible = False
            ChkbPompe_Dreux.Visible = False
            GBFabrication.Visible = True
            GbVibration.Visible = False
            CbConsistance.Items.Clear()
            CbConsistance.Items.AddRange({"S1", "S2", "S3", "S4"})
            ' For a Dreux-Gorisse Beton, a Slump of 1 to 4 is reused by position, so Slump 3
            ' (shown "2" on the half-step scale) becomes S3, and larger values are replaced by 2
            ' (S2). When Beton is already Baron-Ollivier, its Slump is used as is and must be 1 to
            ' 4.
            If Beton.Formulation = 1 Then
                If Beton.Slump < 5 Then
                    CbConsistance.Text = CbConsistance.Items(Beton.Slump - 1).ToString()
                Else
                    Beton.Slump = 2
                    CbConsistance.Text = CbConsistance.Items(Beton.Slump - 1).ToString()
                    R = 1
                End If
                LblOuvrabilite_cm.Visible = False
            Else
                CbConsistance.Text = CbConsistance.Items(Beton.Slump - 1).ToString()
            End If

            GBMiseenOeuvre.Visible = True
            LblTemp.Visible = True
            TBtemperature.Visible = True
            BtnHlpTemperature.Visible = True
            GbGranulo.Visible = True
            GbGranulo.Top = 559

            LblComposant.Top = 497
            LblComposant.Left = 21
            LblSables.Top = 530
            LblSables.Left = 36
            NudSable.Top = 526
            NudSable.Left = 146
            LblGravillons.Top = 530
            LblGravillons.Left = 210
            NudGravillon.Top = 526
            NudGravillon.Left = 330
            ChkbCompoPonderaleHumide.Top = 529
            ChkbCompoPonderaleHumide.Left = 455
            BtnHlpDreuxGorisseCompPonderalHumide.Top = 524
            BtnHlpDreuxGorisseCompPonderalHumide.Left = 632
            ChkbExigenceEN206.Top = 136
            ChkbExigenceEN206.Left = 25
            BtnHlpExigenceEN206.Top = 132
            BtnHlpExigenceEN206.Left = 273
            BtnOK.Top = 693
            BtnOK.Left = 289
            BtnAnnuler.Top = 693
            BtnAnnuler.Left = 370
            If R = 1 Then MessageBox.Show("Affichage de la valeur de consistance par défaut, la valeur de la variable Slump > 4" & Environment.NewLine & "A corriger si nécessaire", "Formulaire Exigence - Affichage des données", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The Fcm box is visible only for fabrication mode 3, which matches Lecture, since Lecture
    ''' reads TxtFcm only when RbtnFcm is checked.
    ''' </summary>
    Private Sub RbtnFcm_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnFcm.CheckedChanged
        If RbtnFcm.Checked Then
            LblFcmMPa.Visible = True
            TxtFcm.Visible = True
            TxtFcm.Focus()
        Else
            LblFcmMPa.Visible = False
            TxtFcm.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The exposure-class button is reachable only while the EN206 requirement is ticked, and that
    ''' form is where Lecture expects EN206 1 or 2 to have been chosen.
    ''' </summary>
    Private Sub ChkbExigenceEN206_CheckedChanged(sender As Object, e As EventArgs) Handles ChkbExigenceEN206.CheckedChanged
        If ChkbExigenceEN206.Checked Then
            BtnAffichageClasseExposition.Visible = True
        Else
            BtnAffichageClasseExposition.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' frmEnrobage opens non-modally, so this form stays usable; clearing A drops only the local
    ''' reference, and the opened form stays open.
    ''' </summary>
    Private Sub BtnAffichageClasseExposition_Click(sender As Object, e As EventArgs) Handles BtnAffichageClasseExposition.Click
        Dim A As New frmEnrobage
        A.Show()
        A = Nothing
    End Sub

    ''' <summary>
    ''' Entries 0 to 2 hide the Kg box and keep the help button at 399. Entry 3 shows the box, moves
    ''' the button to 499 and puts focus there, matching the layout rule in
    ''' RbtnDreuxGorisse_CheckedChanged.
    ''' </summary>
    Private Sub CbTabKdg_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbTabKdg.SelectedIndexChanged
        Select Case CbTabKdg.SelectedIndex
            Case 0
                LblKdg.Visible = False
                TxtKdg.Visible = False
                BtnHlpTabKdg.Left = 399
                BtnHlpTabKdg.Visible = True
            Case 1
                LblKdg.Visible = False
                TxtKdg.Visible = False
                BtnHlpTabKdg.Left = 399
                BtnHlpTabKdg.Visible = True
            Case 2
                LblKdg.Visible = False
                TxtKdg.Visible = False
                BtnHlpTabKdg.Left = 399
                BtnHlpTabKdg.Visible = True
            Case 3
                LblKdg.Visible = True
                TxtKdg.Visible = True
                BtnHlpTabKdg.Left = 499
                BtnHlpTabKdg.Visible = True
                TxtKdg.Focus()
        End Select
    End Sub
End Class
