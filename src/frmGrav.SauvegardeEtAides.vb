' Saves and resets the two gravel aggregates (index 0 and 1 of Gravillon) and opens help windows
' from their buttons. A save first validates the input with Lecture_Tamis and Lecture, then
' Transfert_refus_tamisat flattens whichever grading dictionary Choix_mesureGranulo selects into
' Val_Tamisat_Refus, and SerializeSysKeys writes the aggregate to a chosen XML file. Affectation
' does the reverse after loading: it rebuilds the sieve-keyed dictionaries from those flat lists,
' matching entries by position. Two radio handlers toggle the input controls between a direct text
' entry and aggregate-description combo boxes.
Imports System.IO
Imports System.Xml.Serialization

Partial Public Class frmGrav
    Inherits System.Windows.Forms.Form

#Region "Vieux truc"

    ''' <summary>
    ''' Objet must not be Nothing, because its runtime type picks the serializer; being ByRef, the
    ''' caller's variable is replaced by the deserialized instance.
    ''' </summary>
    Private Sub LoadXmlData1(ByVal Path As String, ByRef Objet As Object)

        Dim MyType As Type = Objet.GetType
        Dim Serializer As XmlSerializer = New XmlSerializer(MyType)

        Dim fInfo As FileInfo = New FileInfo(Path)

        If Not fInfo.Directory.Exists Then

            Directory.CreateDirectory(fInfo.DirectoryName)

        End If

        ' FileMode.Open throws if the file is absent, so the caller must pass an existing path.
        Using Fs As FileStream = New FileStream(Path, FileMode.Open, FileAccess.Read)

            Objet = Serializer.Deserialize(Fs)

            Fs.Close()

        End Using

    End Sub

    ''' <summary>
    ''' Rebuilds dictionaries from flat lists by position: sieve i is the i-th key of
    ''' Disponibilite_Tamis. For example, keys 4, 6.3, 10 with Val_Tamisat_Refus {12, 30, 58} and
    ''' Choix_mesureGranulo 1 give RefusCumule_g(4)=12, (6.3)=30, (10)=58.
    ''' </summary>
    Private Sub Affectation(ByVal iNum As Integer)

        Dim Grava = Gravillon(iNum)

        ' The keys are copied out first because Disponibilite_Tamis is cleared below; both flat
        ' lists must hold no more entries than there were keys, or Array(i) goes out of range.
        Dim Array(Grava.Disponibilite_Tamis.Count - 1) As Double

        Dim i As Integer = -1

        For Each Tami In Grava.Disponibilite_Tamis
            i = i + 1
            Array(i) = Tami.Key
        Next

        Grava.Disponibilite_Tamis.Clear()

        For i = 0 To Grava.Disponibilite_Tamis_Bool.Count - 1

            ' The boolean at position i becomes the availability of the i-th original sieve.
            Grava.Disponibilite_Tamis.Add(Array(i), Grava.Disponibilite_Tamis_Bool(i))

        Next

        ' Only the dictionary matching the chosen measurement mode (0 to 4) is rebuilt; the other
        ' four are left as they are, and any other value rebuilds none.
        Select Case Grava.Choix_mesureGranulo

            Case 0

                Grava.Refus.Clear()

                For i = 0 To Grava.Val_Tamisat_Refus.Count - 1

                    Grava.Refus(Array(i)) = Grava.Val_Tamisat_Refus(i)

                Next

            Case 1

                Grava.RefusCumule_g.Clear()

                For i = 0 To Grava.Val_Tamisat_Refus.Count - 1

                    Grava.RefusCumule_g(Array(i)) = Grava.Val_Tamisat_Refus(i)

                Next

            Case 2

                Grava.RefusCumule_Pourcent.Clear()

                For i = 0 To Grava.Val_Tamisat_Refus.Count - 1

                    Grava.RefusCumule_Pourcent(Array(i)) = Grava.Val_Tamisat_Refus(i)

                Next

            Case 3

                Grava.TamisatCumule_g.Clear()

                For i = 0 To Grava.Val_Tamisat_Refus.Count - 1

                    ' Add is safe here because the dictionary was just cleared and the copied keys
                    ' are distinct.
                    Grava.TamisatCumule_g.Add(Array(i), Grava.Val_Tamisat_Refus(i))

                Next

            Case 4

                Grava.TamisatCumule_Pourcent.Clear()

                For i = 0 To Grava.Val_Tamisat_Refus.Count - 1

                    Grava.TamisatCumule_Pourcent.Add(Array(i), Grava.Val_Tamisat_Refus(i))

                Next

        End Select

        Grava = Nothing

    End Sub

#End Region

    ''' <summary>
    ''' Saves the first aggregate; the second button runs the same steps on index 1.
    ''' </summary>
    Private Sub BtnSauvegardeGravillon_Click(sender As Object, e As EventArgs) Handles BtnSauvegardeGravillon.Click

        Dim TestLecture As Boolean = True

        ' TestLecture comes back False when the sieve input cannot be read, and then nothing is
        ' flattened or saved.
        Lecture_Tamis(0, TestLecture)

        If Not TestLecture Then

            MessageBox.Show("Erreur de lecture dans le module Lecture_Tamis(0, Verif)", "Private BtnSauvegardeSable_Click()", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            Transfert_refus_tamisat(0)

            Sauvegarde_DataGravillon(0)

        End If

    End Sub

    Private Sub BtnSauvegardeGravillon2_Click(sender As Object, e As EventArgs) Handles BtnSauvegardeGravillon2.Click

        Dim TestLecture As Boolean = True

        Lecture_Tamis(1, TestLecture)

        If Not TestLecture Then

            MessageBox.Show("Erreur de lecture dans le module Lecture_Tamis(1, Verif)", "Private BtnSauvegardeSable_Click()", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            Transfert_refus_tamisat(1)

            Sauvegarde_DataGravillon(1)

        End If

    End Sub

    ''' <summary>
    ''' Values are appended in the selected dictionary's enumeration order, so Affectation can later
    ''' pair them back with Disponibilite_Tamis keys by position.
    ''' </summary>
    Private Sub Transfert_refus_tamisat(ByVal iNum As Integer)

        Dim Grav = General.Gravillon(iNum)

        ' Cleared first so repeated saves do not accumulate values.
        Grav.Val_Tamisat_Refus.Clear()

        Select Case Grav.Choix_mesureGranulo

            Case 0

                For Each Refu In Grav.Refus

                    Grav.Val_Tamisat_Refus.Add(Refu.Value)

                Next

            Case 1

                For Each Refu In Grav.RefusCumule_g

                    Grav.Val_Tamisat_Refus.Add(Refu.Value)

                Next

            Case 2

                For Each Refu In Grav.RefusCumule_Pourcent

                    Grav.Val_Tamisat_Refus.Add(Refu.Value)

                Next

            Case 3

                For Each Refu In Grav.TamisatCumule_g

                    Grav.Val_Tamisat_Refus.Add(Refu.Value)

                Next

            Case 4

                For Each Refu In Grav.TamisatCumule_Pourcent

                    Grav.Val_Tamisat_Refus.Add(Refu.Value)

                Next

        End Select

        Grav = Nothing

    End Sub

    Private Sub Sauvegarde_DataGravillon(ByVal iNum As Integer)

        Dim TestLecture As Boolean = True

        ' Exits without any message when Lecture reports a failure.
        Lecture(iNum, TestLecture)

        If Not TestLecture Then Exit Sub

        Dim Dialog As SaveFileDialog = New SaveFileDialog

        Try

            With Dialog

                ' Falls back to My Documents when no data folder has been configured.
                If General.Aff.msgData <> String.Empty Then

                    .InitialDirectory = General.Aff.msgData

                Else

                    .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments

                End If

                .Title = "Enregistrer la sauvegarde des caractéristiques du gravillon sous ..."
                ' Blanked so that cancelling the dialog leaves FileName empty and nothing is
                ' written, since the ShowDialog result is not checked.
                .FileName = ""
                .CheckPathExists = True
                .DefaultExt = "xml"
                .DereferenceLinks = True
                .Filter = "Fichiers xml (*.xml)|*.xml|Tous les fichiers (*.*)|*.*"
                .FilterIndex = 1
                .RestoreDirectory = True

                .ShowDialog()

                If .FileName <> "" Then

                    SerializeSysKeys(.FileName, General.Gravillon(iNum))

                End If

            End With

        Catch ex As Exception

            MessageBox.Show("Erreur dans l'écriture des données. Aucune données sauvegardées.", "Fichier de sauvegarde des données du gravillon", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Sub


    ''' <summary>
    ''' Each help handler sets Aff.FichierAide before showing a new non-modal frmAide; one handler
    ''' serves the matching buttons of both aggregates.
    ''' </summary>
    Private Sub BtnHlpTypeGravillon1_Click(sender As Object, e As EventArgs) Handles BtnHlpTypeGravillon1.Click, BtnHlpTypeGravillon2.Click

        Dim frmAid2 As New frmAide

        Aff.FichierAide = 1

        frmAid2.Show()

    End Sub

    Private Sub btnHlpDensiteSeche_Click(sender As Object, e As EventArgs) Handles btnHlpDensiteSeche.Click, btnHlpDensiteSeche2.Click

        Dim frmAid2 As frmAide = New frmAide

        Aff.FichierAide = 7

        frmAid2.Show()

    End Sub

    Private Sub BtnHlpHumidite_Click(sender As Object, e As EventArgs) Handles BtnHlpHumidite.Click, BtnHlpHumidite2.Click

        Dim frmAid2 As frmAide = New frmAide

        Aff.FichierAide = 6

        frmAid2.Show()

    End Sub

    Private Sub BtnHlpQualite_Click(sender As Object, e As EventArgs) Handles BtnHlpQualite.Click

        Dim frmAid2 As frmAide = New frmAide

        Aff.FichierAide = 25

        frmAid2.Show()

    End Sub

    Private Sub BtnHlpWabs_Click(sender As Object, e As EventArgs) Handles BtnHlpWabs.Click, BtnHlpWabs2.Click

        Dim frmAid2 As frmAide = New frmAide

        Aff.FichierAide = 31

        frmAid2.Show()

    End Sub

    Private Sub BtnReinitialisationGravillon1_Click(sender As Object, e As EventArgs) Handles BtnReinitialisationGravillon1.Click

        ' With one aggregate the list is emptied and refilled and the window title is reset; with
        ' two, only index 0 is replaced so the second aggregate is kept.
        Select Case Gravillon.Count

            Case 1

                Gravillon.Clear()

                Dim New_Gravillon As New clsGravillon

                Gravillon.Add(New_Gravillon)

                Me.Text = "Laboratoire béton  :  [  ]"

            Case 2

                Dim New_Gravillon As New clsGravillon

                Gravillon.RemoveAt(0)

                Gravillon.Insert(0, New_Gravillon)

        End Select

        ' Refreshes the display of the first aggregate from its fresh instance.
        Affichage_Tamis(0)

        Affichage_Gravillon(0, Gravillon(0).Choix_mesureGranulo)

    End Sub

    Private Sub BtnReinitialisationGravillon2_Click(sender As Object, e As EventArgs) Handles BtnReinitialisationGravillon2.Click

        ' The second aggregate can only be reset when it exists.
        If Gravillon.Count = 2 Then

            Dim New_Gravillon As New clsGravillon

            Gravillon.RemoveAt(1)

            Gravillon.Insert(1, New_Gravillon)

            Affichage_Gravillon(1, Gravillon(1).Choix_mesureGranulo)

        End If

    End Sub

    Private Sub RbtnKg_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnKg.CheckedChanged

        ' Runs only for the button becoming checked, since CheckedChanged also fires on the one
        ' being unchecked.
        If RbtnKg.Checked Then

            LblPetrographie.Visible = False
            CbPetrographie.Visible = False

            LblQualiteGranulat.Visible = False
            CbQualiteGranulat.Visible = False

            TxtKg.Visible = True
            TxtKg.Focus()

        End If

    End Sub

    Private Sub RbtnKgGranulat_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnKgGranulat.CheckedChanged

        If RbtnKgGranulat.Checked Then

            TxtKg.Visible = False

            ' Formulation 1 shows the quality combo, 2 shows the petrography combo moved to a
            ' fixed position; any other value leaves both as they were and only hides TxtKg.
            Select Case Beton.Formulation

                Case 1

                    LblPetrographie.Visible = False
                    CbPetrographie.Visible = False

                    LblQualiteGranulat.Visible = True
                    CbQualiteGranulat.Visible = True


                Case 2

                    LblPetrographie.Visible = True
                    ' The label sits 3 pixels lower than the combo box top so their texts line up.
                    LblPetrographie.Top = 66
                    CbPetrographie.Visible = True
                    CbPetrographie.Top = 63

                    LblQualiteGranulat.Visible = False
                    CbQualiteGranulat.Visible = False

            End Select

        End If

    End Sub

End Class
