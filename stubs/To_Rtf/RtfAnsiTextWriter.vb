' Small stand-in for the outside library To_Rtf, which can't be had: only the members that LaboBeton calls.

''' <summary>
''' Writes an RTF document, plain ASCII, into the TextWriter given to New. The text, its settings,
''' groups and pictures are kept in order; Generate writes the header with the default font, then
''' all of it, into the TextWriter.
''' </summary>
Public Class RtfAnsiTextWriter

    Public Enum Align
        centre
        gauche
    End Enum

    Private ReadOnly _Writer As IO.TextWriter
    Private ReadOnly _Police As Font
    Private ReadOnly _Corps As New StringBuilder
    ' Open groups: a closing with none open is ignored, Generate closes those left open.
    Private _Groupes As Integer
    ' True while the current paragraph holds nothing yet.
    Private _DebutParagraphe As Boolean = True

    Public Sub New(writer As IO.TextWriter, defaultFont As Font)
        _Writer = writer
        _Police = defaultFont
    End Sub

    Public WriteOnly Property Bold As Boolean
        Set(value As Boolean)
            _Corps.Append(If(value, "\b ", "\b0 "))
        End Set
    End Property

    Public WriteOnly Property Italic As Boolean
        Set(value As Boolean)
            _Corps.Append(If(value, "\i ", "\i0 "))
        End Set
    End Property

    Public WriteOnly Property Underline As Boolean
        Set(value As Boolean)
            _Corps.Append(If(value, "\ul ", "\ulnone "))
        End Set
    End Property

    Public WriteOnly Property Superscript As Boolean
        Set(value As Boolean)
            _Corps.Append(If(value, "\super ", "\nosupersub "))
        End Set
    End Property

    ''' <summary>Size in points.</summary>
    Public WriteOnly Property FontSize As Single
        Set(value As Single)
            _Corps.Append("\fs" & CInt(value * 2) & " ")
        End Set
    End Property

    ''' <summary>
    ''' Any text: a line break in it (CR, LF or both) breaks the line there; the rest is escaped.
    ''' </summary>
    Public Sub WriteString(text As String)
        Dim lignes As String() = text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ControlChars.Lf)
        For i As Integer = 0 To lignes.Length - 1
            If i > 0 Then NewLine()
            If lignes(i) <> "" Then
                _Corps.Append(Echapper(lignes(i)))
                _DebutParagraphe = False
            End If
        Next
    End Sub

    ''' <summary>Escapes \ { } and tabs, and every character past ASCII as \uN?, so that the document stays ASCII.</summary>
    Private Shared Function Echapper(texte As String) As String
        Dim sb As New StringBuilder
        For Each c As Char In texte
            Select Case c
                Case "\"c, "{"c, "}"c
                    sb.Append("\"c).Append(c)
                Case ControlChars.Tab
                    sb.Append("\tab ")
                Case " "c To "~"c
                    sb.Append(c)
                Case Else
                    Dim n As Integer = AscW(c)
                    sb.Append("\u").Append(If(n > 32767, n - 65536, n)).Append("?"c)
            End Select
        Next
        Return sb.ToString()
    End Function

    Public Sub NewLine()
        _Corps.AppendLine("\par")
        _DebutParagraphe = True
    End Sub

    Public Sub InsertTab()
        _Corps.Append("\tab ")
        _DebutParagraphe = False
    End Sub

    ''' <summary>Ends the current paragraph if it holds anything; the next one takes the alignment.</summary>
    Public Sub NewParagraph(alignement As Align)
        If Not _DebutParagraphe Then NewLine()
        _Corps.Append(If(alignement = Align.centre, "\pard\qc ", "\pard\ql "))
    End Sub

    Public Sub WriteStartGroup()
        _Corps.Append("{")
        _Groupes += 1
    End Sub

    Public Sub WriteEndGroup()
        If _Groupes = 0 Then Exit Sub
        _Corps.Append("}")
        _Groupes -= 1
    End Sub

    ''' <summary>Embeds the picture as it is now, in PNG.</summary>
    Public Sub InsertImage(image As Image)
        Dim octets As Byte()
        Using ms As New IO.MemoryStream
            image.Save(ms, Drawing.Imaging.ImageFormat.Png)
            octets = ms.ToArray()
        End Using
        _Corps.Append("{\pict\pngblip\picw").Append(image.Width).Append("\pich").Append(image.Height)
        ' Its size on the page follows its resolution (96 dpi where it has none, as under Mono).
        Dim dpiX As Single = If(image.HorizontalResolution > 0, image.HorizontalResolution, 96)
        Dim dpiY As Single = If(image.VerticalResolution > 0, image.VerticalResolution, 96)
        _Corps.Append("\picwgoal").Append(CInt(image.Width * 1440 / dpiX))
        _Corps.Append("\pichgoal").Append(CInt(image.Height * 1440 / dpiY)).Append(" "c)
        ' The hex data in one piece: Mono's RichTextBox reads no line break inside it.
        For Each octet As Byte In octets
            _Corps.Append(octet.ToString("x2"))
        Next
        _Corps.AppendLine("}")
        _DebutParagraphe = False
    End Sub

    ''' <summary>Writes the whole document into the TextWriter.</summary>
    Public Sub Generate()
        _Writer.Write("{\rtf1\ansi\deff0\uc1{\fonttbl{\f0 " & Echapper(_Police.Name) & ";}}")
        _Writer.WriteLine("\pard\plain\f0\fs" & CInt(_Police.SizeInPoints * 2) & " ")
        _Writer.Write(_Corps.ToString())
        _Writer.WriteLine(New String("}"c, _Groupes + 1))
        _Writer.Flush()
    End Sub

End Class
