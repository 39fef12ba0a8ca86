' Holds one inventory count detail record as a change-tracking business object with three copies
' of every field: current values, an edit snapshot and an accepted snapshot. Data usually arrives
' from a dtoTabletInventoryCountDtl through LoadDataFromDto, is changed through properties that
' raise a change notification only when a value really changes, and leaves again through GetDto as
' a freshly built DTO. BeginEdit and CancelEdit give one level of undo over the edit snapshot,
' while AcceptChanges promotes the current values into the accepted snapshot read by the Original*
' properties. Call LoadDataFromDto with Accept True, or AcceptChanges, before relying on the
' Original* values, since until then they are Nothing.
Imports GalriVik
Imports PosCommon

Public Class TabletInventoryCountDtl
    Inherits BaseBizDataObject
#Region "Declarations"
    ''' <summary>
    ''' Pairs this object with its DTO; GetDto copies it out, LoadDataFromDto copies it in, and
    ''' GetClone gives the copy a new one. It is not part of the edit or accepted snapshots, so
    ''' CancelEdit never restores it.
    ''' </summary>
    Dim m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last DTO seen: the one passed to LoadDataFromDto, or the new one built by GetDto, which
    ''' replaces it on every call.
    ''' </summary>
    Dim m_Dto As dtoTabletInventoryCountDtl
    ''' <summary>
    ''' Current values, read and written through the public properties; the constructor that takes
    ''' fields sets them directly without notifications.
    ''' </summary>
    Dim m_Inventory_Count_Dtl_ID As Nullable(Of Decimal)
    Dim m_Inventory_Count_ID As Nullable(Of Decimal)
    Dim m_Item_ID As Nullable(Of Decimal)
    Dim m_Qty_NR As Nullable(Of Decimal)
    Dim m_Cost_NR As Nullable(Of Decimal)
    Dim m_Location_ID As Nullable(Of Decimal)
    Dim m_Creat_DT As Nullable(Of Date)
    ''' <summary>
    ''' String fields keep whatever was last accepted by their setters, so Nothing and an empty
    ''' string can both appear here and are treated as the same value when a new one is set.
    ''' </summary>
    Dim m_Creat_BY As String
    Dim m_Mod_DT As Nullable(Of Date)
    Dim m_Mod_BY As String
    Dim m_Activ_YN As String
    Dim m_Style_TX As String
    Dim m_Size_TX As String
    Dim m_Mfg_ID As Nullable(Of Decimal)
    Dim m_Color_ID As Nullable(Of Decimal)
    Dim m_Vendor_Name_TX As String
    Dim m_Color_Name_TX As String
    Dim m_ItemNum As String
    Dim m_Ref_Unit_CD As Nullable(Of Decimal)
    Dim m_Name_TX As String
    Dim m_Current_Inventory_NR As Nullable(Of Decimal)
    Dim m_Current_Inventory_DT As Nullable(Of Date)

    ''' <summary>
    ''' Kept as a string, unlike the decimal Inventory_Count_Dtl_ID, and tracked in all three
    ''' snapshots like every other field.
    ''' </summary>
    Dim m_Local_Inventory_Count_Dtl_ID As String

    ''' <summary>
    ''' Edit snapshot: filled by BeginEdit when no edit is open, and copied back into the current
    ''' fields by CancelEdit.
    ''' </summary>
    Dim m_OldInventory_Count_Dtl_ID As Nullable(Of Decimal)
    Dim m_OldInventory_Count_ID As Nullable(Of Decimal)
    Dim m_OldItem_ID As Nullable(Of Decimal)
    Dim m_OldQty_NR As Nullable(Of Decimal)
    Dim m_OldCost_NR As Nullable(Of Decimal)
    Dim m_OldLocation_ID As Nullable(Of Decimal)
    Dim m_OldCreat_DT As Nullable(Of Date)
    Dim m_OldCreat_BY As String
    Dim m_OldMod_DT As Nullable(Of Date)
    Dim m_OldMod_BY As String
    Dim m_OldActiv_YN As String
    Dim m_OldStyle_TX As String
    Dim m_OldSize_TX As String
    Dim m_OldMfg_ID As Nullable(Of Decimal)
    Dim m_OldColor_ID As Nullable(Of Decimal)
    Dim m_OldVendor_Name_TX As String
    Dim m_OldColor_Name_TX As String
    Dim m_OldItemNum As String
    Dim m_OldRef_Unit_CD As Nullable(Of Decimal)
    Dim m_OldName_TX As String
    Dim m_OldCurrent_Inventory_NR As Nullable(Of Decimal)
    Dim m_OldCurrent_Inventory_DT As Nullable(Of Date)
    Dim m_OldLocal_Inventory_Count_Dtl_ID As String

    ''' <summary>
    ''' Accepted snapshot: filled only by AcceptChanges and exposed read-only through the Original*
    ''' properties; Nothing for every field until AcceptChanges first runs.
    ''' </summary>
    Dim m_OrgInventory_Count_Dtl_ID As Nullable(Of Decimal)
    Dim m_OrgInventory_Count_ID As Nullable(Of Decimal)
    Dim m_OrgItem_ID As Nullable(Of Decimal)
    Dim m_OrgQty_NR As Nullable(Of Decimal)
    Dim m_OrgCost_NR As Nullable(Of Decimal)
    Dim m_OrgLocation_ID As Nullable(Of Decimal)
    Dim m_OrgCreat_DT As Nullable(Of Date)
    Dim m_OrgCreat_BY As String
    Dim m_OrgMod_DT As Nullable(Of Date)
    Dim m_OrgMod_BY As String
    Dim m_OrgActiv_YN As String
    Dim m_OrgStyle_TX As String
    Dim m_OrgSize_TX As String
    Dim m_OrgMfg_ID As Nullable(Of Decimal)
    Dim m_OrgColor_ID As Nullable(Of Decimal)
    Dim m_OrgVendor_Name_TX As String
    Dim m_OrgColor_Name_TX As String
    Dim m_OrgItemNum As String
    Dim m_OrgRef_Unit_CD As Nullable(Of Decimal)
    Dim m_OrgName_TX As String
    Dim m_OrgCurrent_Inventory_NR As Nullable(Of Decimal)
    Dim m_OrgCurrent_Inventory_DT As Nullable(Of Date)
    Dim m_OrgLocal_Inventory_Count_Dtl_ID As String
#End Region

#Region " New "

    ''' <summary>
    ''' Parameterless construction goes through LoadNew; GetClone uses this constructor, so every
    ''' clone starts the same way.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

