' A SOAP client proxy that sends document/literal, wrapped requests to one web service endpoint.
' It covers patient and user lookups, document uploads, dictation encounters and consultations,
' voice files, and scheduling data. Each remote operation has three wrappers: a blocking method, a
' Begin method and an End method. All three pass the operation name and an argument array to the
' SoapHttpClientProtocol base class, which builds the XML request, posts it to Url and
' deserializes the reply. The only state shared across calls is what the base class holds, chiefly
' Url and the transport settings. Each wrapper returns the first element of the reply array, cast
' to the declared return type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace net.dortavex.www
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these thin wrappers instead of into them.
    ''' DesignerCategory("code") makes the IDE open the class in code view. The binding attribute
    ''' names the SOAP binding whose operations this class calls; the method attributes below refer
    ''' to it implicitly.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="NIC_PATSRCHSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class NIC_PATSRCH
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The base constructor must run first so that the protocol's defaults exist before Url is
        ''' overwritten. Callers can assign a different Url on the instance before any call, and
        ''' each request uses whatever Url holds when it is sent.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This is the default endpoint for every operation in the class. Deploying against
            ' another host means changing this string or setting Url after construction, because
            ' no method takes an address of its own.
            Me.Url = "http://localhost/NICDOCSWS/NIC_PATSRCH.asmx"
        End Sub
        
        ''' <summary>
        ''' The first attribute argument becomes the SOAPAction header. Wrapped style puts the ten
        ''' parameters, as child elements named exactly after the VB parameter names, inside an
        ''' element named after the operation. Renaming a parameter therefore changes what the
        ''' server receives. dDOB is typed Object, so the serializer writes whatever runtime value
        ''' is passed, tagged with its XML type, rather than forcing a date.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FindPatientOLD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindPatientOLD(ByVal szFirst As String, ByVal szLast As String, ByVal szChartNum As String, ByVal szPhoneArea As String, ByVal szPhone1 As String, ByVal szPhone2 As String, ByVal sValue As String, ByVal dDOB As Object, ByVal bSearchEnterprise As Boolean, ByVal lOffice As Integer) As System.Data.DataSet
            ' Invoke finds the SOAP metadata by looking up the method whose name equals this
            ' string, so the string must match the method name. The array order must match the
            ' parameter order. A SOAP fault comes back as a SoapException, and a transport failure
            ' as a WebException; neither is caught here.
            Dim results() As Object = Me.Invoke("FindPatientOLD", New Object() {szFirst, szLast, szChartNum, szPhoneArea, szPhone1, szPhone2, sValue, dDOB, bSearchEnterprise, lOffice})
            ' Index 0 of the results array holds the operation's return value, and any out
            ' parameters would follow it. If the reply carries no DataSet, the CType yields
            ' Nothing and the caller receives Nothing instead of an exception.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' No SOAP attribute appears here. BeginInvoke reuses the metadata of FindPatientOLD
        ''' through the name string, so the async request is serialized exactly like the synchronous
        ''' one. The callback runs when the reply arrives, and asyncState is handed back through the
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginFindPatientOLD(ByVal szFirst As String, ByVal szLast As String, ByVal szChartNum As String, ByVal szPhoneArea As String, ByVal szPhone1 As String, ByVal szPhone2 As String, ByVal sValue As String, ByVal dDOB As Object, ByVal bSearchEnterprise As Boolean, ByVal lOffice As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FindPatientOLD", New Object() {szFirst, szLast, szChartNum, szPhoneArea, szPhone1, szPhone2, sValue, dDOB, bSearchEnterprise, lOffice}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The IAsyncResult passed in must come from BeginFindPatientOLD on this same instance.
        ''' EndInvoke blocks until the reply has arrived if it has not already.
        ''' </summary>
        Public Function EndFindPatientOLD(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Any fault or transport error raised while the async call was in flight is rethrown
            ' here, not in the Begin call. Callers must therefore wrap End, not Begin, in their
            ' error handling.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The arguments are sent in the same order and with the same types as FindPatientOLD. The
        ''' ninth element is named bDummy rather than bSearchEnterprise, and because wrapped style
        ''' uses parameter names as element names, the two operations differ on the wire in that
        ''' element as well as in SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FindPatient", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindPatient(ByVal szFirst As String, ByVal szLast As String, ByVal szChartNum As String, ByVal szPhoneArea As String, ByVal szPhone1 As String, ByVal szPhone2 As String, ByVal sValue As String, ByVal dDOB As Object, ByVal bDummy As Boolean, ByVal lOffice As Integer) As System.Data.DataSet
            ' The argument array is built in parameter order. Swapping two String parameters here
            ' would compile and still send a valid request, only with the values under the wrong
            ' element names.
            Dim results() As Object = Me.Invoke("FindPatient", New Object() {szFirst, szLast, szChartNum, szPhoneArea, szPhone1, szPhone2, sValue, dDOB, bDummy, lOffice})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginFindPatient(ByVal szFirst As String, ByVal szLast As String, ByVal szChartNum As String, ByVal szPhoneArea As String, ByVal szPhone1 As String, ByVal szPhone2 As String, ByVal sValue As String, ByVal dDOB As Object, ByVal bDummy As Boolean, ByVal lOffice As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FindPatient", New Object() {szFirst, szLast, szChartNum, szPhoneArea, szPhone1, szPhone2, sValue, dDOB, bDummy, lOffice}, callback, asyncState)
        End Function
        
        Public Function EndFindPatient(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This sends a single integer element named lOffice and expects a DataSet back. The
        ''' DataSet's tables and columns are defined entirely by the server's reply, so the client
        ''' does no schema checking.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCategories", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCategories(ByVal lOffice As Integer) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetCategories", New Object() {lOffice})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The Begin and End pairs below follow the pattern described for FindPatientOLD:
        ''' BeginInvoke with the same name and arguments, then EndInvoke and the same cast of
        ''' element 0.
        ''' </summary>
        Public Function BeginGetCategories(ByVal lOffice As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCategories", New Object() {lOffice}, callback, asyncState)
        End Function
        
        Public Function EndGetCategories(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The office identifier is an Integer here, while GetDITypes and
        ''' wmGetPhysiciansAndSchedules declare theirs as Object. That changes how the value is
        ''' serialized, since an Object parameter carries a runtime type tag and an Integer one does
        ''' not.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOfficePhysicians", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOfficePhysicians(ByVal lOffice As Integer) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetOfficePhysicians", New Object() {lOffice})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetOfficePhysicians(ByVal lOffice As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOfficePhysicians", New Object() {lOffice}, callback, asyncState)
        End Function
        
        Public Function EndGetOfficePhysicians(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This is keyed by a user identifier rather than an office, and it returns a DataSet whose
        ''' shape comes from the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUserOffices", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserOffices(ByVal lUserID As Integer) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetUserOffices", New Object() {lUserID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetUserOffices(ByVal lUserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUserOffices", New Object() {lUserID}, callback, asyncState)
        End Function
        
        Public Function EndGetUserOffices(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The two integers are sent as elements lUserID and lOffice in that order. The reply is a
        ''' bare integer rather than a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDefaultPhysician", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefaultPhysician(ByVal lUserID As Integer, ByVal lOffice As Integer) As Integer
            Dim results() As Object = Me.Invoke("GetDefaultPhysician", New Object() {lUserID, lOffice})
            ' Casting element 0 to Integer uses VB conversion rules, so a Nothing result would
            ' become 0 instead of raising an error. A caller cannot tell that case apart from a
            ' genuine 0 result.
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginGetDefaultPhysician(ByVal lUserID As Integer, ByVal lOffice As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDefaultPhysician", New Object() {lUserID, lOffice}, callback, asyncState)
        End Function
        
        Public Function EndGetDefaultPhysician(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The login and password are sent as two string elements in the request body. The reply is
        ''' an untyped object array whose element types are decided by the XML type tags in the
        ''' response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Authenticate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Authenticate(ByVal sLogin As String, ByVal sPWD As String) As Object()
            Dim results() As Object = Me.Invoke("Authenticate", New Object() {sLogin, sPWD})
            ' The cast to Object() succeeds only if the deserialized value is an object array. Any
            ' other shape throws InvalidCastException at this line.
            Return CType(results(0),Object())
        End Function
        
        Public Function BeginAuthenticate(ByVal sLogin As String, ByVal sPWD As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Authenticate", New Object() {sLogin, sPWD}, callback, asyncState)
        End Function
        
        Public Function EndAuthenticate(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' This takes only the login element and returns the same untyped Object() shape as
        ''' Authenticate, so callers can process the two replies with the same code.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AuthenticateNoPwd", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AuthenticateNoPwd(ByVal sLogin As String) As Object()
            Dim results() As Object = Me.Invoke("AuthenticateNoPwd", New Object() {sLogin})
            Return CType(results(0),Object())
        End Function
        
        Public Function BeginAuthenticateNoPwd(ByVal sLogin As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AuthenticateNoPwd", New Object() {sLogin}, callback, asyncState)
        End Function
        
        Public Function EndAuthenticateNoPwd(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' lPhysician is typed Object, so any value, such as an Integer or a String, is written
        ''' with its runtime XML type. The server receives whatever type the caller boxed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCorrespondenceTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCorrespondenceTypes(ByVal lPhysician As Object) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetCorrespondenceTypes", New Object() {lPhysician})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetCorrespondenceTypes(ByVal lPhysician As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCorrespondenceTypes", New Object() {lPhysician}, callback, asyncState)
        End Function
        
        Public Function EndGetCorrespondenceTypes(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This has the same request shape as GetCorrespondenceTypes, with one Object element named
        ''' lPhysician, but a different SOAPAction and operation element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetVisitTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitTypes(ByVal lPhysician As Object) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetVisitTypes", New Object() {lPhysician})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetVisitTypes(ByVal lPhysician As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVisitTypes", New Object() {lPhysician}, callback, asyncState)
        End Function
        
        Public Function EndGetVisitTypes(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The office identifier travels as an Object element here, unlike GetCategories, where it
        ''' is declared Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDITypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDITypes(ByVal lOffice As Object) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetDITypes", New Object() {lOffice})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetDITypes(ByVal lOffice As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDITypes", New Object() {lOffice}, callback, asyncState)
        End Function
        
        Public Function EndGetDITypes(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The whole DataSet, including its schema and any row changes, is serialized into the
        ''' request body. Large DataSets make correspondingly large requests. The Boolean reply is
        ''' the only result the client receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadDocuments", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadDocuments(ByVal ds As System.Data.DataSet) As Boolean
            ' The DataSet reference goes into the argument array as is. The client sends whatever
            ' rows and row states it holds at the moment Invoke serializes it.
            Dim results() As Object = Me.Invoke("UploadDocuments", New Object() {ds})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginUploadDocuments(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadDocuments", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndUploadDocuments(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same request and reply shape as UploadDocuments; only the operation name and SOAPAction
        ''' differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadDocumentsWE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadDocumentsWE(ByVal ds As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("UploadDocumentsWE", New Object() {ds})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginUploadDocumentsWE(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadDocumentsWE", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndUploadDocumentsWE(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' A third variant with the identical DataSet-in, Boolean-out shape; the server
        ''' distinguishes the three uploads only by operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadDocumentsWETZ", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadDocumentsWETZ(ByVal ds As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("UploadDocumentsWETZ", New Object() {ds})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginUploadDocumentsWETZ(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadDocumentsWETZ", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndUploadDocumentsWETZ(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' A singular-named operation that still takes a DataSet and returns a Boolean, with the
        ''' same structure as the three upload variants above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadDocument", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadDocument(ByVal ds As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("UploadDocument", New Object() {ds})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginUploadDocument(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadDocument", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndUploadDocument(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This sends a DataSet and reads back a Boolean, just as the upload operations do.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SelectDoc", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SelectDoc(ByVal ds As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("SelectDoc", New Object() {ds})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginSelectDoc(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SelectDoc", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndSelectDoc(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This sends an integer element nID and returns a DataSet. The next three lookups share
        ''' exactly this request shape and differ only by operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPatientNameByID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPatientNameByID(ByVal nID As Integer) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetPatientNameByID", New Object() {nID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetPatientNameByID(ByVal nID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPatientNameByID", New Object() {nID}, callback, asyncState)
        End Function
        
        Public Function EndGetPatientNameByID(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The request carries the same nID integer element as GetPatientNameByID, but under its
        ''' own operation element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUserNameByID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserNameByID(ByVal nID As Integer) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetUserNameByID", New Object() {nID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetUserNameByID(ByVal nID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUserNameByID", New Object() {nID}, callback, asyncState)
        End Function
        
        Public Function EndGetUserNameByID(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This is another nID lookup returning a server-shaped DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPhysicianInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPhysicianInfo(ByVal nID As Integer) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetPhysicianInfo", New Object() {nID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetPhysicianInfo(ByVal nID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPhysicianInfo", New Object() {nID}, callback, asyncState)
        End Function
        
        Public Function EndGetPhysicianInfo(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This is the last of the four nID lookups; the DataSet reply is passed through without
        ''' inspection.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUsersCountry", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUsersCountry(ByVal nID As Integer) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetUsersCountry", New Object() {nID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetUsersCountry(ByVal nID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUsersCountry", New Object() {nID}, callback, asyncState)
        End Function
        
        Public Function EndGetUsersCountry(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The reply is cast to Integer, so a Nothing result would read as 0. That is
        ''' indistinguishable from a real offset of zero.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUserDateOffset", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserDateOffset(ByVal lUserID As Integer) As Integer
            Dim results() As Object = Me.Invoke("GetUserDateOffset", New Object() {lUserID})
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginGetUserDateOffset(ByVal lUserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUserDateOffset", New Object() {lUserID}, callback, asyncState)
        End Function
        
        Public Function EndGetUserDateOffset(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The reply is a 64-bit Long, so values above Integer.MaxValue (2147483647) arrive intact.
        ''' lEnterprise is an Object and is sent with its runtime type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSpaceUsage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpaceUsage(ByVal lEnterprise As Object) As Long
            Dim results() As Object = Me.Invoke("GetSpaceUsage", New Object() {lEnterprise})
            ' CType to Long widens any integral value that deserializes. A Nothing result would
            ' become 0.
            Return CType(results(0),Long)
        End Function
        
        Public Function BeginGetSpaceUsage(ByVal lEnterprise As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSpaceUsage", New Object() {lEnterprise}, callback, asyncState)
        End Function
        
        Public Function EndGetSpaceUsage(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' The reply is cast to ds_dictation rather than the plain DataSet, so the response must
        ''' deserialize into that type. Both identifiers are Object parameters written with their
        ''' runtime types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetUnsignedList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetUnsignedList(ByVal lPhysician As Object, ByVal lPatient As Object) As ds_dictation
            Dim results() As Object = Me.Invoke("wmGetUnsignedList", New Object() {lPhysician, lPatient})
            ' If the deserialized element were not a ds_dictation, this cast would throw
            ' InvalidCastException. A Nothing reply passes through as Nothing.
            Return CType(results(0),ds_dictation)
        End Function
        
        Public Function BeginwmGetUnsignedList(ByVal lPhysician As Object, ByVal lPatient As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetUnsignedList", New Object() {lPhysician, lPatient}, callback, asyncState)
        End Function
        
        Public Function EndwmGetUnsignedList(ByVal asyncResult As System.IAsyncResult) As ds_dictation
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' This has the same reply type as wmGetUnsignedList, with a third Object element, lUser,
        ''' appended after lPhysician and lPatient.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetUnsignedEncounters", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetUnsignedEncounters(ByVal lPhysician As Object, ByVal lPatient As Object, ByVal lUser As Object) As ds_dictation
            Dim results() As Object = Me.Invoke("wmGetUnsignedEncounters", New Object() {lPhysician, lPatient, lUser})
            Return CType(results(0),ds_dictation)
        End Function
        
        Public Function BeginwmGetUnsignedEncounters(ByVal lPhysician As Object, ByVal lPatient As Object, ByVal lUser As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetUnsignedEncounters", New Object() {lPhysician, lPatient, lUser}, callback, asyncState)
        End Function
        
        Public Function EndwmGetUnsignedEncounters(ByVal asyncResult As System.IAsyncResult) As ds_dictation
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' The request shape matches wmGetUnsignedList exactly: two Object elements in the order
        ''' physician, then patient.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetUnsignedConsultation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetUnsignedConsultation(ByVal lPhysician As Object, ByVal lPatient As Object) As ds_dictation
            Dim results() As Object = Me.Invoke("wmGetUnsignedConsultation", New Object() {lPhysician, lPatient})
            Return CType(results(0),ds_dictation)
        End Function
        
        Public Function BeginwmGetUnsignedConsultation(ByVal lPhysician As Object, ByVal lPatient As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetUnsignedConsultation", New Object() {lPhysician, lPatient}, callback, asyncState)
        End Function
        
        Public Function EndwmGetUnsignedConsultation(ByVal asyncResult As System.IAsyncResult) As ds_dictation
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' Six values are sent in this order: three Object identifiers, the user name string, the
        ''' encounter date as an xsd dateTime, and the integer type. The created data comes back as
        ''' ds_dictation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmCreateEncounter", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmCreateEncounter(ByVal lOffice As Object, ByVal lPhysician As Object, ByVal lPatient As Object, ByVal szUserName As String, ByVal dtEncounterDate As Date, ByVal iEncType As Integer) As ds_dictation
            Dim results() As Object = Me.Invoke("wmCreateEncounter", New Object() {lOffice, lPhysician, lPatient, szUserName, dtEncounterDate, iEncType})
            Return CType(results(0),ds_dictation)
        End Function
        
        Public Function BeginwmCreateEncounter(ByVal lOffice As Object, ByVal lPhysician As Object, ByVal lPatient As Object, ByVal szUserName As String, ByVal dtEncounterDate As Date, ByVal iEncType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmCreateEncounter", New Object() {lOffice, lPhysician, lPatient, szUserName, dtEncounterDate, iEncType}, callback, asyncState)
        End Function
        
        Public Function EndwmCreateEncounter(ByVal asyncResult As System.IAsyncResult) As ds_dictation
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' This sends six values and returns a Boolean. The caller must check that Boolean, because
        ''' a False reply arrives without any exception.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmLockEncounter", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmLockEncounter(ByVal lUserID As Object, ByVal szTableName As String, ByVal nRecordID As Object, ByVal lPatient As Object, ByVal lEnterprise As Object, ByVal lOffice As Object) As Boolean
            Dim results() As Object = Me.Invoke("wmLockEncounter", New Object() {lUserID, szTableName, nRecordID, lPatient, lEnterprise, lOffice})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginwmLockEncounter(ByVal lUserID As Object, ByVal szTableName As String, ByVal nRecordID As Object, ByVal lPatient As Object, ByVal lEnterprise As Object, ByVal lOffice As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmLockEncounter", New Object() {lUserID, szTableName, nRecordID, lPatient, lEnterprise, lOffice}, callback, asyncState)
        End Function
        
        Public Function EndwmLockEncounter(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The unlock request carries only the first three values of the lock request (user, table
        ''' name and record identifier) in the same order. To address the same record, a caller
        ''' would pass the same three values it gave wmLockEncounter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmUnLockEncounter", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmUnLockEncounter(ByVal lUserID As Object, ByVal szTableName As String, ByVal nRecordID As Object) As Boolean
            Dim results() As Object = Me.Invoke("wmUnLockEncounter", New Object() {lUserID, szTableName, nRecordID})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginwmUnLockEncounter(ByVal lUserID As Object, ByVal szTableName As String, ByVal nRecordID As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmUnLockEncounter", New Object() {lUserID, szTableName, nRecordID}, callback, asyncState)
        End Function
        
        Public Function EndwmUnLockEncounter(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Unlike wmCreateEncounter, every identifier here is a typed Integer, and the date comes
        ''' second. The argument order differs from the create call, so values cannot be copied
        ''' positionally between the two.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmUpdateEncounter", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmUpdateEncounter(ByVal iEncID As Integer, ByVal dtEncDate As Date, ByVal iType As Integer, ByVal lPhysician As Integer, ByVal lPatient As Integer, ByVal szName As String) As ds_dictation
            Dim results() As Object = Me.Invoke("wmUpdateEncounter", New Object() {iEncID, dtEncDate, iType, lPhysician, lPatient, szName})
            Return CType(results(0),ds_dictation)
        End Function
        
        Public Function BeginwmUpdateEncounter(ByVal iEncID As Integer, ByVal dtEncDate As Date, ByVal iType As Integer, ByVal lPhysician As Integer, ByVal lPatient As Integer, ByVal szName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmUpdateEncounter", New Object() {iEncID, dtEncDate, iType, lPhysician, lPatient, szName}, callback, asyncState)
        End Function
        
        Public Function EndwmUpdateEncounter(ByVal asyncResult As System.IAsyncResult) As ds_dictation
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' Five values are sent (physician, patient, letter template, user name, comment) and a
        ''' ds_dictation comes back. The operation name string must match the method name exactly,
        ''' spelling included, because Invoke looks the method up by that string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmCreateCounsultation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmCreateCounsultation(ByVal lPhysician As Object, ByVal lPatient As Object, ByVal lLetterTemplate As Object, ByVal szUserName As String, ByVal szComment As String) As ds_dictation
            Dim results() As Object = Me.Invoke("wmCreateCounsultation", New Object() {lPhysician, lPatient, lLetterTemplate, szUserName, szComment})
            Return CType(results(0),ds_dictation)
        End Function
        
        Public Function BeginwmCreateCounsultation(ByVal lPhysician As Object, ByVal lPatient As Object, ByVal lLetterTemplate As Object, ByVal szUserName As String, ByVal szComment As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmCreateCounsultation", New Object() {lPhysician, lPatient, lLetterTemplate, szUserName, szComment}, callback, asyncState)
        End Function
        
        Public Function EndwmCreateCounsultation(ByVal asyncResult As System.IAsyncResult) As ds_dictation
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' The XmlElement attribute with DataType base64Binary makes bnVoice travel as base64 text.
        ''' Base64 turns every 3 bytes into 4 characters, so a 3000-byte recording becomes 4000
        ''' characters on the wire. iDataLenght is sent exactly as given; this method neither
        ''' computes it from the array nor checks it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmCreateDictation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmCreateDictation(ByVal lEncounter As Object, ByVal dDictationDate As Date, ByVal szName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal bnVoice() As Byte, ByVal iDataLenght As Object) As Boolean
            ' The byte array goes into the argument list by reference, and serialization reads it
            ' when Invoke runs. Changing the array before the call returns could affect what is
            ' sent.
            Dim results() As Object = Me.Invoke("wmCreateDictation", New Object() {lEncounter, dDictationDate, szName, bnVoice, iDataLenght})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This method carries no base64 attribute of its own. The async request is still encoded
        ''' like the synchronous one because BeginInvoke uses the wmCreateDictation metadata, which
        ''' it finds by name.
        ''' </summary>
        Public Function BeginwmCreateDictation(ByVal lEncounter As Object, ByVal dDictationDate As Date, ByVal szName As String, ByVal bnVoice() As Byte, ByVal iDataLenght As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmCreateDictation", New Object() {lEncounter, dDictationDate, szName, bnVoice, iDataLenght}, callback, asyncState)
        End Function
        
        Public Function EndwmCreateDictation(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This has the same five-part request as wmCreateDictation, with the voice bytes again
        ''' sent as base64, under a different operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wsCreateEncounterDictation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wsCreateEncounterDictation(ByVal lEncounter As Object, ByVal dDictationDate As Date, ByVal szName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal bnVoice() As Byte, ByVal iDataLenght As Object) As Boolean
            Dim results() As Object = Me.Invoke("wsCreateEncounterDictation", New Object() {lEncounter, dDictationDate, szName, bnVoice, iDataLenght})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginwsCreateEncounterDictation(ByVal lEncounter As Object, ByVal dDictationDate As Date, ByVal szName As String, ByVal bnVoice() As Byte, ByVal iDataLenght As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wsCreateEncounterDictation", New Object() {lEncounter, dDictationDate, szName, bnVoice, iDataLenght}, callback, asyncState)
        End Function
        
        Public Function EndwsCreateEncounterDictation(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Both identifiers are Object elements, sent file first and encounter second. The Boolean
        ''' reply is the only indication of whether anything was removed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmDeleteEncounterDication", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmDeleteEncounterDication(ByVal lFile As Object, ByVal lEncounter As Object) As Boolean
            Dim results() As Object = Me.Invoke("wmDeleteEncounterDication", New Object() {lFile, lEncounter})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginwmDeleteEncounterDication(ByVal lFile As Object, ByVal lEncounter As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmDeleteEncounterDication", New Object() {lFile, lEncounter}, callback, asyncState)
        End Function
        
        Public Function EndwmDeleteEncounterDication(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The return attribute tells the deserializer to decode the reply element from base64 text
        ''' back into bytes. The result can be large, since the whole file arrives in one response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetVoiceFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetVoiceFile(ByVal lFile As Object) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("wmGetVoiceFile", New Object() {lFile})
            ' A Nothing reply passes through this cast as Nothing, so callers must handle that
            ' before reading the array length.
            Return CType(results(0),Byte())
        End Function
        
        Public Function BeginwmGetVoiceFile(ByVal lFile As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetVoiceFile", New Object() {lFile}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The async result is cast to Byte() just as in the blocking call. Its base64 decoding
        ''' comes from the attribute on wmGetVoiceFile, not from this method.
        ''' </summary>
        Public Function EndwmGetVoiceFile(ByVal asyncResult As System.IAsyncResult) As Byte()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' This mirrors wsCreateEncounterDictation, but the first element is lConsultation instead
        ''' of lEncounter. Because the element names differ, the two calls cannot be swapped even
        ''' though their values line up.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wsCreateConsultationDictation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wsCreateConsultationDictation(ByVal lConsultation As Object, ByVal dDictationDate As Date, ByVal szName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal bnVoice() As Byte, ByVal iDataLenght As Object) As Boolean
            Dim results() As Object = Me.Invoke("wsCreateConsultationDictation", New Object() {lConsultation, dDictationDate, szName, bnVoice, iDataLenght})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginwsCreateConsultationDictation(ByVal lConsultation As Object, ByVal dDictationDate As Date, ByVal szName As String, ByVal bnVoice() As Byte, ByVal iDataLenght As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wsCreateConsultationDictation", New Object() {lConsultation, dDictationDate, szName, bnVoice, iDataLenght}, callback, asyncState)
        End Function
        
        Public Function EndwsCreateConsultationDictation(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This pairs with wmDeleteEncounterDication and sends the file identifier first, then the
        ''' consultation identifier.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmDeleteConsultationDication", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmDeleteConsultationDication(ByVal lFile As Object, ByVal lConsultation As Object) As Boolean
            Dim results() As Object = Me.Invoke("wmDeleteConsultationDication", New Object() {lFile, lConsultation})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginwmDeleteConsultationDication(ByVal lFile As Object, ByVal lConsultation As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmDeleteConsultationDication", New Object() {lFile, lConsultation}, callback, asyncState)
        End Function
        
        Public Function EndwmDeleteConsultationDication(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This sends a typed Integer identifier and the new name string, and returns a Boolean
        ''' outcome.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmUpdateDictationName", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmUpdateDictationName(ByVal iID As Integer, ByVal sName As String) As Boolean
            Dim results() As Object = Me.Invoke("wmUpdateDictationName", New Object() {iID, sName})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginwmUpdateDictationName(ByVal iID As Integer, ByVal sName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmUpdateDictationName", New Object() {iID, sName}, callback, asyncState)
        End Function
        
        Public Function EndwmUpdateDictationName(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This takes only the file identifier, with no owning encounter or consultation, unlike
        ''' the two delete calls above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmDeleteVoiceFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmDeleteVoiceFile(ByVal lFile As Object) As Boolean
            Dim results() As Object = Me.Invoke("wmDeleteVoiceFile", New Object() {lFile})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginwmDeleteVoiceFile(ByVal lFile As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmDeleteVoiceFile", New Object() {lFile}, callback, asyncState)
        End Function
        
        Public Function EndwmDeleteVoiceFile(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The office is a typed Integer here. The reply is a plain DataSet rather than
        ''' ds_dictation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetLetterTemplates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetLetterTemplates(ByVal lOffice As Integer) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("wmGetLetterTemplates", New Object() {lOffice})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginwmGetLetterTemplates(ByVal lOffice As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetLetterTemplates", New Object() {lOffice}, callback, asyncState)
        End Function
        
        Public Function EndwmGetLetterTemplates(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' A parameterless operation: the wrapped request element has no children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetEncounterTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetEncounterTypes() As System.Data.DataSet
            ' New Object(-1) {} creates an array whose upper bound is -1, so its length is 0. That
            ' matches the zero parameters Invoke expects for this operation.
            Dim results() As Object = Me.Invoke("wmGetEncounterTypes", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginwmGetEncounterTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The async form also passes a zero-length array. Passing Nothing instead would hand
            ' BeginInvoke no parameter array at all.
            Return Me.BeginInvoke("wmGetEncounterTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndwmGetEncounterTypes(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The schedule is an Object identifier, and the date is serialized as an xsd dateTime.
        ''' Both go out in this order inside the wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetAppointments", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetAppointments(ByVal lSchedule As Object, ByVal dAppointmentDate As Date) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("wmGetAppointments", New Object() {lSchedule, dAppointmentDate})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginwmGetAppointments(ByVal lSchedule As Object, ByVal dAppointmentDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetAppointments", New Object() {lSchedule, dAppointmentDate}, callback, asyncState)
        End Function
        
        Public Function EndwmGetAppointments(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The office is an Object element, and the reply DataSet's tables come entirely from the
        ''' server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetPhysiciansAndSchedules", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetPhysiciansAndSchedules(ByVal lOffice As Object) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("wmGetPhysiciansAndSchedules", New Object() {lOffice})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginwmGetPhysiciansAndSchedules(ByVal lOffice As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetPhysiciansAndSchedules", New Object() {lOffice}, callback, asyncState)
        End Function
        
        Public Function EndwmGetPhysiciansAndSchedules(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Nothing is sent, and a ds_dictation instance comes back, cast the same way as the other
        ''' ds_dictation replies.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmExposeDataSet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmExposeDataSet() As ds_dictation
            Dim results() As Object = Me.Invoke("wmExposeDataSet", New Object(-1) {})
            Return CType(results(0),ds_dictation)
        End Function
        
        Public Function BeginwmExposeDataSet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmExposeDataSet", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndwmExposeDataSet(ByVal asyncResult As System.IAsyncResult) As ds_dictation
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' This takes no arguments and returns the server's value as a Date, deserialized from the
        ''' xsd dateTime in the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetServerTime", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetServerTime() As Date
            Dim results() As Object = Me.Invoke("wmGetServerTime", New Object(-1) {})
            ' Converting a Nothing result to Date yields the zero Date value rather than an
            ' exception, so an empty reply would show up as that minimum date.
            Return CType(results(0),Date)
        End Function
        
        Public Function BeginwmGetServerTime(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetServerTime", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndwmGetServerTime(ByVal asyncResult As System.IAsyncResult) As Date
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Date)
        End Function
        
        ''' <summary>
        ''' currentOffset is sent as a string, not a number. The client applies no format or range
        ''' rule, so the server sees exactly the text supplied.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmSetTimeOffset", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmSetTimeOffset(ByVal lUserID As Integer, ByVal szUserName As String, ByVal currentOffset As String) As Boolean
            Dim results() As Object = Me.Invoke("wmSetTimeOffset", New Object() {lUserID, szUserName, currentOffset})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginwmSetTimeOffset(ByVal lUserID As Integer, ByVal szUserName As String, ByVal currentOffset As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmSetTimeOffset", New Object() {lUserID, szUserName, currentOffset}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The End call for the last operation follows the same EndInvoke-then-cast pattern. A
        ''' fault from the server surfaces here as an exception, and a False reply comes back as an
        ''' ordinary return value.
        ''' </summary>
        Public Function EndwmSetTimeOffset(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
    End Class
    
End Namespace
