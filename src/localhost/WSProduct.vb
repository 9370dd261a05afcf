' A SOAP client for a product web service that offers two operations, each as a blocking call and
' as a Begin/End pair for asynchronous use. All of them go through the Invoke, BeginInvoke and
' EndInvoke methods of SoapHttpClientProtocol. The attributes bind each blocking method to its
' SOAP action as document/literal with wrapped parameters. The constructor sets the endpoint.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml


Namespace localhost
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WSProductSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class WSProduct
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Every new instance starts at this endpoint; callers may assign Url again before the
        ''' first call.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "http://localhost/NorthWeb/WSProduct.asmx"
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetProductSituation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProductSituation(ByVal ProductID As Integer) As System.Xml.XmlNode
            ' Arguments go positionally in an object array and the operation name must match the
            ' web method; element 0 of the results is the return value.
            Dim results() As Object = Me.Invoke("GetProductSituation", New Object() {ProductID})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Returns at once; the callback runs when the response arrives, and the IAsyncResult must
        ''' be passed to EndGetProductSituation to get the node or the fault.
        ''' </summary>
        Public Function BeginGetProductSituation(ByVal ProductID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProductSituation", New Object() {ProductID}, callback, asyncState)
        End Function
        
        Public Function EndGetProductSituation(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateProduct", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateProduct(ByVal ProductInfo As System.Xml.XmlNode) As Boolean
            ' The node is sent as the ProductInfo element, and the service's reply is cast to
            ' Boolean.
            Dim results() As Object = Me.Invoke("UpdateProduct", New Object() {ProductInfo})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginUpdateProduct(ByVal ProductInfo As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateProduct", New Object() {ProductInfo}, callback, asyncState)
        End Function
        
        Public Function EndUpdateProduct(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke waits if the call has not finished yet and raises any error from the call
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
    End Class
End Namespace
