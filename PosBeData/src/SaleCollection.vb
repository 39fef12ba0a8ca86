' Manages a bindable list of Sale objects that is filled from, and saved to, a data service chosen
' through a DataManager. Both load methods empty the list and then create one Sale per returned
' DTO. The DTOs come from the EmitterDataService when it is set, and otherwise from a
' PosBeServiceClient that is closed in a Finally block. Update gathers DTOs for changed, inserted
' and deleted sales, and MergeDtos applies the service's reply by DtoGUID. It updates matching
' sales and adds any new ones.
Imports GalriVik
Imports PosCommon
Imports System.ComponentModel
Imports System.Linq.Expressions
Public Class SaleCollection
        Inherits BindingListView(Of Sale)

        ''' <summary>
        ''' Query exposes this helper, whose DataQuery is what LoadDataUsingQuery sends.
        ''' </summary>
        Private m_QueryHelper As New SaleQueryHelper
        Private m_OrderByField As String = ""

        'parent reference
        Private m_DataManager As DataManager
        Public Sub New(ByVal dm As DataManager)
            m_DataManager = dm
        End Sub
        ''' <summary>
        ''' A collection built this way has no DataManager, so the load, Update and GetClone paths
        ''' work only after the other constructor.
        ''' </summary>
        Public Sub New()


        End Sub
        Public ReadOnly Property DataManager() As DataManager
            Get
                Return m_DataManager
            End Get
        End Property


        ''' <summary>
        ''' Sales added by a bound control are created through NewSale, which gives them a GUID and
        ''' defaults.
        ''' </summary>
        Protected Overrides Function AddNewCore() As Object
            Return NewSale()
        End Function

        Public Function NewSale() As Sale
            Return NewSale(True)
        End Function
        Public Function NewSale(ByVal LoadDefaults As Boolean) As Sale
            Dim nObject As New Sale
            nObject.ParentList = Me


            ' A fresh GUID and defaults are set only for new sales; loaded sales get both from
            ' their DTO.
            If LoadDefaults Then
                nObject.DtoGUID = Guid.NewGuid
                nObject.LoadDefaults()
            End If

            Me.Add(nObject)
            Return nObject
        End Function
        Public ReadOnly Property Query() As SaleQueryHelper
            Get
                Return Me.m_QueryHelper
            End Get
        End Property
        Public Property OrderbyField() As String
            Get
                Return Me.m_OrderByField
            End Get
            Set(ByVal value As String)
                Me.m_OrderByField = value
            End Set
        End Property
        Public Sub LoadDataUsingQuery()

            Me.ClearItems()

            ' The emitter service is preferred; the client path closes its connection in Finally
            ' even if the call fails.
            Dim r As EmitterDataService = m_DataManager.EmitterDataService
            Dim aList() As dtoSale
            If r IsNot Nothing Then
                aList = r.GetSales(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
            Else
                Dim ds As PosBeServiceClient = m_DataManager.DataService
                Try
                    aList = ds.GetSales(Me.Query.DataQuery, m_DataManager.UserAuth)
                Finally
                    ds.Close()
                End Try
            End If

            ' NewSale(False) avoids defaults that LoadDataFromDto would overwrite anyway.
            For Each aa In aList
                NewSale(False).LoadDataFromDto(aa)
            Next
        End Sub


        Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
            Me.ClearItems()
            Dim r As EmitterDataService = m_DataManager.EmitterDataService
            Dim aList() As dtoSale
            If r IsNot Nothing Then
                aList = r.GetSaleWithDetails(Id, m_DataManager.UserAuth).ToArray
            Else
                Dim ds As PosBeServiceClient = m_DataManager.DataService
                Try
                    ' CInt rounds to even, so an Id of 10.5 becomes 10 and 11.5 becomes 12; an Id
                    ' outside the Integer range raises OverflowException.
                    aList = ds.GetSaleWithDetails(CInt(Id), m_DataManager.UserAuth)
                Finally
                    ds.Close()
                End Try
            End If

            For Each aa In aList
                NewSale(False).LoadDataFromDto(aa)
            Next
        End Sub
        Public Overrides Sub Update()
            Dim alist As New List(Of dtoSale)
            ' A sale is included when it is changed or newly inserted, and Or evaluates both
            ' flags.
            alist.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
            ' The DTOs of deleted sales are appended after the live ones.
            alist.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
            Dim r As EmitterDataService = m_DataManager.EmitterDataService
            Dim d() As dtoSale
            If r IsNot Nothing Then
                d = r.UpdateSales(alist.ToArray, m_DataManager.UserAuth).ToArray
            Else
                Dim ds As PosBeServiceClient = m_DataManager.DataService
                Try
                    d = ds.UpdateSales(alist.ToArray, m_DataManager.UserAuth)
                Finally
                    ds.Close()
                End Try
            End If

            ' Merging the returned DTOs makes the sales reflect the service's reply.
            Me.MergeDtos(d)
        End Sub
        Public Sub MergeDtos(ByVal dtoList() As dtoSale)

            Dim eDto As dtoSale

            For Each eDto In dtoList

                With eDto
                    ' For a deleted DTO, only its DeletedItems entry is removed; live sales are
                    ' not touched.
                    If .IsDeleted Then
                        Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                    Else
                        ' A returned DTO with no matching live sale adds a new sale.
                        Dim nDBo As Sale = Me.GetMatchingOrNewMemberByGUID(.DtoGUID())
                        nDBo.LoadDataFromDto(eDto)
                    End If
                End With

            Next

        End Sub

        ''' <summary>
        ''' Returns the first sale whose DtoGUID equals g, or appends and returns a new sale without
        ''' defaults.
        ''' </summary>
        Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As Sale
            Dim d As Sale = Nothing
            Dim a = (From s In Me Where s.DtoGUID = g Select s)
            If Not IsNothing(a) AndAlso a.Count > 0 Then
                d = a(0)
            Else
                d = NewSale(False)
            End If
            Return d
        End Function
        Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
            ' Walks backwards and exits after the first match, so at most one entry is removed.
            For i = Me.DeletedItems.Count - 1 To 0 Step -1
                If Me.DeletedItems(i).DtoGUID = g Then
                    Me.DeletedItems.RemoveAt(i)
                    Exit Sub
                End If
            Next
        End Sub
        Public Function GetClone() As SaleCollection
            Dim n As New SaleCollection(m_DataManager)
            ' Each sale's GetClone result is added with Add, so this method does not set
            ' ParentList on the copies.
            For Each v In Me
                n.Add(v.GetClone)
            Next
            Return n
        End Function

End Class
