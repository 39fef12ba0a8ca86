' Holds one row of debit and credit account, department, amount, batch and import-flag values as
' an editable object built on GalriVik.BaseBizDataObject. It keeps three copies of every value:
' the current fields, an "Old" copy taken when an edit starts, and an "Org" copy taken when
' changes are accepted. BeginEdit fills the Old copy, CancelEdit restores from it, and
' AcceptChanges moves the current values into the Org copy that the Original* properties expose.
' Data comes in through LoadDataFromDto, goes back out through GetDto as a fresh
' dtoV_AccountingInventoryCount, and GetClone copies the current values into a new object.
Option Strict Off
Imports GalriVik.Enumerations
Imports PosCommon

Public Class V_AccountingInventoryCount
  Inherits GalriVik.BaseBizDataObject

  ''' <summary>
  ''' Identity carried to and from the dto; GetDto copies it out unchanged, and GetClone gives the
  ''' copy a newly generated value.
  ''' </summary>
  Private m_DtoGUID As System.Guid
  ''' <summary>
  ''' Holds the dto last passed to LoadDataFromDto or last built by GetDto; each GetDto call
  ''' replaces it with a new instance.
  ''' </summary>
  Private m_Dto As PosCommon.dtoV_AccountingInventoryCount

  ''' <summary>
  ''' Current values, read and written by the public properties. The setters write here only when
  ''' the value really differs.
  ''' </summary>
  Private m_Debit_Accounting_Account_ID As Nullable(Of Decimal)
  Private m_Credit_Accounting_Account_ID As Nullable(Of Decimal)
  Private m_Amnt_NR As Nullable(Of Decimal)
  Private m_Accounting_Batch_ID As Nullable(Of Decimal)
  Private m_Imported_YN As String
  Private m_Credit_Account_TX As String
  Private m_Credit_Name_TX As String
  Private m_Debit_Account_TX As String
  Private m_Debit_Name_TX As String
  Private m_Debit_Accounting_Dept_ID As Nullable(Of Decimal)
  Private m_Credit_Accounting_Dept_ID As Nullable(Of Decimal)
  Private m_Debit_Dept_TX As String
  Private m_Credit_Dept_TX As String

  ''' <summary>
  ''' Snapshot taken by BeginEdit when no edit is active; CancelEdit copies these back into the
  ''' current fields.
  ''' </summary>
  Private m_OldDebit_Accounting_Account_ID As Nullable(Of Decimal)
  Private m_OldCredit_Accounting_Account_ID As Nullable(Of Decimal)
  Private m_OldAmnt_NR As Nullable(Of Decimal)
  Private m_OldAccounting_Batch_ID As Nullable(Of Decimal)
  Private m_OldImported_YN As String
  Private m_OldCredit_Account_TX As String
  Private m_OldCredit_Name_TX As String
  Private m_OldDebit_Account_TX As String
  Private m_OldDebit_Name_TX As String
  Private m_OldDebit_Accounting_Dept_ID As Nullable(Of Decimal)
  Private m_OldCredit_Accounting_Dept_ID As Nullable(Of Decimal)
  Private m_OldDebit_Dept_TX As String
  Private m_OldCredit_Dept_TX As String

  ''' <summary>
  ''' Values as of the last AcceptChanges; before the first call they keep their defaults of
  ''' Nothing, which the Original* properties then return.
  ''' </summary>
  Private m_OrgDebit_Accounting_Account_ID As Nullable(Of Decimal)
  Private m_OrgCredit_Accounting_Account_ID As Nullable(Of Decimal)
  Private m_OrgAmnt_NR As Nullable(Of Decimal)
  Private m_OrgAccounting_Batch_ID As Nullable(Of Decimal)
  Private m_OrgImported_YN As String
  Private m_OrgCredit_Account_TX As String
  Private m_OrgCredit_Name_TX As String
  Private m_OrgDebit_Account_TX As String
  Private m_OrgDebit_Name_TX As String
  Private m_OrgDebit_Accounting_Dept_ID As Nullable(Of Decimal)
  Private m_OrgCredit_Accounting_Dept_ID As Nullable(Of Decimal)
  Private m_OrgDebit_Dept_TX As String
  Private m_OrgCredit_Dept_TX As String

  ''' <summary>
  ''' Owning collection; CancelEdit uses it to drop an object that was never saved. It stays Nothing
  ''' unless set through ParentList or by friend code.
  ''' </summary>
  Friend m_ParentList As V_AccountingInventoryCountCollection

