' Holds one warehouse location row as an editable object that raises a change notification only
' when a value really changes; besides the location's own data it carries the names of its
' warehouse, bin, row, level and location type. Each of the 22 values lives in three fields: the
' current value, an Old copy taken by BeginEdit so CancelEdit can roll back, and an Org copy taken
' by AcceptChanges and exposed through the read-only Original properties. Data comes in through
' the constructors or LoadDataFromDto, which pushes each dto value through the property setters.
' It goes out through GetDto, which builds a fresh dto flagged as inserted or changed. CancelEdit
' also takes a new object back out of its ParentList collection.
Imports PosCommon
Public Class V_WarehouseLocation
    Inherits GalriVik.BaseBizDataObject


    ''' <summary>
    ''' Identifier carried over from a loaded dto and copied back into every dto that GetDto builds;
    ''' CancelEdit and GetClone leave it alone.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' The dto last passed to LoadDataFromDto or last built by GetDto; GetDto replaces it on every
    ''' call.
    ''' </summary>
    Private m_Dto As dtoV_WarehouseLocation

    ''' <summary>
    ''' Current values, read and written through the public properties; the parameterised
    ''' constructor and CancelEdit write these fields directly, so neither raises a change
    ''' notification.
    ''' </summary>
    Private m_Warehouse_Location_ID As System.Nullable(Of Decimal)
    Private m_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_Location_Name_TX As String
    Private m_Order_NR As System.Nullable(Of Decimal)
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Sale_YN As String
    Private m_Location_Barcode_TX As String
    Private m_Warehouse_Name_TX As String
    Private m_Default_Warehouse_Location_ID As System.Nullable(Of Decimal)
    Private m_Loc_Bin_ID As System.Nullable(Of Decimal)
    Private m_Loc_Bin_Name_TX As String
    Private m_Ref_Bin_Type_CD As String
    Private m_Loc_Row_ID As System.Nullable(Of Decimal)
    Private m_Loc_Row_Name_TX As String
    Private m_Loc_Level_ID As System.Nullable(Of Decimal)
    Private m_Loc_Level_Name_TX As String
    Private m_Ref_Warehouse_Loc_Type_CD As String
    Private m_Warehouse_Loc_Type_Name_TX As String

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session and written back by CancelEdit; it
    ''' holds Nothing until BeginEdit has run once.
    ''' </summary>
    Private m_OldWarehouse_Location_ID As System.Nullable(Of Decimal)
    Private m_OldWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OldLocation_Name_TX As String
    Private m_OldOrder_NR As System.Nullable(Of Decimal)
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As System.Nullable(Of System.DateTime)
    Private m_OldMod_DT As System.Nullable(Of System.DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldSale_YN As String
    Private m_OldLocation_Barcode_TX As String
    Private m_OldWarehouse_Name_TX As String
    Private m_OldDefault_Warehouse_Location_ID As System.Nullable(Of Decimal)
    Private m_OldLoc_Bin_ID As System.Nullable(Of Decimal)
    Private m_OldLoc_Bin_Name_TX As String
    Private m_OldRef_Bin_Type_CD As String
    Private m_OldLoc_Row_ID As System.Nullable(Of Decimal)
    Private m_OldLoc_Row_Name_TX As String
    Private m_OldLoc_Level_ID As System.Nullable(Of Decimal)
    Private m_OldLoc_Level_Name_TX As String
    Private m_OldRef_Warehouse_Loc_Type_CD As String
    Private m_OldWarehouse_Loc_Type_Name_TX As String

    ''' <summary>
    ''' Snapshot taken by AcceptChanges and returned by the Original properties; it stays Nothing
    ''' until AcceptChanges runs, so an object built with the parameterised constructor reports no
    ''' originals yet.
    ''' </summary>
    Private m_OrgWarehouse_Location_ID As System.Nullable(Of Decimal)
    Private m_OrgWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OrgLocation_Name_TX As String
    Private m_OrgOrder_NR As System.Nullable(Of Decimal)
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As System.Nullable(Of System.DateTime)
    Private m_OrgMod_DT As System.Nullable(Of System.DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgSale_YN As String
    Private m_OrgLocation_Barcode_TX As String
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgDefault_Warehouse_Location_ID As System.Nullable(Of Decimal)
    Private m_OrgLoc_Bin_ID As System.Nullable(Of Decimal)
    Private m_OrgLoc_Bin_Name_TX As String
    Private m_OrgRef_Bin_Type_CD As String
    Private m_OrgLoc_Row_ID As System.Nullable(Of Decimal)
    Private m_OrgLoc_Row_Name_TX As String
    Private m_OrgLoc_Level_ID As System.Nullable(Of Decimal)
    Private m_OrgLoc_Level_Name_TX As String
    Private m_OrgRef_Warehouse_Loc_Type_CD As String
    Private m_OrgWarehouse_Loc_Type_Name_TX As String

    ''' <summary>
    ''' Collection this object belongs to; CancelEdit uses it to drop an object that was never
    ''' saved, so it must be set for that removal to happen.
    ''' </summary>
    Friend m_ParentList As V_WarehouseLocationCollection
    Public Overrides Sub LoadDefaults()
        ' Goes through the property setter rather than the field, so the change is notified like
        ' any user edit whenever the stored value was not already "Y".
        Activ_YN = "Y"
    End Sub

    Public Sub New()
        MyBase.New()
        ' Only this constructor calls LoadNew; the parameterised one below does not.
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Stores all 22 values straight into the fields, skipping the setters, so no notification is
    ''' raised and an empty string or Nothing is kept exactly as given. LoadNew is not called, so
    ''' Activ_YN is whatever the caller passes, not the "Y" default.
    ''' </summary>
    Public Sub New(ByVal nWarehouse_Location_ID As System.Nullable(Of Decimal), ByVal nWarehouse_ID As System.Nullable(Of Decimal), ByVal nLocation_Name_TX As String, ByVal nOrder_NR As System.Nullable(Of Decimal), ByVal nCreat_BY As String, ByVal nCreat_DT As System.Nullable(Of System.DateTime), ByVal nMod_DT As System.Nullable(Of System.DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nSale_YN As String, ByVal nLocation_Barcode_TX As String, ByVal nWarehouse_Name_TX As String, ByVal nDefault_Warehouse_Location_ID As System.Nullable(Of Decimal), ByVal nLoc_Bin_ID As System.Nullable(Of Decimal), ByVal nLoc_Bin_Name_TX As String, ByVal nRef_Bin_Type_CD As String, ByVal nLoc_Row_ID As System.Nullable(Of Decimal), ByVal nLoc_Row_Name_TX As String, ByVal nLoc_Level_ID As System.Nullable(Of Decimal), ByVal nLoc_Level_Name_TX As String, ByVal nRef_Warehouse_Loc_Type_CD As String, ByVal nWarehouse_Loc_Type_Name_TX As String)
        MyBase.New()
        Me.m_Warehouse_Location_ID = nWarehouse_Location_ID
        Me.m_Warehouse_ID = nWarehouse_ID
        Me.m_Location_Name_TX = nLocation_Name_TX
        Me.m_Order_NR = nOrder_NR
        Me.m_Creat_BY = nCreat_BY
        Me.m_Creat_DT = nCreat_DT
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN
        Me.m_Sale_YN = nSale_YN
        Me.m_Location_Barcode_TX = nLocation_Barcode_TX
        Me.m_Warehouse_Name_TX = nWarehouse_Name_TX
        Me.m_Default_Warehouse_Location_ID = nDefault_Warehouse_Location_ID
        Me.m_Loc_Bin_ID = nLoc_Bin_ID
        Me.m_Loc_Bin_Name_TX = nLoc_Bin_Name_TX
        Me.m_Ref_Bin_Type_CD = nRef_Bin_Type_CD
        Me.m_Loc_Row_ID = nLoc_Row_ID
        Me.m_Loc_Row_Name_TX = nLoc_Row_Name_TX
        Me.m_Loc_Level_ID = nLoc_Level_ID
        Me.m_Loc_Level_Name_TX = nLoc_Level_Name_TX
        Me.m_Ref_Warehouse_Loc_Type_CD = nRef_Warehouse_Loc_Type_CD
        Me.m_Warehouse_Loc_Type_Name_TX = nWarehouse_Loc_Type_Name_TX
    End Sub

    ''' <summary>
    ''' Read and written by the collection side; CancelEdit reads the same field directly.
    ''' </summary>
    Public Property ParentList() As V_WarehouseLocationCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_WarehouseLocationCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org fields before the base call, so the Original
    ''' properties report the values as they stood at this moment; calling it again moves that
    ''' baseline forward.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        Me.m_OrgWarehouse_Location_ID = Me.m_Warehouse_Location_ID
        Me.m_OrgWarehouse_ID = Me.m_Warehouse_ID
        Me.m_OrgLocation_Name_TX = Me.m_Location_Name_TX
        Me.m_OrgOrder_NR = Me.m_Order_NR
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        Me.m_OrgSale_YN = Me.m_Sale_YN
        Me.m_OrgLocation_Barcode_TX = Me.m_Location_Barcode_TX
        Me.m_OrgWarehouse_Name_TX = Me.m_Warehouse_Name_TX
        Me.m_OrgDefault_Warehouse_Location_ID = Me.m_Default_Warehouse_Location_ID
        Me.m_OrgLoc_Bin_ID = Me.m_Loc_Bin_ID
        Me.m_OrgLoc_Bin_Name_TX = Me.m_Loc_Bin_Name_TX
        Me.m_OrgRef_Bin_Type_CD = Me.m_Ref_Bin_Type_CD
        Me.m_OrgLoc_Row_ID = Me.m_Loc_Row_ID
        Me.m_OrgLoc_Row_Name_TX = Me.m_Loc_Row_Name_TX
        Me.m_OrgLoc_Level_ID = Me.m_Loc_Level_ID
        Me.m_OrgLoc_Level_Name_TX = Me.m_Loc_Level_Name_TX
        Me.m_OrgRef_Warehouse_Loc_Type_CD = Me.m_Ref_Warehouse_Loc_Type_CD
        Me.m_OrgWarehouse_Loc_Type_Name_TX = Me.m_Warehouse_Loc_Type_Name_TX
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first call of an edit session takes the snapshot; nested or repeated calls while
    ''' m_Editing is True keep the earlier snapshot, so CancelEdit rolls back to the state before
    ''' the first BeginEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If (Not Me.m_Editing) Then
            Me.m_OldWarehouse_Location_ID = Me.m_Warehouse_Location_ID
            Me.m_OldWarehouse_ID = Me.m_Warehouse_ID
            Me.m_OldLocation_Name_TX = Me.m_Location_Name_TX
            Me.m_OldOrder_NR = Me.m_Order_NR
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldActiv_YN = Me.m_Activ_YN
            Me.m_OldSale_YN = Me.m_Sale_YN
            Me.m_OldLocation_Barcode_TX = Me.m_Location_Barcode_TX
            Me.m_OldWarehouse_Name_TX = Me.m_Warehouse_Name_TX
            Me.m_OldDefault_Warehouse_Location_ID = Me.m_Default_Warehouse_Location_ID
            Me.m_OldLoc_Bin_ID = Me.m_Loc_Bin_ID
            Me.m_OldLoc_Bin_Name_TX = Me.m_Loc_Bin_Name_TX
            Me.m_OldRef_Bin_Type_CD = Me.m_Ref_Bin_Type_CD
            Me.m_OldLoc_Row_ID = Me.m_Loc_Row_ID
            Me.m_OldLoc_Row_Name_TX = Me.m_Loc_Row_Name_TX
            Me.m_OldLoc_Level_ID = Me.m_Loc_Level_ID
            Me.m_OldLoc_Level_Name_TX = Me.m_Loc_Level_Name_TX
            Me.m_OldRef_Warehouse_Loc_Type_CD = Me.m_Ref_Warehouse_Loc_Type_CD
            Me.m_OldWarehouse_Loc_Type_Name_TX = Me.m_Warehouse_Loc_Type_Name_TX
        End If
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Writes the Old fields back directly, so bound listeners get no change notification for the
    ''' restored values. Without a prior BeginEdit nothing is restored, but the parent-list removal
    ''' below still runs.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            Me.m_Warehouse_Location_ID = Me.m_OldWarehouse_Location_ID
            Me.m_Warehouse_ID = Me.m_OldWarehouse_ID
            Me.m_Location_Name_TX = Me.m_OldLocation_Name_TX
            Me.m_Order_NR = Me.m_OldOrder_NR
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_Sale_YN = Me.m_OldSale_YN
            Me.m_Location_Barcode_TX = Me.m_OldLocation_Barcode_TX
            Me.m_Warehouse_Name_TX = Me.m_OldWarehouse_Name_TX
            Me.m_Default_Warehouse_Location_ID = Me.m_OldDefault_Warehouse_Location_ID
            Me.m_Loc_Bin_ID = Me.m_OldLoc_Bin_ID
            Me.m_Loc_Bin_Name_TX = Me.m_OldLoc_Bin_Name_TX
            Me.m_Ref_Bin_Type_CD = Me.m_OldRef_Bin_Type_CD
            Me.m_Loc_Row_ID = Me.m_OldLoc_Row_ID
            Me.m_Loc_Row_Name_TX = Me.m_OldLoc_Row_Name_TX
            Me.m_Loc_Level_ID = Me.m_OldLoc_Level_ID
            Me.m_Loc_Level_Name_TX = Me.m_OldLoc_Level_Name_TX
            Me.m_Ref_Warehouse_Loc_Type_CD = Me.m_OldRef_Warehouse_Loc_Type_CD
            Me.m_Warehouse_Loc_Type_Name_TX = Me.m_OldWarehouse_Loc_Type_Name_TX
        End If
        ' Runs whether or not an edit was open: an object flagged as new is removed from its
        ' collection, so cancelling a new row discards it entirely; without a ParentList it stays
        ' in memory untouched.
        If (Me.m_NewObject And Not Me.m_ParentList Is Nothing) Then
            Me.m_ParentList.Remove(Me)
        End If
        ' Ends the session so the next BeginEdit takes a fresh snapshot.
        Me.m_Editing = False
    End Sub

    ''' <summary>
    ''' A plain field accessor with no notification, unlike the data properties below.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property


    ''' <summary>
    ''' Returns a fresh Nullable with the same value or Nothing, which for a value type gives the
    ''' same result as returning the field.
    ''' </summary>
    Public Property Warehouse_Location_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Warehouse_Location_ID.HasValue) Then Return Nothing Else Return New System.Nullable(Of Decimal)(m_Warehouse_Location_ID.Value)
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' The three branches cover every real change and notify once: Nothing to a value, a
            ' value to Nothing, and one value to a different one; setting the same value, or
            ' Nothing over Nothing, does nothing.
            If (value.HasValue And Not m_Warehouse_Location_ID.HasValue) Then
                m_Warehouse_Location_ID = value
                NotifyPropertyChanged("Warehouse_Location_ID")
            ElseIf (m_Warehouse_Location_ID.HasValue And Not value.HasValue) Then
                m_Warehouse_Location_ID = value
                NotifyPropertyChanged("Warehouse_Location_ID")
            ElseIf (value.HasValue AndAlso m_Warehouse_Location_ID.HasValue AndAlso Not value.Equals(m_Warehouse_Location_ID)) Then
                m_Warehouse_Location_ID = value
                NotifyPropertyChanged("Warehouse_Location_ID")
            End If
        End Set
    End Property

    Public Property Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Warehouse_ID.HasValue) Then Return Nothing Else Return New System.Nullable(Of Decimal)(m_Warehouse_ID.Value)
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' Zero counts as a value here: with Nothing stored, assigning 0 takes the first
            ' branch, stores 0 and notifies.
            If (value.HasValue And Not m_Warehouse_ID.HasValue) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf (m_Warehouse_ID.HasValue And Not value.HasValue) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf (value.HasValue AndAlso m_Warehouse_ID.HasValue AndAlso Not value.Equals(m_Warehouse_ID)) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property

    Public Property Location_Name_TX() As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(value As String)
            ' IsNullOrEmpty treats Nothing and "" alike, so with Nothing stored, assigning ""
            ' matches no branch and the field stays Nothing; with "" stored, assigning Nothing
            ' also changes nothing.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Location_Name_TX)) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Location_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Location_Name_TX) AndAlso Not value.Equals(m_Location_Name_TX)) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            End If
        End Set
    End Property

    Public Property Order_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Order_NR.HasValue) Then Return Nothing Else Return New System.Nullable(Of Decimal)(m_Order_NR.Value)
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' Same three-branch rule as Warehouse_Location_ID; the value is stored as given, with
            ' no range or sign check.
            If (value.HasValue And Not m_Order_NR.HasValue) Then
                m_Order_NR = value
                NotifyPropertyChanged("Order_NR")
            ElseIf (m_Order_NR.HasValue And Not value.HasValue) Then
                m_Order_NR = value
                NotifyPropertyChanged("Order_NR")
            ElseIf (value.HasValue AndAlso m_Order_NR.HasValue AndAlso Not value.Equals(m_Order_NR)) Then
                m_Order_NR = value
                NotifyPropertyChanged("Order_NR")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            ' Same rule as Location_Name_TX: only a switch between empty and non-empty, or between
            ' two different non-empty strings, stores and notifies.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime equality compares ticks only, so a value with the same ticks but a different Kind
    ''' than the stored one matches the third test, is not stored, and the old Kind stays.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of System.DateTime)
        Get
            If (Not m_Creat_DT.HasValue) Then Return Nothing Else Return New System.Nullable(Of System.DateTime)(m_Creat_DT.Value)
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            If (value.HasValue And Not m_Creat_DT.HasValue) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue And Not value.HasValue) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT)) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rule as Creat_DT; a time differing by a single tick is a change and notifies.
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of System.DateTime)
        Get
            If (Not m_Mod_DT.HasValue) Then Return Nothing Else Return New System.Nullable(Of System.DateTime)(m_Mod_DT.Value)
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            If (value.HasValue And Not m_Mod_DT.HasValue) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue And Not value.HasValue) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT)) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rule as Creat_BY, including the Nothing and "" equivalence.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No check limits this to "Y" or "N": any string is stored, and because the comparison is
    ''' case-sensitive, "y" replacing the default "Y" counts as a change.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same free-form rule as Activ_YN; clearing it to "" or Nothing only notifies when a non-empty
    ''' value was stored.
    ''' </summary>
    Public Property Sale_YN() As String
        Get
            Return m_Sale_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sale_YN)) Then
                m_Sale_YN = value
                NotifyPropertyChanged("Sale_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Sale_YN) And String.IsNullOrEmpty(value)) Then
                m_Sale_YN = value
                NotifyPropertyChanged("Sale_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sale_YN) AndAlso Not value.Equals(m_Sale_YN)) Then
                m_Sale_YN = value
                NotifyPropertyChanged("Sale_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A barcode differing only in letter case is treated as a new value; surrounding spaces are
    ''' kept as given and also count as a difference.
    ''' </summary>
    Public Property Location_Barcode_TX() As String
        Get
            Return m_Location_Barcode_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Location_Barcode_TX)) Then
                m_Location_Barcode_TX = value
                NotifyPropertyChanged("Location_Barcode_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Location_Barcode_TX) And String.IsNullOrEmpty(value)) Then
                m_Location_Barcode_TX = value
                NotifyPropertyChanged("Location_Barcode_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Location_Barcode_TX) AndAlso Not value.Equals(m_Location_Barcode_TX)) Then
                m_Location_Barcode_TX = value
                NotifyPropertyChanged("Location_Barcode_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Location_Name_TX; the name is stored alongside Warehouse_ID with no
    ''' check that the two agree.
    ''' </summary>
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Warehouse_Name_TX)) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso Not value.Equals(m_Warehouse_Name_TX)) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held separately from Warehouse_Location_ID and follows the same three-branch rule; nothing
    ''' here compares the two values.
    ''' </summary>
    Public Property Default_Warehouse_Location_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Default_Warehouse_Location_ID.HasValue) Then Return Nothing Else Return New System.Nullable(Of Decimal)(m_Default_Warehouse_Location_ID.Value)
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And Not m_Default_Warehouse_Location_ID.HasValue) Then
                m_Default_Warehouse_Location_ID = value
                NotifyPropertyChanged("Default_Warehouse_Location_ID")
            ElseIf (m_Default_Warehouse_Location_ID.HasValue And Not value.HasValue) Then
                m_Default_Warehouse_Location_ID = value
                NotifyPropertyChanged("Default_Warehouse_Location_ID")
            ElseIf (value.HasValue AndAlso m_Default_Warehouse_Location_ID.HasValue AndAlso Not value.Equals(m_Default_Warehouse_Location_ID)) Then
                m_Default_Warehouse_Location_ID = value
                NotifyPropertyChanged("Default_Warehouse_Location_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable rule; Loc_Bin_Name_TX and Ref_Bin_Type_CD are separate properties and are not
    ''' updated when this one changes.
    ''' </summary>
    Public Property Loc_Bin_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Loc_Bin_ID.HasValue) Then Return Nothing Else Return New System.Nullable(Of Decimal)(m_Loc_Bin_ID.Value)
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And Not m_Loc_Bin_ID.HasValue) Then
                m_Loc_Bin_ID = value
                NotifyPropertyChanged("Loc_Bin_ID")
            ElseIf (m_Loc_Bin_ID.HasValue And Not value.HasValue) Then
                m_Loc_Bin_ID = value
                NotifyPropertyChanged("Loc_Bin_ID")
            ElseIf (value.HasValue AndAlso m_Loc_Bin_ID.HasValue AndAlso Not value.Equals(m_Loc_Bin_ID)) Then
                m_Loc_Bin_ID = value
                NotifyPropertyChanged("Loc_Bin_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule; it is not derived from Loc_Bin_ID, so changing one leaves the other as it
    ''' was.
    ''' </summary>
    Public Property Loc_Bin_Name_TX() As String
        Get
            Return m_Loc_Bin_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Loc_Bin_Name_TX)) Then
                m_Loc_Bin_Name_TX = value
                NotifyPropertyChanged("Loc_Bin_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Loc_Bin_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Loc_Bin_Name_TX = value
                NotifyPropertyChanged("Loc_Bin_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Loc_Bin_Name_TX) AndAlso Not value.Equals(m_Loc_Bin_Name_TX)) Then
                m_Loc_Bin_Name_TX = value
                NotifyPropertyChanged("Loc_Bin_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as given with the case-sensitive comparison; no lookup or validation of the code
    ''' happens here.
    ''' </summary>
    Public Property Ref_Bin_Type_CD() As String
        Get
            Return m_Ref_Bin_Type_CD
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Bin_Type_CD)) Then
                m_Ref_Bin_Type_CD = value
                NotifyPropertyChanged("Ref_Bin_Type_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Bin_Type_CD) And String.IsNullOrEmpty(value)) Then
                m_Ref_Bin_Type_CD = value
                NotifyPropertyChanged("Ref_Bin_Type_CD")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Bin_Type_CD) AndAlso Not value.Equals(m_Ref_Bin_Type_CD)) Then
                m_Ref_Bin_Type_CD = value
                NotifyPropertyChanged("Ref_Bin_Type_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable rule as Loc_Bin_ID; Nothing and 0 are distinct states.
    ''' </summary>
    Public Property Loc_Row_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Loc_Row_ID.HasValue) Then Return Nothing Else Return New System.Nullable(Of Decimal)(m_Loc_Row_ID.Value)
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And Not m_Loc_Row_ID.HasValue) Then
                m_Loc_Row_ID = value
                NotifyPropertyChanged("Loc_Row_ID")
            ElseIf (m_Loc_Row_ID.HasValue And Not value.HasValue) Then
                m_Loc_Row_ID = value
                NotifyPropertyChanged("Loc_Row_ID")
            ElseIf (value.HasValue AndAlso m_Loc_Row_ID.HasValue AndAlso Not value.Equals(m_Loc_Row_ID)) Then
                m_Loc_Row_ID = value
                NotifyPropertyChanged("Loc_Row_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule; set independently of Loc_Row_ID.
    ''' </summary>
    Public Property Loc_Row_Name_TX() As String
        Get
            Return m_Loc_Row_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Loc_Row_Name_TX)) Then
                m_Loc_Row_Name_TX = value
                NotifyPropertyChanged("Loc_Row_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Loc_Row_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Loc_Row_Name_TX = value
                NotifyPropertyChanged("Loc_Row_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Loc_Row_Name_TX) AndAlso Not value.Equals(m_Loc_Row_Name_TX)) Then
                m_Loc_Row_Name_TX = value
                NotifyPropertyChanged("Loc_Row_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable rule as Loc_Bin_ID.
    ''' </summary>
    Public Property Loc_Level_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Loc_Level_ID.HasValue) Then Return Nothing Else Return New System.Nullable(Of Decimal)(m_Loc_Level_ID.Value)
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And Not m_Loc_Level_ID.HasValue) Then
                m_Loc_Level_ID = value
                NotifyPropertyChanged("Loc_Level_ID")
            ElseIf (m_Loc_Level_ID.HasValue And Not value.HasValue) Then
                m_Loc_Level_ID = value
                NotifyPropertyChanged("Loc_Level_ID")
            ElseIf (value.HasValue AndAlso m_Loc_Level_ID.HasValue AndAlso Not value.Equals(m_Loc_Level_ID)) Then
                m_Loc_Level_ID = value
                NotifyPropertyChanged("Loc_Level_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule; set independently of Loc_Level_ID.
    ''' </summary>
    Public Property Loc_Level_Name_TX() As String
        Get
            Return m_Loc_Level_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Loc_Level_Name_TX)) Then
                m_Loc_Level_Name_TX = value
                NotifyPropertyChanged("Loc_Level_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Loc_Level_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Loc_Level_Name_TX = value
                NotifyPropertyChanged("Loc_Level_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Loc_Level_Name_TX) AndAlso Not value.Equals(m_Loc_Level_Name_TX)) Then
                m_Loc_Level_Name_TX = value
                NotifyPropertyChanged("Loc_Level_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Ref_Bin_Type_CD; the code is stored without validation.
    ''' </summary>
    Public Property Ref_Warehouse_Loc_Type_CD() As String
        Get
            Return m_Ref_Warehouse_Loc_Type_CD
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Warehouse_Loc_Type_CD)) Then
                m_Ref_Warehouse_Loc_Type_CD = value
                NotifyPropertyChanged("Ref_Warehouse_Loc_Type_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Warehouse_Loc_Type_CD) And String.IsNullOrEmpty(value)) Then
                m_Ref_Warehouse_Loc_Type_CD = value
                NotifyPropertyChanged("Ref_Warehouse_Loc_Type_CD")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Warehouse_Loc_Type_CD) AndAlso Not value.Equals(m_Ref_Warehouse_Loc_Type_CD)) Then
                m_Ref_Warehouse_Loc_Type_CD = value
                NotifyPropertyChanged("Ref_Warehouse_Loc_Type_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule; it is not derived from Ref_Warehouse_Loc_Type_CD and must be set on its
    ''' own.
    ''' </summary>
    Public Property Warehouse_Loc_Type_Name_TX() As String
        Get
            Return m_Warehouse_Loc_Type_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Warehouse_Loc_Type_Name_TX)) Then
                m_Warehouse_Loc_Type_Name_TX = value
                NotifyPropertyChanged("Warehouse_Loc_Type_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Warehouse_Loc_Type_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Warehouse_Loc_Type_Name_TX = value
                NotifyPropertyChanged("Warehouse_Loc_Type_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Loc_Type_Name_TX) AndAlso Not value.Equals(m_Warehouse_Loc_Type_Name_TX)) Then
                m_Warehouse_Loc_Type_Name_TX = value
                NotifyPropertyChanged("Warehouse_Loc_Type_Name_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' The Original properties return the Org snapshot from the last AcceptChanges; comparing one
    ''' with its current property shows whether that value was edited since then.
    ''' </summary>
    Public ReadOnly Property OriginalWarehouse_Location_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_Location_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_Name_TX() As String
        Get
            Return m_OrgLocation_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalOrder_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgOrder_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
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

    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDefault_Warehouse_Location_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Warehouse_Location_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLoc_Bin_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgLoc_Bin_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLoc_Bin_Name_TX() As String
        Get
            Return m_OrgLoc_Bin_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Bin_Type_CD() As String
        Get
            Return m_OrgRef_Bin_Type_CD
        End Get
    End Property

    Public ReadOnly Property OriginalLoc_Row_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgLoc_Row_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLoc_Row_Name_TX() As String
        Get
            Return m_OrgLoc_Row_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalLoc_Level_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgLoc_Level_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLoc_Level_Name_TX() As String
        Get
            Return m_OrgLoc_Level_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Warehouse_Loc_Type_CD() As String
        Get
            Return m_OrgRef_Warehouse_Loc_Type_CD
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Loc_Type_Name_TX() As String
        Get
            Return m_OrgWarehouse_Loc_Type_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Returns the location id as the key; when no id is set, the empty Nullable boxes to Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Warehouse_Location_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values become the Original baseline at once.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_WarehouseLocation)
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoV_WarehouseLocation, ByVal Accept As Boolean)
        ' Every value is assigned through its setter between StartDataLoad and EndDataLoad, so the
        ' setters' change rules apply: a dto string of "" over a stored Nothing leaves Nothing.
        Me.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the dto before the values, and DtoGUID is kept so GetDto can
        ' hand the same identifier back.
        Me.IsDeleted = dto.IsDeleted
        Me.Warehouse_Location_ID = dto.Warehouse_Location_ID
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.Location_Name_TX = dto.Location_Name_TX
        Me.Order_NR = dto.Order_NR
        Me.Creat_BY = dto.Creat_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Sale_YN = dto.Sale_YN
        Me.Location_Barcode_TX = dto.Location_Barcode_TX
        Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
        Me.Default_Warehouse_Location_ID = dto.Default_Warehouse_Location_ID
        Me.Loc_Bin_ID = dto.Loc_Bin_ID
        Me.Loc_Bin_Name_TX = dto.Loc_Bin_Name_TX
        Me.Ref_Bin_Type_CD = dto.Ref_Bin_Type_CD
        Me.Loc_Row_ID = dto.Loc_Row_ID
        Me.Loc_Row_Name_TX = dto.Loc_Row_Name_TX
        Me.Loc_Level_ID = dto.Loc_Level_ID
        Me.Loc_Level_Name_TX = dto.Loc_Level_Name_TX
        Me.Ref_Warehouse_Loc_Type_CD = dto.Ref_Warehouse_Loc_Type_CD
        Me.Warehouse_Loc_Type_Name_TX = dto.Warehouse_Loc_Type_Name_TX
        ' EndDataLoad runs before AcceptChanges, so the Org snapshot is taken from the fully
        ' loaded values.
        Me.EndDataLoad()
        ' With Accept False the Org fields keep their earlier values, so the Original properties
        ' still report the state before the load.
        If (Accept) Then Me.AcceptChanges()
        ' Child dtos are loaded last, after this object's own values and any accept are done.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call, so dtos returned earlier are not updated by later edits.
    ''' </summary>
    Public Function GetDto() As dtoV_WarehouseLocation
        m_Dto = New dtoV_WarehouseLocation
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Insert takes precedence: a new object that was also edited is sent with only IsInserted
        ' set, and an unchanged existing object gets neither flag.
        If (Me.IsInserted) Then
            m_Dto.IsInserted = True
        ElseIf (Me.HasChanges) Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the public getters, so Nothing and empty strings pass to the dto
        ' exactly as stored.
        m_Dto.Warehouse_Location_ID = Me.Warehouse_Location_ID
        m_Dto.Warehouse_ID = Me.Warehouse_ID
        m_Dto.Location_Name_TX = Me.Location_Name_TX
        m_Dto.Order_NR = Me.Order_NR
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Sale_YN = Me.Sale_YN
        m_Dto.Location_Barcode_TX = Me.Location_Barcode_TX
        m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
        m_Dto.Default_Warehouse_Location_ID = Me.Default_Warehouse_Location_ID
        m_Dto.Loc_Bin_ID = Me.Loc_Bin_ID
        m_Dto.Loc_Bin_Name_TX = Me.Loc_Bin_Name_TX
        m_Dto.Ref_Bin_Type_CD = Me.Ref_Bin_Type_CD
        m_Dto.Loc_Row_ID = Me.Loc_Row_ID
        m_Dto.Loc_Row_Name_TX = Me.Loc_Row_Name_TX
        m_Dto.Loc_Level_ID = Me.Loc_Level_ID
        m_Dto.Loc_Level_Name_TX = Me.Loc_Level_Name_TX
        m_Dto.Ref_Warehouse_Loc_Type_CD = Me.Ref_Warehouse_Loc_Type_CD
        m_Dto.Warehouse_Loc_Type_Name_TX = Me.Warehouse_Loc_Type_Name_TX
        ' Called after m_Dto is assigned and filled, so child dtos are gathered once the parent
        ' dto holds all its values.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Runs the parameterless constructor, so LoadNew runs first and the 22 values are then
    ''' assigned through the setters; DtoGUID, IsDeleted, ParentList and the Old and Org snapshots
    ''' are not copied. Because of the setter rules, a source string of "" leaves the clone's field
    ''' Nothing when it started as Nothing, while a source Activ_YN of "" or Nothing clears a "Y"
    ''' already there.
    ''' </summary>
    Public Function GetClone() As V_WarehouseLocation
        Return New V_WarehouseLocation With {.Warehouse_Location_ID = Warehouse_Location_ID, .Warehouse_ID = Warehouse_ID, .Location_Name_TX = Location_Name_TX, .Order_NR = Order_NR, .Creat_BY = Creat_BY, .Creat_DT = Creat_DT, .Mod_DT = Mod_DT, .Mod_BY = Mod_BY, .Activ_YN = Activ_YN, .Sale_YN = Sale_YN, .Location_Barcode_TX = Location_Barcode_TX, .Warehouse_Name_TX = Warehouse_Name_TX, .Default_Warehouse_Location_ID = Default_Warehouse_Location_ID, .Loc_Bin_ID = Loc_Bin_ID, .Loc_Bin_Name_TX = Loc_Bin_Name_TX, .Ref_Bin_Type_CD = Ref_Bin_Type_CD, .Loc_Row_ID = Loc_Row_ID, .Loc_Row_Name_TX = Loc_Row_Name_TX, .Loc_Level_ID = Loc_Level_ID, .Loc_Level_Name_TX = Loc_Level_Name_TX, .Ref_Warehouse_Loc_Type_CD = Ref_Warehouse_Loc_Type_CD, .Warehouse_Loc_Type_Name_TX = Warehouse_Loc_Type_Name_TX}
    End Function


End Class
