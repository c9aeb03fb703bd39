''' <summary>
''' Edits the exposure classes, the EN 206 reference and the OuvrageBP flag held in the shared Beton
''' object, and shows the limit values computed from them. On load, Affichage copies Beton's flags
''' into the radio buttons and check boxes. Lecture_Formulaire copies them back and validates them.
''' The calculate and OK buttons both run it before Calcul_ValeursLimitesBeton and stop as soon as
''' Verif turns False. Calculate then writes the results into TxtAffichage, while OK closes the
''' form. Beton is written before the calculation runs, so a failed check leaves the form's choices
''' already stored in it.
''' </summary>
Public Class frmEnrobage

    Private Sub frmEnrobage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Affichage()
    End Sub

    Private Sub frmEnrobage_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Affichage()
        With Beton
            ' Only the values 1 and 2 check a button. Any other value, such as 0, leaves both
            ' unchecked; if the user then checks neither, Lecture_Formulaire keeps that value and
            ' reports it when it is 0.
            Select Case .EN206
                Case 1
                    RbtnEN206_2004.Checked = True

                Case 2
                    RbtnEN206_2022.Checked = True

            End Select

            ' Setting ChkbX0 raises its CheckedChanged handler, which disables all five class
            ' groups, and none of the individual class flags are then shown, whatever they hold.
            If .X0_ClassExpo = True Then
                ChkbX0.Checked = True
            Else
                '----------------------- Classe d'exposition
                If .XC1 = True Then
                    RbtnXc1.Checked = True
                End If

                If .XC2 = True Then
                    RbtnXc2.Checked = True
                End If

                If .XC3 = True Then
                    RbtnXc3.Checked = True
                End If

                If .XC4 = True Then
                    RbtnXc4.Checked = True
                End If

                If .XD1 = True Then
                    RbtnXd1.Checked = True
                End If
                If .XD2 = True Then
                    RbtnXd2.Checked = True
                End If
                If .XD3 = True Then
                    RbtnXd3.Checked = True
                End If

                If .XS1 = True Then
                    RbtnXs1.Checked = True
                End If
                If .XS2 = True Then
                    RbtnXs2.Checked = True
                End If
                If .XS3 = True Then
                    RbtnXs3.Checked = True
                End If


                If .XF1 = True Then
                    RbtnXf1.Checked = True
                End If
                If .XF2 = True Then
                    RbtnXf2.Checked = True
                End If
                If .XF3 = True Then
                    RbtnXf3.Checked = True
                End If
                If .XF4 = True Then
                    RbtnXf4.Checked = True
                End If

                If .XA1 = True Then
                    RbtnXa1.Checked = True
                End If
                If .XA2 = True Then
                    RbtnXa2.Checked = True
                End If
                If .XA3 = True Then
                    RbtnXa3.Checked = True
                End If


                ' Sulfates is shown only when X0 is off, which matches Lecture_Formulaire writing
                ' it only in that same branch.
                If .Sulfates = True Then
                    ChkbSulfate.Checked = True
                End If
            End If

            ' OuvrageBP is shown independently of the X0 choice, as it is read back.
            If .OuvrageBP = True Then
                ChkbOuvrageBP.Checked = True
            End If
        End With
    End Sub

    Private Sub BtnCalcul_Click(sender As Object, e As EventArgs) Handles BtnCalcul.Click
        ' Verif starts True and is only ever cleared. Each step is followed by a check, so nothing
        ' later runs on input that was rejected.
        Dim Verif As Boolean = True
        Try
            Lecture_Formulaire(Verif)
            If Verif = False Then Exit Sub

            ' The 20 is passed through unchanged. If Verif comes back False, no beep sounds and no
            ' result is displayed.
            Call Calcul_ValeursLimitesBeton(Verif, 20)
            If Verif = False Then Exit Sub

            My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Beep)

            Call Affichage_Resultat()

        Catch Exp As Exception
            ' Any exception from reading, calculating or displaying lands here with its stack
            ' trace, and the form stays open.
            MessageBox.Show("Erreur: " & Environment.NewLine & Exp.Message & Environment.NewLine & Exp.StackTrace,
                            "Calcul valeurs limites classes d'exposition",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Affichage_Resultat()
        Dim Txt As String = String.Empty
        ' The StringWriter and the font are both disposed when the Using block ends, so the RTF
        ' writer built on them must not outlive this method.
        Using Str As IO.StringWriter = New IO.StringWriter(), Fnt As New Font(FontFamily.GenericSerif, 12.0F, FontStyle.Regular)
            Dim TextWriter As New To_Rtf.RtfAnsiTextWriter(Str, Fnt)

            ' The text box receives Txt as it stands after this call, replacing whatever it showed
            ' before.
            Call Affichage_Exigences_EN206_1(Txt, TextWriter)

            TxtAffichage.Text = Txt
        End Using

    End Sub

    ''' <summary>
    ''' Unchecking every class button before disabling the groups keeps X0 exclusive of all other
    ''' classes. Unchecking X0 re-enables the groups but restores no earlier choice.
    ''' </summary>
    Private Sub ChkbX0_CheckedChanged(sender As Object, e As EventArgs) Handles ChkbX0.CheckedChanged
        If ChkbX0.Checked = True Then
            RbtnXc1.Checked = False
            RbtnXc2.Checked = False
            RbtnXc3.Checked = False
            RbtnXc4.Checked = False

            RbtnXd1.Checked = False
            RbtnXd2.Checked = False
            RbtnXd3.Checked = False

            RbtnXs1.Checked = False
            RbtnXs2.Checked = False
            RbtnXs3.Checked = False

            RbtnXf1.Checked = False
            RbtnXf2.Checked = False
            RbtnXf3.Checked = False
            RbtnXf4.Checked = False

            RbtnXa1.Checked = False
            RbtnXa2.Checked = False
            RbtnXa3.Checked = False

            GbCarbo.Enabled = False
            GBChimique.Enabled = False
            GbChlorure.Enabled = False
            GbGel.Enabled = False
            GbMer.Enabled = False
        Else
            GbCarbo.Enabled = True
            GBChimique.Enabled = True
            GbChlorure.Enabled = True
            GbGel.Enabled = True
            GbMer.Enabled = True
        End If
    End Sub

    Private Sub BtnHlpEnrobageProjet_Click(sender As Object, e As EventArgs) Handles BtnHlpEnrobageProjet.Click
        Dim FrmDocument As New frmAide
        ' The value is stored in Aff.FichierAide before the help form is shown, so it is already
        ' in place when frmAide starts.
        Aff.FichierAide = 19
        FrmDocument.Show()
    End Sub

    Private Sub Lecture_Formulaire(ByRef Verif As Boolean)
        With Beton
            ' Classe records whether any exposure class was chosen. ChkbSulfate does not set it,
            ' so sulfates alone still fail the check at the end.
            Dim Classe As Boolean = False
            ' If neither reference button is checked, .EN206 keeps its earlier value, so the check
            ' below fails only when that value is 0.
            If RbtnEN206_2004.Checked = True Then
                .EN206 = 1
            End If
            If RbtnEN206_2022.Checked = True Then
                .EN206 = 2
            End If

            If ChkbOuvrageBP.Checked = True Then
                .OuvrageBP = True
            Else
                .OuvrageBP = False
            End If

            ' With X0 checked, the other class flags and Sulfates keep whatever Beton already
            ' held; only X0_ClassExpo changes.
            If ChkbX0.Checked = True Then
                .X0_ClassExpo = True
                Classe = True
            Else
                .X0_ClassExpo = False
                '----------------------- Classe d'exposition
                If RbtnXc1.Checked = True Then
                    .XC1 = True
                    Classe = True
                Else
                    .XC1 = False
                End If
                If RbtnXc2.Checked = True Then
                    .XC2 = True
                    Classe = True
                Else
                    .XC2 = False
                End If
                If RbtnXc3.Checked = True Then
                    .XC3 = True
                    Classe = True
                Else
                    .XC3 = False
                End If
                If RbtnXc4.Checked = True Then
                    .XC4 = True
                    Classe = True
                Else
                    .XC4 = False
                End If

                If RbtnXd1.Checked = True Then
                    .XD1 = True
                    Classe = True
                Else
                    .XD1 = False
                End If
                If RbtnXd2.Checked = True Then
                    .XD2 = True
                    Classe = True
                Else
                    .XD2 = False
                End If
                If RbtnXd3.Checked = True Then
                    .XD3 = True
                    Classe = True
                Else
                    .XD3 = False
                End If

                If RbtnXs1.Checked = True Then
                    .XS1 = True
                    Classe = True
                Else
                    .XS1 = False
                End If
                If RbtnXs2.Checked = True Then
                    .XS2 = True
                    Classe = True
                Else
                    .XS2 = False
                End If
                If RbtnXs3.Checked = True Then
                    .XS3 = True
                    Classe = True
                Else
                    .XS3 = False
                End If


                If RbtnXf1.Checked = True Then
                    .XF1 = True
                    Classe = True
                Else
                    .XF1 = False
                End If
                If RbtnXf2.Checked = True Then
                    .XF2 = True
                    Classe = True
                Else
                    .XF2 = False
                End If
                If RbtnXf3.Checked = True Then
                    .XF3 = True
                    Classe = True
                Else
                    .XF3 = False
                End If
                If RbtnXf4.Checked = True Then
                    .XF4 = True
                    Classe = True
                Else
                    .XF4 = False
                End If

                If RbtnXa1.Checked = True Then
                    .XA1 = True
                    Classe = True
                Else
                    .XA1 = False
                End If
                If RbtnXa2.Checked = True Then
                    .XA2 = True
                    Classe = True
                Else
                    .XA2 = False
                End If
                If RbtnXa3.Checked = True Then
                    .XA3 = True
                    Classe = True
                Else
                    .XA3 = False
                End If


                If ChkbSulfate.Checked = True Then
                    .Sulfates = True
                Else
                    .Sulfates = False
                End If
            End If
            ' Both checks run even when the first fails, so the user can get two messages in a
            ' row. Verif is never set back to True here.
            If .EN206 = 0 Then
                MessageBox.Show("La référence de prise en compte de la durabilité via l'EN206-1 n'a pas été indiquée !",
                            "Module lecture de données",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
                Verif = False
            End If

            If Classe = False Then
                MessageBox.Show("Aucune classe d'exposition n'a été cochée !",
                            "Module lecture de données",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
                Verif = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs the same read and calculate sequence as BtnCalcul, but on success it disposes the form
    ''' instead of showing results. On failure the form stays open, with Beton already updated from
    ''' the controls.
    ''' </summary>
    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        Dim Verif As Boolean = True
        Try
            Lecture_Formulaire(Verif)
            If Verif = False Then Exit Sub

            Call Calcul_ValeursLimitesBeton(Verif, 20)
            If Verif = False Then Exit Sub


            Dispose()
            Finalize()

        Catch Exp As Exception
            MessageBox.Show("Erreur: " & Environment.NewLine & Exp.Message & Environment.NewLine & Exp.StackTrace,
                            "Calcul valeurs limites classes d'exposition",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BtnAnnuler_Click(sender As Object, e As EventArgs) Handles BtnAnnuler.Click
        ' Closes without reading the controls. Values that an earlier calculate click wrote to
        ' Beton stay there.
        Dispose()
        Finalize()
    End Sub

    Private Sub BtnCeribFib_Click(sender As Object, e As EventArgs) Handles BtnCeribFib.Click
        Try
            Dim AcrobatKey As String
            ' GetValue returns Nothing when the key is missing, replaced here by an empty string; if
            ' the key exists without a value named C, it returns the supplied default. Either way the
            ' document is opened through the .pdf association.
            AcrobatKey = If(CStr(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\.pdf\OpenWithList", "C", "")), "")
            ' The manual is looked for next to the application's executable, under a fixed file
            ' name.
            Dim Rep As String = My.Application.Info.DirectoryPath
            Dim psi As ProcessStartInfo = New ProcessStartInfo(AcrobatKey)
            psi.WindowStyle = ProcessWindowStyle.Normal
            psi.Arguments = Rep & "\" & "Les Classes d'exposition CERIB FIB.pdf"
            Process.Start(psi.Arguments)
        Catch exp As Exception
            ' Missing files and launch failures end up here.
            Dim StrError As String = String.Empty
            StrError = "Impossible d'afficher le manuel d'utilisation" & Environment.NewLine &
                        "Exception: " & Environment.NewLine & exp.Message & Environment.NewLine & exp.StackTrace
            MessageBox.Show(StrError,
                                   Text,
                                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub BtnEffacer_Click(sender As Object, e As EventArgs) Handles BtnEffacer.Click
        ' Only the displayed results are cleared; Beton and the selected options are left as they
        ' are.
        TxtAffichage.Text = ""

    End Sub
End Class
