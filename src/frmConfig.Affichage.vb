' Shows the shared settings objects Aff, Beton, Sable(0), Gravillon(0), Beton.Ciment and
' Beton.Addition in the configuration form, and reads part of the concrete tab back. Affichage
' fills every tab, then calls Affichage_Onglet_Beton, which rebuilds the slump list for the stored
' formulation. For cement types 2 and 3 it calls Affichage_CEM_II or Affichage_CEM_III, and both
' of those end in Affichage_Constituant. Lecture_Onglet_Beton depends on that list layout, so
' Affichage_Onglet_Beton has to run for the current formulation before reading. The event handlers
' switch the directory buttons, open a folder dialog or a help window, select a box's text on
' entry and pass keystrokes to Gestion_Keypress.
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the concrete-tab entries back into Beton for the stored formulation. Verif is only
    ''' ever set to False and messages are only appended, so the caller must start with Verif True
    ''' and collect errors from several readers in msg. A formulation other than 1 or 2 reads
    ''' nothing.
    ''' </summary>
    Private Sub Lecture_Onglet_Beton(ByRef Verif As Boolean, ByRef msg As String)
        'Lecture des données
        With Beton
            ' The branch follows the formulation already stored in Beton, not the current text of
            ' CbFormulation, because that is the formulation the slump list was built for.
            Select Case .Formulation
                Case 1
                    'ABRAMS
                    'Lecture ouvrabilité
                    If CbConsistance.SelectedIndex < 0 Or CbConsistance.SelectedIndex > 22 Then
                        ' The ABRAMS list holds 23 entries, so indices 0 to 22 are valid. An index
                        ' of -1 means nothing is selected.
                        msg &= "Ouvrabilité : impossible de lire la classe d'affaissement."
                        Verif = False
                    Else
                        ' The stored value is the list position plus one, not the slump in
                        ' centimetres. Choosing "2,5" (index 3) stores 4. The limit above is
                        ' tested on this new index before it is stored.
                        .Slump = (CbConsistance.SelectedIndex + 1)
                    End If
                    'Lecture du coeff de majoration fcm
                    If gestionderreur(TxtFactMajorationFc28, EP1) = True Then
                        ' gestionderreur decides whether the text is readable, and CDbl converts
                        ' it only after that check passes. CDbl uses the current culture, so
                        ' "1,20" reads as 1.2 under a comma-decimal culture, matching the "#0.00"
                        ' display format.
                        .FcmCoef = CDbl(TxtFactMajorationFc28.Text)
                    Else
                        ' Messages are concatenated with no separator or line break between them.
                        msg &= "Coefficient de majoration pour détermination de fcm : impossible de lire la valeur."
                        Verif = False
                    End If
                    'Lecture de la vibration
                    .Vibration = (CbVibration.SelectedIndex + 1)
                ' The Dreux Gorisse list has four entries (S1 to S4), so a selection gives Slump 1
                ' to 4. The coefficient and vibration are not read for this formulation.
                Case 2
                    'Dreux Gorisse
                    'Lecture ouvrabilité
                    .Slump = (CbConsistance.SelectedIndex + 1)
                    ' Slump is assigned before this test, so a rejected value has already been
                    ' written into Beton when Verif is cleared.
                    If .Slump > 4 Then
                        msg &= "Ouvrabilité : impossible de lire la classe d'affaissement."
                        Verif = False
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Pushes model values into the controls and never reads them back. Reading is done by
    ''' Lecture_Onglet_Beton.
    ''' </summary>
    Private Sub Affichage()
        ' Serves as the Case label in the Select on EN206_Fc below, so "Case exige" matches True.
        Dim exige As Boolean = True 'true to choose fc   false to choose classe

        'affiche les données de la classe clsAffaire
        'affiche le chantier et le rédacteur
        TxtChantier.Text = Aff.Chantier
        TxtRedacteur.Text = Aff.Redacteur
        'affiche les options des répertoires par defaut/ personnalisé
        If Aff.i_result = 1 Then
            ' Only a value of 1 selects the default folder. Any other value selects the custom
            ' one.
            RbtnResultDefaut.Checked = True
        Else
            RbtnResultPerso.Checked = True
        End If
        If Aff.i_data = 1 Then
            RbtnDatadefaut.Checked = True
        Else
            RbtndataPerso.Checked = True
        End If
        'Affiche les répertoires personnalisés
        LblData.Text = Aff.msgData
        ' The order matters. Checking a default radio button runs its CheckedChanged handler when
        ' the state changes, and that handler writes the current directory into the label.
        ' Assigning the stored texts afterwards makes Aff's values the ones shown.
        LblResult.Text = Aff.msgResult
        'Affiche la taille du bitmpa d'aide
        TxtAide_Hauteur.Text = Aff.Aide_Hauteur.ToString("#0")
        ' "#0" shows the sizes as whole numbers, rounded.
        TxtAide_Largeur.Text = Aff.Aide_Largeur.ToString("#0")
        'affiche l'option de lecture de l'editeur RTF/WordPad/ contact Com de Microsoft Word
        Select Case Aff.Editeur
            ' A value outside 1 to 3 leaves the radio buttons as they were.
            Case 1
                RbtnEditeurInterne.Checked = True
            Case 2
                RbtnWordPad.Checked = True
            Case 3
                RbtnWord.Checked = True
        End Select

        'Affichage de l'onglet béton de formulation
        With Beton
            'Affichage de la formule choisie
            Select Case .Formulation
                Case 1
                    ' The selection is made through Text, so the item text is what gets matched.
                    ' Formulation 1 shows item 0 and Formulation 2 shows item 1.
                    CbFormulation.Text = CbFormulation.Items(0).ToString 'sélection de la 1ère formule ABRAMS
                Case 2
                    CbFormulation.Text = CbFormulation.Items(1).ToString 'sélection de la 2ème formule Dreux Gorisse
            End Select
            'Affiche la choix de la norme
            Select Case .EN206
                ' 0 clears the box and 1 or 2 tick it. Any other value leaves it untouched.
                Case 0
                    ChkbExigenceEN206.Checked = False 'Pas de traitement propre à la norme
                Case 1, 2
                    ChkbExigenceEN206.Checked = True 'pour les expositions : XC XD XF XA ou XS
            End Select
            'affiche l'exigence choisie si EN206 n'est pas coché la donnée n'est pas accessible
            Select Case .EN206_Fc
                ' False shows Fck as a free value in the text box and hides the class combo. True
                ' hides the text box and picks the matching class in CbFc28.
                Case False
                    CbEN206.Text = CbEN206.Items(1).ToString
                    CbFc28.Visible = False
                    TxtFc.Visible = True
                    LblFcMpa.Visible = True
                    TxtFc.Text = .Fck.ToString("#0")
                Case exige
                    CbEN206.Text = CbEN206.Items(0).ToString 'Affiche la classe de fc28 de la norme EN206
                    CbFc28.Visible = True
                    ' The combo is moved to a fixed position when it is shown.
                    CbFc28.Left = 355
                    CbFc28.Top = 138
                    ' Fck values 8, 12, 16, 20 and 25 to 55 in steps of 5 map to items 0 to 10.
                    Select Case Beton.Fck
                        Case 8 : CbFc28.Text = CbFc28.Items(0).ToString
                        Case 12 : CbFc28.Text = CbFc28.Items(1).ToString
                        Case 16 : CbFc28.Text = CbFc28.Items(2).ToString
                        Case 20 : CbFc28.Text = CbFc28.Items(3).ToString
                        Case 25 : CbFc28.Text = CbFc28.Items(4).ToString
                        Case 30 : CbFc28.Text = CbFc28.Items(5).ToString
                        Case 35 : CbFc28.Text = CbFc28.Items(6).ToString
                        Case 40 : CbFc28.Text = CbFc28.Items(7).ToString
                        Case 45 : CbFc28.Text = CbFc28.Items(8).ToString
                        Case 50 : CbFc28.Text = CbFc28.Items(9).ToString
                        Case 55 : CbFc28.Text = CbFc28.Items(10).ToString
                        Case Else
                            ' Any other value falls back to item 4 and overwrites Beton.Fck with
                            ' 25. For example, a stored Fck of 27 is shown as item 4 and leaves
                            ' Fck at 25, so displaying changes the model.
                            CbFc28.Text = CbFc28.Items(4).ToString
                            .Fck = 25
                    End Select
                    TxtFc.Visible = False
                    LblFcMpa.Visible = False

            End Select
        End With
        'affiche les éléments propres à la formule appliquée
        Affichage_Onglet_Beton()

        'affichage onglet sable
        With Sable(0)
            ' Only the first sand entry is displayed. The sizes are shown with three decimals.
            TxtNomSable.Text = .NomSable.ToString
            TxtdSable.Text = .ds.ToString("#0.000")
            TxtDmSable.Text = .Dms.ToString("#0.000")
            Select Case .Forme
                Case 1
                    RbtnConcasseSable.Checked = True
                Case 2
                    RbtnRouleSable.Checked = True
            End Select

            TxtDensiteSecheSable.Text = (.Densite).ToString("#0.00")
            ' Humidity, absorption and fines are stored as fractions and shown as percentages. A
            ' stored Humidite of 0.055 shows as 5.50, with the culture's decimal separator.
            TxtHumiditeSable.Text = (.Humidite * 100).ToString("#0.00")
            TxtWabsSable.Text = (.Wabs * 100).ToString("#0.00")
            ' Choix_mesureGranulo must be a valid index into CbRefusSable. A larger value throws
            ' on assignment, and -1 leaves SelectedItem as Nothing, so the ToString on the next
            ' line throws.
            CbRefusSable.SelectedIndex = .Choix_mesureGranulo
            CbRefusSable.Text = CbRefusSable.SelectedItem.ToString
            TxtFines.Text = (.TeneurFines * 100).ToString("#0.00") 'Ref AFNOR : 26
            TxtMfCible.Text = .mfCible.ToString("#0.00")
        End With
        'affichage onglet gravillon
        With Gravillon(0)
            ' Only the first gravel entry is displayed.
            TxtNomGravillon.Text = .NomGravillon.ToString
            TxtdGravillon.Text = .dg.ToString("#0.000")
            TxtDmGravillon.Text = .Dmg.ToString("#0.000")
            Select Case .Forme
                Case 1
                    RBtnConcasseGravillon.Checked = True
                Case 2
                    RbtnRouleGravillon.Checked = True
            End Select
            ' Qualite 1 to 4 selects items 0 to 3. Other values leave the combo untouched.
            Select Case .Qualite
                Case 1
                    CbQualiteGranulat.Text = CbQualiteGranulat.Items(0).ToString
                Case 2
                    CbQualiteGranulat.Text = CbQualiteGranulat.Items(1).ToString
                Case 3
                    CbQualiteGranulat.Text = CbQualiteGranulat.Items(2).ToString
                Case 4
                    CbQualiteGranulat.Text = CbQualiteGranulat.Items(3).ToString
            End Select
            ' Petrographie 1 to 3 selects items 0 to 2.
            Select Case .Petrographie
                Case 1
                    CbPetrographie.Text = CbPetrographie.Items(0).ToString
                Case 2
                    CbPetrographie.Text = CbPetrographie.Items(1).ToString
                Case 3
                    CbPetrographie.Text = CbPetrographie.Items(2).ToString
            End Select
            TxtDensiteSecheGravillon.Text = (.Densite).ToString("#0.00")
            TxtHumiditeGravillon.Text = (.Humidite * 100).ToString("#0.00")
            TxtWabsGravillon.Text = (.Wabs * 100).ToString("#0.00")
            ' Has the same index precondition as the sand refusal combo above.
            CbRefusGravillon.SelectedIndex = .Choix_mesureGranulo
            CbRefusGravillon.Text = CbRefusGravillon.SelectedItem.ToString
        End With
        'Affichage onglet ciment
        With Beton.Ciment
            ' Type 1 hides the class and subclass controls. Types 2 and 3 refill CbClasse with A,B
            ' or A,B,C before calling their Affichage_CEM_ routine, because that routine picks
            ' CbClasse items by position and needs the new list in place first.
            Select Case .Type
                Case 1
                    CbClasse.Visible = False
                    CbSousClasse.Visible = False
                    LblClasse.Visible = False
                    LblSousClasse.Visible = False
                    CbType.Text = CbType.Items(0).ToString
                    ' The help button's position depends on the type: it sits further left when
                    ' the class controls are hidden.
                    BtnHlpCimentCaractéristique.Left = 159
                    BtnHlpCimentCaractéristique.Top = 45
                    ' This density is replaced by the assignment that follows the Select.
                    TxtDensiteCiment.Text = .Densite_CEM_I.ToString("#0.00")
                Case 2
                    CbType.Text = CbType.Items(1).ToString
                    CbClasse.Items.Clear()
                    ' The list is cleared before being filled, so redisplaying does not duplicate
                    ' entries.
                    Dim myclass_cimentII_III() As String = {"A", "B"}
                    CbClasse.Items.AddRange(myclass_cimentII_III)
                    BtnHlpCimentCaractéristique.Left = 419
                    BtnHlpCimentCaractéristique.Top = 45
                    Affichage_CEM_II()

                Case 3
                    CbType.Text = CbType.Items(2).ToString
                    CbClasse.Items.Clear()
                    Dim myclass_cimentII_III() As String = {"A", "B", "C"}
                    CbClasse.Items.AddRange(myclass_cimentII_III)
                    BtnHlpCimentCaractéristique.Left = 419
                    BtnHlpCimentCaractéristique.Top = 45
                    Affichage_CEM_III()

            End Select
            ' This runs after every branch, so whatever density the branch or
            ' Affichage_Constituant wrote, the box ends up showing .Densite.
            TxtDensiteCiment.Text = .Densite.ToString("#0.00")
            ' The three FcE values are shown as whole numbers.
            TxtClasseVrai325.Text = .FcE325.ToString("#0")
            TxtClasseVrai425.Text = .FcE425.ToString("#0")
            TxtClasseVrai525.Text = .FcE525.ToString("#0")
        End With
        'Affichage onglet ajout
        With Beton.Addition
            ' Each addition has a pair of boxes, one for its dens value and one for its k value,
            ' both shown with two decimals.
            TxtFcalcaireCatA.Text = .L_dens.ToString("#0.00")
            TxtkcalcaireCatA.Text = .L_k.ToString("#0.00")
            TxtFcalcaireCatB.Text = .LL_dens.ToString("#0.00")
            TxtkcalcaireCatB.Text = .LL_k.ToString("#0.00")
            TxtFMetakaolin.Text = .MK_dens.ToString("#0.00")
            TxtkMetakaolin.Text = .MK_k.ToString("#0.00")
            TxtFCV.Text = .V_dens.ToString("#0.00")
            TxtkCV.Text = .V_k.ToString("#0.00")
            TxtFLV.Text = .S_dens.ToString("#0.00")
            TxtkLV.Text = .S_k.ToString("#0.00")
            TxtFFS.Text = .D_dens.ToString("#0.00")
            TxtkFS.Text = .D_k.ToString("#0.00")
            TxtFsiliceuse.Text = .U_dens.ToString("#0.00")
            Txtksiliceuse.Text = .U_k.ToString("#0.00")
        End With

        'Affichage onglet Consistance
        With Aff
            ' The two consistency bounds are shown as whole numbers.
            TxtConsistancePlastiqueMolle.Text = .BorneMollePlastique.ToString("#0")
            TxtConsistancePlastiqueFerme.Text = .BornePlastiqueFerme.ToString("#0")
        End With
        'Affichage onglet Coefficient de majoration table D calcul de Baron
        With Aff
            ' The coefficient is stored as a fraction and shown as a percentage with one decimal:
            ' 0.05 shows as 5.0.
            TxtBaron_kTableauD.Text = (.BaronCoefTabD * 100).ToString("#0.0")
        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the consistency list for the stored formulation and shows or hides the controls
    ''' used only by ABRAMS. Both Affichage and Lecture_Onglet_Beton rely on the resulting item
    ''' order.
    ''' </summary>
    Private Sub Affichage_Onglet_Beton()
        With Beton
            Select Case .Formulation
                Case 1
                    'ABRAMS
                    CbConsistance.Items.Clear()
                    ' Clearing before AddRange keeps the list from growing each time the tab is
                    ' redrawn.
                    Dim Abrams_slump() As String
                    ' 23 entries run from 1 to 12 in half steps, written with a decimal comma.
                    Abrams_slump = {"1", "1,5", "2", "2,5", "3", "3,5", "4", "4,5", "5", "5,5", "6", "6,5", "7", "7,5", "8", "8,5", "9", "9,5", "10", "10,5", "11", "11,5", "12"}
                    CbConsistance.Items.AddRange(Abrams_slump)

                    ' Slump n shows item n-1, so a stored 4 shows "2,5". Slump must be between 1
                    ' and 23, otherwise Items throws ArgumentOutOfRangeException.
                    CbConsistance.Text = CbConsistance.Items(.Slump - 1).ToString
                    LblOuvrabilite_cm.Visible = True
                    LblCoefMajoration.Visible = True
                    TxtFactMajorationFc28.Visible = True
                    BtnHlpCoefMajoration.Visible = True
                    TxtFactMajorationFc28.Text = .FcmCoef.ToString("#0.00")
                    LblVibration.Visible = True
                    BtnHlpVibration.Visible = True
                    CbVibration.Visible = True
                    ' Vibration 1 to 4 selects items 0 to 3. Other values leave the combo
                    ' untouched.
                    Select Case .Vibration
                        Case 1
                            CbVibration.Text = CbVibration.Items(0).ToString
                        Case 2
                            CbVibration.Text = CbVibration.Items(1).ToString
                        Case 3
                            CbVibration.Text = CbVibration.Items(2).ToString
                        Case 4
                            CbVibration.Text = CbVibration.Items(3).ToString
                    End Select
                Case 2
                    'Dreux Gorisse
                    CbConsistance.Items.Clear()
                    Dim Gorisse_slump() As String
                    ' Four classes, so a valid Slump for this formulation is 1 to 4.
                    Gorisse_slump = {"S1", "S2", "S3", "S4"}
                    CbConsistance.Items.AddRange(Gorisse_slump)
                    ' Values 1 to 4 are shown directly. A value above 4, which an ABRAMS slump can
                    ' be, is reset to 2 (S2) in Beton itself and the user is told. A value below 1
                    ' is not caught here, and Items(.Slump - 1) throws.
                    If .Slump < 5 Then
                        CbConsistance.Text = CbConsistance.Items(.Slump - 1).ToString
                    Else
                        .Slump = 2
                        CbConsistance.Text = CbConsistance.Items(.Slump - 1).ToString
                        MessageBox.Show("Affichage de la valeur de consistance par défaut, la valeur de la variable Slump > 4" & Environment.NewLine & "A corriger si nécessaire", "Formulaire Exigence - Affichage des données", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    ' These controls apply only to ABRAMS, so they are hidden for this
                    ' formulation.
                    LblOuvrabilite_cm.Visible = False
                    LblCoefMajoration.Visible = False
                    TxtFactMajorationFc28.Visible = False
                    BtnHlpCoefMajoration.Visible = False
                    LblVibration.Visible = False
                    BtnHlpVibration.Visible = False
                    CbVibration.Visible = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Expects CbClasse to already hold A and B. Clinker 1 or 2 picks the class, and any other
    ''' value leaves it unchanged before the subclass is shown.
    ''' </summary>
    Private Sub Affichage_CEM_II()
        With Beton.Ciment
            Select Case .Clinker
                Case 1
                    CbClasse.Text = CbClasse.Items(0).ToString
                Case 2
                    CbClasse.Text = CbClasse.Items(1).ToString
            End Select
            Affichage_Constituant()
        End With
    End Sub

    ''' <summary>
    ''' Same as Affichage_CEM_II, but with the three classes A, B and C for Clinker 1 to 3.
    ''' </summary>
    Private Sub Affichage_CEM_III()
        With Beton.Ciment
            Select Case .Clinker
                Case 1
                    CbClasse.Text = CbClasse.Items(0).ToString
                Case 2
                    CbClasse.Text = CbClasse.Items(1).ToString
                Case 3
                    CbClasse.Text = CbClasse.Items(2).ToString
            End Select
            Affichage_Constituant()
        End With
    End Sub

    ''' <summary>
    ''' Constituant 1 to 9 selects CbSousClasse item 0 to 8 and writes a matching density. Several
    ''' constituents share a density: 3, 4 and 7 use Densite_CEM_II_III, 5 and 6 use
    ''' Densite_CEM_II_VW, and 8 and 9 use Densite_CEM_II_L. CbSousClasse needs an item for every
    ''' Constituant value that can occur, nine for Case 9.
    ''' </summary>
    Private Sub Affichage_Constituant()
        With Beton.Ciment
            Select Case .Constituant
                Case 1
                    CbSousClasse.Text = CbSousClasse.Items(0).ToString
                    TxtDensiteCiment.Text = .Densite_CEM_II_S.ToString("#0.00")
                Case 2
                    CbSousClasse.Text = CbSousClasse.Items(1).ToString
                    TxtDensiteCiment.Text = .Densite_CEM_II_D.ToString("#0.00")
                Case 3
                    CbSousClasse.Text = CbSousClasse.Items(2).ToString
                    TxtDensiteCiment.Text = .Densite_CEM_II_III.ToString("#0.00")
                Case 4
                    CbSousClasse.Text = CbSousClasse.Items(3).ToString
                    TxtDensiteCiment.Text = .Densite_CEM_II_III.ToString("#0.00")
                Case 5
                    CbSousClasse.Text = CbSousClasse.Items(4).ToString
                    TxtDensiteCiment.Text = .Densite_CEM_II_VW.ToString("#0.00")
                Case 6
                    CbSousClasse.Text = CbSousClasse.Items(5).ToString
                    TxtDensiteCiment.Text = .Densite_CEM_II_VW.ToString("#0.00")
                Case 7
                    CbSousClasse.Text = CbSousClasse.Items(6).ToString
                    TxtDensiteCiment.Text = .Densite_CEM_II_III.ToString("#0.00")
                Case 8
                    CbSousClasse.Text = CbSousClasse.Items(7).ToString
                    TxtDensiteCiment.Text = .Densite_CEM_II_L.ToString("#0.00")
                Case 9
                    CbSousClasse.Text = CbSousClasse.Items(8).ToString
                    TxtDensiteCiment.Text = .Densite_CEM_II_L.ToString("#0.00")

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Lets the user pick the results folder. Only a confirmed, non-empty choice replaces
    ''' LblResult's text. Cancel leaves it unchanged, and any exception is shown in a message box
    ''' instead of propagating.
    ''' </summary>
    Private Sub BtnResultModif_Click(sender As System.Object, e As System.EventArgs) Handles BtnResultModif.Click

        Try
            ' Show the FolderBrowserDialog. 
            With FolderBrowserDialog1
                ' Rooting the dialog at the desktop lets the user browse any drive.
                .RootFolder = Environment.SpecialFolder.Desktop
                .Description = "Selectionnez le répertoire ..."
                .ShowNewFolderButton = True

                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    If .SelectedPath = String.Empty Then
                        MessageBox.Show("Aucune sélection", "Modification de répertoire ...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        LblResult.Text = .SelectedPath
                    End If
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Modification de répertoire ...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Choosing the default hides the modify button and resets the label to the process's current
    ''' working directory, which may differ from the program's own folder.
    ''' </summary>
    Private Sub RbtnResultDefaut_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RbtnResultDefaut.CheckedChanged
        If RbtnResultDefaut.Checked Then
            BtnResultModif.Visible = False
            'remet le répertoire du début 
            LblResult.Text = System.IO.Directory.GetCurrentDirectory.ToString
        End If
    End Sub
    ''' <summary>
    ''' The label keeps its previous path until the user confirms a new folder with the button that
    ''' is focused here.
    ''' </summary>
    Private Sub RbtnResultPerso_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RbtnResultPerso.CheckedChanged
        If RbtnResultPerso.Checked Then
            BtnResultModif.Visible = True
            BtnResultModif.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Mirrors the results handler for the data folder.
    ''' </summary>
    Private Sub RbtnDatadefaut_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RbtnDatadefaut.CheckedChanged
        If RbtnDatadefaut.Checked Then
            BtnDataModif.Visible = False
            'remet le répertoire du début 
            LblData.Text = System.IO.Directory.GetCurrentDirectory.ToString
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the results handler for the data folder. The label keeps its old path until a new
    ''' folder is chosen.
    ''' </summary>
    Private Sub RbtndataPerso_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RbtndataPerso.CheckedChanged
        If RbtndataPerso.Checked Then
            BtnDataModif.Visible = True
            BtnDataModif.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Works the same way as BtnResultModif_Click but writes to LblData.
    ''' </summary>
    Private Sub BtnDataModif_Click(sender As System.Object, e As System.EventArgs) Handles BtnDataModif.Click
        Try
            ' Show the FolderBrowserDialog. 
            With FolderBrowserDialog1
                .RootFolder = Environment.SpecialFolder.Desktop
                .Description = "Selectionnez le répertoire ..."
                .ShowNewFolderButton = True

                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    If .SelectedPath = String.Empty Then
                        MessageBox.Show("Aucune sélection", "Modification de répertoire ...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        LblData.Text = .SelectedPath
                    End If
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Modification de répertoire ...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Every help button writes a topic number into the shared Aff before showing a new frmAide, so
    ''' the value is already set when the form appears. Show is modeless, so each click opens
    ''' another window.
    ''' </summary>
    Private Sub BtnHlpFormulation_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpFormulation.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 10
        MaForm.Show()
    End Sub

    Private Sub BtnHlpExigenceEN206_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpExigenceEN206.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 22
        MaForm.Show()
    End Sub

    Private Sub BtnHlpCoefMajoration_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpCoefMajoration.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 8
        MaForm.Show()
    End Sub

    Private Sub BtnHlpResistanceCompression_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpResistanceCompression.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 9
        MaForm.Show()
    End Sub

    Private Sub BtnHlpOuvrabilite_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpOuvrabilite.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 2
        MaForm.Show()
    End Sub

    Private Sub BtnHlpVibration_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpVibration.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 12
        MaForm.Show()
    End Sub

    ''' <summary>
    ''' Uses the same topic value as BtnHlpTypeGravillon.
    ''' </summary>
    Private Sub btnHlpFormeSable_Click(sender As System.Object, e As System.EventArgs) Handles btnHlpFormeSable.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 1
        MaForm.Show()
    End Sub

    Private Sub btnHlpDensiteSecheSable_Click(sender As System.Object, e As System.EventArgs) Handles btnHlpDensiteSecheSable.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 5
        MaForm.Show()
    End Sub

    Private Sub BtnHlpHumiditeSable_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpHumiditeSable.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 4
        MaForm.Show()
    End Sub

    Private Sub BtnHlpWabsSable_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpWabsSable.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 30
        MaForm.Show()
    End Sub

    Private Sub BtnHlpFines_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpFines.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 26
        MaForm.Show()
    End Sub

    Private Sub btnHlpDensiteSecheGravillon_Click(sender As System.Object, e As System.EventArgs) Handles btnHlpDensiteSecheGravillon.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 7
        MaForm.Show()
    End Sub

    Private Sub BtnHlpHumiditeGravillon_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpHumiditeGravillon.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 6
        MaForm.Show()
    End Sub

    Private Sub BtnHlpWabsGravillon_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpWabsGravillon.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 31
        MaForm.Show()
    End Sub

    Private Sub BtnHlpQualiteGravillon_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpQualiteGravillon.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 25
        MaForm.Show()
    End Sub

    ''' <summary>
    ''' Uses the same topic value as btnHlpFormeSable.
    ''' </summary>
    Private Sub BtnHlpTypeGravillon_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpTypeGravillon.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 1
        MaForm.Show()
    End Sub

    Private Sub BtnHlpCimentCaractéristique_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpCimentCaractéristique.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 20
        MaForm.Show()
    End Sub

    Private Sub BtnHlpDensite_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpDensite.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 32
        MaForm.Show()
    End Sub

    Private Sub BtnHlpClasseVraiCiment_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpClasseVraiCiment.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 13
        MaForm.Show()
    End Sub

    Private Sub BtnHlpAddition_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpAddition.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 21
        MaForm.Show()
    End Sub

    Private Sub BtnHllpConsistance_Click(sender As System.Object, e As System.EventArgs) Handles BtnHllpConsistance.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 15
        MaForm.Show()
    End Sub

    Private Sub BtnHlpBaronCoefMajoration_Click(sender As System.Object, e As System.EventArgs) Handles BtnHlpBaronCoefMajoration.Click
        Dim MaForm As New frmAide
        Aff.FichierAide = 27
        MaForm.Show()
    End Sub

    ''' <summary>
    ''' Selects the whole text on entry, so typing replaces the old value instead of adding to it.
    ''' </summary>
    Private Sub TextFc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFc.Enter
        TxtFc.SelectionStart = 0
        TxtFc.SelectionLength = TxtFc.Text.Length()
    End Sub

    Private Sub TextFc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFc.KeyPress
        ' The last argument is True for the boxes displayed as whole numbers (Fc, help image
        ' sizes, FcE classes) and False for the two-decimal density and addition boxes.
        Gestion_Keypress(e, TxtFc, True, True)
    End Sub

    Private Sub TxtAide_Largeur_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAide_Largeur.Enter
        TxtAide_Largeur.SelectionStart = 0
        TxtAide_Largeur.SelectionLength = TxtAide_Largeur.Text.Length()
    End Sub

    Private Sub TxtAide_Largeur_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAide_Largeur.KeyPress
        Gestion_Keypress(e, TxtAide_Largeur, True, True)
    End Sub

    Private Sub TxtAide_Hauteur_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAide_Hauteur.Enter
        TxtAide_Hauteur.SelectionStart = 0
        TxtAide_Hauteur.SelectionLength = TxtAide_Hauteur.Text.Length()
    End Sub

    Private Sub TxtAide_Hauteur_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAide_Hauteur.KeyPress
        Gestion_Keypress(e, TxtAide_Hauteur, True, True)
    End Sub

    Private Sub TxtDensite_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDensiteCiment.Enter
        TxtDensiteCiment.SelectionStart = 0
        TxtDensiteCiment.SelectionLength = TxtDensiteCiment.Text.Length()
    End Sub

    Private Sub TxtDensite_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDensiteCiment.KeyPress
        Gestion_Keypress(e, TxtDensiteCiment, True, False)
    End Sub

    ''' <summary>
    ''' Also handles Click, so a mouse click selects the whole text as well. The 525 box handles
    ''' Enter only.
    ''' </summary>
    Private Sub TxtClasseVrai325_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtClasseVrai325.Enter, TxtClasseVrai325.Click
        TxtClasseVrai325.SelectionStart = 0
        TxtClasseVrai325.SelectionLength = TxtClasseVrai325.Text.Length()
    End Sub

    Private Sub TxtClasseVrai325_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtClasseVrai325.KeyPress
        Gestion_Keypress(e, TxtClasseVrai325, True, True)
    End Sub

    ''' <summary>
    ''' Handles Click as well as Enter, like the 325 box.
    ''' </summary>
    Private Sub TxtClasseVrai425_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtClasseVrai425.Enter, TxtClasseVrai425.Click
        TxtClasseVrai425.SelectionStart = 0
        TxtClasseVrai425.SelectionLength = TxtClasseVrai425.Text.Length()
    End Sub

    Private Sub TxtClasseVrai425_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtClasseVrai425.KeyPress
        Gestion_Keypress(e, TxtClasseVrai425, True, True)
    End Sub

    ''' <summary>
    ''' Unlike the two boxes above, a mouse click here does not select the text.
    ''' </summary>
    Private Sub TxtClasseVrai525_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtClasseVrai525.Enter
        TxtClasseVrai525.SelectionStart = 0
        TxtClasseVrai525.SelectionLength = TxtClasseVrai525.Text.Length()
    End Sub

    Private Sub TxtClasseVrai525_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtClasseVrai525.KeyPress
        Gestion_Keypress(e, TxtClasseVrai525, True, True)
    End Sub

    ''' <summary>
    ''' The addition boxes all follow the same pair: select everything on Enter and filter keys with
    ''' the last argument False.
    ''' </summary>
    Private Sub TxtFcalcaireCatA_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFcalcaireCatA.Enter
        TxtFcalcaireCatA.SelectionStart = 0
        TxtFcalcaireCatA.SelectionLength = TxtFcalcaireCatA.Text.Length()
    End Sub

    Private Sub TxtFcalcaireCatA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFcalcaireCatA.KeyPress
        Gestion_Keypress(e, TxtFcalcaireCatA, True, False)
    End Sub

    Private Sub TxtkcalcaireCatA_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtkcalcaireCatA.Enter
        TxtkcalcaireCatA.SelectionStart = 0
        TxtkcalcaireCatA.SelectionLength = TxtkcalcaireCatA.Text.Length()
    End Sub

    Private Sub TxtkcalcaireCatA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtkcalcaireCatA.KeyPress
        Gestion_Keypress(e, TxtkcalcaireCatA, True, False)
    End Sub

    Private Sub TxtFcalcaireCatB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFcalcaireCatB.Enter
        TxtFcalcaireCatB.SelectionStart = 0
        TxtFcalcaireCatB.SelectionLength = TxtFcalcaireCatB.Text.Length()
    End Sub

    Private Sub TxtFcalcaireCatB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFcalcaireCatB.KeyPress
        Gestion_Keypress(e, TxtFcalcaireCatB, True, False)
    End Sub

    Private Sub TxtkcalcaireCatB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtkcalcaireCatB.Enter
        TxtkcalcaireCatB.SelectionStart = 0
        TxtkcalcaireCatB.SelectionLength = TxtkcalcaireCatB.Text.Length()
    End Sub

    Private Sub TxtkcalcaireCatB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtkcalcaireCatB.KeyPress
        Gestion_Keypress(e, TxtkcalcaireCatB, True, False)
    End Sub

    Private Sub TxtFMetakaolin_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFMetakaolin.Enter
        TxtFMetakaolin.SelectionStart = 0
        TxtFMetakaolin.SelectionLength = TxtFMetakaolin.Text.Length()
    End Sub

    Private Sub TxtFMetakaolin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFMetakaolin.KeyPress
        Gestion_Keypress(e, TxtFMetakaolin, True, False)
    End Sub

    Private Sub TxtkMetakaolin_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtkMetakaolin.Enter
        TxtkMetakaolin.SelectionStart = 0
        TxtkMetakaolin.SelectionLength = TxtkMetakaolin.Text.Length()
    End Sub

    Private Sub TxtkMetakaolin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtkMetakaolin.KeyPress
        Gestion_Keypress(e, TxtkMetakaolin, True, False)
    End Sub

    Private Sub TxtFCV_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFCV.Enter
        TxtFCV.SelectionStart = 0
        TxtFCV.SelectionLength = TxtFCV.Text.Length()
    End Sub

    Private Sub TxtFCV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFCV.KeyPress
        Gestion_Keypress(e, TxtFCV, True, False)
    End Sub

    Private Sub TxtkCV_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtkCV.Enter
        TxtkCV.SelectionStart = 0
        TxtkCV.SelectionLength = TxtkCV.Text.Length()
    End Sub

    Private Sub TxtkCV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtkCV.KeyPress
        Gestion_Keypress(e, TxtkCV, True, False)
    End Sub

    Private Sub TxtFLV_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFLV.Enter
        TxtFLV.SelectionStart = 0
        TxtFLV.SelectionLength = TxtFLV.Text.Length()
    End Sub

    Private Sub TxtFLV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFLV.KeyPress
        Gestion_Keypress(e, TxtFLV, True, False)
    End Sub

    Private Sub TxtkLV_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtkLV.Enter
        TxtkLV.SelectionStart = 0
        TxtkLV.SelectionLength = TxtkLV.Text.Length()
    End Sub

    Private Sub TxtkLV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtkLV.KeyPress
        Gestion_Keypress(e, TxtkLV, True, False)
    End Sub

    Private Sub TxtFFS_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFFS.Enter
        TxtFFS.SelectionStart = 0
        TxtFFS.SelectionLength = TxtFFS.Text.Length()
    End Sub

    Private Sub TxtFFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFFS.KeyPress
        Gestion_Keypress(e, TxtFFS, True, False)
    End Sub

    Private Sub TxtkFS_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtkFS.Enter
        TxtkFS.SelectionStart = 0
        TxtkFS.SelectionLength = TxtkFS.Text.Length()
    End Sub

    Private Sub TxtkFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtkFS.KeyPress
        Gestion_Keypress(e, TxtkFS, True, False)
    End Sub

    Private Sub TxtFsiliceuse_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFsiliceuse.Enter
        TxtFsiliceuse.SelectionStart = 0
        TxtFsiliceuse.SelectionLength = TxtFsiliceuse.Text.Length()
    End Sub

    Private Sub TxtFsiliceuse_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFsiliceuse.KeyPress
        Gestion_Keypress(e, TxtFsiliceuse, True, False)
    End Sub

    Private Sub Txtksiliceuse_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtksiliceuse.Enter
        Txtksiliceuse.SelectionStart = 0
        Txtksiliceuse.SelectionLength = Txtksiliceuse.Text.Length()
    End Sub

    Private Sub Txtksiliceuse_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txtksiliceuse.KeyPress
        Gestion_Keypress(e, Txtksiliceuse, True, False)
    End Sub

End Class
