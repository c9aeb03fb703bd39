''' <summary>
''' Shows one help page in a WebBrowser control, with the window sized from Aff.Aide_Largeur and
''' Aff.Aide_Hauteur. On load, the numeric Aff.FichierAide is mapped to an .mht file name. That file
''' is looked up in an "Aide" folder under the current working directory, and the browser navigates
''' to it. If the file does not exist, a message is shown and the form closes itself. Values with no
''' matching Case fall back to NoAide.mht.
''' </summary>
Public Class frmAide
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The caller sets the window size in Aff before showing the form; the page is loaded only
        ' after the resize.
        Me.Width = Aff.Aide_Largeur
        Me.Height = Aff.Aide_Hauteur
        Call setupBrowser2()
    End Sub

    Private Sub setupBrowser2()

        ' Dropping a file onto the control would navigate away from the help page, so drops are
        ' refused.
        WebBrowser1.AllowWebBrowserDrop = False

        ' This name is kept whenever Aff.FichierAide matches no Case, for example 0 or 39. It is
        ' then subject to the same existence check as any other page.
        Dim NomFichierAide As String = "NoAide.mht"

        ' The caller must set Aff.FichierAide before the form loads. Each value from 1 to 38
        ' selects exactly one page.
        Select Case Aff.FichierAide
            Case 1 : NomFichierAide = "Sable_Gravillon_Production.mht"
            Case 2 : NomFichierAide = "Exigence_Ouvrabilite.mht"
            Case 3 : NomFichierAide = "Exigence_Humidite.mht"
            Case 4 : NomFichierAide = "Sable_Humidite.mht"
            Case 5 : NomFichierAide = "Sable_Densite.mht"
            Case 6 : NomFichierAide = "Gravillon_Humidite.mht"
            Case 7 : NomFichierAide = "Gravillon_Densite.mht"
            Case 8 : NomFichierAide = "Exigence_CoefMajoration.mht"
            Case 9 : NomFichierAide = "Exigence_Fck28.mht"
            Case 10 : NomFichierAide = "Config_BetonFormulation.mht"
            Case 11 : NomFichierAide = "Exigence_ModeFabrication.mht"
            Case 12 : NomFichierAide = "Exigence_Vibration.mht"
            Case 13 : NomFichierAide = "Ciment_ClasseVrai.mht"
            Case 14 : NomFichierAide = "Ciment_Densite.mht"
            Case 15 : NomFichierAide = "Config_FormulationCompacite.mht"
            Case 16 : NomFichierAide = "Sable_Tamis.mht"
            Case 17 : NomFichierAide = "Exigence_Transport.mht"
            Case 18 : NomFichierAide = "Exigence_Temperature.mht"
            Case 19 : NomFichierAide = "Outils_Classe_Exposition.mht"
            Case 20 : NomFichierAide = "Ciment_Qualite.mht"
            Case 21 : NomFichierAide = "Ciment_Addition.mht"
            Case 22 : NomFichierAide = "Exigence_EN206.mht"
            Case 23 : NomFichierAide = "Exigence_MajorationPateaCiment.mht"
            Case 24 : NomFichierAide = "Exigence_TabKdg.mht"
            Case 25 : NomFichierAide = "Gravillon_CoefGranulaire.mht"
            Case 26 : NomFichierAide = "Sable_Fines.mht"
            Case 27 : NomFichierAide = "Config_FormulationBaronOllivier.mht"
            Case 28 : NomFichierAide = "Adjuvant_Plastifiant_Minoration.mht"
            Case 29 : NomFichierAide = "Adjuvant_Plastifiant_Dosage.mht"
            Case 30 : NomFichierAide = "Sable_CoefAbsorption.mht"
            Case 31 : NomFichierAide = "Gravillon_CoefAbsorption.mht"
            Case 32 : NomFichierAide = "Config_CimentAddition_Densite.mht"
            Case 33 : NomFichierAide = "Exigence_CorrectionYA.mht"
            Case 34 : NomFichierAide = "Adjuvant_Plastifiant_MajorationFines.mht"
            Case 35 : NomFichierAide = "Ciment_Addition_ComplementFines.mht"
            Case 36 : NomFichierAide = "Sable_Correcteur.mht"
            Case 37 : NomFichierAide = "Exigence_TabE.mht"
            Case 38 : NomFichierAide = "Ciment_Addition_MasseImposee.mht"
        End Select

        ' The path is resolved against whatever directory is current when the form loads, not the
        ' executable's folder. FileInfo turns it into a full path for the existence check and the
        ' Uri.
        Dim info3 As New IO.FileInfo(System.IO.Directory.GetCurrentDirectory.ToString & "\Aide\" & NomFichierAide)

        DisplayHTMLDoc(info3.FullName)

    End Sub

    Private Sub DisplayHTMLDoc(ByVal path As String)
        ' The guard skips all work, including the not-found message, when given an empty path.
        If Not path = String.Empty Then
            Try
                If IO.File.Exists(path) Then
                    ' A Uri built from an absolute local path becomes a file: URI, which the
                    ' WebBrowser loads directly.
                    WebBrowser1.Url = New Uri(path)
                Else
                    MessageBox.Show("Désolé, fichier d'aide introuvable à l'adresse suivante: " & path & ".",
                                    "Fichier d'aide", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Close is reached from inside the Load handler, so the form is dismissed
                    ' before it is ever usable.
                    Me.Close()
                End If

            Catch ex As ApplicationException
                ' Only ApplicationException is handled here; any other exception type propagates
                ' to the caller. On this path the form stays open with an empty browser.
                MessageBox.Show("L'erreur suivante s'est produite lors de l'accès au fichier d'aide: " _
                                & ex.Message & Environment.NewLine & ex.StackTrace, _
                                "Fichier d'aide", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End If

    End Sub

End Class
