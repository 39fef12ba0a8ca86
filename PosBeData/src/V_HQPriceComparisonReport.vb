' Wraps one row of the HQ price comparison report as a bindable business object with nullable
' item, price, vendor and catalog fields. Each setter raises a change notification only when the
' value really changes. BeginEdit and CancelEdit keep a rollback copy in the Old fields, and
' AcceptChanges copies the current values into the Org fields exposed by the Original properties.
' LoadDataFromDto fills the object from a DTO and then accepts the values, and GetDto builds a
' fresh DTO from the current state. Derived read-only properties add case cost, margin and a sort
' key.
Imports System.ComponentModel
Imports System.Reflection.MethodBase

Imports GalriVik
Imports PosCommon

Partial Public Class V_HQPriceComparisonReport
    Inherits BaseBizDataObject

#Region " Custom Data Members "
    ' Enter Custom Data Members here
    Public Property ParentCatalogPrice As Decimal
    ''' <summary>
    ''' Neither this flag nor ParentCatalogPrice is copied by GetClone or written to the DTO, so
    ''' both live only on this in-memory object.
    ''' </summary>
    Public Property AddedToMasterCol As Boolean = False
#End Region

#Region " Custom Properties "
    ' Enter Custom Properties here
    Public ReadOnly Property CaseCost() As Decimal
        Get
            ' A missing case quantity counts as 1 and a missing cost as 0. For example, 12 per
            ' case at 2.50 gives 30.00, and no quantity at 2.50 gives 2.50.
            Return Case_Qty_NR.GetValueOrDefault(1) * Cost_NR.GetValueOrDefault
        End Get
    End Property
    ''' <summary>
    ''' Returns a fraction rather than a value times 100. A price of 10 and a cost of 7.50 gives
    ''' 0.25.
    ''' </summary>
    Public ReadOnly Property MarginPercent As Decimal
        Get
            ' A missing or zero selling price returns 0 so the division below can never divide by
            ' zero.
            If Selling_Price_NR.GetValueOrDefault = 0 Then Return 0D
            ' A missing cost counts as 0, so a priced item with no cost shows a margin of 1.
            Return (Selling_Price_NR.GetValueOrDefault - Cost_NR.GetValueOrDefault) / Selling_Price_NR.GetValueOrDefault
        End Get
    End Property
    ''' <summary>
    ''' Builds a sort key of UPC, then name, then a catalog number, so rows for the same item group
    ''' together and then order by catalog.
    ''' </summary>
    Public ReadOnly Property CustomSort As String
        Get
            Try
                ' In Visual Basic, a Nothing string compares equal to String.Empty here, so a
                ' missing catalog name also takes this short key.
                If Store_Catalog_Name = String.Empty Then
                    Return UPC_TX + Name_TX
                End If
                Dim catalogNum As Integer = 0
                ' Any name containing "Corporate" gets catalog number 0, wherever that word
                ' appears in the name.
                If Store_Catalog_Name.Contains("Corporate") Then
                    catalogNum = 0
                Else
                    ' The first two characters must parse as a number. "05 East" yields 5, which
                    ' is appended as "5" with no zero padding.
                    catalogNum = CInt(Store_Catalog_Name.Substring(0, 2))
                End If
                Return UPC_TX + Name_TX + catalogNum.ToString
            Catch ex As Exception
                ' A name shorter than two characters, or one whose first two characters are not
                ' numeric, ends up here and gets the key with no catalog number.
                Return UPC_TX + Name_TX
            End Try
        End Get
    End Property
#End Region

