' Fills the gravel form's controls from the shared General.Gravillon and General.Beton data, and
' saves one gravel's grading to a file on request. Affichage_Gravillon takes a gravel index and a
' distribution-type index. For gravel 0 or 1, each with its own set of controls, it shows name,
' shape, density, moisture and absorption, then rebuilds the sieve combo and a one-row ListView of
' the chosen distribution. Which fields appear depends on General.Beton.Kg_Direct, Formulation and
' CompPondHumide. Each save handler first calls LectureGranulo for its gravel and writes with
' Ecriture_Fichier_Gravillon only if enr is still True afterwards and a file name was chosen.
Partial Public Class frmGrav
    Inherits Form


#Region "Sub Affichage des granulats"
    'Mets à jour certains les informations propres aux gravillons ( Densités,Abs...) 
    Private Sub Affichage_Gravillon(j As Integer, CbrefusIndex As Integer)

        Dim enr As Boolean = True
        Dim criba_g As clsGravillon
        ' The gravel is fetched before the Select, so j must be a valid index into
        ' General.Gravillon even though only 0 and 1 are displayed.
        criba_g = General.Gravillon(j)


        ' j = 0 drives the first gravel's controls and j = 1 the controls suffixed 2; any other j
        ' changes nothing on screen. Only the first branch handles the direct-mass, quality and
        ' petrography fields.
        Select Case j
            Case 0
                'Nom du gravillon1
                TextNom.Text = criba_g.NomGravillon

                'Gravillon concassé ou roulé

                Select Case criba_g.Forme
                    ' Forme 1 checks crushed and 2 checks rounded; any other value leaves both
                    ' radio buttons as they were.
                    Case 1
                        RBtnConcasse.Checked = True
                    Case 2
                        RbtnRoule.Checked = True
                End Select

                'Granulats Kg Direct ?
                If Not General.Beton.Kg_Direct Then

                    'Granulats Kg Direct non
                    RbtnKgGranulat.Checked = True
                    ' Masses are computed from the aggregate data in this mode, so the direct mass
                    ' box is hidden.
                    TxtKg.Visible = False

                    ' Formulation 1 shows the quality combo and 2 the petrography combo; any other
                    ' value leaves the visibility of both unchanged.
                    Select Case General.Beton.Formulation
                        Case 1
                            'méthode Belge
                            LblPetrographie.Visible = False
                            CbPetrographie.Visible = False
                            LblQualiteGranulat.Visible = True
                            CbQualiteGranulat.Visible = True
                            ' Qualite 1 to 4 selects items 0 to 3, so the combo must hold at least
                            ' four items; a value outside 1–4 keeps the previous text.
                            Select Case criba_g.Qualite
                                Case 1
                                    CbQualiteGranulat.Text = CbQualiteGranulat.Items(0).ToString
                                Case 2
                                    CbQualiteGranulat.Text = CbQualiteGranulat.Items(1).ToString
                                Case 3
                                    CbQualiteGranulat.Text = CbQualiteGranulat.Items(2).ToString
                                Case 4
                                    CbQualiteGranulat.Text = CbQualiteGranulat.Items(3).ToString
                            End Select

                        Case 2
                            'méthode Française
                            LblQualiteGranulat.Visible = False
                            CbQualiteGranulat.Visible = False
                            LblPetrographie.Visible = True
                            ' Fixed pixel positions for the petrography label and combo; change
                            ' them together if the layout moves.
                            LblPetrographie.Top = 66
                            CbPetrographie.Visible = True
                            CbPetrographie.Top = 63
                            ' Petrographie 1 to 3 selects items 0 to 2, so the combo must hold at
                            ' least three items; other values keep the previous text.
                            Select Case criba_g.Petrographie
                                Case 1
                                    CbPetrographie.Text = CbPetrographie.Items(0).ToString
                                Case 2
                                    CbPetrographie.Text = CbPetrographie.Items(1).ToString
                                Case 3
                                    CbPetrographie.Text = CbPetrographie.Items(2).ToString
                            End Select
                    End Select

                ElseIf General.Beton.Kg_Direct = True Then


                    LblPetrographie.Visible = False
                    CbPetrographie.Visible = False
                    LblQualiteGranulat.Visible = False
                    CbQualiteGranulat.Visible = False
                    ' Direct mass mode hides both quality and petrography controls and shows the
                    ' stored mass with two decimals, for example 1250 shows as "1250.00".
                    RbtnKg.Checked = True
                    TxtKg.Visible = True
                    TxtKg.Text = General.Beton.Kg.ToString("#0.00")
                End If

                ' Density is shown with two decimals in the current culture's format.
                TxtDensiteSeche.Text = criba_g.Densite.ToString("#0.00")
                ' Moisture fields appear only for wet weighing; absorption also needs Formulation
                ' 2.
                If General.Beton.CompPondHumide = True Then
                    LblHumidite1.Visible = True
                    LblHumidite1Pourcent.Visible = True
                    BtnHlpHumidite.Visible = True
                    TxtHumidite.Visible = True
                    ' Humidite is held as a fraction and shown as a percentage: 0.035 gives
                    ' "3.50".
                    TxtHumidite.Text = (criba_g.Humidite * 100).ToString("#0.00")
                    If General.Beton.Formulation = 2 Then
                        LblWabs.Visible = True
                        LblWabsPourcent.Visible = True
                        BtnHlpWabs.Visible = True
                        TxtWabs.Visible = True
                        ' Wabs is also a fraction but shown with one decimal: 0.012 gives "1.2".
                        TxtWabs.Text = (criba_g.Wabs * 100).ToString("#0.0")
                    Else
                        LblWabs.Visible = False
                        LblWabsPourcent.Visible = False
                        BtnHlpWabs.Visible = False
                        TxtWabs.Visible = False
                    End If

                Else
                    ' Every moisture and absorption control is hidden; the text values are left as
                    ' they were.
                    LblHumidite1.Visible = False
                    LblHumidite1Pourcent.Visible = False
                    BtnHlpHumidite.Visible = False
                    TxtHumidite.Visible = False
                    LblWabs.Visible = False
                    LblWabsPourcent.Visible = False
                    BtnHlpWabs.Visible = False
                    TxtWabs.Visible = False

                End If

                ' The "#0" format rounds to a whole number, so 12.6 shows as "13".
                Textd.Text = criba_g.dg.ToString("#0")
                TextDm.Text = criba_g.Dmg.ToString("#0")
                TextMt.Text = criba_g.Mg.ToString("#0")

                ' CbrefusIndex must be a valid item index; with -1 SelectedItem is Nothing and the
                ' next line fails.
                CbRefus.SelectedIndex = CbrefusIndex
                CbRefus.Text = CbRefus.SelectedItem.ToString

                ' Clear removes columns as well as items; the first column, 100 pixels wide, holds
                ' the row label and the sieve columns follow.
                LvTamis.Clear()
                LvTamis.View = View.Details
                LvTamis.Columns.Add("", 100, HorizontalAlignment.Center)


                ' Every available sieve becomes both a combo item and a ListView column, in the
                ' enumeration order of Disponibilite_Tamis.
                CbTamis.Items.Clear()
                For Each criba_g_ In criba_g.Disponibilite_Tamis
                    If criba_g_.Value = True Then
                        CbTamis.Items.Add(criba_g_.Key)
                        ' Column headers get fewer decimals as the sieve grows: 0.315 gives
                        ' "0.315", 2 gives "2.00", 8 gives "8.0".
                        If criba_g_.Key < 0.5 Then
                            LvTamis.Columns.Add((criba_g_.Key.ToString("#0.000")), 50, HorizontalAlignment.Center)
                        ElseIf criba_g_.Key < 5 Then
                            LvTamis.Columns.Add((criba_g_.Key.ToString("#0.00")), 50, HorizontalAlignment.Center)
                        Else
                            LvTamis.Columns.Add((criba_g_.Key.ToString("#0.0")), 50, HorizontalAlignment.Center)
                        End If
                    End If
                Next

                ' Row label follows the distribution type: 0 retained, 1 cumulative retained in
                ' grams, 2 in percent, 3 cumulative passing in grams, 4 in percent; "?" stays for
                ' any other index.
                Dim listItem1 As New ListViewItem(New String() {"?"})
                Select Case CbRefus.SelectedIndex
                    Case 0
                        listItem1 = New ListViewItem(New String() {"Refus (g)"})
                    Case 1
                        listItem1 = New ListViewItem(New String() {"Refus cumulé  (g)"})
                    Case 2
                        listItem1 = New ListViewItem(New String() {"Refus cumulé  (%)"})
                    Case 3
                        listItem1 = New ListViewItem(New String() {"Tamisât cumulé (g)"})
                    Case 4
                        listItem1 = New ListViewItem(New String() {"Tamisât cumulé (%)"})
                End Select
                ' cpt counts the cells filled so far; each filled cell goes to the next slot of
                ' Refus_rt.
                Dim cpt As Integer = 0
                ' A VB array declared with upper bound Columns.Count has slots 0 to Columns.Count;
                ' slot 0 is left unused and slots 1 to Columns.Count - 1 line up with the sieve
                ' columns. With 3 available sieves, Columns.Count is 4 and slots 1 to 3 are
                ' filled.
                Dim Refus_rt(LvTamis.Columns.Count) As String


                ' With no available sieve, no distribution is read, TextRefus keeps its old text,
                ' and the row gets only the empty slot 1.
                If CbTamis.Items.Count > 0 Then
                    ' The first available sieve is selected, and TextRefus is cleared so it stays
                    ' empty when no entry matches that sieve.
                    CbTamis.Text = CbTamis.Items(0).ToString
                    TextRefus.Text = ""
                    Select Case CbRefus.SelectedIndex
                        Case 0
                            ' Each case walks one distribution dictionary. It copies the value at
                            ' the selected sieve into TextRefus and appends the value of every
                            ' available sieve to Refus_rt. Values fill columns in the dictionary's
                            ' order, so they sit under the right header only when the dictionary
                            ' lists sieves in the same order as Disponibilite_Tamis.
                            For Each Refus_gravillon In criba_g.Refus
                                ' The Double key is compared with the combo's text through
                                ' implicit conversion, so the match depends on the key and the
                                ' text formatting to the same number.
                                If Refus_gravillon.Key = CbTamis.Text Then
                                    TextRefus.Text = Refus_gravillon.Value.ToString("#0")
                                End If

                                ' Searches the available sieves for this key; sieves marked
                                ' unavailable, or missing from Disponibilite_Tamis, produce no
                                ' cell.
                                For Each Dispo_Grav As KeyValuePair(Of Double, Boolean) In criba_g.Disponibilite_Tamis
                                    If criba_g.Disponibilite_Tamis(Dispo_Grav.Key) = True Then
                                        If Dispo_Grav.Key = Refus_gravillon.Key Then
                                            ' The guard keeps cpt + 1 within the array's upper
                                            ' bound Columns.Count, so extra matches beyond the
                                            ' column count are dropped.
                                            If cpt <= LvTamis.Columns.Count - 1 Then
                                                cpt += 1
                                                Refus_rt(cpt) = Refus_gravillon.Value.ToString("#0")
                                            End If
                                            ' Stops at the first matching sieve so one value fills
                                            ' at most one cell.
                                            Exit For
                                        End If
                                    End If
                                Next
                            Next

                        ' Same steps on the cumulative retained masses in grams.
                        Case 1
                            For Each Refus_cumulé_gravillon As KeyValuePair(Of Double, Double) In criba_g.RefusCumule_g
                                If Refus_cumulé_gravillon.Key = CbTamis.Text Then
                                    TextRefus.Text = Refus_cumulé_gravillon.Value.ToString("#0")
                                End If

                                For Each Dispo_Grav As KeyValuePair(Of Double, Boolean) In criba_g.Disponibilite_Tamis
                                    If criba_g.Disponibilite_Tamis(Dispo_Grav.Key) = True Then
                                        If Dispo_Grav.Key = Refus_cumulé_gravillon.Key Then
                                            If cpt <= LvTamis.Columns.Count - 1 Then
                                                cpt += 1
                                                Refus_rt(cpt) = Refus_cumulé_gravillon.Value.ToString("#0")
                                            End If
                                            Exit For
                                        End If
                                    End If
                                Next
                            Next

                        ' Same steps on the cumulative retained percentages.
                        Case 2
                            For Each Refus_cumulé_gravillon As KeyValuePair(Of Double, Double) In criba_g.RefusCumule_Pourcent
                                If Refus_cumulé_gravillon.Key = CbTamis.Text Then
                                    TextRefus.Text = Refus_cumulé_gravillon.Value.ToString("#0")
                                End If
                                For Each Dispo_Grav As KeyValuePair(Of Double, Boolean) In criba_g.Disponibilite_Tamis
                                    If criba_g.Disponibilite_Tamis(Dispo_Grav.Key) = True Then
                                        If Dispo_Grav.Key = Refus_cumulé_gravillon.Key Then
                                            If cpt <= LvTamis.Columns.Count - 1 Then
                                                cpt += 1
                                                Refus_rt(cpt) = Refus_cumulé_gravillon.Value.ToString("#0")
                                            End If
                                            Exit For
                                        End If
                                    End If
                                Next
                            Next

                        ' Same steps on the cumulative passing masses in grams.
                        Case 3
                            For Each Tamisat_cumulé_gravillon As KeyValuePair(Of Double, Double) In criba_g.TamisatCumule_g
                                If Tamisat_cumulé_gravillon.Key = CbTamis.Text Then
                                    TextRefus.Text = Tamisat_cumulé_gravillon.Value.ToString("#0")
                                End If
                                For Each Dispo_Grav As KeyValuePair(Of Double, Boolean) In criba_g.Disponibilite_Tamis
                                    If criba_g.Disponibilite_Tamis(Dispo_Grav.Key) = True Then
                                        If Dispo_Grav.Key = Tamisat_cumulé_gravillon.Key Then
                                            If cpt <= LvTamis.Columns.Count - 1 Then
                                                cpt += 1
                                                Refus_rt(cpt) = Tamisat_cumulé_gravillon.Value.ToString("#0")
                                            End If
                                            Exit For
                                        End If
                                    End If
                                Next
                            Next

                        ' Same steps on the cumulative passing percentages.
                        Case 4
                            For Each Tamisat_cumulé_gravillon As KeyValuePair(Of Double, Double) In criba_g.TamisatCumule_Pourcent

                                If Tamisat_cumulé_gravillon.Key = CbTamis.Text Then
                                    TextRefus.Text = Tamisat_cumulé_gravillon.Value.ToString("#0")
                                End If
                                For Each Dispo_Grav As KeyValuePair(Of Double, Boolean) In criba_g.Disponibilite_Tamis
                                    If criba_g.Disponibilite_Tamis(Dispo_Grav.Key) = True Then
                                        If Dispo_Grav.Key = Tamisat_cumulé_gravillon.Key Then
                                            If cpt <= LvTamis.Columns.Count - 1 Then
                                                cpt += 1
                                                Refus_rt(cpt) = Tamisat_cumulé_gravillon.Value.ToString("#0")
                                            End If
                                            Exit For
                                        End If
                                    End If
                                Next

                            Next
                    End Select
                End If

                ' The first sub-item is added apart from the loop, so a row without sieve columns
                ' still gets one cell from slot 1.
                Dim listItem2 As New ListViewItem.ListViewSubItem(listItem1, Refus_rt(1))
                listItem1.SubItems.Add(listItem2)

                ' Adds one cell per remaining sieve column, slots 2 to Columns.Count - 1; with a
                ' single sieve column the loop does not run.
                For cpt = 2 To LvTamis.Columns.Count - 1
                    listItem2 = New ListViewItem.ListViewSubItem(listItem1, Refus_rt(cpt))
                    listItem1.SubItems.Add(listItem2)
                Next

                ' The ListView always ends with exactly one row, as it was cleared above.
                LvTamis.Items.Add(listItem1)

            ' Second gravel: same display steps on the controls suffixed 2, without the direct
            ' mass, quality or petrography fields.
            Case 1

                'Nom du gravillon 2
                TextNom2.Text = criba_g.NomGravillon

                Select Case criba_g.Forme
                    Case 1
                        RBtnConcasse2.Checked = True
                    Case 2
                        RbtnRoule2.Checked = True
                End Select

                ' Density, moisture and absorption follow the same rules and formats as for the
                ' first gravel.
                TxtDensiteSeche2.Text = criba_g.Densite.ToString("#0.00")
                If General.Beton.CompPondHumide = True Then
                    LblHumidite2.Visible = True
                    LblHumidite2Pourcent.Visible = True
                    BtnHlpHumidite2.Visible = True
                    TxtHumidite2.Visible = True
                    TxtHumidite2.Text = (criba_g.Humidite * 100).ToString("#0.00")
                    If General.Beton.Formulation = 2 Then
                        LblWabs2.Visible = True
                        LblWabs2Pourcent.Visible = True
                        BtnHlpWabs2.Visible = True
                        TxtWabs2.Visible = True
                        TxtWabs2.Text = (criba_g.Wabs * 100).ToString("#0.0")
                    Else
                        LblWabs2.Visible = False
                        LblWabs2Pourcent.Visible = False
                        BtnHlpWabs2.Visible = False
                        TxtWabs2.Visible = False
                    End If

                Else
                    LblHumidite2.Visible = False
                    LblHumidite2Pourcent.Visible = False
                    BtnHlpHumidite2.Visible = False
                    TxtHumidite2.Visible = False
                    LblWabs2.Visible = False
                    LblWabs2Pourcent.Visible = False
                    BtnHlpWabs2.Visible = False
                    TxtWabs2.Visible = False

                End If
                Textd2.Text = criba_g.dg.ToString("#0")
                TextDm2.Text = criba_g.Dmg.ToString("#0")
                TextMt2.Text = criba_g.Mg.ToString("#0")

                ' Same precondition as for the first gravel: CbrefusIndex must be a valid item
                ' index of CbRefus2.
                CbRefus2.SelectedIndex = CbrefusIndex
                CbRefus2.Text = CbRefus2.SelectedItem.ToString

                LvTamis2.Clear()
                LvTamis2.View = View.Details
                LvTamis2.Columns.Add("", 100, HorizontalAlignment.Center)


                ' Columns and combo items follow Disponibilite_Tamis order, with the same header
                ' precision rules as the first gravel.
                CbTamis2.Items.Clear()
                For Each criba_g_ In criba_g.Disponibilite_Tamis
                    If criba_g_.Value = True Then
                        CbTamis2.Items.Add(criba_g_.Key)
                        If criba_g_.Key < 0.5 Then
                            LvTamis2.Columns.Add((criba_g_.Key.ToString("#0.000")), 50, HorizontalAlignment.Center)
                        ElseIf criba_g_.Key < 5 Then
                            LvTamis2.Columns.Add((criba_g_.Key.ToString("#0.00")), 50, HorizontalAlignment.Center)
                        Else
                            LvTamis2.Columns.Add((criba_g_.Key.ToString("#0.0")), 50, HorizontalAlignment.Center)
                        End If
                    End If
                Next

                ' Row label uses the same five distribution types; "?" stays for any other index.
                Dim listItem1_2 As New ListViewItem(New String() {"?"})
                Select Case CbRefus2.SelectedIndex
                    Case 0
                        listItem1_2 = New ListViewItem(New String() {"Refus (g)"})
                    Case 1
                        listItem1_2 = New ListViewItem(New String() {"Refus cumulé  (g)"})
                    Case 2
                        listItem1_2 = New ListViewItem(New String() {"Refus cumulé  (%)"})
                    Case 3
                        listItem1_2 = New ListViewItem(New String() {"Tamisât cumulé (g)"})
                    Case 4
                        listItem1_2 = New ListViewItem(New String() {"Tamisât cumulé (%)"})
                End Select
                Dim cpt_2 As Integer = 0
                ' Slots 1 to Columns.Count - 1 match the sieve columns of LvTamis2; slot 0 stays
                ' unused.
                Dim Refus_rt_2(LvTamis2.Columns.Count) As String


                ' With no available sieve, TextRefus2 keeps its old text and the row gets only the
                ' empty slot 1.
                If CbTamis2.Items.Count > 0 Then
                    CbTamis2.Text = CbTamis2.Items(0).ToString
                    TextRefus2.Text = ""
                    Select Case CbRefus2.SelectedIndex
                        Case 0
                            ' Each case below fills TextRefus2 for the selected sieve and appends
                            ' available-sieve values to Refus_rt_2 in the dictionary's order.
                            For Each Refus_gravillon_2 In criba_g.Refus
                                If Refus_gravillon_2.Key = CbTamis2.Text Then
                                    TextRefus2.Text = Refus_gravillon_2.Value.ToString("#0")
                                End If

                                For Each Dispo_Grav_2 As KeyValuePair(Of Double, Boolean) In criba_g.Disponibilite_Tamis
                                    If criba_g.Disponibilite_Tamis(Dispo_Grav_2.Key) = True Then
                                        If Dispo_Grav_2.Key = Refus_gravillon_2.Key Then
                                            ' Keeps cpt_2 + 1 within the array bound, as for the
                                            ' first gravel.
                                            If cpt_2 <= LvTamis2.Columns.Count - 1 Then
                                                cpt_2 += 1
                                                Refus_rt_2(cpt_2) = Refus_gravillon_2.Value.ToString("#0")
                                            End If
                                            Exit For
                                        End If
                                    End If
                                Next
                            Next


                        Case 1
                            For Each Refus_cumulé_gravillon_2 As KeyValuePair(Of Double, Double) In criba_g.RefusCumule_g
                                If Refus_cumulé_gravillon_2.Key = CbTamis2.Text Then
                                    TextRefus2.Text = Refus_cumulé_gravillon_2.Value.ToString("#0")
                                End If

                                For Each Dispo_Grav_2 As KeyValuePair(Of Double, Boolean) In criba_g.Disponibilite_Tamis
                                    If criba_g.Disponibilite_Tamis(Dispo_Grav_2.Key) = True Then
                                        If Dispo_Grav_2.Key = Refus_cumulé_gravillon_2.Key Then
                                            If cpt_2 <= LvTamis2.Columns.Count - 1 Then
                                                cpt_2 += 1
                                                Refus_rt_2(cpt_2) = Refus_cumulé_gravillon_2.Value.ToString("#0")
                                            End If
                                            Exit For
                                        End If
                                    End If
                                Next
                            Next

                        Case 2
                            For Each Refus_cumulé_gravillon_2 As KeyValuePair(Of Double, Double) In criba_g.RefusCumule_Pourcent
                                If Refus_cumulé_gravillon_2.Key = CbTamis2.Text Then
                                    TextRefus2.Text = Refus_cumulé_gravillon_2.Value.ToString("#0")
                                End If
                                For Each Dispo_Grav_2 As KeyValuePair(Of Double, Boolean) In criba_g.Disponibilite_Tamis
                                    If criba_g.Disponibilite_Tamis(Dispo_Grav_2.Key) = True Then
                                        If Dispo_Grav_2.Key = Refus_cumulé_gravillon_2.Key Then
                                            If cpt_2 <= LvTamis2.Columns.Count - 1 Then
                                                cpt_2 += 1
                                                Refus_rt_2(cpt_2) = Refus_cumulé_gravillon_2.Value.ToString("#0")
                                            End If
                                            Exit For
                                        End If
                                    End If
                                Next
                            Next

                        Case 3
                            For Each Tamisat_cumulé_gravillon_2 As KeyValuePair(Of Double, Double) In criba_g.TamisatCumule_g
                                If Tamisat_cumulé_gravillon_2.Key = CbTamis2.Text Then
                                    TextRefus2.Text = Tamisat_cumulé_gravillon_2.Value.ToString("#0")
                                End If
                                For Each Dispo_Grav_2 As KeyValuePair(Of Double, Boolean) In criba_g.Disponibilite_Tamis
                                    If criba_g.Disponibilite_Tamis(Dispo_Grav_2.Key) = True Then
                                        If Dispo_Grav_2.Key = Tamisat_cumulé_gravillon_2.Key Then
                                            If cpt_2 <= LvTamis2.Columns.Count - 1 Then
                                                cpt_2 += 1
                                                Refus_rt_2(cpt_2) = Tamisat_cumulé_gravillon_2.Value.ToString("#0")
                                            End If
                                            Exit For
                                        End If
                                    End If
                                Next
                            Next

                        Case 4
                            For Each Tamisat_cumulé_gravillon_2 As KeyValuePair(Of Double, Double) In criba_g.TamisatCumule_Pourcent

                                If Tamisat_cumulé_gravillon_2.Key = CbTamis2.Text Then
                                    TextRefus2.Text = Tamisat_cumulé_gravillon_2.Value.ToString("#0")
                                End If
                                For Each Dispo_Grav_2 As KeyValuePair(Of Double, Boolean) In criba_g.Disponibilite_Tamis
                                    If criba_g.Disponibilite_Tamis(Dispo_Grav_2.Key) = True Then
                                        If Dispo_Grav_2.Key = Tamisat_cumulé_gravillon_2.Key Then
                                            If cpt_2 <= LvTamis2.Columns.Count - 1 Then
                                                cpt_2 += 1
                                                Refus_rt_2(cpt_2) = Tamisat_cumulé_gravillon_2.Value.ToString("#0")
                                            End If
                                            Exit For
                                        End If
                                    End If
                                Next

                            Next
                    End Select
                End If

                ' Row cells are built from slot 1 onwards, exactly as for the first gravel.
                Dim listItem2_2 As New ListViewItem.ListViewSubItem(listItem1_2, Refus_rt_2(1))
                listItem1_2.SubItems.Add(listItem2_2)

                For cpt_2 = 2 To LvTamis2.Columns.Count - 1
                    listItem2_2 = New ListViewItem.ListViewSubItem(listItem1_2, Refus_rt_2(cpt_2))
                    listItem1_2.SubItems.Add(listItem2_2)
                Next

                LvTamis2.Items.Add(listItem1_2)
        End Select
        ' Drops the local reference once both branches are done.
        criba_g = Nothing
    End Sub
