' Holds one promotion row as a change-tracked object: thirteen field values kept as current,
' pre-edit ("Old") and last-accepted ("Org") copies. LoadDataFromDto fills the current values from
' a dtoV_PromoLocator through the property setters, then by default calls AcceptChanges to copy
' them into the Org set. BeginEdit snapshots the current set into the Old set; CancelEdit restores
' it and drops a new object from its parent list. GetDto goes the other way, building a fresh
' transfer object that carries insert or change flags. Each setter raises NotifyPropertyChanged
' only when the stored value really changes.
Imports GalriVik
Imports PosCommon

''' <summary>
''' Uses m_Editing, m_NewObject, IsInserted, HasChanges, IsDeleted, NotifyPropertyChanged,
''' StartDataLoad, EndDataLoad, LoadNew, LoadDataInChildDtos and GetChildDtos without declaring them
''' in this class.
''' </summary>
Public Class V_PromoLocator
    Inherits BaseBizDataObject


#Region "code for dataobject"

    'DO NOT EVER EDIT THIS SECTION!!!

#Region "local fields and constructors for dataobject"
    ''' <summary>
    ''' Identity shared with the transfer object: copied from the dto on load and back into each new
    ''' dto, while GetClone gives the copy a fresh one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last dto loaded or built; both LoadDataFromDto and GetDto overwrite it.
    ''' </summary>
    Private m_Dto As dtoV_PromoLocator
    ''' <summary>
    ''' Current values, written by the setters, by the full constructor and by CancelEdit.
    ''' </summary>
    Private m_Promo_ID As Nullable(Of Decimal)
    Private m_Promo_Name_TX As String
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Start_DT As Nullable(Of Date)
    Private m_End_DT As Nullable(Of Date)
    Private m_Promo_Type As String
    Private m_Activ_YN As String
    Private m_Store_Name_TX As String
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Promo_Type_Name_TX As String
    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit and restored by CancelEdit; it stays
    ''' Nothing until BeginEdit has run.
    ''' </summary>
    Private m_OldPromo_ID As Nullable(Of Decimal)
    Private m_OldPromo_Name_TX As String
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldStart_DT As Nullable(Of Date)
    Private m_OldEnd_DT As Nullable(Of Date)
    Private m_OldPromo_Type As String
    Private m_OldActiv_YN As String
    Private m_OldStore_Name_TX As String
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldPromo_Type_Name_TX As String
    ''' <summary>
    ''' Baseline set by AcceptChanges and read through the Original* properties; it stays Nothing
    ''' until AcceptChanges has run.
    ''' </summary>
    Private m_OrgPromo_ID As Nullable(Of Decimal)
    Private m_OrgPromo_Name_TX As String
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_OrgStart_DT As Nullable(Of Date)
    Private m_OrgEnd_DT As Nullable(Of Date)
    Private m_OrgPromo_Type As String
    Private m_OrgActiv_YN As String
    Private m_OrgStore_Name_TX As String
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgPromo_Type_Name_TX As String
    ''' <summary>
    ''' Friend so the collection can attach itself; CancelEdit uses it to remove an uncommitted new
    ''' object.
    ''' </summary>
    Friend m_ParentList As V_PromoLocatorCollection

    ''' <summary>
    ''' All fields start as Nothing; LoadNew runs after base construction.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Assigns the fields directly, bypassing the setters, so no change notifications fire and
    ''' LoadNew is not called; the Org and Old sets stay Nothing until AcceptChanges or BeginEdit
    ''' run.
    ''' </summary>
    Public Sub New(nPromo_ID As Nullable(Of Decimal), _
                  nPromo_Name_TX As String, _
                  nStore_ID As Nullable(Of Decimal), _
                  nStart_DT As Nullable(Of Date), _
                  nEnd_DT As Nullable(Of Date), _
                  nPromo_Type As String, _
                  nActiv_YN As String, _
                  nStore_Name_TX As String, _
                  nMod_BY As String, _
                  nMod_DT As Nullable(Of Date), _
                  nCreat_BY As String, _
                  nCreat_DT As Nullable(Of Date), _
                  nPromo_Type_Name_TX As String)

        MyBase.New()
        m_Promo_ID = nPromo_ID
        m_Promo_Name_TX = nPromo_Name_TX
        m_Store_ID = nStore_ID
        m_Start_DT = nStart_DT
        m_End_DT = nEnd_DT
        m_Promo_Type = nPromo_Type
        m_Activ_YN = nActiv_YN
        m_Store_Name_TX = nStore_Name_TX
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Promo_Type_Name_TX = nPromo_Type_Name_TX

    End Sub

    Public Property ParentList() As V_PromoLocatorCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_PromoLocatorCollection)
            m_ParentList = Value
        End Set
    End Property

    'since this class is never used as an inherited class,
    'this procedure could be NotOverridable, but I will leave it overridable anyway
    Public Overrides Sub AcceptChanges()

        ' Makes the current values the new baseline, so later comparisons against the Original*
        ' properties start from here.
        m_OrgPromo_ID = m_Promo_ID
        m_OrgPromo_Name_TX = m_Promo_Name_TX
        m_OrgStore_ID = m_Store_ID
        m_OrgStart_DT = m_Start_DT
        m_OrgEnd_DT = m_End_DT
        m_OrgPromo_Type = m_Promo_Type
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStore_Name_TX = m_Store_Name_TX
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgPromo_Type_Name_TX = m_Promo_Type_Name_TX

        ' The Org copies are already updated when the base AcceptChanges runs.
        MyBase.AcceptChanges()
    End Sub
    'since this class is never used as an inherited class,
    'this procedure could be NotOverridable, but I will leave it overridable anyway
    Public Overrides Sub BeginEdit()

        ' Only the first BeginEdit of an edit takes the snapshot. Example: Store_ID is 5,
        ' BeginEdit, set 7, BeginEdit again; the Old value stays 5 and CancelEdit restores 5, not
        ' 7.
        If m_Editing = False Then
            m_OldPromo_ID = m_Promo_ID
            m_OldPromo_Name_TX = m_Promo_Name_TX
            m_OldStore_ID = m_Store_ID
            m_OldStart_DT = m_Start_DT
            m_OldEnd_DT = m_End_DT
            m_OldPromo_Type = m_Promo_Type
            m_OldActiv_YN = m_Activ_YN
            m_OldStore_Name_TX = m_Store_Name_TX
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldPromo_Type_Name_TX = m_Promo_Type_Name_TX
        End If
        m_Editing = True
    End Sub
    'since this class is never used as an inherited class,
    'this procedure could be NotOverridable, but I will leave it overridable anyway
    Public Overrides Sub CancelEdit()
        ' Restores by writing the fields directly, so bound listeners get no NotifyPropertyChanged
        ' for the reverted values.
        If m_Editing Then
            m_Promo_ID = m_OldPromo_ID
            m_Promo_Name_TX = m_OldPromo_Name_TX
            m_Store_ID = m_OldStore_ID
            m_Start_DT = m_OldStart_DT
            m_End_DT = m_OldEnd_DT
            m_Promo_Type = m_OldPromo_Type
            m_Activ_YN = m_OldActiv_YN
            m_Store_Name_TX = m_OldStore_Name_TX
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Promo_Type_Name_TX = m_OldPromo_Type_Name_TX
        End If

        ' Runs whether or not an edit was open, so cancelling a new object always detaches it from
        ' its parent list when one is set.
        If m_NewObject And m_ParentList IsNot Nothing Then m_ParentList.Remove(Me)

        ' Cleared so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
#End Region

#Region "public properties for dataobject"

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns Nothing when empty, otherwise a new Nullable holding the same value.
    ''' </summary>
    Public Property Promo_ID() As Nullable(Of Decimal)
        Get
            If m_Promo_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Promo_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Three cases change the field and notify: empty to value, value to empty, value to a
            ' different value. Empty to empty, or an equal value, does nothing. Example: field 10,
            ' set 10, no event; set 12, field becomes 12 and "Promo_ID" is raised.
            If Value.HasValue And Not m_Promo_ID.HasValue Then
                m_Promo_ID = Value
                NotifyPropertyChanged("Promo_ID")
            ElseIf m_Promo_ID.HasValue And Not Value.HasValue Then
                m_Promo_ID = Value
                NotifyPropertyChanged("Promo_ID")
            ElseIf Value.HasValue AndAlso m_Promo_ID.HasValue AndAlso Not Value.Equals(m_Promo_ID) Then
                m_Promo_ID = Value
                NotifyPropertyChanged("Promo_ID")
            End If
        End Set
    End Property
    Public Property Promo_Name_TX() As String
        Get
            Return m_Promo_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" count as the same empty state. Setting "" over Nothing, or Nothing
            ' over "", matches no branch, so the field keeps its old form and no event fires.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Promo_Name_TX) Then
                m_Promo_Name_TX = Value
                NotifyPropertyChanged("Promo_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Promo_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Promo_Name_TX = Value
                NotifyPropertyChanged("Promo_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Promo_Name_TX) AndAlso Not Value.Equals(m_Promo_Name_TX) Then
                m_Promo_Name_TX = Value
                NotifyPropertyChanged("Promo_Name_TX")
            End If
        End Set
    End Property
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If m_Store_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Store_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Same three-way change test as Promo_ID, raising "Store_ID".
            If Value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not Value.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
    Public Property Start_DT() As Nullable(Of Date)
        Get
            If m_Start_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Start_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' Date equality includes the time part, so the same day with a different time of day
            ' counts as a change.
            If Value.HasValue And Not m_Start_DT.HasValue Then
                m_Start_DT = Value
                NotifyPropertyChanged("Start_DT")
            ElseIf m_Start_DT.HasValue And Not Value.HasValue Then
                m_Start_DT = Value
                NotifyPropertyChanged("Start_DT")
            ElseIf Value.HasValue AndAlso m_Start_DT.HasValue AndAlso Not Value.Equals(m_Start_DT) Then
                m_Start_DT = Value
                NotifyPropertyChanged("Start_DT")
            End If
        End Set
    End Property
    Public Property End_DT() As Nullable(Of Date)
        Get
            If m_End_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_End_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' Same test as Start_DT; nothing here checks End_DT against Start_DT, so an end before
            ' the start is stored as given.
            If Value.HasValue And Not m_End_DT.HasValue Then
                m_End_DT = Value
                NotifyPropertyChanged("End_DT")
            ElseIf m_End_DT.HasValue And Not Value.HasValue Then
                m_End_DT = Value
                NotifyPropertyChanged("End_DT")
            ElseIf Value.HasValue AndAlso m_End_DT.HasValue AndAlso Not Value.Equals(m_End_DT) Then
                m_End_DT = Value
                NotifyPropertyChanged("End_DT")
            End If
        End Set
    End Property
    Public Property Promo_Type() As String
        Get
            Return m_Promo_Type
        End Get
        Set(ByVal Value As String)
            ' Same empty-aware string test as Promo_Name_TX, raising "Promo_Type".
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Promo_Type) Then
                m_Promo_Type = Value
                NotifyPropertyChanged("Promo_Type")
            ElseIf Not String.IsNullOrEmpty(m_Promo_Type) And String.IsNullOrEmpty(Value) Then
                m_Promo_Type = Value
                NotifyPropertyChanged("Promo_Type")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Promo_Type) AndAlso Not Value.Equals(m_Promo_Type) Then
                m_Promo_Type = Value
                NotifyPropertyChanged("Promo_Type")
            End If
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Any non-empty string is accepted; the setter does not limit the value to particular
            ' letters.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    Public Property Store_Name_TX() As String
        Get
            Return m_Store_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty-aware test, raising "Store_Name_TX"; nothing here ties the value to
            ' Store_ID.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Store_Name_TX) Then
                m_Store_Name_TX = Value
                NotifyPropertyChanged("Store_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Store_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Store_Name_TX = Value
                NotifyPropertyChanged("Store_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Store_Name_TX) AndAlso Not Value.Equals(m_Store_Name_TX) Then
                m_Store_Name_TX = Value
                NotifyPropertyChanged("Store_Name_TX")
            End If
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            ' Same empty-aware test, raising "Mod_BY"; nothing in this class fills it
            ' automatically when other fields change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If m_Mod_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' Same three-way Nullable test as Start_DT, time part included, raising "Mod_DT".
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Same empty-aware test, raising "Creat_BY".
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If m_Creat_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' Same three-way Nullable test, raising "Creat_DT".
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Public Property Promo_Type_Name_TX() As String
        Get
            Return m_Promo_Type_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty-aware test, raising "Promo_Type_Name_TX"; nothing here ties it to
            ' Promo_Type.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Promo_Type_Name_TX) Then
                m_Promo_Type_Name_TX = Value
                NotifyPropertyChanged("Promo_Type_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Promo_Type_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Promo_Type_Name_TX = Value
                NotifyPropertyChanged("Promo_Type_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Promo_Type_Name_TX) AndAlso Not Value.Equals(m_Promo_Type_Name_TX) Then
                m_Promo_Type_Name_TX = Value
                NotifyPropertyChanged("Promo_Type_Name_TX")
            End If
        End Set
    End Property

    'Do No Edit!!!
    Public ReadOnly Property OriginalPromo_ID() As Nullable(Of Decimal)
        Get
            ' Nothing until AcceptChanges has run, for example after the full constructor or a
            ' load with Accept set to False.
            Return m_OrgPromo_ID
        End Get
    End Property
    'Do No Edit!!!
    Public ReadOnly Property OriginalPromo_Name_TX() As String
        Get
            Return m_OrgPromo_Name_TX
        End Get
    End Property
    'Do No Edit!!!
    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    'Do No Edit!!!
    Public ReadOnly Property OriginalStart_DT() As Nullable(Of Date)
        Get
            Return m_OrgStart_DT
        End Get
    End Property
    'Do No Edit!!!
    Public ReadOnly Property OriginalEnd_DT() As Nullable(Of Date)
        Get
            Return m_OrgEnd_DT
        End Get
    End Property
    'Do No Edit!!!
    Public ReadOnly Property OriginalPromo_Type() As String
        Get
            Return m_OrgPromo_Type
        End Get
    End Property
    'Do No Edit!!!
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    'Do No Edit!!!
    Public ReadOnly Property OriginalStore_Name_TX() As String
        Get
            Return m_OrgStore_Name_TX
        End Get
    End Property
    'Do No Edit!!!
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    'Do No Edit!!!
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    'Do No Edit!!!
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    'Do No Edit!!!
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    'Do No Edit!!!
    Public ReadOnly Property OriginalPromo_Type_Name_TX() As String
        Get
            Return m_OrgPromo_Type_Name_TX
        End Get
    End Property


    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Returns the current, not the original, id. When Promo_ID is empty, boxing gives
            ' Nothing.
            Return Promo_ID
        End Get
    End Property
#End Region

#Region "public functions for dataobject"

    ''' <summary>
    ''' Loads and accepts, so the loaded values become the baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_PromoLocator)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, since its members are read at once. Values go through the setters
    ''' between StartDataLoad and EndDataLoad, so equal values, or empty over empty, leave fields
    ''' and events untouched.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_PromoLocator, Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Promo_ID = dto.Promo_ID
        Promo_Name_TX = dto.Promo_Name_TX
        Store_ID = dto.Store_ID
        Start_DT = dto.Start_DT
        End_DT = dto.End_DT
        Promo_Type = dto.Promo_Type
        Activ_YN = dto.Activ_YN
        Store_Name_TX = dto.Store_Name_TX
        Mod_BY = dto.Mod_BY
        Mod_DT = dto.Mod_DT
        Creat_BY = dto.Creat_BY
        Creat_DT = dto.Creat_DT
        Promo_Type_Name_TX = dto.Promo_Type_Name_TX

        EndDataLoad()
        ' With Accept False the Org set keeps the earlier baseline, so the loaded values still
        ' show as changes against the Original* properties.
        If Accept Then AcceptChanges()
        ' Child dtos load after the accept step, outside the StartDataLoad and EndDataLoad
        ' bracket.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Shadows hides the base GetDto, so a caller holding a base-typed reference gets the base
    ''' version, not this one. Each call builds a new dto and replaces m_Dto.
    ''' </summary>
    Public Shadows Function GetDto() As dtoV_PromoLocator
        m_Dto = New dtoV_PromoLocator()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Insert wins over change: an inserted object that was also edited gets IsInserted True
        ' and HasChanges left at its default.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Promo_ID = Promo_ID
        m_Dto.Promo_Name_TX = Promo_Name_TX
        m_Dto.Store_ID = Store_ID
        m_Dto.Start_DT = Start_DT
        m_Dto.End_DT = End_DT
        m_Dto.Promo_Type = Promo_Type
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Store_Name_TX = Store_Name_TX
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Promo_Type_Name_TX = Promo_Type_Name_TX
        ' Child dtos are gathered after the scalar fields are filled on m_Dto.
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the thirteen current values through the setters onto a new object with a new DtoGUID.
    ''' IsDeleted, the parent list and the Org and Old sets are not copied, and the new object's
    ''' constructor runs LoadNew.
    ''' </summary>
    Public Function GetClone() As V_PromoLocator
        Dim newOne As New V_PromoLocator
        newOne.DtoGUID = System.Guid.NewGuid
        newOne.Promo_ID = Promo_ID
        newOne.Promo_Name_TX = Promo_Name_TX
        newOne.Store_ID = Store_ID
        newOne.Start_DT = Start_DT
        newOne.End_DT = End_DT
        newOne.Promo_Type = Promo_Type
        newOne.Activ_YN = Activ_YN
        newOne.Store_Name_TX = Store_Name_TX
        newOne.Mod_BY = Mod_BY
        newOne.Mod_DT = Mod_DT
        newOne.Creat_BY = Creat_BY
        newOne.Creat_DT = Creat_DT
        newOne.Promo_Type_Name_TX = Promo_Type_Name_TX
        Return newOne
    End Function

#End Region


#End Region


End Class
