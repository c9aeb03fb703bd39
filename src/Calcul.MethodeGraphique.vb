' Computes the graphical steps of a concrete mix design and draws them on a GDI+ canvas.
' Affichage_Gravillon plots a gravel's cumulative passing curve, smooths it with a natural cubic
' spline, and returns through ByRef arguments the abscissae where the curve crosses the 5% and 95%
' lines. Recherche_Point_Intersection uses two such abscissae, with the 65/335 ordinates of layout
' 2, to find where their joining line meets the broken line OAB, and converts that ordinate into
' sand or gravel shares stored in General. Compacite picks γ from the slump band, the vibration
' code and Dmax. On every layout, ordinate 50 means 100% passing, and larger ordinates mean less
' passing.
Imports System.Drawing.Drawing2D

Partial Module Calcul

#Region "Dreux_Gorisse : Méthode graphique"


#Region "Affichage_Gravillon"
    ''' <summary>
    ''' Draws one gravel (General.Gravillon(Ind)) on layout 1 or 2. Red squares mark the measured
    ''' points, and a dark cyan spline joins them. X05 and X95 are written only when a crossing of
    ''' the 5% or 95% line is found, so otherwise they keep the caller's values. The method leaves
    ''' early, without drawing the curve, if the linear solve reports failure.
    ''' </summary>
    Private Sub Affichage_Gravillon(ByVal g As Graphics,
                                    ByVal Support As Integer,
                                    ByVal Ind As Integer,
                                    Optional ByRef X95 As Single = 0,
                                    Optional ByRef X05 As Single = 0)

        Dim i, j, k, Pos, Pas, Y_Origine, Echelle As Integer
        Dim x, y, x1, x3(), Y3() As Single
        Dim D_Tamis() As Double
        Dim Pinceau As New Pen(Color.Black, 2)

        Pos = 0
        j = 0

        ' Slot 0 stays free for the later shift. At most 20 sieves plus 4 anchor points are
        ' stored, which fits within the 31 slots.
        ReDim x3(30), Y3(30)

        ' Both layouts put 100% passing at ordinate 50 (650 - 100*6 and 350 - 100*3). This is why
        ' the anchor points below use y = 50.
        Select Case Support
            Case 1
                x1 = 380            '-> Abscisse de départ de l'axe
                k = 19              '-> Indice du dernier tamis de référence
                Pas = 30            '-> Espacement entre deux tamis
                Y_Origine = 650     '-> Ordonnée du 0 du tamisat cumulé en %
                Echelle = 6         '-> Echelle de l'axe du tamisat cumulé
            Case 2
                x1 = 290
                k = 19
                Pas = 20
                Y_Origine = 350
                Echelle = 3
        End Select

        'Graduation de l'axe
        D_Tamis = {1, 1.25, 1.6, 2, 2.5, 3.15, 4, 5, 6.3, 8, 10, 12.5, 16, 20, 25, 31.5, 40, 50, 63, 80}     'Valeur des D de référence
        ' Pos grows on every sieve, including unavailable ones, so missing sieves leave gaps
        ' instead of compressing the axis. Sieve i sits at x1 + (i+1)*Pas. On layout 1 the 1 mm
        ' sieve is at 410 and the 80 mm sieve is at 980.
        For i = 0 To k
            Pos += Pas
            With General.Gravillon(Ind)
                'Si le tamis est disponible, mémorisation et tracé du point
                If .Disponibilite_Tamis(D_Tamis(i)) = True Then
                    'Abscisse du tamis
                    x = x1 + Pos
                    ' j numbers only the available sieves, starting at 1.
                    j += 1
                    x3(j) = x
                    'Ordonnée du tamisat cumulé
                    y = Y_Origine - .TamisatCumule_Pourcent(D_Tamis(i)) * Echelle
                    Y3(j) = y
                    g.DrawRectangle(Pens.Red, x - 2, y - 2, 4, 4)
                End If
            End With
        Next

        ' Four anchor points at 100% are added 20, 30, 40 and 50 units to the right of the last
        ' plotted sieve. They make the spline level off at the top instead of overshooting after
        ' the last measured point.
        j += 4

        'Mémorisation de la position
        x3(j - 3) = x + 20
        Y3(j - 3) = 50
        x3(j - 2) = x + 30
        Y3(j - 2) = 50
        x3(j - 1) = x + 40
        Y3(j - 1) = 50
        x3(j) = x + 50
        Y3(j) = 50

        'Calcul Spline cubique
        'Tableaux de résolution
        i = j
        Dim h(j - 1) As Double
        Dim A(j, j) As Double
        Dim c(j) As Double
        Dim B(j) As Double
        Dim ier As Boolean = True

        ' The shift moves the points to indices 0..j-1, so j now counts all points, anchors
        ' included.
        For i = 1 To j
            x3(i - 1) = x3(i)
            Y3(i - 1) = Y3(i)
        Next

        ' h(i) is the width of interval i. Only h(0)..h(j-2) are used by the system and the
        ' evaluation below.
        For i = 1 To j
            h(i - 1) = x3(i) - x3(i - 1)
        Next

        ' First equation of the natural spline. Because the second derivative at point 0 is fixed
        ' at zero, this row has no sub-diagonal term.
        i = 1       '-> d,e,f
        c(i) = (Y3(i + 1) - Y3(i)) / h(i) - (Y3(i) - Y3(i - 1)) / h(i - 1)
        A(i, i) = (h(i - 1) + h(i)) / 3
        A(i, i + 1) = h(i) / 6

        ' Last equation (unknown j-2). Its right neighbour, point j-1, also has a zero second
        ' derivative, so this row has no super-diagonal term.
        i = j - 2   '-> p,0,q
        c(i) = (Y3(i + 1) - Y3(i)) / h(i) - (Y3(i) - Y3(i - 1)) / h(i - 1)
        A(i, i - 1) = h(i - 1) / 6
        A(i, i) = (h(i - 1) + h(i)) / 3

        ' Each row i states h(i-1)/6*M(i-1) + (h(i-1)+h(i))/3*M(i) + h(i)/6*M(i+1) = the slope
        ' change at point i. Here M is the unknown second derivative, and the rows form a
        ' tridiagonal system.
        For i = 2 To j - 3          '-> autres cas
            c(i) = (Y3(i + 1) - Y3(i)) / h(i) - (Y3(i) - Y3(i - 1)) / h(i - 1)
            A(i, i - 1) = h(i - 1) / 6
            A(i, i) = (h(i - 1) + h(i)) / 3
            A(i, i + 1) = h(i) / 6
        Next

        'Résolution du système linéaire
        Gauss_Pivot_Max(j - 2, A, c, B, ier)
        ' The pen is disposed before leaving, because the normal disposal at the end is skipped on
        ' this path.
        If ier = False Then
            Pinceau.Dispose()
            Exit Sub
        End If

        ' nt holds the one-third and two-thirds abscissae of each interval. vi holds the spline
        ' ordinates at those abscissae, so each interval is drawn as three straight chords.
        Dim nt(2, j - 2), vi(2, j - 2), t As Single
        For i = 0 To j - 2
            nt(1, i) = x3(i) + h(i) / 3
            nt(2, i) = x3(i) + 2 * h(i) / 3
        Next

        ' The zero end values give the natural spline boundary conditions assumed by the first and
        ' last rows above.
        B(0) = 0              '-> s"(xn) = 0
        B(j - 1) = 0

        For i = 0 To j - 2
            k = 1
            Do
                t = nt(k, i)
                ' These three lines are the standard cubic spline formula. The first two terms are
                ' the curvature contributions of both ends, and the third line is the
                ' straight-line interpolation between Y3(i) and Y3(i+1).
                vi(k, i) = B(i) / 6 * ((x3(i + 1) - t) ^ 3 / h(i) - h(i) * (x3(i + 1) - t))
                vi(k, i) = vi(k, i) + B(i + 1) / 6 * ((t - x3(i)) ^ 3 / h(i) - h(i) * (t - x3(i)))
                vi(k, i) = vi(k, i) + (Y3(i) * (x3(i + 1) - t) / h(i) + Y3(i + 1) * (t - x3(i)) / h(i))
                k += 1
            Loop While k < 3
        Next


        ' k is reused as a flag. It is 1 until the 95% crossing has been found, then 2.
        k = 1
        Pinceau.Dispose()
        Pinceau = New Pen(Color.DarkCyan, 2)
        For i = 0 To j - 2
            g.DrawLine(Pinceau, x3(i), Y3(i), nt(1, i), vi(1, i))
            g.DrawLine(Pinceau, nt(1, i), vi(1, i), nt(2, i), vi(2, i))
            g.DrawLine(Pinceau, nt(2, i), vi(2, i), x3(i + 1), Y3(i + 1))

            'Recherche des points d'intersection de la courbe avec les droites 5% et 95%
            Select Case Support
                Case 1
                    ' X05 is reassigned on every crossing, so the last crossing from left to right
                    ' is kept. Example: chord from (400, 630) to (410, 610) gives 400 +
                    ' 10/20*(630-620) = 405.
                    If Y3(i) = 620 Then X05 = x3(i)
                    If Y3(i) > 620 And vi(1, i) < 620 Then X05 = x3(i) + (nt(1, i) - x3(i)) / (Y3(i) - vi(1, i)) * (Y3(i) - 620)
                    If vi(1, i) = 620 Then X05 = nt(1, i)
                    If vi(1, i) > 620 And vi(2, i) < 620 Then X05 = nt(1, i) + (nt(2, i) - nt(1, i)) / (vi(1, i) - vi(2, i)) * (vi(1, i) - 620)
                    If vi(2, i) = 620 Then X05 = nt(2, i)
                    If vi(2, i) > 620 And Y3(i + 1) < 620 Then X05 = nt(2, i) + (x3(i + 1) - nt(2, i)) / (vi(2, i) - Y3(i + 1)) * (vi(2, i) - 620)
                    If Y3(i + 1) = 620 Then X05 = x3(i + 1)
                    ' Unlike X05, X95 keeps the first crossing found. Setting k to 2 stops later
                    ' intervals from overwriting it.
                    If k = 1 Then
                        If Y3(i) = 80 Then X95 = x3(i) : k = 2
                        If Y3(i) > 80 And vi(1, i) < 80 Then X95 = x3(i) + (nt(1, i) - x3(i)) / (Y3(i) - vi(1, i)) * (Y3(i) - 80) : k = 2
                        If vi(1, i) = 80 Then X95 = nt(1, i) : k = 2
                        If vi(1, i) > 80 And vi(2, i) < 80 Then X95 = nt(1, i) + (nt(2, i) - nt(1, i)) / (vi(1, i) - vi(2, i)) * (vi(1, i) - 80) : k = 2
                        If vi(2, i) = 80 Then X95 = nt(2, i) : k = 2
                        If vi(2, i) > 80 And Y3(i + 1) < 80 Then X95 = nt(2, i) + (x3(i + 1) - nt(2, i)) / (vi(2, i) - Y3(i + 1)) * (vi(2, i) - 80) : k = 2
                        If Y3(i + 1) = 80 Then X95 = x3(i + 1) : k = 2
                    End If
                Case 2
                    ' Same search on layout 2, where 5% is ordinate 335 (350 - 5*3) and 95% is 65
                    ' (350 - 95*3).
                    If Y3(i) = 335 Then X05 = x3(i)
                    If Y3(i) > 335 And vi(1, i) < 335 Then X05 = x3(i) + (nt(1, i) - x3(i)) / (Y3(i) - vi(1, i)) * (Y3(i) - 335)
                    If vi(1, i) = 335 Then X05 = nt(1, i)
                    If vi(1, i) > 335 And vi(2, i) < 335 Then X05 = nt(1, i) + (nt(2, i) - nt(1, i)) / (vi(1, i) - vi(2, i)) * (vi(1, i) - 335)
                    If vi(2, i) = 335 Then X05 = nt(2, i)
                    If vi(2, i) > 335 And Y3(i + 1) < 335 Then X05 = nt(2, i) + (x3(i + 1) - nt(2, i)) / (vi(2, i) - Y3(i + 1)) * (vi(2, i) - 335)
                    If Y3(i + 1) = 335 Then X05 = x3(i + 1)
                    If k = 1 Then
                        If Y3(i) = 65 Then X95 = x3(i) : k = 2
                        If Y3(i) > 65 And vi(1, i) < 65 Then X95 = x3(i) + (nt(1, i) - x3(i)) / (Y3(i) - vi(1, i)) * (Y3(i) - 65) : k = 2
                        If vi(1, i) = 65 Then X95 = nt(1, i) : k = 2
                        If vi(1, i) > 65 And vi(2, i) < 65 Then X95 = nt(1, i) + (nt(2, i) - nt(1, i)) / (vi(1, i) - vi(2, i)) * (vi(1, i) - 65) : k = 2
                        If vi(2, i) = 65 Then X95 = nt(2, i) : k = 2
                        If vi(2, i) > 65 And Y3(i + 1) < 65 Then X95 = nt(2, i) + (x3(i + 1) - nt(2, i)) / (vi(2, i) - Y3(i + 1)) * (vi(2, i) - 65) : k = 2
                        If Y3(i + 1) = 65 Then X95 = x3(i + 1) : k = 2
                    End If
                ' Case 3 draws the curve but computes no crossing, so X05 and X95 are left
                ' unchanged.
                Case 3
                    'Point d'intersection traité en particuler dans le cas du mélange naturel
            End Select
        Next

        Pinceau.Dispose()
        Erase nt, vi, h, A, B, c, x3, Y3

    End Sub

