' Holds a Cust_ID paired with one nullable amount, Amnt_NR, and moves the pair to and from a
' dtoV_CustomerPymtBalanceLite. The pair is loaded from a dto through the notifying setters and
' accepted by default, and is exported as a fresh dto with an insert or change flag. It can be
' edited under a BeginEdit snapshot that CancelEdit restores. AcceptChanges alone updates what
' OriginalCust_ID and OriginalAmnt_NR return.
Imports GalriVik
Imports PosCommon


Public Class V_CustomerPymtBalanceLite
    Inherits BaseBizDataObject
  
  Private m_DtoGUID As System.Guid
  Private m_Dto As PosCommon.dtoV_CustomerPymtBalanceLite
  
  
  Private m_Cust_ID As Decimal?
  Private m_Amnt_NR As Decimal?
''' <summary>
''' Reference to our parent data collection
''' </summary>
  Friend m_ParentList As V_CustomerPymtBalanceLiteCollection

#Region " Constructors "
  
  Public Sub New()
    Me.LoadNew()
  End Sub

  
  ''' <summary>
  ''' Sets both fields without notification or LoadNew; DtoGUID is left unassigned.
  ''' </summary>
  Public Sub New( _
        ByVal nCust_ID As Decimal?, _
        ByVal nAmnt_NR As Decimal?)
    m_Cust_ID = nCust_ID
    m_Amnt_NR = nAmnt_NR
  End Sub

#End Region

  Public Property ParentList() As V_CustomerPymtBalanceLiteCollection
    Get
      Return Me.m_ParentList
    End Get
    Set(ByVal Value As V_CustomerPymtBalanceLiteCollection)
      Me.m_ParentList = Value
    End Set
  End Property

#Region " DataObject Properties "

  
  ''' <summary>
  ''' This BeginEdit snapshot is kept apart from the m_Org* pair, so cancelling an edit leaves the
  ''' accepted values untouched.
  ''' </summary>
  Private m_OldCust_ID As Decimal?
  Private m_OldAmnt_NR As Decimal?

  Private m_OrgCust_ID As Decimal?
  Private m_OrgAmnt_NR As Decimal?
#End Region

