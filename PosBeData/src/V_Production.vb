' Holds one row of invoice-line data (invoice, item, quantity, customer, category, notes and
' status text) as an editable, change-tracking object that moves to and from a dtoV_Production.
' Each of the 17 columns is kept in three field sets. The live values are read and written by the
' properties. An Old snapshot is taken by BeginEdit and restored by CancelEdit, and an Org
' snapshot is taken by AcceptChanges and read back through the Original properties.
' LoadDataFromDto pushes dto values through the property setters between StartDataLoad and
' EndDataLoad, and by default accepts them as the originals. GetDto builds a fresh dto from the
' live values plus an inserted or changed flag.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Partial Public Class V_Production
    Inherits BaseBizDataObject
#Region "Declarations"

    ''' <summary>
    ''' Links this object to its dto: LoadDataFromDto copies it in, GetDto copies it out, and
    ''' GetClone gives the copy a new value from Guid.NewGuid().
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last dto loaded by LoadDataFromDto or built by GetDto; GetDto replaces it with a new
    ''' instance on every call, so after GetDto it is no longer the dto that was loaded.
    ''' </summary>
    Private m_Dto as dtoV_Production
    ''' <summary>
    ''' Live values behind the public properties. The Old and Org sets below mirror these fields one
    ''' for one, so a new column needs a field in all three sets and a line in AcceptChanges,
    ''' BeginEdit, CancelEdit, the constructor, LoadDataFromDto, GetDto and GetClone.
    ''' </summary>
    Private m_Invoice_ID as Nullable(Of Decimal)
    Private m_InvoiceNo_TX as String
    Private m_Item_ID as Nullable(Of Decimal)
    Private m_Qty_NR as Nullable(Of Decimal)
    Private m_Item_Name_TX as String
    Private m_Cust_Name_TX as String
    Private m_Cust_ID as Nullable(Of Decimal)
    Private m_Production_DT as Nullable(Of Date)
    Private m_Category_ID as Nullable(Of Decimal)
    Private m_Customer_Notes_TX as String
    Private m_Item_Notes_TX as String
    Private m_Category_Name_TX as String
    Private m_UPC_TX as String
    Private m_Invoice_Dtl_ID as Nullable(Of Decimal)
    Private m_Option_Values_Tx as String
    Private m_Ref_Invoice_Sts_CD as String
    Private m_Ref_Invoice_Status_Name as String

    ''' <summary>
    ''' Values captured by the first BeginEdit of an edit session and written back by CancelEdit;
    ''' outside a session they hold whatever the last snapshot left.
    ''' </summary>
    Private m_OldInvoice_ID as Nullable(Of Decimal)
    Private m_OldInvoiceNo_TX as String
    Private m_OldItem_ID as Nullable(Of Decimal)
    Private m_OldQty_NR as Nullable(Of Decimal)
    Private m_OldItem_Name_TX as String
    Private m_OldCust_Name_TX as String
    Private m_OldCust_ID as Nullable(Of Decimal)
    Private m_OldProduction_DT as Nullable(Of Date)
    Private m_OldCategory_ID as Nullable(Of Decimal)
    Private m_OldCustomer_Notes_TX as String
    Private m_OldItem_Notes_TX as String
    Private m_OldCategory_Name_TX as String
    Private m_OldUPC_TX as String
    Private m_OldInvoice_Dtl_ID as Nullable(Of Decimal)
    Private m_OldOption_Values_Tx as String
    Private m_OldRef_Invoice_Sts_CD as String
    Private m_OldRef_Invoice_Status_Name as String

    ''' <summary>
    ''' Values as of the last AcceptChanges, exposed by the Original properties; AcceptChanges is
    ''' the only method here that assigns them.
    ''' </summary>
    Private m_OrgInvoice_ID as Nullable(Of Decimal)
    Private m_OrgInvoiceNo_TX as String
    Private m_OrgItem_ID as Nullable(Of Decimal)
    Private m_OrgQty_NR as Nullable(Of Decimal)
    Private m_OrgItem_Name_TX as String
    Private m_OrgCust_Name_TX as String
    Private m_OrgCust_ID as Nullable(Of Decimal)
    Private m_OrgProduction_DT as Nullable(Of Date)
    Private m_OrgCategory_ID as Nullable(Of Decimal)
    Private m_OrgCustomer_Notes_TX as String
    Private m_OrgItem_Notes_TX as String
    Private m_OrgCategory_Name_TX as String
    Private m_OrgUPC_TX as String
    Private m_OrgInvoice_Dtl_ID as Nullable(Of Decimal)
    Private m_OrgOption_Values_Tx as String
    Private m_OrgRef_Invoice_Sts_CD as String
    Private m_OrgRef_Invoice_Status_Name as String

    ''' <summary>
    ''' Owning collection; Friend so collection code in the same assembly can set it directly, and
    ''' CancelEdit uses it to remove a new row that is cancelled.
    ''' </summary>
    Friend m_ParentList as V_ProductionCollection

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Path used by GetClone; it leaves the initial state to LoadNew and sets no column values
    ''' itself.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Writes straight into the fields, so unlike the setters it raises no NotifyPropertyChanged,
    ''' does no change comparison and keeps empty strings as given. It also calls neither LoadNew
    ''' nor AcceptChanges, so the Original properties are not set from these arguments until
    ''' AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nInvoice_ID as Nullable(Of Decimal), ByVal nInvoiceNo_TX as String, ByVal nItem_ID as Nullable(Of Decimal), ByVal nQty_NR as Nullable(Of Decimal), ByVal nItem_Name_TX as String, ByVal nCust_Name_TX as String, ByVal nCust_ID as Nullable(Of Decimal), ByVal nProduction_DT as Nullable(Of Date), ByVal nCategory_ID as Nullable(Of Decimal), ByVal nCustomer_Notes_TX as String, ByVal nItem_Notes_TX as String, ByVal nCategory_Name_TX as String, ByVal nUPC_TX as String, ByVal nInvoice_Dtl_ID as Nullable(Of Decimal), ByVal nOption_Values_Tx as String, ByVal nRef_Invoice_Sts_CD as String, ByVal nRef_Invoice_Status_Name as String)
        m_Invoice_ID = nInvoice_ID
        m_InvoiceNo_TX = nInvoiceNo_TX
        m_Item_ID = nItem_ID
        m_Qty_NR = nQty_NR
        m_Item_Name_TX = nItem_Name_TX
        m_Cust_Name_TX = nCust_Name_TX
        m_Cust_ID = nCust_ID
        m_Production_DT = nProduction_DT
        m_Category_ID = nCategory_ID
        m_Customer_Notes_TX = nCustomer_Notes_TX
        m_Item_Notes_TX = nItem_Notes_TX
        m_Category_Name_TX = nCategory_Name_TX
        m_UPC_TX = nUPC_TX
        m_Invoice_Dtl_ID = nInvoice_Dtl_ID
        m_Option_Values_Tx = nOption_Values_Tx
        m_Ref_Invoice_Sts_CD = nRef_Invoice_Sts_CD
        m_Ref_Invoice_Status_Name = nRef_Invoice_Status_Name
    End Sub
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Setting this to Nothing stops CancelEdit from removing a new row from any list.
    ''' </summary>
    Public Property ParentList() As V_ProductionCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_ProductionCollection)
            m_ParentList = value
        End Set
    End Property
    ''' <summary>
    ''' Makes the current values the new baseline by copying each live field into its Org
    ''' counterpart before the base class runs, so afterwards every Original property equals its
    ''' live property. LoadDataFromDto calls this by default right after a load.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgInvoice_ID = m_Invoice_ID
        m_OrgInvoiceNo_TX = m_InvoiceNo_TX
        m_OrgItem_ID = m_Item_ID
        m_OrgQty_NR = m_Qty_NR
        m_OrgItem_Name_TX = m_Item_Name_TX
        m_OrgCust_Name_TX = m_Cust_Name_TX
        m_OrgCust_ID = m_Cust_ID
        m_OrgProduction_DT = m_Production_DT
        m_OrgCategory_ID = m_Category_ID
        m_OrgCustomer_Notes_TX = m_Customer_Notes_TX
        m_OrgItem_Notes_TX = m_Item_Notes_TX
        m_OrgCategory_Name_TX = m_Category_Name_TX
        m_OrgUPC_TX = m_UPC_TX
        m_OrgInvoice_Dtl_ID = m_Invoice_Dtl_ID
        m_OrgOption_Values_Tx = m_Option_Values_Tx
        m_OrgRef_Invoice_Sts_CD = m_Ref_Invoice_Sts_CD
        m_OrgRef_Invoice_Status_Name = m_Ref_Invoice_Status_Name
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Opens an edit session that CancelEdit can roll back.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when no session is open, so repeated calls keep the first
        ' one: Qty_NR 3, BeginEdit, set 4, BeginEdit again, set 5, then CancelEdit restores 3, not
        ' 4.
        If m_Editing = False Then
            m_OldInvoice_ID = m_Invoice_ID
            m_OldInvoiceNo_TX = m_InvoiceNo_TX
            m_OldItem_ID = m_Item_ID
            m_OldQty_NR = m_Qty_NR
            m_OldItem_Name_TX = m_Item_Name_TX
            m_OldCust_Name_TX = m_Cust_Name_TX
            m_OldCust_ID = m_Cust_ID
            m_OldProduction_DT = m_Production_DT
            m_OldCategory_ID = m_Category_ID
            m_OldCustomer_Notes_TX = m_Customer_Notes_TX
            m_OldItem_Notes_TX = m_Item_Notes_TX
            m_OldCategory_Name_TX = m_Category_Name_TX
            m_OldUPC_TX = m_UPC_TX
            m_OldInvoice_Dtl_ID = m_Invoice_Dtl_ID
            m_OldOption_Values_Tx = m_Option_Values_Tx
            m_OldRef_Invoice_Sts_CD = m_Ref_Invoice_Sts_CD
            m_OldRef_Invoice_Status_Name = m_Ref_Invoice_Status_Name
        End If
        ' Set on every call; in this class only CancelEdit clears it.
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Rolls back an open edit session and, for a row still marked new, takes it out of its parent
    ''' list.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' With no open session nothing is restored; the restore writes fields directly, so no
        ' property-change notifications are raised for the rolled-back values.
        If m_Editing = True Then
            m_Invoice_ID = m_OldInvoice_ID
            m_InvoiceNo_TX = m_OldInvoiceNo_TX
            m_Item_ID = m_OldItem_ID
            m_Qty_NR = m_OldQty_NR
            m_Item_Name_TX = m_OldItem_Name_TX
            m_Cust_Name_TX = m_OldCust_Name_TX
            m_Cust_ID = m_OldCust_ID
            m_Production_DT = m_OldProduction_DT
            m_Category_ID = m_OldCategory_ID
            m_Customer_Notes_TX = m_OldCustomer_Notes_TX
            m_Item_Notes_TX = m_OldItem_Notes_TX
            m_Category_Name_TX = m_OldCategory_Name_TX
            m_UPC_TX = m_OldUPC_TX
            m_Invoice_Dtl_ID = m_OldInvoice_Dtl_ID
            m_Option_Values_Tx = m_OldOption_Values_Tx
            m_Ref_Invoice_Sts_CD = m_OldRef_Invoice_Sts_CD
            m_Ref_Invoice_Status_Name = m_OldRef_Invoice_Status_Name
        End If
        ' This removal does not depend on m_Editing: cancelling a new row removes it from
        ' ParentList even if BeginEdit was never called.
        If m_NewObject = True And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Plain property with no change check or notification, unlike the column properties.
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
    ''' Returns Nothing for an empty field, otherwise a Nullable holding the same value; Nullable is
    ''' a value type, so the caller always gets its own copy.
    ''' </summary>
    Public Property Invoice_ID() As Nullable(Of Decimal)
        Get
            If m_Invoice_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Invoice_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Three cases store and notify: Nothing to a value, a value to Nothing, and a value to
            ' a different value. Assigning an equal value, or Nothing over Nothing, does nothing.
            ' Equality uses Decimal.Equals, which ignores scale, so assigning 5.00 while 5 is
            ' stored keeps 5 and raises no event.
            If Value IsNot Nothing And m_Invoice_ID Is Nothing Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf m_Invoice_ID IsNot Nothing And Value Is Nothing Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf Value IsNot Nothing AndAlso m_Invoice_ID IsNot Nothing AndAlso Not Value.Equals(m_Invoice_ID) Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored reference as is, which may be Nothing or an empty string.
    ''' </summary>
    Public Property InvoiceNo_TX() As String
        Get
            Return m_InvoiceNo_TX
        End Get
        Set(ByVal Value As String)
            ' String.IsNullOrEmpty makes Nothing and "" the same here. With the field Nothing,
            ' assigning "" matches no branch and the field stays Nothing. With the field "A",
            ' assigning "" or Nothing stores it and notifies. "A" to "a" stores and notifies,
            ' because String.Equals is ordinal and case-sensitive.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_InvoiceNo_TX) Then
                m_InvoiceNo_TX = Value
                NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(m_InvoiceNo_TX) And String.IsNullOrEmpty(Value) Then
                m_InvoiceNo_TX = Value
                NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_InvoiceNo_TX) AndAlso Not Value.Equals(m_InvoiceNo_TX) Then
                m_InvoiceNo_TX = Value
                NotifyPropertyChanged("InvoiceNo_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rule as Invoice_ID; LoadDataFromDto and GetClone both go through this setter and
    ''' so follow it too.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If m_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Item_ID Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID IsNot Nothing And Value Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value IsNot Nothing AndAlso m_Item_ID IsNot Nothing AndAlso Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A quantity keeps the scale it first arrived with: 2.50 followed by 2.5 keeps 2.50, since the
    ''' two compare equal and the second assignment is skipped.
    ''' </summary>
    Public Property Qty_NR() As Nullable(Of Decimal)
        Get
            If m_Qty_NR Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Qty_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Qty_NR Is Nothing Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf m_Qty_NR IsNot Nothing And Value Is Nothing Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Value IsNot Nothing AndAlso m_Qty_NR IsNot Nothing AndAlso Not Value.Equals(m_Qty_NR) Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Item, customer and category names are text carried with the row; nothing in this class keeps
    ''' them in step with Item_ID, Cust_ID or Category_ID.
    ''' </summary>
    Public Property Item_Name_TX() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Name_TX) Then
                m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Item_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Name_TX) AndAlso Not Value.Equals(m_Item_Name_TX) Then
                m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            End If
        End Set
    End Property

    Public Property Cust_Name_TX() As String
        Get
            Return m_Cust_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cust_Name_TX) Then
                m_Cust_Name_TX = Value
                NotifyPropertyChanged("Cust_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Cust_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Cust_Name_TX = Value
                NotifyPropertyChanged("Cust_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Cust_Name_TX) AndAlso Not Value.Equals(m_Cust_Name_TX) Then
                m_Cust_Name_TX = Value
                NotifyPropertyChanged("Cust_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Clearing to Nothing raises one notification; a second clear finds the field already Nothing
    ''' and raises none.
    ''' </summary>
    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            If m_Cust_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Cust_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Cust_ID Is Nothing Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf m_Cust_ID IsNot Nothing And Value Is Nothing Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Value IsNot Nothing AndAlso m_Cust_ID IsNot Nothing AndAlso Not Value.Equals(m_Cust_ID) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Comparison uses DateTime.Equals, which compares ticks only, so a value that differs from the
    ''' stored one only in Kind counts as unchanged and is not stored.
    ''' </summary>
    Public Property Production_DT() As Nullable(Of Date)
        Get
            If m_Production_DT Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Production_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value IsNot Nothing And m_Production_DT Is Nothing Then
                m_Production_DT = Value
                NotifyPropertyChanged("Production_DT")
            ElseIf m_Production_DT IsNot Nothing And Value Is Nothing Then
                m_Production_DT = Value
                NotifyPropertyChanged("Production_DT")
            ElseIf Value IsNot Nothing AndAlso m_Production_DT IsNot Nothing AndAlso Not Value.Equals(m_Production_DT) Then
                m_Production_DT = Value
                NotifyPropertyChanged("Production_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Changing the ID here leaves Category_Name_TX untouched; both must be set for them to agree.
    ''' </summary>
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            If m_Category_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Category_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Category_ID Is Nothing Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID IsNot Nothing And Value Is Nothing Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf Value IsNot Nothing AndAlso m_Category_ID IsNot Nothing AndAlso Not Value.Equals(m_Category_ID) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Whitespace is not empty: " " over a Nothing field is stored and notifies, because
    ''' IsNullOrEmpty only tests for Nothing and zero length.
    ''' </summary>
    Public Property Customer_Notes_TX() As String
        Get
            Return m_Customer_Notes_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Customer_Notes_TX) Then
                m_Customer_Notes_TX = Value
                NotifyPropertyChanged("Customer_Notes_TX")
            ElseIf Not String.IsNullOrEmpty(m_Customer_Notes_TX) And String.IsNullOrEmpty(Value) Then
                m_Customer_Notes_TX = Value
                NotifyPropertyChanged("Customer_Notes_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Customer_Notes_TX) AndAlso Not Value.Equals(m_Customer_Notes_TX) Then
                m_Customer_Notes_TX = Value
                NotifyPropertyChanged("Customer_Notes_TX")
            End If
        End Set
    End Property

    Public Property Item_Notes_TX() As String
        Get
            Return m_Item_Notes_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Notes_TX) Then
                m_Item_Notes_TX = Value
                NotifyPropertyChanged("Item_Notes_TX")
            ElseIf Not String.IsNullOrEmpty(m_Item_Notes_TX) And String.IsNullOrEmpty(Value) Then
                m_Item_Notes_TX = Value
                NotifyPropertyChanged("Item_Notes_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Notes_TX) AndAlso Not Value.Equals(m_Item_Notes_TX) Then
                m_Item_Notes_TX = Value
                NotifyPropertyChanged("Item_Notes_TX")
            End If
        End Set
    End Property

    Public Property Category_Name_TX() As String
        Get
            Return m_Category_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Category_Name_TX) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Category_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Category_Name_TX) AndAlso Not Value.Equals(m_Category_Name_TX) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kept as text, so leading zeros survive and comparison is character by character: "012" and
    ''' "12" differ, and the setter stores the new one.
    ''' </summary>
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not Value.Equals(m_UPC_TX) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Also the row's key, since PkId returns this value; editing it changes the identity the
    ''' object reports.
    ''' </summary>
    Public Property Invoice_Dtl_ID() As Nullable(Of Decimal)
        Get
            If m_Invoice_Dtl_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Invoice_Dtl_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Invoice_Dtl_ID Is Nothing Then
                m_Invoice_Dtl_ID = Value
                NotifyPropertyChanged("Invoice_Dtl_ID")
            ElseIf m_Invoice_Dtl_ID IsNot Nothing And Value Is Nothing Then
                m_Invoice_Dtl_ID = Value
                NotifyPropertyChanged("Invoice_Dtl_ID")
            ElseIf Value IsNot Nothing AndAlso m_Invoice_Dtl_ID IsNot Nothing AndAlso Not Value.Equals(m_Invoice_Dtl_ID) Then
                m_Invoice_Dtl_ID = Value
                NotifyPropertyChanged("Invoice_Dtl_ID")
            End If
        End Set
    End Property

    Public Property Option_Values_Tx() As String
        Get
            Return m_Option_Values_Tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Option_Values_Tx) Then
                m_Option_Values_Tx = Value
                NotifyPropertyChanged("Option_Values_Tx")
            ElseIf Not String.IsNullOrEmpty(m_Option_Values_Tx) And String.IsNullOrEmpty(Value) Then
                m_Option_Values_Tx = Value
                NotifyPropertyChanged("Option_Values_Tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Option_Values_Tx) AndAlso Not Value.Equals(m_Option_Values_Tx) Then
                m_Option_Values_Tx = Value
                NotifyPropertyChanged("Option_Values_Tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Status code and status name are separate properties; setting one does not update the other.
    ''' </summary>
    Public Property Ref_Invoice_Sts_CD() As String
        Get
            Return m_Ref_Invoice_Sts_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD) Then
                m_Ref_Invoice_Sts_CD = Value
                NotifyPropertyChanged("Ref_Invoice_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Invoice_Sts_CD = Value
                NotifyPropertyChanged("Ref_Invoice_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD) AndAlso Not Value.Equals(m_Ref_Invoice_Sts_CD) Then
                m_Ref_Invoice_Sts_CD = Value
                NotifyPropertyChanged("Ref_Invoice_Sts_CD")
            End If
        End Set
    End Property

    Public Property Ref_Invoice_Status_Name() As String
        Get
            Return m_Ref_Invoice_Status_Name
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Invoice_Status_Name) Then
                m_Ref_Invoice_Status_Name = Value
                NotifyPropertyChanged("Ref_Invoice_Status_Name")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Invoice_Status_Name) And String.IsNullOrEmpty(Value) Then
                m_Ref_Invoice_Status_Name = Value
                NotifyPropertyChanged("Ref_Invoice_Status_Name")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Invoice_Status_Name) AndAlso Not Value.Equals(m_Ref_Invoice_Status_Name) Then
                m_Ref_Invoice_Status_Name = Value
                NotifyPropertyChanged("Ref_Invoice_Status_Name")
            End If
        End Set
    End Property

    <Browsable(False)>
    Public ReadOnly Property OriginalInvoice_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgInvoice_ID
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property OriginalInvoiceNo_TX() As String
        Get
            Return m_OrgInvoiceNo_TX
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    ''' <summary>
    ''' Comparing this with Qty_NR shows whether the quantity changed since the last AcceptChanges.
    ''' </summary>
    <Browsable(False)>
    Public ReadOnly Property OriginalQty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgQty_NR
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property OriginalItem_Name_TX() As String
        Get
            Return m_OrgItem_Name_TX
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property OriginalCust_Name_TX() As String
        Get
            Return m_OrgCust_Name_TX
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property OriginalCust_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property OriginalProduction_DT() As Nullable(Of Date)
        Get
            Return m_OrgProduction_DT
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property OriginalCustomer_Notes_TX() As String
        Get
            Return m_OrgCustomer_Notes_TX
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property OriginalItem_Notes_TX() As String
        Get
            Return m_OrgItem_Notes_TX
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property OriginalCategory_Name_TX() As String
        Get
            Return m_OrgCategory_Name_TX
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property

    ''' <summary>
    ''' Key value as of the last AcceptChanges, still available after Invoice_Dtl_ID has been
    ''' edited.
    ''' </summary>
    <Browsable(False)>
    Public ReadOnly Property OriginalInvoice_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgInvoice_Dtl_ID
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property OriginalOption_Values_Tx() As String
        Get
            Return m_OrgOption_Values_Tx
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property OriginalRef_Invoice_Sts_CD() As String
        Get
            Return m_OrgRef_Invoice_Sts_CD
        End Get
    End Property

    ''' <summary>
    ''' Last of the Original properties; there is one for each of the 17 columns.
    ''' </summary>
    <Browsable(False)>
    Public ReadOnly Property OriginalRef_Invoice_Status_Name() As String
        Get
            Return m_OrgRef_Invoice_Status_Name
        End Get
    End Property

    ''' <summary>
    ''' Row key taken from Invoice_Dtl_ID and boxed as Object; a Nothing field yields Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Invoice_Dtl_ID
        End Get
    End Property

    ''' <summary>
    ''' Default load: the loaded values become the new originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto as dtoV_Production)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' dto must not be Nothing, since its DtoGUID is read at once. Passing Accept as False keeps
    ''' the previous Original values, so the loaded values show as changes against them.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Production, ByVal Accept as Boolean)
        ' Values go through the property setters inside StartDataLoad and EndDataLoad, so the
        ' change rule applies. A dto value equal to the current one, or "" over a Nothing field,
        ' leaves the field as it was.
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' The deletion flag is copied before any column, and not through a column setter.
        Me.IsDeleted = dto.IsDeleted

        Invoice_ID = dto.Invoice_ID
        InvoiceNo_TX = dto.InvoiceNo_TX
        Item_ID = dto.Item_ID
        Qty_NR = dto.Qty_NR
        Item_Name_TX = dto.Item_Name_TX
        Cust_Name_TX = dto.Cust_Name_TX
        Cust_ID = dto.Cust_ID
        Production_DT = dto.Production_DT
        Category_ID = dto.Category_ID
        Customer_Notes_TX = dto.Customer_Notes_TX
        Item_Notes_TX = dto.Item_Notes_TX
        Category_Name_TX = dto.Category_Name_TX
        UPC_TX = dto.UPC_TX
        Invoice_Dtl_ID = dto.Invoice_Dtl_ID
        Option_Values_Tx = dto.Option_Values_Tx
        Ref_Invoice_Sts_CD = dto.Ref_Invoice_Sts_CD
        Ref_Invoice_Status_Name = dto.Ref_Invoice_Status_Name
        EndDataLoad()
        ' Accepting after EndDataLoad means the Org snapshot captures the values just loaded.
        If Accept = True Then
            AcceptChanges()
        End If
        ' Runs last, whether or not Accept was True.
        LoadDataInChildDtos()
    End Sub


    ''' <summary>
    ''' Builds a new dto from the live values; the object's own state changes only in m_Dto.
    ''' </summary>
    Public Function GetDto() As dtoV_Production
        m_Dto = New dtoV_Production()
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes precedence over changed: a row that is both inserted and changed sends
        ' IsInserted True and leaves HasChanges at the dto's default.
        If IsInserted = True Then
            m_Dto.IsInserted = True
        ElseIf HasChanges = True Then
            m_Dto.HasChanges = True
        End If

        ' Values are read through the getters, so each Nullable arrives as its own copy and each
        ' string as the same reference.
        m_Dto.Invoice_ID = Me.Invoice_ID
        m_Dto.InvoiceNo_TX = Me.InvoiceNo_TX
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Qty_NR = Me.Qty_NR
        m_Dto.Item_Name_TX = Me.Item_Name_TX
        m_Dto.Cust_Name_TX = Me.Cust_Name_TX
        m_Dto.Cust_ID = Me.Cust_ID
        m_Dto.Production_DT = Me.Production_DT
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Customer_Notes_TX = Me.Customer_Notes_TX
        m_Dto.Item_Notes_TX = Me.Item_Notes_TX
        m_Dto.Category_Name_TX = Me.Category_Name_TX
        m_Dto.UPC_TX = Me.UPC_TX
        m_Dto.Invoice_Dtl_ID = Me.Invoice_Dtl_ID
        m_Dto.Option_Values_Tx = Me.Option_Values_Tx
        m_Dto.Ref_Invoice_Sts_CD = Me.Ref_Invoice_Sts_CD
        m_Dto.Ref_Invoice_Status_Name = Me.Ref_Invoice_Status_Name
        ' Called only after every column has been copied into m_Dto.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the column values under a new DtoGUID, using the parameterless constructor and the
    ''' property setters.
    ''' </summary>
    Public Function GetClone() As V_Production
        ' The clone takes no ParentList, IsDeleted, dto or Original values from this row, and
        ' AcceptChanges is not called on it. Because the setters skip Nothing-versus-empty
        ' changes, an empty string here is not copied into a clone field that is Nothing.
        Return New V_Production() With {
            .DtoGUID = Guid.NewGuid(), .Invoice_ID = Me.Invoice_ID,
            .InvoiceNo_TX = Me.InvoiceNo_TX,
            .Item_ID = Me.Item_ID,
            .Qty_NR = Me.Qty_NR,
            .Item_Name_TX = Me.Item_Name_TX,
            .Cust_Name_TX = Me.Cust_Name_TX,
            .Cust_ID = Me.Cust_ID,
            .Production_DT = Me.Production_DT,
            .Category_ID = Me.Category_ID,
            .Customer_Notes_TX = Me.Customer_Notes_TX,
            .Item_Notes_TX = Me.Item_Notes_TX,
            .Category_Name_TX = Me.Category_Name_TX,
            .UPC_TX = Me.UPC_TX,
            .Invoice_Dtl_ID = Me.Invoice_Dtl_ID,
            .Option_Values_Tx = Me.Option_Values_Tx,
            .Ref_Invoice_Sts_CD = Me.Ref_Invoice_Sts_CD,
            .Ref_Invoice_Status_Name = Me.Ref_Invoice_Status_Name
        }
    End Function
#End Region


End Class
