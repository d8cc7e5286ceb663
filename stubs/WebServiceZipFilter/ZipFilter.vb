' Stand-in for the third-party WebServiceZipFilter library, which no package registry here serves.
' ZipFilter, an output filter, replaces a SOAP body larger than MinFilterSizeKB with one element
' holding its GZip-compressed, base64-encoded text; UnZipFilter, an input filter, restores it.
Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports Microsoft.Web.Services2

Public Class ZipFilter
    Inherits SoapOutputFilter

    Friend Const CompressedElement As String = "CompressedBody"
    Friend Const FilterNamespace As String = "urn:WebServiceZipFilter"

    Public Shared Enabled As Boolean = False
    Public Shared MinFilterSizeKB As Integer = 0

    Public Overrides Sub ProcessMessage(ByVal envelope As SoapEnvelope)
        Dim oBody As System.Xml.XmlElement = envelope.Body
        Dim bPlain() As Byte = Encoding.UTF8.GetBytes(oBody.InnerXml)

        If Not Enabled OrElse bPlain.Length <= MinFilterSizeKB * 1024 Then Return

        Dim oBuffer As New MemoryStream
        Using oZip As New GZipStream(oBuffer, CompressionMode.Compress)
            oZip.Write(bPlain, 0, bPlain.Length)
        End Using
        oBody.InnerXml = ""
        oBody.AppendChild(envelope.CreateElement(CompressedElement, FilterNamespace)).InnerText = Convert.ToBase64String(oBuffer.ToArray())
    End Sub
End Class

Public Class UnZipFilter
    Inherits SoapInputFilter

    Public Overrides Sub ProcessMessage(ByVal envelope As SoapEnvelope)
        Dim oBody As System.Xml.XmlElement = envelope.Body
        Dim oCompressed As System.Xml.XmlElement = oBody.Item(ZipFilter.CompressedElement, ZipFilter.FilterNamespace)

        If oCompressed Is Nothing Then Return

        Using oReader As New StreamReader(New GZipStream(New MemoryStream(Convert.FromBase64String(oCompressed.InnerText)), CompressionMode.Decompress), Encoding.UTF8)
            oBody.InnerXml = oReader.ReadToEnd()
        End Using
    End Sub
End Class
