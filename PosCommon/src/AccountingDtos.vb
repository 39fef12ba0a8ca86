' Defines seven serializable data-carrier classes for accounting rows, each exposing private
' fields one-to-one through Get/Set properties with no validation, conversion or side effects. Six
' describe postings and share Amnt_NR, Accounting_Batch_ID and Imported_YN. Two of those add a
' debit or credit item with customer details, and four add a debit/credit account and department
' pair. The seventh relates an account to a department, a link string, a name and a code. Every
' class also carries DtoGUID, IsInserted, HasChanges and IsDeleted, which no member changes on its
' own, so the code that fills or saves these objects owns that state.
#Region "Accounting"
''' <summary>
''' Carries one debit-side row: the accounting item and department to debit, an amount, billing and
''' shipping address text, customer and terms link codes, and invoice, ship-date and payment
''' identifiers. The class declares no constructor, so it has the implicit public parameterless one,
''' and every field starts at its type default: Nothing for the nullable numbers, dates and strings,
''' False for the flags. Nothing is filled in until a caller assigns it.
''' </summary>
<Serializable()>
Public Class dtoV_AccountingHouseCharge

#Region "Private Variables..."
    ''' <summary>
    ''' Numeric keys here are Decimal? rather than Integer, so a missing key is Nothing and stays
    ''' distinct from zero. In VB, comparing two Decimal? values with = yields Nothing when either
    ''' side is Nothing, and an If on that result takes the False branch. So two unset IDs never
    ''' test equal, and an ID of 7 compared with an unset one is neither equal nor unequal.
    ''' </summary>
    Private m_Debit_Accounting_Item_ID As Decimal?
    ''' <summary>
    ''' Lifted arithmetic applies to this nullable amount: if it is Nothing, Amnt_NR + 5D is
    ''' Nothing, not 5. Summing rows with plain + therefore turns the whole total into Nothing as
    ''' soon as one row is unset. With GetValueOrDefault(), an unset amount counts as 0, so 12.50
    ''' plus an unset row gives 12.50.
    ''' </summary>
    Private m_Amnt_NR As Decimal?
    Private m_Accounting_Batch_ID As Decimal?
    ''' <summary>
    ''' Held as free text. The setter accepts any string, including Nothing, so calling a method
    ''' such as Trim() on an unset value throws NullReferenceException. VB's = operator treats
    ''' Nothing like an empty string and does not throw.
    ''' </summary>
    Private m_Imported_YN As String
    ''' <summary>
    ''' The item's text and name are stored beside its ID rather than looked up from it. They
    ''' reflect whatever the caller loaded, and they drift from Debit_Accounting_Item_ID if only one
    ''' of the three is updated.
    ''' </summary>
    Private m_Debit_Item_TX As String
    Private m_Debit_Item_Name_TX As String
    Private m_Debit_Accounting_Dept_ID As Decimal?
    Private m_Accounting_List_TX As String
    ''' <summary>
    ''' This class has three separate name fields: Bill_To_Name_TX, Name_TX and Ship_To_Name_TX.
    ''' None is derived from another, so filling one leaves the other two as they were.
    ''' </summary>
    Private m_Bill_To_Name_TX As String
    Private m_Address_TX As String
    Private m_City_TX As String
    Private m_State_TX As String
    Private m_Zip_TX As String
    Private m_Country_TX As String
    Private m_Name_TX As String
    Private m_Ship_To_Name_TX As String
    ''' <summary>
    ''' The shipping block switches naming style from the billing block. Mapping code must pair the
    ''' fields explicitly: Address_TX with ShipAddress, City_TX with ShipCity, State_TX with
    ''' ShipState, Zip_TX with ShipZipCode and Country_TX with ShipCountry. A loop over matching
    ''' suffixes would not find these pairs.
    ''' </summary>
    Private m_ShipAddress As String
    Private m_ShipCity As String
    Private m_ShipState As String
    Private m_ShipZipCode As String
    Private m_ShipCountry As String
    Private m_Cust_ID As Decimal?
    ''' <summary>
    ''' Unlike Cust_ID, the link IDs are strings and compare as text. Under the default Option
    ''' Compare Binary, a difference in case or a leading zero makes otherwise matching values
    ''' unequal, for example "0042" against "42".
    ''' </summary>
    Private m_Cust_Accounting_Link_ID As String
    Private m_Terms_Accounting_Link_ID As String
    Private m_Cust_PO_TX As String
    ''' <summary>
    ''' Both dates are nullable, so an unset date is Nothing rather than a sentinel value. Reading
    ''' .Value while it is unset throws InvalidOperationException, so HasValue or GetValueOrDefault
    ''' is the guarded path.
    ''' </summary>
    Private m_Ship_DT As Date?
    Private m_Invoice_ID As Decimal?
    Private m_Note_TX As String
    Private m_Invoice_DT As Date?
    Private m_InvoiceNo_TX As String
    Private m_LinkTo_Vendor_ID As Decimal?
    Private m_Store_ID As Decimal?
    ''' <summary>
    ''' Like the other keys it may be Nothing. The class places no rule between this, Invoice_ID and
    ''' Cust_ID, so a row can hold any combination of them set or unset.
    ''' </summary>
    Private m_House_Charge_Pymt_ID As Decimal?

    ''' <summary>
    ''' Instance identity token, separate from every data key in the class. No member here generates
    ''' it, so callers that use it to tell instances apart must assign it themselves, for example
    ''' from Guid.NewGuid().
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The three state flags are independent Booleans. Nothing keeps them consistent with each
    ''' other, so an instance can be IsInserted and IsDeleted at the same time, and code acting on
    ''' them must decide which one takes precedence.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region "Public Properties..."

    ''' <summary>
    ''' Property to set and get dto GUID
    ''' </summary>
    ''' <value>Set or get the dto GUID</value>
    ''' <returns>Get the dto GUID</returns>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            ' Assignment is unconditional and does not set HasChanges. The same holds for every
            ' setter in these seven classes, so change tracking works only if callers set
            ' HasChanges themselves after editing a field.
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Property to set and get the inserted flag
    ''' </summary>
    ''' <value>Set or get the inserted flag</value>
    ''' <returns>Get the inserted flag</returns>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Property to set and get the changed flag
    ''' </summary>
    ''' <value>Set or get the changed flag</value>
    ''' <returns>Get the changed flag</returns>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Property to set and get the deleted flag
    ''' </summary>
    ''' <value>Set or get the deleted flag</value>
    ''' <returns>Get the deleted flag</returns>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            ' Marking a row deleted clears none of its data. Every other field stays readable
            ' after IsDeleted is set, and setting it back to False restores the row's state
            ' without loss.
            m_IsDeleted = value
        End Set
    End Property

    Public Property Debit_Accounting_Item_ID As Decimal?
        Get
            Return m_Debit_Accounting_Item_ID
        End Get
        Set(value As Decimal?)
            m_Debit_Accounting_Item_ID = value
        End Set
    End Property

    Public Property Amnt_NR As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(value As Decimal?)
            ' No rounding, scale or range check happens here. A value such as 19.999 is kept to
            ' all three decimal places, and negative or zero amounts are stored just as positive
            ' ones are.
            m_Amnt_NR = value
        End Set
    End Property

    Public Property Accounting_Batch_ID As Decimal?
        Get
            Return m_Accounting_Batch_ID
        End Get
        Set(value As Decimal?)
            m_Accounting_Batch_ID = value
        End Set
    End Property

    Public Property Imported_YN As String
        Get
            Return m_Imported_YN
        End Get
        Set(value As String)
            m_Imported_YN = value
        End Set
    End Property

    Public Property Debit_Item_TX As String
        Get
            Return m_Debit_Item_TX
        End Get
        Set(value As String)
            m_Debit_Item_TX = value
        End Set
    End Property

    Public Property Debit_Item_Name_TX As String
        Get
            Return m_Debit_Item_Name_TX
        End Get
        Set(value As String)
            m_Debit_Item_Name_TX = value
        End Set
    End Property

    Public Property Debit_Accounting_Dept_ID As Decimal?
        Get
            Return m_Debit_Accounting_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Debit_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Accounting_List_TX As String
        Get
            Return m_Accounting_List_TX
        End Get
        Set(value As String)
            m_Accounting_List_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as given, with no trimming or length limit, so padding and trailing spaces
    ''' read back from a fixed-width source remain part of the value.
    ''' </summary>
    Public Property Bill_To_Name_TX As String
        Get
            Return m_Bill_To_Name_TX
        End Get
        Set(value As String)
            m_Bill_To_Name_TX = value
        End Set
    End Property

    Public Property Address_TX As String
        Get
            Return m_Address_TX
        End Get
        Set(value As String)
            m_Address_TX = value
        End Set
    End Property

    Public Property City_TX As String
        Get
            Return m_City_TX
        End Get
        Set(value As String)
            m_City_TX = value
        End Set
    End Property

    Public Property State_TX As String
        Get
            Return m_State_TX
        End Get
        Set(value As String)
            m_State_TX = value
        End Set
    End Property

    Public Property Zip_TX As String
        Get
            Return m_Zip_TX
        End Get
        Set(value As String)
            m_Zip_TX = value
        End Set
    End Property

    Public Property Country_TX As String
        Get
            Return m_Country_TX
        End Get
        Set(value As String)
            m_Country_TX = value
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property Ship_To_Name_TX As String
        Get
            Return m_Ship_To_Name_TX
        End Get
        Set(value As String)
            m_Ship_To_Name_TX = value
        End Set
    End Property

    Public Property ShipAddress As String
        Get
            Return m_ShipAddress
        End Get
        Set(value As String)
            m_ShipAddress = value
        End Set
    End Property

    Public Property ShipCity As String
        Get
            Return m_ShipCity
        End Get
        Set(value As String)
            m_ShipCity = value
        End Set
    End Property

    Public Property ShipState As String
        Get
            Return m_ShipState
        End Get
        Set(value As String)
            m_ShipState = value
        End Set
    End Property

    Public Property ShipZipCode As String
        Get
            Return m_ShipZipCode
        End Get
        Set(value As String)
            m_ShipZipCode = value
        End Set
    End Property

    Public Property ShipCountry As String
        Get
            Return m_ShipCountry
        End Get
        Set(value As String)
            m_ShipCountry = value
        End Set
    End Property

    Public Property Cust_ID As Decimal?
        Get
            Return m_Cust_ID
        End Get
        Set(value As Decimal?)
            m_Cust_ID = value
        End Set
    End Property

    Public Property Cust_Accounting_Link_ID As String
        Get
            Return m_Cust_Accounting_Link_ID
        End Get
        Set(value As String)
            m_Cust_Accounting_Link_ID = value
        End Set
    End Property

    Public Property Terms_Accounting_Link_ID As String
        Get
            Return m_Terms_Accounting_Link_ID
        End Get
        Set(value As String)
            m_Terms_Accounting_Link_ID = value
        End Set
    End Property

    Public Property Cust_PO_TX As String
        Get
            Return m_Cust_PO_TX
        End Get
        Set(value As String)
            m_Cust_PO_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Date in VB carries a time of day. A Ship_DT holding 15:30 does not equal the same day at
    ''' midnight, so comparisons on the calendar day alone need .Value.Date on both sides after a
    ''' HasValue check.
    ''' </summary>
    Public Property Ship_DT As Date?
        Get
            Return m_Ship_DT
        End Get
        Set(value As Date?)
            m_Ship_DT = value
        End Set
    End Property

    Public Property Invoice_ID As Decimal?
        Get
            Return m_Invoice_ID
        End Get
        Set(value As Decimal?)
            m_Invoice_ID = value
        End Set
    End Property

    Public Property Note_TX As String
        Get
            Return m_Note_TX
        End Get
        Set(value As String)
            m_Note_TX = value
        End Set
    End Property

    Public Property Invoice_DT As Date?
        Get
            Return m_Invoice_DT
        End Get
        Set(value As Date?)
            m_Invoice_DT = value
        End Set
    End Property

    ''' <summary>
    ''' The invoice has both a numeric Invoice_ID and this text number. They are independent fields
    ''' with no conversion between them, so one may be set while the other is Nothing.
    ''' </summary>
    Public Property InvoiceNo_TX As String
        Get
            Return m_InvoiceNo_TX
        End Get
        Set(value As String)
            m_InvoiceNo_TX = value
        End Set
    End Property

    Public Property LinkTo_Vendor_ID As Decimal?
        Get
            Return m_LinkTo_Vendor_ID
        End Get
        Set(value As Decimal?)
            m_LinkTo_Vendor_ID = value
        End Set
    End Property

    Public Property Store_ID As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(value As Decimal?)
            m_Store_ID = value
        End Set
    End Property

    Public Property House_Charge_Pymt_ID As Decimal?
        Get
            Return m_House_Charge_Pymt_ID
        End Get
        Set(value As Decimal?)
            m_House_Charge_Pymt_ID = value
        End Set
    End Property