#End Region


#Region "Calcul des coordonnées du point d'intersection entre la droite brisée OAB et la droite reliant les points 5% et 95%"
    ''' <summary>
    ''' Moves x in steps of 0.25 between X95 and X05, following the line through (X95, 65) and (X05,
    ''' 335), until it crosses the broken line OAB. The ordinate reached is then converted into a
    ''' share. Verif is written only on failure, so the caller must set it beforehand.
    ''' </summary>
    Private Sub Recherche_Point_Intersection(ByVal Intersection As Integer,
                                             ByVal X95 As Single,
                                             ByVal X05 As Single,
                                             ByVal XA As Single,
                                             ByVal XB As Single,
                                             ByRef Verif As Boolean)

        Dim Y1, Y2, Y, Y3, X1, X2, Y4, x, Z As Single

        'Calcul par la méthode classique d'intersection de deux droites

        'Définir les extrémités des séquences solides et points extrêmes du fuseau
        Select Case General.Beton.Formulation
            Case 1
                X1 = 80
                X2 = 350
            Case 2
                X1 = 50
                X2 = 350
        End Select
        ' Ordinate of A on the same scale. For example, General.Beton.YA = 40 gives 350 - 120 =
        ' 230.
        Y3 = 350 - General.Beton.YA * 3             '-> Ordonnée du point A de jonction entre les deux droites brisées
        Y4 = 50                                     '-> Ordonnée du point B de jonction entre les deux droites brisées
        'Droite reliant les points K95 et K5
        Y1 = 65                                     '-> Ordonnée 5% et 95%
        Y2 = 335

        'Recherche l'abscisse x du point d'intersection entre la droite brisée OAB et la droite reliant les points K95 et K5
        If X95 < X05 Then

            x = X95
            Do
                x += 0.25
                ' Reaching the other end without a crossing means the two lines do not meet
                ' between X95 and X05. The user is told, and the General values are not touched.
                If x >= X05 Then
                    Dim Msg As String = String.Empty
                    Msg = "Module Recherche_Point_Intersection : " & System.Environment.NewLine & "Pb sur l'algorithme de recherche du point d'intersection entre la droite brisée OAB et la droite reliant les points 5% et 95% - Cas x95% < x05%"
                    MessageBox.Show(Msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Verif = False
                    Exit Sub
                End If
                ' When x = X95 this gives 65, and when x = X05 it gives 335.
                Y = Y1 + (Y1 - Y2) / (X95 - X05) * (x - X95)
                ' Z follows OAB. Left of XA it is the segment from O (X1, 350) to A (XA, Y3).
                ' Beyond XA it follows the line through A and B (XB, 50).
                If x > XA Then
                    Z = Y3 + (Y3 - Y4) / (XA - XB) * (x - XA)
                Else
                    Z = X2 + (X2 - Y3) / (X1 - XA) * (x - X1)
                End If
            Loop While Z > Y

        Else

            x = X05
            Do
                x += 0.25
                If x >= X95 Then
                    Dim Msg As String = String.Empty
                    Msg = "Module Recherche_Point_Intersection : " & System.Environment.NewLine & "Pb sur l'algorithme de recherche du point d'intersection entre la droite brisée OAB et la droite reliant les points 5% et 95% - Cas x95% > x05%"
                    MessageBox.Show(Msg, "Formulation béton suivant la méthode Dreux - Gorisse", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Verif = False
                    Exit Sub
                End If
                ' Here the line runs from (X05, 335) down to (X95, 65). The loop stops once Y is
                ' no longer above Z.
                Y = Y2 + (Y1 - Y2) / (X95 - X05) * (x - X05)
                If x > XA Then
                    Z = Y3 + (Y3 - Y4) / (XA - XB) * (x - XA)
                Else
                    Z = X2 + (X2 - Y3) / (X1 - XA) * (x - X1)
                End If
            Loop While Y > Z
        End If

        ' Y3 is reused as a scratch value for the percentage.
        Select Case Intersection
            Case 1          '-> Sable
                'Conversion ordonnée de x en % de sable
                Y3 = Y - 50
                ' (1 - (Y-50)/300)*100 equals (350-Y)/3, the passing percentage at Y. For example,
                ' Y = 200 gives 50, so S_Vs = 50.
                Y3 = (1 - Y3 / 300) * 100
                General.Beton.S_Vs = Math.Floor(Y3)
            Case 2          '-> Gravillon 1
                'Conversion ordonnée Y de x en % de gravillon
                Y3 = Y - 50
                ' (Y-50)/3 is the complement to 100 of the passing percentage. For example, Y =
                ' 150 gives 33.3, which is stored as 33.
                Y3 = Y3 / 300 * 100
                General.Gravillon(1).G_Vg = Math.Floor(Y3)
                ' This uses the S_Vs already stored, so a Case 1 call must come first. For
                ' example, with S_Vs = 40 and 33 above, Gravillon(0) gets 27.
                General.Gravillon(0).G_Vg = 100 - General.Gravillon(1).G_Vg - General.Beton.S_Vs
            Case 3          '-> Gravillon 2

        End Select


    End Sub
#End Region


#Region "Compacite de l'ensemble"
    ''' <summary>
    ''' Sets γ by three nested choices: slump band, vibration code, then Dmax. In every row, γ rises
    ''' above its value at Dmax ≤ 5 by 0.030 at 10, 0.045 at 12.5, 0.055 at 20, 0.060 at 31.5, 0.065
    ''' at 50 and 0.070 at 80 and above. A band/code pair with no case leaves γ as passed in.
    ''' </summary>
    Private Sub Compacite(ByVal Dmax As Double, ByRef γ As Double)
        'Recherche le coefficient γ en fonction:
        '   - De la consistance du béton (slump)
        '   - Du type de vibration du béton              (1,2,3,4)
        '   - Du Dmax de l'ensemble

        With General.Beton
            ' The selector is (Slump+1)/2. For example, Slump 5 gives 3, which is compared with
            ' the two band limits held in General.Aff.
            Select Case ((.Slump + 1) * 0.5)
                Case Is < General.Aff.BornePlastiqueFerme
                    Select Case .Vibration
                        Case 2                                              'vibration vigoureuse
                            ' Within a band, each higher vibration code adds 0.005 to every value.
                            ' At the same code, this band is 0.01 above the next one. This band
                            ' has no case for code 1.
                            Select Case Dmax
                                ' Cases are tested in order, so "< 10" only catches 5 < Dmax < 10.
                                ' Exact table sizes use their value directly. For example, Dmax =
                                ' 16 gives 0.82 + 0.01/7.5*3.5 ≈ 0.8247.
                                Case <= 5
                                    γ = 0.775
                                Case < 10                             'dmax<10
                                    γ = Interpolation_γ(0.775, 0.805, 5, 10, Dmax)
                                Case 10
                                    γ = 0.805
                                Case < 12.5
                                    γ = Interpolation_γ(0.805, 0.82, 10, 12.5, Dmax)
                                Case 12.5
                                    γ = 0.82
                                Case < 20
                                    γ = Interpolation_γ(0.82, 0.83, 12.5, 20, Dmax)
                                Case 20
                                    γ = 0.83
                                Case < 31.5
                                    γ = Interpolation_γ(0.83, 0.835, 20, 31.5, Dmax)
                                Case 31.5
                                    γ = 0.835
                                Case < 50
                                    γ = Interpolation_γ(0.835, 0.84, 31.5, 50, Dmax)
                                Case 50
                                    γ = 0.84
                                Case < 80
                                    γ = Interpolation_γ(0.84, 0.845, 50, 80, Dmax)
                                ' Dmax = 80 also lands here, because the previous case is strictly
                                ' below 80.
                                Case Else
                                    γ = 0.845
                            End Select
                        Case 3                                              'vibration normale
                            Select Case Dmax
                                Case <= 5
                                    γ = 0.78
                                Case < 10                             'dmax<10
                                    γ = Interpolation_γ(0.78, 0.81, 5, 10, Dmax)
                                Case 10
                                    γ = 0.81
                                Case < 12.5
                                    γ = Interpolation_γ(0.81, 0.825, 10, 12.5, Dmax)
                                Case 12.5
                                    γ = 0.825
                                Case < 20
                                    γ = Interpolation_γ(0.825, 0.835, 12.5, 20, Dmax)
                                Case 20
                                    γ = 0.835
                                Case < 31.5
                                    γ = Interpolation_γ(0.835, 0.84, 20, 31.5, Dmax)
                                Case 31.5
                                    γ = 0.84
                                Case < 50
                                    γ = Interpolation_γ(0.84, 0.845, 31.5, 50, Dmax)
                                Case 50
                                    γ = 0.845
                                Case < 80
                                    γ = Interpolation_γ(0.845, 0.85, 50, 80, Dmax)
                                Case Else
                                    γ = 0.85
                            End Select
                        Case 4                                              'vibration faible
                            Select Case Dmax
                                Case <= 5
                                    γ = 0.785
                                Case < 10                             'dmax<10
                                    γ = Interpolation_γ(0.785, 0.815, 5, 10, Dmax)
                                Case 10
                                    γ = 0.815
                                Case < 12.5
                                    γ = Interpolation_γ(0.815, 0.83, 10, 12.5, Dmax)
                                Case 12.5
                                    γ = 0.83
                                Case < 20
                                    γ = Interpolation_γ(0.83, 0.84, 12.5, 20, Dmax)
                                Case 20
                                    γ = 0.84
                                Case < 31.5
                                    γ = Interpolation_γ(0.84, 0.845, 20, 31.5, Dmax)
                                Case 31.5
                                    γ = 0.845
                                Case < 50
                                    γ = Interpolation_γ(0.845, 0.85, 31.5, 50, Dmax)
                                Case 50
                                    γ = 0.85
                                Case < 80
                                    γ = Interpolation_γ(0.85, 0.855, 50, 80, Dmax)
                                Case Else
                                    γ = 0.855
                            End Select
                    End Select
                ' Second band: all four vibration codes have values. Code 4 here repeats the code
                ' 2 values of the first band.
                Case Is < General.Aff.BorneMollePlastique
                    Select Case .Vibration
                        Case 1                                              'vibration puissante
                            Select Case Dmax
                                Case <= 5
                                    γ = 0.76
                                Case < 10                             'dmax<10
                                    γ = Interpolation_γ(0.76, 0.79, 5, 10, Dmax)
                                Case 10
                                    γ = 0.79
                                Case < 12.5
                                    γ = Interpolation_γ(0.79, 0.805, 10, 12.5, Dmax)
                                Case 12.5
                                    γ = 0.805
                                Case < 20
                                    γ = Interpolation_γ(0.805, 0.815, 12.5, 20, Dmax)
                                Case 20
                                    γ = 0.815
                                Case < 31.5
                                    γ = Interpolation_γ(0.815, 0.82, 20, 31.5, Dmax)
                                Case 31.5
                                    γ = 0.82
                                Case < 50
                                    γ = Interpolation_γ(0.82, 0.825, 31.5, 50, Dmax)
                                Case 50
                                    γ = 0.825
                                Case < 80
                                    γ = Interpolation_γ(0.825, 0.83, 50, 80, Dmax)
                                Case Else
                                    γ = 0.83
                            End Select
                        Case 2                                              'vibration vigoureuse
                            Select Case Dmax
                                Case <= 5
                                    γ = 0.765
                                Case < 10                             'dmax<10
                                    γ = Interpolation_γ(0.765, 0.795, 5, 10, Dmax)
                                Case 10
                                    γ = 0.795
                                Case < 12.5
                                    γ = Interpolation_γ(0.795, 0.81, 10, 12.5, Dmax)
                                Case 12.5
                                    γ = 0.81
                                Case < 20
                                    γ = Interpolation_γ(0.81, 0.82, 12.5, 20, Dmax)
                                Case 20
                                    γ = 0.82
                                Case < 31.5
                                    γ = Interpolation_γ(0.82, 0.825, 20, 31.5, Dmax)
                                Case 31.5
                                    γ = 0.825
                                Case < 50
                                    γ = Interpolation_γ(0.825, 0.83, 31.5, 50, Dmax)
                                Case 50
                                    γ = 0.83
                                Case < 80
                                    γ = Interpolation_γ(0.83, 0.835, 50, 80, Dmax)
                                Case Else
                                    γ = 0.835
                            End Select
                        Case 3                                              'vibration normale
                            Select Case Dmax
                                Case <= 5
                                    γ = 0.77
                                Case < 10                             'dmax<10
                                    γ = Interpolation_γ(0.77, 0.8, 5, 10, Dmax)
                                Case 10
                                    γ = 0.8
                                Case < 12.5
                                    γ = Interpolation_γ(0.8, 0.815, 10, 12.5, Dmax)
                                Case 12.5
                                    γ = 0.815
                                Case < 20
                                    γ = Interpolation_γ(0.815, 0.825, 12.5, 20, Dmax)
                                Case 20
                                    γ = 0.825
                                Case < 31.5
                                    γ = Interpolation_γ(0.825, 0.83, 20, 31.5, Dmax)
                                Case 31.5
                                    γ = 0.83
                                Case < 50
                                    γ = Interpolation_γ(0.83, 0.835, 31.5, 50, Dmax)
                                Case 50
                                    γ = 0.835
                                Case < 80
                                    γ = Interpolation_γ(0.835, 0.84, 50, 80, Dmax)
                                Case Else
                                    γ = 0.84
                            End Select
                        Case 4                                              'vibration faible
                            Select Case Dmax
                                Case <= 5
                                    γ = 0.775
                                Case < 10                             'dmax<10
                                    γ = Interpolation_γ(0.775, 0.805, 5, 10, Dmax)
                                Case 10
                                    γ = 0.805
                                Case < 12.5
                                    γ = Interpolation_γ(0.805, 0.82, 10, 12.5, Dmax)
                                Case 12.5
                                    γ = 0.82
                                Case < 20
                                    γ = Interpolation_γ(0.82, 0.83, 12.5, 20, Dmax)
                                Case 20
                                    γ = 0.83
                                Case < 31.5
                                    γ = Interpolation_γ(0.83, 0.835, 20, 31.5, Dmax)
                                Case 31.5
                                    γ = 0.835
                                Case < 50
                                    γ = Interpolation_γ(0.835, 0.84, 31.5, 50, Dmax)
                                Case 50
                                    γ = 0.84
                                Case < 80
                                    γ = Interpolation_γ(0.84, 0.845, 50, 80, Dmax)
                                Case Else
                                    γ = 0.845
                            End Select
                    End Select
                ' Slump values at or above BorneMollePlastique. Only codes 1 to 3 are covered.
                Case Else
                    Select Case .Vibration
                        Case 1                                              'vibration puissante
                            Select Case Dmax
                                Case <= 5
                                    γ = 0.75
                                Case < 10                             'dmax<10
                                    γ = Interpolation_γ(0.75, 0.78, 5, 10, Dmax)
                                Case 10
                                    γ = 0.78
                                Case < 12.5
                                    γ = Interpolation_γ(0.78, 0.795, 10, 12.5, Dmax)
                                Case 12.5
                                    γ = 0.795
                                Case < 20
                                    γ = Interpolation_γ(0.795, 0.805, 12.5, 20, Dmax)
                                Case 20
                                    γ = 0.805
                                Case < 31.5
                                    γ = Interpolation_γ(0.805, 0.81, 20, 31.5, Dmax)
                                Case 31.5
                                    γ = 0.81
                                Case < 50
                                    γ = Interpolation_γ(0.81, 0.815, 31.5, 50, Dmax)
                                Case 50
                                    γ = 0.815
                                Case < 80
                                    γ = Interpolation_γ(0.815, 0.82, 50, 80, Dmax)
                                Case Else
                                    γ = 0.82
                            End Select
                        Case 2                                              'vibration vigoureuse
                            Select Case Dmax
                                Case <= 5
                                    γ = 0.755
                                Case < 10                             'dmax<10
                                    γ = Interpolation_γ(0.755, 0.785, 5, 10, Dmax)
                                Case 10
                                    γ = 0.785
                                Case < 12.5
                                    γ = Interpolation_γ(0.785, 0.8, 10, 12.5, Dmax)
                                Case 12.5
                                    γ = 0.8
                                Case < 20
                                    γ = Interpolation_γ(0.8, 0.81, 12.5, 20, Dmax)
                                Case 20
                                    γ = 0.81
                                Case < 31.5
                                    γ = Interpolation_γ(0.81, 0.815, 20, 31.5, Dmax)
                                Case 31.5
                                    γ = 0.815
                                Case < 50
                                    γ = Interpolation_γ(0.815, 0.82, 31.5, 50, Dmax)
                                Case 50
                                    γ = 0.82
                                Case < 80
                                    γ = Interpolation_γ(0.82, 0.825, 50, 80, Dmax)
                                Case Else
                                    γ = 0.825
                            End Select
                        Case 3                                              'vibration normale
                            Select Case Dmax
                                Case <= 5
                                    γ = 0.76
                                Case < 10                             'dmax<10
                                    γ = Interpolation_γ(0.76, 0.79, 5, 10, Dmax)
                                Case 10
                                    γ = 0.79
                                Case < 12.5
                                    γ = Interpolation_γ(0.79, 0.805, 10, 12.5, Dmax)
                                Case 12.5
                                    γ = 0.805
                                Case < 20
                                    γ = Interpolation_γ(0.805, 0.815, 12.5, 20, Dmax)
                                Case 20
                                    γ = 0.815
                                Case < 31.5
                                    γ = Interpolation_γ(0.815, 0.82, 20, 31.5, Dmax)
                                Case 31.5
                                    γ = 0.82
                                Case < 50
                                    γ = Interpolation_γ(0.82, 0.825, 31.5, 50, Dmax)
                                Case 50
                                    γ = 0.825
                                Case < 80
                                    γ = Interpolation_γ(0.825, 0.83, 50, 80, Dmax)
                                Case Else
                                    γ = 0.83
                            End Select
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Straight-line interpolation between (D1, γ1) and (D2, γ2). Every call in Compacite passes D1
    ''' &lt; D2 with D strictly between them. For example, (0.775, 0.805, 5, 10, 7.5) gives 0.79.
    ''' </summary>
    Private Function Interpolation_γ(ByVal γ1 As Double, ByVal γ2 As Double, ByVal D1 As Double, ByVal D2 As Double, ByVal D As Double) As Double

        Interpolation_γ = γ1 + (γ2 - γ1) / (D2 - D1) * (D - D1)

    End Function

#End Region

#End Region


End Module
