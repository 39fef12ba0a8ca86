Imports PosBeData

''' <summary>
''' Items saved with their children through V_ItemCollection and the PosBeService stand-in.
''' </summary>
Public Class V_ItemCollectionTests
    Implements IClassFixture(Of PosBeStandIn)

    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    <Fact>
    Public Sub AnItemWithAUpcAndAPriceMakesTheRoundTrip()
        Using dm As DataManager = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            Dim items As New V_ItemCollection(dm)
            Dim item As V_Item = items.NewV_Item()
            item.Name_TX = "Apples"
            ' The UPC and both prices are created through the item's own child collections, and
            ' the single items.Update below saves them together with the item.
            Dim upc As UPC = item.UPCs.NewUPC()
            upc.UPC_TX = "012345678905" : upc.Ref_UPC_CD = "UPC" : upc.Primary_YN = "Y" : upc.Activ_YN = "Y"
            Dim price As Price = item.StoreSpecificRegPrices.NewPrice()
            ' Store 1 is the store passed to LoadDataWithDetails below, which brings this price
            ' back under StoreSpecificRegPrices.
            price.Amnt_NR = 1.99D : price.Store_ID = 1D
            ' A regular price keeps its default store, 0: all stores.
            item.RegPrices.NewPrice().Amnt_NR = 2.49D
            items.Update()
            ' A positive Item_ID shows the id was assigned by the save.
            Assert.True(item.Item_ID > 0)

            Dim found As New V_ItemCollection(dm)
            ' Reloads from storage into a new collection, so the asserts below read saved values
            ' rather than the objects just built.
            found.LoadDataWithDetails(item.Item_ID.Value, 1, False)
            Dim stored As V_Item = Assert.Single(found)
            Assert.Equal("Apples", stored.Name_TX)
            Assert.Equal("012345678905", Assert.Single(stored.UPCs).UPC_TX)
            Dim storedPrice As Price = Assert.Single(stored.StoreSpecificRegPrices)
            ' Ref_Price_CD is never set in this test, yet the stored store-specific price comes
            ' back as SLPRC.
            Assert.Equal({"SLPRC", "1.99"}, {storedPrice.Ref_Price_CD, storedPrice.Amnt_NR.Value.ToString("0.00")})
            Assert.Equal(2.49D, Assert.Single(stored.RegPrices).Amnt_NR.Value)

            ' A clone of the item's UPC list still reaches the DataManager through the item.
            Dim upcs As UPCCollection = stored.UPCs.GetClone()
            upcs.Query.SetWhere_Item_ID_Equals(item.Item_ID.Value.ToString())
            upcs.LoadDataUsingQuery()
            Assert.Equal("012345678905", Assert.Single(upcs).UPC_TX)
        End Using
    End Sub
End Class
