' Holds one item-location record as three parallel field sets: the current values, a snapshot
' taken by BeginEdit that CancelEdit restores, and an "original" set that AcceptChanges refreshes
' and the Original* properties expose read-only. Data comes in through the full constructor, which
' writes fields directly, or through LoadDataFromDto, which routes each value through the property
' setters between StartDataLoad and EndDataLoad and then optionally accepts changes. Data goes out
' through GetDto, which builds a fresh dtoItemLocation, or through GetClone. Setters raise
' NotifyPropertyChanged only when the stored value actually changes, and an instance linked to an
' ItemLocationCollection through ParentList is removed from it by CancelEdit while still new.
Imports PosCommon
Imports GalriVik

''' <summary>
''' Relies on inherited members (m_Editing, m_NewObject, IsDeleted, IsInserted, HasChanges,
''' NotifyPropertyChanged) and supplies the field-by-field copies that the edit and accept overrides
''' need.
''' </summary>
Public Class ItemLocation
    Inherits BaseBizDataObject


#Region " Constructors "
    ''' <summary>
    ''' Flags start with receiving and sale off and the record active. These go through the setters,
    ''' so any flag that was empty beforehand raises a change notification when it is set here.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Receive_YN = "N"
        Sale_YN = "N"
        Activ_YN = "Y"
    End Sub
    ''' <summary>
    ''' Parameterless constructor, also used by GetClone; all setup is left to the inherited
    ''' LoadNew.
    ''' </summary>
    Public Sub New()
        Call LoadNew()
    End Sub
    ''' <summary>
    ''' Writes the backing fields directly, bypassing the setters, so no notifications are raised
    ''' and no defaults are applied. Arguments passed as Nothing stay Nothing. The Original* values
    ''' remain Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nItem_Location_ID As Decimal?, ByVal nItem_ID As Decimal?, ByVal nLocation_ID As Decimal?, ByVal nReceive_YN As String, ByVal nSale_YN As String, ByVal nCreat_DT? As DateTime, ByVal nCreat_BY As String, ByVal nMod_DT? As DateTime, ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nWarehouse_ID As Decimal?, ByVal nOrder_NR As Decimal?, ByVal nLocation_Name_TX As String, ByVal nStore_ID As Decimal?, ByVal nStore_Name_TX As String)
        m_Item_Location_ID = nItem_Location_ID
        m_Item_ID = nItem_ID
        m_Location_ID = nLocation_ID
        m_Receive_YN = nReceive_YN
        m_Sale_YN = nSale_YN
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Warehouse_ID = nWarehouse_ID
        m_Order_NR = nOrder_NR
        m_Location_Name_TX = nLocation_Name_TX
        m_Store_ID = nStore_ID
        m_Store_Name_TX = nStore_Name_TX
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Friend, so code in the same assembly can link the item to its collection without going
    ''' through the property. CancelEdit uses it to take a new, cancelled item back out of that
    ''' list.
    ''' </summary>
    Friend m_ParentList As ItemLocationCollection
    Public Property ParentList() As ItemLocationCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As ItemLocationCollection)
            m_ParentList = value
        End Set
    End Property

#End Region
#Region " Standard Object Methods "

    ''' <summary>
    ''' Makes the current values the new baseline by copying each of the fifteen data fields into
    ''' its Org counterpart before calling the base. The Old snapshot and the editing flag are left
    ''' untouched.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_Location_ID = m_Item_Location_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgLocation_ID = m_Location_ID
        m_OrgReceive_YN = m_Receive_YN
        m_OrgSale_YN = m_Sale_YN
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgOrder_NR = m_Order_NR
        m_OrgLocation_Name_TX = m_Location_Name_TX
        m_OrgStore_ID = m_Store_ID
        m_OrgStore_Name_TX = m_Store_Name_TX
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Takes the snapshot only when no edit is open, so nested calls keep the first snapshot. For
    ''' example, BeginEdit, then Sale_YN = "Y", then BeginEdit again, then CancelEdit restores the
    ''' Sale_YN value from before the first call.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldItem_Location_ID = m_Item_Location_ID
            m_OldItem_ID = m_Item_ID
            m_OldLocation_ID = m_Location_ID
            m_OldReceive_YN = m_Receive_YN
            m_OldSale_YN = m_Sale_YN
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldOrder_NR = m_Order_NR
            m_OldLocation_Name_TX = m_Location_Name_TX
            m_OldStore_ID = m_Store_ID
            m_OldStore_Name_TX = m_Store_Name_TX
        End If
        ' Set after the check, so a repeated call leaves the existing snapshot in place.
        m_Editing = True
    End Sub
    ''' <summary>
    ''' The restore writes fields directly, so a value reverted here raises no property-change
    ''' notification.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Item_Location_ID = m_OldItem_Location_ID
            m_Item_ID = m_OldItem_ID
            m_Location_ID = m_OldLocation_ID
            m_Receive_YN = m_OldReceive_YN
            m_Sale_YN = m_OldSale_YN
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Order_NR = m_OldOrder_NR
            m_Location_Name_TX = m_OldLocation_Name_TX
            m_Store_ID = m_OldStore_ID
            m_Store_Name_TX = m_OldStore_Name_TX
        End If
        ' Runs whether or not an edit was open. A new object that is cancelled is dropped from its
        ' parent collection, if it has one, and its ParentList reference is kept.
        If m_NewObject = True Then
            If m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        ' Closes the edit, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