#End Region

#Region " New From Fields "

    ''' <summary>
    ''' Builds the object straight from field values. Unlike the parameterless constructor it does
    ''' not call LoadNew, leaves DtoGUID unassigned and fills neither snapshot, so the Original*
    ''' properties return Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New( _
        ByVal nInventory_Count_Dtl_ID As Nullable(Of Decimal), _
        ByVal nInventory_Count_ID As Nullable(Of Decimal), _
        ByVal nItem_ID As Nullable(Of Decimal), _
        ByVal nQty_NR As Nullable(Of Decimal), _
        ByVal nCost_NR As Nullable(Of Decimal), _
        ByVal nLocation_ID As Nullable(Of Decimal), _
        ByVal nCreat_DT As Nullable(Of Date), _
        ByVal nCreat_BY As String, _
        ByVal nMod_DT As Nullable(Of Date), _
        ByVal nMod_BY As String, _
        ByVal nActiv_YN As String, _
        ByVal nStyle_TX As String, _
        ByVal nSize_TX As String, _
        ByVal nMfg_ID As Nullable(Of Decimal), _
        ByVal nColor_ID As Nullable(Of Decimal), _
        ByVal nVendor_Name_TX As String, _
        ByVal nColor_Name_TX As String, _
        ByVal nItemNum As String, _
        ByVal nRef_Unit_CD As Nullable(Of Decimal), _
        ByVal nName_TX As String, _
        ByVal nCurrent_Inventory_NR As Nullable(Of Decimal), _
        ByVal nCurrent_Inventory_DT As Nullable(Of Date), _
        ByVal nLocal_Inventory_Count_Dtl_ID As String _
    )
        ' Assigning the fields instead of the properties skips the equality checks and raises no
        ' change notifications.
        m_Inventory_Count_Dtl_ID = nInventory_Count_Dtl_ID
        m_Inventory_Count_ID = nInventory_Count_ID
        m_Item_ID = nItem_ID
        m_Qty_NR = nQty_NR
        m_Cost_NR = nCost_NR
        m_Location_ID = nLocation_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Mfg_ID = nMfg_ID
        m_Color_ID = nColor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Color_Name_TX = nColor_Name_TX
        m_ItemNum = nItemNum
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Name_TX = nName_TX
        m_Current_Inventory_NR = nCurrent_Inventory_NR
        m_Current_Inventory_DT = nCurrent_Inventory_DT
        m_Local_Inventory_Count_Dtl_ID = nLocal_Inventory_Count_Dtl_ID
    End Sub

