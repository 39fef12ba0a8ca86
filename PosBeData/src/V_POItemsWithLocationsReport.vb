' Holds one row of a report on purchase-order items with their locations, as ten values kept in
' three parallel sets: the current values, an Old set and an Org set. BeginEdit copies the current
' values into the Old set and CancelEdit copies them back. AcceptChanges copies them into the Org
' set, which the Original properties expose. LoadDataFromDto fills the row from a dto through the
' property setters and then normally accepts the values, while GetDto builds a new dto from the
' current state. Each setter calls NotifyPropertyChanged only when the value really changes, and
' two read-only properties format the quantities for display.
Imports PosCommon
Imports GalriVik


Public Class V_POItemsWithLocationsReport
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Copied to and from the dto by LoadDataFromDto and GetDto. GetClone gives the copy a newly
    ''' generated value, so a clone never shares the source's identifier.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the dto most recently loaded or built. GetDto replaces it with a new instance on every
    ''' call, so nothing written into an earlier dto carries over.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_POItemsWithLocationsReport

    Private m_PO_ID As Nullable(Of Decimal)
    Private m_Ref_PO_Sts_CD As String
    Private m_Location_TX As String
    Private m_UPC As String
    Private m_Item_Desc_TX As String
    Private m_Qty_NR As Nullable(Of Decimal)
    Private m_Case_NR As Nullable(Of Decimal)
    Private m_Inventory_Qty_NR As Nullable(Of Decimal)
    Private m_Comments_TX As String
    Private m_Location_Order_Nr As Nullable(Of Decimal)

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session. CancelEdit copies it back into the
    ''' current fields.
    ''' </summary>
    Private m_OldPO_ID As Nullable(Of Decimal)
    Private m_OldRef_PO_Sts_CD As String
    Private m_OldLocation_TX As String
    Private m_OldUPC As String
    Private m_OldItem_Desc_TX As String
    Private m_OldQty_NR As Nullable(Of Decimal)
    Private m_OldCase_NR As Nullable(Of Decimal)
    Private m_OldInventory_Qty_NR As Nullable(Of Decimal)
    Private m_OldComments_TX As String
    Private m_OldLocation_Order_Nr As Nullable(Of Decimal)

    ''' <summary>
    ''' Baseline set by AcceptChanges and read through the Original properties. All of these stay
    ''' Nothing until AcceptChanges has run at least once.
    ''' </summary>
    Private m_OrgPO_ID As Nullable(Of Decimal)
    Private m_OrgRef_PO_Sts_CD As String
    Private m_OrgLocation_TX As String
    Private m_OrgUPC As String
    Private m_OrgItem_Desc_TX As String
    Private m_OrgQty_NR As Nullable(Of Decimal)
    Private m_OrgCase_NR As Nullable(Of Decimal)
    Private m_OrgInventory_Qty_NR As Nullable(Of Decimal)
    Private m_OrgComments_TX As String
    Private m_OrgLocation_Order_Nr As Nullable(Of Decimal)

    ''' <summary>
    ''' Declared Friend so the collection can set it directly. CancelEdit uses it to take a new,
    ''' cancelled row back out of its list.
    ''' </summary>
    Friend m_ParentList As PosBeData.V_POItemsWithLocationsReportCollection


    Public ReadOnly Property QtyWithLabel As String
        Get

            ' A null case count counts as zero, which sends the label to the each branch. Eaches
            ' are shown only when there is no whole case count.
            Dim qty As Decimal = If(Me.Case_NR.HasValue, Me.Case_NR.Value, 0D)
            Dim eachQty As Decimal = If(Me.Qty_NR.HasValue, Me.Qty_NR.Value, 0D)

            Dim str As String = ""

            ' Convert.ToInt32 rounds to the nearest integer, so the test passes only for whole
            ' case counts. For example, Case_NR 3 gives "3 cs.", but Case_NR 2.5 converts to 2 and
            ' is not equal, so Qty_NR 10.456 gives "10.46 ea.". A case count outside the Int32
            ' range makes Convert.ToInt32 throw OverflowException.
            If qty <> 0D AndAlso qty = Convert.ToInt32(qty) Then
                str = Math.Round(qty, 0).ToString() + " cs."
            Else
                str = Math.Round(eachQty, 2).ToString() + " ea."
            End If

            Return str

        End Get
    End Property

    ''' <summary>
    ''' Returns InventoryQty for display. Whole numbers show without decimals (e.g., "6"), 
    ''' non-whole numbers show with two decimals (e.g., "5.75").
    ''' </summary>
    Public ReadOnly Property InventoryQtyDisplay As String
        Get
            ' A null inventory quantity displays as "0".
            Dim invQty As Decimal = Me.Inventory_Qty_NR.GetValueOrDefault()
            ' The "0.00" format rounds the fraction, so 5.756 shows "5.76". A negative fraction
            ' such as -2.5 has a floor of -3, so it takes the two-decimal branch and shows
            ' "-2.50".
            If invQty = Math.Floor(invQty) Then
                Return invQty.ToString("0")
            Else
                Return invQty.ToString("0.00")
            End If
        End Get
    End Property

    ''' <summary>
    ''' GetClone builds its copy with this constructor and then fills the values through the
    ''' property setters.
    ''' </summary>
    Public Sub New()
        Me.LoadNew()
    End Sub


    ''' <summary>
    ''' Writes straight to the backing fields, so no change notifications are raised. The Old and
    ''' Org sets stay empty until BeginEdit or AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nPO_ID As Nullable(Of Decimal), _
                   ByVal nRef_PO_Sts_CD As String, _
                   ByVal nLocation_TX As String, _
                   ByVal nUPC As String, _
                   ByVal nItem_Desc_TX As String, _
                   ByVal nQty_NR As Nullable(Of Decimal), _
                   ByVal nCase_NR As Nullable(Of Decimal), _
                   ByVal nInventory_Qty_NR As Nullable(Of Decimal), _
                   ByVal nComments_TX As String, _
                   ByVal nLocation_Order_Nr As Nullable(Of Decimal))

        Me.m_PO_ID = nPO_ID
        Me.m_Ref_PO_Sts_CD = nRef_PO_Sts_CD
        Me.m_Location_TX = nLocation_TX
        Me.m_UPC = nUPC
        Me.m_Item_Desc_TX = nItem_Desc_TX
        Me.m_Qty_NR = nQty_NR
        Me.m_Case_NR = nCase_NR
        Me.m_Inventory_Qty_NR = nInventory_Qty_NR
        Me.m_Comments_TX = nComments_TX
        Me.m_Location_Order_Nr = nLocation_Order_Nr
    End Sub

    Public Property ParentList() As PosBeData.V_POItemsWithLocationsReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As PosBeData.V_POItemsWithLocationsReportCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' The current values become the new baseline for the Original properties before the base class
    ''' finishes accepting.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        Me.m_OrgPO_ID = Me.m_PO_ID
        Me.m_OrgRef_PO_Sts_CD = Me.m_Ref_PO_Sts_CD
        Me.m_OrgLocation_TX = Me.m_Location_TX
        Me.m_OrgUPC = Me.m_UPC
        Me.m_OrgItem_Desc_TX = Me.m_Item_Desc_TX
        Me.m_OrgQty_NR = Me.m_Qty_NR
        Me.m_OrgCase_NR = Me.m_Case_NR
        Me.m_OrgInventory_Qty_NR = Me.m_Inventory_Qty_NR
        Me.m_OrgComments_TX = Me.m_Comments_TX
        Me.m_OrgLocation_Order_Nr = Me.m_Location_Order_Nr
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The guard means only the first call of an edit session takes the snapshot. Repeated
    ''' BeginEdit calls cannot overwrite the values that CancelEdit will restore.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not Me.m_Editing Then
            Me.m_OldPO_ID = Me.m_PO_ID
            Me.m_OldRef_PO_Sts_CD = Me.m_Ref_PO_Sts_CD
            Me.m_OldLocation_TX = Me.m_Location_TX
            Me.m_OldUPC = Me.m_UPC
            Me.m_OldItem_Desc_TX = Me.m_Item_Desc_TX
            Me.m_OldQty_NR = Me.m_Qty_NR
            Me.m_OldCase_NR = Me.m_Case_NR
            Me.m_OldInventory_Qty_NR = Me.m_Inventory_Qty_NR
            Me.m_OldComments_TX = Me.m_Comments_TX
            Me.m_OldLocation_Order_Nr = Me.m_Location_Order_Nr
        End If
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Values are restored only while an edit is open. The removal of a new object below runs
    ''' whether or not an edit was open.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            Me.m_PO_ID = Me.m_OldPO_ID
            Me.m_Ref_PO_Sts_CD = Me.m_OldRef_PO_Sts_CD
            Me.m_Location_TX = Me.m_OldLocation_TX
            Me.m_UPC = Me.m_OldUPC
            Me.m_Item_Desc_TX = Me.m_OldItem_Desc_TX
            Me.m_Qty_NR = Me.m_OldQty_NR
            Me.m_Case_NR = Me.m_OldCase_NR
            Me.m_Inventory_Qty_NR = Me.m_OldInventory_Qty_NR
            Me.m_Comments_TX = Me.m_OldComments_TX
            Me.m_Location_Order_Nr = Me.m_OldLocation_Order_Nr
        End If
        ' The DirectCast succeeds only if the parent list type derives from Collection(Of
        ' V_POItemsWithLocationsReport). Remove returns False and changes nothing when the row is
        ' not in the list.
        If Me.m_NewObject AndAlso Not Me.m_ParentList Is Nothing Then
            DirectCast(Me.m_ParentList, System.Collections.ObjectModel.Collection(Of V_POItemsWithLocationsReport)).Remove(Me)
        End If
        Me.m_Editing = False
    End Sub

    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the value and notifies in three cases: null to a value, a value to null,
    ''' or one value to a different one. Setting the same value, or null over null, neither assigns
    ''' nor notifies. The other Nullable(Of Decimal) properties below follow this same rule.
    ''' </summary>
    Public Property PO_ID() As Nullable(Of Decimal)
        Get
            If Not Me.m_PO_ID.HasValue Then
                Return Nothing
            End If
            Return Me.m_PO_ID.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not Me.m_PO_ID.HasValue Then
                Me.m_PO_ID = value
                Me.NotifyPropertyChanged("PO_ID")
            ElseIf Me.m_PO_ID.HasValue And Not value.HasValue Then
                Me.m_PO_ID = value
                Me.NotifyPropertyChanged("PO_ID")
            ElseIf value.HasValue AndAlso Me.m_PO_ID.HasValue AndAlso value.Equals(Me.m_PO_ID) = False Then
                Me.m_PO_ID = value
                Me.NotifyPropertyChanged("PO_ID")
            End If
        End Set
    End Property

    Public Property Ref_PO_Sts_CD() As String
        Get
            Return Me.m_Ref_PO_Sts_CD
        End Get
        Set(ByVal value As String)
            ' Null and empty strings count as equal, so assigning "" over Nothing leaves the field
            ' as Nothing and raises nothing. Non-empty values are compared with String.Equals,
            ' which is case-sensitive, so changing "a" to "A" does notify.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Ref_PO_Sts_CD) Then
                Me.m_Ref_PO_Sts_CD = value
                Me.NotifyPropertyChanged("Ref_PO_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(Me.m_Ref_PO_Sts_CD) And String.IsNullOrEmpty(value) Then
                Me.m_Ref_PO_Sts_CD = value
                Me.NotifyPropertyChanged("Ref_PO_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Ref_PO_Sts_CD) AndAlso value.Equals(Me.m_Ref_PO_Sts_CD) = False Then
                Me.m_Ref_PO_Sts_CD = value
                Me.NotifyPropertyChanged("Ref_PO_Sts_CD")
            End If
        End Set
    End Property

    Public Property Location_TX() As String
        Get
            Return Me.m_Location_TX
        End Get
        Set(ByVal value As String)
            ' Follows the same null-or-empty rule as Ref_PO_Sts_CD, so clearing the location to
            ' either null or "" raises one notification only when there was text before.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Location_TX) Then
                Me.m_Location_TX = value
                Me.NotifyPropertyChanged("Location_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Location_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Location_TX = value
                Me.NotifyPropertyChanged("Location_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Location_TX) AndAlso value.Equals(Me.m_Location_TX) = False Then
                Me.m_Location_TX = value
                Me.NotifyPropertyChanged("Location_TX")
            End If
        End Set
    End Property

    Public Property UPC() As String
        Get
            Return Me.m_UPC
        End Get
        Set(ByVal value As String)
            ' Same comparison rule as the other strings: a UPC that differs only in letter case
            ' still counts as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_UPC) Then
                Me.m_UPC = value
                Me.NotifyPropertyChanged("UPC")
            ElseIf Not String.IsNullOrEmpty(Me.m_UPC) And String.IsNullOrEmpty(value) Then
                Me.m_UPC = value
                Me.NotifyPropertyChanged("UPC")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_UPC) AndAlso value.Equals(Me.m_UPC) = False Then
                Me.m_UPC = value
                Me.NotifyPropertyChanged("UPC")
            End If
        End Set
    End Property

    Public Property Item_Desc_TX() As String
        Get
            Return Me.m_Item_Desc_TX
        End Get
        Set(ByVal value As String)
            ' Same null-or-empty rule. An empty description never replaces a null one, so its
            ' stored form depends on which value arrived first.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Item_Desc_TX) Then
                Me.m_Item_Desc_TX = value
                Me.NotifyPropertyChanged("Item_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Item_Desc_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Item_Desc_TX = value
                Me.NotifyPropertyChanged("Item_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Item_Desc_TX) AndAlso value.Equals(Me.m_Item_Desc_TX) = False Then
                Me.m_Item_Desc_TX = value
                Me.NotifyPropertyChanged("Item_Desc_TX")
            End If
        End Set
    End Property

    Public Property Qty_NR() As Nullable(Of Decimal)
        Get
            If Not Me.m_Qty_NR.HasValue Then
                Return Nothing
            End If
            Return Me.m_Qty_NR.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Only the name "Qty_NR" is raised here, so anything bound to QtyWithLabel is not told
            ' when this value changes.
            If value.HasValue And Not Me.m_Qty_NR.HasValue Then
                Me.m_Qty_NR = value
                Me.NotifyPropertyChanged("Qty_NR")
            ElseIf Me.m_Qty_NR.HasValue And Not value.HasValue Then
                Me.m_Qty_NR = value
                Me.NotifyPropertyChanged("Qty_NR")
            ElseIf value.HasValue AndAlso Me.m_Qty_NR.HasValue AndAlso value.Equals(Me.m_Qty_NR) = False Then
                Me.m_Qty_NR = value
                Me.NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property

    Public Property Case_NR() As Nullable(Of Decimal)
        Get
            If Not Me.m_Case_NR.HasValue Then
                Return Nothing
            End If
            Return Me.m_Case_NR.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Changing the case count can switch QtyWithLabel between the case and each forms, but
            ' only "Case_NR" is announced.
            If value.HasValue And Not Me.m_Case_NR.HasValue Then
                Me.m_Case_NR = value
                Me.NotifyPropertyChanged("Case_NR")
            ElseIf Me.m_Case_NR.HasValue And Not value.HasValue Then
                Me.m_Case_NR = value
                Me.NotifyPropertyChanged("Case_NR")
            ElseIf value.HasValue AndAlso Me.m_Case_NR.HasValue AndAlso value.Equals(Me.m_Case_NR) = False Then
                Me.m_Case_NR = value
                Me.NotifyPropertyChanged("Case_NR")
            End If
        End Set
    End Property

    Public Property Inventory_Qty_NR() As Nullable(Of Decimal)
        Get
            If Not Me.m_Inventory_Qty_NR.HasValue Then
                Return Nothing
            End If
            Return Me.m_Inventory_Qty_NR.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Only "Inventory_Qty_NR" is raised, not InventoryQtyDisplay, which is computed from
            ' this value.
            If value.HasValue And Not Me.m_Inventory_Qty_NR.HasValue Then
                Me.m_Inventory_Qty_NR = value
                Me.NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf Me.m_Inventory_Qty_NR.HasValue And Not value.HasValue Then
                Me.m_Inventory_Qty_NR = value
                Me.NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf value.HasValue AndAlso Me.m_Inventory_Qty_NR.HasValue AndAlso value.Equals(Me.m_Inventory_Qty_NR) = False Then
                Me.m_Inventory_Qty_NR = value
                Me.NotifyPropertyChanged("Inventory_Qty_NR")
            End If
        End Set
    End Property

    Public Property Comments_TX() As String
        Get
            Return Me.m_Comments_TX
        End Get
        Set(ByVal value As String)
            ' Same null-or-empty rule as the other strings. Comments are compared exactly, so a
            ' difference in whitespace alone also counts as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Comments_TX) Then
                Me.m_Comments_TX = value
                Me.NotifyPropertyChanged("Comments_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Comments_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Comments_TX = value
                Me.NotifyPropertyChanged("Comments_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Comments_TX) AndAlso value.Equals(Me.m_Comments_TX) = False Then
                Me.m_Comments_TX = value
                Me.NotifyPropertyChanged("Comments_TX")
            End If
        End Set
    End Property

    Public Property Location_Order_Nr() As Nullable(Of Decimal)
        Get
            If Not Me.m_Location_Order_Nr.HasValue Then
                Return Nothing
            End If
            Return Me.m_Location_Order_Nr.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Same three-case rule as PO_ID. Setting the same order number twice raises nothing.
            If value.HasValue And Not Me.m_Location_Order_Nr.HasValue Then
                Me.m_Location_Order_Nr = value
                Me.NotifyPropertyChanged("Location_Order_Nr")
            ElseIf Me.m_Location_Order_Nr.HasValue And Not value.HasValue Then
                Me.m_Location_Order_Nr = value
                Me.NotifyPropertyChanged("Location_Order_Nr")
            ElseIf value.HasValue AndAlso Me.m_Location_Order_Nr.HasValue AndAlso value.Equals(Me.m_Location_Order_Nr) = False Then
                Me.m_Location_Order_Nr = value
                Me.NotifyPropertyChanged("Location_Order_Nr")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Returns the baseline captured by the last AcceptChanges, or Nothing if it has never run. The
    ''' other Original properties below behave the same way.
    ''' </summary>
    Public ReadOnly Property OriginalPO_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgPO_ID
        End Get
    End Property

    Public ReadOnly Property OriginalRef_PO_Sts_CD() As String
        Get
            Return Me.m_OrgRef_PO_Sts_CD
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_TX() As String
        Get
            Return Me.m_OrgLocation_TX
        End Get
    End Property

    Public ReadOnly Property OriginalUPC() As String
        Get
            Return Me.m_OrgUPC
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Desc_TX() As String
        Get
            Return Me.m_OrgItem_Desc_TX
        End Get
    End Property

    Public ReadOnly Property OriginalQty_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgQty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCase_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgCase_NR
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_Qty_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgInventory_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalComments_TX() As String
        Get
            Return Me.m_OrgComments_TX
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_Order_Nr() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgLocation_Order_Nr
        End Get
    End Property


    ''' <summary>
    ''' Always Nothing, so this row supplies no primary key value to the base class.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Loads the dto and then accepts it, so the loaded values become the Original baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_POItemsWithLocationsReport)
        Me.LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoV_POItemsWithLocationsReport, ByVal Accept As Boolean)
        ' Values go through the property setters rather than the fields, so the equal-value and
        ' null-or-empty rules apply. For example, an empty dto string over a field that is already
        ' Nothing leaves the field as Nothing.
        Me.StartDataLoad()

        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.PO_ID = dto.PO_ID
        Me.Ref_PO_Sts_CD = dto.Ref_PO_Sts_CD
        Me.Location_TX = dto.Location_TX
        Me.UPC = dto.UPC
        Me.Item_Desc_TX = dto.Item_Desc_TX
        Me.Qty_NR = dto.Qty_NR
        Me.Case_NR = dto.Case_NR
        Me.Inventory_Qty_NR = dto.Inventory_Qty_NR
        Me.Comments_TX = dto.Comments_TX
        Me.Location_Order_Nr = dto.Location_Order_Nr

        Me.EndDataLoad()
        ' When Accept is False, the Org set keeps its earlier baseline, and the newly loaded
        ' values stay different from the Original properties.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Runs after the optional AcceptChanges, whether or not the load was accepted.
        Me.LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Every call builds a new dto, so the flags below start from their defaults.
    ''' </summary>
    Public Function GetDto() As dtoV_POItemsWithLocationsReport
        Me.m_Dto = New dtoV_POItemsWithLocationsReport
        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted

        ' IsInserted takes priority over HasChanges, so an inserted row's dto carries only the
        ' IsInserted flag, even if the row was edited afterwards.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            Me.m_Dto.HasChanges = True
        End If

        Me.m_Dto.PO_ID = Me.PO_ID
        Me.m_Dto.Ref_PO_Sts_CD = Me.Ref_PO_Sts_CD
        Me.m_Dto.Location_TX = Me.Location_TX
        Me.m_Dto.UPC = Me.UPC
        Me.m_Dto.Item_Desc_TX = Me.Item_Desc_TX
        Me.m_Dto.Qty_NR = Me.Qty_NR
        Me.m_Dto.Case_NR = Me.Case_NR
        Me.m_Dto.Inventory_Qty_NR = Me.Inventory_Qty_NR
        Me.m_Dto.Comments_TX = Me.Comments_TX
        Me.m_Dto.Location_Order_Nr = Me.Location_Order_Nr
        ' GetChildDtos runs after the scalar values are copied and before the dto is returned.
        Me.GetChildDtos()
        Return Me.m_Dto
    End Function

    ' Function to create a copy of this object 

    Public Function GetClone() As V_POItemsWithLocationsReport
        ' The clone takes the current values only, not the Old or Org sets, IsDeleted or
        ' ParentList. Because it is filled through the setters, its notifications fire while the
        ' initializer runs.
        Return New V_POItemsWithLocationsReport() With { _
               .DtoGUID = System.Guid.NewGuid(), _
               .PO_ID = Me.PO_ID, _
               .Ref_PO_Sts_CD = Me.Ref_PO_Sts_CD, _
               .Location_TX = Me.Location_TX, _
               .UPC = Me.UPC, _
               .Item_Desc_TX = Me.Item_Desc_TX, _
               .Qty_NR = Me.Qty_NR, _
               .Case_NR = Me.Case_NR, _
               .Inventory_Qty_NR = Me.Inventory_Qty_NR, _
               .Comments_TX = Me.Comments_TX, _
               .Location_Order_Nr = Me.Location_Order_Nr}
    End Function

End Class
