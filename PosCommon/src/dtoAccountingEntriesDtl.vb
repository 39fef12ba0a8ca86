''' <summary>
''' Holds one accounting entry detail as plain data: debit and credit account, item and department
''' IDs, one amount, entry and batch dates, import markers, descriptive text and four tracking
''' members. Every property only reads or writes its own backing field, so no property affects
''' another and nothing is validated or derived. It shares many member names with dtoAccountingEntry
''' but does not derive from it. It has no Creat_DT, Creat_BY or OriginalMod_DT, so those values
''' have nowhere to go when data moves between the two types. The Serializable attribute makes every
''' private field, tracking flags included, part of the serialized form.
''' </summary>
<Serializable()>
Public Class dtoAccountingEntriesDtl

#Region " Class Members "

    ''' <summary>
    ''' Nothing until assigned; the class never generates an ID, so a fresh instance reports
    ''' HasValue False here.
    ''' </summary>
    Private m_Accounting_Entry_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The debit side is described by three separate IDs (account, item and
    ''' Debit_Accounting_Dept_ID) that are never checked against each other; any of them may be
    ''' Nothing while the others hold values.
    ''' </summary>
    Private m_Debit_Accounting_Account_ID As Nullable(Of Decimal)
    Private m_Debit_Accounting_Item_ID As Nullable(Of Decimal)
    Private m_Credit_Accounting_Account_ID As Nullable(Of Decimal)
    Private m_Credit_Accounting_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' A single amount serves both the debit and the credit side; no sign, range or rounding rule
    ''' is applied, so for example -12.50 or 0 is stored unchanged.
    ''' </summary>
    Private m_Amnt_NR As Nullable(Of Decimal)
    Private m_Entry_DT As Nullable(Of DateTime)
    Private m_Debit_Accounting_Dept_ID As Nullable(Of Decimal)
    Private m_Credit_Accounting_Dept_ID As Nullable(Of Decimal)
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Accounting_Desc_TX As String
    Private m_Taxable_YN As String
    Private m_Accounting_Batch_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Declared as Nullable(Of Decimal), so only a numeric value or Nothing can be stored here.
    ''' </summary>
    Private m_Doc_TX As Nullable(Of Decimal)
    ''' <summary>
    ''' Free-form String with no length or value check.
    ''' </summary>
    Private m_Source As String
    Private m_Imported_YN As String
    ''' <summary>
    ''' Independent of Imported_YN: setting one leaves the other unchanged, so callers must update
    ''' both together if the two are meant to agree.
    ''' </summary>
    Private m_Import_DT As Nullable(Of DateTime)
    Private m_Batch_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Held as a String, unlike the Nullable(Of Decimal) used by every other ID field in this
    ''' class, so comparing it with them needs an explicit conversion.
    ''' </summary>
    Private m_Accounting_Link_ID As String
    ''' <summary>
    ''' The class never creates a Guid; until a caller assigns one, every instance holds the same
    ''' default value here, so this field cannot tell instances apart.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Not raised by any setter here; changing Amnt_NR or any other field leaves it False unless
    ''' the caller sets it.
    ''' </summary>
    Private m_HasChanges As Boolean
    ''' <summary>
    ''' A marker only: setting it True removes nothing and clears no other field.
    ''' </summary>
    Private m_IsDeleted As Boolean

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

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

    Public Property Accounting_Entry_ID() As Nullable(Of Decimal)
        Get
            Return m_Accounting_Entry_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Accounting_Entry_ID = value
        End Set
    End Property

    Public Property Debit_Accounting_Account_ID() As Nullable(Of Decimal)
        Get
            Return m_Debit_Accounting_Account_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Debit_Accounting_Account_ID = value
        End Set
    End Property

    Public Property Debit_Accounting_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Debit_Accounting_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Debit_Accounting_Item_ID = value
        End Set
    End Property

    Public Property Credit_Accounting_Account_ID() As Nullable(Of Decimal)
        Get
            Return m_Credit_Accounting_Account_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Credit_Accounting_Account_ID = value
        End Set
    End Property

    Public Property Credit_Accounting_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Credit_Accounting_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Credit_Accounting_Item_ID = value
        End Set
    End Property

    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Amnt_NR = value
        End Set
    End Property

    Public Property Entry_DT() As Nullable(Of DateTime)
        Get
            Return m_Entry_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Entry_DT = value
        End Set
    End Property

    Public Property Debit_Accounting_Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Debit_Accounting_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Debit_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Credit_Accounting_Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Credit_Accounting_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Credit_Accounting_Dept_ID = value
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

    Public Property Accounting_Desc_TX() As String
        Get
            Return m_Accounting_Desc_TX
        End Get
        Set(ByVal value As String)
            m_Accounting_Desc_TX = value
        End Set
    End Property

    Public Property Taxable_YN() As String
        Get
            Return m_Taxable_YN
        End Get
        Set(ByVal value As String)
            m_Taxable_YN = value
        End Set
    End Property

    Public Property Accounting_Batch_ID() As Nullable(Of Decimal)
        Get
            Return m_Accounting_Batch_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Accounting_Batch_ID = value
        End Set
    End Property

    Public Property Doc_TX() As Nullable(Of Decimal)
        Get
            Return m_Doc_TX
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Doc_TX = value
        End Set
    End Property

    Public Property Source() As String
        Get
            Return m_Source
        End Get
        Set(ByVal value As String)
            m_Source = value
        End Set
    End Property

    Public Property Imported_YN() As String
        Get
            Return m_Imported_YN
        End Get
        Set(ByVal value As String)
            m_Imported_YN = value
        End Set
    End Property

    Public Property Import_DT() As Nullable(Of DateTime)
        Get
            Return m_Import_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Import_DT = value
        End Set
    End Property

    Public Property Batch_DT() As Nullable(Of DateTime)
        Get
            Return m_Batch_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Batch_DT = value
        End Set
    End Property

    Public Property Accounting_Link_ID() As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(ByVal value As String)
            m_Accounting_Link_ID = value
        End Set
    End Property

#End Region

End Class
