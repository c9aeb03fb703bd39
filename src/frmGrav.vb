' Reads, checks, saves and reloads one or two gravel aggregates held in Gravillon(i), where i is 0
' for the first gravel and 1 for the second, picked from whichever control raised the event.
' Lecture checks the tab's fields through gestionderreur, then copies them into Gravillon(i), and
' Affichage_Gravillon shows a gravel again in a given grading measure. A grading can be saved to
' and reloaded from a .granulo text file with invariant-culture numbers, or a whole gravel can be
' loaded from xml. After either load, Affectation runs before the tab is redisplayed.
Imports System.Drawing.Color
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGrav
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CbPetrographie As System.Windows.Forms.ComboBox
    Friend WithEvents LblPetrographie As System.Windows.Forms.Label
    Friend WithEvents RbtnKgGranulat As System.Windows.Forms.RadioButton
    Friend WithEvents TxtKg As System.Windows.Forms.TextBox
    Friend WithEvents RbtnKg As System.Windows.Forms.RadioButton
    Friend WithEvents BtnHlpQualite As System.Windows.Forms.Button
    Friend WithEvents LblQualiteGranulat As System.Windows.Forms.Label
    Friend WithEvents CbQualiteGranulat As System.Windows.Forms.ComboBox
    Friend WithEvents BtnHlpWabs As System.Windows.Forms.Button
    Friend WithEvents LblWabsPourcent As System.Windows.Forms.Label
    Friend WithEvents TxtWabs As System.Windows.Forms.TextBox
    Friend WithEvents LblWabs As System.Windows.Forms.Label
    Friend WithEvents BtnHlpWabs2 As System.Windows.Forms.Button
    Friend WithEvents LblWabs2Pourcent As System.Windows.Forms.Label
    Friend WithEvents TxtWabs2 As System.Windows.Forms.TextBox
    Friend WithEvents LblWabs2 As System.Windows.Forms.Label

    ''' <summary>
    ''' CbRefus_SelectedIndexChanged ignores every selection change while this is False.
    ''' </summary>
    Private Affichage_Termine As Boolean

    ' Format des nombres des fichiers .granulo, quelle que soit la langue du poste
    Private ReadOnly Inv As IFormatProvider = Globalization.CultureInfo.InvariantCulture

    ' A l'ouverture, l'onglet 0 affiche les tamis des gravillons : aucun changement d'onglet ne le fait ici
    Private Sub frmGrav_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Tc1_SelectedIndexChanged(TC1, EventArgs.Empty)
    End Sub

#Region "Tamis de l'onglet 0"
    ' Case du k-ième tamis (0 = 1 mm : ChkbMod31 ... 19 = 80 mm : ChkbMod50) du gravillon j, suffixée _2 pour le second
    Private Function ChkbTamis(j As Integer, k As Integer) As CheckBox
        ' Builds the control name from the indices and looks it up by name: j = 0, k = 0 gives
        ' "ChkbMod31", and j = 1, k = 19 gives "ChkbMod50_2".
        Return CType(TbpTamis.Controls("ChkbMod" & (31 + k).ToString & If(j = 1, "_2", "")), CheckBox)
    End Function

    ' Coche les tamis disponibles du gravillon j
    Private Sub Affichage_Tamis(j As Integer)
        Dim k As Integer = 0
        ' k counts entries in the order the dictionary yields them, so the n-th sieve key drives
        ' the n-th check box.
        For Each Tamis In Gravillon(j).Disponibilite_Tamis
            ChkbTamis(j, k).Checked = Tamis.Value
            k += 1
        Next
    End Sub

    ' Affiche ou masque les tamis du second gravillon
    Private Sub Visibilite_Tamis2(b As Boolean)
        LblTamisSable2.Visible = b
        ' Same 20 boxes, 0 to 19, that ChkbTamis addresses.
        For k = 0 To 19 : ChkbTamis(1, k).Visible = b : Next
    End Sub

    ' Range les cases cochées dans Disponibilite_Tamis du gravillon i et dans sa copie sérialisée Disponibilite_Tamis_Bool
    Private Sub Lecture_Tamis(i As Integer, ByRef Verif As Boolean)
        ' Keys are copied to an array so the loop can index them by k and write into the
        ' dictionary without enumerating it at the same time.
        Dim Tamis() As Double = Gravillon(i).Disponibilite_Tamis.Keys.ToArray
        ' The list is rebuilt from empty, so it ends with one entry per sieve, in key order.
        Gravillon(i).Disponibilite_Tamis_Bool.Clear()
        For k = 0 To Tamis.Length - 1
            Gravillon(i).Disponibilite_Tamis(Tamis(k)) = ChkbTamis(i, k).Checked
            Gravillon(i).Disponibilite_Tamis_Bool.Add(ChkbTamis(i, k).Checked)
        Next
    End Sub
#End Region

#Region "Lecture des onglets des gravillons"
    ' Inverse d'Affichage_Gravillon : toutes les zones affichées sont vérifiées avant que rien ne soit rangé
    Private Sub Lecture(i As Integer, ByRef Verif As Boolean)
        ' Each of these picks the first or the second gravel's text box from i.
        Dim Txtd As TextBox = If(i = 0, Textd, Textd2)
        Dim TxtDm As TextBox = If(i = 0, TextDm, TextDm2)
        Dim TxtDensite As TextBox = If(i = 0, TxtDensiteSeche, TxtDensiteSeche2)
        Dim TxtHum As TextBox = If(i = 0, TxtHumidite, TxtHumidite2)
        Dim TxtAbs As TextBox = If(i = 0, TxtWabs, TxtWabs2)
        ' The absorption box counts only with wet weighting and Formulation 2; the same condition
        ' guards the read further down.
        Dim Wabs_Affiche As Boolean = Beton.CompPondHumide AndAlso Beton.Formulation = 2

        ' Every check runs even after an earlier failure, so all faulty fields get their EP1
        ' marker at once; Verif is only ever set to False here, so callers must pass True.
        If Not gestionderreur(Txtd, EP1) Then Verif = False
        If Not gestionderreur(TxtDm, EP1) Then Verif = False
        If Not gestionderreur(TxtDensite, EP1) Then Verif = False
        If Beton.CompPondHumide AndAlso Not gestionderreur(TxtHum, EP1) Then Verif = False
        If Wabs_Affiche AndAlso Not gestionderreur(TxtAbs, EP1) Then Verif = False
        If i = 0 AndAlso RbtnKg.Checked AndAlso Not gestionderreur(TxtKg, EP1) Then Verif = False
        ' The grading part is read only when all other fields passed, and it stores the sample
        ' mass and measure itself once its own checks pass.
        If Verif Then LectureGranulo(i, Verif)                                  ' Masse de l'échantillon et mesure
        If Not Verif Then Exit Sub

        Try
            With Gravillon(i)
                .NomGravillon = If(i = 0, TextNom, TextNom2).Text
                ' If neither radio button is checked, Forme keeps its previous value.
                If If(i = 0, RBtnConcasse, RBtnConcasse2).Checked Then .Forme = 1
                If If(i = 0, RbtnRoule, RbtnRoule2).Checked Then .Forme = 2
                .dg = CDbl(Txtd.Text)
                .Dmg = CDbl(TxtDm.Text)
                .Densite = CDbl(TxtDensite.Text)
                ' Example: 2.5 typed gives Humidite = 0.025.
                If Beton.CompPondHumide Then .Humidite = CDbl(TxtHum.Text) / 100   ' saisie en %
                If Wabs_Affiche Then .Wabs = CDbl(TxtAbs.Text) / 100
                If i = 0 Then                                                   ' Kg, qualité ou pétrographie : premier gravillon
                    Beton.Kg_Direct = RbtnKg.Checked
                    If RbtnKg.Checked Then
                        Beton.Kg = CDbl(TxtKg.Text)
                    ElseIf Beton.Formulation = 1 Then
                        ' IndexOf gives -1 for text not in the list, so Qualite becomes 0; the
                        ' first item gives 1.
                        .Qualite = CbQualiteGranulat.Items.IndexOf(CbQualiteGranulat.Text) + 1
                    ElseIf Beton.Formulation = 2 Then
                        ' Same rule as Qualite: first item gives 1, text not in the list gives 0.
                        .Petrographie = CbPetrographie.Items.IndexOf(CbPetrographie.Text) + 1
                    End If
                End If
            End With
        Catch ex As Exception
            ' Values assigned before a failing conversion stay in Gravillon(i); for i = 1 the
            ' caption reads "Gravillon n°2".
            MessageBox.Show(ex.Message, "Gravillon n°" & (i + 1).ToString, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Verif = False
        End Try
    End Sub

    ' Partie granulométrique de l'onglet : masse de l'échantillon et mesure choisie
    Private Sub LectureGranulo(i As Integer, ByRef enr As Boolean)
        Dim TxtMt As TextBox = If(i = 0, TextMt, TextMt2)
        Dim Cb As ComboBox = If(i = 0, CbRefus, CbRefus2)
        ' A missing measure is flagged only once the mass is valid, so at most one of the two
        ' errors shows per call.
        If Not gestionderreur(TxtMt, EP1) Then
            enr = False
        ElseIf Cb.SelectedIndex < 0 Then
            EP1.SetError(Cb, "Choisissez la mesure de la granulométrie")
            enr = False
        Else
            Gravillon(i).Mg = CDbl(TxtMt.Text)
            ' This index is the measure code written first on the second line of the .granulo
            ' file.
            Gravillon(i).Choix_mesureGranulo = Cb.SelectedIndex
        End If
    End Sub

    ' La mesure choisie devient celle du gravillon, dont la granulo est réaffichée dans cette mesure
    Private Sub CbRefus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbRefus.SelectedIndexChanged, CbRefus2.SelectedIndexChanged
        Dim i As Integer = If(sender Is CbRefus2, 1, 0)
        Dim Verif As Boolean = True
        ' Rien pendant la construction du formulaire, ni quand Affichage_Gravillon remet la mesure du gravillon
        If Not Affichage_Termine OrElse i >= Gravillon.Count OrElse CType(sender, ComboBox).SelectedIndex = Gravillon(i).Choix_mesureGranulo Then Return
        ' Through LectureGranulo, Lecture stores the newly selected index, so the redisplay below
        ' uses the new measure. If any field fails, the combo keeps its new selection while the
        ' gravel keeps its old measure.
        Lecture(i, Verif)
        If Verif Then Affichage_Gravillon(i, Gravillon(i).Choix_mesureGranulo)
    End Sub
#End Region

#Region "Fichiers .granulo et xml"
    ' Fichier .granulo : titre, mesure et masse de l'échantillon, les 20 tamis disponibles, les 20 valeurs de la mesure
    Private Sub Ecriture_Fichier_Gravillon(i As Integer, FileName As String, ByRef enr As Boolean)
        Dim SaveFile As IO.StreamWriter = Nothing
        Try
            ' Fills Val_Tamisat_Refus in the chosen measure before anything is written.
            Transfert_refus_tamisat(i)                                          ' Valeurs de la mesure, dans l'ordre des tamis
            SaveFile = IO.File.CreateText(FileName)
            With Gravillon(i)
                SaveFile.WriteLine("Fichier de granulométrie Labo Béton : " & .NomGravillon)
                ' Example second line: "1 1250.5", the measure code then the sample mass.
                SaveFile.WriteLine(.Choix_mesureGranulo & " " & .Mg.ToString(Inv))
                ' Booleans use their default text, True or False, which CBool reads back on
                ' loading.
                SaveFile.WriteLine(String.Join(" ", .Disponibilite_Tamis.Values))
                ' Invariant culture keeps "." as the decimal separator whatever the machine's
                ' language.
                SaveFile.WriteLine(String.Join(" ", .Val_Tamisat_Refus.Select(Function(v) v.ToString(Inv))))
            End With
            SaveFile.Flush()
        Catch ex As Exception
            MessageBox.Show("Le fichier n'a pas pu être ouvert ou écrit. Vérifiez que le nom du fichier et son chemin d'accès soient exact." & Environment.NewLine &
                        "Exception: " & ex.Message, "Module écriture fichier granulométrique", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            enr = False
        Finally
            ' Closing in Finally releases the file even when writing failed partway.
            If SaveFile IsNot Nothing Then SaveFile.Close()
        End Try
    End Sub

    ' Relit un fichier écrit par Ecriture_Fichier_Gravillon dans le gravillon i ; rien n'est rangé si une ligne est fausse
    Private Sub Lecture_Fichier_Gravillon(i As Integer, FileName As String, ByRef Verif As Boolean)
        Dim LineStream As IO.StreamReader = Nothing
        ' These arrays have 3, 21 and 21 elements; the reads below use only from index 1 on
        ' (Entete(1), Entete(2), Skip(1)).
        Dim Entete(2), Dispo(20), Valeurs(20) As String
        Try
            LineStream = IO.File.OpenText(FileName)
            LineStream.ReadLine()                                               ' Titre
            ' Each later line is parsed only if the previous one passed.
            LectureGen(LineStream.ReadLine(), Entete, Verif, 2)
            If Verif Then LectureGen(LineStream.ReadLine(), Dispo, Verif, 20)
            If Verif Then LectureGen(LineStream.ReadLine(), Valeurs, Verif, 20)
            ' Leaving here still runs Finally, so the reader is closed.
            If Not Verif Then Exit Sub
            Dim Masse As Double = Double.Parse(Entete(2), Inv)
            ' All values are parsed into local lists first, so a bad number throws before the
            ' mass, sieve list and values are stored in the gravel.
            Dim Tamis As List(Of Boolean) = Dispo.Skip(1).Select(Function(t) CBool(t)).ToList
            Dim Val As List(Of Double) = Valeurs.Skip(1).Select(Function(t) Double.Parse(t, Inv)).ToList
            With Gravillon(i)
                .Choix_mesureGranulo = CInt(Entete(1))
                .Mg = Masse
                .Disponibilite_Tamis_Bool = Tamis
                .Val_Tamisat_Refus = Val
            End With
            Affectation(i)                                                      ' Tamis et valeurs rangés dans le gravillon
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la lecture du fichier: " & Environment.NewLine & "Exception: " & ex.Message,
                            "Module lecture fichier granulométrique", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Verif = False
        Finally
            If LineStream IsNot Nothing Then LineStream.Close()
        End Try
    End Sub

    ' Nom du fichier à charger, "" si l'utilisateur annule
    Private Function Choix_Fichier(Titre As String, Filtre As String) As String
        Using Dialog As New OpenFileDialog
            With Dialog
                ' Starts in General.Aff.msgData when it is set, otherwise in the user's Documents
                ' folder.
                If General.Aff.msgData <> String.Empty Then .InitialDirectory = General.Aff.msgData Else .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                .Title = Titre
                .Filter = Filtre
                ' Puts the process's current directory back once the dialog closes.
                .RestoreDirectory = True
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then Return .FileName
            End With
        End Using
        ' Reached on cancel; callers test for "" and stop.
        Return ""
    End Function

    ''' <summary>
    ''' The tab is redisplayed only if the whole file was read, so a bad file leaves the display
    ''' unchanged.
    ''' </summary>
    Private Sub BtnCharger_Click(sender As Object, e As EventArgs) Handles BtnCharger.Click, BtnCharger2.Click
        Dim i As Integer = If(sender Is BtnCharger2, 1, 0)
        Dim Verif As Boolean = True
        Dim FileName As String = Choix_Fichier("Charger la granulométrie d'un gravillon", "Fichiers textes (*.granulo)|*.granulo|Tous les fichiers (*.*)|*.*")
        If FileName = "" Then Exit Sub
        Lecture_Fichier_Gravillon(i, FileName, Verif)
        If Verif Then Affichage_Gravillon(i, Gravillon(i).Choix_mesureGranulo)
    End Sub

    ' Charge un gravillon enregistré en xml par BtnSauvegardeGravillon ou BtnSauvegardeGravillon2
    Private Sub BtnChargerGravillon_Click(sender As Object, e As EventArgs) Handles BtnChargerGravillon1.Click, BtnChargerGravillon2.Click
        Dim i As Integer = If(sender Is BtnChargerGravillon2, 1, 0)
        Dim FileName As String = Choix_Fichier("Charger les caractéristiques d'un gravillon", "Fichiers xml (*.xml)|*.xml|Tous les fichiers (*.*)|*.*")
        If FileName = "" Then Exit Sub
        Try
            ' Declared As Object for LoadXmlData1, then cast back to clsGravillon below.
            Dim Objet As Object = New clsGravillon
            LoadXmlData1(FileName, Objet)
            ' Gravillon(i) is replaced only after loading returns without an exception; on failure
            ' the previous gravel stays in place and the message box shows.
            Gravillon(i) = CType(Objet, clsGravillon)
            Affectation(i)                                                      ' Tamis et valeurs repris de leurs copies sérialisées
            Affichage_Gravillon(i, Gravillon(i).Choix_mesureGranulo)
        Catch ex As Exception
            MessageBox.Show("Erreur dans la lecture des données. Aucune données chargées." & Environment.NewLine & ex.Message,
                            "Fichier de sauvegarde des données du gravillon", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
#End Region
End Class
