''' <summary>
''' Shows the grading curve and header labels for a single aggregate chosen from General.Sable and
''' General.Gravillon. The choice is made by Affichage_CourbeGranulo = 1 flags. The Paint and Load
''' handlers walk the same branches in the same order, sands before gravels and the first entry
''' before the second. Paint draws through Calcul.Affichage_CourbeGranulo, while Load fills the
''' labels through AffichageEntete, using codes 1–4 for sand 1, sand 2, gravel 1 and gravel 2.
''' General.Beton.NbSable and NbGravillon decide how many entries of each list are inspected.
''' </summary>
Public Class frmGranulo
    Private Sub Pb_Paint(sender As Object, e As PaintEventArgs) Handles Pb.Paint
        ' Every repaint forces the picture box to 700×400 on white, overriding its designer size.
        Pb.BackColor = Color.White
        Pb.Width = 700
        Pb.Height = 400

        ' With one sand whose flag is set, the sand curve is drawn and the method returns, so
        ' gravels are never considered.
        Select Case General.Beton.NbSable
            Case 1
                If General.Sable(0).Affichage_CourbeGranulo = 1 Then
                    ' In every call here, the third argument is 1 for the sand list and 2 for the
                    ' gravel list, and the fourth is the index in that list.
                    Call Calcul.Affichage_CourbeGranulo(e.Graphics, 2, 1, 0, True)
                    Exit Sub
                End If
            Case 2
                ' With two sands and the first flagged, there is no Exit Sub. Control falls into
                ' the gravel section, and a flagged gravel is drawn on the same surface too. Only
                ' the second-sand branch returns.
                If General.Sable(0).Affichage_CourbeGranulo = 1 Then
                    Call Calcul.Affichage_CourbeGranulo(e.Graphics, 2, 1, 0, True)
                ElseIf General.Sable.Count > 1 AndAlso General.Sable(1).Affichage_CourbeGranulo = 1 Then
                    Call Calcul.Affichage_CourbeGranulo(e.Graphics, 2, 1, 1, True)
                    Exit Sub
                End If
            ' NbSable values other than 1 or 2 match no Case and go straight to the gravel
            ' section.
            Exit Select
        End Select

        Select Case General.Beton.NbGravillon
            Case 1
                If General.Gravillon(0).Affichage_CourbeGranulo = 1 Then
                    Call Calcul.Affichage_CourbeGranulo(e.Graphics, 2, 2, 0, True)
                Else
                End If
            Case 2
                ' The first gravel takes precedence; the second is drawn only when the first is
                ' not flagged.
                If General.Gravillon(0).Affichage_CourbeGranulo = 1 Then
                    Call Calcul.Affichage_CourbeGranulo(e.Graphics, 2, 2, 0, True)
                ElseIf General.Gravillon.Count > 1 AndAlso General.Gravillon(1).Affichage_CourbeGranulo = 1 Then
                    Call Calcul.Affichage_CourbeGranulo(e.Graphics, 2, 2, 1, True)
                End If
            Exit Select
        End Select

    End Sub

    ''' <summary>
    ''' This handler mirrors the branches in Pb_Paint so the header describes the drawn curve. When
    ''' the first of two sands and a gravel are both flagged, AffichageEntete runs twice. The gravel
    ''' call then rewrites the identification and class labels, and hides Lblmf and LblTfines.
    ''' </summary>
    Private Sub frmGranulo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '--- Affichage des entêtes

        Select Case General.Beton.NbSable
            Case 1
                If General.Sable(0).Affichage_CourbeGranulo = 1 Then
                    Call AffichageEntete(1)
                    Exit Sub
                End If
            Case 2
                If General.Sable(0).Affichage_CourbeGranulo = 1 Then
                    Call AffichageEntete(1)
                ElseIf General.Sable.Count > 1 AndAlso General.Sable(1).Affichage_CourbeGranulo = 1 Then
                    Call AffichageEntete(2)
                    Exit Sub
                End If
            Exit Select
        End Select

        Select Case General.Beton.NbGravillon
            Case 1
                If General.Gravillon(0).Affichage_CourbeGranulo = 1 Then
                    Call AffichageEntete(3)
                Else
                End If
            Case 2
                If General.Gravillon(0).Affichage_CourbeGranulo = 1 Then
                    Call AffichageEntete(3)
                ElseIf General.Gravillon.Count > 1 AndAlso General.Gravillon(1).Affichage_CourbeGranulo = 1 Then
                    Call AffichageEntete(4)
                End If
            Exit Select
        End Select

    End Sub

    ''' <summary>
    ''' Fills the labels for one aggregate, coded 1–4. For any other code the labels are untouched
    ''' except the class label, which reads "0/0".
    ''' </summary>
    Private Sub AffichageEntete(ByVal i As Integer)
        Dim OK As Boolean = True
        Dim ds As String = "0"
        Dim Dms As String = "0"
        Select Case i
            Case 1            '--- Sable n°1
                With General.Sable(0)
                    lblIdentification.Text = "Identification Sable n°1 : " & .NomSable
                    Lblmf.Visible = True
                    ' With two sands, mf is shown without a judgment. With one sand, the tests run
                    ' in order: above 3.2 is too coarse, below 1.8 too fine, above 2.85 coarse,
                    ' below 2.15 fine, otherwise OK. For example, mf = 3.2 fails the first test
                    ' and is labelled coarse.
                    If General.Beton.NbSable = 2 Then
                        Lblmf.Text = "Module de finesse :  mf = " & .mf.ToString("#0.00")
                    Else
                        If .mf > 3.2 Then
                            Lblmf.Text = "Module de finesse : sable trop grossier, mf = " & .mf.ToString("#0.00") & " > 3,2"
                        ElseIf .mf < 1.8 Then
                            Lblmf.Text = "Module de finesse : sable trop fin, mf = " & .mf.ToString("#0.00") & " < 1,8"
                        ElseIf .mf > 2.85 Then
                            Lblmf.Text = "Module de finesse : sable grossier, mf = " & .mf.ToString("#0.00")
                        ElseIf .mf < 2.15 Then
                            Lblmf.Text = "Module de finesse : sable fin, mf = " & .mf.ToString("#0.00")
                        Else
                            Lblmf.Text = "Module de finesse : sable OK, mf = " & .mf.ToString("#0.00")
                        End If
                    End If

                    If General.Beton.Formulation = 2 Then
                        LblTfines.Visible = True
                        ' TeneurFines is a fraction, shown as a percentage. For example, 0.125
                        ' gives 12.50 and is non-conforming, while exactly 0.12 gives 12.00 and is
                        ' reported conforming.
                        If .TeneurFines * 100 > 12 Then
                            LblTfines.Text = "Teneur fines : " & (.TeneurFines * 100).ToString("#0.00") & " % - > 12% - Non conforme "
                        Else
                            LblTfines.Text = "Teneur fines : " & (.TeneurFines * 100).ToString("#0.00") & " % - < 12% - conforme P18541"
                        End If
                    Else
                        LblTfines.Visible = False
                    End If
                    LblQualité.Visible = False
                    ' Sand bounds are shown with two decimals and gravel bounds as whole numbers,
                    ' using the current culture's decimal separator.
                    ds = .ds.ToString("#0.00")
                    Dms = .Dms.ToString("#0.00")
                End With
            Case 2    '--- Sable n°2
                With General.Sable(1)
                    lblIdentification.Text = "Identification Sable n°2 : " & .NomSable
                    Lblmf.Visible = True
                    Lblmf.Text = "Module de finesse :  mf = " & .mf.ToString("#0.00")
                    If General.Beton.Formulation = 2 Then
                        LblTfines.Visible = True
                        LblTfines.Text = "Teneur fines : " & (.TeneurFines * 100).ToString("#0.00")
                    Else
                        LblTfines.Visible = False
                    End If
                    LblQualité.Visible = False
                    ds = .ds.ToString("#0.00")
                    Dms = .Dms.ToString("#0.00")
                End With
            Case 3    '--- Gravillon n°1
                With General.Gravillon(0)
                    lblIdentification.Text = "Identification Gravillon n°1 : " & .NomGravillon
                    Lblmf.Text = " "
                    Lblmf.Visible = False
                    ds = .dg.ToString("#0")
                    Dms = .Dmg.ToString("#0")
                    ' This is a Select on a Boolean: Case False catches a false Kg_Direct, and
                    ' Case OK, which is always True, catches the rest. Qualite values outside 1–4,
                    ' Petrographie outside 1–3, or a Formulation other than 1 or 2 leave the label
                    ' visible with its previous text.
                    Select Case General.Beton.Kg_Direct
                        Case False
                            LblQualité.Visible = True
                            Select Case General.Beton.Formulation
                                Case 1 ''Baron-Lesage
                                    Select Case .Qualite
                                        Case 1
                                            LblQualité.Text = "Classe de Qualité :  A"
                                        Case 2
                                            LblQualité.Text = "Classe de Qualité :  B"
                                        Case 3
                                            LblQualité.Text = "Classe de Qualité :  C"
                                        Case 4
                                            LblQualité.Text = "Classe de Qualité :  D"
                                    End Select
                                Case 2 ''Bolomey
                                    Select Case .Petrographie
                                        Case 1
                                            LblQualité.Text = "Pétrographie - Qualité : " & " siliceux altérés"
                                        Case 2
                                            LblQualité.Text = "Pétrographie - Qualité : " & " siliceux roulés"
                                        Case 3
                                            LblQualité.Text = "Pétrographie - Qualité : " & " calcaire dur"
                                    End Select

                            End Select
                        Case OK
                            LblQualité.Visible = False
                    End Select
                    LblTfines.Visible = False
                End With

            Case 4    '--- Gravillon n°2
                ' For the second gravel, only the identification and granular class are shown.
                With General.Gravillon(1)
                    lblIdentification.Text = "Identification Gravillon n°2 : " & .NomGravillon
                    Lblmf.Visible = False
                    LblQualité.Visible = False
                    ds = .dg.ToString("#0")
                    Dms = .Dmg.ToString("#0")
                    LblTfines.Visible = False
                End With
        End Select
        ' For example, a gravel with dg = 4 and Dmg = 20 gives "Classe granulaire : 4/20".
        LblClasse.Text = "Classe granulaire : " & ds & "/" & Dms
    End Sub
End Class