#Region " Public Overrides "
  ''' <summary>
  ''' Commits all changes to this object.
  ''' </summary>
  ''' <remarks>
  ''' This causes the Orginal values to be updated, <see cref="BaseDataObject.HasChanges" /> to be set to False, as
  ''' well the <see cref="BaseDataObject.IsChildDeleted" /> property
  ''' </remarks>
  Public Overrides Sub AcceptChanges()
    ' Reset Orginal Property Values 
    Me.m_OrgCust_ID = m_Cust_ID
    Me.m_OrgAmnt_NR = m_Amnt_NR
    MyBase.AcceptChanges()
  End Sub

  
  Public Overrides Sub BeginEdit()
    ' Repeated calls keep the first snapshot: with Amnt_NR 10, calling BeginEdit, setting 25,
    ' calling BeginEdit again, setting 40 and then CancelEdit restores 10.
    If Not Me.m_Editing Then
      Me.m_OldCust_ID = m_Cust_ID
      Me.m_OldAmnt_NR = m_Amnt_NR
    End If
    Me.m_Editing = True
  End Sub

  
  Public Overrides Sub CancelEdit()
    If Me.m_Editing Then
      Me.m_Cust_ID = m_OldCust_ID
      Me.m_Amnt_NR = m_OldAmnt_NR
    End If
    ' Issue a delete to remove the child from the parent list.
    If Me.m_NewObject And Not Me.m_ParentList Is Nothing Then
      ' This runs even when no edit was open, as long as the object is new and attached to a list.
      Me.m_ParentList.Remove(Me)
    End If
    Me.m_Editing = False
  End Sub

  Public Property DtoGUID() As System.Guid
    Get
      Return Me.m_DtoGUID
    End Get
    Set(ByVal Value As System.Guid)
      Me.m_DtoGUID = Value
    End Set
  End Property

  Public Property Cust_ID() As Decimal?
    Get
      Return Me.m_Cust_ID
    End Get
    Set(ByVal Value As Decimal?)
      If Value IsNot Nothing And Me.m_Cust_ID Is Nothing Then
        Me.m_Cust_ID = Value
        Me.NotifyPropertyChanged("Cust_ID")
      ElseIf Me.m_Cust_ID IsNot Nothing And Value Is Nothing Then
        Me.m_Cust_ID = Value
        Me.NotifyPropertyChanged("Cust_ID")
      ElseIf Value IsNot Nothing AndAlso Me.m_Cust_ID IsNot Nothing AndAlso Not Value.Equals(Me.m_Cust_ID) Then
        Me.m_Cust_ID = Value
        Me.NotifyPropertyChanged("Cust_ID")
      End If
    End Set
  End Property

  Public Property Amnt_NR() As Decimal?
    Get
      Return Me.m_Amnt_NR
    End Get
    Set(ByVal Value As Decimal?)
      ' Amounts use Decimal equality: 10 and 10.00 are equal, so assigning 10.00 over a stored 10
      ' neither notifies nor replaces the stored value.
      If Value IsNot Nothing And Me.m_Amnt_NR Is Nothing Then
        Me.m_Amnt_NR = Value
        Me.NotifyPropertyChanged("Amnt_NR")
      ElseIf Me.m_Amnt_NR IsNot Nothing And Value Is Nothing Then
        Me.m_Amnt_NR = Value
        Me.NotifyPropertyChanged("Amnt_NR")
      ElseIf Value IsNot Nothing AndAlso Me.m_Amnt_NR IsNot Nothing AndAlso Not Value.Equals(Me.m_Amnt_NR) Then
        Me.m_Amnt_NR = Value
        Me.NotifyPropertyChanged("Amnt_NR")
      End If
    End Set
  End Property

  Public ReadOnly Property OriginalCust_ID() As Decimal?
    Get
      Return Me.m_OrgCust_ID
    End Get
  End Property

  Public ReadOnly Property OriginalAmnt_NR() As Decimal?
    Get
      Return Me.m_OrgAmnt_NR
    End Get
  End Property

#End Region
  Public Overrides ReadOnly Property PkId() As Object
    Get
      ' Every instance reports Nothing here, even when Cust_ID holds a value.
      Return Nothing
    End Get

  End Property

#Region "dataobject methods"
  Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomerPymtBalanceLite)
    LoadDataFromDto(dto, True)
  End Sub
  Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomerPymtBalanceLite, ByVal Accept As Boolean)
    ' The two field copies sit between StartDataLoad and EndDataLoad; AcceptChanges and
    ' LoadDataInChildDtos run only after EndDataLoad.
    MyBase.StartDataLoad()
    Me.m_Dto = dto
    Me.DtoGUID = dto.DtoGUID
    Me.IsDeleted = dto.IsDeleted
    Me.Cust_ID = dto.Cust_ID
    Me.Amnt_NR = dto.Amnt_NR
    MyBase.EndDataLoad()
    If Accept Then
      Me.AcceptChanges()
    End If
    LoadDataInChildDtos()
  End Sub

  Public Function GetDto() As PosCommon.dtoV_CustomerPymtBalanceLite
    m_Dto = New PosCommon.dtoV_CustomerPymtBalanceLite()
    m_Dto.DtoGUID = Me.DtoGUID
    m_Dto.IsDeleted = Me.IsDeleted
    ' IsInserted wins over HasChanges; an unchanged, non-inserted row sets neither flag.
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf Me.HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Cust_ID = Me.Cust_ID
    m_Dto.Amnt_NR = Me.Amnt_NR
    GetChildDtos()
    Return Me.m_Dto
  End Function

  Public Function GetClone() As PosBeData.V_CustomerPymtBalanceLite
    ' The copy carries only Cust_ID and Amnt_NR under a new DtoGUID; the deleted state, parent
    ' list and original values stay with the source.
    Return New PosBeData.V_CustomerPymtBalanceLite() With {
    .DtoGUID = Guid.NewGuid(),
    .Cust_ID = Me.Cust_ID,
    .Amnt_NR = Me.Amnt_NR
    }
  End Function


#End Region


End Class
