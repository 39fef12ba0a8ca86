' Holds one customer note record as a bindable business object that keeps three copies of each
' field: the live value, a snapshot taken by BeginEdit for CancelEdit to restore, and a baseline
' taken by AcceptChanges and exposed through the Original properties. Data comes in from a
' dtoCustomerNote through LoadDataFromDto, which assigns through the property setters. It goes out
' through GetDto, which builds a fresh DTO carrying insert or change flags. Each data setter
' raises NotifyPropertyChanged only when the stored value really changes. CancelEdit uses
' ParentList to drop a new note from its collection when an edit is abandoned.
Option Strict Off
Imports PosCommon
Public Class CustomerNote
    Inherits GalriVik.BaseBizDataObject


    'local type declarations
    Dim m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last DTO passed in or built. LoadDataFromDto stores the DTO it was given, and
    ''' GetDto replaces it with a new instance on every call.
    ''' </summary>
    Dim m_Dto As dtoCustomerNote

    ''' <summary>
    ''' Live field values. Nullable numbers and dates use "no value" for a missing column, and
    ''' strings may be Nothing or empty, which the setters treat as the same.
    ''' </summary>
    Dim m_Customer_Note_ID As System.Nullable(Of Decimal)
    Dim m_Cust_ID As System.Nullable(Of Decimal)
    Dim m_Item_ID As System.Nullable(Of Decimal)
    Dim m_UPC_TX As String
    Dim m_Note_TX As String
    Dim m_Creat_DT As System.Nullable(Of DateTime)
    Dim m_Creat_BY As String
    Dim m_Mod_DT As System.Nullable(Of DateTime)
    Dim m_Mod_BY As String
    Dim m_Activ_YN As String
    Dim m_Qty_NR As System.Nullable(Of Decimal)
    Dim m_Expiration_DT As System.Nullable(Of DateTime)
    Dim m_Recurring_YN As String
    Dim m_Item_Name_TX As String

    ''' <summary>
    ''' Snapshot of the live fields, taken by the first BeginEdit of an edit and copied back by
    ''' CancelEdit. These values mean something only while an edit is open.
    ''' </summary>
    Dim m_OldCustomer_Note_ID As System.Nullable(Of Decimal)
    Dim m_OldCust_ID As System.Nullable(Of Decimal)
    Dim m_OldItem_ID As System.Nullable(Of Decimal)
    Dim m_OldUPC_TX As String
    Dim m_OldNote_TX As String
    Dim m_OldCreat_DT As System.Nullable(Of DateTime)
    Dim m_OldCreat_BY As String
    Dim m_OldMod_DT As System.Nullable(Of DateTime)
    Dim m_OldMod_BY As String
    Dim m_OldActiv_YN As String
    Dim m_OldQty_NR As System.Nullable(Of Decimal)
    Dim m_OldExpiration_DT As System.Nullable(Of DateTime)
    Dim m_OldRecurring_YN As String
    Dim m_OldItem_Name_TX As String

    ''' <summary>
    ''' Baseline set by AcceptChanges and read through the Original properties. These fields stay
    ''' Nothing on this object until AcceptChanges has run.
    ''' </summary>
    Dim m_OrgCustomer_Note_ID As System.Nullable(Of Decimal)
    Dim m_OrgCust_ID As System.Nullable(Of Decimal)
    Dim m_OrgItem_ID As System.Nullable(Of Decimal)
    Dim m_OrgUPC_TX As String
    Dim m_OrgNote_TX As String
    Dim m_OrgCreat_DT As System.Nullable(Of DateTime)
    Dim m_OrgCreat_BY As String
    Dim m_OrgMod_DT As System.Nullable(Of DateTime)
    Dim m_OrgMod_BY As String
    Dim m_OrgActiv_YN As String
    Dim m_OrgQty_NR As System.Nullable(Of Decimal)
    Dim m_OrgExpiration_DT As System.Nullable(Of DateTime)
    Dim m_OrgRecurring_YN As String
    Dim m_OrgItem_Name_TX As String

    ''' <summary>
    ''' Assigns through the Activ_YN setter, so moving from empty to "Y" raises
    ''' NotifyPropertyChanged for Activ_YN.
    ''' </summary>
    Public Overrides Sub LoadDefaults()

        Activ_YN = "Y"

    End Sub

    ''' <summary>
    ''' Parameterless constructor, also used by GetClone's object initializer. It hands setup to
    ''' LoadNew from the base class.
    ''' </summary>
    Public Sub New()

        Call LoadNew()

    End Sub

    ''' <summary>
    ''' Writes the live fields directly, so no change notifications are raised and the Old and Org
    ''' copies stay unset. This constructor does not call LoadNew, so Activ_YN keeps whatever was
    ''' passed, including Nothing.
    ''' </summary>
    Public Sub New(ByVal nCustomer_Note_ID As System.Nullable(Of Decimal), ByVal nCust_ID As System.Nullable(Of Decimal), ByVal nItem_ID As System.Nullable(Of Decimal), ByVal nUPC_TX As String, ByVal nNote_TX As String, ByVal nCreat_DT As System.Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nQty_NR As System.Nullable(Of Decimal), ByVal nExpiration_DT As System.Nullable(Of DateTime), ByVal nRecurring_YN As String, ByVal nItem_Name_TX As String)

        m_Customer_Note_ID = nCustomer_Note_ID
        m_Cust_ID = nCust_ID
        m_Item_ID = nItem_ID
        m_UPC_TX = nUPC_TX
        m_Note_TX = nNote_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Qty_NR = nQty_NR
        m_Expiration_DT = nExpiration_DT
        m_Recurring_YN = nRecurring_YN
        m_Item_Name_TX = nItem_Name_TX

    End Sub
    ''' <summary>
    ''' Collection this note belongs to, if any. CancelEdit removes a new note from it.
    ''' </summary>
    Friend m_ParentList As CustomerNoteCollection
    Public Property ParentList() As CustomerNoteCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As CustomerNoteCollection)
            m_ParentList = Value
        End Set
    End Property
    ''' <summary>
    ''' Makes the current values the new baseline for the Original properties. LoadDataFromDto calls
    ''' this when Accept is True, so the Original properties then match the loaded data.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgCustomer_Note_ID = m_Customer_Note_ID
        m_OrgCust_ID = m_Cust_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgUPC_TX = m_UPC_TX
        m_OrgNote_TX = m_Note_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgQty_NR = m_Qty_NR
        m_OrgExpiration_DT = m_Expiration_DT
        m_OrgRecurring_YN = m_Recurring_YN
        m_OrgItem_Name_TX = m_Item_Name_TX

        ' The baseline is copied before the base class finishes accepting.
        MyBase.AcceptChanges()

    End Sub

    Public Overrides Sub BeginEdit()

        ' Only the first BeginEdit of an open edit takes the snapshot. A repeated call while
        ' editing keeps the earlier snapshot, so CancelEdit returns to the state before the first
        ' call.
        If m_Editing = False Then
            m_OldCustomer_Note_ID = m_Customer_Note_ID
            m_OldCust_ID = m_Cust_ID
            m_OldItem_ID = m_Item_ID
            m_OldUPC_TX = m_UPC_TX
            m_OldNote_TX = m_Note_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldQty_NR = m_Qty_NR
            m_OldExpiration_DT = m_Expiration_DT
            m_OldRecurring_YN = m_Recurring_YN
            m_OldItem_Name_TX = m_Item_Name_TX
        End If
        ' Set on every call, even when the snapshot was skipped.
        m_Editing = True

    End Sub

    Public Overrides Sub CancelEdit()

        ' Restores the snapshot by assigning fields directly, so no NotifyPropertyChanged is
        ' raised for the restored values. When no edit is open, nothing is restored.
        If m_Editing Then
            m_Customer_Note_ID = m_OldCustomer_Note_ID
            m_Cust_ID = m_OldCust_ID
            m_Item_ID = m_OldItem_ID
            m_UPC_TX = m_OldUPC_TX
            m_Note_TX = m_OldNote_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Qty_NR = m_OldQty_NR
            m_Expiration_DT = m_OldExpiration_DT
            m_Recurring_YN = m_OldRecurring_YN
            m_Item_Name_TX = m_OldItem_Name_TX
        End If

        ' Runs whether or not an edit was open. An object the base marks as new that has a parent
        ' list is removed from that list, so cancelling a freshly added row discards it.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        ' Closes the edit so the next BeginEdit takes a fresh snapshot.
        m_Editing = False

    End Sub

    ''' <summary>
    ''' Plain setter with no change notification, unlike the data properties.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property


    ''' <summary>
    ''' The nullable getter returns a copy built from the field, and an empty field stays empty. The
    ''' setter acts on only three cases: a value over no value, no value over a value, or two
    ''' different values. Setting no value when already empty, or an equal value, does nothing. For
    ''' example, with 5 stored, setting 5 is ignored, while setting 6 stores it and notifies.
    ''' </summary>
    Public Property Customer_Note_ID() As System.Nullable(Of Decimal)
        Get
            If m_Customer_Note_ID.HasValue = False Then
                Customer_Note_ID = New System.Nullable(Of Decimal)()
            Else
                Customer_Note_ID = New System.Nullable(Of Decimal)(m_Customer_Note_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Plain And evaluates both HasValue checks, which have no side effects, so the result
            ' matches a short-circuit test.
            If Value.HasValue = True And m_Customer_Note_ID.HasValue = False Then
                m_Customer_Note_ID = Value
                NotifyPropertyChanged("Customer_Note_ID")
            ElseIf m_Customer_Note_ID.HasValue = True And Value.HasValue = False Then
                m_Customer_Note_ID = Value
                NotifyPropertyChanged("Customer_Note_ID")
            ElseIf Value.HasValue = True AndAlso m_Customer_Note_ID.HasValue = True AndAlso
                Value.Equals(m_Customer_Note_ID) = False Then
                m_Customer_Note_ID = Value
                NotifyPropertyChanged("Customer_Note_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same three-case change rule as Customer_Note_ID.
    ''' </summary>
    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            If m_Cust_ID.HasValue = False Then
                Cust_ID = New System.Nullable(Of Decimal)()
            Else
                Cust_ID = New System.Nullable(Of Decimal)(m_Cust_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Cust_ID.HasValue = False Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf m_Cust_ID.HasValue = True And Value.HasValue = False Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Value.HasValue = True AndAlso m_Cust_ID.HasValue = True AndAlso
                Value.Equals(m_Cust_ID) = False Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same three-case change rule as Customer_Note_ID.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            If m_Item_ID.HasValue = False Then
                Item_ID = New System.Nullable(Of Decimal)()
            Else
                Item_ID = New System.Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Item_ID.HasValue = False Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue = True And Value.HasValue = False Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue = True AndAlso m_Item_ID.HasValue = True AndAlso
                Value.Equals(m_Item_ID) = False Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String setters treat Nothing and "" as one empty state, so moving between them neither
    ''' stores nor notifies, and the field keeps whichever it had. Non-empty values are compared
    ''' ordinally and case-sensitively, so "abc" replacing "ABC" counts as a change.
    ''' </summary>
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_UPC_TX) = True Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf String.IsNullOrEmpty(m_UPC_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_UPC_TX) = False AndAlso
                Value.Equals(m_UPC_TX) = False Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' With Nothing stored, setting "" matches no branch and Nothing stays. With "x" stored,
    ''' setting "" takes the second branch, which stores "" and notifies.
    ''' </summary>
    Public Property Note_TX() As String
        Get
            Return m_Note_TX
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Note_TX) = True Then
                m_Note_TX = Value
                NotifyPropertyChanged("Note_TX")
            ElseIf String.IsNullOrEmpty(m_Note_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Note_TX = Value
                NotifyPropertyChanged("Note_TX")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Note_TX) = False AndAlso
                Value.Equals(m_Note_TX) = False Then
                m_Note_TX = Value
                NotifyPropertyChanged("Note_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable DateTime equality compares ticks only, so a time equal in ticks but different in
    ''' Kind is treated as unchanged and is not stored.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            If m_Creat_DT.HasValue = False Then
                Creat_DT = New System.Nullable(Of DateTime)()
            Else
                Creat_DT = New System.Nullable(Of DateTime)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If Value.HasValue = True And m_Creat_DT.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue = True And Value.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue = True AndAlso m_Creat_DT.HasValue = True AndAlso
                Value.Equals(m_Creat_DT) = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Follows the same empty-string and case-sensitive rule as UPC_TX.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Creat_BY) = True Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(m_Creat_BY) = False And String.IsNullOrEmpty(Value) = True Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Creat_BY) = False AndAlso
                Value.Equals(m_Creat_BY) = False Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same rule as Creat_DT, so a value equal in ticks is ignored.
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            If m_Mod_DT.HasValue = False Then
                Mod_DT = New System.Nullable(Of DateTime)()
            Else
                Mod_DT = New System.Nullable(Of DateTime)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If Value.HasValue = True And m_Mod_DT.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue = True And Value.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue = True AndAlso m_Mod_DT.HasValue = True AndAlso
                Value.Equals(m_Mod_DT) = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Follows the same empty-string and case-sensitive rule as UPC_TX.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Mod_BY) = True Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(m_Mod_BY) = False And String.IsNullOrEmpty(Value) = True Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Mod_BY) = False AndAlso
                Value.Equals(m_Mod_BY) = False Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Starts as "Y" through LoadDefaults. The setter accepts any string, so values other than "Y"
    ''' or "N" are stored as given, and "y" replacing "Y" counts as a change.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Activ_YN) = True Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(m_Activ_YN) = False And String.IsNullOrEmpty(Value) = True Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Activ_YN) = False AndAlso
                Value.Equals(m_Activ_YN) = False Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal equality ignores trailing zeros, so setting 2.0 over a stored 2.00 is not a change
    ''' and the stored scale of 2.00 is kept.
    ''' </summary>
    Public Property Qty_NR() As System.Nullable(Of Decimal)
        Get
            If m_Qty_NR.HasValue = False Then
                Qty_NR = New System.Nullable(Of Decimal)()
            Else
                Qty_NR = New System.Nullable(Of Decimal)(m_Qty_NR.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Qty_NR.HasValue = False Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf m_Qty_NR.HasValue = True And Value.HasValue = False Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Value.HasValue = True AndAlso m_Qty_NR.HasValue = True AndAlso
                Value.Equals(m_Qty_NR) = False Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same rule as Creat_DT: a missing expiration is no value, and an equal time is
    ''' ignored.
    ''' </summary>
    Public Property Expiration_DT() As System.Nullable(Of DateTime)
        Get
            If m_Expiration_DT.HasValue = False Then
                Expiration_DT = New System.Nullable(Of DateTime)()
            Else
                Expiration_DT = New System.Nullable(Of DateTime)(m_Expiration_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If Value.HasValue = True And m_Expiration_DT.HasValue = False Then
                m_Expiration_DT = Value
                NotifyPropertyChanged("Expiration_DT")
            ElseIf m_Expiration_DT.HasValue = True And Value.HasValue = False Then
                m_Expiration_DT = Value
                NotifyPropertyChanged("Expiration_DT")
            ElseIf Value.HasValue = True AndAlso m_Expiration_DT.HasValue = True AndAlso
                Value.Equals(m_Expiration_DT) = False Then
                m_Expiration_DT = Value
                NotifyPropertyChanged("Expiration_DT")
            End If
        End Set
    End Property


    ''' <summary>
    ''' No default is set, so this stays Nothing until it is loaded or assigned.
    ''' </summary>
    Public Property Recurring_YN() As String
        Get
            Return m_Recurring_YN
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Recurring_YN) = True Then
                m_Recurring_YN = Value
                NotifyPropertyChanged("Recurring_YN")
            ElseIf String.IsNullOrEmpty(m_Recurring_YN) = False And String.IsNullOrEmpty(Value) = True Then
                m_Recurring_YN = Value
                NotifyPropertyChanged("Recurring_YN")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Recurring_YN) = False AndAlso
                Value.Equals(m_Recurring_YN) = False Then
                m_Recurring_YN = Value
                NotifyPropertyChanged("Recurring_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same empty-string and case-sensitive rule as UPC_TX.
    ''' </summary>
    Public Property Item_Name_TX() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Item_Name_TX) = True Then
                m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf String.IsNullOrEmpty(m_Item_Name_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Item_Name_TX) = False AndAlso
                Value.Equals(m_Item_Name_TX) = False Then
                m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' The Original properties return the baseline from the latest AcceptChanges, not the values
    ''' held at BeginEdit. Compare them with the live properties to see what changed since the last
    ''' acceptance.
    ''' </summary>
    Public ReadOnly Property OriginalCustomer_Note_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCustomer_Note_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCust_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property

    Public ReadOnly Property OriginalNote_TX() As String
        Get
            Return m_OrgNote_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property


    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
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

    Public ReadOnly Property OriginalQty_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgQty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalExpiration_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgExpiration_DT
        End Get
    End Property


    Public ReadOnly Property OriginalRecurring_YN() As String
        Get
            Return m_OrgRecurring_YN
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Name_TX() As String
        Get
            Return m_OrgItem_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Boxes the nullable key, so a note with no Customer_Note_ID yields Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Customer_Note_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values become the Original baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoCustomerNote)
        LoadDataFromDto(dto, True)
    End Sub


    Public Sub LoadDataFromDto(ByVal dto As dtoCustomerNote, ByVal Accept As Boolean)

        ' Fields are assigned through their setters between StartDataLoad and EndDataLoad, so only
        ' fields that differ from the current values are changed. A Nothing dto throws at the
        ' first read below.
        StartDataLoad()
        m_Dto = dto

        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Customer_Note_ID = dto.Customer_Note_ID
        Cust_ID = dto.Cust_ID
        Item_ID = dto.Item_ID
        UPC_TX = dto.UPC_TX
        Note_TX = dto.Note_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        ' A DTO with an empty Activ_YN replaces the "Y" default, but "" arriving over Nothing
        ' leaves Nothing, following the setter rule.
        Activ_YN = dto.Activ_YN
        Qty_NR = dto.Qty_NR
        Expiration_DT = dto.Expiration_DT
        Recurring_YN = dto.Recurring_YN
        Item_Name_TX = dto.Item_Name_TX

        EndDataLoad()
        ' With Accept False, the baseline keeps its earlier values, so the loaded data shows up as
        ' differences from the Original properties.
        If Accept = True Then
            AcceptChanges()
        End If
        ' Child DTOs are loaded last, after the baseline is settled.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new DTO on every call, replacing m_Dto, and copies only the live values. The Old
    ''' and Org copies are not sent.
    ''' </summary>
    Public Function GetDto() As dtoCustomerNote

        m_Dto = New dtoCustomerNote

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Insert takes precedence: an inserted object is flagged IsInserted only, and HasChanges
        ' stays at the DTO's default. Otherwise HasChanges is written only when it is True and is
        ' never set to False here.
        If IsInserted = True Then
            m_Dto.IsInserted = True
        Else
            If HasChanges = True Then
                m_Dto.HasChanges = True
            End If
        End If
        m_Dto.Customer_Note_ID = Customer_Note_ID
        m_Dto.Cust_ID = Cust_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.UPC_TX = UPC_TX
        m_Dto.Note_TX = Note_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Qty_NR = Qty_NR
        m_Dto.Expiration_DT = Expiration_DT
        m_Dto.Recurring_YN = Recurring_YN
        m_Dto.Item_Name_TX = Item_Name_TX

        ' Child DTOs are gathered after this DTO's own fields are filled.
        GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' Creates the copy with the parameterless constructor, and its initializer then sets each
    ''' field through its setter, overriding any defaults LoadNew set. The clone gets a fresh
    ''' DtoGUID but the same Customer_Note_ID. IsDeleted, ParentList and the Original baseline are
    ''' not copied.
    ''' </summary>
    Public Function GetClone() As CustomerNote

        Return New CustomerNote With {
            .DtoGUID = Guid.NewGuid(),
            .Customer_Note_ID = Me.Customer_Note_ID,
            .Cust_ID = Me.Cust_ID,
            .Item_ID = Me.Item_ID,
            .UPC_TX = Me.UPC_TX,
            .Note_TX = Me.Note_TX,
            .Creat_DT = Me.Creat_DT,
            .Creat_BY = Me.Creat_BY,
            .Mod_DT = Me.Mod_DT,
            .Mod_BY = Me.Mod_BY,
            .Activ_YN = Me.Activ_YN,
            .Qty_NR = Me.Qty_NR,
            .Expiration_DT = Me.Expiration_DT,
            .Recurring_YN = Me.Recurring_YN,
            .Item_Name_TX = Me.Item_Name_TX
            }
    End Function

End Class
