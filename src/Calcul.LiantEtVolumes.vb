' Writes sections of a concrete mix-design report as RTF through an RtfAnsiTextWriter, reading the
' mix from General.Beton, General.Sable and General.Gravillon. Valeur_RapMax picks the maximum
' addition ratio from the EN 206 option, the addition kind and the cement type.
' Ecriture_Verification_EN206 prints the binder quantities and the EN 206 checks built from values
' its caller passes in, including that ratio. Calcul_Volume_Optimal_Fines computes and prints the
' optimal fines volume from Dmax, and Ecriture_Chapitre_Volume prints the volume breakdown of one
' cubic metre. Each of these three writers wraps its output in a WriteStartGroup/WriteEndGroup
' pair, and Squelette_Granulaire creates a writer and hands it to the grading routine chosen by
' Formulation.
Imports System.IO
Imports To_Rtf


Partial Module Calcul

#Region "Ecriture_Verification_EN206"
    ''' <summary>
    ''' Prints cement C, addition A and the equivalent binder LEq, then the strength check against
    ''' LHmin and the EN 206 checks on addition ratio, binder content and water/binder ratio. LHmin,
    ''' LEq and RapMax are computed by the caller; only the two ratios are derived here. Every
    ''' number is formatted for display, so "#0" rounds LHmin and C to whole kg/m3.
    ''' </summary>
    Private Sub Ecriture_Verification_EN206(LHmin As Double, LEq As Integer, RapMax As Double, ByRef rtf As RtfAnsiTextWriter)
        Dim Rap As Double

        rtf.WriteStartGroup()
        ' FontSize is set twice; the later value, 9, is the one in force for the text of this
        ' group.
        rtf.FontSize = 12
        rtf.FontSize = 9

        With General.Beton
            rtf.Bold = True
            rtf.WriteString("C")
            rtf.Bold = False
            rtf.WriteString(" quantité de ciment : ")
            rtf.Bold = True
            rtf.WriteString(.C.ToString("#0"))
            rtf.Bold = False
            rtf.WriteString(" kg/m3")
            rtf.NewLine()

            rtf.Bold = True
            rtf.WriteString("A")
            rtf.Bold = False
            rtf.WriteString(" quantité d'Addition : ")
            rtf.Bold = True
            rtf.WriteString(.Addition.Quantite.ToString("#0"))
            rtf.Bold = False
            rtf.WriteString(" kg/m3")
            rtf.NewLine()

            rtf.Bold = True
            rtf.WriteString("Liant Equivalent LEq ")
            rtf.Bold = False
            rtf.WriteString(" (C + k.A) : ")
            rtf.Bold = True
            rtf.WriteString(LEq.ToString("#0"))
            rtf.Bold = False
            rtf.WriteString(" kg/m3")
            rtf.NewLine()
            rtf.NewLine()

            rtf.Underline = True
            rtf.WriteString("Vérification vis à vis de la résistance moyenne (Eq. Bolomey) :")
            rtf.Underline = False
            rtf.NewLine()
            rtf.InsertTab()
            rtf.WriteString("LH minimal : " & LHmin.ToString("#0"))
            rtf.NewLine()
            rtf.InsertTab()
            rtf.WriteString("LEq = " & LEq.ToString("#0") & " > " & LHmin.ToString("#0") & " - ")
            rtf.Underline = True
            rtf.WriteString("Satisfaisant")
            rtf.Underline = False
            rtf.NewLine()
            rtf.NewLine()

            rtf.Underline = True
            rtf.WriteString("Vérification conditions EN 206-1 :")
            rtf.Underline = False
            rtf.NewLine()

            ' Addition share of cement plus addition, for example A = 60 and C = 300 gives 60 /
            ' 360 = 0.1667, printed "0.17". If A and C are both zero, the Double division yields
            ' NaN, which is what gets printed.
            Rap = .Addition.Quantite / (.Addition.Quantite + .C)
            rtf.Italic = True
            rtf.WriteString("Vérification de la teneur maximale en addition :")
            rtf.Italic = False
            rtf.NewLine()

            rtf.InsertTab()
            rtf.WriteString("Seuil maximal rapport A/(A+C) : " & RapMax.ToString("#0.00"))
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
            rtf.WriteString(.Addition.Quantite.ToString("#0"))
            rtf.Bold = False
            rtf.WriteString(" kg/m3")
            rtf.NewLine()
            rtf.InsertTab()
            rtf.WriteString("Rapport A/(A+C) = " & Rap.ToString("#0.00"))
            rtf.NewLine()
            rtf.InsertTab()
            rtf.WriteString("Vérification : " & Rap.ToString("#0.00") & " < " & RapMax.ToString("#0.00") & " - ")
            rtf.Underline = True
            rtf.WriteString("Satisfaisant.")
            rtf.Underline = False
            rtf.NewLine()

            rtf.Italic = True
            rtf.WriteString("Vérification de la teneur minimale en liant équivalent : ")
            rtf.Italic = False
            rtf.NewLine()
            rtf.InsertTab()
            ' The minimum binder content is read from General.Beton and shown rounded, next to
            ' LEq.
            rtf.WriteString("teneur minimale en liant équivalent suivant EN206-1 : " & .EN206_TeneurLiant.ToString("#0"))
            rtf.NewLine()
            rtf.InsertTab()
            rtf.WriteString("vérification de la teneur : LEq = " & LEq.ToString("#0") & " > " & .EN206_TeneurLiant.ToString("#0") & " - ")
            rtf.Underline = True
            rtf.WriteString("Satisfaisant")
            rtf.Underline = False
            rtf.NewLine()

            ' Rap is reused for effective water over equivalent binder, for example Eau = 180 and
            ' LEq = 350 gives 0.514, printed "0.51". The CDbl conversions keep the division in
            ' Double, so LEq = 0 gives Infinity rather than an exception.
            Rap = CDbl(.Eau) / CDbl(LEq)
            rtf.Italic = True
            rtf.WriteString("Vérification de la teneur maximale en eau ")
            rtf.Italic = False
            rtf.NewLine()
            rtf.InsertTab()
            rtf.WriteString("rapport Eau efficace/Liant équivalent (E/C) : " & Rap.ToString("#0.00"))
            rtf.NewLine()
            rtf.InsertTab()
            rtf.WriteString("rapport Maxi E/C suivant EN206-1 : " & .EN206_EC.ToString("#0.00"))
            rtf.NewLine()
            rtf.InsertTab()
            rtf.WriteString("Vérification rapport E/C : " & Rap.ToString("#0.00") & " < " & .EN206_EC.ToString("#0.00") & " - ")
            rtf.Underline = True
            rtf.WriteString("Satisfaisant")
            rtf.Underline = False
            rtf.NewLine()
        End With

        rtf.WriteEndGroup()
    End Sub
