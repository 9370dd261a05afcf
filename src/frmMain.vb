' A Windows Forms screen that looks up a product by its numeric code through the WSProduct web
' service, shows its fields, and adds a number of units to the product's UnitsOnOrder value.
' GetProductSituation loads the service's XML into the shared _productInfo document and fills the
' text boxes. The update handler clones that document, raises UnitsOnOrder on the ROOT/Products
' element of the clone, sends the whole clone back and fetches the product again if the service
' reports success.
Option Strict On
Option Explicit On 
Imports System.Xml

Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Codice generato da Progettazione Windows Form "

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Forms.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent

    End Sub

#End Region

    ''' <summary>
    ''' Holds the last product fetched. The update edits a copy of this document and sends it back,
    ''' so a product must be fetched first.
    ''' </summary>
    Private _productInfo As New XmlDocument


    Private Sub btnGetSituation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetSituation.Click
        GetProductSituation()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim ws As New localhost.WSProduct
        ' Editing a clone keeps _productInfo unchanged if the update fails; if no product has been
        ' fetched, the clone has no ROOT/Products and the handler exits.
        Dim productInfo As XmlNode = _productInfo.CloneNode(True)
        Dim productInfoNode As XmlNode = productInfo.SelectSingleNode("ROOT/Products")
        If productInfoNode Is Nothing Then Exit Sub

        Dim unitsOnOrder As Int32 = Convert.ToInt32(productInfoNode.Attributes("UnitsOnOrder").Value)
        ' For example, UnitsOnOrder "10" plus added units "5" is written back as "15"; text that
        ' is not a number makes Convert.ToInt32 throw.
        unitsOnOrder += Convert.ToInt32(nudAddedUnits.Text)
        productInfoNode.Attributes("UnitsOnOrder").Value = unitsOnOrder.ToString

        ' "/" selects the cloned document node itself, so the full ROOT tree is sent; the refetch
        ' also resets the added units to 0.
        If ws.UpdateProduct(productInfo.SelectSingleNode("/")) = True Then
            GetProductSituation()
        End If
    End Sub

    Private Sub RefreshFields(ByVal product As XmlNode)
        txtName.Text = product.Attributes("ProductName").Value
        txtQuantityPerUnit.Text = product.Attributes("QuantityPerUnit").Value
        txtUnitPrice.Text = product.Attributes("UnitPrice").Value
        txtUnitsInStock.Text = product.Attributes("UnitsInStock").Value
        txtUnitsOnOrder.Text = product.Attributes("UnitsOnOrder").Value
        nudAddedUnits.Text = "0"
    End Sub

    Private Sub GetProductSituation()
        Dim ws As New localhost.WSProduct
        Dim productID As Int32
        ' A code that does not parse as an integer does nothing, so the previous fields and
        ' _productInfo stay as they were.
        If Not Int32.TryParse(txtCode.Text, productID) Then Exit Sub
        _productInfo.LoadXml(ws.GetProductSituation(productID).OuterXml)
        Dim productInfoNode As XmlNode = _productInfo.SelectSingleNode("ROOT/Products")
        If productInfoNode Is Nothing Then Exit Sub
        RefreshFields(productInfoNode)
    End Sub
End Class
