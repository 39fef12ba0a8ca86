Option Strict On
''' <summary>
''' <para><pre>
''' Title:		POS Web
''' Description: 	Data Transfer object of Table/View V_OpenRegisterBalancingReport 
''' </pre></para>
''' </summary>
<Serializable()>
Public Class dtoV_OpenRegisterBalancingReport
    ''' <summary>
    ''' Holds one row of V_OpenRegisterBalancingReport as plain Serializable state with no
    ''' validation. Its private field names and types are the transferred shape.
    ''' </summary>
    Private m_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Nothing means no transaction date. Read .Value only after HasValue.
    ''' </summary>
    Private m_Trans_DT As Nullable(Of DateTime)
    Private m_Name_TX As String
    ''' <summary>
    ''' Decimal keeps sales figures exact when summed. Skip or default Nothing before summing,
    ''' because .Value throws on it.
    ''' </summary>
    Private m_Sales_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' The status code is held as text, and its value is not checked.
    ''' </summary>
    Private m_Ref_Reg_Bal_Sts_CD As String
    ''' <summary>
    ''' Unique identifier for each DTO transfer between server &amp; client
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Indicated whether is DTO was recently inserted 
    ''' </summary>
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Indicated whether is DTO was modified by the client
    ''' </summary>
    Private m_HasChanges As Boolean
    ''' <summary>
    ''' Indicate whether the DTO was deleted by the client
    ''' </summary>
    Private m_IsDeleted As Boolean

#Region " Constructors & Destructors"
    ''' <summary>
    ''' Standard Class Constructor
    ''' </summary>
    Public Sub New()
    End Sub
#End Region

#Region " DTO Constructors & Destructors "
    ''' <summary>
    ''' Unique identifier for each DTO transfer between server &amp; client
    ''' </summary>
    ''' <value>Returns/sets the GUID Value</value>
    Public Property DtoGUID() As Guid
        Get
            DtoGUID = m_DtoGUID
        End Get
        Set(value As Guid)
            ' The constructor does not set this, so the sender must assign it before each
            ' transfer.
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Indicates whether the DTO was recently inserted 
    ''' </summary>
    ''' <value>Returns / sets a boolean value</value>
    Public Property IsInserted() As Boolean
        Get
            IsInserted = m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Indicates whether is DTO was modified by the client
    ''' </summary>
    ''' <value>Returns / sets the boolean value</value>
    Public Property HasChanges() As Boolean
        Get
            HasChanges = m_HasChanges
        End Get
        Set(value As Boolean)
            ' This flag is independent of the column setters and of the other flags.
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Indicates whether the DTO has been marked for deletion from the database
    ''' </summary>
    ''' <value>Returns / sets the Boolean value</value>
    Public Property IsDeleted() As Boolean
        Get
            IsDeleted = m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region

#Region " Object Property Region"
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Store_ID = m_Store_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Public Property Trans_DT() As Nullable(Of DateTime)
        Get
            Trans_DT = m_Trans_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Trans_DT = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Name_TX = m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property Sales_NR() As Nullable(Of Decimal)
        Get
            Sales_NR = m_Sales_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Sales_NR = value
        End Set
    End Property

    Public Property Ref_Reg_Bal_Sts_CD() As String
        Get
            Ref_Reg_Bal_Sts_CD = m_Ref_Reg_Bal_Sts_CD
        End Get
        Set(value As String)
            m_Ref_Reg_Bal_Sts_CD = value
        End Set
    End Property
#End Region

End Class
