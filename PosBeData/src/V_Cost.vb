' Holds one cost record as an editable business object, with fifteen nullable fields kept in three
' parallel copies: the current values, an "Old" copy taken when an edit begins, and an "Org" copy
' taken when changes are accepted. Values arrive from a dtoV_Cost through LoadDataFromDto and are
' written through the property setters. Each setter raises a change notification only when the
' value really changes. GetDto packs the current values and the insert and change flags back into
' a fresh dtoV_Cost. BeginEdit and CancelEdit roll one edit session back from the Old copy, while
' AcceptChanges moves the baseline that the Original properties report.
Imports System.Data.SqlTypes
Imports GalriVik
Imports PosCommon

Public Class V_Cost
    Inherits BaseBizDataObject

#Region "Declarations - Fields - Variables"
    ''' <summary>
    ''' Identity carried to and from the DTO, so a DTO can be matched to the object it came from;
    ''' GetClone gives each copy a new one.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' The DTO last loaded or last built; both LoadDataFromDto and GetDto overwrite it.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_Cost

    ''' <summary>
    ''' Current values, one field per column; the property setters, LoadDataFromDto, CancelEdit and
    ''' the full constructor all write here.
    ''' </summary>
    Dim m_Price_id As Decimal?
    Dim m_Amnt_NR As Decimal?
    Dim m_Ref_Price_CD As String
    Dim m_Start_Time_DT As DateTime?
    Dim m_End_Time_DT As DateTime?
    Dim m_Item_ID As Decimal?
    Dim m_Store_ID As Decimal?
    Dim m_Creat_BY As String
    Dim m_Mod_BY As String
    Dim m_Creat_DT As DateTime?
    Dim m_Mod_DT As DateTime?
    Dim m_Activ_YN As String
    Dim m_Part_ID As Decimal?
    Dim m_Vendor_ID As Decimal?
    Dim m_Vendor_Name_TX As String

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session and read back only by CancelEdit.
    ''' </summary>
    Dim m_OldPrice_id As Decimal?
    Dim m_OldAmnt_NR As Decimal?
    Dim m_OldRef_Price_CD As String
    Dim m_OldStart_Time_DT As DateTime?
    Dim m_OldEnd_Time_DT As DateTime?
    Dim m_OldItem_ID As Decimal?
    Dim m_OldStore_ID As Decimal?
    Dim m_OldCreat_BY As String
    Dim m_OldMod_BY As String
    Dim m_OldCreat_DT As DateTime?
    Dim m_OldMod_DT As DateTime?
    Dim m_OldActiv_YN As String
    Dim m_OldPart_ID As Decimal?
    Dim m_OldVendor_ID As Decimal?
    Dim m_OldVendor_Name_TX As String

    ''' <summary>
    ''' Baseline taken by AcceptChanges; exposed read-only through the Original properties so
    ''' callers can compare it with the current values.
    ''' </summary>
    Dim m_OrgPrice_id As Decimal?
    Dim m_OrgAmnt_NR As Decimal?
    Dim m_OrgRef_Price_CD As String
    Dim m_OrgStart_Time_DT As DateTime?
    Dim m_OrgEnd_Time_DT As DateTime?
    Dim m_OrgItem_ID As Decimal?
    Dim m_OrgStore_ID As Decimal?
    Dim m_OrgCreat_BY As String
    Dim m_OrgMod_BY As String
    Dim m_OrgCreat_DT As DateTime?
    Dim m_OrgMod_DT As DateTime?
    Dim m_OrgActiv_YN As String
    Dim m_OrgPart_ID As Decimal?
    Dim m_OrgVendor_ID As Decimal?
    Dim m_OrgVendor_Name_TX As String

    ''' <summary>
    ''' The owning collection; it is used only so that CancelEdit can take a never-saved object back
    ''' out of it.
    ''' </summary>
    Friend m_ParentList As V_CostCollection

#End Region

