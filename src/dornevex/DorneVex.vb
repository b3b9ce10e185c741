' Client proxy for a SOAP web service with four operations: GetServerDate, RegisterFirst,
' RegisterAgain and CheckMachine. Each operation has a blocking method and a Begin/End pair. All
' of them send through the inherited SoapHttpClientProtocol Invoke, BeginInvoke and EndInvoke,
' passing the operation name and an object array of arguments. Each then casts the first element
' of the reply array to the declared return type. The endpoint comes from an appSettings value
' read once per process, with a fixed address as fallback. Each End method needs the IAsyncResult
' returned by its matching Begin method.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace dornevex
    
    ''' <summary>
    ''' The binding name and namespace, together with each method's SOAP action and request and
    ''' response namespaces, must match what the server expects or it will not recognise the
    ''' messages.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DorneVexSoap", [Namespace]:="http://tempuri.org/DorneVexHost/DorneVex")>  _
    Public Class DorneVex
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ' The .config's address for the service. It is read before the first client is made: under
        ' Mono, making one hands the configuration over to System.Web, which no longer sees it.
        Private Shared ReadOnly urlSetting As String = System.Configuration.ConfigurationManager.AppSettings("ImageMerge.dornevex.DorneVex")

        Public Sub New()
            MyBase.New
            ' Default endpoint, unless the .config's appSettings key ImageMerge.dornevex.DorneVex
            ' names another; assign Url before a call to reach another server.
            Me.Url = "http://service.example/LK/DorneVex.asmx"
            ' Only a missing key keeps the default; an empty string is not Nothing and replaces
            ' it.
            If Not urlSetting Is Nothing Then Me.Url = urlSetting
        End Sub
        
        ''' <summary>
        ''' New Object(-1) {} is a zero-length array, so the request carries no arguments; the
        ''' single reply value is returned as a string in whatever form the server sends.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DorneVexHost/DorneVex/GetServerDate", RequestNamespace:="http://tempuri.org/DorneVexHost/DorneVex", ResponseNamespace:="http://tempuri.org/DorneVexHost/DorneVex", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetServerDate() As String
            Dim results() As Object = Me.Invoke("GetServerDate", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking; callback runs on completion, and asyncState is
        ''' handed back through the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetServerDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetServerDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call started by BeginGetServerDate finishes; a fault from the server is
        ''' thrown here, not at Begin.
        ''' </summary>
        Public Function EndGetServerDate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends param as the only argument and casts the reply to a string array; a reply with no
        ''' value gives Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DorneVexHost/DorneVex/RegisterFirst", RequestNamespace:="http://tempuri.org/DorneVexHost/DorneVex", ResponseNamespace:="http://tempuri.org/DorneVexHost/DorneVex", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterFirst(ByVal param As String) As String()
            Dim results() As Object = Me.Invoke("RegisterFirst", New Object() {param})
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Asynchronous start of RegisterFirst; pass the result to EndRegisterFirst.
        ''' </summary>
        Public Function BeginRegisterFirst(ByVal param As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RegisterFirst", New Object() {param}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginRegisterFirst call and unwraps the array just as RegisterFirst does.
        ''' </summary>
        Public Function EndRegisterFirst(ByVal asyncResult As System.IAsyncResult) As String()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Same message shape as RegisterFirst but a different operation name and SOAP action, so
        ''' the server handles the two separately.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DorneVexHost/DorneVex/RegisterAgain", RequestNamespace:="http://tempuri.org/DorneVexHost/DorneVex", ResponseNamespace:="http://tempuri.org/DorneVexHost/DorneVex", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterAgain(ByVal param As String) As String()
            Dim results() As Object = Me.Invoke("RegisterAgain", New Object() {param})
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Asynchronous start of RegisterAgain; pass the result to EndRegisterAgain.
        ''' </summary>
        Public Function BeginRegisterAgain(ByVal param As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RegisterAgain", New Object() {param}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginRegisterAgain call and unwraps the array just as RegisterAgain does.
        ''' </summary>
        Public Function EndRegisterAgain(ByVal asyncResult As System.IAsyncResult) As String()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Casts the reply to Integer; CType of Nothing gives 0, so an empty reply reads as zero.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DorneVexHost/DorneVex/CheckMachine", RequestNamespace:="http://tempuri.org/DorneVexHost/DorneVex", ResponseNamespace:="http://tempuri.org/DorneVexHost/DorneVex", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckMachine(ByVal param As String) As Integer
            Dim results() As Object = Me.Invoke("CheckMachine", New Object() {param})
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of CheckMachine; pass the result to EndCheckMachine.
        ''' </summary>
        Public Function BeginCheckMachine(ByVal param As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckMachine", New Object() {param}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginCheckMachine call with the same Integer cast as CheckMachine.
        ''' </summary>
        Public Function EndCheckMachine(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
    End Class
    
End Namespace