#Region " Constructors "

    ''' <summary>
    ''' The parameterless constructor calls LoadNew. GetClone also relies on this path before its
    ''' initializer runs the property setters.
    ''' </summary>
    Public Sub New()

        LoadNew()

    End Sub

    ''' <summary>
    ''' Assigns the backing fields directly, so no change notifications fire. DtoGUID stays at its
    ''' default, and the Original properties return Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(nItem_ID As Decimal?, nName_TX As String, nPLU_TX As String _
          , nUPC_TX As String, nCost_NR As Decimal?, nSelling_Price_NR As Decimal? _
          , nVendorPartNo As String, nCase_Qty_NR As Decimal?, nVendor_ID As Decimal? _
          , nStore_Catalog_ID As Decimal?, nStore_Catalog_Name As String)

        m_Item_ID = nItem_ID
        m_Name_TX = nName_TX
        m_PLU_TX = nPLU_TX
        m_UPC_TX = nUPC_TX
        m_Cost_NR = nCost_NR
        m_Selling_Price_NR = nSelling_Price_NR
        m_VendorPartNo = nVendorPartNo
        m_Case_Qty_NR = nCase_Qty_NR
        m_Vendor_ID = nVendor_ID
        m_Store_Catalog_ID = nStore_Catalog_ID
        m_Store_Catalog_Name = nStore_Catalog_Name

    End Sub

#End Region

#Region " Parent/Child "

    ''' <summary>
    ''' CancelEdit uses this list to drop a new object that was never kept. It is Friend so code in
    ''' the same assembly can set it without going through the property.
    ''' </summary>
    Friend m_ParentList As V_HQPriceComparisonReportCollection

    Public Property ParentList As V_HQPriceComparisonReportCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_HQPriceComparisonReportCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

#Region " Edit Logic "

    ''' <summary>
    ''' Rollback copy taken by BeginEdit and restored by CancelEdit. These fields are separate from
    ''' the Org fields that AcceptChanges sets.
    ''' </summary>
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldPLU_TX As String
    Private m_OldUPC_TX As String
    Private m_OldCost_NR As System.Nullable(Of Decimal)
    Private m_OldSelling_Price_NR As System.Nullable(Of Decimal)
    Private m_OldVendorPartNo As String
    Private m_OldCase_Qty_NR As System.Nullable(Of Decimal)
    Private m_OldVendor_ID As System.Nullable(Of Decimal)
    Private m_OldStore_Catalog_ID As System.Nullable(Of Decimal)
    Private m_OldStore_Catalog_Name As String

    ''' <summary>
    ''' Makes the current values the new baseline reported by the Original properties, then lets the
    ''' base class finish its own accept step.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        '--- turn over the original values
        m_OrgItem_ID = m_Item_ID
        m_OrgName_TX = m_Name_TX
        m_OrgPLU_TX = m_PLU_TX
        m_OrgUPC_TX = m_UPC_TX
        m_OrgCost_NR = m_Cost_NR
        m_OrgSelling_Price_NR = m_Selling_Price_NR
        m_OrgVendorPartNo = m_VendorPartNo
        m_OrgCase_Qty_NR = m_Case_Qty_NR
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgStore_Catalog_ID = m_Store_Catalog_ID
        m_OrgStore_Catalog_Name = m_Store_Catalog_Name

        MyBase.AcceptChanges()
    End Sub


    ''' <summary>
    ''' The snapshot is taken only when no edit is in progress. Repeated BeginEdit calls therefore
    ''' keep the values from the first call, and CancelEdit returns to those values.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then

            m_OldItem_ID = m_Item_ID
            m_OldName_TX = m_Name_TX
            m_OldPLU_TX = m_PLU_TX
            m_OldUPC_TX = m_UPC_TX
            m_OldCost_NR = m_Cost_NR
            m_OldSelling_Price_NR = m_Selling_Price_NR
            m_OldVendorPartNo = m_VendorPartNo
            m_OldCase_Qty_NR = m_Case_Qty_NR
            m_OldVendor_ID = m_Vendor_ID
            m_OldStore_Catalog_ID = m_Store_Catalog_ID
            m_OldStore_Catalog_Name = m_Store_Catalog_Name

        End If

        m_Editing = True

    End Sub

    ''' <summary>
    ''' Values are restored only if an edit is open. They are written to the fields directly, so
    ''' bound listeners get no change notification for the rollback.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then

            m_Item_ID = m_OldItem_ID
            m_Name_TX = m_OldName_TX
            m_PLU_TX = m_OldPLU_TX
            m_UPC_TX = m_OldUPC_TX
            m_Cost_NR = m_OldCost_NR
            m_Selling_Price_NR = m_OldSelling_Price_NR
            m_VendorPartNo = m_OldVendorPartNo
            m_Case_Qty_NR = m_OldCase_Qty_NR
            m_Vendor_ID = m_OldVendor_ID
            m_Store_Catalog_ID = m_OldStore_Catalog_ID
            m_Store_Catalog_Name = m_OldStore_Catalog_Name

        End If

        ' A new object is removed from its parent list whether or not an edit was open, and it is
        ' skipped when no parent list is set.
        If m_NewObject Then
            If m_ParentList IsNot Nothing Then m_ParentList.Remove(Me)
        End If

        m_Editing = False

    End Sub

#End Region

