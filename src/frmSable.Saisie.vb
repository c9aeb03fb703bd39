Partial Class frmSable
    Inherits System.Windows.Forms.Form

    '=================================================================================================================
    '                   Gestion des Tabs
    Private Sub frmSable_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Rien ne lève SelectedIndexChanged à l'ouverture : l'onglet 0 est affiché ici, sinon le
        ' quitter (Tc1_Deselecting, Lecture_Tamis) enregistrerait des cases vides. Les onglets des
        ' sables sont remplis aussi, pour que OK depuis l'onglet 0 relise les valeurs du sable.
        Tc1_SelectedIndexChanged(TC1, EventArgs.Empty)
        Affichage_Sable(0, Sable(0).Choix_mesureGranulo)
        If Sable.Count > 1 Then Affichage_Sable(1, Sable(1).Choix_mesureGranulo)
    End Sub

    Private Sub Tc1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TC1.SelectedIndexChanged
        ' L'onglet 0 montre les tamis d'un sable, ou des deux côte à côte ; les onglets 1 et 2 les
        ' données du premier et du second sable, dans la mesure que chacun avait choisie.
        Select Case TC1.SelectedIndex
            Case 0
                Affichage_Tamis(0)                                      ' Affichage des tamis du premier sable
                Visibilite_Tamis2(Beton.NbSable = 2 AndAlso Sable.Count > 1)
                If Beton.NbSable = 2 AndAlso Sable.Count > 1 Then Affichage_Tamis(1)
            Case 1
                Affichage_Sable(0, Sable(0).Choix_mesureGranulo)        ' Affichage du premier sable
            Case 2
                If Sable.Count > 1 Then Affichage_Sable(1, Sable(1).Choix_mesureGranulo)    ' Affichage du second sable
        End Select
    End Sub

    ''' <summary>
    ''' e.TabPageIndex est la page quittée : ses données sont lues et vérifiées, et e.Cancel garde
    ''' l'utilisateur sur cette page tant qu'une valeur est fausse.
    ''' </summary>
    Private Sub Tc1_Deselecting(sender As Object, e As TabControlCancelEventArgs) Handles TC1.Deselecting
        Dim Verif As Boolean = True

        Select Case e.TabPageIndex
            Case 0
                ' Dès lors, les listes de tamis réagissent aux choix de l'utilisateur.
                Affichage_Termine = True
                Lecture_Tamis(0, Verif)
                If Verif AndAlso Beton.NbSable = 2 AndAlso Sable.Count > 1 Then Lecture_Tamis(1, Verif)
            Case 1
                Lecture(0, Verif)
            Case 2
                If Sable.Count > 1 Then Lecture(1, Verif)
        End Select
        If Not Verif Then e.Cancel = True                                   ' Interdiction de changer de page si données erronées
    End Sub

    '=================================================================================================================
    '                   Gestion de la validation
    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        Dim Verif As Boolean = True
        Dim Nb As Integer = Math.Min(Beton.NbSable, Sable.Count)

        ' Tous les sables sont vérifiés avant le premier enregistrement : une erreur laisse la
        ' fenêtre ouverte et General.Sable inchangé.
        For i = 0 To Nb - 1
            Lecture(i, Verif, False)
            If Not Verif Then Return
        Next
        For i = 0 To Nb - 1
            Lecture_Tamis(i, Verif)                                 ' Lecture des tamis
            If Not Verif Then Return
            Lecture(i, Verif)                                       ' Lecture du sable
            If Not Verif Then Return
            Transfert_refus_tamisat(i)
        Next

        ' Le menu de formulation demande au moins un sable et un gravillon.
        If Sable.Count > 0 AndAlso Gravillon.Count > 0 Then frmLaboBeton.MnuFormulation.Enabled = True
        Dispose()
        Finalize()
    End Sub

    Private Sub BtnAnnuler_Click(sender As Object, e As EventArgs) Handles BtnAnnuler.Click
        Dispose()
        Finalize()
    End Sub

    '========================================================================================================================
    '                   Gestion des textbox du sable
    Private Sub Texte_Enter(sender As Object, e As EventArgs) Handles TextNomSable.Enter, TextNomSable2.Enter,
            Textd.Enter, Textd2.Enter, TextDm.Enter, TextDm2.Enter, TextMt.Enter, TextMt2.Enter,
            TxtDensiteSeche.Enter, TxtDensiteSeche2.Enter, TxtHumidite.Enter,
            TextRefus.Click, TextRefus.Enter, TextRefus2.Click, TextRefus2.Enter, TxtMfCible.Click, TxtMfCible.Enter
        ' Tout le texte est sélectionné pour être remplacé par la frappe ; Click aussi, car le clic
        ' place le curseur après Enter.
        Dim Boite As TextBox = sender
        Boite.SelectionStart = 0
        Boite.SelectionLength = Boite.Text.Length
    End Sub

    Private Sub Entier_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextMt.KeyPress, TextMt2.KeyPress
        Gestion_Keypress(e, sender, True, True)
    End Sub

    Private Sub Decimal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Textd.KeyPress, Textd2.KeyPress,
            TextDm.KeyPress, TextDm2.KeyPress, TxtDensiteSeche.KeyPress, TxtDensiteSeche2.KeyPress,
            TxtHumidite.KeyPress, TextRefus.KeyPress, TextRefus2.KeyPress, TxtMfCible.KeyPress
        ' Les classes granulaires du sable (0,063 ... 10 mm) et ses valeurs sur tamis ont des décimales.
        Gestion_Keypress(e, sender, True, False)
    End Sub

    '========================================================================================================================
    '                   Gestion des zones sur tamis des courbes granulos
    ''' <summary>
    ''' Montre la valeur du tamis choisi, dans la mesure choisie dans CbRefus ; vide si aucune.
    ''' </summary>
    Private Sub CbTamis_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbTamis.SelectedIndexChanged, CbTamis2.SelectedIndexChanged
        Dim j As Integer = If(sender Is CbTamis2, 1, 0)
        Dim CbT As ComboBox = sender
        Dim CbR As ComboBox = If(j = 0, CbRefus, CbRefus2)
        Dim TxtR As TextBox = If(j = 0, TextRefus, TextRefus2)

        If Not Affichage_Termine OrElse CbR.SelectedIndex < 0 Then Return

        If Not gestionderreurCB(CbT, EP1) Then
            MessageBox.Show("Erreur dans la lecture de la valeur du tamis : " & CbT.Text, "Module CbTamis_SelectedIndexChanged", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return
        End If
        TxtR.Text = Valeur_Tamis(Sable(j), CbR.SelectedIndex, CDbl(CbT.Text))
        Sable(j).Choix_mesureGranulo = CbR.SelectedIndex
    End Sub

    ''' <summary>
    ''' Le sable est réaffiché dans la mesure choisie ; les valeurs déjà saisies dans une autre
    ''' mesure restent dans leur table.
    ''' </summary>
    Private Sub CbRefus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbRefus.SelectedIndexChanged, CbRefus2.SelectedIndexChanged
        Dim j As Integer = If(sender Is CbRefus2, 1, 0)
        Dim CbR As ComboBox = sender

        If Not Affichage_Termine OrElse CbR.SelectedIndex < 0 OrElse Sable.Count <= j Then Return
        ' Affichage_Sable remet cet index : rien à refaire quand il vient de là.
        If CbR.SelectedIndex = Sable(j).Choix_mesureGranulo Then Return
        Sable(j).Choix_mesureGranulo = CbR.SelectedIndex
        Affichage_Sable(j, CbR.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Range la valeur saisie dans la table de la mesure choisie, sous le tamis choisi, et dans la
    ''' ligne de la liste. Une case vide ne range rien.
    ''' </summary>
    Private Sub TextRefus_LostFocus(sender As Object, e As EventArgs) Handles TextRefus.LostFocus, TextRefus2.LostFocus
        Dim j As Integer = If(sender Is TextRefus2, 1, 0)
        Dim TxtR As TextBox = sender
        Dim CbT As ComboBox = If(j = 0, CbTamis, CbTamis2)
        Dim CbR As ComboBox = If(j = 0, CbRefus, CbRefus2)
        Dim Lv As ListView = If(j = 0, LvTamis, LvTamis2)
        Dim Tamis As Double                                                     ' Valeur du Tamis
        Dim Masse As Double                                                     ' Valeur du Refus/Tamisat

        If TxtR.Text = "" OrElse CbR.SelectedIndex < 0 Then Return
        If gestionderreurCB(CbT, EP1) Then
            Tamis = CDbl(CbT.Text)
        Else
            MessageBox.Show("Erreur dans la lecture de la valeur du tamis : " & CbT.Text, "Module TextRefus_LostFocus", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return
        End If
        If gestionderreur(TxtR, EP1) Then
            Masse = CDbl(TxtR.Text)
        Else
            MessageBox.Show("Erreur dans la lecture de la valeur du Refus/Tamisât : " & TxtR.Text, "Module TextRefus_LostFocus", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return
        End If
        Valeurs_Mesure(Sable(j), CbR.SelectedIndex)(Tamis) = Masse

        ' La colonne 0 porte le libellé ; les autres, les tamis disponibles.
        For k = 1 To Lv.Columns.Count - 1
            If Tamis = CDbl(Lv.Columns(k).Text) Then
                Lv.Items(0).SubItems(k).Text = Masse.ToString("#0.##")
                Exit For
            End If
        Next
    End Sub

    Private Sub BtnGranulo_Click(sender As Object, e As EventArgs) Handles BtnGranulo.Click, BtnGranulo2.Click
        Dim j As Integer = If(sender Is BtnGranulo2, 1, 0)
        Dim enr As Boolean = True
        Dim frm As frmGranulo

        ' La masse, la mesure et les tamis de l'onglet sont pris tels qu'ils sont saisis.
        LectureGranulo(j, enr)
        If Not enr Then Exit Sub
        ' Tamisats cumulés en % et module de finesse, à partir des valeurs de la mesure choisie
        Sable(j).ModuleFinesse(Sable(j).Choix_mesureGranulo, Beton.Formulation)

        ' Seul ce sable est marqué pour la fenêtre de la courbe granulométrique.
        For k = 0 To Sable.Count - 1
            Sable(k).Affichage_CourbeGranulo = If(k = j, 1, 0)
        Next
        For Each grav In Gravillon
            grav.Affichage_CourbeGranulo = 0
        Next

        frm = New frmGranulo
        frm.Show()
    End Sub

End Class
