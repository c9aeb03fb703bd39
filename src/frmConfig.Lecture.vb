' Reads every setting on the configuration form into the shared Aff, Beton, Sable(0) and
' Gravillon(0) objects: folders, site and author names, editor choice, concrete target strength,
' sand, coarse aggregate, cement, mineral additions and the coefficients of the Dreux-Gorisse and
' Baron-Ollivier methods. Each numeric box goes through gestionderreur with the EP1 error provider
' first, and its text is stored only when that returns True. Failures do not stop the reading;
' they set the caller's Verif flag to False and add a line to msg, so the caller receives every
' fault in one report. Lecture_Onglet_Beton is called partway through with the same two variables,
' so its faults join the same report.
Imports System.IO
Imports LaboBeton.Donnees_Client
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Verif is only ever set to False here and msg is only appended to, so the caller should pass
    ''' Verif = True and a starting msg; both still hold those values on return if every read
    ''' succeeds.
    ''' </summary>
    Private Sub Lecture(ByRef Verif As Boolean, ByRef msg As String)
        ' lecture des données
        Try

            'déclaration des variables d'affaire
            'Data
            If RbtnDatadefaut.Checked() Then
                ' The default folder is built from the process's current working directory, not
                ' the executable's folder, so it changes if the working directory is moved. i_data
                ' = 1 marks the default choice and 2 marks the path shown in LblData.
                Aff.msgData = Directory.GetCurrentDirectory.ToString & "\Data"
                Aff.i_data = 1
            Else
                Aff.msgData = LblData.Text
                Aff.i_data = 2
            End If
            'result
            If RbtnResultDefaut.Checked() Then
                ' Same scheme as the data folder: i_result 1 means the default "Note_de_calcul"
                ' folder under the working directory, 2 means the path shown in LblResult.
                Aff.msgResult = Directory.GetCurrentDirectory.ToString & "\Note_de_calcul"
                Aff.i_result = 1
            Else
                Aff.msgResult = LblResult.Text
                Aff.i_result = 2
            End If
            'nom chantier et nom rédacteur
            Aff.Chantier = TxtChantier.Text
            ' Both names are copied as typed, with no check, so an empty box gives an empty name.
            Aff.Redacteur = TxtRedacteur.Text

            ' _______________ LES AIDES AU LIBELLE _________________

            ' taille écran aide libelle 
            If gestionderreur(TxtAide_Hauteur, EP1) Then
                ' The text is assigned straight to the field, so Visual Basic converts it to the
                ' field's type; this relies on gestionderreur returning True only for text that
                ' converts.
                Aff.Aide_Hauteur = TxtAide_Hauteur.Text
            Else
                ' The error is added to msg and reading continues, so several faults can be
                ' reported together.
                msg = msg & "Défaut de lecture écran d'Aide : hauteur" & Environment.NewLine
                Verif = False
            End If
            If gestionderreur(TxtAide_Largeur, EP1) Then
                Aff.Aide_Largeur = TxtAide_Largeur.Text
            Else
                msg = msg & "Défaut de lecture écran d'Aide : largeur" & Environment.NewLine
                Verif = False
            End If


            ' _______________ LES PARAMETRES _________________
            ' Editeurs :
            If RbtnEditeurInterne.Checked() = True Then Aff.Editeur = 1
            ' The three checks are independent, so if none of these buttons is checked Aff.Editeur
            ' keeps its earlier value.
            If RbtnWordPad.Checked() = True Then Aff.Editeur = 2
            If RbtnWord.Checked() = True Then Aff.Editeur = 3

            ' ____________________ LES BETONS _________________________
            ' ouvre la classe béton
            With Beton
                ' _______________ Formulation _________________
                Select Case CbFormulation.SelectedIndex()
                    ' Combo index 0 gives 1 and index 1 gives 2; with no selection (index -1)
                    ' Formulation is left unchanged.
                    Case 0 : .Formulation = 1
                    Case 1 : .Formulation = 2
                End Select
                ' _______________ Choix exigence EN206 _________________
                ' On analyse le choix 0, 1, 2
                If ChkbExigenceEN206.Checked() = False Then
                    ' An unchecked box always sets EN206 to 0. When the box is checked, EN206 is
                    ' not read from this form at all: it must already be 1 or 2, set on the
                    ' exposure-class form.
                    .EN206 = 0
                Else
                    If .EN206 <> 1 AndAlso .EN206 <> 2 Then
                        ' Unlike most checks, this one warns at once with a message box as well as
                        ' marking the box, and it writes nothing to msg.
                        EP1.SetError(ChkbExigenceEN206, "La base réglementaire EN206-1 n'a pas été définie.")
                        MessageBox.Show("Vous ne vous êtes pas rendu dans le formulaire Classe d'exposition pour indiquer la base réglementaire EN206-1 sur laquelle vous contrôlez la formulation.",
                                        Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                        Verif = False
                    End If
                End If
                ' _______________ La Résistance fc28 _________________
                Select Case CbEN206.SelectedIndex()
                    ' Index 0 means the strength comes from a standard class; index 1 means it is
                    ' typed into TxtFc. With no selection neither branch runs and EN206_Fc and Fck
                    ' keep their earlier values.
                    Case 0 : .EN206_Fc = True
                        ' lecture selon la classe existante
                        Select Case CbFc28.Text()
                        ' Fck is the first number of the class label; for example "C25/30" gives
                        ' 25. Any other text, including an empty box, falls to the error branch.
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
                        Case Else ' déclaration erreur
                            ' The error provider marks the combo so the user can see which field
                            ' caused the failure listed in msg.
                            EP1.SetError(CbFc28, "Indiquez la valeur numérique de fc.")
                            msg = msg & "Défaut de lecture sur Fck : Vous avez oublié de renseigner la résistance caractéristique visée" & Environment.NewLine
                            Verif = False
                        End Select
                    Case 1 : .EN206_Fc = False
                        If gestionderreur(TxtFc, EP1) Then
                            ' Manual entry: the typed value becomes Fck directly, with no check
                            ' that it matches a standard class.
                            .Fck = TxtFc.Text
                        Else
                            msg = msg & "Défaut de lecture sur Fck." & Environment.NewLine
                            Verif = False
                        End If
                End Select
            End With
            ' Called after the With Beton block ends, with the same Verif and msg, so faults from
            ' the concrete tab are added to this report and the Verif = False set above is passed
            ' on.
            Call Lecture_Onglet_Beton(Verif, msg)

            ' ferme la classe béton
            ' ____________________ LES SABLES _________________________
            ' ouvre la classe sable
            With Sable(0)
                ' Nom
                .NomSable = TxtNomSable.Text
                'd
                If gestionderreur(TxtdSable, EP1) Then
                    ' Only the first sand record, Sable(0), is filled from this form.
                    .ds = TxtdSable.Text
                Else
                    msg = msg & "Défaut de lecture sur Sable: d mini." & Environment.NewLine
                    Verif = False
                End If
                ' dm
                If gestionderreur(TxtDmSable, EP1) Then
                    .Dms = TxtDmSable.Text
                Else
                    msg = msg & "Défaut de lecture sur Sable: D Maxi" & Environment.NewLine
                    Verif = False
                End If
                ' Forme du sable
                If RbtnConcasseSable.Checked() = True Then
                    ' Shape is coded 1 for crushed and 2 for rounded; if neither button is
                    ' checked, Forme keeps its earlier value and the fault is reported.
                    .Forme = 1 ' concassé
                ElseIf RbtnRouleSable.Checked() = True Then
                    .Forme = 2 ' roule
                Else
                    msg = msg & "La forme du sable (concassé ou roulé) n'a pas été renseignée" & Environment.NewLine
                    Verif = False
                End If
                ' Densite 
                If gestionderreur(TxtDensiteSecheSable, EP1) Then
                    ' Dry density is stored as typed; unlike moisture and absorption it is not
                    ' divided by 100.
                    .Densite = TxtDensiteSecheSable.Text
                Else
                    msg = msg & "Défaut de lecture sur Sable: densité sèche ." & Environment.NewLine
                    Verif = False
                End If
                ' Taux Humidite 
                If gestionderreur(TxtHumiditeSable, EP1) Then
                    ' The form takes moisture in percent and stores it as a fraction: Text / 100
                    ' converts the string to Double, so "5" gives 0.05.
                    .Humidite = TxtHumiditeSable.Text / 100
                Else
                    msg = msg & "Défaut de lecture sur Sable: humidité." & Environment.NewLine
                    Verif = False
                End If
                ' Wabs
                If gestionderreur(TxtWabsSable, EP1) Then
                    ' Absorption is also typed in percent and stored as a fraction: "1.5" gives
                    ' 0.015.
                    .Wabs = TxtWabsSable.Text / 100
                Else
                    msg = msg & "Défaut de lecture sur Sable: coefficient d'absorption." & Environment.NewLine
                    Verif = False
                End If
                ' Choix mesure de la granulo
                .Choix_mesureGranulo = CbRefusSable.SelectedIndex
                ' Teneur en fines
                If gestionderreur(TxtFines, EP1) Then
                    ' Fines content is in percent on screen and stored as a fraction, for example
                    ' "12" gives 0.12.
                    .TeneurFines = TxtFines.Text / 100
                Else
                    msg = msg & "Défaut de lecture sur Sable: teneur en fines." & Environment.NewLine
                    Verif = False
                End If
                ' module de finesse cible
                If gestionderreur(TxtMfCible, EP1) Then
                    ' The target fineness modulus is stored as typed, with no scaling.
                    .mfCible = TxtMfCible.Text
                Else
                    msg = msg & "Défaut de lecture sur Sable: module de finesse cible." & Environment.NewLine
                    Verif = False
                End If
            End With
            ' ferme la classe sable
            ' ____________________ LES GRAVILLONS _________________________
            ' ouvre la classe Graviillon
            With Gravillon(0)
                ' Nom
                .NomGravillon = TxtNomGravillon.Text
                ' dg
                If gestionderreur(TxtdGravillon, EP1) Then
                    ' Only Gravillon(0) is filled. Its minimum and maximum sizes follow the same
                    ' check and store pattern as the sand sizes.
                    .dg = TxtdGravillon.Text
                Else
                    msg = msg & "Défaut de lecture sur Gravillon: d mini." & Environment.NewLine
                    Verif = False
                End If
                ' dmg
                If gestionderreur(TxtDmGravillon, EP1) Then
                    .Dmg = TxtDmGravillon.Text
                Else
                    msg = msg & "Défaut de lecture sur Gravillon: D Maxi" & Environment.NewLine
                    Verif = False
                End If
                ' Forme du Gravillon
                If RBtnConcasseGravillon.Checked() = True Then
                    ' Same coding as for sand: 1 crushed, 2 rounded, and a fault when neither is
                    ' checked.
                    .Forme = 1 ' concassé
                ElseIf RbtnRouleGravillon.Checked() = True Then
                    .Forme = 2 ' roule
                Else
                    msg = msg & "La forme du Gravillon (concassé ou roulé) n'a pas été renseignée" & Environment.NewLine
                    Verif = False
                End If
                ' Qualite a, b ,c , d
                Select Case CbQualiteGranulat.Text()
                    ' The Text is compared with the combo's own item strings, so the code depends
                    ' on item order, not wording. Text equal to Items(2) gives Qualite 3, and text
                    ' not in the list is a fault. If the combo holds fewer than four items,
                    ' reaching a missing item throws, and the Catch ends the reading.
                    Case CbQualiteGranulat.Items(0).ToString : .Qualite = 1
                    Case CbQualiteGranulat.Items(1).ToString : .Qualite = 2
                    Case CbQualiteGranulat.Items(2).ToString : .Qualite = 3
                    Case CbQualiteGranulat.Items(3).ToString : .Qualite = 4

                    Case Else
                        msg = msg & "La qualité du Gravillon (indice A, B, C ou D) n'a pas été renseignée" & Environment.NewLine
                        Verif = False
                End Select
                ' Petrographie
                Select Case CbPetrographie.Text()
                    ' Same matching as for quality: the code is the 1-based position of the
                    ' matching item among the first three.
                    Case CbPetrographie.Items(0).ToString : .Petrographie = 1
                    Case CbPetrographie.Items(1).ToString : .Petrographie = 2
                    Case CbPetrographie.Items(2).ToString : .Petrographie = 3
                    Case Else
                        msg = msg & "La pétrographie du Gravillon (siliceux, calcaire, etc. ...) n'a pas été renseignée" & Environment.NewLine
                        Verif = False
                End Select
                ' Densite 
                If gestionderreur(TxtDensiteSecheGravillon, EP1) Then
                    ' From here the coarse-aggregate density, moisture and absorption follow the
                    ' sand rules: density as typed, percentages divided by 100.
                    .Densite = TxtDensiteSecheGravillon.Text
                Else
                    msg = msg & "Défaut de lecture sur Gravillon: Densité sèche" & Environment.NewLine
                    Verif = False
                End If
                ' Taux Humidite 
                If gestionderreur(TxtHumiditeGravillon, EP1) Then
                    ' For example "2" becomes 0.02.
                    .Humidite = TxtHumiditeGravillon.Text / 100
                Else
                    msg = msg & "Défaut de lecture sur Gravillon: taux d'humidité" & Environment.NewLine
                    Verif = False
                End If
                ' Wabs
                If gestionderreur(TxtWabsGravillon, EP1) Then
                    ' Absorption in percent becomes a fraction, for example "0.8" becomes 0.008.
                    .Wabs = TxtWabsGravillon.Text / 100
                Else
                    msg = msg & "Défaut de lecture sur Gravillon: Coefficient d'absorption" & Environment.NewLine
                    Verif = False
                End If
                ' Choix mesure de la granulo
                .Choix_mesureGranulo = CbRefusGravillon.SelectedIndex
            End With
            ' ferme la classe Gravillon
            ' ____________________ LE CIMENT _________________________
            ' ouvre la classe Ciment
            With Beton.Ciment
                ' Type de ciment
                .Type = CbType.SelectedIndex + 1
                ' Type is the combo index plus one, so index 0 gives 1 and no selection gives 0.
                ' Clinker and the second constituent are read only for Type 2 or higher; for Type
                ' 1 they keep their earlier values.
                If .Type > 1 Then
                    ' Clinker et 2ième constituant
                    Select Case CbClasse.Text()
                        ' Clinker class A gives 1 and B gives 2.
                        Case "A" : .Clinker = 1
                        Case "B" : .Clinker = 2
                        ' Class "C" is accepted only when Type is 3. With any other type it marks
                        ' the combo, adds the same text to msg and clears Verif, and Clinker keeps
                        ' its earlier value.
                        Case "C" : If .Type = 3 Then .Clinker = 3 Else EP1.SetError(CbClasse, "Pb lecture : CEM II de sous-type C ! Voir bug!") : msg = msg & "Pb lecture : CEM II de sous-type C ! Voir bug!" & Environment.NewLine : Verif = False
                        Case Else
                            EP1.SetError(CbClasse, "Indiquez le taux de clinker")
                            msg = msg & "Vous avez oublié de renseigner le taux de clinker" & Environment.NewLine
                            Verif = False
                    End Select
                    ' Each constituent letter maps to a fixed code from 1 to 9. The comparison is
                    ' exact and case-sensitive, so "LL" and "L" are different codes and lowercase
                    ' text is a fault.
                    Select Case CbSousClasse.Text()
                        Case "S" : .Constituant = 1
                        Case "D" : .Constituant = 2
                        Case "P" : .Constituant = 3
                        Case "Q" : .Constituant = 4
                        Case "V" : .Constituant = 5
                        Case "W" : .Constituant = 6
                        Case "T" : .Constituant = 7
                        Case "L" : .Constituant = 8
                        Case "LL" : .Constituant = 9
                        Case Else
                            EP1.SetError(CbSousClasse, "Indiquez le 2ième constituant du ciment")
                            msg = msg & "Vous avez oublié de renseigner le 2ième constituant du ciment" & Environment.NewLine
                            Verif = False
                    End Select
                ' This branch is reached only when Type is at most 1, so in practice it fires for
                ' Type 0, which is no selection in CbType.
                ElseIf .Type > 3 OrElse .Type < 1 Then
                    EP1.SetError(CbType, "Indiquez le type de ciment")
                    msg = msg & "Vous avez oublié de renseigner le type de ciment" & Environment.NewLine
                    Verif = False
                End If
                ' Densite 
                If gestionderreur(TxtDensiteCiment, EP1) Then
                    ' Cement density is stored as typed.
                    .Densite = TxtDensiteCiment.Text
                Else
                    msg = msg & "Défaut de lecture Ciment: densité." & Environment.NewLine
                    Verif = False
                End If
                ' FcE 325 
                If gestionderreur(TxtClasseVrai325, EP1) Then
                    ' The three real-class strengths, for 32.5, 42.5 and 52.5, are each checked
                    ' and stored separately, so one bad box does not stop the other two.
                    .FcE325 = TxtClasseVrai325.Text
                Else
                    msg = msg & "Défaut de lecture Ciment: Classe Vraie 325." & Environment.NewLine
                    Verif = False
                End If
                ' FcE 425 
                If gestionderreur(TxtClasseVrai425, EP1) Then
                    .FcE425 = TxtClasseVrai425.Text
                Else
                    msg = msg & "Défaut de lecture Ciment: Classe Vraie 425." & Environment.NewLine
                    Verif = False
                End If
                ' FcE 525
                If gestionderreur(TxtClasseVrai525, EP1) Then
                    .FcE525 = TxtClasseVrai525.Text
                Else
                    msg = msg & "Défaut de lecture Ciment: Classe Vraie 525." & Environment.NewLine
                    Verif = False
                End If
            End With
            ' ferme la classe Ciment

            '_________________________ LES ADDITIONS  _________________________
            With Beton.Addition
                ' Pour calcaire A 
                If gestionderreur(TxtFcalcaireCatA, EP1) Then
                    ' Each addition has a density field (_dens) and a k coefficient field (_k).
                    ' Each of the twelve boxes is checked on its own, so one failure never skips
                    ' the others.
                    .L_dens = TxtFcalcaireCatA.Text
                Else
                    msg = msg & "Défaut de lecture Additions: densité calcaire A ." & Environment.NewLine
                    Verif = False
                End If
                If gestionderreur(TxtkcalcaireCatA, EP1) Then
                    ' The k coefficient is stored as typed, not divided by 100.
                    .L_k = TxtkcalcaireCatA.Text
                Else
                    msg = msg & "Défaut de lecture Additions: coef k calcaire A ." & Environment.NewLine
                    Verif = False
                End If
                ' Pour calcaire B
                If gestionderreur(TxtFcalcaireCatB, EP1) Then
                    ' The same pair of density and k fields for the second limestone category,
                    ' stored in the LL_ fields.
                    .LL_dens = TxtFcalcaireCatB.Text
                Else
                    msg = msg & "Défaut de lecture Additions: densité calcaire B ." & Environment.NewLine
                    Verif = False
                End If
                If gestionderreur(TxtkcalcaireCatB, EP1) Then
                    .LL_k = TxtkcalcaireCatB.Text
                Else
                    msg = msg & "Défaut de lecture Additions: coef k calcaire B." & Environment.NewLine
                    Verif = False
                End If
                ' La metakaolin
                If gestionderreur(TxtFMetakaolin, EP1) Then
                    ' Metakaolin density and k go to the MK_ fields.
                    .MK_dens = TxtFMetakaolin.Text
                Else
                    msg = msg & "Défaut de lecture Additions: densité Métakaolin ." & Environment.NewLine
                    Verif = False
                End If
                If gestionderreur(TxtkMetakaolin, EP1) Then
                    .MK_k = TxtkMetakaolin.Text
                Else
                    msg = msg & "Défaut de lecture Additions: coef k Métakaolin." & Environment.NewLine
                    Verif = False
                End If
                ' La cendre volante (siliceuse)
                If gestionderreur(TxtFCV, EP1) Then
                    ' Siliceous fly ash is stored in the V_ fields.
                    .V_dens = TxtFCV.Text
                Else
                    msg = msg & "Défaut de lecture Additions: densité cendre volante siliceuse." & Environment.NewLine
                    Verif = False
                End If
                If gestionderreur(TxtkCV, EP1) Then
                    .V_k = TxtkCV.Text
                Else
                    msg = msg & "Défaut de lecture Additions: coef k Cendre volante siliceuse." & Environment.NewLine
                    Verif = False
                End If
                ' Le laitier vitrifie 
                If gestionderreur(TxtFLV, EP1) Then
                    ' Vitrified slag is stored in the S_ fields.
                    .S_dens = TxtFLV.Text
                Else
                    msg = msg & "Défaut de lecture Additions: densité laitier vitrifié." & Environment.NewLine
                    Verif = False
                End If
                If gestionderreur(TxtkLV, EP1) Then
                    .S_k = TxtkLV.Text
                Else
                    msg = msg & "Défaut de lecture Additions: coef k Laitier vitrifié." & Environment.NewLine
                    Verif = False
                End If
                ' La fumée de silice
                If gestionderreur(TxtFFS, EP1) Then
                    ' Silica fume is stored in the D_ fields.
                    .D_dens = TxtFFS.Text
                Else
                    msg = msg & "Défaut de lecture Additions: densité fumée de silice." & Environment.NewLine
                    Verif = False
                End If
                If gestionderreur(TxtkFS, EP1) Then
                    .D_k = TxtkFS.Text
                Else
                    msg = msg & "Défaut de lecture Additions: coef k fumée de silice." & Environment.NewLine
                    Verif = False
                End If
                ' L'addition siliceuse
                If gestionderreur(TxtFsiliceuse, EP1) Then
                    ' The siliceous addition is stored in the U_ fields.
                    .U_dens = TxtFsiliceuse.Text
                Else
                    msg = msg & "Défaut de lecture Additions: densité addition siliceuse." & Environment.NewLine
                    Verif = False
                End If
                If gestionderreur(Txtksiliceuse, EP1) Then
                    .U_k = Txtksiliceuse.Text
                Else
                    msg = msg & "Défaut de lecture Additions: coef k addition siliceuse." & Environment.NewLine
                    Verif = False
                End If
            End With

            ' ______________________ lecture Consistance Dreux-gorisse ____________________________
            With Aff
                ' These two bounds are the Dreux-Gorisse consistency limits (plastic/soft and
                ' plastic/firm), stored as typed. This code does not check their order against
                ' each other.
                If gestionderreur(TxtConsistancePlastiqueMolle, EP1) Then
                    .BorneMollePlastique = TxtConsistancePlastiqueMolle.Text
                Else
                    Verif = False
                    msg = msg & "Défaut sur lecture borne Plastique/Molle méthode Dreux-Gorisse" & Environment.NewLine
                End If
                If gestionderreur(TxtConsistancePlastiqueFerme, EP1) Then
                    .BornePlastiqueFerme = TxtConsistancePlastiqueFerme.Text
                Else
                    Verif = False
                    msg = msg & "Défaut sur lecture borne Plastique/Ferme méthode Dreux-Gorisse" & Environment.NewLine
                End If
            End With

            ' ______________________ lecture Baron Ollivier ____________________________
            With Aff
                If gestionderreur(TxtBaron_kTableauD, EP1) Then
                    ' The Baron-Ollivier increase is typed in percent and stored as a fraction:
                    ' "10" gives 0.1.
                    .BaronCoefTabD = TxtBaron_kTableauD.Text / 100
                Else
                    Verif = False
                    msg = msg & "Défaut sur lecture Coefficient majoration méthode Baron-Ollivier" & Environment.NewLine
                End If
            End With
        Catch ex As Exception
            ' Any exception stops the rest of the reading, but fields already assigned keep their
            ' new values. The fault is shown at once in a message box, with the exception text and
            ' stack trace, instead of being added to msg; Verif is still cleared so the caller
            ' sees the failure.
            Verif = False : System.Windows.Forms.MessageBox.Show("Erreur lors de lecture des données renseignées: " & Environment.NewLine & ex.Message & ex.StackTrace, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try


    End Sub


End Class
