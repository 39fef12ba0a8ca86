''' <summary>
''' Holds one warehouse location record as an editable object with three copies of its fifteen
''' fields. The first copy holds the current values. The second is a snapshot taken by BeginEdit
''' that CancelEdit restores. The third is a baseline taken by AcceptChanges, which the Original
''' read-only properties return. Values come in through the field constructor or through
''' LoadDataFromDto, which sends each one through the property setters between StartDataLoad and
''' EndDataLoad and then accepts them by default. GetDto goes the other way and builds a new
''' dtoWarehouseLocation from the current values plus delete, insert and change flags. Every data
''' setter uses the same rule, calling NotifyPropertyChanged only when the stored value differs from
''' the new one, so loading, cloning and editing all report changes the same way.
''' </summary>
Public Class WarehouseLocation
    Inherits GalriVik.BaseBizDataObject

#Region " Members "

    ''' <summary>
    ''' Identity of the dto paired with this object. LoadDataFromDto takes it from the incoming dto
    ''' and GetDto writes it back out. GetClone gives the copy a new one, so the clone and its
    ''' source never carry the same identity.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' The last dto passed to LoadDataFromDto or built by GetDto. GetDto replaces it with a new
    ''' instance on every call rather than updating the earlier one.
    ''' </summary>
    Private m_Dto As PosCommon.dtoWarehouseLocation

    ''' <summary>
    ''' Current values behind the public properties. The field constructor and CancelEdit write
    ''' these directly, skipping the setters, so neither raises a change notification.
    ''' </summary>
    Private m_Warehouse_Location_ID As Decimal?
    Private m_Warehouse_ID As Decimal?
    Private m_Location_Name_TX As String
    Private m_Order_NR As Decimal?
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Sale_YN As String
    Private m_Location_Barcode_TX As String
    Private m_Loc_Row_ID As Decimal?
    Private m_Loc_Level_ID As Decimal?
    Private m_Loc_Bin_ID As Decimal?
    Private m_Ref_Warehouse_Loc_Type_CD As String

    ''' <summary>
    ''' Edit snapshot, copied from the current values only by the first BeginEdit of a session and
    ''' read back only by CancelEdit. Outside an edit these keep whatever the last snapshot held.
    ''' </summary>
    Private m_OldWarehouse_Location_ID As Decimal?
    Private m_OldWarehouse_ID As Decimal?
    Private m_OldLocation_Name_TX As String
    Private m_OldOrder_NR As Decimal?
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldSale_YN As String
    Private m_OldLocation_Barcode_TX As String
    Private m_OldLoc_Row_ID As Decimal?
    Private m_OldLoc_Level_ID As Decimal?
    Private m_OldLoc_Bin_ID As Decimal?
    Private m_OldRef_Warehouse_Loc_Type_CD As String

    ''' <summary>
    ''' Baseline copied from the current values by AcceptChanges and returned by the Original
    ''' properties. They stay Nothing until the first AcceptChanges, so an object built with the
    ''' field constructor has no originals yet.
    ''' </summary>
    Private m_OrgWarehouse_Location_ID As Decimal?
    Private m_OrgWarehouse_ID As Decimal?
    Private m_OrgLocation_Name_TX As String
    Private m_OrgOrder_NR As Decimal?
    Private m_OrgCreat_DT As Date?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgSale_YN As String
    Private m_OrgLocation_Barcode_TX As String
    Private m_OrgLoc_Row_ID As Decimal?
    Private m_OrgLoc_Level_ID As Decimal?
    Private m_OrgLoc_Bin_ID As Decimal?
    Private m_OrgRef_Warehouse_Loc_Type_CD As String

    ''' <summary>
    ''' Collection holding this item, if any; CancelEdit uses it to drop an item still flagged as
    ''' new. Being Friend, other code in the assembly can set it without going through the
    ''' ParentList property.
    ''' </summary>
    Friend m_ParentList As WarehouseLocationCollection
#End Region

#Region " New "

    ''' <summary>
    ''' Unlike the field constructor, this one runs LoadNew, so whatever set-up LoadNew performs
    ''' happens only for objects built this way, including every clone made by GetClone.
    ''' </summary>
    Sub New()

        MyBase.New()

        ' This call is required by the Data Object Designer.
        LoadNew()

        ' Add any initialization after the LoadNew() call.

    End Sub

    ''' <summary>
    ''' Builds an object from known column values by writing the fields directly. No LoadNew runs
    ''' and no notification is raised. The Original and snapshot fields stay Nothing until
    ''' AcceptChanges or BeginEdit is called.
    ''' </summary>
    Sub New( _
            ByVal nWarehouse_Location_ID As Decimal?, _
            ByVal nWarehouse_ID As Decimal?, _
            ByVal nLocation_Name_TX As String, _
            ByVal nOrder_NR As Decimal?, _
            ByVal nCreat_DT As Date?, _
            ByVal nCreat_BY As String, _
            ByVal nMod_DT As Date?, _
            ByVal nMod_BY As String, _
            ByVal nActiv_YN As String, _
            ByVal nSale_YN As String, _
            ByVal nLocation_Barcode_TX As String, _
            ByVal nLoc_Row_ID As Decimal?, _
            ByVal nLoc_Level_ID As Decimal?, _
            ByVal nLoc_Bin_ID As Decimal?, _
            ByVal nRef_Warehouse_Loc_Type_CD As String)

        MyBase.New()

        m_Warehouse_Location_ID = nWarehouse_Location_ID
        m_Warehouse_ID = nWarehouse_ID
        m_Location_Name_TX = nLocation_Name_TX
        m_Order_NR = nOrder_NR
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Sale_YN = nSale_YN
        m_Location_Barcode_TX = nLocation_Barcode_TX
        m_Loc_Row_ID = nLoc_Row_ID
        m_Loc_Level_ID = nLoc_Level_ID
        m_Loc_Bin_ID = nLoc_Bin_ID
        m_Ref_Warehouse_Loc_Type_CD = nRef_Warehouse_Loc_Type_CD

    End Sub
