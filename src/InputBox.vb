''' <summary>
''' Asks for a name: the caller sets the caption (Text), the label Lbl and the proposed name in Txt,
''' then reads Txt.Text and the DialogResult set by the OK or Annuler button.
''' </summary>
Public Class InputBox
End Class
