' Small stand-in for the outside library Editeur, which can't be had: only the members that LaboBeton calls.
Public Class frmEdit

    ''' <summary>Opens the window on the RTF file at Chemin, with its formatting and pictures.</summary>
    Public Sub Affichage_frmEdit(Chemin As String)
        Me.Text = "Note de calcul - " & IO.Path.GetFileName(Chemin)
        Me.Show()
        ' Loaded once shown: under Mono, showing the window sets its font over the whole text.
        ' Mono's RichTextBox fails on a picture that opens a paragraph: a space and an empty group
        ' before each picture let it read the whole report.
        RtbNote.Rtf = IO.File.ReadAllText(Chemin).Replace("{\pict", " {\b0}{\pict")
    End Sub

End Class
