' Builds the reference grading curve, a broken line O-A-B of cumulative percent passing against
' sieve size, for two concrete mix design methods (Dreux/Gorisse and Baron/Ollivier), and solves
' dense linear systems by Gaussian elimination. Both curve routines read the aggregates in
' General.Gravillon and General.Sable and the mix settings on General.Beton. They write the
' coordinates XO, YO, XA, YA, XB and YB onto Beton and narrate each step into an RTF group that
' they open and close on every exit. On failure they show a message box, set the caller's Verif to
' False and return early, so the caller must set Verif to True beforehand and test it afterwards.
' Gauss_Pivot_Max works on 1-based arrays and reports a singular matrix the same way, through
' Verif.
Imports LaboBeton.General
Imports To_Rtf

Partial Module Calcul

#Region "Calculs et traitements"

#Region "Etendues granulaires - Méthodes Dreux/Gorisse et Baron/Ollivier"

    ''' <summary>
    ''' Places O at (0.08 mm, 0 %) and B at (dmax, 100 %). XA comes from dmax, and YA = 50 - √dmax +
    ''' Kg + Ks + Kp, with Kg interpolated from tables keyed by vibration level, aggregate shape and
    ''' cement content. Any early exit leaves XA and YA as they were before the failing step.
    ''' </summary>
    Private Sub DroitebriseeOAB_DreuxGorisse(ByRef Verif As Boolean, ByRef rtf As RtfAnsiTextWriter)
        ' Calcul du tracé de la droite brisée de Dreux/Gorisse

        Dim Beton As clsBeton = General.Beton
        ' dmax stays 0 when there are neither one nor two gravels, and that value then falls into
        ' the Case Else stop below.
        Dim dmax As Double
        Dim Ks, Kg, Kp As Double
        Dim vibration, Forme As Byte
        ' For the matching cement band, C is the lower bound in kg, Gexec is Kg at C and G is Kg
        ' at C + 50. If no band matches (cement below 200 or vibration outside 1 to 4), all three
        ' stay 0 and Kg ends at 0.
        Dim Gexec, G, C As Integer
        Dim vfm As Double

        ' The group opened here is closed by every Exit Sub path and by the normal end, so the RTF
        ' output stays balanced.
        rtf.WriteStartGroup()
        rtf.FontSize = 12
        rtf.FontSize = 9

        ' Récupération du diamètre max du granulat - dmax
        Select Case General.Gravillon.Count
            Case 1
                dmax = General.Gravillon(0).Dmg
            Case 2
                ' With two gravels, the coarser one sets dmax, e.g. 12.5 and 20 give 20.
                dmax = Math.Max(General.Gravillon(0).Dmg, General.Gravillon(1).Dmg)
        End Select

        ' Test pour établir le tracé de la droite brisée
        ' Point d'origine
        Beton.XO = 0.08
        Beton.YO = 0.0
        rtf.WriteString("- O point origine de la droite :")
        rtf.NewLine()
        rtf.WriteString("  XO = 0.08 mm Module Tamis de 20")
        rtf.NewLine()
        rtf.WriteString("  YO = 0 %.")
        rtf.NewLine()

        ' Point final
        Beton.XB = dmax
        Beton.YB = 100
        rtf.WriteString("- B point final de la droite brisée :")
        rtf.NewLine()
        ' The If guard prints a module of 0 for a dmax missing from Module_Tamis instead of
        ' letting the indexer throw.
        rtf.WriteString("  XB = diamètre maximal du granulat = " & dmax.ToString("#0.0") & " mm soit Module Tamis de " & If(Beton.Module_Tamis.ContainsKey(dmax), Beton.Module_Tamis(dmax), 0).ToString("#0"))
        rtf.NewLine()
        rtf.WriteString("  YB = 100% de passant (ou Tamisats)")
        rtf.NewLine()

        ' Point de brisure
        rtf.WriteString("- A point de brisure de la droite ") : rtf.NewLine()
        ' The 20 mm limit splits the two ways of placing the break point: halving dmax, or taking
        ' the midpoint of sieve modules.
        If dmax <= 20 Then
            rtf.WriteString("- Dmax = " & dmax.ToString("#0.00") & " mm ≤ 20 mm :") : rtf.NewLine()

            ' On vérifie que Dmax correspond à une valeur de module de tamis; si oui, alors on divise le Dmax par 2
            Select Case dmax
                ' These are exact Double comparisons, so dmax must equal one of these sieve sizes
                ' exactly. Each half (e.g. 16 gives XA = 8) must also be a key of Module_Tamis, or
                ' the indexer in the message throws.
                Case 20.0, 16.0, 10.0, 8.0, 6.3, 5.0, 4.0, 2.5, 2.0, 1.6
                    Beton.XA = dmax / 2
                    rtf.WriteString("  XA = diamètre maximal du granulat/2 = " & Beton.XA.ToString("#0.00") & " mm soit Module Tamis de " & Beton.Module_Tamis(dmax / 2).ToString("#0"))
                    rtf.NewLine()

                ' Half of 12.5 is 6.25, which is not in the sieve series, so the nearest sieve 6.3
                ' is used.
                Case 12.5
                    Beton.XA = 6.3
                    rtf.WriteString("  XA = diamètre maximal du granulat/2 arrondi à 6,3mm soit Module Tamis de " & Beton.Module_Tamis(6.3).ToString("#0"))
                    rtf.NewLine()

                ' Half of 3.15 is 1.575; the break point is set to the 1.25 sieve.
                Case 3.15
                    Beton.XA = 1.25
                    rtf.WriteString("  XA = diamètre maximal du granulat/2 arrondi à 1.25mm soit Module Tamis de " & Beton.Module_Tamis(1.25).ToString("#0"))
                    rtf.NewLine()

                ' Catches sizes that are not sieves, sizes below 1.6 and the dmax of 0 left when
                ' the gravel count is neither one nor two.
                Case Else
                    Dim Msg As String = String.Empty
                    Msg = "Le diamètre Dmax = " & dmax.ToString("#0.00") & " mm ne correspond pas à un diamètre de module de tamis ou il est inférieur à 1,6mm. Cette formulation n'est pas adaptée à des microbéton."
                    MessageBox.Show(String.Concat(Msg, Environment.NewLine, "Le calcul est arrêté."), "Calcul des coordonnées de la droite brisée", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Verif = False
                    rtf.WriteEndGroup()
                    Exit Sub
            End Select
        Else
            rtf.WriteString("- Dmax = " & dmax.ToString("#0.00") & " mm > 20 mm :") : rtf.NewLine()
            ' On calcule le diamètre de pointe de brisure soit la moyenne du module tamis de dmax et du module tamis de 5 mm

            Beton.XA = 0.0
            ' Val is the truncated midpoint of the two sieve modules. It must equal a value stored
            ' in Module_Tamis exactly, otherwise (as with a dmax that is no sieve, Val 0) XA stays
            ' 0 and the check below ends the calculation.
            Dim Val As Integer = 0
            ' Example: if the modules of dmax and of 5 mm sum to 83, Val = Truncate(41.5) = 41,
            ' and XA becomes the sieve whose module is 41.
            If Beton.Module_Tamis.ContainsKey(dmax) Then Val = CInt(Math.Truncate((Beton.Module_Tamis(dmax) + Beton.Module_Tamis(5.0)) / 2))

            ' Recherche dans le dictionnaire des modules_tamis en fonction de la valeur trouvée précédemment pour récupérer la clé correspondante
            For Each Item In Beton.Module_Tamis
                If Val = Item.Value Then
                    Beton.XA = Item.Key
                    Exit For
                End If
            Next

            ' XA still at 0 means no sieve carries the module Val, either because dmax had no
            ' module or because the midpoint has no sieve.
            If Beton.XA = 0.0 Then
                Dim Msg As String = String.Empty
                Msg = "Le diamètre Dmax = " & dmax.ToString("#0.00") & " mm ne correspond pas à un diamètre de module de tamis - Cas Dmax > 20mm. Cette formulation n'est pas adaptée."
                MessageBox.Show(String.Concat(Msg, Environment.NewLine, "Le calcul est arrêté."), "Calcul des coordonnées de la droite brisée", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Verif = False
                rtf.WriteEndGroup()
                Exit Sub
            End If

            rtf.WriteString("  XA = est pris égal au milieu du segment [module tamis (5mm) - module tamis (Dmax)] soit le module " & Val.ToString("#0") & " soit une valeur pour XA = " & Beton.XA.ToString("#0.00") & " mm.")
            rtf.NewLine()
        End If

        ' Calcul des corrections ks, kg, kp
        Ks = 0.0
        ' With one sand its own fineness modulus is used. Otherwise, when there are several sands,
        ' the target modulus stored on the second sand is used. NbSable and Sable.Count are tested
        ' separately, so they must agree.
        If Beton.NbSable = 1 Then
            vfm = General.Sable(0).mf
        ElseIf General.Sable.Count > 1 Then
            vfm = General.Sable(1).mfCible
        Else
            ' Une erreur est provoquée [PB]
            Dim Msg As String = String.Empty
            Msg = "Pb dans le calcul du coef Ks correctif suivant le module de finesse."
            MessageBox.Show(String.Concat(Msg, Environment.NewLine, "Le calcul est arrêté."), "Calcul des coordonnées de la droite brisée", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Verif = False
            rtf.WriteEndGroup()
            Exit Sub
        End If

        ' Ks is 0 at a fineness modulus of 2.5, positive above and negative below, e.g. mf 2.8
        ' gives 6 × 2.8 - 15 = 1.8.
        Ks = 6 * vfm - 15
        rtf.WriteString("Ks correctif suivant le module de finesse : Ks = " & Ks.ToString("#0.00"))
        rtf.NewLine()


        Kp = 0
        ' A pumpable mix raises the break point by a fixed 8 %.
        If Beton.Pompe = True Then
            Kp = 8
            rtf.WriteString("Kp correctif pour béton pompable : Kp = " & Kp.ToString("#0.00"))
            rtf.NewLine()
        Else
            rtf.WriteString("Kp correctif pour béton pompable : Kp = " & Kp.ToString("#0") & " - Béton non pompable")
            rtf.NewLine()
        End If

        ' Correction du coefficient Kg suivant la qualité du granulat, sa vibration et la quantité de ciment
        Kg = 0
        ' La forme du granulat pour le choix de Kg : 1=concassé ; 2=roulé
        Forme = 2
        If General.Sable.Count = 1 Then
            If General.Sable(0).Forme = 1 Then Forme = 1
        ElseIf General.Sable.Count = 2 Then
            If General.Sable(0).Forme = 1 Then Forme = 1
            If General.Sable(1).Forme = 1 Then Forme = 1
        End If

        If General.Gravillon.Count = 1 Then
            If General.Gravillon(0).Forme = 1 Then Forme = 1
        ElseIf General.Gravillon.Count = 2 Then
            If General.Gravillon(0).Forme = 1 Then Forme = 1
            If General.Gravillon(1).Forme = 1 Then Forme = 1
        End If

        ' Définition de vibration
        vibration = General.Beton.Vibration

        ' Each table steps Kg by 2 for every 50 kg of cement. Rolled aggregate and stronger
        ' vibration shift the whole table down by 2 per step, e.g. crushed with intense vibration
        ' uses the same values as rolled with careful vibration.
        Select Case vibration
            Case 1, 2
                ' Vibration faible ou moyenne
                If Forme = 1 Then
                    ' granulats concassés
                    Select Case Beton.C
                        Case Is >= 450
                            G = 0 : Gexec = 0 : C = 450
                        Case Is > 400
                            G = 0 : Gexec = 2 : C = 400
                        Case 400
                            G = 2 : Gexec = 2 : C = 400
                        Case Is > 350
                            G = 2 : Gexec = 4 : C = 350
                        Case 350
                            G = 4 : Gexec = 4 : C = 350
                        Case Is > 300
                            G = 4 : Gexec = 6 : C = 300
                        Case 300
                            G = 6 : Gexec = 6 : C = 300
                        Case Is > 250
                            G = 6 : Gexec = 8 : C = 250
                        Case 250
                            G = 8 : Gexec = 8 : C = 250
                        Case Is > 200
                            G = 8 : Gexec = 10 : C = 200
                        Case 200
                            G = 10 : Gexec = 10 : C = 200
                    End Select

                Else
                    ' granulats roulés
                    Select Case Beton.C
                        Case Is >= 450
                            G = -2 : Gexec = -2 : C = 450
                        Case Is > 400
                            G = -2 : Gexec = 0 : C = 400
                        Case 400
                            G = 0 : Gexec = 0 : C = 400
                        Case Is > 350
                            G = 0 : Gexec = 2 : C = 350
                        Case 350
                            G = 2 : Gexec = 2 : C = 350
                        Case Is > 300
                            G = 2 : Gexec = 4 : C = 300
                        Case 300
                            G = 4 : Gexec = 4 : C = 300
                        Case Is > 250
                            G = 4 : Gexec = 6 : C = 250
                        Case 250
                            G = 6 : Gexec = 6 : C = 250
                        Case Is > 200
                            G = 6 : Gexec = 8 : C = 200
                        Case 200
                            G = 8 : Gexec = 8 : C = 200
                    End Select

                End If


            Case 3
                ' Vibration soignée
                If Forme = 1 Then
                    ' granulats concassés
                    Select Case Beton.C
                        Case Is >= 450
                            G = -2 : Gexec = -2 : C = 450
                        Case Is > 400
                            G = -2 : Gexec = 0 : C = 400
                        Case 400
                            G = 0 : Gexec = 0 : C = 400
                        Case Is > 350
                            G = 0 : Gexec = 2 : C = 350
                        Case 350
                            G = 2 : Gexec = 2 : C = 350
                        Case Is > 300
                            G = 2 : Gexec = 4 : C = 300
                        Case 300
                            G = 4 : Gexec = 4 : C = 300
                        Case Is > 250
                            G = 4 : Gexec = 6 : C = 250
                        Case 250
                            G = 6 : Gexec = 6 : C = 250
                        Case Is > 200
                            G = 6 : Gexec = 8 : C = 200
                        Case 200
                            G = 8 : Gexec = 8 : C = 200
                    End Select
                Else
                    Select Case Beton.C
                        Case Is >= 450
                            G = -4 : Gexec = -4 : C = 450
                        Case Is > 400
                            G = -4 : Gexec = -2 : C = 400
                        Case 400
                            G = -2 : Gexec = -2 : C = 400
                        Case Is > 350
                            G = -2 : Gexec = 0 : C = 350
                        Case 350
                            G = 0 : Gexec = 0 : C = 350
                        Case Is > 300
                            G = 0 : Gexec = 2 : C = 300
                        Case 300
                            G = 2 : Gexec = 2 : C = 300
                        Case Is > 250
                            G = 2 : Gexec = 4 : C = 250
                        Case 250
                            G = 4 : Gexec = 4 : C = 250
                        Case Is > 200
                            G = 4 : Gexec = 6 : C = 200
                        Case 200
                            G = 6 : Gexec = 6 : C = 200
                    End Select
                End If

            Case 4
                ' Vibration intense
                If Forme = 1 Then
                    Select Case Beton.C
                        Case Is >= 450
                            G = -4 : Gexec = -4 : C = 450
                        Case Is > 400
                            G = -4 : Gexec = -2 : C = 400
                        Case 400
                            G = -2 : Gexec = -2 : C = 400
                        Case Is > 350
                            G = -2 : Gexec = 0 : C = 350
                        Case 350
                            G = 0 : Gexec = 0 : C = 350
                        Case Is > 300
                            G = 0 : Gexec = 2 : C = 300
                        Case 300
                            G = 2 : Gexec = 2 : C = 300
                        Case Is > 250
                            G = 2 : Gexec = 4 : C = 250
                        Case 250
                            G = 4 : Gexec = 4 : C = 250
                        Case Is > 200
                            G = 4 : Gexec = 6 : C = 200
                        Case 200
                            G = 6 : Gexec = 6 : C = 200
                    End Select
                Else
                    Select Case Beton.C
                        Case Is >= 450
                            G = -6 : Gexec = -6 : C = 450
                        Case Is > 400
                            G = -6 : Gexec = -4 : C = 400
                        Case 400
                            G = -4 : Gexec = -4 : C = 400
                        Case Is > 350
                            G = -4 : Gexec = -2 : C = 350
                        Case 350
                            G = -2 : Gexec = -2 : C = 350
                        Case Is > 300
                            G = -2 : Gexec = 0 : C = 300
                        Case 300
                            G = 0 : Gexec = 0 : C = 300
                        Case Is > 250
                            G = 0 : Gexec = 2 : C = 250
                        Case 250
                            G = 2 : Gexec = 2 : C = 250
                        Case Is > 200
                            G = 2 : Gexec = 4 : C = 200
                        Case 200
                            G = 4 : Gexec = 4 : C = 200
                    End Select
                End If
        End Select

        ' Linear interpolation within the band. Example: vibration 1, crushed, cement 375 selects
        ' G = 2, Gexec = 4, C = 350, so Kg = 4 + (2 - 4) × 25 / 50 = 3. At exactly 350 or 400 it
        ' gives 4 or 2.
        Kg = Gexec + (G - Gexec) * (Beton.C - C) / 50


        rtf.WriteString("Kg correctif suivant la qualité du granulat, sa vibration et la quantité de ciment : Kg = " & Kg.ToString("#0.00"))
        rtf.NewLine()

        ' Example: dmax 16, Kg 3, Ks 0, Kp 0 gives YA = 50 - 4 + 3 = 49 %.
        Beton.YA = 50 - Math.Sqrt(dmax) + Kg + Ks + Kp
        rtf.WriteString("  YA = 50 - √Dmax + Kg + Ks + Kp = " & Beton.YA.ToString("#0.00") & " %.")
        rtf.NewLine()
        rtf.WriteEndGroup()
        ' Only the local reference is cleared; the coordinates were already written through it.
        Beton = Nothing
    End Sub

    ''' <summary>
    ''' Places O at (0.063 mm, 0 %) and B at (dmax, 100 %). XA is half of dmax rounded to a sieve,
    ''' and YA = 50 - √dmax + Kg + Kba + Kp + Ks. Unlike the Dreux/Gorisse routine, Kg depends only
    ''' on aggregate shape, Kp on slump, a reinforcement term Kba is added and Ks is optional.
    ''' </summary>
    Private Sub DroitebriseeOAB_BaronOllivier(ByRef Verif As Boolean, ByRef rtf As RtfAnsiTextWriter)
        ' Calcul du tracé de la droite brisée de Baron/Ollivier

        Dim Beton As clsBeton = General.Beton
        ' dmax stays 0 when there are neither one nor two gravels; the Case Else below then stops
        ' the calculation.
        Dim dmax As Double
        Dim Ks, Kg, Kp, KBA As Double
        Dim vfm As Double

        rtf.WriteStartGroup()
        rtf.FontSize = 12
        rtf.FontSize = 9

        ' Récupération du diamètre max du granulat - dmax
        Select Case General.Gravillon.Count
            Case 1
                dmax = General.Gravillon(0).Dmg
            Case 2
                dmax = Math.Max(General.Gravillon(0).Dmg, General.Gravillon(1).Dmg)
        End Select

        ' Test pour établir le tracé de la droite brisée
        ' Point d'origine
        Beton.XO = 0.063
        Beton.YO = 0.0
        rtf.WriteString("- O point origine de la droite :")
        rtf.NewLine()
        rtf.WriteString("  XO = 0.063 mm - Module Tamis de 19")
        rtf.NewLine()
        rtf.WriteString("  YO = 0 %.")
        rtf.NewLine()

        ' Point final
        Beton.XB = dmax
        Beton.YB = 100
        rtf.WriteString("- B point final de la droite brisée :")
        rtf.NewLine()
        rtf.WriteString("  XB = diamètre maximal du granulat = " & dmax.ToString("#0.0") & " mm soit Module Tamis de " & If(Beton.Module_Tamis.ContainsKey(dmax), Beton.Module_Tamis(dmax), 0).ToString("#0"))
        rtf.NewLine()
        rtf.WriteString("  YB = 100% de passant (ou Tamisats)")
        rtf.NewLine()

        ' Point de brisure
        rtf.WriteString("- A point de brisure de la droite ") : rtf.NewLine()
        rtf.WriteString("- Dmax = " & dmax.ToString("#0.00") & " mm ≤ 20 mm :") : rtf.NewLine()

        ' On vérifie que Dmax correspond à une valeur de module de tamis; si oui, alors on divise le Dmax par 2
        Select Case dmax
            ' There is no 20 mm split here: sizes up to 80 mm are simply halved. Each half (e.g.
            ' 40 gives 20) must be a key of Module_Tamis or the message lookup throws.
            Case 80.0, 63.0, 50.0, 40.0, 25.0, 20.0, 16.0, 10.0, 8.0, 6.3, 5.0, 4.0, 2.5, 2.0, 1.6
                Beton.XA = dmax / 2
                rtf.WriteString("  XA = diamètre maximal du granulat/2 = " & Beton.XA.ToString("#0.00") & " mm soit Module Tamis de " & Beton.Module_Tamis(dmax / 2).ToString("#0"))
                rtf.NewLine()
            ' Half of 31.5 is 15.75, so the break point goes to the 16 mm sieve.
            Case 31.5
                Beton.XA = 16.0
                rtf.WriteString("  XA = diamètre maximal du granulat/2 arrondi à 16 mm soit Module Tamis de " & Beton.Module_Tamis(16.0).ToString("#0"))
                rtf.NewLine()
            Case 12.5
                Beton.XA = 6.3
                rtf.WriteString("  XA = diamètre maximal du granulat/2 arrondi à 6,3 mm soit Module Tamis de " & Beton.Module_Tamis(6.3).ToString("#0"))
                rtf.NewLine()
            Case 3.15
                Beton.XA = 1.25
                rtf.WriteString("  XA = diamètre maximal du granulat/2 arrondi à 1.25 mm soit Module Tamis de " & Beton.Module_Tamis(1.25).ToString("#0"))
                rtf.NewLine()
            Case Else
                Dim Msg As String = String.Empty
                Msg = "Le diamètre Dmax = " & dmax.ToString("#0.00") & " mm ne correspond pas à un diamètre de module de tamis ou il est inférieur à 1,6mm. Cette formulation n'est pas adaptée à des microbéton."
                MessageBox.Show(String.Concat(Msg, Environment.NewLine, "Le calcul est arrêté."), "Calcul des coordonnées de la droite brisée - Méthode Baron - Ollivier", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Verif = False
                rtf.WriteEndGroup()
                Exit Sub
        End Select


        ' Calcul des corrections ks, kg, kp
        'V.C.P.A (Ks) : coefficient correcteur
        'Ciment de type CPA= 0 (non justifié dans la réf)
        'Ciment de type CEM 1 = -2 (non justifié dans la réf)

        '   Finesse (Kg) : pas d’ajout pour Dmax < 20 mm, le module de finesse du sable intervient comme justifié ci-après, par contre pour Dmax = 20 mm [2],
        '   on ajoute au coefficient (k) + 3 par 50 kg de CPA s’il s’agit de CPA et + 2 s’il s’agit de CEM 1
        '   ce coefficient est additif et aboutit au coefficient global (kg) que l’on trouve dans d’autres documents.


        ' Correction du coefficient Kp car beton pompable
        '   Consistance pompable (Kp) : Dans ce cas, on ajoute + 10 pour tenir compte des adjuvants
        '   correspond à un béton pompable : Slump = 4
        Kp = 0.0
        ' Pumpability is read from slump class 4 here, not from Beton.Pompe, and it adds 10.
        If Beton.Slump = 4 Then
            Kp = 10
            rtf.WriteString("Kp correctif pour béton pompable : Kp = " & Kp.ToString("#0") & " - Béton pompable")
            rtf.NewLine()
        Else
            rtf.WriteString("Kp correctif pour béton pompable : Kp = " & Kp.ToString("#0") & " - Béton non pompable")
            rtf.NewLine()
        End If

        ' Correction du coefficient Kg suivant la forme du granulat : 3 si granulat concassé et 0 si granulat roulé
        Kg = 0.0

        ' La forme du granulat pour le choix de Kg : 1=concassé ; 2=roulé
        Dim Concassé As Boolean = False
        ' A single crushed component among the first two sands or the first two gravels gives Kg =
        ' 3; otherwise Kg stays 0.
        If General.Sable.Count = 1 Then
            If General.Sable(0).Forme = 1 Then Concassé = True
        ElseIf General.Sable.Count = 2 Then
            If General.Sable(0).Forme = 1 Then Concassé = True
            If General.Sable(1).Forme = 1 Then Concassé = True
        End If

        If General.Gravillon.Count = 1 Then
            If General.Gravillon(0).Forme = 1 Then Concassé = True
        ElseIf General.Gravillon.Count = 2 Then
            If General.Gravillon(0).Forme = 1 Then Concassé = True
            If General.Gravillon(1).Forme = 1 Then Concassé = True
        End If

        If Concassé = True Then
            Kg = 3
            rtf.WriteString("Kg correctif pour forme du granulat : Kg = " & Kg.ToString("#0") & " - granulat concassé")
            rtf.NewLine()
        Else
            rtf.WriteString("Kg correctif pour forme du granulat : Kg = " & Kg.ToString("#0") & " - granulat roulé")
            rtf.NewLine()
        End If

        ' Correction du coef Kba en fonction de la densité de ferraillage
        '   Béton Armé (KBA) : On ajoute + 5 si la densité de ferraillage est < 80 kg/m3, + 10 si elle est > 80 kg/m3.
        KBA = 0.0
        ' Kp and Kba exclude each other: a pumpable mix takes no reinforcement term, whatever the
        ' reinforcement density.
        If Kp = 10 Then
            rtf.WriteString("Kba correctif pour ferraillage du béton armé : Kba = 0 car le béton est de qualité pompable et donc suffisamment fluide pour un ouvrage en béton armé.")
            rtf.NewLine()
        Else
            ' Code 1 is under 80 kg/m3 of steel (+5) and code 2 is over 80 (+10). Any other code
            ' leaves Kba at 0 and is reported as plain concrete.
            Select Case Beton.DensiteFerraillage
                Case 1
                    KBA = 5
                    rtf.WriteString("Kba correctif pour densité de ferraillage du béton armé : Kba = " & KBA.ToString("#0") & " - Densité de ferraillage < 80kg/m3")
                    rtf.NewLine()
                Case 2
                    KBA = 10
                    rtf.WriteString("Kba correctif pour densité de ferraillage du béton armé : Kba = " & KBA.ToString("#0") & " - Densité de ferraillage > 80kg/m3")
                    rtf.NewLine()
            End Select

            If KBA = 0.0 Then
                rtf.WriteString("Kba correctif pour ferraillage du béton armé : Kba = " & KBA.ToString("#0") & " - Béton non armé")
                rtf.NewLine()
            End If
        End If


        ' Correction du coefficient Ks correctif suivant le module de finesse
        If Beton.Correction_Ks = True Then
            Ks = 0.0
            If Beton.NbSable = 1 Then
                vfm = General.Sable(0).mf
            ElseIf General.Sable.Count > 1 Then
                vfm = General.Sable(1).mfCible
            Else
                ' Une erreur est provoquée [PB]
                Dim Msg As String = String.Empty
                Msg = "Pb dans le calcul du coef Ks correctif suivant le module de finesse."
                MessageBox.Show(String.Concat(Msg, Environment.NewLine, "Le calcul est arrêté."), "Calcul des coordonnées de la droite brisée", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Verif = False
                rtf.WriteEndGroup()
                Exit Sub
            End If
            ' Example: mf 2.2 gives 6 × 2.2 - 15 = -1.8, which lowers the break point.
            Ks = 6 * vfm - 15
            rtf.WriteString("Ks correctif suivant le module de finesse : Ks = " & Ks.ToString("#0.00"))
            rtf.NewLine()
        Else
            rtf.WriteString("Ks correctif suivant le module de finesse : Ks = 0 - Aucune correction demandée")
            rtf.NewLine()
        End If

        ' Example: dmax 20, crushed, pumpable, mf 2.5 with correction gives YA = 50 - 4.47 + 3 + 0
        ' + 10 + 0 ≈ 58.53 %.
        Beton.YA = 50 - Math.Sqrt(dmax) + Kg + KBA + Kp + Ks
        rtf.WriteString("  YA = 50 - √Dmax + Kg + Kba + Kp + Ks = " & Beton.YA.ToString("#0.00") & " %.")
        rtf.NewLine()
        rtf.WriteEndGroup()
        ' Only the local reference is cleared; the coordinates were already written through it.
        Beton = Nothing
    End Sub


#End Region

#Region "Résolution de systèmes linéaires"

    ''' <summary>
    ''' Solves Akg·U = F on 1-based indices 1..n, working on copies so that Akg and F are left
    ''' unchanged. The steps are forward elimination with a conditional row swap, then back
    ''' substitution into U, which must already accept indices up to n. Example: rows (2, 1 | 3) and
    ''' (4, 3 | 7): 4 is not ten times 2, so there is no swap. B(2) = 7 - 2 × 3 = 1 and A(2,2) = 3 -
    ''' 2 × 1 = 1, giving U(2) = 1 and U(1) = (3 - 1) / 2 = 1. Verif is only ever set to False.
    ''' </summary>
    Public Sub Gauss_Pivot_Max(n As Integer, Akg(,) As Double, F() As Double, ByRef U() As Double, ByRef Verif As Boolean)
        ' Résolution du système Akg.U = F par la méthode de Gauss avec recherche du pivot maximal

        Dim Msg As String
        Dim i, j, l, iMax, k, nb As Integer
        Dim Pivot, Somme, Temp As Double
        ' VB bounds run from 0 to n, and row and column 0 are never used.
        Dim A(n, n) As Double
        Dim B(n) As Double

        ' Copie de la matrice et du second membre
        For i = 1 To n
            B(i) = F(i)
            For j = 1 To n
                A(i, j) = Akg(i, j)
            Next
        Next

        nb = n
        ' Triangulation
        For k = 1 To nb - 1
            Pivot = A(k, k)
            iMax = k
            For l = k + 1 To nb
                ' Scans column k below the diagonal for the entry of largest magnitude. With >=, a
                ' later row of equal magnitude replaces an earlier one.
                If Math.Abs(A(l, k)) >= Math.Abs(Pivot) Then
                    Pivot = A(l, k)
                    iMax = l
                End If
            Next

            ' The test uses the largest magnitude in the column, so a column that is effectively
            ' all zero stops the solve before any division.
            If Math.Abs(Pivot) < 1.0E-20F Then
                Msg = " - calcul du terme diagonal n°" & k.ToString("#0") & Environment.NewLine & " matrice singulière"
                MessageBox.Show("Erreur:" & Environment.NewLine & Msg, "Module Gauss", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Verif = False
                Exit Sub
            End If

            ' Echange des lignes si le pivot trouvé est nettement plus grand
            If Not (iMax = k) Then
                ' Rows are exchanged only when the candidate is at least ten times the current
                ' diagonal; otherwise the existing A(k,k) is kept as the divisor. Only columns k
                ' to nb are swapped, because earlier columns are no longer read.
                If Math.Abs(A(iMax, k)) >= 10 * Math.Abs(A(k, k)) Then
                    For l = k To nb
                        Temp = A(k, l)
                        A(k, l) = A(iMax, l)
                        A(iMax, l) = Temp
                    Next
                    Temp = B(k)
                    B(k) = B(iMax)
                    B(iMax) = Temp
                End If
            End If

            ' A(i,k) is never overwritten (j starts at k + 1), so B and the row share the same
            ' factor A(i,k) / A(k,k). The entries left below the diagonal are ignored by back
            ' substitution, which reads only columns to the right of i.
            For i = k + 1 To nb
                B(i) = B(i) - A(i, k) / A(k, k) * B(k)
                For j = k + 1 To nb
                    A(i, j) = A(i, j) - A(i, k) / A(k, k) * A(k, j)
                Next
            Next
        Next

        ' The elimination loop never tests the last diagonal entry, so it is checked here before
        ' dividing by it.
        If Math.Abs(A(nb, nb)) < 1.0E-20F Then
            Msg = " - calcul du dernier terme diagonal" & Environment.NewLine & " matrice singulière"
            MessageBox.Show("Erreur:" & Environment.NewLine & Msg, "Module Gauss", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Verif = False
        Else
            ' Remontée
            U(nb) = B(nb) / A(nb, nb)
            ' Back substitution from the last row upward: each U(i) uses the U(k) already found
            ' for k > i.
            For i = nb - 1 To 1 Step -1
                Somme = 0
                For k = i + 1 To nb
                    Somme += A(i, k) * U(k)
                Next
                U(i) = (B(i) - Somme) / A(i, i)
            Next
            A = Nothing
            B = Nothing
        End If
    End Sub

#End Region

#End Region

End Module
