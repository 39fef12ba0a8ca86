''' <summary>
''' Holds one payment row as a business object with three parallel sets of fields: the current
''' values, an edit snapshot taken by BeginEdit, and an accepted baseline set by AcceptChanges and
''' exposed through the Original* properties. Data comes in through LoadDataFromDto, which fills the
''' current values through the property setters inside a StartDataLoad/EndDataLoad bracket and then,
''' by default, accepts them as the baseline. Data goes out through GetDto, which builds a fresh DTO
''' and flags it as inserted or changed, or through GetClone, which copies the current values into a
''' new object. The intended edit order is BeginEdit, then property changes, then either CancelEdit
''' to roll back or AcceptChanges to commit.
''' </summary>
Public Class V_AccountingHousePymt
    Inherits GalriVik.BaseBizDataObject

#Region " Member Variables "

    ''' <summary>
    ''' Identifies the DTO this object was loaded from or will be sent as; it is copied both ways by
    ''' LoadDataFromDto and GetDto and replaced with a new Guid in GetClone.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' The DTO most recently passed to LoadDataFromDto or built by GetDto; each GetDto call
    ''' replaces it with a new instance.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_AccountingHousePymt
    ''' <summary>
    ''' Current values, read and written through the public properties; the setters compare against
    ''' these fields to decide whether to raise a change notification.
    ''' </summary>
    Private m_Credit_Accounting_Item_ID As System.Nullable(Of Decimal)
    Private m_Amnt_NR As System.Nullable(Of Decimal)
    Private m_Debit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_Accounting_List_TX As String
    Private m_Accounting_Batch_ID As System.Nullable(Of Decimal)
    Private m_Imported_YN As String
    Private m_Credit_Item_TX As String
    Private m_Credit_Item_Name_TX As String
    Private m_Cust_ID As System.Nullable(Of Decimal)
    Private m_Cust_Accounting_Link_ID As String
    Private m_Accounting_Link_ID As String
    Private m_Terms_Accounting_Link_ID As String
    Private m_LinkTo_Vendor_ID As System.Nullable(Of Decimal)
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_InvoiceNo_TX As String
    Private m_Sale_Dtl_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Edit snapshot, filled by BeginEdit only when no edit is open and copied back into the
    ''' current fields by CancelEdit.
    ''' </summary>
    Private m_OldCredit_Accounting_Item_ID As System.Nullable(Of Decimal)
    Private m_OldAmnt_NR As System.Nullable(Of Decimal)
    Private m_OldDebit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_OldAccounting_List_TX As String
    Private m_OldAccounting_Batch_ID As System.Nullable(Of Decimal)
    Private m_OldImported_YN As String
    Private m_OldCredit_Item_TX As String
    Private m_OldCredit_Item_Name_TX As String
    Private m_OldCust_ID As System.Nullable(Of Decimal)
    Private m_OldCust_Accounting_Link_ID As String
    Private m_OldAccounting_Link_ID As String
    Private m_OldTerms_Accounting_Link_ID As String
    Private m_OldLinkTo_Vendor_ID As System.Nullable(Of Decimal)
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_OldInvoiceNo_TX As String
    Private m_OldSale_Dtl_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Accepted baseline, set from the current values in AcceptChanges and returned unchanged by
    ''' the Original* properties.
    ''' </summary>
    Private m_OrgCredit_Accounting_Item_ID As System.Nullable(Of Decimal)
    Private m_OrgAmnt_NR As System.Nullable(Of Decimal)
    Private m_OrgDebit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_OrgAccounting_List_TX As String
    Private m_OrgAccounting_Batch_ID As System.Nullable(Of Decimal)
    Private m_OrgImported_YN As String
    Private m_OrgCredit_Item_TX As String
    Private m_OrgCredit_Item_Name_TX As String
    Private m_OrgCust_ID As System.Nullable(Of Decimal)
    Private m_OrgCust_Accounting_Link_ID As String
    Private m_OrgAccounting_Link_ID As String
    Private m_OrgTerms_Accounting_Link_ID As String
    Private m_OrgLinkTo_Vendor_ID As System.Nullable(Of Decimal)
    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Private m_OrgInvoiceNo_TX As String
    Private m_OrgSale_Dtl_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Friend so the collection can set it directly; CancelEdit uses it to drop an unsaved new item
    ''' from its list.
    ''' </summary>
    Friend m_ParentList As V_AccountingHousePymtCollection
