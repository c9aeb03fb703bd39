' Event handlers for the configuration form that keep its controls in step with each other and
' with the shared Beton object. Three text boxes send their keystrokes to Gestion_Keypress. The
' cement type, class and sub-class combos drive which controls are shown, where the cement help
' button sits and what density appears in TxtDensiteCiment, using constants from Beton.Ciment. The
' formulation and EN206 combos write their choice into Beton, and the formulation change then
' refreshes the concrete tab. Choosing a type refills CbClasse, so the class and sub-class
' handlers only act after a type is chosen.
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "Méthodes évènementielles Control"
    ''' <summary>
    ''' All three KeyPress handlers pass the event and their own box to Gestion_Keypress with the
    ''' same two flags, so a change to that routine affects all three inputs alike.
    ''' </summary>
    Private Sub TxtConsistancePlastiqueMolle_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtConsistancePlastiqueMolle.KeyPress
        Gestion_Keypress(e, TxtConsistancePlastiqueMolle, True, True)
    End Sub

    Private Sub TxtConsistancePlastiqueFerme_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtConsistancePlastiqueFerme.KeyPress
        Gestion_Keypress(e, TxtConsistancePlastiqueFerme, True, True)
    End Sub

    Private Sub TxtBaron_kTableauD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBaron_kTableauD.KeyPress
        Gestion_Keypress(e, TxtBaron_kTableauD, True, True)
    End Sub

    ''' <summary>
    ''' The four class controls are shown first so that only case 0 needs to hide them; an index
    ''' outside 0–2, such as -1 when the list is cleared, leaves them visible and changes nothing
    ''' else.
    ''' </summary>
    Private Sub CbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbType.SelectedIndexChanged
        CbClasse.Visible = True
        CbSousClasse.Visible = True
        LblClasse.Visible = True
        LblSousClasse.Visible = True
        Select Case CbType.SelectedIndex
            Case 0
                CbClasse.Visible = False
                CbSousClasse.Visible = False
                LblClasse.Visible = False
                LblSousClasse.Visible = False
                CbType.Text = CbType.Items(0).ToString
                BtnHlpCimentCaractéristique.Left = 159
                BtnHlpCimentCaractéristique.Top = 45
                ' For type 0 the density is set here, because the class and sub-class combos are
                ' hidden and their handlers will not run.
                TxtDensiteCiment.Text = Beton.Ciment.Densite_CEM_I.ToString("#0.00")
            Case 1
                CbType.Text = CbType.Items(1).ToString
                ' The class list is cleared and refilled on every type change, so any class chosen
                ' before is dropped; type 1 offers two classes and type 2 offers three.
                CbClasse.Items.Clear()
                CbClasse.Items.AddRange({"A", "B"})
                BtnHlpCimentCaractéristique.Left = 419
                BtnHlpCimentCaractéristique.Top = 45
                Affichage_CEM_II()
            Case 2
                CbType.Text = CbType.Items(2).ToString
                CbClasse.Items.Clear()
                CbClasse.Items.AddRange({"A", "B", "C"})
                BtnHlpCimentCaractéristique.Left = 419
                BtnHlpCimentCaractéristique.Top = 45
                Affichage_CEM_III()
        End Select
    End Sub
    Private Sub CbClasse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbClasse.SelectedIndexChanged
        Affichage_Constituant()
    End Sub

    Private Sub CbSousClasse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbSousClasse.SelectedIndexChanged
        ' Several indices share a density: 2, 3 and 6 use Densite_CEM_II_III, 4 and 5 use
        ' Densite_CEM_II_VW, and 7 and 8 use Densite_CEM_II_L. Any other index leaves the shown
        ' density unchanged.
        Select Case CbSousClasse.SelectedIndex
            Case 0
                TxtDensiteCiment.Text = Beton.Ciment.Densite_CEM_II_S.ToString("#0.00")
            Case 1
                TxtDensiteCiment.Text = Beton.Ciment.Densite_CEM_II_D.ToString("#0.00")
            Case 2
                TxtDensiteCiment.Text = Beton.Ciment.Densite_CEM_II_III.ToString("#0.00")
            Case 3
                TxtDensiteCiment.Text = Beton.Ciment.Densite_CEM_II_III.ToString("#0.00")
            Case 4
                TxtDensiteCiment.Text = Beton.Ciment.Densite_CEM_II_VW.ToString("#0.00")
            Case 5
                TxtDensiteCiment.Text = Beton.Ciment.Densite_CEM_II_VW.ToString("#0.00")
            Case 6
                TxtDensiteCiment.Text = Beton.Ciment.Densite_CEM_II_III.ToString("#0.00")
            Case 7
                TxtDensiteCiment.Text = Beton.Ciment.Densite_CEM_II_L.ToString("#0.00")
            Case 8
                TxtDensiteCiment.Text = Beton.Ciment.Densite_CEM_II_L.ToString("#0.00")
        End Select
    End Sub

    Private Sub BtnAffichageClasseExposition_Click(sender As Object, e As EventArgs) Handles BtnAffichageClasseExposition.Click
        ' Each click opens a new, non-modal frmEnrobage; clearing the local only drops this
        ' reference, and the form stays open.
        Dim Frm As frmEnrobage
        Frm = New frmEnrobage
        Frm.Show()
        Frm = Nothing
    End Sub

    Private Sub ChkbExigenceEN206_CheckedChanged(sender As Object, e As EventArgs) Handles ChkbExigenceEN206.CheckedChanged
        If ChkbExigenceEN206.Checked Then
            BtnAffichageClasseExposition.Visible = True
        Else
            BtnAffichageClasseExposition.Visible = False
        End If
    End Sub

    Private Sub CbFormulation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbFormulation.SelectedIndexChanged
        Select Case CbFormulation.SelectedIndex
            Case 0
                ' Index 0 stores 1 and index 1 stores 2. Any other index keeps the earlier value,
                ' but the tab is still redrawn.
                Beton.Formulation = 1
            Case 1
                Beton.Formulation = 2
        End Select
        Affichage_Onglet_Beton()
    End Sub

    Private Sub CbEN206_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbEN206.SelectedIndexChanged

        ' Index 0 switches to a fixed list of strengths: CbFc28 takes the place of TxtFc.
        Select Case CbEN206.SelectedIndex
            Case 0
                Beton.EN206_Fc = True
                TxtFc.Visible = False
                LblFcMpa.Visible = False
                CbFc28.Left = 355
                CbFc28.Top = 138
                CbFc28.Visible = True
                ' Beton.Fck is matched to the CbFc28 entry in the same order. For example, Fck 30
                ' selects item 5, while an unlisted value such as 27 falls back to item 4, the
                ' entry used for 25. CbFc28 needs at least 11 items for this to work.
                Select Case Beton.Fck
                    Case 8
                        CbFc28.Text = CbFc28.Items(0).ToString
                    Case 12
                        CbFc28.Text = CbFc28.Items(1).ToString
                    Case 16
                        CbFc28.Text = CbFc28.Items(2).ToString
                    Case 20
                        CbFc28.Text = CbFc28.Items(3).ToString
                    Case 25
                        CbFc28.Text = CbFc28.Items(4).ToString
                    Case 30
                        CbFc28.Text = CbFc28.Items(5).ToString
                    Case 35
                        CbFc28.Text = CbFc28.Items(6).ToString
                    Case 40
                        CbFc28.Text = CbFc28.Items(7).ToString
                    Case 45
                        CbFc28.Text = CbFc28.Items(8).ToString
                    Case 50
                        CbFc28.Text = CbFc28.Items(9).ToString
                    Case 55
                        CbFc28.Text = CbFc28.Items(10).ToString
                    Case Else
                        CbFc28.Text = CbFc28.Items(4).ToString
                End Select
                CbFc28.Focus()
            Case 1
                ' Index 1 allows a free value: the text box is shown, the list is hidden, and the
                ' focus moves to the text box.
                Beton.EN206_Fc = False
                CbFc28.Visible = False
                LblFcMpa.Visible = True
                TxtFc.Visible = True
                TxtFc.Focus()
        End Select
    End Sub

#End Region

End Class
