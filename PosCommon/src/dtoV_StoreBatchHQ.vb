''' <summary>
''' Holds the fields of one store batch record: its ID, name, catalog ID, status and type codes,
''' batch and transmit dates, log text and audit columns. It stores only what callers or a
''' serializer assign and has no behavior of its own. DtoGUID and the IsInserted, HasChanges and
''' IsDeleted flags sit beside the data columns, but the class never sets them, so whatever loads or
''' edits the object must keep them in step. OriginalMod_DT is a separate slot from Mod_DT, and
''' nothing here copies one into the other.
''' </summary>
<Serializable()>
Public Class dtoV_StoreBatchHQ

    ''' <summary>
    ''' DtoGUID is a non-nullable Guid structure, and nothing in this class generates one, so the
    ''' caller must assign it to tell instances apart.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are independent Booleans that start False, and no
    ''' setter touches another. A combination such as IsInserted and IsDeleted both True is accepted
    ''' as is, so consuming code decides which flag wins.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' Numeric IDs are Nullable(Of Decimal). Nothing means no value, and reading .Value while
    ''' HasValue is False throws InvalidOperationException, so check HasValue or use
    ''' GetValueOrDefault.
    ''' </summary>
    Private m_Store_Batch_HQ_ID As System.Nullable(Of System.Decimal)
    Private m_Name_TX As System.String
    Private m_Store_Catalog_ID As System.Nullable(Of System.Decimal)
    ''' <summary>
    ''' Code and text fields are plain Strings with no validation on set, so any text, an empty
    ''' string or Nothing may be stored.
    ''' </summary>
    Private m_Ref_Batch_Status_CD As System.String
    ''' <summary>
    ''' Store_Batch_HQ_DT is kept apart from Creat_DT and Mod_DT, and setters store a DateTime
    ''' unchanged, including its Kind; no time-zone normalization happens here.
    ''' </summary>
    Private m_Store_Batch_HQ_DT As System.Nullable(Of System.DateTime)
    Private m_Log_TX As System.String
    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Private m_Creat_BY As System.String
    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_BY As System.String
    ''' <summary>
    ''' Activ_YN is a free String; the class does not restrict it to particular letters, so checks
    ''' on it belong to calling code.
    ''' </summary>
    Private m_Activ_YN As System.String
    Private m_Ref_HQ_Store_Batch_Type_CD As System.String
    Private m_Transmit_DT As System.Nullable(Of System.DateTime)
    ''' <summary>
    ''' OriginalMod_DT is only changed through its own setter, and assigning Mod_DT leaves it
    ''' untouched.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of System.DateTime)

#Region "Public Properties"

    Public Property DtoGUID As Guid
            Get
                Return m_DtoGUID
            End Get
            Set(value As Guid)
                m_DtoGUID = value
            End Set
        End Property

        Public Property IsInserted As Boolean
            Get
                Return m_IsInserted
            End Get
            Set(value As Boolean)
                m_IsInserted = value
            End Set
        End Property

        Public Property HasChanges As Boolean
            Get
                Return m_HasChanges
            End Get
            Set(value As Boolean)
                m_HasChanges = value
            End Set
        End Property

        Public Property IsDeleted As Boolean
            Get
                Return m_IsDeleted
            End Get
            Set(value As Boolean)
                m_IsDeleted = value
            End Set
        End Property

        Public Property Store_Batch_HQ_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Store_Batch_HQ_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Store_Batch_HQ_ID = Value
            End Set
        End Property


        Public Property Name_TX As System.String
            Get
                Return m_Name_TX
            End Get
            Set(ByVal Value As System.String)
                m_Name_TX = Value
            End Set
        End Property


        Public Property Store_Catalog_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Store_Catalog_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Store_Catalog_ID = Value
            End Set
        End Property


        Public Property Ref_Batch_Status_CD As System.String
            Get
                Return m_Ref_Batch_Status_CD
            End Get
            Set(ByVal Value As System.String)
                m_Ref_Batch_Status_CD = Value
            End Set
        End Property


        Public Property Store_Batch_HQ_DT As System.Nullable(Of System.DateTime)
            Get
                Return m_Store_Batch_HQ_DT
            End Get
            Set(ByVal Value As System.Nullable(Of System.DateTime))
                m_Store_Batch_HQ_DT = Value
            End Set
        End Property


        Public Property Log_TX As System.String
            Get
                Return m_Log_TX
            End Get
            Set(ByVal Value As System.String)
                m_Log_TX = Value
            End Set
        End Property


        Public Property Creat_DT As System.Nullable(Of System.DateTime)
            Get
                Return m_Creat_DT
            End Get
            Set(ByVal Value As System.Nullable(Of System.DateTime))
                m_Creat_DT = Value
            End Set
        End Property


        Public Property Creat_BY As System.String
            Get
                Return m_Creat_BY
            End Get
            Set(ByVal Value As System.String)
                m_Creat_BY = Value
            End Set
        End Property


        Public Property Mod_DT As System.Nullable(Of System.DateTime)
            Get
                Return m_Mod_DT
            End Get
            Set(ByVal Value As System.Nullable(Of System.DateTime))
                m_Mod_DT = Value
            End Set
        End Property


        Public Property Mod_BY As System.String
            Get
                Return m_Mod_BY
            End Get
            Set(ByVal Value As System.String)
                m_Mod_BY = Value
            End Set
        End Property


        Public Property Activ_YN As System.String
            Get
                Return m_Activ_YN
            End Get
            Set(ByVal Value As System.String)
                m_Activ_YN = Value
            End Set
        End Property

        ''' <summary>
        ''' The same property name and type appear on dtoV_StoreBatchHQDtl, but the two objects hold
        ''' their own copies, and changing this one does not update any detail object.
        ''' </summary>
        Public Property Ref_HQ_Store_Batch_Type_CD As System.String
        Get
            Return m_Ref_HQ_Store_Batch_Type_CD
        End Get
        Set(ByVal Value As System.String)
            m_Ref_HQ_Store_Batch_Type_CD = Value
        End Set
    End Property


    ''' <summary>
    ''' Transmit_DT is independent of Creat_DT and Mod_DT; no ordering between these dates is
    ''' enforced.
    ''' </summary>
    Public Property Transmit_DT As System.Nullable(Of System.DateTime)
        Get
            Return m_Transmit_DT
        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            m_Transmit_DT = Value
        End Set
    End Property

    ''' <summary>
    ''' In VB, = between two Nullable(Of DateTime) yields Nothing when either side is Nothing, and
    ''' If treats that as False. So Mod_DT = OriginalMod_DT is not True when both are unset;
    ''' Nullable.Equals treats two Nothing values as equal.
    ''' </summary>
    Public Property OriginalMod_DT As System.Nullable(Of System.DateTime)
            Get
                Return m_OriginalMod_DT
            End Get
            Set(ByVal Value As System.Nullable(Of System.DateTime))
                m_OriginalMod_DT = Value
            End Set
        End Property


#End Region

End Class
