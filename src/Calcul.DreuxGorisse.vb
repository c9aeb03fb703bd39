' Writes the Dreux–Gorisse concrete formulation into an RTF report while computing the mix on the
' shared Beton, Sable, Gravillon and Aff objects. One sub runs the stages in a fixed order. It
' first derives the C/E ratio from the mean strength and the granular coefficient Kdg. It then
' reads cement from the chart columns and derives water, corrected for DmgMax. Next come the
' optional EN 206 checks, sand and gravel characteristics, two-sand blending, the OAB grading
' step, compactness, volumes, dry and optional wet masses, and the collected warnings. Each stage
' overwrites fields such as .C, .Eau, S_Vs, Vol and Masse that later stages read, so the stages
' cannot be reordered. Every early exit closes the RTF group that is open at that point and leaves
' Verif False.
Imports To_Rtf
Imports System.IO

Partial Module Calcul

    ''' <summary>
    ''' rtf receives all report output, and Verif is the caller's go/no-go flag: it is set False on
    ''' every abort and set True only once the OAB step has succeeded. The sub works directly on the
    ''' module-level Beton, Sable, Gravillon and Aff objects rather than on parameters.
    ''' </summary>
    Public Sub Formulation_DreuxGorisse(ByRef rtf As RtfAnsiTextWriter, ByRef Verif As Boolean)

        '----------------------------------------------------------------------------------------------------
        '   Formulation béton suivant la méthode Dreux Gorisse
        '----------------------------------------------------------------------------------------------------
        Dim RapportCE As Double, DmgMax As Double, Kdg As Double, Fcm As Double, Gamma As Double
        ' The two water values are kept as Integers so that the unchanged case can be detected by
        ' plain equality, and so that their ratio can later be printed as the correction factor.
        Dim QualiteGravillon As Integer, IndiceAffaissement As Integer, EauInitiale As Integer, EauCorrigee As Integer
        Dim VolCiment As Double, VolGranulats As Double
        Dim k As Integer
        ' NumParagraphe starts at 0 and is incremented before each "2 - 2 . n" subheading, so the
        ' subsections are numbered 1, 2, 3… in the order they are written.
        Dim msg As String, NumParagraphe As Integer, Doubl As Double

        msg = String.Empty
        ' This group stays open until just before DroitebriseeOAB_DreuxGorisse is called. Every
        ' Exit Sub before that point first calls WriteEndGroup, so the RTF braces stay balanced.
        rtf.WriteStartGroup() 'début du groupe 0
        ' Détails de la formulation suivant la méthode Dreux Gorsisse
        rtf.FontSize = 12 : rtf.NewLine()
        rtf.Bold = True : rtf.Underline = True
        rtf.WriteString("2 - Détails de la formulation")
        rtf.Bold = False : rtf.FontSize = 11 : rtf.NewLine()
        rtf.NewLine()
        rtf.WriteString("2 - 1  Calcul du rapport C/E - Dosage en eau et en ciment")
        rtf.Underline = False : rtf.FontSize = 9 : rtf.NewLine()
        rtf.NewLine()
        rtf.WriteString("Les calculs sont réalisés suivant l'équation ci-dessous:")
        ' Ajout de l'équation dans le fichier Rtf
        rtf.NewLine()
        rtf.InsertImage(My.Resources.RésistanceMoyenne_Dreux)

        With Beton

            'Ajout de la valeur Fce ciment
            rtf.NewLine()
            ' The "#" format drops all decimals, so a FcE of 52.5 is printed as 53.
            rtf.WriteString("Fce la classe vrai du ciment utilisé à 28 jours : " & Beton.Ciment.FcE.ToString("#") & " MPa")
            rtf.NewLine()

            '  Réécriture du fck à 28 jours si EN 206 coché
            If .EN206 > 0.1 Then Verif_Fck_EN206(rtf)

            '
            'Calcul du fcm (résistance en compression à 28 jours) suivant EN 206-1
            'fck  = résitance à 28 jours du béton
            'fcm = résistance moyenne du béton à la compression à 28 jours
            Fcm = .Fck * .FcmCoef
            ' Fcm scales Fck by the stored factor, e.g. Fck 25 × FcmCoef 1.15 = 28.75 MPa, printed
            ' as 28.75. It feeds the C/E formula below.
            rtf.WriteString("fcm,exp résistance moyenne du béton à la compression à 28 jours : " & Fcm.ToString("#0.00") & " MPa ( coefficient de majoration = " & .FcmCoef.ToString("#0.00") & " )")
            rtf.NewLine()

            '
            'Attribution du kdg suivant le dmg et la qualité des matèriaux
            '
            '   Si Kdg fixé à 4 dans Affaire 
            If .Dreux_TabKdg = 4 Then
                ' Only the gravel quality is not needed here; DmgMax is still used below by the
                ' water correction and by Compacite.
                Kdg = .Kg
                ' Max runs over every gravel, not only the first two. The Count guard matters
                ' because Enumerable.Max throws on an empty sequence; with no gravel DmgMax keeps
                ' its default of 0.
                If Gravillon.Count > 0 Then DmgMax = Gravillon.Max(Function(g) g.Dmg)
            Else
                'Récupération  du module de dg et dmg
                Select Case Gravillon.Count
                    ' With a single gravel both the size used for the tables and the quality row
                    ' come from that gravel.
                    Case 1
                        DmgMax = Gravillon(0).Dmg
                        QualiteGravillon = Gravillon(0).Qualite
                    ' With two gravels DmgMax is the larger Dmg, but the quality row still comes
                    ' from Gravillon(0) alone. Any other count sets neither value, so
                    ' QualiteGravillon stays 0 and no quality row below matches.
                    Case 2
                        DmgMax = Math.Max(Gravillon(0).Dmg, Gravillon(1).Dmg)
                        QualiteGravillon = Gravillon(0).Qualite
                End Select
                '
                'rechercher la classe granularité
                If QualiteGravillon = 1 Then 'Qualité excellente des granulats suivant Fascicule des charges
                    ' Dreux_TabKdg picks the table variant. Variant 1 uses ≤ at the 16 and 40
                    ' plateau bounds, while variants 2 and 3 use strict < and have a wider
                    ' interpolation zone up to 25 and 63.
                    Select Case .Dreux_TabKdg
                        'Norme NF P 18-305 et Derivés béton NF EN Béton 206-1 CN
                        Case 1
                            ' Excellent quality, variant 1: DmgMax 12.5 or 16 gives 0.55 directly.
                            ' Any value strictly between 16 and 20 goes to interpolation.
                            If DmgMax <= 16 Then
                                Kdg = 0.55
                            ElseIf DmgMax < 20 Then
                                ' A return of 0 from Interpol_Kdg is treated as a failed
                                ' interpolation. The user is told, Verif goes False, the open
                                ' group is closed and the sub returns before anything else is
                                ' computed.
                                Kdg = Interpol_Kdg(16, 20, DmgMax, 1) 'K=0.55
                                If Kdg = 0 Then
                                    msg = "L'interpolation pour la détermination du coefficient granulaire n'a pu être calculé (bornes 16/20mm- Qualité excellente). Calcul arrété."
                                    MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Verif = False
                                    ' The group is closed before leaving so that the partial
                                    ' report stays well formed.
                                    rtf.WriteEndGroup()
                                    Exit Sub
                                End If
                            ElseIf DmgMax <= 40 Then
                                ' This covers 20 ≤ DmgMax ≤ 40, so a 20 mm or a 31.5 mm gravel
                                ' both get 0.6 with no interpolation.
                                Kdg = 0.6
                            ElseIf DmgMax < 50 Then
                                Kdg = Interpol_Kdg(40, 50, DmgMax, 1) 'K=0.60
                                If Kdg = 0 Then
                                    msg = "L'interpolation pour la détermination du coefficient granulaire n'a pu être calculé (bornes 40/50mm- Qualité excellente). Calcul arrété."
                                    MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Verif = False
                                    rtf.WriteEndGroup()
                                    Exit Sub
                                End If
                            Else
                                ' DmgMax of 50 or more takes the top value of this row.
                                Kdg = 0.65
                            End If
                            'Norme NF EN Béton 206-1 Amendement NS
                        Case 2, 3
                            ' Because the test is strict, DmgMax = 16 falls into the interpolation
                            ' branch as its lower bound instead of taking 0.55 directly.
                            If DmgMax < 16 Then
                                Kdg = 0.55
                            ElseIf DmgMax < 25 Then
                                Kdg = Interpol_Kdg(16, 25, DmgMax, 1) 'K=0.55
                                If Kdg = 0 Then
                                    msg = "L'interpolation pour la détermination du coefficient granulaire n'a pu être calculé (bornes 16/25 mm- Qualité excellente - Amendement ENS). Calcul arrété."
                                    MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Verif = False
                                    rtf.WriteEndGroup()
                                    Exit Sub
                                End If
                            ElseIf DmgMax < 40 Then
                                ' 25 ≤ DmgMax < 40 takes the 0.6 plateau; exactly 40 is sent to
                                ' the 40/63 interpolation.
                                Kdg = 0.6
                            ElseIf DmgMax < 63 Then
                                Kdg = Interpol_Kdg(40, 63, DmgMax, 1) 'K=0.60
                                If Kdg = 0 Then
                                    msg = "L'interpolation pour la détermination du coefficient granulaire n'a pu être calculé (bornes 40/63 mm- Qualité excellente - Amendement ENS). Calcul arrété."
                                    MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Verif = False
                                    rtf.WriteEndGroup()
                                    Exit Sub
                                End If
                            Else
                                ' DmgMax of 63 or more takes 0.65.
                                Kdg = 0.65
                            End If
                    End Select
                ElseIf QualiteGravillon = 2 Or QualiteGravillon = 3 Then ' Bonne et Courante
                    'Norme NF P 18-305 et Derivés béton NF EN Béton 206-1 CN
                    Select Case .Dreux_TabKdg
                        ' The good and common quality rows share this variant-1 table, which runs
                        ' 0.45 / 0.50 / 0.55 with the same bounds as the excellent row.
                        Case 1
                            If DmgMax <= 16 Then
                                Kdg = 0.45
                            ElseIf DmgMax < 20 Then
                                Kdg = Interpol_Kdg(16, 20, DmgMax, 2) 'K=0.45
                                If Kdg = 0 Then
                                    msg = "L'interpolation pour la détermination du coefficient granulaire n'a pu être calculé (bornes 16/20mm- Qualité bonne). Calcul arrété."
                                    MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Verif = False
                                    rtf.WriteEndGroup()
                                    Exit Sub
                                End If
                            ElseIf DmgMax <= 40 Then
                                ' This covers 20 ≤ DmgMax ≤ 40, for example 25 mm gives 0.50.
                                Kdg = 0.5
                            ElseIf DmgMax < 50 Then
                                Kdg = Interpol_Kdg(40, 50, DmgMax, 2) 'K=0.50
                                If Kdg = 0 Then
                                    msg = "L'interpolation pour la détermination du coefficient granulaire n'a pu être calculé (bornes 40/50mm- Qualité bonne). Calcul arrété."
                                    MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Verif = False
                                    rtf.WriteEndGroup()
                                    Exit Sub
                                End If
                            Else
                                ' 50 mm and above.
                                Kdg = 0.55
                            End If
                            'Norme NF EN Béton 206-1 amendement NS
                        Case 2
                            ' For the good and common rows, variants 2 and 3 differ: variant 2
                            ' rises to 0.55 and 0.60, while variant 3 stays at 0.50 and 0.55.
                            If DmgMax < 16 Then
                                Kdg = 0.45
                            ElseIf DmgMax < 25 Then
                                Kdg = Interpol_Kdg(16, 25, DmgMax, 2) 'K=0.45
                                If Kdg = 0 Then
                                    msg = "L'interpolation pour la détermination du coefficient granulaire n'a pu être calculé (bornes 16/25 mm- Qualité bonne - Amendement ENS). Calcul arrété."
                                    MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Verif = False
                                    rtf.WriteEndGroup()
                                    Exit Sub
                                End If
                            ElseIf DmgMax < 40 Then
                                ' In variant 2, 25 ≤ DmgMax < 40 gives 0.55.
                                Kdg = 0.55
                            ElseIf DmgMax < 63 Then
                                Kdg = Interpol_Kdg(40, 63, DmgMax, 2) 'K=0.55
                                If Kdg = 0 Then
                                    msg = "L'interpolation pour la détermination du coefficient granulaire n'a pu être calculé (bornes 40/63 mm- Qualité bonne - Amendement ENS). Calcul arrété."
                                    MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Verif = False
                                    rtf.WriteEndGroup()
                                    Exit Sub
                                End If
                            Else
                                Kdg = 0.6
                            End If
                        ' Same bounds as variant 2, but with plateau values 0.50 and 0.55.
                        Case 3
                            If DmgMax < 16 Then
                                Kdg = 0.45
                            ElseIf DmgMax < 25 Then
                                Kdg = Interpol_Kdg(16, 25, DmgMax, 2) 'K=0.45
                                If Kdg = 0 Then
                                    msg = "L'interpolation pour la détermination du coefficient granulaire n'a pu être calculé (bornes 16/25 mm- Qualité bonne - Amendement ENS). Calcul arrété."
                                    MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Verif = False
                                    rtf.WriteEndGroup()
                                    Exit Sub
                                End If
                            ElseIf DmgMax < 40 Then
                                ' In variant 3, 25 ≤ DmgMax < 40 gives 0.50.
                                Kdg = 0.5
                            ElseIf DmgMax < 63 Then
                                Kdg = Interpol_Kdg(40, 63, DmgMax, 2) 'K=0.50
                                If Kdg = 0 Then
                                    msg = "L'interpolation pour la détermination du coefficient granulaire n'a pu être calculé (bornes 40/63 mm- Qualité bonne - Amendement ENS). Calcul arrété."
                                    MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Verif = False
                                    rtf.WriteEndGroup()
                                    Exit Sub
                                End If
                            Else
                                ' In variant 3, 63 mm and above gives 0.55.
                                Kdg = 0.55
                            End If
                    End Select
                ElseIf QualiteGravillon = 4 Then ' Passable
                    'Norme NF P 18-305 et Derivés béton NF EN Béton 206-1 CN
                    Select Case .Dreux_TabKdg
                        ' Passable quality, variant 1. Unlike the other rows, the first
                        ' interpolation test is ≤ 20, so DmgMax exactly 20 is interpolated instead
                        ' of taking the 0.40 plateau.
                        Case 1
                            If DmgMax <= 16 Then
                                Kdg = 0.35
                            ElseIf DmgMax <= 20 Then
                                ' The interpolation runs from the 0.35 value at 16 mm; a 0 result
                                ' again aborts the calculation.
                                Kdg = Interpol_Kdg(16, 20, DmgMax, 3) 'K=0.35
                                If Kdg = 0 Then
                                    msg = "L'interpolation pour la détermination du coefficient granulaire n'a pu être calculé (bornes 16/20mm- Qualité passable). Calcul arrété."
                                    MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Verif = False
                                    rtf.WriteEndGroup()
                                    Exit Sub
                                End If
                            ElseIf DmgMax <= 40 Then
                                ' 20 < DmgMax ≤ 40 gives 0.40.
                                Kdg = 0.4
                            ElseIf DmgMax < 50 Then
                                Kdg = Interpol_Kdg(40, 50, DmgMax, 3) 'K=0.40
                                If Kdg = 0 Then
                                    msg = "L'interpolation pour la détermination du coefficient granulaire n'a pu être calculé (bornes 40/50mm- Qualité passable). Calcul arrété."
                                    MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Verif = False
                                    rtf.WriteEndGroup()
                                    Exit Sub
                                End If
                            Else
                                ' 50 mm and above gives 0.45.
                                Kdg = 0.45
                            End If
                            'Norme NF EN Béton 206-1 Amendement NS
                        Case 2, 3
                            ' Variants 2 and 3 share one table for passable quality: 0.35 below
                            ' 16, 0.40 from 25 to below 40, and 0.45 from 63.
                            If DmgMax < 16 Then
                                Kdg = 0.35
                            ElseIf DmgMax < 25 Then
                                Kdg = Interpol_Kdg(16, 25, DmgMax, 3) 'K=0.35
                                If Kdg = 0 Then
                                    msg = "L'interpolation pour la détermination du coefficient granulaire n'a pu être calculé (bornes 16/25 mm- Qualité passable - Amendement ENS). Calcul arrété."
                                    MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Verif = False
                                    rtf.WriteEndGroup()
                                    Exit Sub
                                End If
                            ElseIf DmgMax < 40 Then
                                ' 25 ≤ DmgMax < 40.
                                Kdg = 0.4
                            ElseIf DmgMax < 63 Then
                                Kdg = Interpol_Kdg(40, 63, DmgMax, 3) 'K=0.4
                                If Kdg = 0 Then
                                    msg = "L'interpolation pour la détermination du coefficient granulaire n'a pu être calculé (bornes 40/63 mm- Qualité passable - Amendement ENS). Calcul arrété."
                                    MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Verif = False
                                    rtf.WriteEndGroup()
                                    Exit Sub
                                End If
                            Else
                                ' 63 mm and above.
                                Kdg = 0.45
                            End If
                    End Select
                End If
            End If
            ' Kdg is whatever the branches above set, or .Kg when the table is fixed to 4. If no
            ' quality or variant matched, it keeps its initial 0.
            rtf.WriteString("Kdg le coefficient granulaire : " & Kdg.ToString("#0.00") & " (valeur numérique sans unité - Cf. Tableau 2.2 de la notice).")
            rtf.NewLine()
            'Message warning si la coefficient de vibration est égale à 1
            If .Vibration = 1 Then
                ' The warning is written into the report body here and also queued in
                ' Aff.msg_Avertiss, so it appears again in section 5.
                msg = "Le mode de mise en place du béton a été renseigné comme Vibration légère. Le coefficient granulaire Kdg impose que le béton soit vibré, un piquage ou damage ne répond pas aux critères de détermination du coefficient granulaire."
                rtf.Underline = True
                rtf.WriteString("Attention:")
                rtf.Underline = False
                rtf.NewLine()
                rtf.WriteString(msg)
                rtf.NewLine()
                ' Aff.msg_Avertiss is only appended to in this sub, never cleared, so section 5
                ' lists whatever it already held plus the warnings added here.
                Aff.msg_Avertiss.Add(msg)
            End If
            '
            'Calcul du rapport C/E
            '
            RapportCE = 0.5 + Fcm / (Kdg * Beton.Ciment.FcE)
            ' RapportCE was just computed as 0.5 + Fcm / (Kdg × FcE). For example, Fcm 28.75, Kdg
            ' 0.50 and FcE 45 give 0.5 + 28.75 / 22.5 ≈ 1.78.
            rtf.WriteString("Rapport C/E : " & RapportCE.ToString("#0.00") & " (fonctions des données ci-dessus).")
            rtf.NewLine()
            '
            'Conseil sur les rapports E/C max (pour consultation)
            '
            'Détermination du dosage en ciment C (kg/m3) suivant le document  Mémento Béton pour consultation
            '
            rtf.WriteString("Détermination de la quantité de ciment C fonction du rapport C/E ( = " & RapportCE.ToString("#0.00") & " ) et de l'affaissement A ( = " & ((.Slump + 1) * 0.5).ToString("#0.00") & " cm).")
            ' The slump shown is (Slump + 1) × 0.5, so a Slump of 5 is printed as 3.00 cm. The
            ' chart column index below divides the same quantity by 2 and truncates it.
            rtf.NewLine()
            ' The chart image itself is drawn and inserted after the End With, once .C and .Eau
            ' are known.
            rtf.WriteString("La valeur C est relevée sur l'abaque reproduite ci-dessous, comme point de rencontre des valeurs C/E et A.")
            rtf.NewLine()
            '
            'Pas de plastifiant immédiatement
            .Plastifiant = False
            '
            'On prend la valeur de l'affaissement comme indice
            'pour chercher la colonne concernée
            '
            IndiceAffaissement = CInt(Math.Truncate((.Slump + 1) / 2))
            '
            'On cherche la tranche C concernée colonne par colonne
            '(soit en commençant par la colonne 450)
            '
            If RapportCE > .C450(IndiceAffaissement) Then
                ' The chart columns are tested from the highest dosage down. A C/E above the C450
                ' threshold for this slump index is outside the chart, which is reported as a
                ' warning rather than aborting.
                msg = "L'abaque indique pour un rapport C/E = " & RapportCE.ToString("#0.00") & " et un affaissement de " & ((.Slump + 1) * 0.5).ToString("#0") & " cm, un dosage en ciment supérieur à 400 kg/m3 avec superplastifiant, ce qui sort du cadre de la méthode Dreux-Gorisse."
                rtf.Underline = True
                rtf.WriteString("Attention:")
                rtf.Underline = False
                rtf.NewLine()
                rtf.WriteString(msg)
                rtf.NewLine()
                Aff.msg_Avertiss.Add(msg)
                ' In that case .C is clamped to 400 and Plastifiant is set. Plastifiant was reset
                ' to False just above, so the "+ superplastifiant" text later reflects only this
                ' run.
                .C = 400 '(valeur haute possible)
                .Plastifiant = True
            ElseIf RapportCE > .C400(IndiceAffaissement) Then   'C400 = colonne dosage en ciment = 400 kg. Voir classe "beton"

                ' When C400(i) < C/E ≤ C450(i), Interpol_CE is given the 400 column as its base.
                ' Each following branch does the same one column lower, so the first column whose
                ' threshold C/E exceeds selects the base.
                .C = Interpol_CE(400, RapportCE, IndiceAffaissement)
            ElseIf RapportCE > .C350(IndiceAffaissement) Then
                .C = Interpol_CE(350, RapportCE, IndiceAffaissement)
            ElseIf RapportCE > .C300(IndiceAffaissement) Then

                .C = Interpol_CE(300, RapportCE, IndiceAffaissement)
            ElseIf RapportCE > .C250(IndiceAffaissement) Then

                .C = Interpol_CE(250, RapportCE, IndiceAffaissement)
            ElseIf RapportCE > .C200(IndiceAffaissement) Then

                .C = Interpol_CE(200, RapportCE, IndiceAffaissement)
            Else
                '
                'Aucune valeur n'a été trouvée correspondant au rapport C/E demandé
                '
                msg = "L'abaque indique pour un rapport C/E = " & RapportCE.ToString("#0.00") & " et un affaissement de " & ((.Slump + 1) * 0.5).ToString("#0.0") & " cm, un dosage en ciment inférieur à 200 kg/m3, ce qui sort du cadre de la méthode Dreux-Gorisse."
                rtf.Underline = True
                rtf.WriteString("Attention:")
                rtf.Underline = False
                rtf.NewLine()
                rtf.WriteString(msg)
                rtf.NewLine()
                Aff.msg_Avertiss.Add(msg)
                ' A C/E at or below the C200 threshold also continues, with .C clamped to 200 and
                ' a warning queued.
                .C = 200 '(valeur basse possible)
            End If

            '
            'Calcul de la quantité d'eau
            '
            .Eau = CInt(Math.Floor(.C / RapportCE))
            ' .Eau was set from the floor of .C / RapportCE, e.g. 350 / 1.78 = 196.6 → 196 L.
            ' Keeping this value lets the report show the uncorrected water and the applied factor
            ' afterwards.
            EauInitiale = .Eau   'Stockage valeur eau min  pour affichage et comparaison
            '
            'Rechercher la classe granularité
            '
            'Calcul de la quantité d'eau
            'avec compensation en fonction du dmg
            'si dmg = 20 pas d'impact sur la quantité d'eau
            '
            If .Dreux_TabE = 1 Then ' Norme NF P 18-305 et Derivés béton NF EN Béton 206-1 CN
                ' Variant 1 leaves the water unchanged for 20 ≤ DmgMax ≤ 25. Every other size is
                ' scaled by a fixed factor or an interpolated one, with the result truncated to
                ' whole litres.
                If DmgMax < 20 Or DmgMax > 25 Then
                    If DmgMax <= 5 Then
                        ' DmgMax ≤ 5 adds 15 %: 196 × 1.15 = 225.4 → 225 L.
                        .Eau = CInt(Math.Truncate(.Eau * 1.15))
                    ElseIf DmgMax < 8 Then
                        ' The arguments 15 and 9 pair with bounds 5 and 8, matching the fixed
                        ' factors 1.15 and 1.09 used on either side of this band.
                        .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(15, 9, 5, 8, DmgMax)))
                    ElseIf DmgMax <= 10 Then
                        ' For 8 ≤ DmgMax ≤ 10: 196 × 1.09 = 213.64 → 213 L.
                        .Eau = CInt(Math.Truncate(.Eau * 1.09))
                    ElseIf DmgMax < 12.5 Then
                        .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(9, 4, 10, 12.5, DmgMax)))

                    ElseIf DmgMax <= 16 Then
                        .Eau = CInt(Math.Truncate(.Eau * 1.04))
                    ElseIf DmgMax < 30 Then
                        ' This branch receives every size above 16 and below 30 that the outer
                        ' test let through, with arguments 0 and −4 over 25–30.
                        .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(0, -4, 25, 30, DmgMax)))
                    ElseIf DmgMax <= 40 Then
                        .Eau = CInt(Math.Truncate(.Eau * 0.96))
                    ElseIf DmgMax < 50 Then
                        .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(-4, -8, 40, 50, DmgMax)))

                    ElseIf DmgMax <= 63.5 Then
                        ' 50 ≤ DmgMax ≤ 63.5 removes 8 %: 196 × 0.92 = 180.3 → 180 L.
                        .Eau = CInt(Math.Truncate(.Eau * 0.92))
                    ElseIf DmgMax < 80 Then
                        .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(-8, -12, 63.5, 80, DmgMax)))
                    Else
                        ' 80 mm and above removes 12 %.
                        .Eau = CInt(Math.Truncate(.Eau * 0.88))
                    End If
                End If
            ' Variant 2 always applies a correction step and treats the plateau sizes 10, 16, 25
            ' and 40 by exact equality. Sizes between them go through Interpol_Eau with the
            ' neighbouring percentages.
            ElseIf .Dreux_TabE = 2 Then  ' Norme NF EN 206-1 amendement NS : Pas d'interpolation (tableau 9 bis page 34)
                If DmgMax <= 5 Then
                    .Eau = CInt(Math.Truncate(.Eau * 1.15))
                ElseIf DmgMax < 10 Then
                    .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(15, 9, 5, 8, DmgMax)))
                ElseIf DmgMax = 10 Then
                    .Eau = CInt(Math.Truncate(.Eau * 1.09))
                ElseIf DmgMax < 16 Then
                    .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(9, 4, 10, 16, DmgMax)))
                ElseIf DmgMax = 16 Then
                    .Eau = CInt(Math.Truncate(.Eau * 1.04))
                ElseIf DmgMax < 25 Then
                    .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(4, 0, 16, 25, DmgMax)))
                ElseIf DmgMax = 25 Then
                    ' At exactly 25 mm the water is kept as is, so EauInitiale equals EauCorrigee
                    ' and no factor is reported.
                    .Eau = .Eau
                ElseIf DmgMax < 40 Then
                    .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(0, -4, 25, 40, DmgMax)))
                ElseIf DmgMax = 40 Then
                    .Eau = CInt(Math.Truncate(.Eau * 0.96))
                ElseIf DmgMax < 63 Then
                    ' Between 40 and 63 the arguments −4 and −8 bracket the 0.96 factor used at
                    ' exactly 40.
                    .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(-4, -8, 40, 63, DmgMax)))
                ElseIf DmgMax < 63 Then
                    .Eau = CInt(Math.Truncate(.Eau * 0.92))
                ElseIf DmgMax < 100 Then
                    ' From 63 up to below 100 the arguments −8 and −12 are used; 100 and above
                    ' take the fixed 0.88.
                    .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(-8, -12, 63, 100, DmgMax)))
                Else
                    .Eau = CInt(Math.Truncate(.Eau * 0.88))
                End If
            ' Variant 3 adds intermediate plateaus at 12.5, 20, 31.5 and 50 mm, so each
            ' interpolation spans a narrower band than in variant 2.
            ElseIf .Dreux_TabE = 3 Then '  Norme NF EN 206-1 Amendement AFGC : Interpolation différente
                If DmgMax <= 5 Then
                    .Eau = CInt(Math.Truncate(.Eau * 1.15))
                ElseIf DmgMax < 10 Then
                    .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(15, 9, 5, 8, DmgMax)))
                ElseIf DmgMax = 10 Then
                    .Eau = CInt(Math.Truncate(.Eau * 1.09))
                ElseIf DmgMax < 12.5 Then
                    ' Between 10 and 12.5 the factor moves from the 9 % point toward the 6 % point
                    ' used at exactly 12.5.
                    .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(9, 6, 10, 12.5, DmgMax)))
                ElseIf DmgMax = 12.5 Then
                    .Eau = CInt(Math.Truncate(.Eau * 1.06))
                ElseIf DmgMax < 16 Then
                    .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(6, 4, 12.5, 16, DmgMax)))
                ElseIf DmgMax = 16 Then
                    .Eau = CInt(Math.Truncate(.Eau * 1.04))
                ElseIf DmgMax < 20 Then
                    ' Between 16 and 20 the arguments 4 and 2 bracket 1.04 at 16 and 1.02 at 20.
                    .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(4, 2, 16, 20, DmgMax)))
                ElseIf DmgMax = 20 Then
                    .Eau = CInt(Math.Truncate(.Eau * 1.02))
                ElseIf DmgMax < 25 Then
                    .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(2, 0, 20, 25, DmgMax)))
                ElseIf DmgMax = 25 Then
                    .Eau = .Eau
                ElseIf DmgMax < 31.5 Then
                    ' Above 25 the correction turns negative, with 0 to −2 up to 31.5.
                    .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(0, -2, 25, 31.5, DmgMax)))
                ElseIf DmgMax = 31.5 Then
                    .Eau = CInt(Math.Truncate(.Eau * 0.98))
                ElseIf DmgMax < 40 Then
                    .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(-2, -4, 31.5, 40, DmgMax)))
                ElseIf DmgMax = 40 Then
                    .Eau = CInt(Math.Truncate(.Eau * 0.96))
                ElseIf DmgMax < 50 Then
                    ' Between 40 and 50 the arguments −4 and −6 bracket 0.96 and 0.94.
                    .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(-4, -6, 40, 50, DmgMax)))
                ElseIf DmgMax = 50 Then
                    .Eau = CInt(Math.Truncate(.Eau * 0.94))
                ElseIf DmgMax < 63 Then
                    .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(-6, -8, 50, 63, DmgMax)))
                ElseIf DmgMax < 63 Then
                    .Eau = CInt(Math.Truncate(.Eau * 0.92))
                ElseIf DmgMax < 100 Then
                    ' From 63 up to below 100, the same −8/−12 band as in variant 2.
                    .Eau = CInt(Math.Truncate(.Eau * Interpol_Eau(-8, -12, 63, 100, DmgMax)))
                Else
                    ' 100 mm and above removes 12 %.
                    .Eau = CInt(Math.Truncate(.Eau * 0.88))
                End If
            End If

            'si dmg différent de 25 cela modifie le rapport E/C donc E/c: E = C.E/C
            'la quantité d'eau peut être à la hausse dans le cas d'un diamètre maxi < 25 mais obtention d'une
            'maniabilité de toute façon correcte et un rapport E/C global  légèrement supérieur à celui préconisé
            'dans la méthode
            EauCorrigee = .Eau

            ' When the water changed and Dreux_MajPateCiment is set, .C is rebuilt from the
            ' corrected water so that C/E is kept. For example, 213 L × 1.78 + 1 = 380.1 → 380 kg.
            If EauInitiale <> EauCorrigee Then
                'récupération du coeff de modif effective de la pate au ciment
                If .Dreux_MajPateCiment Then .C = CInt(Math.Floor(.Eau * RapportCE + 1))
            End If
        End With

        '----------------------Ajout de l'exportation de l'abaque----------------------
        Try
            ' Each chart in this sub follows the same pattern: take a resource bitmap, draw on it
            ' through a Graphics object, save it as test1.bmp in the current directory, dispose
            ' the Graphics, insert the image into the RTF, then delete the file.
            Dim imgCE As Image = My.Resources.Test530x430

            Dim oGraphicsImgCE As Graphics = Graphics.FromImage(imgCE)
            ' RapportCE is passed so that the chart can be drawn for this formulation's ratio on
            ' the 530×430 canvas.
            Call Dessin_AbaqueCE_Dreux(oGraphicsImgCE, 2, 530, 430, RapportCE)
            imgCE.Save(IO.Path.Combine(Directory.GetCurrentDirectory().ToString, "test1.bmp"))
            oGraphicsImgCE.Dispose()
            rtf.InsertImage(imgCE)
            ' The temporary file is removed by concatenating "\test1.bmp" onto the current
            ' directory, which names the same file that Path.Combine built for Save.
            My.Computer.FileSystem.DeleteFile(Directory.GetCurrentDirectory().ToString & "\test1.bmp")
        Catch ex As System.Exception
            ' Any failure while drawing, saving, inserting or deleting is shown with its message
            ' and stack trace. The report then continues without the chart and Verif is left
            ' unchanged.
            msg = "Le logiciel n'a pas pu charger l'image de l'estimatif du dosage de diment en fonction du rapport C/E et de l'affaissement." _
            & Environment.NewLine _
            & "Erreur: " & ex.Message _
            & Environment.NewLine & ex.StackTrace
            MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        '---------------------------fin intégration image abaque CE  ------------------------------

        rtf.NewLine()
        ' From here the report states the results; .C may already include the paste correction
        ' made above.
        rtf.WriteString("Suivant l'abaque ci-dessus :") : rtf.NewLine()
        With Beton
            rtf.WriteString("  - Quantité de ciment C : ")
            ' .C is printed after the possible recomputation from corrected water, so it can
            ' differ from the chart reading.
            rtf.Bold = True : rtf.WriteString(.C.ToString("#0")) : rtf.Bold = False
            rtf.WriteString(" kg pour 1 m3 de béton")
            ' Plastifiant is True only when C/E exceeded the C450 column.
            If .Plastifiant = True Then
                rtf.WriteString(" + superplastifiant.")
            End If
            rtf.NewLine()
            '
            'Affichage de la quantité d'eau
            '
            rtf.WriteString("  - Quantité d'eau E : ")
            ' The first water line shows the uncorrected value EauInitiale; the corrected value
            ' follows only when the two differ.
            rtf.Bold = True : rtf.WriteString(EauInitiale.ToString("#0")) : rtf.Bold = False
            rtf.WriteString(" L pour 1 m3 de béton")
            rtf.NewLine()
            ' Equality here means that the DmgMax correction left the water unchanged. The wording
            ' depends on the variant: variant 1 leaves the 20–25 mm band uncorrected, while
            ' variants 2 and 3 leave only exactly 25 mm uncorrected.
            If EauInitiale = EauCorrigee Then
                Select Case .Dreux_TabE
                    Case 1
                        rtf.WriteString("Le diamètre maximal du granulat est compris entre 20 et 25mm : pas de correction de la quantité d'eau.")
                        rtf.NewLine()
                    Case 2, 3
                        rtf.WriteString("Le diamètre maximal du granulat est égal à 25mm : pas de correction de la quantité d'eau.")
                        rtf.NewLine()
                End Select
            Else
                Select Case .Dreux_TabE
                    Case 1
                        ' The factor printed is the ratio of the two stored integers, e.g. 213 /
                        ' 196 = 1.087 → "1.09". Because of the truncation it can differ slightly
                        ' from the factor actually applied.
                        rtf.WriteString("Le diamètre maximal du granulat n'est pas compris dans l'intervalle [20mm - 25mm] : correction de la quantité d'eau initiale par un coefficient égal à " & (EauCorrigee / EauInitiale).ToString("#0.00"))
                        rtf.NewLine()
                    Case 2, 3
                        rtf.WriteString("Le diamètre maximal du granulat est différent de 25mm : correction de la quantité d'eau initiale par un coefficient égal à " & (EauCorrigee / EauInitiale).ToString("#0.00"))
                        rtf.NewLine()
                End Select
                ' .Eau is the corrected water at this point. It is overwritten again later only
                ' when the wet composition is requested.
                rtf.WriteString("  - Quantité d'eau corrigée E :" & .Eau.ToString("#0") & " L pour 1 m3 de béton")
                rtf.NewLine()
            End If
            '
            'Vérification des conditions EN 206-1
            '
            If .EN206 > 0.1 Then
                ' EN206 = 1 selects the first edition label; any other value above 0.1 selects the
                ' second.
                If .EN206 = 1 Then
                    msg = "(2000)"
                Else
                    msg = "(2022)"
                End If
                rtf.NewLine()
                rtf.Underline = True
                rtf.WriteString("Vérification conditions EN 206-1 " & msg & " :")
                rtf.Underline = False
                rtf.NewLine()
                ' The test is strict, so a .C exactly equal to the minimum content goes to the
                ' "Non satisfaisant" branch and is raised by 0.
                If .C > .EN206_TeneurLiant Then
                    rtf.WriteString("Vérification de la teneur minimale en ciment (kg/m3) : " & .C.ToString("#0") & " > " & .EN206_TeneurLiant.ToString("#0.0") & " - Satisfaisant.")
                    rtf.NewLine()
                Else
                    rtf.WriteString("Vérification de la teneur minimale en ciment (kg/m3) : " & .C.ToString("#0") & " < " & .EN206_TeneurLiant.ToString("#0.0") & " - Non satisfaisant.")
                    rtf.NewLine()
                    rtf.WriteString("Complément de ciment à ajouter (kg/m3) : " & (.EN206_TeneurLiant - .C).ToString("#0"))
                    rtf.NewLine()
                    ' CInt rounds the shortfall to the nearest integer. With .C = 260 and a
                    ' minimum of 280 the result is 280; a fractional minimum such as 280.4 gives
                    ' 280.
                    .C = .C + CInt(.EN206_TeneurLiant - .C)
                    rtf.WriteString(" C : ")
                    rtf.Bold = True : rtf.WriteString(.C.ToString("#0")) : rtf.Bold = False
                    rtf.WriteString(" kg pour 1 m3 de béton.")
                    rtf.NewLine()
                End If
                rtf.WriteString("Vérification rapport E/C :")
                rtf.NewLine()
                rtf.InsertTab()
                ' The E/C check runs on the possibly raised .C, and the printed ratio uses
                ' floating-point division of the two values.
                rtf.WriteString("- E/C = " & (.Eau / .C).ToString("#0.00"))
                rtf.NewLine()
                rtf.InsertTab()
                rtf.WriteString("- Teneur limite EN206-1 : " & .EN206_EC.ToString("#0.00"))
                rtf.NewLine()
                ' Only the cement is adjusted, never the water, which matches the explanatory text
                ' written just below.
                If .Eau / .C > .EN206_EC Then
                    rtf.InsertTab()
                    rtf.WriteString("- E/C = " & (.Eau / .C).ToString("#0.00") & " > " & .EN206_EC.ToString("#0.00") & " - Quantité d'eau trop importante - Non satisfaisant.")
                    rtf.NewLine()
                    rtf.WriteString("La quantité d'eau est trop importante par rapport au ciment. Il faut soit ajouter un plastifiant ou superplastifiant pour conserver la même ouvrabilité ou augmenter la quantité de ciment au détriment de l'ouvrabilité. Le logiciel calcule sur le 2ième choix.")
                    rtf.NewLine()
                    ' The printed increase is the untruncated Eau / EC − C. The amount actually
                    ' added below is truncated and then increased by one.
                    rtf.WriteString("La quantité de ciment C est augmentée de " & (.Eau / .EN206_EC - .C).ToString("#0") & " kg/m3.")
                    rtf.NewLine()
                    ' The +1 after truncation guarantees that the new E/C does not exceed the
                    ' limit. For example, Eau 196, C 300 and limit 0.60 give 196/0.6 − 300 = 26.67
                    ' → 26 + 1 = 27, so C = 327 and 196/327 = 0.599.
                    .C = .C + CInt(Math.Truncate(.Eau / .EN206_EC - .C) + 1)
                    rtf.WriteString(" C : ")
                    rtf.Bold = True : rtf.WriteString(.C.ToString("#0")) : rtf.Bold = False
                    rtf.WriteString(" kg pour 1 m3 de béton.")
                    rtf.NewLine()
                Else
                    rtf.InsertTab()
                    rtf.WriteString("- E/C = " & (.Eau / .C).ToString("#0.00") & " < " & .EN206_EC.ToString("#0.00") & " - Satisfaisant.")
                    rtf.NewLine()
                End If
            End If
        End With

        ' Section 2-2 starts here. The same open group continues until just before the OAB step.
        rtf.FontSize = 11 : rtf.NewLine()
        rtf.Underline = True
        rtf.WriteString("2 - 2  Détermination de la répartition en % des différents granulats - Sables et Gravillons")
        rtf.Underline = False : rtf.FontSize = 10 : rtf.NewLine()
        rtf.NewLine()
        'Calcul des granulats s'ils ne sont pas déjà calculés
        'Détermination des caractéristiques des sables et des gravillons
        'Soit leur granulométrie.
        'Attention beton.nbSable donne les instructions de conduite du calcul
        'alors que Sable.Count donne le nombre de sables effectivement présents
        '
        'Calcul des coefficients correcteurs pour chaque sable utilisé dans la composition
        '
        'tenir compte du diam max des sables
        If Sable.Count >= 2 Then
            ' The heading is plural whenever at least two sand entries exist, judged by
            ' Sable.Count rather than by Beton.NbSable.
            msg = "Caractéristiques des sables"
        Else
            msg = "Caractéristiques du sable"
        End If
        rtf.InsertTab()
        ' This writes subsection 1 of 2-2; NumParagraphe goes from 0 to 1 here.
        rtf.Italic = True : NumParagraphe += 1 : rtf.WriteString("2 - 2 . " & NumParagraphe.ToString & " - " & msg) : rtf.Italic = False : rtf.FontSize = 9 : rtf.NewLine()

        'Boucle de calcul sur le nb de sable
        With Sable
            ' The loop runs to the requested sand count. The guard below stops the report if the
            ' list holds fewer entries.
            For k = 1 To Beton.NbSable

                ' Reaching this means Beton.NbSable exceeds the loaded sands. The group is closed
                ' and Verif is set False so that the caller stops.
                If k > Sable.Count Then
                    MessageBox.Show("Pb comptage nb sable", "Formulation Dreux", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    rtf.WriteEndGroup()
                    Verif = False
                    Exit Sub
                End If
                ' Caract sables
                rtf.NewLine()
                rtf.Underline = True : rtf.WriteString("Sable" & " n°" & k.ToString & " :") : rtf.Underline = False : rtf.NewLine()
                ' Sands are 1-based in the report text but 0-based in the list, hence k − 1.
                With Sable(k - 1)
                    rtf.WriteString("  - Identité : " & .NomSable.ToString) : rtf.NewLine()
                    ' Both grain-size bounds are printed with no decimals.
                    rtf.WriteString("  - Classe granulaire : " & .ds.ToString("#0") & " / " & .Dms.ToString("#0")) : rtf.NewLine()
                    rtf.WriteString("  - Forme du granulat : ")
                    ' Only form codes 1 and 2 set msg; any other value leaves msg as it was before
                    ' this Select.
                    Select Case .Forme
                        Case 1
                            msg = "concassé."
                            Exit Select
                        Case 2
                            msg = "roulé"
                            Exit Select
                    End Select
                    rtf.WriteString(msg) : rtf.NewLine()
                    rtf.WriteString("  - Densité sèche : " & .Densite.ToString("#0.00") & " T/m3") : rtf.NewLine()
                    ' Moisture is shown only when the wet composition option is on, because it is
                    ' used only in section 4-2.
                    If General.Beton.CompPondHumide Then
                        rtf.WriteString("  - Teneur en Humidité : " & (.Humidite * 100).ToString("#0.00") & " %") : rtf.NewLine()
                    End If
                    '
                    'Affichage des modules de finesse ( Mf ) et de sable des sables
                    '
                    .ModuleFinesse(.Choix_mesureGranulo, Beton.Formulation)
                    ' ModuleFinesse is called with the sand's measurement choice and the
                    ' formulation on the line above, before .mf is read for display and for the
                    ' checks below.
                    If .Correcteur Then
                        msg = " - Sable correcteur"
                    Else
                        msg = ""
                    End If
                    ' The "Sable correcteur" suffix is only a label; nothing below branches on
                    ' .Correcteur.
                    rtf.WriteString("Module de finesse mf : " & .mf.ToString("#0.00") & msg) : rtf.NewLine()

                    Select k
                        ' Affichage des avertissements relatifs au module de finesse des sables
                        Case 1
                            ' The fineness warnings apply only when exactly one sand is loaded.
                            ' With two sands, the blend target takes over.
                            If Sable.Count = 1 Then
                                ' The ranges are checked from the extremes inward: ≤ 1.8 is red
                                ' and queued as a warning, below 2.2 is yellow, ≥ 3.2 is red and
                                ' queued, above 2.8 is yellow. For example, mf 2.5 prints nothing
                                ' and mf 3.0 prints a yellow light.
                                If .mf <= 1.8 Then
                                    rtf.InsertImage(My.Resources.trafficlight_red) : rtf.WriteString(" - Sable inapproprié :  " & " mf < 1.8 ") : rtf.NewLine()
                                    rtf.WriteString("Le module de finesse est trop petit. Le sable est trop fin et la résistance du béton va chuter. Prévoir de corriger ce sable avec un autre complément plus grossier.") : rtf.NewLine()
                                    msg = "- Sable inapproprié :   mf < 1.8" & Environment.NewLine & "Le module de finesse est trop petit. Le sable est trop fin et la résistance du béton va chuter. Prévoir de corriger ce sable avec un autre complément plus grossier."
                                    Aff.msg_Avertiss.Add(msg)
                                ElseIf .mf < 2.2 Then
                                    rtf.InsertImage(My.Resources.trafficlight_yellow) : rtf.WriteString(" - Sable un peu fin, le mf devrait être > 2.2") : rtf.NewLine()
                                ' Because the low-end tests come first, this branch is reached
                                ' only for mf ≥ 2.2.
                                ElseIf .mf >= 3.2 Then
                                    rtf.InsertImage(My.Resources.trafficlight_red) : rtf.WriteString(" - Sable inapproprié :  " & " mf > 3.2 ") : rtf.NewLine()
                                    rtf.WriteString("Le module de finesse est trop gros. Le sable est trop grossier et la compacité du béton va chuter. Prévoir de corriger ce sable avec un complément plus fin.") : rtf.NewLine()
                                    msg = "- Sable inapproprié :   mf > 3.2" & _
                                    Environment.NewLine & "Le module de finesse est trop gros. Le sable est trop grossier et la compacité du béton va chuter. Prévoir de corriger ce sable avec un complément plus fin."
                                    Aff.msg_Avertiss.Add(msg)
                                ' Yellow advisories go only into the report body; only the red
                                ' cases are added to Aff.msg_Avertiss.
                                ElseIf .mf > 2.8 Then
                                    rtf.InsertImage(My.Resources.trafficlight_yellow) : rtf.WriteString(" - Sable un peu grossier, le mf devrait être < 2.8") : rtf.NewLine()
                                End If
                            End If
                        Case 2
                            ' For the second sand the report shows its target fineness instead of
                            ' the range checks.
                            rtf.WriteString("Objectif fixé pour le module de finesse avec le complément de sable n°2 : mf = " & .mfCible.ToString("#0.00")) : rtf.NewLine()
                    End Select

                    'Affichage de la courbe granulométrique des sables avec le tamisat cumulé en %
                    Try
                        Dim imgs As Image = My.Resources.Test700x400

                        Dim oGraphicsImgS As Graphics = Graphics.FromImage(imgs)
                        ' The fourth argument picks the sand by its 0-based index, matching
                        ' Sable(k − 1).
                        Call Affichage_CourbeGranulo(oGraphicsImgS, 2, 1, k - 1, True)

                        imgs.Save(IO.Path.Combine(Directory.GetCurrentDirectory().ToString, "test1.bmp"))
                        oGraphicsImgS.Dispose()
                        rtf.InsertImage(imgs)
                        rtf.NewLine()
                        My.Computer.FileSystem.DeleteFile(Directory.GetCurrentDirectory().ToString & "\test1.bmp")
                        '---------------------------fin intégration image courbe granulo sable------------------------------

                    Catch ex As System.Exception
                        msg = "Le logiciel n'a pas pu charger l'image de la courbe granulométrique du sable n°" & k.ToString & "." _
                        & Environment.NewLine _
                        & "Erreur: " & ex.Message _
                        & Environment.NewLine & ex.StackTrace
                        MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                End With
            Next
        End With
        '
        'Calcul de la courbe granulo pour le sable mélangé s'il y a lieu (cas où beton.nbSable = 2)
        '
        If Beton.NbSable = 2 Then
            ' The blend section needs both sand entries. Otherwise the Else branch reports the
            ' mismatch and aborts.
            If Sable.Count >= 2 Then
                rtf.InsertTab()
                rtf.Italic = True : rtf.FontSize = 10 : NumParagraphe += 1 : rtf.WriteString("2 - 2 . " & NumParagraphe.ToString & " - Composition des deux sables") : rtf.Italic = False : rtf.FontSize = 9 : rtf.NewLine()
                ' The target shown here is read from Sable(1), while the feasibility test below
                ' reads mfCible from Sable(0).
                rtf.WriteString(" mf cible = " & Sable(1).mfCible.ToString("#0.00")) : rtf.NewLine()
                '
                'Détermination des proportions pour constituer le
                'sable mélangé
                'dans le cas où beton.nbSable = 2
                'On régle le module de finesse du mélange
                'de façon à encadrer le mfCible
                '

                With Sable(0)
                    '
                    'Au préalable on teste la faisabilité du calcul
                    '
                    If .mf < Sable(1).mf Then
                        ' The target must lie between the two fineness values so that the
                        ' proportion computed below falls within 0–1. This branch handles the case
                        ' where sand 1 is finer.
                        If .mfCible > Sable(1).mf OrElse .mfCible < .mf Then
                            msg = "Le module de finesse cible doit être compris entre " _
                            & .mf.ToString("#0.00") & " et " & Sable(1).mf.ToString("#0.00") & ". Or, ce n'est pas le cas. Le module de finesse cible n'est donc pas atteignable."
                            msg = msg & Environment.NewLine & "Veuillez modifier la granulométrie des sables."
                            msg = msg & Environment.NewLine & "Calcul arrêté."
                            ' An unreachable target stops the whole calculation, with the group
                            ' closed and Verif False.
                            MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                            rtf.WriteEndGroup()
                            Verif = False
                            Exit Sub
                        End If
                    Else
                        ' This is the mirror test for sand 1 being the coarser of the two.
                        If .mfCible > .mf OrElse .mfCible < Sable(1).mf Then
                            msg = "Le module de finesse cible doit être compris entre " _
                            & Sable(1).mf.ToString("#0.00") & " et " & .mf.ToString("#0.00") & ". Or, ce n'est pas le cas. Le module de finesse cible n'est donc pas atteignable."
                            msg = msg & Environment.NewLine & "Veuillez modifier la granulométrie des sables."
                            msg = msg & Environment.NewLine & "Calcul arrêté."
                            MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                            rtf.WriteEndGroup()
                            Verif = False
                            Exit Sub
                        End If
                    End If
                    '
                    .Mf_prop = Math.Abs((Sable(1).mf - .mfCible) / (Sable(1).mf - .mf))
                    ' The proportions follow the lever rule. With mf 1.8 and 3.2 and a target of
                    ' 2.6, Mf_prop = |3.2 − 2.6| / |3.2 − 1.8| = 0.4286 for sand 1 and 0.5714 for
                    ' sand 2, giving 0.4286 × 1.8 + 0.5714 × 3.2 = 2.6.
                    Sable(1).Mf_prop = 1 - .Mf_prop
                    ' The same Mf_prop values later split Beton.S_Vs between the two sands.
                    rtf.WriteString("Le mélange des 2 sables sera composé de " & (.Mf_prop * 100).ToString("#0.00") & " % de sable n°1 et de " & (Sable(1).Mf_prop * 100).ToString("#0.00") & " % de sable n°2.") : rtf.NewLine()

                    'Ajout d'une courbe granulo correspondant au mélange des sables
                    'On cumule les 2 courbes
                    'D'abord on agrège les disponibilités au tamis
                    '
                    Dim SableTempo As New clsSable
                    ' The blended sand starts from sand 1's sieve availability. The loop below
                    ' switches on any sieve that sand 2 has and sand 1 lacks.
                    SableTempo.Disponibilite_Tamis = .Disponibilite_Tamis
                    ' Only keys already present in sand 1's map can be switched on; sieves that
                    ' exist only in sand 2's map are not added.
                    For Each kvp As KeyValuePair(Of Double, Boolean) In Sable(1).Disponibilite_Tamis
                        If SableTempo.Disponibilite_Tamis.ContainsKey(kvp.Key) _
                        AndAlso SableTempo.Disponibilite_Tamis(kvp.Key) = False _
                        AndAlso Sable(1).Disponibilite_Tamis(kvp.Key) = True Then
                            SableTempo.Disponibilite_Tamis(kvp.Key) = True
                        End If
                    Next kvp
                    '
                    SableTempo.TamisatCumule_Pourcent.Clear()
                    ' The counters act as flags. Each one is set to 100 once the matching sand
                    ' reaches 100 % passing at some sieve.
                    Dim Compteur1 As Integer = 0
                    Dim Compteur2 As Integer = 0
                    For Each kvp As KeyValuePair(Of Double, Boolean) In SableTempo.Disponibilite_Tamis
                        ' Once a sand has reached 100 %, a later 0 is replaced by 100 in that
                        ' sand's own data. This keeps its curve at 100 % on larger sieves,
                        ' following the enumeration order of the availability map.
                        If .TamisatCumule_Pourcent(kvp.Key) = 0 And Compteur1 = 100 Then .TamisatCumule_Pourcent(kvp.Key) = 100
                        If Sable(1).TamisatCumule_Pourcent(kvp.Key) = 0 And Compteur2 = 100 Then Sable(1).TamisatCumule_Pourcent(kvp.Key) = 100
                        ' Each blended value is the weighted sum of the two curves, e.g. 0.4286 ×
                        ' 60 % + 0.5714 × 80 % = 71.4 % at one sieve.
                        Dim tamisatTempo As Double = .Mf_prop * .TamisatCumule_Pourcent(kvp.Key) + Sable(1).Mf_prop * Sable(1).TamisatCumule_Pourcent(kvp.Key)
                        SableTempo.TamisatCumule_Pourcent.Add(kvp.Key, tamisatTempo)
                        ' The flags are raised after the blend for the current sieve, so the
                        ' fill-in starts with the next sieve.
                        If .TamisatCumule_Pourcent(kvp.Key) = 100 Then Compteur1 = 100
                        If Sable(1).TamisatCumule_Pourcent(kvp.Key) = 100 Then Compteur2 = 100
                    Next kvp
                    ' The measurement choice is set to 4 on the blended entry.
                    SableTempo.Choix_mesureGranulo = 4
                    ' The blend is appended at index 2; later sections address sands through
                    ' Beton.NbSable and indices 0 and 1, so this entry is used only by the chart
                    ' below.
                    Sable.Add(SableTempo)
                    '
                    'Affichage de la courbe granulo du sable mélangé
                    Try
                        Dim imgb As Image = My.Resources.Test700x400

                        Dim oGraphicsImgB As Graphics = Graphics.FromImage(imgb)
                        ' Index 2 selects the blended sand just added to the list.
                        Call Affichage_CourbeGranulo(oGraphicsImgB, 2, 1, 2, True)

                        imgb.Save(IO.Path.Combine(Directory.GetCurrentDirectory().ToString, "test1.bmp"))
                        oGraphicsImgB.Dispose()
                        rtf.InsertImage(imgb)
                        rtf.NewLine()
                        My.Computer.FileSystem.DeleteFile(Directory.GetCurrentDirectory().ToString & "\test1.bmp")

                        '---------------------------fin intégration image courbe granulo sable mélangé------------------------------

                    Catch ex As System.Exception
                        msg = "Le logiciel n'a pas pu charger l'image de la courbe granulométrique du sable composé." _
                        & Environment.NewLine _
                        & "Erreur: " & ex.Message _
                        & Environment.NewLine & ex.StackTrace
                        MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                End With
            Else
                ' Two sands were requested but fewer than two are loaded. The mismatch is shown
                ' with the actual count and the calculation stops.
                MessageBox.Show("Pb sur nombre de sables: beton.nbsable = 2 et sable.count = " & Sable.Count.ToString("#0"), "Sub Formulation_DreuxGorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                rtf.WriteEndGroup()
                Verif = False
                Exit Sub
            End If
        End If


        'Boucle de calcul sur le nb gravillon
        If Gravillon.Count = 2 Then
            ' The plural heading is used only for exactly two gravels.
            msg = " - Caractéristiques des gravillons"
        Else
            msg = " - Caractéristiques du gravillon"
        End If
        rtf.InsertTab()
        rtf.FontSize = 10 : rtf.Italic = True : NumParagraphe += 1 : rtf.WriteString("2 - 2 . " & NumParagraphe.ToString & msg) : rtf.Italic = False : rtf.FontSize = 9 : rtf.NewLine()
        With Gravillon
            ' Unlike the sand loop, this one follows Gravillon.Count rather than
            ' Beton.NbGravillon.
            For k = 1 To .Count
                ' Caract gravillons
                rtf.NewLine()
                rtf.Underline = True : rtf.WriteString("Gravillon n°" & k.ToString & " :") : rtf.Underline = False : rtf.NewLine()
                With .Item(k - 1)
                    rtf.WriteString("  - Identité : " & .NomGravillon.ToString) : rtf.NewLine()
                    ' Both bounds of the gravel class are printed with no decimals.
                    rtf.WriteString("  - Classe granulaire : " & .dg.ToString("#0") & " / " & .Dmg.ToString("#0")) : rtf.NewLine()
                    rtf.WriteString("  - Qualité : ")
                    ' The quality code 1–4 is the same one that chose the Kdg row earlier, here
                    ' mapped to its descriptive text.
                    Select Case .Qualite
                        Case 1
                            msg = "Caractéristiques indicées A suivant NF EN 12620 + A1 ( = Excellente suivant Dreux-Gorisse)"
                        Case 2
                            msg = "Caractéristiques indicées B suivant NF EN 12620 + A1 ( = Bonne suivant Dreux-Gorisse)"
                        Case 3
                            msg = "Caractéristiques indicées C suivant NF EN 12620 + A1 ( = Courante suivant Dreux-Gorisse)"
                        Case 4
                            msg = "Caractéristiques indicées D suivant NF EN 12620 + A1 ( = Passable suivant Dreux-Gorisse)"
                    End Select
                    rtf.WriteString(msg) : rtf.NewLine()
                    rtf.WriteString("  - Type de granulat : ")
                    Select Case .Forme
                        Case 1
                            msg = "concassé."
                        Case 2
                            msg = "roulé"
                    End Select
                    rtf.WriteString(msg) : rtf.NewLine()
                    rtf.WriteString("  - Densité sèche : " & .Densite.ToString("#0.00") & " T/m3") : rtf.NewLine()
                    ' Moisture is shown only when the wet composition option is on.
                    If General.Beton.CompPondHumide Then
                        rtf.WriteString("  - Teneur en Humidité : " & (.Humidite * 100).ToString("#0.00") & " %") : rtf.NewLine()
                    End If

                    'Affichage de la courbe granulométrique des gravillons avec le tamisat cumulé en %
                    Try
                        Dim imgg As Image = My.Resources.Test700x400

                        Dim oGraphicsImgG As Graphics = Graphics.FromImage(imgg)
                        ' The second argument set to 2 selects gravels in the chart routine, and k
                        ' − 1 selects the one being described.
                        Call Affichage_CourbeGranulo(oGraphicsImgG, 2, 2, k - 1, True)

                        imgg.Save(IO.Path.Combine(Directory.GetCurrentDirectory().ToString, "test1.bmp"))
                        oGraphicsImgG.Dispose()
                        rtf.InsertImage(imgg)
                        rtf.NewLine()
                        My.Computer.FileSystem.DeleteFile(Directory.GetCurrentDirectory().ToString & "\test1.bmp")

                        '---------------------------fin intégration image courbe granulo gravillon------------------------------

                    Catch ex As System.Exception
                        msg = "Le logiciel n'a pas pu charger l'image de la courbe granulométrique du gravillon n°" & k.ToString & "." _
                        & Environment.NewLine _
                        & "Erreur: " & ex.Message _
                        & Environment.NewLine & ex.StackTrace
                        MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                End With
            Next
        End With
        'Détermination du mélange granulaire sable + gravillon suivant méthode Dreux Gorsisse
        rtf.InsertTab()
        ' The next subsection number follows however many sand and gravel subsections were
        ' written.
        rtf.FontSize = 10 : rtf.Italic = True : NumParagraphe += 1 : rtf.WriteString("2 - 2 . " & NumParagraphe.ToString & " - Composition du mélange de granulats sable + gravillon") : rtf.Italic = False : rtf.FontSize = 9 : rtf.NewLine()
        rtf.NewLine()
        rtf.Underline = True : rtf.WriteString("Détermination de la droite brisée de référence OAB pour le mélange granulaire :") : rtf.Underline = False : rtf.NewLine()
        ' The group is closed before the OAB routine writes its own output, and reopened right
        ' after the call.
        rtf.WriteEndGroup()
        ' Verif is passed by reference here, and its value is checked only after the combined
        ' grading chart below.
        DroitebriseeOAB_DreuxGorisse(Verif, rtf)

        ' This second group is closed either by the abort branch below or by the final
        ' WriteEndGroup.
        rtf.WriteStartGroup()
        rtf.FontSize = 12 : rtf.FontSize = 9 : rtf.Underline = True : rtf.WriteString("Affichage de la composition du mélange granulaire Sable(s) + Gravillon(s) :") : rtf.Underline = False : rtf.NewLine()
        'Affichage de la composition granulaire
        'Courbe Granuolmétrique en %
        Try
            Dim imgt As Image = My.Resources.Test700x400

            Dim oGraphicsImgt As Graphics = Graphics.FromImage(imgt)
            ' Here Verif is passed where the earlier chart calls passed True.
            Call Affichage_CourbeGranulo(oGraphicsImgt, 2, 3, 0, Verif)

            imgt.Save(IO.Path.Combine(Directory.GetCurrentDirectory().ToString, "test1.bmp"))
            oGraphicsImgt.Dispose()
            rtf.InsertImage(imgt)
            rtf.NewLine()
            My.Computer.FileSystem.DeleteFile(Directory.GetCurrentDirectory().ToString & "\test1.bmp")

        Catch ex As System.Exception
            msg = "Le logiciel n'a pas pu charger l'image de la composition granulaire." _
            & Environment.NewLine _
            & "Erreur: " & ex.Message _
            & Environment.NewLine & ex.StackTrace
            MessageBox.Show(msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        ' DroitebriseeOAB_DreuxGorisse can set Verif to False to abandon the procedure. The group
        ' reopened above is then closed and the sub exits with Verif False, so the caller stops.
        If Verif = False Then ' Abandon procédure  voir Function DroitebriseeOAB
            rtf.WriteEndGroup() 'Fin du groupe 1 pour l'affichage de la courbe granulo.
            Exit Sub
        Else
            ' On success Verif is confirmed True for the caller, even if it came in False.
            Verif = True
        End If
        '
        rtf.WriteString("La répartition en % entre le Sable et le Gravillon est la suivante :") : rtf.NewLine()
        With Beton

            ' With one sand, the whole sand share from the OAB step goes to it.
            If .NbSable = 1 Then
                Sable(0).S_Vs = .S_Vs
                rtf.WriteString("  - Sable : " & Sable(0).S_Vs.ToString("#0") & " % du volume global de la composition granulaire.") : rtf.NewLine()
            Else
                ' With two sands, the share is split by Mf_prop with flooring, and sand 2 takes
                ' the remainder so the total stays unchanged. For example, S_Vs 38 with Mf_prop
                ' 0.4286 gives 16 and 22.
                Sable(0).S_Vs = CInt(Math.Floor(Sable.Item(0).Mf_prop * .S_Vs))
                Sable(1).S_Vs = .S_Vs - Sable(0).S_Vs
                rtf.WriteString("  ▸ % Total de Sable dans la composition granulaire du béton : " & Beton.S_Vs.ToString("#0") & " %" & " avec la répartition suivante :") : rtf.NewLine()
                rtf.WriteString("       - Sable n°1 : " & Sable(0).S_Vs.ToString("#0") & " % du volume global de la composition granulaire.") : rtf.NewLine()
                rtf.WriteString("       - Sable n°2 : " & Sable(1).S_Vs.ToString("#0") & " % du volume global de la composition granulaire.") : rtf.NewLine()
            End If
            If .NbGravillon = 1 Then
                ' The gravel shares are read from G_Vg; nothing in this sub assigns them.
                rtf.WriteString("  - Gravillon : " & Gravillon(0).G_Vg.ToString("#0") & " % du volume global de la composition granulaire.") : rtf.NewLine()
            Else
                ' The total gravel share shown is 100 − S_Vs, not the sum of the G_Vg values
                ' printed below it.
                rtf.WriteString("  ▸ % Total de Gravillon dans la composition granulaire du béton : " & (100 - Beton.S_Vs).ToString("#0") & " %" & " avec la répartition suivante :") : rtf.NewLine()
                rtf.WriteString("       - Gravillon n°1 : " & Gravillon(0).G_Vg.ToString("#0") & " % du volume global de la composition granulaire.") : rtf.NewLine()
                rtf.WriteString("       - Gravillon n°2 : " & Gravillon(1).G_Vg.ToString("#0") & " % du volume global de la composition granulaire.") : rtf.NewLine()
            End If
        End With
        ' Calcul du coefficient de compacité mélange granulaire
        ' ------------------------------    REPARTITION VOLUMIQUE DE LA FORMULATION     ------------------------
        rtf.FontSize = 12 : rtf.NewLine()
        rtf.Bold = True : rtf.Underline = True
        rtf.WriteString("3 - Répartition volumique de la formulation")
        rtf.Bold = False : rtf.Underline = False : rtf.FontSize = 9 : rtf.NewLine()
        rtf.NewLine()
        'Calculs volumiques (sauf granulats)
        'coefficient de compacité
        Compacite(DmgMax, Gamma)
        ' Gamma is not assigned before the Compacite call on the line above and is printed
        ' straight after it, for rounded aggregates and based on DmgMax.
        rtf.WriteString("Coefficient de compacité : " & "γ =" & Gamma.ToString("#0.000") & " pour des granulats roulés.") : rtf.NewLine()
        '
        'Cas des granulats concassés
        'Correction suivant le pourcentage de concassés
        '
        If (Beton.NbSable = 1 And Sable(0).Forme = 1) OrElse (Beton.NbSable = 2 AndAlso (Sable(0).Forme = 1 OrElse Sable(1).Forme = 1)) Then
            ' A crushed sand lowers compactness only together with a crushed gravel. Crushed sand
            ' with rounded gravels falls through and leaves γ unchanged.
            If (Beton.NbGravillon = 1 And Gravillon(0).Forme = 1) OrElse (Beton.NbGravillon = 2 AndAlso (Gravillon(0).Forme = 1 OrElse Gravillon(1).Forme = 1)) Then
                ' Crushed sand and crushed gravel reduce γ by 0.03, e.g. 0.825 → 0.795.
                Gamma = Gamma - 0.03
                rtf.WriteString("Coefficient de compacité corrigé par Sable concassé et Gravillon concassé par un coefficient " & "égal à " & "-0,03 soit γ = " & Gamma.ToString("#0.000")) : rtf.NewLine()
            End If
        Else
            If (Beton.NbGravillon = 1 And Gravillon(0).Forme = 1) OrElse (Beton.NbGravillon = 2 AndAlso (Gravillon(0).Forme = 1 OrElse Gravillon(1).Forme = 1)) Then
                ' Rounded sand with crushed gravel reduces γ by only 0.01.
                Gamma = Gamma - 0.01
                rtf.WriteString("Coefficient de compacité corrigé par Sable roulé et Gravillon concassé par un coefficient " & "égal à " & "-0,01 soit γ = " & Gamma.ToString("#0.000")) : rtf.NewLine()
            End If
        End If
        'Calcul du volume de ciment
        '
        With Beton
            ' The cement volume in litres is the mass divided by the density, e.g. 350 / 3.10 =
            ' 112.9 L.
            VolCiment = .C / .Ciment.Densite
            rtf.WriteString("Volume du ciment = Vc (= quantité de ciment / densité ciment) : Vc =" & .C.ToString("#0") & " /  " & .Ciment.Densite.ToString("#0.00") & " =  " & VolCiment.ToString("#0.00") & " L (= dm3) ") : rtf.NewLine()
            '
            'Calcul du volume global de tous les granulats
            '
            VolGranulats = 1000 * Gamma - VolCiment
            ' Vag was just computed as 1000 × γ − Vc, e.g. 1000 × 0.795 − 112.9 = 682.1 L for all
            ' aggregates.
            rtf.WriteString("Volume absolu de l'ensemble des granulats :") : rtf.NewLine()
            rtf.WriteString("Vag = 1000.γ - Vc") : rtf.NewLine()
            rtf.WriteString("Vag = " & VolGranulats.ToString("#0.00") & " L (= dm3) avec la répartition suivante :") : rtf.NewLine()
            'Répartition volume sable 1
            Sable.Item(0).Vol = CInt(Math.Floor(Sable.Item(0).S_Vs * VolGranulats / 100))
            rtf.WriteString("   - Sable n° 1 : " & Sable(0).S_Vs.ToString("#0") & " % du volume global Vag soit " & Sable(0).Vol.ToString("#0") & " L (= dm3) ") : rtf.NewLine()
            'Répartition volume sable 2
            If Beton.NbSable = 2 Then
                ' The second sand's volume comes from its own S_Vs share set earlier.
                Sable(1).Vol = CInt(Math.Floor(Sable.Item(1).S_Vs * VolGranulats / 100))
                rtf.WriteString("   - Sable n° 2 : " & Sable(1).S_Vs.ToString("#0") & " % du volume global Vag soit " & Sable(1).Vol.ToString("#0") & " L (= dm3) ") : rtf.NewLine()
            End If
            'Répartition volume gravillon 1
            Gravillon(0).Vol = CInt(Math.Floor(Gravillon(0).G_Vg * VolGranulats / 100))
            ' The gravel volume uses its G_Vg share of Vag, floored like the sands.
            rtf.WriteString("   - Gravillon n° 1 : " & Gravillon(0).G_Vg.ToString("#0") & " % du volume global Vag soit " & Gravillon(0).Vol.ToString("#0") & " L (= dm3) ") : rtf.NewLine()

            'Répartition volume gravillon 2
            If Beton.NbGravillon = 2 Then

                ' The second gravel is handled only when Beton.NbGravillon is 2.
                Gravillon(1).Vol = CInt(Math.Floor(Gravillon(1).G_Vg * VolGranulats / 100))
                rtf.WriteString("   - Gravillon n° 2 : " & Gravillon(1).G_Vg.ToString("#0") & " % du volume global Vag soit " & Gravillon(1).Vol.ToString("#0") & " L (= dm3) ") : rtf.NewLine()

            End If

            '
            'Volume eau repris dans le calcul pondéral
            '
            rtf.WriteString("Volume d'eau : " & .Eau.ToString("#0") & " L (= dm3) ") : rtf.NewLine()

        End With
        ' Calcul pondéral des constituants suivant la formule Dreux-Gorisse
        '
        rtf.FontSize = 12 : rtf.NewLine()
        rtf.Bold = True : rtf.Underline = True
        rtf.WriteString("4 - Répartition pondérale de la formulation")
        rtf.Bold = False : rtf.FontSize = 11 : rtf.NewLine()
        rtf.NewLine()
        rtf.WriteString("4 - 1  Dosage en matériaux sec")
        rtf.Underline = False : rtf.FontSize = 9 : rtf.NewLine()
        rtf.NewLine()
        'Calcul des masses par granulat
        '
        ' Calcul masse sable 1 + Stockage des données (.Sable.masse, ....volume, etc...) dans la classe correspondante
        '
        With Sable
            With .Item(0)
                rtf.WriteString("Sable n° 1 : ") : rtf.NewLine()
                rtf.WriteString("  - Densité : " & .Densite.ToString("#0.00") & " kg/L ") : rtf.NewLine()
                ' The density is in kg/L, so litres × density gives kg, truncated, e.g. 259 × 2.60
                ' = 673.4 → 673 kg. The stored Masse feeds the totals and the wet section.
                .Masse = CInt(Math.Truncate(.Vol * .Densite))
                rtf.WriteString("  - Masse : " & .Masse.ToString("#0") & " kg ") : rtf.NewLine()
            End With
            ' Calcul masse sable 2
            If Beton.NbSable = 2 Then
                With .Item(1)
                    rtf.WriteString("Sable n° 2 : ") : rtf.NewLine()
                    rtf.WriteString("  - Densité : " & .Densite.ToString("#0.00") & " kg/L ") : rtf.NewLine()
                    ' The same truncation is applied to the second sand.
                    .Masse = CInt(Math.Truncate(.Vol * .Densite))
                    rtf.WriteString("  - Masse : " & .Masse.ToString("#0") & " kg ") : rtf.NewLine()
                End With
            End If
        End With
        '
        'Sans tenir compte des fines de la pate
        '
        With Gravillon
            With .Item(0)
                rtf.WriteString("Gravillon n° 1 : ") : rtf.NewLine()
                rtf.WriteString("  - Densité : " & .Densite.ToString("#0.00") & " kg/L ") : rtf.NewLine()
                ' The same volume × density rule is applied to each gravel.
                .Masse = CInt(Math.Truncate(.Vol * .Densite))

                rtf.WriteString("  - Masse : " & .Masse.ToString("#0") & " kg ") : rtf.NewLine()
            End With
            If Beton.NbGravillon = 2 Then
                With .Item(1)
                    rtf.WriteString("Gravillon n° 2 : ") : rtf.NewLine()
                    rtf.WriteString("  - Densité : " & .Densite.ToString("#0.00") & " kg/L ") : rtf.NewLine()
                    ' The second gravel mass, computed only when two are declared.
                    .Masse = CInt(Math.Truncate(.Vol * .Densite))
                    rtf.WriteString("  - Masse : " & .Masse.ToString("#0") & " kg ") : rtf.NewLine()
                End With
            End If
        End With
        'Composition pondérale (non intégrée les fines de la pate)
        '
        Doubl = 0 'Masse totale sèche de la composition
        rtf.NewLine()
        rtf.Underline = True : rtf.WriteString("Composition pondérale matériaux secs : ") : rtf.Underline = False : rtf.NewLine()
        With Beton
            ' .C and .Eau are concatenated directly, so they print without a format string.
            rtf.WriteString("  - Ciment : " & .C & " kg.") : rtf.NewLine()
            rtf.WriteString("  - Eau : " & .Eau & " L.") : rtf.NewLine()
            rtf.WriteString("  - Sable n°1 : " & Sable(0).Masse.ToString("#0") & " kg.") : rtf.NewLine()
            ' The running total starts from cement + water + sand 1, so the "dry" total still
            ' includes the mixing water.
            Doubl = .C + .Eau + Sable(0).Masse
            '
            If .NbSable = 2 Then
                rtf.WriteString("  - Sable n°2 : " & Sable(1).Masse.ToString("#0") & " kg.") : rtf.NewLine()
                Doubl = Doubl + Sable(1).Masse
            End If
            '
            rtf.WriteString("  - Gravillon n°1 : " & Gravillon(0).Masse.ToString("#0") & " kg.") : rtf.NewLine()
            ' The gravel masses are added in the same order as they are printed.
            Doubl = Doubl + Gravillon(0).Masse
            If .NbGravillon = 2 Then
                rtf.WriteString("  - Gravillon n°2 : " & Gravillon(1).Masse.ToString("#0") & " kg.") : rtf.NewLine()
                Doubl = Doubl + Gravillon(1).Masse
            End If
        End With

        ' Doubl now holds the full total; it is printed with no decimals.
        rtf.WriteString("--------------------------------------") : rtf.NewLine()
        '
        rtf.WriteString("Total Général : " & Doubl.ToString("#0") & " kg.") : rtf.NewLine()
        ' composition pondérale humide de la formulation
        If General.Beton.CompPondHumide Then
            ' Section 4-2 is produced only when the wet composition option is set, and it also
            ' permanently lowers Beton.Eau.
            rtf.NewLine()
            rtf.Underline = True : rtf.FontSize = 11
            rtf.WriteString("4 - 2  Dosage en matériaux humide") : rtf.Underline = False : rtf.FontSize = 9 : rtf.NewLine()
            rtf.NewLine()
            'Calcul des masses humide par granulat
            '
            '---------------------------------------
            'Calcul masse sable 1
            Dim TeneurEau As Double, TeneurEauSable As Double, TeneurEauGravillon As Double
            With Sable
                With .Item(0)
                    rtf.WriteString("Sable n° 1 : ") : rtf.NewLine()
                    rtf.WriteString("  - Teneur en eau : " & (.Humidite * 100).ToString("#0.00") & " %.") : rtf.NewLine()
                    rtf.WriteString("  - Apport en eau à la masse de sable : " & (.Masse * .Humidite).ToString("#0.0") & " kg.") : rtf.NewLine()
                    ' The wet mass adds the moisture carried by the dry mass, truncated, e.g. 673
                    ' × (1 + 0.04) = 699.9 → 699 kg.
                    .MasseHumide = CInt(Math.Truncate(.Masse + (.Masse * .Humidite)))
                    rtf.WriteString("  - Masse totale du sable humide : " & .MasseHumide.ToString("#0") & " kg ") : rtf.NewLine()
                End With
                'Calcul masse sable 2
                If Beton.NbSable = 2 Then
                    With .Item(1)
                        rtf.WriteString("Sable n° 2 : ") : rtf.NewLine()
                        rtf.WriteString("  - Teneur en eau : " & (.Humidite * 100).ToString("#0.00") & " %.") : rtf.NewLine()
                        rtf.WriteString("  - Apport en eau à la masse de sable : " & (.Masse * .Humidite).ToString("#0.0") & " kg.") : rtf.NewLine()
                        ' The same moisture rule is applied to the second sand.
                        .MasseHumide = CInt(Math.Truncate(.Masse + (.Masse * .Humidite)))
                        rtf.WriteString("  - Masse totale du sable humide : " & .MasseHumide.ToString("#0") & " kg ") : rtf.NewLine()
                    End With
                End If
            End With
            '------------------------------
            'Gravillons
            '
            With Gravillon
                'Calcul masse gravillon 1
                With .Item(0)
                    rtf.WriteString("Gravillon n° 1 : ") : rtf.NewLine()
                    rtf.WriteString("  - Teneur en eau : " & (.Humidite * 100).ToString("#0.00") & " %.") : rtf.NewLine()
                    rtf.WriteString("  - Apport en eau à la masse de Gravillon : " & (.Masse * .Humidite).ToString("#0.0") & " kg.") : rtf.NewLine()
                    ' Gravels follow the same rule; their moisture water is summed separately
                    ' below.
                    .MasseHumide = CInt(Math.Truncate(.Masse + (.Masse * .Humidite)))
                    rtf.WriteString("  - Masse totale du Gravillon humide : " & .MasseHumide.ToString("#0") & " kg ") : rtf.NewLine()
                End With
                'Calcul masse gravillon 2
                If Beton.NbGravillon = 2 Then
                    With .Item(1)
                        rtf.WriteString("Gravillon n° 2 : ") : rtf.NewLine()
                        rtf.WriteString("  - Teneur en eau : " & (.Humidite * 100).ToString("#0.00") & " %.") : rtf.NewLine()
                        rtf.WriteString("  - Apport en eau à la masse de Gravillon : " & (.Masse * .Humidite).ToString("#0.0") & " kg.") : rtf.NewLine()
                        .MasseHumide = CInt(Math.Truncate(.Masse + (.Masse * .Humidite)))
                        rtf.WriteString("  - Masse totale du Gravillon humide : " & .MasseHumide.ToString("#0") & " kg ") : rtf.NewLine()
                    End With
                End If
            End With
            '------------------------------
            TeneurEauSable = 0
            ' Both accumulators restart at 0 so that they hold only this formulation's moisture
            ' water.
            TeneurEauGravillon = 0
            ' Calcul des masses humides de l'eau en déduisant l'eau des granulats humides
            rtf.WriteString("Eau : ") : rtf.NewLine()
            ' Calcul de la composition pondérale humide des matériaux
            rtf.WriteString("  - Correction sur la quantité d'eau totale : ") : rtf.NewLine()
            rtf.WriteString("  - Quantité d'eau apportée par le sable : ")

            ' Only the declared sands are summed, so the blended entry at index 2 is never
            ' included.
            For k = 1 To Beton.NbSable
                With Sable.Item(k - 1)
                    TeneurEauSable = TeneurEauSable + (.Masse * .Humidite)
                End With
            Next
            ' The moisture water is shown in litres, treating 1 kg of water as 1 L.
            rtf.WriteString(TeneurEauSable.ToString("#0.0") & " L.") : rtf.NewLine()
            '
            rtf.WriteString("  - Quantité d'eau apportée par le gravillon : ")
            ' The gravel moisture water is summed over Beton.NbGravillon entries.
            For k = 1 To Beton.NbGravillon
                With Gravillon.Item(k - 1)
                    TeneurEauGravillon = TeneurEauGravillon + (.Masse * .Humidite)
                End With
            Next
            rtf.WriteString(TeneurEauGravillon.ToString("#0.0") & " L.") : rtf.NewLine()
            '----------------------------------------------------
            Beton.Eau = CInt(Math.Floor(Beton.Eau - TeneurEauGravillon - TeneurEauSable))
            ' The previous line overwrote Beton.Eau with the added water net of the aggregates'
            ' moisture, floored, e.g. 196 − 26.9 − 10.0 = 159.1 → 159 L. TeneurEau is cleared here
            ' because it is reused below as the wet total.
            TeneurEau = 0
            ' The corrected water is already a whole number, so the "#0.0" format always shows .0.
            rtf.WriteString("  - Quantité d'eau après correction : " & Beton.Eau.ToString("#0.0") & " L.") : rtf.NewLine()
            '
            'Composition pondérale Humide des constituants
            rtf.NewLine()
            rtf.Underline = True : rtf.WriteString("Composition pondérale humide : ") : rtf.Underline = False : rtf.NewLine()
            With Beton
                rtf.WriteString("  - Ciment : " & CStr(.C) & " kg.") : rtf.NewLine()
                rtf.WriteString("  - Eau : " & CStr(.Eau) & " L.") : rtf.NewLine()
                rtf.WriteString("  - Sable n°1 : " & Sable(0).MasseHumide.ToString("#0") & " kg.") : rtf.NewLine()
                ' The wet total sums cement, corrected water and the wet aggregate masses.
                TeneurEau = .C + .Eau + Sable(0).MasseHumide
                If .NbSable = 2 Then
                    rtf.WriteString("  - Sable n°2 : " & Sable(1).MasseHumide.ToString("#0") & " kg.") : rtf.NewLine()
                    TeneurEau = TeneurEau + Sable(1).MasseHumide
                End If
                '
                rtf.WriteString("  - Gravillon n°1 : " & Gravillon(0).MasseHumide.ToString("#0") & " kg.") : rtf.NewLine()
                TeneurEau = TeneurEau + Gravillon(0).MasseHumide
                If .NbGravillon = 2 Then
                    rtf.WriteString("  - Gravillon n°2 : " & Gravillon(1).MasseHumide.ToString("#0") & " kg.") : rtf.NewLine()
                    TeneurEau = TeneurEau + Gravillon(1).MasseHumide
                End If
            End With
            rtf.WriteString("--------------------------------------") : rtf.NewLine()
            ' The wet total printed as a whole number of kg.
            rtf.WriteString("Total Général : " & TeneurEau.ToString("#0") & " kg.") : rtf.NewLine()
        End If

        'Affichage des avertissements
        '
        rtf.FontSize = 12
        rtf.NewLine()
        rtf.Underline = True : rtf.Bold = True
        rtf.WriteString("5 - Avertissements") : rtf.Underline = False : rtf.Bold = False
        rtf.FontSize = 9 : rtf.NewLine()
        rtf.NewLine()
        ' This reads the whole shared list, so any warnings present before this sub ran are listed
        ' too.
        If Aff.msg_Avertiss.Count = 0 Then
            rtf.WriteString("Aucun avertissement.") : rtf.NewLine()
        Else
            With Aff
                ' The warnings are printed in the order they were added, one per line.
                For k = 1 To .msg_Avertiss.Count
                    rtf.WriteString(.msg_Avertiss(k - 1).ToString) : rtf.NewLine()
                Next
            End With
        End If
        ' This closes the group reopened after the OAB step, so the group is balanced on the
        ' normal path too.
        rtf.WriteEndGroup()
    End Sub
End Module
