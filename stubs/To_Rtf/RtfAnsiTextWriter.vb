' Stand-in for the outside library To_Rtf, which cannot be had here: a small RTF writer
' written from the calls the program makes. It builds the document in memory and writes it
' to the TextWriter on Generate. The RTF it writes stays ASCII.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Text

Namespace To_Rtf

    Public Class RtfAnsiTextWriter

        Public Enum VerticalAlign
            NONE
            Top
            Center
            BOTTOM
        End Enum

        Public Enum Color As Integer
            BLACK = &HFF000000
        End Enum

        Private ReadOnly _writer As TextWriter
        Private ReadOnly _font As Font
        Private ReadOnly _body As New StringBuilder()
        Private ReadOnly _colors As New List(Of Integer)()
        Private _text As StringBuilder = _body
        Private _rowDef As StringBuilder
        Private _rowCells As StringBuilder
        Private _cellRight As Integer
        Private _groups As Integer
        Private _bold, _italic, _underline As Boolean
        Private _fontSize As Integer

        Public Sub New(ByVal writer As TextWriter, ByVal font As Font)
            _writer = writer
            _font = font
            _fontSize = CInt(Math.Round(font.SizeInPoints))
        End Sub

        Public Property Bold As Boolean
            Get
                Return _bold
            End Get
            Set(ByVal value As Boolean)
                _bold = value
                _text.Append(If(value, "\b ", "\b0 "))
            End Set
        End Property

        Public Property Italic As Boolean
            Get
                Return _italic
            End Get
            Set(ByVal value As Boolean)
                _italic = value
                _text.Append(If(value, "\i ", "\i0 "))
            End Set
        End Property

        Public Property Underline As Boolean
            Get
                Return _underline
            End Get
            Set(ByVal value As Boolean)
                _underline = value
                _text.Append(If(value, "\ul ", "\ulnone "))
            End Set
        End Property

        ''' <summary>Taille de la police en points.</summary>
        Public Property FontSize As Integer
            Get
                Return _fontSize
            End Get
            Set(ByVal value As Integer)
                _fontSize = value
                _text.Append("\fs" & (2 * value).ToString() & " ")
            End Set
        End Property

        Public Sub WriteString(ByVal text As String)
            If text Is Nothing Then Return
            Dim i As Integer = 0
            While i < text.Length
                Dim c As Char = text(i)
                Select Case c
                    Case "\"c, "{"c, "}"c
                        _text.Append("\"c).Append(c)
                    Case ControlChars.Cr
                        If i + 1 < text.Length AndAlso text(i + 1) = ControlChars.Lf Then i += 1
                        _text.Append("\line ")
                    Case ControlChars.Lf
                        _text.Append("\line ")
                    Case ControlChars.Tab
                        _text.Append("\tab ")
                    Case Else
                        Dim code As Integer = AscW(c)
                        If code >= 32 AndAlso code < 128 Then
                            _text.Append(c)
                        ElseIf code < 256 Then
                            _text.Append("\'").Append(code.ToString("x2"))
                        Else
                            _text.Append("\u").Append(CShort(If(code > 32767, code - 65536, code)).ToString()).Append("?")
                        End If
                End Select
                i += 1
            End While
        End Sub

        Public Sub NewLine()
            _text.Append("\line ")
        End Sub

        Public Sub NewParagraph()
            _text.Append("\par ")
        End Sub

        Public Sub WriteStartGroup()
            _groups += 1
            _text.Append("{")
        End Sub

        ''' <summary>Une fin de groupe sans début correspondant est ignorée.</summary>
        Public Sub WriteEndGroup()
            If _groups = 0 Then Return
            _groups -= 1
            _text.Append("}")
        End Sub

        ''' <summary>Début d'une ligne de tableau: marges intérieures et espace entre cellules, en twips.</summary>
        Public Sub BeginRow(ByVal left As Integer, ByVal top As Integer, ByVal right As Integer, ByVal bottom As Integer, ByVal gap As Integer)
            _rowDef = New StringBuilder("\trowd\trgaph" & gap & "\trpaddl" & left & "\trpaddt" & top & "\trpaddr" & right & "\trpaddb" & bottom & "\trpaddfl3\trpaddft3\trpaddfr3\trpaddfb3")
            _rowCells = New StringBuilder()
            _cellRight = 0
            _text = _rowCells
        End Sub

        Public Sub DeclareCell(ByVal width As Integer, ByVal borderColor As Integer, Optional ByVal align As VerticalAlign = VerticalAlign.NONE,
                               Optional ByVal padLeft As Integer = 0, Optional ByVal padTop As Integer = 0,
                               Optional ByVal padRight As Integer = 0, Optional ByVal padBottom As Integer = 0)
            If _rowDef Is Nothing Then BeginRow(0, 0, 0, 0, 0)
            Dim colorIndex As Integer = _colors.IndexOf(borderColor)
            If colorIndex < 0 Then
                _colors.Add(borderColor)
                colorIndex = _colors.Count - 1
            End If
            Select Case align
                Case VerticalAlign.Top : _rowDef.Append("\clvertalt")
                Case VerticalAlign.Center : _rowDef.Append("\clvertalc")
                Case VerticalAlign.BOTTOM : _rowDef.Append("\clvertalb")
            End Select
            For Each side As String In {"t", "l", "b", "r"}
                _rowDef.Append("\clbrdr" & side & "\brdrs\brdrw10\brdrcf" & (colorIndex + 1))
            Next
            _rowDef.Append("\clpadl" & padLeft & "\clpadt" & padTop & "\clpadr" & padRight & "\clpadb" & padBottom & "\clpadfl3\clpadft3\clpadfr3\clpadfb3")
            _cellRight += width
            _rowDef.Append("\cellx" & _cellRight)
        End Sub

        Public Sub DeclareCell(ByVal width As Integer, ByVal borderColor As System.Drawing.Color, Optional ByVal align As VerticalAlign = VerticalAlign.NONE,
                               Optional ByVal padLeft As Integer = 0, Optional ByVal padTop As Integer = 0,
                               Optional ByVal padRight As Integer = 0, Optional ByVal padBottom As Integer = 0)
            DeclareCell(width, borderColor.ToArgb(), align, padLeft, padTop, padRight, padBottom)
        End Sub

        ''' <summary>Début du contenu d'une cellule; newParagraph repart des réglages de paragraphe par défaut.</summary>
        Public Sub BeginCell(ByVal newParagraph As Boolean)
            _text.Append(If(newParagraph, "\pard\intbl ", "\intbl "))
        End Sub

        Public Sub EndCell()
            _text.Append("\cell ")
        End Sub

        ''' <summary>La ligne est écrite dans le document quand elle se termine.</summary>
        Public Sub EndRow()
            If _rowDef Is Nothing Then Return
            _body.Append(_rowDef.ToString()).Append(" ").Append(_rowCells.ToString()).Append("\row\pard ")
            _rowDef = Nothing
            _rowCells = Nothing
            _text = _body
        End Sub

        Public Sub InsertImage(ByVal image As Image)
            Dim png As Byte()
            Using ms As New MemoryStream()
                image.Save(ms, ImageFormat.Png)
                png = ms.ToArray()
            End Using
            Dim twipsW As Integer = CInt(image.Width * 1440 / Math.Max(image.HorizontalResolution, 1))
            Dim twipsH As Integer = CInt(image.Height * 1440 / Math.Max(image.VerticalResolution, 1))
            _text.Append("{\pict\pngblip\picw" & image.Width & "\pich" & image.Height & "\picwgoal" & twipsW & "\pichgoal" & twipsH & " ")
            For Each b As Byte In png
                _text.Append(b.ToString("x2"))
            Next
            _text.Append("}")
        End Sub

        ''' <summary>Ecrit le document complet dans le TextWriter.</summary>
        Public Sub Generate()
            Dim doc As New StringBuilder("{\rtf1\ansi\ansicpg1252\deff0{\fonttbl{\f0\froman ")
            doc.Append(_font.Name.Replace("\", "").Replace("{", "").Replace("}", "")).Append(";}}{\colortbl;")
            For Each argb As Integer In _colors
                Dim c As System.Drawing.Color = System.Drawing.Color.FromArgb(argb)
                doc.Append("\red" & c.R & "\green" & c.G & "\blue" & c.B & ";")
            Next
            doc.Append("}\f0\fs" & CInt(Math.Round(2 * _font.SizeInPoints)) & " ")
            doc.Append(_body.ToString())
            If _rowDef IsNot Nothing Then doc.Append(_rowDef.ToString()).Append(" ").Append(_rowCells.ToString()).Append("\row\pard ")
            doc.Append("}"c, _groups)
            doc.Append("}")
            _writer.Write(doc.ToString())
        End Sub

    End Class

End Namespace