#Region " Factory Methods "

  ''' <summary>
  ''' Default constructor. GetClone relies on it, so whatever LoadNew sets up also applies to every
  ''' clone.
  ''' </summary>
  Public Sub New()

    LoadNew()

  End Sub

  ''' <summary>
  ''' Assigns the fields directly instead of going through the property setters, so no change
  ''' notification is raised and LoadNew is not called. The Old and Org copies stay Nothing until
  ''' BeginEdit or AcceptChanges runs.
  ''' </summary>
  Public Sub New(ByVal nDebit_Accounting_Account_ID As Nullable(Of Decimal), _
  ByVal nCredit_Accounting_Account_ID As Nullable(Of Decimal), _
  ByVal nAmnt_NR As Nullable(Of Decimal), _
  ByVal nAccounting_Batch_ID As Nullable(Of Decimal), _
  ByVal nImported_YN As String, _
  ByVal nCredit_Account_TX As String, _
  ByVal nCredit_Name_TX As String, _
  ByVal nDebit_Account_TX As String, _
  ByVal nDebit_Name_TX As String, _
  ByVal nDebit_Accounting_Dept_ID As Nullable(Of Decimal), _
  ByVal nCredit_Accounting_Dept_ID As Nullable(Of Decimal), _
  ByVal nDebit_Dept_TX As String, _
  ByVal nCredit_Dept_TX As String)

    m_Debit_Accounting_Account_ID = nDebit_Accounting_Account_ID
    m_Credit_Accounting_Account_ID = nCredit_Accounting_Account_ID
    m_Amnt_NR = nAmnt_NR
    m_Accounting_Batch_ID = nAccounting_Batch_ID
    m_Imported_YN = nImported_YN
    m_Credit_Account_TX = nCredit_Account_TX
    m_Credit_Name_TX = nCredit_Name_TX
    m_Debit_Account_TX = nDebit_Account_TX
    m_Debit_Name_TX = nDebit_Name_TX
    m_Debit_Accounting_Dept_ID = nDebit_Accounting_Dept_ID
    m_Credit_Accounting_Dept_ID = nCredit_Accounting_Dept_ID
    m_Debit_Dept_TX = nDebit_Dept_TX
    m_Credit_Dept_TX = nCredit_Dept_TX

  End Sub

#End Region

#Region " Data Access "

#End Region

#Region " Methods "

  ''' <summary>
  ''' Makes the current values the new baseline: after this, each Original* property returns the
  ''' same value as its current property.
  ''' </summary>
  Public Overrides Sub AcceptChanges()


    m_OrgDebit_Accounting_Account_ID = m_Debit_Accounting_Account_ID
    m_OrgCredit_Accounting_Account_ID = m_Credit_Accounting_Account_ID
    m_OrgAmnt_NR = m_Amnt_NR
    m_OrgAccounting_Batch_ID = m_Accounting_Batch_ID
    m_OrgImported_YN = m_Imported_YN
    m_OrgCredit_Account_TX = m_Credit_Account_TX
    m_OrgCredit_Name_TX = m_Credit_Name_TX
    m_OrgDebit_Account_TX = m_Debit_Account_TX
    m_OrgDebit_Name_TX = m_Debit_Name_TX
    m_OrgDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
    m_OrgCredit_Accounting_Dept_ID = m_Credit_Accounting_Dept_ID
    m_OrgDebit_Dept_TX = m_Debit_Dept_TX
    m_OrgCredit_Dept_TX = m_Credit_Dept_TX

    ' The base call comes after the copy, so the Org fields are already up to date when base
    ' bookkeeping runs.
    MyBase.AcceptChanges()

  End Sub

  ''' <summary>
  ''' Opens an edit session. Nested or repeated calls keep the first snapshot, so one CancelEdit
  ''' reverts to the state before the outermost BeginEdit.
  ''' </summary>
  Public Overrides Sub BeginEdit()

    ' Without this guard, a second BeginEdit would overwrite the snapshot with values already
    ' edited, and CancelEdit could no longer undo them.
    If Not m_Editing Then
      m_OldDebit_Accounting_Account_ID = m_Debit_Accounting_Account_ID
      m_OldCredit_Accounting_Account_ID = m_Credit_Accounting_Account_ID
      m_OldAmnt_NR = m_Amnt_NR
      m_OldAccounting_Batch_ID = m_Accounting_Batch_ID
      m_OldImported_YN = m_Imported_YN
      m_OldCredit_Account_TX = m_Credit_Account_TX
      m_OldCredit_Name_TX = m_Credit_Name_TX
      m_OldDebit_Account_TX = m_Debit_Account_TX
      m_OldDebit_Name_TX = m_Debit_Name_TX
      m_OldDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
      m_OldCredit_Accounting_Dept_ID = m_Credit_Accounting_Dept_ID
      m_OldDebit_Dept_TX = m_Debit_Dept_TX
      m_OldCredit_Dept_TX = m_Credit_Dept_TX
      
      End If

    m_Editing = True

  End Sub

  ''' <summary>
  ''' Reverts the fields only when an edit is active, and writes the fields directly, so no change
  ''' notification fires for the restored values.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    'put back the values to pre-edit state
    If m_Editing Then
      m_Debit_Accounting_Account_ID = m_OldDebit_Accounting_Account_ID
      m_Credit_Accounting_Account_ID = m_OldCredit_Accounting_Account_ID
      m_Amnt_NR = m_OldAmnt_NR
      m_Accounting_Batch_ID = m_OldAccounting_Batch_ID
      m_Imported_YN = m_OldImported_YN
      m_Credit_Account_TX = m_OldCredit_Account_TX
      m_Credit_Name_TX = m_OldCredit_Name_TX
      m_Debit_Account_TX = m_OldDebit_Account_TX
      m_Debit_Name_TX = m_OldDebit_Name_TX
      m_Debit_Accounting_Dept_ID = m_OldDebit_Accounting_Dept_ID
      m_Credit_Accounting_Dept_ID = m_OldCredit_Accounting_Dept_ID
      m_Debit_Dept_TX = m_OldDebit_Dept_TX
      m_Credit_Dept_TX = m_OldCredit_Dept_TX
      
    End If

    ' This check does not depend on m_Editing: a new object that has a parent list is removed from
    ' that list on any CancelEdit. Its field values are still restored first if an edit was
    ' active.
    If m_NewObject And Not (m_ParentList Is Nothing) Then
      m_ParentList.Remove(Me)
    End If

    ' Ends the session, so the next BeginEdit takes a fresh snapshot.
    m_Editing = False

  End Sub