#End Region

End Class
''' <summary>
''' Credit-side counterpart of the charge row. It names a credit accounting item instead of a debit
''' one and keeps a general Accounting_Link_ID alongside the customer and terms links. It has no
''' address, date or note fields, and it ties to a sale through Sale_Dtl_ID rather than Invoice_ID.
''' Shared members such as Amnt_NR, Cust_ID and Store_ID have the same names and types as in the
''' charge class, so values copy across directly.
''' </summary>
<Serializable()>
Public Class dtoV_AccountingHousePymt

#Region "Private Variables..."

    Private m_Credit_Accounting_Item_ID As Decimal?
    Private m_Amnt_NR As Decimal?
    Private m_Debit_Accounting_Dept_ID As Decimal?
    Private m_Accounting_List_TX As String
    Private m_Accounting_Batch_ID As Decimal?
    Private m_Imported_YN As String
    Private m_Credit_Item_TX As String
    Private m_Credit_Item_Name_TX As String
    Private m_Cust_ID As Decimal?
    Private m_Cust_Accounting_Link_ID As String
    ''' <summary>
    ''' A third string link beside the customer and terms links. The charge class has no member of
    ''' this name, so code copying a payment into a charge has nowhere to put it.
    ''' </summary>
    Private m_Accounting_Link_ID As String
    Private m_Terms_Accounting_Link_ID As String
    Private m_LinkTo_Vendor_ID As Decimal?
    Private m_Store_ID As Decimal?
    Private m_InvoiceNo_TX As String
    ''' <summary>
    ''' Nullable sale-detail key, the only sale reference in this class. Its equality follows the
    ''' same lifted rules as the other Decimal? keys.
    ''' </summary>
    Private m_Sale_Dtl_ID As Decimal?

    ''' <summary>
    ''' Under a formatter that honours Serializable, the private fields are what get written,
    ''' including these four. A deserialized copy therefore keeps the sender's DtoGUID, IsInserted,
    ''' HasChanges and IsDeleted. Renaming an m_ field also changes the serialized shape even when
    ''' the public property name stays the same.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region "Public Properties..."

    ''' <summary>
    ''' Property to set and get dto GUID
    ''' </summary>
    ''' <value>Set or get the dto GUID</value>
    ''' <returns>Get the dto GUID</returns>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            ' Guid is a value type, so the assignment copies the value. Later changes to the
            ' caller's variable do not reach this instance.
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Property to set and get the inserted flag
    ''' </summary>
    ''' <value>Set or get the inserted flag</value>
    ''' <returns>Get the inserted flag</returns>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Property to set and get the changed flag
    ''' </summary>
    ''' <value>Set or get the changed flag</value>
    ''' <returns>Get the changed flag</returns>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Property to set and get the deleted flag
    ''' </summary>
    ''' <value>Set or get the deleted flag</value>
    ''' <returns>Get the deleted flag</returns>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' The credit item is held only by ID here, with its text and name in Credit_Item_TX and
    ''' Credit_Item_Name_TX. As in the charge class, the three are not checked against each other.
    ''' </summary>
    Public Property Credit_Accounting_Item_ID As Decimal?
        Get
            Return m_Credit_Accounting_Item_ID
        End Get
        Set(value As Decimal?)
            m_Credit_Accounting_Item_ID = value
        End Set
    End Property

    Public Property Amnt_NR As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(value As Decimal?)
            ' This amount is independent of any charge row's Amnt_NR. No member links the two, so
            ' checking that payments and charges agree is left to the code that reads both.
            m_Amnt_NR = value
        End Set
    End Property

    ''' <summary>
    ''' The department is named on the debit side even though the item is on the credit side. The
    ''' name and type match the charge class's member, so a mapper moving values between the two
    ''' classes can assign it one-to-one.
    ''' </summary>
    Public Property Debit_Accounting_Dept_ID As Decimal?
        Get
            Return m_Debit_Accounting_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Debit_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Accounting_List_TX As String
        Get
            Return m_Accounting_List_TX
        End Get
        Set(value As String)
            m_Accounting_List_TX = value
        End Set
    End Property

    Public Property Accounting_Batch_ID As Decimal?
        Get
            Return m_Accounting_Batch_ID
        End Get
        Set(value As Decimal?)
            m_Accounting_Batch_ID = value
        End Set
    End Property

    Public Property Imported_YN As String
        Get
            Return m_Imported_YN
        End Get
        Set(value As String)
            m_Imported_YN = value
        End Set
    End Property

    Public Property Credit_Item_TX As String
        Get
            Return m_Credit_Item_TX
        End Get
        Set(value As String)
            m_Credit_Item_TX = value
        End Set
    End Property

    Public Property Credit_Item_Name_TX As String
        Get
            Return m_Credit_Item_Name_TX
        End Get
        Set(value As String)
            m_Credit_Item_Name_TX = value
        End Set
    End Property

    Public Property Cust_ID As Decimal?
        Get
            Return m_Cust_ID
        End Get
        Set(value As Decimal?)
            m_Cust_ID = value
        End Set
    End Property

    Public Property Cust_Accounting_Link_ID As String
        Get
            Return m_Cust_Accounting_Link_ID
        End Get
        Set(value As String)
            m_Cust_Accounting_Link_ID = value
        End Set
    End Property

    Public Property Accounting_Link_ID As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(value As String)
            m_Accounting_Link_ID = value
        End Set
    End Property

    Public Property Terms_Accounting_Link_ID As String
        Get
            Return m_Terms_Accounting_Link_ID
        End Get
        Set(value As String)
            m_Terms_Accounting_Link_ID = value
        End Set
    End Property

    Public Property LinkTo_Vendor_ID As Decimal?
        Get
            Return m_LinkTo_Vendor_ID
        End Get
        Set(value As Decimal?)
            m_LinkTo_Vendor_ID = value
        End Set
    End Property

    Public Property Store_ID As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(value As Decimal?)
            m_Store_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The only invoice reference in this class is this text. Any match against a charge row by
    ''' invoice has only this string and the charge's InvoiceNo_TX to compare, under the text rules
    ''' noted for the link IDs.
    ''' </summary>
    Public Property InvoiceNo_TX As String
        Get
            Return m_InvoiceNo_TX
        End Get
        Set(value As String)
            m_InvoiceNo_TX = value
        End Set
    End Property

    Public Property Sale_Dtl_ID As Decimal?
        Get
            Return m_Sale_Dtl_ID
        End Get
        Set(value As Decimal?)
            m_Sale_Dtl_ID = value
        End Set
    End Property

