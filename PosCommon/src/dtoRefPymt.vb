'---------------------------------------------------------------------------------------
' Module    : dtoRefPymt
' DateTime  : 6/21/2006 09:50
' Purpose   : DTO that represents ref_pymt table in DB
'
'---------------------------------------------------------------------------------------
''' <summary>
''' DTO that represents ref_pymt table in DB
''' </summary>
''' <history>
'''  06/21/2006  Created
'''  04/12/2008  Added functionality for "Custom Payments" in Add/Modify window
'''  07/02/2008  Added functionality to allow cashiers not to classify a credit 
'''              card payment as a payment for balance due.  
'''              Also support for accounting feature
''' </history>
<Serializable()> _
Public Class dtoRefPymt

    ''' <summary>
    ''' Code value that identifies the row. Any string is accepted, with no length or format check.
    ''' It stays Nothing until a caller assigns it, because no initializer or constructor sets it.
    ''' </summary>
    Private m_Ref_Sale_Pay_CD As String
    Private m_Name_TX As String
    ''' <summary>
    ''' This flag is held as a String rather than a Boolean, like every _YN field here. Any text,
    ''' including Nothing, is stored exactly as given, and callers decide which values mean yes.
    ''' </summary>
    Private m_Reg_Bal_Card_Pymt_YN As String
    ''' <summary>
    ''' Nullable date fields start with HasValue False. Reading .Value before a date is assigned
    ''' throws InvalidOperationException, so readers check HasValue first.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Nullable Decimal with no range check. Zero, negatives and fractions are all stored as given,
    ''' and Nothing means no value was assigned.
    ''' </summary>
    Private m_Accounting_Item_ID As Nullable(Of Decimal)
    Private m_Created_By_Accounting_YN As String
    ''' <summary>
    ''' Plain String flag with no link to Reg_Bal_Card_Pymt_YN or Custom_Payment_YN. Each of the
    ''' three is set on its own.
    ''' </summary>
    Private m_Invoice_Supported_YN As String


    Private m_Custom_Payment_YN As String 'Added 4/20/08
    ''' <summary>
    ''' Kept apart from m_Mod_DT. Nothing in this class copies one into the other, so callers fill
    ''' each one separately.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' The body is empty, so a new instance has Nothing strings, valueless nullables, False flags
    ''' and a DtoGUID equal to Guid.Empty.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' The constructor never assigns this, so every new instance holds Guid.Empty until a caller
    ''' sets a distinct value. Because the class is marked Serializable, this field travels with a
    ''' serialized instance along with all the other private fields.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are separate Booleans. No setter updates another, so
    ''' combinations such as IsInserted and IsDeleted both True can occur unless callers prevent
    ''' them.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    ''' <summary>
    ''' None of the data setters in this class raises this flag. It becomes True only when a caller
    ''' assigns it after editing.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Ref_Sale_Pay_CD() As String
        Get
            Return m_Ref_Sale_Pay_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Sale_Pay_CD = value
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property
    Public Property Reg_Bal_Card_Pymt_YN() As String
        Get
            Return m_Reg_Bal_Card_Pymt_YN
        End Get
        Set(ByVal value As String)
            m_Reg_Bal_Card_Pymt_YN = value
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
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
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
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
    Public Property Accounting_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Accounting_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Accounting_Item_ID = value
        End Set
    End Property
    Public Property Created_By_Accounting_YN() As String
        Get
            Return m_Created_By_Accounting_YN
        End Get
        Set(ByVal value As String)
            m_Created_By_Accounting_YN = value
        End Set
    End Property
    Public Property Invoice_Supported_YN() As String
        Get
            Return m_Invoice_Supported_YN
        End Get
        Set(ByVal value As String)
            m_Invoice_Supported_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as given. No check ties this value to the other _YN properties.
    ''' </summary>
    Public Property Custom_Payment_YN() As String
        Get
            Return m_Custom_Payment_YN
        End Get
        Set(ByVal value As String)
            m_Custom_Payment_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Returns whatever a caller last stored here. Assigning Mod_DT leaves this value unchanged.
    ''' </summary>
    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property


End Class
