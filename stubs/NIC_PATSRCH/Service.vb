' Stand-in for the Nightingale document web service NIC_PATSRCH.asmx, which can't be had here: a
' console program that answers SOAP 1.1 requests (document/literal, wrapped, namespace
' http://tempuri.org/) on 127.0.0.1 at the port given on its command line, path
' /NICDOCSWS/NIC_PATSRCH.asmx, until it is stopped. As the real service's WSE pipeline does, it runs
' UnZipFilter on each request and ZipFilter on each response. Each operation's message shape is read
' from the client proxy net.dortavex.www.NIC_PATSRCH; its answer comes from Operations.
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Text
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization
Imports Microsoft.Web.Services2
Imports WebServiceZipFilter

''' <summary>
''' For each POST to ServicePath, Answer loads the envelope and runs the input filters. It takes the
''' operation from the body's first child element and finds the proxy method and the Operations
''' method of that name. It then deserializes the arguments with the serializers from Serializers,
''' invokes the Operations method, and serializes its result into the response body. Every operation
''' but Authenticate needs the SessionId cookie that a successful Authenticate (first result above
''' zero) sets. Any exception becomes a soap:Server fault with status 500, and other HTTP methods or
''' paths get status 404 with no body. The output filters run on every other response, faults
''' included, and the shared constructor makes ZipFilter compress bodies over 10240 bytes.
''' </summary>
Public Module Service

    Public Const ServicePath As String = "/NICDOCSWS/NIC_PATSRCH.asmx"
    Private Const ServiceNamespace As String = "http://tempuri.org/"
    Private Const SessionCookie As String = "SessionId"
    Private Const EmptyEnvelope As String = "<soap:Envelope xmlns:soap=""" & SoapEnvelope.SoapNamespace & """ xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema""><soap:Body /></soap:Envelope>"

    Private ReadOnly m_oPipeline As New Pipeline
    Private ReadOnly m_oSessions As New HashSet(Of String)

    Sub New()
        ZipFilter.Enabled = True
        ZipFilter.MinFilterSizeKB = 10
        m_oPipeline.InputFilters.Add(New UnZipFilter)
        m_oPipeline.OutputFilters.Add(New ZipFilter)
    End Sub

    Public Sub Main(ByVal args() As String)
        Dim oListener As HttpListener = Listen(CInt(args(0)))
        Console.WriteLine("NIC_PATSRCH stub listening on http://127.0.0.1:{0}{1}", args(0), ServicePath)
        Serve(oListener, New Operations(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NIC_PATSRCH.txt")))
    End Sub

    Public Function Listen(ByVal nPort As Integer) As HttpListener
        Dim oListener As New HttpListener

        oListener.Prefixes.Add("http://127.0.0.1:" & nPort & "/NICDOCSWS/")
        oListener.Start()
        Return oListener
    End Function

    ''' <summary>
    ''' Answers one request at a time until the listener is stopped.
    ''' </summary>
    Public Sub Serve(ByVal oListener As HttpListener, ByVal oOperations As Operations)
        Do While oListener.IsListening
            Dim oContext As HttpListenerContext
            Try
                oContext = oListener.GetContext()
            Catch ex As HttpListenerException
                Exit Do
            End Try
            Try
                Answer(oContext, oOperations)
            Catch ex As Exception
                Console.WriteLine(ex)
            End Try
            oContext.Response.Close()
        Loop
    End Sub

    Private Sub Answer(ByVal oContext As HttpListenerContext, ByVal oOperations As Operations)
        Dim oResponse As New SoapEnvelope
        Dim strOperation As String = "(none)"

        oResponse.LoadXml(EmptyEnvelope)
        Try
            If oContext.Request.HttpMethod <> "POST" OrElse oContext.Request.Url.AbsolutePath <> ServicePath Then
                oContext.Response.StatusCode = 404
                Return
            End If

            Dim oRequest As New SoapEnvelope
            Dim oBuffer As New MemoryStream
            oContext.Request.InputStream.CopyTo(oBuffer)
            oBuffer.Position = 0
            oRequest.Load(oBuffer)
            m_oPipeline.ProcessInputMessage(oRequest)

            Dim strRequest As String = oRequest.OuterXml
            strOperation = oRequest.Body.FirstChild.LocalName
            Console.WriteLine("{0}: {1} bytes received, {2} after filters", strOperation, oBuffer.Length, Encoding.UTF8.GetByteCount(strRequest))

            Dim oMethod As MethodInfo = GetType(CyneTec.net.dortavex.www.NIC_PATSRCH).GetMethod(strOperation)
            Dim oHandler As MethodInfo = GetType(Operations).GetMethod(strOperation, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            If oMethod Is Nothing OrElse oHandler Is Nothing OrElse Not oMethod.IsDefined(GetType(SoapDocumentMethodAttribute), False) Then
                Throw New NotSupportedException("The stub service does not serve the operation " & strOperation)
            End If

            Dim oCookie As Cookie = oContext.Request.Cookies(SessionCookie)
            If strOperation <> "Authenticate" AndAlso (oCookie Is Nothing OrElse Not m_oSessions.Contains(oCookie.Value)) Then
                Throw New UnauthorizedAccessException("No valid session: call Authenticate first")
            End If

            Dim aSerializers() As XmlSerializer = Serializers(oMethod)
            Dim oReader As XmlReader = XmlReader.Create(New StringReader(strRequest))
            oReader.ReadToDescendant(strOperation, ServiceNamespace)
            Dim aArguments() As Object = aSerializers(0).Deserialize(oReader)
            Dim oResult As Object
            Try
                oResult = oHandler.Invoke(oOperations, aArguments)
            Catch ex As TargetInvocationException
                Throw ex.InnerException
            End Try

            If strOperation = "Authenticate" AndAlso Convert.ToInt32(oResult(0)) > 0 Then
                oCookie = New Cookie(SessionCookie, Guid.NewGuid().ToString("N"), "/")
                m_oSessions.Add(oCookie.Value)
                oContext.Response.AppendCookie(oCookie)
            End If

            Dim oWriter As New StringWriter
            Using oXmlWriter As XmlWriter = XmlWriter.Create(oWriter, New XmlWriterSettings With {.OmitXmlDeclaration = True})
                aSerializers(1).Serialize(oXmlWriter, New Object() {oResult})
            End Using
            oResponse.Body.InnerXml = oWriter.ToString()
        Catch ex As Exception
            Console.WriteLine("{0}: fault: {1}", strOperation, ex.Message)
            Dim oFault As XmlElement = oResponse.Body.AppendChild(oResponse.CreateElement("soap", "Fault", SoapEnvelope.SoapNamespace))
            oFault.AppendChild(oResponse.CreateElement("faultcode")).InnerText = "soap:Server"
            oFault.AppendChild(oResponse.CreateElement("faultstring")).InnerText = ex.Message
            oContext.Response.StatusCode = 500
        End Try

        m_oPipeline.ProcessOutputMessage(oResponse)
        oContext.Response.ContentType = "text/xml; charset=utf-8"
        oResponse.Save(oContext.Response.OutputStream)
    End Sub

    ''' <summary>
    ''' The request and response serializers of one operation, built from the proxy method the way
    ''' the proxy itself builds them: wrapped elements named after the operation and its parameters.
    ''' </summary>
    Private Function Serializers(ByVal oMethod As MethodInfo) As XmlSerializer()
        Dim oImporter As New XmlReflectionImporter
        Dim aParameters() As ParameterInfo = oMethod.GetParameters()
        Dim aRequest(aParameters.Length - 1) As XmlReflectionMember
        Dim oResult As New XmlReflectionMember

        For i As Integer = 0 To aParameters.Length - 1
            aRequest(i) = New XmlReflectionMember
            aRequest(i).MemberName = aParameters(i).Name
            aRequest(i).MemberType = aParameters(i).ParameterType
            aRequest(i).XmlAttributes = New XmlAttributes(aParameters(i))
        Next
        oResult.MemberName = oMethod.Name & "Result"
        oResult.MemberType = oMethod.ReturnType
        oResult.XmlAttributes = New XmlAttributes(oMethod.ReturnTypeCustomAttributes)

        Return XmlSerializer.FromMappings(New XmlMapping() { _
            oImporter.ImportMembersMapping(oMethod.Name, ServiceNamespace, aRequest, True), _
            oImporter.ImportMembersMapping(oMethod.Name & "Response", ServiceNamespace, New XmlReflectionMember() {oResult}, True)})
    End Function

End Module
