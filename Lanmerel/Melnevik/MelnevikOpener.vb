Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Xml.Schema
Imports System.Reflection


Namespace Melnevik
    ''' <summary>
    ''' Opens one BIX-pp file, validates it against the schema embedded in this assembly while
    ''' deserializing, and raises MelnevikOpen before returning the result.
    ''' </summary>
    Public Class MelnevikOpener
        Private _melnevik As Schema30.BIX_pp
#Region "Events"
        ' Create an event (of type MelnevikOpenEventHandler)
        Public Event MelnevikOpen As MelnevikOpenEventHandler
#Region "MelnevikOpenEventHandler"
        ' Define a delegate to an event
        Delegate Sub MelnevikOpenEventHandler(ByVal sender As Object, ByVal e As MelnevikOpenEventArgs)
#End Region

#End Region

        Public Sub New()
        End Sub

#Region "Open"
        Public Function Open(ByVal fileName As String) As Schema30.BIX_pp
            ' A relative path makes New Uri throw UriFormatException, so only absolute paths or
            ' URIs get through.
            Return Open(New Uri(fileName))
        End Function
        Public Function Open(ByVal _uri As Uri) As Schema30.BIX_pp
            ' xml reader
            Dim _reader As XmlTextReader = New XmlTextReader(_uri.ToString)
            ' The readers keep their default resolver: without one the validator never takes the
            ' schema below from the collection, and no document would be validated.
            Dim _validatedReader As XmlValidatingReader = New XmlValidatingReader(_reader)
            ' check xml
            _validatedReader.ValidationType = ValidationType.Schema
            ' xml schema
            Dim _assembly As Assembly = System.Reflection.Assembly.GetExecutingAssembly()
            ' Returns Nothing when no resource of exactly this name is embedded.
            Dim _sreader As Stream = _assembly.GetManifestResourceStream("BIX-pp.xsd")

            ' No ValidationEventHandler is attached, so the first schema error surfaces as an
            ' exception during Deserialize.
            _validatedReader.Schemas.Add("http://schema.example/BIX-pp/XMLSchema", New XmlTextReader(_sreader))
            ' Deserialize
            Dim _serializer As XmlSerializer = New XmlSerializer(GetType(Schema30.BIX_pp))
            ' Closing the validating reader also closes the file reader under it, whether the
            ' load succeeds or throws.
            Try
                _melnevik = CType(_serializer.Deserialize(_validatedReader), Schema30.BIX_pp)
            Finally
                _validatedReader.Close()
            End Try

            ' Handlers run synchronously, and only after a successful load.
            OnMelnevikOpen(New MelnevikOpenEventArgs(_melnevik, _uri))
            Return _melnevik
        End Function
#End Region

#Region "OnMelnevikOpen"
        Protected Sub OnMelnevikOpen(ByVal e As MelnevikOpenEventArgs)
            RaiseEvent MelnevikOpen(Me, e)
        End Sub
#End Region
    End Class

    Public Class MelnevikOpenEventArgs
        Inherits EventArgs
        Private Sub New()
            ' nothing
        End Sub
        Public Sub New(ByVal melnevik As Schema30.BIX_pp, ByVal uri As Uri)
            Me.New()
            _melnevik = melnevik
            _uri = uri
        End Sub
        Private _melnevik As Schema30.BIX_pp
        Public ReadOnly Property BIX_pp() As Schema30.BIX_pp
            Get
                Return _melnevik
            End Get
        End Property
        Private _uri As Uri
        Public ReadOnly Property Uri() As Uri
            Get
                Return _uri
            End Get
        End Property
    End Class

End Namespace
