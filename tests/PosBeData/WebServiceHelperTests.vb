''' <summary>
''' The payment gateway's card update (against a loopback gateway), the GetHomeSome item file and
''' the supplier's item feed (a loopback feed), on settings and rows kept by the PosBeService stand-in.
''' </summary>
Public Class WebServiceHelperTests
    Implements IClassFixture(Of PosBeStandIn)

    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    ''' <summary>
    ''' The gateway's success messages block, spliced into every reply that reports success.
    ''' </summary>
    Private Const GatewayOk As String = """messages"":{""resultCode"":""Ok"",""message"":[{""code"":""I00001"",""text"":""Successful.""}]}"

    <Fact>
    Public Sub ExpirationDateUpdateKeepsABooleanDefaultProfile()
        ' The gateway's stored payment profile; it sends defaultPaymentProfile as a JSON boolean.
        Dim stored As New Dictionary(Of String, String) From {{"expirationDate", "2026-01"}, {"defaultPaymentProfile", "true"}}
        Using gateway As New LoopbackResponder(
            Function(request, body)
                Dim json As Newtonsoft.Json.Linq.JObject
                Try
                    ' A body that is not JSON gets an error reply in the gateway's own shape, not
                    ' a 500.
                    json = Newtonsoft.Json.Linq.JObject.Parse(body)
                Catch ex As Newtonsoft.Json.JsonException
                    Return "{""messages"":{""resultCode"":""Error"",""message"":[{""code"":""E00003"",""text"":""Invalid JSON.""}]}}"
                End Try
                ' The kind of request is told apart by the name of its root object.
                If json("getCustomerProfileRequest") IsNot Nothing Then Return "{""profile"":{""customerProfileId"":""C1"",""paymentProfiles"":[{""customerPaymentProfileId"":""P1""}]}}"
                ' A charge is answered with the amount token's text, so the test sees exactly how
                ' the amount was written.
                If json("createTransactionRequest") IsNot Nothing Then Return json.SelectToken("createTransactionRequest.transactionRequest.amount").ToString()
                Dim update = json.SelectToken("updateCustomerPaymentProfileRequest.paymentProfile")
                If update IsNot Nothing Then
                    stored("expirationDate") = update.SelectToken("payment.creditCard.expirationDate").ToString()
                    ' A missing defaultPaymentProfile makes this line throw, so the gateway
                    ' answers 500. Lowering the text turns a boolean's True into true.
                    stored("defaultPaymentProfile") = update("defaultPaymentProfile").ToString().ToLower()
                    Return "{" & GatewayOk & "}"
                End If
                ' Any other request reads the profile back, with defaultPaymentProfile unquoted as
                ' a JSON boolean and the current expiration date.
                Return "{""paymentProfile"":{""defaultPaymentProfile"":" & stored("defaultPaymentProfile") & ",""customerPaymentProfileId"":""P1"",""payment"":{""creditCard"":{""cardNumber"":""XXXX1111"",""expirationDate"":""" & stored("expirationDate") &
                    """}},""customerProfileId"":""C1"",""billTo"":{""firstName"":""Ann"",""lastName"":""Lee"",""address"":""1 Main St"",""city"":""Town"",""state"":""NY"",""zip"":""10001"",""country"":""US""}}," & GatewayOk & "}"
            End Function)
            Using dm = m_StandIn.NewDataManager()
                dm.LoadNewObjects()
                Dim settings As New PosBeData.PosAdminSettingCollection(dm)
                Dim url = settings.NewPosAdminSetting()
                ' PaymentUrl points the helper at the loopback gateway, and LoadSettings then
                ' reloads the settings with it.
                url.Name_TX = "PaymentUrl"
                url.Value_TX = gateway.Url
                settings.Update()
                dm.PosSettings.LoadSettings()

                ' .Result blocks on the task; the helper is expected to return the new date.
                Assert.Equal("2030-12", New PosBeData.AuthorizeDotNetHelper(dm).UpdateExpirationDate("C1", "P1", "2030-12").Result)
                ' The update must send the stored default flag back as true.
                Assert.Equal("true", stored("defaultPaymentProfile"))

                ' A stored card charged where the decimal separator is a comma.
                Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                Try
                    ' Under de-DE, 12.5 would format as 12,5; the gateway must still receive 12.5.
                    Assert.Equal("12.5", New PosBeData.AuthorizeDotNetHelper(dm).ChargeStoredCard("P1", "I1", 5, 12.5D).Result)
                Finally
                    Threading.Thread.CurrentThread.CurrentCulture = culture
                End Try
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub GetHomeSomeFileNamesEachColumnOnce()
        Using dm = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            Dim stores As New PosBeData.RefStoreCollection(dm)
            Dim store = stores.NewRefStore()
            store.Name_TX = "Main St"
            ' The store is saved first so Store_ID exists for the item row.
            stores.Update()
            Dim items As New PosBeData.V_WebItemsWithSalesCollection(dm)
            Dim item = items.NewV_WebItemsWithSales()
            item.Item_ID = 9D
            item.Store_ID = store.Store_ID
            item.Web_Item_YN = "Y"
            item.Unit_Price_NR = 2.5D
            item.On_Sale_YN = "Y"
            items.Update()
            ' A new folder under the temp path, deleted with its contents once it has been read.
            Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())

            Call New PosBeData.GetHomeSomeHelper(dm, Nothing).CreateCSVFiles(folder, True)
            ' Single asserts that CreateCSVFiles wrote exactly one file.
            Dim lines As String() = IO.File.ReadAllLines(IO.Directory.GetFiles(folder).Single())
            IO.Directory.Delete(folder, True)

            ' Lines are split on commas, so neither the header nor the values may contain one.
            ' Every name must be one quoted word.
            Dim names As String() = lines(0).Split(","c)
            Assert.All(names, Sub(n) Assert.Matches("^""\w+""$", n))
            Dim values As String() = lines(1).Split(","c)
            ' Values are found by the index of their quoted column name; Unit_Price_NR, for
            ' example, reads "2.5".
            Assert.Equal("""2.5""", values(Array.IndexOf(names, """Unit_Price_NR""")))
            Assert.Equal("""Y""", values(Array.IndexOf(names, """On_Sale_YN""")))

            ' With sales not sent, the file has the no-sales columns of the view it is read from.
            dm.Settings.WriteSetting("WebSyncSendSales", "N")
            dm.Settings.LoadSettings()
            Call New PosBeData.GetHomeSomeHelper(dm, Nothing).CreateCSVFiles(folder, True)
            Dim header As String = IO.File.ReadAllLines(IO.Directory.GetFiles(folder).Single())(0)
            IO.Directory.Delete(folder, True)
            Assert.DoesNotContain("Past_1_Day_Sales_NR", header)
        End Using
    End Sub

    <Fact>
    Public Sub WalnutCreekSizeWrittenAgainstItsUnitKeepsItsNumber()
        Using feed As New LoopbackResponder(
            Function(request, body)
                ' POST /token gives an access token; every other request gets the three items.
                If request = "POST /token" Then Return "{""access_token"":""t""}"
                Return "[{""ItemName"":""Nuts"",""ItemNum"":""N1"",""ItemSize"":""12CT"",""UnitOfMeasure"":""CT"",""CategoryCode"":""NUT""}," &
                    "{""ItemName"":""Milk"",""ItemNum"":""M1"",""ItemSize"":""2QUART"",""UnitOfMeasure"":""QUART"",""CategoryCode"":""DAIRY""}," &
                    "{""ItemName"":""Figs"",""ItemNum"":""F1"",""ItemSize"":""1LB"",""UnitOfMeasure"":""LB"",""CategoryCode"":""FRUIT"",""PLU"":""012345""}]"
            End Function)
            Using dm = m_StandIn.NewDataManager()
                Dim settings As New PosBeData.SettingCollection(dm)
                ' WCFLoginURL is the token endpoint and WCFURLBase the feed's base address.
                For Each s As String() In {New String() {"WCFLoginURL", feed.Url & "/token"}, New String() {"WCFURLBase", feed.Url}}
                    Dim setting = settings.NewSetting()
                    setting.Ref_Setting_CD = s(0) : setting.Value_TX = s(1) : setting.Activ_YN = "Y"
                Next
                settings.Update()
                Dim units As New PosBeData.RefUnitCollection(dm)
                ' The stored units are COUNT and QT, not the feed's CT and QUART.
                For Each name As String In {"COUNT", "QT"}
                    Dim unit = units.NewRefUnit()
                    unit.Unit_Name_TX = name : unit.Activ_YN = "Y"
                Next
                units.Update()
                dm.LoadNewObjects()

                ' The feed gives no unit cost. A six-digit PLU below 100000 is kept as sent.
                Dim added = New PosBeData.WalnutCreekHelper(2).GetItems("A1", "Walnut", 1, dm)
                ' The sizes keep only their number: 12CT gives 12 and 2QUART gives 2.
                Assert.Equal({"12", "2"}, added.Take(2).Select(Function(i) i.Size_TX))
                ' The PLU keeps its leading zero.
                Assert.Equal("012345", added(2).PLU_TX)
            End Using
        End Using
    End Sub
End Class
