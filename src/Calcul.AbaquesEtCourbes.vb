' Computes interpolated Dreux mix-design factors and draws two GDI+ charts: the C/E abacus and the
' grading-curve chart. Interpol_Kdg, Interpol_CE and Interpol_Eau each interpolate linearly
' between two tabulated bounds, given by the caller or read from the shared Beton curves C200 to
' C450. Affichage_CourbeGranulo draws the axes for the chosen support, then hands sand curves to
' Affichage_Sable and gravel curves to Affichage_Gravillon. In the combined modes it reuses the
' X95 pixel returned by Affichage_Sable and the gravel slots to draw the Dreux line O-A-B and the
' joining lines. Pixel layouts are hard-coded per support and must agree between the two drawing
' methods.
Imports LaboBeton.General
Imports To_Rtf.Word

Partial Module Calcul

#Region "Courbe Granulométrique"

    ''' <summary>
    ''' Interpolates linearly from a base value at b1 to base plus step at b2. Base and step depend
    ''' on aggregate quality and, for quality 2, on Beton.Dreux_TabKdg. Only b1 of 16 or 40 with
    ''' qualities 1 to 3 yields a value, and b2 must differ from b1 for the ratio to be finite.
    ''' Example: quality 1, b1 16, b2 25, Dmax 20 gives 0.55 + 0.05 * 4 / 9 = 0.5722, truncated to
    ''' 0.57.
    ''' </summary>
    Private Function Interpol_Kdg(ByVal b1 As Double, b2 As Double, Dmax As Double, QualiteGranulat As Integer) As Double
        ' Nothing on a Double is 0, so any unmatched quality, table or b1 returns 0.
        Dim r As Double = Nothing

        Select Case QualiteGranulat
            Case 1 'Rond (Concassé)
                Select Case b1 'Inférieures
                    Case 16
                        r = 0.55 + (0.05 * (Dmax - b1) / (b2 - b1))
                    Case 40
                        r = 0.6 + (0.05 * (Dmax - b1) / (b2 - b1))
                End Select

            Case 2 'Rond (Roulé)
                ' Rounded aggregate has two sets of constants: tables 1 and 3 share one set, while
                ' table 2 has a larger step from 16 and a higher base from 40. Any other table
                ' value returns 0.
                Select Case Beton.Dreux_TabKdg
                    Case 1, 3
                        Select Case b1 'Inférieures
                            Case 16
                                r = 0.45 + (0.05 * (Dmax - b1) / (b2 - b1))
                            Case 40
                                r = 0.5 + (0.05 * (Dmax - b1) / (b2 - b1))
                        End Select
                    Case 2 'Inférieures
                        Select Case b1 'Inférieures
                            Case 16
                                r = 0.45 + (0.1 * (Dmax - b1) / (b2 - b1))
                            Case 40
                                r = 0.55 + (0.05 * (Dmax - b1) / (b2 - b1))
                        End Select
                End Select

            Case 3 ' Concassé mixte
                Select Case b1 'Inférieures
                    Case 16
                        r = 0.35 + (0.05 * (Dmax - b1) / (b2 - b1))
                    Case 40
                        r = 0.4 + (0.05 * (Dmax - b1) / (b2 - b1))
                End Select
        End Select

        'Troncature du facteur de correction
        r = Math.Truncate(r * 100) / 100

        ' The truncation rounds toward zero, so 0.579 gives 0.57, never 0.58.
        Return r
    End Function
    ''' <summary>
    ''' Inverts the abacus. Given a C/E lying between the curve for dose Cmin and the curve for Cmin
    ''' + 50 at index Slump, it returns the cement dose by linear interpolation, floored to a whole
    ''' number. Cmin must be 200, 250, 300, 350 or 400, and 400 is paired with the C450 curve; any
    ''' other Cmin returns 0. Example: C300(Slump) 1.8, C350(Slump) 2.0 and C_E 1.9 give 300 + 50 *
    ''' 0.1 / 0.2 = 325.
    ''' </summary>
    Private Function Interpol_CE(ByVal Cmin As Integer, C_E As Double, Slump As Integer) As Integer
        Dim r As Double = Nothing

        Select Case Cmin
            Case 400
                Dim b1 As Double = Beton.C450(Slump)
                Dim b2 As Double = Beton.C400(Slump)

                ' b2 is the lower-dose curve, so C_E equal to b2 gives exactly Cmin and equal to
                ' b1 gives Cmin + 50. The two curves must differ at this slump.
                r = 400 + (50 * (C_E - b2) / (b1 - b2))
            Case 350
                Dim b1 As Double = Beton.C400(Slump)
                Dim b2 As Double = Beton.C350(Slump)

                r = 350 + (50 * (C_E - b2) / (b1 - b2))
            Case 300
                Dim b1 As Double = Beton.C350(Slump)
                Dim b2 As Double = Beton.C300(Slump)

                r = 300 + (50 * (C_E - b2) / (b1 - b2))
            Case 250
                Dim b1 As Double = Beton.C300(Slump)
                Dim b2 As Double = Beton.C250(Slump)

                r = 250 + (50 * (C_E - b2) / (b1 - b2))
            Case 200
                Dim b1 As Double = Beton.C250(Slump)
                Dim b2 As Double = Beton.C200(Slump)

                r = 200 + (50 * (C_E - b2) / (b1 - b2))
        End Select

        ' Floor before CInt keeps the dose from being rounded up: 324.9 becomes 324, not 325.
        Return CInt(Math.Floor(r))
    End Function
    ''' <summary>
    ''' Interpolates a percentage linearly between b1 at dMax1 and b2 at dMax2, then returns it as
    ''' the factor 1 + r / 100. At Dmax = dMax2 the result is b2, and at dMax1 it is b1. Example: b1
    ''' 4, b2 2, dMax1 10, dMax2 20, Dmax 15 gives 2 + 0.2 * 5 = 3, so 1.03. dMax1 and dMax2 must
    ''' differ.
    ''' </summary>
    Private Function Interpol_Eau(ByVal b1 As Double, b2 As Double, dMax1 As Double, dMax2 As Double, Dmax As Double) As Double
        'dMax1 < Dmax < dMax2
        Dim r As Double = b2 + ((b1 - b2) / (dMax2 - dMax1)) * (dMax2 - Dmax)
        r = r / 100
        r = 1 + r

        Return r
    End Function

