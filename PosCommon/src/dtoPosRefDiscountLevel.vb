''' <summary>
''' Holds one discount level definition (id, name, amount, type code, active flag and change date)
''' as a serializable value object without behaviour. Each property simply stores and returns its
''' backing field. The insert, change and delete flags and DtoGUID are never set internally, so
''' callers are responsible for them.
''' </summary>
<Serializable()>
Public Class dtoPosRefDiscountLevel
    Public Sub New()
    End Sub


    Private m_DtoGUID As Guid
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property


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

    ''' <summary>
    ''' Nothing means the level has no id yet. The same name and Decimal? type appear on
    ''' dtoPosSaleDtlForReturn, so the two values compare without conversion.
    ''' </summary>
    Private m_Ref_Discount_Level_ID As Decimal?
    Public Property Ref_Discount_Level_ID As Decimal?
        Get
            Return m_Ref_Discount_Level_ID
        End Get
        Set(value As Decimal?)
            m_Ref_Discount_Level_ID = value
        End Set
    End Property

    Private m_Name_TX As String
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, with no sign or range check. The class does not tie its meaning to
    ''' Ref_Discount_Type_CD, so pairing the amount with its type code is left to callers.
    ''' </summary>
    Private m_Discount_Amnt_NR As Decimal?
    Public Property Discount_Amnt_NR As Decimal?
        Get
            Return m_Discount_Amnt_NR
        End Get
        Set(value As Decimal?)
            m_Discount_Amnt_NR = value
        End Set
    End Property


    Private m_Ref_Discount_Type_CD As String
    Public Property Ref_Discount_Type_CD As String
        Get
            Return m_Ref_Discount_Type_CD
        End Get
        Set(value As String)
            m_Ref_Discount_Type_CD = value
        End Set
    End Property

    Private m_Activ_YN As String
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property


    ''' <summary>
    ''' This class has only the current change date, with no separate original copy, so only this
    ''' single timestamp travels with an instance.
    ''' </summary>
    Private m_change_dt As Date?
    Public Property change_dt As Date?
        Get
            Return m_change_dt
        End Get
        Set(value As Date?)
            m_change_dt = value
        End Set
    End Property

End Class