#End Region

#Region " Transactions "

    ''' <summary>
    ''' Collection that holds this row; CancelEdit uses it to take a new, cancelled row back out.
    ''' Friend so the collection can set it directly.
    ''' </summary>
    Friend m_ParentList As TabletInventoryCountDtlCollection
    ''' <summary>
    ''' Plain pass-through to m_ParentList with no notification; Nothing means the row is not
    ''' attached to a list.
    ''' </summary>
    Property ParentList() As TabletInventoryCountDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As TabletInventoryCountDtlCollection)
            m_ParentList = Value
        End Set
    End Property
    ''' <summary>
    ''' Copies every current value into the Org fields, so afterwards each Original* property equals
    ''' its current property. DtoGUID and m_Dto are not copied.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgInventory_Count_Dtl_ID = m_Inventory_Count_Dtl_ID
        m_OrgInventory_Count_ID = m_Inventory_Count_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgQty_NR = m_Qty_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgLocation_ID = m_Location_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgColor_ID = m_Color_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgColor_Name_TX = m_Color_Name_TX
        m_OrgItemNum = m_ItemNum
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCurrent_Inventory_NR = m_Current_Inventory_NR
        m_OrgCurrent_Inventory_DT = m_Current_Inventory_DT
        m_OrgLocal_Inventory_Count_Dtl_ID = m_Local_Inventory_Count_Dtl_ID
        ' Runs after the Org fields are updated, so whatever the base class does on accept already
        ' sees the new originals.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Takes the snapshot only when no edit is open, so a second BeginEdit before CancelEdit keeps
    ''' the first snapshot; after editing Qty_NR from 3 to 7 and calling BeginEdit again, CancelEdit
    ''' still restores 3.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldInventory_Count_Dtl_ID = m_Inventory_Count_Dtl_ID
            m_OldInventory_Count_ID = m_Inventory_Count_ID
            m_OldItem_ID = m_Item_ID
            m_OldQty_NR = m_Qty_NR
            m_OldCost_NR = m_Cost_NR
            m_OldLocation_ID = m_Location_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldMfg_ID = m_Mfg_ID
            m_OldColor_ID = m_Color_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldColor_Name_TX = m_Color_Name_TX
            m_OldItemNum = m_ItemNum
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldName_TX = m_Name_TX
            m_OldCurrent_Inventory_NR = m_Current_Inventory_NR
            m_OldCurrent_Inventory_DT = m_Current_Inventory_DT
            m_OldLocal_Inventory_Count_Dtl_ID = m_Local_Inventory_Count_Dtl_ID
        End If
        ' Set on every call, including repeated ones, so the guard above stays closed until
        ' CancelEdit clears it.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls back to the snapshot taken by BeginEdit. The restore writes fields directly, so no
    ''' change notifications are raised for the values it puts back.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without an open edit there is no valid snapshot, so nothing is restored.
        If m_Editing Then
            m_Inventory_Count_Dtl_ID = m_OldInventory_Count_Dtl_ID
            m_Inventory_Count_ID = m_OldInventory_Count_ID
            m_Item_ID = m_OldItem_ID
            m_Qty_NR = m_OldQty_NR
            m_Cost_NR = m_OldCost_NR
            m_Location_ID = m_OldLocation_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Mfg_ID = m_OldMfg_ID
            m_Color_ID = m_OldColor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Color_Name_TX = m_OldColor_Name_TX
            m_ItemNum = m_OldItemNum
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Name_TX = m_OldName_TX
            m_Current_Inventory_NR = m_OldCurrent_Inventory_NR
            m_Current_Inventory_DT = m_OldCurrent_Inventory_DT
            m_Local_Inventory_Count_Dtl_ID = m_OldLocal_Inventory_Count_Dtl_ID
        End If
        ' Runs whether or not an edit was open: a row still flagged as new and attached to a list
        ' is taken out of that list on cancel.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Closes the edit so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub


#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Unlike the data properties this setter always assigns and never raises a change
    ''' notification.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Primary key of the row; PkId returns this value.
    ''' </summary>
    Public Property Inventory_Count_Dtl_ID() As Nullable(Of Decimal)
        Get
            Dim ReturnVal As Nullable(Of Decimal)
            ' Both branches return the stored value, so a field without a value comes back as
            ' Nothing and one with a value comes back unchanged.
            If Not m_Inventory_Count_Dtl_ID.HasValue Then
                ReturnVal = Nothing
            Else
                ReturnVal = m_Inventory_Count_Dtl_ID
            End If
            Return ReturnVal
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' The three branches cover the real changes: no value to a value, a value to no value,
            ' and one value to a different one. Nothing over Nothing matches no branch, so it
            ' neither assigns nor notifies.
            If Value.HasValue And Not m_Inventory_Count_Dtl_ID.HasValue Then
                m_Inventory_Count_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Count_Dtl_ID")
            ElseIf m_Inventory_Count_Dtl_ID.HasValue And Not Value.HasValue Then
                m_Inventory_Count_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Count_Dtl_ID")
            ElseIf Value.HasValue And m_Inventory_Count_Dtl_ID.HasValue Then
                ' Nullable Equals compares the held decimals, and decimal equality ignores scale:
                ' with 5.0 stored, setting 5.00 counts as equal, so the stored 5.0 is kept and no
                ' notification is raised.
                If Not Value.Equals(m_Inventory_Count_Dtl_ID) Then
                    m_Inventory_Count_Dtl_ID = Value
                    NotifyPropertyChanged("Inventory_Count_Dtl_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rules as Inventory_Count_Dtl_ID; the value is copied to and from the DTO
    ''' unchanged.
    ''' </summary>
    Public Property Inventory_Count_ID() As Nullable(Of Decimal)
        Get
            Dim ReturnVal As Nullable(Of Decimal)
            If Not m_Inventory_Count_ID.HasValue Then
                ReturnVal = Nothing
            Else
                ReturnVal = m_Inventory_Count_ID
            End If
            Return ReturnVal
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Inventory_Count_ID.HasValue Then
                m_Inventory_Count_ID = Value
                NotifyPropertyChanged("Inventory_Count_ID")
            ElseIf m_Inventory_Count_ID.HasValue And Not Value.HasValue Then
                m_Inventory_Count_ID = Value
                NotifyPropertyChanged("Inventory_Count_ID")
            ElseIf Value.HasValue And m_Inventory_Count_ID.HasValue Then
                If Not Value.Equals(m_Inventory_Count_ID) Then
                    m_Inventory_Count_ID = Value
                    NotifyPropertyChanged("Inventory_Count_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change rules; the item description fields below are set one by one and not
    ''' derived from this value.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Dim ReturnVal As Nullable(Of Decimal)
            If Not m_Item_ID.HasValue Then
                ReturnVal = Nothing
            Else
                ReturnVal = m_Item_ID
            End If
            Return ReturnVal
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue And m_Item_ID.HasValue Then
                If Not Value.Equals(m_Item_ID) Then
                    m_Item_ID = Value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' With 3 stored, setting 3 changes nothing and raises no notification, setting 4 stores 4 and
    ''' notifies, and setting Nothing clears the field and notifies.
    ''' </summary>
    Public Property Qty_NR() As Nullable(Of Decimal)
        Get
            Dim ReturnVal As Nullable(Of Decimal)
            If Not m_Qty_NR.HasValue Then
                ReturnVal = Nothing
            Else
                ReturnVal = m_Qty_NR
            End If
            Return ReturnVal
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' The combined tests use the non-short-circuit And, which is harmless here because
            ' HasValue can be read on an empty Nullable.
            If Value.HasValue And Not m_Qty_NR.HasValue Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf m_Qty_NR.HasValue And Not Value.HasValue Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Value.HasValue And m_Qty_NR.HasValue Then
                If Not Value.Equals(m_Qty_NR) Then
                    m_Qty_NR = Value
                    NotifyPropertyChanged("Qty_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as given; no rounding or sign check is applied.
    ''' </summary>
    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            Dim ReturnVal As Nullable(Of Decimal)
            If Not m_Cost_NR.HasValue Then
                ReturnVal = Nothing
            Else
                ReturnVal = m_Cost_NR
            End If
            Return ReturnVal
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Cost_NR.HasValue Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf m_Cost_NR.HasValue And Not Value.HasValue Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Value.HasValue And m_Cost_NR.HasValue Then
                If Not Value.Equals(m_Cost_NR) Then
                    m_Cost_NR = Value
                    NotifyPropertyChanged("Cost_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change rules as the other decimal properties.
    ''' </summary>
    Public Property Location_ID() As Nullable(Of Decimal)
        Get
            Dim ReturnVal As Nullable(Of Decimal)
            If Not m_Location_ID.HasValue Then
                ReturnVal = Nothing
            Else
                ReturnVal = m_Location_ID
            End If
            Return ReturnVal
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Location_ID.HasValue Then
                m_Location_ID = Value
                NotifyPropertyChanged("Location_ID")
            ElseIf m_Location_ID.HasValue And Not Value.HasValue Then
                m_Location_ID = Value
                NotifyPropertyChanged("Location_ID")
            ElseIf Value.HasValue And m_Location_ID.HasValue Then
                If Not Value.Equals(m_Location_ID) Then
                    m_Location_ID = Value
                    NotifyPropertyChanged("Location_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date equality compares the tick counts of the two values, so a value that differs by any
    ''' fraction of a second counts as a change.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Dim ReturnVal As Nullable(Of Date)
            If Not m_Creat_DT.HasValue Then
                ReturnVal = Nothing
            Else
                ReturnVal = m_Creat_DT
            End If
            Return ReturnVal
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue And m_Creat_DT.HasValue Then
                If Not Value.Equals(m_Creat_DT) Then
                    m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null and empty strings are treated as the same value: with Nothing stored, setting an empty
    ''' string matches no branch, so the field stays Nothing and no notification is raised; with "a"
    ''' stored, setting an empty string stores it and notifies.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' String.IsNullOrEmpty accepts Nothing, so neither side needs a separate null check
            ' before these tests.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Creat_BY) Then
                ' Value.Equals is reached only when Value is not empty and compares ordinally and
                ' case-sensitively, so changing "abc" to "ABC" stores the new text and notifies.
                If Not Value.Equals(m_Creat_BY) Then
                    m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same date change rules as Creat_DT.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Dim ReturnVal As Nullable(Of Date)
            If Not m_Mod_DT.HasValue Then
                ReturnVal = Nothing
            Else
                ReturnVal = m_Mod_DT
            End If
            Return ReturnVal
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue And m_Mod_DT.HasValue Then
                If Not Value.Equals(m_Mod_DT) Then
                    m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string change rules as Creat_BY.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Mod_BY) Then
                If Not Value.Equals(m_Mod_BY) Then
                    m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any string is accepted; the setter does not restrict it to particular values.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Activ_YN) Then
                If Not Value.Equals(m_Activ_YN) Then
                    m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string change rules as Creat_BY; a value that differs only in letter case counts as a
    ''' change.
    ''' </summary>
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Style_TX) Then
                If Not Value.Equals(m_Style_TX) Then
                    m_Style_TX = Value
                    NotifyPropertyChanged("Style_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string change rules as Creat_BY.
    ''' </summary>
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Size_TX) Then
                If Not Value.Equals(m_Size_TX) Then
                    m_Size_TX = Value
                    NotifyPropertyChanged("Size_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change rules as the other decimal properties.
    ''' </summary>
    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            Dim ReturnVal As Nullable(Of Decimal)
            If Not m_Mfg_ID.HasValue Then
                ReturnVal = Nothing
            Else
                ReturnVal = m_Mfg_ID
            End If
            Return ReturnVal
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Mfg_ID.HasValue Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue And Not Value.HasValue Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf Value.HasValue And m_Mfg_ID.HasValue Then
                If Not Value.Equals(m_Mfg_ID) Then
                    m_Mfg_ID = Value
                    NotifyPropertyChanged("Mfg_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Set independently of Color_Name_TX; nothing here keeps the two in step.
    ''' </summary>
    Public Property Color_ID() As Nullable(Of Decimal)
        Get
            Dim ReturnVal As Nullable(Of Decimal)
            If Not m_Color_ID.HasValue Then
                ReturnVal = Nothing
            Else
                ReturnVal = m_Color_ID
            End If
            Return ReturnVal
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Color_ID.HasValue Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf m_Color_ID.HasValue And Not Value.HasValue Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf Value.HasValue And m_Color_ID.HasValue Then
                If Not Value.Equals(m_Color_ID) Then
                    m_Color_ID = Value
                    NotifyPropertyChanged("Color_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string change rules as Creat_BY.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                If Not Value.Equals(m_Vendor_Name_TX) Then
                    m_Vendor_Name_TX = Value
                    NotifyPropertyChanged("Vendor_Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string change rules as Creat_BY.
    ''' </summary>
    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Color_Name_TX) Then
                m_Color_Name_TX = Value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Color_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Color_Name_TX = Value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Color_Name_TX) Then
                If Not Value.Equals(m_Color_Name_TX) Then
                    m_Color_Name_TX = Value
                    NotifyPropertyChanged("Color_Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as text, separate from the decimal Item_ID; the same string change rules apply.
    ''' </summary>
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ItemNum) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(m_ItemNum) And String.IsNullOrEmpty(Value) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_ItemNum) Then
                If Not Value.Equals(m_ItemNum) Then
                    m_ItemNum = Value
                    NotifyPropertyChanged("ItemNum")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change rules as the other decimal properties.
    ''' </summary>
    Public Property Ref_Unit_CD() As Nullable(Of Decimal)
        Get
            Dim ReturnVal As Nullable(Of Decimal)
            If Not m_Ref_Unit_CD.HasValue Then
                ReturnVal = Nothing
            Else
                ReturnVal = m_Ref_Unit_CD
            End If
            Return ReturnVal
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Ref_Unit_CD.HasValue Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD.HasValue And Not Value.HasValue Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Value.HasValue And m_Ref_Unit_CD.HasValue Then
                If Not Value.Equals(m_Ref_Unit_CD) Then
                    m_Ref_Unit_CD = Value
                    NotifyPropertyChanged("Ref_Unit_CD")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string change rules as Creat_BY.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Name_TX) Then
                If Not Value.Equals(m_Name_TX) Then
                    m_Name_TX = Value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored beside Qty_NR with no link between them in this class; neither value is computed from
    ''' the other.
    ''' </summary>
    Public Property Current_Inventory_NR() As Nullable(Of Decimal)
        Get
            Dim ReturnVal As Nullable(Of Decimal)
            If Not m_Current_Inventory_NR.HasValue Then
                ReturnVal = Nothing
            Else
                ReturnVal = m_Current_Inventory_NR
            End If
            Return ReturnVal
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Current_Inventory_NR.HasValue Then
                m_Current_Inventory_NR = Value
                NotifyPropertyChanged("Current_Inventory_NR")
            ElseIf m_Current_Inventory_NR.HasValue And Not Value.HasValue Then
                m_Current_Inventory_NR = Value
                NotifyPropertyChanged("Current_Inventory_NR")
            ElseIf Value.HasValue And m_Current_Inventory_NR.HasValue Then
                If Not Value.Equals(m_Current_Inventory_NR) Then
                    m_Current_Inventory_NR = Value
                    NotifyPropertyChanged("Current_Inventory_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same date change rules as Creat_DT.
    ''' </summary>
    Public Property Current_Inventory_DT() As Nullable(Of Date)
        Get
            Dim ReturnVal As Nullable(Of Date)
            If Not m_Current_Inventory_DT.HasValue Then
                ReturnVal = Nothing
            Else
                ReturnVal = m_Current_Inventory_DT
            End If
            Return ReturnVal
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue And Not m_Current_Inventory_DT.HasValue Then
                m_Current_Inventory_DT = Value
                NotifyPropertyChanged("Current_Inventory_DT")
            ElseIf m_Current_Inventory_DT.HasValue And Not Value.HasValue Then
                m_Current_Inventory_DT = Value
                NotifyPropertyChanged("Current_Inventory_DT")
            ElseIf Value.HasValue And m_Current_Inventory_DT.HasValue Then
                If Not Value.Equals(m_Current_Inventory_DT) Then
                    m_Current_Inventory_DT = Value
                    NotifyPropertyChanged("Current_Inventory_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string change rules as Creat_BY.
    ''' </summary>
    Public Property Local_Inventory_Count_Dtl_ID() As String
        Get
            Return m_Local_Inventory_Count_Dtl_ID
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Local_Inventory_Count_Dtl_ID) Then
                m_Local_Inventory_Count_Dtl_ID = Value
                NotifyPropertyChanged("Local_Inventory_Count_Dtl_ID")
            ElseIf Not String.IsNullOrEmpty(m_Local_Inventory_Count_Dtl_ID) And String.IsNullOrEmpty(Value) Then
                m_Local_Inventory_Count_Dtl_ID = Value
                NotifyPropertyChanged("Local_Inventory_Count_Dtl_ID")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Local_Inventory_Count_Dtl_ID) Then
                If Not Value.Equals(m_Local_Inventory_Count_Dtl_ID) Then
                    m_Local_Inventory_Count_Dtl_ID = Value
                    NotifyPropertyChanged("Local_Inventory_Count_Dtl_ID")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Accepted-snapshot values are read-only here; only AcceptChanges changes them, and BeginEdit
    ''' or CancelEdit never touch them.
    ''' </summary>
    Public ReadOnly Property OriginalInventory_Count_Dtl_ID() As Nullable(Of Decimal)
        Get
            ' Nothing until the first AcceptChanges, including after construction from fields or
            ' after LoadDataFromDto with Accept False.
            Return m_OrgInventory_Count_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_Count_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Count_ID
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalQty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgQty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCost_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCost_NR
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgLocation_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property

    Public ReadOnly Property OriginalColor_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgColor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalColor_Name_TX() As String
        Get
            Return m_OrgColor_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItemNum() As String
        Get
            Return m_OrgItemNum
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Unit_CD() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCurrent_Inventory_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCurrent_Inventory_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCurrent_Inventory_DT() As Nullable(Of Date)
        Get
            Return m_OrgCurrent_Inventory_DT
        End Get
    End Property

    ''' <summary>
    ''' Same as the other Original* properties: the value current at the last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalLocal_Inventory_Count_Dtl_ID() As String
        Get
            Return m_OrgLocal_Inventory_Count_Dtl_ID
        End Get
    End Property