#Region "Property Change Event Boilerplate"
    ''' <summary>
    ''' Defaults are assigned through the properties rather than the fields, so each one that
    ''' differs from the stored value raises its change notification.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Ref_Price_CD = "COST"
        Store_ID = 0
        Activ_YN = "Y"
    End Sub

#End Region

#Region "Object Creation"
    ''' <summary>
    ''' Goes through the base class's LoadNew; the full constructor below does not, so the two ways
    ''' of building an object differ in what that call sets up.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, so no change notifications fire, and the Org baseline stays
    ''' empty until AcceptChanges is called.
    ''' </summary>
    Sub New(ByVal nPrice_id As Decimal?, ByVal nAmnt_NR As Decimal?, ByVal nRef_Price_CD As String, ByVal nStart_Time_DT As DateTime?, ByVal nEnd_Time_DT As DateTime?, ByVal nItem_ID As Decimal?, ByVal nStore_ID As Decimal?, ByVal nCreat_BY As String, ByVal nMod_BY As String, ByVal nCreat_DT As DateTime?, ByVal nMod_DT As DateTime?, ByVal nActiv_YN As String, ByVal nPart_ID As Decimal?, ByVal nVendor_ID As Decimal?, ByVal nVendor_Name_TX As String)
        m_Price_id = nPrice_id
        m_Amnt_NR = nAmnt_NR
        m_Ref_Price_CD = nRef_Price_CD
        m_Start_Time_DT = nStart_Time_DT
        m_End_Time_DT = nEnd_Time_DT
        m_Item_ID = nItem_ID
        m_Store_ID = nStore_ID
        m_Creat_BY = nCreat_BY
        m_Mod_BY = nMod_BY
        m_Creat_DT = nCreat_DT
        m_Mod_DT = nMod_DT
        m_Activ_YN = nActiv_YN
        m_Part_ID = nPart_ID
        m_Vendor_ID = nVendor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
    End Sub
#End Region

