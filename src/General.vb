' Holds the shared state of one concrete-mix job (Aff, Beton, Ciment, Addition and the Sable and
' Gravillon lists) and the routines that reset, check, load, save and report on that state.
' Gestion_Keypress filters keystrokes for a TextBox, gestionderreur and gestionderreurCB check
' numeric fields, and LectureGen splits a text line into a 1-based token array for both file
' readers. Ecriture_fichier_Cfg_Ini and Lecture_fichier_Ini write and read a 33-line defaults file
' in the same fixed order, so a line added to one must be added to the other at the same place.
' SerializeData writes an index file of five timestamped base names plus one XML file per object,
' and DeSerializeData reads that index back and replaces the shared objects.
' Ecriture_Hypothese_Note_de_calcul writes the hypotheses chapter of the calculation note through
' an RtfAnsiTextWriter and hands the EN 206-1 requirements block to Affichage_Exigences_EN206_1.
Option Explicit On
Imports System.IO
Imports System
Imports System.Xml.Serialization
Imports System.Globalization
Imports System.Drawing.Printing
Imports System.Media
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.VisualBasic.ApplicationServices
Imports To_Rtf

Module General

    ''' <summary>
    ''' Module-level job state read and written by every routine here. Initialisation and
    ''' DeSerializeSysKeys assign new objects to these fields rather than changing the old ones, so
    ''' any reference captured before such a call keeps pointing at the replaced object.
    ''' </summary>
    Public Aff As New clsAffaire
    Public Beton As New clsBeton
    Public Ciment As New clsCiment
    Public Addition As New clsAddition
    ''' <summary>
    ''' The sand and gravel lists hold one element per aggregate in use. The defaults file only
    ''' reads and writes element 0, and the note loops over every element. Mise_a_zero_generale
    ''' leaves each list with exactly one fresh element.
    ''' </summary>
    Public Sable As New List(Of clsSable)
    Public Gravillon As New List(Of clsGravillon)

    ''' <summary>
    ''' La procedure gère les sécurités et l'initialisation de données
    ''' </summary>
    Public Sub Initialisation()

        ' Mise_a_zero_generale does not touch Aff, so this routine is the only one here that
        ' resets the job record together with the rest. Aff is replaced first, then the other
        ' objects and lists.
        Aff = New clsAffaire
        Mise_a_zero_generale()

    End Sub
    ''' <summary>
    ''' La procedure gère  l'initialisation de données
    ''' </summary>
    Public Sub Mise_a_zero_generale()

        ' Each list is cleared and then given one new element, so afterwards Sable.Count and
        ' Gravillon.Count are both 1. Ecriture_fichier_Cfg_Ini indexes element 0 of each list
        ' without a check, so it depends on this.
        Dim a As New clsSable
        Sable.Clear()
        Sable.Add(a)
        Dim b As New clsGravillon
        Gravillon.Clear()
        Gravillon.Add(b)
        Beton = New clsBeton
        Ciment = New clsCiment
        Addition = New clsAddition

    End Sub
    ''' <summary>
    ''' La procedure gère  l'initialisation de données
    ''' </summary>
    Public Sub Mise_a_zero_sable(ByVal i As Integer)
        ' Removes one of two sand entries, or all of them. When Beton.NbSable is 2, i = 0 removes
        ' the first element so the second moves to index 0, and i = 1 removes index 1 only when a
        ' second element exists. Case 0 has no count check, so it needs at least one element or
        ' RemoveAt throws. For any other NbSable the list is emptied. An i other than 0 or 1
        ' changes nothing.
        Select Case i
            Case 0
                If Beton.NbSable = 2 Then
                    Sable.RemoveAt(0)
                Else
                    Sable.Clear()
                End If

            Case 1
                If Beton.NbSable = 2 Then
                    If Sable.Count > 1 Then
                        Sable.RemoveAt(1)
                    End If
                Else
                    Sable.Clear()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' La procedure gère  l'initialisation de données
    ''' </summary>
    Public Sub Mise_a_zero_gravillon(ByVal i As Integer)
        ' Same rule as Mise_a_zero_sable, applied to Gravillon with Beton.NbGravillon. Example:
        ' with NbGravillon = 2 and two entries, i = 0 leaves only the former second gravel, now at
        ' index 0.
        Select Case i
            Case 0
                If Beton.NbGravillon = 2 Then
                    Gravillon.RemoveAt(0)
                Else
                    Gravillon.Clear()
                End If

            Case 1
                If Beton.NbGravillon = 2 Then
                    If Gravillon.Count > 1 Then
                        Gravillon.RemoveAt(1)
                    End If
                Else
                    Gravillon.Clear()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Returns 1 to accept and 0 to reject. Backspace, '.' and the ten digits are accepted and
    ''' every other character gives 0. The empty Then and ElseIf bodies are the accepted cases; only
    ''' the final Else changes jj. Gestion_Keypress uses this as its last check for keys it did not
    ''' remap.
    ''' </summary>
    Private Function checkUnicode(ByVal ee As System.Windows.Forms.KeyPressEventArgs) As Integer

        Dim jj As Integer = 1
        If ee.KeyChar = Convert.ToChar(Keys.Back) Then
        Else
            If ee.KeyChar = "." Then
            ElseIf ee.KeyChar = "0" Then
            ElseIf ee.KeyChar = "1" Then
            ElseIf ee.KeyChar = "2" Then
            ElseIf ee.KeyChar = "3" Then
            ElseIf ee.KeyChar = "4" Then
            ElseIf ee.KeyChar = "5" Then
            ElseIf ee.KeyChar = "6" Then
            ElseIf ee.KeyChar = "7" Then
            ElseIf ee.KeyChar = "8" Then
            ElseIf ee.KeyChar = "9" Then
            Else
                jj = 0
            End If
        End If
        Return jj

    End Function
    ''' <summary>
    ''' Cette routine permet de prendre en compte les kep press quand TextMode locked
    ''' </summary>
    ''' <param name="ee"></param>
    ''' <param name="text1"></param>
    ''' <param name="positif"></param>
    ''' <param name="entier"></param>
    ''' <remarks></remarks>
    Public Sub Gestion_Keypress(ByRef ee As KeyPressEventArgs, ByVal text1 As TextBox, ByVal positif As Boolean, ByVal entier As Boolean)

        ' The key goes through two If chains in turn. Any key that does not leave through Exit Sub
        ' reaches the second chain as well, so keys already remapped by the first chain are also
        ' passed to checkUnicode, which only sets Handled to True again. Remapped characters are
        ' appended to the end of the text whatever the caret position was.
        Dim Selected As Boolean = False

        ' A full selection also matches an empty box, where 0 equals 0. In either case the text is
        ' cleared and Selected is set, so a remapped key replaces the old value: selecting "45"
        ' and pressing 'é' leaves "2".
        If text1.SelectionLength = text1.Text.Length Then
            text1.Clear()
            Selected = True
        End If

        ' A comma is always swallowed. A dot is put in its place only when nothing was fully
        ' selected, decimals are allowed (entier False) and the text has no '.' or ',' yet.
        ' Example: "12" plus ',' gives "12.", while "12.5" plus ',' stays "12.5". After a full
        ' selection the box stays cleared.
        If ee.KeyChar = "," Then
            If Selected = False Then
                If entier = False Then
                    Dim s1 As String
                    s1 = text1.Text
                    If s1.Contains(".") Or s1.Contains(",") Then
                        ee.Handled = True
                        Exit Sub
                    Else
                        text1.Text = text1.Text & "."
                        ' Assigning Text puts the caret back at the start. This line moves it past
                        ' the new character so that later keys are typed after it.
                        text1.SelectionStart = text1.TextLength + 1
                    End If
                End If
            End If
            ee.Handled = True
        ElseIf ee.KeyChar = "." Then
            If Selected = True Then
                ee.Handled = True
                Exit Sub
            End If
            If entier = True Then
                ee.Handled = True
                Exit Sub
            Else
                Dim s1 As String
                s1 = text1.Text
                If s1.Contains(".") Or s1.Contains(",") Then
                    ee.Handled = True
                    Exit Sub
                End If
            End If
        ElseIf ee.KeyChar = "&" Then
            text1.Text = text1.Text & "1"
            text1.SelectionStart = text1.TextLength + 1
            ee.Handled = True
        ElseIf ee.KeyChar = "é" Then
            text1.Text = text1.Text & "2"
            text1.SelectionStart = text1.TextLength + 1
            ee.Handled = True
        ElseIf ee.KeyChar = Convert.ToChar(34) Then
            text1.Text = text1.Text & "3"
            text1.SelectionStart = text1.TextLength + 1
            ee.Handled = True
        ElseIf ee.KeyChar = "'" Then
            text1.Text = text1.Text & "4"
            text1.SelectionStart = text1.TextLength + 1
            ee.Handled = True
        ElseIf ee.KeyChar = "(" Then
            text1.Text = text1.Text & "5"
            text1.SelectionStart = text1.TextLength + 1
            ee.Handled = True
        ElseIf positif = True Then
            If ee.KeyChar = "-" Then
                text1.Text = text1.Text & "6"
                text1.SelectionStart = text1.TextLength + 1
                ee.Handled = True
                Exit Sub
            End If
        ElseIf positif = False Then
            If ee.KeyChar = "-" Then
                text1.Text = "-"
                text1.SelectionStart = text1.TextLength + 1
                ee.Handled = True
                Exit Sub
            End If
        End If
        ' Second chain. It remaps è, _, ç and à to 7, 8, 9 and 0. Any other key, including those
        ' the first chain already handled, goes to checkUnicode.
        If ee.KeyChar = "è" Then
            text1.Text = text1.Text & "7"
            text1.SelectionStart = text1.TextLength + 1
            ee.Handled = True
        ElseIf ee.KeyChar = "_" Then
            text1.Text = text1.Text & "8"
            text1.SelectionStart = text1.TextLength + 1
            ee.Handled = True
        ElseIf ee.KeyChar = "ç" Then
            text1.Text = text1.Text & "9"
            text1.SelectionStart = text1.TextLength + 1
            ee.Handled = True
        ElseIf ee.KeyChar = "à" Then
            text1.Text = text1.Text & "0"
            text1.SelectionStart = text1.TextLength + 1
            ee.Handled = True
        Else
            ' Letters and other symbols are blocked here. Digits, backspace and an accepted '.'
            ' keep Handled False so the TextBox processes them normally.
            If (checkUnicode(ee) = 0) Then
                ee.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Cette fonction vérifie que le champ est bien présenté
    ''' </summary>
    ''' <param name="e"></param>
    ''' <returns>vrai si erreur sur le champ</returns>
    ''' <remarks></remarks>
    Public Function gestionderreur(ByVal e As TextBox, ByRef ep1 As ErrorProvider) As Boolean
        ' Returns True and clears the provider message when the text is a number. Returns False
        ' and sets a message when the text is empty, is not numeric, or an exception occurs. Every
        ' path overwrites the initial True.
        Try
            gestionderreur = True
            If e.Text = "" Then
                ep1.SetError(e, "le champ n'a pas été renseigné!!")
                gestionderreur = False
            ElseIf Not e.Text = "" Then
                Dim IsNumeric As Boolean

                Dim temp As String = Convert.ToString(e.Text)
                temp = temp.Trim(" "c)
                ' Spaces are trimmed and commas become dots, then the text is parsed allowing only
                ' a leading sign and a decimal point, using the current culture's number format.
                ' Example: " -3,5 " becomes "-3.5". Thousands separators, exponents and currency
                ' symbols make the parse fail.
                temp = temp.Replace(",", ".")
                Dim db As Double
                IsNumeric = Double.TryParse(temp,
                                System.Globalization.NumberStyles.AllowLeadingSign Or
                                System.Globalization.NumberStyles.AllowDecimalPoint,
                                System.Globalization.NumberFormatInfo.CurrentInfo, db)
                If IsNumeric = False Then
                    ep1.SetError(e, "le champ n'est pas une valeur numérique !!")
                    Return False
                Else
                    ep1.SetError(e, "")
                    Return True
                End If
            End If
            ' Only the empty-text branch reaches this line, and it has already set the result to
            ' False.
            Exit Function
        Catch ex As Exception
            ' Any exception puts its message on the provider and returns False, so the caller
            ' treats the field as invalid.
            ep1.SetError(e, ex.Message)
            gestionderreur = False
        End Try
    End Function
    ''' <summary>
    ''' Cette fonction vérifie que le combobox est bien présenté
    ''' </summary>
    ''' <param name="e"></param>
    ''' <returns>vrai si erreur sur le champ</returns>
    ''' <remarks></remarks>

    Public Function gestionderreurCB(ByVal e As ComboBox, ByRef ep1 As ErrorProvider) As Boolean
        ' Same checks and return values as gestionderreur, applied to the text of a ComboBox:
        ' empty gives False with a message, non-numeric gives False, and a number gives True with
        ' the message cleared.
        Try
            gestionderreurCB = True
            If e.Text = "" Then
                ep1.SetError(e, "le champ n'a pas été renseigné!!")
                gestionderreurCB = False
            ElseIf Not e.Text = "" Then
                Dim IsNumeric As Boolean

                Dim temp As String = Convert.ToString(e.Text)
                temp = temp.Trim(" "c)
                temp = temp.Replace(",", ".")
                Dim db As Double
                IsNumeric = Double.TryParse(temp,
                                System.Globalization.NumberStyles.AllowLeadingSign Or
                                System.Globalization.NumberStyles.AllowDecimalPoint,
                                System.Globalization.NumberFormatInfo.CurrentInfo, db)
                If IsNumeric = False Then
                    ep1.SetError(e, "le champ n'est pas une valeur numérique !!")
                    Return False
                Else
                    ep1.SetError(e, "")
                    Return True
                End If
            End If
            Exit Function
        Catch ex As Exception
            ep1.SetError(e, ex.Message)
            gestionderreurCB = False
        End Try
    End Function
    ''' <summary>
    ''' cette procedure permet de lire une chaine de caractère ".....;....,...\t....."
    ''' </summary>
    ''' <param name="Ligne"></param>
    ''' <param name="Valeurs"></param>
    ''' <param name="Limite"></param>
    ''' <remarks></remarks>
    Public Sub LectureGen(ByVal Ligne As String,
                          ByRef Valeurs() As String,
                          ByRef Verif As Boolean,
                          Optional ByVal Limite As Integer = 10,
                          Optional ByVal NbreDouble As Boolean = False)

        ' Normalises the line first: lower-case; leading and trailing spaces, commas, semicolons,
        ' underscores and colons removed; tabs turned into spaces; spaces trimmed again. Example:
        ' "  1,5<tab>2;" becomes "1,5 2", which gives Valeurs(1) = "1.5" and Valeurs(2) = "2".
        Ligne = Ligne.ToLower()
        Ligne = Ligne.Trim(" "c, ","c, ";"c, "_"c, ":"c)
        Ligne = Ligne.Replace(Convert.ToChar(9), " "c)
        Ligne = Ligne.Trim(" "c)

        Dim L, LL As Integer
        Dim TempArray() As String
        ' Splitting on single spaces turns runs of spaces into empty tokens. These still count
        ' against Limite below but are skipped when copying.
        TempArray = Ligne.Split(" "c)

        ' With NbreDouble, every token that is not a Double after ',' becomes '.' is removed, and
        ' the tokens after it move left. nb counts removals and the array is shortened by nb at
        ' the end. Empty tokens fail the parse, so they are removed too.
        If NbreDouble = True Then
            Dim Val As Double
            Dim nb As Integer = 0
            For L = 1 To TempArray.Length
                If L > TempArray.Length - nb Then Exit For
                TempArray(L - 1) = TempArray(L - 1).Replace(",", ".")
                If Not Double.TryParse(TempArray(L - 1), Val) Then
                    For LL = L - 1 To TempArray.Length - 2
                        TempArray(LL) = TempArray(LL + 1)
                    Next
                    ' L is stepped back so the token that just moved into this position is checked
                    ' on the next pass. Example: ["a","1","b","2"] ends as ["1","2"] with nb = 2.
                    ' The loop stops once L passes Length − nb, because the slots beyond that are
                    ' leftover copies.
                    L = L - 1
                    nb = nb + 1
                End If
            Next
            System.Array.Resize(TempArray, TempArray.Length - nb)
        End If

        ' The count includes empty tokens when NbreDouble is False, so "1  2" with Limite 2 splits
        ' into three tokens and is refused. The message quotes the normalised line text.
        If TempArray.Length > Limite Then
            MessageBox.Show("Erreur lors de la lecture du fichier texte sur la ligne n°" & Ligne.ToString & " : " & Environment.NewLine &
                            "Le nombre de chaines de caractères excède la limite indiquée (" & "=" &
                             Limite.ToString & ").", "Sous-Module de lecture fichier texte LectureGen()",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' This is the only place LectureGen changes Verif. It never sets it back to True, so
            ' callers must set Verif to True before the first call and read it after each one.
            Verif = False
            Exit Sub
        End If

        ' Copying starts at Valeurs(1) and Valeurs(0) is never written. Callers therefore size
        ' Valeurs one above the token count, as Valeurs(10) for the ten XS to XA flags.
        LL = 0
        ' LL moves forward only for non-empty tokens, so "a  b" fills Valeurs(1) and Valeurs(2)
        ' with no gap.
        For L = 1 To TempArray.Length

            LL = LL + 1
            If TempArray(L - 1) = "" Then
                LL = LL - 1
            Else
                ' Tokens beyond the last slot of Valeurs are dropped and Verif stays as it was.
                ' Valeurs is not cleared first, so slots past the tokens of this line keep what an
                ' earlier call left there.
                If LL > Valeurs.Length - 1 Then
                    Exit Sub
                Else
                    Valeurs(LL) = TempArray(L - 1)
                    Valeurs(LL) = Valeurs(LL).Replace(",", ".")
                End If
            End If

        Next

    End Sub
    ''' <summary>
    ''' La procedure gère la lecture d'une chaine de caracteres pour récupérer, le chemin racine et le nom du fichier
    ''' </summary>
    ''' <param name="toto"></param>
    ''' <param name="Racine"></param>
    ''' <param name="NomFichier"></param>
    ''' <param name="Verif"></param>
    ''' <remarks></remarks>
    Public Sub Lecture_chaine_Racine(ByRef toto As String, ByRef Racine As String, ByRef NomFichier As String,
                                     ByRef Verif As Boolean)
        ' Splits a full path at its last backslash or slash. Racine excludes the separator and NomFichier
        ' keeps it: "C:\a\b.txt" gives "C:\a" and "\b.txt".
        Try
            toto.Trim(" "c, ","c, ";"c, "_"c, ":"c)

            ' A string without a separator makes LastIndexOfAny return -1 and Substring throw. The
            ' catch reports it and sets Verif to False.
            Dim sep As Integer = toto.LastIndexOfAny({"\"c, "/"c})
            Racine = toto.Substring(0, sep)
            ' NomFichier starts at the separator itself, so Racine & NomFichier rebuilds the input
            ' exactly.
            NomFichier = toto.Substring(sep, toto.Length - sep)

        Catch ex As Exception
            MessageBox.Show("Erreur lors de la lecture de la chaine " & toto.ToString & Environment.NewLine &
                        ex.Message & ex.StackTrace,
                        "Module Lecture_Chaine", MessageBoxButtons.OK, MessageBoxIcon.Information,
                        MessageBoxDefaultButton.Button1)
            ' Verif is only cleared here. A successful split leaves the caller's value unchanged.
            ' On failure both outputs keep their old contents, because the first Substring throws
            ' before anything is assigned.
            Verif = False
        End Try

    End Sub

#Region "Gestion des fichiers de sauvegarde des données (Affaire, ciment, etc.....)"
    ''' <summary>
    ''' Cette procédure créé les fichiers de sauvegarde des données sous format xml (Affaire, ciment, sable, etc.....)
    ''' </summary>
    ''' <remarks></remarks>

    Public Sub SerializeData()

        ' The index file written here has a title line and then five base names in the order
        ' beton, ciment, sable, gravillon, affaire. DeSerializeData reads them back in exactly
        ' this order. Each object is then written as XML in the Aff.msgData folder under its base
        ' name with ".xml" added.
        Dim Fichier_beton As String = String.Empty
        Dim Fichier_ciment As String = String.Empty
        Dim Fichier_sable As String = String.Empty
        Dim Fichier_gravillon As String = String.Empty
        Dim Fichier_affaire As String = String.Empty
        Dim SaveFile As StreamWriter = Nothing


        'Créer et écrit le fichier de sérialisation SaveFilename
        Try
            'création et ecriture du fichier de sauvegarde
            SaveFile = File.CreateText(Aff.FileName)
            ' The title line is skipped on reading, so its wording can change freely. Its position
            ' as the first line cannot.
            SaveFile.WriteLine("Formulation béton - Fichiers de sauvegarde de l'affaire")
            '**********************************************************************

            Fichier_beton = "Fichier_Beton_" & Mise_en_Forme_date(Date.Now)
            SaveFile.WriteLine(Fichier_beton)
            ' Date.Now is converted to text in the current culture's format and then made
            ' file-name safe. Each name calls it separately, so if the clock second changes
            ' between calls the suffixes differ. Loading still works because the exact names are
            ' stored in the index.
            Fichier_ciment = "Fichier_Ciment_" & Mise_en_Forme_date(Date.Now)
            SaveFile.WriteLine(Fichier_ciment)
            Fichier_sable = "Fichier_Sable_" & Mise_en_Forme_date(Date.Now)
            SaveFile.WriteLine(Fichier_sable)
            Fichier_gravillon = "Fichier_Gravillon_" & Mise_en_Forme_date(Date.Now)
            SaveFile.WriteLine(Fichier_gravillon)
            Fichier_affaire = "Fichier_Affaire_" & Mise_en_Forme_date(Date.Now)
            SaveFile.WriteLine(Fichier_affaire)

            SaveFile.Flush()
        Catch ex As Exception
            MessageBox.Show("Le fichier de sauvegarde ne peut être crée." & Environment.NewLine &
                    "SVP, verifiez que le nom du fichier est correct, et que vous avez la permission de lire ou d'écrire dans le répertoire indiqué." & Environment.NewLine & Environment.NewLine & "Erreur: " & ex.Message,
                    "Sauvegarde des données", MessageBoxButtons.OK,
                    MessageBoxIcon.Warning)
        Finally
            ' The writer is closed whether or not writing succeeded, so the index file is not left
            ' open when the XML files are written next.
            If SaveFile IsNot Nothing Then SaveFile.Close()
        End Try
        '************************************************************

        SerializeSysKeys(Aff.msgData & "\" & Fichier_beton & ".xml", Beton)
        ' The XML files are written whatever happened to the index file. Each SerializeSysKeys
        ' call catches its own errors, so a failure on one file does not stop the others.
        SerializeSysKeys(Aff.msgData & "\" & Fichier_ciment & ".xml", Ciment)
        SerializeSysKeys(Aff.msgData & "\" & Fichier_sable & ".xml", Sable)
        SerializeSysKeys(Aff.msgData & "\" & Fichier_gravillon & ".xml", Gravillon)
        SerializeSysKeys(Aff.msgData & "\" & Fichier_affaire & ".xml", Aff)

    End Sub
    ''' <summary>
    ''' Cette procedure gère l'appel de l'enregistrement des données
    ''' </summary>
    ''' <param name="Path"></param>
    ''' <param name="Objet"></param>
    ''' <remarks></remarks>
    Public Sub SerializeSysKeys(Path As String, Objet As Object)

        ' ne checke pas l'existence du repertoire par Xml ...
        Try
            ' Any exception from SaveXmlData, such as a type the XmlSerializer cannot handle or an
            ' I/O error, is shown as a warning and not passed to the caller. The caller therefore
            ' cannot tell whether the file was written.
            SaveXmlData(Path, Objet)
        Catch ex As Exception
            MessageBox.Show("Problème de sérialisation!" & Environment.NewLine &
                    "Erreur: " & ex.Message,
                    "Sauvegarde des données", MessageBoxButtons.OK,
                    MessageBoxIcon.Warning)
        End Try

    End Sub
    ''' <summary>
    ''' Cette procedure effectue la sérialisation des données
    ''' </summary>
    ''' <param name="Path"></param>
    ''' <param name="Objet"></param>
    ''' <remarks></remarks>
    Private Sub SaveXmlData(Path As String, Objet As Object)

        ' The serializer is built from the runtime type of the object, so the same routine handles
        ' single objects and the List(Of clsSable) and List(Of clsGravillon) collections.
        Dim typeObject As Type = Objet.GetType()
        ' crée la sérialisation
        Dim serializer As New XmlSerializer(typeObject)

        ' vérifie si le répertoire existe
        Dim fi As New FileInfo(Path)
        ' A missing target folder is created first, so a fresh data path does not make the save
        ' fail.
        If fi.Directory.Exists = False Then Directory.CreateDirectory(fi.DirectoryName)

        ' ouvre le flux de données
        Using wr As New FileStream(Path, FileMode.Create, FileAccess.Write)
            ' FileMode.Create truncates an existing file, so a file saved again under the same
            ' name is fully replaced, not appended to.
            serializer.Serialize(wr, Objet)
            wr.Close()
        End Using

    End Sub
#End Region

#Region "appel dématérialisation des données"
    ''' <summary>
    ''' Cette procedure gère l'appel de la routine de dematerialisation des fichiers de datas
    ''' </summary>
    ''' <param name="PathFileData"></param>
    ''' <remarks></remarks>
    Public Sub DeSerializeData(ByVal PathFileData As String, ByVal Racine As String, ByRef Verif As Boolean)

        ' Reads the index file written by SerializeData and then reloads the five objects. On
        ' entry Verif must be True, because LectureGen only ever clears it.
        Dim toto As String
        ' titi is only a scratch target for LectureGen. With its two slots, only the first token
        ' of a line is stored and any others are dropped. A line with more than ten
        ' space-separated tokens still clears Verif through the default limit.
        Dim titi(1) As String

        Dim Fichier_beton As String = String.Empty
        Dim Fichier_ciment As String = String.Empty
        Dim Fichier_sable As String = String.Empty
        Dim Fichier_gravillon As String = String.Empty
        Dim Fichier_affaire As String = String.Empty
        Dim LoadFile As StreamReader = Nothing

        'lit le fichier de sérialisation SaveFilename
        Try
            ' If the index file has fewer than six lines, ReadLine returns Nothing and LectureGen
            ' fails on it. The catch below then reports the error and clears Verif.
            LoadFile = File.OpenText(PathFileData)
            toto = LoadFile.ReadLine() 'Titre
            ' The first line is the title and is discarded. The five lines after it are the base
            ' names.
            toto = LoadFile.ReadLine()

            ' LectureGen checks the line; the name is taken from the line itself, since
            ' LectureGen lower-cases it and file names keep their case.
            LectureGen(toto, titi, Verif)
            ' Exit Sub inside the Try still runs the Finally block, so the reader is closed on
            ' this early return.
            If Verif = False Then Exit Sub
            Fichier_beton = toto.Trim()
            toto = LoadFile.ReadLine()
            LectureGen(toto, titi, Verif)
            If Verif = False Then Exit Sub
            Fichier_ciment = toto.Trim()
            toto = LoadFile.ReadLine()
            LectureGen(toto, titi, Verif)
            If Verif = False Then Exit Sub
            Fichier_sable = toto.Trim()
            toto = LoadFile.ReadLine()
            LectureGen(toto, titi, Verif)
            If Verif = False Then Exit Sub
            Fichier_gravillon = toto.Trim()
            toto = LoadFile.ReadLine()
            LectureGen(toto, titi, Verif)
            If Verif = False Then Exit Sub
            Fichier_affaire = toto.Trim()

        Catch ex As Exception
            ' Any read error shows a message, clears Verif and returns before any shared object is
            ' replaced, so the current job stays as it was.
            MessageBox.Show("Le fichier de sauvegarde ne peut être lu." & Environment.NewLine &
                        "SVP, verifiez que le nom du fichier est correct, et que vouz avez la permission de lire ou d'écrire dans le répertoire indiqué." & Environment.NewLine & Environment.NewLine & "Erreur: " & ex.Message,
                        "Lecture des données", MessageBoxButtons.OK,
                        MessageBoxIcon.Warning)
            Verif = False
            Exit Sub
        Finally
            If LoadFile IsNot Nothing Then LoadFile.Close()
        End Try
        '************************************************************

        If Not Racine = Aff.msgData Then
            ' The folder comes from Racine when it differs from the current Aff.msgData. The
            ' record file is loaded first and the others follow. Errors thrown while loading are
            ' not caught in this routine, so they pass to the caller.
            DeSerializeSysKeys(Racine & "\" & Fichier_affaire & ".xml", Aff, 1)
            DeSerializeSysKeys(Racine & "\" & Fichier_beton & ".xml", Beton, 2)
            DeSerializeSysKeys(Racine & "\" & Fichier_ciment & ".xml", Ciment, 3)
            DeSerializeSysKeys(Racine & "\" & Fichier_sable & ".xml", Sable, 4)
            DeSerializeSysKeys(Racine & "\" & Fichier_gravillon & ".xml", Gravillon, 5)
        Else
            ' In this branch Aff is replaced first, so the four paths after it use the msgData of
            ' the record just loaded. That value may differ from the folder that was compared
            ' above.
            DeSerializeSysKeys(Aff.msgData & "\" & Fichier_affaire & ".xml", Aff, 1)
            DeSerializeSysKeys(Aff.msgData & "\" & Fichier_beton & ".xml", Beton, 2)
            DeSerializeSysKeys(Aff.msgData & "\" & Fichier_ciment & ".xml", Ciment, 3)
            DeSerializeSysKeys(Aff.msgData & "\" & Fichier_sable & ".xml", Sable, 4)
            DeSerializeSysKeys(Aff.msgData & "\" & Fichier_gravillon & ".xml", Gravillon, 5)
        End If
        ' The sieve tables that Sables and Gravillons show are rebuilt from the lists just read.
        Lecture_Sable(Verif)
        Lecture_Gravillon(Verif)


    End Sub
    ''' <summary>
    ''' Cette procedure gère l'appel de la routine d'acquizition  des informations pour la deserialization
    ''' </summary>
    ''' <param name="Path"></param>
    ''' <param name="Objet"></param>
    ''' <param name="i"></param>
    ''' <remarks></remarks>
    Public Sub DeSerializeSysKeys(Path As String, ByVal Objet As Object, i As Integer)
        ' The argument passed in is used only for its runtime type. LoadXmlData fills this
        ' routine's own ByVal copy, and the Select then assigns that result to the shared field
        ' chosen by i. Any i outside 1 to 5 throws the loaded object away.
        LoadXmlData(Path, Objet)
        ' 1 is Aff, 2 is Beton, 3 is Ciment, 4 is Sable and 5 is Gravillon. If the file holds
        ' another type, CType throws InvalidCastException and the shared field keeps its old
        ' object.
        Select Case i
            Case 1
                Aff = CType(Objet, clsAffaire)
            Case 2
                Beton = CType(Objet, clsBeton)
            Case 3
                Ciment = CType(Objet, clsCiment)
            Case 4
                Sable = CType(Objet, List(Of clsSable))
            Case 5
                Gravillon = CType(Objet, List(Of clsGravillon))
        End Select
    End Sub
    ''' <summary>
    ''' Cette procedure effectue la demeterialisation des données vers la class
    ''' </summary>
    ''' <param name="Path"></param>
    ''' <param name="Objet"></param>
    ''' <remarks></remarks>
    Private Sub LoadXmlData(Path As String, ByRef Objet As Object)
        ' The serializer type comes from the object passed in. That object must therefore not be
        ' Nothing, or GetType throws before the file is opened.
        Dim typeObject As Type = Objet.GetType()
        ' crée la sérialisation
        Dim serializer As New XmlSerializer(typeObject)
        ' vérifie si le répertoire existe
        Dim fi As New FileInfo(Path)
        ' Creating a missing folder does not create the file. FileMode.Open then throws
        ' FileNotFoundException, which goes back to the caller.
        If fi.Directory.Exists = False Then Directory.CreateDirectory(fi.DirectoryName)
        ' ouvre le flux de données
        Using rd As New FileStream(Path, FileMode.Open, FileAccess.Read)
            ' charge les données
            Objet = serializer.Deserialize(rd)
            rd.Close()
        End Using
    End Sub
#End Region

    ''' <summary>
    ''' Remplace les séparateurs de la date par des "_"
    ''' </summary>
    ''' <param name="Toto"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Mise_en_Forme_date(ByVal Toto As String) As String
        ' Replaces '/', ' ' and ':' with '_' so that a date text can be used in a file name.
        ' Example: "a/b c:d" becomes "a_b_c_d". Other separators such as '-' or '.' are kept.
        Toto = Toto.Replace("/", "_")
        Toto = Toto.Replace(" ", "_")
        Toto = Toto.Replace(":", "_")
        Return Toto
    End Function

#Region "deserialization - serialization des parametres par defaut des données"
    ''' <summary>
    ''' cette procedure lit le fichier des valeurs par défauts des paramètres de configuration de l'application
    ''' </summary>
    ''' <param name="filename"></param>
    ''' <remarks></remarks>
    Public Sub Lecture_fichier_Ini(ByVal filename As String, ByRef Verif As Boolean)

        ' Reads the defaults file line by line in the exact order Ecriture_fichier_Cfg_Ini writes
        ' it: 33 lines, some of them headers that are skipped. Each token line is checked against
        ' its expected count through LectureGen's limit. The first failure closes the file and
        ' returns with Verif cleared.
        Dim LineStream As StreamReader = Nothing
        Dim toto As String
        ' titi has slots 0 to 10, and LectureGen fills slots 1 to 10, which matches the largest
        ' limit used here. Tokens are assigned to properties through implicit conversion, so a
        ' token that does not fit the property type throws and ends in the catch.
        Dim titi(10) As String


        Try
            LineStream = File.OpenText(filename)
            toto = LineStream.ReadLine() 'Titre
            toto = LineStream.ReadLine() 'info
            ' Redacteur, Chantier and both default paths are taken from the raw line, so their
            ' case and spaces are kept. Aff.msgData set here becomes the XML folder used by
            ' SerializeData and the folder compared in DeSerializeData.
            toto = LineStream.ReadLine()
            Aff.Redacteur = toto
            toto = LineStream.ReadLine()
            Aff.Chantier = toto
            toto = LineStream.ReadLine() 'nom du fichier résultat par défaut
            Aff.msgResult = toto
            toto = LineStream.ReadLine() 'nom du fichier des données par défaut
            Aff.msgData = toto
            toto = LineStream.ReadLine()
            ' titi is never cleared between calls. A line with fewer tokens than expected leaves
            ' the remaining slots holding values from an earlier line, and those values get
            ' assigned.
            LectureGen(toto, titi, Verif, 2)
            If Verif = False Then
                LineStream.Close()
                Exit Sub
            Else
                Aff.i_result = titi(1)
                Aff.i_data = titi(2)
            End If
            toto = LineStream.ReadLine()
            LectureGen(toto, titi, Verif, 2)
            If Verif = False Then
                LineStream.Close()
                Exit Sub
            Else
                Aff.Aide_Largeur = titi(1)
                Aff.Aide_Hauteur = titi(2)
            End If

            toto = LineStream.ReadLine() 'Titre formulaire configuration Onglet Editeur
            toto = LineStream.ReadLine()
            ' Editeur goes through LectureGen, so it is lower-cased. A value containing a space
            ' splits into two tokens and goes over the limit of 1, which clears Verif.
            LectureGen(toto, titi, Verif, 1)
            If Verif = False Then
                LineStream.Close()
                Exit Sub
            Else
                Aff.Editeur = titi(1)
            End If

            toto = LineStream.ReadLine() 'Titre formulaire configuration Onglet Béton
            With Beton
                toto = LineStream.ReadLine()
                LectureGen(toto, titi, Verif, 1)
                If Verif = False Then
                    LineStream.Close()
                    Exit Sub
                Else
                    .Formulation = titi(1)

                    toto = LineStream.ReadLine()
                    LectureGen(toto, titi, Verif, 2)
                    If Verif = False Then
                        LineStream.Close()
                        Exit Sub
                    Else
                        .EN206_Fc = titi(1)
                        .Fck = titi(2)
                    End If
                    toto = LineStream.ReadLine()
                    ' Nine exposure-related values on one line: EN206 followed by X0 and the XC
                    ' and XD flags. The line after it carries the ten XS, XF and XA flags. Flags
                    ' written as "True"/"False" come back lower-cased, and the assignment converts
                    ' each token to the property's type.
                    LectureGen(toto, titi, Verif, 9)
                    If Verif = False Then
                        LineStream.Close()
                        Exit Sub
                    Else
                        .EN206 = titi(1)
                        .X0_ClassExpo = titi(2)
                        .XC1 = titi(3)
                        .XC2 = titi(4)
                        .XC3 = titi(5)
                        .XC4 = titi(6)
                        .XD1 = titi(7)
                        .XD2 = titi(8)
                        .XD3 = titi(9)
                    End If
                    toto = LineStream.ReadLine()
                    LectureGen(toto, titi, Verif, 10)
                    If Verif = False Then
                        LineStream.Close()
                        Exit Sub
                    Else
                        .XS1 = titi(1)
                        .XS2 = titi(2)
                        .XS3 = titi(3)
                        .XF1 = titi(4)
                        .XF2 = titi(5)
                        .XF3 = titi(6)
                        .XF4 = titi(7)
                        .XA1 = titi(8)
                        .XA2 = titi(9)
                        .XA3 = titi(10)
                    End If
                    toto = LineStream.ReadLine()
                    LectureGen(toto, titi, Verif, 1)
                    If Verif = False Then
                        LineStream.Close()
                        Exit Sub
                    Else
                        .FcmCoef = titi(1)
                    End If
                    toto = LineStream.ReadLine()
                    LectureGen(toto, titi, Verif, 1)
                    If Verif = False Then
                        LineStream.Close()
                        Exit Sub
                    Else
                        .Slump = titi(1)
                    End If
                    toto = LineStream.ReadLine()
                    LectureGen(toto, titi, Verif, 1)
                    If Verif = False Then
                        LineStream.Close()
                        Exit Sub
                    Else
                        .Vibration = titi(1)
                    End If

                End If
            End With

            ' The header line is skipped. If the list is empty, one default sand is added so that
            ' index 0 exists. Only that first sand receives defaults.
            toto = LineStream.ReadLine() 'Titre formulaire configuration Onglet Sable
            Dim ss As clsSable
            If Sable.Count = 0 Then
                ss = New clsSable
                Sable.Add(ss)
            End If
            With Sable(0)
                toto = LineStream.ReadLine() 'identification par titre defaut
                .NomSable = toto
                toto = LineStream.ReadLine()
                ' The nine sand values are assigned in order: Densite, Humidite, TeneurFines, ds,
                ' Dms, Forme, Choix_mesureGranulo, mfCible, Wabs. The writer uses the same order.
                LectureGen(toto, titi, Verif, 9)
                If Verif = False Then
                    LineStream.Close()
                    Exit Sub
                Else
                    .Densite = titi(1)
                    .Humidite = titi(2)
                    .TeneurFines = titi(3)
                    .ds = titi(4)
                    .Dms = titi(5)
                    .Forme = titi(6)
                    .Choix_mesureGranulo = titi(7)
                    .mfCible = titi(8)
                    .Wabs = titi(9)
                End If
            End With

            toto = LineStream.ReadLine() 'Titre formulaire configuration Onglet Gravillon
            Dim gg As clsGravillon
            ' As for sand, a default element is added when the list is empty. The nine gravel
            ' values differ in order from sand: Wabs comes third.
            If Gravillon.Count = 0 Then
                gg = New clsGravillon
                Gravillon.Add(gg)
            End If
            With Gravillon(0)
                toto = LineStream.ReadLine() 'identification par titre defaut
                .NomGravillon = toto
                toto = LineStream.ReadLine()
                LectureGen(toto, titi, Verif, 9)
                If Verif = False Then
                    LineStream.Close()
                    Exit Sub
                Else
                    .Densite = titi(1)
                    .Humidite = titi(2)
                    .Wabs = titi(3)
                    .dg = titi(4)
                    .Dmg = titi(5)
                    .Qualite = titi(6)
                    .Petrographie = titi(7)
                    .Forme = titi(8)
                    .Choix_mesureGranulo = titi(9)
                End If
            End With

            toto = LineStream.ReadLine() 'Titre formulaire configuration Onglet Ciment Addition
            ' The cement and addition defaults go into Beton.Ciment and Beton.Addition. The module
            ' fields Ciment and Addition are not touched by this file.
            With Beton.Ciment
                toto = LineStream.ReadLine()
                LectureGen(toto, titi, Verif, 3)
                If Verif = False Then
                    LineStream.Close()
                    Exit Sub
                Else
                    .Type = titi(1)
                    .Clinker = titi(2)
                    .Constituant = titi(3)
                    toto = LineStream.ReadLine()
                    LectureGen(toto, titi, Verif, 3)
                    If Verif = False Then
                        LineStream.Close()
                        Exit Sub
                    Else
                        .FcE325 = titi(1)
                        .FcE425 = titi(2)
                        .FcE525 = titi(3)
                    End If
                End If
            End With
            With Beton.Addition
                toto = LineStream.ReadLine()
                ' There is no header line between the cement lines and these two addition lines.
                ' The first carries eight density/k pairs' worth of values (four pairs), the
                ' second three pairs.
                LectureGen(toto, titi, Verif, 8)
                If Verif = False Then
                    LineStream.Close()
                    Exit Sub
                Else
                    .L_dens = titi(1)
                    .L_k = titi(2)
                    .LL_dens = titi(3)
                    .LL_k = titi(4)
                    .MK_dens = titi(5)
                    .MK_k = titi(6)
                    .V_dens = titi(7)
                    .V_k = titi(8)
                End If
                toto = LineStream.ReadLine()
                LectureGen(toto, titi, Verif, 6)
                If Verif = False Then
                    LineStream.Close()
                    Exit Sub
                Else
                    .S_dens = titi(1)
                    .S_k = titi(2)
                    .D_dens = titi(3)
                    .D_k = titi(4)
                    .U_dens = titi(5)
                    .U_k = titi(6)
                End If
            End With


            toto = LineStream.ReadLine() 'Titre formulaire configuration Onglet Méthode Dreux-Gorisse
            ' The two method-specific sections each start with a header line that is skipped,
            ' followed by one token line.
            With Aff
                toto = LineStream.ReadLine()
                LectureGen(toto, titi, Verif, 2)
                If Verif = False Then
                    LineStream.Close()
                    Exit Sub
                Else
                    .BorneMollePlastique = titi(1)
                    .BornePlastiqueFerme = titi(2)
                End If
            End With

            toto = LineStream.ReadLine() 'Titre formulaire configuration Onglet Méthode Baron-Ollivier
            With Aff
                toto = LineStream.ReadLine()
                LectureGen(toto, titi, Verif, 1)
                If Verif = False Then
                    LineStream.Close()
                    Exit Sub
                Else
                    .BaronCoefTabD = titi(1)
                End If
            End With


        Catch ex As Exception
            ' Any exception, including a ReadLine that returns Nothing on a short file, shows the
            ' message and clears Verif. Values already assigned before the failure stay in place.
            MessageBox.Show("Erreur lors de la lecture du fichier: " & Environment.NewLine &
                            "Exception: " & ex.Message & ex.StackTrace,
                            "General: Module lecture fichier ini", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Verif = False
        Finally
            ' Also runs after the explicit Close calls on the early returns. Closing the reader a
            ' second time has no further effect.
            If LineStream IsNot Nothing Then LineStream.Close()
        End Try
    End Sub
    ''' <summary>
    ''' cette procedure ecrit le fichier de configuration des valeurs par défauts des paramètres de configuration de l'application
    ''' </summary>
    ''' <param name="filename"></param>
    ''' <remarks></remarks>
    Public Sub Ecriture_fichier_Cfg_Ini(ByVal filename As String, ByRef Verif As Boolean)

        ' Writes the defaults in the order Lecture_fichier_Ini expects, with values on a line
        ' separated by single spaces. A value that itself contains a space comes back as extra
        ' tokens and will not fit the reader's limits. File.CreateText replaces any existing file.
        Dim SaveFile As StreamWriter = Nothing


        Try
            'création et ecriture du fichier de sauvegarde
            SaveFile = File.CreateText(filename)
            ' The header lines are skipped by the reader, so their text can change freely, but
            ' each one must stay on its own line to keep the 33-line layout.
            SaveFile.WriteLine("Fichier des valeurs par défauts Labo Béton")

            SaveFile.WriteLine("formulaire configuration Onglet Général")
            SaveFile.WriteLine(Aff.Redacteur)
            SaveFile.WriteLine(Aff.Chantier)
            SaveFile.WriteLine(Aff.msgResult)
            SaveFile.WriteLine(Aff.msgData)
            ' Numbers are written in the current culture's format. If that format uses a decimal
            ' comma, LectureGen turns it back into a dot when the file is read.
            SaveFile.WriteLine(Aff.i_result & " " & Aff.i_data)
            SaveFile.WriteLine(Aff.Aide_Largeur & " " & Aff.Aide_Hauteur)

            SaveFile.WriteLine("formulaire configuration Onglet Editeur ")
            SaveFile.WriteLine(Aff.Editeur)

            SaveFile.WriteLine("formulaire configuration Onglet Béton ")
            With Beton
                SaveFile.WriteLine(.Formulation)
                SaveFile.WriteLine(.EN206_Fc & " " & .Fck)
                SaveFile.WriteLine(.EN206 & " " & .X0_ClassExpo & " " & .XC1 & " " & .XC2 & " " & .XC3 & " " & .XC4 & " " &
                                   .XD1 & " " & .XD2 & " " & .XD3)
                SaveFile.WriteLine(.XS1 & " " & .XS2 & " " & .XS3 & " " & .XF1 & " " & .XF2 & " " & .XF3 & " " & .XF4 & " " &
                                   .XA1 & " " & .XA2 & " " & .XA3)
                SaveFile.WriteLine(.FcmCoef)
                SaveFile.WriteLine(.Slump)
                SaveFile.WriteLine(.Vibration)
            End With
            SaveFile.WriteLine("formulaire configuration Onglet Sable ")
            ' Index 0 is used without a check. An empty Sable or Gravillon list throws here, the
            ' catch reports it, and the file is left partly written.
            With Sable(0)
                SaveFile.WriteLine(.NomSable)
                SaveFile.WriteLine(.Densite & " " & .Humidite & " " & .TeneurFines & " " & .ds & " " & .Dms & " " &
                                   .Forme & " " & .Choix_mesureGranulo & " " & .mfCible & " " & .Wabs)
            End With

            SaveFile.WriteLine("formulaire configuration Onglet Gravillon ")
            With Gravillon(0)
                SaveFile.WriteLine(.NomGravillon)
                SaveFile.WriteLine(.Densite & " " & .Humidite & " " & .Wabs & " " & .dg & " " & .Dmg & " " &
                                   .Qualite & " " & .Petrographie & " " & .Forme & " " & .Choix_mesureGranulo)

            End With

            SaveFile.WriteLine("formulaire configuration Onglet Ciment Additions")
            With Beton.Ciment
                SaveFile.WriteLine(.Type & " " & .Clinker & " " & .Constituant)
                SaveFile.WriteLine(.FcE325 & " " & .FcE425 & " " & .FcE525)
            End With

            With Beton.Addition
                SaveFile.WriteLine(.L_dens & " " & .L_k & " " & .LL_dens & " " & .LL_k & " " & .MK_dens & " " &
                                   .MK_k & " " & .V_dens & " " & .V_k)
                SaveFile.WriteLine(.S_dens & " " & .S_k & " " & .D_dens & " " & .D_k & " " & .U_dens & " " &
                                   .U_k)

            End With

            SaveFile.WriteLine("formulaire configuration Onglet Méthode Dreux-Gorisse")
            With Aff
                SaveFile.WriteLine(.BorneMollePlastique & " " & .BornePlastiqueFerme)
            End With

            SaveFile.WriteLine("formulaire configuration Onglet Méthode Baron - Ollivier")
            With Aff
                SaveFile.WriteLine(.BaronCoefTabD)
            End With

            ' Flush before the Finally closes the writer, so everything written is on disk even
            ' though the writer is closed outside the Try body.
            SaveFile.Flush()
        Catch ex As Exception
            MessageBox.Show("Le fichier n'a pas pu être ouvert ou écrit. Vérifiez que le nom du fichier et son chemin d'accès soient exact." & Environment.NewLine &
                        "Exception: " & ex.Message,
                        "Module écriture fichier de configuration", MessageBoxButtons.OK,
                        MessageBoxIcon.Exclamation)
            ' Verif is only cleared on failure, so the caller must set it to True beforehand.
            Verif = False
        Finally
            If SaveFile IsNot Nothing Then SaveFile.Close()
        End Try
        '************************************************************

    End Sub
#End Region

#Region "Ecriture des deux premiers chapitres de la note de calcul"
    ''' <summary>
    ''' Gère l'ecriture des hypothèses utilisées pour la rédaction de la note de calcul
    ''' </summary>
    ''' <param name="rtf"></param>
    ''' <remarks></remarks>
    Public Sub Ecriture_Hypothese_Note_de_calcul(ByRef rtf As RtfAnsiTextWriter)

        ' Writes chapter 1 of the calculation note: the heading, the standards used, the required
        ' properties and the components. Everything sits in one RTF group, except for a break
        ' around the EN 206-1 requirements block. Apart from writing, the routine adds a warning
        ' to Aff.msg_Avertiss and calls Calcul_ValeursLimitesBeton.
        Dim Texte As String = String.Empty
        Dim prise As String = String.Empty
        Dim constituant As String = String.Empty

        ' This group is closed near the end of the routine, and also closed and reopened around
        ' the EN 206-1 block, so every WriteStartGroup here is matched by a WriteEndGroup.
        rtf.WriteStartGroup()

        'entete du document

        rtf.NewParagraph(RtfAnsiTextWriter.Align.centre)
        rtf.Bold = True
        rtf.FontSize = 18
        rtf.Underline = True
        rtf.WriteString("Formulation du béton")
        rtf.NewLine()
        rtf.Bold = False
        rtf.FontSize = 9
        rtf.Underline = False
        rtf.NewParagraph(RtfAnsiTextWriter.Align.gauche)

        rtf.WriteString("Note de calcul du : ")
        ' The note date uses the same underscore-separated text as the save file names.
        Texte = Mise_en_Forme_date(Date.Now)
        rtf.WriteString(Texte)
        rtf.NewLine()
        rtf.WriteString("Rédacteur : " & Aff.Redacteur)
        rtf.NewLine()
        rtf.WriteString("Chantier : " & Aff.Chantier)
        rtf.NewLine()
        rtf.WriteString("Logiciel : Labon Beton  -  version " & My.Application.Info.Version.ToString &
                        "   2009 - " & Date.Now.Year.ToString)
        rtf.NewLine()
        rtf.NewLine()

        'Rappel des hypothèses
        rtf.FontSize = 12
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString("1 - Rappel des hypothèses")
        rtf.Bold = False
        rtf.FontSize = 11
        rtf.NewLine()
        rtf.NewLine()

        rtf.WriteString("1 - 1 : Normes et documents ")
        rtf.Underline = False
        rtf.FontSize = 9
        rtf.NewLine()
        rtf.NewLine()

        ' EN206 picks the reference texts: 1 and 2 each add two lines, and 0 writes a reminder and
        ' records a warning. Any other value writes nothing here.
        Select Case Beton.EN206
            Case 1
                rtf.WriteString("-  NF EN 206-1 d'avril 2004 et annexe nationale ")
                rtf.NewLine()
                rtf.WriteString("-  Les classes d’exposition – Aides à la prescription – Recommandations professionnelles – CERIB – FIB – Décembre 2009")
                rtf.NewLine()
            Case 2
                rtf.WriteString("-  NF EN 206-1 2020 et annexe nationale ")
                rtf.NewLine()
                rtf.WriteString("-  Les classes d’exposition – Aides à la prescription – Recommandations professionnelles – CERIB – FIB – Décembre 2009")
                rtf.NewLine()
            Case 0
                rtf.WriteString("La référence à la norme NF EN 206-1 n'a pas été sélectionnée. Pour rappel, aucun ouvrage en béton en France ne peut être réalisé si le béton qui le constitue, n'est pas conforme à l'EN206-1.")
                rtf.NewLine()
                ' The warning is added on every call, so producing the note twice puts two
                ' identical entries in Aff.msg_Avertiss.
                Aff.msg_Avertiss.Add("Béton non conforme à l'EN206-1")
        End Select

        rtf.WriteString("-  NF EN 197-1 - ciments courants ")
        rtf.NewLine()
        rtf.WriteString("-  NF EN 1008 - eau de gâchage pour béton ")
        rtf.NewLine()
        rtf.WriteString("-  NF EN 12620 - granulats pour béton ")
        rtf.NewLine()

        ' Formulation 1 and 2 are the two calculation methods named in the next section. For
        ' method 1, an extra reference is added when either of the two table choices is 2.
        If Beton.Formulation = 1 Then
            rtf.WriteString("-  Nouveau guide du béton et de ses constituants  - 8ième édition 1998 3ième tirage 2007 – G. Dreux & J. FESTA- Edition Eyrolles")
            rtf.NewLine()
            If Beton.Dreux_TabE = 2 Or Beton.Dreux_TabKdg = 2 Then
                rtf.WriteString("-  TD – Formulation d’un béton ordinaire – Ecole Normale Supérieure Paris-Saclay – 15/10/2018")
                rtf.NewLine()
            End If
            rtf.NewLine()
        End If
        If Beton.Formulation = 2 Then
            rtf.WriteString("-  Les bétons – Bases et données pour leur formulation  écrit sous la direction de Jacques Baron et Jean-Pierre Ollivier et paru aux Editions Eyrolles")
            rtf.NewLine()
            rtf.NewLine()
        End If

        rtf.FontSize = 11
        rtf.Underline = True
        rtf.WriteString("1 - 2 : Exigences formulées")
        rtf.Underline = False
        rtf.FontSize = 9
        rtf.NewLine()
        rtf.NewLine()


        rtf.WriteString("-  Méthode de calcul utilisée: ")

        Select Case Beton.Formulation
            Case 1
                rtf.WriteString(" Méthode Dreux - Gorisse")
                ' If either table is 2, the amended wording is used. Both 1 gives the strict
                ' wording and both 3 gives the combined-tables wording. A mix of 1 and 3 adds
                ' nothing after the method name.
                If Beton.Dreux_TabKdg = 2 Or Beton.Dreux_TabE = 2 Then
                    rtf.WriteString(" amendé par modifications portées par l'Ecole Normale Supérieure Paris-Saclay - Voir note TD librement accessible sur le net.")
                ElseIf Beton.Dreux_TabKdg = 1 And Beton.Dreux_TabE = 1 Then
                    rtf.WriteString(" stricte.")
                ElseIf Beton.Dreux_TabKdg = 3 And Beton.Dreux_TabE = 3 Then
                    rtf.WriteString(" avec utilisation des tableaux composés.")
                End If
            Case 2
                rtf.WriteString(" Méthode Baron - Ollivier")
        End Select
        rtf.NewLine()

        With Beton
            rtf.InsertTab()

            rtf.WriteString("▸ résistance caractéristique souhaitée fck = " & .Fck.ToString & " MPa")
            rtf.NewLine()

            Select Case Beton.Formulation
                Case 1
                    rtf.InsertTab()

                    ' The slump index is turned into centimetres as (Slump + 1) × 0.5. Example:
                    ' Slump = 5 gives "3.0 cm" and Slump = 0 gives "0.5 cm". The decimal mark
                    ' follows the current culture.
                    rtf.WriteString("▸ ouvrabilité souhaitée " & ((.Slump + 1) * 0.5).ToString("#0.0") & " cm d'affaissement au cône d'Abrams.")
                    rtf.NewLine()

                    ' Texte is not reset before this Select, so a Vibration outside 1 to 4 leaves
                    ' the previous text in place.
                    Select Case .Vibration
                        Case 1
                            Texte = " par vibration légère (piquage, damage, ...)"
                        Case 2
                            Texte = " par vibration légère (régle vibrante, etc. ...)"
                        Case 3
                            Texte = " par vibration normale (aiguilles vibrantes, etc. ... )"
                        Case 4
                            Texte = " par vibration puissante (coffrage vibrant, etc. ...)"
                    End Select
                    rtf.InsertTab()

                    rtf.WriteString("▸ mode de mise en place dans son coffrage" & Texte)
                    rtf.NewLine()
                Case 2

                    ' For method 2, Slump is read as a consistency class from 1 to 4, not as a
                    ' centimetre index as it is for method 1.
                    Select Case .Slump
                        Case 1
                            Texte = "S1 soit une consistance Ferme (F)"
                        Case 2
                            Texte = "S2 soit une consistance Plastique (P)"
                        Case 3
                            Texte = "S3 soit une consistance Trés Plastique (TP)"
                        Case 4
                            Texte = "S4 soit une consistance Fluide (Fl)"
                    End Select

                    rtf.InsertTab()
                    rtf.WriteString("▸ ouvrabilité souhaitée : " & Texte)
                    rtf.NewLine()

                    ' Cases 1 and 2 describe how the concrete is produced. Case 3 prints the
                    ' target mean strength Fcm rounded to whole MPa instead.
                    Select Case .Fabrication

                        Case 1
                            Texte = "▸ fabrication en centrale équipé de sonde d'humidité, wattmètre différentiel, etc. ..."
                        Case 2
                            Texte = "▸ fabrication sur chantier ou en centrale non régulé, etc ...."
                        Case 3
                            Texte = "▸ résistance moyenne en compression visée : " & .Fcm.ToString("#0") & " MPa."
                    End Select

                    rtf.InsertTab()
                    rtf.WriteString(Texte)
                    rtf.NewLine()

                    Select Case .Delai
                        Case 0
                            Texte = "délai inférieur à 30 minutes"
                        Case 1
                            Texte = "délai supérieur à 30 minutes"
                    End Select


                    rtf.InsertTab()
                    rtf.WriteString("▸ Transport et mise en oeuvre du béton : " & Texte)
                    rtf.NewLine()

                    rtf.InsertTab()
                    rtf.WriteString("▸ Température du béton frais : " & .Temperature & "°")
                    rtf.NewLine()

                    rtf.InsertTab()
                    rtf.WriteString("▸ Corrections pour la composition de la courbe granulaire : ")
                    rtf.NewLine()
                    ' The correction block prints the reinforcement density class, then one
                    ' indented line each for the pumpable and sand-fineness corrections when those
                    ' flags are set.
                    Select Case .DensiteFerraillage
                        Case 0
                            Texte = "Ouvrage non armé"
                        Case 1
                            Texte = "Ouvrage avec densité de ferraillage =< à 80 kg/m3"
                        Case 2
                            Texte = "Ouvrage avec densité de ferraillage > à 80 kg/m3"
                    End Select
                    rtf.InsertTab()
                    rtf.InsertTab()

                    rtf.WriteString("▸ " & Texte)
                    rtf.NewLine()

                    If .Pompe = True Then
                        Texte = "Béton de qualité pompable"
                        rtf.InsertTab()
                        rtf.InsertTab()

                        rtf.WriteString("▸ " & Texte)
                        rtf.NewLine()
                    End If
                    If .Correction_Ks = True Then
                        Texte = "Module de finesse du sable"
                        rtf.InsertTab()
                        rtf.InsertTab()

                        rtf.WriteString("▸ " & Texte)
                        rtf.NewLine()
                    End If
            End Select

            ' EN206 is 0 when no reference is chosen, so this test separates 1 and 2 from 0. Any
            ' value other than 1 is labelled with the second reference.
            If .EN206 > 0.1 Then
                rtf.WriteString("-  Exigences de durabilité vis à vis de l'EN 206-1 ")
                If .EN206 = 1 Then rtf.WriteString("(2004) :") Else rtf.WriteString("(2022) :")
                rtf.NewLine()

                Dim dmg As Double
                ' The largest maximum gravel size is passed on. Example: Dmg values 12.5 and 20
                ' give 20. An NbGravillon other than 1 or 2 leaves dmg at 0. Case 2 needs two
                ' gravel entries, or the index throws.
                Select Case .NbGravillon
                    Case 1
                        dmg = Gravillon(0).Dmg
                    Case 2
                        dmg = Math.Max(Gravillon(0).Dmg, Gravillon(1).Dmg)

                End Select
                Calcul_ValeursLimitesBeton(True, dmg)
                ' This group is closed before the call, which opens and closes its own, and a new
                ' one is opened afterwards. The plain-text summary returned in Texte is not used
                ' by the note and is cleared.
                rtf.WriteEndGroup()
                Affichage_Exigences_EN206_1(Texte, rtf)
                Texte = String.Empty
                rtf.WriteStartGroup()
            Else
                rtf.WriteString("-  Aucune exigences de durabilité vis à vis de l'EN 206-1.")
                rtf.NewLine()
            End If
            rtf.NewLine()
        End With

        rtf.FontSize = 11
        rtf.Underline = True
        rtf.WriteString("1 - 3 : Caractéristiques des composants constituant le béton")
        rtf.Underline = False
        rtf.FontSize = 9
        rtf.NewLine()
        rtf.NewLine()

        With Beton.Ciment
            ' Builds the cement designation from four indices. Example: Type 2, Clinker 1,
            ' Constituant 8, ClasseResistance 42.5 and Prise 2 give "CEM II/A-L 42.5 R". Type 1
            ' leaves out the clinker and constituent parts. An index outside its listed range adds
            ' nothing.
            Select Case .Clinker
                Case 1
                    prise = "A-"
                Case 2
                    prise = "B-"
                Case 3
                    prise = "C-"
            End Select

            Select Case .Constituant
                Case 1
                    constituant = "S"
                Case 2
                    constituant = "D"
                Case 3
                    constituant = "P"
                Case 4
                    constituant = "Q"
                Case 5
                    constituant = "V"
                Case 6
                    constituant = "W"
                Case 7
                    constituant = "T"
                Case 8
                    constituant = "L"
                Case 9
                    constituant = "LL"
            End Select

            Select Case .Type
                Case 1
                    Texte = "CEM I " & .ClasseResistance.ToString("#0.0") & " "
                Case 2
                    Texte = "CEM II/" & prise & constituant & " " & .ClasseResistance.ToString("#0.0") & " "
                Case 3
                    Texte = "CEM III/" & prise & constituant & " " & .ClasseResistance.ToString("#0.0") & " "
            End Select

            Select Case .Prise
                Case 1
                    Texte = Texte & "N"
                Case 2
                    Texte = Texte & "R"
            End Select

            rtf.WriteString("-  Ciment : " & Texte & " - classe vraie " & .FcE.ToString & " MPa - densité " & Beton.Ciment.Densite.ToString("#0.00") & " T/m3")
            rtf.NewLine()

        End With

        With Beton.Addition
            ' Index 0 writes "no addition" and ends the line. Indices 1 to 7 name the addition and
            ' leave the line open, so density, k and quantity follow on the same line.
            Select Case .Addition
                Case 0
                    rtf.WriteString("-  Addition : aucune addition")
                    rtf.NewLine()
                Case 1
                    rtf.WriteString("-  Addition : addition calcaire de catégorie A ")
                Case 2
                    rtf.WriteString("-  Addition : addition calcaire de catégorie B ")
                Case 3
                    rtf.WriteString("-  Addition : addition cendre volante siliceuse ")
                Case 4
                    rtf.WriteString("-  Addition : addition laitier moulu ")
                Case 5
                    rtf.WriteString("-  Addition : fumée de silice ")
                Case 6
                    rtf.WriteString("-  Addition : addition siliceuse de minéralogie QZ ")
                Case 7
                    rtf.WriteString("-  Addition : Métakaolin de type A ")
            End Select
            If .Addition > 0 Then
                rtf.WriteString("- densité: " & .MV.ToString("#0.00") & "kg/L - coefficient k: " & .k.ToString("#0.00") & " - quantité: ")
                ' ComplementFines is tested before Q_Impose, so when both are set the
                ' fines-complement wording wins and the imposed quantity is not shown.
                If .ComplementFines = True Then
                    rtf.WriteString(" calculée comme complément en fines si besoin.")
                ElseIf .Q_Impose = True Then
                    rtf.WriteString(.QuantiteImpose.ToString("#0.0") & " kg/m3.")
                Else
                    rtf.WriteString(" calculée en substitution partielle du ciment suivant EN206-1 et en complément de fines si besoin.")
                End If
                rtf.NewLine()
            End If
        End With

        rtf.WriteString("-  Eau de gâchage : conforme à la norme NF EN 1008")
        rtf.NewLine()
        rtf.WriteString("-  Adjuvant : ")
        With Beton
            If Beton.Plastifiant = True Then
                rtf.WriteString(" plastifiant")
                rtf.NewLine()
                ' The plasticiser values are stored as fractions and shown as percentages.
                ' Example: PlastifiantReduc = 0.08 prints "8.0 %" and PlastifiantDosage = 0.012
                ' prints "1.20 %".
                rtf.WriteString("     ▸ Taux de minoration de la teneur en eau : " & (.PlastifiantReduc * 100.0).ToString("#0.0") & " %")
                rtf.NewLine()
                rtf.WriteString("     ▸ Dosage : " & (.PlastifiantDosage * 100.0).ToString("#0.00") & " % (exprimé en % de masse de liant)")
                rtf.NewLine()
                rtf.WriteString("     ▸ Extrait sec : " & (.PlastifiantExtraitSec * 100.0).ToString("#0.0") & " %")
                rtf.NewLine()
                rtf.WriteString("     ▸ Densité : " & .PlastifiantDensite.ToString("#0.000") & " kg/L")
                rtf.NewLine()
            Else
                rtf.WriteString(" sans objet")
            End If
        End With
        rtf.NewLine()

        rtf.WriteString("-  Sable : ")
        rtf.NewLine()

        With Sable
            ' The "#" format prints nothing for 0, so an empty list shows nothing after the colon.
            ' The same format numbers each sand from 1.
            rtf.WriteString("     ▸ Nombre de sables différents : " & .Count.ToString("#"))
            rtf.NewLine()

            ' The list is 1-based for display and 0-based for access, so element i − 1 is printed
            ' as sand number i.
            For i As Integer = 1 To .Count
                With Sable(i - 1)
                    rtf.WriteString("     ▸ Sable n°" & i.ToString("#"))
                    rtf.NewLine()
                    Texte = ""
                    If .Correcteur = True Then
                        Texte = " - Sable correcteur."
                    End If
                    rtf.WriteString("       ▪ Identifié :" & .NomSable.ToString & Texte)
                    rtf.NewLine()

                    rtf.WriteString("       ▪ Classe granulaire " & .ds.ToString("#0.00") & "/" & .Dms.ToString("#0.00"))
                    rtf.NewLine()

                    Select Case .Forme
                        Case 1
                            Texte = "concassé"
                        Case 2
                            Texte = "roulé"
                    End Select

                    rtf.WriteString("       ▪ Forme : " & Texte.ToString)
                    rtf.NewLine()

                    Texte = ""
                    ' Humidity is a fraction shown as a percentage, and only when CompPondHumide
                    ' is set. Example: 0.035 prints "3.5 %".
                    If Beton.CompPondHumide = True Then
                        Texte = "et teneur en humidité = " & (.Humidite * 100.0).ToString("0.0") & " %."
                    End If

                    rtf.WriteString("       ▪ Densité sèche = " & .Densite.ToString("#0.00") & " T/m3 " & Texte)
                    rtf.NewLine()

                    If Beton.Formulation = 2 Then
                        rtf.WriteString("       ▪ Teneur en fines : " & ((.TeneurFines) * 100).ToString("#0.00") & " %.")
                        rtf.NewLine()
                    End If
                End With
            Next
        End With

        rtf.WriteString("-  Gravillon : ")
        rtf.NewLine()

        With Gravillon
            rtf.WriteString("     ▸ Nombre de gravillons différents : " & .Count.ToString("#"))
            rtf.NewLine()

            For i As Integer = 1 To .Count
                With Gravillon(i - 1)
                    rtf.WriteString("     ▸ Gravillon n°" & i.ToString("#"))
                    rtf.NewLine()

                    rtf.WriteString("       ▪ Identifié :" & .NomGravillon.ToString)
                    rtf.NewLine()

                    ' Gravel sizes are rounded to whole numbers, unlike sand sizes, which keep two
                    ' decimals. Example: dg 6.3 and Dmg 20 print "6/20".
                    rtf.WriteString("       ▪ Classe granulaire " & .dg.ToString("#0") & "/" & .Dmg.ToString("#0"))
                    rtf.NewLine()

                    Select Case .Forme
                        Case 1
                            Texte = "concassé"
                        Case 2
                            Texte = "roulé"
                    End Select
                    rtf.WriteString("       ▪ Forme : " & Texte.ToString)
                    rtf.NewLine()

                    ' Method 1 prints the gravel quality letter A to D, and method 2 prints the
                    ' petrographic nature instead.
                    Select Case Beton.Formulation
                        Case 1
                            Select Case .Qualite
                                Case 1
                                    Texte = "A"
                                Case 2
                                    Texte = "B"
                                Case 3
                                    Texte = "C"
                                Case 4
                                    Texte = "D"
                            End Select
                            rtf.WriteString("       ▪ Qualité suivant NF 12620 + A1 : " & Texte.ToString)
                            rtf.NewLine()
                        Case 2
                            Select Case .Petrographie
                                Case 1
                                    Texte = "siliceux, légèrement altérés"
                                Case 2
                                    Texte = "siliceux roulés"
                                Case 3
                                    Texte = "calcaires, durs"
                            End Select

                            rtf.WriteString("       ▪ Nature pétrographique : " & Texte.ToString)
                            rtf.NewLine()
                    End Select

                    Texte = ""
                    If Beton.CompPondHumide = True Then
                        Texte = "et teneur en humidité = " & (.Humidite * 100.0).ToString("0.0") & " %."
                    End If
                    rtf.WriteString("       ▪ Densité sèche = " & .Densite.ToString("#0.00") & " T/m3 " & Texte)
                    rtf.NewLine()
                End With
            Next
        End With


        ' Closes the group reopened after the requirements block, so that block's formatting does
        ' not carry over into what follows.
        rtf.WriteEndGroup()

    End Sub

    ''' <summary>
    ''' Writes the EN 206-1 requirements to rtf inside its own group. At the same time it builds the
    ''' same content as plain text in Result, with Environment.NewLine between entries. The two
    ''' outputs differ in places: the RTF shows only the addition actually selected, while Result
    ''' lists every addition type.
    ''' </summary>
    Public Sub Affichage_Exigences_EN206_1(ByRef Result As String, ByRef rtf As RtfAnsiTextWriter)

        Dim Texte As String = String.Empty
        Dim Expo As String = String.Empty

        With Beton
            rtf.WriteStartGroup()
            rtf.FontSize = 12
            rtf.FontSize = 9

            ' X0 stands alone. Otherwise, in each family (XC, XD, XS, XF, XA) every true flag
            ' overwrites Expo, so only the highest-numbered one is kept. Example: XC1 and XC3 with
            ' XS1 give " XC3  XS1 ". A family with no true flag adds nothing.
            If .X0_ClassExpo = True Then
                Texte = "X0"
            Else
                Texte = ""
                If .XC1 Or .XC2 Or .XC3 Or .XC4 Then
                    If .XC1 = True Then
                        Expo = " XC1 "
                    End If
                    If .XC2 = True Then
                        Expo = " XC2 "
                    End If
                    If .XC3 = True Then
                        Expo = " XC3 "
                    End If
                    If .XC4 = True Then
                        Expo = " XC4 "
                    End If
                End If
                Texte = Expo
                If .XD1 Or .XD2 Or .XD3 Then
                    If .XD1 = True Then
                        Expo = " XD1 "
                    End If
                    If .XD2 = True Then
                        Expo = " XD2 "
                    End If
                    If .XD3 = True Then
                        Expo = " XD3 "
                    End If
                Else
                    Expo = ""
                End If
                Texte = Texte & Expo
                If .XS1 Or .XS2 Or .XS3 Then
                    If .XS1 = True Then
                        Expo = " XS1 "
                    End If
                    If .XS2 = True Then
                        Expo = " XS2 "
                    End If
                    If .XS3 = True Then
                        Expo = " XS3 "
                    End If
                Else
                    Expo = ""
                End If
                Texte = Texte & Expo

                If .XF1 Or .XF2 Or .XF3 Or .XF4 Then
                    If .XF1 = True Then
                        Expo = " XF1 "
                    End If
                    If .XF2 = True Then
                        Expo = " XF2 "
                    End If
                    If .XF3 = True Then
                        Expo = " XF3 "
                    End If
                    If .XF4 = True Then
                        Expo = " XF4 "
                    End If
                Else
                    Expo = ""
                End If
                Texte = Texte & Expo

                If .XA1 Or .XA2 Or .XA3 Then
                    If .XA1 = True Then
                        Expo = " XA1 "
                    End If
                    If .XA2 = True Then
                        Expo = " XA2 "
                    End If
                    If .XA3 = True Then
                        Expo = " XA3 "
                    End If
                Else
                    Expo = ""
                End If
                Texte = Texte & Expo

            End If

            Result = "Classe d'exposition : " & Texte & Environment.NewLine
            rtf.InsertTab()
            rtf.WriteString("Classe d'exposition : " & Texte)
            rtf.NewLine()

            ' Without X0, the maximum water/binder ratio, the minimum strength class, the binder
            ' content and the air content are printed. EN206_Cl 20 to 40 maps to the class labels
            ' C20/25 to C40/50.
            If .X0_ClassExpo = False Then

                Result = Result & "Rapport Eau efficace/Liant maximal : " & .EN206_EC.ToString("#0.00") &
                        Environment.NewLine
                rtf.InsertTab()
                rtf.WriteString("Rapport Eau efficace/Liant maximal : " & .EN206_EC.ToString("#0.00"))
                rtf.NewLine()

                Select Case .EN206_Cl
                    Case 20
                        Texte = "C20/25"
                    Case 25
                        Texte = "C25/30"
                    Case 30
                        Texte = "C30/37"
                    Case 35
                        Texte = "C35/45"
                    Case 40
                        Texte = "C40/50"
                End Select
                Result = Result & "Classe de résistance minimale : " & Texte & Environment.NewLine
                rtf.InsertTab()
                rtf.WriteString("Classe de résistance minimale : " & Texte)
                rtf.NewLine()

                Result = Result & "Teneur minimale en liant équivalent (kg/m3) : " &
                         .EN206_TeneurLiant.ToString("#0") & Environment.NewLine
                rtf.InsertTab()
                rtf.WriteString("Teneur minimale en liant équivalent (kg/m3) : " & .EN206_TeneurLiant.ToString("#0"))
                rtf.NewLine()

                ' The minimum air content applies only to XF2, XF3 and XF4. For all other cases it
                ' is printed as not applicable.
                If .XF2 = True Or .XF3 = True Or .XF4 = True Then
                    Result = Result & "Teneur minimale en air (%) : " & .EN206_TeneurAir.ToString("#0") &
                             Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("Teneur minimale en air (%) : " & .EN206_TeneurAir.ToString("#0"))
                    rtf.NewLine()

                Else
                    Result = Result & "Teneur minimale en air (%) : Sans objet" & Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("Teneur minimale en air (%) : Sans objet")
                    rtf.NewLine()
                End If

                ' The RTF shows the A/(A+C) limit only for the selected addition. The calcareous
                ' and siliceous labels and fields depend on EN206. Case 7 prints only when EN206
                ' is 2.
                With Beton.Addition
                    rtf.InsertTab()
                    rtf.WriteString("Limite de rapport addition (A) / ciment (C) pour ciment CEM I classe 42,5 et 52,5 :")
                    Select Case .Addition
                        Case 0
                            rtf.WriteString(" sans objet - aucune addition.")
                            rtf.NewLine()
                        Case 1
                            If Beton.EN206 = 1 Then
                                rtf.NewLine()
                                rtf.InsertTab()
                                rtf.WriteString("  - Rapport maximal A/(A+C) - Addition calcaire : " & Beton.EN206_A_AC_Cal.ToString("#0.00"))
                                rtf.NewLine()
                            Else
                                rtf.NewLine()
                                rtf.InsertTab()
                                rtf.WriteString("  - Rapport maximal A/(A+C) - Addition calcaire catégorie A : " & Beton.EN206_A_AC_Cal_A.ToString("#0.00"))
                                rtf.NewLine()
                            End If
                        Case 2
                            rtf.NewLine()
                            rtf.InsertTab()
                            rtf.WriteString("  - Rapport maximal A/(A+C) - Addition calcaire catégorie B : " & Beton.EN206_A_AC_Cal_B.ToString("#0.00"))
                            rtf.NewLine()
                        Case 3
                            rtf.NewLine()
                            rtf.InsertTab()
                            rtf.WriteString("  - Rapport maximal A/(A+C) - Cendres volantes : " & Beton.EN206_A_AC_CV.ToString("#0.00"))
                            rtf.NewLine()
                        Case 4
                            rtf.NewLine()
                            rtf.InsertTab()
                            rtf.WriteString("  - Rapport maximal A/(A+C) - Laitier moulu : " & Beton.EN206_A_AC_LM.ToString("#0.00"))
                            rtf.NewLine()
                        Case 5
                            rtf.NewLine()
                            rtf.InsertTab()
                            rtf.WriteString("  - Rapport maximal A/(A+C) - Fumées de silice : " & Beton.EN206_A_AC_FS.ToString("#0.00"))
                            rtf.NewLine()
                        Case 6
                            If Beton.EN206 = 1 Then
                                rtf.NewLine()
                                rtf.InsertTab()
                                rtf.WriteString("  - Rapport maximal A/(A+C) - addition siliceuse : " & Beton.EN206_A_AC_Sil.ToString("#0.00"))
                                rtf.NewLine()
                            Else
                                rtf.NewLine()
                                rtf.InsertTab()
                                rtf.WriteString("  - Rapport maximal A/(A+C) - addition siliceuse de minéralogie QZ: " & Beton.EN206_A_AC_Sil.ToString("#0.00"))
                                rtf.NewLine()
                            End If
                        Case 7
                            If Beton.EN206 = 2 Then
                                rtf.NewLine()
                                rtf.InsertTab()
                                rtf.WriteString("  - Rapport maximal A/(A+C) - Métakaolin de type A : " & Beton.EN206_A_AC_MK.ToString("#0.00"))
                                rtf.NewLine()
                            End If
                    End Select
                End With

                ' Result always lists the limits for every addition type, whatever addition is
                ' selected. The metakaolin line and the split of calcareous additions into A and B
                ' appear only for EN206 = 2.
                Result = Result & "Limite de rapport de l'addition(A) vis à vis du ciment (C) pour les ciments CEM I de classe 42,5 et 52,5 :" & Environment.NewLine

                Result = Result & "  - Rapport maximal A/(A+C) - Cendres volantes : " & .EN206_A_AC_CV.ToString("#0.00") & Environment.NewLine

                Result = Result & "  - Rapport maximal A/(A+C) - Fumées de silice : " & .EN206_A_AC_FS.ToString("#0.00") & Environment.NewLine

                If .EN206 = 2 Then Result = Result & "  - Rapport maximal A/(A+C) - Métakaolin de type A : " & .EN206_A_AC_MK.ToString("#0.00") & Environment.NewLine

                Result = Result & "  - Rapport maximal A/(A+C) - Laitier moulu : " & .EN206_A_AC_LM.ToString("#0.00") & Environment.NewLine

                If .EN206 = 1 Then
                    Result = Result & "  - Rapport maximal A/(A+C) - Addition calcaire : " & .EN206_A_AC_Cal.ToString("#0.00") & Environment.NewLine
                Else
                    Result = Result & "  - Rapport maximal A/(A+C) - Addition calcaire catégorie A : " & .EN206_A_AC_Cal_A.ToString("#0.00") & Environment.NewLine
                    Result = Result & "  - Rapport maximal A/(A+C) - Addition calcaire catégorie B : " & .EN206_A_AC_Cal_B.ToString("#0.00") & Environment.NewLine
                End If

                If .EN206 = 1 Then
                    Result = Result & "  - Rapport maximal A/(A+C) - addition siliceuse : " & .EN206_A_AC_Sil.ToString("#0.00") & Environment.NewLine
                Else
                    Result = Result & "  - Rapport maximal A/(A+C) - addition siliceuse de minéralogie QZ: " & .EN206_A_AC_Sil.ToString("#0.00") & Environment.NewLine
                End If


                ' The second block of limits, for CEM II/A cement, exists only when EN206 is 2. It
                ' is written to both Result and the RTF.
                If .EN206 = 2 Then
                    Result = Result & "Limite de rapport de l'addition(A) vis à vis du ciment (C) pour les ciments CEM II/A de classe 42,5 et 52,5 :" & Environment.NewLine

                    Result = Result & "  - Rapport maximal A/(A+C) - Cendres volantes : " & .EN206_A_AC_CV_CEMII.ToString("#0.00") & Environment.NewLine

                    Result = Result & "  - Rapport maximal A/(A+C) - Fumées de silice : " & .EN206_A_AC_FS_CEMII.ToString("#0.00") & Environment.NewLine

                    Result = Result & "  - Rapport maximal A/(A+C) - Métakaolin de type A : " & .EN206_A_AC_MK_CEMII.ToString("#0.00") & Environment.NewLine

                    Result = Result & "  - Rapport maximal A/(A+C) - Laitier moulu : " & .EN206_A_AC_LM_CEMII.ToString("#0.00") & Environment.NewLine

                    Result = Result & "  - Rapport maximal A/(A+C) - Addition calcaire catégorie A : " & .EN206_A_AC_Cal_A_CEMII.ToString("#0.00") & Environment.NewLine

                    Result = Result & "  - Rapport maximal A/(A+C) - addition siliceuse de minéralogie QZ: " & .EN206_A_AC_Sil_CEMII.ToString("#0.00") & Environment.NewLine
                    With Beton.Addition
                        rtf.InsertTab()
                        rtf.WriteString("Limite de rapport addition (A) / ciment (C) pour ciment CEM II/A classe 42,5 et 52,5 :")
                        Select Case .Addition
                            Case 0
                                rtf.WriteString(" sans objet - aucune addition.")
                                rtf.NewLine()
                            Case 1
                                rtf.NewLine()
                                rtf.InsertTab()
                                rtf.InsertTab()
                                rtf.WriteString("  - Rapport maximal A/(A+C) - Addition calcaire catégorie A : " & Beton.EN206_A_AC_Cal_A_CEMII.ToString("#0.00"))
                                rtf.NewLine()
                            Case 2
                            Case 3
                                rtf.NewLine()
                                rtf.InsertTab()
                                rtf.WriteString("  - Rapport maximal A/(A+C) - Cendres volantes : " & Beton.EN206_A_AC_CV_CEMII.ToString("#0.00"))
                                rtf.NewLine()
                            Case 4
                                rtf.NewLine()
                                rtf.InsertTab()
                                rtf.WriteString("  - Rapport maximal A/(A+C) - Laitier moulu : " & Beton.EN206_A_AC_LM_CEMII.ToString("#0.00"))
                                rtf.NewLine()
                            Case 5
                                rtf.NewLine()
                                rtf.InsertTab()
                                rtf.WriteString("  - Rapport maximal A/(A+C) - Fumées de silice : " & Beton.EN206_A_AC_FS_CEMII.ToString("#0.00"))
                                rtf.NewLine()
                            Case 6
                                rtf.NewLine()
                                rtf.InsertTab()
                                rtf.WriteString("  - Rapport maximal A/(A+C) - addition siliceuse de minéralogie QZ: " & Beton.EN206_A_AC_Sil_CEMII.ToString("#0.00"))
                                rtf.NewLine()
                            Case 7
                                rtf.NewLine()
                                rtf.InsertTab()
                                rtf.WriteString("  - Rapport maximal A/(A+C) - Métakaolin de type A : " & Beton.EN206_A_AC_MK_CEMII.ToString("#0.00"))
                                rtf.NewLine()
                        End Select
                    End With
                End If

                ' Only the first true flag in the order XS1, XS2, XS3, XF3, XF4, XA1, then XA2 or
                ' XA3 decides the cement-nature text. Example: XS2 together with XA2 prints only
                ' the sea-water wording.
                If .XS1 = True Then
                    If .EN206 = 1 Then
                        Result = Result & "Nature du ciment: Ciment Prise Mer"
                        rtf.InsertTab()
                        rtf.WriteString("Nature du ciment: Ciment Prise Mer")
                        rtf.NewLine()
                    Else
                        Result = Result & "Nature du ciment: Sans objet"
                        rtf.InsertTab()
                        rtf.WriteString("Nature du ciment: Sans objet")
                        rtf.NewLine()
                    End If
                ElseIf .XS2 = True Then
                    If .EN206 = 1 Then
                        Result = Result & "Nature du ciment: Ciment Prise Mer + agent entraineur d'air"
                        rtf.InsertTab()
                        rtf.WriteString("Nature du ciment: Ciment Prise Mer  + agent entraineur d'air")
                        rtf.NewLine()
                    Else
                        Result = Result & "Nature du ciment: Ciment Prise Mer + liant suivant P15-317"
                        rtf.InsertTab()
                        rtf.WriteString("Nature du ciment: Ciment Prise Mer + liant suivant P15-317")
                        rtf.NewLine()
                    End If
                ElseIf .XS3 = True Then
                    If .EN206 = 1 Then
                        Result = Result & "Nature du ciment: Ciment Prise Mer + agent entraineur d'air"
                        rtf.InsertTab()
                        rtf.WriteString("Nature du ciment: Ciment Prise Mer  + agent entraineur d'air")
                        rtf.NewLine()
                    Else
                        Result = Result & "Nature du ciment: Ciment Prise Mer + liant suivant P15-317 + voir zone marnage"
                        rtf.InsertTab()
                        rtf.WriteString("Nature du ciment: Ciment Prise Mer + liant suivant P15-317 + voir zone marnage")
                        rtf.NewLine()
                    End If

                ElseIf .XF3 = True Then
                    If .EN206 = 1 Then
                        Result = Result & "Les granulats doivent être non gélifs au sens de la NF P18-545." & Environment.NewLine
                        rtf.InsertTab()
                        rtf.WriteString("Les granulats doivent être non gélifs au sens de la NF P18-545.")
                        rtf.NewLine()
                        Result = Result & "Nature du ciment: Sans objet"
                        rtf.InsertTab()
                        rtf.WriteString("Nature du ciment: Sans objet")
                        rtf.NewLine()
                    Else
                        Result = Result & "Les granulats doivent être non gélifs au sens de la NF P18-545 + essais de performance." & Environment.NewLine
                        rtf.InsertTab()
                        rtf.WriteString("Les granulats doivent être non gélifs au sens de la NF P18-545 + essais de performance.")
                        rtf.NewLine()
                        Result = Result & "Nature du ciment: Sans objet"
                        rtf.InsertTab()
                        rtf.WriteString("Nature du ciment: Sans objet")
                        rtf.NewLine()
                    End If
                ElseIf .XF4 = True Then
                    If .EN206 = 1 Then
                        Result = Result & "Les granulats doivent être non gélifs au sens de la NF P18-545." & Environment.NewLine
                        rtf.InsertTab()
                        rtf.WriteString("Les granulats doivent être non gélifs au sens de la NF P18-545.")
                        rtf.NewLine()
                        Result = Result & "Nature du ciment: en cas d'utilisation de sels de déverglaçage dont la teneur en sulfate soluble est supérieure ou égale à 3%, utiliser un ciment PM ou ES."
                        rtf.InsertTab()
                        rtf.WriteString("Nature du ciment: en cas d'utilisation de sels de déverglaçage dont la teneur en sulfate soluble est supérieure ou égale à 3%, utiliser un ciment PM ou ES.")
                        rtf.NewLine()
                    Else
                        Result = Result & "Les granulats doivent être non gélifs au sens de la NF P18-545." & Environment.NewLine
                        rtf.InsertTab()
                        rtf.WriteString("Les granulats doivent être non gélifs au sens de la NF P18-545.")
                        rtf.NewLine()
                        Result = Result & "Nature du ciment: voir cas d'utilisation de sels de déverglaçage."
                        rtf.InsertTab()
                        rtf.WriteString("Nature du ciment: voir cas d'utilisation de sels de déverglaçage.")
                        rtf.NewLine()
                    End If

                ElseIf .XA1 = True Then
                    If .EN206 = 1 Then
                        ' The Sulfates flag changes the text only when EN206 is 1. With the other
                        ' reference, XA1 to XA3 all give the same wording.
                        If .Sulfates = True Then
                            Result = Result & "Nature du ciment: Ciment Prise Mer et conforme aux exigences de la NF P15-317"
                            rtf.InsertTab()
                            rtf.WriteString("Nature du ciment: Ciment Prise Mer et conforme aux exigences de la NF P15-317")
                            rtf.NewLine()
                        Else
                            Result = Result & "Nature du ciment: Conforme aux exigences de la NF P18-011"
                            rtf.InsertTab()
                            rtf.WriteString("Nature du ciment: Conforme aux exigences de la NF P18-011")
                            rtf.NewLine()
                        End If
                    Else
                        Result = Result & "Nature du ciment: Conforme aux exigences de la NF P18-011"
                        rtf.InsertTab()
                        rtf.WriteString("Nature du ciment: Conforme aux exigences de la NF P18-011")
                        rtf.NewLine()
                    End If
                ElseIf .XA2 = True Or .XA3 = True Then
                    If .EN206 = 1 Then
                        If .Sulfates = True Then
                            Result = Result & "Nature du ciment: Ciment ES et conforme aux exigences de la XP P15-319"
                            rtf.InsertTab()
                            rtf.WriteString("Nature du ciment: Ciment ES et conforme aux exigences de la XP P15-319")
                            rtf.NewLine()
                        Else
                            Result = Result & "Nature du ciment: Conforme aux exigences de la NF P18-011"
                            rtf.InsertTab()
                            rtf.WriteString("Nature du ciment: Conforme aux exigences de la NF P18-011")
                            rtf.NewLine()
                        End If
                    Else
                        Result = Result & "Nature du ciment: Conforme aux exigences de la NF P18-011"
                        rtf.InsertTab()
                        rtf.WriteString("Nature du ciment: Conforme aux exigences de la NF P18-011")
                        rtf.NewLine()
                    End If
                Else
                    Result = Result & "Nature du ciment: Sans objet"
                    rtf.InsertTab()
                    rtf.WriteString("Nature du ciment: Sans objet")
                    rtf.NewLine()
                End If
            Else
                ' With X0, the water/binder ratio, the strength class and the air content are left
                ' out. The binder content and every addition limit are printed in both Result and
                ' the RTF.
                Result = Result & "Teneur minimale en liant équivalent (kg/m3) : " & .EN206_TeneurLiant.ToString("#0") &
                 Environment.NewLine
                rtf.InsertTab()
                rtf.WriteString("Teneur minimale en liant équivalent (kg/m3) : " & .EN206_TeneurLiant.ToString("#0"))
                rtf.NewLine()


                Result = Result & "Limite de rapport de l'addition(A) vis à vis du ciment (C) pour les ciments CEM I de classe 42,5 et 52,5 :" & Environment.NewLine
                rtf.InsertTab()
                rtf.WriteString("Limite de rapport de l'addition(A) vis à vis du ciment (C) pour les ciments CEM I de classe 42,5 et 52,5 :")
                rtf.NewLine()

                Result = Result & "  - Rapport maximal A/(A+C) - Cendres volantes : " & .EN206_A_AC_CV.ToString("#0.00") & Environment.NewLine
                rtf.InsertTab()
                rtf.WriteString("  - Rapport maximal A/(A+C) - Cendres volantes : " & .EN206_A_AC_CV.ToString("#0.00"))
                rtf.NewLine()

                Result = Result & "  - Rapport maximal A/(A+C) - Fumées de silice : " & .EN206_A_AC_FS.ToString("#0.00") & Environment.NewLine
                rtf.InsertTab()
                rtf.WriteString("  - Rapport maximal A/(A+C) - Fumées de silice : " & .EN206_A_AC_FS.ToString("#0.00"))
                rtf.NewLine()

                If .EN206 = 2 Then
                    Result = Result & "  - Rapport maximal A/(A+C) - Métakaolin de type A : " & .EN206_A_AC_MK.ToString("#0.00") & Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("  - Rapport maximal A/(A+C) - Métakaolin de type A : " & .EN206_A_AC_MK.ToString("#0.00"))
                    rtf.NewLine()
                End If

                Result = Result & "  - Rapport maximal A/(A+C) - Laitier moulu : " & .EN206_A_AC_LM.ToString("#0.00") & Environment.NewLine
                rtf.InsertTab()
                rtf.WriteString("  - Rapport maximal A/(A+C) - Laitier moulu : " & .EN206_A_AC_LM.ToString("#0.00"))
                rtf.NewLine()

                If .EN206 = 1 Then
                    Result = Result & "  - Rapport maximal A/(A+C) - Addition calcaire : " & .EN206_A_AC_Cal.ToString("#0.00") & Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("  - Rapport maximal A/(A+C) - Addition calcaire : " & .EN206_A_AC_Cal.ToString("#0.00"))
                    rtf.NewLine()
                Else
                    Result = Result & "  - Rapport maximal A/(A+C) - Addition calcaire catégorie A : " & .EN206_A_AC_Cal_A.ToString("#0.00") & Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("  - Rapport maximal A/(A+C) - Addition calcaire catégorie A : " & .EN206_A_AC_Cal_A.ToString("#0.00"))
                    rtf.NewLine()
                    Result = Result & "  - Rapport maximal A/(A+C) - Addition calcaire catégorie B : " & .EN206_A_AC_Cal_B.ToString("#0.00") & Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("  - Rapport maximal A/(A+C) - Addition calcaire catégorie B : " & .EN206_A_AC_Cal_B.ToString("#0.00"))
                    rtf.NewLine()
                End If


                If .EN206 = 1 Then
                    Result = Result & "  - Rapport maximal A/(A+C) - addition siliceuse : " & .EN206_A_AC_Sil.ToString("#0.00") & Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("  - Rapport maximal A/(A+C) - addition siliceuse : " & .EN206_A_AC_Sil.ToString("#0.00"))
                    rtf.NewLine()
                Else
                    Result = Result & "  - Rapport maximal A/(A+C) - addition siliceuse de minéralogie QZ: " & .EN206_A_AC_Sil.ToString("#0.00") & Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("  - Rapport maximal A/(A+C) - addition siliceuse de minéralogie QZ: " & .EN206_A_AC_Sil.ToString("#0.00"))
                    rtf.NewLine()
                End If

                If .EN206 = 2 Then
                    Result = Result & "Limite de rapport de l'addition(A) vis à vis du ciment (C) pour les ciments CEM II/A de classe 42,5 et 52,5 :" & Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("Limite de rapport de l'addition(A) vis à vis du ciment (C) pour les ciments CEM II/A de classe 42,5 et 52,5 :")
                    rtf.NewLine()

                    Result = Result & "  - Rapport maximal A/(A+C) - Cendres volantes : " & .EN206_A_AC_CV_CEMII.ToString("#0.00") & Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("  - Rapport maximal A/(A+C) - Cendres volantes : " & .EN206_A_AC_CV_CEMII.ToString("#0.00"))
                    rtf.NewLine()

                    Result = Result & "  - Rapport maximal A/(A+C) - Fumées de silice : " & .EN206_A_AC_FS_CEMII.ToString("#0.00") & Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("  - Rapport maximal A/(A+C) - Fumées de silice : " & .EN206_A_AC_FS_CEMII.ToString("#0.00"))
                    rtf.NewLine()

                    Result = Result & "  - Rapport maximal A/(A+C) - Métakaolin de type A : " & .EN206_A_AC_MK_CEMII.ToString("#0.00") & Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("  - Rapport maximal A/(A+C) - Métakaolin de type A : " & .EN206_A_AC_MK_CEMII.ToString("#0.00"))
                    rtf.NewLine()

                    Result = Result & "  - Rapport maximal A/(A+C) - Laitier moulu : " & .EN206_A_AC_LM_CEMII.ToString("#0.00") & Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("  - Rapport maximal A/(A+C) - Laitier moulu : " & .EN206_A_AC_LM_CEMII.ToString("#0.00"))
                    rtf.NewLine()


                    Result = Result & "  - Rapport maximal A/(A+C) - Addition calcaire catégorie A : " & .EN206_A_AC_Cal_A_CEMII.ToString("#0.00") & Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("  - Rapport maximal A/(A+C) - Addition calcaire catégorie A : " & .EN206_A_AC_Cal_A_CEMII.ToString("#0.00"))
                    rtf.NewLine()

                    Result = Result & "  - Rapport maximal A/(A+C) - addition siliceuse de minéralogie QZ: " & .EN206_A_AC_Sil_CEMII.ToString("#0.00") & Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("  - Rapport maximal A/(A+C) - addition siliceuse de minéralogie QZ: " & .EN206_A_AC_Sil_CEMII.ToString("#0.00"))
                    rtf.NewLine()
                End If
            End If

            ' The chloride section is written in every case. It gives the context (prestressed
            ' work, then cement type, then the method) and the limit value.
            Result = Result & "Teneur maximale en ions chlorure : " & Environment.NewLine
            rtf.InsertTab()
            rtf.WriteString("Teneur maximale en ions chlorure : ")
            rtf.NewLine()

            ' Prestressed work takes precedence over the cement type. Otherwise Type 3 prints CEM
            ' III, Type 1 prints CEM I, and any other Type prints CEM II. Method 2 also prints
            ' whether the work is reinforced, with DensiteFerraillage = 0 meaning unreinforced.
            If .OuvrageBP = True Then
                Result = Result & "  - Béton pour ouvrage contenant des armatures précontraintes en acier" & Environment.NewLine
                rtf.InsertTab()
                rtf.WriteString("  - Béton pour ouvrage contenant des armatures précontraintes en acier")
                rtf.NewLine()
            Else
                If .Ciment.Type = 3 Then
                    Result = Result & "  - Ciment de type CEM III" & Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("  - Ciment de type CEM III")
                    rtf.NewLine()
                Else
                    If .Ciment.Type = 1 Then
                        Texte = "I"
                    Else
                        Texte = "II"
                    End If
                    Result = Result & "  - Ciment de type CEM " & Texte & Environment.NewLine
                    rtf.InsertTab()
                    rtf.WriteString("  - Ciment de type CEM " & Texte)
                    rtf.NewLine()

                    If .Formulation = 2 Then
                        If .DensiteFerraillage = 0 Then
                            Result = Result & "  - méthode Baron-Ollivier : ouvrage en béton Non armé" & Environment.NewLine
                            rtf.InsertTab()
                            rtf.WriteString("  - méthode Baron-Ollivier : ouvrage en béton Non armé")
                            rtf.NewLine()
                        Else
                            Result = Result & "  - méthode Baron-Ollivier : ouvrage en béton armé" & Environment.NewLine
                            rtf.InsertTab()
                            rtf.WriteString("  - méthode Baron-Ollivier : ouvrage en béton armé")
                            rtf.NewLine()

                        End If
                    Else
                        Result = Result & "  - méthode Dreux-Gorisse : pas de distinguo béton armé et béton non armé" & Environment.NewLine
                        rtf.InsertTab()
                        rtf.WriteString("  - méthode Dreux-Gorisse : pas de distinguo béton armé et béton non armé")
                        rtf.NewLine()

                    End If

                End If

            End If
            ' The limit is printed with two decimals. Example: 0.4 shows as "0.40 %".
            Result = Result & "  - Teneur maximale en ions chlorure : " & .EN206_TeneurChlorure.ToString("#0.00") & " %" & Environment.NewLine
            rtf.InsertTab()
            rtf.WriteString("  - Teneur maximale en ions chlorure : " & .EN206_TeneurChlorure.ToString("#0.00") & " %")
            rtf.NewLine()
            ' Closes the group opened at the start of this routine, which lets the caller reopen
            ' its own group once the call returns.
            rtf.WriteEndGroup()
        End With
    End Sub

#End Region

End Module
