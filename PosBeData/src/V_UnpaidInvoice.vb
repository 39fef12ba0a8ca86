' Holds one row of unpaid-invoice data as an editable business object that raises change
' notifications and trades its values with a PosCommon dtoV_UnpaidInvoice. Each data column has
' three copies: the live field behind its property, an Org copy taken by AcceptChanges and exposed
' through the OriginalX properties, and an Old copy taken by BeginEdit and put back by CancelEdit.
' Data comes in through LoadDataFromDto, which goes through the setters and by default accepts
' afterwards, or through the field-by-field constructor, and it goes out through GetDto or
' GetClone. Setters store and notify only on a real change, and Nothing and empty strings count as
' the same empty state. ApplyAmount, Selected and the computed InvoiceBalance sit outside this
' cycle: no snapshot, dto or clone method copies them.
Imports GalriVik
Imports PosCommon
''' <summary>
''' A new column has to be added in every parallel place: the field and property, the field-by-field
''' constructor, AcceptChanges, BeginEdit, CancelEdit, the Org and Old fields, LoadDataFromDto,
''' GetDto and GetClone. A column missing from any one of them is not snapshotted, restored or
''' carried by that step, and nothing reports the gap.
''' </summary>
Public Class V_UnpaidInvoice
	Inherits BaseBizDataObject 

    ''' <summary>
    ''' ApplyAmount is a plain Decimal, so it starts at 0 and can never be Nothing. Unlike the data
    ''' columns below, its setter raises NotifyPropertyChanged on every assignment, even one that
    ''' stores the same value again. It is not part of AcceptChanges, BeginEdit, CancelEdit, GetDto
    ''' or GetClone, so cancelling an edit leaves it as it was set and a clone starts again at 0.
    ''' </summary>
    Private m_ApplyAmount As Decimal
    Public Property ApplyAmount() As Decimal
        Get
            Return m_ApplyAmount
        End Get
        Set(ByVal value As Decimal)
            m_ApplyAmount = value
            NotifyPropertyChanged("ApplyAmount")
        End Set
    End Property


    Private m_InvoiceBalance As Decimal
    Public ReadOnly Property InvoiceBalance() As Decimal
        Get
            ' invoice_total_nr must hold a value when this is read. If it is Nothing, the nullable
            ' subtraction gives Nothing and .Value throws InvalidOperationException. A Payments_NR
            ' of Nothing counts as zero. Example: a total of 250.00 with payments of 100.00 gives
            ' 150.00. Payments of 300.00 against the same total give -50.00, because nothing
            ' clamps the result at zero. The value is recomputed on every read.
            Return (Me.invoice_total_nr - Me.Payments_NR.GetValueOrDefault()).Value
        End Get
    End Property


    ''' <summary>
    ''' Selected starts False, and its setter stores the value without calling
    ''' NotifyPropertyChanged, so listeners see a change only when they read it again. Like
    ''' ApplyAmount, it is left out of the snapshot, dto and clone methods.
    ''' </summary>
    Private m_Selected As Boolean = False
    Public Property Selected() As Boolean
        Get
            Return m_Selected
        End Get
        Set(ByVal value As Boolean)
            m_Selected = value
        End Set
    End Property

	''' <summary>
	''' GetClone uses this constructor. LoadNew runs right after the base constructor and before any
	''' With initializer in the caller, so values given in such an initializer are applied on top of
	''' whatever LoadNew leaves and pass through the setters' equal-value checks.
	''' </summary>
	Public Sub New()
		MyBase.New
        Me.LoadNew()
	End Sub

	''' <summary>
	''' Builds a fully populated row in one call, with one argument per column in the same order as
	''' the fields below. The arguments go straight into the backing fields rather than through the
	''' properties. So no NotifyPropertyChanged is raised and the setters' equal-value checks are
	''' skipped: an empty string passed here is stored as given, whereas the setter would leave a
	''' Nothing field as Nothing. No Original or Old values are set either, so call AcceptChanges
	''' afterwards if OriginalX must reflect these values. DtoGUID, IsDeleted and ParentList are not
	''' set here.
	''' </summary>
	Public Sub New( _
			ByVal nPymt_ID As Decimal?, _
			ByVal nCust_ID As Decimal?, _
			ByVal nInvoice_ID As Decimal?, _
			ByVal nRef_Invoice_Sts_CD As String, _
			ByVal nRef_Ship_CD As String, _
			ByVal nRef_Terms_ID As Decimal?, _
			ByVal nTerms_Name_TX As String, _
			ByVal nCust_PO_TX As String, _
			ByVal nStore_ID As Decimal?, _
			ByVal nInvoiceNo_TX As String, _
			ByVal nInvoice_DT As Date?, _
			ByVal nShip_DT As Date?, _
			ByVal nDue_DT As Date?, _
			ByVal nCreat_DT As Date?, _
			ByVal nCreat_BY As String, _
			ByVal nMod_DT As Date?, _
			ByVal nMod_BY As String, _
			ByVal nActiv_YN As String, _
			ByVal nBill_To_Name_TX As String, _
			ByVal nBill_To_Address_ID As Decimal?, _
			ByVal nShip_To_Name_TX As String, _
			ByVal nShip_To_Address_ID As Decimal?, _
			ByVal nStatus As String, _
			ByVal nShip_To_Address_TX As String, _
			ByVal nShip_To_City_TX As String, _
			ByVal nShip_To_State_TX As String, _
			ByVal nShip_To_Zip_TX As String, _
			ByVal nShip_To_Country_TX As String, _
			ByVal nBill_To_Address_TX As String, _
			ByVal nBill_To_City_TX As String, _
			ByVal nBill_To_State_TX As String, _
			ByVal nBill_To_Zip_TX As String, _
			ByVal nBill_To_Country_TX As String, _
			ByVal nFullName As String, _
			ByVal nSale_ID As Decimal?, _
			ByVal nSale_Sale_ID As Decimal?, _
			ByVal ninvoice_total_nr As Decimal?, _
			ByVal nPayments_NR As Decimal? _
			)
		MyBase.New
			m_Pymt_ID = nPymt_ID
			m_Cust_ID = nCust_ID
			m_Invoice_ID = nInvoice_ID
			m_Ref_Invoice_Sts_CD = nRef_Invoice_Sts_CD
			m_Ref_Ship_CD = nRef_Ship_CD
			m_Ref_Terms_ID = nRef_Terms_ID
			m_Terms_Name_TX = nTerms_Name_TX
			m_Cust_PO_TX = nCust_PO_TX
			m_Store_ID = nStore_ID
			m_InvoiceNo_TX = nInvoiceNo_TX
			m_Invoice_DT = nInvoice_DT
			m_Ship_DT = nShip_DT
			m_Due_DT = nDue_DT
			m_Creat_DT = nCreat_DT
			m_Creat_BY = nCreat_BY
			m_Mod_DT = nMod_DT
			m_Mod_BY = nMod_BY
			m_Activ_YN = nActiv_YN
			m_Bill_To_Name_TX = nBill_To_Name_TX
			m_Bill_To_Address_ID = nBill_To_Address_ID
			m_Ship_To_Name_TX = nShip_To_Name_TX
			m_Ship_To_Address_ID = nShip_To_Address_ID
			m_Status = nStatus
			m_Ship_To_Address_TX = nShip_To_Address_TX
			m_Ship_To_City_TX = nShip_To_City_TX
			m_Ship_To_State_TX = nShip_To_State_TX
			m_Ship_To_Zip_TX = nShip_To_Zip_TX
			m_Ship_To_Country_TX = nShip_To_Country_TX
			m_Bill_To_Address_TX = nBill_To_Address_TX
			m_Bill_To_City_TX = nBill_To_City_TX
			m_Bill_To_State_TX = nBill_To_State_TX
			m_Bill_To_Zip_TX = nBill_To_Zip_TX
			m_Bill_To_Country_TX = nBill_To_Country_TX
			m_FullName = nFullName
			m_Sale_ID = nSale_ID
			m_Sale_Sale_ID = nSale_Sale_ID
			' These two fields feed InvoiceBalance. Passing Nothing for ninvoice_total_nr leaves
			' the object in a state where reading InvoiceBalance throws.
			m_invoice_total_nr = ninvoice_total_nr
			m_Payments_NR = nPayments_NR
	End Sub

    ''' <summary>
    ''' m_ParentList is Friend, so code elsewhere in this assembly can set it directly without the
    ''' property. CancelEdit uses it to take a cancelled new row out of its list, and it skips that
    ''' removal while the field is Nothing.
    ''' </summary>
    Friend m_ParentList As V_UnpaidInvoiceCollection
    Public Property ParentList() As V_UnpaidInvoiceCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_UnpaidInvoiceCollection)
            m_ParentList = Value
        End Set
    End Property


	''' <summary>
	''' Makes the current column values the accepted baseline by copying each one into its Org
	''' field, which the OriginalX properties expose. Every column is copied, changed or not, so
	''' right after this call OriginalCust_ID equals Cust_ID, and the same holds for each other
	''' column. The local copy runs before MyBase.AcceptChanges, so the Original values are already
	''' in place by the time the base call runs. LoadDataFromDto calls this when its Accept argument
	''' is True.
	''' </summary>
	Public Overrides Sub AcceptChanges()
			m_OrgPymt_ID = m_Pymt_ID
			m_OrgCust_ID = m_Cust_ID
			m_OrgInvoice_ID = m_Invoice_ID
			m_OrgRef_Invoice_Sts_CD = m_Ref_Invoice_Sts_CD
			m_OrgRef_Ship_CD = m_Ref_Ship_CD
			m_OrgRef_Terms_ID = m_Ref_Terms_ID
			m_OrgTerms_Name_TX = m_Terms_Name_TX
			m_OrgCust_PO_TX = m_Cust_PO_TX
			m_OrgStore_ID = m_Store_ID
			m_OrgInvoiceNo_TX = m_InvoiceNo_TX
			m_OrgInvoice_DT = m_Invoice_DT
			m_OrgShip_DT = m_Ship_DT
			m_OrgDue_DT = m_Due_DT
			m_OrgCreat_DT = m_Creat_DT
			m_OrgCreat_BY = m_Creat_BY
			m_OrgMod_DT = m_Mod_DT
			m_OrgMod_BY = m_Mod_BY
			m_OrgActiv_YN = m_Activ_YN
			m_OrgBill_To_Name_TX = m_Bill_To_Name_TX
			m_OrgBill_To_Address_ID = m_Bill_To_Address_ID
			m_OrgShip_To_Name_TX = m_Ship_To_Name_TX
			m_OrgShip_To_Address_ID = m_Ship_To_Address_ID
			m_OrgStatus = m_Status
			m_OrgShip_To_Address_TX = m_Ship_To_Address_TX
			m_OrgShip_To_City_TX = m_Ship_To_City_TX
			m_OrgShip_To_State_TX = m_Ship_To_State_TX
			m_OrgShip_To_Zip_TX = m_Ship_To_Zip_TX
			m_OrgShip_To_Country_TX = m_Ship_To_Country_TX
			m_OrgBill_To_Address_TX = m_Bill_To_Address_TX
			m_OrgBill_To_City_TX = m_Bill_To_City_TX
			m_OrgBill_To_State_TX = m_Bill_To_State_TX
			m_OrgBill_To_Zip_TX = m_Bill_To_Zip_TX
			m_OrgBill_To_Country_TX = m_Bill_To_Country_TX
			m_OrgFullName = m_FullName
			m_OrgSale_ID = m_Sale_ID
			m_OrgSale_Sale_ID = m_Sale_Sale_ID
			m_Orginvoice_total_nr = m_invoice_total_nr
			m_OrgPayments_NR = m_Payments_NR
		MyBase.AcceptChanges()
	End Sub

	''' <summary>
	''' Copies every column into the Old fields so that CancelEdit can put them back. The copy is
	''' guarded by m_Editing, so only the first BeginEdit of an edit session takes the snapshot and
	''' later calls before CancelEdit leave it alone. Example: with Cust_ID at 5, call BeginEdit,
	''' set Cust_ID to 7 and call BeginEdit again; m_OldCust_ID stays 5, so CancelEdit returns
	''' Cust_ID to 5, not 7.
	''' </summary>
	Public Overrides Sub BeginEdit()
		If Not m_Editing Then
			m_OldPymt_ID = m_Pymt_ID
			m_OldCust_ID = m_Cust_ID
			m_OldInvoice_ID = m_Invoice_ID
			m_OldRef_Invoice_Sts_CD = m_Ref_Invoice_Sts_CD
			m_OldRef_Ship_CD = m_Ref_Ship_CD
			m_OldRef_Terms_ID = m_Ref_Terms_ID
			m_OldTerms_Name_TX = m_Terms_Name_TX
			m_OldCust_PO_TX = m_Cust_PO_TX
			m_OldStore_ID = m_Store_ID
			m_OldInvoiceNo_TX = m_InvoiceNo_TX
			m_OldInvoice_DT = m_Invoice_DT
			m_OldShip_DT = m_Ship_DT
			m_OldDue_DT = m_Due_DT
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldBill_To_Name_TX = m_Bill_To_Name_TX
			m_OldBill_To_Address_ID = m_Bill_To_Address_ID
			m_OldShip_To_Name_TX = m_Ship_To_Name_TX
			m_OldShip_To_Address_ID = m_Ship_To_Address_ID
			m_OldStatus = m_Status
			m_OldShip_To_Address_TX = m_Ship_To_Address_TX
			m_OldShip_To_City_TX = m_Ship_To_City_TX
			m_OldShip_To_State_TX = m_Ship_To_State_TX
			m_OldShip_To_Zip_TX = m_Ship_To_Zip_TX
			m_OldShip_To_Country_TX = m_Ship_To_Country_TX
			m_OldBill_To_Address_TX = m_Bill_To_Address_TX
			m_OldBill_To_City_TX = m_Bill_To_City_TX
			m_OldBill_To_State_TX = m_Bill_To_State_TX
			m_OldBill_To_Zip_TX = m_Bill_To_Zip_TX
			m_OldBill_To_Country_TX = m_Bill_To_Country_TX
			m_OldFullName = m_FullName
			m_OldSale_ID = m_Sale_ID
			m_OldSale_Sale_ID = m_Sale_Sale_ID
			m_Oldinvoice_total_nr = m_invoice_total_nr
			m_OldPayments_NR = m_Payments_NR
		End If

		' m_Editing is set after the copy and on every call, and that is what makes repeated calls
		' keep the first snapshot.
		m_Editing = True
	End Sub

	''' <summary>
	''' Undoes an edit session and, for a row still flagged as new, takes it out of its list. Column
	''' values are restored only when BeginEdit has run first; otherwise they are left as they are.
	''' </summary>
	Public Overrides Sub CancelEdit()
		If m_Editing Then
			' The restores write straight to the fields and bypass the setters, so no
			' NotifyPropertyChanged is raised for the reverted columns and any listener holding
			' copies has to read them again. ApplyAmount and Selected are not reverted.
			m_Pymt_ID = m_OldPymt_ID
			m_Cust_ID = m_OldCust_ID
			m_Invoice_ID = m_OldInvoice_ID
			m_Ref_Invoice_Sts_CD = m_OldRef_Invoice_Sts_CD
			m_Ref_Ship_CD = m_OldRef_Ship_CD
			m_Ref_Terms_ID = m_OldRef_Terms_ID
			m_Terms_Name_TX = m_OldTerms_Name_TX
			m_Cust_PO_TX = m_OldCust_PO_TX
			m_Store_ID = m_OldStore_ID
			m_InvoiceNo_TX = m_OldInvoiceNo_TX
			m_Invoice_DT = m_OldInvoice_DT
			m_Ship_DT = m_OldShip_DT
			m_Due_DT = m_OldDue_DT
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Bill_To_Name_TX = m_OldBill_To_Name_TX
			m_Bill_To_Address_ID = m_OldBill_To_Address_ID
			m_Ship_To_Name_TX = m_OldShip_To_Name_TX
			m_Ship_To_Address_ID = m_OldShip_To_Address_ID
			m_Status = m_OldStatus
			m_Ship_To_Address_TX = m_OldShip_To_Address_TX
			m_Ship_To_City_TX = m_OldShip_To_City_TX
			m_Ship_To_State_TX = m_OldShip_To_State_TX
			m_Ship_To_Zip_TX = m_OldShip_To_Zip_TX
			m_Ship_To_Country_TX = m_OldShip_To_Country_TX
			m_Bill_To_Address_TX = m_OldBill_To_Address_TX
			m_Bill_To_City_TX = m_OldBill_To_City_TX
			m_Bill_To_State_TX = m_OldBill_To_State_TX
			m_Bill_To_Zip_TX = m_OldBill_To_Zip_TX
			m_Bill_To_Country_TX = m_OldBill_To_Country_TX
			m_FullName = m_OldFullName
			m_Sale_ID = m_OldSale_ID
			m_Sale_Sale_ID = m_OldSale_Sale_ID
			m_invoice_total_nr = m_Oldinvoice_total_nr
			m_Payments_NR = m_OldPayments_NR
		End If

		' This check sits outside the m_Editing guard, so a row flagged as new is removed from
		' ParentList on any CancelEdit, whether or not BeginEdit was called. Not m_ParentList Is
		' Nothing reads as Not (m_ParentList Is Nothing), so the removal needs both conditions to
		' hold.
		If m_NewObject And Not m_ParentList Is Nothing Then
			m_ParentList.Remove(Me)
		End If

		' Closing the session here lets the next BeginEdit take a fresh snapshot.
		m_Editing = False
	End Sub


	 ''' <summary>
	 ''' DtoGUID carries this object's identity across the dto round trip. LoadDataFromDto copies it
	 ''' in from the dto, GetDto copies it out, and GetClone gives the copy a new Guid so that
	 ''' source and clone never share one. Its setter raises no change notification, and it is not
	 ''' part of the Org or Old snapshots.
	 ''' </summary>
	 Private m_DtoGUID As Guid
	 Public Property DtoGUID() As Guid
		  Get
				Return m_DtoGUID
		  End Get
		  Set(ByVal Value As Guid)
				m_DtoGUID = Value
		  End Set
	 End Property

	 ''' <summary>
	 ''' m_Dto holds the dto most recently passed to LoadDataFromDto or built by GetDto. GetDto
	 ''' replaces it with a new instance on every call, so a reference taken earlier is not updated
	 ''' by later calls.
	 ''' </summary>
	 Private m_Dto As PosCommon.dtoV_UnpaidInvoice
	Private m_Pymt_ID As Decimal?
    ''' <summary>
    ''' Every Decimal? and Date? property below follows this pattern. The getter returns Nothing
    ''' when the field is empty and otherwise the stored value, which amounts to returning the field
    ''' as is. The setter stores and notifies in exactly three cases: empty to value, value to
    ''' empty, and one value to a different value. Assigning Nothing over Nothing, or a value equal
    ''' to the current one, does nothing.
    ''' </summary>
    Public Property Pymt_ID() As Decimal?
        Get
            If Not m_Pymt_ID.HasValue = True Then
                Return Nothing
            Else
                Return m_Pymt_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' And evaluates both operands, which does no harm here because HasValue cannot throw.
            If value.HasValue = True And m_Pymt_ID.HasValue = False Then
                m_Pymt_ID = value
                NotifyPropertyChanged("Pymt_ID")
            ElseIf m_Pymt_ID.HasValue = True And value.HasValue = False Then
                m_Pymt_ID = value
                NotifyPropertyChanged("Pymt_ID")
            ElseIf value.HasValue = True AndAlso m_Pymt_ID.HasValue = True AndAlso Not value.Equals(m_Pymt_ID) Then
                m_Pymt_ID = value
                NotifyPropertyChanged("Pymt_ID")
            End If
        End Set
    End Property

	Private m_Cust_ID As Decimal?
    Public Property Cust_ID() As Decimal?
        Get
            If Not m_Cust_ID.HasValue = True Then
                Return Nothing
            Else
                Return m_Cust_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True And m_Cust_ID.HasValue = False Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf m_Cust_ID.HasValue = True And value.HasValue = False Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf value.HasValue = True AndAlso m_Cust_ID.HasValue = True AndAlso Not value.Equals(m_Cust_ID) Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property

	Private m_Invoice_ID As Decimal?
    ''' <summary>
    ''' Invoice_ID is also the key that PkId returns, so changing it changes the object's identity
    ''' as PkId reports it.
    ''' </summary>
    Public Property Invoice_ID() As Decimal?
        Get
            If Not m_Invoice_ID.HasValue = True Then
                Return Nothing
            Else
                Return m_Invoice_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True And m_Invoice_ID.HasValue = False Then
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf m_Invoice_ID.HasValue = True And value.HasValue = False Then
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf value.HasValue = True AndAlso m_Invoice_ID.HasValue = True AndAlso Not value.Equals(m_Invoice_ID) Then
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            End If
        End Set
    End Property

	Private m_Ref_Invoice_Sts_CD As String
	''' <summary>
	''' Every String property below follows this pattern and uses String.IsNullOrEmpty, so Nothing
	''' and an empty string are treated as the same empty state. Moving between Nothing and an empty
	''' string therefore neither stores nor notifies, and a field holding Nothing stays Nothing when
	''' an empty string is assigned. A non-empty value over an empty one, an empty value over a
	''' non-empty one, or a different non-empty value each store and notify.
	''' </summary>
	Public Property Ref_Invoice_Sts_CD() As String
		Get
			Return m_Ref_Invoice_Sts_CD
		End Get
		Set(ByVal value As String)
			' Not String.IsNullOrEmpty(value) = True parses as Not (String.IsNullOrEmpty(value) =
			' True), because = binds tighter than Not, so the condition just means the new value
			' is non-empty.
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD) = True Then
				m_Ref_Invoice_Sts_CD = value
				NotifyPropertyChanged("Ref_Invoice_Sts_CD")
			ElseIf String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD) = False And String.IsNullOrEmpty(value) = True Then
				m_Ref_Invoice_Sts_CD = value
				NotifyPropertyChanged("Ref_Invoice_Sts_CD")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD) AndAlso Not value.Equals(m_Ref_Invoice_Sts_CD) Then
				m_Ref_Invoice_Sts_CD = value
				NotifyPropertyChanged("Ref_Invoice_Sts_CD")
			End If
		End Set
	End Property

	Private m_Ref_Ship_CD As String
	Public Property Ref_Ship_CD() As String
		Get
			Return m_Ref_Ship_CD
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Ref_Ship_CD) = True Then
				m_Ref_Ship_CD = value
				NotifyPropertyChanged("Ref_Ship_CD")
			ElseIf String.IsNullOrEmpty(m_Ref_Ship_CD) = False And String.IsNullOrEmpty(value) = True Then
				m_Ref_Ship_CD = value
				NotifyPropertyChanged("Ref_Ship_CD")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Ship_CD) AndAlso Not value.Equals(m_Ref_Ship_CD) Then
				m_Ref_Ship_CD = value
				NotifyPropertyChanged("Ref_Ship_CD")
			End If
		End Set
	End Property

	''' <summary>
	''' Ref_Terms_ID and Terms_Name_TX are independent fields, and setting one does not update the
	''' other.
	''' </summary>
	Private m_Ref_Terms_ID As Decimal?
    Public Property Ref_Terms_ID() As Decimal?
        Get
            If Not m_Ref_Terms_ID.HasValue = True Then
                Return Nothing
            Else
                Return m_Ref_Terms_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True And m_Ref_Terms_ID.HasValue = False Then
                m_Ref_Terms_ID = value
                NotifyPropertyChanged("Ref_Terms_ID")
            ElseIf m_Ref_Terms_ID.HasValue = True And value.HasValue = False Then
                m_Ref_Terms_ID = value
                NotifyPropertyChanged("Ref_Terms_ID")
            ElseIf value.HasValue = True AndAlso m_Ref_Terms_ID.HasValue = True AndAlso Not value.Equals(m_Ref_Terms_ID) Then
                m_Ref_Terms_ID = value
                NotifyPropertyChanged("Ref_Terms_ID")
            End If
        End Set
    End Property

	Private m_Terms_Name_TX As String
	Public Property Terms_Name_TX() As String
		Get
			Return m_Terms_Name_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Terms_Name_TX) = True Then
				m_Terms_Name_TX = value
				NotifyPropertyChanged("Terms_Name_TX")
			ElseIf String.IsNullOrEmpty(m_Terms_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_Terms_Name_TX = value
				NotifyPropertyChanged("Terms_Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Terms_Name_TX) AndAlso Not value.Equals(m_Terms_Name_TX) Then
				m_Terms_Name_TX = value
				NotifyPropertyChanged("Terms_Name_TX")
			End If
		End Set
	End Property

	Private m_Cust_PO_TX As String
	Public Property Cust_PO_TX() As String
		Get
			Return m_Cust_PO_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Cust_PO_TX) = True Then
				m_Cust_PO_TX = value
				NotifyPropertyChanged("Cust_PO_TX")
			ElseIf String.IsNullOrEmpty(m_Cust_PO_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_Cust_PO_TX = value
				NotifyPropertyChanged("Cust_PO_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Cust_PO_TX) AndAlso Not value.Equals(m_Cust_PO_TX) Then
				m_Cust_PO_TX = value
				NotifyPropertyChanged("Cust_PO_TX")
			End If
		End Set
	End Property

	Private m_Store_ID As Decimal?
    Public Property Store_ID() As Decimal?
        Get
            If Not m_Store_ID.HasValue = True Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True And m_Store_ID.HasValue = False Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue = True And value.HasValue = False Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue = True AndAlso m_Store_ID.HasValue = True AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

	Private m_InvoiceNo_TX As String
	Public Property InvoiceNo_TX() As String
		Get
			Return m_InvoiceNo_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_InvoiceNo_TX) = True Then
				m_InvoiceNo_TX = value
				NotifyPropertyChanged("InvoiceNo_TX")
			ElseIf String.IsNullOrEmpty(m_InvoiceNo_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_InvoiceNo_TX = value
				NotifyPropertyChanged("InvoiceNo_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_InvoiceNo_TX) AndAlso Not value.Equals(m_InvoiceNo_TX) Then
				m_InvoiceNo_TX = value
				NotifyPropertyChanged("InvoiceNo_TX")
			End If
		End Set
	End Property

	Private m_Invoice_DT As Date?
    ''' <summary>
    ''' The Date? columns use the same three-case rule. Two dates compare equal when they hold the
    ''' same ticks, so assigning a date equal to the stored one raises nothing.
    ''' </summary>
    Public Property Invoice_DT() As Date?
        Get
            If Not m_Invoice_DT.HasValue = True Then
                Return Nothing
            Else
                Return m_Invoice_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue = True And m_Invoice_DT.HasValue = False Then
                m_Invoice_DT = value
                NotifyPropertyChanged("Invoice_DT")
            ElseIf m_Invoice_DT.HasValue = True And value.HasValue = False Then
                m_Invoice_DT = value
                NotifyPropertyChanged("Invoice_DT")
            ElseIf value.HasValue = True AndAlso m_Invoice_DT.HasValue = True AndAlso Not value.Equals(m_Invoice_DT) Then
                m_Invoice_DT = value
                NotifyPropertyChanged("Invoice_DT")
            End If
        End Set
    End Property

	Private m_Ship_DT As Date?
    Public Property Ship_DT() As Date?
        Get
            If Not m_Ship_DT.HasValue = True Then
                Return Nothing
            Else
                Return m_Ship_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue = True And m_Ship_DT.HasValue = False Then
                m_Ship_DT = value
                NotifyPropertyChanged("Ship_DT")
            ElseIf m_Ship_DT.HasValue = True And value.HasValue = False Then
                m_Ship_DT = value
                NotifyPropertyChanged("Ship_DT")
            ElseIf value.HasValue = True AndAlso m_Ship_DT.HasValue = True AndAlso Not value.Equals(m_Ship_DT) Then
                m_Ship_DT = value
                NotifyPropertyChanged("Ship_DT")
            End If
        End Set
    End Property

	Private m_Due_DT As Date?
    Public Property Due_DT() As Date?
        Get
            If Not m_Due_DT.HasValue = True Then
                Return Nothing
            Else
                Return m_Due_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue = True And m_Due_DT.HasValue = False Then
                m_Due_DT = value
                NotifyPropertyChanged("Due_DT")
            ElseIf m_Due_DT.HasValue = True And value.HasValue = False Then
                m_Due_DT = value
                NotifyPropertyChanged("Due_DT")
            ElseIf value.HasValue = True AndAlso m_Due_DT.HasValue = True AndAlso Not value.Equals(m_Due_DT) Then
                m_Due_DT = value
                NotifyPropertyChanged("Due_DT")
            End If
        End Set
    End Property

	''' <summary>
	''' Creat_DT, Creat_BY, Mod_DT and Mod_BY are stored exactly as given. Nothing in this class
	''' stamps them on change, on AcceptChanges or when building a dto.
	''' </summary>
	Private m_Creat_DT As Date?
    Public Property Creat_DT() As Date?
        Get
            If Not m_Creat_DT.HasValue = True Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue = True And m_Creat_DT.HasValue = False Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue = True And value.HasValue = False Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue = True AndAlso m_Creat_DT.HasValue = True AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

	Private m_Creat_BY As String
	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Creat_BY) = True Then
				m_Creat_BY = value
				NotifyPropertyChanged("Creat_BY")
			ElseIf String.IsNullOrEmpty(m_Creat_BY) = False And String.IsNullOrEmpty(value) = True Then
				m_Creat_BY = value
				NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
				m_Creat_BY = value
				NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property

	Private m_Mod_DT As Date?
    Public Property Mod_DT() As Date?
        Get
            If Not m_Mod_DT.HasValue = True Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue = True And m_Mod_DT.HasValue = False Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue = True And value.HasValue = False Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue = True AndAlso m_Mod_DT.HasValue = True AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

	Private m_Mod_BY As String
	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Mod_BY) = True Then
				m_Mod_BY = value
				NotifyPropertyChanged("Mod_BY")
			ElseIf String.IsNullOrEmpty(m_Mod_BY) = False And String.IsNullOrEmpty(value) = True Then
				m_Mod_BY = value
				NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
				m_Mod_BY = value
				NotifyPropertyChanged("Mod_BY")
			End If
		End Set
	End Property

	Private m_Activ_YN As String
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Activ_YN) = True Then
				m_Activ_YN = value
				NotifyPropertyChanged("Activ_YN")
			ElseIf String.IsNullOrEmpty(m_Activ_YN) = False And String.IsNullOrEmpty(value) = True Then
				m_Activ_YN = value
				NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
				m_Activ_YN = value
				NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property

	Private m_Bill_To_Name_TX As String
	Public Property Bill_To_Name_TX() As String
		Get
			Return m_Bill_To_Name_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Bill_To_Name_TX) = True Then
				m_Bill_To_Name_TX = value
				NotifyPropertyChanged("Bill_To_Name_TX")
			ElseIf String.IsNullOrEmpty(m_Bill_To_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_Bill_To_Name_TX = value
				NotifyPropertyChanged("Bill_To_Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Bill_To_Name_TX) AndAlso Not value.Equals(m_Bill_To_Name_TX) Then
				m_Bill_To_Name_TX = value
				NotifyPropertyChanged("Bill_To_Name_TX")
			End If
		End Set
	End Property

	Private m_Bill_To_Address_ID As Decimal?
    Public Property Bill_To_Address_ID() As Decimal?
        Get
            If Not m_Bill_To_Address_ID.HasValue = True Then
                Return Nothing
            Else
                Return m_Bill_To_Address_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True And m_Bill_To_Address_ID.HasValue = False Then
                m_Bill_To_Address_ID = value
                NotifyPropertyChanged("Bill_To_Address_ID")
            ElseIf m_Bill_To_Address_ID.HasValue = True And value.HasValue = False Then
                m_Bill_To_Address_ID = value
                NotifyPropertyChanged("Bill_To_Address_ID")
            ElseIf value.HasValue = True AndAlso m_Bill_To_Address_ID.HasValue = True AndAlso Not value.Equals(m_Bill_To_Address_ID) Then
                m_Bill_To_Address_ID = value
                NotifyPropertyChanged("Bill_To_Address_ID")
            End If
        End Set
    End Property

	Private m_Ship_To_Name_TX As String
	Public Property Ship_To_Name_TX() As String
		Get
			Return m_Ship_To_Name_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Ship_To_Name_TX) = True Then
				m_Ship_To_Name_TX = value
				NotifyPropertyChanged("Ship_To_Name_TX")
			ElseIf String.IsNullOrEmpty(m_Ship_To_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_Ship_To_Name_TX = value
				NotifyPropertyChanged("Ship_To_Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Name_TX) AndAlso Not value.Equals(m_Ship_To_Name_TX) Then
				m_Ship_To_Name_TX = value
				NotifyPropertyChanged("Ship_To_Name_TX")
			End If
		End Set
	End Property

	Private m_Ship_To_Address_ID As Decimal?
    Public Property Ship_To_Address_ID() As Decimal?
        Get
            If Not m_Ship_To_Address_ID.HasValue = True Then
                Return Nothing
            Else
                Return m_Ship_To_Address_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True And m_Ship_To_Address_ID.HasValue = False Then
                m_Ship_To_Address_ID = value
                NotifyPropertyChanged("Ship_To_Address_ID")
            ElseIf m_Ship_To_Address_ID.HasValue = True And value.HasValue = False Then
                m_Ship_To_Address_ID = value
                NotifyPropertyChanged("Ship_To_Address_ID")
            ElseIf value.HasValue = True AndAlso m_Ship_To_Address_ID.HasValue = True AndAlso Not value.Equals(m_Ship_To_Address_ID) Then
                m_Ship_To_Address_ID = value
                NotifyPropertyChanged("Ship_To_Address_ID")
            End If
        End Set
    End Property

	Private m_Status As String
	''' <summary>
	''' Status and Ref_Invoice_Sts_CD are separate columns with no link between them in this class,
	''' so changing one leaves the other as it was.
	''' </summary>
	Public Property Status() As String
		Get
			Return m_Status
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Status) = True Then
				m_Status = value
				NotifyPropertyChanged("Status")
			ElseIf String.IsNullOrEmpty(m_Status) = False And String.IsNullOrEmpty(value) = True Then
				m_Status = value
				NotifyPropertyChanged("Status")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Status) AndAlso Not value.Equals(m_Status) Then
				m_Status = value
				NotifyPropertyChanged("Status")
			End If
		End Set
	End Property

	''' <summary>
	''' The Ship_To and Bill_To text columns are stored separately from each other and from
	''' Ship_To_Address_ID and Bill_To_Address_ID. Nothing here fills one from another.
	''' </summary>
	Private m_Ship_To_Address_TX As String
	Public Property Ship_To_Address_TX() As String
		Get
			Return m_Ship_To_Address_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Ship_To_Address_TX) = True Then
				m_Ship_To_Address_TX = value
				NotifyPropertyChanged("Ship_To_Address_TX")
			ElseIf String.IsNullOrEmpty(m_Ship_To_Address_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_Ship_To_Address_TX = value
				NotifyPropertyChanged("Ship_To_Address_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Address_TX) AndAlso Not value.Equals(m_Ship_To_Address_TX) Then
				m_Ship_To_Address_TX = value
				NotifyPropertyChanged("Ship_To_Address_TX")
			End If
		End Set
	End Property

	Private m_Ship_To_City_TX As String
	Public Property Ship_To_City_TX() As String
		Get
			Return m_Ship_To_City_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Ship_To_City_TX) = True Then
				m_Ship_To_City_TX = value
				NotifyPropertyChanged("Ship_To_City_TX")
			ElseIf String.IsNullOrEmpty(m_Ship_To_City_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_Ship_To_City_TX = value
				NotifyPropertyChanged("Ship_To_City_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_City_TX) AndAlso Not value.Equals(m_Ship_To_City_TX) Then
				m_Ship_To_City_TX = value
				NotifyPropertyChanged("Ship_To_City_TX")
			End If
		End Set
	End Property

	Private m_Ship_To_State_TX As String
	Public Property Ship_To_State_TX() As String
		Get
			Return m_Ship_To_State_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Ship_To_State_TX) = True Then
				m_Ship_To_State_TX = value
				NotifyPropertyChanged("Ship_To_State_TX")
			ElseIf String.IsNullOrEmpty(m_Ship_To_State_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_Ship_To_State_TX = value
				NotifyPropertyChanged("Ship_To_State_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_State_TX) AndAlso Not value.Equals(m_Ship_To_State_TX) Then
				m_Ship_To_State_TX = value
				NotifyPropertyChanged("Ship_To_State_TX")
			End If
		End Set
	End Property

	Private m_Ship_To_Zip_TX As String
	Public Property Ship_To_Zip_TX() As String
		Get
			Return m_Ship_To_Zip_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Ship_To_Zip_TX) = True Then
				m_Ship_To_Zip_TX = value
				NotifyPropertyChanged("Ship_To_Zip_TX")
			ElseIf String.IsNullOrEmpty(m_Ship_To_Zip_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_Ship_To_Zip_TX = value
				NotifyPropertyChanged("Ship_To_Zip_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Zip_TX) AndAlso Not value.Equals(m_Ship_To_Zip_TX) Then
				m_Ship_To_Zip_TX = value
				NotifyPropertyChanged("Ship_To_Zip_TX")
			End If
		End Set
	End Property

	Private m_Ship_To_Country_TX As String
	Public Property Ship_To_Country_TX() As String
		Get
			Return m_Ship_To_Country_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Ship_To_Country_TX) = True Then
				m_Ship_To_Country_TX = value
				NotifyPropertyChanged("Ship_To_Country_TX")
			ElseIf String.IsNullOrEmpty(m_Ship_To_Country_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_Ship_To_Country_TX = value
				NotifyPropertyChanged("Ship_To_Country_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Country_TX) AndAlso Not value.Equals(m_Ship_To_Country_TX) Then
				m_Ship_To_Country_TX = value
				NotifyPropertyChanged("Ship_To_Country_TX")
			End If
		End Set
	End Property

	Private m_Bill_To_Address_TX As String
	Public Property Bill_To_Address_TX() As String
		Get
			Return m_Bill_To_Address_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Bill_To_Address_TX) = True Then
				m_Bill_To_Address_TX = value
				NotifyPropertyChanged("Bill_To_Address_TX")
			ElseIf String.IsNullOrEmpty(m_Bill_To_Address_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_Bill_To_Address_TX = value
				NotifyPropertyChanged("Bill_To_Address_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Bill_To_Address_TX) AndAlso Not value.Equals(m_Bill_To_Address_TX) Then
				m_Bill_To_Address_TX = value
				NotifyPropertyChanged("Bill_To_Address_TX")
			End If
		End Set
	End Property

	Private m_Bill_To_City_TX As String
	Public Property Bill_To_City_TX() As String
		Get
			Return m_Bill_To_City_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Bill_To_City_TX) = True Then
				m_Bill_To_City_TX = value
				NotifyPropertyChanged("Bill_To_City_TX")
			ElseIf String.IsNullOrEmpty(m_Bill_To_City_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_Bill_To_City_TX = value
				NotifyPropertyChanged("Bill_To_City_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Bill_To_City_TX) AndAlso Not value.Equals(m_Bill_To_City_TX) Then
				m_Bill_To_City_TX = value
				NotifyPropertyChanged("Bill_To_City_TX")
			End If
		End Set
	End Property

	Private m_Bill_To_State_TX As String
	Public Property Bill_To_State_TX() As String
		Get
			Return m_Bill_To_State_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Bill_To_State_TX) = True Then
				m_Bill_To_State_TX = value
				NotifyPropertyChanged("Bill_To_State_TX")
			ElseIf String.IsNullOrEmpty(m_Bill_To_State_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_Bill_To_State_TX = value
				NotifyPropertyChanged("Bill_To_State_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Bill_To_State_TX) AndAlso Not value.Equals(m_Bill_To_State_TX) Then
				m_Bill_To_State_TX = value
				NotifyPropertyChanged("Bill_To_State_TX")
			End If
		End Set
	End Property

	Private m_Bill_To_Zip_TX As String
	Public Property Bill_To_Zip_TX() As String
		Get
			Return m_Bill_To_Zip_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Bill_To_Zip_TX) = True Then
				m_Bill_To_Zip_TX = value
				NotifyPropertyChanged("Bill_To_Zip_TX")
			ElseIf String.IsNullOrEmpty(m_Bill_To_Zip_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_Bill_To_Zip_TX = value
				NotifyPropertyChanged("Bill_To_Zip_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Bill_To_Zip_TX) AndAlso Not value.Equals(m_Bill_To_Zip_TX) Then
				m_Bill_To_Zip_TX = value
				NotifyPropertyChanged("Bill_To_Zip_TX")
			End If
		End Set
	End Property

	Private m_Bill_To_Country_TX As String
	Public Property Bill_To_Country_TX() As String
		Get
			Return m_Bill_To_Country_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_Bill_To_Country_TX) = True Then
				m_Bill_To_Country_TX = value
				NotifyPropertyChanged("Bill_To_Country_TX")
			ElseIf String.IsNullOrEmpty(m_Bill_To_Country_TX) = False And String.IsNullOrEmpty(value) = True Then
				m_Bill_To_Country_TX = value
				NotifyPropertyChanged("Bill_To_Country_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Bill_To_Country_TX) AndAlso Not value.Equals(m_Bill_To_Country_TX) Then
				m_Bill_To_Country_TX = value
				NotifyPropertyChanged("Bill_To_Country_TX")
			End If
		End Set
	End Property

	Private m_FullName As String
	Public Property FullName() As String
		Get
			Return m_FullName
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) = True And String.IsNullOrEmpty(m_FullName) = True Then
				m_FullName = value
				NotifyPropertyChanged("FullName")
			ElseIf String.IsNullOrEmpty(m_FullName) = False And String.IsNullOrEmpty(value) = True Then
				m_FullName = value
				NotifyPropertyChanged("FullName")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_FullName) AndAlso Not value.Equals(m_FullName) Then
				m_FullName = value
				NotifyPropertyChanged("FullName")
			End If
		End Set
	End Property

	Private m_Sale_ID As Decimal?
    Public Property Sale_ID() As Decimal?
        Get
            If Not m_Sale_ID.HasValue = True Then
                Return Nothing
            Else
                Return m_Sale_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True And m_Sale_ID.HasValue = False Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf m_Sale_ID.HasValue = True And value.HasValue = False Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf value.HasValue = True AndAlso m_Sale_ID.HasValue = True AndAlso Not value.Equals(m_Sale_ID) Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            End If
        End Set
    End Property

	Private m_Sale_Sale_ID As Decimal?
    Public Property Sale_Sale_ID() As Decimal?
        Get
            If Not m_Sale_Sale_ID.HasValue = True Then
                Return Nothing
            Else
                Return m_Sale_Sale_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True And m_Sale_Sale_ID.HasValue = False Then
                m_Sale_Sale_ID = value
                NotifyPropertyChanged("Sale_Sale_ID")
            ElseIf m_Sale_Sale_ID.HasValue = True And value.HasValue = False Then
                m_Sale_Sale_ID = value
                NotifyPropertyChanged("Sale_Sale_ID")
            ElseIf value.HasValue = True AndAlso m_Sale_Sale_ID.HasValue = True AndAlso Not value.Equals(m_Sale_Sale_ID) Then
                m_Sale_Sale_ID = value
                NotifyPropertyChanged("Sale_Sale_ID")
            End If
        End Set
    End Property

	Private m_invoice_total_nr As Decimal?
    ''' <summary>
    ''' This setter's notifications name invoice_total_nr only. InvoiceBalance depends on this value
    ''' but gets no notification of its own, so a view showing the balance has to refresh on this
    ''' name. Setting the value to Nothing makes the next InvoiceBalance read throw.
    ''' </summary>
    Public Property invoice_total_nr() As Decimal?
        Get
            If Not m_invoice_total_nr.HasValue = True Then
                Return Nothing
            Else
                Return m_invoice_total_nr.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True And m_invoice_total_nr.HasValue = False Then
                m_invoice_total_nr = value
                NotifyPropertyChanged("invoice_total_nr")
            ElseIf m_invoice_total_nr.HasValue = True And value.HasValue = False Then
                m_invoice_total_nr = value
                NotifyPropertyChanged("invoice_total_nr")
            ElseIf value.HasValue = True AndAlso m_invoice_total_nr.HasValue = True AndAlso Not value.Equals(m_invoice_total_nr) Then
                m_invoice_total_nr = value
                NotifyPropertyChanged("invoice_total_nr")
            End If
        End Set
    End Property

	''' <summary>
	''' This is one input of InvoiceBalance. While this is Nothing, the balance treats it as zero.
	''' </summary>
	Private m_Payments_NR As Decimal?
    ''' <summary>
    ''' A change here raises only a Payments_NR notification, and nothing announces that
    ''' InvoiceBalance has moved with it.
    ''' </summary>
    Public Property Payments_NR() As Decimal?
        Get
            If Not m_Payments_NR.HasValue = True Then
                Return Nothing
            Else
                Return m_Payments_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True And m_Payments_NR.HasValue = False Then
                m_Payments_NR = value
                NotifyPropertyChanged("Payments_NR")
            ElseIf m_Payments_NR.HasValue = True And value.HasValue = False Then
                m_Payments_NR = value
                NotifyPropertyChanged("Payments_NR")
            ElseIf value.HasValue = True AndAlso m_Payments_NR.HasValue = True AndAlso Not value.Equals(m_Payments_NR) Then
                m_Payments_NR = value
                NotifyPropertyChanged("Payments_NR")
            End If
        End Set
    End Property

	''' <summary>
	''' The Org fields and their OriginalX properties hold the column values as of the last
	''' AcceptChanges. They are read-only from outside and are written only by AcceptChanges, so
	''' they stay Nothing until the first accept. A row built with the field-by-field constructor
	''' has no Original values until AcceptChanges is called.
	''' </summary>
	Private m_OrgPymt_ID As Decimal?
    Public ReadOnly Property OriginalPymt_ID() As Decimal?
        Get
            Return m_OrgPymt_ID
        End Get
    End Property

	Private m_OrgCust_ID As Decimal?
    Public ReadOnly Property OriginalCust_ID() As Decimal?
        Get
            Return m_OrgCust_ID
        End Get
    End Property

	Private m_OrgInvoice_ID As Decimal?
    Public ReadOnly Property OriginalInvoice_ID() As Decimal?
        Get
            Return m_OrgInvoice_ID
        End Get
    End Property

	Private m_OrgRef_Invoice_Sts_CD As String
	Public ReadOnly Property OriginalRef_Invoice_Sts_CD() As String
		Get
			Return m_OrgRef_Invoice_Sts_CD
		End Get
	End Property

	Private m_OrgRef_Ship_CD As String
	Public ReadOnly Property OriginalRef_Ship_CD() As String
		Get
			Return m_OrgRef_Ship_CD
		End Get
	End Property

	Private m_OrgRef_Terms_ID As Decimal?
    Public ReadOnly Property OriginalRef_Terms_ID() As Decimal?
        Get
            Return m_OrgRef_Terms_ID
        End Get
    End Property

	Private m_OrgTerms_Name_TX As String
	Public ReadOnly Property OriginalTerms_Name_TX() As String
		Get
			Return m_OrgTerms_Name_TX
		End Get
	End Property

	Private m_OrgCust_PO_TX As String
	Public ReadOnly Property OriginalCust_PO_TX() As String
		Get
			Return m_OrgCust_PO_TX
		End Get
	End Property

	Private m_OrgStore_ID As Decimal?
    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property

	Private m_OrgInvoiceNo_TX As String
	Public ReadOnly Property OriginalInvoiceNo_TX() As String
		Get
			Return m_OrgInvoiceNo_TX
		End Get
	End Property

	Private m_OrgInvoice_DT As Date?
    Public ReadOnly Property OriginalInvoice_DT() As Date?
        Get
            Return m_OrgInvoice_DT
        End Get
    End Property

	Private m_OrgShip_DT As Date?
    Public ReadOnly Property OriginalShip_DT() As Date?
        Get
            Return m_OrgShip_DT
        End Get
    End Property

	Private m_OrgDue_DT As Date?
    Public ReadOnly Property OriginalDue_DT() As Date?
        Get
            Return m_OrgDue_DT
        End Get
    End Property

	Private m_OrgCreat_DT As Date?
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

	Private m_OrgCreat_BY As String
	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property

	Private m_OrgMod_DT As Date?
    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property

	Private m_OrgMod_BY As String
	Public ReadOnly Property OriginalMod_BY() As String
		Get
			Return m_OrgMod_BY
		End Get
	End Property

	Private m_OrgActiv_YN As String
	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			Return m_OrgActiv_YN
		End Get
	End Property

	Private m_OrgBill_To_Name_TX As String
	Public ReadOnly Property OriginalBill_To_Name_TX() As String
		Get
			Return m_OrgBill_To_Name_TX
		End Get
	End Property

	Private m_OrgBill_To_Address_ID As Decimal?
    Public ReadOnly Property OriginalBill_To_Address_ID() As Decimal?
        Get
            Return m_OrgBill_To_Address_ID
        End Get
    End Property

	Private m_OrgShip_To_Name_TX As String
	Public ReadOnly Property OriginalShip_To_Name_TX() As String
		Get
			Return m_OrgShip_To_Name_TX
		End Get
	End Property

	Private m_OrgShip_To_Address_ID As Decimal?
    Public ReadOnly Property OriginalShip_To_Address_ID() As Decimal?
        Get
            Return m_OrgShip_To_Address_ID
        End Get
    End Property

	Private m_OrgStatus As String
	Public ReadOnly Property OriginalStatus() As String
		Get
			Return m_OrgStatus
		End Get
	End Property

	Private m_OrgShip_To_Address_TX As String
	Public ReadOnly Property OriginalShip_To_Address_TX() As String
		Get
			Return m_OrgShip_To_Address_TX
		End Get
	End Property

	Private m_OrgShip_To_City_TX As String
	Public ReadOnly Property OriginalShip_To_City_TX() As String
		Get
			Return m_OrgShip_To_City_TX
		End Get
	End Property

	Private m_OrgShip_To_State_TX As String
	Public ReadOnly Property OriginalShip_To_State_TX() As String
		Get
			Return m_OrgShip_To_State_TX
		End Get
	End Property

	Private m_OrgShip_To_Zip_TX As String
	Public ReadOnly Property OriginalShip_To_Zip_TX() As String
		Get
			Return m_OrgShip_To_Zip_TX
		End Get
	End Property

	Private m_OrgShip_To_Country_TX As String
	Public ReadOnly Property OriginalShip_To_Country_TX() As String
		Get
			Return m_OrgShip_To_Country_TX
		End Get
	End Property

	Private m_OrgBill_To_Address_TX As String
	Public ReadOnly Property OriginalBill_To_Address_TX() As String
		Get
			Return m_OrgBill_To_Address_TX
		End Get
	End Property

	Private m_OrgBill_To_City_TX As String
	Public ReadOnly Property OriginalBill_To_City_TX() As String
		Get
			Return m_OrgBill_To_City_TX
		End Get
	End Property

	Private m_OrgBill_To_State_TX As String
	Public ReadOnly Property OriginalBill_To_State_TX() As String
		Get
			Return m_OrgBill_To_State_TX
		End Get
	End Property

	Private m_OrgBill_To_Zip_TX As String
	Public ReadOnly Property OriginalBill_To_Zip_TX() As String
		Get
			Return m_OrgBill_To_Zip_TX
		End Get
	End Property

	Private m_OrgBill_To_Country_TX As String
	Public ReadOnly Property OriginalBill_To_Country_TX() As String
		Get
			Return m_OrgBill_To_Country_TX
		End Get
	End Property

	Private m_OrgFullName As String
	Public ReadOnly Property OriginalFullName() As String
		Get
			Return m_OrgFullName
		End Get
	End Property

	Private m_OrgSale_ID As Decimal?
    Public ReadOnly Property OriginalSale_ID() As Decimal?
        Get
            Return m_OrgSale_ID
        End Get
    End Property

	Private m_OrgSale_Sale_ID As Decimal?
    Public ReadOnly Property OriginalSale_Sale_ID() As Decimal?
        Get
            Return m_OrgSale_Sale_ID
        End Get
    End Property

	Private m_Orginvoice_total_nr As Decimal?
    Public ReadOnly Property Originalinvoice_total_nr() As Decimal?
        Get
            Return m_Orginvoice_total_nr
        End Get
    End Property

	Private m_OrgPayments_NR As Decimal?
    Public ReadOnly Property OriginalPayments_NR() As Decimal?
        Get
            Return m_OrgPayments_NR
        End Get
    End Property

	''' <summary>
	''' The Old fields are the BeginEdit snapshot: only BeginEdit writes them and only CancelEdit
	''' reads them. They have no properties, and AcceptChanges does not touch them, so they can
	''' still hold values from an earlier edit session until the next BeginEdit replaces them.
	''' </summary>
	Private m_OldPymt_ID As Decimal?
	Private m_OldCust_ID As Decimal?
	Private m_OldInvoice_ID As Decimal?
	Private m_OldRef_Invoice_Sts_CD As String
	Private m_OldRef_Ship_CD As String
	Private m_OldRef_Terms_ID As Decimal?
	Private m_OldTerms_Name_TX As String
	Private m_OldCust_PO_TX As String
	Private m_OldStore_ID As Decimal?
	Private m_OldInvoiceNo_TX As String
	Private m_OldInvoice_DT As Date?
	Private m_OldShip_DT As Date?
	Private m_OldDue_DT As Date?
	Private m_OldCreat_DT As Date?
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As Date?
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldBill_To_Name_TX As String
	Private m_OldBill_To_Address_ID As Decimal?
	Private m_OldShip_To_Name_TX As String
	Private m_OldShip_To_Address_ID As Decimal?
	Private m_OldStatus As String
	Private m_OldShip_To_Address_TX As String
	Private m_OldShip_To_City_TX As String
	Private m_OldShip_To_State_TX As String
	Private m_OldShip_To_Zip_TX As String
	Private m_OldShip_To_Country_TX As String
	Private m_OldBill_To_Address_TX As String
	Private m_OldBill_To_City_TX As String
	Private m_OldBill_To_State_TX As String
	Private m_OldBill_To_Zip_TX As String
	Private m_OldBill_To_Country_TX As String
	Private m_OldFullName As String
	Private m_OldSale_ID As Decimal?
	Private m_OldSale_Sale_ID As Decimal?
	Private m_Oldinvoice_total_nr As Decimal?
	Private m_OldPayments_NR As Decimal?

	''' <summary>
	''' PkId returns Invoice_ID boxed as Object, and the result is Nothing when Invoice_ID has no
	''' value, because boxing an empty Decimal? yields Nothing. Pymt_ID and Cust_ID play no part in
	''' the key, so two rows with the same Invoice_ID but different Pymt_ID values report the same
	''' PkId.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Me.Invoice_ID
		End Get
	End Property


	 ''' <summary>
	 ''' Loads and accepts in one step, the same as calling the two-argument overload with Accept
	 ''' set to True.
	 ''' </summary>
	 Public Sub LoadDataFromDto( _
			ByVal dto As PosCommon.dtoV_UnpaidInvoice)
		 Me.LoadDataFromDto(dto, True)
	 End Sub

	 ''' <summary>
	 ''' Copies every column from the dto into this object. dto must not be Nothing, since its
	 ''' DtoGUID is read at once and would throw NullReferenceException. The values go through the
	 ''' property setters, so their rules apply: a dto column equal to the current value is skipped,
	 ''' and an empty string arriving over Nothing leaves Nothing in place.
	 ''' </summary>
	 Public Sub LoadDataFromDto( _
			ByVal dto As PosCommon.dtoV_UnpaidInvoice, _
			ByVal Accept As Boolean)

		 ' The column writes are bracketed by StartDataLoad and EndDataLoad, and any new column
		 ' assignment belongs between these two calls.
		 MyBase.StartDataLoad()
		 m_Dto = dto
		 Me.DtoGUID = dto.DtoGUID
		 ' IsDeleted is taken from the dto too, so a row marked deleted in the dto arrives marked
		 ' deleted here.
		 Me.IsDeleted = dto.IsDeleted
		 Me.Pymt_ID = dto.Pymt_ID
		 Me.Cust_ID = dto.Cust_ID
		 Me.Invoice_ID = dto.Invoice_ID
		 Me.Ref_Invoice_Sts_CD = dto.Ref_Invoice_Sts_CD
		 Me.Ref_Ship_CD = dto.Ref_Ship_CD
		 Me.Ref_Terms_ID = dto.Ref_Terms_ID
		 Me.Terms_Name_TX = dto.Terms_Name_TX
		 Me.Cust_PO_TX = dto.Cust_PO_TX
		 Me.Store_ID = dto.Store_ID
		 Me.InvoiceNo_TX = dto.InvoiceNo_TX
		 Me.Invoice_DT = dto.Invoice_DT
		 Me.Ship_DT = dto.Ship_DT
		 Me.Due_DT = dto.Due_DT
		 Me.Creat_DT = dto.Creat_DT
		 Me.Creat_BY = dto.Creat_BY
		 Me.Mod_DT = dto.Mod_DT
		 Me.Mod_BY = dto.Mod_BY
		 Me.Activ_YN = dto.Activ_YN
		 Me.Bill_To_Name_TX = dto.Bill_To_Name_TX
		 Me.Bill_To_Address_ID = dto.Bill_To_Address_ID
		 Me.Ship_To_Name_TX = dto.Ship_To_Name_TX
		 Me.Ship_To_Address_ID = dto.Ship_To_Address_ID
		 Me.Status = dto.Status
		 Me.Ship_To_Address_TX = dto.Ship_To_Address_TX
		 Me.Ship_To_City_TX = dto.Ship_To_City_TX
		 Me.Ship_To_State_TX = dto.Ship_To_State_TX
		 Me.Ship_To_Zip_TX = dto.Ship_To_Zip_TX
		 Me.Ship_To_Country_TX = dto.Ship_To_Country_TX
		 Me.Bill_To_Address_TX = dto.Bill_To_Address_TX
		 Me.Bill_To_City_TX = dto.Bill_To_City_TX
		 Me.Bill_To_State_TX = dto.Bill_To_State_TX
		 Me.Bill_To_Zip_TX = dto.Bill_To_Zip_TX
		 Me.Bill_To_Country_TX = dto.Bill_To_Country_TX
		 Me.FullName = dto.FullName
		 Me.Sale_ID = dto.Sale_ID
		 Me.Sale_Sale_ID = dto.Sale_Sale_ID
		 Me.invoice_total_nr = dto.invoice_total_nr
		 Me.Payments_NR = dto.Payments_NR

		 MyBase.EndDataLoad()

		 ' AcceptChanges runs after EndDataLoad, so the Original values it captures are the ones
		 ' just loaded. With Accept False the Original values keep whatever they held before, and
		 ' the loaded values then differ from that older baseline wherever a column changed.
		 If Accept Then
			Me.AcceptChanges()
		 End If

		 ' Child dtos are loaded last, after the row itself has been loaded and, when requested,
		 ' accepted.
		 Me.LoadDataInChildDtos()
	 End Sub

	 ''' <summary>
	 ''' Builds a new dto from the current values. A new instance is created on every call and is
	 ''' also kept in m_Dto.
	 ''' </summary>
	 Public Function GetDto() As PosCommon.dtoV_UnpaidInvoice
		 m_Dto = New PosCommon.dtoV_UnpaidInvoice
		 m_Dto.DtoGUID = DtoGUID
		 m_Dto.IsDeleted = IsDeleted
		 ' IsInserted takes precedence over HasChanges. A row that is both inserted and changed
		 ' goes out with only IsInserted set to True, and HasChanges keeps whatever value a new
		 ' dto starts with. A row that is neither inserted nor changed gets neither flag set here.
		 If IsInserted Then
			 m_Dto.IsInserted = True
		 ElseIf HasChanges Then
			  m_Dto.HasChanges = True
		 End If
		 ' Values are read through the getters, which return the stored field values unchanged.
		 ' ApplyAmount, Selected and InvoiceBalance are not written to the dto.
		 m_Dto.Pymt_ID = Me.Pymt_ID
		 m_Dto.Cust_ID = Me.Cust_ID
		 m_Dto.Invoice_ID = Me.Invoice_ID
		 m_Dto.Ref_Invoice_Sts_CD = Me.Ref_Invoice_Sts_CD
		 m_Dto.Ref_Ship_CD = Me.Ref_Ship_CD
		 m_Dto.Ref_Terms_ID = Me.Ref_Terms_ID
		 m_Dto.Terms_Name_TX = Me.Terms_Name_TX
		 m_Dto.Cust_PO_TX = Me.Cust_PO_TX
		 m_Dto.Store_ID = Me.Store_ID
		 m_Dto.InvoiceNo_TX = Me.InvoiceNo_TX
		 m_Dto.Invoice_DT = Me.Invoice_DT
		 m_Dto.Ship_DT = Me.Ship_DT
		 m_Dto.Due_DT = Me.Due_DT
		 m_Dto.Creat_DT = Me.Creat_DT
		 m_Dto.Creat_BY = Me.Creat_BY
		 m_Dto.Mod_DT = Me.Mod_DT
		 m_Dto.Mod_BY = Me.Mod_BY
		 m_Dto.Activ_YN = Me.Activ_YN
		 m_Dto.Bill_To_Name_TX = Me.Bill_To_Name_TX
		 m_Dto.Bill_To_Address_ID = Me.Bill_To_Address_ID
		 m_Dto.Ship_To_Name_TX = Me.Ship_To_Name_TX
		 m_Dto.Ship_To_Address_ID = Me.Ship_To_Address_ID
		 m_Dto.Status = Me.Status
		 m_Dto.Ship_To_Address_TX = Me.Ship_To_Address_TX
		 m_Dto.Ship_To_City_TX = Me.Ship_To_City_TX
		 m_Dto.Ship_To_State_TX = Me.Ship_To_State_TX
		 m_Dto.Ship_To_Zip_TX = Me.Ship_To_Zip_TX
		 m_Dto.Ship_To_Country_TX = Me.Ship_To_Country_TX
		 m_Dto.Bill_To_Address_TX = Me.Bill_To_Address_TX
		 m_Dto.Bill_To_City_TX = Me.Bill_To_City_TX
		 m_Dto.Bill_To_State_TX = Me.Bill_To_State_TX
		 m_Dto.Bill_To_Zip_TX = Me.Bill_To_Zip_TX
		 m_Dto.Bill_To_Country_TX = Me.Bill_To_Country_TX
		 m_Dto.FullName = Me.FullName
		 m_Dto.Sale_ID = Me.Sale_ID
		 m_Dto.Sale_Sale_ID = Me.Sale_Sale_ID
		 m_Dto.invoice_total_nr = Me.invoice_total_nr
		 m_Dto.Payments_NR = Me.Payments_NR

		 ' GetChildDtos runs after every column is in m_Dto and before the dto is returned.
		 Me.GetChildDtos()

		 Return m_Dto
	 End Function

	 ''' <summary>
	 ''' Returns a new object with the same column values. It is built with the parameterless
	 ''' constructor and a With initializer, so LoadNew runs first and each value then goes through
	 ''' its setter, raising a notification on the new object wherever it differs from what LoadNew
	 ''' left. IsDeleted, ParentList, ApplyAmount, Selected and the Org and Old values are not
	 ''' copied, so the clone has no Original values until AcceptChanges is called on it.
	 ''' </summary>
	 Public Function GetClone() As V_UnpaidInvoice
		  ' Guid.NewGuid gives the clone its own identity, so GetDto on the source and on the
		  ' clone produces dtos with different DtoGUID values.
		  Return New V_UnpaidInvoice() With  _
		{	 _
		 .DtoGUID = Guid.NewGuid, _
		 .Pymt_ID = Me.Pymt_ID, _
		 .Cust_ID = Me.Cust_ID, _
		 .Invoice_ID = Me.Invoice_ID, _
		 .Ref_Invoice_Sts_CD = Me.Ref_Invoice_Sts_CD, _
		 .Ref_Ship_CD = Me.Ref_Ship_CD, _
		 .Ref_Terms_ID = Me.Ref_Terms_ID, _
		 .Terms_Name_TX = Me.Terms_Name_TX, _
		 .Cust_PO_TX = Me.Cust_PO_TX, _
		 .Store_ID = Me.Store_ID, _
		 .InvoiceNo_TX = Me.InvoiceNo_TX, _
		 .Invoice_DT = Me.Invoice_DT, _
		 .Ship_DT = Me.Ship_DT, _
		 .Due_DT = Me.Due_DT, _
		 .Creat_DT = Me.Creat_DT, _
		 .Creat_BY = Me.Creat_BY, _
		 .Mod_DT = Me.Mod_DT, _
		 .Mod_BY = Me.Mod_BY, _
		 .Activ_YN = Me.Activ_YN, _
		 .Bill_To_Name_TX = Me.Bill_To_Name_TX, _
		 .Bill_To_Address_ID = Me.Bill_To_Address_ID, _
		 .Ship_To_Name_TX = Me.Ship_To_Name_TX, _
		 .Ship_To_Address_ID = Me.Ship_To_Address_ID, _
		 .Status = Me.Status, _
		 .Ship_To_Address_TX = Me.Ship_To_Address_TX, _
		 .Ship_To_City_TX = Me.Ship_To_City_TX, _
		 .Ship_To_State_TX = Me.Ship_To_State_TX, _
		 .Ship_To_Zip_TX = Me.Ship_To_Zip_TX, _
		 .Ship_To_Country_TX = Me.Ship_To_Country_TX, _
		 .Bill_To_Address_TX = Me.Bill_To_Address_TX, _
		 .Bill_To_City_TX = Me.Bill_To_City_TX, _
		 .Bill_To_State_TX = Me.Bill_To_State_TX, _
		 .Bill_To_Zip_TX = Me.Bill_To_Zip_TX, _
		 .Bill_To_Country_TX = Me.Bill_To_Country_TX, _
		 .FullName = Me.FullName, _
		 .Sale_ID = Me.Sale_ID, _
		 .Sale_Sale_ID = Me.Sale_Sale_ID, _
		 .invoice_total_nr = Me.invoice_total_nr, _
		 .Payments_NR = Me.Payments_NR _
		}
	 End Function


End Class