#End Region

#Region " Properties "

  ''' <summary>
  ''' Plain accessor with no notification. CancelEdit can remove this object from the list only
  ''' after the owner has been set here.
  ''' </summary>
  Public Property ParentList() As V_AccountingInventoryCountCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal Value As V_AccountingInventoryCountCollection)
      m_ParentList = Value
    End Set
  End Property

  ''' <summary>
  ''' Plain accessor; unlike the data properties, it neither compares values nor raises a
  ''' notification.
  ''' </summary>
  Public Property DtoGUID() As System.Guid
    Get
      Return Me.m_DtoGUID
    End Get
    Set(ByVal Value As System.Guid)
      Me.m_DtoGUID = Value
    End Set
  End Property
  ''' <summary>
  ''' The getter's two branches return the same thing, the stored nullable value. The setter stores
  ''' and notifies only on a real change: Nothing to a value, a value to Nothing, or one value to a
  ''' different value.
  ''' </summary>
  Public Property Debit_Accounting_Account_ID() As Nullable(Of Decimal)
    Get
      If Me.m_Debit_Accounting_Account_ID.HasValue = False Then
        Return CType(Nothing, Nullable(Of Decimal))
      Else
        Return CType(Me.m_Debit_Accounting_Account_ID, Nullable(Of Decimal))
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      ' The three branches cover the change cases. Nothing to Nothing and equal-to-equal fall
      ' through, leaving the field unchanged and raising no notification.
      If Value.HasValue = True And Me.m_Debit_Accounting_Account_ID.HasValue = False _
        Then
        Me.m_Debit_Accounting_Account_ID = Value
        Me.NotifyPropertyChanged("Debit_Accounting_Account_ID")
      ElseIf Me.m_Debit_Accounting_Account_ID.HasValue = True And Value.HasValue = False _
        Then
        Me.m_Debit_Accounting_Account_ID = Value
        Me.NotifyPropertyChanged("Debit_Accounting_Account_ID")
      ElseIf Value.HasValue = True AndAlso Me.m_Debit_Accounting_Account_ID.HasValue = True _
       AndAlso Not Value.Equals(Me.m_Debit_Accounting_Account_ID) Then
        ' Reached only when both sides hold a value and Equals reports them different.
        Me.m_Debit_Accounting_Account_ID = Value
        Me.NotifyPropertyChanged("Debit_Accounting_Account_ID")
      End If

    End Set
  End Property
  ''' <summary>
  ''' Same store-only-on-change rule as Debit_Accounting_Account_ID.
  ''' </summary>
  Public Property Credit_Accounting_Account_ID() As Nullable(Of Decimal)
    Get
      If Me.m_Credit_Accounting_Account_ID.HasValue = False Then
        Return CType(Nothing, Nullable(Of Decimal))
      Else
        Return CType(Me.m_Credit_Accounting_Account_ID, Nullable(Of Decimal))
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue = True And Me.m_Credit_Accounting_Account_ID.HasValue = False _
        Then
        Me.m_Credit_Accounting_Account_ID = Value
        Me.NotifyPropertyChanged("Credit_Accounting_Account_ID")
      ElseIf Me.m_Credit_Accounting_Account_ID.HasValue = True And Value.HasValue = False _
        Then
        Me.m_Credit_Accounting_Account_ID = Value
        Me.NotifyPropertyChanged("Credit_Accounting_Account_ID")
      ElseIf Value.HasValue = True AndAlso Me.m_Credit_Accounting_Account_ID.HasValue = True _
       AndAlso Not Value.Equals(Me.m_Credit_Accounting_Account_ID) Then
        Me.m_Credit_Accounting_Account_ID = Value
        Me.NotifyPropertyChanged("Credit_Accounting_Account_ID")
      End If

    End Set
  End Property
  ''' <summary>
  ''' Equality is by decimal value, not scale. If the field holds 5.0 and 5.00 is assigned, Equals
  ''' returns True, so no branch runs, 5.0 stays stored, and no notification fires. Assigning 5.01
  ''' takes the third branch.
  ''' </summary>
  Public Property Amnt_NR() As Nullable(Of Decimal)
    Get
      If Me.m_Amnt_NR.HasValue = False Then
        Return CType(Nothing, Nullable(Of Decimal))
      Else
        Return CType(Me.m_Amnt_NR, Nullable(Of Decimal))
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue = True And Me.m_Amnt_NR.HasValue = False _
        Then
        Me.m_Amnt_NR = Value
        Me.NotifyPropertyChanged("Amnt_NR")
      ElseIf Me.m_Amnt_NR.HasValue = True And Value.HasValue = False _
        Then
        Me.m_Amnt_NR = Value
        Me.NotifyPropertyChanged("Amnt_NR")
      ElseIf Value.HasValue = True AndAlso Me.m_Amnt_NR.HasValue = True _
       AndAlso Not Value.Equals(Me.m_Amnt_NR) Then
        Me.m_Amnt_NR = Value
        Me.NotifyPropertyChanged("Amnt_NR")
      End If

    End Set
  End Property
  Public Property Accounting_Batch_ID() As Nullable(Of Decimal)
    Get
      If Me.m_Accounting_Batch_ID.HasValue = False Then
        Return CType(Nothing, Nullable(Of Decimal))
      Else
        Return CType(Me.m_Accounting_Batch_ID, Nullable(Of Decimal))
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue = True And Me.m_Accounting_Batch_ID.HasValue = False _
        Then
        Me.m_Accounting_Batch_ID = Value
        Me.NotifyPropertyChanged("Accounting_Batch_ID")
      ElseIf Me.m_Accounting_Batch_ID.HasValue = True And Value.HasValue = False _
        Then
        Me.m_Accounting_Batch_ID = Value
        Me.NotifyPropertyChanged("Accounting_Batch_ID")
      ElseIf Value.HasValue = True AndAlso Me.m_Accounting_Batch_ID.HasValue = True _
       AndAlso Not Value.Equals(Me.m_Accounting_Batch_ID) Then
        Me.m_Accounting_Batch_ID = Value
        Me.NotifyPropertyChanged("Accounting_Batch_ID")
      End If

    End Set
  End Property
  ''' <summary>
  ''' String setters treat Nothing and the empty string as the same "empty" state. Going from
  ''' Nothing to "" or back matches no branch, so the stored form does not change and no
  ''' notification is raised.
  ''' </summary>
  Public Property Imported_YN() As String
    Get
      Return Me.m_Imported_YN
    End Get
    Set(ByVal Value As String)

      ' Empty to non-empty, for example Nothing to "Y".
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Imported_YN) _
        Then
        Me.m_Imported_YN = Value
        Me.NotifyPropertyChanged("Imported_YN")

      ElseIf Not String.IsNullOrEmpty(Me.m_Imported_YN) And String.IsNullOrEmpty(Value) _
        Then
        ' Non-empty to empty. Value is stored as given, so a later read returns exactly Nothing or
        ' "", whichever was assigned.
        Me.m_Imported_YN = Value
        Me.NotifyPropertyChanged("Imported_YN")

      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Imported_YN) _
       AndAlso Not Value.Equals(Me.m_Imported_YN) Then
        ' String.Equals here is ordinal and case-sensitive, so changing "y" to "Y" counts as a
        ' change and notifies.
        Me.m_Imported_YN = Value
        Me.NotifyPropertyChanged("Imported_YN")
      End If

    End Set
  End Property
  ''' <summary>
  ''' Follows the same empty-or-changed rule as Imported_YN.
  ''' </summary>
  Public Property Credit_Account_TX() As String
    Get
      Return Me.m_Credit_Account_TX
    End Get
    Set(ByVal Value As String)

      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Credit_Account_TX) _
        Then
        Me.m_Credit_Account_TX = Value
        Me.NotifyPropertyChanged("Credit_Account_TX")

      ElseIf Not String.IsNullOrEmpty(Me.m_Credit_Account_TX) And String.IsNullOrEmpty(Value) _
        Then
        Me.m_Credit_Account_TX = Value
        Me.NotifyPropertyChanged("Credit_Account_TX")

      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Credit_Account_TX) _
       AndAlso Not Value.Equals(Me.m_Credit_Account_TX) Then
        Me.m_Credit_Account_TX = Value
        Me.NotifyPropertyChanged("Credit_Account_TX")
      End If

    End Set
  End Property
  ''' <summary>
  ''' Follows the same empty-or-changed rule as Imported_YN.
  ''' </summary>
  Public Property Credit_Name_TX() As String
    Get
      Return Me.m_Credit_Name_TX
    End Get
    Set(ByVal Value As String)

      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Credit_Name_TX) _
        Then
        Me.m_Credit_Name_TX = Value
        Me.NotifyPropertyChanged("Credit_Name_TX")

      ElseIf Not String.IsNullOrEmpty(Me.m_Credit_Name_TX) And String.IsNullOrEmpty(Value) _
        Then
        Me.m_Credit_Name_TX = Value
        Me.NotifyPropertyChanged("Credit_Name_TX")

      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Credit_Name_TX) _
       AndAlso Not Value.Equals(Me.m_Credit_Name_TX) Then
        Me.m_Credit_Name_TX = Value
        Me.NotifyPropertyChanged("Credit_Name_TX")
      End If

    End Set
  End Property
  ''' <summary>
  ''' Follows the same empty-or-changed rule as Imported_YN.
  ''' </summary>
  Public Property Debit_Account_TX() As String
    Get
      Return Me.m_Debit_Account_TX
    End Get
    Set(ByVal Value As String)

      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Debit_Account_TX) _
        Then
        Me.m_Debit_Account_TX = Value
        Me.NotifyPropertyChanged("Debit_Account_TX")

      ElseIf Not String.IsNullOrEmpty(Me.m_Debit_Account_TX) And String.IsNullOrEmpty(Value) _
        Then
        Me.m_Debit_Account_TX = Value
        Me.NotifyPropertyChanged("Debit_Account_TX")

      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Debit_Account_TX) _
       AndAlso Not Value.Equals(Me.m_Debit_Account_TX) Then
        Me.m_Debit_Account_TX = Value
        Me.NotifyPropertyChanged("Debit_Account_TX")
      End If

    End Set
  End Property
  ''' <summary>
  ''' Follows the same empty-or-changed rule as Imported_YN.
  ''' </summary>
  Public Property Debit_Name_TX() As String
    Get
      Return Me.m_Debit_Name_TX
    End Get
    Set(ByVal Value As String)

      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Debit_Name_TX) _
        Then
        Me.m_Debit_Name_TX = Value
        Me.NotifyPropertyChanged("Debit_Name_TX")

      ElseIf Not String.IsNullOrEmpty(Me.m_Debit_Name_TX) And String.IsNullOrEmpty(Value) _
        Then
        Me.m_Debit_Name_TX = Value
        Me.NotifyPropertyChanged("Debit_Name_TX")

      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Debit_Name_TX) _
       AndAlso Not Value.Equals(Me.m_Debit_Name_TX) Then
        Me.m_Debit_Name_TX = Value
        Me.NotifyPropertyChanged("Debit_Name_TX")
      End If

    End Set
  End Property
  ''' <summary>
  ''' Same nullable store-only-on-change rule as the account IDs.
  ''' </summary>
  Public Property Debit_Accounting_Dept_ID() As Nullable(Of Decimal)
    Get
      If Me.m_Debit_Accounting_Dept_ID.HasValue = False Then
        Return CType(Nothing, Nullable(Of Decimal))
      Else
        Return CType(Me.m_Debit_Accounting_Dept_ID, Nullable(Of Decimal))
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue = True And Me.m_Debit_Accounting_Dept_ID.HasValue = False _
        Then
        Me.m_Debit_Accounting_Dept_ID = Value
        Me.NotifyPropertyChanged("Debit_Accounting_Dept_ID")
      ElseIf Me.m_Debit_Accounting_Dept_ID.HasValue = True And Value.HasValue = False _
        Then
        Me.m_Debit_Accounting_Dept_ID = Value
        Me.NotifyPropertyChanged("Debit_Accounting_Dept_ID")
      ElseIf Value.HasValue = True AndAlso Me.m_Debit_Accounting_Dept_ID.HasValue = True _
       AndAlso Not Value.Equals(Me.m_Debit_Accounting_Dept_ID) Then
        Me.m_Debit_Accounting_Dept_ID = Value
        Me.NotifyPropertyChanged("Debit_Accounting_Dept_ID")
      End If

    End Set
  End Property
  ''' <summary>
  ''' Same nullable store-only-on-change rule as the account IDs.
  ''' </summary>
  Public Property Credit_Accounting_Dept_ID() As Nullable(Of Decimal)
    Get
      If Me.m_Credit_Accounting_Dept_ID.HasValue = False Then
        Return CType(Nothing, Nullable(Of Decimal))
      Else
        Return CType(Me.m_Credit_Accounting_Dept_ID, Nullable(Of Decimal))
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue = True And Me.m_Credit_Accounting_Dept_ID.HasValue = False _
        Then
        Me.m_Credit_Accounting_Dept_ID = Value
        Me.NotifyPropertyChanged("Credit_Accounting_Dept_ID")
      ElseIf Me.m_Credit_Accounting_Dept_ID.HasValue = True And Value.HasValue = False _
        Then
        Me.m_Credit_Accounting_Dept_ID = Value
        Me.NotifyPropertyChanged("Credit_Accounting_Dept_ID")
      ElseIf Value.HasValue = True AndAlso Me.m_Credit_Accounting_Dept_ID.HasValue = True _
       AndAlso Not Value.Equals(Me.m_Credit_Accounting_Dept_ID) Then
        Me.m_Credit_Accounting_Dept_ID = Value
        Me.NotifyPropertyChanged("Credit_Accounting_Dept_ID")
      End If

    End Set
  End Property
  ''' <summary>
  ''' Follows the same empty-or-changed rule as Imported_YN.
  ''' </summary>
  Public Property Debit_Dept_TX() As String
    Get
      Return Me.m_Debit_Dept_TX
    End Get
    Set(ByVal Value As String)

      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Debit_Dept_TX) _
        Then
        Me.m_Debit_Dept_TX = Value
        Me.NotifyPropertyChanged("Debit_Dept_TX")

      ElseIf Not String.IsNullOrEmpty(Me.m_Debit_Dept_TX) And String.IsNullOrEmpty(Value) _
        Then
        Me.m_Debit_Dept_TX = Value
        Me.NotifyPropertyChanged("Debit_Dept_TX")

      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Debit_Dept_TX) _
       AndAlso Not Value.Equals(Me.m_Debit_Dept_TX) Then
        Me.m_Debit_Dept_TX = Value
        Me.NotifyPropertyChanged("Debit_Dept_TX")
      End If

    End Set
  End Property
  ''' <summary>
  ''' Follows the same empty-or-changed rule as Imported_YN.
  ''' </summary>
  Public Property Credit_Dept_TX() As String
    Get
      Return Me.m_Credit_Dept_TX
    End Get
    Set(ByVal Value As String)

      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Credit_Dept_TX) _
        Then
        Me.m_Credit_Dept_TX = Value
        Me.NotifyPropertyChanged("Credit_Dept_TX")

      ElseIf Not String.IsNullOrEmpty(Me.m_Credit_Dept_TX) And String.IsNullOrEmpty(Value) _
        Then
        Me.m_Credit_Dept_TX = Value
        Me.NotifyPropertyChanged("Credit_Dept_TX")

      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Credit_Dept_TX) _
       AndAlso Not Value.Equals(Me.m_Credit_Dept_TX) Then
        Me.m_Credit_Dept_TX = Value
        Me.NotifyPropertyChanged("Credit_Dept_TX")
      End If

    End Set
  End Property

  ''' <summary>
  ''' The Original* properties are read-only views of the Org fields. They change only inside
  ''' AcceptChanges, so comparing them with the current properties shows what changed since the last
  ''' accept.
  ''' </summary>
  Public ReadOnly Property OriginalDebit_Accounting_Account_ID() As Nullable(Of Decimal)
    Get
      Return CType(Me.m_OrgDebit_Accounting_Account_ID, Nullable(Of Decimal))
    End Get
  End Property
  Public ReadOnly Property OriginalCredit_Accounting_Account_ID() As Nullable(Of Decimal)
    Get
      Return CType(Me.m_OrgCredit_Accounting_Account_ID, Nullable(Of Decimal))
    End Get
  End Property
  Public ReadOnly Property OriginalAmnt_NR() As Nullable(Of Decimal)
    Get
      Return CType(Me.m_OrgAmnt_NR, Nullable(Of Decimal))
    End Get
  End Property
  Public ReadOnly Property OriginalAccounting_Batch_ID() As Nullable(Of Decimal)
    Get
      Return CType(Me.m_OrgAccounting_Batch_ID, Nullable(Of Decimal))
    End Get
  End Property
  ''' <summary>
  ''' Returns the stored Org string unchanged; Nothing and "" stay distinct here even though the
  ''' setters treat them alike.
  ''' </summary>
  Public ReadOnly Property OriginalImported_YN() As String
    Get
      Return Me.m_OrgImported_YN
    End Get
  End Property
  Public ReadOnly Property OriginalCredit_Account_TX() As String
    Get
      Return Me.m_OrgCredit_Account_TX
    End Get
  End Property
  Public ReadOnly Property OriginalCredit_Name_TX() As String
    Get
      Return Me.m_OrgCredit_Name_TX
    End Get
  End Property
  Public ReadOnly Property OriginalDebit_Account_TX() As String
    Get
      Return Me.m_OrgDebit_Account_TX
    End Get
  End Property
  Public ReadOnly Property OriginalDebit_Name_TX() As String
    Get
      Return Me.m_OrgDebit_Name_TX
    End Get
  End Property
  Public ReadOnly Property OriginalDebit_Accounting_Dept_ID() As Nullable(Of Decimal)
    Get
      Return CType(Me.m_OrgDebit_Accounting_Dept_ID, Nullable(Of Decimal))
    End Get
  End Property
  Public ReadOnly Property OriginalCredit_Accounting_Dept_ID() As Nullable(Of Decimal)
    Get
      Return CType(Me.m_OrgCredit_Accounting_Dept_ID, Nullable(Of Decimal))
    End Get
  End Property
  Public ReadOnly Property OriginalDebit_Dept_TX() As String
    Get
      Return Me.m_OrgDebit_Dept_TX
    End Get
  End Property
  Public ReadOnly Property OriginalCredit_Dept_TX() As String
    Get
      Return Me.m_OrgCredit_Dept_TX
    End Get
  End Property
  ''' <summary>
  ''' Always returns Nothing, so this object reports no key value to base-class code that reads
  ''' PkId.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Nothing
    End Get
  End Property