#End Region

#Region " Constructors "

    ''' <summary>
    ''' Base construction runs first so LoadNew works on an initialised base object.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        LoadNew()

    End Sub

    ''' <summary>
    ''' Writes straight to the fields rather than through the setters, so no change notifications
    ''' are raised and LoadNew is not called; the edit snapshot and baseline keep their defaults
    ''' (Nothing) until BeginEdit or AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nCredit_Accounting_Item_ID As System.Nullable(Of Decimal), ByVal nAmnt_NR As System.Nullable(Of Decimal), ByVal nDebit_Accounting_Dept_ID As System.Nullable(Of Decimal), ByVal nAccounting_List_TX As String, ByVal nAccounting_Batch_ID As System.Nullable(Of Decimal), ByVal nImported_YN As String, ByVal nCredit_Item_TX As String, ByVal nCredit_Item_Name_TX As String, ByVal nCust_ID As System.Nullable(Of Decimal), ByVal nCust_Accounting_Link_ID As String, ByVal nAccounting_Link_ID As String, ByVal nTerms_Accounting_Link_ID As String, ByVal nLinkTo_Vendor_ID As System.Nullable(Of Decimal), ByVal nStore_ID As System.Nullable(Of Decimal), ByVal nInvoiceNo_TX As String, ByVal nSale_Dtl_ID As System.Nullable(Of Decimal))

        m_Credit_Accounting_Item_ID = nCredit_Accounting_Item_ID
        m_Amnt_NR = nAmnt_NR
        m_Debit_Accounting_Dept_ID = nDebit_Accounting_Dept_ID
        m_Accounting_List_TX = nAccounting_List_TX
        m_Accounting_Batch_ID = nAccounting_Batch_ID
        m_Imported_YN = nImported_YN
        m_Credit_Item_TX = nCredit_Item_TX
        m_Credit_Item_Name_TX = nCredit_Item_Name_TX
        m_Cust_ID = nCust_ID
        m_Cust_Accounting_Link_ID = nCust_Accounting_Link_ID
        m_Accounting_Link_ID = nAccounting_Link_ID
        m_Terms_Accounting_Link_ID = nTerms_Accounting_Link_ID
        m_LinkTo_Vendor_ID = nLinkTo_Vendor_ID
        m_Store_ID = nStore_ID
        m_InvoiceNo_TX = nInvoiceNo_TX
        m_Sale_Dtl_ID = nSale_Dtl_ID

    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Plain accessor for m_ParentList with no change notification; a Nothing value here stops
    ''' CancelEdit from touching any list.
    ''' </summary>
    Public Property ParentList() As V_AccountingHousePymtCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal value As V_AccountingHousePymtCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' this function accepts changes made to this object by assigning new "original" values
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' assign current values to original values.

        m_OrgCredit_Accounting_Item_ID = m_Credit_Accounting_Item_ID
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
        m_OrgAccounting_List_TX = m_Accounting_List_TX
        m_OrgAccounting_Batch_ID = m_Accounting_Batch_ID
        m_OrgImported_YN = m_Imported_YN
        m_OrgCredit_Item_TX = m_Credit_Item_TX
        m_OrgCredit_Item_Name_TX = m_Credit_Item_Name_TX
        m_OrgCust_ID = m_Cust_ID
        m_OrgCust_Accounting_Link_ID = m_Cust_Accounting_Link_ID
        m_OrgAccounting_Link_ID = m_Accounting_Link_ID
        m_OrgTerms_Accounting_Link_ID = m_Terms_Accounting_Link_ID
        m_OrgLinkTo_Vendor_ID = m_LinkTo_Vendor_ID
        m_OrgStore_ID = m_Store_ID
        m_OrgInvoiceNo_TX = m_InvoiceNo_TX
        m_OrgSale_Dtl_ID = m_Sale_Dtl_ID

        ' The baseline fields are assigned before the base call, so they already match the current
        ' values when the base class finishes its own accept step.
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' this function saves current property values to member backup variables.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Repeated BeginEdit calls while an edit is open keep the first snapshot, so a later
        ' CancelEdit rolls back to the state before the first BeginEdit, not the latest one.
        If Not m_Editing Then
            ' store current values

            m_OldCredit_Accounting_Item_ID = m_Credit_Accounting_Item_ID
            m_OldAmnt_NR = m_Amnt_NR
            m_OldDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
            m_OldAccounting_List_TX = m_Accounting_List_TX
            m_OldAccounting_Batch_ID = m_Accounting_Batch_ID
            m_OldImported_YN = m_Imported_YN
            m_OldCredit_Item_TX = m_Credit_Item_TX
            m_OldCredit_Item_Name_TX = m_Credit_Item_Name_TX
            m_OldCust_ID = m_Cust_ID
            m_OldCust_Accounting_Link_ID = m_Cust_Accounting_Link_ID
            m_OldAccounting_Link_ID = m_Accounting_Link_ID
            m_OldTerms_Accounting_Link_ID = m_Terms_Accounting_Link_ID
            m_OldLinkTo_Vendor_ID = m_LinkTo_Vendor_ID
            m_OldStore_ID = m_Store_ID
            m_OldInvoiceNo_TX = m_InvoiceNo_TX
            m_OldSale_Dtl_ID = m_Sale_Dtl_ID

        End If

        ' Set on every call, including the ones that skipped the snapshot.
        m_Editing = True

    End Sub

    ''' <summary>
    ''' this function replaces property values with latest values stored in member backup variables.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        ' Restores the BeginEdit snapshot held in the m_Old fields, not the accepted baseline; the
        ' assignments go to the fields directly, so no change notifications are raised for the
        ' rolled-back values.
        If m_Editing Then
            ' retrieve original values
            m_Credit_Accounting_Item_ID = m_OldCredit_Accounting_Item_ID
            m_Amnt_NR = m_OldAmnt_NR
            m_Debit_Accounting_Dept_ID = m_OldDebit_Accounting_Dept_ID
            m_Accounting_List_TX = m_OldAccounting_List_TX
            m_Accounting_Batch_ID = m_OldAccounting_Batch_ID
            m_Imported_YN = m_OldImported_YN
            m_Credit_Item_TX = m_OldCredit_Item_TX
            m_Credit_Item_Name_TX = m_OldCredit_Item_Name_TX
            m_Cust_ID = m_OldCust_ID
            m_Cust_Accounting_Link_ID = m_OldCust_Accounting_Link_ID
            m_Accounting_Link_ID = m_OldAccounting_Link_ID
            m_Terms_Accounting_Link_ID = m_OldTerms_Accounting_Link_ID
            m_LinkTo_Vendor_ID = m_OldLinkTo_Vendor_ID
            m_Store_ID = m_OldStore_ID
            m_InvoiceNo_TX = m_OldInvoiceNo_TX
            m_Sale_Dtl_ID = m_OldSale_Dtl_ID

        End If

        ' make sure this object can be cleaned up.
        If Me.m_NewObject And Not Me.m_ParentList Is Nothing Then

            ' remove this item from its parent list.

            m_ParentList.Remove(Me)

        End If

        ' The list-removal check above does not depend on m_Editing, so a new object that has a
        ' parent list is removed even when CancelEdit is called without a prior BeginEdit.
        m_Editing = False

    End Sub

