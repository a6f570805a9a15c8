' Stand-in for Office Word automation (Microsoft.Office.Interop.Word): no Word runs. Documents are held
' in memory by the DocumentFormat.OpenXml package: Open reads a real .docx, Find.Execute replaces text
' in the document body, the selection types text into it, and SaveAs writes a real .docx (whatever
' the extension of the name given).
Imports System.IO
Imports System.Text.RegularExpressions
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace Microsoft.Office.Interop.Word

    Public Enum WdWindowState
        wdWindowStateMaximize = 1
    End Enum

    ''' <summary>2 is the value the project's code passes for "replace every match".</summary>
    Public Enum WdReplace
        wdReplaceAll = 2
    End Enum

    Public Class Application
        Private ReadOnly _documents As Documents
        Private ReadOnly _selection As Selection

        Public Sub New()
            _documents = New Documents(Me)
            _selection = New Selection(Me)
        End Sub

        ''' <summary>Kept only: the stand-in shows no window.</summary>
        Public Property Visible As Boolean

        ''' <summary>Kept only: the stand-in shows no window.</summary>
        Public Property WindowState As WdWindowState

        Public ReadOnly Property Documents As Documents
            Get
                Return _documents
            End Get
        End Property

        ''' <summary>The document opened or added last that is still open.</summary>
        Public ReadOnly Property ActiveDocument As _Document
            Get
                Return _documents.Activo
            End Get
        End Property

        Public ReadOnly Property Selection As Selection
            Get
                Return _selection
            End Get
        End Property

        ''' <summary>Drops every open document; what was not saved is lost.</summary>
        Public Sub Quit()
            For Each doc In _documents.Abiertos.ToList()
                doc.Close()
            Next
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Documents
        Private ReadOnly _app As Application
        Friend ReadOnly Abiertos As New List(Of _Document)

        Friend Sub New(ByVal app As Application)
            _app = app
        End Sub

        Friend ReadOnly Property Activo As _Document
            Get
                Return Abiertos.LastOrDefault()
            End Get
        End Property

        ''' <summary>Reads a .docx file; the file itself is not changed.</summary>
        Public Function Open(ByVal FileName As Object) As _Document
            Dim memoria As New MemoryStream()
            Dim bytes = File.ReadAllBytes(CStr(FileName))
            memoria.Write(bytes, 0, bytes.Length)
            Return Agregar(New _Document(_app, memoria, WordprocessingDocument.Open(memoria, True)))
        End Function

        ''' <summary>A new empty document.</summary>
        Public Function Add() As _Document
            Dim memoria As New MemoryStream()
            Dim paquete = WordprocessingDocument.Create(memoria, WordprocessingDocumentType.Document)
            paquete.AddMainDocumentPart().Document = New W.Document(New W.Body())
            Return Agregar(New _Document(_app, memoria, paquete))
        End Function

        Private Function Agregar(ByVal doc As _Document) As _Document
            Abiertos.Add(doc)
            Return doc
        End Function
    End Class

    Public Class _Document
        Private ReadOnly _app As Application
        Private ReadOnly _memoria As MemoryStream
        Private ReadOnly _paquete As WordprocessingDocument
        Private ReadOnly _content As Range
        Friend TodoSeleccionado As Boolean

        Friend Sub New(ByVal app As Application, ByVal memoria As MemoryStream, ByVal paquete As WordprocessingDocument)
            _app = app
            _memoria = memoria
            _paquete = paquete
            _content = New Range(Me)
        End Sub

        Friend ReadOnly Property Cuerpo As W.Body
            Get
                Return _paquete.MainDocumentPart.Document.Body
            End Get
        End Property

        Public ReadOnly Property Application As Application
            Get
                Return _app
            End Get
        End Property

        ''' <summary>The main text of the document.</summary>
        Public ReadOnly Property Content As Range
            Get
                Return _content
            End Get
        End Property

        ''' <summary>Selects the whole document.</summary>
        Public Sub [Select]()
            TodoSeleccionado = True
        End Sub

        ''' <summary>Writes the document as .docx to FileName.</summary>
        Public Sub SaveAs(ByVal FileName As Object)
            _paquete.MainDocumentPart.Document.Save()
            Using copia = _paquete.Clone(CStr(FileName), True)
            End Using
        End Sub

        Public Sub Close()
            _app.Documents.Abiertos.Remove(Me)
            _paquete.Dispose()
            _memoria.Dispose()
        End Sub
    End Class

    Public Class Range
        Private ReadOnly _find As Find

        Friend Sub New(ByVal doc As _Document)
            _find = New Find(doc)
        End Sub

        Public ReadOnly Property Find As Find
            Get
                Return _find
            End Get
        End Property
    End Class

    Public Class Find
        Private ReadOnly _doc As _Document

        Friend Sub New(ByVal doc As _Document)
            _doc = doc
        End Sub

        ''' <summary>
        ''' Looks for FindText in the document body, ignoring case. With Replace = wdReplaceAll every
        ''' match becomes ReplaceWith. Returns whether there was a match. The project's code leaves
        ''' the arguments between FindText and ReplaceWith empty; they are not used.
        ''' </summary>
        Public Function Execute(Optional ByVal FindText As Object = Nothing,
                                Optional ByVal MatchCase As Object = Nothing, Optional ByVal MatchWholeWord As Object = Nothing,
                                Optional ByVal MatchWildcards As Object = Nothing, Optional ByVal MatchSoundsLike As Object = Nothing,
                                Optional ByVal MatchAllWordForms As Object = Nothing, Optional ByVal Forward As Object = Nothing,
                                Optional ByVal Wrap As Object = Nothing, Optional ByVal Format As Object = Nothing,
                                Optional ByVal ReplaceWith As Object = Nothing, Optional ByVal Replace As Object = Nothing) As Boolean
            Dim buscado = Convert.ToString(FindText)
            If buscado = "" Then Return False
            Dim patron As New Regex(Regex.Escape(buscado), RegexOptions.IgnoreCase)
            Dim reemplazar = Replace IsNot Nothing AndAlso CInt(Replace) = WdReplace.wdReplaceAll
            Dim nuevo = Convert.ToString(ReplaceWith)
            Dim encontrado = False

            For Each parrafo In _doc.Cuerpo.Descendants(Of W.Paragraph)().ToList()
                Dim textos = parrafo.Descendants(Of W.Text)().ToList()
                If textos.Count = 0 Then Continue For
                ' A match inside one piece of text keeps that piece's formatting.
                For Each t In textos
                    If patron.IsMatch(t.Text) Then
                        encontrado = True
                        If reemplazar Then Poner(t, patron.Replace(t.Text, Function(m) nuevo))
                    End If
                Next
                ' A match split over several pieces puts the paragraph's whole text in the first.
                Dim todo = String.Concat(textos.Select(Function(t) t.Text))
                If patron.IsMatch(todo) Then
                    encontrado = True
                    If reemplazar Then
                        Poner(textos(0), patron.Replace(todo, Function(m) nuevo))
                        For Each t In textos.Skip(1)
                            t.Text = ""
                        Next
                    End If
                End If
            Next
            Return encontrado
        End Function

        Private Shared Sub Poner(ByVal t As W.Text, ByVal texto As String)
            t.Text = texto
            t.Space = SpaceProcessingModeValues.Preserve
        End Sub
    End Class

    ''' <summary>
    ''' The application's selection, in its active document. After Select the whole document is
    ''' selected: setting Text replaces it. TypeText and TypeParagraph write at the end of the
    ''' selection, i.e. the end of the document.
    ''' </summary>
    Public Class Selection
        Private ReadOnly _app As Application

        Friend Sub New(ByVal app As Application)
            _app = app
        End Sub

        ''' <summary>Chr(13) starts a new paragraph.</summary>
        Public WriteOnly Property Text As String
            Set(ByVal value As String)
                Dim doc = _app.ActiveDocument
                If doc.TodoSeleccionado Then
                    Dim cuerpo = doc.Cuerpo
                    For Each hijo In cuerpo.ChildElements.Where(Function(x) Not TypeOf x Is W.SectionProperties).ToList()
                        hijo.Remove()
                    Next
                    doc.TodoSeleccionado = False
                End If
                Dim partes = value.Split(ChrW(13))
                For i = 0 To partes.Length - 1
                    If i > 0 Then TypeParagraph()
                    TypeText(partes(i))
                Next
            End Set
        End Property

        Public Sub TypeText(ByVal Text As String)
            Dim doc = _app.ActiveDocument
            doc.TodoSeleccionado = False
            Dim parrafo = UltimoParrafo(doc.Cuerpo)
            If parrafo Is Nothing Then parrafo = NuevoParrafo(doc.Cuerpo)
            parrafo.AppendChild(New W.Run(New W.Text(Text) With {.Space = SpaceProcessingModeValues.Preserve}))
        End Sub

        Public Sub TypeParagraph()
            Dim doc = _app.ActiveDocument
            doc.TodoSeleccionado = False
            NuevoParrafo(doc.Cuerpo)
        End Sub

        Private Shared Function UltimoParrafo(ByVal cuerpo As W.Body) As W.Paragraph
            Return TryCast(cuerpo.ChildElements.LastOrDefault(Function(x) Not TypeOf x Is W.SectionProperties), W.Paragraph)
        End Function

        ''' <summary>A new paragraph at the end of the body, before its section settings.</summary>
        Private Shared Function NuevoParrafo(ByVal cuerpo As W.Body) As W.Paragraph
            Dim parrafo As New W.Paragraph()
            Dim seccion = cuerpo.Elements(Of W.SectionProperties)().LastOrDefault()
            If seccion Is Nothing Then cuerpo.AppendChild(parrafo) Else cuerpo.InsertBefore(parrafo, seccion)
            Return parrafo
        End Function
    End Class

End Namespace
