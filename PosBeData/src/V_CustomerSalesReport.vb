Option Strict On

Imports GalriVik
Imports PosCommon

'''<summary>
''' This class is the business class for table or view V_CustomerSalesReport. 
'''</summary>
Public Class V_CustomerSalesReport
  Inherits BaseBizDataObject

#Region " Class Variables "

  ''' <summary>
  ''' Each column is held three times: the current value, an Old copy that BeginEdit takes for
  ''' CancelEdit, and an Org copy that AcceptChanges takes and the Original properties return.
  ''' </summary>
  Private m_DtoGUID As Guid

  Private m_Dto As dtoV_CustomerSalesReport

  Private m_Cust_ID As System.Nullable(Of Decimal)

  Private m_FullName As String

  Private m_Dol_Sold_NR As System.Nullable(Of Decimal)

  Private m_Sale_Dtl_DT As System.Nullable(Of Date)

  Private m_Store_ID As System.Nullable(Of Decimal)

  Private m_OldCust_ID As System.Nullable(Of Decimal)

  Private m_OldFullName As String

  Private m_OldDol_Sold_NR As System.Nullable(Of Decimal)

  Private m_OldSale_Dtl_DT As System.Nullable(Of Date)

  Private m_OldStore_ID As System.Nullable(Of Decimal)

  Private m_OrgCust_ID As System.Nullable(Of Decimal)

  Private m_OrgFullName As String

  Private m_OrgDol_Sold_NR As System.Nullable(Of Decimal)

  Private m_OrgSale_Dtl_DT As System.Nullable(Of Date)

  Private m_OrgStore_ID As System.Nullable(Of Decimal)

  Friend m_ParentList As V_CustomerSalesReportCollection

#End Region

#Region " Constructors "
  ''' <summary>
  ''' Simple Constructor
  ''' </summary>
  Public Sub New()
    MyBase.New()
    ' Only this constructor calls LoadNew. The keyed overload below assigns its fields directly
    ' and does not call it.
    LoadNew()
  End Sub
  ''' <summary>
  ''' Overloaded constructor which sets values based on key fields.
  ''' </summary>
  Public Sub New(ByVal nCust_ID As System.Nullable(Of Decimal), ByVal nFullName As String, ByVal nDol_Sold_NR As System.Nullable(Of Decimal), ByVal nSale_Dtl_DT As System.Nullable(Of Date), ByVal nStore_ID As System.Nullable(Of Decimal))
    MyBase.New()
    ' These assignments bypass the property setters, so no change notifications are raised. The
    ' Org fields stay Nothing until AcceptChanges runs.
    m_Cust_ID = nCust_ID
    m_FullName = nFullName
    m_Dol_Sold_NR = nDol_Sold_NR
    m_Sale_Dtl_DT = nSale_Dtl_DT
    m_Store_ID = nStore_ID
  End Sub
  Public Property ParentList() As V_CustomerSalesReportCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal value As V_CustomerSalesReportCollection)
      m_ParentList = value
    End Set
  End Property
#End Region

#Region " Base Method Overrides "

  Public Overrides Sub AcceptChanges()
    ' The current values become the originals before the base AcceptChanges runs. From this
    ' point the Original properties return what was just accepted.
    m_OrgCust_ID = m_Cust_ID
    m_OrgFullName = m_FullName
    m_OrgDol_Sold_NR = m_Dol_Sold_NR
    m_OrgSale_Dtl_DT = m_Sale_Dtl_DT
    m_OrgStore_ID = m_Store_ID
    MyBase.AcceptChanges()
  End Sub
  ''' <summary>
  ''' Copies persistent fields to temp fields in anticipation of changes.
  ''' Must call EndEdit sub to restore persistent values or CancelEdit to discard changes.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    ' Only the first BeginEdit takes the snapshot. Nested calls cannot overwrite it, so
    ' CancelEdit always returns to the state before the outermost edit.
    If Not m_Editing Then
      m_OldCust_ID = m_Cust_ID
      m_OldFullName = m_FullName
      m_OldDol_Sold_NR = m_Dol_Sold_NR
      m_OldSale_Dtl_DT = m_Sale_Dtl_DT
      m_OldStore_ID = m_Store_ID
    End If
    m_Editing = True
  End Sub
  ''' <summary>
  ''' Restores previous values to persistent fields and forgets temp fields.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If m_Editing Then
      ' The restore writes the fields directly, so no property-changed notifications are raised
      ' for the restored values.
      m_Cust_ID = m_OldCust_ID
      m_FullName = m_OldFullName
      m_Dol_Sold_NR = m_OldDol_Sold_NR
      m_Sale_Dtl_DT = m_OldSale_Dtl_DT
      m_Store_ID = m_OldStore_ID
    End If
    ' This runs whether or not an edit was in progress. A new object is removed from its parent
    ' list on any CancelEdit.
    If m_NewObject And m_ParentList IsNot Nothing Then m_ParentList.Remove(Me)
    m_Editing = False
  End Sub

