Option Strict On
Option Explicit On
Imports System.Net
Imports System.Threading
Imports System.Windows.Forms
Imports System.Xml
Imports Xunit

' The jobs, through frmMain and localhost.WSProduct against the NorthWeb stand-in (stubs/NorthWeb)
' started by the README's test command.
Public Class JobTests

    ' Sends the calls to a closed port while Refuse is set.
    Private Class Refusing
        Implements IWebRequestCreate
        ''' <summary>
        ''' Shared, so the test can switch the instance registered with WebRequest.RegisterPrefix
        ''' without keeping a reference to it.
        ''' </summary>
        Public Shared Refuse As Boolean
        Public Function Create(ByVal uri As Uri) As WebRequest Implements IWebRequestCreate.Create
            ' CreateDefault ignores registered prefixes, so the redirect to port 1 does not loop
            ' back into this creator. With Refuse off, the original uri goes out unchanged.
            Return WebRequest.CreateDefault(If(Refuse, New Uri("http://localhost:1/"), uri))
        End Function
    End Class

    Private Shared Sub LookUp(ByVal form As frmMain, ByVal code As String)
        ' The string indexer searches only the form's direct children, so these helpers need
        ' txtCode and btnGetSituation to sit directly on the form.
        form.Controls("txtCode").Text = code
        CType(form.Controls("btnGetSituation"), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub StartOpensFrmMain()
        ' The entry point runs on its own thread so that it does not block the test. The loop
        ' below polls up to 100 times at 100 ms, about 10 seconds, for the first form.
        Dim start As New Thread(Sub() GetType(frmMain).Assembly.EntryPoint.Invoke(Nothing, Nothing))
        start.Start()
        For wait As Integer = 1 To 100
            If Application.OpenForms.Count > 0 Then Exit For
            Thread.Sleep(100)
        Next
        Dim form As Form = Application.OpenForms(0)
        Assert.IsType(Of frmMain)(form)
        Assert.Equal("Situazione prodotto", form.Text)
        ' The form belongs to the start thread, so Close is marshalled through Invoke before Join
        ' waits for the entry point to return.
        form.Invoke(New MethodInvoker(AddressOf form.Close))
        start.Join()
    End Sub

    <Fact>
    Public Sub LookUpShowsTheServiceFigures()
        Using form As New frmMain
            ' PerformClick does nothing on a control that cannot be selected, so the form must be
            ' shown first.
            form.Show()
            LookUp(form, "3")
            Assert.Equal("Pasta di semola", form.Controls("txtName").Text)
            Assert.Equal("24 pacchi da 500 g", form.Controls("txtQuantityPerUnit").Text)
            Assert.Equal("14.2000", form.Controls("txtUnitPrice").Text)
            Assert.Equal("75", form.Controls("txtUnitsInStock").Text)
            Assert.Equal("0", form.Controls("txtUnitsOnOrder").Text)
            Assert.Equal("0", form.Controls("nudAddedUnits").Text)
            ' Codes of no product are passed over.
            LookUp(form, "")
            ' These lookups pass only by not throwing; the fields are not checked afterwards.
            LookUp(form, "x")
            LookUp(form, "99")
        End Using
    End Sub

    <Fact>
    Public Sub OrderAddsUnitsAtTheService()
        Using form As New frmMain
            form.Show()
            Dim update As Button = CType(form.Controls("btnUpdate"), Button)
            update.PerformClick() ' Nothing fetched yet: nothing to send.
            LookUp(form, "2")
            ' The expected total is read before the order because updates persist at the service
            ' between runs. For example, 10 on order plus 5 expects 15.
            Dim onOrder As Integer = CInt(form.Controls("txtUnitsOnOrder").Text) + 5
            form.Controls("nudAddedUnits").Text = "5"
            ' A call that fails adds nothing to the next one.
            WebRequest.RegisterPrefix("http://localhost/NorthWeb/", New Refusing)
            ' The prefix has no port, so it matches port 80, which is dropped from the URI text.
            ' Refuse is cleared right after the failing click because the registration lasts for
            ' the whole process.
            Refusing.Refuse = True
            Assert.Throws(Of WebException)(Sub() update.PerformClick())
            Refusing.Refuse = False
            update.PerformClick()
            ' If the refused click had left its 5 units pending, this would read 20 instead of 15.
            Assert.Equal(onOrder.ToString, form.Controls("txtUnitsOnOrder").Text)
            Assert.Equal("0", form.Controls("nudAddedUnits").Text)
            ' Fetching again shows that the service stored the value, not just the form.
            LookUp(form, "2")
            Assert.Equal(onOrder.ToString, form.Controls("txtUnitsOnOrder").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ProxyCallsReachTheServiceItsUrlNames()
        Dim ws As New localhost.WSProduct
        Dim waited As String = ws.GetProductSituation(4).OuterXml
        Assert.Contains("ProductName=""Parmigiano stagionato""", waited)
        ' The Begin/End pair must return the same XML as the synchronous call.
        Assert.Equal(waited, ws.EndGetProductSituation(ws.BeginGetProductSituation(4, Nothing, Nothing)).OuterXml)

        Dim unknown As New XmlDocument
        unknown.LoadXml("<ROOT><Products ProductID=""99"" UnitsOnOrder=""5"" /></ROOT>")
        ' Id 99 matches no product, so the update returns False rather than throwing.
        ' SelectSingleNode("/") passes the document node itself.
        Assert.False(ws.EndUpdateProduct(ws.BeginUpdateProduct(unknown.SelectSingleNode("/"), Nothing, Nothing)))

        ' Changing Url redirects only this proxy instance.
        ws.Url = "http://localhost:1/NorthWeb/WSProduct.asmx"
        Assert.Throws(Of WebException)(Function() ws.GetProductSituation(4))
    End Sub
End Class
