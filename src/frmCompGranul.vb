''' <summary>
''' Draws the grading curves of the concrete's sands and gravels, and can also draw the curve of
''' their blend using the split set on the form. Pb_Paint draws the base curves through
''' Calcul.Affichage_CourbeGranulo. When the blend box is ticked, Affichage_Melange gets one
''' cumulative passing value per sieve from Calcul_Melange and draws a cubic spline through those
''' points. The value-changed handlers keep sand, sand 1, sand 2, gravel 1 and gravel 2 adding up to
''' 100, then repaint. Calcul_Melange briefly adds a blended gravel to General.Gravillon at index 2
''' and removes it before it returns.
''' </summary>
Public Class frmCompGranul
    ''' <summary>
    ''' Last sand percentage seen. It stays 0 until Load sets it, and while it is 0
    ''' NudSable_ValueChanged does not rescale gravel 1, so that code never divides by zero.
    ''' </summary>
    Private ValS As Decimal = 0
    Private Sub Pb_Paint(sender As Object, e As PaintEventArgs) Handles Pb.Paint
        Dim B As Boolean = True
        If ChkbAffichage2sables.Checked Then

            Call Calcul.Affichage_CourbeGranulo(e.Graphics, 1, 4, 0, B)
        Else
            Call Calcul.Affichage_CourbeGranulo(e.Graphics, 1, 3, 0, B)
        End If
        ' B comes back False from the curve drawing when that drawing gives up, and then the blend
        ' is not drawn either.
        If Not B Then Exit Sub
        If ChkbMelange.Checked Then Affichage_Melange(e.Graphics)
    End Sub

    Private Sub frmCompGranul_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChkbMelange.ForeColor = Color.Fuchsia
        ChkbAffichage2sables.ForeColor = Color.Salmon
        ' Affichage sets NudSable.Value while ValS is still 0, so the ValueChanged it fires
        ' updates the labels without rescaling gravel 1; ValS only takes the starting value after
        ' that.
        Call Affichage()
        ValS = NudSable.Value

    End Sub

    'Affichage du label avec prise en compte des sables et graviollons
    'Initialisation des valeurs par défaut avec les valeurs du sable et graviollon

    Private Sub Affichage()

        'Variable de travail
        Dim Ch As String = String.Empty
        Dim Ch1 As String = String.Empty

        ' Any count other than 1 or 2 leaves the sand controls as they are and leaves Ch empty in
        ' the caption.
        Select Case General.Beton.NbSable
            Case 1
                Ch = "d'un sable"
                LblSable1.Visible = False
                NudSable1.Visible = False
                LblSable1Pourcent.Visible = False
                LblSable2.Visible = False
                LblSable2Txt.Visible = False
                LblSable2Pourcent.Visible = False
                ChkbAffichage2sables.Visible = False

            Case 2
                Ch = "de deux sables"
                LblSable1.Visible = True
                NudSable1.Visible = True
                LblSable1Pourcent.Visible = True
                NudSable1.Value = General.Sable(0).S_Vs

                LblSable2.Visible = True
                LblSable2Txt.Visible = True
                LblSable2Pourcent.Visible = True
                LblSable2Txt.Text = General.Sable(1).S_Vs.ToString("#0")
                ChkbAffichage2sables.Visible = True

        End Select

        Select Case General.Beton.NbGravillon
            Case 1
                Ch1 = "d'un gravillon."
                LblGravillon.Text = General.Gravillon(0).G_Vg.ToString("#0")
                LblGravillon1.Visible = False
                NudGravillon1.Visible = False
                LblGravillon1Pourcent.Visible = False
                LblGravillon2.Visible = False
                LblGravillon2Txt.Visible = False
                LblGravillon2Pourcent.Visible = False

            Case 2
                Ch1 = "de deux gravillons."
                ' With two gravels the total gravel label shows 100 minus the concrete's sand
                ' share; with one gravel it shows that gravel's own G_Vg.
                LblGravillon.Text = (100 - General.Beton.S_Vs).ToString("#0")
                LblGravillon1.Visible = True
                NudGravillon1.Visible = True
                LblGravillon1Pourcent.Visible = True
                NudGravillon1.Value = General.Gravillon(0).G_Vg
                LblGravillon2.Visible = True
                LblGravillon2Txt.Visible = True
                LblGravillon2Pourcent.Visible = True
                LblGravillon2Txt.Text = General.Gravillon(1).G_Vg.ToString("#0")
        End Select
        LblMelange.Text = "Proportion du mélange " + Ch + " et " + Ch1

        ' This is set last because the ValueChanged it fires recomputes the gravel total and the
        ' split between the two sands.
        NudSable.Value = General.Beton.S_Vs
    End Sub

    Private Sub BtnReinitialisation_Click(sender As Object, e As EventArgs) Handles BtnReinitialisation.Click

        ' Setting the sand fires NudSable_ValueChanged, which may rescale gravel 1. The later
        ' assignments then overwrite the scaled values with the stored ones.
        NudSable.Value = General.Beton.S_Vs
        LblGravillon.Text = (100 - NudSable.Value).ToString("#0")
        If General.Beton.NbSable = 2 Then
            NudSable1.Value = General.Sable(0).S_Vs
            LblSable2Txt.Text = General.Sable(1).S_Vs.ToString("#0")
        End If
        If General.Beton.NbGravillon = 2 Then
            NudGravillon1.Value = General.Gravillon(0).G_Vg
            LblGravillon2Txt.Text = General.Gravillon(1).G_Vg.ToString("#0")

        End If

    End Sub

    Private Sub ChkbMelange_CheckedChanged(sender As Object, e As EventArgs) Handles ChkbMelange.CheckedChanged
        If ChkbMelange.Checked Then
            NudSable.Enabled = True
        Else
            NudSable.Enabled = False
        End If
        ' Refresh repaints Pb, and Pb_Paint draws the blend only while this box is ticked.
        Pb.Refresh()
    End Sub


    ''' <summary>
    ''' Point K sits at x = 50 + 30*K and y = 650 - 6*Ym(K); for example Ym = 50 gives y = 350. A
    ''' sieve marked -1 is skipped but still moves x on by 30, so each point stays at its sieve's
    ''' column.
    ''' </summary>
    Private Sub Affichage_Melange(g As Graphics)

        Dim I, P As Integer
        Dim I1, J, K As Integer
        Dim X, Y, Locc As Single
        Dim Crayon As New Pen(Color.Black, 1)
        Dim Ym(32) As Double

        I = 0
        J = 0
        Dim Y0 As Integer
        Dim Tx(32), Ty(32) As Single


        Locc = 50
        K = 19
        P = 30
        Y0 = 650
        Dim occ As Integer = 6

        Call Calcul_Melange(Ym)

        ' Calcul_Melange fills Ym(0..11) from the sand sieves and Ym(12..31) from the gravel
        ' sieves, so this loop looks at all 32 entries.
        For I1 = 0 To 31
            If Ym(I1) <> -1 Then
                If I1 = 0 Then X = Locc Else X = Locc + I
                ' J is incremented before it is stored, so the kept points start at index 1; the
                ' loop below shifts them down to start at 0.
                J += 1
                Tx(J) = X
                Y = Y0 - Ym(I1) * occ
                Ty(J) = Y
                g.DrawRectangle(Pens.BlueViolet, X - 2, Y - 2, 4, 4)
            End If
            I = I + P
        Next I1

        I1 = J

        'préparation au lissage
        Dim H(I1 - 1) As Double
        ' A natural cubic spline: the unknowns x2 are the second derivatives at the inner points,
        ' and x2 is zero at both ends. Each row i is H(i-1)/6, (H(i-1)+H(i))/3, H(i)/6, and its
        ' right side is the difference between the slopes on the two sides of point i.
        Dim A(I1, I1) As Double
        Dim x2(I1) As Double
        Dim Ro(I1) As Double
        Dim PivotTrouve As Boolean = True
        Dim Px(,) As Single
        Dim Py(,) As Single
        Dim Pasx As Single
        Dim n As Integer = I1
        For I1 = 1 To n
            Tx(I1 - 1) = Tx(I1)
            Ty(I1 - 1) = Ty(I1)

        Next I1

        'Construction du système linéaire Ax = Ro
        'remplissage de h

        For I = 1 To n
            H(I - 1) = Tx(I) - Tx(I - 1)
        Next I

        'remplissage de ro
        I1 = 1
        ' The first inner row has no left-hand term because x2(0) is fixed at 0.
        Ro(I1) = (Ty(I1 + 1) - Ty(I1)) / H(I1) - (Ty(I1) - Ty(I1 - 1)) / H(I1 - 1)

        'remplissage de A
        A(I1, I1) = (H(I1 - 1) + H(I1)) / 3 : A(I1, I1 + 1) = H(I1) / 6

        'Condition particulière 
        I1 = n - 2
        ' The last inner row, n-2, has no right-hand term because x2(n-1) is fixed at 0.
        Ro(I1) = (Ty(I1 + 1) - Ty(I1)) / H(I1) - (Ty(I1) - Ty(I1 - 1)) / H(I1 - 1)
        A(I1, I1 - 1) = H(I1 - 1) / 6 : A(I1, I1) = (H(I1 - 1) + H(I1)) / 3

        'Remplissage des autres lignes de A et Ro
        For I1 = 2 To n - 3
            Ro(I1) = (Ty(I1 + 1) - Ty(I1)) / H(I1) - (Ty(I1) - Ty(I1 - 1)) / H(I1 - 1)
            A(I1, I1 - 1) = H(I1 - 1) / 6 : A(I1, I1) = (H(I1 - 1) + H(I1)) / 3 : A(I1, I1 + 1) = H(I1) / 6
        Next I1

        ' Résolution du système Ax = Ro
        Call Calcul.Gauss_Pivot_Max(n - 2, A, Ro, x2, PivotTrouve)

        ' If the solver finds no pivot, only the square markers stay drawn and the smoothed line
        ' is skipped.
        If PivotTrouve = False Then Crayon.Dispose() : Exit Sub


        ReDim Px(2, n - 2) : ReDim Py(2, n - 2)
        For I = 0 To n - 2
            ' Each interval gets two sample points, one third and two thirds of the way across.
            Px(1, I) = Tx(I) + H(I) / 3 : Px(2, I) = Tx(I) + 2 * H(I) / 3
        Next

        x2(0) = 0 : x2(n - 1) = 0
        K = 1
        For I = 0 To n - 2
            For I1 = 1 To 2
                Pasx = Px(I1, I)
                ' This evaluates the spline between Tx(I) and Tx(I+1): the two cubic terms
                ' weighted by the second derivatives, plus straight-line interpolation of Ty
                ' across the interval.
                Py(I1, I) = x2(I) / 6 * ((Tx(I + 1) - Pasx) ^ 3 / H(I) - H(I) * (Tx(I + 1) - Pasx))
                Py(I1, I) += x2(I + 1) / 6 * ((Pasx - Tx(I)) ^ 3 / H(I) - H(I) * (Pasx - Tx(I)))
                Py(I1, I) += Ty(I) * (Tx(I + 1) - Pasx) / H(I) + Ty(I + 1) * (Pasx - Tx(I)) / H(I)
            Next
        Next
        Crayon.Dispose()
        Crayon = New Pen(Color.Fuchsia, 2)
        ' Each interval is drawn as three straight segments through the two sampled spline points.
        For I = 0 To n - 2
            g.DrawLine(Crayon, Tx(I), Ty(I), Px(1, I), Py(1, I))
            g.DrawLine(Crayon, Px(1, I), Py(1, I), Px(2, I), Py(2, I))
            g.DrawLine(Crayon, Px(2, I), Py(2, I), Tx(I + 1), Ty(I + 1))
        Next

        Crayon.Dispose()
        Px = Nothing : Py = Nothing
        H = Nothing : A = Nothing : x2 = Nothing : Ro = Nothing
        Tx = Nothing : Ty = Nothing

    End Sub

    ''' <summary>
    ''' Results are percentages of the whole blend. With sand at 40, Ps = 400 and Pg = 600; a sand
    ''' sieve passing 50% gives Ym = 50*400/1000 = 20.
    ''' </summary>
    Private Sub Calcul_Melange(ByRef Ym() As Double)
        Dim Ps As Double
        Dim Pg As Double
        Dim II As Integer
        Dim IG As Integer
        Dim K As Integer
        Dim occ As Integer
        Dim Obj As clsSable = Nothing
        Dim Tbp As Double
        Dim Gm As Double
        Dim Tab() As Double

        occ = 1000

        Ps = (NudSable.Value * occ) / 100
        Pg = ((100 - NudSable.Value) * occ) / 100
        Tbp = 0.0#

        Dim Tamis() As Double = {0.063, 0.08, 0.1, 0.125, 0.16, 0.2, 0.25,
                                 0.315, 0.4, 0.5, 0.63, 0.8, 1.0, 1.25,
                                 1.6, 2.0, 2.5, 3.15, 4.0, 5.0, 6.3,
                                 8.0, 10.0}
        For K = 0 To 11
            ' Index 2 of General.Sable is used only with two sands and more than two entries in
            ' the list; in every other case index 0 is used.
            If General.Beton.NbSable = 2 AndAlso General.Sable.Count > 2 Then
                II = 2
            Else
                II = 0
            End If

            Obj = General.Sable(II)
            ' on teste si chaque granulé est disponible_pourcent dans le sable.
            If Obj.Disponibilite_Tamis(Tamis(K)) Then
                ' Inclure la valeur dans le mélange
                Ym(K) = (Obj.TamisatCumule_Pourcent(Tamis(K)) * Ps) / occ
                ' Tbp becomes Ps once the sand passes more than 98% at a sieve, and later sieves
                ' then count the sand as fully passed.
                If Obj.TamisatCumule_Pourcent(Tamis(K)) > 98 Then Tbp = Ps
            Else
                Ym(K) = -1
            End If
            Obj = Nothing
        Next

        If General.Beton.NbGravillon = 2 AndAlso General.Gravillon.Count = 2 Then
            Dim Obj1 As New clsGravillon
            With General.Gravillon
                ' The blended gravel takes its sieve keys from gravel 0. A sieve counts as
                ' available if either gravel has it, but keys found only in gravel 1 are ignored.
                Obj1.Disponibilite_Tamis = New Dictionary(Of Double, Boolean)(.Item(0).Disponibilite_Tamis)

                Dim gg As Integer = CInt(100 - NudSable.Value)

                For Each kvp As KeyValuePair(Of Double, Boolean) In .Item(1).Disponibilite_Tamis
                    If Obj1.Disponibilite_Tamis.ContainsKey(kvp.Key) Then
                        If Not Obj1.Disponibilite_Tamis(kvp.Key) Then
                            If .Item(1).Disponibilite_Tamis(kvp.Key) Then Obj1.Disponibilite_Tamis(kvp.Key) = True
                        End If
                    End If
                Next

                Obj1.TamisatCumule_Pourcent.Clear()
                ' calcul de la composition du gravillon lorsque g pas disponible mais G est disponible
                Dim a As Integer = 0
                Dim A1 As Integer = 0
                Dim pas As Double
                For Each kvp As KeyValuePair(Of Double, Boolean) In Obj1.Disponibilite_Tamis
                    ' Once a gravel has reached 100 at an earlier key, later zero entries are set
                    ' to 100. This writes into that gravel's own dictionary in General.Gravillon,
                    ' not into a copy, and it follows the order in which the keys are enumerated.
                    If .Item(0).TamisatCumule_Pourcent(kvp.Key) = 0 And a = 100 Then
                        .Item(0).TamisatCumule_Pourcent(kvp.Key) = 100.0#
                    End If
                    If .Item(1).TamisatCumule_Pourcent(kvp.Key) = 0 And A1 = 100 Then
                        .Item(1).TamisatCumule_Pourcent(kvp.Key) = 100.0#
                    End If
                    ' This is a weighted mean over the gravel share gg. For example, gg = 60 with
                    ' gravel 1 at 30 weights each gravel 0.5, so passing values of 20 and 80 give
                    ' 50.
                    pas = (NudGravillon1.Value * .Item(0).TamisatCumule_Pourcent(kvp.Key)) / gg + ((gg - NudGravillon1.Value) * .Item(1).TamisatCumule_Pourcent(kvp.Key)) / gg
                    Obj1.TamisatCumule_Pourcent.Add(kvp.Key, pas)
                    If .Item(0).TamisatCumule_Pourcent(kvp.Key) = 100 Then a = 100
                    If .Item(1).TamisatCumule_Pourcent(kvp.Key) = 100 Then A1 = 100
                Next

                Obj1.Choix_mesureGranulo = 4
                .Add(Obj1)

            End With
            IG = 2
        Else
            IG = 0
        End If


        Tab = {1.0, 1.25, 1.6, 2.0, 2.5, 3.15, 4.0, 5.0, 6.3, 8.0, 10.0, 12.5, 16.0, 20.0, 25.0, 31.5, 40.0, 50.0, 63.0, 80.0}
        ' Boucle de recherche de la disponibilité des granulés pour la composition granulaire du mélange
        Gm = 0
        ' For K below 11, Tab(K) is the same size as sand sieve Tamis(12+K), from 1 to 10 mm, so
        ' sand and gravel are added together at the same sieve.
        For K = 0 To Tab.Length - 1


            Dim Obj2 As clsGravillon = General.Gravillon(IG)

            If K < 11 Then
                If General.Sable(II).Disponibilite_Tamis(Tamis(12 + K)) Then
                    If Obj2.Disponibilite_Tamis(Tab(K)) Then
                        ' Gm records that gravel has appeared. From then on, a sieve where the
                        ' gravel is missing is dropped instead of being plotted with sand alone.
                        Gm = Pg
                        Ym(K + 12) = (General.Sable(II).TamisatCumule_Pourcent(Tamis(12 + K)) * Ps + Obj2.TamisatCumule_Pourcent(Tab(K)) * Pg) / occ
                        If Tbp = 0 Then
                            If General.Sable(II).TamisatCumule_Pourcent(Tamis(12 + K)) > 98 Then Tbp = Ps
                        End If
                    Else
                        If Gm = 0 Then
                            Ym(K + 12) = (General.Sable(II).TamisatCumule_Pourcent(Tamis(12 + K)) * Ps) / occ
                        Else
                            Ym(K + 12) = -1
                        End If
                    End If
                Else
                    ' Dès que le gravillon est disponible le sable ne l'est plus
                    If Tbp = Ps Then
                        If Obj2.Disponibilite_Tamis(Tab(K)) Then
                            Ym(K + 12) = ((Ps * 100) + Obj2.TamisatCumule_Pourcent(Tab(K)) * Pg) / occ
                        Else
                            Ym(K + 12) = -1
                        End If
                    Else
                        Ym(K + 12) = -1
                    End If
                End If
            Else
                ' Sieves above 10 mm exist only for gravel, and the sand always counts as fully
                ' passed there.
                If Obj2.Disponibilite_Tamis(Tab(K)) Then
                    Ym(K + 12) = ((Ps * 100) + Obj2.TamisatCumule_Pourcent(Tab(K)) * Pg) / occ
                Else
                    Ym(K + 12) = -1
                End If
            End If
            Obj2 = Nothing
        Next
        If General.Gravillon.Count = 3 Then General.Gravillon.RemoveAt(2)

    End Sub

    Private Sub NudSable_ValueChanged(sender As Object, e As EventArgs) Handles NudSable.ValueChanged
        LblGravillon.Text = (100 - NudSable.Value).ToString("#0")
        If General.Beton.NbSable = 2 Then
            ' Sand 1 is the sand share times Mf_prop, rounded down; for example 40 * 0.6 gives 24,
            ' which leaves 16 for sand 2. Setting it runs NudSable1's handler, which may clamp it.
            NudSable1.Value = CInt(Math.Floor(NudSable.Value * General.Sable(0).Mf_prop))
            LblSable2Txt.Text = (NudSable.Value - NudSable1.Value).ToString("#0")
        End If
        If General.Beton.NbGravillon = 2 AndAlso ValS <> 0 Then
            ' Gravel 1 is scaled by the new sand value over the old one. For example, going from
            ' 40 to 44 gives a factor of 1.1, so 30 becomes 33.
            Dim G As Decimal = NudSable.Value - ValS
            ' Lowering the sand lowers gravel 1, never below NudGravillon1's minimum.
            NudGravillon1.Value = Math.Max(NudGravillon1.Minimum, Math.Floor(NudGravillon1.Value * (1 + (G / ValS))))

            ' Setting NudGravillon1 also runs its own handler, which clamps the value and updates
            ' this same label.
            LblGravillon2Txt.Text = (100 - NudSable.Value - NudGravillon1.Value).ToString("#0")
            ValS = NudSable.Value
        End If
        Pb.Refresh()
    End Sub

    Private Sub NudSable1_ValueChanged(sender As Object, e As EventArgs) Handles NudSable1.ValueChanged
        ' This keeps sand 2 at 2 or more. Assigning the clamped value runs this handler again, and
        ' that second run updates the label and repaints, which is why this one exits.
        If NudSable1.Value > NudSable.Value - 2 Then

            NudSable1.Value = NudSable.Value - 2
            Exit Sub
        End If
        LblSable2Txt.Text = (NudSable.Value - NudSable1.Value).ToString("#0")
        Pb.Refresh()
    End Sub

    Private Sub NudGravillon1_ValueChanged(sender As Object, e As EventArgs) Handles NudGravillon1.ValueChanged
        ' This keeps gravel 2 at 4 or more. As with sand 1, the clamped value runs this handler
        ' again, and that run does the update.
        If NudGravillon1.Value > (100 - NudSable.Value - 4) Then
            NudGravillon1.Value = 100 - NudSable.Value - 4
            Exit Sub
        End If
        LblGravillon2Txt.Text = (100 - NudSable.Value - NudGravillon1.Value).ToString("#0")
        Pb.Refresh()
    End Sub

    Private Sub ChkbAffichage2sables_CheckedChanged(sender As Object, e As EventArgs) Handles ChkbAffichage2sables.CheckedChanged
        Pb.Refresh()
    End Sub

End Class