#End Region

#Region " Public Properties "
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal Value As Guid)
      m_DtoGUID = Value
    End Set
  End Property
  Public Property Cust_ID() As System.Nullable(Of Decimal)
    Get
      ' Returns an empty Nullable when there is no value. Otherwise it returns a new Nullable
      ' with the same value.
      If Not m_Cust_ID.HasValue Then Return Nothing
      Return New System.Nullable(Of Decimal)(m_Cust_ID.Value)
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      ' The field is only assigned, and the change only announced, when the value really
      ' changes: none to value, value to none, or two values that differ. Decimals that differ
      ' only in scale compare equal. Setting 1.00 over 1.0 is therefore ignored, and the field
      ' keeps 1.0.
      If Value.HasValue And (Not m_Cust_ID.HasValue) Then
        m_Cust_ID = Value
        NotifyPropertyChanged("Cust_ID")
      ElseIf m_Cust_ID.HasValue And (Not Value.HasValue) Then
        m_Cust_ID = Value
        NotifyPropertyChanged("Cust_ID")
      ElseIf Value.HasValue AndAlso m_Cust_ID.HasValue AndAlso _
      Not Value.Equals(m_Cust_ID) Then
        m_Cust_ID = Value
        NotifyPropertyChanged("Cust_ID")
      End If
    End Set
  End Property
  Public Property FullName() As String
    Get
      Return m_FullName
    End Get
    Set(ByVal Value As String)
      ' Nothing and "" count as the same value here. Assigning "" to a Nothing field, or Nothing
      ' to a "" field, is ignored and the field keeps its old form. The comparison is ordinal
      ' and case-sensitive.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_FullName) Then
        m_FullName = Value
        NotifyPropertyChanged("FullName")
      ElseIf Not String.IsNullOrEmpty(m_FullName) And String.IsNullOrEmpty(Value) Then
        m_FullName = Value
        NotifyPropertyChanged("FullName")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_FullName) AndAlso _
      Not Value.Equals(m_FullName) Then
        m_FullName = Value
        NotifyPropertyChanged("FullName")
      End If
    End Set
  End Property
  Public Property Dol_Sold_NR() As System.Nullable(Of Decimal)
    Get
      If Not m_Dol_Sold_NR.HasValue Then Return Nothing
      Return New System.Nullable(Of Decimal)(m_Dol_Sold_NR.Value)
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      If Value.HasValue And (Not m_Dol_Sold_NR.HasValue) Then
        m_Dol_Sold_NR = Value
        NotifyPropertyChanged("Dol_Sold_NR")
      ElseIf m_Dol_Sold_NR.HasValue And (Not Value.HasValue) Then
        m_Dol_Sold_NR = Value
        NotifyPropertyChanged("Dol_Sold_NR")
      ElseIf Value.HasValue AndAlso m_Dol_Sold_NR.HasValue AndAlso _
      Not Value.Equals(m_Dol_Sold_NR) Then
        m_Dol_Sold_NR = Value
        NotifyPropertyChanged("Dol_Sold_NR")
      End If
    End Set
  End Property
  Public Property Sale_Dtl_DT() As System.Nullable(Of Date)
    Get
      If Not m_Sale_Dtl_DT.HasValue Then Return Nothing
      Return New System.Nullable(Of Date)(m_Sale_Dtl_DT.Value)
    End Get
    Set(ByVal Value As System.Nullable(Of Date))
      If Value.HasValue And (Not m_Sale_Dtl_DT.HasValue) Then
        m_Sale_Dtl_DT = Value
        NotifyPropertyChanged("Sale_Dtl_DT")
      ElseIf m_Sale_Dtl_DT.HasValue And (Not Value.HasValue) Then
        m_Sale_Dtl_DT = Value
        NotifyPropertyChanged("Sale_Dtl_DT")
      ElseIf Value.HasValue AndAlso m_Sale_Dtl_DT.HasValue AndAlso _
      Not Value.Equals(m_Sale_Dtl_DT) Then
        m_Sale_Dtl_DT = Value
        NotifyPropertyChanged("Sale_Dtl_DT")
      End If
    End Set
  End Property
  Public Property Store_ID() As System.Nullable(Of Decimal)
    Get
      If Not m_Store_ID.HasValue Then Return Nothing
      Return New System.Nullable(Of Decimal)(m_Store_ID.Value)
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      If Value.HasValue And (Not m_Store_ID.HasValue) Then
        m_Store_ID = Value
        NotifyPropertyChanged("Store_ID")
      ElseIf m_Store_ID.HasValue And (Not Value.HasValue) Then
        m_Store_ID = Value
        NotifyPropertyChanged("Store_ID")
      ElseIf Value.HasValue AndAlso m_Store_ID.HasValue AndAlso _
      Not Value.Equals(m_Store_ID) Then
        m_Store_ID = Value
        NotifyPropertyChanged("Store_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Original value of Cust_ID. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalCust_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgCust_ID
    End Get
  End Property
  ''' <summary>
  ''' Original value of FullName. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalFullName() As String
    Get
      Return m_OrgFullName
    End Get
  End Property
  ''' <summary>
  ''' Original value of Dol_Sold_NR. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalDol_Sold_NR() As System.Nullable(Of Decimal)
    Get
      Return m_OrgDol_Sold_NR
    End Get
  End Property
  ''' <summary>
  ''' Original value of Sale_Dtl_DT. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalSale_Dtl_DT() As System.Nullable(Of Date)
    Get
      Return m_OrgSale_Dtl_DT
    End Get
  End Property
  ''' <summary>
  ''' Original value of Store_ID. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgStore_ID
    End Get
  End Property

  ''' <summary>
  ''' This view has no single-column key.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      ' This always returns Nothing.
      Return Nothing
    End Get
  End Property

#End Region

#Region " Data Transfer Methods "
  ''' <summary>
  ''' This overloaded version of LoadDataFromDto(dtoV_CustomerSalesReport, Boolean) will default Accept = True.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomerSalesReport)
    LoadDataFromDto(dto, True)
  End Sub
  ''' <summary>
  ''' Update all properties for this object based on field values in passed DTO.
  ''' For now, Accept param should be set to false if obj is being refreshed or re-populated from the database and set to true
  ''' if the dto is being sent from a client app after a save.
  ''' </summary>
  ''' <param name="dto">DTO to load data from.</param>
  ''' <param name="Accept">If True, object state set to UnChanged, otherwise state remains the same as when object was constructed.</param>
  Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomerSalesReport, ByVal Accept As Boolean)
    ' dto must not be Nothing. Values go through the setters, so unchanged values raise no
    ' notification and the difference between "" and Nothing is lost.
    StartDataLoad()
    m_Dto = dto
    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    Cust_ID = dto.Cust_ID
    FullName = dto.FullName
    Dol_Sold_NR = dto.Dol_Sold_NR
    Sale_Dtl_DT = dto.Sale_Dtl_DT
    Store_ID = dto.Store_ID
    EndDataLoad()
    ' AcceptChanges runs after EndDataLoad so the originals capture the values just loaded. With
    ' Accept False, the Original properties keep their earlier values.
    If Accept Then AcceptChanges()
    LoadDataInChildDtos()
  End Sub

  Public Function GetDto() As dtoV_CustomerSalesReport
    ' A new DTO is built on every call and replaces the one stored by LoadDataFromDto.
    m_Dto = New dtoV_CustomerSalesReport
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    ' IsInserted takes precedence. An inserted object that also has edits is sent only with
    ' IsInserted set, and HasChanges keeps the DTO default.
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Cust_ID = Cust_ID
    m_Dto.FullName = FullName
    m_Dto.Dol_Sold_NR = Dol_Sold_NR
    m_Dto.Sale_Dtl_DT = Sale_Dtl_DT
    m_Dto.Store_ID = Store_ID
    GetChildDtos()
    Return m_Dto
  End Function
  ''' <summary>
  ''' Returns a clone of the business object. All field values are duplicated, but the clone is not set to change tracking.
  ''' </summary>
  Public Function GetClone() As V_CustomerSalesReport
    Dim clone As New V_CustomerSalesReport
    ' The clone gets a new GUID, so it does not share the identity of this object's DTO.
    ' IsDeleted, edit state and Org values are not copied, so the clone's Original properties
    ' return Nothing until AcceptChanges.
    clone.DtoGUID = System.Guid.NewGuid()
    clone.Cust_ID = Cust_ID
    clone.FullName = FullName
    clone.Dol_Sold_NR = Dol_Sold_NR
    clone.Sale_Dtl_DT = Sale_Dtl_DT
    clone.Store_ID = Store_ID
    Return clone
  End Function
#End Region

End Class
