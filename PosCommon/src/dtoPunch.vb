''' <summary>
''' Represents a single time punch as a serializable set of nullable values and strings. It records
''' when the punch happened, its code and type, the user, the time period it falls in, approval and
''' change links, client details and audit stamps. Each property reads or writes its backing field
''' with no checks or side effects. Related values such as the three modification dates or the
''' change-from and change-to links are therefore only as consistent as the code that fills them.
''' The GUID and the inserted, changed and deleted flags are left entirely to the surrounding code.
''' </summary>
<Serializable()> _
Public Class dtoPunch
    Private m_Punch_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Punch_DT is a nullable Date, so a punch with no time recorded is possible and reads back as
    ''' Nothing.
    ''' </summary>
    Private m_Punch_DT As System.Nullable(Of Date)
    Private m_Ref_Punch_CD As String
    ''' <summary>
    ''' UserID is a nullable Decimal. Nothing here links it to Name_TX, which is stored on its own.
    ''' </summary>
    Private m_UserID As System.Nullable(Of Decimal)
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Mod_DT, Mod_Client_DT and Mod_UTC_DT are three unrelated fields. Nothing converts between
    ''' time zones or keeps them in step. A Date stored here keeps whatever Kind the caller gave it.
    ''' </summary>
    Private m_Mod_Client_DT As System.Nullable(Of Date)
    Private m_Mod_UTC_DT As System.Nullable(Of Date)
    Private m_Name_TX As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Client_TX and Client_Address_TX are free text and are not parsed or checked.
    ''' </summary>
    Private m_Client_TX As String
    Private m_Client_Address_TX As String
    ''' <summary>
    ''' time_period_id is written in lower case, unlike its neighbours, and its property keeps the
    ''' same spelling. Visual Basic itself ignores case, but code that finds properties by exact,
    ''' case-sensitive name must use this form.
    ''' </summary>
    Private m_time_period_id As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The period end is declared before the start, but order does not matter. No check requires
    ''' Time_Period_Start_DT to precede Time_Period_End_DT.
    ''' </summary>
    Private m_Time_Period_End_DT As System.Nullable(Of Date)
    Private m_Time_Period_Start_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Approved_YN is a String flag with no restriction on its letters.
    ''' </summary>
    Private m_Approved_YN As String
    ''' <summary>
    ''' Change_From_ID and Change_To_ID are two independent nullable links. Setting one does not set
    ''' the other, so callers must fill both to keep a chain of changes consistent.
    ''' </summary>
    Private m_Change_From_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Pending_Deactivate_YN is separate from Activ_YN; marking one does not alter the other.
    ''' </summary>
    Private m_Pending_Deactivate_YN As String
    Private m_Change_To_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Ref_Punch_Type_CD and Ref_Punch_Type_Name_TX are stored separately, and the name is not
    ''' looked up from the code.
    ''' </summary>
    Private m_Ref_Punch_Type_CD As String
    Private m_Ref_Punch_Type_Name_TX As String
    ''' <summary>
    ''' OriginalMod_DT is never filled from any of the three modification dates above.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of Date)
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted all start False. None of the data setters changes them.
    ''' </summary>
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property
    Public Property Punch_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Punch_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Punch_ID = Value
        End Set
    End Property
    Public Property Punch_DT As System.Nullable(Of Date)
        Get
            Return Me.m_Punch_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Punch_DT = Value
        End Set
    End Property
    Public Property Ref_Punch_CD As String
        Get
            Return Me.m_Ref_Punch_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Punch_CD = Value
        End Set
    End Property
    Public Property UserID As System.Nullable(Of Decimal)
        Get
            Return Me.m_UserID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_UserID = Value
        End Set
    End Property
    Public Property Creat_BY As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Creat_BY = Value
        End Set
    End Property
    Public Property Creat_DT As System.Nullable(Of Date)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Creat_DT = Value
        End Set
    End Property
    Public Property Mod_BY As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Mod_BY = Value
        End Set
    End Property
    Public Property Mod_DT As System.Nullable(Of Date)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Mod_DT = Value
        End Set
    End Property
    Public Property Mod_Client_DT As System.Nullable(Of Date)
        Get
            Return Me.m_Mod_Client_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Mod_Client_DT = Value
        End Set
    End Property
    Public Property Mod_UTC_DT As System.Nullable(Of Date)
        Get
            Return Me.m_Mod_UTC_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Mod_UTC_DT = Value
        End Set
    End Property
    Public Property Name_TX As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Name_TX = Value
        End Set
    End Property
    Public Property Activ_YN As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Activ_YN = Value
        End Set
    End Property
    Public Property Client_TX As String
        Get
            Return Me.m_Client_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Client_TX = Value
        End Set
    End Property
    Public Property Client_Address_TX As String
        Get
            Return Me.m_Client_Address_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Client_Address_TX = Value
        End Set
    End Property
    Public Property time_period_id As System.Nullable(Of Decimal)
        Get
            Return Me.m_time_period_id
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_time_period_id = Value
        End Set
    End Property
    Public Property Time_Period_End_DT As System.Nullable(Of Date)
        Get
            Return Me.m_Time_Period_End_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Time_Period_End_DT = Value
        End Set
    End Property
    Public Property Time_Period_Start_DT As System.Nullable(Of Date)
        Get
            Return Me.m_Time_Period_Start_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Time_Period_Start_DT = Value
        End Set
    End Property
    Public Property Approved_YN As String
        Get
            Return Me.m_Approved_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Approved_YN = Value
        End Set
    End Property
    Public Property Change_From_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Change_From_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Change_From_ID = Value
        End Set
    End Property
    Public Property Pending_Deactivate_YN As String
        Get
            Return Me.m_Pending_Deactivate_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Pending_Deactivate_YN = Value
        End Set
    End Property
    Public Property Change_To_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Change_To_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Change_To_ID = Value
        End Set
    End Property
    Public Property Ref_Punch_Type_CD As String
        Get
            Return Me.m_Ref_Punch_Type_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Punch_Type_CD = Value
        End Set
    End Property
    Public Property Ref_Punch_Type_Name_TX As String
        Get
            Return Me.m_Ref_Punch_Type_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Punch_Type_Name_TX = Value
        End Set
    End Property
    Public Property OriginalMod_DT As System.Nullable(Of Date)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_OriginalMod_DT = Value
        End Set
    End Property
End Class
