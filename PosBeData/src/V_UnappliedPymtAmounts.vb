' Holds one row of five nullable decimal values (sale detail, sale, customer, payment amount,
' applied amount) as a bindable object built on GalriVik.BaseBizDataObject. Data arrives through
' LoadDataFromDto, which fills the properties between StartDataLoad and EndDataLoad and, by
' default, records them as originals through AcceptChanges; GetDto goes the other way, building a
' fresh DTO from current values plus insert or change flags. Three field sets share the state:
' current values, an "Old" snapshot taken by BeginEdit and restored by CancelEdit, and "Org"
' values captured by AcceptChanges and exposed through the Original properties. CancelEdit also
' detaches a new record from ParentList when one is set.
Imports System
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Linq
Imports System.Linq.Expressions
Imports GalriVik
Imports Newtonsoft

Partial Public Class V_UnappliedPymtAmounts
  Inherits GalriVik.BaseBizDataObject

#Region " Declarations "
  
  ''' <summary>
  ''' Identifies this record in DTO round trips; LoadDataFromDto takes it from the DTO, GetDto
  ''' writes it back, and GetClone gives the copy a new one.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' Last DTO loaded or built; each GetDto call replaces it with a new instance.
  ''' </summary>
  Private m_Dto As PosCommon.dtoV_UnappliedPymtAmounts
  Private m_Sale_Dtl_ID As Decimal?
  Private m_Sale_ID As Decimal?
  Private m_Cust_ID As Decimal?
  Private m_Pymt_Amnt_NR As Decimal?
  Private m_Applied_Amnt_NR As Decimal?

  'collection parent -- this is expected to be populated when a record is
  'loaded by the collection...
  Friend m_ParentList As V_UnappliedPymtAmountsCollection

  'so we know what is changing...
  Private m_OldSale_Dtl_ID As Decimal?
  Private m_OldSale_ID As Decimal?
  Private m_OldCust_ID As Decimal?
  Private m_OldPymt_Amnt_NR As Decimal?
  Private m_OldApplied_Amnt_NR As Decimal?

  '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
  'So we can store the original values after fetch...
  Private m_OrgSale_Dtl_ID As Decimal?
  Private m_OrgSale_ID As Decimal?
  Private m_OrgCust_ID As Decimal?
  Private m_OrgPymt_Amnt_NR As Decimal?
  Private m_OrgApplied_Amnt_NR As Decimal?

#End Region 'Declarations

#Region " Constructors "
  Public Sub New()
    Call LoadNew()
  End Sub

  ''' <summary>
  ''' Writes the fields directly, so no change notifications are raised and LoadNew is not called,
  ''' unlike the parameterless constructor.
  ''' </summary>
  Public Sub New(nSale_Dtl_ID As Decimal?, nSale_ID As Decimal?, nCust_ID As Decimal?, nPymt_Amnt_NR As Decimal?, nApplied_Amnt_NR As Decimal?)
    m_Sale_Dtl_ID = nSale_Dtl_ID
    m_Sale_ID = nSale_ID
    m_Cust_ID = nCust_ID
    m_Pymt_Amnt_NR = nPymt_Amnt_NR
    m_Applied_Amnt_NR = nApplied_Amnt_NR
  End Sub
#End Region 'Constructors

#Region " Collection Parent "
  Public Property ParentList() As V_UnappliedPymtAmountsCollection
    Get
      Return m_ParentList
    End Get
    Set(value As V_UnappliedPymtAmountsCollection)
      m_ParentList = value
    End Set
  End Property
#End Region 'Collection Parent

#Region " Methods "
''' <summary>
''' Copies current values into the Org fields before the base call, so the Original properties match
''' the current values until the next change.
''' </summary>
Public Overrides Sub AcceptChanges()
  m_OrgSale_Dtl_ID = m_Sale_Dtl_ID
  m_OrgSale_ID = m_Sale_ID
  m_OrgCust_ID = m_Cust_ID
  m_OrgPymt_Amnt_NR = m_Pymt_Amnt_NR
  m_OrgApplied_Amnt_NR = m_Applied_Amnt_NR
      MyBase.AcceptChanges()
End Sub

'IEditableObject...
Public Overrides Sub BeginEdit()
  ' Only the first BeginEdit takes the snapshot, so nested edits roll back to the values before
  ' the outermost one: with Cust_ID 5, BeginEdit, set 7, BeginEdit, set 9, then CancelEdit gives
  ' 5.
  If Not m_Editing Then
    'not previously in edit mode
    m_OldSale_Dtl_ID = m_Sale_Dtl_ID
    m_OldSale_ID = m_Sale_ID
    m_OldCust_ID = m_Cust_ID
    m_OldPymt_Amnt_NR = m_Pymt_Amnt_NR
    m_OldApplied_Amnt_NR = m_Applied_Amnt_NR
  End If
  m_Editing = True
End Sub

