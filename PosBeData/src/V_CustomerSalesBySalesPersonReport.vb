#Region " Imports "

'<-----User Imports----->
Imports PosCommon
Imports GalriVik

#End Region


'Recursive Class Collection "V_CustomerSalesBySalesPersonReportCollection.vb"
'DTO Object "dtoV_CustomerSalesBySalesPersonReport.vb"

Public Class V_CustomerSalesBySalesPersonReport
    Inherits BaseBizDataObject

#Region " Default Constructor "

    ''' <summary>
    ''' Runs the inherited LoadNew before any property is touched. GetClone builds its copies
    ''' through this constructor and then fills the row fields through the property setters.
    ''' </summary>
    Public Sub New()

        Call LoadNew()

    End Sub
#End Region

#Region " Initialization Constructor - Default "

    ''' <summary>
    ''' Assigns all eighteen row fields directly, so no setter logic runs, no property-change
    ''' notification is raised, and LoadNew is not called. DtoGUID is not assigned here. The Old and
    ''' Org snapshots stay Nothing, so every Original* property returns Nothing until AcceptChanges
    ''' copies the current values into them.
    ''' </summary>
    Public Sub New(ByVal nCust_ID As System.Nullable(Of Decimal), ByVal nCustName As String, ByVal nSale_Dtl_ID As System.Nullable(Of Decimal), ByVal nSku_TX As String, ByVal nName_TX As String, ByVal nExtPrice As System.Nullable(Of Decimal), ByVal nQty As System.Nullable(Of Decimal), ByVal nCost_Nr As System.Nullable(Of Decimal), ByVal nInvoiceNo_TX As String, ByVal nInvoice_DT As System.Nullable(Of DateTime), ByVal nInvoice_ID As System.Nullable(Of Decimal), ByVal nEnteredBy_User_ID As System.Nullable(Of Decimal), ByVal nName As String, ByVal nSale_DT As System.Nullable(Of DateTime), ByVal nExclude_From_Report_YN As String, ByVal nDept_ID As System.Nullable(Of Decimal), ByVal nCategory_ID As System.Nullable(Of Decimal), ByVal nModifiers_TX As String)

        ' Parameters map one-to-one by name onto the fields, in the same order as the field
        ' declarations. A Nothing argument leaves that field Nothing.
        m_Cust_ID = nCust_ID
        m_CustName = nCustName
        m_Sale_Dtl_ID = nSale_Dtl_ID
        m_Sku_TX = nSku_TX
        m_Name_TX = nName_TX
        m_ExtPrice = nExtPrice
        m_Qty = nQty
        m_Cost_Nr = nCost_Nr
        m_InvoiceNo_TX = nInvoiceNo_TX
        m_Invoice_DT = nInvoice_DT
        m_Invoice_ID = nInvoice_ID
        m_EnteredBy_User_ID = nEnteredBy_User_ID
        m_Name = nName
        m_Sale_DT = nSale_DT
        m_Exclude_From_Report_YN = nExclude_From_Report_YN
        m_Dept_ID = nDept_ID
        m_Category_ID = nCategory_ID
        m_Modifiers_TX = nModifiers_TX

    End Sub
#End Region

#Region " Constructor - Copy from Dto "

#End Region