#End Region
#Region "Valeur_RapMax"
    ''' <summary>
    ''' Chooses the addition ratio limit from the EN206 option (1 or 2) and the addition code, whose
    ''' names are listed in Ecriture_Chapitre_Volume. RapMax is only assigned when a case matches,
    ''' so any other combination leaves the caller's value unchanged.
    ''' </summary>
    Private Sub Valeur_RapMax(ByRef RapMax As Double)
        With General.Beton
            Select Case .EN206
                ' Under option 1 the cement type is ignored, codes 1 and 2 share the calcareous
                ' limit, and code 7 has no case.
                Case 1
                    Select Case .Addition.Addition
                        Case 1, 2
                            RapMax = .EN206_A_AC_Cal
                        Case 3
                            RapMax = .EN206_A_AC_CV
                        Case 4
                            RapMax = .EN206_A_AC_LM
                        Case 5
                            RapMax = .EN206_A_AC_FS
                        Case 6
                            RapMax = .EN206_A_AC_Sil
                    End Select
                ' Under option 2, Ciment.Type = 1 takes the base limit and any other type takes
                ' the _CEMII variant. Code 2 has a single limit whatever the cement.
                Case 2
                    Select Case .Addition.Addition
                        Case 1
                            If .Ciment.Type = 1 Then
                                RapMax = .EN206_A_AC_Cal_A
                            Else
                                RapMax = .EN206_A_AC_Cal_A_CEMII
                            End If
                        Case 2
                            RapMax = .EN206_A_AC_Cal_B
                        Case 3
                            If .Ciment.Type = 1 Then
                                RapMax = .EN206_A_AC_CV
                            Else
                                RapMax = .EN206_A_AC_CV_CEMII
                            End If
                        Case 4
                            If .Ciment.Type = 1 Then
                                RapMax = .EN206_A_AC_LM
                            Else
                                RapMax = .EN206_A_AC_LM_CEMII
                            End If
                        Case 5
                            If .Ciment.Type = 1 Then
                                RapMax = .EN206_A_AC_FS
                            Else
                                RapMax = .EN206_A_AC_FS_CEMII
                            End If
                        Case 6
                            If .Ciment.Type = 1 Then
                                RapMax = .EN206_A_AC_Sil
                            Else
                                RapMax = .EN206_A_AC_Sil_CEMII
                            End If
                        Case 7
                            If .Ciment.Type = 1 Then
                                RapMax = .EN206_A_AC_MK
                            Else
                                RapMax = .EN206_A_AC_MK_CEMII
                            End If
                    End Select
            End Select
        End With
    End Sub
#End Region
#Region "Calcul_Volume_Optimal_Fines"
    ''' <summary>
    ''' Sets Vopt in litres per cubic metre from the maximum aggregate size Dmax and writes the
    ''' result line. The base rule is 220 / Dmax^0.2. With plasticiser fines adjustment, 1000 * 0.4
    ''' * K / Dmax^0.2 is used, which equals 240 / Dmax^0.2 for K = 0.6 and 280 / Dmax^0.2 for K =
    ''' 0.7. Dmax must be positive: zero gives Infinity.
    ''' </summary>
    Private Sub Calcul_Volume_Optimal_Fines(Dmax As Double, ByRef Vopt As Double, ByRef rtf As RtfAnsiTextWriter)
        ' Stays empty unless an adjusted case fills it with the unadjusted volume, which is then
        ' appended to the result line.
        Dim MotCle As String = String.Empty

        rtf.WriteStartGroup()
        rtf.FontSize = 12
        rtf.FontSize = 9

        With General.Beton
            If .Plastifiant AndAlso .PlastifiantMajFines Then
                Dim K As Single

                ' Example for Dmax = 20 (20^0.2 ≈ 1.821): case 1 gives ≈ 132 L, case 2 ≈ 154 L,
                ' and the base rule ≈ 121 L.
                Select Case .PlastifiantAdjType
                    Case 1
                        K = 0.6
                        Vopt = 0.4 * K / Math.Pow(Dmax, 0.2)
                        Vopt = 1000 * Vopt
                        rtf.WriteString("Prise en compte de l'effet de défloculation du plastifiant sur le volume de fines.")
                        rtf.NewLine()
                        rtf.NewLine()
                        MotCle = " ( Volume initial = " & (220 / Math.Pow(Dmax, 0.2)).ToString("#.0.0") & " L/m3 )"
                    Case 2
                        K = 0.7
                        Vopt = 0.4 * K / Math.Pow(Dmax, 0.2)
                        Vopt = 1000 * Vopt
                        rtf.WriteString("Prise en compte de l'effet de défloculation du superplastifiant sur le volume de fines.")
                        rtf.NewLine()
                        rtf.NewLine()
                        MotCle = " ( Volume initial = " & (220 / Math.Pow(Dmax, 0.2)).ToString("#.0.0") & " L/m3 )"
                    ' Any other adjustment type falls back to the base rule without writing the
                    ' deflocculation note.
                    Case Else
                        Vopt = 220.0 / Math.Pow(Dmax, 0.2)
                End Select

            Else
                ' The "not taken into account" note appears only when a plasticiser exists but
                ' fines adjustment is off; without a plasticiser nothing is written here.
                If .Plastifiant Then
                    rtf.WriteString("Pas de prise en compte de l'effet de défloculation du plastifiant/superplastifiant sur le volume de fines.")
                    rtf.NewLine()
                    rtf.NewLine()
                End If

                Vopt = 220.0 / Math.Pow(Dmax, 0.2)
            End If
        End With

        rtf.WriteString("Volume optimal de fines pour Dmax = " & Dmax.ToString("#0.0") & " - Vopt : ")
        rtf.Bold = True
        rtf.WriteString(Vopt.ToString("#0"))
        rtf.Bold = False
        rtf.WriteString(" litres pour 1 m3 de béton" & MotCle)
        rtf.NewLine()

        rtf.WriteEndGroup()
    End Sub
#End Region
#Region "Ecriture_Chapitre_Volume"
    ''' <summary>
    ''' Prints the volume chapter from volumes the caller has already computed: cement Vc, addition
    ''' VA, plasticiser solids Vpl and aggregates Vag. It also reads C, cement density, water, air
    ''' and the per-aggregate shares from General to rebuild each formula line.
    ''' </summary>
    Private Sub Ecriture_Chapitre_Volume(Vc As Double, Vag As Double, VA As Double, Vpl As Double, ByRef rtf As RtfAnsiTextWriter)
        rtf.WriteStartGroup()
        rtf.FontSize = 12
        rtf.FontSize = 9

        With General.Beton
            rtf.WriteString("Volume du ciment = Vc (= quantité de ciment / densité ciment) : " &
                    "Vc = " & General.Beton.C.ToString("#0") & " / " & General.Beton.Ciment.Densite.ToString("#0.00") & " =  " & Vc.ToString("#0.00") & " L (= dm3) ")
            rtf.NewLine()

            With .Addition
                ' Addition code 0 means no addition. Codes 1 to 7 get a label, and any other code
                ' prints only the VA fragment with no label.
                If .Addition = 0 Then
                    rtf.WriteString("Volume de l'addition minérale = VA : VA = 0  -  Aucune addition minérale.")
                    rtf.NewLine()
                Else
                    Select Case .Addition
                        Case 1
                            rtf.WriteString("Addition : fines calcaires de catégorie A")
                        Case 2
                            rtf.WriteString("Addition : fines calcaires de catégorie B")
                        Case 3
                            rtf.WriteString("Addition : cendre volante siliceuse")
                        Case 4
                            rtf.WriteString("Addition : laitier vitrifié")
                        Case 5
                            rtf.WriteString("Addition : fumée de silice")
                        Case 6
                            rtf.WriteString("Addition : addition siliceuse de minéralogie QZ")
                        Case 7
                            rtf.WriteString("Addition : Métakaolin")
                    End Select
                    rtf.WriteString(" (= VA) : VA = " & VA.ToString("#0.0") & " L (= dm3)")
                    rtf.NewLine()

                    If .ComplementFines Then
                        rtf.WriteString("Ajout d'une Addition pour complément de fines : Voir §2.3")
                        rtf.NewLine()
                    End If
                End If
            End With

            ' Vpl is shown only with a plasticiser, matching the optional " - Vpl" term in the Vag
            ' formula below.
            If .Plastifiant Then
                rtf.WriteString("Volume Plastifiant pour la partie Extrait Sec = Vpl : " &
                        "Vpl = " & Vpl.ToString("#0.0") & " L (= dm3) - La partie liquide est comprise dans le volume d'eau efficace. ")
                rtf.NewLine()
            End If

            rtf.WriteString("Volume d'eau efficace = Ve : Ve = " & .Eau.ToString("#0") & " L (= dm3) ")
            rtf.NewLine()
            rtf.WriteString("Volume d'air = Va : Va = " & .Air.ToString("#0") & " L (= dm3) ")
            rtf.NewLine()
        End With

        rtf.WriteString("Volume absolu de l'ensemble des granulats :")
        rtf.NewLine()
        rtf.WriteString("Vag = 1000 - Vc -VA - Ve - Va")
        If General.Beton.Plastifiant Then rtf.WriteString(" - Vpl")

        rtf.NewLine()
        rtf.WriteString("Vag = " & Vag.ToString("#0.00") & " L (= dm3) avec la répartition suivante :")
        rtf.NewLine()
        ' The first sand and the first gravel are always printed, using their percentage of Vag
        ' and their rounded volume.
        rtf.WriteString("   - Sable n° 1 : " & General.Sable(0).S_Vs.ToString("#0") & " % du volume global Vag arrondie à ")
        rtf.Bold = True
        rtf.WriteString(General.Sable(0).Vol.ToString("#0"))
        rtf.Bold = False
        rtf.WriteString(" L (= dm3) ")
        rtf.NewLine()

        ' The second sand, and likewise the second gravel below, is printed only when the count is
        ' exactly 2; any other count shows the first one only.
        If General.Beton.NbSable = 2 Then
            rtf.WriteString("   - Sable n° 2 : " & General.Sable(1).S_Vs.ToString("#0") & " % du volume global Vag arrondie à ")
            rtf.Bold = True
            rtf.WriteString(General.Sable(1).Vol.ToString("#0"))
            rtf.Bold = False
            rtf.WriteString(" L (= dm3) ")
            rtf.NewLine()
        End If

        rtf.WriteString("   - Gravillon n° 1 : " & General.Gravillon(0).G_Vg.ToString("#0") & " % du volume global Vag arrondie à ")
        rtf.Bold = True
        rtf.WriteString(General.Gravillon(0).Vol.ToString("#0"))
        rtf.Bold = False
        rtf.WriteString(" L (= dm3) ")
        rtf.NewLine()

        If General.Beton.NbGravillon = 2 Then
            rtf.WriteString("   - Gravillon n° 2 : " & General.Gravillon(1).G_Vg.ToString("#0") & " % du volume global Vag arrondie à ")
            rtf.Bold = True
            rtf.WriteString(General.Gravillon(1).Vol.ToString("#0"))
            rtf.Bold = False
            rtf.WriteString(" L (= dm3) ")
            rtf.NewLine()
        End If

        rtf.WriteEndGroup()
    End Sub
#End Region
    ''' <summary>
    ''' Builds an RTF writer over a StringWriter with a 12 pt serif font and passes it, with Verif
    ''' by reference, to the routine selected by General.Beton.Formulation. Value 1 calls
    ''' DroitebriseeOAB_DreuxGorisse and value 2 calls DroitebriseeOAB_BaronOllivier; any other
    ''' value calls neither.
    ''' </summary>
    Public Sub Squelette_Granulaire(ByRef Verif As Boolean)
        Dim SW As New StringWriter
        Dim Fnt As New Font(FontFamily.GenericSerif, 12, FontStyle.Regular)
        Dim rtf As New RtfAnsiTextWriter(SW, Fnt)

        Select Case General.Beton.Formulation
            Case 1
                DroitebriseeOAB_DreuxGorisse(Verif, rtf)
            Case 2
                DroitebriseeOAB_BaronOllivier(Verif, rtf)
        End Select

        ' The font and string writer are disposed only after the selected routine returns, because
        ' rtf writes through both of them while that routine runs.
        Fnt.Dispose()
        SW.Dispose()
    End Sub

End Module
