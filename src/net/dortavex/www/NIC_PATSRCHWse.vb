Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports Microsoft.Web.Services2

Namespace net.dortavex.www
    
    ''' <summary>
    ''' Client for the NIC_PATSRCH service. Each operation comes in three forms: a blocking call, a
    ''' Begin method and an End method. Inheriting WebServicesClientProtocol sends every request
    ''' through the WSE 2.0 pipeline, so WSE settings made on an instance apply to all of its calls.
    ''' DebuggerStepThrough makes the debugger step over these members. DesignerCategory("code")
    ''' makes Visual Studio open the file as code rather than in a designer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="NIC_PATSRCHSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class NIC_PATSRCHWse
        Inherits Microsoft.Web.Services2.WebServicesClientProtocol
        
        ''' <summary>
        ''' The constructor takes no arguments, so every setting other than Url, such as Timeout or
        ''' credentials, keeps the base class default until the caller changes it on the instance.
        ''' </summary>
        Public Sub New()
            ' MyBase.New runs first. The Url assignment below therefore replaces whatever the base
            ' constructor leaves there, and it is the value in effect when New returns.
            MyBase.New
            ' This is the default endpoint only. Set Url on the instance before calling to reach
            ' any other server, because every method posts to whatever Url holds at call time.
            ' MyBase.New leaves Timeout at its default of 100 seconds, which limits every blocking
            ' call below.
            Me.Url = "http://localhost/NICDOCSWS/NIC_PATSRCH.asmx"
        End Sub
        
        ''' <summary>
        ''' Document-literal wrapped: the request is one element named after the operation in the
        ''' tempuri.org namespace, with one child element per parameter, named after that parameter.
        ''' Renaming a method or a parameter here changes the XML the server receives, so the names
        ''' stay exactly as they are.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FindPatientOLD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindPatientOLD(ByVal szFirst As String, ByVal szLast As String, ByVal szChartNum As String, ByVal szPhoneArea As String, ByVal szPhone1 As String, ByVal szPhone2 As String, ByVal sValue As String, ByVal dDOB As Object, ByVal bSearchEnterprise As Boolean, ByVal lOffice As Integer) As System.Data.DataSet
            ' The name string must equal this method's own name, because Invoke finds the SOAP
            ' action and parameter layout by that name. The array must list the arguments in
            ' parameter order, since each slot is written as the element of the parameter at that
            ' position.
            Dim results() As Object = Me.Invoke("FindPatientOLD", New Object() {szFirst, szLast, szChartNum, szPhoneArea, szPhone1, szPhone2, sValue, dDOB, bSearchEnterprise, lOffice})
            ' results(0) holds the deserialized return value, and the cast throws if it is not a
            ' DataSet. A SOAP fault raises SoapException inside Invoke, before this line runs.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Returns at once. The callback, if given, runs on a pool thread, and the returned
        ''' IAsyncResult must go to EndFindPatientOLD to get the DataSet. Begin methods have no
        ''' attributes of their own: serialization comes from the attributed method with the same
        ''' name string.
        ''' </summary>
        Public Function BeginFindPatientOLD(ByVal szFirst As String, ByVal szLast As String, ByVal szChartNum As String, ByVal szPhoneArea As String, ByVal szPhone1 As String, ByVal szPhone2 As String, ByVal sValue As String, ByVal dDOB As Object, ByVal bSearchEnterprise As Boolean, ByVal lOffice As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This array must match FindPatientOLD's array slot for slot. Adding or moving a
            ' parameter in one method and not the other would make the two forms of one operation
            ' send different messages.
            Return Me.BeginInvoke("FindPatientOLD", New Object() {szFirst, szLast, szChartNum, szPhoneArea, szPhone1, szPhone2, sValue, dDOB, bSearchEnterprise, lOffice}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass only an IAsyncResult that came from BeginFindPatientOLD. EndInvoke reads the reply
        ''' by the operation recorded in that result, so a result from BeginGetDefaultPhysician
        ''' would give back a boxed Integer, and the DataSet cast below would throw.
        ''' </summary>
        Public Function EndFindPatientOLD(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke blocks until the response arrives. It rethrows any fault or transport
            ' error from the call, so errors appear here and not in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Only the first slot is read because this operation has a single return value and no
            ' ByRef parameters. The results array therefore holds just that one value.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' FindPatient takes the same ten arguments in the same order as FindPatientOLD. Its ninth
        ''' element is written as bDummy instead of bSearchEnterprise, so the two requests differ in
        ''' that element name as well as in SOAP action and wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FindPatient", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindPatient(ByVal szFirst As String, ByVal szLast As String, ByVal szChartNum As String, ByVal szPhoneArea As String, ByVal szPhone1 As String, ByVal szPhone2 As String, ByVal sValue As String, ByVal dDOB As Object, ByVal bDummy As Boolean, ByVal lOffice As Integer) As System.Data.DataSet
            ' dDOB is Object, so its XML type is taken from the runtime value the caller passes. A
            ' Date goes out as xsd:dateTime and a String as xsd:string, each marked with an
            ' xsi:type attribute on the element.
            Dim results() As Object = Me.Invoke("FindPatient", New Object() {szFirst, szLast, szChartNum, szPhoneArea, szPhone1, szPhone2, sValue, dDOB, bDummy, lOffice})
            ' Under Option Strict Off this cast is checked only at run time. When results(0) is
            ' Nothing, the method returns Nothing, so callers should test the DataSet before
            ' reading its Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' callback and asyncState are never written into the request. BeginInvoke keeps them,
        ''' raises callback when the call completes, and hands asyncState back through
        ''' IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginFindPatient(ByVal szFirst As String, ByVal szLast As String, ByVal szChartNum As String, ByVal szPhoneArea As String, ByVal szPhone1 As String, ByVal szPhone2 As String, ByVal sValue As String, ByVal dDOB As Object, ByVal bDummy As Boolean, ByVal lOffice As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' bDummy is a Boolean value type, so it always produces an element in the request,
            ' true or false. It cannot be left out the way a Nothing reference might be.
            Return Me.BeginInvoke("FindPatient", New Object() {szFirst, szLast, szChartNum, szPhoneArea, szPhone1, szPhone2, sValue, dDOB, bDummy, lOffice}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndFindPatient returns the same DataSet that FindPatient would return for the same
        ''' arguments. Only the waiting moves out of the calling thread.
        ''' </summary>
        Public Function EndFindPatient(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The DataSet handed back belongs to the caller. Nothing in this class keeps a
            ' reference to it after the return.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' GetCategories sends one int element named lOffice. In a calling file with Option Strict
        ''' Off, a Long passed here narrows to Integer implicitly and throws OverflowException above
        ''' 2,147,483,647.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCategories", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCategories(ByVal lOffice As Integer) As System.Data.DataSet
            ' Even a single argument goes in an array, because Invoke takes all parameters as one
            ' Object array in declaration order.
            Dim results() As Object = Me.Invoke("GetCategories", New Object() {lOffice})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The wire message is the same as for GetCategories. Only the point where the caller waits
        ''' for the DataSet changes.
        ''' </summary>
        Public Function BeginGetCategories(ByVal lOffice As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCategories", New Object() {lOffice}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The IAsyncResult must come from BeginGetCategories. The reply is then a DataSet, and the
        ''' cast below succeeds or yields Nothing.
        ''' </summary>
        Public Function EndGetCategories(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' GetOfficePhysicians takes the same single Integer lOffice as GetCategories and also
        ''' returns a DataSet. If the name string in Invoke named the other operation, it would call
        ''' that operation and the cast would still succeed, with no error to show it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOfficePhysicians", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOfficePhysicians(ByVal lOffice As Integer) As System.Data.DataSet
            ' The name string here must stay in step with the SoapDocumentMethod action above,
            ' since both identify the same server operation.
            Dim results() As Object = Me.Invoke("GetOfficePhysicians", New Object() {lOffice})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' As with every Begin method here, the return comes back at once, and any fault surfaces
        ''' only when the matching End method runs.
        ''' </summary>
        Public Function BeginGetOfficePhysicians(ByVal lOffice As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOfficePhysicians", New Object() {lOffice}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reading results(0) is the same for the async form: EndInvoke returns the deserialized
        ''' values in the same layout Invoke does.
        ''' </summary>
        Public Function EndGetOfficePhysicians(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The only argument is written as lUserID. Office and user numbers are both Integer here,
        ''' so passing an office number compiles and is sent under the user element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUserOffices", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserOffices(ByVal lUserID As Integer) As System.Data.DataSet
            ' lUserID goes out as an int element, since the parameter is Integer and cannot be
            ' Nothing.
            Dim results() As Object = Me.Invoke("GetUserOffices", New Object() {lUserID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Argument order matches GetUserOffices, with callback and asyncState appended after the
        ''' SOAP parameters, as in every Begin method of this class.
        ''' </summary>
        Public Function BeginGetUserOffices(ByVal lUserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUserOffices", New Object() {lUserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A DataSet reply comes back through the same cast as in the blocking call, so an empty
        ''' reply gives Nothing here too.
        ''' </summary>
        Public Function EndGetUserOffices(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' GetDefaultPhysician(12, 3) sends lUserID 12 and lOffice 3. Both are Integer, so
        ''' reversing them still compiles and sends lUserID 3 and lOffice 12 instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDefaultPhysician", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefaultPhysician(ByVal lUserID As Integer, ByVal lOffice As Integer) As Integer
            ' The two arguments go into the array in declaration order. That position, not the
            ' variable name, decides which element each value is written as.
            Dim results() As Object = Me.Invoke("GetDefaultPhysician", New Object() {lUserID, lOffice})
            ' If results(0) were Nothing, CType would give 0 here, which looks the same as a real
            ' 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The async form keeps the same order, lUserID then lOffice, with callback and asyncState
        ''' after them.
        ''' </summary>
        Public Function BeginGetDefaultPhysician(ByVal lUserID As Integer, ByVal lOffice As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDefaultPhysician", New Object() {lUserID, lOffice}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The End method returns Integer, so the reply is unboxed from results(0). A boxed Integer
        ''' converts directly.
        ''' </summary>
        Public Function EndGetDefaultPhysician(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Under Option Strict Off, CType also accepts other numeric boxes, converting them at
            ' run time, and throws only when the value cannot become an Integer.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Both arguments are Strings, written in order as sLogin then sPWD. This method passes
        ''' them through unchanged and does no checks of its own before sending.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Authenticate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Authenticate(ByVal sLogin As String, ByVal sPWD As String) As Object()
            Dim results() As Object = Me.Invoke("Authenticate", New Object() {sLogin, sPWD})
            ' The element types of the returned array are set by the response, not here, so read
            ' each element with a check or cast before using it.
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' The credentials are placed in the same two-element array as in Authenticate, so the
        ''' request body is identical to the blocking form.
        ''' </summary>
        Public Function BeginAuthenticate(ByVal sLogin As String, ByVal sPWD As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Authenticate", New Object() {sLogin, sPWD}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The result is Object(), and CType gives Nothing when results(0) is Nothing. Check for
        ''' Nothing before reading Length or indexing the array.
        ''' </summary>
        Public Function EndAuthenticate(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' AuthenticateNoPwd sends only sLogin, one element fewer than Authenticate, and declares
        ''' the same Object() return. Code that reads either result can use one routine to check the
        ''' array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AuthenticateNoPwd", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AuthenticateNoPwd(ByVal sLogin As String) As Object()
            ' The single-element array carries only the login string. No password element appears
            ' in this request.
            Dim results() As Object = Me.Invoke("AuthenticateNoPwd", New Object() {sLogin})
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Like BeginAuthenticate, this returns before the server replies, and the Object() result
        ''' is read through EndAuthenticateNoPwd.
        ''' </summary>
        Public Function BeginAuthenticateNoPwd(ByVal sLogin As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AuthenticateNoPwd", New Object() {sLogin}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The cast to Object() matches the blocking form, so the same Nothing check applies to the
        ''' async result.
        ''' </summary>
        Public Function EndAuthenticateNoPwd(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' lPhysician is Object, so the element type follows the argument. Passing 7 as an Integer
        ''' writes an int, 7L writes a long, and "7" writes a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCorrespondenceTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCorrespondenceTypes(ByVal lPhysician As Object) As System.Data.DataSet
            ' Because Invoke takes the argument as Object in any case, a Nothing lPhysician
            ' reaches the serializer unchanged. How it is written depends on the serializer, not
            ' on this method.
            Dim results() As Object = Me.Invoke("GetCorrespondenceTypes", New Object() {lPhysician})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The same Object argument goes into BeginInvoke, so the element type rule of
        ''' GetCorrespondenceTypes applies here too.
        ''' </summary>
        Public Function BeginGetCorrespondenceTypes(ByVal lPhysician As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCorrespondenceTypes", New Object() {lPhysician}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The reply is cast to DataSet exactly as in the blocking call.
        ''' </summary>
        Public Function EndGetCorrespondenceTypes(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' GetVisitTypes has the same single Object parameter as GetCorrespondenceTypes. The two
        ''' requests differ only in SOAP action and wrapper element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetVisitTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitTypes(ByVal lPhysician As Object) As System.Data.DataSet
            ' lPhysician keeps its runtime type on the wire, so the same value held as Integer or
            ' as Long produces a different xsi:type.
            Dim results() As Object = Me.Invoke("GetVisitTypes", New Object() {lPhysician})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin form with the same single Object argument plus callback and asyncState.
        ''' </summary>
        Public Function BeginGetVisitTypes(ByVal lPhysician As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVisitTypes", New Object() {lPhysician}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the DataSet from the reply, or Nothing when the reply carried no value.
        ''' </summary>
        Public Function EndGetVisitTypes(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Unlike GetCategories, where lOffice is Integer, lOffice here is Object. The same office
        ''' number can therefore reach the server with a different XML type depending on how the
        ''' caller holds it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDITypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDITypes(ByVal lOffice As Object) As System.Data.DataSet
            ' The array holds the argument as passed, so no conversion to Integer happens before
            ' serialization.
            Dim results() As Object = Me.Invoke("GetDITypes", New Object() {lOffice})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Same Object argument in the async form, with the same type-follows-value rule.
        ''' </summary>
        Public Function BeginGetDITypes(ByVal lOffice As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDITypes", New Object() {lOffice}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The cast matches GetDITypes, so both forms give the caller a DataSet or Nothing.
        ''' </summary>
        Public Function EndGetDITypes(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The whole DataSet goes into the request body, so message size grows with every table and
        ''' row. The server receives its own copy, and only a Boolean comes back, so nothing the
        ''' server does is reflected in ds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadDocuments", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadDocuments(ByVal ds As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("UploadDocuments", New Object() {ds})
            ' If results(0) were Nothing, CType would turn it into False, and a caller could not
            ' tell that apart from a real False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' BeginUploadDocuments returns before the server replies, and the Boolean result is
        ''' available only through EndUploadDocuments.
        ''' </summary>
        Public Function BeginUploadDocuments(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadDocuments", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The Boolean from the async form follows the same conversion as the blocking call.
        ''' </summary>
        Public Function EndUploadDocuments(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' UploadDocumentsWE has the same signature as UploadDocuments, one DataSet in and a
        ''' Boolean out. Only the operation name differs, so both are handled identically on this
        ''' side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadDocumentsWE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadDocumentsWE(ByVal ds As System.Data.DataSet) As Boolean
            ' The DataSet is the only element in the wrapper, so the server gets no other context
            ' with it.
            Dim results() As Object = Me.Invoke("UploadDocumentsWE", New Object() {ds})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Begin form of UploadDocumentsWE. The DataSet is passed in a one-element array as in the
        ''' blocking call.
        ''' </summary>
        Public Function BeginUploadDocumentsWE(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadDocumentsWE", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Boolean from the reply. The same conversion rules as UploadDocuments apply.
        ''' </summary>
        Public Function EndUploadDocumentsWE(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' UploadDocumentsWETZ is a third operation with the same single-DataSet signature. The
        ''' name string alone picks among the three, and it must match the server's operation
        ''' exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadDocumentsWETZ", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadDocumentsWETZ(ByVal ds As System.Data.DataSet) As Boolean
            ' A DataSet with no rows is still serialized and sent. This method does not check for
            ' an empty or Nothing ds before calling.
            Dim results() As Object = Me.Invoke("UploadDocumentsWETZ", New Object() {ds})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Async form of UploadDocumentsWETZ, with the DataSet in the same single slot.
        ''' </summary>
        Public Function BeginUploadDocumentsWETZ(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadDocumentsWETZ", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The IAsyncResult must come from BeginUploadDocumentsWETZ so that the reply is read as
        ''' this operation's Boolean.
        ''' </summary>
        Public Function EndUploadDocumentsWETZ(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' UploadDocument is a separate operation from UploadDocuments. Writing the wrong one of
        ''' the two name strings calls the other server method, with no error at compile time.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadDocument", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadDocument(ByVal ds As System.Data.DataSet) As Boolean
            ' As with the other upload calls, the DataSet is the only argument, written as the ds
            ' element.
            Dim results() As Object = Me.Invoke("UploadDocument", New Object() {ds})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Begin form, same single DataSet argument.
        ''' </summary>
        Public Function BeginUploadDocument(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadDocument", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End form, same Boolean conversion.
        ''' </summary>
        Public Function EndUploadDocument(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' SelectDoc also sends a DataSet and returns only a Boolean. The reply carries nothing
        ''' beyond that one value, and ds is not updated from it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SelectDoc", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SelectDoc(ByVal ds As System.Data.DataSet) As Boolean
            ' The name string selects the SelectDoc operation. The DataSet is serialized the same
            ' way as in the upload calls.
            Dim results() As Object = Me.Invoke("SelectDoc", New Object() {ds})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Async form of SelectDoc.
        ''' </summary>
        Public Function BeginSelectDoc(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SelectDoc", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the Boolean from the SelectDoc reply.
        ''' </summary>
        Public Function EndSelectDoc(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' GetPatientNameByID, GetUserNameByID, GetPhysicianInfo and GetUsersCountry all send one
        ''' Integer element named nID and return a DataSet. Only the name string tells their
        ''' requests apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPatientNameByID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPatientNameByID(ByVal nID As Integer) As System.Data.DataSet
            ' nID is Integer, so it always goes out as an int. A caller cannot send Nothing here.
            Dim results() As Object = Me.Invoke("GetPatientNameByID", New Object() {nID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Async form with the same nID argument.
        ''' </summary>
        Public Function BeginGetPatientNameByID(ByVal nID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPatientNameByID", New Object() {nID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the DataSet from the reply, or Nothing if there was none.
        ''' </summary>
        Public Function EndGetPatientNameByID(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Same shape as GetPatientNameByID: one Integer nID in, one DataSet out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUserNameByID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserNameByID(ByVal nID As Integer) As System.Data.DataSet
            ' Only the operation name changes from GetPatientNameByID. The array and cast are the
            ' same.
            Dim results() As Object = Me.Invoke("GetUserNameByID", New Object() {nID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Async form of GetUserNameByID.
        ''' </summary>
        Public Function BeginGetUserNameByID(ByVal nID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUserNameByID", New Object() {nID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the DataSet from the GetUserNameByID reply.
        ''' </summary>
        Public Function EndGetUserNameByID(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' GetPhysicianInfo keys its single int element as nID, like the name lookups, rather than
        ''' as lPhysician, which other operations here use.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPhysicianInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPhysicianInfo(ByVal nID As Integer) As System.Data.DataSet
            ' The element name in the request is nID, taken from the parameter name, whatever the
            ' ID refers to.
            Dim results() As Object = Me.Invoke("GetPhysicianInfo", New Object() {nID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Async form of GetPhysicianInfo.
        ''' </summary>
        Public Function BeginGetPhysicianInfo(ByVal nID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPhysicianInfo", New Object() {nID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the DataSet from the GetPhysicianInfo reply.
        ''' </summary>
        Public Function EndGetPhysicianInfo(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' GetUsersCountry uses the same one-Integer nID signature as the other ID lookups above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUsersCountry", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUsersCountry(ByVal nID As Integer) As System.Data.DataSet
            ' Same array and cast pattern as the other nID lookups.
            Dim results() As Object = Me.Invoke("GetUsersCountry", New Object() {nID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Async form of GetUsersCountry.
        ''' </summary>
        Public Function BeginGetUsersCountry(ByVal nID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUsersCountry", New Object() {nID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the DataSet from the GetUsersCountry reply.
        ''' </summary>
        Public Function EndGetUsersCountry(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' GetUserDateOffset returns a plain Integer. Nothing in this class turns it into a
        ''' TimeSpan or Date, so its units are whatever the server sends.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUserDateOffset", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserDateOffset(ByVal lUserID As Integer) As Integer
            ' lUserID goes out as an int element, as in GetUserOffices and GetDefaultPhysician.
            Dim results() As Object = Me.Invoke("GetUserDateOffset", New Object() {lUserID})
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Async form, same lUserID argument.
        ''' </summary>
        Public Function BeginGetUserDateOffset(ByVal lUserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUserDateOffset", New Object() {lUserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The reply is unboxed to Integer as in the blocking call.
        ''' </summary>
        Public Function EndGetUserDateOffset(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' GetSpaceUsage returns Long. Totals above 2,147,483,647, which an Integer could not hold,
        ''' therefore come through without overflow, and the End method casts the same way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSpaceUsage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpaceUsage(ByVal lEnterprise As Object) As Long
            ' lEnterprise is Object, so its XML type follows the value passed, as with the other
            ' Object ID parameters.
            Dim results() As Object = Me.Invoke("GetSpaceUsage", New Object() {lEnterprise})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Async form with the same Object lEnterprise.
        ''' </summary>
        Public Function BeginGetSpaceUsage(ByVal lEnterprise As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSpaceUsage", New Object() {lEnterprise}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Casts the reply to Long. Under Option Strict Off, a boxed Integer would also convert.
        ''' </summary>
        Public Function EndGetSpaceUsage(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' wmGetUnsignedList returns ds_dictation rather than DataSet. The serializer builds the
        ''' declared return type from the reply, so the cast below succeeds whenever the reply
        ''' carries a value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetUnsignedList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetUnsignedList(ByVal lPhysician As Object, ByVal lPatient As Object) As ds_dictation
            ' Two Object elements are sent, lPhysician then lPatient, each with an XML type taken
            ' from its runtime value.
            Dim results() As Object = Me.Invoke("wmGetUnsignedList", New Object() {lPhysician, lPatient})
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' Async form, with the same two Object arguments in the same order.
        ''' </summary>
        Public Function BeginwmGetUnsignedList(ByVal lPhysician As Object, ByVal lPatient As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetUnsignedList", New Object() {lPhysician, lPatient}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns ds_dictation, matching the blocking form.
        ''' </summary>
        Public Function EndwmGetUnsignedList(ByVal asyncResult As System.IAsyncResult) As ds_dictation
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' wmGetUnsignedEncounters takes the two arguments of wmGetUnsignedList plus lUser as a
        ''' third. All three are Object, so each element's XML type follows the value passed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetUnsignedEncounters", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetUnsignedEncounters(ByVal lPhysician As Object, ByVal lPatient As Object, ByVal lUser As Object) As ds_dictation
            ' The order lPhysician, lPatient, lUser is fixed by the array. Swapping two Object
            ' arguments compiles and sends them under each other's element names.
            Dim results() As Object = Me.Invoke("wmGetUnsignedEncounters", New Object() {lPhysician, lPatient, lUser})
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' Async form with the same three arguments.
        ''' </summary>
        Public Function BeginwmGetUnsignedEncounters(ByVal lPhysician As Object, ByVal lPatient As Object, ByVal lUser As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetUnsignedEncounters", New Object() {lPhysician, lPatient, lUser}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns ds_dictation from the reply.
        ''' </summary>
        Public Function EndwmGetUnsignedEncounters(ByVal asyncResult As System.IAsyncResult) As ds_dictation
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' wmGetUnsignedConsultation has the same argument list as wmGetUnsignedList, lPhysician
        ''' then lPatient. On the wire, the two differ only by operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetUnsignedConsultation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetUnsignedConsultation(ByVal lPhysician As Object, ByVal lPatient As Object) As ds_dictation
            ' Same two-element Object array as wmGetUnsignedList.
            Dim results() As Object = Me.Invoke("wmGetUnsignedConsultation", New Object() {lPhysician, lPatient})
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' Async form of wmGetUnsignedConsultation.
        ''' </summary>
        Public Function BeginwmGetUnsignedConsultation(ByVal lPhysician As Object, ByVal lPatient As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetUnsignedConsultation", New Object() {lPhysician, lPatient}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns ds_dictation from the reply.
        ''' </summary>
        Public Function EndwmGetUnsignedConsultation(ByVal asyncResult As System.IAsyncResult) As ds_dictation
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' Six arguments in the order lOffice, lPhysician, lPatient, szUserName, dtEncounterDate,
        ''' iEncType. dtEncounterDate is a Date and cannot be Nothing: passing Nothing sends the
        ''' Date default, midnight on 1 January of year 1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmCreateEncounter", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmCreateEncounter(ByVal lOffice As Object, ByVal lPhysician As Object, ByVal lPatient As Object, ByVal szUserName As String, ByVal dtEncounterDate As Date, ByVal iEncType As Integer) As ds_dictation
            ' The three IDs are Object and keep their runtime XML types, while iEncType is Integer
            ' and always goes out as an int.
            Dim results() As Object = Me.Invoke("wmCreateEncounter", New Object() {lOffice, lPhysician, lPatient, szUserName, dtEncounterDate, iEncType})
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' Async form of wmCreateEncounter, with the same six arguments in the same order.
        ''' </summary>
        Public Function BeginwmCreateEncounter(ByVal lOffice As Object, ByVal lPhysician As Object, ByVal lPatient As Object, ByVal szUserName As String, ByVal dtEncounterDate As Date, ByVal iEncType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmCreateEncounter", New Object() {lOffice, lPhysician, lPatient, szUserName, dtEncounterDate, iEncType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the ds_dictation built from the wmCreateEncounter reply.
        ''' </summary>
        Public Function EndwmCreateEncounter(ByVal asyncResult As System.IAsyncResult) As ds_dictation
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' wmLockEncounter sends six elements. Its first three, lUserID, szTableName and nRecordID,
        ''' are the same three, in the same order, that wmUnLockEncounter takes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmLockEncounter", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmLockEncounter(ByVal lUserID As Object, ByVal szTableName As String, ByVal nRecordID As Object, ByVal lPatient As Object, ByVal lEnterprise As Object, ByVal lOffice As Object) As Boolean
            ' szTableName is a String sent as given. This method does not check it against any
            ' list before the call.
            Dim results() As Object = Me.Invoke("wmLockEncounter", New Object() {lUserID, szTableName, nRecordID, lPatient, lEnterprise, lOffice})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Async form of wmLockEncounter, with the same six arguments.
        ''' </summary>
        Public Function BeginwmLockEncounter(ByVal lUserID As Object, ByVal szTableName As String, ByVal nRecordID As Object, ByVal lPatient As Object, ByVal lEnterprise As Object, ByVal lOffice As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmLockEncounter", New Object() {lUserID, szTableName, nRecordID, lPatient, lEnterprise, lOffice}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the Boolean from the wmLockEncounter reply.
        ''' </summary>
        Public Function EndwmLockEncounter(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' These three arguments line up with the first three of wmLockEncounter, so values used
        ''' for a lock can be passed straight through. lPatient, lEnterprise and lOffice are not
        ''' sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmUnLockEncounter", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmUnLockEncounter(ByVal lUserID As Object, ByVal szTableName As String, ByVal nRecordID As Object) As Boolean
            ' Three-element array, in the order lUserID, szTableName, nRecordID.
            Dim results() As Object = Me.Invoke("wmUnLockEncounter", New Object() {lUserID, szTableName, nRecordID})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Async form of wmUnLockEncounter.
        ''' </summary>
        Public Function BeginwmUnLockEncounter(ByVal lUserID As Object, ByVal szTableName As String, ByVal nRecordID As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmUnLockEncounter", New Object() {lUserID, szTableName, nRecordID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the Boolean from the wmUnLockEncounter reply.
        ''' </summary>
        Public Function EndwmUnLockEncounter(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Unlike wmCreateEncounter, the IDs here are Integer rather than Object. The order is
        ''' iEncID, dtEncDate, iType, lPhysician, lPatient, szName, so each ID always goes out as an
        ''' int.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmUpdateEncounter", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmUpdateEncounter(ByVal iEncID As Integer, ByVal dtEncDate As Date, ByVal iType As Integer, ByVal lPhysician As Integer, ByVal lPatient As Integer, ByVal szName As String) As ds_dictation
            ' Four Integers and a Date are value types, so five of the six elements are always
            ' present. Only szName can be Nothing.
            Dim results() As Object = Me.Invoke("wmUpdateEncounter", New Object() {iEncID, dtEncDate, iType, lPhysician, lPatient, szName})
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' Async form of wmUpdateEncounter, same six arguments.
        ''' </summary>
        Public Function BeginwmUpdateEncounter(ByVal iEncID As Integer, ByVal dtEncDate As Date, ByVal iType As Integer, ByVal lPhysician As Integer, ByVal lPatient As Integer, ByVal szName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmUpdateEncounter", New Object() {iEncID, dtEncDate, iType, lPhysician, lPatient, szName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns ds_dictation from the reply.
        ''' </summary>
        Public Function EndwmUpdateEncounter(ByVal asyncResult As System.IAsyncResult) As ds_dictation
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' The name string must match the server's operation letter for letter. The five arguments
        ''' are lPhysician, lPatient and lLetterTemplate as Object, then szUserName and szComment as
        ''' String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmCreateCounsultation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmCreateCounsultation(ByVal lPhysician As Object, ByVal lPatient As Object, ByVal lLetterTemplate As Object, ByVal szUserName As String, ByVal szComment As String) As ds_dictation
            ' The array order fixes which element each value becomes. Swapping the two Strings
            ' compiles and sends the comment as the user name.
            Dim results() As Object = Me.Invoke("wmCreateCounsultation", New Object() {lPhysician, lPatient, lLetterTemplate, szUserName, szComment})
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' Async form, same five arguments.
        ''' </summary>
        Public Function BeginwmCreateCounsultation(ByVal lPhysician As Object, ByVal lPatient As Object, ByVal lLetterTemplate As Object, ByVal szUserName As String, ByVal szComment As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmCreateCounsultation", New Object() {lPhysician, lPatient, lLetterTemplate, szUserName, szComment}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns ds_dictation from the reply.
        ''' </summary>
        Public Function EndwmCreateCounsultation(ByVal asyncResult As System.IAsyncResult) As ds_dictation
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' bnVoice is written as base64 text inside the XML body, so the request grows by about a
        ''' third: 300,000 bytes of audio become 400,000 characters. The whole array is held in
        ''' memory, and the call must finish within Timeout.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmCreateDictation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmCreateDictation(ByVal lEncounter As Object, ByVal dDictationDate As Date, ByVal szName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal bnVoice() As Byte, ByVal iDataLenght As Object) As Boolean
            ' iDataLenght is sent as its own value. This method never compares it with
            ' bnVoice.Length, so the caller must keep the two consistent.
            Dim results() As Object = Me.Invoke("wmCreateDictation", New Object() {lEncounter, dDictationDate, szName, bnVoice, iDataLenght})
            ' The Boolean is the only value returned. No identifier for a new dictation comes back
            ' through this method.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' There is no base64Binary attribute here. The wire format for bnVoice comes from
        ''' wmCreateDictation, which BeginInvoke finds by the name string.
        ''' </summary>
        Public Function BeginwmCreateDictation(ByVal lEncounter As Object, ByVal dDictationDate As Date, ByVal szName As String, ByVal bnVoice() As Byte, ByVal iDataLenght As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array is built in the same order as in wmCreateDictation, so bnVoice is again
            ' the fourth element and is encoded the same way.
            Return Me.BeginInvoke("wmCreateDictation", New Object() {lEncounter, dDictationDate, szName, bnVoice, iDataLenght}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the Boolean from the wmCreateDictation reply.
        ''' </summary>
        Public Function EndwmCreateDictation(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' wsCreateEncounterDictation takes the same five arguments as wmCreateDictation, including
        ''' the base64Binary marking on bnVoice. What holds there for the size of bnVoice and for
        ''' iDataLenght holds here too.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wsCreateEncounterDictation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wsCreateEncounterDictation(ByVal lEncounter As Object, ByVal dDictationDate As Date, ByVal szName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal bnVoice() As Byte, ByVal iDataLenght As Object) As Boolean
            ' The array order matches wmCreateDictation. Only the operation name differs.
            Dim results() As Object = Me.Invoke("wsCreateEncounterDictation", New Object() {lEncounter, dDictationDate, szName, bnVoice, iDataLenght})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This Begin form has no XmlElement attribute on bnVoice. The encoding comes from the
        ''' blocking method found by the same name string.
        ''' </summary>
        Public Function BeginwsCreateEncounterDictation(ByVal lEncounter As Object, ByVal dDictationDate As Date, ByVal szName As String, ByVal bnVoice() As Byte, ByVal iDataLenght As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wsCreateEncounterDictation", New Object() {lEncounter, dDictationDate, szName, bnVoice, iDataLenght}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the Boolean from the reply.
        ''' </summary>
        Public Function EndwsCreateEncounterDictation(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' wmDeleteEncounterDication sends lFile with lEncounter. wmDeleteConsultationDication
        ''' pairs lFile with lConsultation, and wmDeleteVoiceFile sends lFile alone.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmDeleteEncounterDication", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmDeleteEncounterDication(ByVal lFile As Object, ByVal lEncounter As Object) As Boolean
            ' Both IDs are Object and keep their runtime XML types.
            Dim results() As Object = Me.Invoke("wmDeleteEncounterDication", New Object() {lFile, lEncounter})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Async form, same two arguments.
        ''' </summary>
        Public Function BeginwmDeleteEncounterDication(ByVal lFile As Object, ByVal lEncounter As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmDeleteEncounterDication", New Object() {lFile, lEncounter}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the Boolean from the reply.
        ''' </summary>
        Public Function EndwmDeleteEncounterDication(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The return value is marked base64Binary, so the reply carries the bytes as base64 text
        ''' that is decoded into the array. 400,000 characters give back 300,000 bytes, all held in
        ''' memory at once.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetVoiceFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetVoiceFile(ByVal lFile As Object) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("wmGetVoiceFile", New Object() {lFile})
            ' When results(0) is Nothing, the cast gives Nothing rather than an empty array, so
            ' check for Nothing before reading Length.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Async form of wmGetVoiceFile. The base64 decoding still comes from the attributed
        ''' blocking method.
        ''' </summary>
        Public Function BeginwmGetVoiceFile(ByVal lFile As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetVoiceFile", New Object() {lFile}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same Byte() cast and Nothing case as the blocking call.
        ''' </summary>
        Public Function EndwmGetVoiceFile(ByVal asyncResult As System.IAsyncResult) As Byte()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' lConsultation takes the place of lEncounter. Otherwise the arguments match
        ''' wsCreateEncounterDictation in type, order and encoding.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wsCreateConsultationDictation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wsCreateConsultationDictation(ByVal lConsultation As Object, ByVal dDictationDate As Date, ByVal szName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal bnVoice() As Byte, ByVal iDataLenght As Object) As Boolean
            ' Five elements in order, with bnVoice fourth as in the other dictation uploads.
            Dim results() As Object = Me.Invoke("wsCreateConsultationDictation", New Object() {lConsultation, dDictationDate, szName, bnVoice, iDataLenght})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Async form. bnVoice encoding again comes from the blocking method's attribute.
        ''' </summary>
        Public Function BeginwsCreateConsultationDictation(ByVal lConsultation As Object, ByVal dDictationDate As Date, ByVal szName As String, ByVal bnVoice() As Byte, ByVal iDataLenght As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wsCreateConsultationDictation", New Object() {lConsultation, dDictationDate, szName, bnVoice, iDataLenght}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the Boolean from the reply.
        ''' </summary>
        Public Function EndwsCreateConsultationDictation(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same shape as wmDeleteEncounterDication, with lConsultation as the second element
        ''' instead of lEncounter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmDeleteConsultationDication", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmDeleteConsultationDication(ByVal lFile As Object, ByVal lConsultation As Object) As Boolean
            ' Order lFile then lConsultation. Both are Object.
            Dim results() As Object = Me.Invoke("wmDeleteConsultationDication", New Object() {lFile, lConsultation})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Async form, same two arguments.
        ''' </summary>
        Public Function BeginwmDeleteConsultationDication(ByVal lFile As Object, ByVal lConsultation As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmDeleteConsultationDication", New Object() {lFile, lConsultation}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the Boolean from the reply.
        ''' </summary>
        Public Function EndwmDeleteConsultationDication(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' wmUpdateDictationName takes an Integer ID, unlike the Object lFile in the delete
        ''' operations, so the ID always goes out as an int.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmUpdateDictationName", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmUpdateDictationName(ByVal iID As Integer, ByVal sName As String) As Boolean
            ' iID then sName. Only sName can be Nothing.
            Dim results() As Object = Me.Invoke("wmUpdateDictationName", New Object() {iID, sName})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Async form, same two arguments.
        ''' </summary>
        Public Function BeginwmUpdateDictationName(ByVal iID As Integer, ByVal sName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmUpdateDictationName", New Object() {iID, sName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the Boolean from the reply.
        ''' </summary>
        Public Function EndwmUpdateDictationName(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' wmDeleteVoiceFile sends lFile alone, with no encounter or consultation ID alongside it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmDeleteVoiceFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmDeleteVoiceFile(ByVal lFile As Object) As Boolean
            ' One Object element, whose XML type follows the value passed.
            Dim results() As Object = Me.Invoke("wmDeleteVoiceFile", New Object() {lFile})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Async form of wmDeleteVoiceFile.
        ''' </summary>
        Public Function BeginwmDeleteVoiceFile(ByVal lFile As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmDeleteVoiceFile", New Object() {lFile}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the Boolean from the reply.
        ''' </summary>
        Public Function EndwmDeleteVoiceFile(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' lOffice is Integer here, as in GetCategories, so it always goes out as an int element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetLetterTemplates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetLetterTemplates(ByVal lOffice As Integer) As System.Data.DataSet
            ' Single-element array, as in the other one-office lookups.
            Dim results() As Object = Me.Invoke("wmGetLetterTemplates", New Object() {lOffice})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Async form of wmGetLetterTemplates.
        ''' </summary>
        Public Function BeginwmGetLetterTemplates(ByVal lOffice As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetLetterTemplates", New Object() {lOffice}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the DataSet from the reply, or Nothing.
        ''' </summary>
        Public Function EndwmGetLetterTemplates(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' wmGetEncounterTypes has no parameters, so its request is just the empty wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetEncounterTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetEncounterTypes() As System.Data.DataSet
            ' New Object(-1) {} is an empty array. The operation has no parameters, but Invoke
            ' still needs an array, not Nothing.
            Dim results() As Object = Me.Invoke("wmGetEncounterTypes", New Object(-1) {})
            ' The DataSet still comes back in results(0), as for operations with arguments.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Besides callback and asyncState, nothing is passed, and BeginInvoke gets the same empty
        ''' array as the blocking call.
        ''' </summary>
        Public Function BeginwmGetEncounterTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetEncounterTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the DataSet from the reply.
        ''' </summary>
        Public Function EndwmGetEncounterTypes(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' wmGetAppointments sends lSchedule then dAppointmentDate, two elements in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetAppointments", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetAppointments(ByVal lSchedule As Object, ByVal dAppointmentDate As Date) As System.Data.DataSet
            ' lSchedule is Object, but dAppointmentDate is a Date, so a date is always sent with
            ' each request.
            Dim results() As Object = Me.Invoke("wmGetAppointments", New Object() {lSchedule, dAppointmentDate})
            ' Returns the DataSet from the reply, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Async form, same two arguments.
        ''' </summary>
        Public Function BeginwmGetAppointments(ByVal lSchedule As Object, ByVal dAppointmentDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetAppointments", New Object() {lSchedule, dAppointmentDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the DataSet from the reply.
        ''' </summary>
        Public Function EndwmGetAppointments(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' lOffice is Object here, unlike wmGetLetterTemplates, so its XML type follows the value
        ''' passed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetPhysiciansAndSchedules", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetPhysiciansAndSchedules(ByVal lOffice As Object) As System.Data.DataSet
            ' Single Object element in the array.
            Dim results() As Object = Me.Invoke("wmGetPhysiciansAndSchedules", New Object() {lOffice})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Async form of wmGetPhysiciansAndSchedules.
        ''' </summary>
        Public Function BeginwmGetPhysiciansAndSchedules(ByVal lOffice As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetPhysiciansAndSchedules", New Object() {lOffice}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the DataSet from the reply.
        ''' </summary>
        Public Function EndwmGetPhysiciansAndSchedules(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' wmExposeDataSet takes no arguments and returns ds_dictation, so the request is just the
        ''' empty wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmExposeDataSet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmExposeDataSet() As ds_dictation
            ' Same empty-array pattern as wmGetEncounterTypes.
            Dim results() As Object = Me.Invoke("wmExposeDataSet", New Object(-1) {})
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' Async form with no SOAP arguments.
        ''' </summary>
        Public Function BeginwmExposeDataSet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmExposeDataSet", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns ds_dictation from the reply.
        ''' </summary>
        Public Function EndwmExposeDataSet(ByVal asyncResult As System.IAsyncResult) As ds_dictation
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ds_dictation)
        End Function
        
        ''' <summary>
        ''' wmGetServerTime takes no arguments. No round-trip delay is subtracted anywhere here, so
        ''' a comparison with the local clock includes the network time.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmGetServerTime", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmGetServerTime() As Date
            Dim results() As Object = Me.Invoke("wmGetServerTime", New Object(-1) {})
            ' The server's time comes back as a Date converted from the response. Comparing it
            ' with the local clock shows how far the two differ.
            Return CType(results(0),Date)
        End Function
        
        ''' <summary>
        ''' Async form. The delay until EndwmGetServerTime runs adds further to any gap measured
        ''' against the local clock.
        ''' </summary>
        Public Function BeginwmGetServerTime(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmGetServerTime", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Casts the reply to Date. Being a value type, the result cannot be Nothing, so an empty
        ''' reply would show up as the Date default.
        ''' </summary>
        Public Function EndwmGetServerTime(ByVal asyncResult As System.IAsyncResult) As Date
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Date)
        End Function
        
        ''' <summary>
        ''' currentOffset is sent as a String, while GetUserDateOffset returns an Integer. Nothing
        ''' here converts between the two, so the caller formats the offset text itself.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wmSetTimeOffset", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wmSetTimeOffset(ByVal lUserID As Integer, ByVal szUserName As String, ByVal currentOffset As String) As Boolean
            ' Order lUserID, szUserName, currentOffset. Swapping the two Strings compiles and
            ' sends them under each other's element names.
            Dim results() As Object = Me.Invoke("wmSetTimeOffset", New Object() {lUserID, szUserName, currentOffset})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Async form, same three arguments.
        ''' </summary>
        Public Function BeginwmSetTimeOffset(ByVal lUserID As Integer, ByVal szUserName As String, ByVal currentOffset As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("wmSetTimeOffset", New Object() {lUserID, szUserName, currentOffset}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the Boolean from the wmSetTimeOffset reply.
        ''' </summary>
        Public Function EndwmSetTimeOffset(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
    End Class
    
End Namespace