#End Region

End Class
''' <summary>
''' One journal line: a single amount with a debit side and a credit side. Each side has an account
''' ID, account text, name, department ID and department text, and the line has a description. Its
''' members and types match dtoV_AccountingInventoryCostAdjust exactly, but the two classes share no
''' base type or interface. Neither can be passed where the other is expected, and a member added to
''' one must be repeated in the other.
''' </summary>
<Serializable()>
Public Class dtoV_AccountingInventoryAdjust

#Region "Private Variables..."

    ''' <summary>
    ''' The debit and credit account IDs are both nullable and set independently. Nothing here
    ''' checks that both are present or that they differ, so a row with only one side filled is
    ''' representable.
    ''' </summary>
    Private m_Debit_Accounting_Account_ID As Decimal?
    Private m_Credit_Accounting_Account_ID As Decimal?
    Private m_Amnt_NR As Decimal?
    Private m_Accounting_Batch_ID As Decimal?
    Private m_Imported_YN As String
    Private m_Credit_Account_TX As String
    Private m_Credit_Name_TX As String
    Private m_Debit_Account_TX As String
    Private m_Debit_Name_TX As String
    ''' <summary>
    ''' Each department appears as an ID and as text in separate fields. The text is not derived
    ''' from the ID, so editing Debit_Accounting_Dept_ID alone leaves Debit_Dept_TX describing the
    ''' old department.
    ''' </summary>
    Private m_Debit_Accounting_Dept_ID As Decimal?
    Private m_Credit_Accounting_Dept_ID As Decimal?
    Private m_Debit_Dept_TX As String
    Private m_Credit_Dept_TX As String
    ''' <summary>
    ''' The description is present only in this class and the cost-adjust class. The count and
    ''' work-order classes have no such member, so shared mapping code cannot assume it exists.
    ''' </summary>
    Private m_Accounting_Desc_TX As String

    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region "Public Properties..."

    ''' <summary>
    ''' Property to set and get dto GUID
    ''' </summary>
    ''' <value>Set or get the dto GUID</value>
    ''' <returns>Get the dto GUID</returns>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Property to set and get the inserted flag
    ''' </summary>
    ''' <value>Set or get the inserted flag</value>
    ''' <returns>Get the inserted flag</returns>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Property to set and get the changed flag
    ''' </summary>
    ''' <value>Set or get the changed flag</value>
    ''' <returns>Get the changed flag</returns>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Property to set and get the deleted flag
    ''' </summary>
    ''' <value>Set or get the deleted flag</value>
    ''' <returns>Get the deleted flag</returns>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Debit_Accounting_Account_ID As Decimal?
        Get
            Return m_Debit_Accounting_Account_ID
        End Get
        Set(value As Decimal?)
            m_Debit_Accounting_Account_ID = value
        End Set
    End Property

    Public Property Credit_Accounting_Account_ID As Decimal?
        Get
            Return m_Credit_Accounting_Account_ID
        End Get
        Set(value As Decimal?)
            m_Credit_Accounting_Account_ID = value
        End Set
    End Property

    ''' <summary>
    ''' One Amnt_NR serves both the debit and the credit account fields, and there is no per-side
    ''' amount. Lifted arithmetic makes an unset value propagate as Nothing through any sum it
    ''' enters.
    ''' </summary>
    Public Property Amnt_NR As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(value As Decimal?)
            m_Amnt_NR = value
        End Set
    End Property

    Public Property Accounting_Batch_ID As Decimal?
        Get
            Return m_Accounting_Batch_ID
        End Get
        Set(value As Decimal?)
            m_Accounting_Batch_ID = value
        End Set
    End Property

    Public Property Imported_YN As String
        Get
            Return m_Imported_YN
        End Get
        Set(value As String)
            m_Imported_YN = value
        End Set
    End Property

    Public Property Credit_Account_TX As String
        Get
            Return m_Credit_Account_TX
        End Get
        Set(value As String)
            m_Credit_Account_TX = value
        End Set
    End Property

    Public Property Credit_Name_TX As String
        Get
            Return m_Credit_Name_TX
        End Get
        Set(value As String)
            m_Credit_Name_TX = value
        End Set
    End Property

    Public Property Debit_Account_TX As String
        Get
            Return m_Debit_Account_TX
        End Get
        Set(value As String)
            m_Debit_Account_TX = value
        End Set
    End Property

    Public Property Debit_Name_TX As String
        Get
            Return m_Debit_Name_TX
        End Get
        Set(value As String)
            m_Debit_Name_TX = value
        End Set
    End Property

    Public Property Debit_Accounting_Dept_ID As Decimal?
        Get
            Return m_Debit_Accounting_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Debit_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Credit_Accounting_Dept_ID As Decimal?
        Get
            Return m_Credit_Accounting_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Credit_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Debit_Dept_TX As String
        Get
            Return m_Debit_Dept_TX
        End Get
        Set(value As String)
            m_Debit_Dept_TX = value
        End Set
    End Property

    Public Property Credit_Dept_TX As String
        Get
            Return m_Credit_Dept_TX
        End Get
        Set(value As String)
            m_Credit_Dept_TX = value
        End Set
    End Property

    Public Property Accounting_Desc_TX As String
        Get
            Return m_Accounting_Desc_TX
        End Get
        Set(value As String)
            m_Accounting_Desc_TX = value
        End Set
    End Property

