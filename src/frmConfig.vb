' Configuration dialog that loads, checks, shows and saves program settings kept in the shared Aff
' state. On load it hides the Word option when no Word.Application class key exists, shows the
' WordPad option only when a WordPad executable is found, and either reads cfg_LaboBeton.ini from
' the current directory (no project open) or titles the form with the open project's name. It then
' makes the data and calculation-note folders point to existing directories before Affichage fills
' the controls. OK and Save both copy the controls into Aff through Lecture, and Save also writes
' the ini file. Each read or write step passes a Boolean flag that starts True, and False
' afterwards is treated as failure.
Imports System.IO
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    Private Sub frmConfig_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing


    End Sub

    ''' <summary>
    ''' Order matters: the folder checks run after the settings are obtained, so they check the
    ''' values just loaded, and Affichage runs last so the controls show any corrected path. An
    ''' exception anywhere stops the sequence, so Affichage is skipped and the form keeps its
    ''' designer values.
    ''' </summary>
    Private Sub frmConfig_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim _err As Boolean

        _err = True

        Try
            Dim cfg_ini As String
            Dim key As Microsoft.Win32.RegistryKey
            ' The presence of the HKEY_CLASSES_ROOT class key is the test for Word. The key is
            ' closed at once when found, and the Word button is only hidden here, never made
            ' visible.
            key = My.Computer.Registry.ClassesRoot.OpenSubKey("Word.Application")
            ' test de la présence du logiciel Word
            If IsNothing(key) Then
                RbtnWord.Visible = False
            Else
                key.Close()
            End If

            If IsWordPadInstalled() Then
                RbtnWordPad.Visible = True
            Else
                RbtnWordPad.Visible = False
            End If

            If Aff.FileName = String.Empty Then
                ' pas de fichier projet en cours
                cfg_ini = Directory.GetCurrentDirectory.ToString & "\cfg_LaboBeton.ini"
                Me.Text = "Configuration du logiciel : [ Aucun projet en cours ]"
                ' When the read leaves _err False, Initialisation loads defaults so the form still
                ' opens, and the user is told why.
                Lecture_fichier_Ini(cfg_ini, _err)
                If Not _err Then
                    Initialisation()
                    MessageBox.Show("Affichage du formulaire Configuration avec les valeurs par défaut, en raison de l'erreur ci-avant.", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                ' chargement de la configuration liée à un projet spécifique
                Dim racine As String = String.Empty
                Dim nomProjet As String = String.Empty
                ' Only nomProjet is used after this call, for the title; no ini file is read in
                ' this branch.
                Lecture_chaine_Racine(Aff.FileName, racine, nomProjet, _err)
                Me.Text = "Configuration du logiciel : [ " & nomProjet.ToString & " ]"
            End If

            ' Vérifier que les rép. des fichiers data et results existent 

            If Aff.i_data = 1 And Not Aff.msgData = Directory.GetCurrentDirectory.ToString & "\Data" Then
                Aff.msgData = Directory.GetCurrentDirectory.ToString & "\Data"
                MessageBox.Show("L'adresse du répertoire par défaut du fichier de données a été modifiée." + Environment.NewLine + _
                                "Voir ci-dessous la nouvelle adresse.", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If Not My.Computer.FileSystem.DirectoryExists(Aff.msgData) Then
                    Aff.i_data = 1
                    Aff.msgData = Directory.GetCurrentDirectory.ToString & "\Data"
                    MessageBox.Show("L'adresse du répertoire du fichier de données n'est pas accessible ou n'existe pas." + Environment.NewLine + _
                    "Provisoirement, le fichier de données sera sauvegardé dans le répertoire suivant :" + Environment.NewLine + _
                    Aff.msgData.ToString, Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

            ' Same rule as for data, with the Note_de_calcul subfolder of the current directory as
            ' the default results folder.
            If Aff.i_result = 1 And Not Aff.msgResult = Directory.GetCurrentDirectory.ToString & "\Note_de_calcul" Then
                Aff.msgResult = Directory.GetCurrentDirectory.ToString & "\Note_de_calcul"
                MessageBox.Show("L'adresse du répertoire par défaut des notes de calcul a été modifiée." + Environment.NewLine + _
                                "Voir ci-dessous la nouvelle adresse.", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If Not My.Computer.FileSystem.DirectoryExists(Aff.msgResult) Then
                    Aff.i_result = 1
                    Aff.msgResult = Directory.GetCurrentDirectory.ToString & "\Note_de_calcul"
                    MessageBox.Show("L'adresse du répertoire de la note de calcul n'est pas accessible ou n'existe pas." + Environment.NewLine + _
                    "Provisoirement, la note de calcul sera sauvegardé dans le répertoire suivant :" + Environment.NewLine + _
                    Aff.msgResult.ToString, Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

            Affichage()
        Catch ex As Exception
            ' Message and stack trace are both shown so the failing step can be found from the
            ' dialog.
            MessageBox.Show("Erreur lors de la lecture du fichier de configuration: " & Environment.NewLine & _
                            ex.Message & ex.StackTrace, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' True when either wordpad.exe under Program Files or write.exe in the system folder exists;
    ''' no registry check is made.
    ''' </summary>
    Public Function IsWordPadInstalled() As Boolean
        ' Vérifiez si WordPad existe dans les chemins d'accès standards
        Dim wordPadPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
        Dim wordPadExe As String = Path.Combine(wordPadPath, "Windows NT\Accessories\wordpad.exe")

        Dim windowsPath As String = Environment.GetFolderPath(Environment.SpecialFolder.System)
        Dim writeExe As String = Path.Combine(windowsPath, "write.exe")

        ' Renvoie True si l'un des fichiers existe
        Return File.Exists(wordPadExe) OrElse File.Exists(writeExe)
    End Function

    ''' <summary>
    ''' Leaves without calling Lecture, so edits made in the form are not copied into Aff.
    ''' </summary>
    Private Sub BtnQuit_Click(sender As Object, e As EventArgs) Handles BtnQuit.Click
        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        ' cette routine télécharge les données du formulaire dans le module Général
        Dim _err As Boolean = True
        Dim msgErr As String = String.Empty

        ' Lecture copies the controls into Aff and fills msgErr with the reason on failure; the
        ' form then stays open so the user can correct the input.
        Lecture(_err, msgErr)
        ' la lecture des données est effectuée même si on ne les utilise pas immédiatement afin de les enregistrer dans le fichier de configuration
        If Not _err Then
            MessageBox.Show("Erreur dans la lecture des données du formulaire Configuration :" & Environment.NewLine & msgErr, _
            "Module de lecture des données du formulaire Configuration", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub BtnSauvegarde_Click(sender As Object, e As EventArgs) Handles BtnSauvegarde.Click

        Dim _err As Boolean = True
        Dim msgErr As String = String.Empty
        ' The save target is always the ini in the current directory, even when a project is open.
        Dim cfg_ini As String = Directory.GetCurrentDirectory.ToString & "\cfg_LaboBeton.ini"

        Lecture(_err, msgErr)
        ' la lecture des données est effectuée même si on ne les utilise pas immédiatement afin de les enregistrer dans le fichier de configuration
        If Not _err Then
            MessageBox.Show("Erreur dans la lecture des données du formulaire Configuration :" & Environment.NewLine & msgErr, _
            "Module de lecture des données du formulaire Configuration", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The success message is shown only when both the form read and the file write leave _err
        ' True.
        Ecriture_fichier_Cfg_Ini(cfg_ini, _err)
        If Not _err Then
            Exit Sub
        End If

        MessageBox.Show("Fichier de configuration modifié avec succés.", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


    Private Sub BtnReinit_Click(sender As Object, e As EventArgs) Handles BtnReinit.Click
        Dim defResp As DialogResult
        defResp = MessageBox.Show("Attention, vous allez modifier vos préférences !!!!" & Environment.NewLine & _
                                  "Voulez-vous continuer?", "Labo béton : formulaire configuration", _
                                  MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

        If defResp = DialogResult.Yes Then
            ' This pauses only when a debugger is attached. Otherwise the confirmation leads
            ' straight to reset and redisplay.
            If System.Diagnostics.Debugger.IsAttached Then
                System.Diagnostics.Debugger.Break()
            End If
            ' Initialisation restores the default values and Affichage pushes them into the
            ' controls; nothing is written to disk until Save is used.
            Initialisation()
            Affichage()
        End If

    End Sub

End Class