#End Region

#Region " Defaults "

    ''' <summary>
    ''' Marks the location active. The assignment goes through the Activ_YN setter, so it notifies
    ''' only when Activ_YN was blank or held something other than "Y".
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub

#End Region

#Region " Event and Property Changed "

    ''' <summary>
    ''' Exposes m_ParentList. Setting it only records the owner and does not add the item to that
    ''' collection.
    ''' </summary>
    Public Property ParentList() As WarehouseLocationCollection

        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As WarehouseLocationCollection)
            m_ParentList = Value
        End Set
    End Property

#End Region

#Region " AcceptChanges  "

    ''' <summary>
    ''' Makes the current values the new baseline for the Original properties. The copies are made
    ''' before MyBase.AcceptChanges runs, so the baseline is already in place when the base class
    ''' finishes its part.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgWarehouse_Location_ID = m_Warehouse_Location_ID
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgLocation_Name_TX = m_Location_Name_TX
        m_OrgOrder_NR = m_Order_NR
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgSale_YN = m_Sale_YN
        m_OrgLocation_Barcode_TX = m_Location_Barcode_TX
        m_OrgLoc_Row_ID = m_Loc_Row_ID
        m_OrgLoc_Level_ID = m_Loc_Level_ID
        m_OrgLoc_Bin_ID = m_Loc_Bin_ID
        m_OrgRef_Warehouse_Loc_Type_CD = m_Ref_Warehouse_Loc_Type_CD

        MyBase.AcceptChanges()

    End Sub

#End Region

#Region " BeginEdit / CancelEdit "

    ''' <summary>
    ''' Starts an edit session. Only the first call while not editing takes the snapshot, so
    ''' repeated calls keep the values from before the first one. For example, with Order_NR at 5,
    ''' calling BeginEdit, setting 7, calling BeginEdit again and then CancelEdit gives back 5, not
    ''' 7.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If m_Editing = False Then

            m_OldWarehouse_Location_ID = m_Warehouse_Location_ID
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldLocation_Name_TX = m_Location_Name_TX
            m_OldOrder_NR = m_Order_NR
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldSale_YN = m_Sale_YN
            m_OldLocation_Barcode_TX = m_Location_Barcode_TX
            m_OldLoc_Row_ID = m_Loc_Row_ID
            m_OldLoc_Level_ID = m_Loc_Level_ID
            m_OldLoc_Bin_ID = m_Loc_Bin_ID
            m_OldRef_Warehouse_Loc_Type_CD = m_Ref_Warehouse_Loc_Type_CD

        End If

        ' Set after the snapshot so that the guard above skips the copy on every later call until
        ' CancelEdit clears it.
        m_Editing = True

    End Sub

    ''' <summary>
    ''' Rolls the fields back to the BeginEdit snapshot. When no edit is open the fields are left as
    ''' they are, so the stale snapshot is never applied.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing = True Then

            ' Fields are restored directly rather than through the setters, so no
            ' NotifyPropertyChanged is raised for any rolled-back value.
            m_Warehouse_Location_ID = m_OldWarehouse_Location_ID
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Location_Name_TX = m_OldLocation_Name_TX
            m_Order_NR = m_OldOrder_NR
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Sale_YN = m_OldSale_YN
            m_Location_Barcode_TX = m_OldLocation_Barcode_TX
            m_Loc_Row_ID = m_OldLoc_Row_ID
            m_Loc_Level_ID = m_OldLoc_Level_ID
            m_Loc_Bin_ID = m_OldLoc_Bin_ID
            m_Ref_Warehouse_Loc_Type_CD = m_OldRef_Warehouse_Loc_Type_CD

        End If

        ' Runs whether or not an edit was open. An item still flagged by m_NewObject is taken out
        ' of its parent collection on any CancelEdit, as long as ParentList is set.
        If m_NewObject = True Then
            If Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If

        ' Cleared last so the next BeginEdit takes a fresh snapshot.
        m_Editing = False

    End Sub

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Plain pass-through that raises no change notification, unlike the data properties below.
    ''' </summary>
    Public Property DtoGUID() As Guid

        Get
            Return m_DtoGUID
        End Get
        Set(Byval Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Key returned by PkId. The getter hands back Nothing or the stored value unchanged.
    ''' </summary>
    Public Property Warehouse_Location_ID() As Decimal?
        Get
            If m_Warehouse_Location_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Warehouse_Location_ID.Value, Decimal?)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Three cases assign and notify: Nothing replaced by a value, a value replaced by
            ' Nothing, or one value replaced by a different one. Writing Nothing over Nothing, or
            ' an equal value, leaves the field alone and raises nothing. Decimal equality ignores
            ' scale, so 12.0 over 12.00 counts as unchanged.
            If Value.HasValue = True And m_Warehouse_Location_ID Is Nothing Then
                m_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Warehouse_Location_ID")
            Else
                If m_Warehouse_Location_ID Is Nothing = False And Value.HasValue = False Then
                    m_Warehouse_Location_ID = Value
                    NotifyPropertyChanged("Warehouse_Location_ID")
                Else
                    If Value.HasValue = True AndAlso m_Warehouse_Location_ID Is Nothing = False AndAlso Not Value.Equals(CType(m_Warehouse_Location_ID, Decimal?)) Then
                        m_Warehouse_Location_ID = Value
                        NotifyPropertyChanged("Warehouse_Location_ID")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same three-case change rule as Warehouse_Location_ID. Assigning Nothing when the
    ''' field already holds Nothing does nothing.
    ''' </summary>
    Public Property Warehouse_ID() As Decimal?
        Get
            If m_Warehouse_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Warehouse_ID.Value, Decimal?)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Warehouse_ID Is Nothing Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            Else
                If m_Warehouse_ID Is Nothing = False And Value.HasValue = False Then
                    m_Warehouse_ID = Value
                    NotifyPropertyChanged("Warehouse_ID")
                Else
                    If Value.HasValue = True AndAlso m_Warehouse_ID Is Nothing = False AndAlso Not Value.Equals(CType(m_Warehouse_ID, Decimal?)) Then
                        m_Warehouse_ID = Value
                        NotifyPropertyChanged("Warehouse_ID")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' String setters use the same three cases but test with String.IsNullOrEmpty, so Nothing and
    ''' "" count as the same blank value. Writing "" over Nothing, or Nothing over "", changes
    ''' nothing and raises nothing, and whichever blank was stored first stays. Non-blank values
    ''' compare case-sensitively, so "A1" over "a1" is a change.
    ''' </summary>
    Public Property Location_Name_TX() As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Location_Name_TX) = True Then
                m_Location_Name_TX = Value
                NotifyPropertyChanged("Location_Name_TX")
            Else
                If String.IsNullOrEmpty(m_Location_Name_TX) = False And String.IsNullOrEmpty(Value) = True Then
                    m_Location_Name_TX = Value
                    NotifyPropertyChanged("Location_Name_TX")
                Else
                    If String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Location_Name_TX) = False AndAlso Not Value.Equals(m_Location_Name_TX) Then
                        m_Location_Name_TX = Value
                        NotifyPropertyChanged("Location_Name_TX")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable decimal rule. With 3 stored, setting 3 again does nothing, while setting
    ''' Nothing clears the field and notifies.
    ''' </summary>
    Public Property Order_NR() As Decimal?
        Get
            If m_Order_NR Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Order_NR.Value, Decimal?)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Order_NR Is Nothing Then
                m_Order_NR = Value
                NotifyPropertyChanged("Order_NR")
            Else
                If m_Order_NR Is Nothing = False And Value.HasValue = False Then
                    m_Order_NR = Value
                    NotifyPropertyChanged("Order_NR")
                Else
                    If Value.HasValue = True AndAlso m_Order_NR Is Nothing = False AndAlso Not Value.Equals(CType(m_Order_NR, Decimal?)) Then
                        m_Order_NR = Value
                        NotifyPropertyChanged("Order_NR")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three-case rule for dates. Date equality compares the full value including time, so the
    ''' same day with a different time of day counts as a change.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Creat_DT.Value, Date?)
            End If
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue = True And m_Creat_DT Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            Else
                If m_Creat_DT Is Nothing = False And Value.HasValue = False Then
                    m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                Else
                    If Value.HasValue = True AndAlso m_Creat_DT Is Nothing = False AndAlso Not Value.Equals(CType(m_Creat_DT, Date?)) Then
                        m_Creat_DT = Value
                        NotifyPropertyChanged("Creat_DT")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same blank-aware string rule as Location_Name_TX.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Creat_BY) = True Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            Else
                If String.IsNullOrEmpty(m_Creat_BY) = False And String.IsNullOrEmpty(Value) = True Then
                    m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                Else
                    If String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Creat_BY) = False AndAlso Not Value.Equals(m_Creat_BY) Then
                        m_Creat_BY = Value
                        NotifyPropertyChanged("Creat_BY")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable date rule as Creat_DT.
    ''' </summary>
    Public Property Mod_DT() As Date?
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Mod_DT.Value, Date?)
            End If
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue = True And m_Mod_DT Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            Else
                If m_Mod_DT Is Nothing = False And Value.HasValue = False Then
                    m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                Else
                    If Value.HasValue = True AndAlso m_Mod_DT Is Nothing = False AndAlso Not Value.Equals(CType(m_Mod_DT, Date?)) Then
                        m_Mod_DT = Value
                        NotifyPropertyChanged("Mod_DT")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same blank-aware string rule as Location_Name_TX.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Mod_BY) = True Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            Else
                If String.IsNullOrEmpty(m_Mod_BY) = False And String.IsNullOrEmpty(Value) = True Then
                    m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                Else
                    If String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Mod_BY) = False AndAlso Not Value.Equals(m_Mod_BY) Then
                        m_Mod_BY = Value
                        NotifyPropertyChanged("Mod_BY")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults writes "Y" here. The setter applies no check on content, so any non-blank text
    ''' is stored as given.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Activ_YN) = True Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            Else
                If String.IsNullOrEmpty(m_Activ_YN) = False And String.IsNullOrEmpty(Value) = True Then
                    m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                Else
                    If String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Activ_YN) = False AndAlso Not Value.Equals(m_Activ_YN) Then
                        m_Activ_YN = Value
                        NotifyPropertyChanged("Activ_YN")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' No check on content: any non-blank text is stored, and a blank replaces a stored value only
    ''' when that value was non-blank.
    ''' </summary>
    Public Property Sale_YN() As String
        Get
            Return m_Sale_YN
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Sale_YN) = True Then
                m_Sale_YN = Value
                NotifyPropertyChanged("Sale_YN")
            Else
                If String.IsNullOrEmpty(m_Sale_YN) = False And String.IsNullOrEmpty(Value) = True Then
                    m_Sale_YN = Value
                    NotifyPropertyChanged("Sale_YN")
                Else
                    If String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Sale_YN) = False AndAlso Not Value.Equals(m_Sale_YN) Then
                        m_Sale_YN = Value
                        NotifyPropertyChanged("Sale_YN")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The change test is exact and case-sensitive, so a barcode that differs only by surrounding
    ''' spaces or letter case is stored and notified as a new value.
    ''' </summary>
    Public Property Location_Barcode_TX() As String
        Get
            Return m_Location_Barcode_TX
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Location_Barcode_TX) = True Then
                m_Location_Barcode_TX = Value
                NotifyPropertyChanged("Location_Barcode_TX")
            Else
                If String.IsNullOrEmpty(m_Location_Barcode_TX) = False And String.IsNullOrEmpty(Value) = True Then
                    m_Location_Barcode_TX = Value
                    NotifyPropertyChanged("Location_Barcode_TX")
                Else
                    If String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Location_Barcode_TX) = False AndAlso Not Value.Equals(m_Location_Barcode_TX) Then
                        m_Location_Barcode_TX = Value
                        NotifyPropertyChanged("Location_Barcode_TX")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable decimal rule as Order_NR.
    ''' </summary>
    Public Property Loc_Row_ID() As Decimal?
        Get
            If m_Loc_Row_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Loc_Row_ID.Value, Decimal?)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Loc_Row_ID Is Nothing Then
                m_Loc_Row_ID = Value
                NotifyPropertyChanged("Loc_Row_ID")
            Else
                If m_Loc_Row_ID Is Nothing = False And Value.HasValue = False Then
                    m_Loc_Row_ID = Value
                    NotifyPropertyChanged("Loc_Row_ID")
                Else
                    If Value.HasValue = True AndAlso m_Loc_Row_ID Is Nothing = False AndAlso Not Value.Equals(CType(m_Loc_Row_ID, Decimal?)) Then
                        m_Loc_Row_ID = Value
                        NotifyPropertyChanged("Loc_Row_ID")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable decimal rule as Order_NR.
    ''' </summary>
    Public Property Loc_Level_ID() As Decimal?
        Get
            If m_Loc_Level_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Loc_Level_ID.Value, Decimal?)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Loc_Level_ID Is Nothing Then
                m_Loc_Level_ID = Value
                NotifyPropertyChanged("Loc_Level_ID")
            Else
                If m_Loc_Level_ID Is Nothing = False And Value.HasValue = False Then
                    m_Loc_Level_ID = Value
                    NotifyPropertyChanged("Loc_Level_ID")
                Else
                    If Value.HasValue = True AndAlso m_Loc_Level_ID Is Nothing = False AndAlso Not Value.Equals(CType(m_Loc_Level_ID, Decimal?)) Then
                        m_Loc_Level_ID = Value
                        NotifyPropertyChanged("Loc_Level_ID")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable decimal rule as Order_NR.
    ''' </summary>
    Public Property Loc_Bin_ID() As Decimal?
        Get
            If m_Loc_Bin_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Loc_Bin_ID.Value, Decimal?)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Loc_Bin_ID Is Nothing Then
                m_Loc_Bin_ID = Value
                NotifyPropertyChanged("Loc_Bin_ID")
            Else
                If m_Loc_Bin_ID Is Nothing = False And Value.HasValue = False Then
                    m_Loc_Bin_ID = Value
                    NotifyPropertyChanged("Loc_Bin_ID")
                Else
                    If Value.HasValue = True AndAlso m_Loc_Bin_ID Is Nothing = False AndAlso Not Value.Equals(CType(m_Loc_Bin_ID, Decimal?)) Then
                        m_Loc_Bin_ID = Value
                        NotifyPropertyChanged("Loc_Bin_ID")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same blank-aware string rule as Location_Name_TX, compared case-sensitively.
    ''' </summary>
    Public Property Ref_Warehouse_Loc_Type_CD() As String
        Get
            Return m_Ref_Warehouse_Loc_Type_CD
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Ref_Warehouse_Loc_Type_CD) = True Then
                m_Ref_Warehouse_Loc_Type_CD = Value
                NotifyPropertyChanged("Ref_Warehouse_Loc_Type_CD")
            Else
                If String.IsNullOrEmpty(m_Ref_Warehouse_Loc_Type_CD) = False And String.IsNullOrEmpty(Value) = True Then
                    m_Ref_Warehouse_Loc_Type_CD = Value
                    NotifyPropertyChanged("Ref_Warehouse_Loc_Type_CD")
                Else
                    If String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Ref_Warehouse_Loc_Type_CD) = False AndAlso Not Value.Equals(m_Ref_Warehouse_Loc_Type_CD) Then
                        m_Ref_Warehouse_Loc_Type_CD = Value
                        NotifyPropertyChanged("Ref_Warehouse_Loc_Type_CD")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Original properties return the AcceptChanges baseline. They do not follow edits to the
    ''' current values, and they are Nothing until AcceptChanges has run.
    ''' </summary>
    Public ReadOnly Property OriginalWarehouse_Location_ID() As Decimal?
        Get
            Return m_OrgWarehouse_Location_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_ID() As Decimal?
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_Name_TX() As String
        Get
            Return m_OrgLocation_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalOrder_NR() As Decimal?
        Get
            Return m_OrgOrder_NR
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

    Public ReadOnly Property OriginalSale_YN() As String
        Get
            Return m_OrgSale_YN
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_Barcode_TX() As String
        Get
            Return m_OrgLocation_Barcode_TX
        End Get
    End Property

    Public ReadOnly Property OriginalLoc_Row_ID() As Decimal?
        Get
            Return m_OrgLoc_Row_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLoc_Level_ID() As Decimal?
        Get
            Return m_OrgLoc_Level_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLoc_Bin_ID() As Decimal?
        Get
            Return m_OrgLoc_Bin_ID
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Warehouse_Loc_Type_CD() As String
        Get
            Return m_OrgRef_Warehouse_Loc_Type_CD
        End Get
    End Property