#End Region
#Region " Framework "
    ''' <summary>
    ''' Identifies the DTO this object was loaded from or written to. LoadDataFromDto copies it in
    ''' and GetDto copies it out, but GetClone does not copy it.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Current values, read and written by the public properties.
    ''' </summary>
    Private m_Item_Location_ID As Decimal?
    Private m_Item_ID As Decimal?
    Private m_Location_ID As Decimal?
    Private m_Receive_YN As String
    Private m_Sale_YN As String
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Warehouse_ID As Decimal?
    Private m_Order_NR As Decimal?
    Private m_Location_Name_TX As String
    Private m_Store_ID As Decimal?
    Private m_Store_Name_TX As String
    ''' <summary>
    ''' Snapshot from BeginEdit; it is only meaningful while m_Editing is True.
    ''' </summary>
    Private m_OldItem_Location_ID As Decimal?
    Private m_OldItem_ID As Decimal?
    Private m_OldLocation_ID As Decimal?
    Private m_OldReceive_YN As String
    Private m_OldSale_YN As String
    Private m_OldCreat_DT As DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldWarehouse_ID As Decimal?
    Private m_OldOrder_NR As Decimal?
    Private m_OldLocation_Name_TX As String
    Private m_OldStore_ID As Decimal?
    Private m_OldStore_Name_TX As String

    ''' <summary>
    ''' Baseline from the last AcceptChanges, returned by the Original* properties.
    ''' </summary>
    Private m_OrgItem_Location_ID As Decimal?
    Private m_OrgItem_ID As Decimal?
    Private m_OrgLocation_ID As Decimal?
    Private m_OrgReceive_YN As String
    Private m_OrgSale_YN As String
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgWarehouse_ID As Decimal?
    Private m_OrgOrder_NR As Decimal?
    Private m_OrgLocation_Name_TX As String
    Private m_OrgStore_ID As Decimal?
    Private m_OrgStore_Name_TX As String


    ''' <summary>
    ''' The DTO most recently loaded or built. GetDto replaces it with a new instance on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoItemLocation


#End Region
#Region " Properties "


    ''' <summary>
    ''' Nullable numeric pattern shared by the Decimal? and DateTime? properties. The getter returns
    ''' Nothing or the unwrapped value. The setter notifies on Nothing to value and on value to
    ''' Nothing, ignores Nothing to Nothing, and compares with Equals when both sides hold a value.
    ''' </summary>
    Public Property Item_Location_ID() As Decimal?
        Get
            If m_Item_Location_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Item_Location_ID, Decimal)
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Uses non-short-circuit And, so both null tests are evaluated. The result is the same
            ' as with AndAlso because neither test dereferences anything.
            If Not value Is Nothing And m_Item_Location_ID Is Nothing Then
                m_Item_Location_ID = value
                NotifyPropertyChanged("Item_Location_ID")
            ElseIf Not m_Item_Location_ID Is Nothing And value Is Nothing Then
                m_Item_Location_ID = value
                NotifyPropertyChanged("Item_Location_ID")
            ElseIf value Is Nothing Then
            Else
                ' Decimal.Equals compares numeric value, not scale. Setting 1.00 over a stored 1.0
                ' counts as no change: the field keeps 1.0 and nothing is raised.
                If Not CType(value, Decimal).Equals(CType(m_Item_Location_ID, Decimal)) Then
                    m_Item_Location_ID = value
                    NotifyPropertyChanged("Item_Location_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware setter as Item_Location_ID.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            If m_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Item_ID, Decimal)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If Not value Is Nothing And m_Item_ID Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf Not m_Item_ID Is Nothing And value Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value Is Nothing Then
            Else
                If Not CType(value, Decimal).Equals(CType(m_Item_ID, Decimal)) Then
                    m_Item_ID = value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware setter as Item_Location_ID.
    ''' </summary>
    Public Property Location_ID() As Decimal?
        Get
            If m_Location_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Location_ID, Decimal)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If Not value Is Nothing And m_Location_ID Is Nothing Then
                m_Location_ID = value
                NotifyPropertyChanged("Location_ID")
            ElseIf Not m_Location_ID Is Nothing And value Is Nothing Then
                m_Location_ID = value
                NotifyPropertyChanged("Location_ID")
            ElseIf value Is Nothing Then
            Else
                If Not CType(value, Decimal).Equals(CType(m_Location_ID, Decimal)) Then
                    m_Location_ID = value
                    NotifyPropertyChanged("Location_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' String pattern shared by all text properties. Nothing and "" both count as empty, so moving
    ''' between them neither stores nor notifies. For example, setting "" over Nothing leaves the
    ''' field Nothing.
    ''' </summary>
    Public Property Receive_YN() As String
        Get
            Return m_Receive_YN
        End Get
        Set(ByVal value As String)
            ' Empty to non-empty: store and notify.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Receive_YN) Then
                m_Receive_YN = value
                NotifyPropertyChanged("Receive_YN")
            ElseIf Not String.IsNullOrEmpty(m_Receive_YN) And String.IsNullOrEmpty(value) Then
                m_Receive_YN = value
                NotifyPropertyChanged("Receive_YN")
            Else
                ' Both non-empty: String.Equals is ordinal and case-sensitive, so "y" over "Y"
                ' counts as a change. Both empty falls through here and does nothing.
                If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Receive_YN) AndAlso Not value.Equals(m_Receive_YN) Then
                    m_Receive_YN = value
                    NotifyPropertyChanged("Receive_YN")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same empty-aware string setter as Receive_YN.
    ''' </summary>
    Public Property Sale_YN() As String
        Get
            Return m_Sale_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sale_YN) Then
                m_Sale_YN = value
                NotifyPropertyChanged("Sale_YN")
            ElseIf Not String.IsNullOrEmpty(m_Sale_YN) And String.IsNullOrEmpty(value) Then
                m_Sale_YN = value
                NotifyPropertyChanged("Sale_YN")
            Else
                If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sale_YN) AndAlso Not value.Equals(m_Sale_YN) Then
                    m_Sale_YN = value
                    NotifyPropertyChanged("Sale_YN")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' DateTime.Equals compares ticks only and ignores Kind. A value with the same ticks but a
    ''' different Kind is treated as unchanged and raises nothing.
    ''' </summary>
    Public Property Creat_DT() As DateTime?
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Creat_DT, DateTime)
            End If
        End Get
        Set(ByVal value As DateTime?)
            If Not value Is Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not m_Creat_DT Is Nothing And value Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value Is Nothing Then
            Else
                If Not CType(value, DateTime).Equals(CType(m_Creat_DT, DateTime)) Then
                    m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same empty-aware string setter as Receive_YN.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            Else
                If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                    m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same tick-based comparison as Creat_DT.
    ''' </summary>
    Public Property Mod_DT() As DateTime?
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Mod_DT, DateTime)
            End If
        End Get
        Set(ByVal value As DateTime?)
            If Not value Is Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not m_Mod_DT Is Nothing And value Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value Is Nothing Then
            Else
                If Not CType(value, DateTime).Equals(CType(m_Mod_DT, DateTime)) Then
                    m_Mod_DT = value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same empty-aware string setter as Receive_YN.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            Else
                If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                    m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same empty-aware string setter as Receive_YN. LoadDefaults starts this at "Y".
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            Else
                If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                    m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware setter as Item_Location_ID.
    ''' </summary>
    Public Property Warehouse_ID() As Decimal?
        Get
            If m_Warehouse_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Warehouse_ID, Decimal)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If Not value Is Nothing And m_Warehouse_ID Is Nothing Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Not m_Warehouse_ID Is Nothing And value Is Nothing Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf value Is Nothing Then
            Else
                If Not CType(value, Decimal).Equals(CType(m_Warehouse_ID, Decimal)) Then
                    m_Warehouse_ID = value
                    NotifyPropertyChanged("Warehouse_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware setter as Item_Location_ID.
    ''' </summary>
    Public Property Order_NR() As Decimal?
        Get
            If m_Order_NR Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Order_NR, Decimal)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If Not value Is Nothing And m_Order_NR Is Nothing Then
                m_Order_NR = value
                NotifyPropertyChanged("Order_NR")
            ElseIf Not m_Order_NR Is Nothing And value Is Nothing Then
                m_Order_NR = value
                NotifyPropertyChanged("Order_NR")
            ElseIf value Is Nothing Then
            Else
                If Not CType(value, Decimal).Equals(CType(m_Order_NR, Decimal)) Then
                    m_Order_NR = value
                    NotifyPropertyChanged("Order_NR")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same empty-aware string setter as Receive_YN.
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
            Else
                If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Location_Name_TX) AndAlso Not value.Equals(m_Location_Name_TX) Then
                    m_Location_Name_TX = value
                    NotifyPropertyChanged("Location_Name_TX")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware setter as Item_Location_ID.
    ''' </summary>
    Public Property Store_ID() As Decimal?
        Get
            If m_Store_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Store_ID, Decimal)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If Not value Is Nothing And m_Store_ID Is Nothing Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf Not m_Store_ID Is Nothing And value Is Nothing Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf value Is Nothing Then
            Else
                If Not CType(value, Decimal).Equals(CType(m_Store_ID, Decimal)) Then
                    m_Store_ID = value
                    NotifyPropertyChanged("Store_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same empty-aware string setter as Receive_YN.
    ''' </summary>
    Public Property Store_Name_TX() As String
        Get
            Return m_Store_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Store_Name_TX) Then
                m_Store_Name_TX = value
                NotifyPropertyChanged("Store_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Store_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Store_Name_TX = value
                NotifyPropertyChanged("Store_Name_TX")
            Else
                If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Store_Name_TX) AndAlso Not value.Equals(m_Store_Name_TX) Then
                    m_Store_Name_TX = value
                    NotifyPropertyChanged("Store_Name_TX")
                End If
            End If
        End Set
    End Property


#End Region
#Region " Original Properties "

    ''' <summary>
    ''' Original* values are Nothing until the first AcceptChanges. After that, each one can be
    ''' compared with its current property to see which fields changed since the baseline.
    ''' </summary>
    Public ReadOnly Property OriginalItem_Location_ID() As Decimal?
        Get
            Return m_OrgItem_Location_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalLocation_ID() As Decimal?
        Get
            Return m_OrgLocation_ID
        End Get
    End Property
    Public ReadOnly Property OriginalReceive_YN() As String
        Get
            Return m_OrgReceive_YN
        End Get
    End Property
    Public ReadOnly Property OriginalSale_YN() As String
        Get
            Return m_OrgSale_YN
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As DateTime?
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
    Public ReadOnly Property OriginalWarehouse_ID() As Decimal?
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_NR() As Decimal?
        Get
            Return m_OrgOrder_NR
        End Get
    End Property
    Public ReadOnly Property OriginalLocation_Name_TX() As String
        Get
            Return m_OrgLocation_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Public ReadOnly Property OriginalStore_Name_TX() As String
        Get
            Return m_OrgStore_Name_TX
        End Get
    End Property

#End Region
#Region " Public Methods "
    ''' <summary>
    ''' The key is Item_Location_ID, so it is Nothing for a record that has not been given an id.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Item_Location_ID
        End Get
    End Property
    ''' <summary>
    ''' Convenience overload that always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoItemLocation)
        Call Me.LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' The dto must not be Nothing, since its members are read without a check. Values pass through
    ''' the setters, so the empty-string and equal-value rules apply. For example, a dto Receive_YN
    ''' of "" replaces a stored "N", but a dto Nothing over a stored "" changes nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoItemLocation, ByVal Accept As Boolean)
        StartDataLoad()
        ' The loaded DTO is kept until the next GetDto replaces it.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' The deletion flag is taken from the DTO along with the data.
        IsDeleted = dto.IsDeleted
        Item_Location_ID = dto.Item_Location_ID
        Item_ID = dto.Item_ID
        Location_ID = dto.Location_ID
        Receive_YN = dto.Receive_YN
        Sale_YN = dto.Sale_YN
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Warehouse_ID = dto.Warehouse_ID
        Order_NR = dto.Order_NR
        Location_Name_TX = dto.Location_Name_TX
        Store_ID = dto.Store_ID
        Store_Name_TX = dto.Store_Name_TX

        ' The data load is closed before the optional accept, so AcceptChanges runs outside the
        ' StartDataLoad/EndDataLoad span.
        EndDataLoad()
        ' With Accept False, the Org values keep their previous state. The freshly loaded values
        ' then differ from the Original* properties until AcceptChanges is called.
        If Accept = True Then
            Me.AcceptChanges()
        End If


        ' Called after the accept decision and with m_Dto already set to the incoming DTO.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new DTO on each call rather than updating the loaded one.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoItemLocation
        m_Dto = New PosCommon.dtoItemLocation
        m_Dto.DtoGUID = DtoGUID

        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence over HasChanges. An inserted object that was also edited
        ' yields a DTO with only IsInserted set, and HasChanges is left at its default.
        If IsInserted = True Then
            m_Dto.IsInserted = True
        ElseIf HasChanges = True Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Item_Location_ID = Item_Location_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Location_ID = Location_ID
        m_Dto.Receive_YN = Receive_YN
        m_Dto.Sale_YN = Sale_YN
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Warehouse_ID = Warehouse_ID
        m_Dto.Order_NR = Order_NR
        m_Dto.Location_Name_TX = Location_Name_TX
        m_Dto.Store_ID = Store_ID
        m_Dto.Store_Name_TX = Store_Name_TX
        ' Called once m_Dto already holds the new, filled DTO.
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' Copies the fifteen data fields through the setters of a freshly constructed object. DtoGUID,
    ''' IsDeleted, ParentList and the Old and Org sets are not copied, so the clone has no parent
    ''' list for CancelEdit to remove it from.
    ''' </summary>
    Public Function GetClone() As ItemLocation
        Dim clone As New ItemLocation
        clone.Item_Location_ID = Item_Location_ID
        clone.Item_ID = Item_ID
        clone.Location_ID = Location_ID
        clone.Receive_YN = Receive_YN
        clone.Sale_YN = Sale_YN
        clone.Creat_DT = Creat_DT
        clone.Creat_BY = Creat_BY
        clone.Mod_DT = Mod_DT
        clone.Mod_BY = Mod_BY
        clone.Activ_YN = Activ_YN
        clone.Warehouse_ID = Warehouse_ID
        clone.Order_NR = Order_NR
        clone.Location_Name_TX = Location_Name_TX
        clone.Store_ID = Store_ID
        clone.Store_Name_TX = Store_Name_TX
        Return clone
    End Function

#End Region

End Class
