' Sets defaults, registers the child collections and moves child changes between the collections
' and the customer DTO. Outgoing, only changed, inserted or deleted children go into the DTO
' arrays. Incoming, any non-null DTO array is merged back into its collection.
Imports GalriVik
Imports PosCommon

Partial Public Class V_QBCustomer
    Inherits BaseBizDataObject

    Public Overrides Sub LoadDefaults()
        Me.Accept_Checks_YN = "Y"
        Me.Activ_YN = "Y"
    End Sub

    Public Overrides Sub LoadNew()
        ' Registers the instances held by the fields at this point, so a collection assigned later
        ' through a setter is not the one registered here.
        Me.ChildCollections.Add(m_Addresses)
        Me.ChildCollections.Add(m_Cards)
    End Sub

    Public Overrides Sub GetChildDtos()
        Dim ChildDtos As New List(Of dtoCustomerAddress)
        ChildDtos.AddRange(m_Addresses.Where(Function(d) (d.HasChanges Or d.IsInserted)).Select(Function(d) d.GetDto))
        ' Deleted items are added after the changed ones so their DTOs are still sent, and
        ' unchanged rows stay out.
        ChildDtos.AddRange(m_Addresses.DeletedItems.Select(Function(d) d.GetDto))
        m_Dto.Addresses = ChildDtos.ToArray
        Dim ChildDtos1 As New List(Of dtoCustomerCard)
        ChildDtos1.AddRange(Me.Cards.Where(Function(d) (d.HasChanges Or d.IsInserted)).Select(Function(d) d.GetDto))
        ChildDtos1.AddRange(Me.Cards.DeletedItems.Select(Function(d) d.GetDto))
        m_Dto.Cards = ChildDtos1.ToArray
    End Sub

    Public Overrides Sub LoadDataInChildDtos()
        ' A Nothing array leaves the existing collection untouched.
        If m_Dto.Addresses IsNot Nothing Then
            Me.Addresses.MergeDtos(m_Dto.Addresses)
        End If
        If m_Dto.Cards IsNot Nothing Then
            Me.Cards.MergeDtos(m_Dto.Cards)
        End If
    End Sub

End Class