#Region " Public Properties "

    ''' <summary>
    ''' Unlike the data properties, assigning this raises no change notification and performs no
    ''' comparison.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Both branches give the same result as returning the field itself: an empty Nullable when no
    ''' value is held, otherwise the same decimal.
    ''' </summary>
    Public Property Credit_Accounting_Item_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Credit_Accounting_Item_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Credit_Accounting_Item_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Notifies only on a real change: empty to value, value to empty, or one value to a
            ' different value; setting empty over empty, or an equal value, does nothing.
            ' Nullable.Equals compares the decimals by numeric value.
            If value.HasValue And Not m_Credit_Accounting_Item_ID.HasValue Then

                m_Credit_Accounting_Item_ID = value
                NotifyPropertyChanged("Credit_Accounting_Item_ID")
            ElseIf m_Credit_Accounting_Item_ID.HasValue And Not value.HasValue Then
                m_Credit_Accounting_Item_ID = value
                NotifyPropertyChanged("Credit_Accounting_Item_ID")
            ElseIf value.HasValue AndAlso m_Credit_Accounting_Item_ID.HasValue AndAlso Not value.Equals(m_Credit_Accounting_Item_ID) Then
                m_Credit_Accounting_Item_ID = value
                NotifyPropertyChanged("Credit_Accounting_Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal equality ignores trailing zeros, so if 12.5 is stored, assigning 12.50 matches, no
    ''' branch runs, and the stored value keeps its scale of 12.5 with no notification.
    ''' </summary>
    Public Property Amnt_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Amnt_NR.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Amnt_NR.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Amnt_NR.HasValue Then

                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue And Not value.HasValue Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not value.Equals(m_Amnt_NR) Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property

    Public Property Debit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Debit_Accounting_Dept_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Debit_Accounting_Dept_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Debit_Accounting_Dept_ID.HasValue Then

                m_Debit_Accounting_Dept_ID = value
                NotifyPropertyChanged("Debit_Accounting_Dept_ID")
            ElseIf m_Debit_Accounting_Dept_ID.HasValue And Not value.HasValue Then
                m_Debit_Accounting_Dept_ID = value
                NotifyPropertyChanged("Debit_Accounting_Dept_ID")
            ElseIf value.HasValue AndAlso m_Debit_Accounting_Dept_ID.HasValue AndAlso Not value.Equals(m_Debit_Accounting_Dept_ID) Then
                m_Debit_Accounting_Dept_ID = value
                NotifyPropertyChanged("Debit_Accounting_Dept_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String properties return the field as stored.
    ''' </summary>
    Public Property Accounting_List_TX() As System.String
        Get
            Return Me.m_Accounting_List_TX
        End Get
        Set(ByVal value As System.String)
            ' Nothing and the empty string count as the same state for these tests. For example,
            ' with the field Nothing, assigning "" fires no branch and the field stays Nothing.
            ' With the field "", assigning Nothing also leaves it unchanged.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Accounting_List_TX) Then
                m_Accounting_List_TX = value
                NotifyPropertyChanged("Accounting_List_TX")
            ElseIf Not String.IsNullOrEmpty(m_Accounting_List_TX) And String.IsNullOrEmpty(value) Then
                m_Accounting_List_TX = value
                NotifyPropertyChanged("Accounting_List_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Accounting_List_TX) AndAlso Not value.Equals(m_Accounting_List_TX) Then
                m_Accounting_List_TX = value
                NotifyPropertyChanged("Accounting_List_TX")
            End If
        End Set
    End Property

    Public Property Accounting_Batch_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Accounting_Batch_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Accounting_Batch_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Accounting_Batch_ID.HasValue Then

                m_Accounting_Batch_ID = value
                NotifyPropertyChanged("Accounting_Batch_ID")
            ElseIf m_Accounting_Batch_ID.HasValue And Not value.HasValue Then
                m_Accounting_Batch_ID = value
                NotifyPropertyChanged("Accounting_Batch_ID")
            ElseIf value.HasValue AndAlso m_Accounting_Batch_ID.HasValue AndAlso Not value.Equals(m_Accounting_Batch_ID) Then
                m_Accounting_Batch_ID = value
                NotifyPropertyChanged("Accounting_Batch_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any string is accepted and stored as given; the setter applies only the change test, not a
    ''' check on the content.
    ''' </summary>
    Public Property Imported_YN() As System.String
        Get
            Return Me.m_Imported_YN
        End Get
        Set(ByVal value As System.String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Imported_YN) Then
                m_Imported_YN = value
                NotifyPropertyChanged("Imported_YN")
            ElseIf Not String.IsNullOrEmpty(m_Imported_YN) And String.IsNullOrEmpty(value) Then
                m_Imported_YN = value
                NotifyPropertyChanged("Imported_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Imported_YN) AndAlso Not value.Equals(m_Imported_YN) Then
                m_Imported_YN = value
                NotifyPropertyChanged("Imported_YN")
            End If
        End Set
    End Property

    Public Property Credit_Item_TX() As System.String
        Get
            Return Me.m_Credit_Item_TX
        End Get
        Set(ByVal value As System.String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Credit_Item_TX) Then
                m_Credit_Item_TX = value
                NotifyPropertyChanged("Credit_Item_TX")
            ElseIf Not String.IsNullOrEmpty(m_Credit_Item_TX) And String.IsNullOrEmpty(value) Then
                m_Credit_Item_TX = value
                NotifyPropertyChanged("Credit_Item_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Credit_Item_TX) AndAlso Not value.Equals(m_Credit_Item_TX) Then
                m_Credit_Item_TX = value
                NotifyPropertyChanged("Credit_Item_TX")
            End If
        End Set
    End Property

    Public Property Credit_Item_Name_TX() As System.String
        Get
            Return Me.m_Credit_Item_Name_TX
        End Get
        Set(ByVal value As System.String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Credit_Item_Name_TX) Then
                m_Credit_Item_Name_TX = value
                NotifyPropertyChanged("Credit_Item_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Credit_Item_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Credit_Item_Name_TX = value
                NotifyPropertyChanged("Credit_Item_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Credit_Item_Name_TX) AndAlso Not value.Equals(m_Credit_Item_Name_TX) Then
                m_Credit_Item_Name_TX = value
                NotifyPropertyChanged("Credit_Item_Name_TX")
            End If
        End Set
    End Property

    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Cust_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Cust_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Cust_ID.HasValue Then

                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf m_Cust_ID.HasValue And Not value.HasValue Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf value.HasValue AndAlso m_Cust_ID.HasValue AndAlso Not value.Equals(m_Cust_ID) Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property

    Public Property Cust_Accounting_Link_ID() As System.String
        Get
            Return Me.m_Cust_Accounting_Link_ID
        End Get
        Set(ByVal value As System.String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Cust_Accounting_Link_ID) Then
                m_Cust_Accounting_Link_ID = value
                NotifyPropertyChanged("Cust_Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(m_Cust_Accounting_Link_ID) And String.IsNullOrEmpty(value) Then
                m_Cust_Accounting_Link_ID = value
                NotifyPropertyChanged("Cust_Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Cust_Accounting_Link_ID) AndAlso Not value.Equals(m_Cust_Accounting_Link_ID) Then
                m_Cust_Accounting_Link_ID = value
                NotifyPropertyChanged("Cust_Accounting_Link_ID")
            End If
        End Set
    End Property

    Public Property Accounting_Link_ID() As System.String
        Get
            Return Me.m_Accounting_Link_ID
        End Get
        Set(ByVal value As System.String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Accounting_Link_ID) Then
                m_Accounting_Link_ID = value
                NotifyPropertyChanged("Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(m_Accounting_Link_ID) And String.IsNullOrEmpty(value) Then
                m_Accounting_Link_ID = value
                NotifyPropertyChanged("Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Link_ID) AndAlso Not value.Equals(m_Accounting_Link_ID) Then
                m_Accounting_Link_ID = value
                NotifyPropertyChanged("Accounting_Link_ID")
            End If
        End Set
    End Property

    Public Property Terms_Accounting_Link_ID() As System.String
        Get
            Return Me.m_Terms_Accounting_Link_ID
        End Get
        Set(ByVal value As System.String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Terms_Accounting_Link_ID) Then
                m_Terms_Accounting_Link_ID = value
                NotifyPropertyChanged("Terms_Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(m_Terms_Accounting_Link_ID) And String.IsNullOrEmpty(value) Then
                m_Terms_Accounting_Link_ID = value
                NotifyPropertyChanged("Terms_Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Terms_Accounting_Link_ID) AndAlso Not value.Equals(m_Terms_Accounting_Link_ID) Then
                m_Terms_Accounting_Link_ID = value
                NotifyPropertyChanged("Terms_Accounting_Link_ID")
            End If
        End Set
    End Property

    Public Property LinkTo_Vendor_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_LinkTo_Vendor_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_LinkTo_Vendor_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_LinkTo_Vendor_ID.HasValue Then

                m_LinkTo_Vendor_ID = value
                NotifyPropertyChanged("LinkTo_Vendor_ID")
            ElseIf m_LinkTo_Vendor_ID.HasValue And Not value.HasValue Then
                m_LinkTo_Vendor_ID = value
                NotifyPropertyChanged("LinkTo_Vendor_ID")
            ElseIf value.HasValue AndAlso m_LinkTo_Vendor_ID.HasValue AndAlso Not value.Equals(m_LinkTo_Vendor_ID) Then
                m_LinkTo_Vendor_ID = value
                NotifyPropertyChanged("LinkTo_Vendor_ID")
            End If
        End Set
    End Property

    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Store_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Store_ID.HasValue Then

                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not value.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String.Equals here is ordinal and case-sensitive, so changing "inv1" to "INV1" counts as a
    ''' change, is stored, and raises a notification.
    ''' </summary>
    Public Property InvoiceNo_TX() As System.String
        Get
            Return Me.m_InvoiceNo_TX
        End Get
        Set(ByVal value As System.String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_InvoiceNo_TX) Then
                m_InvoiceNo_TX = value
                NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(m_InvoiceNo_TX) And String.IsNullOrEmpty(value) Then
                m_InvoiceNo_TX = value
                NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_InvoiceNo_TX) AndAlso Not value.Equals(m_InvoiceNo_TX) Then
                m_InvoiceNo_TX = value
                NotifyPropertyChanged("InvoiceNo_TX")
            End If
        End Set
    End Property

    Public Property Sale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Sale_Dtl_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Sale_Dtl_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Sale_Dtl_ID.HasValue Then

                m_Sale_Dtl_ID = value
                NotifyPropertyChanged("Sale_Dtl_ID")
            ElseIf m_Sale_Dtl_ID.HasValue And Not value.HasValue Then
                m_Sale_Dtl_ID = value
                NotifyPropertyChanged("Sale_Dtl_ID")
            ElseIf value.HasValue AndAlso m_Sale_Dtl_ID.HasValue AndAlso Not value.Equals(m_Sale_Dtl_ID) Then
                m_Sale_Dtl_ID = value
                NotifyPropertyChanged("Sale_Dtl_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' These Original* properties return the baseline captured by the last AcceptChanges; before
    ''' any accept they return Nothing for every field.
    ''' </summary>
    Public ReadOnly Property OriginalCredit_Accounting_Item_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCredit_Accounting_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalDebit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDebit_Accounting_Dept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAccounting_List_TX() As System.String
        Get
            Return m_OrgAccounting_List_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAccounting_Batch_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAccounting_Batch_ID
        End Get
    End Property

    Public ReadOnly Property OriginalImported_YN() As System.String
        Get
            Return m_OrgImported_YN
        End Get
    End Property

    Public ReadOnly Property OriginalCredit_Item_TX() As System.String
        Get
            Return m_OrgCredit_Item_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCredit_Item_Name_TX() As System.String
        Get
            Return m_OrgCredit_Item_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCust_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCust_Accounting_Link_ID() As System.String
        Get
            Return m_OrgCust_Accounting_Link_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAccounting_Link_ID() As System.String
        Get
            Return m_OrgAccounting_Link_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTerms_Accounting_Link_ID() As System.String
        Get
            Return m_OrgTerms_Accounting_Link_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLinkTo_Vendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgLinkTo_Vendor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInvoiceNo_TX() As System.String
        Get
            Return m_OrgInvoiceNo_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSale_Dtl_ID
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Returns Nothing for every instance, so callers get no key value from this object.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get

            Return Nothing

        End Get

    End Property

    ''' <summary>
    ''' Shortcut that always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_AccountingHousePymt)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' When Accept is False, the loaded values stay pending against the previous baseline, so the
    ''' Original* properties still show what was accepted before.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_AccountingHousePymt, ByVal Accept As Boolean)

        ' this sub saves the property values to their member variables
        ' without triggering property changed events.

        Me.StartDataLoad()

        ' m_Dto is assigned before any member of dto is read, so a Nothing argument is stored and
        ' then fails at the next line with a NullReferenceException.
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        ' Each value goes through its property setter, so the setter's change test applies during
        ' loading. For example, a field already holding "A" is cleared by a dto value of Nothing,
        ' while a field holding Nothing is left as it is by a dto value of "".
        Me.Credit_Accounting_Item_ID = dto.Credit_Accounting_Item_ID
        Me.Amnt_NR = dto.Amnt_NR
        Me.Debit_Accounting_Dept_ID = dto.Debit_Accounting_Dept_ID
        Me.Accounting_List_TX = dto.Accounting_List_TX
        Me.Accounting_Batch_ID = dto.Accounting_Batch_ID
        Me.Imported_YN = dto.Imported_YN
        Me.Credit_Item_TX = dto.Credit_Item_TX
        Me.Credit_Item_Name_TX = dto.Credit_Item_Name_TX
        Me.Cust_ID = dto.Cust_ID
        Me.Cust_Accounting_Link_ID = dto.Cust_Accounting_Link_ID
        Me.Accounting_Link_ID = dto.Accounting_Link_ID
        Me.Terms_Accounting_Link_ID = dto.Terms_Accounting_Link_ID
        Me.LinkTo_Vendor_ID = dto.LinkTo_Vendor_ID
        Me.Store_ID = dto.Store_ID
        Me.InvoiceNo_TX = dto.InvoiceNo_TX
        Me.Sale_Dtl_ID = dto.Sale_Dtl_ID

        Me.EndDataLoad()
        ' Acceptance runs after EndDataLoad, so the loading bracket is already closed when the
        ' baseline is copied.
        If Accept Then
            ' accept changes because this is probably a new insert.
            AcceptChanges()
        End If

        ' Runs last, after the values are loaded and, when requested, accepted, regardless of the
        ' Accept flag.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As PosCommon.dtoV_AccountingHousePymt

        ' A new DTO is built on every call instead of reusing the one that was loaded, so values
        ' the DTO carried that this object does not copy are not sent back.
        m_Dto = New PosCommon.dtoV_AccountingHousePymt

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence: an inserted object gets only the IsInserted flag and this
        ' method does not set HasChanges, even if its values were edited afterwards.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Credit_Accounting_Item_ID = Me.Credit_Accounting_Item_ID
        m_Dto.Amnt_NR = Me.Amnt_NR
        m_Dto.Debit_Accounting_Dept_ID = Me.Debit_Accounting_Dept_ID
        m_Dto.Accounting_List_TX = Me.Accounting_List_TX
        m_Dto.Accounting_Batch_ID = Me.Accounting_Batch_ID
        m_Dto.Imported_YN = Me.Imported_YN
        m_Dto.Credit_Item_TX = Me.Credit_Item_TX
        m_Dto.Credit_Item_Name_TX = Me.Credit_Item_Name_TX
        m_Dto.Cust_ID = Me.Cust_ID
        m_Dto.Cust_Accounting_Link_ID = Me.Cust_Accounting_Link_ID
        m_Dto.Accounting_Link_ID = Me.Accounting_Link_ID
        m_Dto.Terms_Accounting_Link_ID = Me.Terms_Accounting_Link_ID
        m_Dto.LinkTo_Vendor_ID = Me.LinkTo_Vendor_ID
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.InvoiceNo_TX = Me.InvoiceNo_TX
        m_Dto.Sale_Dtl_ID = Me.Sale_Dtl_ID

        ' Runs after m_Dto has been replaced and filled, so any code that reads m_Dto here sees
        ' this call's DTO.
        GetChildDtos()

        Return m_Dto

    End Function

    Public Function GetClone() As V_AccountingHousePymt
        ' The parameterless constructor runs first, so LoadNew applies before the initialiser
        ' values are assigned through the property setters, which raise notifications for any
        ' value that differs. IsDeleted, ParentList, the edit snapshot and the accepted baseline
        ' are not copied, and the clone gets a new DtoGUID. For example, cloning an object with
        ' Amnt_NR 12.50 and Store_ID 3 gives an object with those two values, a different DtoGUID
        ' and no parent list.
        Return New V_AccountingHousePymt() With {
            .DtoGUID = Guid.NewGuid(),
            .Credit_Accounting_Item_ID = Me.Credit_Accounting_Item_ID,
            .Amnt_NR = Me.Amnt_NR,
            .Debit_Accounting_Dept_ID = Me.Debit_Accounting_Dept_ID,
            .Accounting_List_TX = Me.Accounting_List_TX,
            .Accounting_Batch_ID = Me.Accounting_Batch_ID,
            .Imported_YN = Me.Imported_YN,
            .Credit_Item_TX = Me.Credit_Item_TX,
            .Credit_Item_Name_TX = Me.Credit_Item_Name_TX,
            .Cust_ID = Me.Cust_ID,
            .Cust_Accounting_Link_ID = Me.Cust_Accounting_Link_ID,
            .Accounting_Link_ID = Me.Accounting_Link_ID,
            .Terms_Accounting_Link_ID = Me.Terms_Accounting_Link_ID,
            .LinkTo_Vendor_ID = Me.LinkTo_Vendor_ID,
            .Store_ID = Me.Store_ID,
            .InvoiceNo_TX = Me.InvoiceNo_TX,
            .Sale_Dtl_ID = Me.Sale_Dtl_ID
         }
    End Function

End Class
