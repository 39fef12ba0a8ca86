' Wraps one inventory activity record (quantities in and out, cost, date, names and IDs) as an
' editable business object on top of BaseBizDataObject. Data enters through LoadDataFromDto and
' leaves through GetDto. In between, the setters report real changes through
' NotifyPropertyChanged. Three sets of backing fields coexist: the current values, an edit
' snapshot (Old) that BeginEdit takes and CancelEdit restores, and an accepted snapshot (Org) that
' AcceptChanges takes and the Original* properties expose. RunningTotal and ExtCost sit outside
' all three snapshots and the DTO.
Imports GalriVik
Imports PosCommon

Partial Public Class V_ItemInventoryActivity
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Plain value holder that belongs to no snapshot. BeginEdit, CancelEdit, AcceptChanges, GetDto
    ''' and GetClone all ignore it, so any caller that sets it keeps it on this instance only.
    ''' </summary>
    Private m_RunningTotal As Decimal
    Public Property RunningTotal() As Decimal
        Get
            Return m_RunningTotal
        End Get
        Set(ByVal value As Decimal)
            m_RunningTotal = value
        End Set
    End Property

    ''' <summary>
    ''' Extended cost, taken as one positive quantity times the cost. Qty_IN_NR wins when positive.
    ''' Otherwise Qty_Out_NR is used when positive, and otherwise the quantity is 0. Example: in 5,
    ''' out 3, cost 2.5 gives 5 * 2.5 = 12.5. In Nothing, out 4, cost Nothing gives 4 * 0 = 0.
    ''' </summary>
    Public ReadOnly Property ExtCost As Decimal
        Get
            Dim vQty As Decimal = 0
            ' A Nothing quantity makes this comparison Nothing, which If treats as False, so null
            ' and zero or negative values fall through alike.
            If Qty_IN_NR > 0 Then
                vQty = Qty_IN_NR
            ElseIf Qty_Out_NR > 0 Then
                vQty = Qty_Out_NR
            End If

            Dim vCost As Decimal = 0
            ' A missing cost counts as 0, so ExtCost is 0 rather than Nothing.
            If Cost_NR IsNot Nothing Then vCost = Cost_NR
            Return vQty * vCost
        End Get
    End Property

    Public Sub New()
        ' The parameterless path runs LoadNew. The field-by-field constructor below does not.
        LoadNew()
    End Sub
    ''' <summary>
    ''' Writes straight to the backing fields and skips the setters, so no change notifications
    ''' fire. The Org and Old snapshots stay empty until AcceptChanges or BeginEdit runs.
    ''' </summary>
    Public Sub New( _
        ByVal nQty_IN_NR As System.Nullable(Of Decimal), _
        ByVal nQty_Out_NR As System.Nullable(Of Decimal), _
        ByVal nCost_NR As System.Nullable(Of Decimal), _
        ByVal nActivity_DT As System.Nullable(Of DateTime), _
        ByVal nDescription_TX As String, _
        ByVal nAction_Type As String, _
        ByVal nWarehouse_Name_TX As String, _
        ByVal nLocation_Name_TX As String, _
        ByVal nItem_ID As System.Nullable(Of Decimal), _
        ByVal nWarehouse_ID As System.Nullable(Of Decimal), _
        ByVal nTable_ID As System.Nullable(Of Decimal), _
        ByVal nTable_CD As String)

        m_Qty_IN_NR = nQty_IN_NR
        m_Qty_Out_NR = nQty_Out_NR
        m_Cost_NR = nCost_NR
        m_Activity_DT = nActivity_DT
        m_Description_TX = nDescription_TX
        m_Action_Type = nAction_Type
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Location_Name_TX = nLocation_Name_TX
        m_Item_ID = nItem_ID
        m_Warehouse_ID = nWarehouse_ID
        m_Table_ID = nTable_ID
        m_Table_CD = nTable_CD
    End Sub
    ''' <summary>
    ''' Friend, so collection code in the same assembly can set it directly. CancelEdit uses it to
    ''' drop a new object from its list.
    ''' </summary>
    Friend m_ParentList As V_ItemInventoryActivityCollection

    Public Property ParentList() As V_ItemInventoryActivityCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_ItemInventoryActivityCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Records the current values as the accepted baseline read by the Original* properties. The
    ''' baseline holds until the next AcceptChanges. It is separate from the BeginEdit snapshot, so
    ''' cancelling an edit never touches it. The fields are copied before the base call runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgQty_IN_NR = m_Qty_IN_NR
        m_OrgQty_Out_NR = m_Qty_Out_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgActivity_DT = m_Activity_DT
        m_OrgDescription_TX = m_Description_TX
        m_OrgAction_Type = m_Action_Type
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgLocation_Name_TX = m_Location_Name_TX
        m_OrgItem_ID = m_Item_ID
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgTable_ID = m_Table_ID
        m_OrgTable_CD = m_Table_CD
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Takes the edit snapshot only when no edit is open. A second BeginEdit without an End or
    ''' Cancel keeps the first snapshot, so a later CancelEdit rolls back to the state before the
    ''' outermost BeginEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing = False Then
            m_OldQty_IN_NR = m_Qty_IN_NR
            m_OldQty_Out_NR = m_Qty_Out_NR
            m_OldCost_NR = m_Cost_NR
            m_OldActivity_DT = m_Activity_DT
            m_OldDescription_TX = m_Description_TX
            m_OldAction_Type = m_Action_Type
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldLocation_Name_TX = m_Location_Name_TX
            m_OldItem_ID = m_Item_ID
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldTable_ID = m_Table_ID
            m_OldTable_CD = m_Table_CD
        End If
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Restores the snapshot by writing the backing fields directly, so bound listeners get no
    ''' change notifications for the rollback.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            m_Qty_IN_NR = m_OldQty_IN_NR
            m_Qty_Out_NR = m_OldQty_Out_NR
            m_Cost_NR = m_OldCost_NR
            m_Activity_DT = m_OldActivity_DT
            m_Description_TX = m_OldDescription_TX
            m_Action_Type = m_OldAction_Type
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Location_Name_TX = m_OldLocation_Name_TX
            m_Item_ID = m_OldItem_ID
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Table_ID = m_OldTable_ID
            m_Table_CD = m_OldTable_CD
        End If

        ' Runs whether or not an edit was open. A new object that has a parent list is removed
        ' from that list on any CancelEdit.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Identity that travels with the DTO. LoadDataFromDto copies it in and GetDto copies it out.
    ''' GetClone assigns a fresh one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Last DTO this object loaded from or built. GetDto replaces it with a new instance on each
    ''' call.
    ''' </summary>
    Private m_Dto As dtoV_ItemInventoryActivity
    Private m_Qty_IN_NR As System.Nullable(Of Decimal)
    Private m_Qty_Out_NR As System.Nullable(Of Decimal)
    Private m_Cost_NR As System.Nullable(Of Decimal)
    Private m_Activity_DT As System.Nullable(Of DateTime)
    Private m_Description_TX As String
    Private m_Action_Type As String
    Private m_Warehouse_Name_TX As String
    Private m_Location_Name_TX As String
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_Table_ID As System.Nullable(Of Decimal)
    Private m_Table_CD As String
    ''' <summary>
    ''' Edit snapshot written only by BeginEdit and read only by CancelEdit.
    ''' </summary>
    Private m_OldQty_IN_NR As System.Nullable(Of Decimal)
    Private m_OldQty_Out_NR As System.Nullable(Of Decimal)
    Private m_OldCost_NR As System.Nullable(Of Decimal)
    Private m_OldActivity_DT As System.Nullable(Of DateTime)
    Private m_OldDescription_TX As String
    Private m_OldAction_Type As String
    Private m_OldWarehouse_Name_TX As String
    Private m_OldLocation_Name_TX As String
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OldTable_ID As System.Nullable(Of Decimal)
    Private m_OldTable_CD As String

    ''' <summary>
    ''' The getter returns the same value as the field: Nothing when there is no value, otherwise
    ''' the wrapped Decimal.
    ''' </summary>
    Public Property Qty_IN_NR() As System.Nullable(Of Decimal)
        Get
	If m_Qty_IN_NR Is Nothing Then
		Return Nothing
	Else
		Return m_Qty_IN_NR.Value
	End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
	' Assigns and notifies only on a real change: null to value, value to null, or one value to a
	' different one. Setting the same value, or Nothing over Nothing, does nothing. Each nullable
	' setter below follows the same three cases.
	If value IsNot Nothing And m_Qty_IN_NR Is Nothing Then
		m_Qty_IN_NR = value
		NotifyPropertyChanged("Qty_IN_NR")
	ElseIf m_Qty_IN_NR IsNot Nothing And value Is Nothing Then
		m_Qty_IN_NR = value
		NotifyPropertyChanged("Qty_IN_NR")
	ElseIf value IsNot Nothing AndAlso m_Qty_IN_NR IsNot Nothing AndAlso Not value.Equals(m_Qty_IN_NR) Then
		m_Qty_IN_NR = value
		NotifyPropertyChanged("Qty_IN_NR")
	End If
        End Set
    End Property

    Public Property Qty_Out_NR() As System.Nullable(Of Decimal)
        Get
	If m_Qty_Out_NR Is Nothing Then
		Return Nothing
	Else
		Return m_Qty_Out_NR.Value
	End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
	If value IsNot Nothing And m_Qty_Out_NR Is Nothing Then
		m_Qty_Out_NR = value
		NotifyPropertyChanged("Qty_Out_NR")
	ElseIf m_Qty_Out_NR IsNot Nothing And value Is Nothing Then
		m_Qty_Out_NR = value
		NotifyPropertyChanged("Qty_Out_NR")
	ElseIf value IsNot Nothing AndAlso m_Qty_Out_NR IsNot Nothing AndAlso Not value.Equals(m_Qty_Out_NR) Then
		m_Qty_Out_NR = value
		NotifyPropertyChanged("Qty_Out_NR")
	End If
        End Set
    End Property

    Public Property Cost_NR() As System.Nullable(Of Decimal)
        Get
	If m_Cost_NR Is Nothing Then
		Return Nothing
	Else
		Return m_Cost_NR.Value
	End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
	If value IsNot Nothing And m_Cost_NR Is Nothing Then
		m_Cost_NR = value
		NotifyPropertyChanged("Cost_NR")
	ElseIf m_Cost_NR IsNot Nothing And value Is Nothing Then
		m_Cost_NR = value
		NotifyPropertyChanged("Cost_NR")
	ElseIf value IsNot Nothing AndAlso m_Cost_NR IsNot Nothing AndAlso Not value.Equals(m_Cost_NR) Then
		m_Cost_NR = value
		NotifyPropertyChanged("Cost_NR")
	End If
        End Set
    End Property

    Public Property Activity_DT() As System.Nullable(Of DateTime)
        Get
	If m_Activity_DT Is Nothing Then
		Return Nothing
	Else
		Return m_Activity_DT.Value
	End If
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
	If value IsNot Nothing And m_Activity_DT Is Nothing Then
		m_Activity_DT = value
		NotifyPropertyChanged("Activity_DT")
	ElseIf m_Activity_DT IsNot Nothing And value Is Nothing Then
		m_Activity_DT = value
		NotifyPropertyChanged("Activity_DT")
	ElseIf value IsNot Nothing AndAlso m_Activity_DT IsNot Nothing AndAlso Not value.Equals(m_Activity_DT) Then
		m_Activity_DT = value
		NotifyPropertyChanged("Activity_DT")
	End If
        End Set
    End Property

    ''' <summary>
    ''' The string setters treat Nothing and the empty string as the same state.
    ''' </summary>
    Public Property Description_TX() As String
        Get
            Return m_Description_TX
        End Get
        Set(ByVal value As String)
	' Assigning "" over Nothing, or Nothing over "", matches no branch. The field keeps its old
	' form and no notification fires. Any non-empty value replaces an empty one and notifies.
	If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Description_TX) Then
		m_Description_TX = value
		NotifyPropertyChanged("Description_TX")
	ElseIf Not String.IsNullOrEmpty(m_Description_TX) And String.IsNullOrEmpty(value) Then
		m_Description_TX = value
		NotifyPropertyChanged("Description_TX")
	ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Description_TX) AndAlso Not value.Equals(m_Description_TX) Then
		m_Description_TX = value
		NotifyPropertyChanged("Description_TX")
	End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same empty-equals-null rule and ordinal comparison as Description_TX.
    ''' </summary>
    Public Property Action_Type() As String
        Get
            Return m_Action_Type
        End Get
        Set(ByVal value As String)
	If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Action_Type) Then
		m_Action_Type = value
		NotifyPropertyChanged("Action_Type")
	ElseIf Not String.IsNullOrEmpty(m_Action_Type) And String.IsNullOrEmpty(value) Then
		m_Action_Type = value
		NotifyPropertyChanged("Action_Type")
	ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Action_Type) AndAlso Not value.Equals(m_Action_Type) Then
		m_Action_Type = value
		NotifyPropertyChanged("Action_Type")
	End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same three-case string rule. Clearing to "" or Nothing from a non-empty name
    ''' notifies once.
    ''' </summary>
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
	If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
		m_Warehouse_Name_TX = value
		NotifyPropertyChanged("Warehouse_Name_TX")
	ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(value) Then
		m_Warehouse_Name_TX = value
		NotifyPropertyChanged("Warehouse_Name_TX")
	ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso Not value.Equals(m_Warehouse_Name_TX) Then
		m_Warehouse_Name_TX = value
		NotifyPropertyChanged("Warehouse_Name_TX")
	End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same three-case string rule as the other text properties.
    ''' </summary>
    Public Property Location_Name_TX() As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal value As String)
	If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Location_Name_TX) Then
		m_Location_Name_TX = value
		NotifyPropertyChanged("Location_Name_TX")
	ElseIf Not String.IsNullOrEmpty(m_Location_Name_TX) And String.IsNullOrEmpty(value) Then
		m_Location_Name_TX = value
		NotifyPropertyChanged("Location_Name_TX")
	ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Location_Name_TX) AndAlso Not value.Equals(m_Location_Name_TX) Then
		m_Location_Name_TX = value
		NotifyPropertyChanged("Location_Name_TX")
	End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same three-case nullable rule as Qty_IN_NR.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
	If m_Item_ID Is Nothing Then
		Return Nothing
	Else
		Return m_Item_ID.Value
	End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
	If value IsNot Nothing And m_Item_ID Is Nothing Then
		m_Item_ID = value
		NotifyPropertyChanged("Item_ID")
	ElseIf m_Item_ID IsNot Nothing And value Is Nothing Then
		m_Item_ID = value
		NotifyPropertyChanged("Item_ID")
	ElseIf value IsNot Nothing AndAlso m_Item_ID IsNot Nothing AndAlso Not value.Equals(m_Item_ID) Then
		m_Item_ID = value
		NotifyPropertyChanged("Item_ID")
	End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same three-case nullable rule. Writing the current ID again raises no notification.
    ''' </summary>
    Public Property Warehouse_ID() As System.Nullable(Of Decimal)
        Get
	If m_Warehouse_ID Is Nothing Then
		Return Nothing
	Else
		Return m_Warehouse_ID.Value
	End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
	If value IsNot Nothing And m_Warehouse_ID Is Nothing Then
		m_Warehouse_ID = value
		NotifyPropertyChanged("Warehouse_ID")
	ElseIf m_Warehouse_ID IsNot Nothing And value Is Nothing Then
		m_Warehouse_ID = value
		NotifyPropertyChanged("Warehouse_ID")
	ElseIf value IsNot Nothing AndAlso m_Warehouse_ID IsNot Nothing AndAlso Not value.Equals(m_Warehouse_ID) Then
		m_Warehouse_ID = value
		NotifyPropertyChanged("Warehouse_ID")
	End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same three-case nullable rule as the other IDs.
    ''' </summary>
    Public Property Table_ID() As System.Nullable(Of Decimal)
        Get
	If m_Table_ID Is Nothing Then
		Return Nothing
	Else
		Return m_Table_ID.Value
	End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
	If value IsNot Nothing And m_Table_ID Is Nothing Then
		m_Table_ID = value
		NotifyPropertyChanged("Table_ID")
	ElseIf m_Table_ID IsNot Nothing And value Is Nothing Then
		m_Table_ID = value
		NotifyPropertyChanged("Table_ID")
	ElseIf value IsNot Nothing AndAlso m_Table_ID IsNot Nothing AndAlso Not value.Equals(m_Table_ID) Then
		m_Table_ID = value
		NotifyPropertyChanged("Table_ID")
	End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same three-case string rule as the other text properties.
    ''' </summary>
    Public Property Table_CD() As String
        Get
            Return m_Table_CD
        End Get
        Set(ByVal value As String)
	If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Table_CD) Then
		m_Table_CD = value
		NotifyPropertyChanged("Table_CD")
	ElseIf Not String.IsNullOrEmpty(m_Table_CD) And String.IsNullOrEmpty(value) Then
		m_Table_CD = value
		NotifyPropertyChanged("Table_CD")
	ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Table_CD) AndAlso Not value.Equals(m_Table_CD) Then
		m_Table_CD = value
		NotifyPropertyChanged("Table_CD")
	End If
        End Set
    End Property

    ''' <summary>
    ''' Accepted baseline. AcceptChanges writes it, and the Original* properties below are its only
    ''' readers here.
    ''' </summary>
    Private m_OrgQty_IN_NR As System.Nullable(Of Decimal)
    Private m_OrgQty_Out_NR As System.Nullable(Of Decimal)
    Private m_OrgCost_NR As System.Nullable(Of Decimal)
    Private m_OrgActivity_DT As System.Nullable(Of DateTime)
    Private m_OrgDescription_TX As String
    Private m_OrgAction_Type As String
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgLocation_Name_TX As String
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OrgTable_ID As System.Nullable(Of Decimal)
    Private m_OrgTable_CD As String

    ''' <summary>
    ''' Until AcceptChanges first runs, this and every other Original* property return Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalQty_IN_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgQty_IN_NR
        End Get
    End Property

    Public ReadOnly Property OriginalQty_Out_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgQty_Out_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCost_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCost_NR
        End Get
    End Property

    Public ReadOnly Property OriginalActivity_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgActivity_DT
        End Get
    End Property

    Public ReadOnly Property OriginalDescription_TX() As String
        Get
            Return m_OrgDescription_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAction_Type() As String
        Get
            Return m_OrgAction_Type
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_Name_TX() As String
        Get
            Return m_OrgLocation_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTable_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgTable_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTable_CD() As String
        Get
            Return m_OrgTable_CD
        End Get
    End Property

    ''' <summary>
    ''' The object exposes no key value: PkId always returns Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_ItemInventoryActivity)
        ' Loads and accepts in one step, so the Original* properties match the DTO afterward.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values pass through the property setters, between StartDataLoad and EndDataLoad. So the
    ''' change-only rules apply. A DTO holding Nothing clears a field that has a value, but a DTO
    ''' holding "" leaves a Nothing string as Nothing.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_ItemInventoryActivity, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Qty_IN_NR = dto.Qty_IN_NR
        Me.Qty_Out_NR = dto.Qty_Out_NR
        Me.Cost_NR = dto.Cost_NR
        Me.Activity_DT = dto.Activity_DT
        Me.Description_TX = dto.Description_TX
        Me.Action_Type = dto.Action_Type
        Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
        Me.Location_Name_TX = dto.Location_Name_TX
        Me.Item_ID = dto.Item_ID
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.Table_ID = dto.Table_ID
        Me.Table_CD = dto.Table_CD
        EndDataLoad()
        ' With Accept False, the loaded values are not copied into the Org fields, and the
        ' Original* properties keep their earlier baseline.
        If Accept Then AcceptChanges()
        ' Runs after the accept step, so it sees the accepted state when Accept is True.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on each call, so the caller never gets the instance that was loaded
    ''' earlier.
    ''' </summary>
    Public Function GetDto() As dtoV_ItemInventoryActivity
        m_Dto = New dtoV_ItemInventoryActivity
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' The two flags are exclusive. An inserted object sets only IsInserted, even when
        ' HasChanges is also true. HasChanges is set only for objects that are not inserted.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Qty_IN_NR = Me.Qty_IN_NR
        m_Dto.Qty_Out_NR = Me.Qty_Out_NR
        m_Dto.Cost_NR = Me.Cost_NR
        m_Dto.Activity_DT = Me.Activity_DT
        m_Dto.Description_TX = Me.Description_TX
        m_Dto.Action_Type = Me.Action_Type
        m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
        m_Dto.Location_Name_TX = Me.Location_Name_TX
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Warehouse_ID = Me.Warehouse_ID
        m_Dto.Table_ID = Me.Table_ID
        m_Dto.Table_CD = Me.Table_CD
        ' Runs after the scalar fields are filled and before the DTO is returned, with m_Dto
        ' already pointing at this new DTO.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the twelve data fields into a fresh object built by the parameterless constructor,
    ''' and gives it a new DtoGUID so it is not taken for the source. IsDeleted, RunningTotal,
    ''' ParentList and both snapshots are not copied. The copy goes through the setters, so it
    ''' raises change notifications on the new object.
    ''' </summary>
    Public Function GetClone() As V_ItemInventoryActivity
        Dim newCopy As New V_ItemInventoryActivity
        newCopy.DtoGUID = System.Guid.NewGuid()
        newCopy.Qty_IN_NR = Me.Qty_IN_NR
        newCopy.Qty_Out_NR = Me.Qty_Out_NR
        newCopy.Cost_NR = Me.Cost_NR
        newCopy.Activity_DT = Me.Activity_DT
        newCopy.Description_TX = Me.Description_TX
        newCopy.Action_Type = Me.Action_Type
        newCopy.Warehouse_Name_TX = Me.Warehouse_Name_TX
        newCopy.Location_Name_TX = Me.Location_Name_TX
        newCopy.Item_ID = Me.Item_ID
        newCopy.Warehouse_ID = Me.Warehouse_ID
        newCopy.Table_ID = Me.Table_ID
        newCopy.Table_CD = Me.Table_CD
        Return newCopy
    End Function
End Class
