' Writes the EN 206-1 cement, addition and water checks into an RTF report and, when a check
' fails, raises the quantities stored in the shared General.Beton record in place, so later code
' sees the corrected mix. Verification_EN206_Ciment checks cement alone. The two addition routines
' handle an imposed addition quantity or compute one from Rapmax. Both addition routines delegate
' to the cement-only check with Affichage = 1 when EN206 is at or below 0.1, when the cement type
' does not qualify, or when Valeur_RapMax leaves zero. Every path closes its RTF group before that
' call, so groups are never nested.
Imports To_Rtf

Partial Module Calcul


    ''' <summary>
    ''' Checks minimum cement content first and then the water/cement ratio. The ratio is computed
    ''' after any cement increase, so both corrections build on each other. Affichage = 1 suppresses
    ''' the section heading because the addition routines have already written it. When EN206 is at
    ''' or below 0.1, the checks are off and only the E/C ratio is printed for information.
    ''' </summary>
    Private Sub Verification_EN206_Ciment(ByRef Verif As Boolean, ByRef rtf As RtfAnsiTextWriter, Optional Affichage As Integer = 0)

        rtf.WriteStartGroup()
        rtf.FontSize = 12
        rtf.FontSize = 9

        With General.Beton
            rtf.Bold = True
            rtf.WriteString("C")
            rtf.Bold = False
            rtf.WriteString(" quantité de ciment : ")
            rtf.Bold = True
            ' The "#0" format rounds for display only; the stored C keeps its value.
            rtf.WriteString(.C.ToString("#0"))
            rtf.Bold = False
            rtf.WriteString(" kg/m3")
            rtf.NewLine()

            ' EN206 is used as a switch here: any value above 0.1 turns the EN 206-1 checks on.
            If .EN206 > 0.1 Then
                If Affichage = 0 Then
                    rtf.NewLine()
                    rtf.Underline = True
                    rtf.WriteString("Vérification conditions EN 206-1 :")
                    rtf.Underline = False
                    rtf.NewLine()
                End If

                rtf.Italic = True
                rtf.WriteString("Vérification de la teneur minimale en ciment : ")
                rtf.Italic = False
                rtf.NewLine()
                rtf.InsertTab()
                rtf.WriteString("teneur minimale en ciment suivant EN206-1 : " & .EN206_TeneurLiant.ToString("#0"))
                rtf.NewLine()
                'Ajout d'un 2ième test sur la teneur en ciment
                If .C > .EN206_TeneurLiant Then
                    rtf.InsertTab()
                    rtf.WriteString("vérification de la teneur : C = " & .C.ToString("#0") & " > " & .EN206_TeneurLiant.ToString("#0") & " - ")
                    rtf.Underline = True
                    rtf.WriteString("Satisfaisant")
                    rtf.Underline = False
                    rtf.NewLine()
                Else
                    rtf.InsertTab()
                    rtf.WriteString("vérification de la teneur : C = " & .C.ToString("#0") & " < " & .EN206_TeneurLiant.ToString("#0") & " - ")
                    rtf.Underline = True
                    rtf.WriteString("Non Satisfaisant")
                    rtf.Underline = False
                    rtf.NewLine()
                    rtf.InsertTab()
                    rtf.WriteString("Complément de ciment à ajouter (kg/m3) : " & (.EN206_TeneurLiant - .C).ToString("#0"))
                    rtf.NewLine()
                    ' Raises C exactly to the minimum. For example, C = 300 and EN206_TeneurLiant
                    ' = 320 gives a complement of 20 and a final C of 320.
                    .C += CInt(.EN206_TeneurLiant - .C)
                    rtf.InsertTab()
                    rtf.Bold = True
                    rtf.WriteString("C")
                    rtf.Bold = False
                    rtf.WriteString(" quantité finale de ciment : ")
                    rtf.Bold = True
                    rtf.WriteString(.C.ToString("#0"))
                    rtf.Bold = False
                    rtf.WriteString(" kg/m3")
                    rtf.NewLine()
                End If

                ' Despite its name, LiantEquivalent holds the ratio Eau/C here. It uses the C
                ' value possibly raised above, so the minimum-content correction can already make
                ' this ratio pass.
                Dim LiantEquivalent As Double = .Eau / .C
                rtf.Italic = True
                rtf.WriteString("Vérification de la teneur maximale en eau ")
                rtf.Italic = False
                rtf.NewLine()
                rtf.InsertTab()
                rtf.WriteString("rapport Eau efficace/Liant équivalent (E/C) : " & (.Eau / .C).ToString("#0.00"))
                rtf.NewLine()
                rtf.InsertTab()
                rtf.WriteString("rapport Maxi E/C suivant EN206-1 : " & .EN206_EC.ToString("#0.00"))
                rtf.NewLine()
                ' The comparison is strict, so a ratio exactly equal to EN206_EC counts as
                ' satisfactory.
                If LiantEquivalent > .EN206_EC Then
                    rtf.InsertTab()
                    rtf.WriteString("Vérification rapport E/C : " & LiantEquivalent.ToString("#0.00") & " > " & .EN206_EC.ToString("#0.00") & " - ")
                    rtf.Underline = True
                    rtf.WriteString("Non satisfaisant")
                    rtf.Underline = False
                    rtf.NewLine()
                    rtf.InsertTab()
                    rtf.WriteString("La quantité d'eau est trop importante par rapport au ciment. ")
                    rtf.NewLine()
                    ' Both messages lead to the same correction below; only the explanation
                    ' depends on whether a plasticiser is already in the mix.
                    If .Plastifiant Then
                        rtf.InsertTab()
                        rtf.WriteString("L'ajout d'un plastifiant ou superplastifiant ne s'est pas avéré satisfaisant. En conséquence, la quantité de ciment sera augmentée.")
                        rtf.NewLine()
                    Else
                        rtf.InsertTab()
                        rtf.WriteString("Il faut soit ajouter un plastifiant ou superplastifiant pour conserver la même ouvrabilité et diminuer ainsi la quanité d'eau, ou augmenter la quantité de ciment au détriment de l'ouvrabilité. C'est ce 2ième choix qui est opéré ici.")
                        rtf.NewLine()
                    End If

                    rtf.InsertTab()
                    ' The printed increase is the exact real difference to one decimal place,
                    ' while the amount actually added below is truncated plus one. It can
                    ' therefore differ slightly from the text.
                    rtf.WriteString("La quantité de ciment C est augmentée de " & ((.Eau / .EN206_EC) - .C).ToString("#0.0") & " kg/m3.")
                    rtf.NewLine()
                    ' Sets C to the next whole value above Eau/EN206_EC, so Eau/C ends strictly
                    ' below the limit. With Eau = 190, EN206_EC = 0.55 and C = 320: 190/0.55 =
                    ' 345.45, the difference 25.45 truncates to 25, adding 1 gives 26, and C = 346
                    ' gives a ratio of 0.549.
                    .C += Math.Truncate((.Eau / .EN206_EC) - .C) + 1
                    rtf.InsertTab()
                    rtf.Bold = True
                    rtf.WriteString("C")
                    rtf.Bold = False
                    rtf.WriteString(" quantité de ciment : ")
                    rtf.Bold = True
                    rtf.WriteString(.C.ToString("#0"))
                    rtf.Bold = False
                    rtf.WriteString(" kg/m3")
                    rtf.NewLine()
                Else
                    rtf.InsertTab()
                    rtf.WriteString("Vérification rapport E/C : " & LiantEquivalent.ToString("#0.00") & " < " & .EN206_EC.ToString("#0.00") & " - ")
                    rtf.Underline = True
                    rtf.WriteString("Satisfaisant")
                    rtf.Underline = False
                    rtf.NewLine()
                End If
            Else
                rtf.WriteString("Pour information : rapport Eau efficace/Liant équivalent (E/C) : " & (.Eau / .C).ToString("#0.00"))
                rtf.NewLine()
            End If
        End With

        rtf.WriteEndGroup()
    End Sub

    ''' <summary>
    ''' Handles an addition whose quantity is imposed. C is sized so that C + k·A reaches LHmin,
    ''' then raised as needed for the A/(A+C) ceiling, the minimum binder content and the water
    ''' ratio, in that order. Each step updates LiantEquivalent, which is returned to the caller by
    ''' reference.
    ''' </summary>
    Private Sub Verification_EN206_Avec_Qtite_Addition_Definie(ByVal LHmin As Double, ByRef LiantEquivalent As Integer, ByRef Verif As Boolean, ByRef rtf As RtfAnsiTextWriter)

        Dim txt As String = String.Empty
        rtf.WriteStartGroup()
        rtf.FontSize = 12
        rtf.FontSize = 9
        With General.Beton
            If .EN206 > 0.1 Then
                rtf.NewLine()
                rtf.Underline = True
                rtf.WriteString("Vérification des conditions EN 206-1 :")
                rtf.Underline = False
                rtf.NewLine()

                ' Only cement type 1, or type 2 with Clinker = 1 when EN206 equals 2, lets the
                ' addition count toward the equivalent binder. Any other cement falls back to the
                ' cement-only check.
                If .Ciment.Type = 1 _
                    OrElse (.Ciment.Type = 2 And .Ciment.Clinker = 1 And .EN206 = 2) Then
                    'Prise en compte de l'addition, rapport A/(A+C) maxi
                    Dim RapmaxAddEc As Double = 0
                    ' Valeur_RapMax fills the maximum A/(A+C) ratio by reference. The else branch
                    ' treats zero as the addition not being admissible for the exposure class.
                    Valeur_RapMax(RapmaxAddEc)
                    If RapmaxAddEc <> 0 Then
                        'Vérification de la teneur maximale en Addtion
                        rtf.InsertTab()
                        rtf.WriteString("Prise en compte d'un ajout d'une Addition au ciment : la qualité du ciment utilisée pour la formulation du béton, permet d'intégrer l'addition en totalité (la quantité de l'addition est imposée) comme substitution au ciment comme liant équivalent.")
                        rtf.NewLine()
                        ' Smallest whole C that makes C + k·A exceed LHmin. For example, LHmin =
                        ' 300, k = 0.25 and A = 60 give 300 - 15 = 285, so C = 286 and
                        ' LiantEquivalent = trunc(286 + 15) = 301.
                        .C = Math.Truncate(LHmin - .Addition.k * .Addition.QuantiteImpose) + 1
                        LiantEquivalent = Math.Truncate(.C + .Addition.k * .Addition.QuantiteImpose)
                        rtf.Italic = True
                        rtf.WriteString("Pour satisfaire la condition de résistance de l'équation de Bolomey :")
                        rtf.Italic = False
                        rtf.NewLine()
                        rtf.InsertTab()
                        rtf.WriteString(" Quantité de ciment C : ")
                        rtf.Bold = True
                        rtf.WriteString(.C.ToString("#0"))
                        rtf.Bold = False
                        rtf.WriteString(" kg/m3 pour une quantité d'addition imposée de " & .Addition.QuantiteImpose.ToString("#0") & " kg/m3.")
                        rtf.NewLine()
                        rtf.InsertTab()
                        rtf.WriteString(" Quantité en Liant Equivalent LE : ")
                        rtf.Bold = True
                        rtf.WriteString(LiantEquivalent.ToString("#0"))
                        rtf.Bold = False
                        rtf.WriteString(" kg/m3")
                        rtf.NewLine()
                        ' Share of the addition in the total of addition plus cement, computed
                        ' with the C just derived. With the numbers above it is 60/346 = 0.173.
                        Dim RapAccEC As Double = .Addition.QuantiteImpose / (.Addition.QuantiteImpose + .C)
                        rtf.Italic = True
                        rtf.WriteString("Vérification de la teneur maximale en addition :")
                        rtf.Italic = False
                        rtf.NewLine()
                        rtf.InsertTab()
                        rtf.WriteString("Seuil maximal rapport A/(A+C) : " & RapmaxAddEc.ToString("#0.00"))
                        rtf.NewLine()
                        rtf.InsertTab()
                        rtf.WriteString(" C : ")
                        rtf.Bold = True
                        rtf.WriteString(.C.ToString("#0"))
                        rtf.Bold = False
                        rtf.WriteString(" kg/m3")
                        rtf.NewLine()
                        rtf.InsertTab()
                        rtf.WriteString(" A : ")
                        rtf.Bold = True
                        rtf.WriteString(.Addition.QuantiteImpose.ToString("#0"))
                        rtf.Bold = False
                        rtf.WriteString(" kg/m3")
                        rtf.NewLine()
                        rtf.InsertTab()
                        rtf.WriteString("Rapport A/(A+C) = " & RapAccEC.ToString("#0.00"))
                        rtf.NewLine()
                        If RapAccEC > RapmaxAddEc Then
                            rtf.InsertTab()
                            rtf.WriteString("Vérification : " & RapAccEC.ToString("#0.00") & " > " & RapmaxAddEc.ToString("#0.00") & " - ")
                            rtf.Underline = True
                            rtf.WriteString("Non satisfaisant.")
                            rtf.Underline = False
                            rtf.NewLine()
                            ' Solves A/(A+C) = R for C, giving C = A(1-R)/R, then rounds up so the
                            ' ratio ends just below R. With A = 60 and R = 0.15: 60·0.85/0.15 =
                            ' 340, so C = 341 and the ratio is 0.1496. The equivalent binder is
                            ' recomputed after this.
                            .C = Math.Truncate(.Addition.QuantiteImpose * (1 - RapmaxAddEc) / RapmaxAddEc) + 1
                            rtf.InsertTab()
                            rtf.WriteString("Majoration de la quantité de ciment C = ")
                            rtf.Bold = True
                            rtf.WriteString(.C.ToString("#0"))
                            rtf.Bold = False
                            rtf.WriteString(" kg/m3.")
                            rtf.NewLine()
                            LiantEquivalent = Math.Truncate(.C + .Addition.k * .Addition.QuantiteImpose)
                        Else
                            rtf.InsertTab()
                            rtf.WriteString("Vérification : " & RapAccEC.ToString("#0.00") & " < " & RapmaxAddEc.ToString("#0.00") & " - ")
                            rtf.Underline = True
                            rtf.WriteString("Satisfaisant.")
                            rtf.Underline = False
                            rtf.NewLine()
                            LiantEquivalent = Math.Truncate(.C + .Addition.k * .Addition.QuantiteImpose)
                        End If
                        rtf.Italic = True
                        rtf.WriteString("Vérification de la teneur minimale en liant équivalent : ")
                        rtf.Italic = False
                        rtf.NewLine()
                        rtf.InsertTab()
                        rtf.WriteString("Seuil minimal : " & .EN206_TeneurLiant.ToString("#0") & " kg/m3")
                        rtf.NewLine()
                        rtf.InsertTab()
                        rtf.WriteString(" Teneur en liant équivalent C + k.A : ")
                        rtf.Bold = True
                        rtf.WriteString(LiantEquivalent.ToString("#0"))
                        rtf.Bold = False
                        rtf.WriteString(" kg/m3")
                        rtf.NewLine()
                        ' Checks the binder minimum against C + k·A rather than against C alone.
                        If LiantEquivalent > .EN206_TeneurLiant Then
                            rtf.InsertTab()
                            rtf.WriteString("Vérification : " & LiantEquivalent.ToString("#0") & " > " & .EN206_TeneurLiant.ToString("#0") & " - ")
                            rtf.Underline = True
                            rtf.WriteString("Satisfaisant.")
                            rtf.Underline = False
                            rtf.NewLine()
                        Else
                            rtf.InsertTab()
                            rtf.WriteString("Vérification : " & LiantEquivalent.ToString("#0") & " < " & .EN206_TeneurLiant.ToString("#0") & " - ")
                            rtf.Underline = True
                            rtf.WriteString("Non satisfaisant.")
                            rtf.Underline = False
                            rtf.NewLine()
                            rtf.InsertTab()
                            rtf.WriteString("Complément de ciment à ajouter : " & (.EN206_TeneurLiant - LiantEquivalent).ToString("#0") & " kg/m3")
                            rtf.NewLine()
                            ' Cement counts fully in the equivalent binder, so adding the deficit
                            ' to C raises LiantEquivalent by the same amount. That is why it is
                            ' set straight to the minimum below instead of being recomputed.
                            .C += Math.Truncate(.EN206_TeneurLiant - LiantEquivalent)
                            rtf.InsertTab()
                            rtf.WriteString("C corrigé : ")
                            rtf.Bold = True
                            rtf.WriteString(.C.ToString("#0"))
                            rtf.Bold = False
                            rtf.WriteString(" kg/m3.")
                            rtf.NewLine()
                            LiantEquivalent = Math.Truncate(.EN206_TeneurLiant)
                        End If
                        rtf.Italic = True
                        rtf.WriteString("Vérification de la teneur maximale en eau - rapport Eau efficace/Liant équivalent :")
                        rtf.Italic = False
                        rtf.NewLine()
                        rtf.InsertTab()
                        rtf.WriteString("Teneur maximale en eau : " & .EN206_EC.ToString("#0.00"))
                        rtf.NewLine()
                        ' Uses the equivalent binder after all earlier corrections. The water
                        ' limit is therefore applied to C + k·A and not to C.
                        Dim RapEsualequiv As Double = .Eau / LiantEquivalent
                        rtf.InsertTab()
                        rtf.WriteString("  Rapport Eau efficace/Liant équivalent : " & RapEsualequiv.ToString("#0.000"))
                        rtf.NewLine()
                        If RapEsualequiv > .EN206_EC Then
                            rtf.InsertTab()
                            rtf.WriteString("Vérification teneur en eau : " & RapEsualequiv.ToString("#0.00") & " > " & .EN206_EC.ToString("#0.00") & " - ")
                            rtf.Underline = True
                            rtf.WriteString("Non Satisfaisant.")
                            rtf.Underline = False
                            rtf.NewLine()
                            rtf.InsertTab()
                            rtf.WriteString("La quantité d'eau est trop importante par rapport au liant équivalent")
                            If .Plastifiant Then
                                rtf.InsertTab()
                                rtf.WriteString("L'ajout d'un plastifiant ou superplastifiant ne s'est pas avéré satisfaisant. En conséquence, la quantité de ciment sera augmentée.")
                                rtf.NewLine()
                            Else
                                rtf.InsertTab()
                                rtf.WriteString("Il faut soit ajouter un plastifiant ou superplastifiant pour conserver la même ouvrabilité et diminuer ainsi la quanité d'eau, ou augmenter la quantité de ciment au détriment de l'ouvrabilité. C'est ce 2ième choix qui est opéré ici.")
                                rtf.NewLine()
                            End If
                            ' Smallest whole increase that brings Eau/LiantEquivalent strictly
                            ' below EN206_EC. With Eau = 190, EN206_EC = 0.55 and LiantEquivalent
                            ' = 330: 345.45 - 330 = 15.45 truncates to 15, so dC = 16. The
                            ' increase goes to both C and LiantEquivalent because cement counts
                            ' fully.
                            Dim dC As Integer = (Math.Truncate(.Eau / .EN206_EC - LiantEquivalent)) + 1
                            rtf.InsertTab()
                            rtf.WriteString("La quantité de ciment C est augmentée de " & dC.ToString("#0") & " kg/m3.")
                            rtf.NewLine()
                            LiantEquivalent += dC
                            .C += dC
                            rtf.InsertTab()
                            rtf.WriteString("C corrigé : ")
                            rtf.Bold = True
                            rtf.WriteString(.C.ToString("#0"))
                            rtf.Bold = False
                            rtf.WriteString(" kg/m3.")
                            rtf.NewLine()
                            rtf.InsertTab()
                            rtf.WriteString("Liant équivalent corrigé : ")
                            rtf.Bold = True
                            rtf.WriteString(LiantEquivalent.ToString("#0"))
                            rtf.Bold = False
                            rtf.WriteString(" kg/m3.")
                            rtf.NewLine()
                        Else
                            rtf.InsertTab()
                            rtf.WriteString("Vérification teneur en eau : " & RapEsualequiv.ToString("#0.000") & " < " & .EN206_EC.ToString("#0.00") & " - ")
                            rtf.Underline = True
                            rtf.WriteString("Satisfaisant.")
                            rtf.Underline = False
                            rtf.NewLine()
                        End If
                        ' Closes the group opened at the start of the routine on this path. The
                        ' other branches close it before calling the cement-only check, which
                        ' opens its own group.
                        rtf.WriteEndGroup()
                    Else
                        rtf.InsertTab()
                        rtf.WriteString("Non prise en compte de l'Addition en substitut partiel du ciment car cette addition ne peut être prise en compte pour cette classe d'exposition suivant l'EN206-1. Addition prise en compte uniquement au titre des fines.")
                        rtf.NewLine()
                        rtf.WriteEndGroup()
                        ' Affichage = 1 is passed because the EN 206-1 heading is already written
                        ' above.
                        Verification_EN206_Ciment(Verif, rtf, 1)
                    End If
                Else
                    rtf.WriteString("Prise en compte d'une Addition au ciment : la qualité du ciment utilisée pour la formulation du béton ne permet pas de d'intégrer l'addition dans le liant équivalent.")
                    rtf.NewLine()
                    rtf.WriteString("L'addition servira uniquement au dosage optimal en fines et sera considéré comme un ajout.")
                    rtf.NewLine()
                    rtf.WriteEndGroup()
                    Verification_EN206_Ciment(Verif, rtf, 1)
                End If
            Else
                rtf.WriteEndGroup()
                ' EN206 is at or below 0.1 here, so the cement-only check only prints the
                ' informational ratio.
                Verification_EN206_Ciment(Verif, rtf, 1)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Handles an addition whose quantity is free. It computes both C and Addition.Quantite so that
    ''' C + k·A equals the required binder and A/(A+C) equals Rapmax exactly. It then raises C if
    ''' the water ratio is exceeded, and hands the rounded result to Ecriture_Verification_EN206 for
    ''' writing.
    ''' </summary>
    Private Sub Verification_EN206_Avec_Qtite_Addition_Non_Definie(ByVal LHmin As Double, ByRef LiantEquivalent As Integer, ByRef Verif As Boolean, ByRef rtf As RtfAnsiTextWriter)

        Dim txt As String = String.Empty
        With General.Beton
            If .EN206 > 0.1 Then
                rtf.WriteStartGroup()
                rtf.FontSize = 12
                rtf.FontSize = 9
                rtf.NewLine()
                rtf.Underline = True
                rtf.WriteString("Vérification des conditions EN 206-1 :")
                rtf.Underline = False
                rtf.NewLine()

                If .Ciment.Type = 1 _
                    OrElse (.Ciment.Type = 2 And .Ciment.Clinker = 1 And .EN206 = 2) Then

                    'Prise en compte de l'addition, rapport A/(A+C) maxi
                    Dim Rapmax As Double = 0
                    ' As in the imposed-quantity routine, a zero left by Valeur_RapMax sends
                    ' control to the cement-only fallback.
                    Valeur_RapMax(Rapmax)
                    If Rapmax <> 0 Then
                        rtf.InsertTab()
                        rtf.WriteString("Prise en compte d'un ajout d'une Addition au ciment : la qualité du ciment utilisée pour la formulation du béton, permet d'intégrer l'addition en totalité ou en partie comme substitution au ciment comme liant équivalent.")
                        rtf.NewLine()
                        ' The group is closed before the computation. The early exit below and the
                        ' writing routine therefore both start outside it.
                        rtf.WriteEndGroup()

                        ' M is the shared denominator of the two-unknown solution. With Rapmax =
                        ' 0.15 and k = 0.25, M = 0.15·0.75 - 1 = -0.8875. A value at or above
                        ' -1e-4 would make the divisions below blow up or change sign. The routine
                        ' then warns, sets Verif to False and leaves without changing C or the
                        ' addition.
                        Dim M As Double = Rapmax * (1 - .Addition.k) - 1
                        If M > -1 * 10 ^ -4 Then
                            MessageBox.Show("Pb conditionnement matrice", "Verif_En206_Qnondéfinie", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Verif = False
                            Exit Sub
                        End If

                        Dim LH As Double
                        ' The required binder is the larger of the EN 206-1 minimum and the
                        ' strength requirement LHmin.
                        If .EN206_TeneurLiant > LHmin Then
                            LH = .EN206_TeneurLiant
                        Else
                            LH = LHmin
                        End If
                        ' Solving X1 + k·X2 = LH together with X2/(X1+X2) = Rapmax gives X1 =
                        ' LH(Rapmax-1)/M for cement and X2 = -Rapmax·LH/M for addition. With LH =
                        ' 320, Rapmax = 0.15 and k = 0.25: X1 = -272/-0.8875 = 306.48 and X2 =
                        ' -48/-0.8875 = 54.08, and 306.48 + 0.25·54.08 = 320.
                        Dim B2 As Double = LH * (Rapmax - 1)
                        Dim C3 As Double = -Rapmax * LH
                        Dim X2 As Double = C3 / M
                        Dim X1 As Double = B2 / M

                        ' If the equivalent binder times the E/C limit is below the water content,
                        ' only the cement is raised and the addition is kept. With Eau = 190 and
                        ' EN206_EC = 0.55: 320·0.55 = 176 < 190, so X1 = 345.45 - 13.52 + 1 =
                        ' 332.93.
                        If (X1 + .Addition.k * X2) * .EN206_EC < .Eau Then
                            X1 = (.Eau / .EN206_EC) - (.Addition.k * X2) + 1
                        End If

                        ' Cement is rounded up while the addition is rounded down. This keeps
                        ' A/(A+C) at or below Rapmax and C + k·A at or above the target. With the
                        ' values above: C = 333, Addition.Quantite = 54, and LiantEquivalent =
                        ' floor(333 + 13.5) = 346.
                        .C = Math.Floor(X1) + 1
                        .Addition.Quantite = Math.Floor(X2)
                        LiantEquivalent = Math.Floor(.C + .Addition.k * .Addition.Quantite)

                        ' Ecriture_Verification_EN206 receives LHmin, the rounded binder, Rapmax
                        ' and the writer.
                        Ecriture_Verification_EN206(LHmin, LiantEquivalent, Rapmax, rtf)
                    Else
                        rtf.InsertTab()
                        rtf.WriteString("Non prise en compte de l'Addition en substitut partiel du ciment car cette addition ne peut être prise en compte pour cette classe d'exposition suivant l'EN206-1. Addition prise en compte uniquement au titre des fines.")
                        rtf.NewLine()
                        rtf.WriteEndGroup()
                        Verification_EN206_Ciment(Verif, rtf, 1)
                    End If
                Else
                    rtf.WriteString("Prise en compte d'une Addition au ciment : la qualité du ciment utilisée pour la formulation du béton ne permet pas de l'intégrer comme liant équivalent.")
                    rtf.NewLine()
                    rtf.WriteString("L'addition servira uniquement au dosage optimal en fines et sera considéré comme un ajout.")
                    rtf.NewLine()
                    rtf.WriteEndGroup()
                    Verification_EN206_Ciment(Verif, rtf, 1)
                End If
            Else
                ' With EN206 at or below 0.1, the cement-only check prints only the informational
                ' ratio. The addition quantity is then reset to zero because no substitution is
                ' computed.
                Verification_EN206_Ciment(Verif, rtf, 1)
                .Addition.Quantite = 0
            End If
        End With

    End Sub


End Module
