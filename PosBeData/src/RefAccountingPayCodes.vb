Imports GalriVik
Imports PosCommon

Partial Public Class RefAccountingPayCodes
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Copied to and from the DTO in LoadDataFromDto and GetDto. GetClone does not copy it, so a
    ''' clone keeps its own default Guid.
    ''' </summary>
    Dim m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last DTO passed to LoadDataFromDto or built by GetDto. GetDto replaces it with a
    ''' new instance on every call.
    ''' </summary>
    Private m_Dto As dtoRefAccountingPayCodes
    ''' <summary>
    ''' Current values. The property setters write these with change checks, while the parameterised
    ''' constructor and CancelEdit assign them directly and never call NotifyPropertyChanged.
    ''' </summary>
    Dim m_Ref_Accounting_PayCodes_ID As Nullable(Of Decimal)
    Dim m_Ref_Sale_Pay_CD As String
    Dim m_Store_ID As Nullable(Of Decimal)
    Dim m_Accounting_Item_ID As Nullable(Of Decimal)
    Dim m_Accounting_Dept_ID As Nullable(Of Decimal)
    Dim m_Creat_DT As Nullable(Of DateTime)
    Dim m_Creat_BY As String
    Dim m_Mod_DT As Nullable(Of DateTime)
    Dim m_Mod_BY As String
    Dim m_Activ_YN As String
    Dim m_Accounting_Account_ID As Nullable(Of Decimal)
    Dim m_Cust_ID As Nullable(Of Decimal)
    Dim m_Vendor_ID As Nullable(Of Decimal)
    Dim m_Accounting_Account_TX As String
    Dim m_Accounting_Item_TX As String
    Dim m_Accounting_List_TX As String
    Dim m_Accounting_Link_ID As String

    ''' <summary>
    ''' Snapshot taken by BeginEdit and written back by CancelEdit. It is only read while m_Editing
    ''' is True, so its contents outside an edit session are whatever the last BeginEdit left.
    ''' </summary>
    Dim m_OldRef_Accounting_PayCodes_ID As Nullable(Of Decimal)
    Dim m_OldRef_Sale_Pay_CD As String
    Dim m_OldStore_ID As Nullable(Of Decimal)
    Dim m_OldAccounting_Item_ID As Nullable(Of Decimal)
    Dim m_OldAccounting_Dept_ID As Nullable(Of Decimal)
    Dim m_OldCreat_DT As Nullable(Of DateTime)
    Dim m_OldCreat_BY As String
    Dim m_OldMod_DT As Nullable(Of DateTime)
    Dim m_OldMod_BY As String
    Dim m_OldActiv_YN As String
    Dim m_OldAccounting_Account_ID As Nullable(Of Decimal)
    Dim m_OldCust_ID As Nullable(Of Decimal)
    Dim m_OldVendor_ID As Nullable(Of Decimal)
    Dim m_OldAccounting_Account_TX As String
    Dim m_OldAccounting_Item_TX As String
    Dim m_OldAccounting_List_TX As String
    Dim m_OldAccounting_Link_ID As String

    ''' <summary>
    ''' Values as of the last AcceptChanges call, exposed read-only through the Original*
    ''' properties. They are Nothing until AcceptChanges has run at least once, and BeginEdit and
    ''' CancelEdit never touch them.
    ''' </summary>
    Dim m_OrgRef_Accounting_PayCodes_ID As Nullable(Of Decimal)
    Dim m_OrgRef_Sale_Pay_CD As String
    Dim m_OrgStore_ID As Nullable(Of Decimal)
    Dim m_OrgAccounting_Item_ID As Nullable(Of Decimal)
    Dim m_OrgAccounting_Dept_ID As Nullable(Of Decimal)
    Dim m_OrgCreat_DT As Nullable(Of DateTime)
    Dim m_OrgCreat_BY As String
    Dim m_OrgMod_DT As Nullable(Of DateTime)
    Dim m_OrgMod_BY As String
    Dim m_OrgActiv_YN As String
    Dim m_OrgAccounting_Account_ID As Nullable(Of Decimal)
    Dim m_OrgCust_ID As Nullable(Of Decimal)
    Dim m_OrgVendor_ID As Nullable(Of Decimal)
    Dim m_OrgAccounting_Account_TX As String
    Dim m_OrgAccounting_Item_TX As String
    Dim m_OrgAccounting_List_TX As String
    Dim m_OrgAccounting_Link_ID As String

    ''' <summary>
    ''' Collection that holds this item. CancelEdit removes a new object from it, so it must be set
    ''' for a cancel to take an unsaved row out of its list.
    ''' </summary>
    Friend m_ParentList As RefAccountingPayCodesCollection

    ''' <summary>
    ''' Goes through the Activ_YN setter, so NotifyPropertyChanged is called only when the previous
    ''' value was empty or was a different string than "Y".
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Default constructor that runs LoadNew, unlike the field-by-field constructor below.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns every field straight from its argument, bypassing the setters, so
    ''' NotifyPropertyChanged is not called. LoadNew, LoadDefaults and AcceptChanges are not called
    ''' either, so Activ_YN is only what is passed in, and the Original* values stay Nothing until
    ''' AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nRef_Accounting_PayCodes_ID As Nullable(Of Decimal), ByVal nRef_Sale_Pay_CD As String, ByVal nStore_ID As Nullable(Of Decimal), ByVal nAccounting_Item_ID As Nullable(Of Decimal), ByVal nAccounting_Dept_ID As Nullable(Of Decimal), ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nAccounting_Account_ID As Nullable(Of Decimal), ByVal nCust_ID As Nullable(Of Decimal), ByVal nVendor_ID As Nullable(Of Decimal), ByVal nAccounting_Account_TX As String, ByVal nAccounting_Item_TX As String, ByVal nAccounting_List_TX As String, ByVal nAccounting_Link_ID As String)
        m_Ref_Accounting_PayCodes_ID = nRef_Accounting_PayCodes_ID
        m_Ref_Sale_Pay_CD = nRef_Sale_Pay_CD
        m_Store_ID = nStore_ID
        m_Accounting_Item_ID = nAccounting_Item_ID
        m_Accounting_Dept_ID = nAccounting_Dept_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Accounting_Account_ID = nAccounting_Account_ID
        m_Cust_ID = nCust_ID
        m_Vendor_ID = nVendor_ID
        m_Accounting_Account_TX = nAccounting_Account_TX
        m_Accounting_Item_TX = nAccounting_Item_TX
        m_Accounting_List_TX = nAccounting_List_TX
        m_Accounting_Link_ID = nAccounting_Link_ID
    End Sub
    Public Property ParentList() As RefAccountingPayCodesCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RefAccountingPayCodesCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies each current value into its Org field before calling the base AcceptChanges, so from
    ''' here on every Original* property returns the value the matching current property held at
    ''' this moment.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Accounting_PayCodes_ID = m_Ref_Accounting_PayCodes_ID
        m_OrgRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
        m_OrgStore_ID = m_Store_ID
        m_OrgAccounting_Item_ID = m_Accounting_Item_ID
        m_OrgAccounting_Dept_ID = m_Accounting_Dept_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgAccounting_Account_ID = m_Accounting_Account_ID
        m_OrgCust_ID = m_Cust_ID
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgAccounting_Account_TX = m_Accounting_Account_TX
        m_OrgAccounting_Item_TX = m_Accounting_Item_TX
        m_OrgAccounting_List_TX = m_Accounting_List_TX
        m_OrgAccounting_Link_ID = m_Accounting_Link_ID
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first BeginEdit of a session takes the snapshot. A second call while m_Editing is
    ''' True keeps the earlier one, so CancelEdit returns to the values held before the first
    ''' BeginEdit, not the second.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldRef_Accounting_PayCodes_ID = m_Ref_Accounting_PayCodes_ID
            m_OldRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
            m_OldStore_ID = m_Store_ID
            m_OldAccounting_Item_ID = m_Accounting_Item_ID
            m_OldAccounting_Dept_ID = m_Accounting_Dept_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldAccounting_Account_ID = m_Accounting_Account_ID
            m_OldCust_ID = m_Cust_ID
            m_OldVendor_ID = m_Vendor_ID
            m_OldAccounting_Account_TX = m_Accounting_Account_TX
            m_OldAccounting_Item_TX = m_Accounting_Item_TX
            m_OldAccounting_List_TX = m_Accounting_List_TX
            m_OldAccounting_Link_ID = m_Accounting_Link_ID
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot by direct field writes, so reverted values go back without any
    ''' NotifyPropertyChanged call. If no edit was open, the current values are left as they are.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Ref_Accounting_PayCodes_ID = m_OldRef_Accounting_PayCodes_ID
            m_Ref_Sale_Pay_CD = m_OldRef_Sale_Pay_CD
            m_Store_ID = m_OldStore_ID
            m_Accounting_Item_ID = m_OldAccounting_Item_ID
            m_Accounting_Dept_ID = m_OldAccounting_Dept_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Accounting_Account_ID = m_OldAccounting_Account_ID
            m_Cust_ID = m_OldCust_ID
            m_Vendor_ID = m_OldVendor_ID
            m_Accounting_Account_TX = m_OldAccounting_Account_TX
            m_Accounting_Item_TX = m_OldAccounting_Item_TX
            m_Accounting_List_TX = m_OldAccounting_List_TX
            m_Accounting_Link_ID = m_OldAccounting_Link_ID
        End If
        ' This check runs whether or not an edit was open. A new object with a parent list is
        ' taken out of that list on any CancelEdit call, after its fields have been restored.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Clearing the flag lets the next BeginEdit take a fresh snapshot instead of keeping the
        ' old one.
        m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' Returning Nothing when there is no value and .Value otherwise gives the same result as
    ''' returning the field itself.
    ''' </summary>
    Public Property Ref_Accounting_PayCodes_ID() As Nullable(Of Decimal)
        Get
            If Not m_Ref_Accounting_PayCodes_ID.HasValue() Then
                Return Nothing
            Else
                Return m_Ref_Accounting_PayCodes_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Stores and notifies in three cases only: empty to value, value to empty, or value to
            ' a different value. Assigning an equal value does nothing. Decimal equality ignores
            ' scale, so setting 5.00 while 5.0 is held counts as no change, and 5.0 stays stored.
            If Value.HasValue And Not m_Ref_Accounting_PayCodes_ID.HasValue() Then
                m_Ref_Accounting_PayCodes_ID = Value
                NotifyPropertyChanged("Ref_Accounting_PayCodes_ID")
            ElseIf m_Ref_Accounting_PayCodes_ID.HasValue And Not Value.HasValue Then
                m_Ref_Accounting_PayCodes_ID = Value
                NotifyPropertyChanged("Ref_Accounting_PayCodes_ID")
            ElseIf Value.HasValue AndAlso m_Ref_Accounting_PayCodes_ID.HasValue AndAlso Not Value.Equals(m_Ref_Accounting_PayCodes_ID) Then
                m_Ref_Accounting_PayCodes_ID = Value
                NotifyPropertyChanged("Ref_Accounting_PayCodes_ID")
            End If
        End Set
    End Property
    Public Property Ref_Sale_Pay_CD() As String
        Get
            Return m_Ref_Sale_Pay_CD
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" count as the same empty state. With "" held, assigning Nothing passes
            ' none of the three branches, so the field keeps "" and no notification is made.
            ' Non-empty values are compared with String.Equals, which is ordinal and
            ' case-sensitive, so "ab" to "AB" is a change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) Then
                m_Ref_Sale_Pay_CD = Value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Sale_Pay_CD = Value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) AndAlso Not Value.Equals(m_Ref_Sale_Pay_CD) Then
                m_Ref_Sale_Pay_CD = Value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            End If
        End Set
    End Property
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue() Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Same three-branch rule as the key setter. A set that changes nothing leaves the
            ' field untouched and makes no NotifyPropertyChanged call.
            If Value.HasValue And Not m_Store_ID.HasValue() Then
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
    Public Property Accounting_Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Accounting_Item_ID.HasValue() Then
                Return Nothing
            Else
                Return m_Accounting_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Clearing works by passing Nothing, which the second branch stores and reports.
            ' Assigning Nothing to an already empty field is a silent no-op.
            If Value.HasValue And Not m_Accounting_Item_ID.HasValue() Then
                m_Accounting_Item_ID = Value
                NotifyPropertyChanged("Accounting_Item_ID")
            ElseIf m_Accounting_Item_ID.HasValue And Not Value.HasValue Then
                m_Accounting_Item_ID = Value
                NotifyPropertyChanged("Accounting_Item_ID")
            ElseIf Value.HasValue AndAlso m_Accounting_Item_ID.HasValue AndAlso Not Value.Equals(m_Accounting_Item_ID) Then
                m_Accounting_Item_ID = Value
                NotifyPropertyChanged("Accounting_Item_ID")
            End If
        End Set
    End Property
    Public Property Accounting_Dept_ID() As Nullable(Of Decimal)
        Get
            If Not m_Accounting_Dept_ID.HasValue() Then
                Return Nothing
            Else
                Return m_Accounting_Dept_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' An equal decimal of different scale, such as 12 against 12.0, is treated as
            ' unchanged and keeps the stored scale.
            If Value.HasValue And Not m_Accounting_Dept_ID.HasValue() Then
                m_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Accounting_Dept_ID")
            ElseIf m_Accounting_Dept_ID.HasValue And Not Value.HasValue Then
                m_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Accounting_Dept_ID")
            ElseIf Value.HasValue AndAlso m_Accounting_Dept_ID.HasValue AndAlso Not Value.Equals(m_Accounting_Dept_ID) Then
                m_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Accounting_Dept_ID")
            End If
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue() Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' DateTime.Equals compares ticks only. A value that differs from the stored one only
            ' in its Kind counts as unchanged, and the stored Kind is kept.
            If Value.HasValue And Not m_Creat_DT.HasValue() Then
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
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' With "abc" held, assigning "" clears the field and notifies. Assigning Nothing after
            ' that is a no-op, so the field stays "".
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
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue() Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' Uses the same tick-only comparison as Creat_DT. Re-assigning the same instant with
            ' another Kind neither stores nor notifies.
            If Value.HasValue And Not m_Mod_DT.HasValue() Then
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
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            ' Uses the same empty-string rule as the other string setters. Only a change between
            ' empty and non-empty, or between two different non-empty strings, is stored.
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
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' The comparison is case-sensitive, so "Y" to "y" stores and notifies. LoadDefaults
            ' writes "Y" through this setter.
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
    Public Property Accounting_Account_ID() As Nullable(Of Decimal)
        Get
            If Not m_Accounting_Account_ID.HasValue() Then
                Return Nothing
            Else
                Return m_Accounting_Account_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Same three-branch rule. Setting the value it already holds, such as 100 while 100 is
            ' stored, does nothing.
            If Value.HasValue And Not m_Accounting_Account_ID.HasValue() Then
                m_Accounting_Account_ID = Value
                NotifyPropertyChanged("Accounting_Account_ID")
            ElseIf m_Accounting_Account_ID.HasValue And Not Value.HasValue Then
                m_Accounting_Account_ID = Value
                NotifyPropertyChanged("Accounting_Account_ID")
            ElseIf Value.HasValue AndAlso m_Accounting_Account_ID.HasValue AndAlso Not Value.Equals(m_Accounting_Account_ID) Then
                m_Accounting_Account_ID = Value
                NotifyPropertyChanged("Accounting_Account_ID")
            End If
        End Set
    End Property
    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            If Not m_Cust_ID.HasValue() Then
                Return Nothing
            Else
                Return m_Cust_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Clearing to Nothing from a held value is stored and notified by the second branch.
            If Value.HasValue And Not m_Cust_ID.HasValue() Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf m_Cust_ID.HasValue And Not Value.HasValue Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Value.HasValue AndAlso m_Cust_ID.HasValue AndAlso Not Value.Equals(m_Cust_ID) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property
    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            If Not m_Vendor_ID.HasValue() Then
                Return Nothing
            Else
                Return m_Vendor_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' A set that changes nothing leaves the field untouched and makes no
            ' NotifyPropertyChanged call.
            If Value.HasValue And Not m_Vendor_ID.HasValue() Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue And Not Value.HasValue Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not Value.Equals(m_Vendor_ID) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property
    Public Property Accounting_Account_TX() As String
        Get
            Return m_Accounting_Account_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" are not told apart here. Only a change between empty and non-empty,
            ' or between two different non-empty strings, is stored.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Accounting_Account_TX) Then
                m_Accounting_Account_TX = Value
                NotifyPropertyChanged("Accounting_Account_TX")
            ElseIf Not String.IsNullOrEmpty(m_Accounting_Account_TX) And String.IsNullOrEmpty(Value) Then
                m_Accounting_Account_TX = Value
                NotifyPropertyChanged("Accounting_Account_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Account_TX) AndAlso Not Value.Equals(m_Accounting_Account_TX) Then
                m_Accounting_Account_TX = Value
                NotifyPropertyChanged("Accounting_Account_TX")
            End If
        End Set
    End Property
    Public Property Accounting_Item_TX() As String
        Get
            Return m_Accounting_Item_TX
        End Get
        Set(ByVal Value As String)
            ' Same rule. Trailing spaces make strings unequal, so "x" to "x " counts as a change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Accounting_Item_TX) Then
                m_Accounting_Item_TX = Value
                NotifyPropertyChanged("Accounting_Item_TX")
            ElseIf Not String.IsNullOrEmpty(m_Accounting_Item_TX) And String.IsNullOrEmpty(Value) Then
                m_Accounting_Item_TX = Value
                NotifyPropertyChanged("Accounting_Item_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Item_TX) AndAlso Not Value.Equals(m_Accounting_Item_TX) Then
                m_Accounting_Item_TX = Value
                NotifyPropertyChanged("Accounting_Item_TX")
            End If
        End Set
    End Property
    Public Property Accounting_List_TX() As String
        Get
            Return m_Accounting_List_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty-string rule. An empty value never replaces another empty value.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Accounting_List_TX) Then
                m_Accounting_List_TX = Value
                NotifyPropertyChanged("Accounting_List_TX")
            ElseIf Not String.IsNullOrEmpty(m_Accounting_List_TX) And String.IsNullOrEmpty(Value) Then
                m_Accounting_List_TX = Value
                NotifyPropertyChanged("Accounting_List_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Accounting_List_TX) AndAlso Not Value.Equals(m_Accounting_List_TX) Then
                m_Accounting_List_TX = Value
                NotifyPropertyChanged("Accounting_List_TX")
            End If
        End Set
    End Property
    Public Property Accounting_Link_ID() As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(ByVal Value As String)
            ' A string despite its name, so it follows the string rule: an empty string and
            ' Nothing count as equal, and other values are compared case-sensitively.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Accounting_Link_ID) Then
                m_Accounting_Link_ID = Value
                NotifyPropertyChanged("Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(m_Accounting_Link_ID) And String.IsNullOrEmpty(Value) Then
                m_Accounting_Link_ID = Value
                NotifyPropertyChanged("Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Link_ID) AndAlso Not Value.Equals(m_Accounting_Link_ID) Then
                m_Accounting_Link_ID = Value
                NotifyPropertyChanged("Accounting_Link_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Returns the value captured by the last AcceptChanges, not by BeginEdit. It is Nothing on an
    ''' object that has never accepted changes, including one built with the field-by-field
    ''' constructor.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Accounting_PayCodes_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Accounting_PayCodes_ID
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Sale_Pay_CD() As String
        Get
            Return m_OrgRef_Sale_Pay_CD
        End Get
    End Property
    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Public ReadOnly Property OriginalAccounting_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgAccounting_Item_ID
        End Get
    End Property
    Public ReadOnly Property OriginalAccounting_Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgAccounting_Dept_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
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
    Public ReadOnly Property OriginalAccounting_Account_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgAccounting_Account_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCust_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalAccounting_Account_TX() As String
        Get
            Return m_OrgAccounting_Account_TX
        End Get
    End Property
    Public ReadOnly Property OriginalAccounting_Item_TX() As String
        Get
            Return m_OrgAccounting_Item_TX
        End Get
    End Property
    Public ReadOnly Property OriginalAccounting_List_TX() As String
        Get
            Return m_OrgAccounting_List_TX
        End Get
    End Property
    Public ReadOnly Property OriginalAccounting_Link_ID() As String
        Get
            Return m_OrgAccounting_Link_ID
        End Get
    End Property

    ''' <summary>
    ''' The nullable key is boxed. When it holds no value the result is Nothing, not a boxed empty
    ''' Nullable.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Ref_Accounting_PayCodes_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values become the new originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefAccountingPayCodes)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Writes values through the property setters between StartDataLoad and EndDataLoad. The dto
    ''' must not be Nothing, because its members are read without a check.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefAccountingPayCodes, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' The setters skip equal values, so a DTO value equal to the current one leaves the field
        ' as is. An empty DTO string where the field holds Nothing, or the reverse, keeps the
        ' existing form.
        Ref_Accounting_PayCodes_ID = dto.Ref_Accounting_PayCodes_ID
        Ref_Sale_Pay_CD = dto.Ref_Sale_Pay_CD
        Store_ID = dto.Store_ID
        Accounting_Item_ID = dto.Accounting_Item_ID
        Accounting_Dept_ID = dto.Accounting_Dept_ID
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Accounting_Account_ID = dto.Accounting_Account_ID
        Cust_ID = dto.Cust_ID
        Vendor_ID = dto.Vendor_ID
        Accounting_Account_TX = dto.Accounting_Account_TX
        Accounting_Item_TX = dto.Accounting_Item_TX
        Accounting_List_TX = dto.Accounting_List_TX
        Accounting_Link_ID = dto.Accounting_Link_ID
        EndDataLoad()
        ' With Accept False the Org fields keep their earlier values, so the Original* properties
        ' can differ from the data just loaded.
        If Accept Then
            AcceptChanges()
        End If
        ' Child DTOs are loaded after acceptance and outside the StartDataLoad and EndDataLoad
        ' bracket.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new DTO on every call and stores it in m_Dto, so a DTO returned earlier is not
    ''' changed by later calls.
    ''' </summary>
    Public Function GetDto() As dtoRefAccountingPayCodes
        m_Dto = New dtoRefAccountingPayCodes
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' At most one state flag is set. IsInserted takes precedence over HasChanges, so an
        ' inserted object that was also edited goes out with IsInserted True and HasChanges left
        ' at the DTO's default.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Accounting_PayCodes_ID = Ref_Accounting_PayCodes_ID
        m_Dto.Ref_Sale_Pay_CD = Ref_Sale_Pay_CD
        m_Dto.Store_ID = Store_ID
        m_Dto.Accounting_Item_ID = Accounting_Item_ID
        m_Dto.Accounting_Dept_ID = Accounting_Dept_ID
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Accounting_Account_ID = Accounting_Account_ID
        m_Dto.Cust_ID = Cust_ID
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Accounting_Account_TX = Accounting_Account_TX
        m_Dto.Accounting_Item_TX = Accounting_Item_TX
        m_Dto.Accounting_List_TX = Accounting_List_TX
        m_Dto.Accounting_Link_ID = Accounting_Link_ID
        ' Child DTOs are gathered after this object's own fields are copied, into the same m_Dto
        ' that is returned.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Builds the copy through New, so LoadNew runs on the clone first. Each value then passes
    ''' through the clone's setters, which call NotifyPropertyChanged on the clone for every value
    ''' that differs from its starting state. DtoGUID, ParentList and the Org and Old snapshots are
    ''' not copied.
    ''' </summary>
    Public Function GetClone() As RefAccountingPayCodes
        Dim clone As RefAccountingPayCodes

        clone = New RefAccountingPayCodes
        ' Each setter leaves the clone's field equal to the source value. The exception is a
        ' string where one side holds "" and the other Nothing, because the setters treat those
        ' two as the same.
        clone.Ref_Accounting_PayCodes_ID = Ref_Accounting_PayCodes_ID
        clone.Ref_Sale_Pay_CD = Ref_Sale_Pay_CD
        clone.Store_ID = Store_ID
        clone.Accounting_Item_ID = Accounting_Item_ID
        clone.Accounting_Dept_ID = Accounting_Dept_ID
        clone.Creat_DT = Creat_DT
        clone.Creat_BY = Creat_BY
        clone.Mod_DT = Mod_DT
        clone.Mod_BY = Mod_BY
        clone.Activ_YN = Activ_YN
        clone.Accounting_Account_ID = Accounting_Account_ID
        clone.Cust_ID = Cust_ID
        clone.Vendor_ID = Vendor_ID
        clone.Accounting_Account_TX = Accounting_Account_TX
        clone.Accounting_Item_TX = Accounting_Item_TX
        clone.Accounting_List_TX = Accounting_List_TX
        clone.Accounting_Link_ID = Accounting_Link_ID
        Return clone
    End Function

End Class