#Region " Property Declarations "

    'Temp storage for use by changeTracking object.
    Private m_DtoGUID As System.Guid

    'Storage for Dto class
    Dim m_Dto As dtoV_CustomerSalesBySalesPersonReport

    ''' <summary>
    ''' Current values of the eighteen row fields. They are read and written through the public
    ''' properties below, while the initialization constructor and CancelEdit assign them directly
    ''' without notification.
    ''' </summary>
    Dim m_Cust_ID As System.Nullable(Of Decimal)
    Dim m_CustName As String
    Dim m_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Dim m_Sku_TX As String
    Dim m_Name_TX As String
    Dim m_ExtPrice As System.Nullable(Of Decimal)
    Dim m_Qty As System.Nullable(Of Decimal)
    Dim m_Cost_Nr As System.Nullable(Of Decimal)
    Dim m_InvoiceNo_TX As String
    Dim m_Invoice_DT As System.Nullable(Of DateTime)
    Dim m_Invoice_ID As System.Nullable(Of Decimal)
    Dim m_EnteredBy_User_ID As System.Nullable(Of Decimal)
    Dim m_Name As String
    Dim m_Sale_DT As System.Nullable(Of DateTime)
    Dim m_Exclude_From_Report_YN As String
    Dim m_Dept_ID As System.Nullable(Of Decimal)
    Dim m_Category_ID As System.Nullable(Of Decimal)
    Dim m_Modifiers_TX As String
    ''' <summary>
    ''' Edit snapshot. BeginEdit fills it on the first call of an edit and CancelEdit copies it
    ''' back. Nothing else in this class reads these fields, and AcceptChanges leaves them
    ''' untouched.
    ''' </summary>
    Dim m_OldCust_ID As System.Nullable(Of Decimal)
    Dim m_OldCustName As String
    Dim m_OldSale_Dtl_ID As System.Nullable(Of Decimal)
    Dim m_OldSku_TX As String
    Dim m_OldName_TX As String
    Dim m_OldExtPrice As System.Nullable(Of Decimal)
    Dim m_OldQty As System.Nullable(Of Decimal)
    Dim m_OldCost_Nr As System.Nullable(Of Decimal)
    Dim m_OldInvoiceNo_TX As String
    Dim m_OldInvoice_DT As System.Nullable(Of DateTime)
    Dim m_OldInvoice_ID As System.Nullable(Of Decimal)
    Dim m_OldEnteredBy_User_ID As System.Nullable(Of Decimal)
    Dim m_OldName As String
    Dim m_OldSale_DT As System.Nullable(Of DateTime)
    Dim m_OldExclude_From_Report_YN As String
    Dim m_OldDept_ID As System.Nullable(Of Decimal)
    Dim m_OldCategory_ID As System.Nullable(Of Decimal)
    Dim m_OldModifiers_TX As String
    ''' <summary>
    ''' Accepted baseline, written only by AcceptChanges and exposed through the read-only Original*
    ''' properties. After an accept, Cust_ID and OriginalCust_ID hold the same value until a setter
    ''' changes the current one.
    ''' </summary>
    Dim m_OrgCust_ID As System.Nullable(Of Decimal)
    Dim m_OrgCustName As String
    Dim m_OrgSale_Dtl_ID As System.Nullable(Of Decimal)
    Dim m_OrgSku_TX As String
    Dim m_OrgName_TX As String
    Dim m_OrgExtPrice As System.Nullable(Of Decimal)
    Dim m_OrgQty As System.Nullable(Of Decimal)
    Dim m_OrgCost_Nr As System.Nullable(Of Decimal)
    Dim m_OrgInvoiceNo_TX As String
    Dim m_OrgInvoice_DT As System.Nullable(Of DateTime)
    Dim m_OrgInvoice_ID As System.Nullable(Of Decimal)
    Dim m_OrgEnteredBy_User_ID As System.Nullable(Of Decimal)
    Dim m_OrgName As String
    Dim m_OrgSale_DT As System.Nullable(Of DateTime)
    Dim m_OrgExclude_From_Report_YN As String
    Dim m_OrgDept_ID As System.Nullable(Of Decimal)
    Dim m_OrgCategory_ID As System.Nullable(Of Decimal)
    Dim m_OrgModifiers_TX As String

#End Region

#Region " Child Property Declarations "

#End Region

#Region " Public Events "

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Friend so the owning collection can link the item without going through the property.
    ''' CancelEdit reads it to take a new, cancelled item back out of that collection.
    ''' </summary>
    Friend m_ParentList As V_CustomerSalesBySalesPersonReportCollection
    Public Property ParentList() As V_CustomerSalesBySalesPersonReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_CustomerSalesBySalesPersonReportCollection)
            m_ParentList = CType(value, V_CustomerSalesBySalesPersonReportCollection)
        End Set
    End Property

#End Region

#Region " Accept/Cancel Changes Logic "

    ''' <summary>
    ''' Copies every current field into its Org counterpart, so the Original* properties report the
    ''' values as of this call. The Old edit snapshot and the editing flag are left as they are. A
    ''' CancelEdit later in the same edit therefore still restores the BeginEdit values, not the
    ''' accepted ones.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        'Resets all changed property values to unchanged.
        With Me
            m_OrgCust_ID = m_Cust_ID
            m_OrgCustName = m_CustName
            m_OrgSale_Dtl_ID = m_Sale_Dtl_ID
            m_OrgSku_TX = m_Sku_TX
            m_OrgName_TX = m_Name_TX
            m_OrgExtPrice = m_ExtPrice
            m_OrgQty = m_Qty
            m_OrgCost_Nr = m_Cost_Nr
            m_OrgInvoiceNo_TX = m_InvoiceNo_TX
            m_OrgInvoice_DT = m_Invoice_DT
            m_OrgInvoice_ID = m_Invoice_ID
            m_OrgEnteredBy_User_ID = m_EnteredBy_User_ID
            m_OrgName = m_Name
            m_OrgSale_DT = m_Sale_DT
            m_OrgExclude_From_Report_YN = m_Exclude_From_Report_YN
            m_OrgDept_ID = m_Dept_ID
            m_OrgCategory_ID = m_Category_ID
            m_OrgModifiers_TX = m_Modifiers_TX
        End With

        ' The base call comes last, after the Org fields already match the current ones.
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Takes the snapshot only when no edit is active, so repeated BeginEdit calls keep the values
    ''' from the first call. Example: Qty is 2, BeginEdit runs, Qty is set to 3, BeginEdit runs
    ''' again, then CancelEdit restores 2, not 3.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        'saves changes that can be canceled in the event of a revert.
        If Not m_Editing Then
            'save property values
            With Me
                m_OldCust_ID = m_Cust_ID
                m_OldCustName = m_CustName
                m_OldSale_Dtl_ID = m_Sale_Dtl_ID
                m_OldSku_TX = m_Sku_TX
                m_OldName_TX = m_Name_TX
                m_OldExtPrice = m_ExtPrice
                m_OldQty = m_Qty
                m_OldCost_Nr = m_Cost_Nr
                m_OldInvoiceNo_TX = m_InvoiceNo_TX
                m_OldInvoice_DT = m_Invoice_DT
                m_OldInvoice_ID = m_Invoice_ID
                m_OldEnteredBy_User_ID = m_EnteredBy_User_ID
                m_OldName = m_Name
                m_OldSale_DT = m_Sale_DT
                m_OldExclude_From_Report_YN = m_Exclude_From_Report_YN
                m_OldDept_ID = m_Dept_ID
                m_OldCategory_ID = m_Category_ID
                m_OldModifiers_TX = m_Modifiers_TX
            End With
        End If

        ' Set on every call, including repeats. It is what makes the guard above skip the snapshot
        ' next time and what lets CancelEdit restore.
        m_Editing = True

    End Sub

    ''' <summary>
    ''' Restores the snapshot by direct field assignment, so no property-change notification is
    ''' raised for the reverted values. When no edit is active the values are left alone, but the
    ''' removal step below still runs.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then

            With Me

                m_Cust_ID = m_OldCust_ID
                m_CustName = m_OldCustName
                m_Sale_Dtl_ID = m_OldSale_Dtl_ID
                m_Sku_TX = m_OldSku_TX
                m_Name_TX = m_OldName_TX
                m_ExtPrice = m_OldExtPrice
                m_Qty = m_OldQty
                m_Cost_Nr = m_OldCost_Nr
                m_InvoiceNo_TX = m_OldInvoiceNo_TX
                m_Invoice_DT = m_OldInvoice_DT
                m_Invoice_ID = m_OldInvoice_ID
                m_EnteredBy_User_ID = m_OldEnteredBy_User_ID
                m_Name = m_OldName
                m_Sale_DT = m_OldSale_DT
                m_Exclude_From_Report_YN = m_OldExclude_From_Report_YN
                m_Dept_ID = m_OldDept_ID
                m_Category_ID = m_OldCategory_ID
                m_Modifiers_TX = m_OldModifiers_TX

            End With

        End If

        ' Runs whether or not an edit was active. An item the base class marks as new and that
        ' belongs to a collection is removed from it, so cancelling discards the row rather than
        ' reverting it.
        If m_NewObject And m_ParentList IsNot Nothing Then
            'call parent removal.
            m_ParentList.Remove(Me)
        End If

        ' Cleared last so the next BeginEdit takes a fresh snapshot.
        m_Editing = False

    End Sub

