' Holds one lot record as an editable business object, tracks edits against a snapshot and against
' the last accepted values, and converts to and from the dtoLot transfer object together with its
' LotDtls child rows. LoadDataFromDto pushes dto values through the property setters, may accept
' them as the new baseline, and then merges child dtos. GetDto builds a fresh dto from the current
' values and attaches only changed, inserted or deleted children. BeginEdit, CancelEdit and
' AcceptChanges work on three parallel sets of fields: current, Old (edit snapshot) and Org
' (accepted baseline). The object and the child collection refer to each other, and the collection
' must exist before LoadNew registers it.
Imports GalriVik
Imports PosCommon
Imports System.ComponentModel

'''<summary>
''' This object represents the properties and methods of a Lot.
'''</summary>
Public Class Lot
    Inherits BaseBizDataObject
  
    ''' <summary>
    ''' Child detail rows; each constructor creates it with this lot as owner before LoadNew adds it
    ''' to ChildCollections.
    ''' </summary>
    Private m_LotDtls As LotDtlCollection
    ''' <summary>
    ''' Identifier carried between the object and its dto in both directions; it is not copied by
    ''' GetClone.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The dto last loaded or built; LoadDataInChildDtos reads its LotDtls and GetChildDtos writes
    ''' them, so it must be set before either runs.
    ''' </summary>
    Private m_Dto As dtoLot

    ''' <summary>
    ''' Current values; the setters change them only when the value differs, while the full
    ''' constructor and CancelEdit write them directly without notifications.
    ''' </summary>
    Private m_Lot_ID As Decimal?
    Private m_Lot_Name_TX As String
    Private m_Vendor_ID As Decimal?
    Private m_Receipt_DT As Date?
    Private m_Lot_Cost_NR As Decimal?
    Private m_Lot_Completed_YN As String
    Private m_Store_ID As Decimal?
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Inventory_Receive_ID As Decimal?
    Private m_Box_Qty_NR As Decimal?
    Private m_Ref_Lot_CD As String
    Private m_Loc_CD As String

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit and restored by CancelEdit.
    ''' </summary>
    Private m_OldLot_ID As Decimal?
    Private m_OldLot_Name_TX As String
    Private m_OldVendor_ID As Decimal?
    Private m_OldReceipt_DT As Date?
    Private m_OldLot_Cost_NR As Decimal?
    Private m_OldLot_Completed_YN As String
    Private m_OldStore_ID As Decimal?
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldInventory_Receive_ID As Decimal?
    Private m_OldBox_Qty_NR As Decimal?
    Private m_OldRef_Lot_CD As String
    Private m_OldLoc_CD As String

    ''' <summary>
    ''' Baseline copied by AcceptChanges and exposed through the Original properties; Nothing until
    ''' AcceptChanges first runs.
    ''' </summary>
    Private m_OrgLot_ID As Decimal?
    Private m_OrgLot_Name_TX As String
    Private m_OrgVendor_ID As Decimal?
    Private m_OrgReceipt_DT As Date?
    Private m_OrgLot_Cost_NR As Decimal?
    Private m_OrgLot_Completed_YN As String
    Private m_OrgStore_ID As Decimal?
    Private m_OrgCreat_DT As Date?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgInventory_Receive_ID As Decimal?
    Private m_OrgBox_Qty_NR As Decimal?
    Private m_OrgRef_Lot_CD As String
    Private m_OrgLoc_CD As String

    ''' <summary>
    ''' Friend so code in the same assembly can set it directly; CancelEdit uses it to drop a new
    ''' object from its list.
    ''' </summary>
    Friend m_ParentList As LotCollection

    ''' <summary>
    ''' Goes through the setters, so each assignment that changes a value raises a change
    ''' notification; neither constructor calls this.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
        Lot_Completed_YN = "N"
        Ref_Lot_CD = "REG"
        Mod_DT = Now()
    End Sub

    ''' <summary>
    ''' Relies on m_LotDtls already existing, otherwise Nothing would be added to ChildCollections.
    ''' </summary>
    Public Overrides Sub LoadNew()
        'Add any collection handlers here if needed
        ChildCollections.Add(m_LotDtls)
    End Sub

    ''' <summary>
    ''' Collects only child rows that changed or were inserted, so unchanged children are not sent;
    ''' with no such rows the array is empty.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        Dim ldtls As New List(Of dtoLotDtl)
        ldtls.AddRange((From d In LotDtls _
            Where d.HasChanges Or d.IsInserted _
            Select d.GetDto()))

        ' Deleted children are taken from DeletedItems rather than the main list, so removals
        ' still reach the dto.
        ldtls.AddRange((From d In LotDtls.DeletedItems _
            Select d.GetDto()))
        ' Replaces any child array already on m_Dto rather than appending to it.
        m_Dto.LotDtls = ldtls.ToArray

    End Sub

    ''' <summary>
    ''' With no child array on the dto, the existing LotDtls are left as they are.
    ''' </summary>
    Public Overrides Sub LoadDataInChildDtos()
        If m_Dto.LotDtls IsNot Nothing Then
            LotDtls.MergeDtos(m_Dto.LotDtls)
        End If

    End Sub

    Public Property LotDtls() As LotDtlCollection
        Get
            Return m_LotDtls
        End Get
        Set(ByVal Value As LotDtlCollection)
            m_LotDtls = Value
        End Set
    End Property

    ''' <summary>
    ''' Leaves every value field Nothing and does not load defaults; callers wanting "Y"/"N"/"REG"
    ''' must call LoadDefaults.
    ''' </summary>
    Public Sub New()
        ' This constructor is used to create a new object, 
        ' so you should initialize any fields to their 
        ' default values.
        
        m_LotDtls = New LotDtlCollection(Me)
        ' Must follow the creation of m_LotDtls so the real collection is registered.
        LoadNew()
    End Sub


    ''' <summary>
    ''' Fields are set directly, bypassing the setters, so no change notifications are raised and
    ''' empty strings are stored as given. AcceptChanges is not called, so the Original values stay
    ''' Nothing until it is. LoadNew is called after LotDtls is created, so it is added to
    ''' ChildCollections.
    ''' </summary>
    Public Sub New (
            ByVal nLot_ID As Decimal?, _
            ByVal nLot_Name_TX As String, _
            ByVal nVendor_ID As Decimal?, _
            ByVal nReceipt_DT As Date?, _
            ByVal nLot_Cost_NR As Decimal?, _
            ByVal nLot_Completed_YN As String, _
            ByVal nStore_ID As Decimal?, _
            ByVal nCreat_DT As Date?, _
            ByVal nCreat_BY As String, _
            ByVal nMod_DT As Date?, _
            ByVal nMod_BY As String, _
            ByVal nActiv_YN As String, _
            ByVal nInventory_Receive_ID As Decimal?, _
            ByVal nBox_Qty_NR As Decimal?, _
            ByVal nRef_Lot_CD As String, _
            ByVal nLoc_CD As String
 )
        ' This constructor is used to create a new object, 
        ' so you should initialize any values to their 
        ' default values.
        m_LotDtls = New LotDtlCollection(Me)
        LoadNew()
        m_Lot_ID = nLot_ID
        m_Lot_Name_TX = nLot_Name_TX
        m_Vendor_ID = nVendor_ID
        m_Receipt_DT = nReceipt_DT
        m_Lot_Cost_NR = nLot_Cost_NR
        m_Lot_Completed_YN = nLot_Completed_YN
        m_Store_ID = nStore_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Inventory_Receive_ID = nInventory_Receive_ID
        m_Box_Qty_NR = nBox_Qty_NR
        m_Ref_Lot_CD = nRef_Lot_CD
        m_Loc_CD = nLoc_CD
    End Sub

    Public Property ParentList() As LotCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As LotCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies current values into the Org fields so the Original properties report them from now
    ''' on.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgLot_ID = m_Lot_ID
        m_OrgLot_Name_TX = m_Lot_Name_TX
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgReceipt_DT = m_Receipt_DT
        m_OrgLot_Cost_NR = m_Lot_Cost_NR
        m_OrgLot_Completed_YN = m_Lot_Completed_YN
        m_OrgStore_ID = m_Store_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgInventory_Receive_ID = m_Inventory_Receive_ID
        m_OrgBox_Qty_NR = m_Box_Qty_NR
        m_OrgRef_Lot_CD = m_Ref_Lot_CD
        m_OrgLoc_CD = m_Loc_CD
        ' The base call runs after the copy, so the baseline is in place before the base class
        ' handles the accept.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first call of an edit takes the snapshot; nested calls keep the earlier values, so
    ''' CancelEdit goes back to the state before the first BeginEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not Me.m_Editing Then
            m_OldLot_ID = m_Lot_ID
            m_OldLot_Name_TX = m_Lot_Name_TX
            m_OldVendor_ID = m_Vendor_ID
            m_OldReceipt_DT = m_Receipt_DT
            m_OldLot_Cost_NR = m_Lot_Cost_NR
            m_OldLot_Completed_YN = m_Lot_Completed_YN
            m_OldStore_ID = m_Store_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldInventory_Receive_ID = m_Inventory_Receive_ID
            m_OldBox_Qty_NR = m_Box_Qty_NR
            m_OldRef_Lot_CD = m_Ref_Lot_CD
            m_OldLoc_CD = m_Loc_CD
        End If
        ' Set even on repeated calls, which keeps the object in editing mode until CancelEdit or
        ' the base class clears it.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot through the fields, so no change notifications are raised for the
    ''' reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            m_Lot_ID = m_OldLot_ID
            m_Lot_Name_TX = m_OldLot_Name_TX
            m_Vendor_ID = m_OldVendor_ID
            m_Receipt_DT = m_OldReceipt_DT
            m_Lot_Cost_NR = m_OldLot_Cost_NR
            m_Lot_Completed_YN = m_OldLot_Completed_YN
            m_Store_ID = m_OldStore_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Inventory_Receive_ID = m_OldInventory_Receive_ID
            m_Box_Qty_NR = m_OldBox_Qty_NR
            m_Ref_Lot_CD = m_OldRef_Lot_CD
            m_Loc_CD = m_OldLoc_CD
        End If
        ' Runs whether or not an edit was open: a new object is removed from its parent list on
        ' any cancel, and a missing list is skipped.
        If m_NewObject = True Then
            If m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter assigns and notifies only on a real change: null to value, value to null, or two
    ''' different values; setting 5 over 5 or Nothing over Nothing does nothing.
    ''' </summary>
    Public Property Lot_ID() As Decimal?
        Get
            If Not m_Lot_ID.HasValue Then
                Return Nothing
            Else
                ' Rewraps the stored value, giving the same result as returning the field.
                Return New Decimal?(CType(m_Lot_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Uses non-short-circuit And, but both operands are HasValue checks, so evaluating
            ' both is harmless.
            If Value.HasValue And (Not m_Lot_ID.HasValue) Then
                m_Lot_ID = Value
                NotifyPropertyChanged("Lot_ID")
            ElseIf m_Lot_ID.HasValue And Not Value.HasValue Then
                m_Lot_ID = Value
                NotifyPropertyChanged("Lot_ID")
            ElseIf _
                Value.HasValue AndAlso _
                m_Lot_ID.HasValue AndAlso _
                    Not Value.Equals(m_Lot_ID) _
                Then
                m_Lot_ID = Value
                NotifyPropertyChanged("Lot_ID")
            End If

        End Set
    End Property

    ''' <summary>
    ''' String setters treat Nothing and "" as the same empty state: setting "" over Nothing, or
    ''' Nothing over "", matches no branch, so the field and notifications stay unchanged.
    ''' </summary>
    Public Property Lot_Name_TX() As String
        Get
            Return m_Lot_Name_TX
        End Get
        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Lot_Name_TX) Then
                m_Lot_Name_TX = Value
                NotifyPropertyChanged("Lot_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Lot_Name_TX)) And String.IsNullOrEmpty(Value) Then
                ' Clearing a non-empty value stores what was passed, so the field may end up as
                ' Nothing or as "".
                m_Lot_Name_TX = Value
                NotifyPropertyChanged("Lot_Name_TX")
            ElseIf _
                (Not String.IsNullOrEmpty(Value)) AndAlso _
                (Not String.IsNullOrEmpty(m_Lot_Name_TX)) AndAlso _
                    Not Value.Equals(m_Lot_Name_TX) _
                Then
                ' String.Equals here is ordinal and case-sensitive, so "abc" replacing "ABC"
                ' counts as a change and raises a notification.
                m_Lot_Name_TX = Value
                NotifyPropertyChanged("Lot_Name_TX")
            End If

        End Set
    End Property

    Public Property Vendor_ID() As Decimal?
        Get
            If Not m_Vendor_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(CType(m_Vendor_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And (Not m_Vendor_ID.HasValue) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue And Not Value.HasValue Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf _
                Value.HasValue AndAlso _
                m_Vendor_ID.HasValue AndAlso _
                    Not Value.Equals(m_Vendor_ID) _
                Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Date equality compares ticks only, so a value that differs only in DateTimeKind counts as
    ''' unchanged and is not stored.
    ''' </summary>
    Public Property Receipt_DT() As Date?
        Get
            If Not m_Receipt_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(CType(m_Receipt_DT.Value, Date))
            End If
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue And (Not m_Receipt_DT.HasValue) Then
                m_Receipt_DT = Value
                NotifyPropertyChanged("Receipt_DT")
            ElseIf m_Receipt_DT.HasValue And Not Value.HasValue Then
                m_Receipt_DT = Value
                NotifyPropertyChanged("Receipt_DT")
            ElseIf _
                Value.HasValue AndAlso _
                m_Receipt_DT.HasValue AndAlso _
                    Not Value.Equals(m_Receipt_DT) _
                Then
                m_Receipt_DT = Value
                NotifyPropertyChanged("Receipt_DT")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Decimal equality ignores scale: setting 10.00 over a stored 10.0 counts as equal, so 10.0
    ''' stays and no notification is raised.
    ''' </summary>
    Public Property Lot_Cost_NR() As Decimal?
        Get
            If Not m_Lot_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(CType(m_Lot_Cost_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And (Not m_Lot_Cost_NR.HasValue) Then
                m_Lot_Cost_NR = Value
                NotifyPropertyChanged("Lot_Cost_NR")
            ElseIf m_Lot_Cost_NR.HasValue And Not Value.HasValue Then
                m_Lot_Cost_NR = Value
                NotifyPropertyChanged("Lot_Cost_NR")
            ElseIf _
                Value.HasValue AndAlso _
                m_Lot_Cost_NR.HasValue AndAlso _
                    Not Value.Equals(m_Lot_Cost_NR) _
                Then
                m_Lot_Cost_NR = Value
                NotifyPropertyChanged("Lot_Cost_NR")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Any string is accepted; LoadDefaults sets "N", but nothing here limits values to Y or N.
    ''' </summary>
    Public Property Lot_Completed_YN() As String
        Get
            Return m_Lot_Completed_YN
        End Get
        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Lot_Completed_YN) Then
                m_Lot_Completed_YN = Value
                NotifyPropertyChanged("Lot_Completed_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Lot_Completed_YN)) And String.IsNullOrEmpty(Value) Then
                m_Lot_Completed_YN = Value
                NotifyPropertyChanged("Lot_Completed_YN")
            ElseIf _
                (Not String.IsNullOrEmpty(Value)) AndAlso _
                (Not String.IsNullOrEmpty(m_Lot_Completed_YN)) AndAlso _
                    Not Value.Equals(m_Lot_Completed_YN) _
                Then
                m_Lot_Completed_YN = Value
                NotifyPropertyChanged("Lot_Completed_YN")
            End If

        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(CType(m_Store_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And (Not m_Store_ID.HasValue) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not Value.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf _
                Value.HasValue AndAlso _
                m_Store_ID.HasValue AndAlso _
                    Not Value.Equals(m_Store_ID) _
                Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If

        End Set
    End Property

    Public Property Creat_DT() As Date?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(CType(m_Creat_DT.Value, Date))
            End If
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue And (Not m_Creat_DT.HasValue) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf _
                Value.HasValue AndAlso _
                m_Creat_DT.HasValue AndAlso _
                    Not Value.Equals(m_Creat_DT) _
                Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If

        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY)) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf _
                (Not String.IsNullOrEmpty(Value)) AndAlso _
                (Not String.IsNullOrEmpty(m_Creat_BY)) AndAlso _
                    Not Value.Equals(m_Creat_BY) _
                Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If

        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults stamps this with Now; other code shown here does not change it on edits.
    ''' </summary>
    Public Property Mod_DT() As Date?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(CType(m_Mod_DT.Value, Date))
            End If
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue And (Not m_Mod_DT.HasValue) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf _
                Value.HasValue AndAlso _
                m_Mod_DT.HasValue AndAlso _
                    Not Value.Equals(m_Mod_DT) _
                Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If

        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY)) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf _
                (Not String.IsNullOrEmpty(Value)) AndAlso _
                (Not String.IsNullOrEmpty(m_Mod_BY)) AndAlso _
                    Not Value.Equals(m_Mod_BY) _
                Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If

        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets "Y"; like the other flags it accepts any string.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN)) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf _
                (Not String.IsNullOrEmpty(Value)) AndAlso _
                (Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso _
                    Not Value.Equals(m_Activ_YN) _
                Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If

        End Set
    End Property

    Public Property Inventory_Receive_ID() As Decimal?
        Get
            If Not m_Inventory_Receive_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(CType(m_Inventory_Receive_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And (Not m_Inventory_Receive_ID.HasValue) Then
                m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf m_Inventory_Receive_ID.HasValue And Not Value.HasValue Then
                m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf _
                Value.HasValue AndAlso _
                m_Inventory_Receive_ID.HasValue AndAlso _
                    Not Value.Equals(m_Inventory_Receive_ID) _
                Then
                m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            End If

        End Set
    End Property

    Public Property Box_Qty_NR() As Decimal?
        Get
            If Not m_Box_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(CType(m_Box_Qty_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And (Not m_Box_Qty_NR.HasValue) Then
                m_Box_Qty_NR = Value
                NotifyPropertyChanged("Box_Qty_NR")
            ElseIf m_Box_Qty_NR.HasValue And Not Value.HasValue Then
                m_Box_Qty_NR = Value
                NotifyPropertyChanged("Box_Qty_NR")
            ElseIf _
                Value.HasValue AndAlso _
                m_Box_Qty_NR.HasValue AndAlso _
                    Not Value.Equals(m_Box_Qty_NR) _
                Then
                m_Box_Qty_NR = Value
                NotifyPropertyChanged("Box_Qty_NR")
            End If

        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets "REG"; any other code passes through unchecked.
    ''' </summary>
    Public Property Ref_Lot_CD() As String
        Get
            Return m_Ref_Lot_CD
        End Get
        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Ref_Lot_CD) Then
                m_Ref_Lot_CD = Value
                NotifyPropertyChanged("Ref_Lot_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Lot_CD)) And String.IsNullOrEmpty(Value) Then
                m_Ref_Lot_CD = Value
                NotifyPropertyChanged("Ref_Lot_CD")
            ElseIf _
                (Not String.IsNullOrEmpty(Value)) AndAlso _
                (Not String.IsNullOrEmpty(m_Ref_Lot_CD)) AndAlso _
                    Not Value.Equals(m_Ref_Lot_CD) _
                Then
                m_Ref_Lot_CD = Value
                NotifyPropertyChanged("Ref_Lot_CD")
            End If

        End Set
    End Property

    Public Property Loc_CD() As String
        Get
            Return m_Loc_CD
        End Get
        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Loc_CD) Then
                m_Loc_CD = Value
                NotifyPropertyChanged("Loc_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Loc_CD)) And String.IsNullOrEmpty(Value) Then
                m_Loc_CD = Value
                NotifyPropertyChanged("Loc_CD")
            ElseIf _
                (Not String.IsNullOrEmpty(Value)) AndAlso _
                (Not String.IsNullOrEmpty(m_Loc_CD)) AndAlso _
                    Not Value.Equals(m_Loc_CD) _
                Then
                m_Loc_CD = Value
                NotifyPropertyChanged("Loc_CD")
            End If

        End Set
    End Property

    ''' <summary>
    ''' The Original properties return the stored baseline directly, so each is Nothing until
    ''' AcceptChanges has run.
    ''' </summary>
    Public ReadOnly Property OriginalLot_ID() As Decimal?
        Get
            Return m_OrgLot_ID
        End Get
    End Property
    Public ReadOnly Property OriginalLot_Name_TX() As String
        Get
            Return m_OrgLot_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_ID() As Decimal?
        Get
            Return m_OrgVendor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalReceipt_DT() As Date?
        Get
            Return m_OrgReceipt_DT
        End Get
    End Property
    Public ReadOnly Property OriginalLot_Cost_NR() As Decimal?
        Get
            Return m_OrgLot_Cost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalLot_Completed_YN() As String
        Get
            Return m_OrgLot_Completed_YN
        End Get
    End Property
    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Date?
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
    Public ReadOnly Property OriginalInventory_Receive_ID() As Decimal?
        Get
            Return m_OrgInventory_Receive_ID
        End Get
    End Property
    Public ReadOnly Property OriginalBox_Qty_NR() As Decimal?
        Get
            Return m_OrgBox_Qty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Lot_CD() As String
        Get
            Return m_OrgRef_Lot_CD
        End Get
    End Property
    Public ReadOnly Property OriginalLoc_CD() As String
        Get
            Return m_OrgLoc_CD
        End Get
    End Property

    ''' <summary>
    ''' Key of the record; Nothing for a lot whose ID has not been assigned.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Lot_ID
        End Get
    End Property


    ''' <summary>
    ''' Loads and accepts in one step, making the dto values the new baseline.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoLot)
        LoadDataFromDto(dto, True)

    End Sub

    ''' <summary>
    ''' Values go through the property setters, so the same change rules apply: an empty string from
    ''' the dto over a Nothing field leaves Nothing.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoLot, ByVal Accept As Boolean)

        ' StartDataLoad comes before any assignment and EndDataLoad after the last, so the whole
        ' load happens between the pair.
        StartDataLoad()
        ' Kept so LoadDataInChildDtos can read the dto's children after the parent fields are
        ' loaded.
        m_Dto = dto

        DtoGUID = dto.DtoGUID
        ' The deleted flag comes from the dto along with the values.
        IsDeleted = dto.IsDeleted
        Lot_ID = dto.Lot_ID
        Lot_Name_TX = dto.Lot_Name_TX
        Vendor_ID = dto.Vendor_ID
        Receipt_DT = dto.Receipt_DT
        Lot_Cost_NR = dto.Lot_Cost_NR
        Lot_Completed_YN = dto.Lot_Completed_YN
        Store_ID = dto.Store_ID
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Inventory_Receive_ID = dto.Inventory_Receive_ID
        Box_Qty_NR = dto.Box_Qty_NR
        Ref_Lot_CD = dto.Ref_Lot_CD
        Loc_CD = dto.Loc_CD

        EndDataLoad()
        If Accept Then
            ' The accept runs before the children are merged, so the parent baseline is set from
            ' the parent fields only.
            AcceptChanges()
        End If
        ' Runs whether or not Accept is set, so child rows are merged in both overloads.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new dto on each call and keeps it in m_Dto, replacing the one from any earlier
    ''' load.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoLot
        m_Dto = New PosCommon.dtoLot

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Inserted takes priority: an inserted object is sent with IsInserted only, never with
        ' HasChanges as well.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Lot_ID = Lot_ID
        m_Dto.Lot_Name_TX = Lot_Name_TX
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Receipt_DT = Receipt_DT
        m_Dto.Lot_Cost_NR = Lot_Cost_NR
        m_Dto.Lot_Completed_YN = Lot_Completed_YN
        m_Dto.Store_ID = Store_ID
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Inventory_Receive_ID = Inventory_Receive_ID
        m_Dto.Box_Qty_NR = Box_Qty_NR
        m_Dto.Ref_Lot_CD = Ref_Lot_CD
        m_Dto.Loc_CD = Loc_CD

        ' Must run after m_Dto is replaced, since it writes the child array onto the new dto.
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies only the sixteen value fields through the setters of a new object; DtoGUID,
    ''' IsDeleted, ParentList, child rows and Original values are not carried over, and "" fields
    ''' come out as Nothing because setting "" over Nothing changes nothing.
    ''' </summary>
    Public Function GetClone() As Lot
        Return New Lot With
         {.Lot_ID = Lot_ID _
             , .Lot_Name_TX = Lot_Name_TX _
             , .Vendor_ID = Vendor_ID _
             , .Receipt_DT = Receipt_DT _
             , .Lot_Cost_NR = Lot_Cost_NR _
             , .Lot_Completed_YN = Lot_Completed_YN _
             , .Store_ID = Store_ID _
             , .Creat_DT = Creat_DT _
             , .Creat_BY = Creat_BY _
             , .Mod_DT = Mod_DT _
             , .Mod_BY = Mod_BY _
             , .Activ_YN = Activ_YN _
             , .Inventory_Receive_ID = Inventory_Receive_ID _
             , .Box_Qty_NR = Box_Qty_NR _
             , .Ref_Lot_CD = Ref_Lot_CD _
             , .Loc_CD = Loc_CD _
         }

    End Function

End Class
