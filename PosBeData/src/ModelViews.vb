' Two partial business objects, V_TabletItemTotal and V_Tax, each hold one row as nullable fields
' and copy it to and from a matching dto class. Every data field is kept three times: the live
' value, an Old copy taken by BeginEdit and restored by CancelEdit, and an Org copy set by
' AcceptChanges and exposed through the Original properties. LoadDataFromDto pushes dto values
' through the property setters between StartDataLoad and EndDataLoad, then normally accepts them.
' GetDto builds a fresh dto from the getters plus insert and change flags. Setters raise
' NotifyPropertyChanged only when the stored value differs, with Nothing and empty string treated
' as equal for strings.
Imports GalriVik
Imports PosCommon

Partial Public Class V_TabletItemTotal
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Copied as is between this object and its dto in LoadDataFromDto and GetDto; GetClone does
    ''' not copy it.
    ''' </summary>
    Private m_DtoGUID As Guid


    ''' <summary>
    ''' Holds the last dto loaded or built; GetDto replaces it with a new instance on every call.
    ''' </summary>
    Private m_Dto As dtoV_TabletItemTotal

    Private m_Item_ID As Nullable(Of Decimal)

    Private m_Activ_YN As String

    Private m_Last_Ordered_Qty_NR As Nullable(Of Decimal)

    Private m_Mod_DT As Nullable(Of Date)

    Private m_PO_DT As Nullable(Of Date)

    Private m_Sales_History_NR As Nullable(Of Decimal)

    Private m_Histrory_Days_Setting_NR As String

    ''' <summary>
    ''' Old fields hold the snapshot from the first BeginEdit of an edit session and are read back
    ''' only by CancelEdit.
    ''' </summary>
    Private m_OldItem_ID As Nullable(Of Decimal)

    Private m_OldActiv_YN As String

    Private m_OldLast_Ordered_Qty_NR As Nullable(Of Decimal)

    Private m_OldMod_DT As Nullable(Of Date)

    Private m_OldPO_DT As Nullable(Of Date)

    Private m_OldSales_History_NR As Nullable(Of Decimal)

    Private m_OldHistrory_Days_Setting_NR As String

    ''' <summary>
    ''' Org fields hold the baseline from the last AcceptChanges and back the read-only Original
    ''' properties; the parameterized constructor leaves them unset.
    ''' </summary>
    Private m_OrgItem_ID As Nullable(Of Decimal)

    Private m_OrgActiv_YN As String

    Private m_OrgLast_Ordered_Qty_NR As Nullable(Of Decimal)

    Private m_OrgMod_DT As Nullable(Of Date)

    Private m_OrgPO_DT As Nullable(Of Date)

    Private m_OrgSales_History_NR As Nullable(Of Decimal)

    Private m_OrgHistrory_Days_Setting_NR As String

    ''' <summary>
    ''' Friend so the owning collection can set it directly; CancelEdit uses it to remove a new
    ''' object whose edit is cancelled.
    ''' </summary>
    Friend m_ParentList As V_TabletItemTotalCollection

    ''' <summary>
    ''' GetClone relies on this constructor, so a clone goes through the inherited LoadNew before
    ''' its values are assigned.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, so no NotifyPropertyChanged fires, LoadNew is not called and the
    ''' Original properties return Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(nItem_ID As Nullable(Of Decimal), nActiv_YN As String, nLast_Ordered_Qty_NR As Nullable(Of Decimal), nMod_DT As Nullable(Of Date), nPO_DT As Nullable(Of Date), nSales_History_NR As Nullable(Of Decimal), nHistrory_Days_Setting_NR As String)

        m_Item_ID = nItem_ID
        m_Activ_YN = nActiv_YN
        m_Last_Ordered_Qty_NR = nLast_Ordered_Qty_NR
        m_Mod_DT = nMod_DT
        m_PO_DT = nPO_DT
        m_Sales_History_NR = nSales_History_NR
        m_Histrory_Days_Setting_NR = nHistrory_Days_Setting_NR

    End Sub

    Public Property ParentList As V_TabletItemTotalCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_TabletItemTotalCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the live values into the Org fields before the base call, so after a load or save
    ''' each OriginalX equals X until the next change.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgActiv_YN = m_Activ_YN
        m_OrgLast_Ordered_Qty_NR = m_Last_Ordered_Qty_NR
        m_OrgMod_DT = m_Mod_DT
        m_OrgPO_DT = m_PO_DT
        m_OrgSales_History_NR = m_Sales_History_NR
        m_OrgHistrory_Days_Setting_NR = m_Histrory_Days_Setting_NR

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The guard stops a nested BeginEdit from overwriting the snapshot: BeginEdit, set Item_ID
    ''' from 5 to 7, BeginEdit again, CancelEdit, and Item_ID is back to 5.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldItem_ID = m_Item_ID
            m_OldActiv_YN = m_Activ_YN
            m_OldLast_Ordered_Qty_NR = m_Last_Ordered_Qty_NR
            m_OldMod_DT = m_Mod_DT
            m_OldPO_DT = m_PO_DT
            m_OldSales_History_NR = m_Sales_History_NR
            m_OldHistrory_Days_Setting_NR = m_Histrory_Days_Setting_NR
        End If

        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores by writing the fields directly, bypassing the setters, so listeners get no change
    ''' notification for the rollback.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Item_ID = m_OldItem_ID
            m_Activ_YN = m_OldActiv_YN
            m_Last_Ordered_Qty_NR = m_OldLast_Ordered_Qty_NR
            m_Mod_DT = m_OldMod_DT
            m_PO_DT = m_OldPO_DT
            m_Sales_History_NR = m_OldSales_History_NR
            m_Histrory_Days_Setting_NR = m_OldHistrory_Days_Setting_NR
        End If

        ' Runs whether or not an edit was open: a new object that is cancelled is taken out of its
        ' parent collection.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If

        m_Editing = False
    End Sub

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Item_ID As Nullable(Of Decimal)
        Get
            ' Both branches return the stored nullable unchanged; an unset field comes back as
            ' Nothing.
            If Not m_Item_ID.HasValue Then
                Return (Nothing)
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The three branches cover set-from-empty, clear-to-empty and
            ' value-to-different-value; the same value in means no assignment and no event.
            ' Decimal equality is by value, so writing 5.00 over 5.0 is ignored and the stored
            ' scale stays 5.0.
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If

        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' Nothing and empty string count as the same here: writing "" over Nothing, or Nothing
            ' over "", neither stores nor notifies, so the field keeps whichever of the two it
            ' held. Non-empty values compare case-sensitively, so "y" written over "Y" notifies.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If

        End Set
    End Property

    Public Property Last_Ordered_Qty_NR As Nullable(Of Decimal)
        Get
            If Not m_Last_Ordered_Qty_NR.HasValue Then
                Return (Nothing)
            Else
                Return m_Last_Ordered_Qty_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Same three-way rule as Item_ID: Nothing to 3 notifies, 3 to Nothing notifies, 3 to
            ' 3.0 does nothing.
            If value.HasValue And Not m_Last_Ordered_Qty_NR.HasValue Then
                m_Last_Ordered_Qty_NR = value
                NotifyPropertyChanged("Last_Ordered_Qty_NR")
            ElseIf m_Last_Ordered_Qty_NR.HasValue And Not value.HasValue Then
                m_Last_Ordered_Qty_NR = value
                NotifyPropertyChanged("Last_Ordered_Qty_NR")
            ElseIf value.HasValue AndAlso m_Last_Ordered_Qty_NR.HasValue AndAlso Not value.Equals(m_Last_Ordered_Qty_NR) Then
                m_Last_Ordered_Qty_NR = value
                NotifyPropertyChanged("Last_Ordered_Qty_NR")
            End If

        End Set
    End Property

    Public Property Mod_DT As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return (Nothing)
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Date equality compares ticks only, so the same clock value with a different
            ' DateTimeKind counts as unchanged and no event is raised.
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If

        End Set
    End Property

    Public Property PO_DT As Nullable(Of Date)
        Get
            If Not m_PO_DT.HasValue Then
                Return (Nothing)
            Else
                Return m_PO_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Same rule as Mod_DT, including the DateTimeKind case.
            If value.HasValue And Not m_PO_DT.HasValue Then
                m_PO_DT = value
                NotifyPropertyChanged("PO_DT")
            ElseIf m_PO_DT.HasValue And Not value.HasValue Then
                m_PO_DT = value
                NotifyPropertyChanged("PO_DT")
            ElseIf value.HasValue AndAlso m_PO_DT.HasValue AndAlso Not value.Equals(m_PO_DT) Then
                m_PO_DT = value
                NotifyPropertyChanged("PO_DT")
            End If

        End Set
    End Property

    Public Property Sales_History_NR As Nullable(Of Decimal)
        Get
            If Not m_Sales_History_NR.HasValue Then
                Return (Nothing)
            Else
                Return m_Sales_History_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Same rule as Item_ID; a value that is equal by amount keeps the old stored scale.
            If value.HasValue And Not m_Sales_History_NR.HasValue Then
                m_Sales_History_NR = value
                NotifyPropertyChanged("Sales_History_NR")
            ElseIf m_Sales_History_NR.HasValue And Not value.HasValue Then
                m_Sales_History_NR = value
                NotifyPropertyChanged("Sales_History_NR")
            ElseIf value.HasValue AndAlso m_Sales_History_NR.HasValue AndAlso Not value.Equals(m_Sales_History_NR) Then
                m_Sales_History_NR = value
                NotifyPropertyChanged("Sales_History_NR")
            End If

        End Set
    End Property

    Public Property Histrory_Days_Setting_NR As String
        Get
            Return m_Histrory_Days_Setting_NR
        End Get
        Set(ByVal value As String)
            ' Same rule as Activ_YN: switching between Nothing and "" is ignored, other
            ' differences compare case-sensitively.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Histrory_Days_Setting_NR) Then
                m_Histrory_Days_Setting_NR = value
                NotifyPropertyChanged("Histrory_Days_Setting_NR")
            ElseIf Not String.IsNullOrEmpty(m_Histrory_Days_Setting_NR) And String.IsNullOrEmpty(value) Then
                m_Histrory_Days_Setting_NR = value
                NotifyPropertyChanged("Histrory_Days_Setting_NR")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Histrory_Days_Setting_NR) AndAlso Not value.Equals(m_Histrory_Days_Setting_NR) Then
                m_Histrory_Days_Setting_NR = value
                NotifyPropertyChanged("Histrory_Days_Setting_NR")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Returns the Org snapshot, not the live value; comparing the two shows what changed since the
    ''' last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property


    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property


    Public ReadOnly Property OriginalLast_Ordered_Qty_NR As Nullable(Of Decimal)
        Get
            Return m_OrgLast_Ordered_Qty_NR
        End Get
    End Property


    Public ReadOnly Property OriginalMod_DT As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property


    Public ReadOnly Property OriginalPO_DT As Nullable(Of Date)
        Get
            Return m_OrgPO_DT
        End Get
    End Property


    Public ReadOnly Property OriginalSales_History_NR As Nullable(Of Decimal)
        Get
            Return m_OrgSales_History_NR
        End Get
    End Property


    Public ReadOnly Property OriginalHistrory_Days_Setting_NR As String
        Get
            Return m_OrgHistrory_Days_Setting_NR
        End Get
    End Property

    ''' <summary>
    ''' Always Nothing for this class, unlike V_Tax, which keys on Sale_ID.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing
        End Get
    End Property

    Public Sub LoadDataFromDto(dto As dtoV_TabletItemTotal)
        ' Loads and accepts in one step, so the Original values match the dto afterwards.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(dto As dtoV_TabletItemTotal, Accept As Boolean)
        ' Values go through the setters between StartDataLoad and EndDataLoad, and AcceptChanges
        ' comes after EndDataLoad. Because the string setters ignore Nothing-to-empty switches,
        ' reloading an existing object can leave "" where the dto holds Nothing.
        StartDataLoad()

        m_Dto = dto

        DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Item_ID = dto.Item_ID
        Activ_YN = dto.Activ_YN
        Last_Ordered_Qty_NR = dto.Last_Ordered_Qty_NR
        Mod_DT = dto.Mod_DT
        PO_DT = dto.PO_DT
        Sales_History_NR = dto.Sales_History_NR
        Histrory_Days_Setting_NR = dto.Histrory_Days_Setting_NR

        EndDataLoad()

        ' Passing False keeps the previous Original values, so the loaded values read as changes
        ' against that older baseline.
        If Accept Then
            AcceptChanges()
        End If

        ' Runs last, after the values and the Org baseline are in place.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_TabletItemTotal
        ' A new dto is built on every call and stored in m_Dto. IsInserted wins over HasChanges:
        ' an inserted object sends IsInserted True and leaves HasChanges at the dto's default.
        m_Dto = New dtoV_TabletItemTotal
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        m_Dto.Item_ID = Item_ID
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Last_Ordered_Qty_NR = Last_Ordered_Qty_NR
        m_Dto.Mod_DT = Mod_DT
        m_Dto.PO_DT = PO_DT
        m_Dto.Sales_History_NR = Sales_History_NR
        m_Dto.Histrory_Days_Setting_NR = Histrory_Days_Setting_NR

        ' Called only after m_Dto holds the new dto with all its values set.
        GetChildDtos()

        Return m_Dto
    End Function

    Public Function GetClone() As V_TabletItemTotal
        ' Builds through the parameterless constructor and the setters, so only the seven data
        ' values are copied; DtoGUID, IsDeleted, the Original values and ParentList are not.
        Return New V_TabletItemTotal With
        {
            .Item_ID = Item_ID,
            .Activ_YN = Activ_YN,
            .Last_Ordered_Qty_NR = Last_Ordered_Qty_NR,
            .Mod_DT = Mod_DT,
            .PO_DT = PO_DT,
            .Sales_History_NR = Sales_History_NR,
            .Histrory_Days_Setting_NR = Histrory_Days_Setting_NR
        }
    End Function

End Class
Partial Public Class V_Tax
    Inherits BaseBizDataObject

    Private m_DtoGUID As Guid


    ''' <summary>
    ''' Last dto loaded or built; GetDto overwrites it with a new instance on every call.
    ''' </summary>
    Private m_Dto As dtoV_Tax

    Private m_Sale_ID As Nullable(Of Decimal)

    Private m_TaxTotal As Nullable(Of Decimal)

    Private m_OldSale_ID As Nullable(Of Decimal)

    Private m_OldTaxTotal As Nullable(Of Decimal)

    Private m_OrgSale_ID As Nullable(Of Decimal)

    Private m_OrgTaxTotal As Nullable(Of Decimal)

    ''' <summary>
    ''' Set by the owning collection; CancelEdit removes a cancelled new object through it.
    ''' </summary>
    Friend m_ParentList As V_TaxCollection

    Public Sub New()
        LoadNew()
    End Sub

    Public Sub New(nSale_ID As Nullable(Of Decimal), nTaxTotal As Nullable(Of Decimal))

        ' Direct field writes: no events, no LoadNew, and OriginalSale_ID and OriginalTaxTotal
        ' stay Nothing until AcceptChanges.
        m_Sale_ID = nSale_ID
        m_TaxTotal = nTaxTotal

    End Sub

    Public Property ParentList As V_TaxCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_TaxCollection)
            m_ParentList = value
        End Set
    End Property

    Public Overrides Sub AcceptChanges()
        ' Sets the baseline read by OriginalSale_ID and OriginalTaxTotal before the base class
        ' finishes accepting.
        m_OrgSale_ID = m_Sale_ID
        m_OrgTaxTotal = m_TaxTotal

        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of a session takes the snapshot, so repeated calls do not move
        ' the rollback point.
        If Not m_Editing Then
            m_OldSale_ID = m_Sale_ID
            m_OldTaxTotal = m_TaxTotal
        End If

        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Restores the fields directly, raising no property events.
        If m_Editing Then
            m_Sale_ID = m_OldSale_ID
            m_TaxTotal = m_OldTaxTotal
        End If

        ' Removal happens even without an open edit, as long as the object is new and has a parent
        ' list.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If

        m_Editing = False
    End Sub

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Sale_ID As Nullable(Of Decimal)
        Get
            If Not m_Sale_ID.HasValue Then
                Return (Nothing)
            Else
                Return m_Sale_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Example: Sale_ID 12 set to 12.0 is equal by value, so nothing happens; set to
            ' Nothing it is cleared and notifies.
            If value.HasValue And Not m_Sale_ID.HasValue Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf m_Sale_ID.HasValue And Not value.HasValue Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf value.HasValue AndAlso m_Sale_ID.HasValue AndAlso Not value.Equals(m_Sale_ID) Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            End If

        End Set
    End Property

    Public Property TaxTotal As Nullable(Of Decimal)
        Get
            If Not m_TaxTotal.HasValue Then
                Return (Nothing)
            Else
                Return m_TaxTotal.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Same rule for TaxTotal: 12.50 written over 12.5 is ignored and the stored 12.5 is
            ' kept.
            If value.HasValue And Not m_TaxTotal.HasValue Then
                m_TaxTotal = value
                NotifyPropertyChanged("TaxTotal")
            ElseIf m_TaxTotal.HasValue And Not value.HasValue Then
                m_TaxTotal = value
                NotifyPropertyChanged("TaxTotal")
            ElseIf value.HasValue AndAlso m_TaxTotal.HasValue AndAlso Not value.Equals(m_TaxTotal) Then
                m_TaxTotal = value
                NotifyPropertyChanged("TaxTotal")
            End If

        End Set
    End Property

    ''' <summary>
    ''' The Org value from the last AcceptChanges, not the current Sale_ID.
    ''' </summary>
    Public ReadOnly Property OriginalSale_ID As Nullable(Of Decimal)
        Get
            Return m_OrgSale_ID
        End Get
    End Property


    Public ReadOnly Property OriginalTaxTotal As Nullable(Of Decimal)
        Get
            Return m_OrgTaxTotal
        End Get
    End Property

    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Returns the nullable Sale_ID, so a row without a sale id has Nothing as its key.
            Return Sale_ID
        End Get
    End Property


    Public Sub LoadDataFromDto(dto As dtoV_Tax)
        ' Loads and accepts, leaving the Original values equal to the dto.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(dto As dtoV_Tax, Accept As Boolean)
        ' Setters run between StartDataLoad and EndDataLoad; AcceptChanges follows only when
        ' Accept is True.
        StartDataLoad()

        m_Dto = dto

        DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Sale_ID = dto.Sale_ID
        TaxTotal = dto.TaxTotal

        EndDataLoad()

        If Accept Then
            AcceptChanges()
        End If

        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_Tax
        ' IsInserted takes priority over HasChanges, matching the rule in
        ' V_TabletItemTotal.GetDto.
        m_Dto = New dtoV_Tax
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        m_Dto.Sale_ID = Sale_ID
        m_Dto.TaxTotal = TaxTotal

        ' Runs after m_Dto is filled, so it sees the complete new dto.
        GetChildDtos()

        Return m_Dto
    End Function

    Public Function GetClone() As V_Tax
        ' Copies Sale_ID and TaxTotal through the setters only; DtoGUID, IsDeleted and the
        ' Original values are not carried over.
        Return New V_Tax With
        {
            .Sale_ID = Sale_ID,
            .TaxTotal = TaxTotal
        }
    End Function

End Class
