Imports System.IO
Imports System.Xml.Serialization

Partial Class frmSable
    Inherits System.Windows.Forms.Form

#Region "Tamis de l'onglet 0"
    ''' <summary>
    ''' Les 23 cases des tamis du sable j dans l'ordre croissant des tamis, celui des clés de
    ''' Disponibilite_Tamis : ChkbMod19 (0,063 mm) ... ChkbMod41 (10 mm), ou le jeu suffixé _2.
    ''' </summary>
    Private Function Cases_Tamis(ByVal j As Integer) As CheckBox()
        If j = 0 Then
            Return {ChkbMod19, ChkbMod20, ChkbMod21, ChkbMod22, ChkbMod23, ChkbMod24, ChkbMod25, ChkbMod26, ChkbMod27, ChkbMod28, ChkbMod29, ChkbMod30,
                    ChkbMod31, ChkbMod32, ChkbMod33, ChkbMod34, ChkbMod35, ChkbMod36, ChkbMod37, ChkbMod38, ChkbMod39, ChkbMod40, ChkbMod41}
        End If
        Return {ChkbMod19_2, ChkbMod20_2, ChkbMod21_2, ChkbMod22_2, ChkbMod23_2, ChkbMod24_2, ChkbMod25_2, ChkbMod26_2, ChkbMod27_2, ChkbMod28_2, ChkbMod29_2, ChkbMod30_2,
                ChkbMod31_2, ChkbMod32_2, ChkbMod33_2, ChkbMod34_2, ChkbMod35_2, ChkbMod36_2, ChkbMod37_2, ChkbMod38_2, ChkbMod39_2, ChkbMod40_2, ChkbMod41_2}
    End Function

    ''' <summary>
    ''' Coche les cases de l'onglet 0 selon la disponibilité des tamis du sable j.
    ''' </summary>
    Private Sub Affichage_Tamis(ByVal j As Integer)
        Dim Cases As CheckBox() = Cases_Tamis(j)
        Dim k As Integer = 0
        For Each Tamis In Sable(j).Disponibilite_Tamis
            Cases(k).Checked = Tamis.Value
            k += 1
        Next
    End Sub

    ''' <summary>
    ''' Montre ou cache les cases des tamis du second sable et leur titre.
    ''' </summary>
    Private Sub Visibilite_Tamis2(ByVal b As Boolean)
        LblTamisSable2.Visible = b
        For Each Chkb In Cases_Tamis(1)
            Chkb.Visible = b
        Next
    End Sub

    ''' <summary>
    ''' Range les cases de l'onglet 0 dans Disponibilite_Tamis du sable i et dans sa copie
    ''' sérialisée Disponibilite_Tamis_Bool (23 valeurs dans l'ordre des clés), que lit
    ''' Calcul.Lecture_Sable.
    ''' </summary>
    Private Sub Lecture_Tamis(ByVal i As Integer, ByRef Verif As Boolean)
        Dim Cases As CheckBox() = Cases_Tamis(i)
        With Sable(i)
            Dim Cles As List(Of Double) = .Disponibilite_Tamis.Keys.ToList()
            .Disponibilite_Tamis_Bool.Clear()
            For k = 0 To Cles.Count - 1
                .Disponibilite_Tamis(Cles(k)) = Cases(k).Checked
                .Disponibilite_Tamis_Bool.Add(Cases(k).Checked)
            Next
        End With
    End Sub
#End Region

#Region "Lecture des données du sable"
    ''' <summary>
    ''' Lit et vérifie l'onglet du sable i (l'inverse d'Affichage_Sable) : chaque case numérique
    ''' affichée passe par gestionderreur, et la densité doit être celle d'un granulat usuel (2 à
    ''' 3). Sans Enregistrer, rien n'est rangé dans General.Sable : les valeurs passent par un
    ''' sable d'essai dont les setters vérifient les bornes. Verif passe à False sur une erreur.
    ''' </summary>
    Private Sub Lecture(ByVal i As Integer, ByRef Verif As Boolean, Optional ByVal Enregistrer As Boolean = True)
        Dim TxtD As TextBox = If(i = 0, Textd, Textd2)
        Dim TxtDm As TextBox = If(i = 0, TextDm, TextDm2)
        Dim TxtM As TextBox = If(i = 0, TextMt, TextMt2)
        Dim TxtDensite As TextBox = If(i = 0, TxtDensiteSeche, TxtDensiteSeche2)
        Dim TxtHum As TextBox = If(i = 0, TxtHumidite, TxtHumidite2)
        Dim TxtW As TextBox = If(i = 0, TxtWabs, TxtWabs2)
        Dim TxtF As TextBox = If(i = 0, TxtFines1, TxtFines2)
        Dim CbR As ComboBox = If(i = 0, CbRefus, CbRefus2)
        Dim Boites As New List(Of TextBox) From {TxtD, TxtDm, TxtM, TxtDensite}
        Dim s As clsSable = If(Enregistrer, Sable(i), New clsSable)

        If Beton.CompPondHumide Then
            Boites.Add(TxtHum)
            If Beton.Formulation = 2 Then Boites.Add(TxtW)
        End If
        If Beton.Formulation = 2 Then Boites.Add(TxtF)
        If i = 1 Then Boites.Add(TxtMfCible)
        For Each Boite In Boites
            If Not gestionderreur(Boite, EP1) Then Verif = False
        Next
        If Not Verif Then Exit Sub

        ' Vérification des valeurs de densité qui différencient les granulats légers, usuels et lourds
        If CDbl(TxtDensite.Text) < 2.0 OrElse CDbl(TxtDensite.Text) > 3.0 Then
            EP1.SetError(TxtDensite, "Densité = " & TxtDensite.Text & " : granulat léger (< 2) ou lourd (> 3). Non conforme aux spécifications du logiciel.")
            Verif = False
            Exit Sub
        End If

        Try
            With s
                .NomSable = If(i = 0, TextNomSable, TextNomSable2).Text
                .Forme = If(If(i = 0, RbtnRoule1, RbtnRoule2).Checked, 2, 1)    ' 1 concassé, 2 roulé
                .ds = TxtD.Text
                .Dms = TxtDm.Text
                .Ms = TxtM.Text
                .Densite = TxtDensite.Text
                ' Saisis en %, rangés en fractions : 2,5 devient 0,025.
                If Beton.CompPondHumide Then
                    .Humidite = TxtHum.Text / 100
                    If Beton.Formulation = 2 Then .Wabs = TxtW.Text / 100
                End If
                If Beton.Formulation = 2 Then .TeneurFines = TxtF.Text / 100
                .Correcteur = If(i = 0, ChkbSableCorrecteur1, ChkbSableCorrecteur2).Checked
                ' Le module de finesse cible de l'assemblage des deux sables vaut pour les deux :
                ' le calcul le lit sur l'un et sur l'autre.
                If i = 1 Then
                    .mfCible = TxtMfCible.Text
                    If Enregistrer Then Sable(0).mfCible = .mfCible
                End If
                If CbR.SelectedIndex >= 0 Then .Choix_mesureGranulo = CbR.SelectedIndex
            End With
        Catch ex As ArgumentException
            MessageBox.Show(ex.Message, "Module de lecture des données du sable n°" & (i + 1).ToString, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Verif = False
        End Try
        s = Nothing
    End Sub
#End Region

#Region "Sauvegarde / chargement des caractéristiques du sable"
    Private Sub BtnSauvegardeSable_Click(sender As Object, e As EventArgs) Handles BtnSauvegardeSable.Click, BtnSauvegardeSable2.Click
        Dim iNum As Integer = If(sender Is BtnSauvegardeSable2, 1, 0)
        Dim TestLecture As Boolean = True

        Lecture_Tamis(iNum, TestLecture)
        ' Une lecture fausse arrête la sauvegarde avant le dialogue.
        If TestLecture Then Lecture(iNum, TestLecture)
        If Not TestLecture Then Exit Sub
        Transfert_refus_tamisat(iNum)

        Try
            Dim Nom As String = Nom_Fichier(New SaveFileDialog, "Enregistrer la sauvegarde des caractéristiques du sable sous ...", "Fichiers xml", "xml")
            If Nom <> "" Then SerializeSysKeys(Nom, General.Sable(iNum))
        Catch ex As Exception
            MessageBox.Show("Erreur dans l'écriture des données. Aucune données sauvegardées.", "Fichier de sauvegarde des données du sable", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub BtnChargerSable_Click(sender As Object, e As EventArgs) Handles BtnChargerSable1.Click, BtnChargerSable2.Click
        Dim iNum As Integer = If(sender Is BtnChargerSable2, 1, 0)

        Try
            Dim Nom As String = Nom_Fichier(New OpenFileDialog, "Charger les caractéristiques d'un sable ...", "Fichiers xml", "xml")
            If Nom = "" Then Exit Sub
            Using Fs As New FileStream(Nom, FileMode.Open, FileAccess.Read)
                Sable(iNum) = CType(New XmlSerializer(GetType(clsSable)).Deserialize(Fs), clsSable)
            End Using
            Affectation(iNum)
            ' Les tamis lus sont montrés aussi dans l'onglet 0, que Lecture_Tamis relira.
            Affichage_Tamis(iNum)
            Affichage_Sable(iNum, Sable(iNum).Choix_mesureGranulo)
        Catch ex As Exception
            MessageBox.Show("Erreur dans la lecture des données. Aucune données chargées." & Environment.NewLine & ex.Message, "Fichier de sauvegarde des données du sable", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Remet les listes sérialisées du sable iNum (23 disponibilités, 23 valeurs de sa mesure)
    ''' dans Disponibilite_Tamis et dans la table de sa mesure, position par position des clés.
    ''' </summary>
    Private Sub Affectation(ByVal iNum As Integer)
        With Sable(iNum)
            Dim Cles As List(Of Double) = .Disponibilite_Tamis.Keys.ToList()
            Dim Valeurs As Dictionary(Of Double, Double) = Valeurs_Mesure(Sable(iNum), .Choix_mesureGranulo)
            For k = 0 To Math.Min(Cles.Count, .Disponibilite_Tamis_Bool.Count) - 1
                .Disponibilite_Tamis(Cles(k)) = .Disponibilite_Tamis_Bool(k)
            Next
            For k = 0 To Math.Min(Cles.Count, .Val_Tamisat_Refus.Count) - 1
                Valeurs(Cles(k)) = .Val_Tamisat_Refus(k)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Copie la table de la mesure choisie dans Val_Tamisat_Refus, dans l'ordre des clés de
    ''' Disponibilite_Tamis, que Calcul.Lecture_Sable reprend position par position.
    ''' </summary>
    Private Sub Transfert_refus_tamisat(ByVal iNum As Integer)
        With Sable(iNum)
            Dim Valeurs As Dictionary(Of Double, Double) = Valeurs_Mesure(Sable(iNum), .Choix_mesureGranulo)
            .Val_Tamisat_Refus.Clear()
            For Each Tamis In .Disponibilite_Tamis.Keys
                .Val_Tamisat_Refus.Add(Valeurs(Tamis))
            Next
        End With
    End Sub
#End Region

#Region "Aides"
    Private Sub BtnHlpForme_Click(sender As Object, e As EventArgs) Handles BtnHlpForme1.Click, btnHlpForme2.Click
        Dim frmAid2 As New frmAide
        Aff.FichierAide = 1
        frmAid2.Show()
    End Sub

    Private Sub btnHlpDensiteSeche_Click(sender As Object, e As EventArgs) Handles btnHlpDensiteSeche.Click, BtnHlpDensiteSeche2.Click
        Dim frmAid2 As New frmAide
        Aff.FichierAide = 5
        frmAid2.Show()
    End Sub

    Private Sub BtnHlpHumidite_Click(sender As Object, e As EventArgs) Handles BtnHlpHumidite.Click, BtnHlpHumidite2.Click
        Dim frmAid2 As New frmAide
        Aff.FichierAide = 4
        frmAid2.Show()
    End Sub

    Private Sub BtnHlpTamis_Click(sender As Object, e As EventArgs) Handles BtnHlpTamis.Click
        Dim frmAid2 As New frmAide
        Aff.FichierAide = 16
        frmAid2.Show()
    End Sub

    Private Sub RbtnHlpFines_Click(sender As Object, e As EventArgs) Handles RbtnHlpFines1.Click, RbtnHlpFines2.Click
        Dim frmAid2 As New frmAide
        Aff.FichierAide = 26
        frmAid2.Show()
    End Sub

    Private Sub BtnHlpWabs_Click(sender As Object, e As EventArgs) Handles BtnHlpWabs.Click, BtnHlpWabs2.Click
        Dim frmAid2 As New frmAide
        Aff.FichierAide = 30
        frmAid2.Show()
    End Sub

    Private Sub BtnHlpCorrecteur_Click(sender As Object, e As EventArgs) Handles BtnHlpCorrecteur1.Click, BtnHlpCorrecteur2.Click
        Dim frmAid2 As New frmAide
        Aff.FichierAide = 36
        frmAid2.Show()
    End Sub
#End Region

#Region "Réinitialisation"
    Private Sub BtnReinitialisationSable1_Click(sender As Object, e As EventArgs) Handles BtnReinitialisationSable1.Click
        ' As for the gravel: with two sands only index 0 is replaced, so the second keeps its place.
        Select Case Sable.Count
            Case 1
                Sable.Clear()
                Sable.Add(New clsSable)
                Me.Text = "Laboratoire béton  :  [  ]"
            Case 2
                Sable.RemoveAt(0)
                Sable.Insert(0, New clsSable)
        End Select
        Affichage_Tamis(0)
        Affichage_Sable(0, Sable(0).Choix_mesureGranulo)
    End Sub

    Private Sub BtnReinitialisationSable2_Click(sender As Object, e As EventArgs) Handles BtnReinitialisationSable2.Click
        If Sable.Count = 2 Then
            Sable.RemoveAt(1)
            Sable.Insert(1, New clsSable)
            Affichage_Sable(1, Sable(1).Choix_mesureGranulo)
        End If
    End Sub
#End Region

End Class
