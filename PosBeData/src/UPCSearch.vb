' Holds a UPC string together with a length, an item ID, a vendor ID and a vendor name as a
' bindable business object with three copies of each value. The current fields are what the
' properties use, an edit snapshot is taken by BeginEdit and restored by CancelEdit, and a
' baseline is set by AcceptChanges and read through the Original properties. LoadDataFromDto feeds
' dto values through the setters and optionally accepts them, and GetDto builds a new dtoUPCSearch
' from the current values. The object reports no primary key.
Imports PosCommon

Public Class UPCSearch
  Inherits GalriVik.BaseBizDataObject

#Region " Class Members "
  Private m_DtoGUID As Guid
  Private m_Dto As dtoUPCSearch
  Dim m_UPC As String
  Dim m_UPCLength As Nullable(Of Decimal)
  Dim m_Item_ID As Nullable(Of Decimal)
  Dim m_Vendor_ID As Nullable(Of Decimal)
  Dim m_Vendor_Name_TX As String

  ''' <summary>
  ''' Edit snapshot, filled by the first BeginEdit and copied back by CancelEdit.
  ''' </summary>
  Dim m_OldUPC As String
  Dim m_OldUPCLength As Nullable(Of Decimal)
  Dim m_OldItem_ID As Nullable(Of Decimal)
  Dim m_OldVendor_ID As Nullable(Of Decimal)
  Dim m_OldVendor_Name_TX As String

  ''' <summary>
  ''' Baseline, written only by AcceptChanges and returned by the Original properties.
  ''' </summary>
  Dim m_OrgUPC As String
  Dim m_OrgUPCLength As Nullable(Of Decimal)
  Dim m_OrgItem_ID As Nullable(Of Decimal)
  Dim m_OrgVendor_ID As Nullable(Of Decimal)
  Dim m_OrgVendor_Name_TX As String


  Friend m_ParentList As UPCSearchCollection
#End Region 'Class Members

#Region " Construction "
  Public Sub New()
    MyBase.New()

    ' This call is required by the Business Entity Modeler.
    LoadNew()
  End Sub

  ''' <summary>
  ''' Writes the fields directly with no notifications and no LoadNew, leaving the snapshot and
  ''' baseline empty until AcceptChanges.
  ''' </summary>
  Public Sub New( _
        ByVal nUPC As String, _
        ByVal nUPCLength As Nullable(Of Decimal), _
        ByVal nItem_ID As Nullable(Of Decimal), _
        ByVal nVendor_ID As Nullable(Of Decimal), _
        ByVal nVendor_Name_TX As String _
    )
    MyBase.New()

    m_UPC = nUPC
    m_UPCLength = nUPCLength
    m_Item_ID = nItem_ID
    m_Vendor_ID = nVendor_ID
    m_Vendor_Name_TX = nVendor_Name_TX
  End Sub
#End Region 'Construction