#End Region

#Region " Enumerator "
#End Region


  ''' <summary>
  ''' Loads the dto and also accepts the result as the new baseline.
  ''' </summary>
  Public Overloads Sub LoadDataFromDto(dto As PosCommon.dtoV_AccountingInventoryCount)
    LoadDataFromDto(dto, True)
  End Sub

  ''' <summary>
  ''' With Accept set to False, the current values change but the Org fields keep their previous
  ''' contents. The object then still differs from its Original* values, as if the loaded values
  ''' were user edits. dto must not be Nothing, because its members are read directly.
  ''' </summary>
  Public Overloads Sub LoadDataFromDto(dto As PosCommon.dtoV_AccountingInventoryCount, Accept As Boolean)

    ' StartDataLoad runs before any setter and EndDataLoad after the last one, so every property
    ' assignment below happens between the two calls.
    StartDataLoad()
    m_Dto = dto

    ' DtoGUID and IsDeleted are copied first, before the data values.
    Me.DtoGUID = dto.DtoGUID
    Me.IsDeleted = dto.IsDeleted

    ' These assignments go through the setters, so equal values are skipped. Loading the same dto
    ' twice stores nothing on the second pass and raises no notifications.
    Me.Debit_Accounting_Account_ID = dto.Debit_Accounting_Account_ID
    Me.Credit_Accounting_Account_ID = dto.Credit_Accounting_Account_ID
    Me.Amnt_NR = dto.Amnt_NR
    Me.Accounting_Batch_ID = dto.Accounting_Batch_ID
    Me.Imported_YN = dto.Imported_YN
    Me.Credit_Account_TX = dto.Credit_Account_TX
    Me.Credit_Name_TX = dto.Credit_Name_TX
    Me.Debit_Account_TX = dto.Debit_Account_TX
    Me.Debit_Name_TX = dto.Debit_Name_TX
    Me.Debit_Accounting_Dept_ID = dto.Debit_Accounting_Dept_ID
    Me.Credit_Accounting_Dept_ID = dto.Credit_Accounting_Dept_ID
    Me.Debit_Dept_TX = dto.Debit_Dept_TX
    Me.Credit_Dept_TX = dto.Credit_Dept_TX

    ' AcceptChanges runs only after EndDataLoad, so the Org snapshot holds the fully loaded
    ' values. LoadDataInChildDtos runs last on both paths, whatever Accept is.
    EndDataLoad()
    If Accept Then AcceptChanges()
    LoadDataInChildDtos()

  End Sub

  ''' <summary>
  ''' Builds a new dto on every call instead of updating the one passed to LoadDataFromDto, so that
  ''' earlier dto is not modified.
  ''' </summary>
  Public Overloads Function GetDto() As PosCommon.dtoV_AccountingInventoryCount

    m_Dto = New PosCommon.dtoV_AccountingInventoryCount()

    m_Dto.DtoGUID = Me.DtoGUID
    m_Dto.IsDeleted = Me.IsDeleted
    
    ' At most one state flag is set. An inserted object reports only IsInserted even if it also
    ' has changes, and an unchanged object sets neither.
    If Me.IsInserted Then
      m_Dto.IsInserted = True
    ElseIf Me.HasChanges Then
      m_Dto.HasChanges = True
    End If

    ' Values are read through the properties, so Nothing and "" in the strings come through
    ' exactly as stored.
    m_Dto.Debit_Accounting_Account_ID = Me.Debit_Accounting_Account_ID
    m_Dto.Credit_Accounting_Account_ID = Me.Credit_Accounting_Account_ID
    m_Dto.Amnt_NR = Me.Amnt_NR
    m_Dto.Accounting_Batch_ID = Me.Accounting_Batch_ID
    m_Dto.Imported_YN = Me.Imported_YN
    m_Dto.Credit_Account_TX = Me.Credit_Account_TX
    m_Dto.Credit_Name_TX = Me.Credit_Name_TX
    m_Dto.Debit_Account_TX = Me.Debit_Account_TX
    m_Dto.Debit_Name_TX = Me.Debit_Name_TX
    m_Dto.Debit_Accounting_Dept_ID = Me.Debit_Accounting_Dept_ID
    m_Dto.Credit_Accounting_Dept_ID = Me.Credit_Accounting_Dept_ID
    m_Dto.Debit_Dept_TX = Me.Debit_Dept_TX
    m_Dto.Credit_Dept_TX = Me.Credit_Dept_TX

    ' Runs after the dto's own fields are filled, while m_Dto already refers to the new instance.
    GetChildDtos()

    ' The returned instance is also kept in m_Dto until the next load or GetDto call.
    Return m_Dto

  End Function

  ''' <summary>
  ''' Copies only the thirteen data values into a new object, with a new DtoGUID. ParentList,
  ''' IsDeleted and the Old and Org snapshots are not copied, so the clone's Original* values stay
  ''' Nothing until it accepts changes.
  ''' </summary>
  Public Function GetClone() As PosBeData.V_AccountingInventoryCount
    ' The initializer runs the default constructor and then each setter in order. A setter
    ' notifies only when the copied value differs from the field's value right after construction.
    Return New PosBeData.V_AccountingInventoryCount With {
      .DtoGUID = Guid.NewGuid(),
      .Debit_Accounting_Account_ID = Me.Debit_Accounting_Account_ID,
      .Credit_Accounting_Account_ID = Me.Credit_Accounting_Account_ID,
      .Amnt_NR = Me.Amnt_NR,
      .Accounting_Batch_ID = Me.Accounting_Batch_ID,
      .Imported_YN = Me.Imported_YN,
      .Credit_Account_TX = Me.Credit_Account_TX,
      .Credit_Name_TX = Me.Credit_Name_TX,
      .Debit_Account_TX = Me.Debit_Account_TX,
      .Debit_Name_TX = Me.Debit_Name_TX,
      .Debit_Accounting_Dept_ID = Me.Debit_Accounting_Dept_ID,
      .Credit_Accounting_Dept_ID = Me.Credit_Accounting_Dept_ID,
      .Debit_Dept_TX = Me.Debit_Dept_TX,
      .Credit_Dept_TX = Me.Credit_Dept_TX
    }
  End Function


End Class
