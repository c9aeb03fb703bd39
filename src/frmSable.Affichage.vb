Imports System.IO

Partial Class frmSable
    Inherits System.Windows.Forms.Form

#Region "Sub Affichage des sables"
    ''' <summary>
    ''' Libellé de la ligne des valeurs pour chaque mesure de CbRefus
    ''' </summary>
    Private Shared ReadOnly Libelles_Mesure As String() = {"Refus (g)", "Refus cumulé  (g)", "Refus cumulé  (%)", "Tamisât cumulé (g)", "Tamisât cumulé (%)"}

    ''' <summary>
    ''' Remplit l'onglet du sable j (0 : premier jeu de contrôles, 1 : jeu suffixé 2) et sa liste
    ''' des valeurs sur tamis dans la mesure CbrefusIndex (0 à 4, comme CbRefus).
    ''' </summary>
    Private Sub Affichage_Sable(j As Integer, CbrefusIndex As Integer)
        Dim criba_s As clsSable = Sable(j)
        Dim CbR As ComboBox = If(j = 0, CbRefus, CbRefus2)
        Dim CbT As ComboBox = If(j = 0, CbTamis, CbTamis2)
        Dim Lv As ListView = If(j = 0, LvTamis, LvTamis2)
        Dim TxtNom As TextBox = If(j = 0, TextNomSable, TextNomSable2)
        Dim TxtDensite As TextBox = If(j = 0, TxtDensiteSeche, TxtDensiteSeche2)
        Dim TxtHum As TextBox = If(j = 0, TxtHumidite, TxtHumidite2)
        Dim TxtW As TextBox = If(j = 0, TxtWabs, TxtWabs2)
        Dim TxtF As TextBox = If(j = 0, TxtFines1, TxtFines2)
        Dim TxtD As TextBox = If(j = 0, Textd, Textd2)
        Dim TxtDm As TextBox = If(j = 0, TextDm, TextDm2)
        Dim TxtM As TextBox = If(j = 0, TextMt, TextMt2)
        Dim TxtR As TextBox = If(j = 0, TextRefus, TextRefus2)
        Dim LblUnite As Label = If(j = 0, LblRefusUnite, LblRefusUnite2)
        Dim Humide As Boolean = Beton.CompPondHumide
        Dim Baron As Boolean = Beton.Formulation = 2

        TxtNom.Text = criba_s.NomSable
        'Sable concassé ou roulé
        If j = 0 Then
            RbtnConcasse1.Checked = criba_s.Forme = 1
            RbtnRoule1.Checked = criba_s.Forme = 2
        Else
            RbtnConcasse2.Checked = criba_s.Forme = 1
            RbtnRoule2.Checked = criba_s.Forme = 2
        End If
        TxtD.Text = criba_s.ds.ToString("#0.00")
        TxtDm.Text = criba_s.Dms.ToString("#0.00")
        TxtM.Text = criba_s.Ms.ToString("#0")
        TxtDensite.Text = criba_s.Densite.ToString("#0.00")

        ' L'humidité ne sert qu'en composition pondérale humide, l'absorption en plus avec
        ' Baron-Ollivier, la teneur en fines avec Baron-Ollivier ; fractions montrées en %.
        For Each c As Control In If(j = 0, New Control() {LblHumidite1, LblHumidite1Pourcent, BtnHlpHumidite, TxtHumidite},
                                           New Control() {LblHumidite2, LblHumidite2Pourcent, BtnHlpHumidite2, TxtHumidite2})
            c.Visible = Humide
        Next
        For Each c As Control In If(j = 0, New Control() {LblWabs1, LblWabs1Pourcent, BtnHlpWabs, TxtWabs},
                                           New Control() {LblWabs2, LblWabs2Pourcent, BtnHlpWabs2, TxtWabs2})
            c.Visible = Humide AndAlso Baron
        Next
        For Each c As Control In If(j = 0, New Control() {LblFines1, LblFinesPourcent1, RbtnHlpFines1, TxtFines1},
                                           New Control() {LblFines2, LblFinesPourcent2, RbtnHlpFines2, TxtFines2})
            c.Visible = Baron
        Next
        TxtHum.Text = (criba_s.Humidite * 100).ToString("#0.00")
        TxtW.Text = (criba_s.Wabs * 100).ToString("#0.00")
        TxtF.Text = (criba_s.TeneurFines * 100).ToString("#0.00")
        If j = 0 Then
            ChkbSableCorrecteur1.Checked = criba_s.Correcteur
        Else
            ChkbSableCorrecteur2.Checked = criba_s.Correcteur
            TxtMfCible.Text = criba_s.mfCible.ToString("#0.00")
        End If

        ' Mesure des valeurs : 0 refus, 1 refus cumulé en g, 2 en %, 3 tamisat cumulé en g, 4 en %
        CbR.SelectedIndex = CbrefusIndex
        CbR.Text = CbR.SelectedItem.ToString
        LblUnite.Text = If(CbrefusIndex = 2 OrElse CbrefusIndex = 4, "(%)", "(g)")

        ' La liste est refaite à chaque appel : une colonne de libellé puis une par tamis disponible.
        Lv.Clear()
        Lv.View = View.Details
        Lv.Columns.Add("", 100, HorizontalAlignment.Center)
        CbT.Items.Clear()
        Dim Ligne As New ListViewItem(New String() {Libelles_Mesure(CbrefusIndex)})
        For Each Tamis In criba_s.Disponibilite_Tamis
            If Tamis.Value Then
                CbT.Items.Add(Tamis.Key)
                Lv.Columns.Add(Tamis.Key.ToString(If(Tamis.Key < 0.5, "#0.000", If(Tamis.Key < 5, "#0.00", "#0.0"))), 50, HorizontalAlignment.Center)
                Ligne.SubItems.Add(Valeur_Tamis(criba_s, CbrefusIndex, Tamis.Key))
            End If
        Next
        Lv.Items.Add(Ligne)

        ' Sans tamis disponible, la liste des tamis reste vide et TextRefus garde son texte.
        If CbT.Items.Count > 0 Then
            CbT.Text = CbT.Items(0).ToString
            TxtR.Text = Valeur_Tamis(criba_s, CbrefusIndex, CDbl(CbT.Items(0)))
        End If
        criba_s = Nothing
    End Sub

    ''' <summary>
    ''' La table des valeurs du sable dans la mesure choisie (0 à 4, comme CbRefus).
    ''' </summary>
    Private Function Valeurs_Mesure(s As clsSable, Mesure As Integer) As Dictionary(Of Double, Double)
        Select Case Mesure
            Case 1 : Return s.RefusCumule_g
            Case 2 : Return s.RefusCumule_Pourcent
            Case 3 : Return s.TamisatCumule_g
            Case 4 : Return s.TamisatCumule_Pourcent
            Case Else : Return s.Refus
        End Select
    End Function

    ''' <summary>
    ''' La valeur du tamis dans la mesure choisie, en texte ; vide si le tamis n'en a pas.
    ''' </summary>
    Private Function Valeur_Tamis(s As clsSable, Mesure As Integer, Tamis As Double) As String
        Dim Valeurs As Dictionary(Of Double, Double) = Valeurs_Mesure(s, Mesure)
        If Valeurs.ContainsKey(Tamis) Then Return Valeurs(Tamis).ToString("#0.##")
        Return ""
    End Function
#End Region


#Region "Sauvegarde / chargement de la granulo"
    ' Format des nombres des fichiers .granulo, quelle que soit la langue du poste
    Private ReadOnly Inv As IFormatProvider = Globalization.CultureInfo.InvariantCulture

    ''' <summary>
    ''' Montre le dialogue d'enregistrement ou d'ouverture, dans le dossier des données s'il est
    ''' défini, sinon dans Mes documents, et rend le fichier choisi ; "" si le dialogue est annulé.
    ''' </summary>
    Private Function Nom_Fichier(Dialogue As FileDialog, Titre As String, Genre As String, Extension As String) As String
        With Dialogue
            If Not General.Aff.msgData = String.Empty Then
                .InitialDirectory = General.Aff.msgData
            Else
                .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            End If
            .Title = Titre
            .FileName = ""
            .DefaultExt = Extension
            .Filter = Genre & " (*." & Extension & ")|*." & Extension & "|Tous les fichiers (*.*)|*.*"
            .FilterIndex = 1
            .RestoreDirectory = True
            If .ShowDialog() <> DialogResult.OK Then Return ""
            Return .FileName
        End With
    End Function

    Private Sub BtnGranuloSauvegarde_Click(sender As System.Object, e As System.EventArgs) Handles BtnGranuloSauvegarde.Click, BtnGranuloSauvegarde2.Click
        Dim i As Integer = If(sender Is BtnGranuloSauvegarde2, 1, 0)
        ' La sauvegarde n'a lieu que si la granulo de l'onglet est lisible.
        Dim enr As Boolean = True
        LectureGranulo(i, enr)
        If enr = False Then Exit Sub

        Try
            Dim Nom As String = Nom_Fichier(New SaveFileDialog, "Enregistrer la sauvegarde du Sable sous ...", "Fichiers textes", "granulo")
            If Not Nom = "" Then Ecriture_Fichier_Sable(i, Nom, enr)
        Catch ex As Exception
            MessageBox.Show("Aucune données sauvegardées", "Fichier de sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

    Private Sub BtnCharger_Click(sender As System.Object, e As System.EventArgs) Handles BtnCharger.Click, BtnCharger2.Click
        Dim i As Integer = If(sender Is BtnCharger2, 1, 0)
        Dim enr As Boolean = True
        Dim Nom As String = Nom_Fichier(New OpenFileDialog, "Charger la granulométrie d'un sable ...", "Fichiers textes", "granulo")

        If Nom = "" Then Exit Sub
        Lecture_Fichier_Sable(i, Nom, enr)
        If Not enr Then Exit Sub
        ' Les tamis lus sont montrés aussi dans l'onglet 0, que Lecture_Tamis relira.
        Affichage_Tamis(i)
        Affichage_Sable(i, Sable(i).Choix_mesureGranulo)
    End Sub

    ''' <summary>
    ''' Lit la partie granulo de l'onglet du sable i : masse de l'échantillon, mesure et tamis.
    ''' enr passe à False sur une erreur.
    ''' </summary>
    Private Sub LectureGranulo(ByVal i As Integer, ByRef enr As Boolean)
        Dim TxtM As TextBox = If(i = 0, TextMt, TextMt2)
        Dim CbR As ComboBox = If(i = 0, CbRefus, CbRefus2)

        If Not gestionderreur(TxtM, EP1) OrElse CbR.SelectedIndex < 0 Then
            enr = False
            Exit Sub
        End If
        Try
            Sable(i).Ms = TxtM.Text
            Sable(i).Choix_mesureGranulo = CbR.SelectedIndex
        Catch ex As ArgumentException
            EP1.SetError(TxtM, ex.Message)
            enr = False
            Exit Sub
        End Try
        Lecture_Tamis(i, enr)
    End Sub

    ''' <summary>
    ''' Écrit la granulo du sable i dans le fichier texte .granulo, au format de celle des
    ''' gravillons : un titre, la mesure et la masse de l'échantillon, les 23 disponibilités des
    ''' tamis puis leurs 23 valeurs, nombres au format invariant.
    ''' </summary>
    Private Sub Ecriture_Fichier_Sable(ByVal i As Integer, ByVal FileName As String, ByRef enr As Boolean)
        Dim SaveFile As StreamWriter = Nothing

        Transfert_refus_tamisat(i)
        Try
            SaveFile = File.CreateText(FileName)
            With Sable(i)
                SaveFile.WriteLine("Fichier de granulométrie Labo Béton : " & .NomSable)
                SaveFile.WriteLine(.Choix_mesureGranulo & " " & .Ms.ToString(Inv))
                SaveFile.WriteLine(String.Join(" ", .Disponibilite_Tamis_Bool))
                SaveFile.WriteLine(String.Join(" ", .Val_Tamisat_Refus.Select(Function(v) v.ToString(Inv))))
            End With
            SaveFile.Flush()
        Catch ex As Exception
            MessageBox.Show("Le fichier n'a pas pu être ouvert ou écrit. Vérifiez que le nom du fichier et son chemin d'accès soient exact." & Environment.NewLine &
                        "Exception: " & ex.Message,
                        "Module écriture fichier granulométrique", MessageBoxButtons.OK,
                        MessageBoxIcon.Exclamation)
            enr = False
        Finally
            If SaveFile IsNot Nothing Then SaveFile.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Relit un fichier écrit par Ecriture_Fichier_Sable dans le sable i ; enr passe à False si
    ''' le fichier ne se lit pas.
    ''' </summary>
    Private Sub Lecture_Fichier_Sable(ByVal i As Integer, ByVal FileName As String, ByRef enr As Boolean)
        Dim LineStream As StreamReader = Nothing
        Dim Mesure(2), Dispo(23), Valeurs(23) As String

        Try
            LineStream = File.OpenText(FileName)
            LineStream.ReadLine() 'Titre
            LectureGen(LineStream.ReadLine(), Mesure, enr, 2)
            If enr Then LectureGen(LineStream.ReadLine(), Dispo, enr, 23)
            If enr Then LectureGen(LineStream.ReadLine(), Valeurs, enr, 23)
            If Not enr Then Exit Sub
            Dim Flags As New List(Of Boolean)
            Dim Vals As New List(Of Double)
            For k = 1 To 23
                Flags.Add(CBool(Dispo(k)))
                Vals.Add(Double.Parse(Valeurs(k), Inv))
            Next
            With Sable(i)
                .Choix_mesureGranulo = Mesure(1)
                .Ms = Double.Parse(Mesure(2), Inv)
                .Disponibilite_Tamis_Bool = Flags
                .Val_Tamisat_Refus = Vals
            End With
            Affectation(i)
        Catch ex As Exception
            MessageBox.Show("Le fichier granulométrique ne peut être lu." & Environment.NewLine & "Erreur: " & ex.Message,
                        "Lecture des données", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            enr = False
        Finally
            If LineStream IsNot Nothing Then LineStream.Close()
        End Try
    End Sub

#End Region

End Class
