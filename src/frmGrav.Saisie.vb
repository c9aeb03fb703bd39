' A Windows Forms dialog for entering one or two gravel aggregates. Tab 0 holds the sieve grading
' grids, and tabs 1 and 2 hold the properties of each gravel. Leaving a tab reads and checks that
' tab's fields into the matching Gravillon entry, and cancels the tab change if the data is wrong.
' Selecting a tab redraws it from those same objects. OK re-reads and checks every gravel, then
' calls Transfert_refus_tamisat and closes the form. The sieve combos, refus boxes and granulo
' buttons edit and plot one measurement mode at a time for each gravel. Throughout,
' Beton.NbGravillon is capped by the real size of the Gravillon list.
Partial Public Class frmGrav
    Inherits System.Windows.Forms.Form

    '=================================================================================================================
    '                   Gestion des Tabs
    Private Sub Tc1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TC1.SelectedIndexChanged
        ' SelectedIndex is the page being shown: 0 is the sieve page, 1 is the first gravel and 2
        ' is the second. Any other index redraws nothing.
        Select Case TC1.SelectedIndex
            Case 0
                ' One gravel hides the second grid. Two gravels fill both grids, but only if the
                ' list really holds a second entry. So NbGravillon = 2 with a single Gravillon
                ' shows only the first grid. Other NbGravillon values leave the page as it was.
                Select Case Beton.NbGravillon
                    Case 1
                        Affichage_Tamis(0)                              ' Affichage de la granulo du premier gravillon
                        Visibilite_Tamis2(False)
                    Case 2
                        Affichage_Tamis(0)                              ' Affichage de la granulo des deux gravillons simultanément
                        If Gravillon.Count > 1 Then
                            Visibilite_Tamis2(True)
                            Affichage_Tamis(1)
                        End If
                End Select
            Case 1
                ' The gravel's saved measurement mode is passed along, which is the CbRefus index
                ' stored by the sieve combo handler. The page reopens in the mode last used.
                Affichage_Gravillon(0, Gravillon(0).Choix_mesureGranulo)                         ' Affichage du premier gravillon
            Case 2
                ' The Count guard keeps Gravillon(1) from being indexed when only one gravel
                ' exists.
                If Gravillon.Count > 1 Then Affichage_Gravillon(1, Gravillon(1).Choix_mesureGranulo)    ' Affichage du second gravillon
        End Select
    End Sub

    ''' <summary>
    ''' Nothing happens on entering the tab control; reading is done in Deselecting and redrawing in
    ''' SelectedIndexChanged.
    ''' </summary>
    Private Sub TC1_Enter(sender As Object, e As EventArgs) Handles TC1.Enter

    End Sub

    ''' <summary>
    ''' Deselecting fires before the switch, and e.TabPageIndex is the page being left. Reading here
    ''' stores its values before SelectedIndexChanged redraws the next page. Setting e.Cancel keeps
    ''' the user on the page with the bad data.
    ''' </summary>
    Private Sub Tc1_Deselecting(sender As Object, e As TabControlCancelEventArgs) Handles TC1.Deselecting
        Dim Verif As Boolean = True

        ' Quand on change de page, on doit lire et vérifier les données de la page précédente
        ' Si erreur, on annule le changement de page

        Select Case e.TabPageIndex
            Case 0
                ' This flag lets the CbTamis handlers act; they return early while it is False.
                ' Nothing in this form sets it back to False.
                Affichage_Termine = True
                ' Verif starts True and Lecture_Tamis can clear it. The second grid is read only
                ' after the first passes, and under the same two-gravel condition used for
                ' display.
                Lecture_Tamis(0, Verif)
                If Verif Then
                    If Beton.NbGravillon = 2 AndAlso Gravillon.Count > 1 Then
                        Lecture_Tamis(1, Verif)                                 ' Interdéction de changer de page si données erronnées
                        If Verif Then

                        Else
                            e.Cancel = True
                        End If
                    Else
                        ' Pas d'action supplémentaire
                    End If
                Else
                    e.Cancel = True                                             ' Interdéction de changer de page si données erronnées
                End If

            Case 1
                ' Leaving tab 1 reads the first gravel's property fields. If they are invalid, the
                ' user stays on the page.
                Lecture(0, Verif)
                If Verif Then
                Else
                    e.Cancel = True
                End If
            Case 2
                ' With a single gravel in the list, tab 2 has no object behind it, so leaving it
                ' reads nothing.
                If Gravillon.Count > 1 Then
                    Lecture(1, Verif)                                           ' Interdéction de changer de page si données erronnées
                    If Verif Then

                    Else
                        e.Cancel = True
                    End If
                Else
                    ' Pas d'action supplémentaire
                End If

        End Select
    End Sub

    '=================================================================================================================
    '                   Gestion des de la validation
    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        Dim Verif As Boolean = True

        ' Math.Min caps the loop at the gravels that exist. For example, NbGravillon = 2 with one
        ' entry checks only index 0, and NbGravillon = 0 skips the loop. Each gravel goes through
        ' sieves, then properties, then range checks. The first failure returns and leaves the
        ' dialog open.
        For i = 1 To Math.Min(Beton.NbGravillon, Gravillon.Count)   ' Vérification de toutes les données
            Lecture_Tamis(i - 1, Verif)                             ' Lecture des tamis
            If Not Verif Then Return                                ' En cas d'erreur on ressort
            Lecture(i - 1, Verif)                                   ' Lecture du gravillon
            If Not Verif Then Return                                ' En cas d'erreur on ressort

            ' The range checks run after Lecture, so they test the values just read from the
            ' fields rather than older ones.
            Verif_Gravillon(i - 1, Verif)
            If Not Verif Then Return      ' A partir de cette modif ne plante plus quand on keypress avec return ou tab

            ' si pas d'erreur on passe au gravillon suivant
        Next
        ' The refus and tamisat transfer runs only once every gravel has passed. The second
        ' transfer uses the same two-gravel condition as above.
        Transfert_refus_tamisat(0)
        If Beton.NbGravillon = 2 AndAlso Gravillon.Count > 1 Then
            Transfert_refus_tamisat(1)
        End If

        ' The formulation menu is only switched on once at least one sand and one gravel exist.
        ' This handler never switches it off.
        If Sable.Count > 0 AndAlso Gravillon.Count > 0 Then frmLaboBeton.MnuFormulation.Enabled = True
        Dispose()
        Finalize()
    End Sub

    ''' <summary>
    ''' Verif is only ever cleared here, never set back to True, so a failure already in Verif
    ''' survives. Density must lie between 2.0 and 3.0 inclusive. For example, 1.95 and 3.05 are
    ''' rejected, while 2.00 and 3.00 pass. The Yes/No answer on the density messages is not read.
    ''' </summary>
    Private Sub Verif_Gravillon(i As Integer, ByRef Verif As Boolean)
        Dim Msg As String = String.Empty                                        ' M&ssage à afficher
        Dim grav As clsGravillon = Gravillon(i)

        ' Vérification des valeurs de densité qui différencient les granulats légers, usuels et lourds
        If grav.Densite < 2.0 Then
            MessageBox.Show("Gravillon n°" & (i + 1).ToString & " - Densité = " & grav.Densite.ToString("#0.00") & " < 2 = granulat léger. Non conforme aux spécifications du logiciel.", "Module de vérification des données du gravillon", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            Verif = False
        End If
        If grav.Densite > 3.0 Then
            MessageBox.Show("Gravillon n°" & (i + 1).ToString & " - Densité = " & grav.Densite.ToString("#0.00") & " > 3 = granulat lourd. Non conforme aux spécifications du logiciel.", "Module de vérification des données du gravillon", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            Verif = False
        End If
        ' Vérification du taux d'humidité
        If Beton.CompPondHumide = True Then                 ' Contrôle de la teneur en eau du gravillon si formulation pondérale humide
            ' Moisture is checked only for humid weight formulation and is held as a fraction. For
            ' example, 0.12 shows as 12.00 and goes past the 0.1 limit.
            If grav.Humidite > 0.1 Then

                ' Answering No fails the check. Answering Yes keeps the value and queues a warning
                ' in Aff.msg_Avertiss instead.
                Dim r As DialogResult = MessageBox.Show("Gravillon n°" & (i + 1).ToString & " - Teneur en eau = " & (grav.Humidite * 100).ToString("#0.00") & " > 10% = Gravillon saturé en eau. Non conforme aux spécifications du logiciel." & Environment.NewLine & ". Validez-vous cette valeur ?", "Module de vérification des données du gravillon", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                If r = Windows.Forms.DialogResult.No Then
                    If Verif Then Verif = False
                Else
                    Msg = "Gravillon n°" & (i + 1).ToString & " - Teneur en eau = " & (grav.Humidite * 100).ToString("#0.00") & " > 20% = Gravillon saturé en eau. Non conforme aux spécifications du logiciel." & Environment.NewLine
                    Aff.msg_Avertiss.Add(Msg)
                End If
            End If
        End If
        grav = Nothing
    End Sub
    ''' <summary>
    ''' Cancel closes without the final checks or the transfer. Values already stored by tab changes
    ''' or LostFocus stay in the Gravillon objects.
    ''' </summary>
    Private Sub BtnAnnuler_Click(sender As Object, e As EventArgs) Handles BtnAnnuler.Click
        Dispose()
        Finalize()
    End Sub
    '========================================================================================================================
    '                   Gestion des  textbox du gravillon
    Private Sub TextNom_Enter(sender As Object, e As EventArgs) Handles TextNom.Enter
        ' Selecting all the text on entry means typing replaces the old value instead of adding to
        ' it.
        TextNom.SelectionStart = 0
        TextNom.SelectionLength = TextNom.Text.Length
    End Sub

    Private Sub TextNom2_Enter(sender As Object, e As EventArgs) Handles TextNom2.Enter
        TextNom2.SelectionStart = 0
        TextNom2.SelectionLength = TextNom2.Text.Length
    End Sub

    Private Sub TxtDensiteSeche_Enter(sender As Object, e As EventArgs) Handles TxtDensiteSeche.Enter
        TxtDensiteSeche.SelectionStart = 0
        TxtDensiteSeche.SelectionLength = TxtDensiteSeche.Text.Length
    End Sub

    Private Sub TxtDensiteSeche_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDensiteSeche.KeyPress
        ' Density and moisture boxes pass (True, False) to Gravillon_Keypress; the size, mass and
        ' sieve boxes pass (True, True).
        Gestion_Keypress(e, TxtDensiteSeche, True, False)
    End Sub

    Private Sub TxtDensiteSeche2_Enter(sender As Object, e As EventArgs) Handles TxtDensiteSeche2.Enter
        TxtDensiteSeche2.SelectionStart = 0
        TxtDensiteSeche2.SelectionLength = TxtDensiteSeche2.Text.Length
    End Sub

    Private Sub TxtDensiteSeche2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDensiteSeche2.KeyPress
        Gestion_Keypress(e, TxtDensiteSeche2, True, False)
    End Sub

    Private Sub Txthumidite_Enter(sender As Object, e As EventArgs) Handles TxtHumidite.Enter
        TxtHumidite.SelectionStart = 0
        TxtHumidite.SelectionLength = TxtHumidite.Text.Length
    End Sub

    Private Sub TxtHumidite_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtHumidite.KeyPress
        Gestion_Keypress(e, TxtHumidite, True, False)
    End Sub

    Private Sub Txthumidite2_Enter(sender As Object, e As EventArgs) Handles TxtHumidite2.Enter
        TxtHumidite2.SelectionStart = 0
        TxtHumidite2.SelectionLength = TxtHumidite2.Text.Length
    End Sub

    Private Sub TxtHumidite2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtHumidite2.KeyPress
        Gestion_Keypress(e, TxtHumidite2, True, False)
    End Sub

    Private Sub Textd_Enter(sender As Object, e As EventArgs) Handles Textd.Enter
        Textd.SelectionStart = 0
        Textd.SelectionLength = Textd.Text.Length
    End Sub

    Private Sub Textd_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Textd.KeyPress
        ' The second flag is True here, as for every size and sieve box, unlike the density and
        ' moisture boxes.
        Gestion_Keypress(e, Textd, True, True)
    End Sub

    Private Sub Textd2_Enter(sender As Object, e As EventArgs) Handles Textd2.Enter
        Textd2.SelectionStart = 0
        Textd2.SelectionLength = Textd2.Text.Length
    End Sub

    Private Sub Textd2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Textd2.KeyPress
        Gestion_Keypress(e, Textd2, True, True)
    End Sub

    Private Sub TextDm_Enter(sender As Object, e As EventArgs) Handles TextDm.Enter
        TextDm.SelectionStart = 0
        TextDm.SelectionLength = TextDm.Text.Length
    End Sub

    Private Sub TextDm_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextDm.KeyPress
        Gestion_Keypress(e, TextDm, True, True)
    End Sub

    Private Sub TextDm2_Enter(sender As Object, e As EventArgs) Handles TextDm2.Enter
        TextDm2.SelectionStart = 0
        TextDm2.SelectionLength = TextDm2.Text.Length
    End Sub

    Private Sub TextDm2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextDm2.KeyPress
        Gestion_Keypress(e, TextDm2, True, True)
    End Sub

    Private Sub TextMt_Enter(sender As Object, e As EventArgs) Handles TextMt.Enter
        TextMt.SelectionStart = 0
        TextMt.SelectionLength = TextMt.Text.Length
    End Sub

    Private Sub TextMt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextMt.KeyPress
        Gestion_Keypress(e, TextMt, True, True)
    End Sub

    Private Sub TextMt2_Enter(sender As Object, e As EventArgs) Handles TextMt2.Enter
        TextMt2.SelectionStart = 0
        TextMt2.SelectionLength = TextMt2.Text.Length
    End Sub

    Private Sub TextMt2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextMt2.KeyPress
        Gestion_Keypress(e, TextMt2, True, True)
    End Sub

    '========================================================================================================================
    '                   Gestion des zones sur tamis des courbes granulos
    Private Sub TextRefus2_Enter(sender As Object, e As EventArgs) Handles TextRefus2.Click, TextRefus2.Enter
        ' Click is handled as well as Enter, so a mouse click inside the box also selects the
        ' whole value.
        TextRefus2.SelectionStart = 0
        TextRefus2.SelectionLength = TextRefus2.Text.Length
    End Sub

    Private Sub TextRefus2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextRefus2.KeyPress
        Gestion_Keypress(e, TextRefus2, True, True)
    End Sub

    Private Sub TextRefus_Enter(sender As Object, e As EventArgs) Handles TextRefus.Click, TextRefus.Enter
        TextRefus.SelectionStart = 0
        TextRefus.SelectionLength = TextRefus.Text.Length
    End Sub

    Private Sub TextRefus_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextRefus.KeyPress
        Gestion_Keypress(e, TextRefus, True, True)
    End Sub

    ''' <summary>
    ''' The box shows the first gravel's stored value for the chosen sieve in the CbRefus mode. The
    ''' modes are 0 refus, 1 cumulative refus in grams, 2 cumulative refus in percent, 3 cumulative
    ''' tamisat in grams and 4 cumulative tamisat in percent. A sieve missing from that dictionary
    ''' leaves the box empty.
    ''' </summary>
    Private Sub CbTamis_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbTamis.SelectedIndexChanged

        Dim Tamis As Double
        Dim selection As clsGravillon                                           ' Le gravillon sélectionné

        ' Until Affichage_Termine is set, changes to the combo do nothing; it is set when the
        ' sieve page is first left.
        If Not Affichage_Termine Then Return

        ' The combo text is checked through EP1 before CDbl, so bad sieve text gives a message and
        ' not a conversion exception.
        If gestionderreurCB(CbTamis, EP1) Then
            Tamis = CDbl(CbTamis.Text)
        Else
            MessageBox.Show("Erreur dans la lecture de la valeur du tamis : " & CbTamis.Text, "Module CbTamis_SelectedIndexChanged", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return
        End If

        selection = Gravillon(0)                                                ' Récupération du gravillon du tamis

        Select Case CbRefus.SelectedIndex
            Case 0
                If selection.Refus.ContainsKey(Tamis) Then
                    ' The "#0" format rounds to a whole number, so a stored 12.6 is shown as 13.
                    TextRefus.Text = selection.Refus(Tamis).ToString("#0")
                Else
                    TextRefus.Text = ""
                End If
            Case 1
                If selection.RefusCumule_g.ContainsKey(Tamis) Then
                    TextRefus.Text = selection.RefusCumule_g(Tamis).ToString("#0")
                Else
                    TextRefus.Text = ""
                End If
            Case 2
                If selection.RefusCumule_Pourcent.ContainsKey(Tamis) Then
                    TextRefus.Text = selection.RefusCumule_Pourcent(Tamis).ToString("#0")
                Else
                    TextRefus.Text = ""
                End If
            Case 3
                If selection.TamisatCumule_g.ContainsKey(Tamis) Then
                    TextRefus.Text = selection.TamisatCumule_g(Tamis).ToString("#0")
                Else
                    TextRefus.Text = ""
                End If
            Case 4
                If selection.TamisatCumule_Pourcent.ContainsKey(Tamis) Then
                    TextRefus.Text = selection.TamisatCumule_Pourcent(Tamis).ToString("#0")
                Else
                    TextRefus.Text = ""
                End If

        End Select
        ' The current mode is saved on the gravel, and the tab redraw passes it back to
        ' Affichage_Gravillon.
        selection.Choix_mesureGranulo = CbRefus.SelectedIndex

        selection = Nothing
    End Sub
    '================================================================================================================
    '                       GESTION DES CLIQUES SUR LES COURBES GRANULOS
    '================================================================================================================
    Private Sub CbTamis2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbTamis2.SelectedIndexChanged
        Dim Tamis As Double
        Dim selection As clsGravillon                                           ' Le gravillon sélectionné

        ' Same guard and lookup as CbTamis, but this handler works on the second gravel with
        ' CbRefus2 and TextRefus2.
        If Not Affichage_Termine Then Return

        If gestionderreurCB(CbTamis2, EP1) Then
            Tamis = CDbl(CbTamis2.Text)
        Else
            MessageBox.Show("Erreur dans la lecture de la valeur du tamis : " & CbTamis2.Text, "Module CbTamis2_SelectedIndexChanged", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return
        End If

        ' This assumes a second gravel exists; Gravillon(1) is indexed without a Count check.
        selection = Gravillon(1)                                                ' Récupération du gravillon du tamis

        Select Case CbRefus2.SelectedIndex
            Case 0
                If selection.Refus.ContainsKey(Tamis) Then
                    TextRefus2.Text = selection.Refus(Tamis).ToString("#0")
                Else
                    TextRefus2.Text = ""
                End If
            Case 1
                If selection.RefusCumule_g.ContainsKey(Tamis) Then
                    TextRefus2.Text = selection.RefusCumule_g(Tamis).ToString("#0")
                Else
                    TextRefus2.Text = ""
                End If
            Case 2
                If selection.RefusCumule_Pourcent.ContainsKey(Tamis) Then
                    TextRefus2.Text = selection.RefusCumule_Pourcent(Tamis).ToString("#0")
                Else
                    TextRefus2.Text = ""
                End If
            Case 3
                If selection.TamisatCumule_g.ContainsKey(Tamis) Then
                    TextRefus2.Text = selection.TamisatCumule_g(Tamis).ToString("#0")
                Else
                    TextRefus2.Text = ""
                End If
            Case 4
                If selection.TamisatCumule_Pourcent.ContainsKey(Tamis) Then
                    TextRefus2.Text = selection.TamisatCumule_Pourcent(Tamis).ToString("#0")
                Else
                    TextRefus2.Text = ""
                End If

        End Select
        selection.Choix_mesureGranulo = CbRefus2.SelectedIndex

        selection = Nothing
    End Sub

    ''' <summary>
    ''' Leaving the box writes the typed mass into the dictionary picked by CbRefus, keyed by the
    ''' sieve in CbTamis. The indexer adds a missing key or replaces an existing one. Then the same
    ''' value is copied into the list view cell for that sieve.
    ''' </summary>
    Private Sub TextRefus_LostFocus(sender As Object, e As EventArgs) Handles TextRefus.LostFocus
        Dim Tamis As Double                                                     ' Valeur du Tamis à récréer
        Dim Masse As Double                                                     ' Valeur du Tamisat à récréer
        Dim selection As clsGravillon                                           ' Le gravillon sélectionné

        ' If either the sieve or the mass fails its check, the handler returns before anything is
        ' stored.
        If gestionderreurCB(CbTamis, EP1) Then
            Tamis = CDbl(CbTamis.Text)
        Else
            MessageBox.Show("Erreur dans la lecture de la valeur du tamis : " & CbTamis.Text, "Module TextRefus_LostFocus", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return
        End If
        If gestionderreur(TextRefus, EP1) Then
            Masse = CDbl(TextRefus.Text)
        Else
            MessageBox.Show("Erreur dans la lecture de la valeur du Refus/Tamisât : " & TextRefus.Text, "Module TextRefus_LostFocus", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return
        End If
        selection = Gravillon(0)
        Select Case CbRefus.SelectedIndex
            Case 0
                selection.Refus(Tamis) = Masse
            Case 1
                selection.RefusCumule_g(Tamis) = Masse
            Case 2
                selection.RefusCumule_Pourcent(Tamis) = Masse
            Case 3
                selection.TamisatCumule_g(Tamis) = Masse
            Case 4
                selection.TamisatCumule_Pourcent(Tamis) = Masse
        End Select

        ' Column 0 is skipped, and the other headers are compared with the sieve size as doubles.
        ' For example, sieve 10 updates the cell under the header "10". A sieve with no matching
        ' column updates only the dictionary.
        For k = 1 To LvTamis.Columns.Count - 1 Step 1
            If Tamis = CDbl(LvTamis.Columns(k).Text) Then
                ' Only row 0 of LvTamis is changed, so the grid must already have that row.
                LvTamis.Items(0).SubItems(k).Text = Masse.ToString("#0")
                Exit For
            End If
        Next
        selection = Nothing
    End Sub

    Private Sub TextRefus2_LostFocus(sender As Object, e As EventArgs) Handles TextRefus2.LostFocus
        Dim Tamis As Double                                                     ' Valeur du Tamis à récréer
        Dim Masse As Double                                                     ' Valeur du Tamisat à récréer
        Dim selection As clsGravillon                                           ' Le gravillon sélectionné

        ' This mirrors TextRefus_LostFocus for the second gravel, using CbTamis2, CbRefus2 and
        ' LvTamis2.
        If gestionderreurCB(CbTamis2, EP1) Then
            Tamis = CDbl(CbTamis2.Text)
        Else
            MessageBox.Show("Erreur dans la lecture de la valeur du tamis : " & CbTamis2.Text, "Module TextRefus_LostFocus", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return
        End If
        If gestionderreur(TextRefus2, EP1) Then
            Masse = CDbl(TextRefus2.Text)
        Else
            MessageBox.Show("Erreur dans la lecture de la valeur du Refus/Tamisât : " & TextRefus2.Text, "Module TextRefus_LostFocus", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return
        End If
        selection = Gravillon(1)
        Select Case CbRefus2.SelectedIndex
            Case 0
                selection.Refus(Tamis) = Masse
            Case 1
                selection.RefusCumule_g(Tamis) = Masse
            Case 2
                selection.RefusCumule_Pourcent(Tamis) = Masse
            Case 3
                selection.TamisatCumule_g(Tamis) = Masse
            Case 4
                selection.TamisatCumule_Pourcent(Tamis) = Masse
        End Select

        ' The same header match as the first grid, applied to LvTamis2 row 0.
        For k = 1 To LvTamis2.Columns.Count - 1 Step 1
            If Tamis = CDbl(LvTamis2.Columns(k).Text) Then
                LvTamis2.Items(0).SubItems(k).Text = Masse.ToString("#0")
                Exit For
            End If
        Next
        selection = Nothing
    End Sub

    ''' <summary>
    ''' The tamisat is recomputed from whichever measurement mode is selected, using the CbRefus
    ''' index from 0 to 4. An index outside that range, such as -1 with nothing selected, skips the
    ''' computation. Then this gravel is the only aggregate flagged 1, and a new modeless frmGranulo
    ''' is opened each time.
    ''' </summary>
    Private Sub BtnGranulo_Click(sender As Object, e As EventArgs) Handles BtnGranulo.Click
        Dim frm As frmGranulo
        Dim grav As clsGravillon = Gravillon(0)

        Select Case CbRefus.SelectedIndex
            Case 0
                grav.CalculTamisat(0)
            Case 1
                grav.CalculTamisat(1)
            Case 2
                grav.CalculTamisat(2)
            Case 3
                grav.CalculTamisat(3)
            Case 4
                grav.CalculTamisat(4)
        End Select
        grav.Affichage_CourbeGranulo = 1

        ' Each other aggregate that exists is flagged 0. The Count guards avoid indexing a missing
        ' second gravel or sand.
        If Beton.NbGravillon = 2 AndAlso Gravillon.Count > 1 Then Gravillon(1).Affichage_CourbeGranulo = 0
        If Sable.Count > 0 Then Sable(0).Affichage_CourbeGranulo = 0
        If Beton.NbSable = 2 AndAlso Sable.Count > 1 Then Sable(1).Affichage_CourbeGranulo = 0

        grav = Nothing

        frm = New frmGranulo
        frm.Show()
    End Sub

    ''' <summary>
    ''' This mirrors BtnGranulo_Click for the second gravel and its CbRefus2 mode.
    ''' </summary>
    Private Sub BtnGranulo2_Click(sender As Object, e As EventArgs) Handles BtnGranulo2.Click
        Dim frm As frmGranulo
        Dim grav As clsGravillon = Gravillon(1)
        Select Case CbRefus2.SelectedIndex
            Case 0
                grav.CalculTamisat(0)
            Case 1
                grav.CalculTamisat(1)
            Case 2
                grav.CalculTamisat(2)
            Case 3
                grav.CalculTamisat(3)
            Case 4
                grav.CalculTamisat(4)
        End Select
        grav.Affichage_CourbeGranulo = 1
        ' The first gravel is reset without a Count check, since having reached Gravillon(1) means
        ' index 0 exists.
        Gravillon(0).Affichage_CourbeGranulo = 0
        If Sable.Count > 0 Then Sable(0).Affichage_CourbeGranulo = 0
        If Beton.NbSable = 2 AndAlso Sable.Count > 1 Then Sable(1).Affichage_CourbeGranulo = 0
        grav = Nothing
        frm = New frmGranulo
        frm.Show()
    End Sub


End Class