Public Overrides Sub CancelEdit()
  ' The new-record removal below runs whether or not edit mode was active, so cancelling a new
  ' object that has a ParentList takes it out of that list.
  If m_Editing Then
    'was in edit mode, reject changes: 
    m_Sale_Dtl_ID = m_OldSale_Dtl_ID
    m_Sale_ID = m_OldSale_ID
    m_Cust_ID = m_OldCust_ID
    m_Pymt_Amnt_NR = m_OldPymt_Amnt_NR
    m_Applied_Amnt_NR = m_OldApplied_Amnt_NR
  End If
  'this could be a new record... if so, remove it from the list...
  If m_NewObject = True And m_ParentList IsNot Nothing Then
    'remove self...
    Call m_ParentList.Remove(Me)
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
''' The getter returns Nothing or a new nullable wrapping the value. The setter notifies only on a
''' real change: null to value, value to null, or two different values. Decimal equality is numeric,
''' so replacing 1.0 with 1.00 stores nothing and raises nothing, while 10 to Nothing raises.
''' </summary>
Public Property Sale_Dtl_ID() As Decimal?
    Get
    If m_Sale_Dtl_ID Is Nothing Then
      Return Nothing
    Else
      Return New Decimal?(m_Sale_Dtl_ID.Value)
    End If
    End Get
    Set(value as Decimal?)
    If value IsNot Nothing And m_Sale_Dtl_ID Is Nothing Then
      m_Sale_Dtl_ID = value
      Call NotifyPropertyChanged("Sale_Dtl_ID")
    ElseIf m_Sale_Dtl_ID IsNot Nothing And value Is Nothing Then
      m_Sale_Dtl_ID = value
      Call NotifyPropertyChanged("Sale_Dtl_ID")
    ElseIf value IsNot Nothing And m_Sale_Dtl_ID IsNot Nothing AndAlso Not value.Equals(m_Sale_Dtl_ID) Then
      m_Sale_Dtl_ID = value
      Call NotifyPropertyChanged("Sale_Dtl_ID")
    End If
    End Set
  End Property

''' <summary>
''' Same change-only notification rule as Sale_Dtl_ID.
''' </summary>
Public Property Sale_ID() As Decimal?
    Get
    If m_Sale_ID Is Nothing Then
      Return Nothing
    Else
      Return New Decimal?(m_Sale_ID.Value)
    End If
    End Get
    Set(value as Decimal?)
    If value IsNot Nothing And m_Sale_ID Is Nothing Then
      m_Sale_ID = value
      Call NotifyPropertyChanged("Sale_ID")
    ElseIf m_Sale_ID IsNot Nothing And value Is Nothing Then
      m_Sale_ID = value
      Call NotifyPropertyChanged("Sale_ID")
    ElseIf value IsNot Nothing And m_Sale_ID IsNot Nothing AndAlso Not value.Equals(m_Sale_ID) Then
      m_Sale_ID = value
      Call NotifyPropertyChanged("Sale_ID")
    End If
    End Set
  End Property

''' <summary>
''' Same change-only notification rule as Sale_Dtl_ID.
''' </summary>
Public Property Cust_ID() As Decimal?
    Get
    If m_Cust_ID Is Nothing Then
      Return Nothing
    Else
      Return New Decimal?(m_Cust_ID.Value)
    End If
    End Get
    Set(value as Decimal?)
    If value IsNot Nothing And m_Cust_ID Is Nothing Then
      m_Cust_ID = value
      Call NotifyPropertyChanged("Cust_ID")
    ElseIf m_Cust_ID IsNot Nothing And value Is Nothing Then
      m_Cust_ID = value
      Call NotifyPropertyChanged("Cust_ID")
    ElseIf value IsNot Nothing And m_Cust_ID IsNot Nothing AndAlso Not value.Equals(m_Cust_ID) Then
      m_Cust_ID = value
      Call NotifyPropertyChanged("Cust_ID")
    End If
    End Set
  End Property

''' <summary>
''' Same change-only notification rule as Sale_Dtl_ID.
''' </summary>
Public Property Pymt_Amnt_NR() As Decimal?
    Get
    If m_Pymt_Amnt_NR Is Nothing Then
      Return Nothing
    Else
      Return New Decimal?(m_Pymt_Amnt_NR.Value)
    End If
    End Get
    Set(value as Decimal?)
    If value IsNot Nothing And m_Pymt_Amnt_NR Is Nothing Then
      m_Pymt_Amnt_NR = value
      Call NotifyPropertyChanged("Pymt_Amnt_NR")
    ElseIf m_Pymt_Amnt_NR IsNot Nothing And value Is Nothing Then
      m_Pymt_Amnt_NR = value
      Call NotifyPropertyChanged("Pymt_Amnt_NR")
    ElseIf value IsNot Nothing And m_Pymt_Amnt_NR IsNot Nothing AndAlso Not value.Equals(m_Pymt_Amnt_NR) Then
      m_Pymt_Amnt_NR = value
      Call NotifyPropertyChanged("Pymt_Amnt_NR")
    End If
    End Set
  End Property

''' <summary>
''' Same change-only notification rule as Sale_Dtl_ID.
''' </summary>
Public Property Applied_Amnt_NR() As Decimal?
    Get
    If m_Applied_Amnt_NR Is Nothing Then
      Return Nothing
    Else
      Return New Decimal?(m_Applied_Amnt_NR.Value)
    End If
    End Get
    Set(value as Decimal?)
    If value IsNot Nothing And m_Applied_Amnt_NR Is Nothing Then
      m_Applied_Amnt_NR = value
      Call NotifyPropertyChanged("Applied_Amnt_NR")
    ElseIf m_Applied_Amnt_NR IsNot Nothing And value Is Nothing Then
      m_Applied_Amnt_NR = value
      Call NotifyPropertyChanged("Applied_Amnt_NR")
    ElseIf value IsNot Nothing And m_Applied_Amnt_NR IsNot Nothing AndAlso Not value.Equals(m_Applied_Amnt_NR) Then
      m_Applied_Amnt_NR = value
      Call NotifyPropertyChanged("Applied_Amnt_NR")
    End If
    End Set
  End Property