#End Region


#Region "Sauvegarde / chargement de la granulo"
    Private Sub BtnGranuloSauvegarde_Click(sender As System.Object, e As System.EventArgs) Handles BtnGranuloSauvegarde.Click
        ' enr starts True; the save is abandoned when it is False after LectureGranulo returns, so
        ' that call is what can cancel the save.
        Dim enr As Boolean = True
        LectureGranulo(0, enr)
        If enr = False Then Exit Sub

        Dim sv_Fl As New SaveFileDialog
        Try
            With sv_Fl
                ' Starts in the folder held in General.Aff.msgData when it is set, otherwise in
                ' the user's Documents folder.
                If Not General.Aff.msgData = String.Empty Then
                    .InitialDirectory = General.Aff.msgData

                Else
                    .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                End If
                .Title = "Enregistrer la sauvegarde du Gravillon sous ..."
                ' FileName is reset to "" before showing, so a cancelled dialog leaves it empty
                ' and the test below skips writing.
                .FileName = ""
                .CheckPathExists = True
                .DefaultExt = "granulo"
                ' Shortcuts chosen in the dialog are resolved to their target path.
                .DereferenceLinks = True
                .Filter = "Fichiers textes (*.granulo)|*.granulo|Tous les fichiers (*.*)|*.*"
                .FilterIndex = 1
                ' Restores the process's current directory after the dialog closes.
                .RestoreDirectory = True
                ' The dialog result is not checked; the empty-name test below is what detects
                ' cancellation.
                .ShowDialog()
                If Not .FileName = "" Then
                    ' Writes gravel 0 to the chosen path; enr is passed on as read above.
                    Ecriture_Fichier_Gravillon(0, .FileName, enr)
                End If
            End With
        Catch ex As Exception
            ' Any exception raised while setting up the dialog or writing ends here with a single
            ' message, and nothing else is done.
            MessageBox.Show("Aucune données sauvegardées", "Fichier de sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        End Try
    End Sub

    Private Sub BtnGranuloSauvegarde2_Click(sender As System.Object, e As System.EventArgs) Handles BtnGranuloSauvegarde2.Click
        Dim enr As Boolean = True
        ' Same sequence as the first save button, for gravel 1: read and validate first, then
        ' choose a file.
        LectureGranulo(1, enr)
        If enr = False Then Exit Sub

        Dim sv_Fl As New SaveFileDialog

        Try
            With sv_Fl
                ' Same start folder rule as for the first gravel.
                If Not General.Aff.msgData = String.Empty Then
                    .InitialDirectory = General.Aff.msgData

                Else
                    .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                End If
                .Title = "Enregistrer la sauvegarde du Gravillon sous ..."
                ' Reset to "" so that a cancelled dialog writes nothing.
                .FileName = ""
                .CheckPathExists = True
                .DefaultExt = "granulo"
                .DereferenceLinks = True
                .Filter = "Fichiers textes (*.granulo)|*.granulo|Tous les fichiers (*.*)|*.*"
                .FilterIndex = 1
                .RestoreDirectory = True
                .ShowDialog()
                If Not .FileName = "" Then
                    ' Writes gravel 1 to the chosen path.
                    Ecriture_Fichier_Gravillon(1, .FileName, enr)
                End If
            End With
        Catch ex As Exception
            ' Any exception raised while setting up the dialog or writing ends here with the same
            ' single message.
            MessageBox.Show("Aucune données sauvegardées", "Fichier de sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        End Try
    End Sub

#End Region


End Class