#End Region

End Class
''' <summary>
''' Field-for-field twin of dtoV_AccountingInventoryAdjust, including Accounting_Desc_TX. With no
''' common interface, a routine meant to fill both needs either reflection, a generic approach keyed
''' on property names, or two copies of the same assignments.
''' </summary>
<Serializable()>
Public Class dtoV_AccountingInventoryCostAdjust

#Region "Private Variables..."

    Private m_Debit_Accounting_Account_ID As Decimal?
    Private m_Credit_Accounting_Account_ID As Decimal?
    Private m_Amnt_NR As Decimal?
    Private m_Accounting_Batch_ID As Decimal?
    Private m_Imported_YN As String
    Private m_Credit_Account_TX As String
    Private m_Credit_Name_TX As String
    Private m_Debit_Account_TX As String
    Private m_Debit_Name_TX As String
    Private m_Debit_Accounting_Dept_ID As Decimal?
    Private m_Credit_Accounting_Dept_ID As Decimal?
    Private m_Debit_Dept_TX As String
    Private m_Credit_Dept_TX As String
    ''' <summary>
    ''' Optional text like every other string here. An unset description is Nothing, not empty,
    ''' until a caller assigns one.
    ''' </summary>
    Private m_Accounting_Desc_TX As String

    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region "Public Properties..."

    ''' <summary>
    ''' Property to set and get dto GUID
    ''' </summary>
    ''' <value>Set or get the dto GUID</value>
    ''' <returns>Get the dto GUID</returns>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Property to set and get the inserted flag
    ''' </summary>
    ''' <value>Set or get the inserted flag</value>
    ''' <returns>Get the inserted flag</returns>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Property to set and get the changed flag
    ''' </summary>
    ''' <value>Set or get the changed flag</value>
    ''' <returns>Get the changed flag</returns>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Property to set and get the deleted flag
    ''' </summary>
    ''' <value>Set or get the deleted flag</value>
    ''' <returns>Get the deleted flag</returns>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Debit_Accounting_Account_ID As Decimal?
        Get
            Return m_Debit_Accounting_Account_ID
        End Get
        Set(value As Decimal?)
            m_Debit_Accounting_Account_ID = value
        End Set
    End Property

    Public Property Credit_Accounting_Account_ID As Decimal?
        Get
            Return m_Credit_Accounting_Account_ID
        End Get
        Set(value As Decimal?)
            m_Credit_Accounting_Account_ID = value
        End Set
    End Property

    Public Property Amnt_NR As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(value As Decimal?)
            m_Amnt_NR = value
        End Set
    End Property

    Public Property Accounting_Batch_ID As Decimal?
        Get
            Return m_Accounting_Batch_ID
        End Get
        Set(value As Decimal?)
            m_Accounting_Batch_ID = value
        End Set
    End Property

    Public Property Imported_YN As String
        Get
            Return m_Imported_YN
        End Get
        Set(value As String)
            m_Imported_YN = value
        End Set
    End Property

    Public Property Credit_Account_TX As String
        Get
            Return m_Credit_Account_TX
        End Get
        Set(value As String)
            m_Credit_Account_TX = value
        End Set
    End Property

    Public Property Credit_Name_TX As String
        Get
            Return m_Credit_Name_TX
        End Get
        Set(value As String)
            m_Credit_Name_TX = value
        End Set
    End Property

    Public Property Debit_Account_TX As String
        Get
            Return m_Debit_Account_TX
        End Get
        Set(value As String)
            m_Debit_Account_TX = value
        End Set
    End Property

    Public Property Debit_Name_TX As String
        Get
            Return m_Debit_Name_TX
        End Get
        Set(value As String)
            m_Debit_Name_TX = value
        End Set
    End Property

    Public Property Debit_Accounting_Dept_ID As Decimal?
        Get
            Return m_Debit_Accounting_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Debit_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Credit_Accounting_Dept_ID As Decimal?
        Get
            Return m_Credit_Accounting_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Credit_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Debit_Dept_TX As String
        Get
            Return m_Debit_Dept_TX
        End Get
        Set(value As String)
            m_Debit_Dept_TX = value
        End Set
    End Property

    Public Property Credit_Dept_TX As String
        Get
            Return m_Credit_Dept_TX
        End Get
        Set(value As String)
            m_Credit_Dept_TX = value
        End Set
    End Property

    Public Property Accounting_Desc_TX As String
        Get
            Return m_Accounting_Desc_TX
        End Get
        Set(value As String)
            m_Accounting_Desc_TX = value
        End Set
    End Property

#End Region

End Class
''' <summary>
''' Same debit/credit account and department layout as the adjustment classes, minus
''' Accounting_Desc_TX. In member names and types it is identical to dtoV_AccountingMfgWorkOrder.
''' </summary>
<Serializable()>
Public Class dtoV_AccountingInventoryCount

#Region "Private Variables..."

    Private m_Debit_Accounting_Account_ID As Decimal?
    Private m_Credit_Accounting_Account_ID As Decimal?
    Private m_Amnt_NR As Decimal?
    Private m_Accounting_Batch_ID As Decimal?
    Private m_Imported_YN As String
    Private m_Credit_Account_TX As String
    Private m_Credit_Name_TX As String
    Private m_Debit_Account_TX As String
    Private m_Debit_Name_TX As String
    Private m_Debit_Accounting_Dept_ID As Decimal?
    Private m_Credit_Accounting_Dept_ID As Decimal?
    Private m_Debit_Dept_TX As String
    ''' <summary>
    ''' The private field list ends here; of the adjustment class's members, only Accounting_Desc_TX
    ''' has no counterpart.
    ''' </summary>
    Private m_Credit_Dept_TX As String

    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region "Public Properties..."

    ''' <summary>
    ''' Property to set and get dto GUID
    ''' </summary>
    ''' <value>Set or get the dto GUID</value>
    ''' <returns>Get the dto GUID</returns>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Property to set and get the inserted flag
    ''' </summary>
    ''' <value>Set or get the inserted flag</value>
    ''' <returns>Get the inserted flag</returns>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Property to set and get the changed flag
    ''' </summary>
    ''' <value>Set or get the changed flag</value>
    ''' <returns>Get the changed flag</returns>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Property to set and get the deleted flag
    ''' </summary>
    ''' <value>Set or get the deleted flag</value>
    ''' <returns>Get the deleted flag</returns>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Debit_Accounting_Account_ID As Decimal?
        Get
            Return m_Debit_Accounting_Account_ID
        End Get
        Set(value As Decimal?)
            m_Debit_Accounting_Account_ID = value
        End Set
    End Property

    Public Property Credit_Accounting_Account_ID As Decimal?
        Get
            Return m_Credit_Accounting_Account_ID
        End Get
        Set(value As Decimal?)
            m_Credit_Accounting_Account_ID = value
        End Set
    End Property

    Public Property Amnt_NR As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(value As Decimal?)
            m_Amnt_NR = value
        End Set
    End Property

    Public Property Accounting_Batch_ID As Decimal?
        Get
            Return m_Accounting_Batch_ID
        End Get
        Set(value As Decimal?)
            m_Accounting_Batch_ID = value
        End Set
    End Property

    Public Property Imported_YN As String
        Get
            Return m_Imported_YN
        End Get
        Set(value As String)
            m_Imported_YN = value
        End Set
    End Property

    Public Property Credit_Account_TX As String
        Get
            Return m_Credit_Account_TX
        End Get
        Set(value As String)
            m_Credit_Account_TX = value
        End Set
    End Property

    Public Property Credit_Name_TX As String
        Get
            Return m_Credit_Name_TX
        End Get
        Set(value As String)
            m_Credit_Name_TX = value
        End Set
    End Property

    Public Property Debit_Account_TX As String
        Get
            Return m_Debit_Account_TX
        End Get
        Set(value As String)
            m_Debit_Account_TX = value
        End Set
    End Property

    Public Property Debit_Name_TX As String
        Get
            Return m_Debit_Name_TX
        End Get
        Set(value As String)
            m_Debit_Name_TX = value
        End Set
    End Property

    Public Property Debit_Accounting_Dept_ID As Decimal?
        Get
            Return m_Debit_Accounting_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Debit_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Credit_Accounting_Dept_ID As Decimal?
        Get
            Return m_Credit_Accounting_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Credit_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Debit_Dept_TX As String
        Get
            Return m_Debit_Dept_TX
        End Get
        Set(value As String)
            m_Debit_Dept_TX = value
        End Set
    End Property

    Public Property Credit_Dept_TX As String
        Get
            Return m_Credit_Dept_TX
        End Get
        Set(value As String)
            m_Credit_Dept_TX = value
        End Set
    End Property

#End Region

End Class
''' <summary>
''' Shares its entire member list with dtoV_AccountingInventoryCount: thirteen data fields plus the
''' four tracking members. It carries no work-order identifier of its own, so the rows are told
''' apart only by DtoGUID, the account and department values, the amount and the batch.
''' </summary>
<Serializable()>
Public Class dtoV_AccountingMfgWorkOrder

