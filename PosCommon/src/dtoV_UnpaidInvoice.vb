' Carries one row of unpaid-invoice data as a flat, serializable set of values: invoice, customer,
' store and sale keys, status and terms codes, dates, bill-to and ship-to names and address parts,
' the invoice total and payments figures, and four bookkeeping members (DtoGUID, IsInserted,
' HasChanges, IsDeleted). Every property is a plain get and set over its own private field, with
' no validation and no link between members, so setting one value never changes another. Numeric
' values are Nullable(Of Decimal) and dates Nullable(Of Date), so an absent value is Nothing
' rather than zero or a minimum date. Option Strict Off lets callers assign values of other types
' with implicit narrowing conversions that are checked at run time instead of compile time.
' Whatever fills or saves an instance must set every value itself, the flags included, and the
' class needs no order of calls.
Option Strict Off
Imports GalriVik

''' <summary>
''' No field is marked to be skipped, so every private field below, the GUID and the three flags
''' included, is part of the serialized form; a deserialized copy is a separate object whose later
''' changes do not reach the original.
''' </summary>
<System.Serializable()>
Public Class dtoV_UnpaidInvoice

    ''' <summary>
    ''' Nothing until assigned; a nullable key keeps "no value" apart from 0, so callers test
    ''' HasValue before reading Value, which throws InvalidOperationException when empty.
    ''' </summary>
    Private m_Pymt_ID As Nullable(Of Decimal)

    Private m_Cust_ID As Nullable(Of Decimal)

    Private m_Invoice_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Ref_Invoice_Sts_CD and m_Status are two independent strings; neither setter reads or updates
    ''' the other.
    ''' </summary>
    Private m_Ref_Invoice_Sts_CD As String

    Private m_Ref_Ship_CD As String

    ''' <summary>
    ''' Ref_Terms_ID and Terms_Name_TX are stored separately, so assigning a new terms ID does not
    ''' refresh the terms name.
    ''' </summary>
    Private m_Ref_Terms_ID As Nullable(Of Decimal)

    Private m_Terms_Name_TX As String

    Private m_Cust_PO_TX As String

    Private m_Store_ID As Nullable(Of Decimal)

    Private m_InvoiceNo_TX As String

    Private m_Invoice_DT As Nullable(Of Date)

    Private m_Ship_DT As Nullable(Of Date)

    ''' <summary>
    ''' Stored as given, not computed from Invoice_DT or the terms: moving Invoice_DT to a later
    ''' date leaves Due_DT unchanged.
    ''' </summary>
    Private m_Due_DT As Nullable(Of Date)

    Private m_Creat_DT As Nullable(Of Date)

    Private m_Creat_BY As String

    Private m_Mod_DT As Nullable(Of Date)

    Private m_Mod_BY As String

    ''' <summary>
    ''' A plain string with no check on its content; it holds Nothing until assigned.
    ''' </summary>
    Private m_Activ_YN As String

    Private m_Bill_To_Name_TX As String

    ''' <summary>
    ''' The address ID and the bill-to text parts below are not linked; assigning a new ID leaves
    ''' the stored address, city, state, zip and country text as they were.
    ''' </summary>
    Private m_Bill_To_Address_ID As Nullable(Of Decimal)

    Private m_Ship_To_Name_TX As String

    Private m_Ship_To_Address_ID As Nullable(Of Decimal)

    Private m_Status As String

    Private m_Ship_To_Address_TX As String

    Private m_Ship_To_City_TX As String

    Private m_Ship_To_State_TX As String

    Private m_Ship_To_Zip_TX As String

    Private m_Ship_To_Country_TX As String

    Private m_Bill_To_Address_TX As String

    Private m_Bill_To_City_TX As String

    Private m_Bill_To_State_TX As String

    Private m_Bill_To_Zip_TX As String

    Private m_Bill_To_Country_TX As String

    Private m_FullName As String

    Private m_Sale_ID As Nullable(Of Decimal)

    Private m_Sale_Sale_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' The total and Payments_NR are kept separately and no balance is stored; with the language's
    ''' lifted operators, invoice_total_nr - Payments_NR gives 100 - 40 = 60 when both are set, but
    ''' Nothing when either is Nothing, such as a total of 100 with no payments value.
    ''' </summary>
    Private m_invoice_total_nr As Nullable(Of Decimal)

    Private m_Payments_NR As Nullable(Of Decimal)

    ''' <summary>
    ''' Kept apart from m_Mod_DT; nothing here copies one into the other, so both must be set by
    ''' whoever fills the object, and a later change to Mod_DT leaves this value as it was.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)

    ''' <summary>
    ''' Defaults to Guid.Empty; the class never creates a GUID, so an instance has a distinct
    ''' identifier only if the caller assigns one.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' The three flags start False and change only through their own setters; no data setter raises
    ''' HasChanges, so edits stay unflagged unless the caller sets it.
    ''' </summary>
    Private m_IsInserted As Boolean

    Private m_HasChanges As Boolean

    Private m_IsDeleted As Boolean

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get

        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The flags are independent of each other: nothing here stops IsInserted and IsDeleted from
    ''' both being True, so code that reads them decides which one counts.
    ''' </summary>
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get

        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get

        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get

        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored nullable as it is; the getter never substitutes zero for Nothing.
    ''' </summary>
    Public Property Pymt_ID() As Nullable(Of Decimal)
        Get
            Return m_Pymt_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Pymt_ID = value
        End Set
    End Property

    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Cust_ID = value
        End Set
    End Property

    Public Property Invoice_ID() As Nullable(Of Decimal)
        Get
            Return m_Invoice_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Invoice_ID = value
        End Set
    End Property

    Public Property Ref_Invoice_Sts_CD() As String
        Get
            Return m_Ref_Invoice_Sts_CD
        End Get

        Set(ByVal value As String)
            m_Ref_Invoice_Sts_CD = value
        End Set
    End Property

    Public Property Ref_Ship_CD() As String
        Get
            Return m_Ref_Ship_CD
        End Get

        Set(ByVal value As String)
            m_Ref_Ship_CD = value
        End Set
    End Property

    Public Property Ref_Terms_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Terms_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Ref_Terms_ID = value
        End Set
    End Property

    Public Property Terms_Name_TX() As String
        Get
            Return m_Terms_Name_TX
        End Get

        Set(ByVal value As String)
            m_Terms_Name_TX = value
        End Set
    End Property

    Public Property Cust_PO_TX() As String
        Get
            Return m_Cust_PO_TX
        End Get

        Set(ByVal value As String)
            m_Cust_PO_TX = value
        End Set
    End Property

    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Public Property InvoiceNo_TX() As String
        Get
            Return m_InvoiceNo_TX
        End Get

        Set(ByVal value As String)
            m_InvoiceNo_TX = value
        End Set
    End Property

    ''' <summary>
    ''' A date that is Nothing stays Nothing instead of becoming Date.MinValue; comparing it with
    ''' another date through lifted operators yields Nothing, which an If statement treats as False.
    ''' </summary>
    Public Property Invoice_DT() As Nullable(Of Date)
        Get
            Return m_Invoice_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Invoice_DT = value
        End Set
    End Property

    Public Property Ship_DT() As Nullable(Of Date)
        Get
            Return m_Ship_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Ship_DT = value
        End Set
    End Property

    Public Property Due_DT() As Nullable(Of Date)
        Get
            Return m_Due_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Due_DT = value
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get

        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get

        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get

        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Bill_To_Name_TX() As String
        Get
            Return m_Bill_To_Name_TX
        End Get

        Set(ByVal value As String)
            m_Bill_To_Name_TX = value
        End Set
    End Property

    Public Property Bill_To_Address_ID() As Nullable(Of Decimal)
        Get
            Return m_Bill_To_Address_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Bill_To_Address_ID = value
        End Set
    End Property

    Public Property Ship_To_Name_TX() As String
        Get
            Return m_Ship_To_Name_TX
        End Get

        Set(ByVal value As String)
            m_Ship_To_Name_TX = value
        End Set
    End Property

    Public Property Ship_To_Address_ID() As Nullable(Of Decimal)
        Get
            Return m_Ship_To_Address_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Ship_To_Address_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Free text with no set of allowed values enforced here, and not tied to Ref_Invoice_Sts_CD.
    ''' </summary>
    Public Property Status() As String
        Get
            Return m_Status
        End Get

        Set(ByVal value As String)
            m_Status = value
        End Set
    End Property

    ''' <summary>
    ''' The ship-to text parts mirror the bill-to set but are stored separately; copying one address
    ''' into the other is up to the caller.
    ''' </summary>
    Public Property Ship_To_Address_TX() As String
        Get
            Return m_Ship_To_Address_TX
        End Get

        Set(ByVal value As String)
            m_Ship_To_Address_TX = value
        End Set
    End Property

    Public Property Ship_To_City_TX() As String
        Get
            Return m_Ship_To_City_TX
        End Get

        Set(ByVal value As String)
            m_Ship_To_City_TX = value
        End Set
    End Property

    Public Property Ship_To_State_TX() As String
        Get
            Return m_Ship_To_State_TX
        End Get

        Set(ByVal value As String)
            m_Ship_To_State_TX = value
        End Set
    End Property

    Public Property Ship_To_Zip_TX() As String
        Get
            Return m_Ship_To_Zip_TX
        End Get

        Set(ByVal value As String)
            m_Ship_To_Zip_TX = value
        End Set
    End Property

    Public Property Ship_To_Country_TX() As String
        Get
            Return m_Ship_To_Country_TX
        End Get

        Set(ByVal value As String)
            m_Ship_To_Country_TX = value
        End Set
    End Property

    Public Property Bill_To_Address_TX() As String
        Get
            Return m_Bill_To_Address_TX
        End Get

        Set(ByVal value As String)
            m_Bill_To_Address_TX = value
        End Set
    End Property

    Public Property Bill_To_City_TX() As String
        Get
            Return m_Bill_To_City_TX
        End Get

        Set(ByVal value As String)
            m_Bill_To_City_TX = value
        End Set
    End Property

    Public Property Bill_To_State_TX() As String
        Get
            Return m_Bill_To_State_TX
        End Get

        Set(ByVal value As String)
            m_Bill_To_State_TX = value
        End Set
    End Property

    Public Property Bill_To_Zip_TX() As String
        Get
            Return m_Bill_To_Zip_TX
        End Get

        Set(ByVal value As String)
            m_Bill_To_Zip_TX = value
        End Set
    End Property

    Public Property Bill_To_Country_TX() As String
        Get
            Return m_Bill_To_Country_TX
        End Get

        Set(ByVal value As String)
            m_Bill_To_Country_TX = value
        End Set
    End Property

    Public Property FullName() As String
        Get
            Return m_FullName
        End Get

        Set(ByVal value As String)
            m_FullName = value
        End Set
    End Property

    ''' <summary>
    ''' Sale_ID and Sale_Sale_ID are two separate nullable values with no rule tying them, so either
    ''' can be set without the other.
    ''' </summary>
    Public Property Sale_ID() As Nullable(Of Decimal)
        Get
            Return m_Sale_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Sale_ID = value
        End Set
    End Property

    Public Property Sale_Sale_ID() As Nullable(Of Decimal)
        Get
            Return m_Sale_Sale_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Sale_Sale_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Spelled in lower case here but Invoice_Total_NR in dtoV_Unpaid_Charges; VB code binds either
    ''' spelling, while a case-sensitive lookup by name, such as default reflection, treats them as
    ''' different members.
    ''' </summary>
    Public Property invoice_total_nr() As Nullable(Of Decimal)
        Get
            Return m_invoice_total_nr
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_invoice_total_nr = value
        End Set
    End Property

    Public Property Payments_NR() As Nullable(Of Decimal)
        Get
            Return m_Payments_NR
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Payments_NR = value
        End Set
    End Property

    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