#Region " Properties "
    ''' <summary>
    ''' Browsable(False) hides this identifier from designer property lists while keeping it
    ''' available to code and the DTO round trip.
    ''' </summary>
    <Browsable(False)>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' This is Nullable according to the values in the database.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' Three cases assign and notify: Nothing to a value, a value to Nothing, or one value
            ' to a different one. Setting the same value does nothing, and Decimal equality
            ' ignores scale, so 1.0 replacing 1.00 raises no notification.
            If value IsNot Nothing AndAlso m_Item_ID Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID IsNot Nothing AndAlso value Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value IsNot Nothing AndAlso m_Item_ID IsNot Nothing _
                        AndAlso Not value.Equals(m_Item_ID) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    Private m_Item_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' This is Nullable according to the values in the database.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            ' IsNullOrEmpty treats Nothing and "" alike. Switching between them neither assigns
            ' nor notifies, so the field keeps whichever of the two it already held.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) _
                        AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    Private m_Name_TX As String

    ''' <summary>
    ''' This is Nullable according to the values in the database.
    ''' </summary>
    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(value As String)
            ' Follows the same empty-versus-value rule as Name_TX, so changing between Nothing and
            ' "" leaves the stored value unchanged.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_PLU_TX) Then
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(value) Then
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_PLU_TX) _
                        AndAlso Not value.Equals(m_PLU_TX) Then
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            End If
        End Set
    End Property
    Private m_PLU_TX As String

    ''' <summary>
    ''' This is Nullable according to the values in the database.
    ''' </summary>
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(value As String)
            ' Follows the same rule as Name_TX. Because CustomSort starts with this value, a real
            ' change here also changes the sort key.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC_TX) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(value) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) _
                        AndAlso Not value.Equals(m_UPC_TX) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property
    Private m_UPC_TX As String

    ''' <summary>
    ''' This is Nullable according to the values in the database.
    ''' </summary>
    Public Property Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' Uses the same three-case rule as Item_ID. A change here also changes CaseCost and
            ' MarginPercent, which read this field each time.
            If value IsNot Nothing AndAlso m_Cost_NR Is Nothing Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            ElseIf m_Cost_NR IsNot Nothing AndAlso value Is Nothing Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            ElseIf value IsNot Nothing AndAlso m_Cost_NR IsNot Nothing _
                        AndAlso Not value.Equals(m_Cost_NR) Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property
    Private m_Cost_NR As System.Nullable(Of Decimal)

    ''' <summary>
    ''' This is Nullable according to the values in the database.
    ''' </summary>
    Public Property Selling_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Selling_Price_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' Uses the same three-case rule as Item_ID. Setting 0 or Nothing makes MarginPercent
            ' return 0.
            If value IsNot Nothing AndAlso m_Selling_Price_NR Is Nothing Then
                m_Selling_Price_NR = value
                NotifyPropertyChanged("Selling_Price_NR")
            ElseIf m_Selling_Price_NR IsNot Nothing AndAlso value Is Nothing Then
                m_Selling_Price_NR = value
                NotifyPropertyChanged("Selling_Price_NR")
            ElseIf value IsNot Nothing AndAlso m_Selling_Price_NR IsNot Nothing _
                        AndAlso Not value.Equals(m_Selling_Price_NR) Then
                m_Selling_Price_NR = value
                NotifyPropertyChanged("Selling_Price_NR")
            End If
        End Set
    End Property
    Private m_Selling_Price_NR As System.Nullable(Of Decimal)

    ''' <summary>
    ''' This is Nullable according to the values in the database.
    ''' </summary>
    Public Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(value As String)
            ' Follows the same empty-versus-value rule as Name_TX.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_VendorPartNo) Then
                m_VendorPartNo = value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf Not String.IsNullOrEmpty(m_VendorPartNo) And String.IsNullOrEmpty(value) Then
                m_VendorPartNo = value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_VendorPartNo) _
                        AndAlso Not value.Equals(m_VendorPartNo) Then
                m_VendorPartNo = value
                NotifyPropertyChanged("VendorPartNo")
            End If
        End Set
    End Property
    Private m_VendorPartNo As String

    ''' <summary>
    ''' This is Nullable according to the values in the database.
    ''' </summary>
    Public Property Case_Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Case_Qty_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' Uses the same three-case rule as Item_ID. Nothing here makes CaseCost use a quantity
            ' of 1.
            If value IsNot Nothing AndAlso m_Case_Qty_NR Is Nothing Then
                m_Case_Qty_NR = value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf m_Case_Qty_NR IsNot Nothing AndAlso value Is Nothing Then
                m_Case_Qty_NR = value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf value IsNot Nothing AndAlso m_Case_Qty_NR IsNot Nothing _
                        AndAlso Not value.Equals(m_Case_Qty_NR) Then
                m_Case_Qty_NR = value
                NotifyPropertyChanged("Case_Qty_NR")
            End If
        End Set
    End Property
    Private m_Case_Qty_NR As System.Nullable(Of Decimal)

    ''' <summary>
    ''' This is Nullable according to the values in the database.
    ''' </summary>
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' Uses the same three-case rule as Item_ID.
            If value IsNot Nothing AndAlso m_Vendor_ID Is Nothing Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID IsNot Nothing AndAlso value Is Nothing Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf value IsNot Nothing AndAlso m_Vendor_ID IsNot Nothing _
                        AndAlso Not value.Equals(m_Vendor_ID) Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property
    Private m_Vendor_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' This is Nullable according to the values in the database.
    ''' </summary>
    Public Property Store_Catalog_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Store_Catalog_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' Uses the same three-case rule as Item_ID. Nothing in this class keeps this ID
            ' consistent with Store_Catalog_Name.
            If value IsNot Nothing AndAlso m_Store_Catalog_ID Is Nothing Then
                m_Store_Catalog_ID = value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf m_Store_Catalog_ID IsNot Nothing AndAlso value Is Nothing Then
                m_Store_Catalog_ID = value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf value IsNot Nothing AndAlso m_Store_Catalog_ID IsNot Nothing _
                        AndAlso Not value.Equals(m_Store_Catalog_ID) Then
                m_Store_Catalog_ID = value
                NotifyPropertyChanged("Store_Catalog_ID")
            End If
        End Set
    End Property
    Private m_Store_Catalog_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' This is Nullable according to the values in the database.
    ''' </summary>
    Public Property Store_Catalog_Name() As String
        Get
            Return m_Store_Catalog_Name
        End Get
        Set(value As String)
            ' Follows the same empty-versus-value rule as Name_TX. The value also decides the
            ' catalog number in CustomSort.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Store_Catalog_Name) Then
                m_Store_Catalog_Name = value
                NotifyPropertyChanged("Store_Catalog_Name")
            ElseIf Not String.IsNullOrEmpty(m_Store_Catalog_Name) And String.IsNullOrEmpty(value) Then
                m_Store_Catalog_Name = value
                NotifyPropertyChanged("Store_Catalog_Name")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Store_Catalog_Name) _
                        AndAlso Not value.Equals(m_Store_Catalog_Name) Then
                m_Store_Catalog_Name = value
                NotifyPropertyChanged("Store_Catalog_Name")
            End If
        End Set
    End Property
    Private m_Store_Catalog_Name As String
#End Region

#Region " Original Properties "

    ''' <summary>
    ''' The Original properties return the values captured at the last AcceptChanges, or Nothing if
    ''' it was never called.
    ''' </summary>
    ReadOnly Property OriginalItem_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Private m_OrgItem_ID As System.Nullable(Of Decimal)

    ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Private m_OrgName_TX As String

    ReadOnly Property OriginalPLU_TX As String
        Get
            Return m_OrgPLU_TX
        End Get
    End Property
    Private m_OrgPLU_TX As String

    ReadOnly Property OriginalUPC_TX As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property
    Private m_OrgUPC_TX As String

    ReadOnly Property OriginalCost_NR As System.Nullable(Of Decimal)
        Get
            Return m_OrgCost_NR
        End Get
    End Property
    Private m_OrgCost_NR As System.Nullable(Of Decimal)

    ReadOnly Property OriginalSelling_Price_NR As System.Nullable(Of Decimal)
        Get
            Return m_OrgSelling_Price_NR
        End Get
    End Property
    Private m_OrgSelling_Price_NR As System.Nullable(Of Decimal)

    ReadOnly Property OriginalVendorPartNo As String
        Get
            Return m_OrgVendorPartNo
        End Get
    End Property
    Private m_OrgVendorPartNo As String

    ReadOnly Property OriginalCase_Qty_NR As System.Nullable(Of Decimal)
        Get
            Return m_OrgCase_Qty_NR
        End Get
    End Property
    Private m_OrgCase_Qty_NR As System.Nullable(Of Decimal)

    ReadOnly Property OriginalVendor_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property
    Private m_OrgVendor_ID As System.Nullable(Of Decimal)

    ReadOnly Property OriginalStore_Catalog_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgStore_Catalog_ID
        End Get
    End Property
    Private m_OrgStore_Catalog_ID As System.Nullable(Of Decimal)

    ReadOnly Property OriginalStore_Catalog_Name As String
        Get
            Return m_OrgStore_Catalog_Name
        End Get
    End Property
    Private m_OrgStore_Catalog_Name As String
#End Region

#Region " Data Transfer "

    ''' <summary>
    ''' Returns Nothing, so this object exposes no primary key value to the base class or its
    ''' callers.
    ''' </summary>
    <Browsable(False)>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Holds the DTO most recently loaded from or built by GetDto. Each of those calls replaces it.
    ''' </summary>
    Private m_Dto As dtoV_HQPriceComparisonReport

    '----- Call this method when retrieving existing entity
    Public Sub LoadDataFromDto(dto As dtoV_HQPriceComparisonReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' A Nothing dto throws at the first member access. Values go through the property setters, so
    ''' unchanged or empty-equivalent values are skipped by the same rules as any other assignment.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_HQPriceComparisonReport, Accept As Boolean)
        StartDataLoad()

        m_Dto = dto
        DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Item_ID = dto.Item_ID
        Name_TX = dto.Name_TX
        PLU_TX = dto.PLU_TX
        UPC_TX = dto.UPC_TX
        Cost_NR = dto.Cost_NR
        Selling_Price_NR = dto.Selling_Price_NR
        VendorPartNo = dto.VendorPartNo
        Case_Qty_NR = dto.Case_Qty_NR
        Vendor_ID = dto.Vendor_ID
        Store_Catalog_ID = dto.Store_Catalog_ID
        Store_Catalog_Name = dto.Store_Catalog_Name

        ' AcceptChanges runs only after EndDataLoad, so the snapshot holds the fully loaded
        ' values. Child DTOs are loaded last, after that snapshot.
        EndDataLoad()

        ' With Accept False, the Org fields keep their earlier values, so the loaded data differs
        ' from the Original properties wherever it changed.
        If Accept Then AcceptChanges()

        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Each call builds a new DTO rather than reusing the loaded one, so edits made on the object
    ''' after loading are carried over.
    ''' </summary>
    Public Function GetDto() As dtoV_HQPriceComparisonReport
        m_Dto = New dtoV_HQPriceComparisonReport

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes precedence. An inserted object's DTO leaves HasChanges at its default
        ' even if fields were edited, and an unchanged, not-inserted object sets neither flag.
        If Me.IsInserted Then
            m_Dto.IsInserted = True ' only new need to know
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Item_ID = Item_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.PLU_TX = PLU_TX
        m_Dto.UPC_TX = UPC_TX
        m_Dto.Cost_NR = Cost_NR
        m_Dto.Selling_Price_NR = Selling_Price_NR
        m_Dto.VendorPartNo = VendorPartNo
        m_Dto.Case_Qty_NR = Case_Qty_NR
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Store_Catalog_ID = Store_Catalog_ID
        m_Dto.Store_Catalog_Name = Store_Catalog_Name

        ' Runs once m_Dto holds the new, filled instance.
        GetChildDtos()

        Return m_Dto
    End Function

#End Region

    ''' <summary>
    ''' The copy gets a new GUID, so it is a separate entity from this one. It does not copy
    ''' IsDeleted, ParentList, the Original values, ParentCatalogPrice or AddedToMasterCol. Its
    ''' fields are set through the setters after the parameterless constructor runs.
    ''' </summary>
    Public Function GetClone() As V_HQPriceComparisonReport

        Return New V_HQPriceComparisonReport() With {.DtoGUID = System.Guid.NewGuid _
                                         , .Item_ID = Item_ID _
                                         , .Name_TX = Name_TX _
                                         , .PLU_TX = PLU_TX _
                                         , .UPC_TX = UPC_TX _
                                         , .Cost_NR = Cost_NR _
                                         , .Selling_Price_NR = Selling_Price_NR _
                                         , .VendorPartNo = VendorPartNo _
                                         , .Case_Qty_NR = Case_Qty_NR _
                                         , .Vendor_ID = Vendor_ID _
                                         , .Store_Catalog_ID = Store_Catalog_ID _
                                         , .Store_Catalog_Name = Store_Catalog_Name}

    End Function


End Class
