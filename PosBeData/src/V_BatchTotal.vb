' Holds one row of batch-total data (amount, card company and sale payment codes, register number,
' payment date, store, batch setup id and code, batch name, active flag) as a bindable business
' object. Each value is kept three times: the current field, an "Old" snapshot that BeginEdit
' takes and CancelEdit restores, and an "Org" baseline that AcceptChanges sets and the Original
' properties expose. Data comes in through LoadDataFromDto, which assigns through the property
' setters between StartDataLoad and EndDataLoad and by default accepts afterwards. Data goes out
' through GetDto, which builds a fresh dto marked as inserted or changed. The ParentList link lets
' a cancelled new object take itself out of its collection.
Option Explicit On
Option Strict On
Imports GalriVik

''' <summary>
''' m_Editing, m_NewObject, IsDeleted, IsInserted, HasChanges and NotifyPropertyChanged used below
''' all come from BaseBizDataObject; this class only adds the per-field copies and the dto mapping.
''' </summary>
Public Class V_BatchTotal : Inherits BaseBizDataObject

    'local variable(s) to hold property value(s)
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the dto last loaded or built; GetDto replaces it on every call rather than updating
    ''' it.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_BatchTotal
    Private m_Amount_NR As Nullable(Of Decimal)
    Private m_Ref_Card_Co_CD As String
    Private m_Ref_Sale_Pay_cd As String
    Private m_Reg_Num_NR As Nullable(Of Decimal)
    Private m_Pay_DT As Nullable(Of System.DateTime)
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Reg_Bal_Batch_Setup_ID As Nullable(Of Decimal)
    Private m_Ref_Reg_Bal_Batch_Setup_CD As String
    Private m_Batch_Name As String
    Private m_Activ_YN As String

    'local variable(s) to hold under-change-tracking property value(s)
    Private m_OldAmount_NR As Nullable(Of Decimal)
    Private m_OldRef_Card_Co_CD As String
    Private m_OldRef_Sale_Pay_cd As String
    Private m_OldReg_Num_NR As Nullable(Of Decimal)
    Private m_OldPay_DT As Nullable(Of System.DateTime)
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldReg_Bal_Batch_Setup_ID As Nullable(Of Decimal)
    Private m_OldRef_Reg_Bal_Batch_Setup_CD As String
    Private m_OldBatch_Name As String
    Private m_OldActiv_YN As String

    'etc variables to hold "original" value of object collection
    Private m_OrgAmount_NR As Nullable(Of Decimal)
    Private m_OrgRef_Card_Co_CD As String
    Private m_OrgRef_Sale_Pay_cd As String
    Private m_OrgReg_Num_NR As Nullable(Of Decimal)
    Private m_OrgPay_DT As Nullable(Of System.DateTime)
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_OrgReg_Bal_Batch_Setup_ID As Nullable(Of Decimal)
    Private m_OrgRef_Reg_Bal_Batch_Setup_CD As String
    Private m_OrgBatch_Name As String
    Private m_OrgActiv_YN As String

    'Link to my parent mainform-object
    'It's the only way I know to make "Cascade-Delete" work
    Friend m_ParentList As V_BatchTotalCollection

#Region " Constructors "

    ''' <summary>
    ''' No field is set here, so every value starts as Nothing; any further setup is left to the
    ''' base LoadNew.
    ''' </summary>
    Public Sub New()
      Call LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, bypassing the setters, so no change notification fires and empty
    ''' strings are stored as given; LoadNew is not called and the Org and Old copies stay Nothing
    ''' until AcceptChanges or BeginEdit.
    ''' </summary>
    Public Sub New(ByVal nAmount_NR As Nullable(Of Decimal), ByVal nRef_Card_Co_CD As String, ByVal nRef_Sale_Pay_cd As String, ByVal nReg_Num_NR As Nullable(Of Decimal), ByVal nPay_DT As Nullable(Of System.DateTime), ByVal nStore_ID As Nullable(Of Decimal), ByVal nReg_Bal_Batch_Setup_ID As Nullable(Of Decimal), ByVal nRef_Reg_Bal_Batch_Setup_CD As String, ByVal nBatch_Name As String, ByVal nActiv_YN As String)
      m_Amount_NR = nAmount_NR
      m_Ref_Card_Co_CD = nRef_Card_Co_CD
      m_Ref_Sale_Pay_cd = nRef_Sale_Pay_cd
      m_Reg_Num_NR = nReg_Num_NR
      m_Pay_DT = nPay_DT
      m_Store_ID = nStore_ID
      m_Reg_Bal_Batch_Setup_ID = nReg_Bal_Batch_Setup_ID
      m_Ref_Reg_Bal_Batch_Setup_CD = nRef_Reg_Bal_Batch_Setup_CD
      m_Batch_Name = nBatch_Name
      m_Activ_YN = nActiv_YN
    End Sub