#End Region

#Region " IBzSqlDataObject "

    ''' <summary>
    ''' Returns Warehouse_Location_ID as Object. Boxing a nullable with no value yields Nothing, so
    ''' an unassigned key comes back as Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Warehouse_Location_ID
        End Get
    End Property

#End Region

#Region " Load and Get Dtos  "

    ''' <summary>
    ''' Loads and accepts in one call, so afterwards the Original properties match the dto.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoWarehouseLocation)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The dto must not be Nothing. Each value goes through its property setter, so the usual
    ''' change rules apply. For example, a dto Nothing clears a stored number, while a dto "" over a
    ''' stored Nothing string leaves the Nothing in place.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoWarehouseLocation, ByVal Accept As Boolean)

        StartDataLoad()

        m_Dto = dto
        DtoGUID = dto.DtoGUID

        ' Only IsDeleted is taken from the dto's flags, and it is set before the fields. The dto's
        ' insert and change flags are not read here.
        IsDeleted = dto.IsDeleted
        Warehouse_Location_ID = dto.Warehouse_Location_ID
        Warehouse_ID = dto.Warehouse_ID
        Location_Name_TX = dto.Location_Name_TX
        Order_NR = dto.Order_NR
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Sale_YN = dto.Sale_YN
        Location_Barcode_TX = dto.Location_Barcode_TX
        Loc_Row_ID = dto.Loc_Row_ID
        Loc_Level_ID = dto.Loc_Level_ID
        Loc_Bin_ID = dto.Loc_Bin_ID
        Ref_Warehouse_Loc_Type_CD = dto.Ref_Warehouse_Loc_Type_CD

        EndDataLoad()

        ' With Accept False, the Original fields keep their earlier baseline, so the loaded values
        ' still differ from the originals.
        If Accept = True Then AcceptChanges()

        ' Child dtos are loaded after the accept step, whichever way Accept went.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto from the current values on every call and replaces m_Dto with it.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoWarehouseLocation

        m_Dto = New PosCommon.dtoWarehouseLocation
        m_Dto.DtoGUID = DtoGUID

        m_Dto.IsDeleted = IsDeleted
        ' IsDeleted is copied either way, but the other two flags exclude each other. An inserted
        ' object is sent with IsInserted only, and HasChanges is set only for one that is not
        ' inserted. For example, an object that was inserted and then edited goes out with
        ' IsInserted True and HasChanges not set by this code.
        If IsInserted = True Then
            m_Dto.IsInserted = True
        Else
            If HasChanges = True Then
                m_Dto.HasChanges = True
            End If
        End If

        m_Dto.Warehouse_Location_ID = Warehouse_Location_ID
        m_Dto.Warehouse_ID = Warehouse_ID
        m_Dto.Location_Name_TX = Location_Name_TX
        m_Dto.Order_NR = Order_NR
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Sale_YN = Sale_YN
        m_Dto.Location_Barcode_TX = Location_Barcode_TX
        m_Dto.Loc_Row_ID = Loc_Row_ID
        m_Dto.Loc_Level_ID = Loc_Level_ID
        m_Dto.Loc_Bin_ID = Loc_Bin_ID
        m_Dto.Ref_Warehouse_Loc_Type_CD = Ref_Warehouse_Loc_Type_CD

        ' Runs once m_Dto already holds this object's values and before it is returned.
        GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' Builds the copy with the parameterless constructor, so LoadNew runs first and each value
    ''' then goes through the setters, raising notifications on the copy. The copy gets a new
    ''' DtoGUID. Its Original fields, edit snapshot, ParentList and IsDeleted are not copied.
    ''' Because the string setters treat Nothing and "" alike, a blank in the source does not
    ''' replace a blank of the other kind already in the copy.
    ''' </summary>
    Public Function GetClone() As WarehouseLocation

        Dim _item As New WarehouseLocation

        _item.DtoGUID = System.Guid.NewGuid
        _item.Warehouse_Location_ID = Warehouse_Location_ID
        _item.Warehouse_ID = Warehouse_ID
        _item.Location_Name_TX = Location_Name_TX
        _item.Order_NR = Order_NR
        _item.Creat_DT = Creat_DT
        _item.Creat_BY = Creat_BY
        _item.Mod_DT = Mod_DT
        _item.Mod_BY = Mod_BY
        _item.Activ_YN = Activ_YN
        _item.Sale_YN = Sale_YN
        _item.Location_Barcode_TX = Location_Barcode_TX
        _item.Loc_Row_ID = Loc_Row_ID
        _item.Loc_Level_ID = Loc_Level_ID
        _item.Loc_Bin_ID = Loc_Bin_ID
        _item.Ref_Warehouse_Loc_Type_CD = Ref_Warehouse_Loc_Type_CD

        Return _item

    End Function

#End Region

End Class