#End Region

#Region " Private Methods "

    'This logic determines how the object will respond when each specific property
    '   needs to be set.  For the initial release, it does not matter whether
    '   the system calls the data load method, or if the user is setting the
    '   value.  However, at some point it will be necessary for certain logic
    '   to be performed when values are set by the user such that it wouldn't
    '   occur during a load... or vice versa.... so this separates those paths.
    Public Property DtoGUID() As System.Guid
        Get
            ' Plain storage with no change notification. GetDto copies it onto each new dto and
            ' LoadDataFromDto reads it back, so the same identifier appears on both sides of a
            ' round trip.
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the stored value unchanged: Nothing stays Nothing, otherwise the same
    ''' Decimal comes back. The setter raises a notification only on a real change, which is Nothing
    ''' to a value, a value to Nothing, or two different values. Example: field 5 and Value 5.00 are
    ''' equal as Decimal, so nothing is stored or raised, while field 5 and Value 7 takes the third
    ''' branch.
    ''' </summary>
    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            If m_Cust_ID Is Nothing Then Return Nothing Else Return CType(m_Cust_ID, Decimal)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' First branch: the field gets its first value, for example Nothing to 12.
            If Value IsNot Nothing And m_Cust_ID Is Nothing Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
                Return
            End If
            ' Second branch: the field is cleared, for example 12 to Nothing. Nothing is stored
            ' and a notification is raised.
            If m_Cust_ID IsNot Nothing And Value Is Nothing Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
                Return
            End If
            If Value IsNot Nothing AndAlso m_Cust_ID IsNot Nothing AndAlso Not Value.Equals(m_Cust_ID) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing and the empty string count as the same here. A change is raised only when going from
    ''' empty to text, from text to empty, or between two different texts. The final comparison is
    ''' the ordinal String.Equals. Example: field empty and Value Nothing matches no branch, so the
    ''' field keeps its empty string. Field Nothing and Value empty also matches no branch and stays
    ''' Nothing.
    ''' </summary>
    Public Property CustName() As String
        Get
            Return m_CustName
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_CustName) Then
                m_CustName = Value
                NotifyPropertyChanged("CustName")
                Return
            End If
            ' Value is stored exactly as given. Clearing text with an empty string leaves an empty
            ' string, not Nothing, and clearing with Nothing leaves Nothing.
            If (Not String.IsNullOrEmpty(m_CustName)) And String.IsNullOrEmpty(Value) Then
                m_CustName = Value
                NotifyPropertyChanged("CustName")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_CustName) AndAlso Not Value.Equals(m_CustName) Then
                m_CustName = Value
                NotifyPropertyChanged("CustName")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same three-way comparison as Cust_ID. Reloading the same number keeps the field and raises
    ''' nothing.
    ''' </summary>
    Public Property Sale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            If m_Sale_Dtl_ID Is Nothing Then Return Nothing Else Return CType(m_Sale_Dtl_ID, Decimal)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_Sale_Dtl_ID Is Nothing Then
                m_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Sale_Dtl_ID")
                Return
            End If
            If m_Sale_Dtl_ID IsNot Nothing And Value Is Nothing Then
                m_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Sale_Dtl_ID")
                Return
            End If
            If Value IsNot Nothing AndAlso m_Sale_Dtl_ID IsNot Nothing AndAlso Not Value.Equals(m_Sale_Dtl_ID) Then
                m_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Sale_Dtl_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same rule as CustName. A change only in letter case, such as abc to ABC, counts as a change
    ''' because the final comparison is ordinal.
    ''' </summary>
    Public Property Sku_TX() As String
        Get
            Return m_Sku_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Sku_TX) Then
                m_Sku_TX = Value
                NotifyPropertyChanged("Sku_TX")
                Return
            End If
            If (Not String.IsNullOrEmpty(m_Sku_TX)) And String.IsNullOrEmpty(Value) Then
                m_Sku_TX = Value
                NotifyPropertyChanged("Sku_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Sku_TX) AndAlso Not Value.Equals(m_Sku_TX) Then
                m_Sku_TX = Value
                NotifyPropertyChanged("Sku_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rule as CustName, raising its own property name.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
                Return
            End If
            If (Not String.IsNullOrEmpty(m_Name_TX)) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same rule as Cust_ID. Example: field 10.50 and Value 10.5 are equal as Decimal, so no branch
    ''' stores anything and the field keeps 10.50 with its two decimal places.
    ''' </summary>
    Public Property ExtPrice() As System.Nullable(Of Decimal)
        Get
            If m_ExtPrice Is Nothing Then Return Nothing Else Return CType(m_ExtPrice, Decimal)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_ExtPrice Is Nothing Then
                m_ExtPrice = Value
                NotifyPropertyChanged("ExtPrice")
                Return
            End If
            If m_ExtPrice IsNot Nothing And Value Is Nothing Then
                m_ExtPrice = Value
                NotifyPropertyChanged("ExtPrice")
                Return
            End If
            If Value IsNot Nothing AndAlso m_ExtPrice IsNot Nothing AndAlso Not Value.Equals(m_ExtPrice) Then
                m_ExtPrice = Value
                NotifyPropertyChanged("ExtPrice")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Example: field Nothing and Value 0 takes the first branch, since zero is a value and not
    ''' Nothing, so 0 is stored and a notification is raised.
    ''' </summary>
    Public Property Qty() As System.Nullable(Of Decimal)
        Get
            If m_Qty Is Nothing Then Return Nothing Else Return CType(m_Qty, Decimal)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_Qty Is Nothing Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
                Return
            End If
            If m_Qty IsNot Nothing And Value Is Nothing Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
                Return
            End If
            If Value IsNot Nothing AndAlso m_Qty IsNot Nothing AndAlso Not Value.Equals(m_Qty) Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Example: setting Nothing over 3.25 takes the second branch, stores Nothing and raises
    ''' Cost_Nr.
    ''' </summary>
    Public Property Cost_Nr() As System.Nullable(Of Decimal)
        Get
            If m_Cost_Nr Is Nothing Then Return Nothing Else Return CType(m_Cost_Nr, Decimal)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_Cost_Nr Is Nothing Then
                m_Cost_Nr = Value
                NotifyPropertyChanged("Cost_Nr")
                Return
            End If
            If m_Cost_Nr IsNot Nothing And Value Is Nothing Then
                m_Cost_Nr = Value
                NotifyPropertyChanged("Cost_Nr")
                Return
            End If
            If Value IsNot Nothing AndAlso m_Cost_Nr IsNot Nothing AndAlso Not Value.Equals(m_Cost_Nr) Then
                m_Cost_Nr = Value
                NotifyPropertyChanged("Cost_Nr")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rule. Example: field A1 and Value A1 fails the final Equals test, so nothing is
    ''' stored or raised.
    ''' </summary>
    Public Property InvoiceNo_TX() As String
        Get
            Return m_InvoiceNo_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_InvoiceNo_TX) Then
                m_InvoiceNo_TX = Value
                NotifyPropertyChanged("InvoiceNo_TX")
                Return
            End If
            If (Not String.IsNullOrEmpty(m_InvoiceNo_TX)) And String.IsNullOrEmpty(Value) Then
                m_InvoiceNo_TX = Value
                NotifyPropertyChanged("InvoiceNo_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_InvoiceNo_TX) AndAlso Not Value.Equals(m_InvoiceNo_TX) Then
                m_InvoiceNo_TX = Value
                NotifyPropertyChanged("InvoiceNo_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable DateTime follows the same three branches. DateTime equality compares ticks only, so
    ''' two values with the same ticks that differ only in Kind count as equal and nothing is
    ''' raised.
    ''' </summary>
    Public Property Invoice_DT() As System.Nullable(Of DateTime)
        Get
            If m_Invoice_DT Is Nothing Then Return Nothing Else Return CType(m_Invoice_DT, DateTime)
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If Value IsNot Nothing And m_Invoice_DT Is Nothing Then
                m_Invoice_DT = Value
                NotifyPropertyChanged("Invoice_DT")
                Return
            End If
            If m_Invoice_DT IsNot Nothing And Value Is Nothing Then
                m_Invoice_DT = Value
                NotifyPropertyChanged("Invoice_DT")
                Return
            End If
            If Value IsNot Nothing AndAlso m_Invoice_DT IsNot Nothing AndAlso Not Value.Equals(m_Invoice_DT) Then
                m_Invoice_DT = Value
                NotifyPropertyChanged("Invoice_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same nullable Decimal rule as Cust_ID.
    ''' </summary>
    Public Property Invoice_ID() As System.Nullable(Of Decimal)
        Get
            If m_Invoice_ID Is Nothing Then Return Nothing Else Return CType(m_Invoice_ID, Decimal)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_Invoice_ID Is Nothing Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
                Return
            End If
            If m_Invoice_ID IsNot Nothing And Value Is Nothing Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
                Return
            End If
            If Value IsNot Nothing AndAlso m_Invoice_ID IsNot Nothing AndAlso Not Value.Equals(m_Invoice_ID) Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same nullable Decimal rule as Cust_ID.
    ''' </summary>
    Public Property EnteredBy_User_ID() As System.Nullable(Of Decimal)
        Get
            If m_EnteredBy_User_ID Is Nothing Then Return Nothing Else Return CType(m_EnteredBy_User_ID, Decimal)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_EnteredBy_User_ID Is Nothing Then
                m_EnteredBy_User_ID = Value
                NotifyPropertyChanged("EnteredBy_User_ID")
                Return
            End If
            If m_EnteredBy_User_ID IsNot Nothing And Value Is Nothing Then
                m_EnteredBy_User_ID = Value
                NotifyPropertyChanged("EnteredBy_User_ID")
                Return
            End If
            If Value IsNot Nothing AndAlso m_EnteredBy_User_ID IsNot Nothing AndAlso Not Value.Equals(m_EnteredBy_User_ID) Then
                m_EnteredBy_User_ID = Value
                NotifyPropertyChanged("EnteredBy_User_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A separate field from Name_TX. Both use the same string rule but raise different property
    ''' names.
    ''' </summary>
    Public Property Name() As String
        Get
            Return m_Name
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Name) Then
                m_Name = Value
                NotifyPropertyChanged("Name")
                Return
            End If
            If (Not String.IsNullOrEmpty(m_Name)) And String.IsNullOrEmpty(Value) Then
                m_Name = Value
                NotifyPropertyChanged("Name")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name) AndAlso Not Value.Equals(m_Name) Then
                m_Name = Value
                NotifyPropertyChanged("Name")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same nullable DateTime rule as Invoice_DT, with the same tick-only equality.
    ''' </summary>
    Public Property Sale_DT() As System.Nullable(Of DateTime)
        Get
            If m_Sale_DT Is Nothing Then Return Nothing Else Return CType(m_Sale_DT, DateTime)
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If Value IsNot Nothing And m_Sale_DT Is Nothing Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
                Return
            End If
            If m_Sale_DT IsNot Nothing And Value Is Nothing Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
                Return
            End If
            If Value IsNot Nothing AndAlso m_Sale_DT IsNot Nothing AndAlso Not Value.Equals(m_Sale_DT) Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored as text under the same string rule. The setter accepts any string and does not
    ''' restrict it to particular values.
    ''' </summary>
    Public Property Exclude_From_Report_YN() As String
        Get
            Return m_Exclude_From_Report_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Exclude_From_Report_YN) Then
                m_Exclude_From_Report_YN = Value
                NotifyPropertyChanged("Exclude_From_Report_YN")
                Return
            End If
            If (Not String.IsNullOrEmpty(m_Exclude_From_Report_YN)) And String.IsNullOrEmpty(Value) Then
                m_Exclude_From_Report_YN = Value
                NotifyPropertyChanged("Exclude_From_Report_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Exclude_From_Report_YN) AndAlso Not Value.Equals(m_Exclude_From_Report_YN) Then
                m_Exclude_From_Report_YN = Value
                NotifyPropertyChanged("Exclude_From_Report_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same nullable Decimal rule as Cust_ID.
    ''' </summary>
    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            If m_Dept_ID Is Nothing Then Return Nothing Else Return CType(m_Dept_ID, Decimal)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_Dept_ID Is Nothing Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
                Return
            End If
            If m_Dept_ID IsNot Nothing And Value Is Nothing Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
                Return
            End If
            If Value IsNot Nothing AndAlso m_Dept_ID IsNot Nothing AndAlso Not Value.Equals(m_Dept_ID) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same nullable Decimal rule as Cust_ID.
    ''' </summary>
    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            If m_Category_ID Is Nothing Then Return Nothing Else Return CType(m_Category_ID, Decimal)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And m_Category_ID Is Nothing Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
                Return
            End If
            If m_Category_ID IsNot Nothing And Value Is Nothing Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
                Return
            End If
            If Value IsNot Nothing AndAlso m_Category_ID IsNot Nothing AndAlso Not Value.Equals(m_Category_ID) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rule as CustName. Setting an empty string over existing text takes the second
    ''' branch and keeps the empty string.
    ''' </summary>
    Public Property Modifiers_TX() As String
        Get
            Return m_Modifiers_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Modifiers_TX) Then
                m_Modifiers_TX = Value
                NotifyPropertyChanged("Modifiers_TX")
                Return
            End If
            If (Not String.IsNullOrEmpty(m_Modifiers_TX)) And String.IsNullOrEmpty(Value) Then
                m_Modifiers_TX = Value
                NotifyPropertyChanged("Modifiers_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Modifiers_TX) AndAlso Not Value.Equals(m_Modifiers_TX) Then
                m_Modifiers_TX = Value
                NotifyPropertyChanged("Modifiers_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The Original* properties are read-only views of the Org fields. They return Nothing until
    ''' AcceptChanges has run at least once, for example right after the initialization constructor
    ''' or after GetClone.
    ''' </summary>
    Public ReadOnly Property OriginalCust_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCustName() As String
        Get
            Return m_OrgCustName
        End Get
    End Property
    Public ReadOnly Property OriginalSale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSale_Dtl_ID
        End Get
    End Property
    Public ReadOnly Property OriginalSku_TX() As String
        Get
            Return m_OrgSku_TX
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalExtPrice() As System.Nullable(Of Decimal)
        Get
            Return m_OrgExtPrice
        End Get
    End Property
    Public ReadOnly Property OriginalQty() As System.Nullable(Of Decimal)
        Get
            Return m_OrgQty
        End Get
    End Property
    Public ReadOnly Property OriginalCost_Nr() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCost_Nr
        End Get
    End Property
    Public ReadOnly Property OriginalInvoiceNo_TX() As String
        Get
            Return m_OrgInvoiceNo_TX
        End Get
    End Property
    Public ReadOnly Property OriginalInvoice_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgInvoice_DT
        End Get
    End Property
    Public ReadOnly Property OriginalInvoice_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgInvoice_ID
        End Get
    End Property
    Public ReadOnly Property OriginalEnteredBy_User_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgEnteredBy_User_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName() As String
        Get
            Return m_OrgName
        End Get
    End Property
    Public ReadOnly Property OriginalSale_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgSale_DT
        End Get
    End Property
    Public ReadOnly Property OriginalExclude_From_Report_YN() As String
        Get
            Return m_OrgExclude_From_Report_YN
        End Get
    End Property
    Public ReadOnly Property OriginalDept_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property
    Public ReadOnly Property OriginalModifiers_TX() As String
        Get
            Return m_OrgModifiers_TX
        End Get
    End Property
    ''' <summary>
    ''' Always Nothing, so this row type reports no primary key through the base class.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Short form that always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomerSalesBySalesPersonReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Fills this object from a dto through the property setters, between StartDataLoad and
    ''' EndDataLoad, then optionally accepts, and finally calls LoadDataInChildDtos. The setters
    ''' only store real changes, so loading into an object that already holds values updates just
    ''' the fields that differ. A dto string of Nothing over an existing empty string is ignored.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomerSalesBySalesPersonReport, ByVal Accept As Boolean)

        StartDataLoad()

        ' Keeps the dto reference, replacing whatever GetDto or an earlier load stored there.
        m_Dto = dto

        'add all items from the dto to this object
        With Me
            ' DtoGUID and IsDeleted are copied before any row field.
            .DtoGUID = dto.DtoGUID
            .IsDeleted = dto.IsDeleted
            .Cust_ID = dto.Cust_ID
            .CustName = dto.CustName
            .Sale_Dtl_ID = dto.Sale_Dtl_ID
            .Sku_TX = dto.Sku_TX
            .Name_TX = dto.Name_TX
            .ExtPrice = dto.ExtPrice
            .Qty = dto.Qty
            .Cost_Nr = dto.Cost_Nr
            .InvoiceNo_TX = dto.InvoiceNo_TX
            .Invoice_DT = dto.Invoice_DT
            .Invoice_ID = dto.Invoice_ID
            .EnteredBy_User_ID = dto.EnteredBy_User_ID
            .Name = dto.Name
            .Sale_DT = dto.Sale_DT
            .Exclude_From_Report_YN = dto.Exclude_From_Report_YN
            .Dept_ID = dto.Dept_ID
            .Category_ID = dto.Category_ID
            .Modifiers_TX = dto.Modifiers_TX
        End With

        ' EndDataLoad runs before AcceptChanges, so the accept happens after the load is closed.
        EndDataLoad()

        ' With Accept False the Org fields keep their earlier values. Original* can then differ
        ' from the loaded values, and the object can be compared with its previous baseline.
        If Accept Then
            AcceptChanges()
        End If

        'call children GetChildren 
        LoadDataInChildDtos()

    End Sub

    ' Must let children fill their data.
    Public Function GetDto() As dtoV_CustomerSalesBySalesPersonReport

        ' Builds a new dto on each call and stores it in m_Dto before filling it. GetChildDtos,
        ' called afterwards, therefore finds the filled dto in that field.
        m_Dto = New dtoV_CustomerSalesBySalesPersonReport()

        ' This insures that the Dto knows whether it needs to do inserts or update operations.
        With m_Dto
            .DtoGUID = DtoGUID
            .IsDeleted = IsDeleted
            ' IsInserted takes priority over HasChanges. An inserted object that also has edits
            ' gets only IsInserted, and an object that is neither inserted nor changed gets
            ' neither flag set here.
            If IsInserted Then
                .IsInserted = True
            ElseIf HasChanges Then
                .HasChanges = True
            End If
            ' Values are read through the getters, which return the stored values unchanged,
            ' Nothing included.
            .Cust_ID = Cust_ID
            .CustName = CustName
            .Sale_Dtl_ID = Sale_Dtl_ID
            .Sku_TX = Sku_TX
            .Name_TX = Name_TX
            .ExtPrice = ExtPrice
            .Qty = Qty
            .Cost_Nr = Cost_Nr
            .InvoiceNo_TX = InvoiceNo_TX
            .Invoice_DT = Invoice_DT
            .Invoice_ID = Invoice_ID
            .EnteredBy_User_ID = EnteredBy_User_ID
            .Name = Name
            .Sale_DT = Sale_DT
            .Exclude_From_Report_YN = Exclude_From_Report_YN
            .Dept_ID = Dept_ID
            .Category_ID = Category_ID
            .Modifiers_TX = Modifiers_TX
        End With

        ' Runs only after every row field has been set on m_Dto.
        GetChildDtos()

        Return m_Dto

    End Function


    ''' <summary>
    ''' Returns a new object built through the parameterless constructor, so LoadNew runs for it,
    ''' and gives it a fresh GUID so it does not share the source's identifier. Row fields go
    ''' through the setters and can raise notifications on the new object. IsDeleted, ParentList and
    ''' the Old and Org snapshots are not copied, so the clone's Original* values stay Nothing until
    ''' it is accepted.
    ''' </summary>
    Public Function GetClone() As V_CustomerSalesBySalesPersonReport

        Return New V_CustomerSalesBySalesPersonReport() With _
               {.DtoGUID = System.Guid.NewGuid, _
                .Cust_ID = Cust_ID, _
                .CustName = CustName, _
                .Sale_Dtl_ID = Sale_Dtl_ID, _
                .Sku_TX = Sku_TX, _
                .Name_TX = Name_TX, _
                .ExtPrice = ExtPrice, _
                .Qty = Qty, _
                .Cost_Nr = Cost_Nr, _
                .InvoiceNo_TX = InvoiceNo_TX, _
                .Invoice_DT = Invoice_DT, _
                .Invoice_ID = Invoice_ID, _
                .EnteredBy_User_ID = EnteredBy_User_ID, _
                .Name = Name, _
                .Sale_DT = Sale_DT, _
                .Exclude_From_Report_YN = Exclude_From_Report_YN, _
                .Dept_ID = Dept_ID, _
                .Category_ID = Category_ID, _
                .Modifiers_TX = Modifiers_TX}

    End Function


#End Region

End Class 'V_CustomerSalesBySalesPersonReport