#End Region

#Region "Base Overrides"
    ''' <summary>
    ''' Key used by the base class for this row.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Boxing a Nullable without a value yields Nothing, so a row that has no key yet
            ' reports a Nothing PkId.
            Return Inventory_Count_Dtl_ID
        End Get
    End Property

#End Region

#Region " To / From DTO "
    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values become the originals at once.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoTabletInventoryCountDtl)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Copies a DTO into this object through the property setters, so only fields that actually
    ''' differ raise notifications. The dto must not be Nothing, since it is read right after
    ''' StartDataLoad.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoTabletInventoryCountDtl, ByVal Accept As Boolean)
        ' The StartDataLoad and EndDataLoad calls bracket every assignment below, so all the
        ' property sets happen inside one load.
        StartDataLoad()
        m_Dto = dto
        ' DtoGUID goes through its plain setter and is always overwritten, even when it is
        ' unchanged.
        DtoGUID = dto.DtoGUID
        ' Deletion state is taken from the DTO before any field is set.
        IsDeleted = dto.IsDeleted
        ' The string change rules apply to the load too: an empty string in the DTO does not
        ' replace a stored Nothing, and a Nothing in the DTO does not replace a stored empty
        ' string.
        Inventory_Count_Dtl_ID = dto.Inventory_Count_Dtl_ID
        Inventory_Count_ID = dto.Inventory_Count_ID
        Item_ID = dto.Item_ID
        Qty_NR = dto.Qty_NR
        Cost_NR = dto.Cost_NR
        Location_ID = dto.Location_ID
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Style_TX = dto.Style_TX
        Size_TX = dto.Size_TX
        Mfg_ID = dto.Mfg_ID
        Color_ID = dto.Color_ID
        Vendor_Name_TX = dto.Vendor_Name_TX
        Color_Name_TX = dto.Color_Name_TX
        ItemNum = dto.ItemNum
        Ref_Unit_CD = dto.Ref_Unit_CD
        Name_TX = dto.Name_TX
        Current_Inventory_NR = dto.Current_Inventory_NR
        Current_Inventory_DT = dto.Current_Inventory_DT
        Local_Inventory_Count_Dtl_ID = dto.Local_Inventory_Count_Dtl_ID

        ' Must come before AcceptChanges so the load is finished before the values are promoted
        ' into the Org fields.
        EndDataLoad()
        ' With Accept False the loaded values stay apart from the Org snapshot, so the Original*
        ' properties still show the values from the previous accept.
        If Accept Then AcceptChanges()
        ' Runs last, after the fields and the optional accept, whatever the Accept flag is.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new DTO on every call instead of updating the one from the last load, so later
    ''' changes to the returned DTO do not reach this object through m_Dto's earlier value.
    ''' </summary>
    Public Function GetDto() As dtoTabletInventoryCountDtl

        ' Replaces m_Dto before anything is copied, so m_Dto already holds the new DTO when
        ' GetChildDtos runs below.
        m_Dto = New dtoTabletInventoryCountDtl
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' An inserted row is marked only as inserted even when it also has changes; HasChanges is
        ' set on the DTO only for a row that is not inserted, and neither flag is set when both
        ' are false.
        If IsInserted Then
            m_dto.IsInserted = True
        ElseIf HasChanges Then
            m_dto.HasChanges = True
        End If

        ' Values are read through the property getters, which return the stored values unchanged.
        m_Dto.Inventory_Count_Dtl_ID = Inventory_Count_Dtl_ID
        m_Dto.Inventory_Count_ID = Inventory_Count_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Qty_NR = Qty_NR
        m_Dto.Cost_NR = Cost_NR
        m_Dto.Location_ID = Location_ID
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Style_TX = Style_TX
        m_Dto.Size_TX = Size_TX
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.Color_ID = Color_ID
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.Color_Name_TX = Color_Name_TX
        m_Dto.ItemNum = ItemNum
        m_Dto.Ref_Unit_CD = Ref_Unit_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Current_Inventory_NR = Current_Inventory_NR
        m_Dto.Current_Inventory_DT = Current_Inventory_DT
        m_Dto.Local_Inventory_Count_Dtl_ID = Local_Inventory_Count_Dtl_ID
        ' Called after all field values are copied and before the DTO is returned.
        GetChildDtos()
        Return m_Dto
    End Function

