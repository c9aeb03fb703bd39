' Main MDI window of the concrete lab program. At load it sets "." as the decimal separator,
' creates the Data and Note_de_calcul folders under the current directory, unpacks Aide.zip when
' needed, and reads cfg_LaboBeton.ini or writes it with default values. Menu handlers create, open
' and save the project held in the shared Aff object, and open the input forms as MDI children.
' Formulation checks the data, runs Calcul.Formulation into an RTF writer, saves the calculation
' note and shows it in the viewer chosen by Aff.Editeur. Only a successful formulation run enables
' the granular composition menu, which runs Calcul.Squelette_Granulaire. Many paths are built from
' the process current directory, so the file dialogs restore that directory after use.
Imports System.IO.Compression
Imports To_Rtf
Imports Editeur
'Modif du 28.11.2018
'Ajout des fonctions d'extraction zip des fichiers "Aide" Et "Exemples"

Public Class frmLaboBeton
    Private m_ChildFormNumber As Integer = 0
    ''' <summary>
    ''' Full path of the last calculation note written by MnuFormulBeton_Click. It is set before the
    ''' file is written and read again when the note is handed to the chosen viewer.
    ''' </summary>
    Private Fichier_NotedeCalcul As String = String.Empty
    '############### Méthodes Form ############################
    Private Sub frmLaboBeton_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Verif starts True. After the config read, a False value is treated as a failed read and
        ' the default settings are loaded.
        Dim Verif As Boolean = True
        ' Called first so that numbers read from the ini file and typed later use "." as the
        ' decimal separator, whatever the Windows regional settings are.
        ForceDot()
        Dim FichierCfgIni As String = String.Empty
        Try
            Me.Text = "Laboratoire béton  :  [ aucun fichier chargé ]"
            ' Both folders sit under the process current directory, not the executable folder.
            ' Later fallbacks for saving data and notes point to these same paths.
            If Not My.Computer.FileSystem.DirectoryExists(System.IO.Directory.GetCurrentDirectory.ToString & "\Data") Then
                My.Computer.FileSystem.CreateDirectory(System.IO.Directory.GetCurrentDirectory.ToString & "\Data")
            End If
            If Not My.Computer.FileSystem.DirectoryExists(System.IO.Directory.GetCurrentDirectory.ToString & "\Note_de_calcul") Then
                My.Computer.FileSystem.CreateDirectory(System.IO.Directory.GetCurrentDirectory.ToString & "\Note_de_calcul")
            End If
            ' The archive is extracted only when the Aide folder is missing. If extraction fails,
            ' the folder created just before it is removed, so a later start tries again.
            If Not My.Computer.FileSystem.DirectoryExists(System.IO.Directory.GetCurrentDirectory.ToString & "\Aide") Then
                '25.11.2018 Lecture extraction zip fichier aide
                Try
                    ' The archive is expected next to the current directory. A missing Aide.zip
                    ' throws here and lands in the Catch below.
                    Dim source As String = System.IO.Directory.GetCurrentDirectory.ToString & "\Aide.zip"
                    ' The folder is created just before extraction, so it is empty.
                    ' ExtractToDirectory therefore meets no existing files that would make it
                    ' throw.
                    My.Computer.FileSystem.CreateDirectory(System.IO.Directory.GetCurrentDirectory.ToString & "\Aide")
                    Dim dest1 As String = System.IO.Directory.GetCurrentDirectory.ToString & "\Aide"
                    ZipFile.ExtractToDirectory(source, dest1)
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Problème de décompression du fichier Aide.zip" + Environment.NewLine + "Exception: " + ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    If System.IO.Directory.Exists(System.IO.Directory.GetCurrentDirectory.ToString & "\Aide") Then
                        System.IO.Directory.Delete(System.IO.Directory.GetCurrentDirectory.ToString & "\Aide", True)
                    End If
                End Try
            End If
            FichierCfgIni = System.IO.Directory.GetCurrentDirectory.ToString & "\cfg_LaboBeton.ini"
            ' With no ini file, the defaults are loaded and written out, so the next start takes
            ' the reading branch. A file that exists but fails to read falls back to defaults
            ' without being rewritten.
            If Not System.IO.File.Exists(FichierCfgIni) Then
                Call Initialisation()
                Call Ecriture_fichier_Cfg_Ini(FichierCfgIni, Verif)
            Else
                Try
                    Call Lecture_fichier_Ini(FichierCfgIni, Verif)
                    If Not Verif Then
                        Call Initialisation()
                        Windows.Forms.MessageBox.Show("Appel à la configuration par défaut", "Module démarrage", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Erreur lors du chargement du logiciel:" + Environment.NewLine + "Exception: " + ex.Message + Environment.NewLine + ex.StackTrace, "Module général", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call Initialisation()
                    Windows.Forms.MessageBox.Show("Appel à la configuration par défaut", "Module démarrage", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
            End If '<fin du test d'existence du fichier de config
            ' The formulation menu stays off until a project file is opened. In this file it is
            ' turned on again only after a successful load in OuvrirFichierExistant.
            Me.MnuFormulation.Enabled = False
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Erreur lors de la lecture du fichier de configuration: " + Environment.NewLine + ex.Message + Environment.NewLine + ex.StackTrace, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Private Sub ForceDot()
        ' Nothing changes when the separator is already ".".
        Dim separateurDecimalAPP = System.Windows.Forms.Application.CurrentCulture.NumberFormat.NumberDecimalSeparator
        If Not separateurDecimalAPP = "." Then
            ' The current culture object can be read-only, so a clone is changed and then assigned
            ' back to the application.
            Dim CustomCultureInfo As System.Globalization.CultureInfo = CType(System.Windows.Forms.Application.CurrentCulture.Clone(), System.Globalization.CultureInfo)
            CustomCultureInfo.NumberFormat.NumberDecimalSeparator = "."
            System.Windows.Forms.Application.CurrentCulture = CustomCultureInfo
        End If
    End Sub
    '################ Evènements sur le formulaire ###########################
    Private Sub frmLaboBeton_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Quitter_Click goes through Me.Close, so it raises this same prompt. Any answer other
        ' than Yes keeps the window open.
        Dim retour As DialogResult = MessageBox.Show("Voulez-vous quitter l'application ?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If retour = Windows.Forms.DialogResult.Yes Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub
    '################  Creation des sous-menus ###############################
    Private Sub NouveauProjet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuNouveau.Click
        Dim titre As String = "Validez le nom de l'affaire"
        Dim code_formul As String = "Formulation béton"
        Dim proposition As String = "Exemple 1"
        ' A new InputBox is shown modally, prefilled with "Exemple 1". It is disposed on every
        ' exit path below.
        Dim xInpBox As New InputBox()
        xInpBox.Text = code_formul
        xInpBox.Lbl.Text = titre
        xInpBox.Txt.Text = proposition
        xInpBox.ShowDialog()
        xInpBox.Txt.Focus()
        Dim resultat As String = String.Empty
        resultat = xInpBox.Txt.Text
        ' Only an empty name confirmed with OK reports an error. Cancel leaves quietly, and any
        ' other non-empty result goes on to create the project.
        If String.IsNullOrEmpty(resultat) And xInpBox.DialogResult = Windows.Forms.DialogResult.OK Then
            Dim msg As String = String.Empty
            msg = "Aucun nom de répertoire de sauvegarde n'a été indiqué. Aucune sauvegarde n'a été effectuée."
            MessageBox.Show("Erreur:" + Environment.NewLine + msg, code_formul, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            xInpBox.Dispose()
            Exit Sub
        ElseIf xInpBox.DialogResult = Windows.Forms.DialogResult.Cancel Then
            xInpBox.Dispose()
            Exit Sub
        End If
        xInpBox.Dispose()
        ' Trim only strips the listed characters at both ends. For example, " _Essai 2;" becomes
        ' "Essai 2", while characters inside the name are kept.
        resultat = resultat.Trim(CChar(" "), CChar(","), CChar(";"), CChar("_"), CChar(":"))
        ' The name is stored without a folder or extension. Saving builds a full path when
        ' FileName is empty or has no folder.
        Aff.FileName = resultat
        ' The title shows the bare project name. Mise_a_zero_generale then resets the calculation
        ' data for the new project.
        Me.Text = "Laboratoire béton  :  [ " & resultat & " ]"
        Call Mise_a_zero_generale()
    End Sub 'NouveauProjet_Click
    Private Sub OuvrirFichierExistant(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOuvrir.Click
        Dim openFileDialog As New OpenFileDialog
        Try
            With openFileDialog
                ' An empty msgData falls back to the Documents folder. Unlike the Save As dialog,
                ' the folder is not checked for existence here.
                If Aff.msgData <> String.Empty Then
                    .InitialDirectory = Aff.msgData
                Else
                    .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                End If
                .FileName = ""
                .CheckFileExists = True
                .CheckPathExists = True
                .DefaultExt = "txt"
                .DereferenceLinks = True
                .Title = "Ouvrir le projet"
                .FilterIndex = 1
                .Filter = "Fichiers textes (*.txt)|*.txt|Tous les fichiers (*.*)|*.*"
                .Multiselect = False
                ' RestoreDirectory puts the process current directory back after the dialog. Load,
                ' the save fallback and the note folder all build paths from that directory.
                .RestoreDirectory = True
                .ShowHelp = True
                .ShowReadOnly = False
                .ReadOnlyChecked = False
                If .ShowDialog(Me) = DialogResult.OK Then
                    If .FileName <> "" Then
                        ' A fresh project object replaces the shared Aff, and the general reset
                        ' runs before FileName is assigned. The data read next therefore starts
                        ' from a clean state.
                        Aff = New clsAffaire
                        Call Mise_a_zero_generale()
                        Aff.FileName = .FileName 'permet d'initialiser le chemin associé (Aff.msgRacine)
                        Dim retour_1 As String = Aff.FileName
                        Dim retour_2 As String = String.Empty
                        Dim Verif As Boolean = True
                        ' Lecture_chaine splits the chosen path in place. For example,
                        ' "C:\Data\Essai.txt" leaves retour_1 as "\Essai.txt", which appears in
                        ' the title, and retour_2 as "C:\Data", which is given to DeSerializeData.
                        Call Lecture_chaine(retour_1, retour_2, Verif)
                        If Verif Then
                            DeSerializeData(.FileName, retour_2, Verif)
                            If Not Verif Then
                                Me.Text = "Laboratoire béton : [ aucun fichier de données ]"
                                Windows.Forms.MessageBox.Show("Pb sur la deserialization du fichier Data", "Ouverture du fichier data: ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Else
                                Me.Text = "Laboratoire béton  :  [ " & retour_1 & " ]"
                                ' Formulation becomes available once data is loaded. Granular
                                ' composition stays off until a formulation has been run on this
                                ' data.
                                Me.MnuFormulation.Enabled = True
                                Me.MnuCompGranul.Enabled = False
                            End If
                        Else
                            Me.Text = "Laboratoire béton : [ aucun fichier de données ]"
                        End If
                    Else
                        Me.Text = "Labo Béton : [ aucun fichier de données ]"
                        Windows.Forms.MessageBox.Show("Aucun nom de fichier Data n'a été indiqué.", "Ouverture du fichier data: ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End With
        Catch ex As Exception
            Me.Text = "Laboratoire béton : [ aucun fichier de données ]"
            Windows.Forms.MessageBox.Show("Erreur lors de la lecture du fichier: " + Environment.NewLine + ex.Message + ex.StackTrace, "Ouverture de fichier data: " + Aff.FileName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub 'OuvrirFichierExistant
    Private Sub MnuEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEnregistrer.Click
        Try
            ' Only a project with no name is prompted for one. A name set by Nouveau skips this
            ' box and goes straight to the path building below.
            If Aff.FileName = String.Empty Then
                Dim titre As String = "Validez le nom de l'affaire"
                Dim code_formul As String = "Formulation béton"
                Dim proposition As String = "Exemple 1"
                Dim xInpBox As New InputBox()
                xInpBox.Text = code_formul
                xInpBox.Lbl.Text = titre
                xInpBox.ShowDialog()
                xInpBox.Txt.Focus()
                Dim resultat As String = String.Empty
                resultat = xInpBox.Txt.Text
                If String.IsNullOrEmpty(resultat) And xInpBox.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim msg As String = String.Empty
                    msg = "Aucun nom de répertoire de sauvegarde n'a été indiqué. Aucune sauvegarde n'a été effectuée."
                    MessageBox.Show("Erreur:" + Environment.NewLine + msg, code_formul, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    xInpBox.Dispose()
                    Exit Sub
                ElseIf xInpBox.DialogResult = Windows.Forms.DialogResult.Cancel Then
                    xInpBox.Dispose()
                    Exit Sub
                End If
                ' The same end-trimming as in NouveauProjet_Click is applied. A name reduced to
                ' nothing here still passes on as an empty FileName.
                resultat = resultat.Trim(CChar(" "), CChar(","), CChar(";"), CChar("_"), CChar(":"))
                Aff.FileName = resultat
                xInpBox.Dispose()
            End If
            ' A bare name, typed above or given by Nouveau, is saved as msgData\name.txt.
            If Aff.FileName.IndexOfAny({"\"c, "/"c}) < 0 Then
                Dim code_formul As String = "Formulation béton"
                ' A missing data folder is replaced by the current directory and stored back in
                ' Aff.msgData. The user is warned, and the save goes on.
                If Not My.Computer.FileSystem.DirectoryExists(Aff.msgData) Then
                    Aff.msgData = IO.Directory.GetCurrentDirectory.ToString
                    Dim msg2 As String = String.Empty
                    msg2 = "Aucun répertoire de données n'a été indiqué." + Environment.NewLine + "Les données seront sauvegardées dans le répertoire d'installation du logiciel:" + Environment.NewLine + IO.Directory.GetCurrentDirectory.ToString
                    MessageBox.Show("Erreur:" + Environment.NewLine + msg2, code_formul, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End If
                ' The notes folder is checked here too, although this path does not use it. A
                ' fallback stored in msgResult is what MnuFormulBeton_Click later finds in place.
                If Not My.Computer.FileSystem.DirectoryExists(Aff.msgResult) Then
                    Aff.msgResult = IO.Directory.GetCurrentDirectory.ToString
                    Dim msg2 As String = String.Empty
                    msg2 = "Aucun répertoire de stockage des notes de calcul n'a été indiqué." + Environment.NewLine + "Les notes de calcul seront sauvegardées dans le répertoire d'installation du logiciel:" + Environment.NewLine + IO.Directory.GetCurrentDirectory.ToString
                    MessageBox.Show("Erreur:" + Environment.NewLine + msg2, code_formul, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End If
                ' For example, with msgData "C:\Data" and the name "Essai", FileName becomes
                ' "C:\Data\Essai.txt". Since it now holds a separator, later saves skip this block
                ' and write to the same file.
                Aff.FileName = Aff.msgData + "\" + Aff.FileName + ".txt"
            End If

            ' Any exception from SerializeData is caught below, so the success message is shown
            ' only when serializing returned normally.
            Call SerializeData()
            MessageBox.Show("Sauvegarde réalisée ", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            MessageBox.Show("Erreur inattendue lors de la sauvegarde des données de calcul :" + Environment.NewLine + ex.Message + Environment.NewLine + ex.StackTrace, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub 'MnuEnregistrer_Click

    Private Sub EnregistrerSous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEnregistrerSous.Click
        Dim sfd As System.Windows.Forms.SaveFileDialog
        Try
            sfd = New System.Windows.Forms.SaveFileDialog
            sfd.Title = "Enregistrer le projet sous ..."
            ' The stored data folder is used only when it is set and exists. Otherwise the dialog
            ' opens in Documents.
            If Aff.msgData <> String.Empty Then
                If IO.Directory.Exists(Aff.msgData) Then
                    sfd.InitialDirectory = Aff.msgData
                Else
                    sfd.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                End If
            Else
                sfd.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            End If
            sfd.Filter = "Fichiers texte (*.txt)|*.txt|Tous les fichiers (*.*)|*.*"
            sfd.FilterIndex = 1
            ' This restores the current directory for the same reason as in the open dialog.
            sfd.RestoreDirectory = True
            Dim retour As DialogResult = sfd.ShowDialog()
            If retour = Windows.Forms.DialogResult.OK Then
                ' The full path from the dialog replaces FileName, so later Enregistrer saves go
                ' to this file without prompting. The window title is not changed here.
                Aff.FileName = sfd.FileName
                SerializeData()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur:" + Environment.NewLine + ex.Message + Environment.NewLine + ex.StackTrace, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Private Sub Quitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuQuitter.Click
        Me.Close()
    End Sub 'Quitter_Click
    '################   Onglet Exigence, Sable, Gravillon, Ciment ##########################
    Private Sub MnuExigence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuExigence.Click
        ' Each click makes a new instance. Repeated clicks therefore open several windows of the
        ' same form, each as an MDI child of this window.
        Dim ChildForm As New frmExigence
        ChildForm.MdiParent = Me
        ChildForm.Show()
    End Sub
    Private Sub MnuSable_Click(sender As Object, e As EventArgs) Handles MnuSable.Click
        Dim ChildForm As New frmSable
        ChildForm.MdiParent = Me
        ChildForm.Show()
    End Sub
    Private Sub MnuGravillon_Click(sender As Object, e As EventArgs) Handles MnuGravillon.Click
        Dim ChildForm As New frmGrav
        ChildForm.MdiParent = Me
        ChildForm.Show()
    End Sub
    Private Sub MnuCiment_Click(sender As Object, e As EventArgs) Handles MnuCiment.Click
        Dim ChildForm As New frmCiment_Fines
        ChildForm.MdiParent = Me
        ChildForm.Show()
    End Sub
    Private Sub MnuAdjuvant_Click(sender As Object, e As EventArgs) Handles MnuAdjuvant.Click
        Dim ChildForm As New frmAdjuvant
        ChildForm.MdiParent = Me
        ChildForm.Show()
    End Sub
    '################## Menu formulation: Formulation / Granulaire == Results Calcul #################
    Private Sub MnuFormulBeton_Click(sender As Object, e As EventArgs) Handles MnuFormulBeton.Click
        Dim Verif As Boolean = True
        Dim NomficNotedeCalcul As String
        Dim sw As New IO.StringWriter
        ' The writer fills the in-memory StringWriter. After Generate, sw holds the whole RTF text
        ' that is written to the note file.
        Dim rtf As New RtfAnsiTextWriter(sw, New Font(FontFamily.GenericSerif, 12, FontStyle.Regular))
        ' The menu is turned off before any check. If a check or the calculation fails, granular
        ' composition stays unavailable until a formulation succeeds.
        Me.MnuCompGranul.Enabled = False
        Try
            ' Verif must be True before this call, because Coherence_donnees can only set it to
            ' False.
            Call Coherence_donnees(Verif)
            If Not Verif Then
                Exit Sub
            End If
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Erreur lors de lecture des données " + Environment.NewLine + ex.Message + Environment.NewLine + ex.StackTrace, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try
        Try
            ' Warnings are cleared before each run. The Count test after writing then reflects
            ' this calculation only.
            Aff.msg_Avertiss.Clear()
            Call Calcul.Formulation(rtf, Verif)
            If Not Verif Then
                Exit Sub
            End If
            Me.MnuCompGranul.Enabled = True
            ' The name carries the current date and time, passed through Mise_en_Forme_date, so
            ' successive runs write separate note files as long as that text differs.
            NomficNotedeCalcul = "Formulation_beton_" + Mise_en_Forme_date(CStr(DateTime.Now)) + ".rtf"
            ' If the configured notes folder does not exist, the note goes to the Note_de_calcul
            ' folder created at load, and the user is asked to fix the setting.
            If IO.Directory.Exists(Aff.msgResult) Then
                Fichier_NotedeCalcul = Aff.msgResult + "\" + NomficNotedeCalcul
            Else
                Fichier_NotedeCalcul = System.IO.Directory.GetCurrentDirectory.ToString + "\Note_de_calcul\" + NomficNotedeCalcul
                MessageBox.Show("Attention ! Veuillez modifier le répertoire de sauvegarde de vos notes de calcul, celui actuellement référencé ne convient pas" + Environment.NewLine + "Veuillez vous rendre dans le formulaire de configuration pour le modifier", "Menu FormulBeton", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

            rtf.Generate()
            Dim docRtf As String = sw.ToString()
            ' WriteAllText creates the file or replaces an existing one with the same name.
            IO.File.WriteAllText(Fichier_NotedeCalcul, docRtf)
            If Aff.msg_Avertiss.Count = 0 Then
                MessageBox.Show("Calcul terminé !", "Labo Béton", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Calcul terminé !" + Environment.NewLine + "Attention: voir les avertissements.", "Labo béton", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Erreur lors de l'édition de la note de calcul " + Environment.NewLine + ex.Message + Environment.NewLine + ex.StackTrace, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try
        Try
            ' The setting 1 uses the built-in frmEdit viewer, 2 WordPad and 3 Word. Any other
            ' value writes the note but shows nothing.
            Select Case Aff.Editeur
                Case 1
                    Dim frmEdit_child As New Editeur.frmEdit
                    frmEdit_child.Affichage_frmEdit(Fichier_NotedeCalcul)
                Case 2
                    Dim Result As Microsoft.Win32.RegistryKey
                    ' The registry key under ClassesRoot is only checked for presence before
                    ' launching. A missing key stops here with a warning, after the note has
                    ' already been saved.
                    Result = My.Computer.Registry.ClassesRoot.OpenSubKey("wordpad.exe")
                    If Result Is Nothing Then
                        MessageBox.Show("WordPad inaccessible!" + Environment.NewLine + "Impossible d'afficher la note de calcul", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                    Dim currentdir As String = My.Application.Info.DirectoryPath
                    Dim starinfo As New System.Diagnostics.ProcessStartInfo("wordpad.exe")
                    starinfo.WindowStyle = ProcessWindowStyle.Normal
                    starinfo.Arguments = Fichier_NotedeCalcul
                    System.Diagnostics.Process.Start(starinfo.Arguments)
                Case 3
                    Dim Result As Microsoft.Win32.RegistryKey
                    ' The same presence check as for WordPad, made with the Word application key.
                    Result = My.Computer.Registry.ClassesRoot.OpenSubKey("word.application")
                    If Result Is Nothing Then
                        MessageBox.Show("Word inaccessible!" + Environment.NewLine + "Impossible d'afficher la note de calcul", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                    Dim currentdir As String = My.Application.Info.DirectoryPath
                    Dim starinfo As New System.Diagnostics.ProcessStartInfo("word.exe")
                    starinfo.WindowStyle = ProcessWindowStyle.Normal
                    starinfo.Arguments = Fichier_NotedeCalcul
                    System.Diagnostics.Process.Start(starinfo.Arguments)
            End Select
        Catch ex As Exception
            Dim msg As String = "Impossible d'afficher la note de calcul" + Environment.NewLine + "Exception: " + ex.Message + Environment.NewLine + ex.StackTrace
            MessageBox.Show(msg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub MnuCompGranul_Click(sender As Object, e As EventArgs) Handles MnuCompGranul.Click
        Dim Verif As Boolean = True
        Try
            ' The first sand and gravel shares are filled in by the formulation, so a zero value
            ' means, as the message says, that formulation has not been run on this data.
            If (Sable(0).S_Vs = 0 OrElse Gravillon(0).G_Vg = 0) Then
                MessageBox.Show("Erreur de données : % de sable et/ou % de gravillon nul." + Environment.NewLine + "Vérifiez que vous avez bien lancé la formulation", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            Call Coherence_donnees(Verif)
            If Not Verif Then
                Exit Sub
            End If
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Erreur lors de lecture des données " + Environment.NewLine + ex.Message + Environment.NewLine + ex.StackTrace, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try
        ' The coherence check runs before the skeleton calculation, and the result form opens only
        ' if that calculation leaves Verif True.
        Call Calcul.Squelette_Granulaire(Verif) 'Verif est en ByRef
        If Not Verif Then
            Exit Sub
        End If
        Dim ChildForm As New frmCompGranul
        ChildForm.MdiParent = Me
        ChildForm.Show()
    End Sub
    Private Sub MnuCalculatrice_Click(sender As Object, e As EventArgs) Handles MnuCalculatrice.Click
        Try
            Dim info_calc As New System.Diagnostics.ProcessStartInfo("calc.exe")
            System.Diagnostics.Process.Start(info_calc)
            info_calc.WindowStyle = ProcessWindowStyle.Normal
        Catch ex As Exception
            Dim msg As String = "Erreur lors du chargement de la calculatrice Windows" + Environment.NewLine + "Exception: " + Environment.NewLine + ex.Message + Environment.NewLine + ex.StackTrace
            MessageBox.Show(msg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub MnuEnvironnement_Click(sender As Object, e As EventArgs) Handles MnuEnvironnement.Click
        ' Clearing the local variable does not close the form. It stays open as an MDI child of
        ' this window.
        Dim child As New frmEnrobage
        child.MdiParent = Me
        child.Show()
        child = Nothing
    End Sub
    Private Sub MnuConfiguration_Click(sender As Object, e As EventArgs) Handles MnuConfiguration.Click
        ' The configuration form is opened like the other child forms. Each click creates a new
        ' instance.
        Dim child As New frmConfig
        child.MdiParent = Me
        child.Show()
        child = Nothing
    End Sub

    Private Sub MnuFichierAide_Click(sender As Object, e As EventArgs) Handles MnuFichierAide.Click
        Try
            'Rechercher dans la base de registre le lien vers acrobat reader
            'Marche aussi pour Sumatra ou autre Foxit Reader
            'Ouvrir un doc PDF
            'Attention !!! Pb si sous 64bits
            Dim Result As String = If(CStr(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\.pdf\OpenWithList", "C", "")), "")
            ' GetValue returns Nothing when the key is missing, replaced here by an empty string,
            ' since the manual is opened through the .pdf association and the key is not used.
            Dim currentdir As String = My.Application.Info.DirectoryPath
            Dim starinfo As New System.Diagnostics.ProcessStartInfo(Result)
            starinfo.WindowStyle = ProcessWindowStyle.Normal
            ' The manual is looked for in the executable folder from
            ' My.Application.Info.DirectoryPath, while the other files in this window use the
            ' current directory.
            starinfo.Arguments = currentdir + "\LaboBeton_Notice.pdf"
            System.Diagnostics.Process.Start(starinfo.Arguments)
        Catch ex As Exception
            Dim msg As String = String.Empty
            msg = "Impossible d'afficher le manuel d'utilisation" + Environment.NewLine + "Exception: " + Environment.NewLine + ex.Message + Environment.NewLine + ex.StackTrace
            MessageBox.Show(msg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub MnuApropos_Click(sender As Object, e As EventArgs) Handles MnuApropos.Click
        ' The splash form is reused as an About window, shown as an MDI child.
        Dim ChildForm As New frmSplash
        ChildForm.MdiParent = Me
        ChildForm.Show()
    End Sub
    '############### Méthodes ##################
    Private Sub Lecture_chaine(ByRef Chemin As String, ByRef Racine As String, ByRef Verif As Boolean)
        Try
            ' The same end-trimming as for project names is applied. Path characters such as "\"
            ' and the drive letter are not in the set, so a full path keeps its shape.
            Chemin = Chemin.Trim(CChar(" "), CChar(","), CChar(";"), CChar("_"), CChar(":"))
            ' The path is split at its last backslash or slash (Mono's dialogs give "/"), so the
            ' folder keeps no trailing separator and the file part keeps its leading one. For
            ' example, "C:\Projets\Essai.txt" gives Racine "C:\Projets" and Chemin "\Essai.txt". A
            ' path with no separator makes Substring throw, and Verif becomes False.
            Dim sep As Integer = Chemin.LastIndexOfAny({"\"c, "/"c})
            Racine = Chemin.Substring(0, sep)
            Chemin = Chemin.Substring(sep, Chemin.Length - sep)
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la lecture du la chaine " + Chemin.ToString + Environment.NewLine + ex.Message + ex.StackTrace, "Module Lecture_Chaine", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Verif = False
        End Try
    End Sub
    ''' <summary>
    ''' This check can only set Verif to False and never back to True, so callers must pass it in as
    ''' True. Both callers here do. Msg is shown only when a rule failed.
    ''' </summary>
    Private Sub Coherence_donnees(ByRef Verif As Boolean)
        Dim Msg As String = String.Empty
        Dim leBeton As clsBeton = General.Beton
        '######cas Formulation aux fines
        If leBeton.Formulation = enum_Formul.Aux_Fines Then
            If leBeton.Slump = enum_Slump.S4_Durcissement And leBeton.Plastifiant = False Then
                Msg = "Vous avez oublié de spécifier les caractéristiques du plastifiant alors que votre ouvrabilité est classée S4. Renseigner le formulaire Adjuvant." + Environment.NewLine
                Verif = False
            End If
        End If
        ' Only the local reference is dropped. The shared General.Beton object is left unchanged.
        leBeton = Nothing
        If Not Verif Then
            MessageBox.Show(Msg, "Module de vérification de cohérence des données", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
End Class