#Region "Private Variables..."

    Private m_Debit_Accounting_Account_ID As Decimal?
    Private m_Credit_Accounting_Account_ID As Decimal?
    Private m_Amnt_NR As Decimal?
    Private m_Accounting_Batch_ID As Decimal?
    Private m_Imported_YN As String
    Private m_Credit_Account_TX As String
    Private m_Credit_Name_TX As String
    Private m_Debit_Account_TX As String
    Private m_Debit_Name_TX As String
    Private m_Debit_Accounting_Dept_ID As Decimal?
    Private m_Credit_Accounting_Dept_ID As Decimal?
    Private m_Debit_Dept_TX As String
    Private m_Credit_Dept_TX As String

    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region "Public Properties..."

    ''' <summary>
    ''' Property to set and get dto GUID
    ''' </summary>
    ''' <value>Set or get the dto GUID</value>
    ''' <returns>Get the dto GUID</returns>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Property to set and get the inserted flag
    ''' </summary>
    ''' <value>Set or get the inserted flag</value>
    ''' <returns>Get the inserted flag</returns>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Property to set and get the changed flag
    ''' </summary>
    ''' <value>Set or get the changed flag</value>
    ''' <returns>Get the changed flag</returns>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Property to set and get the deleted flag
    ''' </summary>
    ''' <value>Set or get the deleted flag</value>
    ''' <returns>Get the deleted flag</returns>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Debit_Accounting_Account_ID As Decimal?
        Get
            Return m_Debit_Accounting_Account_ID
        End Get
        Set(value As Decimal?)
            m_Debit_Accounting_Account_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Like the debit account, this may be Nothing. An If that compares it with the debit account
    ''' while either is unset takes the False branch.
    ''' </summary>
    Public Property Credit_Accounting_Account_ID As Decimal?
        Get
            Return m_Credit_Accounting_Account_ID
        End Get
        Set(value As Decimal?)
            m_Credit_Accounting_Account_ID = value
        End Set
    End Property

    Public Property Amnt_NR As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(value As Decimal?)
            m_Amnt_NR = value
        End Set
    End Property

    Public Property Accounting_Batch_ID As Decimal?
        Get
            Return m_Accounting_Batch_ID
        End Get
        Set(value As Decimal?)
            m_Accounting_Batch_ID = value
        End Set
    End Property

    Public Property Imported_YN As String
        Get
            Return m_Imported_YN
        End Get
        Set(value As String)
            m_Imported_YN = value
        End Set
    End Property

    Public Property Credit_Account_TX As String
        Get
            Return m_Credit_Account_TX
        End Get
        Set(value As String)
            m_Credit_Account_TX = value
        End Set
    End Property

    Public Property Credit_Name_TX As String
        Get
            Return m_Credit_Name_TX
        End Get
        Set(value As String)
            m_Credit_Name_TX = value
        End Set
    End Property

    Public Property Debit_Account_TX As String
        Get
            Return m_Debit_Account_TX
        End Get
        Set(value As String)
            m_Debit_Account_TX = value
        End Set
    End Property

    Public Property Debit_Name_TX As String
        Get
            Return m_Debit_Name_TX
        End Get
        Set(value As String)
            m_Debit_Name_TX = value
        End Set
    End Property

    Public Property Debit_Accounting_Dept_ID As Decimal?
        Get
            Return m_Debit_Accounting_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Debit_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Credit_Accounting_Dept_ID As Decimal?
        Get
            Return m_Credit_Accounting_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Credit_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Debit_Dept_TX As String
        Get
            Return m_Debit_Dept_TX
        End Get
        Set(value As String)
            m_Debit_Dept_TX = value
        End Set
    End Property

    Public Property Credit_Dept_TX As String
        Get
            Return m_Credit_Dept_TX
        End Get
        Set(value As String)
            m_Credit_Dept_TX = value
        End Set
    End Property