#End Region

#Region "Abaques"

    ''' <summary>
    ''' Draws the C/E abacus as a grid in which each column is one cm of slump and each row 0.1 of
    ''' C/E from 0.8 upward. On it go the six dose curves from Beton.C200 to Beton.C450 and a dashed
    ''' brown marker from the slump column up to C_E, then across to the C/E axis. Each pen is
    ''' disposed before it is replaced, and the pen and font are disposed at the end; the Graphics
    ''' stays with the caller.
    ''' </summary>
    Private Sub Dessin_AbaqueCE_Dreux(g As Graphics, Support As Integer, Largeur As Integer, Hauteur As Integer, C_E As Double)
        Dim Texte As String = String.Empty
        Dim UnitTexte As SizeF
        Dim Ecart As Integer
        Dim Ecart_Px As Integer
        Dim Ecart_Py As Integer
        Dim Px As Single
        Dim Py As Single
        Dim Px_Cm As Single
        Dim X0 As Single
        Dim Y0 As Single
        Dim P1 As Pen = New Pen(Color.Black, 1)

        'Taille de la police d'écriture
        Dim f As Font = New Font("Times New Roman", 8, FontStyle.Regular)

        'Affichage du graphique
        Select Case Support
            ' Support 1 sets nothing, so origin and spacings stay 0. Support 3 sets only an origin
            ' and a thin pen, leaving both spacings at 0 as well. Only support 2 gives the grid a
            ' visible size.
            Case 1 'Editeur

            Case 2 'Comm Dialog
                X0 = 50
                Y0 = 380
                ' Row height and column width in pixels. With 19 rows of 19 px and 13 columns of
                ' 26 px, the plot spans 361 by 338 px above and to the right of (50, 380).
                Ecart_Px = 19
                Ecart_Py = 26
                P1.Dispose()
                P1 = New Pen(Color.Black, 1)
            Case 3 'Le presse papiers
                X0 = 15
                Y0 = 5
                P1.Dispose()
                P1 = New Pen(Color.Black, 0.1)
        End Select

        'Définition de l'axe des C/E
        P1.EndCap = Drawing2D.LineCap.ArrowAnchor
        ' The axes use the arrow cap set just above, which is cleared before the grid is drawn.
        g.DrawLine(P1, X0, Y0, X0 + (13 * Ecart_Py), Y0)
        g.DrawLine(P1, X0, Y0, X0, Y0 - (19 * Ecart_Px))

        'Quadrillage
        P1.Dispose()
        P1 = New Pen(Color.LightSkyBlue, 1)
        P1.EndCap = Drawing2D.LineCap.NoAnchor

        'Ordonné
        Ecart = 0
        For i = 1 To 13
            Ecart += Ecart_Py
            g.DrawLine(P1, X0 + Ecart, Y0, X0 + Ecart, Y0 - (19 * Ecart_Px))
        Next

        'Abscisse
        Ecart = 0
        For i = 1 To 19
            Ecart += Ecart_Px
            g.DrawLine(P1, X0, Y0 - Ecart, X0 + (13 * Ecart_Py), Y0 - Ecart)
        Next

        'Legende des abscisses
        Dim Legende_Abs() As String = {"1.0", "1.2", "1.4", "1.6", "1.8", "2.0", "2.2", "2.4", "2.6"}

        ' Label k sits 2(k + 1) rows up, which matches the value scale used by the curves: 1.0 is
        ' (1.0 - 0.8) / 0.1 = 2 rows above Y0, and 2.6 is 18 rows. After the loop Ecart holds 18
        ' rows, so the C/E title lands one row higher, at the top of the grid.
        Ecart = 0
        For i = 0 To 8
            Ecart += 2 * Ecart_Px
            UnitTexte = g.MeasureString(Legende_Abs(i), f)
            g.DrawString(Legende_Abs(i), f, Brushes.DarkGreen, X0 - UnitTexte.Width, Y0 - Ecart - (UnitTexte.Height / 2))
        Next
        Texte = "C/E"
        UnitTexte = g.MeasureString(Texte, f)
        g.DrawString(Texte, f, Brushes.DarkGreen, X0 - UnitTexte.Width, (Y0 - Ecart - Ecart_Px) - UnitTexte.Height)

        'Aff Courbe
        Dim LaCourbe() As String = {"2", "4", "6", "8", "10", "12"}
        ' A label goes on every second column, so 2 sits at column 2 and 12 at column 12. The unit
        ' text then follows, using Ecart as left at 12 columns.
        Ecart = 0
        For i = 0 To 5
            Ecart += 2 * Ecart_Py
            UnitTexte = g.MeasureString(LaCourbe(i), f)
            g.DrawString(LaCourbe(i), f, Brushes.Blue, (X0 + Ecart - (UnitTexte.Width / 2)), (Y0 + UnitTexte.Height))
        Next
        Texte = "Aff [cm]"
        UnitTexte = g.MeasureString(Texte, f)
        g.DrawString(Texte, f, Brushes.Blue, X0 + Ecart + UnitTexte.Width, Y0 + UnitTexte.Height)

        'Dessin des abaques plé
        With Beton
            P1.Dispose()
            P1 = New Pen(Color.Red, 1)

            'Dessin de la courbe 200 pléatifiant
            Ecart = 0
            ' Each curve is drawn as 11 straight segments from column i to column i + 1, so each C
            ' array is read at indices 1 to 12. A value v sits (v - 0.8) / 0.1 rows above Y0; for
            ' example, 1.9 with 19 px rows gives 11 * 19 = 209 px.
            For i As Integer = 1 To 11
                Ecart += Ecart_Py
                Px = ((.C200(i) - 0.8) / 0.1) * Ecart_Px
                Py = ((.C200(i + 1) - 0.8) / 0.1) * Ecart_Px
                g.DrawLine(P1, X0 + Ecart, Y0 - Px, X0 + Ecart + Ecart_Py, Y0 - Py)
            Next
            Texte = "200"
            UnitTexte = g.MeasureString(Texte, f)
            ' Px_Cm, a quarter of the width of "200", serves as the gap between every curve end
            ' and its label until it is reused for the slump marker.
            Px_Cm = UnitTexte.Width / 4
            ' After the loop Ecart is 11 columns and Py is the height of the last point, so the
            ' label starts just past column 12, level with the curve end.
            g.DrawString(Texte, f, Brushes.Red, X0 + Ecart + Ecart_Py + Px_Cm, Y0 - Py - (UnitTexte.Height / 2))
            'Dessin de la courbe 250 pléatifiant
            Ecart = 0
            For i As Integer = 1 To 11
                Ecart += Ecart_Py
                Px = ((.C250(i) - 0.8) / 0.1) * Ecart_Px
                Py = ((.C250(i + 1) - 0.8) / 0.1) * Ecart_Px
                g.DrawLine(P1, X0 + Ecart, Y0 - Px, X0 + Ecart + Ecart_Py, Y0 - Py)
            Next
            Texte = "250"
            UnitTexte = g.MeasureString(Texte, f)
            g.DrawString(Texte, f, Brushes.Red, X0 + Ecart + Ecart_Py + Px_Cm, Y0 - Py - (UnitTexte.Height / 2))
            'Dessin de la courbe 300 pléatifiant
            Ecart = 0
            For i As Integer = 1 To 11
                Ecart += Ecart_Py
                Px = ((.C300(i) - 0.8) / 0.1) * Ecart_Px
                Py = ((.C300(i + 1) - 0.8) / 0.1) * Ecart_Px
                g.DrawLine(P1, X0 + Ecart, Y0 - Px, X0 + Ecart + Ecart_Py, Y0 - Py)
            Next
            Texte = "300"
            UnitTexte = g.MeasureString(Texte, f)
            g.DrawString(Texte, f, Brushes.Red, X0 + Ecart + Ecart_Py + Px_Cm, Y0 - Py - (UnitTexte.Height / 2))
            'Dessin de la courbe 350 pléatifiant
            Ecart = 0
            For i As Integer = 1 To 11
                Ecart += Ecart_Py
                Px = ((.C350(i) - 0.8) / 0.1) * Ecart_Px
                Py = ((.C350(i + 1) - 0.8) / 0.1) * Ecart_Px
                g.DrawLine(P1, X0 + Ecart, Y0 - Px, X0 + Ecart + Ecart_Py, Y0 - Py)
            Next
            Texte = "350"
            UnitTexte = g.MeasureString(Texte, f)
            g.DrawString(Texte, f, Brushes.Red, X0 + Ecart + Ecart_Py + Px_Cm, Y0 - Py - (UnitTexte.Height / 2))
            'Dessin de la courbe 400 pléatifiant
            Ecart = 0
            For i As Integer = 1 To 11
                Ecart += Ecart_Py
                Px = ((.C400(i) - 0.8) / 0.1) * Ecart_Px
                Py = ((.C400(i + 1) - 0.8) / 0.1) * Ecart_Px
                g.DrawLine(P1, X0 + Ecart, Y0 - Px, X0 + Ecart + Ecart_Py, Y0 - Py)
            Next
            Texte = "400"
            UnitTexte = g.MeasureString(Texte, f)
            g.DrawString(Texte, f, Brushes.Red, X0 + Ecart + Ecart_Py + Px_Cm, Y0 - Py - (UnitTexte.Height / 2))
            'Dessin de la courbe 450 pléatifiant
            Ecart = 0
            For i As Integer = 1 To 11
                Ecart += Ecart_Py
                Px = ((.C450(i) - 0.8) / 0.1) * Ecart_Px
                Py = ((.C450(i + 1) - 0.8) / 0.1) * Ecart_Px
                g.DrawLine(P1, X0 + Ecart, Y0 - Px, X0 + Ecart + Ecart_Py, Y0 - Py)
            Next
            ' The highest curve, C450, carries the 400 label with superplasticizer.
            Texte = "400 + Superplastifiant"
            UnitTexte = g.MeasureString(Texte, f)
            g.DrawString(Texte, f, Brushes.Red, X0 + Ecart + Ecart_Py + Px_Cm, Y0 - Py - (UnitTexte.Height / 2))
            'Dessin de la légende de la courbe
            Texte = "Dosage en ciment C[kg/m3]"
            UnitTexte = g.MeasureString(Texte, f)
            ' The legend uses Py from the last curve drawn and sits two text heights above it.
            g.DrawString(Texte, f, Brushes.Red, X0 + Ecart + Ecart_Py + Px_Cm, (Y0 - Py) - (2 * UnitTexte.Height))

            ' Valeur du rapport EC
            P1.Dispose()
            P1 = New Pen(Color.Brown, 1)
            P1.DashStyle = Drawing2D.DashStyle.Dash
            P1.EndCap = Drawing2D.LineCap.RoundAnchor
            ' The marker's horizontal position is (Slump + 1) / 2 columns; for example, Slump 7
            ' with 26 px columns gives 104 px. Px is C_E on the same vertical scale as the curves.
            Px_Cm = (((.Slump + 1) * Ecart_Py) / 2)
            Px = ((C_E - 0.8) / 0.1) * Ecart_Px
            'Point de rencontre avec la courbe d'affaissement adéquate
            g.DrawLine(P1, X0 + Px_Cm, Y0, X0 + Px_Cm, Y0 - Px)
            ' The cap is reset so the horizontal leg ends flat where it meets the vertical one.
            P1.EndCap = Drawing2D.LineCap.Flat
            'Valeur du C/E calculé
            g.DrawLine(P1, X0, Y0 - Px, X0 + Px_Cm, Y0 - Px)
        End With
        P1.Dispose()
        f.Dispose()
    End Sub

#End Region


#Region "Courbe Granulo"

    ''' <summary>
    ''' Draws the grading chart axes for Support 1 (6 px per percent, 30 px per sieve) or Support 2
    ''' (3 px per percent, 20 px per sieve). It then plots according to Appel: 1 draws sand Ind, 2
    ''' draws gravel Ind, and 3 or 4 draws all materials plus the Dreux line. In both layouts 100 %
    ''' passing is at y 50 and the bottom axis at Py_Max is 0 %. Support 3 draws no axes and leaves
    ''' the spacings at 0. Verif is handed to the intersection searches run on support 2.
    ''' </summary>
    Public Sub Affichage_CourbeGranulo(ByVal g As Graphics, ByVal Support As Integer, ByVal Appel As Integer, _
                                       Optional ByVal Ind As Integer = 0, Optional ByRef Verif As Boolean = True)
        Dim i As Integer
        Dim Ecart As Integer
        Dim Ecart_Px As Integer
        Dim Ecart_Py As Integer
        Dim Py_Max As Integer
        Dim Px As Single
        Dim Py As Single
        Dim DMax As Single
        REM Destination Minimale est un tableau de CORRESPONDANCE
        REM par rapport au numéro d'index du vecteur gravillon
        Dim Pv_Min(General.Gravillon.Count) As Single
        Dim Ph_Min(General.Gravillon.Count) As Single
        Dim UnitTexte As SizeF
        Dim Texte As String
        Dim P1 As Pen = New Pen(Color.Beige, 1)

        'Taille de la police d'écriture
        Dim f As Font = New Font("Times New Roman", 9, FontStyle.Regular)
        Dim br As SolidBrush = New SolidBrush(Color.Black)

        '*************************Affichage des Axes*************************
        P1.Dispose()
        P1 = New Pen(Color.Black, 2)
        Dim Af As StringFormat

        'Affichage du graphique
        Select Case Support
            Case 1 'Editeur
                Py_Max = 650
                Ecart_Px = 6
                Ecart_Py = 30

                'Axes
                P1.Dispose()
                P1 = New Pen(Color.Black, 2)
                ' The bottom axis at y 650 is the 0 % line, and the left axis at x 50 reaches up
                ' to y 50, the 100 % line.
                g.DrawLine(P1, 40, 650, 1000, Py_Max)
                g.DrawLine(P1, 50, 50, 50, 650)

                'Abscisse Pointillé
                P1.Dispose()
                P1 = New Pen(Color.Blue, 1)
                ' Starting at -30 puts the first of 32 vertical lines at x 50, so sieve k of the
                ' series below lies at x 50 + 30k, up to 980 for 80 mm.
                Ecart = -30
                Px = 50
                For i = 1 To 32
                    Ecart += Ecart_Py
                    g.DrawLine(P1, Px + Ecart, 50, Px + Ecart, Py_Max + 10)
                Next

                'Ordonné Pointillé
                Ecart = -60
                Py = 50
                For i = 1 To 10
                    Ecart += 60
                    g.DrawLine(P1, 40, Py + Ecart, 1000, Py + Ecart)
                Next

                'Police
                f.Dispose()
                f = New Font("Times New Roman", 9, FontStyle.Regular)

                'Valeurs des séries de tamis
                Dim Serie() As String = {"0.063", "0.08", "0.1", "0.125", "0.16", "0.20", "0.25", "0.315", "0.4", "0.5", "0.63", "0.80", "1", "1.25", "1.6", "2", "2.5", "3.15", "4", "5", "6.3", "8", "10", "12.5", "16", "20", "25", "31.5", "40", "50", "63", "80"}
                Ecart = -30
                Px = 50
                ' All 32 sieve labels are centred on their vertical lines just below the axis.
                For i = 0 To 31
                    Ecart += Ecart_Py
                    UnitTexte = g.MeasureString(Serie(i), f)
                    g.DrawString(Serie(i), f, Brushes.Black, Px + Ecart - UnitTexte.Width / 2, Py_Max + 5)
                Next

                'Affichage Vertical du Tamisats [%]
                Dim Pourcent() As String = {"100", "90", "80", "70", "60", "50", "40", "30", "20", "10", "0"}
                ' Label k is at y 50 + 60k, so 100 sits on the top line and 0 on the axis.
                Ecart = -60
                Py = 50
                For i = 0 To 10
                    Ecart += 60
                    UnitTexte = g.MeasureString(Pourcent(i), f)
                    g.DrawString(Pourcent(i), f, Brushes.Black, 30 - UnitTexte.Width / 2, Py + Ecart - UnitTexte.Height / 2)
                Next

                'Affichage Vertical du Tamisats [%]
                f.Dispose()
                f = New Font("Times New Roman", 11, FontStyle.Regular)
                Texte = "Série des tamis en mm"
                UnitTexte = g.MeasureString(Texte, f)
                g.DrawString(Texte, f, Brushes.Black, 535 - UnitTexte.Width / 2, 680)
                Texte = "Tamisats (%)"
                UnitTexte = g.MeasureString(Texte, f)
                Af = New StringFormat
                Af.FormatFlags = StringFormatFlags.DirectionVertical
                ' The vertical string format turns the y-axis title sideways, centred around y
                ' 350.
                g.DrawString(Texte, f, Brushes.Black, 2, 350 - UnitTexte.Width / 2, Af)
                Af.Dispose()

            Case 2 'Dialog
                Py_Max = 350
                Ecart_Px = 3
                Ecart_Py = 20

                'Axes
                P1.Dispose()
                P1 = New Pen(Color.Black, 2)
                g.DrawLine(P1, 40, 350, 680, Py_Max)
                g.DrawLine(P1, 50, 40, 50, Py_Max + 10)

                'Abscisse Pointillé
                P1.Dispose()
                P1 = New Pen(Color.Blue, 1)
                ' Starting at 0 puts the first of 31 lines at x 70, 20 px right of the axis, so
                ' sieve k lies at x 70 + 20k. Affichage_Sable uses the same first column on this
                ' support.
                Ecart = 0
                Px = 50
                For i = 1 To 31
                    Ecart += Ecart_Py
                    g.DrawLine(P1, Px + Ecart, 50, Px + Ecart, Py_Max + 10)
                Next

                'Ordonné Pointillé
                Ecart = -30
                Py = 50
                For i = 1 To 10
                    Ecart += 30
                    g.DrawLine(P1, 40, Py + Ecart, 668, Py + Ecart)
                Next

                'Police
                f.Dispose()
                f = New Font("Times New Roman", 6, FontStyle.Regular)

                'Valeurs des séries de tamis
                Dim Serie() As String = {"0.063", "0.08", "0.1", "0.125", "0.16", "0.20", "0.25", "0.315", "0.4", "0.5", "0.63", "0.80", "1", "1.25", "1.6", "2", "2.5", "3.15", "4", "5", "6.3", "8", "10", "12.5", "16", "20", "25", "31.5", "40", "50", "63", "80"}
                Ecart = 0
                Px = 50
                ' Only indices 0 to 30 are labelled, so the last label is 63 at x 670 and the 80
                ' entry is not drawn on this support.
                For i = 0 To 30
                    Ecart += Ecart_Py
                    UnitTexte = g.MeasureString(Serie(i), f)
                    g.DrawString(Serie(i), f, Brushes.Black, Px + Ecart - UnitTexte.Width / 2, 365)
                Next

                'Affichage Vertical du Tamisats [%]
                Dim Pourcent() As String = {"100", "90", "80", "70", "60", "50", "40", "30", "20", "10", "0"}
                Ecart = -30
                Py = 50
                For i = 0 To 10
                    Ecart += 30
                    UnitTexte = g.MeasureString(Pourcent(i), f)
                    g.DrawString(Pourcent(i), f, Brushes.Black, 30 - UnitTexte.Width / 2, Py + Ecart - UnitTexte.Height / 2)
                Next

                'Affichage Vertical du Tamisats [%]
                Texte = "Série des tamis en mm"
                f.Dispose()
                f = New Font("Times New Roman", 8, FontStyle.Regular)
                g.DrawString(Texte, f, Brushes.Black, 400, 380)
                Texte = "Tamisats (%)"
                Af = New StringFormat
                Af.FormatFlags = StringFormatFlags.DirectionVertical
                g.DrawString(Texte, f, Brushes.Black, 2, 180, Af)
                Af.Dispose()

            Case 3 'Clipboard

        End Select

        '*************************Dessin du contour des fuseaux granulaires*************************

        Select Case Appel
            '-----------------------------------------------------Affichage Sable-------------------------------------------------------------
            Case 1 'Affichage d'un sable
                ' Ind selects the sand; no X95 is requested in this mode.
                Call Affichage_Sable(g, Support, Ind)

                '-----------------------------------------------------Affichage Granulat-------------------------------------------------------------
            Case 2 'Affichage de GRanulat


                ' Gravel Ind is drawn with literal zeros for the two slot arguments, since this
                ' mode draws no joining lines.
                Call Affichage_Gravillon(g, Support, Ind, 0, 0)

                '-----------------------------------------------------Affichage sable et granulat-------------------------------------------------------------
            Case 3, 4 'Affichage Sable Granulat
                Dim X95_Max As Single
                Dim Px_Max As Integer
                Dim Pv_OA As Single
                Dim Pv_OB As Single
                Dim Ph_OA As Single
                Dim Ph_OB As Single
                Dim Pv_Max_Granulat As Single
                Dim Pv_Min_Granulat As Single
                Dim Pv_Max_Gravillon As Single

                'Affichage du sable.
                If Appel = 4 Then
                    ' Mode 4 also draws sands 0 and 1 before the sand whose X95 is kept.
                    Call Affichage_Sable(g, Support, 0)
                    Call Affichage_Sable(g, Support, 1)
                End If

                'Affichage du sable.
                If General.Sable.Count = 3 Then
                    ' With three sands, X95 comes from the third one (index 2); otherwise it comes
                    ' from sand 0. X95_Max stays 0 if that curve never reaches the 95 % row.
                    Call Affichage_Sable(g, Support, 2, X95_Max)
                Else
                    Call Affichage_Sable(g, Support, 0, X95_Max)
                End If


                ' Gravel i gets slot i + 1 of Ph_Min and Pv_Min, and the joining lines below read
                ' Pv_Min(1), Ph_Min(1) and Pv_Min(2).
                For i = 0 To General.Gravillon.Count - 1
                    Call Affichage_Gravillon(g, Support, i, Ph_Min(i + 1), Pv_Min(i + 1))
                Next
                REM Affichage des bornes de la zone de Dreux

                Select Case Support
                    Case 1 'Editeur
                        ' Px_Max is the x of the first sieve column. For formulation 1, point O
                        ' sits one column further right (80 = 50 + 30, or 90 = 70 + 20); for
                        ' formulation 2 it sits on the first column. Any other formulation leaves
                        ' DMax at 0.
                        Px_Max = 50
                        Select Case Beton.Formulation
                            Case 1
                                DMax = 80
                            Case 2
                                DMax = Px_Max
                        End Select
                        ' 620 and 335 are the 5 % rows (650 - 5*6, 350 - 5*3), and 80 and 65 the
                        ' 95 % rows (650 - 95*6, 350 - 95*3). The upper rows must match the rows
                        ' tests when it sets X95.
                        Pv_Max_Granulat = 80
                        Pv_Min_Granulat = 620
                        Pv_Max_Gravillon = 80
                    Case 2 'Dialog
                        Px_Max = 70
                        Select Case Beton.Formulation
                            Case 1
                                DMax = 90
                            Case 2
                                DMax = Px_Max
                        End Select
                        Pv_Max_Granulat = 65
                        Pv_Min_Granulat = 335
                        Pv_Max_Gravillon = 65
                    Case 3 'ClipBoard

                End Select

                REM Affichage des bornes des limites générant la zone granulométriques acceptables
                Py = Py_Max
                ' A's height is YA percent times pixels per percent; for example, YA 50 on support
                ' 1 gives 650 - 300 = 350.
                Pv_OA = Py_Max - (Beton.YA * Ecart_Px)

                ' Module_Tamis maps a sieve size to an index, and XA must equal a key exactly. The
                ' index becomes a column with 19 as the first column; for example, index 25 on
                ' support 1 gives 50 + 6 * 30 = 230. If XA is not found, i keeps the value left by
                ' the gravel loop.
                For Each Elem As KeyValuePair(Of Double, Integer) In Beton.Module_Tamis
                    If Beton.XA = Elem.Key Then
                        i = Elem.Value
                        Exit For
                    End If
                Next
                Ph_OA = Px_Max + ((i - 19) * Ecart_Py)

                For Each Elem As KeyValuePair(Of Double, Integer) In Beton.Module_Tamis
                    If Beton.XB = Elem.Key Then
                        i = Elem.Value
                        Exit For
                    End If
                Next
                ' B uses the same mapping and is always placed on the 100 % row at y 50.
                Ph_OB = Px_Max + ((i - 19) * Ecart_Py)
                Pv_OB = 50

                P1.Dispose()
                P1 = New Pen(Color.DarkGray, 2)

                ' The Dreux line runs from O on the 0 % axis to A, then on to B.
                g.DrawLine(P1, DMax, Py, Ph_OA, Pv_OA)
                g.DrawLine(P1, Ph_OA, Pv_OA, Ph_OB, Pv_OB)

                f.Dispose()
                f = New Font("Times New Roman", 8, FontStyle.Bold)

                Texte = "O"
                UnitTexte = g.MeasureString(Texte, f)
                g.DrawString(Texte, f, Brushes.Black, DMax - UnitTexte.Width, Py - UnitTexte.Height)
                Texte = "A"
                UnitTexte = g.MeasureString(Texte, f)
                g.DrawString(Texte, f, Brushes.Black, Ph_OA - UnitTexte.Width, Pv_OA - UnitTexte.Height)
                Texte = "B"
                UnitTexte = g.MeasureString(Texte, f)
                g.DrawString(Texte, f, Brushes.Black, Ph_OB - UnitTexte.Width, Pv_OB - UnitTexte.Height)

                REM Fin des affichages

                f.Dispose()
                f = New Font("Times New Roman", 8, FontStyle.Regular)

                ' Violet squares mark both ends of the first joining line, from the sand's 95 %
                ' point to the first gravel's position on the 5 % row.
                g.DrawRectangle(Pens.Violet, X95_Max - 2, Pv_Max_Granulat - 2, 4, 4)
                g.DrawRectangle(Pens.Violet, Pv_Min(1) - 2, Pv_Min_Granulat - 2, 4, 4)
                P1.Dispose()
                P1 = New Pen(Color.DarkGoldenrod, 2)
                g.DrawLine(P1, X95_Max, Pv_Max_Granulat, Pv_Min(1), Pv_Min_Granulat)

                ' With exactly two gravels, a second joining line runs from the first gravel's 95
                ' % position to the second gravel's 5 % position.
                If General.Gravillon.Count = 2 Then
                    g.DrawRectangle(Pens.Violet, Ph_Min(1) - 2, Pv_Max_Gravillon - 2, 4, 4)
                    g.DrawRectangle(Pens.Violet, Pv_Min(2) - 2, Pv_Min_Granulat - 2, 4, 4)
                    g.DrawLine(P1, Ph_Min(1), Pv_Max_Gravillon, Pv_Min(2), Pv_Min_Granulat)
                End If

                ' Intersections with O-A-B are searched only on the dialog support, one per
                ' gravel, using the same endpoints as the lines drawn above.
                If Support = 2 Then
                    For i = 1 To General.Beton.NbGravillon
                        REM Pour chaque granulat.
                        Select Case i
                            Case 1 'Pv
                                Call Recherche_Point_Intersection(i, X95_Max, Pv_Min(1), Ph_OA, Ph_OB, Verif)

                                ' With a single gravel, its volume is set to what the sand leaves
                                ' (S_Vs 35 gives G_Vg 65), and the loop stops.
                                If General.Beton.NbGravillon = 1 Then
                                    General.Gravillon(0).G_Vg = 100 - General.Beton.S_Vs
                                    Exit For
                                End If
                            Case 2 'Ph
                                Call Recherche_Point_Intersection(i, Ph_Min(1), Pv_Min(2), Ph_OA, Ph_OB, Verif)
                        End Select
                    Next
                End If
        End Select
        ' The method has no early exit, so P1, f and br are disposed on every call.
        P1.Dispose()
        f.Dispose()
        br.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the measured points of sand Ind and a natural cubic spline through them. X95 returns
    ''' the x pixel where the drawn curve meets the upper row: y 80 on support 1, y 65 on support 2.
    ''' </summary>
    Private Sub Affichage_Sable(ByVal g As Graphics, ByVal Support As Integer, ByVal Ind As Integer, Optional ByRef X95 As Single = 0)
        'fxxx = Fonction cubique d'interpolation
        'Variables Spline
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim h() As Double
        Dim f(,) As Double
        Dim Verif As Boolean
        Dim A() As Double
        Dim b() As Double

        'Variables coffichage de segement par segment Linéaire
        Dim P1 As Pen = New Pen(Color.Black, 2)
        Dim Pv As Single
        Dim Ph As Single
        Dim t As Integer = 0
        Dim v As Integer = 0
        Dim Py As Single
        Dim Ecart As Integer
        Dim Ecart_Px As Integer
        Dim Ecart_Py As Integer
        ' Points are indexed from 1 while being collected. At most 23 measured points plus 3
        ' closing points gives 26, within the bound of 30.
        Dim PxS(30) As Single
        Dim PyS(30) As Single

        ' Ph is the first sieve column, Ecart_Py the column width, Ecart the 0 % row and Ecart_Px
        ' the pixels per percent, matching the axes drawn by Affichage_CourbeGranulo. Support 3
        ' leaves all of them at 0.
        Select Case Support
            Case 1
                Ph = 50
                Ecart_Py = 30
                Ecart = 650
                Ecart_Px = 6
            Case 2
                Ph = 70
                Ecart_Py = 20
                Ecart = 350
                Ecart_Px = 3
        End Select

        REM Dessin des points expérimentaux
        Dim k_gs As Double = 22
        REM Fixation du X en tant que tamisats
        Dim X0_95 As Double() = {0.063, 0.08, 0.1, 0.125, 0.16, 0.2, 0.25, 0.315, 0.4, 0.5, 0.63, 0.8, 1, 1.25, 1.6, 2, 2.5, 3.15, 4, 5, 6.3, 8, 10}

        REM Rappel Contour + Affichage des traits
        For i = 0 To k_gs
            With General.Sable(Ind)
                ' Only sieves the sand has produce a point, but t advances for every sieve, so
                ' each point stays in its own column. Sieve k is at x Ph + k * Ecart_Py; for
                ' example, 1.25 mm (k 13) on support 1 is at x 440. A 40 % passing there is drawn
                ' at y 650 - 240 = 410.
                If .Disponibilite_Tamis(X0_95(i)) Then
                    Pv = Ph + t
                    v += 1
                    PxS(v) = Pv
                    Py = Ecart - (.TamisatCumule_Pourcent(X0_95(i)) * Ecart_Px)
                    PyS(v) = Py
                    g.DrawRectangle(Pens.Red, Pv - 2, Py - 2, 4, 4)
                End If
            End With
            t += Ecart_Py
        Next

        REM Affichage du D95
        v += 3
        ' Three points on the 100 % row, 20, 30 and 40 px right of the last measured point, close
        ' the curve so it climbs to the 95 % row. Pv is the last point actually drawn, which may
        ' not be the last sieve.
        PxS(v - 2) = Pv + 20
        PyS(v - 2) = 50
        PxS(v - 1) = Pv + 30
        PyS(v - 1) = 50
        PxS(v) = Pv + 40
        PyS(v) = 50
        REM Interpolation Cubique de la fonction

        REM Ajustement des tailles !
        i = v

        ' After the shift below, the points run from 0 to v - 1. h and the rows of f are indexed
        ' from 0 to v - 1, and A and b from 0 to v.
        ReDim h(i - 1)
        ReDim f(i, i)
        ReDim A(i)
        ReDim b(i)

        REM Fixation du Tableau des X (Sable.Count = Nb Points + 1)
        Verif = True
        ' Shifts the points down to indices 0 to v - 1. Slot v keeps its old value, which equals
        ' the new last point, so h(v - 1) below is 0 and is never read.
        For i = 1 To v
            PxS(i - 1) = PxS(i)
            PyS(i - 1) = PyS(i)
        Next

        REM Calcul du vecteur des différences Finis
        For i = 1 To v
            ' h(i) is the pixel width of interval i, from point i to point i + 1.
            h(i - 1) = PxS(i) - PxS(i - 1)
        Next

        REM ***********************************Calcul Maxtrice de Gauss*****************************************
        REM ***********************************Calcul du vecteur des pentes*************************************
        REM Passage du bord gauche
        i = 1
        ' Rows 1 to v - 2 form the natural-spline system for the second derivatives M: h(i-1)/6 *
        ' M(i-1) + (h(i-1) + h(i))/3 * M(i) + h(i)/6 * M(i+1) equals the change of slope at point
        ' i. The two end rows drop their outer term because M(0) and M(v - 1) are zero.
        b(i) = ((PyS(i + 1) - PyS(i)) / h(i)) - ((PyS(i) - PyS(i - 1)) / h(i - 1))        REM Pente
        f(i, i) = (h(i - 1) + h(i)) / 3                                                   REM Matrice
        f(i, i + 1) = h(i) / 6

        REM Passage du bord DROIT (Nb de points = Sable.Count + 1)
        i = v - 2
        b(i) = ((PyS(i + 1) - PyS(i)) / h(i)) - ((PyS(i) - PyS(i - 1)) / h(i - 1))        REM Pente
        f(i, i - 1) = h(i - 1) / 6                                                        REM Matrice
        f(i, i) = (h(i - 1) + h(i)) / 3

        REM Passage zone centrale
        For i = 2 To v - 3
            b(i) = ((PyS(i + 1) - PyS(i)) / h(i)) - ((PyS(i) - PyS(i - 1)) / h(i - 1))    REM Pente

            f(i, i - 1) = h(i - 1) / 6                                                    REM Matrice
            f(i, i) = (h(i - 1) + h(i)) / 3
            f(i, i + 1) = h(i) / 6
        Next

        REM Résultas du Vecteur ms
        Call Gauss_Pivot_Max(v - 2, f, b, A, Verif)

        ' A is read afterwards as the second derivatives at the interior points. If Verif comes
        ' back false, the measured points stay drawn but no curve is drawn and X95 is left
        ' unchanged.
        If Not Verif Then
            P1.Dispose()
            Exit Sub
        Else
            REM Calcul de la courbe d'interpolation Rouge
            REM Transfert des données dans un tableau à 2
            Dim Vh(2, v - 2) As Single
            Dim Pv_Inter(2, v - 2) As Single
            REM Calcul des coordonnées des vh
            For i = 0 To v - 2
                ' Each interval is evaluated at one third and two thirds of its width, and the
                ' curve is drawn as three straight pieces through these points.
                Vh(1, i) = PxS(i) + (h(i) / 3)
                Vh(2, i) = PxS(i) + 2 * h(i) / 3
            Next
            REM Bords des bords
            A(0) = 0
            A(v - 1) = 0
            k = 1
            For i = 0 To v - 2
                For j = 1 To 2
                    REM Inters / bornes

                    REM Redevance du X
                    Dim X As Single = Vh(j, i)
                    ' Cubic spline on interval i with second derivatives A(i) and A(i + 1): the
                    ' first two terms bend the chord, and the third is the straight line between
                    ' the two points. At X = PxS(i) it gives exactly PyS(i).
                    Pv_Inter(j, i) = A(i) / 6 * ((PxS(i + 1) - X) ^ 3 / h(i) - h(i) * (PxS(i + 1) - X))
                    Pv_Inter(j, i) += A(i + 1) / 6 * ((X - PxS(i)) ^ 3 / h(i) - h(i) * (X - PxS(i)))
                    Pv_Inter(j, i) += PyS(i) * (PxS(i + 1) - X) / h(i) + PyS(i + 1) * (X - PxS(i)) / h(i)

                    Select Case Support
                        Case 1

                        ' Pixel y grows downward, so y 65 or less is at or above 95 % on this
                        ' support (350 - 95 * 3). k keeps only the first evaluated point found
                        ' there.
                        Case 2
                            REM Calcul éventuel des X95 (entre 0 et 5mm)
                            If Pv_Inter(j, i) <= 65 And k = 1 Then
                                X95 = X
                                k = 2
                            End If

                        Case 3

                    End Select
                Next
            Next

            REM Affichage de la courbe
            P1.Dispose()
            P1 = New Pen(Color.Salmon, 2)

            ' Each of the three pieces is tested for reaching the 95 % row, and X95 is
            ' interpolated linearly along the piece that does. Support 1 sets X95 only here, while
            ' support 2 refines its first-loop value. These tests do not check k, so if the curve
            ' reaches the row on several pieces, the last one sets X95.
            For i = 0 To v - 2
                REM Affichage de la droite sans point.
                g.DrawLine(P1, PxS(i), PyS(i), Vh(1, i), Pv_Inter(1, i))
                g.DrawLine(P1, Vh(1, i), Pv_Inter(1, i), Vh(2, i), Pv_Inter(2, i))
                g.DrawLine(P1, Vh(2, i), Pv_Inter(2, i), PxS(i + 1), PyS(i + 1))

                Select Case Support
                    Case 1
                        If PyS(i) = 80 Then
                            X95 = PxS(i)
                            k = 2
                        End If

                        If PyS(i) > 80 And Pv_Inter(1, i) < 80 Then
                            ' Linear crossing on the first piece: from (100, 90) to (110, 70), X95
                            ' = 100 + 10 / 20 * (90 - 80) = 105.
                            X95 = PxS(i) + ((Vh(1, i) - PxS(i)) / (PyS(i) - Pv_Inter(1, i))) * (PyS(i) - 80)
                            k = 2
                        End If

                        If Pv_Inter(1, i) = 80 Then
                            X95 = Vh(1, i)
                            k = 2
                        End If

                        If Pv_Inter(1, i) > 80 And Pv_Inter(2, i) < 80 Then
                            X95 = Vh(1, i) + ((Vh(2, i) - Vh(1, i)) / (Pv_Inter(1, i) - Pv_Inter(2, i))) * (Pv_Inter(1, i) - 80)
                            k = 2
                        End If

                        If Pv_Inter(2, i) = 80 Then
                            X95 = Vh(2, i)
                            k = 2
                        End If

                        If Pv_Inter(2, i) > 80 And PyS(i + 1) < 80 Then
                            X95 = Vh(2, i) + ((PxS(i + 1) - Vh(2, i)) / (Pv_Inter(2, i) - PyS(i + 1))) * (Pv_Inter(2, i) - 80)
                            k = 2
                        End If

                        If PyS(i + 1) = 80 Then X95 = PxS(i + 1)

                    Case 2
                        ' The same six tests as for support 1, made against row 65.
                        If PyS(i) = 65 Then
                            X95 = PxS(i)
                            k = 2
                        End If

                        If PyS(i) > 65 And Pv_Inter(1, i) < 65 Then
                            X95 = PxS(i) + ((Vh(1, i) - PxS(i)) / (PyS(i) - Pv_Inter(1, i))) * (PyS(i) - 65)
                            k = 2
                        End If

                        If Pv_Inter(1, i) = 65 Then
                            X95 = Vh(1, i)
                            k = 2
                        End If

                        If Pv_Inter(1, i) > 65 And Pv_Inter(2, i) < 65 Then
                            X95 = Vh(1, i) + ((Vh(2, i) - Vh(1, i)) / (Pv_Inter(1, i) - Pv_Inter(2, i))) * (Pv_Inter(1, i) - 65)
                            k = 2
                        End If

                        If Pv_Inter(2, i) = 65 Then
                            X95 = Vh(2, i)
                            k = 2
                        End If

                        If Pv_Inter(2, i) > 65 And PyS(i + 1) < 65 Then
                            X95 = Vh(2, i) + ((PxS(i + 1) - Vh(2, i)) / (Pv_Inter(2, i) - PyS(i + 1))) * (Pv_Inter(2, i) - 65)
                            k = 2
                        End If

                        If PyS(i + 1) = 65 Then X95 = PxS(i + 1)

                    Case 3

                End Select
            Next
            REM Libèration de la mémoire)
            P1.Dispose()
            Erase Vh, Pv_Inter
        End If

        Erase h, f, A, b, PxS, PyS
    End Sub

#End Region

End Module
