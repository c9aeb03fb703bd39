' Checks a concrete mix against EN206-1 durability rules, reads the sieve data of the sands and
' gravels, and then runs one of two mix-design methods. Formulation first runs up to three checks
' on Beton, each with a Yes/No dialog. It then writes the hypotheses to the RTF note and calls
' Lecture_Sable, then Lecture_Gravillon, and finally the method selected by Beton.Formulation.
' Verif is the shared failure flag: any refusal or read error sets it to False and ends the
' sequence early. The checks rewrite Beton's flags in place, so their order matters.
Imports To_Rtf

Partial Module Calcul

    ''' <summary>
    ''' Code in this method only ever sets Verif to False, so the caller must pass it in as True.
    ''' EN206 is treated as active when it is greater than 0.1. A No answer in any dialog stops the
    ''' method before anything is written to rtf.
    ''' </summary>
    Public Sub Formulation(ByRef rtf As RtfAnsiTextWriter, ByRef Verif As Boolean)
        Dim t2 As String = String.Empty
        Dim titre As String = String.Empty
        Dim SortieDialog As DialogResult
        With Beton
            ' This condition is true only when durability is active and every exposure-class flag,
            ' X0 included, is False. The mixed And/AndAlso chain still evaluates as one
            ' conjunction of all the Not terms.
            If .EN206 > 0.1 AndAlso
                 Not .X0_ClassExpo And Not .XC1 And Not .XC2 And Not .XC3 And Not .XC4 And Not .XD1 And Not .XD2 _
                 And Not .XD3 And Not .XS1 And Not .XS2 And Not .XS3 And Not .XF1 And Not .XF2 And Not .XF3 _
                 And Not .XF4 And Not .XA1 And Not .XA2 And Not .XA3 Then
                titre = "Prise en compte des conditions de durabilité de l'EN206-1: aucune classe d'exposition définie" & Environment.NewLine
                titre &= "La formulation sera établie sans prise en compte des conditions de durabilité imposées par l'EN206-1. "
                SortieDialog = MessageBox.Show(titre & Environment.NewLine &
                    "Souhaitez-vous continuer le calcul ?",
                    "Module général de formulation du béton",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If SortieDialog = DialogResult.No Then
                    Verif = False
                    Exit Sub
                End If
                ' Setting EN206 to 0 turns off durability for the rest of the run, so the X0 and
                ' Fck checks below are skipped. The change stays in Beton after this call.
                .EN206 = 0
            End If

            ' If the user accepts, X0 is replaced by XC1 in Beton itself. The mix is then treated
            ' as class XC1 from here on.
            If .EN206 > 0.1 AndAlso .X0_ClassExpo Then
                titre = "Prise en compte des conditions de durabilité de l'EN206-1 et ouvrage en béton précontraint :" &
                    Environment.NewLine
                titre &= "L'EN206-1 impose, en son article NA.4.1, le classement XC1 pour ce type d'ouvrage. "
                SortieDialog = MessageBox.Show(titre & Environment.NewLine &
                    "Souhaitez-vous continuer le calcul avec la classe d'exposition XC1 ?",
                    "Module général de formulation du béton",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If SortieDialog = DialogResult.No Then
                    Verif = False
                    Exit Sub
                End If
                .X0_ClassExpo = False
                .XC1 = True
            End If

            ' Example: Fck = 20, EN206_Cl = 25 and EN206 = 2 show "fck = 20 MPa … fck < 25 …
            ' (2022)". Any EN206 value other than 1 or 2, such as 1.5, shows an error and stops,
            ' because the edition label cannot be chosen.
            If .EN206 > 0.1 AndAlso .Fck < .EN206_Cl Then
                Select Case .EN206
                    Case 1 : t2 = "(2000)"
                    Case 2 : t2 = "(2022)"
                    Case Else
                        MessageBox.Show("Votre formulation demande la prise en compte des conditions de durabilité de " &
                        "l'EN206-1 sans préciser l'édition (2000 ou 2022)" & Environment.NewLine &
                        "Merci de bien vouloir préciser l'édition",
                        "Module général de formulation du béton",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Verif = False
                        Exit Sub
                End Select
                ' The "#0" format shows both strengths as whole numbers, without decimals.
                titre = "Résistance caractéristique du béton formulé : fck = " & .Fck.ToString("#0") & " MPa" &
                    Environment.NewLine & "Exigence de l'EN 206-1 : fck"
                titre &= " < " & .EN206_Cl.ToString("#0") &
                    " - Résistance caractéristique trop faible, béton non conforme à l'EN206-1 " & t2
                SortieDialog = MessageBox.Show(titre & Environment.NewLine &
                    "Souhaitez-vous continuer le calcul ?",
                    "Module général de formulation du béton",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If SortieDialog = DialogResult.No Then
                    Verif = False
                    Exit Sub
                End If
            End If

            ' Only the last entry is removed. With three sands listed and NbSable = 2, two remain,
            ' and Lecture_Sable processes at most items 0 and 1.
            If Beton.NbSable = 2 And
                Sable.Count > 2 Then Sable.RemoveAt(Sable.Count - 1) 'S'il y a plusieurs sables.
            ' The hypotheses are written before the aggregate data is read. If a later read fails,
            ' the note already contains this section.
            Ecriture_Hypothese_Note_de_calcul(rtf)
            Lecture_Sable(Verif)
            If Verif = False Then Exit Sub
            Lecture_Gravillon(Verif)
            If Verif = False Then Exit Sub

            ' Formulation values other than 1 or 2 run no method and leave Verif unchanged.
            Select Case .Formulation
                Case 1
                    Formulation_DreuxGorisse(rtf, Verif)
                Case 2
                    Formulation_BaronOllivier(rtf, Verif)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the sieve dictionaries of the first sand, and of the second one if present, from
    ''' the parallel lists Disponibilite_Tamis_Bool and Val_Tamisat_Refus. The j-th list entry is
    ''' paired with the j-th key of Disponibilite_Tamis. i records which sand is being processed,
    ''' for the error message. If Sable is empty, Item(0) throws while i is still 0.
    ''' </summary>
    Friend Sub Lecture_Sable(ByRef Verif As Boolean)
        Dim i As Integer = 0
        Try
            With Sable.Item(0)
                i = 1
                ' The rebuild happens only when exactly 23 availability flags exist. Otherwise
                ' this sand's dictionaries are left as they were.
                If .Disponibilite_Tamis_Bool.Count = 23 Then
                    'Interversion de la liste Disponibilite_Tamis selon le choix de l'utilisateur.
                    Dim listeTamis As Double() = New Double(23) {}
                    Dim j As Integer = -1
                    For Each tmp In .Disponibilite_Tamis : j += 1 : listeTamis(j) = tmp.Key : Next
                    .Disponibilite_Tamis.Clear()
                    For j = 0 To 22
                        .Disponibilite_Tamis(listeTamis(j)) = .Disponibilite_Tamis_Bool(j)
                    Next

                    ' The measurement mode picks which one of five dictionaries is refilled with
                    ' the 23 measured values, keyed by the same sieve sizes. The other four
                    ' dictionaries are not touched. A mode outside 0 to 4 writes none of them.
                    Select Case .Choix_mesureGranulo
                        Case 0
                            .Refus.Clear()
                            For j = 0 To 22
                                .Refus(listeTamis(j)) = .Val_Tamisat_Refus(j)
                            Next
                        Case 1
                            .RefusCumule_g.Clear()
                            For j = 0 To 22
                                .RefusCumule_g(listeTamis(j)) = .Val_Tamisat_Refus(j)
                            Next
                        Case 2
                            .RefusCumule_Pourcent.Clear()
                            For j = 0 To 22
                                .RefusCumule_Pourcent(listeTamis(j)) = .Val_Tamisat_Refus(j)
                            Next
                        Case 3
                            .TamisatCumule_g.Clear()
                            For j = 0 To 22
                                .TamisatCumule_g(listeTamis(j)) = .Val_Tamisat_Refus(j)
                            Next
                        Case 4
                            .TamisatCumule_Pourcent.Clear()
                            For j = 0 To 22
                                .TamisatCumule_Pourcent(listeTamis(j)) = .Val_Tamisat_Refus(j)
                            Next
                    End Select
                End If
            End With
            'Interversion de la liste Disponibilite_Tamis selon le choix de l'utilisateur correspondant 
            'à la liste des tamis du sable 1 (la 1ère dans le cas où il y en a deux)
            If Sable.Count > 1 Then
                ' The second sand is rebuilt the same way, using the keys from its own
                ' Disponibilite_Tamis.
                With Sable.Item(1)
                    i = 2
                    If .Disponibilite_Tamis_Bool.Count = 23 Then
                        Dim listeTamis As Double() = New Double(23) {}
                        Dim j As Integer = -1
                        For Each tmp In .Disponibilite_Tamis : j += 1 : listeTamis(j) = tmp.Key : Next
                        .Disponibilite_Tamis.Clear()
                        For j = 0 To 22 : .Disponibilite_Tamis(listeTamis(j)) = .Disponibilite_Tamis_Bool(j) : Next

                        Select Case .Choix_mesureGranulo
                            Case 0
                                .Refus.Clear()
                                For j = 0 To 22
                                    .Refus(listeTamis(j)) = .Val_Tamisat_Refus(j)
                                Next
                            Case 1
                                .RefusCumule_g.Clear()
                                For j = 0 To 22
                                    .RefusCumule_g(listeTamis(j)) = .Val_Tamisat_Refus(j)
                                Next
                            Case 2
                                .RefusCumule_Pourcent.Clear()
                                For j = 0 To 22
                                    .RefusCumule_Pourcent(listeTamis(j)) = .Val_Tamisat_Refus(j)
                                Next
                            Case 3
                                .TamisatCumule_g.Clear()
                                For j = 0 To 22
                                    .TamisatCumule_g(listeTamis(j)) = .Val_Tamisat_Refus(j)
                                Next
                            Case 4
                                .TamisatCumule_Pourcent.Clear()
                                For j = 0 To 22
                                    .TamisatCumule_Pourcent(listeTamis(j)) = .Val_Tamisat_Refus(j)
                                Next
                        End Select
                    End If
                End With
            End If
        Catch ex As Exception
            ' The message names the sand given by i and includes the stack trace. Verif is set to
            ' False afterwards, so Formulation stops before Lecture_Gravillon.
            MessageBox.Show("Erreur lors de lecture des données du sable n°" & i.ToString("0") & Environment.NewLine &
                            ex.Message & Environment.NewLine & ex.StackTrace,
                        "Module Lecture_Sable du module de Calcul", MessageBoxButtons.OK,
                        MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            Verif = False
        End Try
    End Sub

    ''' <summary>
    ''' Works like Lecture_Sable, but with 20 sieves. After refilling the chosen dictionary, it
    ''' calls CalculTamisat with the same mode code. Here i is set only once the 20-flag check
    ''' passes, so an error outside that block reports gravel 0 or the last gravel processed.
    ''' </summary>
    Friend Sub Lecture_Gravillon(ByRef Verif As Boolean)
        Dim i As Integer = 0
        Try
            With Gravillon.Item(0)
                ' The gravel lists must have exactly 20 entries. Any other count skips this gravel
                ' with no error.
                If .Disponibilite_Tamis_Bool.Count = 20 Then
                    i = 1
                    'Interversion de la liste Disponibilite_Tamis selon le choix de l'utilisateur.
                    Dim listeTamis As Double() = New Double(23) {}
                    Dim j As Integer = -1
                    For Each tmp In .Disponibilite_Tamis : j += 1 : listeTamis(j) = tmp.Key : Next
                    .Disponibilite_Tamis.Clear()
                    For j = 0 To 19 : .Disponibilite_Tamis(listeTamis(j)) = .Disponibilite_Tamis_Bool(j) : Next

                    ' CalculTamisat runs after the dictionary for that mode has been refilled, so
                    ' it sees the new values. Its argument always matches the Case being handled.
                    Select Case .Choix_mesureGranulo
                        Case 0
                            .Refus.Clear()
                            For j = 0 To 19 : .Refus(listeTamis(j)) = .Val_Tamisat_Refus(j) : Next
                            .CalculTamisat(0)
                        Case 1
                            .RefusCumule_g.Clear()
                            For j = 0 To 19 : .RefusCumule_g(listeTamis(j)) = .Val_Tamisat_Refus(j) : Next
                            .CalculTamisat(1)
                        Case 2
                            .RefusCumule_Pourcent.Clear()
                            For j = 0 To 19 : .RefusCumule_Pourcent(listeTamis(j)) = .Val_Tamisat_Refus(j) : Next
                            .CalculTamisat(2)
                        Case 3
                            .TamisatCumule_g.Clear()
                            For j = 0 To 19 : .TamisatCumule_g(listeTamis(j)) = .Val_Tamisat_Refus(j) : Next
                            .CalculTamisat(3)
                        Case 4
                            .TamisatCumule_Pourcent.Clear()
                            For j = 0 To 19 : .TamisatCumule_Pourcent(listeTamis(j)) = .Val_Tamisat_Refus(j) : Next
                            .CalculTamisat(4)
                    End Select
                End If
            End With
            'Interversion de la liste Disponibilite_Tamis selon le choix de l'utilisateur correspondant 
            'à la liste des tamis du gravillon 1 (la 1ère dans le cas où il y en a deux)
            If Gravillon.Count = 2 Then
                With Gravillon.Item(1)
                    If .Disponibilite_Tamis_Bool.Count = 20 Then
                        i = 2
                        Dim listeTamis As Double() = New Double(23) {}
                        Dim j As Integer = -1
                        For Each tmp In .Disponibilite_Tamis : j += 1 : listeTamis(j) = tmp.Key : Next
                        .Disponibilite_Tamis.Clear()
                        For j = 0 To 19 : .Disponibilite_Tamis(listeTamis(j)) = .Disponibilite_Tamis_Bool(j) : Next

                        Select Case .Choix_mesureGranulo
                            Case 0
                                .Refus.Clear()
                                For j = 0 To 19 : .Refus(listeTamis(j)) = .Val_Tamisat_Refus(j) : Next
                                .CalculTamisat(0)
                            Case 1
                                .RefusCumule_g.Clear()
                                For j = 0 To 19 : .RefusCumule_g(listeTamis(j)) = .Val_Tamisat_Refus(j) : Next
                                .CalculTamisat(1)
                            Case 2
                                .RefusCumule_Pourcent.Clear()
                                For j = 0 To 19 : .RefusCumule_Pourcent(listeTamis(j)) = .Val_Tamisat_Refus(j) : Next
                                .CalculTamisat(2)
                            Case 3
                                .TamisatCumule_g.Clear()
                                For j = 0 To 19 : .TamisatCumule_g(listeTamis(j)) = .Val_Tamisat_Refus(j) : Next
                                .CalculTamisat(3)
                            Case 4
                                .TamisatCumule_Pourcent.Clear()
                                For j = 0 To 19 : .TamisatCumule_Pourcent(listeTamis(j)) = .Val_Tamisat_Refus(j) : Next
                                .CalculTamisat(4)
                        End Select
                    End If
                End With
            End If
        Catch ex As Exception
            ' The gravel number shown is the value of i at the moment of failure.
            MessageBox.Show("Erreur lors de lecture des données du gravillon n°" & i.ToString("0") &
                            Environment.NewLine & ex.Message & Environment.NewLine & ex.StackTrace,
                        "Module Lecture_Gravillon du module de Calcul",
                        MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Returning with Verif = False makes Formulation exit before choosing a method.
            Verif = False
        End Try
    End Sub
End Module
