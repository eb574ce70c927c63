' A SOAP client proxy for one web service operation, SendMessage, built on SoapHttpClientProtocol.
' It offers a blocking call and a Begin/End pair for asynchronous use. All three paths send the
' same seven arguments in the same order and read the first result element as the string reply.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace telbetroFeedback
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBinding(Name:="feedbackSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class feedback
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Default endpoint for the service; a caller can assign a different Url before making
            ' any call.
            Me.Url = "http://www.feedback-service.example/feedback.asmx"
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendMessage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMessage(ByVal FromName As String, ByVal FromEMail As String, ByVal Product As String, ByVal Version As String, ByVal NeedReply As Boolean, ByVal isBug As Boolean, ByVal Body As String) As <System.Xml.Serialization.XmlElementAttribute("Response")> String
            ' Invoke pairs this array with the method's parameters by position, so the order must
            ' match the signature. results(0) holds the Response element, converted to String.
            Dim results() As Object = Me.Invoke("SendMessage", New Object() {FromName, FromEMail, Product, Version, NeedReply, isBug, Body})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSendMessage(ByVal FromName As String, ByVal FromEMail As String, ByVal Product As String, ByVal Version As String, ByVal NeedReply As Boolean, ByVal isBug As Boolean, ByVal Body As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. The callback and asyncState are passed through unchanged, and the
            ' reply can only be read by passing the returned IAsyncResult to EndSendMessage.
            Return Me.BeginInvoke("SendMessage", New Object() {FromName, FromEMail, Product, Version, NeedReply, isBug, Body}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSendMessage(ByVal asyncResult As System.IAsyncResult) As <System.Xml.Serialization.XmlElementAttribute("Response")> String
            ' EndInvoke waits for the call to finish if it has not already, and raises any SOAP
            ' fault or transport error here instead of in BeginSendMessage.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
End Namespace