#Region "Public Properties"
    Public Property ParentList() As V_CostCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_CostCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org baseline before the base class does its own accept
    ''' step, so the Original properties match the current values afterwards.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgPrice_id = m_Price_id
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgRef_Price_CD = m_Ref_Price_CD
        m_OrgStart_Time_DT = m_Start_Time_DT
        m_OrgEnd_Time_DT = m_End_Time_DT
        m_OrgItem_ID = m_Item_ID
        m_OrgStore_ID = m_Store_ID
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_BY = m_Mod_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_DT = m_Mod_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgPart_ID = m_Part_ID
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The Old snapshot is taken only when no edit is open, so nested BeginEdit calls keep the
    ''' values from the first call and one CancelEdit rolls back to that point.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not (m_Editing) Then
            m_OldPrice_id = m_Price_id
            m_OldAmnt_NR = m_Amnt_NR
            m_OldRef_Price_CD = m_Ref_Price_CD
            m_OldStart_Time_DT = m_Start_Time_DT
            m_OldEnd_Time_DT = m_End_Time_DT
            m_OldItem_ID = m_Item_ID
            m_OldStore_ID = m_Store_ID
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_BY = m_Mod_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_DT = m_Mod_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldPart_ID = m_Part_ID
            m_OldVendor_ID = m_Vendor_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the fields directly from the Old snapshot, so the rollback raises no change
    ''' notifications; with no edit open nothing is restored.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Price_id = m_OldPrice_id
            m_Amnt_NR = m_OldAmnt_NR
            m_Ref_Price_CD = m_OldRef_Price_CD
            m_Start_Time_DT = m_OldStart_Time_DT
            m_End_Time_DT = m_OldEnd_Time_DT
            m_Item_ID = m_OldItem_ID
            m_Store_ID = m_OldStore_ID
            m_Creat_BY = m_OldCreat_BY
            m_Mod_BY = m_OldMod_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_DT = m_OldMod_DT
            m_Activ_YN = m_OldActiv_YN
            m_Part_ID = m_OldPart_ID
            m_Vendor_ID = m_OldVendor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
        End If
        ' This check sits outside the editing test, so a new object is removed from its parent
        ' list on any CancelEdit, even one with no BeginEdit before it.
        If m_NewObject Then
            If Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the field's own value or Nothing. The setter splits into three cases so
    ''' that a notification fires only on a real change: null to value, value to null, or two
    ''' different values. Setting Nothing over Nothing, or the same value again, does nothing.
    ''' </summary>
    Public Property Price_id() As Decimal?
        Get
            If Not (m_Price_id.HasValue) Then
                Return Nothing
            Else
                Return m_Price_id.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' The non-short-circuit And is harmless here because both operands only read HasValue.
            If value.HasValue And Not m_Price_id.HasValue Then
                m_Price_id = value
                NotifyPropertyChanged("Price_id")
            ElseIf m_Price_id.HasValue And Not value.HasValue Then
                m_Price_id = value
                NotifyPropertyChanged("Price_id")
            ElseIf value.HasValue AndAlso m_Price_id.HasValue AndAlso Not value.Equals(m_Price_id) Then
                m_Price_id = value
                NotifyPropertyChanged("Price_id")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The equality test uses decimal equality, which ignores scale: with 5.0 stored, assigning
    ''' 5.00 matches the third branch's Equals, so the field keeps 5.0 and no notification fires.
    ''' </summary>
    Public Property Amnt_NR() As Decimal?
        Get
            If Not (m_Amnt_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Amnt_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Amnt_NR.HasValue Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue And Not value.HasValue Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not value.Equals(m_Amnt_NR) Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String.IsNullOrEmpty treats Nothing and "" as the same. With Nothing stored, assigning ""
    ''' passes none of the three tests, so the field stays Nothing and no notification fires; the
    ''' reverse case behaves the same.
    ''' </summary>
    Public Property Ref_Price_CD() As String
        Get
            Return m_Ref_Price_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Price_CD) Then
                m_Ref_Price_CD = value
                NotifyPropertyChanged("Ref_Price_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Price_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Price_CD = value
                NotifyPropertyChanged("Ref_Price_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Price_CD) AndAlso Not value.Equals(m_Ref_Price_CD) Then
                m_Ref_Price_CD = value
                NotifyPropertyChanged("Ref_Price_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable DateTime equality compares ticks only, so two values at the same instant but with
    ''' different Kind count as equal and are not replaced.
    ''' </summary>
    Public Property Start_Time_DT() As DateTime?
        Get
            If Not (m_Start_Time_DT.HasValue) Then
                Return Nothing
            Else
                Return m_Start_Time_DT.Value
            End If
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue And Not m_Start_Time_DT.HasValue Then
                m_Start_Time_DT = value
                NotifyPropertyChanged("Start_Time_DT")
            ElseIf m_Start_Time_DT.HasValue And Not value.HasValue Then
                m_Start_Time_DT = value
                NotifyPropertyChanged("Start_Time_DT")
            ElseIf value.HasValue AndAlso m_Start_Time_DT.HasValue AndAlso Not value.Equals(m_Start_Time_DT) Then
                m_Start_Time_DT = value
                NotifyPropertyChanged("Start_Time_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing here ties End_Time_DT to Start_Time_DT; any order between the two times is left to
    ''' callers.
    ''' </summary>
    Public Property End_Time_DT() As DateTime?
        Get
            If Not (m_End_Time_DT.HasValue) Then
                Return Nothing
            Else
                Return m_End_Time_DT.Value
            End If
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue And Not m_End_Time_DT.HasValue Then
                m_End_Time_DT = value
                NotifyPropertyChanged("End_Time_DT")
            ElseIf m_End_Time_DT.HasValue And Not value.HasValue Then
                m_End_Time_DT = value
                NotifyPropertyChanged("End_Time_DT")
            ElseIf value.HasValue AndAlso m_End_Time_DT.HasValue AndAlso Not value.Equals(m_End_Time_DT) Then
                m_End_Time_DT = value
                NotifyPropertyChanged("End_Time_DT")
            End If
        End Set
    End Property

    Public Property Item_ID() As Decimal?
        Get
            If Not (m_Item_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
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

    ''' <summary>
    ''' LoadDefaults assigns 0 here. Because 0 is a value and not Nothing, a later assignment of
    ''' Nothing still counts as a change and notifies.
    ''' </summary>
    Public Property Store_ID() As Decimal?
        Get
            If Not (m_Store_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not value.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same empty-equals-null rule as Ref_Price_CD, so an empty creator name can never
    ''' replace a stored Nothing.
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
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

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
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Creat_DT() As DateTime?
        Get
            If Not (m_Creat_DT.HasValue) Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Mod_DT() As DateTime?
        Get
            If Not (m_Mod_DT.HasValue) Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As DateTime?)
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

    ''' <summary>
    ''' The setter applies no restriction on content; LoadDefaults puts "Y" here, and a lowercase
    ''' "y" would count as a different value.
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
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Part_ID() As Decimal?
        Get
            If Not (m_Part_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Part_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Part_ID.HasValue Then
                m_Part_ID = value
                NotifyPropertyChanged("Part_ID")
            ElseIf m_Part_ID.HasValue And Not value.HasValue Then
                m_Part_ID = value
                NotifyPropertyChanged("Part_ID")
            ElseIf value.HasValue AndAlso m_Part_ID.HasValue AndAlso Not value.Equals(m_Part_ID) Then
                m_Part_ID = value
                NotifyPropertyChanged("Part_ID")
            End If
        End Set
    End Property

    Public Property Vendor_ID() As Decimal?
        Get
            If Not (m_Vendor_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Vendor_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Vendor_ID.HasValue Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue And Not value.HasValue Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not value.Equals(m_Vendor_ID) Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The vendor name is stored alongside Vendor_ID without any check that the two agree.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not value.Equals(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original properties return the baseline that the last AcceptChanges took; before any
    ''' accept they return Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalPrice_id() As Decimal?
        Get
            Return m_OrgPrice_id
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_NR() As Decimal?
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Price_CD() As String
        Get
            Return m_OrgRef_Price_CD
        End Get
    End Property

    Public ReadOnly Property OriginalStart_Time_DT() As DateTime?
        Get
            Return m_OrgStart_Time_DT
        End Get
    End Property

    Public ReadOnly Property OriginalEnd_Time_DT() As DateTime?
        Get
            Return m_OrgEnd_Time_DT
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As DateTime?
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalPart_ID() As Decimal?
        Get
            Return m_OrgPart_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_ID() As Decimal?
        Get
            Return m_OrgVendor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property