#End Region
    ''' <summary>
    ''' Makes a copy of the current values in a new object built with the parameterless constructor.
    ''' IsDeleted, ParentList and the edit and accepted snapshots are not copied, so the clone's
    ''' Original* values stay Nothing until it is accepted.
    ''' </summary>
    Public Function GetClone() As TabletInventoryCountDtl
        Dim NC As New TabletInventoryCountDtl
        ' A fresh DtoGUID keeps the clone's DTO apart from the source's, while every data field
        ' below is copied.
        NC.DtoGUID = System.Guid.NewGuid
        ' The key is copied too, so the clone reports the same PkId as the source.
        NC.Inventory_Count_Dtl_ID = Inventory_Count_Dtl_ID
        NC.Inventory_Count_ID = Inventory_Count_ID
        NC.Item_ID = Item_ID
        NC.Qty_NR = Qty_NR
        NC.Cost_NR = Cost_NR
        NC.Location_ID = Location_ID
        NC.Creat_DT = Creat_DT
        NC.Creat_BY = Creat_BY
        NC.Mod_DT = Mod_DT
        NC.Mod_BY = Mod_BY
        NC.Activ_YN = Activ_YN
        NC.Style_TX = Style_TX
        NC.Size_TX = Size_TX
        NC.Mfg_ID = Mfg_ID
        NC.Color_ID = Color_ID
        NC.Vendor_Name_TX = Vendor_Name_TX
        NC.Color_Name_TX = Color_Name_TX
        NC.ItemNum = ItemNum
        NC.Ref_Unit_CD = Ref_Unit_CD
        NC.Name_TX = Name_TX
        NC.Current_Inventory_NR = Current_Inventory_NR
        NC.Current_Inventory_DT = Current_Inventory_DT
        NC.Local_Inventory_Count_Dtl_ID = Local_Inventory_Count_Dtl_ID
        ' Each value is set through the clone's setters, so every field that has a value raises a
        ' change notification on the clone; fields left at Nothing raise none.
        Return NC
    End Function


End Class
