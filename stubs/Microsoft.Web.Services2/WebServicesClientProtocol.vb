' Stand-in for Microsoft Web Services Enhancements 2.0 (Microsoft.Web.Services2), which no package
' registry here serves. It holds only what the proxy NIC_PATSRCHWse and Integration.Connect use: a
' SOAP client whose Pipeline runs its output filters on each request envelope before it is sent
' and its input filters on each response envelope before the proxy reads it.
Imports System.IO
Imports System.Text
Imports System.Web.Services.Protocols
Imports System.Xml

Public Class WebServicesClientProtocol
    Inherits SoapHttpClientProtocol

    Private ReadOnly m_oPipeline As New Pipeline

    Public ReadOnly Property Pipeline() As Pipeline
        Get
            Return m_oPipeline
        End Get
    End Property

    Protected Overrides Function GetWriterForMessage(ByVal message As SoapClientMessage, ByVal bufferSize As Integer) As XmlWriter
        Return New FilteringWriter(message.Stream, m_oPipeline)
    End Function

    Protected Overrides Function GetReaderForMessage(ByVal message As SoapClientMessage, ByVal bufferSize As Integer) As XmlReader
        Dim oEnvelope As New SoapEnvelope
        Dim oBuffer As New MemoryStream

        oEnvelope.Load(message.Stream)
        m_oPipeline.ProcessInputMessage(oEnvelope)
        oEnvelope.Save(oBuffer)
        oBuffer.Position = 0
        Return New XmlTextReader(oBuffer)
    End Function

    ''' <summary>
    ''' Holds the envelope until its root element is closed, then hands it to the output filters
    ''' and writes what they leave to the request stream.
    ''' </summary>
    Private Class FilteringWriter
        Inherits XmlTextWriter

        Private ReadOnly m_oTarget As Stream
        Private ReadOnly m_oPipeline As Pipeline
        Private m_nDepth As Integer = 0

        Public Sub New(ByVal oTarget As Stream, ByVal oPipeline As Pipeline)
            MyBase.New(New MemoryStream, New UTF8Encoding(False))
            m_oTarget = oTarget
            m_oPipeline = oPipeline
        End Sub

        Public Overrides Sub WriteStartElement(ByVal prefix As String, ByVal localName As String, ByVal ns As String)
            MyBase.WriteStartElement(prefix, localName, ns)
            m_nDepth += 1
        End Sub

        Public Overrides Sub WriteEndElement()
            MyBase.WriteEndElement()
            ElementClosed()
        End Sub

        Public Overrides Sub WriteFullEndElement()
            MyBase.WriteFullEndElement()
            ElementClosed()
        End Sub

        Private Sub ElementClosed()
            Dim oEnvelope As New SoapEnvelope

            m_nDepth -= 1
            If m_nDepth > 0 Then Return
            MyBase.Flush()
            BaseStream.Position = 0
            oEnvelope.Load(BaseStream)
            m_oPipeline.ProcessOutputMessage(oEnvelope)
            oEnvelope.Save(m_oTarget)
        End Sub
    End Class
End Class

''' <summary>
''' A SOAP message as the filters see it.
''' </summary>
Public Class SoapEnvelope
    Inherits XmlDocument

    Public Const SoapNamespace As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Public ReadOnly Property Body() As XmlElement
        Get
            Return DocumentElement.Item("Body", SoapNamespace)
        End Get
    End Property

    ''' <summary>
    ''' Writes UTF-8 without a byte order mark, as the SOAP content type says.
    ''' </summary>
    Public Overloads Sub Save(ByVal oStream As Stream)
        Using oWriter As XmlWriter = XmlWriter.Create(oStream, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False), .CloseOutput = False})
            Save(oWriter)
        End Using
    End Sub
End Class

Public MustInherit Class SoapInputFilter
    Public MustOverride Sub ProcessMessage(ByVal envelope As SoapEnvelope)
End Class

Public MustInherit Class SoapOutputFilter
    Public MustOverride Sub ProcessMessage(ByVal envelope As SoapEnvelope)
End Class

Public Class Pipeline
    Private ReadOnly m_oInputFilters As New List(Of SoapInputFilter)
    Private ReadOnly m_oOutputFilters As New List(Of SoapOutputFilter)

    Public ReadOnly Property InputFilters() As List(Of SoapInputFilter)
        Get
            Return m_oInputFilters
        End Get
    End Property

    Public ReadOnly Property OutputFilters() As List(Of SoapOutputFilter)
        Get
            Return m_oOutputFilters
        End Get
    End Property

    Public Sub ProcessInputMessage(ByVal envelope As SoapEnvelope)
        For Each oFilter As SoapInputFilter In m_oInputFilters
            oFilter.ProcessMessage(envelope)
        Next
    End Sub

    Public Sub ProcessOutputMessage(ByVal envelope As SoapEnvelope)
        For Each oFilter As SoapOutputFilter In m_oOutputFilters
            oFilter.ProcessMessage(envelope)
        Next
    End Sub
End Class