#Region " Public Properties "
  Public Property ParentList() As UPCSearchCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal Value As UPCSearchCollection)
      m_ParentList = Value
    End Set
  End Property

  Public Overrides Sub AcceptChanges()
    m_OrgUPC = m_UPC
    m_OrgUPCLength = m_UPCLength
    m_OrgItem_ID = m_Item_ID
    m_OrgVendor_ID = m_Vendor_ID
    m_OrgVendor_Name_TX = m_Vendor_Name_TX
    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' The snapshot is taken only on the first call of an edit, so nested calls keep the earliest
  ''' values.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If Not (m_Editing) Then
      m_OldUPC = m_UPC
      m_OldUPCLength = m_UPCLength
      m_OldItem_ID = m_Item_ID
      m_OldVendor_ID = m_Vendor_ID
      m_OldVendor_Name_TX = m_Vendor_Name_TX
    End If
    m_Editing = True
  End Sub

  Public Overrides Sub CancelEdit()
    ' Restores the fields without going through the setters, so no notifications fire.
    If m_Editing Then
      m_UPC = m_OldUPC
      m_UPCLength = m_OldUPCLength
      m_Item_ID = m_OldItem_ID
      m_Vendor_ID = m_OldVendor_ID
      m_Vendor_Name_TX = m_OldVendor_Name_TX
    End If

    ' This runs even outside an edit, so cancelling a new object always removes it from its parent
    ' list when one is set.
    If (m_NewObject And m_ParentList IsNot Nothing) Then
      m_ParentList.Remove(Me)
    End If

    m_Editing = False
  End Sub

  Public Property DtoGUID() As Guid
    Get
      Return (m_DtoGUID)
    End Get
    Set(ByVal value As Guid)
      m_DtoGUID = value
    End Set
  End Property

  Public Property UPC() As String
    Get
      Return m_UPC
    End Get
    Set(ByVal value As String)
      ' Nothing and "" count as equal; any other difference, compared ordinally and
      ' case-sensitively, stores the value and notifies, so "012" replacing "12" is a change.
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC)) Then
        m_UPC = value
        NotifyPropertyChanged("UPC")
      ElseIf (Not String.IsNullOrEmpty(m_UPC) And String.IsNullOrEmpty(value)) Then
        m_UPC = value
        NotifyPropertyChanged("UPC")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC)) Then
        If (Not value.Equals(m_UPC)) Then
          m_UPC = value
          NotifyPropertyChanged("UPC")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Kept separately from UPC: assigning UPC never updates this value.
  ''' </summary>
  Public Property UPCLength() As Nullable(Of Decimal)
    Get
      Return m_UPCLength
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If (value.HasValue And Not m_UPCLength.HasValue) Then
        m_UPCLength = value
        NotifyPropertyChanged("UPCLength")
      ElseIf (m_UPCLength.HasValue And Not value.HasValue) Then
        m_UPCLength = value
        NotifyPropertyChanged("UPCLength")
      ElseIf (value.HasValue And m_UPCLength.HasValue) Then
        If (Not value.Equals(m_UPCLength)) Then
          m_UPCLength = value
          NotifyPropertyChanged("UPCLength")
        End If
      End If
    End Set
  End Property

  Public Property Item_ID() As Nullable(Of Decimal)
    Get
      Return m_Item_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If (value.HasValue And Not m_Item_ID.HasValue) Then
        m_Item_ID = value
        NotifyPropertyChanged("Item_ID")
      ElseIf (m_Item_ID.HasValue And Not value.HasValue) Then
        m_Item_ID = value
        NotifyPropertyChanged("Item_ID")
      ElseIf (value.HasValue And m_Item_ID.HasValue) Then
        If (Not value.Equals(m_Item_ID)) Then
          m_Item_ID = value
          NotifyPropertyChanged("Item_ID")
        End If
      End If
    End Set
  End Property

  Public Property Vendor_ID() As Nullable(Of Decimal)
    Get
      Return m_Vendor_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If (value.HasValue And Not m_Vendor_ID.HasValue) Then
        m_Vendor_ID = value
        NotifyPropertyChanged("Vendor_ID")
      ElseIf (m_Vendor_ID.HasValue And Not value.HasValue) Then
        m_Vendor_ID = value
        NotifyPropertyChanged("Vendor_ID")
      ElseIf (value.HasValue And m_Vendor_ID.HasValue) Then
        If (Not value.Equals(m_Vendor_ID)) Then
          m_Vendor_ID = value
          NotifyPropertyChanged("Vendor_ID")
        End If
      End If
    End Set
  End Property

  Public Property Vendor_Name_TX() As String
    Get
      Return m_Vendor_Name_TX
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX)) Then
        m_Vendor_Name_TX = value
        NotifyPropertyChanged("Vendor_Name_TX")
      ElseIf (Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value)) Then
        m_Vendor_Name_TX = value
        NotifyPropertyChanged("Vendor_Name_TX")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX)) Then
        If (Not value.Equals(m_Vendor_Name_TX)) Then
          m_Vendor_Name_TX = value
          NotifyPropertyChanged("Vendor_Name_TX")
        End If
      End If
    End Set
  End Property

  Public ReadOnly Property OriginalUPC() As String
    Get
      Return m_OrgUPC
    End Get
  End Property

  Public ReadOnly Property OriginalUPCLength() As Nullable(Of Decimal)
    Get
      Return m_OrgUPCLength
    End Get
  End Property

  Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgItem_ID
    End Get
  End Property

  Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgVendor_ID
    End Get
  End Property

  Public ReadOnly Property OriginalVendor_Name_TX() As String
    Get
      Return m_OrgVendor_Name_TX
    End Get
  End Property

#End Region 'Public Properties

#Region " Public Methods "
  ''' <summary>
  ''' Always returns Nothing, so this object never supplies a key value.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Nothing
    End Get
  End Property


	''' <summary>
	''' Convenience overload that always accepts the loaded values.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoUPCSearch)
		LoadDataFromDto(dto, True)
	End Sub

  ''' <summary>
  ''' Copies identity, the deletion flag and each value through the setters between StartDataLoad
  ''' and EndDataLoad, then accepts only if asked, then loads child dtos.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoUPCSearch, ByVal Accept As Boolean)

    StartDataLoad()
    m_Dto = dto

    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    UPC = dto.[UPC]
    UPCLength = dto.[UPCLength]
    Item_ID = dto.[Item_ID]
    Vendor_ID = dto.[Vendor_ID]
    Vendor_Name_TX = dto.[Vendor_Name_TX]

    EndDataLoad()
    ' When Accept is False, the Original properties keep their earlier baseline.
    If Accept Then
      Me.AcceptChanges()
    End If

		LoadDataInChildDtos()

  End Sub


  ''' <summary>
  ''' Creates a new dto on every call; IsInserted takes precedence over HasChanges, which is set
  ''' only for a changed object that is not inserted.
  ''' </summary>
  Public Function GetDto() As dtoUPCSearch
    m_Dto = New dtoUPCSearch
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    If Me.IsInserted Then
      m_Dto.IsInserted = True
    Else
      If Me.HasChanges Then
        m_Dto.HasChanges = True
      End If
    End If

    m_Dto.[UPC] = UPC
    m_Dto.[UPCLength] = UPCLength
    m_Dto.[Item_ID] = Item_ID
    m_Dto.[Vendor_ID] = Vendor_ID
    m_Dto.[Vendor_Name_TX] = Vendor_Name_TX
    GetChildDtos()

    Return (m_Dto)
  End Function
#End Region ' Public Methods

#Region " Public Functions "

  ''' <summary>
  ''' Copies only the five values through the setters. No DtoGUID is assigned, so the clone keeps
  ''' whatever its construction left, and IsDeleted and ParentList are not copied.
  ''' </summary>
  Public Function GetClone() As UPCSearch
    Return (New UPCSearch() With {.UPC = UPC, _
                    .UPCLength = UPCLength, _
                    .Item_ID = Item_ID, _
                    .Vendor_ID = Vendor_ID, _
                    .Vendor_Name_TX = Vendor_Name_TX _
                  }
    )
  End Function

#End Region

End Class