#End Region 'Constructors 

#Region " Core Public Properties and Methods "

    'etc: property to make the object 'lookup-able'
    '     when used as a foreign/child object in other (parent) objects
    '     Note: Pls do not put as Readonly, networkserialization will NOT see such property
    Public Property ParentList() As V_BatchTotalCollection
      Get
        Return Me.m_ParentList
      End Get
      Set(ByVal Value As V_BatchTotalCollection)
        ' Setting Nothing here means CancelEdit will not remove the object from any list.
        m_ParentList = Value
      End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org baseline before the base accepts, so the Original
    ''' properties afterwards match what the object holds now.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
      m_OrgAmount_NR = m_Amount_NR
      m_OrgRef_Card_Co_CD = m_Ref_Card_Co_CD
      m_OrgRef_Sale_Pay_cd = m_Ref_Sale_Pay_cd
      m_OrgReg_Num_NR = m_Reg_Num_NR
      m_OrgPay_DT = m_Pay_DT
      m_OrgStore_ID = m_Store_ID
      m_OrgReg_Bal_Batch_Setup_ID = m_Reg_Bal_Batch_Setup_ID
      m_OrgRef_Reg_Bal_Batch_Setup_CD = m_Ref_Reg_Bal_Batch_Setup_CD
      m_OrgBatch_Name = m_Batch_Name
      m_OrgActiv_YN = m_Activ_YN
      MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The guard keeps the first snapshot through nested calls: BeginEdit, Amount_NR 5 to 7,
    ''' BeginEdit again, then CancelEdit restores 5, not 7.
    ''' </summary>
    Public Overrides Sub BeginEdit()
      If Not Me.m_Editing Then
        m_OldAmount_NR = m_Amount_NR
        m_OldRef_Card_Co_CD = m_Ref_Card_Co_CD
        m_OldRef_Sale_Pay_cd = m_Ref_Sale_Pay_cd
        m_OldReg_Num_NR = m_Reg_Num_NR
        m_OldPay_DT = m_Pay_DT
        m_OldStore_ID = m_Store_ID
        m_OldReg_Bal_Batch_Setup_ID = m_Reg_Bal_Batch_Setup_ID
        m_OldRef_Reg_Bal_Batch_Setup_CD = m_Ref_Reg_Bal_Batch_Setup_CD
        m_OldBatch_Name = m_Batch_Name
        m_OldActiv_YN = m_Activ_YN
      End If
      m_Editing = True
    End Sub

    ''' <summary>
    ''' Values are restored only inside an edit session; a CancelEdit without a prior BeginEdit
    ''' leaves the fields as they are.
    ''' </summary>
    Public Overrides Sub CancelEdit()
      If Me.m_Editing Then
        m_Amount_NR = m_OldAmount_NR
        m_Ref_Card_Co_CD = m_OldRef_Card_Co_CD
        m_Ref_Sale_Pay_cd = m_OldRef_Sale_Pay_cd
        m_Reg_Num_NR = m_OldReg_Num_NR
        m_Pay_DT = m_OldPay_DT
        m_Store_ID = m_OldStore_ID
        m_Reg_Bal_Batch_Setup_ID = m_OldReg_Bal_Batch_Setup_ID
        m_Ref_Reg_Bal_Batch_Setup_CD = m_OldRef_Reg_Bal_Batch_Setup_CD
        m_Batch_Name = m_OldBatch_Name
        m_Activ_YN = m_OldActiv_YN
      End If

      'Are we in the process of cancelling a Newly Added (but never persisted) object
      'Then make sure we remove ourselves from our parent list as well
      If (Me.m_NewObject And Not Me.m_ParentList Is Nothing) Then
        Me.m_ParentList.Remove(Me)
      End If

      ' Cleared last so the next BeginEdit takes a fresh snapshot instead of keeping this one.
      Me.m_Editing = False
    End Sub

    Public Property DtoGUID() As System.Guid
      Get
          Return m_DtoGUID
      End Get
      Set(ByVal Value As System.Guid)
        m_DtoGUID = Value
      End Set
    End Property

    Public Property Amount_NR() As Nullable(Of Decimal)
      Get
        If Not m_Amount_NR.HasValue Then
          Return Nothing
        Else
          ' Returns a copy of the stored value, or Nothing when no value is held.
          Return New Nullable(Of Decimal)(m_Amount_NR.Value)
        End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          'value types only
          If Value.HasValue And Not m_Amount_NR.HasValue Then
              ' The three branches cover null to value, value to null, and value to a different
              ' value; setting the same value or null over null stores nothing and raises no
              ' event. Example: with 10 held, setting 10 does nothing, 12 notifies, Nothing
              ' notifies.
              m_Amount_NR = Value
              NotifyPropertyChanged("Amount_NR")
          ElseIf Not Value.HasValue And m_Amount_NR.HasValue Then
              'Nullable property goes from ValueBubbleType to NULL
              m_Amount_NR = Value
              NotifyPropertyChanged("Amount_NR")
          ElseIf Value.HasValue AndAlso (Not Value.Equals(m_Amount_NR)) Then
              m_Amount_NR = Value
              NotifyPropertyChanged("Amount_NR")
          End If
      End Set
    End Property

    Public Property Ref_Card_Co_CD() As String
      Get
          Return m_Ref_Card_Co_CD
      End Get
      Set(ByVal Value As String)
          'object/referencetypes only
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Card_Co_CD) Then
              ' Nothing and "" count as the same empty state, so switching between them neither
              ' stores nor notifies: with Nothing held, setting "" leaves Nothing. With "A" held,
              ' setting "" stores "" and notifies; "a" over "A" counts as a change because Equals
              ' is case-sensitive.
              m_Ref_Card_Co_CD = Value
              NotifyPropertyChanged("Ref_Card_Co_CD")
          ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ref_Card_Co_CD) Then
              'Referencetype property goes from ValueBubbleType to NULLED
              m_Ref_Card_Co_CD = Value
              NotifyPropertyChanged("Ref_Card_Co_CD")
          ElseIf Not String.IsNullOrEmpty(Value) AndAlso (Not Value.Equals(m_Ref_Card_Co_CD)) Then
              m_Ref_Card_Co_CD = Value
              NotifyPropertyChanged("Ref_Card_Co_CD")
          End If
      End Set
    End Property

    Public Property Ref_Sale_Pay_cd() As String
      Get
          Return m_Ref_Sale_Pay_cd
      End Get
      Set(ByVal Value As String)
          'object/referencetypes only
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Sale_Pay_cd) Then
              ' Same empty-state and change rules as Ref_Card_Co_CD.
              m_Ref_Sale_Pay_cd = Value
              NotifyPropertyChanged("Ref_Sale_Pay_cd")
          ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ref_Sale_Pay_cd) Then
              'Referencetype property goes from ValueBubbleType to NULLED
              m_Ref_Sale_Pay_cd = Value
              NotifyPropertyChanged("Ref_Sale_Pay_cd")
          ElseIf Not String.IsNullOrEmpty(Value) AndAlso (Not Value.Equals(m_Ref_Sale_Pay_cd)) Then
              m_Ref_Sale_Pay_cd = Value
              NotifyPropertyChanged("Ref_Sale_Pay_cd")
          End If
      End Set
    End Property

    Public Property Reg_Num_NR() As Nullable(Of Decimal)
      Get
        If Not m_Reg_Num_NR.HasValue Then
          Return Nothing
        Else
          Return New Nullable(Of Decimal)(m_Reg_Num_NR.Value)
        End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          'value types only
          If Value.HasValue And Not m_Reg_Num_NR.HasValue Then
              ' Same three-branch rule as Amount_NR; only a real change of value or of nullness
              ' raises Reg_Num_NR.
              m_Reg_Num_NR = Value
              NotifyPropertyChanged("Reg_Num_NR")
          ElseIf Not Value.HasValue And m_Reg_Num_NR.HasValue Then
              'Nullable property goes from ValueBubbleType to NULL
              m_Reg_Num_NR = Value
              NotifyPropertyChanged("Reg_Num_NR")
          ElseIf Value.HasValue AndAlso (Not Value.Equals(m_Reg_Num_NR)) Then
              m_Reg_Num_NR = Value
              NotifyPropertyChanged("Reg_Num_NR")
          End If
      End Set
    End Property

    Public Property Pay_DT() As Nullable(Of System.DateTime)
      Get
        If Not m_Pay_DT.HasValue Then
          Return Nothing
        Else
          Return New Nullable(Of System.DateTime)(m_Pay_DT.Value)
        End If
      End Get
      Set(ByVal Value As Nullable(Of System.DateTime))
          'value types only
          If Value.HasValue And Not m_Pay_DT.HasValue Then
              ' DateTime equality compares ticks only, so a new value that differs only in Kind is
              ' treated as unchanged and not stored.
              m_Pay_DT = Value
              NotifyPropertyChanged("Pay_DT")
          ElseIf Not Value.HasValue And m_Pay_DT.HasValue Then
              'Nullable property goes from ValueBubbleType to NULL
              m_Pay_DT = Value
              NotifyPropertyChanged("Pay_DT")
          ElseIf Value.HasValue AndAlso (Not Value.Equals(m_Pay_DT)) Then
              m_Pay_DT = Value
              NotifyPropertyChanged("Pay_DT")
          End If
      End Set
    End Property

    Public Property Store_ID() As Nullable(Of Decimal)
      Get
        If Not m_Store_ID.HasValue Then
          Return Nothing
        Else
          Return New Nullable(Of Decimal)(m_Store_ID.Value)
        End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          'value types only
          If Value.HasValue And Not m_Store_ID.HasValue Then
              ' Same rule as Amount_NR: assigning the Store_ID already held is a silent no-op.
              m_Store_ID = Value
              NotifyPropertyChanged("Store_ID")
          ElseIf Not Value.HasValue And m_Store_ID.HasValue Then
              'Nullable property goes from ValueBubbleType to NULL
              m_Store_ID = Value
              NotifyPropertyChanged("Store_ID")
          ElseIf Value.HasValue AndAlso (Not Value.Equals(m_Store_ID)) Then
              m_Store_ID = Value
              NotifyPropertyChanged("Store_ID")
          End If
      End Set
    End Property

    Public Property Reg_Bal_Batch_Setup_ID() As Nullable(Of Decimal)
      Get
        If Not m_Reg_Bal_Batch_Setup_ID.HasValue Then
          Return Nothing
        Else
          Return New Nullable(Of Decimal)(m_Reg_Bal_Batch_Setup_ID.Value)
        End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          'value types only
          If Value.HasValue And Not m_Reg_Bal_Batch_Setup_ID.HasValue Then
              ' Follows the Amount_NR pattern; a null assigned over null stays null without
              ' notification.
              m_Reg_Bal_Batch_Setup_ID = Value
              NotifyPropertyChanged("Reg_Bal_Batch_Setup_ID")
          ElseIf Not Value.HasValue And m_Reg_Bal_Batch_Setup_ID.HasValue Then
              'Nullable property goes from ValueBubbleType to NULL
              m_Reg_Bal_Batch_Setup_ID = Value
              NotifyPropertyChanged("Reg_Bal_Batch_Setup_ID")
          ElseIf Value.HasValue AndAlso (Not Value.Equals(m_Reg_Bal_Batch_Setup_ID)) Then
              m_Reg_Bal_Batch_Setup_ID = Value
              NotifyPropertyChanged("Reg_Bal_Batch_Setup_ID")
          End If
      End Set
    End Property

    Public Property Ref_Reg_Bal_Batch_Setup_CD() As String
      Get
          Return m_Ref_Reg_Bal_Batch_Setup_CD
      End Get
      Set(ByVal Value As String)
          'object/referencetypes only
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Reg_Bal_Batch_Setup_CD) Then
              ' Follows the Ref_Card_Co_CD pattern, so an empty code never replaces Nothing, nor
              ' Nothing an empty code.
              m_Ref_Reg_Bal_Batch_Setup_CD = Value
              NotifyPropertyChanged("Ref_Reg_Bal_Batch_Setup_CD")
          ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ref_Reg_Bal_Batch_Setup_CD) Then
              'Referencetype property goes from ValueBubbleType to NULLED
              m_Ref_Reg_Bal_Batch_Setup_CD = Value
              NotifyPropertyChanged("Ref_Reg_Bal_Batch_Setup_CD")
          ElseIf Not String.IsNullOrEmpty(Value) AndAlso (Not Value.Equals(m_Ref_Reg_Bal_Batch_Setup_CD)) Then
              m_Ref_Reg_Bal_Batch_Setup_CD = Value
              NotifyPropertyChanged("Ref_Reg_Bal_Batch_Setup_CD")
          End If
      End Set
    End Property

    Public Property Batch_Name() As String
      Get
          Return m_Batch_Name
      End Get
      Set(ByVal Value As String)
          'object/referencetypes only
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Batch_Name) Then
              ' Same string rule; a Batch_Name that differs only in letter case still counts as a
              ' change and notifies.
              m_Batch_Name = Value
              NotifyPropertyChanged("Batch_Name")
          ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Batch_Name) Then
              'Referencetype property goes from ValueBubbleType to NULLED
              m_Batch_Name = Value
              NotifyPropertyChanged("Batch_Name")
          ElseIf Not String.IsNullOrEmpty(Value) AndAlso (Not Value.Equals(m_Batch_Name)) Then
              m_Batch_Name = Value
              NotifyPropertyChanged("Batch_Name")
          End If
      End Set
    End Property

    Public Property Activ_YN() As String
      Get
          Return m_Activ_YN
      End Get
      Set(ByVal Value As String)
          'object/referencetypes only
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
              ' Any non-empty text is accepted; the setter does not limit the value to particular
              ' letters.
              m_Activ_YN = Value
              NotifyPropertyChanged("Activ_YN")
          ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Activ_YN) Then
              'Referencetype property goes from ValueBubbleType to NULLED
              m_Activ_YN = Value
              NotifyPropertyChanged("Activ_YN")
          ElseIf Not String.IsNullOrEmpty(Value) AndAlso (Not Value.Equals(m_Activ_YN)) Then
              m_Activ_YN = Value
              NotifyPropertyChanged("Activ_YN")
          End If
      End Set
    End Property

    Public ReadOnly Property OriginalAmount_NR() As Nullable(Of Decimal)
      Get
          ' Each Original property returns the Org baseline from the last AcceptChanges, not the
          ' value before the current edit session, which is kept in the Old fields.
          Return Me.m_OrgAmount_NR
      End Get
    End Property

    Public ReadOnly Property OriginalRef_Card_Co_CD() As String
      Get
          Return Me.m_OrgRef_Card_Co_CD
      End Get
    End Property

    Public ReadOnly Property OriginalRef_Sale_Pay_cd() As String
      Get
          Return Me.m_OrgRef_Sale_Pay_cd
      End Get
    End Property

    Public ReadOnly Property OriginalReg_Num_NR() As Nullable(Of Decimal)
      Get
          Return Me.m_OrgReg_Num_NR
      End Get
    End Property

    Public ReadOnly Property OriginalPay_DT() As Nullable(Of System.DateTime)
      Get
          Return Me.m_OrgPay_DT
      End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
      Get
          Return Me.m_OrgStore_ID
      End Get
    End Property

    Public ReadOnly Property OriginalReg_Bal_Batch_Setup_ID() As Nullable(Of Decimal)
      Get
          Return Me.m_OrgReg_Bal_Batch_Setup_ID
      End Get
    End Property

    Public ReadOnly Property OriginalRef_Reg_Bal_Batch_Setup_CD() As String
      Get
          Return Me.m_OrgRef_Reg_Bal_Batch_Setup_CD
      End Get
    End Property

    Public ReadOnly Property OriginalBatch_Name() As String
      Get
          Return Me.m_OrgBatch_Name
      End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
      Get
          Return Me.m_OrgActiv_YN
      End Get
    End Property

    'Return Nothing cause no PrimaryKey defined
    Public Overrides ReadOnly Property PkId() As Object
      Get
        ' Every instance reports the same Nothing key, so PkId cannot tell two objects apart;
        ' DtoGUID is the per-instance identifier carried in dtos.
        Return Nothing
      End Get
    End Property

#End Region 'Core Public Properties and Methods

#Region " Dto Related Methods and functions "

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_BatchTotal)
      ' Loads and accepts in one step, making the dto values the new Original baseline.
      LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' With Accept False the Org baseline keeps its earlier values, so the Original properties
    ''' still show what was accepted before this load.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_BatchTotal, ByVal Accept As Boolean)
      MyBase.StartDataLoad()
      m_Dto = dto
      Me.DtoGUID = dto.DtoGUID
      ' IsDeleted is taken straight from the dto, so a deleted dto loads as a deleted object.
      Me.IsDeleted = dto.IsDeleted
      ' Goes through the setters, so the change rules apply: a field equal to the current value is
      ' skipped, and an empty dto string does not overwrite a Nothing field.
      Me.Amount_NR = dto.Amount_NR
      Me.Ref_Card_Co_CD = dto.Ref_Card_Co_CD
      Me.Ref_Sale_Pay_cd = dto.Ref_Sale_Pay_cd
      Me.Reg_Num_NR = dto.Reg_Num_NR
      Me.Pay_DT = dto.Pay_DT
      Me.Store_ID = dto.Store_ID
      Me.Reg_Bal_Batch_Setup_ID = dto.Reg_Bal_Batch_Setup_ID
      Me.Ref_Reg_Bal_Batch_Setup_CD = dto.Ref_Reg_Bal_Batch_Setup_CD
      Me.Batch_Name = dto.Batch_Name
      Me.Activ_YN = dto.Activ_YN
      MyBase.EndDataLoad()
      ' Runs after EndDataLoad so the baseline captures the fully loaded values.
      If Accept Then AcceptChanges()
      ' Called last, after the values and any accept are in place.
      Call Me.LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As PosCommon.dtoV_BatchTotal
      ' A new dto every call; callers holding an earlier one keep it unchanged.
      m_Dto = New PosCommon.dtoV_BatchTotal
      m_Dto.DtoGUID = Me.DtoGUID
      m_Dto.IsDeleted = Me.IsDeleted
      ' Inserted takes priority: an inserted object is flagged IsInserted and HasChanges is not
      ' set here, while an existing object is flagged HasChanges only when the base reports
      ' changes.
      If Me.IsInserted Then
        m_Dto.IsInserted = True
      Else
        If Me.HasChanges Then
          m_Dto.HasChanges = True
        End If
      End If
      m_Dto.Amount_NR = Me.Amount_NR
      m_Dto.Ref_Card_Co_CD = Me.Ref_Card_Co_CD
      m_Dto.Ref_Sale_Pay_cd = Me.Ref_Sale_Pay_cd
      m_Dto.Reg_Num_NR = Me.Reg_Num_NR
      m_Dto.Pay_DT = Me.Pay_DT
      m_Dto.Store_ID = Me.Store_ID
      m_Dto.Reg_Bal_Batch_Setup_ID = Me.Reg_Bal_Batch_Setup_ID
      m_Dto.Ref_Reg_Bal_Batch_Setup_CD = Me.Ref_Reg_Bal_Batch_Setup_CD
      m_Dto.Batch_Name = Me.Batch_Name
      m_Dto.Activ_YN = Me.Activ_YN
      ' Runs after all fields are copied, so it sees a complete m_Dto.
      Call Me.GetChildDtos()
      Return m_Dto
    End Function

    Public Overloads Function GetClone() As V_BatchTotal
        ' The clone starts from the default constructor and is filled through the setters, so each
        ' assignment notifies on the clone and empty strings end up as Nothing. IsDeleted,
        ' ParentList and the Org baseline are not copied, and the new DtoGUID keeps it distinct
        ' from the source.
        Return New V_BatchTotal() With {.DtoGUID = Guid.NewGuid(), .Amount_NR = Me.Amount_NR, .Ref_Card_Co_CD = Me.Ref_Card_Co_CD, .Ref_Sale_Pay_cd = Me.Ref_Sale_Pay_cd, .Reg_Num_NR = Me.Reg_Num_NR, .Pay_DT = Me.Pay_DT, .Store_ID = Me.Store_ID, .Reg_Bal_Batch_Setup_ID = Me.Reg_Bal_Batch_Setup_ID, .Ref_Reg_Bal_Batch_Setup_CD = Me.Ref_Reg_Bal_Batch_Setup_CD, .Batch_Name = Me.Batch_Name, .Activ_YN = Me.Activ_YN}
    End Function

#End Region 'Dto Related Methods and functions

End Class
