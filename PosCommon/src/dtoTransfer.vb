''' <summary>
''' Carries one transfer between a source and a destination warehouse, with its array of transfer
''' detail dtos, as serializable private fields behind plain get/set properties. Warehouse IDs and
''' their display names, the status code and Status text, and the transfer, creation and
''' modification dates are all stored independently, so no setter keeps one in step with another.
''' DtoGUID, the state flags and OriginalMod_DT travel with the record and are set only by callers.
''' </summary>
<System.Serializable()> _
Public Class dtoTransfer

#Region " Member Variables "

    ' Note: These member variables should all be private with public Properties (below)

    Private m_TransferDtls() As dtoTransferDtl
    ''' <summary>
    ''' Transfer_ID may be Nothing; reading .Value then throws InvalidOperationException, so test
    ''' HasValue first.
    ''' </summary>
    Private m_Transfer_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' Ref_Transfer_Sts_CD and Status are separate strings; changing the code does not update
    ''' Status, so the two agree only if a caller sets both.
    ''' </summary>
    Private m_Ref_Transfer_Sts_CD As String
    ''' <summary>
    ''' Source and destination warehouse IDs are not compared, so they may hold the same value or
    ''' either may be Nothing; no check in this class prevents that.
    ''' </summary>
    Private m_Source_Warehouse_ID As Nullable(Of Decimal)
    Private m_Destination_Warehouse_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Transfer_DT is independent of Creat_DT and Mod_DT; none is defaulted to the current time, so
    ''' each is Nothing until assigned.
    ''' </summary>
    Private m_Transfer_DT As Nullable(Of DateTime)
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Status As String
    ''' <summary>
    ''' Warehouse names are stored beside the IDs rather than looked up, so changing
    ''' Source_Warehouse_ID leaves SourceWarehouseName as it was.
    ''' </summary>
    Private m_SourceWarehouseName As String
    Private m_DestinationWarehouseName As String

    Private m_OriginalMod_DT As Nullable(Of Date)
    ' Use this to map from/to a corresponding dto on a web service for saving via a web service
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' State flags start False and change only through their own setters; assigning TransferDtls or
    ''' any field does not set HasChanges.
    ''' </summary>
    Private m_IsInserted As Boolean = False
    Private m_HasChanges As Boolean = False
    Private m_IsDeleted As Boolean = False
#End Region

#Region " Properties "

    ''' <summary>
    ''' TransferDtls starts as Nothing and is stored and returned by reference without copying, so
    ''' element edits after assignment show up here. Element types must be serializable for
    ''' field-based serialization of the transfer to succeed.
    ''' </summary>
    Public Property TransferDtls() As dtoTransferDtl()
        Get
            Return m_TransferDtls
        End Get
        Set(ByVal Value As dtoTransferDtl())
            m_TransferDtls = Value
        End Set
    End Property

    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property

    Public Property Transfer_ID() As Nullable(Of Decimal)
        Get
            Return m_Transfer_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Transfer_ID = Value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Name_TX = Value
        End Set
    End Property

    Public Property Ref_Transfer_Sts_CD() As String
        Get
            Return m_Ref_Transfer_Sts_CD
        End Get
        Set(ByVal Value As String)
            m_Ref_Transfer_Sts_CD = Value
        End Set
    End Property

    Public Property Source_Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_Source_Warehouse_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Source_Warehouse_ID = Value
        End Set
    End Property

    Public Property Destination_Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_Destination_Warehouse_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Destination_Warehouse_ID = Value
        End Set
    End Property

    Public Property Transfer_DT() As Nullable(Of DateTime)
        Get
            Return m_Transfer_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            m_Transfer_DT = Value
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            m_Creat_DT = Value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            m_Creat_BY = Value
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            m_Mod_DT = Value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            m_Mod_BY = Value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property

    Public Property Status() As String
        Get
            Return m_Status
        End Get
        Set(ByVal Value As String)
            m_Status = Value
        End Set
    End Property

    Public Property SourceWarehouseName() As String
        Get
            Return m_SourceWarehouseName
        End Get
        Set(ByVal Value As String)
            m_SourceWarehouseName = Value
        End Set
    End Property

    Public Property DestinationWarehouseName() As String
        Get
            Return m_DestinationWarehouseName
        End Get
        Set(ByVal Value As String)
            m_DestinationWarehouseName = Value
        End Set
    End Property


    ''' <summary> 
    ''' This field is set once the object is retrieved from the database.  It is initially set to the Mod_DT value
    ''' from the database and then should not be updated within the dto.  The data tier will evaluate this to detect
    ''' attempts by one user to update a record after another user has modified it.
    ''' </summary>
    Public Property OriginalMod_DT() As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal Value As Date?)
            ' The setter has no guard, so the write-once rule is kept only by callers. Comparisons
            ' with Mod_DT via = give Nothing when either side is Nothing, while Nullable.Equals
            ' counts two empty values as equal.
            m_OriginalMod_DT = Value
        End Set
    End Property

#End Region

End Class
