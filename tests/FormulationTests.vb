''' <summary>
''' Runs the mix design (Calcul.Formulation) on a small project built in code, then checks the RTF
''' note it writes and the quantities it leaves in Beton, Sable and Gravillon. Projet resets the
''' shared project and sets one sand and one gravel as cumulative passing percentages. Note writes
''' the note into a string and collects the message box titles. Other tests call Lecture_Sable,
''' Lecture_Gravillon and Squelette_Granulaire directly, or go through the menus and the sand,
''' gravel and grading forms in a new working folder. Every test goes through Projet, which begins
''' with Initialisation.
''' </summary>
Public Class FormulationTests

    ''' <summary>
    ''' Un projet ordinaire : un sable 0/4, un gravillon 4/20, un CEM I 42,5, l'EN 206 (2012) en XC1.
    ''' Les granulométries sont saisies en tamisats cumulés (%), comme les formulaires les rangent.
    ''' </summary>
    Private Sub Projet(methode As Integer)
        General.Initialisation()
        ' Method 2 is the one whose error title names Baron-Ollivier, and only it is given a slump
        ' (3) here.
        Beton.Formulation = methode
        Beton.EN206 = 1
        Beton.XC1 = True
        Beton.Fck = 25
        If methode = 2 Then Beton.Slump = 3
        With Sable(0)
            .ds = 0 : .Dms = 4 : .Choix_mesureGranulo = 4
            .Disponibilite_Tamis_Bool = Enumerable.Repeat(True, 23).ToList()
            ' Each passing list holds one value per sieve flag: 23 for the sand, and 20 for the
            ' gravel below.
            .Val_Tamisat_Refus = New List(Of Double) From {2, 3, 4, 5, 8, 10, 14, 20, 28, 35, 45, 55, 62, 70, 78, 85, 90, 95, 98, 100, 100, 100, 100}
        End With
        With Gravillon(0)
            .dg = 4 : .Dmg = 20 : .Choix_mesureGranulo = 4
            .Disponibilite_Tamis_Bool = Enumerable.Repeat(True, 20).ToList()
            .Val_Tamisat_Refus = New List(Of Double) From {0, 0, 0, 1, 1, 2, 4, 8, 15, 25, 40, 55, 75, 95, 100, 100, 100, 100, 100, 100}
        End With
    End Sub

    ''' <summary>
    ''' Comme MnuFormulBeton_Click : Calcul.Formulation dans un RtfAnsiTextWriter, puis Generate.
    ''' </summary>
    Private Function Note(ByRef Verif As Boolean, Optional ByRef Titres As List(Of String) = Nothing) As String
        Dim sw As New StringWriter
        Dim rtf As New To_Rtf.RtfAnsiTextWriter(sw, New Font(FontFamily.GenericSerif, 12, FontStyle.Regular))
        Dim ok = True
        ' ok is handed by reference to Formulation; a step that fails leaves it False, and Verif
        ' passes that back to the caller.
        Titres = Messages(Sub() Calcul.Formulation(rtf, ok))
        Verif = ok
        ' Generate runs even when the calculation stopped, so a cut-short note can still be
        ' searched, as the two-sand test does.
        rtf.Generate()
        Return sw.ToString()
    End Function

    <Theory>
    <InlineData(1, "  - Ciment : ")>
    <InlineData(2, "  - Ciment CEM I : ")>
    Public Sub Note_TientSesSectionsEtLesQuantitesCalculees(methode As Integer, ligneCiment As String)
        Projet(methode)
        Dim ok As Boolean, titres As List(Of String) = Nothing
        Dim rtf = Note(ok, titres)
        Assert.True(ok)
        Assert.Empty(titres)                            ' ni image manquante, ni autre message
        Assert.StartsWith("{\rtf1", rtf)
        Assert.Contains("1 - Rappel des hypoth\u232?ses", rtf)
        Assert.Contains("\pict\pngblip", rtf)
        Assert.InRange(Beton.C, 250, 500)
        Assert.InRange(Beton.Eau, 150, 260)
        Assert.InRange(Sable(0).Masse + Gravillon(0).Masse, 1500, 2000)
        ' Quantities are compared through the values left in Beton, Sable and Gravillon, so the
        ' note must print exactly the numbers the calculation stored.
        Assert.Contains(ligneCiment & Beton.C & " kg.", rtf)
        Assert.Contains("  - Eau : " & Beton.Eau & " L.", rtf)
        Assert.Contains("  - Sable n\u176?1 : " & Sable(0).Masse & " kg.", rtf)
        Assert.Contains("  - Gravillon n\u176?1 : " & Gravillon(0).Masse & " kg.", rtf)
        Assert.Equal(If(methode = 1, 0.08, 0.063), Beton.XO)   ' l'origine O que la note donne
    End Sub

    <Theory>
    <InlineData(1, "Calcul des coordonnées de la droite brisée")>
    <InlineData(2, "Calcul des coordonnées de la droite brisée - Méthode Baron - Ollivier")>
    Public Sub DmaxHorsTamis_CalculArreteAvecSonMessage(methode As Integer, titre As String)
        Projet(methode)
        ' 22 mm is not a sieve size, so the broken-line step stops. The first title is that step's
        ' own for the chosen method, and ok ends False.
        Gravillon(0).Dmg = 22
        Dim ok As Boolean, titres As List(Of String) = Nothing
        Note(ok, titres)
        Assert.Equal(titre, titres.First())                      ' puis la recherche d'intersection sur la droite inachevée
        Assert.False(ok)
    End Sub

    <Fact>
    Public Sub KdgFixe_LEauEstCorrigeeSelonLeDmaxDuGravillon()
        Projet(1)
        ' These table choices fix Kdg. With a 20 mm gravel, the water correction falls in the 20
        ' to 25 mm band, which the note reports as no correction.
        Beton.Dreux_TabKdg = 4 : Beton.Dreux_TabE = 1
        Dim ok As Boolean
        Dim rtf = Note(ok)
        Assert.True(ok)
        Assert.Contains("compris entre 20 et 25mm : pas de correction", rtf)
    End Sub

    ''' <summary>
    ''' Granulats roulés, vibration moyenne : au-delà de 450 kg de ciment, Kg reste à -2 et YA ne bouge plus.
    ''' </summary>
    <Fact>
    Public Sub CompositionGranulaire_RouleAuDelaDe450kg_YAConstant()
        Projet(1)
        Beton.Vibration = 2 : Sable(0).Forme = 2 : Gravillon(0).Forme = 2
        Dim ok = True
        Calcul.Lecture_Sable(ok) : Calcul.Lecture_Gravillon(ok)
        Beton.C = 450
        ' Squelette_Granulaire runs twice on the same readings, at 450 and then 480 kg of cement.
        ' Equal YA to six decimals shows the cement correction stops growing past 450.
        Calcul.Squelette_Granulaire(ok)
        Dim YA = Beton.YA
        Beton.C = 480
        Calcul.Squelette_Granulaire(ok)
        Assert.True(ok)
        Assert.Equal(YA, Beton.YA, 6)
    End Sub

    ''' <summary>
    ''' Baron-Ollivier, addition imposée en excès : la baisse conseillée est le volume en trop fois la masse volumique.
    ''' </summary>
    <Fact>
    Public Sub AdditionImposee_TropDeFines_BaisseConseilleeEnKg()
        Projet(2)
        With Beton.Addition
            ' With addition 1 at 2.7 and 300 kg imposed, and no fines complement, the fines exceed
            ' their maximum. The warning right after the excess message gives the advised
            ' decrease.
            .Addition = 1 : .MV = 2.7 : .Q_Impose = True : .QuantiteImpose = 300 : .ComplementFines = False
        End With
        Dim ok As Boolean
        Note(ok)
        Dim i = Aff.msg_Avertiss.FindIndex(Function(m) m.StartsWith("Le volume de fines est sup"))
        ' The regex takes the measured and maximum volumes from the end of the warning. For
        ' example, 160 against 150 is an excess of 10, so with MV 2.7 the advice must lie between
        ' 9 × 2.7 = 24.3 and 11 × 2.7 + 1 = 30.7.
        Dim volumes = Regex.Match(Aff.msg_Avertiss(i), ": ([\d.,]+) pour une valeur maximale de :([\d.,]+)$").Groups
        Dim exces = Double.Parse(volumes(1).Value) - Double.Parse(volumes(2).Value)
        Dim baisse = Double.Parse(Regex.Match(Aff.msg_Avertiss(i + 1), "([\d.,]+) kg/m3").Groups(1).Value)
        Assert.InRange(baisse, (exces - 1) * 2.7, (exces + 1) * 2.7 + 1)
    End Sub

    ''' <summary>
    ''' Par les menus : la note est écrite dans Note_de_calcul et montrée dans l'éditeur interne, puis
    ''' la composition granulaire ouvre ses courbes.
    ''' </summary>
    <Fact>
    Public Sub Menus_NoteDansLEditeurPuisCompositionGranulaire()
        DansDossierNeuf(
            Sub(dossier)
                Using f As New frmLaboBeton
                    Messages(Sub() f.Show())
                    Projet(1)
                    ' Projet fills the data without the forms, so the formulation menu is enabled
                    ' by hand.
                    f.MnuFormulation.Enabled = True
                    ' A single message titled Labo Béton ends the calculation. The note is then
                    ' saved as one Formulation_beton_*.rtf in Note_de_calcul and shown in frmEdit.
                    Assert.Equal({"Labo Béton"}, Messages(Sub() f.MnuFormulBeton.PerformClick()))     ' Calcul terminé !
                    Dim note = Directory.GetFiles(Path.Combine(dossier, "Note_de_calcul"), "Formulation_beton_*.rtf").Single()
                    Dim editeur = Application.OpenForms.OfType(Of Editeur.frmEdit)().Single()
                    Dim texte = editeur.Controls.OfType(Of RichTextBox)().Single().Text
                    Assert.Contains("Rappel des hypoth", texte)
                    ' The last section's title being present shows the whole RTF was loaded,
                    ' pictures included.
                    Assert.Contains("5 - Avertissements", texte)                               ' la note entière, images comprises
                    editeur.Dispose()
                    Assert.True(f.MnuCompGranul.Enabled)
                    ' The calculation has set a sand share between 1 and 99; after that, the
                    ' grading menu opens its window with no message.
                    Assert.InRange(Sable(0).S_Vs, 1, 99)
                    Assert.Empty(Messages(Sub() f.MnuCompGranul.PerformClick()))
                    Assert.IsType(Of frmCompGranul)(f.MdiChildren.Single())
                End Using
            End Sub)
    End Sub

    ''' <summary>
    ''' Un projet enregistré puis rouvert : Sables et Gravillons montrent ses tamis, et OK les garde.
    ''' </summary>
    <Fact>
    Public Sub ProjetRouvert_SablesEtGravillonsOK_MemeModuleDeFinesse()
        DansDossierNeuf(
            Sub(dossier)
                Projet(1)
                Aff.msgData = Path.Combine(dossier, "Data")
                Directory.CreateDirectory(Aff.msgData)
                Dim index = Aff.msgData & "\" & "Essai béton" & ".txt"
                ' FileName holds the full path. SerializeData writes the project there, and
                ' DeSerializeData reads it back after Initialisation.
                Aff.FileName = index
                Dim ok As Boolean
                Note(ok)
                Dim mf = Sable(0).mf, masse = Gravillon(0).Masse
                SerializeData()

                General.Initialisation()
                ' The project passes through OK on both forms before the second note. The same
                ' fineness modulus and gravel mass afterwards show the round trip lost no sieve.
                Dim titres = Messages(Sub()
                                          DeSerializeData(index, Path.GetDirectoryName(index), ok)
                                          Using frm As New frmSable
                                              frm.Show() : frm.BtnOK.PerformClick()
                                          End Using
                                          Using frm As New frmGrav
                                              frm.Show() : frm.BtnOK.PerformClick()
                                          End Using
                                      End Sub)
                Assert.Empty(titres)
                Note(ok, titres)
                Assert.True(ok)
                Assert.Empty(titres)
                Assert.Equal(mf, Sable(0).mf)
                Assert.Equal(masse, Gravillon(0).Masse)
            End Sub)
    End Sub

    ''' <summary>
    ''' Deux gravillons, le premier sans tamis au-delà de 25 mm : la courbe du mélange ne change pas ses tamis.
    ''' </summary>
    <Fact>
    Public Sub CompositionGranulaire_DeuxGravillons_LeMelangeLaisseLesTamisDuPremier()
        Projet(1)
        Beton.NbGravillon = 2 : Beton.S_Vs = 40
        Gravillon.Add(New clsGravillon)
        With Gravillon(1)
            .Choix_mesureGranulo = 4
            .Disponibilite_Tamis_Bool = Enumerable.Repeat(True, 20).ToList()
            .Val_Tamisat_Refus = New List(Of Double)(Gravillon(0).Val_Tamisat_Refus)
        End With
        ' The first gravel's last five sieves are turned off. Calcul_Melange is then given a
        ' 33-element array, since New Double(32) holds indices 0 to 32.
        Gravillon(0).Disponibilite_Tamis_Bool = Enumerable.Repeat(True, 15).Concat(Enumerable.Repeat(False, 5)).ToList()
        Gravillon(0).G_Vg = 30 : Gravillon(1).G_Vg = 30
        Dim ok = True
        Calcul.Lecture_Gravillon(ok)
        Calcul.Lecture_Sable(ok)
        Assert.True(ok)
        ' The dictionary is copied, so any change the mix makes to the first gravel's sieves shows
        ' up in the comparison.
        Dim Avant = New Dictionary(Of Double, Boolean)(Gravillon(0).Disponibilite_Tamis)
        Using f As New frmCompGranul
            f.Show()
            Appel(f, "Calcul_Melange", New Double(32) {})
        End Using
        Assert.Equal(Avant, Gravillon(0).Disponibilite_Tamis)
    End Sub

    <Fact>
    Public Sub DeuxSables_ModuleDeFinesseCibleHorsDAtteinte_CalculArrete()
        Projet(1)
        Beton.NbSable = 2
        Sable.Add(New clsSable)
        With Sable(1)
            .ds = 0 : .Dms = 4 : .Choix_mesureGranulo = 4
            .Disponibilite_Tamis_Bool = Enumerable.Repeat(True, 23).ToList()
            .Val_Tamisat_Refus = New List(Of Double)(Sable(0).Val_Tamisat_Refus)
        End With
        ' The two sands are identical, so no mix of them reaches a target fineness modulus of 3.5.
        ' The note therefore stops before the mass composition section.
        Sable(0).mfCible = 3.5
        Dim ok As Boolean
        Dim rtf = Note(ok)
        Assert.False(ok)
        Assert.DoesNotContain("Composition pond\u233?rale", rtf)
    End Sub

End Class
