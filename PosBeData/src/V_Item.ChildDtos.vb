' Packs an item's child collections into its DTO and unpacks them again, using the shared m_Dto as
' the carrier in both directions. GetChildDtos fills each DTO array with only the children that
' have changes, are newly inserted, or sit in a collection's DeletedItems, so the DTO holds a
' delta rather than the full child set. LoadDataInChildDtos goes the other way, handing each
' non-Nothing DTO array to the matching collection's MergeDtos. Each collection maps to the DTO
' property of the same name, and both methods walk the same twelve pairs in the same order.
Imports System.Data.SqlClient
Imports System.Data.Common
Imports GalriVik
Imports PosCommon

Partial Public Class V_Item : Inherits BaseBizDataObject

#Region "Associated Objects (children and parent)"

    ''' <summary>
    ''' Builds every DTO array afresh on each call, so arrays from an earlier call are replaced
    ''' rather than added to. A child that is neither changed, inserted nor deleted is left out
    ''' entirely.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        Dim childDtos0 As New List(Of dtoUPC)
        ' Either flag is enough to include a child; for example, three UPCs of which one is
        ' edited, one new and one untouched contribute two DTOs here.
        childDtos0.AddRange(From d As UPC In UPCs
                            Where d.HasChanges Or d.IsInserted
                            Select d.GetDto)

        ' Deleted children are appended after the live ones; continuing the example, one deleted
        ' UPC makes the final array three DTOs long.
        childDtos0.AddRange(UPCs.DeletedItems.Select(Function(d) d.GetDto))

        ' An empty list still yields a zero-length array, never Nothing, so every DTO child
        ' property is set once this method finishes.
        m_Dto.UPCs = childDtos0.ToArray

        Dim childDtos1 As New List(Of dtoPrice)
        ' RegPrices, StoreSpecificRegPrices and Prices are three separate Price collections, each
        ' sent in its own dtoPrice array, so a price lands in the array of the collection that
        ' holds it.
        childDtos1.AddRange(From d As Price In RegPrices
                            Where d.HasChanges Or d.IsInserted
                            Select d.GetDto)

        childDtos1.AddRange(RegPrices.DeletedItems.Select(Function(d) d.GetDto))

        m_Dto.RegPrices = childDtos1.ToArray

        Dim childDtos2 As New List(Of dtoPrice)
        childDtos2.AddRange(From d As Price In StoreSpecificRegPrices
                            Where d.HasChanges Or d.IsInserted
                            Select d.GetDto)

        childDtos2.AddRange(StoreSpecificRegPrices.DeletedItems.Select(Function(d) d.GetDto))

        m_Dto.StoreSpecificRegPrices = childDtos2.ToArray

        Dim childDtos3 As New List(Of dtoPrice)
        childDtos3.AddRange(From d As Price In Prices
                            Where d.HasChanges Or d.IsInserted
                            Select d.GetDto)

        childDtos3.AddRange(Prices.DeletedItems.Select(Function(d) d.GetDto))

        m_Dto.Prices = childDtos3.ToArray

        Dim childDtos5 As New List(Of dtoV_VendorPartNo)
        childDtos5.AddRange(From d As V_VendorPartNo In VendorPartNos
                            Where d.HasChanges Or d.IsInserted
                            Select d.GetDto)

        childDtos5.AddRange(VendorPartNos.DeletedItems.Select(Function(d) d.GetDto))

        m_Dto.VendorPartNos = childDtos5.ToArray

        Dim childDtos7 As New List(Of dtoKit)
        ' Kits and BaseKits share the Kit type but travel in separate arrays, filtered the same
        ' way.
        childDtos7.AddRange(From d As Kit In Kits
                            Where d.HasChanges Or d.IsInserted
                            Select d.GetDto)

        childDtos7.AddRange(Kits.DeletedItems.Select(Function(d) d.GetDto))

        m_Dto.Kits = childDtos7.ToArray

        Dim childDtos9 As New List(Of dtoKit)
        childDtos9.AddRange(From d As Kit In BaseKits
                            Where d.HasChanges Or d.IsInserted
                            Select d.GetDto)

        childDtos9.AddRange(BaseKits.DeletedItems.Select(Function(d) d.GetDto))

        m_Dto.BaseKits = childDtos9.ToArray

        Dim childDtos11 As New List(Of dtoV_Inventory)
        ' Inventory children follow the same changed, inserted and deleted selection as the other
        ' collections.
        childDtos11.AddRange(From d As V_Inventory In Inventorys
                             Where d.HasChanges Or d.IsInserted
                             Select d.GetDto)

        childDtos11.AddRange(Inventorys.DeletedItems.Select(Function(d) d.GetDto))

        m_Dto.Inventorys = childDtos11.ToArray

        Dim childDtos12 As New List(Of dtoItemLocation)
        childDtos12.AddRange(From d As ItemLocation In ItemLocations
                             Where d.HasChanges Or d.IsInserted
                             Select d.GetDto)

        childDtos12.AddRange(ItemLocations.DeletedItems.Select(Function(d) d.GetDto))

        m_Dto.ItemLocations = childDtos12.ToArray

        Dim childDtos13 As New List(Of dtoV_NutritionFact)
        childDtos13.AddRange(From d As V_NutritionFact In NutritionFacts
                             Where d.HasChanges Or d.IsInserted
                             Select d.GetDto)

        childDtos13.AddRange(NutritionFacts.DeletedItems.Select(Function(d) d.GetDto))

        m_Dto.NutritionFacts = childDtos13.ToArray

        Dim childDtos15 As New List(Of dtoItemImage)
        childDtos15.AddRange(From d As ItemImage In ItemImages
                             Where d.HasChanges Or d.IsInserted
                             Select d.GetDto)

        childDtos15.AddRange(ItemImages.DeletedItems.Select(Function(d) d.GetDto))

        m_Dto.ItemImages = childDtos15.ToArray

        Dim childDtos16 As New List(Of dtoItemOption)
        childDtos16.AddRange(From d As ItemOption In ItemOptions
                             Where d.HasChanges Or d.IsInserted
                             Select d.GetDto)

        childDtos16.AddRange(ItemOptions.DeletedItems.Select(Function(d) d.GetDto))

        m_Dto.ItemOptions = childDtos16.ToArray
    End Sub

    ''' <summary>
    ''' Applies whatever arrays m_Dto currently holds; each collection receives only the array under
    ''' its own property name.
    ''' </summary>
    Public Overrides Sub LoadDataInChildDtos()
        ' A Nothing array skips the merge and leaves that collection untouched, while a
        ' zero-length array still reaches MergeDtos.
        If m_Dto.UPCs IsNot Nothing Then
            UPCs.MergeDtos(m_Dto.UPCs)
        End If

        If m_Dto.RegPrices IsNot Nothing Then
            RegPrices.MergeDtos(m_Dto.RegPrices)
        End If

        If m_Dto.StoreSpecificRegPrices IsNot Nothing Then
            StoreSpecificRegPrices.MergeDtos(m_Dto.StoreSpecificRegPrices)
        End If

        If m_Dto.Prices IsNot Nothing Then
            Prices.MergeDtos(m_Dto.Prices)
        End If

        If m_Dto.VendorPartNos IsNot Nothing Then
            VendorPartNos.MergeDtos(m_Dto.VendorPartNos)
        End If

        If m_Dto.Kits IsNot Nothing Then
            Kits.MergeDtos(m_Dto.Kits)
        End If

        If m_Dto.BaseKits IsNot Nothing Then
            BaseKits.MergeDtos(m_Dto.BaseKits)
        End If

        If m_Dto.Inventorys IsNot Nothing Then
            Inventorys.MergeDtos(m_Dto.Inventorys)
        End If

        If m_Dto.ItemLocations IsNot Nothing Then
            ItemLocations.MergeDtos(m_Dto.ItemLocations)
        End If

        If m_Dto.NutritionFacts IsNot Nothing Then
            NutritionFacts.MergeDtos(m_Dto.NutritionFacts)
        End If

        If m_Dto.ItemImages IsNot Nothing Then
            ItemImages.MergeDtos(m_Dto.ItemImages)
        End If

        ' ItemOptions is handled last, matching its position in GetChildDtos.
        If m_Dto.ItemOptions IsNot Nothing Then
            ItemOptions.MergeDtos(m_Dto.ItemOptions)
        End If

    End Sub

#End Region

End Class
