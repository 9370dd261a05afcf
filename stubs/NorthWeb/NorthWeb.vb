' Stand-in for the NorthWeb web service (WSProduct.asmx), which is not part of this repository.
' It answers the two SOAP 1.1 calls of localhost.WSProduct on http://localhost:80/NorthWeb/ from the
' products of Products.xml; updates are kept in memory while it runs.
Option Strict On
Option Explicit On
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml

Module NorthWeb

    Private _products As New XmlDocument

    Sub Main()
        _products.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Products.xml"))
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://localhost:80/NorthWeb/")
        listener.Start()
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim request As New XmlDocument
            request.Load(context.Request.InputStream)
            Dim ns As New XmlNamespaceManager(request.NameTable)
            ns.AddNamespace("soap", "http://schemas.xmlsoap.org/soap/envelope/")
            ns.AddNamespace("t", "http://tempuri.org/")
            Dim method As XmlNode = request.SelectSingleNode("soap:Envelope/soap:Body/*", ns)
            Dim result As String
            If method.LocalName = "GetProductSituation" Then
                result = GetProductSituation(method.SelectSingleNode("t:ProductID", ns).InnerText)
            Else
                result = XmlConvert.ToString(UpdateProduct(method.SelectSingleNode("t:ProductInfo/ROOT/Products", ns)))
            End If
            Dim answer As Byte() = Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" & _
                "<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" & _
                "<" & method.LocalName & "Response xmlns=""http://tempuri.org/""><" & method.LocalName & "Result>" & result & _
                "</" & method.LocalName & "Result></" & method.LocalName & "Response></soap:Body></soap:Envelope>")
            context.Response.ContentType = "text/xml; charset=utf-8"
            context.Response.OutputStream.Write(answer, 0, answer.Length)
            context.Response.Close()
        Loop
    End Sub

    Private Function FindProduct(ByVal productID As String) As XmlElement
        Return CType(_products.SelectSingleNode("ROOT/Products[@ProductID='" & XmlConvert.ToInt32(productID) & "']"), XmlElement)
    End Function

    ' A ROOT element without namespace, holding the product's Products element, or empty when no product has that id.
    Private Function GetProductSituation(ByVal productID As String) As String
        Dim product As XmlElement = FindProduct(productID)
        Return "<ROOT xmlns="""">" & If(product Is Nothing, "", product.OuterXml) & "</ROOT>"
    End Function

    ' Stores the sent units on order, the one figure the form changes.
    Private Function UpdateProduct(ByVal sent As XmlNode) As Boolean
        Dim product As XmlElement = FindProduct(sent.Attributes("ProductID").Value)
        If product Is Nothing Then Return False
        product.SetAttribute("UnitsOnOrder", sent.Attributes("UnitsOnOrder").Value)
        Return True
    End Function
End Module
