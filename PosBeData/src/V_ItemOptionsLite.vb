' Holds one item-option record of four values (item and options-category ids, a name and an option
' value) as a bindable business object that converts to and from PosCommon.dtoV_ItemOptionsLite.
' Each value has a live field, an Old snapshot that BeginEdit saves and CancelEdit restores, and
' an Org baseline that AcceptChanges sets for the Original properties. Setters assign and notify
' only on a real change. LoadDataFromDto feeds DTO values through them between StartDataLoad and
' EndDataLoad, while GetDto and GetClone copy the live values out.
Imports PosCommon
Partial Public Class V_ItemOptionsLite
    Inherits GalriVik.BaseBizDataObject
    Dim m_DtoGUID As Guid
    Dim m_Dto As PosCommon.dtoV_ItemOptionsLite
    Dim m_Item_ID As Nullable(Of Decimal)
    Dim m_Options_Category_ID As Nullable(Of Decimal)
    Dim m_Name_TX As String
    Dim m_Option_Value_TX As String
    ''' <summary>
    ''' Read only by CancelEdit, which restores them while an edit is open.
    ''' </summary>
    Dim m_OldItem_ID As Nullable(Of Decimal)
    Dim m_OldOptions_Category_ID As Nullable(Of Decimal)
    Dim m_OldName_TX As String
    Dim m_OldOption_Value_TX As String
    ''' <summary>
    ''' Written only by AcceptChanges and Nothing until it first runs.
    ''' </summary>
    Dim m_OrgItem_ID As Nullable(Of Decimal)
    Dim m_OrgOptions_Category_ID As Nullable(Of Decimal)
    Dim m_OrgName_TX As String
    Dim m_OrgOption_Value_TX As String
    Friend m_ParentList As V_ItemOptionsLiteCollection
    Public Sub New()

        LoadnEW()

    End Sub
    ''' <summary>
    ''' Sets fields without notifications and without calling LoadnEW, leaving the baseline and
    ''' DtoGUID at their defaults.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nOptions_Category_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nOption_Value_TX As String)
        m_Item_ID = nItem_ID
        m_Options_Category_ID = nOptions_Category_ID
        m_Name_TX = nName_TX
        m_Option_Value_TX = nOption_Value_TX

    End Sub
    Public Property ParentList() As V_ItemOptionsLiteCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_ItemOptionsLiteCollection)
            m_ParentList = Value
        End Set
    End Property
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgOptions_Category_ID = m_Options_Category_ID
        m_OrgName_TX = m_Name_TX
        m_OrgOption_Value_TX = m_Option_Value_TX
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Nested BeginEdit calls keep the first snapshot, so CancelEdit always returns to the state
    ''' before the outermost edit began.
    ''' </summary>
    Overrides Sub BeginEdit()
        If Not m_Editing Then
            ' Save Current state of MetaData
            m_OldItem_ID = m_Item_ID
            m_OldOptions_Category_ID = m_Options_Category_ID
            m_OldName_TX = m_Name_TX
            m_OldOption_Value_TX = m_Option_Value_TX
        End If
        m_Editing = True
    End Sub
    Overrides Sub CancelEdit()
        If m_Editing Then
            m_Item_ID = m_OldItem_ID
            m_Options_Category_ID = m_OldOptions_Category_ID
            m_Name_TX = m_OldName_TX
            m_Option_Value_TX = m_OldOption_Value_TX
        End If
        ' Removal from the parent list depends only on the new-object flag and the list, not on
        ' whether an edit was open.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then Return Nothing
            Return m_Item_ID.Value
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Notifies only on null to value, value to null, or a different value; setting 7 over
            ' 7 or Nothing over Nothing is ignored.
            If Value.HasValue And m_Item_ID.HasValue = False Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")

            ElseIf m_Item_ID.HasValue And Value.HasValue = False Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    Public Property Options_Category_ID() As Nullable(Of Decimal)
        Get
            If Not m_Options_Category_ID.HasValue Then Return Nothing
            Return m_Options_Category_ID.Value
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_Options_Category_ID.HasValue = False Then
                m_Options_Category_ID = Value
                NotifyPropertyChanged("Options_Category_ID")

            ElseIf m_Options_Category_ID.HasValue And Value.HasValue = False Then
                m_Options_Category_ID = Value
                NotifyPropertyChanged("Options_Category_ID")
            ElseIf Value.HasValue AndAlso m_Options_Category_ID.HasValue AndAlso Not Value.Equals(m_Options_Category_ID) Then
                m_Options_Category_ID = Value
                NotifyPropertyChanged("Options_Category_ID")
            End If
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" are treated as one empty state, and comparison is ordinal and
            ' case-sensitive; for example, "Red" over "red" notifies, while "" over Nothing keeps
            ' Nothing.
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Name_TX) = True Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(m_Name_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    Public Property Option_Value_TX() As String
        Get
            Return m_Option_Value_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty and case rules as Name_TX, applied to the option value.
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Option_Value_TX) = True Then
                m_Option_Value_TX = Value
                NotifyPropertyChanged("Option_Value_TX")
            ElseIf String.IsNullOrEmpty(m_Option_Value_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Option_Value_TX = Value
                NotifyPropertyChanged("Option_Value_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Option_Value_TX) AndAlso Not Value.Equals(m_Option_Value_TX) Then
                m_Option_Value_TX = Value
                NotifyPropertyChanged("Option_Value_TX")
            End If
        End Set
    End Property
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalOptions_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgOptions_Category_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalOption_Value_TX() As String
        Get
            Return m_OrgOption_Value_TX
        End Get
    End Property
    ''' <summary>
    ''' Unlike V_ItemMinMax, the key here is Item_ID, so two options of one item report the same
    ''' PkId.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Item_ID
        End Get
    End Property
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_ItemOptionsLite)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' A Nothing dto throws at dto.DtoGUID once StartDataLoad has run. DTO values go through the
    ''' setters, so unchanged values raise no notification, and Accept decides whether they become
    ''' the Original baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_ItemOptionsLite, ByVal Accept As Boolean)
        StartDataLoad()

        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Item_ID = dto.Item_ID
        Options_Category_ID = dto.Options_Category_ID
        Name_TX = dto.Name_TX
        Option_Value_TX = dto.Option_Value_TX
        EndDataLoad()

        If Accept Then
            AcceptChanges()
        End If

        LoadDataInChildDtos()
    End Sub
    Public Function GetDto() As PosCommon.dtoV_ItemOptionsLite
        m_Dto = New PosCommon.dtoV_ItemOptionsLite
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' An inserted object only ever exports IsInserted, even if it also has edits.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Item_ID = Item_ID
        m_Dto.Options_Category_ID = Options_Category_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Option_Value_TX = Option_Value_TX

        ' Called after m_Dto holds this call's freshly filled DTO.
        GetChildDtos()

        Return Me.m_Dto
    End Function
    ''' <summary>
    ''' Returns a detached copy with a new DtoGUID, no parent list, no IsDeleted and no baseline;
    ''' values are copied through the setters, so each non-empty one notifies on the clone.
    ''' </summary>
    Function GetClone() As V_ItemOptionsLite
        Dim retObj As New V_ItemOptionsLite
        retObj.DtoGUID = System.Guid.NewGuid
        retObj.Item_ID = Item_ID
        retObj.Options_Category_ID = Options_Category_ID
        retObj.Name_TX = Name_TX
        retObj.Option_Value_TX = Option_Value_TX
        Return retObj
    End Function
End Class
