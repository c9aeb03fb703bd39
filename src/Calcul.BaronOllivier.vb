' Builds the Baron–Ollivier mix design report into an RTF writer in one pass over the shared
' General state. It derives effective water and air, the target strength and the minimum binder,
' then hands off to the EN 206 checks and the optimal-fines routine. Next it describes the sands
' and gravels, blending two sands to a target fineness modulus, and calls the OAB grading-line
' routine. Finally it turns volume shares into litres and kilograms, optionally corrects for
' aggregate moisture, checks the fines volume and lists the warnings. Values written back to
' General.Beton, General.Sable and General.Gravillon (Eau, Air, C, Vol, Masse, S_Vs, Mf_prop, an
' appended composed sand) feed the later steps, so their order matters.
Imports LaboBeton.General
Imports To_Rtf

Partial Module Calcul

    ''' <summary>
    ''' Writes sections 2 to 7 of the report. Verif is ByRef: it is set False at the sand-count
    ''' guards and at the unreachable-mfCible checks, and it stays False when the grading-line
    ''' routine sends it back so. In each of those cases the method closes its open RTF group and
    ''' returns early. Running the method also changes General.Beton.Eau, Air and C and the
    ''' aggregate Vol, Masse and MasseHumide values. In the two-sand case it adds a composed sand to
    ''' General.Sable, so running it twice on the same data does not give the same state.
    ''' </summary>
    Public Sub Formulation_BaronOllivier(ByRef rtf As RtfAnsiTextWriter, ByRef Verif As Boolean)

        ' The True start value is overwritten before first use. After the slump and delay steps it
        ' marks that a superplasticiser is needed (class 4, chosen or reached through the delay
        ' raise). It then selects k4 = 0.95 when no plasticiser is declared.
        Dim Avertiss As Boolean = True
        ' Holds 2 while all scanned aggregates are rolled and 1 as soon as one has Forme 1
        ' (crushed). It selects the k2 factor below.
        Dim Coef_Dreux As Double
        ' ep is also passed to Calcul_Volume_Optimal_Fines and drives the Kg table, so it must be
        ' set before both.
        Dim ep As Double ' epsilon ou Dmg dans les calculs
        Dim k As Double ' correction de Dmg
        Dim l As Double ' correction de type de granulat
        Dim m As Double ' correction de température
        Dim n As Double ' correction d'adjuvant réducteur
        Dim f As Double
        Dim Kg As Double
        Dim Kv As Double
        Dim msg As String
        ' Starts at 0 and is passed to the addition-verification routines. Later, the plasticiser
        ' mass and volume are based on C while Q_Add is 0 and on Q_Add otherwise.
        Dim Q_Add As Integer = 0
        ' s is passed to Calcul_Volume_Optimal_Fines and read afterwards as the optimal fines
        ' volume in L/m3. It sets the segregation floor, the facing ceiling and the addition
        ' top-up target.
        Dim s As Double
        ' Vmin_Segreg and V_parement are derived from s as 85 % and 115 % of it, floored. Section
        ' 6 compares the final fines volume with both.
        Dim Vmin_Segreg As Double
        Dim V_parement As Double

        ' The group opened here is closed before the writer is handed to the EN 206 verification,
        ' optimal-fines, grading-line and volume-chapter routines, and reopened after each. Every
        ' early return also closes it first.
        rtf.WriteStartGroup()
        rtf.FontSize = 12
        rtf.NewLine()
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString("2 - Eléments de formulation Eau - Liant - Fines - Adjuvant")
        rtf.Bold = False
        rtf.FontSize = 11
        rtf.NewLine()
        rtf.NewLine()

        rtf.WriteString("2 - 1 : Dosage en eau efficace et teneur prévisible en air")
        rtf.Underline = False
        rtf.FontSize = 9
        rtf.NewLine()
        rtf.NewLine()

        With General.Beton

            rtf.WriteString("Le dosage en eau efficace (E) et la teneur prévisible en air (a) est calculée avec la prise en compte de différentes corrections.")
            rtf.NewLine()
            rtf.WriteString("Pour rappel, eau efficace (E) = eau introduite dans la bétonnière + eau totale apportée par granulats, adjuvants, etc. - eau absorbée par les pores des granulats")
            rtf.NewLine()

            Avertiss = False
            ' Base effective water and air in l/m3 by slump class 1 to 4. Class 4 shares the class
            ' 3 values but raises the superplasticiser flag. A class outside 1..4 leaves Eau and
            ' Air as they already were in General.Beton.
            Select Case .Slump
                Case 1
                    .Eau = 160 : .Air = 25 ' Valeur minimale Cl 1H
                Case 2
                    .Eau = 190 : .Air = 20 ' Valeur minimale Cl 2H/Cl 5T
                Case 3
                    .Eau = 210 : .Air = 15 ' Valeur minimale Cl 3H/Cl 5T
                Case 4
                    .Eau = 210 : .Air = 15 : Avertiss = True 'Valeur minimale Cl 4H/Cl 5T
            End Select
            ' msg is appended to the initial water/air line, so it must be set on both branches to
            ' avoid printing a leftover text.
            If Avertiss Then
                msg = " avec superplastifiant en raison du classement S4 en Affaissement."
            Else
                msg = String.Empty
            End If
            rtf.WriteString("Initial suivant ouvrabilité souhaité :  Eau (E) = ")
            rtf.Bold = True
            rtf.WriteString(.Eau.ToString("#0"))
            rtf.Bold = False
            rtf.WriteString(" (l/m3) et Air (a) = ")
            rtf.Bold = True
            rtf.WriteString(.Air.ToString("#0"))
            rtf.Bold = False
            rtf.WriteString(" (l/m3) " & msg)
            rtf.NewLine()

            ' With two gravels the larger Dmg governs. For example, 12.5 and 20 give ep = 20,
            ' which later gives k1 = 1.00.
            If .NbGravillon = 2 Then
                ep = Math.Max(Gravillon(0).Dmg, Gravillon(1).Dmg)
            Else
                ep = Gravillon(0).Dmg
            End If

            ' k1 is piecewise linear in ep and continuous at every break (1.35 up to 4 mm, 1.18 at
            ' 8, 1.05 at 16, 1.00 at 20, 0.95 at 25, 0.87 at 40, 0.78 from 80 mm). Cases are tried
            ' in order, so the first bound reached wins. Example: ep = 12.5 falls in the 16 mm
            ' case, giving 1.05 + 3.5 × 0.13 / 8 = 1.1069.
            Select Case ep
                Case Is <= 4 : k = 1.35
                Case Is <= 8 : k = 1.18 + (8 - ep) * 0.17 / 4
                Case Is <= 16 : k = 1.05 + (16 - ep) * 0.13 / 8
                Case Is <= 20 : k = 1.0 + (20 - ep) * 0.05 / 4
                Case Is <= 25 : k = 0.95 + (25 - ep) * 0.05 / 5
                Case Is <= 40 : k = 0.87 + (40 - ep) * 0.08 / 15
                Case Is <= 80 : k = 0.78 + (80 - ep) * 0.09 / 40
                Case Else : k = 0.78
            End Select

            rtf.WriteString("    - Modification n°1 si Dmax du granulat différent de 20mm sur les valeurs E et a :  k1 = " & k.ToString("#0.00"))
            rtf.NewLine()

            ' Gravels are scanned first, and the loop stops at the first crushed one. Only the
            ' first NbGravillon entries are looked at.
            Coef_Dreux = 2
            For I = 1 To .NbGravillon
                If Gravillon(I - 1).Forme = 1 Then
                    Coef_Dreux = 1
                    Exit For
                End If
            Next I

            ' Sands are checked only if no crushed gravel was found; one crushed grain of either
            ' kind is enough to switch k2.
            If Coef_Dreux = 2 Then
                For I = 1 To .NbSable
                    If Sable(I - 1).Forme = 1 Then Coef_Dreux = 1 : Exit For
                Next I
            End If

            ' With crushed aggregate, k2 = 1 + BaronCoefTabD; a setting of 0.10 gives k2 = 1.10,
            ' shown as 10.00 %. Rolled aggregate keeps k2 = 1 and no surcharge.
            Select Case Coef_Dreux
                Case 1
                    l = 1 + General.Aff.BaronCoefTabD
                    msg = " (granulats concassés - le coefficient de majoration est fixé à " & (General.Aff.BaronCoefTabD * 100).ToString("#0.00") & " %. Voir formulaire Configuration Onglet Méthode Baron-Ollivier pour le modifier)"
                Case 2
                    l = 1.0
                    msg = " (granulats roulés - Pas d'application de coefficient de majoration.)"
            End Select
            rtf.WriteString("    - Modification n°2 si emploi de granulats roulés ou concassés sur les valeurs E et a :  k2 = " & l.ToString("#0.00") & msg)
            rtf.NewLine()

            ' k3 rises piecewise linearly and continuously with the fresh concrete temperature:
            ' 0.94 at 5 °C or colder, 1.00 at 20 °C, 1.12 at 35 °C. Example: 28 °C gives 1.04 + 3
            ' × 0.04 / 5 = 1.064. k3 is applied to water only.
            Select Case .Temperature
                Case Is <= 5 : m = 0.94
                Case Is <= 10 : m = 0.94 + (.Temperature - 5) * 0.02 / 5
                Case Is <= 15 : m = 0.96 + (.Temperature - 10) * 0.02 / 5
                Case Is <= 20 : m = 0.98 + (.Temperature - 15) * 0.02 / 5
                Case Is <= 25 : m = 1.0 + (.Temperature - 20) * 0.04 / 5
                Case Is <= 30 : m = 1.04 + (.Temperature - 25) * 0.04 / 5
                Case Is <= 35 : m = 1.08 + (.Temperature - 30) * 0.04 / 5
            End Select
            rtf.WriteString("    - Modification n°3 suivant la température du béton frais sur la valeur de E :  k3 = " & m.ToString("#0.00") & " (température du béton = " & .Temperature.ToString("#0") & "°C)")
            rtf.NewLine()

            ' A delay of more than 30 minutes (Delai = 1) replaces Eau and Air with those of the
            ' next workability class; class 4 stays at 4. Slump itself is not changed, so Kv below
            ' still uses the original class. Classes 3 and 4 reach the superplasticiser flag here.
            Select Case .Delai
                Case 0
                    msg = " moins de 30 minutes = aucune modification"
                Case 1
                    msg = " plus de 30 minutes = élévation d'une classe d'ouvrabilité pour conserver le même affaissement"
                    Select Case .Slump
                        Case 1 'élévation à 2H
                            .Eau = 190 : .Air = 20
                        Case 2 ' élévation à 3H
                            .Eau = 210 : .Air = 15
                        Case 3 'élévation à 4H
                            .Eau = 210 : .Air = 15 : Avertiss = True
                        Case 4 'reste à 4H
                            .Eau = 210 : .Air = 15 : Avertiss = True
                    End Select
            End Select
            ' The flag is appended whatever the Delai value, so a class 4 mix shows it even with
            ' no delay.
            If Avertiss Then msg = msg & " + Superplastifiant"
            rtf.WriteString("    - Modification n°4 suivant conditions de transport et de mise en oeuvre : " & msg)
            rtf.NewLine()
            ' Only classes 1 and 2 get new Eau/Air values from the delay raise; for classes 3 and
            ' 4 the numbers are unchanged, so nothing is reprinted.
            If .Delai = 1 AndAlso .Slump < 3 Then
                rtf.InsertTab()
                rtf.WriteString("▸ Modification de la quantitée d'Eau et d'Air :  Eau (E) = " & .Eau.ToString("#0") & " (l/m3) et Air (a) = " & .Air.ToString("#0") & " (l/m3) ")
                rtf.NewLine()
            End If

            ' With a declared plasticiser, k4 = 1 − PlastifiantReduc; a reduction of 0.08 gives
            ' 0.920. This branch takes priority over the superplasticiser default of 0.95.
            If .Plastifiant Then
                n = 1 - .PlastifiantReduc
                rtf.WriteString("    - Modification n°5 : emploi d'un plastifiant avec un taux de minoration d'eau de " & (.PlastifiantReduc * 100).ToString("#0.0") & " % - k4 = ")
                rtf.Bold = True
                rtf.WriteString(n.ToString("#0.000"))
                rtf.Bold = False
                rtf.NewLine()
            Else
                If Avertiss Then
                    n = 0.95 ' superplastifiant pour béton classé 4H ou plus avec réduction de 5%
                    rtf.WriteString("    - Modification n°5 suivant emploi d'un adjuvant : emploi d'un superplastifiant - k4 = ")
                    rtf.Bold = True
                    rtf.WriteString(n.ToString("#0.000"))
                    rtf.Bold = False
                    rtf.NewLine()
                Else
                    'cas usuel cf. exemples-formulation 5.2.2 et 5.2.3.2 du Dreux p. 137-138
                    n = 1
                    rtf.WriteString("    - Modification n°5 suivant emploi d'un adjuvant : Sans objet - k4 = " & n.ToString("#0"))
                    rtf.NewLine()
                End If
            End If

            rtf.WriteString("Final : ")
            rtf.NewLine()
            ' The unmodified values are kept so the printed formula shows the base E and a that
            ' the factors were applied to.
            Dim sav_Air = .Air
            Dim sav_Eau = .Eau
            ' Water takes all four factors and air only k1·k2, and both are floored to whole
            ' litres. Example: E = 190, a = 20, k1 = 1.1069, k2 = k3 = k4 = 1 gives Eau =
            ' floor(210.3) = 210 and Air = floor(22.14) = 22.
            .Eau = Math.Floor(k * l * m * n * .Eau)
            .Air = Math.Floor(k * l * .Air)
            rtf.WriteString("Eau (E) = k1 . k2 . k3 . k4 . E = " & k.ToString("#0.00") & " . " & l.ToString("#0.00") & " . " & _
                            m.ToString("#0.00") & " . " & n.ToString("#0.00") & " . " & sav_Eau.ToString("#0") & " = ")
            rtf.Bold = True
            rtf.WriteString(.Eau.ToString("#0"))
            rtf.Bold = False
            rtf.WriteString(" l/m3")
            rtf.NewLine()
            rtf.WriteString("Air (a) = k1 . k2 . a = " & k.ToString("#0.00") & " . " & l.ToString("#0.00") & " . " & _
                            sav_Air.ToString("#0") & " = ")
            rtf.Bold = True
            rtf.WriteString(.Air.ToString("#0"))
            rtf.Bold = False
            rtf.WriteString(" l/m3")
            rtf.NewLine()
            rtf.NewLine()

            rtf.FontSize = 11
            rtf.Underline = True
            rtf.WriteString("2 - 2 : Valeurs des rapports E/C ou (C+kA)/(E+V) et résistance cible")
            rtf.Underline = False
            rtf.FontSize = 9
            rtf.NewLine()
            rtf.NewLine()

            rtf.WriteString("Les calculs sont réalisés suivant l'équation de Bolomey modifié, ci-dessous:")
            rtf.NewLine()
            ' The image shows the modified Bolomey equation that the binder formula further down
            ' rearranges.
            rtf.InsertImage(My.Resources.RésistanceMoyenne_BaronOllivier)
            rtf.NewLine()

            rtf.Bold = True
            rtf.WriteString("fm")
            rtf.Bold = False
            rtf.WriteString(" la classe vraie du ciment utilisé à 28 jours : ")
            rtf.Bold = True
            rtf.WriteString(General.Beton.Ciment.FcE.ToString("#"))
            rtf.Bold = False
            rtf.WriteString(" MPa")
            rtf.NewLine()

            ' The EN 206 strength check runs only when EN206 is above 0.1, inside the open group.
            If .EN206 > 0.1 Then
                Verif_Fck_EN206(rtf)
            End If

            rtf.WriteString("fc résistance cible du béton à la compression à 28 jours :")
            rtf.NewLine()

            ' Target strength f: regulated plant (1) adds 4 MPa above Fck 25 and 3 MPa otherwise;
            ' plant without information (2) adds 6 or 5; case 3 takes Fcm as entered. Example: Fck
            ' = 30 in case 1 gives f = 34. Any other Fabrication value leaves f at 0.
            Select Case .Fabrication
                Case 1
                    rtf.WriteString("     ▸ fc est déterminé suivant les dispositions du titre 5 du cahier des bases de la formulation")
                    rtf.NewLine()
                    If .Fck > 25 Then
                        f = .Fck + 4
                    Else
                        f = .Fck + 3
                    End If
                    msg = "avec matériel régulé tel que sondes d'humidité des sables, wattmètres différentiel, ..."
                    rtf.WriteString("     ▸ Conditions de fabrication du béton :  " & msg)
                    rtf.NewLine()
                Case 2
                    rtf.WriteString("     ▸ fc est déterminé suivant les dispositions du titre 5 du cahier des bases de la formulation")
                    rtf.NewLine()
                    If .Fck > 25 Then
                        f = .Fck + 6
                    Else
                        f = .Fck + 5
                    End If
                    msg = "sans information particulière sur sa fabrication (matériel de pesée, étalonnage, etc. ...)"
                    rtf.WriteString("     ▸ Conditions de fabrication du béton :  " & msg)
                    rtf.NewLine()

                Case 3
                    f = .Fcm
                    rtf.WriteString("     ▸ fc a été renseigné directement.")
                    rtf.NewLine()
            End Select

            rtf.Bold = True
            rtf.WriteString("fc")
            rtf.Bold = False
            rtf.WriteString(" :  ")
            rtf.Bold = True
            rtf.WriteString(f.ToString("#0.00"))
            rtf.Bold = False
            rtf.WriteString(" MPa")
            rtf.NewLine()

            ' Kg is either taken as entered or read from a table keyed on the first gravel's
            ' Petrographie and on ep.
            If .Kg_Direct Then
                Kg = .Kg
            Else
                ' calcul suivant Dreux p. 50
                Select Case Gravillon(0).Petrographie
                    ' Each petrography row is flat up to 16 mm and again from 20 to 25 mm and from
                    ' 30 mm up, with linear ramps of 0.05 in between. Example: Petrographie 2 and
                    ' ep = 18 give 0.5 + 2 × 0.05 / 4 = 0.525.
                    Case 1
                        Select Case ep
                            Case Is <= 16 : Kg = 0.45
                            Case Is < 20 : Kg = 0.45 + (ep - 16) * 0.05 / 4
                            Case Is <= 25 : Kg = 0.5
                            Case Is < 30 : Kg = 0.5 + (ep - 25) * 0.05 / 5
                            Case Else : Kg = 0.55
                        End Select
                    Case 2
                        Select Case ep
                            Case Is <= 16 : Kg = 0.5
                            Case Is < 20 : Kg = 0.5 + (ep - 16) * 0.05 / 4
                            Case Is <= 25 : Kg = 0.55
                            Case Is < 30 : Kg = 0.55 + (ep - 25) * 0.05 / 5
                            Case Else : Kg = 0.6
                        End Select
                    Case 3
                        Select Case ep
                            Case Is <= 16 : Kg = 0.55
                            Case Is < 20 : Kg = 0.55 + (ep - 16) * 0.05 / 4
                            Case Is <= 25 : Kg = 0.6
                            Case Is < 30 : Kg = 0.6 + (ep - 25) * 0.05 / 5
                            Case Else : Kg = 0.65
                        End Select
                End Select
            End If

            rtf.Bold = True
            rtf.WriteString("Kb")
            rtf.Bold = False
            rtf.WriteString(" le coefficient granulaire : ")
            rtf.Bold = True
            rtf.WriteString(Kg.ToString("#0.00"))
            rtf.Bold = False
            rtf.WriteString(" (valeur numérique sans unité - Cf. Tableau H du cahier).")
            rtf.NewLine()

            ' Kv comes from the original slump class, not the one raised for delay. E + V is
            ' divided by it just below.
            Select Case .Slump
                Case 1 : Kv = 0.87
                Case 2 : Kv = 0.9
                Case 3 : Kv = 0.93
                Case 4 : Kv = 0.94
            End Select
            rtf.WriteString("Kv : ")
            rtf.Bold = True
            rtf.WriteString(Kv.ToString("#0.00"))
            rtf.Bold = False
            rtf.WriteString(" (valeur numérique sans unité - Cf. Tableau I du cahier).")
            rtf.NewLine()

            ' E + V = Eau / Kv; Eau = 210 and Kv = 0.90 give 233.33 l/m3. It is the denominator
            ' volume for the binder calculation.
            Dim sav_Vol_ea = .Eau / Kv
            rtf.Bold = True
            rtf.WriteString("E + V")
            rtf.Bold = False
            rtf.WriteString(" = volume Eau + Vide = E/Kv = ")
            rtf.Bold = True
            rtf.WriteString(sav_Vol_ea.ToString("#0.00"))
            rtf.Bold = False
            rtf.WriteString(" l/m3.")
            rtf.NewLine()

            ' Three report cases: no addition; an addition counted in the binder (imposed quantity
            ' or to be optimised, with its k shown); or an addition used only to complete the
            ' fines, where k is not applied.
            With .Addition
                Select Case .Addition
                    Case 0

                        rtf.Bold = True
                        rtf.WriteString("A")
                        rtf.Bold = False
                        rtf.WriteString(" addition minérale au ciment tel que cendre volante, fumées de silice, etc... : Sans objet - aucune addition minérale à ce béton")
                        rtf.NewLine()
                        rtf.Bold = True
                        rtf.WriteString("k")
                        rtf.Bold = False
                        rtf.WriteString(" fonction de l'indice d'activité de l'addition minérale : Sans objet - aucune addition minérale à ce béton")
                        rtf.NewLine()

                    Case Else

                        rtf.Bold = True
                        rtf.WriteString("A")
                        rtf.Bold = False
                        Select Case .Addition
                            Case 1
                                rtf.WriteString(" addition minérale au ciment : fines calcaires de catégorie A")
                            Case 2
                                rtf.WriteString(" addition minérale au ciment : fines calcaires de catégorie B")
                            Case 3
                                rtf.WriteString(" addition minérale au ciment : cendre volante siliceuse")
                            Case 4
                                rtf.WriteString(" addition minérale au ciment : laitier vitrifié")
                            Case 5
                                rtf.WriteString(" addition minérale au ciment : fumée de silice")
                            Case 6
                                rtf.WriteString(" addition minérale au ciment : addition siliceuse de minéralogie QZ")
                            Case 7
                                rtf.WriteString(" addition minérale au ciment : Métakaolin")
                        End Select
                        rtf.WriteString(" - densité = " & .MV.ToString("#0.00") & " - quantité = ")
                        ' ComplementFines takes precedence over Q_Impose for the text here. An
                        ' addition that only completes the fines gets no quantity and no k value.
                        If Not .ComplementFines Then
                            If .Q_Impose Then
                                rtf.Bold = True
                                rtf.WriteString(.QuantiteImpose.ToString("#0"))
                                rtf.Bold = False
                                rtf.WriteString(" kg/m3")
                                rtf.NewLine()
                            Else
                                rtf.WriteString(" A déterminer par optimisation couple Ciment/Addition et suivant volume optimal Fines")
                                rtf.NewLine()
                            End If

                            rtf.Bold = True
                            rtf.WriteString("k")
                            rtf.Bold = False
                            rtf.WriteString(" fonction de l'indice d'activité de l'addition minérale : ")
                            rtf.Bold = True
                            rtf.WriteString(.k.ToString("#0.00"))
                            rtf.Bold = False
                            rtf.NewLine()
                        Else
                            rtf.WriteString(" A déterminer suivant volume optimal Fines")
                            rtf.NewLine()
                            rtf.Bold = True
                            rtf.WriteString("k")
                            rtf.Bold = False
                            rtf.WriteString(" fonction de l'indice d'activité de l'addition minérale : Sans objet - l'addition minérale ne venant qu'en complément de fines.")
                            rtf.NewLine()
                        End If
                End Select
            End With 'General.Beton.Addition

            rtf.NewLine()
            ' Rearranges f = FcE·Kg·(C/(E+V) − 0.5) for C and floors it. Example: f = 30, FcE =
            ' 45, Kg = 0.5, E+V = 211.11 give (30/22.5 + 0.5) × 211.11 = 387.0, so C = 387 kg/m3.
            ' A zero FcE or Kg would divide by zero.
            .C = Math.Floor((f / (General.Beton.Ciment.FcE * Kg) + 0.5) * sav_Vol_ea)
            ' The freshly computed binder is kept apart from .C so that the same value is printed
            ' and passed to the addition-verification routines.
            Dim sauv_C As Double = .C
            rtf.Bold = True
            rtf.WriteString("LHe")
            rtf.Bold = False
            rtf.WriteString(" = C (+ kA) = Quantité minimale de Liant Hydraulique équivalent pour une résistance cible de ")
            rtf.Bold = True
            rtf.WriteString(f.ToString("#0.00"))
            rtf.Bold = False
            rtf.WriteString("  MPa : LHe = ")
            rtf.Bold = True
            rtf.WriteString(sauv_C.ToString("#0.0"))
            rtf.Bold = False
            rtf.WriteString("  kg/m3 ")
            rtf.NewLine()

            ' Routing: no addition, or an addition used only as a fines complement, goes to
            ' Verification_EN206_Ciment. An addition counted in the binder goes to the
            ' imposed-quantity or the to-be-determined routine, and both receive sauv_C and Q_Add.
            If .Addition.Addition = 0 Then
                rtf.WriteString("Pas d'addition minérale A")
                rtf.NewLine()
                rtf.WriteEndGroup()
                Verification_EN206_Ciment(Verif, rtf, 0)
            Else
                ' Quantite is reset before the verification routines run, so the top-up after the
                ' fines step starts from whatever those routines leave in it rather than from a
                ' previous run.
                .Addition.Quantite = 0
                ' l'addition entre en complément des fines
                If .Addition.ComplementFines Then
                    rtf.WriteEndGroup()
                    Verification_EN206_Ciment(Verif, rtf, 0)
                Else
                    rtf.WriteEndGroup()
                    If General.Beton.Addition.Q_Impose Then
                        Verification_EN206_Avec_Qtite_Addition_Definie(sauv_C, Q_Add, Verif, rtf)
                    Else
                        Verification_EN206_Avec_Qtite_Addition_Non_Definie(sauv_C, Q_Add, Verif, rtf)
                    End If
                End If
            End If

            rtf.WriteStartGroup()
            rtf.FontSize = 12

            rtf.FontSize = 9
            rtf.NewLine()
            rtf.FontSize = 11
            rtf.Underline = True
            rtf.WriteString("2 - 3 : Dosage optimal en fines en fonction de D")
            rtf.Underline = False
            rtf.FontSize = 9
            rtf.NewLine()
            rtf.NewLine()

            rtf.WriteEndGroup()
            ' The group is closed around this call. ep and s are passed together, and s is read
            ' afterwards as the optimal fines volume.
            Calcul_Volume_Optimal_Fines(ep, s, rtf)
            rtf.WriteStartGroup()

            rtf.FontSize = 12
            rtf.FontSize = 9


            ' Top-up applies only when the addition completes the fines or its quantity is not
            ' imposed. An imposed quantity is never changed here.
            If General.Beton.Addition.Addition > 0.1 Then
                With General.Beton.Addition
                    If .ComplementFines Or Not .Q_Impose Then
                        ' qav estimates the fines volume already present: cement volume, addition
                        ' volume and 250 times the first sand's TeneurFines over its density. Only
                        ' Sable(0) enters this estimate.
                        Dim qav As Double = General.Beton.C / General.Beton.Ciment.Densite + .Quantite / .MV + 250 * General.Sable(0).TeneurFines / General.Sable(0).Densite
                        If qav < s Then
                            Dim qold = .Quantite
                            ' The missing volume is turned into kilograms and truncated. Example:
                            ' s = 140, qav = 125 and MV = 2.7 give (140 − 125) × 2.7 = 40.5, so 40
                            ' kg is added to Quantite.
                            Dim q As Integer = Math.Truncate((s - qav) * .MV)
                            .Quantite += q
                            rtf.Bold = True
                            rtf.WriteString("Addition :")
                            rtf.Bold = False
                            rtf.WriteString(" la quantité d' addition initiale ( = " & qold.ToString("#0.0") & " kg/m3) est majorée de " & q.ToString("#0.0") & " kg/m3 pour atteindre la valeur de " & .Quantite.ToString("#0") & " kg/m3.")
                            rtf.NewLine()
                            rtf.NewLine()
                        End If
                    End If
                End With
            End If

            ' Example: s = 140 gives a segregation floor of floor(119.0) = 119 and a facing
            ' ceiling of floor(161.0) = 161 L/m3. These bounds are used in section 6.
            Vmin_Segreg = s * 0.85 ' Vmin pour éviter les ségrégations
            V_parement = s * 1.15

            Vmin_Segreg = Math.Floor(Vmin_Segreg)
            V_parement = Math.Floor(V_parement)
            rtf.WriteString("Volume minimal de fines pour éviter les risques de ségrégations - Vmin Segreg : ")
            rtf.Bold = True
            rtf.WriteString(Vmin_Segreg.ToString("#0"))
            rtf.Bold = False
            rtf.WriteString(" litres pour 1 m3 de béton")
            rtf.NewLine()

            rtf.WriteString("Volume maximal de fines pour un beau parement - V parement : ")
            rtf.Bold = True
            rtf.WriteString(V_parement.ToString("#0"))
            rtf.Bold = False
            rtf.WriteString(" litres pour 1 m3 de béton")
            rtf.NewLine()

        End With 'General.Beton

        rtf.NewLine()

        rtf.FontSize = 12
        rtf.Underline = True
        rtf.Bold = True
        rtf.WriteString("3 - Squelette granulaire de la composition du béton - Répartition Sables et Gravillons")
        rtf.Bold = False
        rtf.FontSize = 11
        rtf.NewLine()
        rtf.NewLine()

        ' Heading wording follows the list size, not NbSable. The composed sand is added to the
        ' same list later.
        If General.Sable.Count = 2 Then
            msg = "Caractéristiques des sables"
        Else
            msg = "Caractéristiques du sable"
        End If

        ' iptr numbers the section 3 subheadings in sequence: sands, optional two-sand blend,
        ' gravels, mix. It is incremented just before each optional heading, so skipping the blend
        ' keeps the numbers consecutive.
        Dim iptr As Integer = 1 'incrément pour le titre 3
        rtf.WriteString("3 - " & iptr.ToString & " : " & msg)
        rtf.Underline = False
        rtf.FontSize = 10
        rtf.NewLine()

        With General.Beton
            With General.Sable
                ' The loop runs to NbSable while items come from General.Sable. The guard below
                ' stops the whole method if the list is shorter.
                For I = 1 To General.Beton.NbSable
                    ' When NbSable exceeds the list size, the user is told, the group is closed
                    ' and Verif is set False before returning. The report then ends in section 3.
                    If I > General.Sable.Count Then MessageBox.Show("Pb comptage nb sable", "Formulation Dreux", MessageBoxButtons.OK, MessageBoxIcon.Information) : rtf.WriteEndGroup() : Verif = False : Return
                    rtf.InsertTab()
                    rtf.Italic = True
                    rtf.FontSize = 10
                    rtf.NewLine()
                    rtf.WriteString("Sable n°" & I.ToString & " :")
                    rtf.Italic = False
                    rtf.FontSize = 9
                    rtf.NewLine()
                    rtf.NewLine()
                    With .Item(I - 1)
                        rtf.WriteString("- Identité : " & .NomSable.ToString)
                        rtf.NewLine()
                        rtf.WriteString("- Classe granulaire : " & .ds.ToString("#0") & " / " & .Dms.ToString("#0"))
                        rtf.NewLine()
                        rtf.WriteString("- Forme du granulat : ")
                        Select Case .Forme
                            Case 1 ' concassé
                                msg = "concassé."
                            Case 2 ' roulé
                                msg = "roulé"
                        End Select
                        rtf.WriteString(msg)
                        rtf.NewLine()
                        rtf.WriteString("- Densité sèche : " & .Densite.ToString("#0.00") & " T/m3")
                        rtf.NewLine()
                        If General.Beton.CompPondHumide Then
                            rtf.WriteString("- Teneur en Humidité : " & (.Humidite * 100).ToString("#0.00") & " %")
                            rtf.NewLine()
                        End If
                        ' ModuleFinesse is called with the sand's measurement choice and the
                        ' formulation before .mf is printed and tested just below.
                        .ModuleFinesse(.Choix_mesureGranulo, General.Beton.Formulation)

                        If .Correcteur Then
                            msg = " - Sable correcteur"
                        Else
                            msg = ""
                        End If

                        rtf.WriteString("Module de finesse mf : " & .mf.ToString("#0.00") & msg)
                        rtf.NewLine()

                        ' The fineness checks run only for a single-sand design; with two sands,
                        ' sand 2 instead shows the target mf that the blend aims at.
                        Select Case I
                            Case 1
                                If General.Sable.Count = 1 Then
                                    ' The tests run in order, so each band is exclusive: mf ≤ 1.8
                                    ' red and a warning; below 2.2 yellow; 3.2 and up red and a
                                    ' warning; above 2.8 yellow; 2.2 to 2.8 prints nothing.
                                    ' Example: 3.0 gives the yellow coarse note, 3.3 the red one.
                                    If .mf <= 1.8 Then
                                        rtf.InsertImage(My.Resources.trafficlight_red)
                                        rtf.WriteString(" - Sable inapproprié :   mf < 1.8 ")
                                        rtf.NewLine()
                                        rtf.WriteString("Le module de finesse est trop petit. Le sable est trop fin et la résistance du béton va chuter. Prévoir de corriger ce sable avec un autre complément plus grossier.")
                                        rtf.NewLine()
                                        msg = "- Sable inapproprié :   mf < 1.8" & Environment.NewLine & _
                                            "Le module de finesse est trop petit. Le sable est trop fin et la résistance du béton va chuter. Prévoir de corriger ce sable avec un autre complément plus grossier."
                                        General.Aff.msg_Avertiss.Add(msg)
                                    ElseIf .mf < 2.2 Then
                                        rtf.InsertImage(My.Resources.trafficlight_yellow)
                                        rtf.WriteString(" - Sable un peu fin, le mf devrait être > 2.2")
                                        rtf.NewLine()
                                    ElseIf .mf >= 3.2 Then
                                        rtf.InsertImage(My.Resources.trafficlight_red)
                                        rtf.WriteString(" - Sable inapproprié :   mf > 3.2 ")
                                        rtf.NewLine()
                                        rtf.WriteString("Le module de finesse est trop gros. Le sable est trop grossier et la compacité du béton va chuter. Prévoir de corriger ce sable avec un complément plus fin.")
                                        rtf.NewLine()
                                        msg = "- Sable inapproprié :   mf > 3.2" & Environment.NewLine & _
                                            "Le module de finesse est trop gros. Le sable est trop grossier et la compacité du béton va chuter. Prévoir de corriger ce sable avec un complément plus fin."
                                        General.Aff.msg_Avertiss.Add(msg)
                                    ElseIf .mf > 2.8 Then
                                        rtf.InsertImage(My.Resources.trafficlight_yellow)
                                        rtf.WriteString(" - Sable un peu grossier, le mf devrait être < 2.8")
                                        rtf.NewLine()
                                    End If
                                End If
                            Case 2
                                rtf.WriteString("Objectif fixé pour le module de finesse avec le complément de sable n°2 : mf = " & .mfCible.ToString("#0.00"))
                                rtf.NewLine()
                        End Select

                        ' The chart is drawn on the resource image through a Graphics and saved to
                        ' test1.bmp in the current directory. It is then inserted into the report
                        ' and the file deleted. Any exception shows a message and the loop goes on
                        ' without that chart.
                        Try
                            Dim img_cg As System.Drawing.Image = My.Resources.Test700x400
                            Dim g As Graphics = Graphics.FromImage(img_cg)
                            Affichage_CourbeGranulo(g, 2, 1, I - 1, True)
                            img_cg.Save(IO.Path.Combine(IO.Directory.GetCurrentDirectory.ToString, "test1.bmp"))
                            g.Dispose()

                            rtf.InsertImage(img_cg)
                            rtf.NewLine()
                            ' The path is built by string concatenation here but with Path.Combine
                            ' for the save; both point at the same file in the current directory.
                            My.Computer.FileSystem.DeleteFile(IO.Directory.GetCurrentDirectory.ToString & "\test1.bmp")

                        Catch ex As Exception
                            msg = "Le logiciel n'a pas pu charger l'image de la courbe granulométrique du sable n°" & I.ToString & "." & Environment.NewLine &
                                "Erreur: " & ex.Message & Environment.NewLine & ex.StackTrace
                            MessageBox.Show(msg, "Formulation béton suivant la méthode Baron - Ollivier", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End Try

                    End With ' sable(i)
                Next I
            End With 'General.Sable

            '' Insérer le sable composé pour le cas à 2 Sables
            '4. Calcul de la composition du sable composé
            If General.Beton.NbSable = 2 Then
                ' Blending needs at least two sand entries. With NbSable = 2 and fewer entries,
                ' the Else branch stops the method with Verif False.
                If General.Sable.Count >= 2 Then
                    rtf.Underline = True
                    rtf.FontSize = 11
                    iptr += 1
                    rtf.WriteString("3 - " & iptr.ToString & " - Composition des deux sables")
                    rtf.Underline = False
                    rtf.FontSize = 9
                    rtf.NewLine()
                    rtf.WriteString(" mf cible = " & General.Sable(1).mfCible.ToString("#0.00"))
                    rtf.NewLine()

                    ' vérifier que le mf cible est compris entre les 2 mf des sables
                    If General.Sable(0).mf < General.Sable(1).mf Then
                        If General.Sable(0).mfCible > General.Sable(1).mf OrElse General.Sable(0).mfCible < General.Sable(0).mf Then
                            msg = "Le module de finesse cible doit être compris entre " & General.Sable(0).mf.ToString("#0.00") & " et " & General.Sable(1).mf.ToString("#0.00") & ". Or, ce n'est pas le cas. Le module de finesse cible n'est donc pas atteignable."
                            msg &= Environment.NewLine & "Veuillez modifier la granulométrie des sables."
                            msg &= Environment.NewLine & "Calcul arrêté."
                            MessageBox.Show(msg, "Formulation béton suivant la méthode Baron - Ollivier", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            rtf.WriteEndGroup()
                            Verif = False
                            Return
                        End If
                    Else
                        If General.Sable(0).mfCible > General.Sable(0).mf OrElse General.Sable(0).mfCible < General.Sable(1).mf Then
                            msg = "Le module de finesse cible doit être compris entre " & General.Sable(1).mf.ToString("#0.00") & " et " & General.Sable(0).mf.ToString("#0.00") & ". Or, ce n'est pas le cas. Le module de finesse cible n'est donc pas atteignable."
                            msg &= Environment.NewLine & "Veuillez modifier la granulométrie des sables."
                            msg &= Environment.NewLine & "Calcul arrêté."
                            MessageBox.Show(msg, "Formulation béton suivant la méthode Baron - Ollivier", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            rtf.WriteEndGroup()
                            Verif = False
                            Return
                        End If
                    End If

                    ' Lever rule on fineness modulus. Example: sand 1 mf 2.0, sand 2 mf 3.0 and
                    ' target 2.6 give |(3.0 − 2.6)/(3.0 − 2.0)| = 0.40 of sand 1 and 0.60 of sand
                    ' 2. Check: 0.4 × 2.0 + 0.6 × 3.0 = 2.6.
                    General.Sable(0).Mf_prop = Math.Abs((General.Sable(1).mf - General.Sable(0).mfCible) / (General.Sable(1).mf - General.Sable(0).mf))
                    General.Sable(1).Mf_prop = 1 - General.Sable(0).Mf_prop

                    rtf.WriteString("Le mélange des 2 sables sera composé de " & (General.Sable(0).Mf_prop * 100).ToString("#0.00") & " % de sable n°1 et de " & (General.Sable(1).Mf_prop * 100).ToString("#0.00") & " % de sable n°2.")
                    rtf.NewLine()
                    Dim csable_3 As New clsSable

                    ' proposer les disponibilités des tamis comme l'union des disponiblités tamis sables 1 et 2
                    csable_3.Disponibilite_Tamis = Sable(0).Disponibilite_Tamis ' selon sable n°1 par défaut
                    For Each sable_tamis In Sable(1).Disponibilite_Tamis
                        If csable_3.Disponibilite_Tamis.ContainsKey(sable_tamis.Key) AndAlso Not csable_3.Disponibilite_Tamis(sable_tamis.Key) AndAlso Sable(1).Disponibilite_Tamis(sable_tamis.Key) Then
                            csable_3.Disponibilite_Tamis(sable_tamis.Key) = True
                        End If
                    Next

                    '' créer les tamisat cumulés du sable composé

                    csable_3.TamisatCumule_Pourcent.Clear()
                    ' These flags record that a sieve with 100 % passing has been met for each
                    ' sand. From then on, a 0 read for that sand is treated as 100, so a sieve
                    ' with no recorded data does not pull the blended curve down.
                    Dim rejet_prec_1 = 0
                    Dim rejet_prec_2 = 0

                    For Each couple_moyen_tamisat_cumule In csable_3.Disponibilite_Tamis
                        ' This rewrites the source sands' TamisatCumule_Pourcent entries
                        ' themselves, not just a copy used for the blend. The change stays visible
                        ' to later code that reads those sands.
                        If Sable(0).TamisatCumule_Pourcent(couple_moyen_tamisat_cumule.Key) = 0 And rejet_prec_1 = 100 Then Sable(0).TamisatCumule_Pourcent(couple_moyen_tamisat_cumule.Key) = 100
                        If Sable(1).TamisatCumule_Pourcent(couple_moyen_tamisat_cumule.Key) = 0 And rejet_prec_2 = 100 Then Sable(1).TamisatCumule_Pourcent(couple_moyen_tamisat_cumule.Key) = 100
                        ' Each blended passing is the Mf_prop-weighted sum of the two sands.
                        ' Example: 0.4 × 50 % + 0.6 × 80 % = 68 % at that sieve. Every key of the
                        ' availability list must exist in both sands' passing tables.
                        Dim Ts_S3 = Sable(0).Mf_prop * Sable(0).TamisatCumule_Pourcent(couple_moyen_tamisat_cumule.Key) + Sable(1).Mf_prop * Sable(1).TamisatCumule_Pourcent(couple_moyen_tamisat_cumule.Key)
                        csable_3.TamisatCumule_Pourcent.Add(couple_moyen_tamisat_cumule.Key, Ts_S3)
                        If Sable(0).TamisatCumule_Pourcent(couple_moyen_tamisat_cumule.Key) = 100 Then rejet_prec_1 = 100
                        If Sable(1).TamisatCumule_Pourcent(couple_moyen_tamisat_cumule.Key) = 100 Then rejet_prec_2 = 100
                    Next

                    csable_3.Choix_mesureGranulo = 4 ' granulométrie par tamis mm avec 1/2

                    'affichage du sable composé dans la succession des sables
                    General.Sable.Add(csable_3)

                    ' affichage de la courbe gran du sable composé
                    Try
                        ' Index 2 is the slot the composed sand takes when the list held exactly
                        ' two sands before the Add above. The chart steps and the error handling
                        ' match those of the single sands.
                        Dim img_cg As System.Drawing.Image = My.Resources.Test700x400
                        Dim g As Graphics = Graphics.FromImage(img_cg)
                        Affichage_CourbeGranulo(g, 2, 1, 2, True)
                        img_cg.Save(IO.Path.Combine(IO.Directory.GetCurrentDirectory.ToString, "test1.bmp"))
                        g.Dispose()

                        rtf.InsertImage(img_cg)
                        rtf.NewLine()
                        My.Computer.FileSystem.DeleteFile(IO.Directory.GetCurrentDirectory.ToString & "\test1.bmp")

                    Catch ex As Exception
                        msg = "Le logiciel n'a pas pu charger l'image de la courbe granulométrique du sable composé." & Environment.NewLine &
                            "Erreur: " & ex.Message & Environment.NewLine & ex.StackTrace
                        MessageBox.Show(msg, "Formulation béton suivant la méthode Baron - Ollivier", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try

                Else
                    ' NbSable says 2 but the list holds fewer entries. After the message the group
                    ' is closed and Verif is set False.
                    MessageBox.Show("Pb sur nombre de sables: beton.nbsable = 2 et sable.count = " & General.Sable.Count.ToString("#0"), "Sub Formulation_BaronOllivier", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    rtf.WriteEndGroup()
                    Verif = False
                    Return
                End If
            End If

        End With 'General.Beton


        ' Unlike the sands, the gravel heading and loop follow General.Gravillon.Count and not
        ' NbGravillon.
        If General.Gravillon.Count = 2 Then
            msg = " : Caractéristiques des gravillons"
        Else
            msg = " : Caractéristiques du gravillon"
        End If

        rtf.Underline = True
        rtf.FontSize = 11
        iptr += 1
        rtf.WriteString("3 - " & iptr.ToString & msg)
        rtf.Underline = False
        rtf.FontSize = 9
        rtf.NewLine()

        With General.Gravillon

            For I = 1 To General.Gravillon.Count
                rtf.InsertTab()
                rtf.Italic = True
                rtf.FontSize = 10
                rtf.NewLine()
                rtf.WriteString("Gravillon n°" & I.ToString & " :")
                rtf.Italic = False
                rtf.FontSize = 9
                rtf.NewLine()
                rtf.NewLine()
                With .Item(I - 1)
                    rtf.WriteString("- Identité : " & .NomGravillon.ToString)
                    rtf.NewLine()
                    rtf.WriteString("- Classe granulaire : " & .dg.ToString("#0") & " / " & .Dmg.ToString("#0"))
                    rtf.NewLine()
                    rtf.WriteString("- Nature Pétrographique : ")
                    ' Petrography codes 1 to 3 and form codes 1 and 2 select the text. Any other
                    ' code reuses whatever msg last held.
                    Select Case .Petrographie
                        Case 1 ' silex
                            msg = "Siliceux, légèrements altérés"
                        Case 2 ' silex roulé 
                            msg = "Siliceux, roulés"
                        Case 3 ' calcaire dur 
                            msg = "Calcaires, durs"
                    End Select
                    rtf.WriteString(msg)
                    rtf.NewLine()
                    rtf.WriteString("- Forme du gravillon : ")
                    Select Case .Forme
                        Case 1 ' concassé
                            msg = "concassé."
                        Case 2 ' roulé
                            msg = "roulé"
                    End Select
                    rtf.WriteString(msg)
                    rtf.NewLine()
                    rtf.WriteString("- Densité sèche : " & .Densite.ToString("#0.00") & " T/m3")
                    rtf.NewLine()
                    If General.Beton.CompPondHumide Then
                        rtf.WriteString("- Teneur en Humidité : " & (.Humidite * 100).ToString("#0.00") & " %")
                        rtf.NewLine()
                    End If

                    Try
                        Dim img_cg As System.Drawing.Image = My.Resources.Test700x400
                        Dim g As Graphics = Graphics.FromImage(img_cg)
                        ' The chart gets index I − 1 for the gravel in the loop; temp file and
                        ' error handling are as for the sands.
                        Affichage_CourbeGranulo(g, 2, 2, I - 1, True)
                        img_cg.Save(IO.Path.Combine(IO.Directory.GetCurrentDirectory.ToString, "test1.bmp"))
                        g.Dispose()

                        rtf.InsertImage(img_cg)
                        rtf.NewLine()
                        My.Computer.FileSystem.DeleteFile(IO.Directory.GetCurrentDirectory.ToString & "\test1.bmp")

                    Catch ex As Exception
                        msg = "Le logiciel n'a pas pu charger l'image de la courbe granulométrique du gravillon n°" & I.ToString & "." & Environment.NewLine &
                            "Erreur: " & ex.Message & Environment.NewLine & ex.StackTrace
                        MessageBox.Show(msg, "Formulation béton suivant la méthode Baron - Ollivier", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try

                End With
            Next
        End With

        '' Calculs suivant Baron & Ollivier

        rtf.Underline = True
        rtf.FontSize = 11
        iptr += 1
        ' iptr reaches its last value here, after the sands, the optional blend and the gravels.
        rtf.WriteString("3 - " & iptr.ToString & " : Composition du mélange de granulats sable + gravillon")
        rtf.Italic = False
        rtf.FontSize = 9
        rtf.NewLine()
        rtf.NewLine()

        rtf.Underline = True
        rtf.WriteString("Détermination de la droite brisée de référence OAB pour le mélange granulaire :")
        rtf.Underline = False
        rtf.NewLine()
        rtf.WriteEndGroup()
        ' This routine receives Verif. A False value coming back ends the calculation right after
        ' the combined curve below.
        DroitebriseeOAB_BaronOllivier(Verif, rtf)
        rtf.WriteStartGroup()

        rtf.FontSize = 12

        rtf.FontSize = 9
        rtf.Underline = True
        rtf.WriteString("Affichage de la composition du mélange granulaire Sable(s) + Gravillon(s) :")
        rtf.Underline = False
        rtf.NewLine()

        Try
            Dim img_cg As System.Drawing.Image = My.Resources.Test700x400
            Dim g As Graphics = Graphics.FromImage(img_cg)


            ' Verif is passed to the combined-curve drawing as it comes back from the grading-line
            ' routine, and the chart is drawn before the early return below.
            Affichage_CourbeGranulo(g, 2, 3, 0, Verif)
            img_cg.Save(IO.Path.Combine(IO.Directory.GetCurrentDirectory.ToString, "test1.bmp"))
            g.Dispose()


            rtf.InsertImage(img_cg)
            rtf.NewLine()
            My.Computer.FileSystem.DeleteFile(IO.Directory.GetCurrentDirectory.ToString & "\test1.bmp")

        Catch ex As Exception
            msg = "Le logiciel n'a pas pu charger l'image de la composition granulaire." & Environment.NewLine &
                        "Erreur: " & ex.Message & Environment.NewLine & ex.StackTrace
            MessageBox.Show(msg, "Formulation béton suivant la méthode Baron - Ollivier", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        ' When the grading-line step failed, sections 4 to 7 are not written, and the group is
        ' closed before leaving with Verif False.
        If Not Verif Then
            rtf.WriteEndGroup()
            Return
        End If

        rtf.WriteString("La répartition en % entre le Sable et le Gravillon est la suivante :")
        rtf.NewLine()

        ' With one sand it takes the whole sand share S_Vs. With two, sand 1 gets floor(Mf_prop ×
        ' S_Vs) and sand 2 the rest, so the two always add up to S_Vs. Example: Mf_prop 0.4 and
        ' S_Vs 42 give 16 % and 26 %.
        If General.Beton.NbSable = 1 Then
            General.Sable(0).S_Vs = General.Beton.S_Vs
            rtf.WriteString("  - Sable : " & General.Sable(0).S_Vs.ToString("#0") & " % du volume global de la composition granulaire.")
            rtf.NewLine()
        Else
            General.Sable(0).S_Vs = Math.Floor(General.Sable(0).Mf_prop * General.Beton.S_Vs)
            General.Sable(1).S_Vs = General.Beton.S_Vs - General.Sable(0).S_Vs
            rtf.WriteString("  ▸ % Total de Sable dans la composition granulaire du béton : " & General.Beton.S_Vs.ToString("#0") & " % avec la répartition suivante :")
            rtf.NewLine()
            rtf.WriteString("       - Sable n°1 : " & General.Sable(0).S_Vs.ToString("#0") & " % du volume global de la composition granulaire.")
            rtf.NewLine()
            rtf.WriteString("       - Sable n°2 : " & General.Sable(1).S_Vs.ToString("#0") & " % du volume global de la composition granulaire.")
            rtf.NewLine()
        End If

        ' Gravel shares are printed from G_Vg as already stored on each gravel; this method does
        ' not set them.
        If General.Beton.NbGravillon = 1 Then
            rtf.WriteString("  - Gravillon : " & General.Gravillon(0).G_Vg.ToString("#0") & " % du volume global de la composition granulaire.")
            rtf.NewLine()
        Else
            ' With two gravels, the total gravel share is printed as 100 − S_Vs; the two
            ' per-gravel G_Vg values are printed separately and are not checked against it.
            rtf.WriteString("  ▸ % Total de Gravillon dans la composition granulaire du béton : " & (100 - General.Beton.S_Vs).ToString("#0") & " % avec la répartition suivante :")
            rtf.NewLine()
            rtf.WriteString("       - Gravillon n°1 : " & General.Gravillon(0).G_Vg.ToString("#0") & " % du volume global de la composition granulaire.")
            rtf.NewLine()
            rtf.WriteString("       - Gravillon n°2 : " & General.Gravillon(1).G_Vg.ToString("#0") & " % du volume global de la composition granulaire.")
            rtf.NewLine()
        End If

        rtf.FontSize = 12
        rtf.NewLine()
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString("4 - Répartition volumique de la formulation")
        rtf.Bold = False
        rtf.Underline = False
        rtf.FontSize = 9
        rtf.NewLine()
        rtf.NewLine()

        rtf.WriteEndGroup()
        ' In the volume step, Vol_Ea receives the cement volume C / density in litres. Vol_Air is
        ' reused in section 6 for the total fines volume.
        Dim Vol_Air = 0.0
        Dim Vol_Ea = 0.0
        Dim Vol_Add = 0.0
        Dim Vol_Plasti = 0.0
        Dim Vol_Sable_0_DF = 0.0
        With General.Beton
            Vol_Ea = General.Beton.C / General.Beton.Ciment.Densite
            If .Plastifiant Then
                ' Only the dry extract of the plasticiser takes up volume: dosage × binder mass /
                ' density × dry extract. Example: 0.01 × 387 / 1.2 × 0.3 = 0.97 L. The binder mass
                ' is C while Q_Add is 0 and Q_Add otherwise.
                If Q_Add = 0 Then Vol_Plasti = .PlastifiantDosage * .C / .PlastifiantDensite * .PlastifiantExtraitSec Else Vol_Plasti = .PlastifiantDosage * Q_Add / .PlastifiantDensite * .PlastifiantExtraitSec
            End If
            Vol_Air = Vol_Ea
            With .Addition
                ' An imposed addition takes its volume from QuantiteImpose, any other from
                ' Quantite as left by the top-up step.
                If .Addition > 0.1 Then
                    If .Q_Impose Then
                        Vol_Add = .QuantiteImpose / .MV
                    Else
                        Vol_Add = .Quantite / .MV
                    End If
                End If
            End With
            ' q_eau is the volume left for aggregates in one cubic metre. Example: 1000 − 124.8
            ' (cement) − 210 (water) − 22 (air) = 643.2 L, with no addition or plasticiser.
            Dim q_eau = 1000 - Vol_Ea - Vol_Add - Vol_Plasti - .Eau - .Air

            ' Each aggregate takes its percentage of q_eau, floored to whole litres. Example: S_Vs
            ' 40 % of 643.2 gives floor(257.28) = 257 L. The floors can leave a few litres
            ' unallocated.
            General.Sable(0).Vol = Math.Floor(General.Sable(0).S_Vs * q_eau / 100)
            Vol_Sable_0_DF += General.Sable(0).Vol * General.Sable(0).TeneurFines
            If .NbSable = 2 Then
                General.Sable(1).Vol = Math.Floor(General.Sable(1).S_Vs * q_eau / 100)
                Vol_Sable_0_DF += General.Sable(1).Vol * General.Sable(1).TeneurFines
            End If
            General.Gravillon(0).Vol = Math.Floor(General.Gravillon(0).G_Vg * q_eau / 100)
            If .NbGravillon = 2 Then
                General.Gravillon(1).Vol = Math.Floor(General.Gravillon(1).G_Vg * q_eau / 100)
            End If

            ' The group is closed around this call, which receives cement, aggregate, addition and
            ' plasticiser volumes to write section 4.
            Ecriture_Chapitre_Volume(Vol_Ea, q_eau, Vol_Add, Vol_Plasti, rtf)

        End With 'General.Beton

        rtf.WriteStartGroup()
        rtf.NewLine()
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString("5 - Répartition pondérale de la formulation")
        rtf.Bold = False
        rtf.FontSize = 11
        rtf.NewLine()
        rtf.NewLine()

        rtf.WriteString("5 - 1  Dosage en matériaux sec")

        rtf.Underline = False
        rtf.FontSize = 9
        rtf.NewLine()
        rtf.NewLine()

        With General.Sable
            With .Item(0)
                rtf.WriteString("Sable n° 1 : ")
                rtf.NewLine()
                rtf.WriteString("  - Densité : " & .Densite.ToString("#0.00") & " kg/L ")
                rtf.NewLine()
                ' Mass is litres times density in kg/L, truncated. Example: 257 L × 2.60 = 668.2,
                ' so 668 kg. The same rule is applied to each sand and gravel.
                .Masse = Math.Truncate(.Vol * .Densite)
                rtf.WriteString("  - Masse : " & .Masse.ToString("#0") & " kg ")
                rtf.NewLine()
            End With
            ' Sand 2 is weighed only when NbSable is 2 and the list holds it; the composed sand
            ' appended earlier is never weighed.
            If General.Beton.NbSable = 2 And .Count >= 2 Then
                With .Item(1)
                    rtf.WriteString("Sable n° 2 : ")
                    rtf.NewLine()
                    rtf.WriteString("  - Densité : " & .Densite.ToString("#0.00") & " kg/L ")
                    rtf.NewLine()
                    .Masse = Math.Truncate(.Vol * .Densite)
                    rtf.WriteString("  - Masse : " & .Masse.ToString("#0") & " kg ")
                    rtf.NewLine()
                End With
            End If
        End With

        With General.Gravillon
            With .Item(0)
                rtf.WriteString("Gravillon n° 1 : ")
                rtf.NewLine()
                rtf.WriteString("  - Densité : " & .Densite.ToString("#0.00") & " kg/L ")
                rtf.NewLine()
                .Masse = Math.Truncate(.Vol * .Densite)
                rtf.WriteString("  - Masse : " & .Masse.ToString("#0") & " kg ")
                rtf.NewLine()
            End With
            If General.Beton.NbGravillon = 2 And .Count >= 2 Then
                With .Item(1)
                    rtf.WriteString("Gravillon n° 2 : ")
                    rtf.NewLine()
                    rtf.WriteString("  - Densité : " & .Densite.ToString("#0.00") & " kg/L ")
                    rtf.NewLine()
                    .Masse = Math.Truncate(.Vol * .Densite)
                    rtf.WriteString("  - Masse : " & .Masse.ToString("#0") & " kg ")
                    rtf.NewLine()
                End With
            End If
        End With

        '' 5.2. Répartition pondérale de la formulation sèche

        Dim Q_tot_gle = 0.0
        Dim q_Adj = 0.0
        rtf.NewLine()
        rtf.Underline = True
        rtf.WriteString("Composition pondérale matériaux secs pour 1 m")
        rtf.Superscript = True
        rtf.WriteString("3")
        rtf.Superscript = False
        rtf.WriteString(" de béton : ")
        rtf.Underline = False
        rtf.NewLine()
        With General.Beton
            msg = String.Empty
            ' Builds the cement label from type, clinker and constituent codes. Type 1 gives "CEM
            ' I" alone; type 2 with clinker 1 and constituent 8 gives "CEM II/A-L". Codes outside
            ' the lists leave the label partial.
            Select Case .Ciment.Type
                Case 1 ' CEM I
                    msg = "CEM I"
                Case 2 ' CEM II
                    msg = "CEM II/"
                Case 3 ' CEM III
                    msg = "CEM III/"
            End Select

            If .Ciment.Type > 1 Then
                Select Case .Ciment.Clinker
                    Case 1 ' A 
                        msg &= "A-"
                    Case 2 ' B
                        msg &= "B-"
                    Case 3 ' C
                        msg &= "C-"
                End Select
                Select Case .Ciment.Constituant
                    Case 1 ' S
                        msg &= "S"
                    Case 2 ' D
                        msg &= "D"
                    Case 3 'P
                        msg &= "P"
                    Case 4 '  Q
                        msg &= "Q"
                    Case 5 ' V
                        msg &= "V"
                    Case 6 ' W
                        msg &= "W"
                    Case 7 ' T
                        msg &= "T"
                    Case 8 ' L
                        msg &= "L"
                    Case 9 ' LL
                        msg &= "LL"
                End Select
            End If

            rtf.WriteString("  - Ciment " & msg & " : " & .C & " kg.")
            rtf.NewLine()
            ' Dry total in kg: cement, then the addition, the plasticiser dry extract, water (one
            ' litre counted as one kg), sands and gravels.
            Q_tot_gle = .C
            With .Addition
                If .Addition > 0.1 Then
                    Select Case .Addition
                        Case 1 ' fc A
                            msg = "  - Addition fines calcaires de catégorie A"
                        Case 2     ' fc B
                            msg = "  - Addition fines calcaires de catégorie B"
                        Case 3 ' Cendre volante
                            msg = "  - Addition cendre volante siliceuse"
                        Case 4 ' laitier
                            msg = "  - Addition laitier vitrifié"
                        Case 5 ' Fumée de silice
                            msg = "  - Addition fumée de silice"
                        Case 6 '  Quartz
                            msg = "  - Addition siliceuse de minéralogie QZ"
                        Case 7 ' Metakaolin
                            msg = "  - Addition Métakaolin"
                    End Select

                    ' Case Is = Not True matches a False Q_Impose, so the printed quantity is
                    ' Quantite for a non-imposed addition and QuantiteImpose for an imposed one.
                    Select Case .Q_Impose
                        Case Is = Not True
                            rtf.WriteString(msg & " : " & .Quantite & " kg.")
                            rtf.NewLine()
                        Case Is = True
                            rtf.WriteString(msg & " : " & .QuantiteImpose & " kg.")
                            rtf.NewLine()
                    End Select
                    ' The running total adds Quantite whichever quantity was printed above.
                    Q_tot_gle += .Quantite
                End If
            End With
            ' Plasticiser volume in litres is dosage × binder mass / density. Example: 0.01 × 387
            ' / 1.2 = 3.23 L. Only its dry extract share goes into the mass total.
            If .Plastifiant Then
                If Q_Add = 0 Then
                    q_Adj = .PlastifiantDosage * .C / .PlastifiantDensite
                Else
                    q_Adj = .PlastifiantDosage * Q_Add / .PlastifiantDensite
                End If
                rtf.WriteString("  - Plastifiant : " & q_Adj.ToString("#0.00") & " L (= dm3) pour un dosage massique de " & (.PlastifiantDosage * 100).ToString("#0.00") & "%.")
                rtf.NewLine()
                Q_tot_gle += q_Adj * .PlastifiantExtraitSec
            End If
            rtf.WriteString("  - Eau : " & .Eau & " L")
            If .Plastifiant Then
                rtf.WriteString(" dont :")
                rtf.NewLine()
                If Q_Add = 0 Then
                    ' The water brought by the plasticiser is its non-dry share. Example: 3.23 L ×
                    ' (1 − 0.3) = 2.26 L is printed, floored to 2, and the added water is Eau − 2
                    ' = 208 L.
                    q_Adj = .PlastifiantDosage * .C / .PlastifiantDensite * (1 - .PlastifiantExtraitSec)
                Else
                    q_Adj = .PlastifiantDosage * Q_Add / .PlastifiantDensite * (1 - .PlastifiantExtraitSec)
                End If
                rtf.InsertTab()
                rtf.WriteString("▸ Eau provenant de l'adjuvant : " & q_Adj.ToString("#0.0") & " L")
                rtf.NewLine()
                q_Adj = Math.Floor(q_Adj)
                Dim Eau_Ajout = .Eau - q_Adj
                rtf.InsertTab()
                rtf.WriteString("▸ Eau ajoutée : " & Eau_Ajout.ToString("#0") & " L")
                rtf.NewLine()
            Else
                rtf.WriteString(".")
                rtf.NewLine()
            End If
            rtf.WriteString("  - Sable n°1 : " & General.Sable(0).Masse.ToString("#0") & " kg.")
            rtf.NewLine()
            Q_tot_gle += .Eau + General.Sable(0).Masse
            If .NbSable = 2 Then
                rtf.WriteString("  - Sable n°2 : " & General.Sable(1).Masse.ToString("#0") & " kg.")
                rtf.NewLine()
                Q_tot_gle += General.Sable(1).Masse
            End If
            rtf.WriteString("  - Gravillon n°1 : " & General.Gravillon(0).Masse.ToString("#0") & " kg.")
            rtf.NewLine()
            Q_tot_gle += General.Gravillon(0).Masse
            If .NbGravillon = 2 Then
                rtf.WriteString("  - Gravillon n°2 : " & General.Gravillon(1).Masse.ToString("#0") & " kg.")
                rtf.NewLine()
                Q_tot_gle += General.Gravillon(1).Masse
            End If
        End With 'General.Beton
        rtf.WriteString("--------------------------------------")
        rtf.NewLine()
        rtf.WriteString("Total Général : " & Q_tot_gle.ToString("#0") & " kg.")
        rtf.NewLine()

        '' 5.3. Composition pondérale sur sable humide

        ''Beton.CompPondHumide voulu par le bureau d'étude, alors on y va!
        If General.Beton.CompPondHumide Then
            ' Runs only when wet-mass output is requested. The masses used are the dry ones
            ' computed just above.
            rtf.NewLine()
            rtf.Underline = True
            rtf.FontSize = 11
            rtf.WriteString("4 - 2  Dosage en matériaux humide")
            rtf.Underline = False
            rtf.FontSize = 9
            rtf.NewLine()
            rtf.NewLine()
            With General.Sable
                With .Item(0)
                    rtf.WriteString("Sable n° 1 : ")
                    rtf.NewLine()
                    rtf.WriteString("  - Teneur en eau : " & (.Humidite * 100).ToString("#0.00") & " %.")
                    rtf.NewLine()
                    rtf.WriteString("  - Apport en eau à la masse de sable : " & (.Masse * .Humidite).ToString("#0.0") & " kg.")
                    rtf.NewLine()
                    ' Wet mass is dry mass plus moisture, truncated. Example: 668 kg at 5 %
                    ' carries 33.4 kg of water and weighs floor(701.4) = 701 kg.
                    .MasseHumide = Math.Truncate(.Masse + .Masse * .Humidite)
                    rtf.WriteString("  - Masse totale du sable humide : " & .MasseHumide.ToString("#0") & " kg ")
                    rtf.NewLine()
                End With
                If General.Beton.NbSable = 2 Then
                    With .Item(1)
                        rtf.WriteString("Sable n° 2 : ")
                        rtf.NewLine()
                        rtf.WriteString("  - Teneur en eau : " & (.Humidite * 100).ToString("#0.00") & " %.")
                        rtf.NewLine()
                        rtf.WriteString("  - Apport en eau à la masse de sable : " & (.Masse * .Humidite).ToString("#0.0") & " kg.")
                        rtf.NewLine()
                        .MasseHumide = Math.Truncate(.Masse + .Masse * .Humidite)
                        rtf.WriteString("  - Masse totale du sable humide : " & .MasseHumide.ToString("#0") & " kg ")
                        rtf.NewLine()
                    End With
                End If
            End With

            With General.Gravillon
                With .Item(0)
                    rtf.WriteString("Gravillon n° 1 : ")
                    rtf.NewLine()
                    rtf.WriteString("  - Teneur en eau : " & (.Humidite * 100).ToString("#0.00") & " %.")
                    rtf.NewLine()
                    rtf.WriteString("  - Apport en eau à la masse de Gravillon : " & (.Masse * .Humidite).ToString("#0.0") & " kg.")
                    rtf.NewLine()
                    .MasseHumide = Math.Truncate(.Masse + .Masse * .Humidite)
                    rtf.WriteString("  - Masse totale du Gravillon humide : " & .MasseHumide.ToString("#0") & " kg ")
                    rtf.NewLine()
                End With
                If General.Beton.NbGravillon = 2 Then
                    With .Item(1)
                        rtf.WriteString("Gravillon n° 2 : ")
                        rtf.NewLine()
                        rtf.WriteString("  - Teneur en eau : " & (.Humidite * 100).ToString("#0.00") & " %.")
                        rtf.NewLine()
                        rtf.WriteString("  - Apport en eau à la masse de Gravillon : " & (.Masse * .Humidite).ToString("#0.0") & " kg.")
                        rtf.NewLine()
                        .MasseHumide = Math.Truncate(.Masse + .Masse * .Humidite)
                        rtf.WriteString("  - Masse totale du Gravillon humide : " & .MasseHumide.ToString("#0") & " kg ")
                        rtf.NewLine()
                    End With
                End If
            End With
            Dim Q_Eau_sab As Double = 0.0 ' quantité d'eau apportée par le sable
            Dim Q_Eau_Grav As Double = 0.0 ' quantité d'eau apportée par le gravillon
            rtf.WriteString("Eau : ")
            rtf.NewLine()
            rtf.WriteString("  - Correction sur la quantité d'eau totale : ")
            rtf.NewLine()
            rtf.WriteString("  - Quantité d'eau apportée par le sable : ")
            ' The water brought by each aggregate is summed over NbSable sands and NbGravillon
            ' gravels.
            For I = 1 To General.Beton.NbSable
                With General.Sable.Item(I - 1)
                    Q_Eau_sab += .Masse * .Humidite
                End With
            Next I
            rtf.WriteString(Q_Eau_sab.ToString("#0.0") & " L.")

            rtf.NewLine()
            rtf.WriteString("  - Quantité d'eau apportée par le gravillon : ")
            For I = 1 To General.Beton.NbGravillon
                With General.Gravillon.Item(I - 1)
                    Q_Eau_Grav += .Masse * .Humidite
                End With
            Next I
            rtf.WriteString(Q_Eau_Grav.ToString("#0.0") & " L.")
            rtf.NewLine()
            ' Eau in General.Beton is overwritten here with the water left to add after the
            ' aggregates' moisture, floored. Example: 210 − 33.4 − 6.0 = 170.6 gives 170 L. Later
            ' readers of General.Beton.Eau see this corrected value.
            General.Beton.Eau = Math.Floor(General.Beton.Eau - Q_Eau_Grav - Q_Eau_sab)
            Dim Q_tot_gle_hum As Double = 0.0
            rtf.WriteString("  - Quantité d'eau après correction : " & General.Beton.Eau.ToString("#0.0") & " L.")
            rtf.NewLine()
            rtf.NewLine()

            rtf.Underline = True
            rtf.WriteString("Composition pondérale humide : ")
            rtf.Underline = False
            rtf.NewLine()
            With General.Beton
                rtf.WriteString("  - Ciment : " & .C & " kg.")
                rtf.NewLine()
                rtf.WriteString("  - Eau : " & .Eau & " L.")
                rtf.NewLine()
                rtf.WriteString("  - Sable n°1 : " & General.Sable(0).MasseHumide.ToString("#0") & " kg.")
                rtf.NewLine()
                ' The wet total sums cement, corrected water and wet aggregate masses; the
                ' addition and plasticiser are not included here.
                Q_tot_gle_hum = .C + .Eau + General.Sable(0).MasseHumide
                If .NbSable = 2 Then
                    rtf.WriteString("  - Sable n°2 : " & General.Sable(1).MasseHumide.ToString("#0") & " kg.")
                    rtf.NewLine()
                    Q_tot_gle_hum += General.Sable(1).MasseHumide
                End If
                rtf.WriteString("  - Gravillon n°1 : " & General.Gravillon(0).MasseHumide.ToString("#0") & " kg.")
                rtf.NewLine()
                Q_tot_gle_hum += General.Gravillon(0).MasseHumide
                If .NbGravillon = 2 Then
                    rtf.WriteString("  - Gravillon n°2 : " & General.Gravillon(1).MasseHumide.ToString("#0") & " kg.")
                    rtf.NewLine()
                    Q_tot_gle_hum += General.Gravillon(1).MasseHumide
                End If
            End With 'General.Beton
            rtf.WriteString("--------------------------------------")
            rtf.NewLine()
            rtf.WriteString("Total Général : " & Q_tot_gle_hum.ToString("#0") & " kg.")
            rtf.NewLine()
        End If

        '*6. Vérifications de la formulation

        'début des vérifications
        rtf.FontSize = 12
        rtf.NewLine()
        rtf.Underline = True
        rtf.Bold = True
        rtf.WriteString("6 - Vérification de la teneur en fines")
        rtf.Underline = False
        rtf.Bold = False
        rtf.FontSize = 9
        rtf.NewLine()
        rtf.NewLine()
        rtf.WriteString("Pour rappel, le volume des fines (Vf) est l'ensemble des grains solides d'un béton passant au tamis de maille 63 μm.")
        rtf.NewLine()
        rtf.WriteString("Vf = Volume Ciment (Vc) + Volume Sable passant 63 μm (Vs) + Volume Addition minérale (VA)")
        rtf.NewLine()

        ' The sand fines volume is recomputed from scratch over NbSable sands as Vol ×
        ' TeneurFines. Example: 257 L × 0.05 = 12.9 L.
        Vol_Sable_0_DF = 0
        For I = 1 To General.Beton.NbSable
            Vol_Sable_0_DF += General.Sable(I - 1).Vol * General.Sable(I - 1).TeneurFines
        Next

        With General.Beton.Addition
            If .Addition = 0 Then
                rtf.WriteString("Aucune addition minérale : VA = 0")
                rtf.NewLine()
            Else
                Select Case .Addition
                    Case 1 ' fc A
                        rtf.WriteString("Addition minérale au ciment : fines calcaires de catégorie A")
                    Case 2     ' fc B
                        rtf.WriteString("Addition minérale au ciment : fines calcaires de catégorie B")
                    Case 3 ' Cendre volante
                        rtf.WriteString("Addition minérale au ciment : cendre volante siliceuse")
                    Case 4 ' laitier
                        rtf.WriteString("Addition minérale au ciment : laitier vitrifié")
                    Case 5 ' Fumée de silice
                        rtf.WriteString("Addition minérale au ciment : fumée de silice")
                    Case 6 '  Quartz
                        rtf.WriteString("Addition minérale au ciment : addition siliceuse de minéralogie QZ")
                    Case 7 ' Metakaolin
                        rtf.WriteString("Addition minérale au ciment : Métakaolin")

                End Select
                rtf.WriteString(" - densité = " & .MV.ToString("#0.00") & " - quantité = ")
                rtf.Bold = True
                ' Vol_Add is recomputed from the same quantity that is printed: Quantite unless
                ' the addition is imposed.
                Select Case .Q_Impose
                    Case Is = Not True
                        rtf.WriteString(.Quantite.ToString("#0"))
                        rtf.Bold = False
                        rtf.WriteString(" kg/m3")
                        rtf.NewLine()
                        Vol_Add = .Quantite / .MV
                    Case Is = True
                        rtf.WriteString(.QuantiteImpose.ToString("#0"))
                        rtf.Bold = False
                        rtf.WriteString(" kg/m3")
                        rtf.NewLine()
                        Vol_Add = .QuantiteImpose / .MV
                End Select
                rtf.WriteString("Addition minérale : Volume VA = ")
                rtf.Bold = True
                rtf.WriteString(Vol_Add.ToString("#0.0"))
                rtf.Bold = False
                rtf.WriteString(" L/m")
                rtf.Superscript = True
                rtf.WriteString("3")
                rtf.Superscript = False
                rtf.NewLine()

            End If
        End With
        rtf.WriteString("Sable : volume de fines : Vs = " & Vol_Sable_0_DF.ToString("#0.0") & " L/m")
        rtf.Superscript = True
        rtf.WriteString("3")
        rtf.Superscript = False
        rtf.NewLine()
        rtf.WriteString("Ciment : volume de fines : Vc = " & Vol_Ea.ToString("#0.0") & " L/m")
        rtf.Superscript = True
        rtf.WriteString("3")
        rtf.Superscript = False
        rtf.NewLine()

        ' Vf = cement volume + sand fines + addition volume. Example: 124.8 + 12.9 + 0 = 137.7
        ' L/m3, which is then compared with the floor and ceiling from s.
        Vol_Air = Vol_Ea + Vol_Sable_0_DF + Vol_Add
        rtf.WriteString("Volume total de fines : Vf = Vc + Vs + VA = " & Vol_Ea.ToString("#0.0") & " + " & Vol_Sable_0_DF.ToString("#0.0") & " + " & Vol_Add.ToString("#0.0") & " = ")
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString(Vol_Air.ToString("#0.0") & " L/m")
        rtf.Superscript = True
        rtf.WriteString("3")
        rtf.Superscript = False
        rtf.Bold = False
        rtf.Underline = False
        rtf.NewLine()
        rtf.NewLine()

        rtf.WriteString("Volume optimal en fines : ")
        rtf.Underline = True
        rtf.Bold = True
        rtf.WriteString(s.ToString("#0")) 'Volume opti tab I cahier
        rtf.Bold = False
        rtf.Underline = False
        rtf.WriteString(" L/m")
        rtf.Superscript = True
        rtf.WriteString("3")
        rtf.Superscript = False
        rtf.NewLine()
        rtf.NewLine()
        rtf.Underline = True
        rtf.WriteString("Vérification")
        rtf.Underline = False
        rtf.NewLine()
        'controler la valeur de Vf de la formulation calculée par rapport au volume min pour éviter la ségrégation
        If Vol_Air < Vmin_Segreg Then 'risque de ségrégation
            ' Falling below the segregation floor adds a warning that is printed again in section
            ' 7.
            msg = "Le volume de fines est inférieur à la valeur plancher pour éviter le risque de ségrégation : " & Vol_Air.ToString("#0.0") & " pour une valeur minimale de :" & Vmin_Segreg.ToString("#0")
            rtf.WriteString(msg)
            rtf.NewLine()
            General.Aff.msg_Avertiss.Add(msg)
        Else
            msg = "Volume de fines > valeur plancher pour éviter le risque de ségrégation : " & Vol_Air.ToString("#0.0") & " > " & Vmin_Segreg.ToString("#0") & " -- OK"
            rtf.WriteString(msg)
            rtf.NewLine()
        End If

        'controle Volume de fines par rapport à V parement
        If Vol_Air > V_parement Then 'risque concernant le beau parement
            ' Above the facing ceiling, the wording depends on the addition. A fines-complement
            ' addition or no addition gives one warning. An imposed addition also suggests how
            ' much to remove. A non-imposed one adds a note asking the user to revisit the
            ' assumptions.
            With General.Beton
                With .Addition
                    If .Addition > 0.1 Then
                        If .ComplementFines Then ' laddition vient en complement des fines
                            rtf.WriteString("Risque concernant la qualité du parement : ")
                            rtf.NewLine()
                            msg = "Le volume de fines est supérieur à la valeur plafond pour obtenir un beau parement : " & Vol_Air.ToString("#0") & " pour une valeur maximale de :" & V_parement.ToString("#0")
                            rtf.InsertTab()
                            rtf.WriteString(msg)
                            rtf.NewLine()
                            General.Aff.msg_Avertiss.Add(msg)
                        Else
                            ' le calcul du Volume optimal de fines tient compte de l'Addition
                            If .Q_Impose Then
                                rtf.WriteString("Risque concernant la qualité du parement : ")
                                rtf.NewLine()
                                msg = "Le volume de fines est supérieur à la valeur plafond pour obtenir un beau parement : " & Vol_Air.ToString("#0") & " pour une valeur maximale de :" & V_parement.ToString("#0")
                                rtf.InsertTab()
                                rtf.WriteString(msg)
                                rtf.NewLine()
                                General.Aff.msg_Avertiss.Add(msg)
                                ' The excess volume is turned into addition mass, truncated, plus
                                ' 1 kg. Example: Vf 170, ceiling 161 and MV 2.7 give 24 + 1 = 25
                                ' kg. If that reaches the imposed quantity, the user is told to
                                ' revisit the assumptions instead.
                                Dim Q_diminu = Math.Truncate((Vol_Air - V_parement) * .MV) + 1
                                If Q_diminu < .QuantiteImpose Then
                                    msg = "Vérifier si vous ne pouvez pas diminuer la quantité d'Addition d'une valeur de " & Q_diminu.ToString("#0.0") & " kg/m3"
                                Else
                                    msg = "La quantité à diminuer ( = " & Q_diminu.ToString("#0.0") & " kg/m3) excède la quantité d'Addition (= " & .QuantiteImpose.ToString("#0") & " kg/m3) - Revoyez les hypothèses de formulation."
                                End If
                                rtf.InsertTab()
                                rtf.WriteString(msg)
                                rtf.NewLine()
                                General.Aff.msg_Avertiss.Add(msg)
                            Else
                                rtf.WriteString("Risque concernant la qualité du parement : ")
                                rtf.NewLine()
                                msg = "Le volume de fines est supérieur à la valeur plafond pour obtenir un beau parement : " & Vol_Air.ToString("#0") & " pour une valeur maximale de :" & V_parement.ToString("#0")
                                rtf.InsertTab()
                                rtf.WriteString(msg)
                                rtf.NewLine()
                                General.Aff.msg_Avertiss.Add(msg)
                                msg = "Les éléments de calcul n'ont pas permis d'obtenir une valeur de volume de fines plus basse. Revoyez les hypothèses de formulation."
                                rtf.InsertTab()
                                rtf.WriteString(msg)
                                rtf.NewLine()
                                General.Aff.msg_Avertiss.Add(msg)
                            End If
                        End If
                    Else ' pas d'addition
                        msg = "Le volume de fines est supérieur à la valeur plafond pour obtenir un beau parement : " & Vol_Air.ToString("#0") & " pour une valeur maximale de :" & V_parement.ToString("#0")
                        rtf.WriteString(msg)
                        rtf.NewLine()
                        General.Aff.msg_Avertiss.Add(msg)
                    End If
                End With
            End With
        Else
            msg = "Volume de fines < valeur plafond pour obtenir un beau parement : " & Vol_Air.ToString("#0") & " < " & V_parement.ToString("#0") & " -- OK"
            rtf.WriteString(msg)
            rtf.NewLine()
        End If

        rtf.FontSize = 12
        rtf.NewLine()
        rtf.Underline = True
        rtf.Bold = True
        rtf.WriteString("7 - Avertissements")
        rtf.Underline = False
        rtf.Bold = False
        rtf.FontSize = 9
        rtf.NewLine()
        rtf.NewLine()
        ' Prints every message in General.Aff.msg_Avertiss in order, including those this method
        ' added for sand fineness and fines volume.
        If General.Aff.msg_Avertiss.Count = 0 Then
            rtf.WriteString("Aucun avertissement.")
            rtf.NewLine()
        Else
            With General.Aff
                For I = 1 To .msg_Avertiss.Count
                    rtf.WriteString(.msg_Avertiss.Item(I - 1).ToString)
                    rtf.NewLine()
                Next
            End With

        End If

        ' Closes the group opened after the volume chapter; every path that reaches here has an
        ' open group.
        rtf.WriteEndGroup()

    End Sub


End Module