#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Boxes Price_id, so a record whose Price_id has no value reports Nothing as its key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Price_id
        End Get
    End Property


    ''' <summary>
    ''' Uses the overload below with acceptance on, so a plain load leaves the object without
    ''' pending changes against its baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_Cost)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The fields are assigned through the setters between StartDataLoad and EndDataLoad.
    ''' Acceptance comes after EndDataLoad, so the Org baseline captures the loaded values. Child
    ''' DTOs are loaded last, after the parent's own fields and baseline are in place.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_Cost, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        ' The DTO's GUID and deleted flag are taken over before the column values, so the object's
        ' identity is set before any field changes.
        DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Price_id = dto.Price_id
        Amnt_NR = dto.Amnt_NR
        Ref_Price_CD = dto.Ref_Price_CD
        Start_Time_DT = dto.Start_Time_DT
        End_Time_DT = dto.End_Time_DT
        Item_ID = dto.Item_ID
        Store_ID = dto.Store_ID
        Creat_BY = dto.Creat_BY
        Mod_BY = dto.Mod_BY
        Creat_DT = dto.Creat_DT
        Mod_DT = dto.Mod_DT
        Activ_YN = dto.Activ_YN
        Part_ID = dto.Part_ID
        Vendor_ID = dto.Vendor_ID
        Vendor_Name_TX = dto.Vendor_Name_TX
        EndDataLoad()
        ' With Accept set to False the loaded values stay pending against the previous baseline,
        ' which lets a caller apply a DTO as an edit instead of a fresh load.
        If Accept Then
            AcceptChanges()
        End If
        LoadDataInChildDtos()
    End Sub


    ''' <summary>
    ''' Builds a new DTO on each call and replaces m_Dto with it, so any earlier DTO returned here
    ''' is no longer referenced by this object.
    ''' </summary>
    Public Function GetDto() As dtoV_Cost
        m_Dto = New dtoV_Cost
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: an inserted object's DTO gets IsInserted, and HasChanges is
        ' left unset even if fields changed. The flags are only ever set to True here, never
        ' explicitly to False.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If

        m_Dto.Price_id = Price_id
        m_Dto.Amnt_NR = Amnt_NR
        m_Dto.Ref_Price_CD = Ref_Price_CD
        m_Dto.Start_Time_DT = Start_Time_DT
        m_Dto.End_Time_DT = End_Time_DT
        m_Dto.Item_ID = Item_ID
        m_Dto.Store_ID = Store_ID
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Part_ID = Part_ID
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        ' Child DTOs are gathered after the parent's fields are filled, into the m_Dto this call
        ' just created.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy is built with the parameterless constructor and filled through the setters. It gets
    ''' a new DtoGUID and none of the source's parent list, deleted flag, or Old and Org snapshots,
    ''' so it stands as a separate new object.
    ''' </summary>
    Public Function GetClone() As V_Cost
        Dim retVal As New V_Cost
        retVal.DtoGUID = Guid.NewGuid

        retVal.Price_id = Price_id
        retVal.Amnt_NR = Amnt_NR
        retVal.Ref_Price_CD = Ref_Price_CD
        retVal.Start_Time_DT = Start_Time_DT
        retVal.End_Time_DT = End_Time_DT
        retVal.Item_ID = Item_ID
        retVal.Store_ID = Store_ID
        retVal.Creat_BY = Creat_BY
        retVal.Mod_BY = Mod_BY
        retVal.Creat_DT = Creat_DT
        retVal.Mod_DT = Mod_DT
        retVal.Activ_YN = Activ_YN
        retVal.Part_ID = Part_ID
        retVal.Vendor_ID = Vendor_ID
        retVal.Vendor_Name_TX = Vendor_Name_TX
        Return retVal
    End Function

#End Region

End Class