#End Region

End Class
''' <summary>
''' A lookup row relating an account to a department, a link string, a name and a reference code.
''' Unlike the other six classes, it has no Amnt_NR, Accounting_Batch_ID or Imported_YN, so it
''' carries no posting values.
''' </summary>
<Serializable()>
Public Class dtoV_AccountingObjects

#Region "Private Variables..."

    ''' <summary>
    ''' Named Account_ID here, while the posting classes use Debit_Accounting_Account_ID and
    ''' Credit_Accounting_Account_ID. Joining them needs an explicit mapping, since no name matches
    ''' across the classes.
    ''' </summary>
    Private m_Account_ID As Decimal?
    Private m_Accounting_Dept_ID As Decimal?
    Private m_Accounting_Dept_Name_TX As String
    ''' <summary>
    ''' A single string link. It is not named like the Accounting_Link_ID of the payment class, so
    ''' name-based copying between them finds no match.
    ''' </summary>
    Private m_Link_TX As String
    Private m_Name_TX As String
    ''' <summary>
    ''' Stored as given, with no check on length or allowed values; an unset code reads back as
    ''' Nothing.
    ''' </summary>
    Private m_Ref_CD As String

    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region "Public Properties..."

    ''' <summary>
    ''' Property to set and get dto GUID
    ''' </summary>
    ''' <value>Set or get the dto GUID</value>
    ''' <returns>Get the dto GUID</returns>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Property to set and get the inserted flag
    ''' </summary>
    ''' <value>Set or get the inserted flag</value>
    ''' <returns>Get the inserted flag</returns>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Property to set and get the changed flag
    ''' </summary>
    ''' <value>Set or get the changed flag</value>
    ''' <returns>Get the changed flag</returns>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Property to set and get the deleted flag
    ''' </summary>
    ''' <value>Set or get the deleted flag</value>
    ''' <returns>Get the deleted flag</returns>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Account_ID As Decimal?
        Get
            Return m_Account_ID
        End Get
        Set(value As Decimal?)
            m_Account_ID = value
        End Set
    End Property

    Public Property Accounting_Dept_ID As Decimal?
        Get
            Return m_Accounting_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Accounting_Dept_Name_TX As String
        Get
            Return m_Accounting_Dept_Name_TX
        End Get
        Set(value As String)
            m_Accounting_Dept_Name_TX = value
        End Set
    End Property

    Public Property Link_TX As String
        Get
            Return m_Link_TX
        End Get
        Set(value As String)
            m_Link_TX = value
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property Ref_CD As String
        Get
            Return m_Ref_CD
        End Get
        Set(value As String)
            ' Plain assignment like every setter in this document. HasChanges stays False unless
            ' the caller sets it.
            m_Ref_CD = value
        End Set
    End Property

#End Region

End Class
#End Region
