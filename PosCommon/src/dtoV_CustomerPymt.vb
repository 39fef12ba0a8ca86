' Represents one customer payment record as a flat, serializable set of values. These are keys
' tying it to a sale, customer, store and register, the amount and date, check, document and
' reference text, card approval data, a signature as raw bytes, audit columns and invoice fields.
' Each property is a direct pass-through to a private field, with no validation, conversion or
' change tracking inside the class. The Guid and the three flags sit beside the data for the
' caller's own bookkeeping, and nothing here ties them to the other values.
Imports System

<Serializable()>
Public Class dtoV_CustomerPymt

    ''' <summary>
    ''' The keys are nullable decimals, so a row not yet given a key carries no value rather than
    ''' zero.
    ''' </summary>
    Private m_Pymt_ID As Nullable(Of System.Decimal)

    Private m_Sale_ID As Nullable(Of System.Decimal)

    Private m_Cust_ID As Nullable(Of System.Decimal)

    Private m_Store_ID As Nullable(Of System.Decimal)

    ''' <summary>
    ''' Amnt_NR and Amnt_On_GC are separate nullable fields; the class does not relate or sum them.
    ''' </summary>
    Private m_Amnt_NR As Nullable(Of System.Decimal)

    Private m_Pay_DT As Nullable(Of System.DateTime)

    Private m_Ref_Sale_Pay_CD As String

    Private m_Ref_Card_CO_CD As String

    Private m_Reg_Num_NR As Nullable(Of System.Decimal)

    Private m_Check_TX As String

    Private m_Doc_Num_TX As String

    Private m_Ref_TX As String

    ''' <summary>
    ''' The two approval fields are spelled differently from each other; keep both names as they
    ''' stand, since the Serializable form is keyed by these field names.
    ''' </summary>
    Private m_APROVCODE_TX As String

    Private m_APPROVMSG_TX As String

    Private m_TransactionUID As String

    ''' <summary>
    ''' Stored by reference: the setter keeps the array it is given and the getter hands back that
    ''' same array, so changing its bytes from outside changes this object's data too.
    ''' </summary>
    Private m_Sig_BT() As Byte

    Private m_Amnt_On_GC As Nullable(Of System.Decimal)

    Private m_Cust_Name As String

    Private m_Creat_BY As String

    Private m_Creat_DT As Nullable(Of System.DateTime)

    Private m_Mod_BY As String

    Private m_Mod_DT As Nullable(Of System.DateTime)

    Private m_Activ_YN As String

    ''' <summary>
    ''' AcqRefData and ProcessData are plain strings held as given; the class neither parses nor
    ''' formats them.
    ''' </summary>
    Private m_AcqRefData As String

    Private m_ProcessData As String

    Private m_Name_TX As String

    Private m_POS_Sale_NR As Nullable(Of System.Decimal)

    ''' <summary>
    ''' Invoice_ID is a String here, whereas dtoV_CustomerPymtBalance types its Invoice_ID as a
    ''' nullable decimal, so moving a value between the two needs an explicit conversion.
    ''' </summary>
    Private m_Invoice_ID As String

    Private m_InvoiceNo_TX As String

    ''' <summary>
    ''' A second modified time beside Mod_DT; nothing in this class fills or compares it, so its
    ''' meaning comes from the code that sets it.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of System.DateTime)

    Private m_DtoGUID As System.Guid

    Private m_IsInserted As System.Boolean

    Private m_HasChanges As System.Boolean

    Private m_IsDeleted As System.Boolean

    ''' <summary>
    ''' Leaves every field at its type default: strings and Sig_BT are Nothing, nullable values have
    ''' none, and the flags are False.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set
            Me.m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As System.Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set
            Me.m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Not set by any setter in this class; editing Amnt_NR or any other property leaves it as it
    ''' was.
    ''' </summary>
    Public Property HasChanges() As System.Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set
            Me.m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Only a flag: setting it removes nothing and does not clear the data fields.
    ''' </summary>
    Public Property IsDeleted() As System.Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set
            Me.m_IsDeleted = value
        End Set
    End Property

    Public Property Pymt_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Pymt_ID
        End Get
        Set
            Me.m_Pymt_ID = value
        End Set
    End Property

    Public Property Sale_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Sale_ID
        End Get
        Set
            Me.m_Sale_ID = value
        End Set
    End Property

    Public Property Cust_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Cust_ID
        End Get
        Set
            Me.m_Cust_ID = value
        End Set
    End Property

    Public Property Store_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Store_ID
        End Get
        Set
            Me.m_Store_ID = value
        End Set
    End Property

    Public Property Amnt_NR() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Amnt_NR
        End Get
        Set
            Me.m_Amnt_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Pay_DT and Creat_DT are separate nullable times, and neither is filled from the other.
    ''' </summary>
    Public Property Pay_DT() As Nullable(Of System.DateTime)
        Get
            Return Me.m_Pay_DT
        End Get
        Set
            Me.m_Pay_DT = value
        End Set
    End Property

    Public Property Ref_Sale_Pay_CD() As String
        Get
            Return Me.m_Ref_Sale_Pay_CD
        End Get
        Set
            Me.m_Ref_Sale_Pay_CD = value
        End Set
    End Property

    Public Property Ref_Card_CO_CD() As String
        Get
            Return Me.m_Ref_Card_CO_CD
        End Get
        Set
            Me.m_Ref_Card_CO_CD = value
        End Set
    End Property

    Public Property Reg_Num_NR() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Reg_Num_NR
        End Get
        Set
            Me.m_Reg_Num_NR = value
        End Set
    End Property

    Public Property Check_TX() As String
        Get
            Return Me.m_Check_TX
        End Get
        Set
            Me.m_Check_TX = value
        End Set
    End Property

    Public Property Doc_Num_TX() As String
        Get
            Return Me.m_Doc_Num_TX
        End Get
        Set
            Me.m_Doc_Num_TX = value
        End Set
    End Property

    Public Property Ref_TX() As String
        Get
            Return Me.m_Ref_TX
        End Get
        Set
            Me.m_Ref_TX = value
        End Set
    End Property

    Public Property APROVCODE_TX() As String
        Get
            Return Me.m_APROVCODE_TX
        End Get
        Set
            Me.m_APROVCODE_TX = value
        End Set
    End Property

    Public Property APPROVMSG_TX() As String
        Get
            Return Me.m_APPROVMSG_TX
        End Get
        Set
            Me.m_APPROVMSG_TX = value
        End Set
    End Property

    Public Property TransactionUID() As String
        Get
            Return Me.m_TransactionUID
        End Get
        Set
            Me.m_TransactionUID = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored array itself, which is Nothing when no signature was assigned.
    ''' </summary>
    Public Property Sig_BT() As Byte()
        Get
            Return Me.m_Sig_BT
        End Get
        Set
            Me.m_Sig_BT = value
        End Set
    End Property

    Public Property Amnt_On_GC() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Amnt_On_GC
        End Get
        Set
            Me.m_Amnt_On_GC = value
        End Set
    End Property

    Public Property Cust_Name() As String
        Get
            Return Me.m_Cust_Name
        End Get
        Set
            Me.m_Cust_Name = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set
            Me.m_Creat_BY = value
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of System.DateTime)
        Get
            Return Me.m_Creat_DT
        End Get
        Set
            Me.m_Creat_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set
            Me.m_Mod_BY = value
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of System.DateTime)
        Get
            Return Me.m_Mod_DT
        End Get
        Set
            Me.m_Mod_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Activ_YN accepts any string; the class does not limit it to particular letters.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set
            Me.m_Activ_YN = value
        End Set
    End Property

    Public Property AcqRefData() As String
        Get
            Return Me.m_AcqRefData
        End Get
        Set
            Me.m_AcqRefData = value
        End Set
    End Property

    Public Property ProcessData() As String
        Get
            Return Me.m_ProcessData
        End Get
        Set
            Me.m_ProcessData = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set
            Me.m_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' POS_Sale_NR is a nullable decimal, unlike the string InvoiceNo_TX that follows.
    ''' </summary>
    Public Property POS_Sale_NR() As Nullable(Of System.Decimal)
        Get
            Return Me.m_POS_Sale_NR
        End Get
        Set
            Me.m_POS_Sale_NR = value
        End Set
    End Property

    Public Property Invoice_ID() As String
        Get
            Return Me.m_Invoice_ID
        End Get
        Set
            Me.m_Invoice_ID = value
        End Set
    End Property

    Public Property InvoiceNo_TX() As String
        Get
            Return Me.m_InvoiceNo_TX
        End Get
        Set
            Me.m_InvoiceNo_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Getter and setter go straight to m_OriginalMod_DT; reading it before assignment gives a
    ''' Nullable with HasValue False.
    ''' </summary>
    Public Property OriginalMod_DT() As Nullable(Of System.DateTime)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set
            Me.m_OriginalMod_DT = value
        End Set
    End Property


End Class
