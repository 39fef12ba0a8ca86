' Holds one payment-type record as a serializable set of values: a code, a display name, several
' Y/N-style flags kept as strings, nullable audit dates, an optional accounting item id and a
' second modification date. Every property reads or writes its private field directly, with no
' checks, defaults or side effects, so any rule about allowed values or change tracking must be
' kept by callers. The four bookkeeping members DtoGUID, IsInserted, HasChanges and IsDeleted are
' independent of the data fields, and nothing here sets them when data changes.
Option Explicit On
Option Strict On

''' <summary>
''' Serializers that honour this attribute write the private m_ fields, not the properties, so
''' renaming or retyping a field changes the serialized shape of the object.
''' </summary>
<System.Serializable()>
Public Class dtoPOS_Ref_Pymt
    Private m_Ref_Sale_Pay_CD As String
    Private m_Name_TX As String
    ''' <summary>
    ''' The _YN fields are free strings; the class accepts any text or Nothing, so a test such as
    ''' comparing with "Y" is the caller's job.
    ''' </summary>
    Private m_Reg_Bal_Card_Pymt_YN As String
    ''' <summary>
    ''' Date? lets a missing timestamp stay Nothing instead of a placeholder date; check HasValue
    ''' before reading Value, which throws InvalidOperationException when empty.
    ''' </summary>
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Decimal? keeps "no item" apart from a real value: assigning 0D gives HasValue True, while an
    ''' untouched field gives HasValue False.
    ''' </summary>
    Private m_Accounting_Item_ID As Decimal?
    Private m_Created_By_Accounting_YN As String
    Private m_Invoice_Supported_YN As String
    Private m_Custom_Payment_YN As String
    ''' <summary>
    ''' Kept apart from m_Mod_DT and never copied from it here, so a caller that needs both the
    ''' loaded and the current modification time must set each one itself.
    ''' </summary>
    Private m_OriginalMod_DT As Date?
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Starts False and no setter in this class raises it; assigning Name_TX, for example, leaves
    ''' HasChanges exactly as it was.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' Identifies this instance apart from Ref_Sale_Pay_CD; no member here assigns it, so a caller
    ''' must set it before relying on it.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    Public Property Ref_Sale_Pay_CD As String
        Get
            Return m_Ref_Sale_Pay_CD
        End Get
        Set(value As String)
            m_Ref_Sale_Pay_CD = value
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

    Public Property Reg_Bal_Card_Pymt_YN As String
        Get
            Return m_Reg_Bal_Card_Pymt_YN
        End Get
        Set(value As String)
            m_Reg_Bal_Card_Pymt_YN = value
        End Set
    End Property

    Public Property Creat_DT As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(value As Date?)
            m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(value As Date?)
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property


    Public Property Accounting_Item_ID As Decimal?
        Get
            Return m_Accounting_Item_ID
        End Get
        Set(value As Decimal?)
            m_Accounting_Item_ID = value
        End Set
    End Property

    Public Property Created_By_Accounting_YN As String
        Get
            Return m_Created_By_Accounting_YN
        End Get
        Set(value As String)
            m_Created_By_Accounting_YN = value
        End Set
    End Property

    Public Property Invoice_Supported_YN As String
        Get
            Return m_Invoice_Supported_YN
        End Get
        Set(value As String)
            m_Invoice_Supported_YN = value
        End Set
    End Property

    Public Property Custom_Payment_YN As String
        Get
            Return m_Custom_Payment_YN
        End Get
        Set(value As String)
            m_Custom_Payment_YN = value
        End Set
    End Property

    Public Property OriginalMod_DT As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