''' <summary>
''' The Original properties return the values captured by the last AcceptChanges and are Nothing
''' until AcceptChanges first runs.
''' </summary>
Public ReadOnly Property OriginalSale_Dtl_ID() As Decimal?
    Get
      Return m_OrgSale_Dtl_ID
    End Get
  End Property
  Public ReadOnly Property OriginalSale_ID() As Decimal?
    Get
      Return m_OrgSale_ID
    End Get
  End Property
  Public ReadOnly Property OriginalCust_ID() As Decimal?
    Get
      Return m_OrgCust_ID
    End Get
  End Property
  Public ReadOnly Property OriginalPymt_Amnt_NR() As Decimal?
    Get
      Return m_OrgPymt_Amnt_NR
    End Get
  End Property
  Public ReadOnly Property OriginalApplied_Amnt_NR() As Decimal?
    Get
      Return m_OrgApplied_Amnt_NR
    End Get
  End Property


#End Region 'properties

#Region " Public Functions "


''' <summary>
''' Always returns Nothing.
''' </summary>
Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Nothing
    End Get
  End Property

''' <summary>
''' Loads and accepts in one step, the same as passing True.
''' </summary>
Public Sub LoadDataFromDto(dto As PosCommon.dtoV_UnappliedPymtAmounts)
  Call LoadDataFromDto(dto, True)
End Sub

''' <summary>
''' Values go through the property setters between StartDataLoad and EndDataLoad. With Accept False
''' the new values are not recorded as originals, so the Original properties keep what the last
''' AcceptChanges stored. Child DTOs load only after any accept.
''' </summary>
Public Sub LoadDataFromDto(dto As PosCommon.dtoV_UnappliedPymtAmounts, Accept As Boolean)
  Call Me.StartDataLoad()
  m_Dto = dto
  Me.DtoGUID = dto.DtoGUID
  Me.IsDeleted = dto.IsDeleted
  Me.Sale_Dtl_ID = dto.Sale_Dtl_ID
  Me.Sale_ID = dto.Sale_ID
  Me.Cust_ID = dto.Cust_ID
  Me.Pymt_Amnt_NR = dto.Pymt_Amnt_NR
  Me.Applied_Amnt_NR = dto.Applied_Amnt_NR
  Call Me.EndDataLoad()
  If Accept Then
    Call Me.AcceptChanges()
  End If
  Call Me.LoadDataInChildDtos()
End Sub

''' <summary>
''' IsInserted takes precedence: an inserted record gets IsInserted True, and HasChanges is not set
''' by this code even if values changed.
''' </summary>
Public Function GetDto() As PosCommon.dtoV_UnappliedPymtAmounts
  m_Dto = New PosCommon.dtoV_UnappliedPymtAmounts()
  m_Dto.DtoGUID = Me.DtoGUID
  m_Dto.IsDeleted = Me.IsDeleted
  If Me.IsInserted Then
    m_Dto.IsInserted = True
  ElseIf Me.HasChanges Then
    m_Dto.HasChanges = True
  End If
    m_Dto.Sale_Dtl_ID = Me.Sale_Dtl_ID
    m_Dto.Sale_ID = Me.Sale_ID
    m_Dto.Cust_ID = Me.Cust_ID
    m_Dto.Pymt_Amnt_NR = Me.Pymt_Amnt_NR
    m_Dto.Applied_Amnt_NR = Me.Applied_Amnt_NR
  Call Me.GetChildDtos()
  Return m_Dto
End Function



''' <summary>
''' Only the five values are copied, with a new DtoGUID. ParentList, the deleted flag and the
''' Original values stay as the parameterless constructor leaves them, and LoadNew runs for the
''' copy.
''' </summary>
Public Function GetClone() As V_UnappliedPymtAmounts
  Dim myClone As New V_UnappliedPymtAmounts()
  myClone.DtoGUID = Guid.NewGuid
  myClone.Sale_Dtl_ID = Me.Sale_Dtl_ID
  myClone.Sale_ID = Me.Sale_ID
  myClone.Cust_ID = Me.Cust_ID
  myClone.Pymt_Amnt_NR = Me.Pymt_Amnt_NR
  myClone.Applied_Amnt_NR = Me.Applied_Amnt_NR
  Return myClone
End Function

#End Region 'public functions

End Class
