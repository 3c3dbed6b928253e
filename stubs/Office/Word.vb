' Stands for Microsoft Word's automation object, which the program reaches only late-bound through
' CreateObject("Word.Application"). Word is a host program and is not rebuilt: a document keeps
' the text typed into it and SaveAs writes that text to the named file as plain text (UTF-8),
' whatever its extension.
Imports System.IO
Imports System.Text

Namespace Global.Microsoft.Office.Interop.Word

    <System.Runtime.InteropServices.ProgId("Word.Application")> _
    Public Class Application

        Private ReadOnly _documents As Documents
        Private ReadOnly _selection As Selection

        Public Sub New()
            _documents = New Documents(Me)
            _selection = New Selection(Me)
        End Sub

        Public ReadOnly Property Documents() As Documents
            Get
                Return _documents
            End Get
        End Property

        ''' <summary>
        ''' The insertion point, at the end of the active document.
        ''' </summary>
        Public ReadOnly Property Selection() As Selection
            Get
                Return _selection
            End Get
        End Property

        Public Property Visible As Boolean

        Friend Property ActiveDocument As Document

    End Class

    Public Class Documents

        Private ReadOnly _application As Application

        Friend Sub New(ByVal application As Application)
            _application = application
        End Sub

        ''' <summary>
        ''' A new empty document; it becomes the active document.
        ''' </summary>
        Public Function Add() As Document
            Dim doc As New Document(_application)
            _application.ActiveDocument = doc
            Return doc
        End Function

    End Class

    Public Class Document

        Private ReadOnly _text As New StringBuilder
        Private ReadOnly _activeWindow As Window

        Friend Sub New(ByVal application As Application)
            _activeWindow = New Window(application, Me)
        End Sub

        Public ReadOnly Property ActiveWindow() As Window
            Get
                Return _activeWindow
            End Get
        End Property

        Public Sub SaveAs(ByVal FileName As String)
            File.WriteAllText(FileName, _text.ToString, New UTF8Encoding(True))
        End Sub

        Friend ReadOnly Property Text() As StringBuilder
            Get
                Return _text
            End Get
        End Property

    End Class

    Public Class Window

        Private ReadOnly _application As Application
        Private ReadOnly _document As Document

        Friend Sub New(ByVal application As Application, ByVal document As Document)
            _application = application
            _document = document
        End Sub

        ''' <summary>
        ''' Makes the window's document the active one, where the selection types.
        ''' </summary>
        Public Sub Activate()
            _application.ActiveDocument = _document
        End Sub

    End Class

    Public Class Selection

        Private ReadOnly _application As Application

        Friend Sub New(ByVal application As Application)
            _application = application
        End Sub

        ''' <summary>
        ''' Starts a new paragraph (a line break in the saved text).
        ''' </summary>
        Public Sub TypeParagraph()
            _application.ActiveDocument.Text.Append(vbCrLf)
        End Sub

        Public Sub TypeText(ByVal Text As String)
            _application.ActiveDocument.Text.Append(Text)
        End Sub

    End Class

End Namespace
