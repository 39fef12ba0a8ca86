''' <summary>
''' One store record. Date fields are Nullable so a row can carry no date. The _yn flags, license
''' key, API key and cloud URL are plain strings, stored as given without any check.
''' </summary>
Public Class store

#Region "Private member variables"
    ''' <summary>
    ''' Starts at 0D on a new instance, so a store whose ID was never set shows as "Name - 0" in
    ''' ConcatenatedNameAndId.
    ''' </summary>
    Private _store_id As Decimal
    ''' <summary>
    ''' String fields start as Nothing, not as empty strings, so callers comparing with "" need to
    ''' handle both cases.
    ''' </summary>
    Private _name_tx As String
    Private _sl_license_key_tx As String
    Private _sl_version_tx As String
    Private _sl_cloud_api_version_tx As String
    Private _sl_cloud_api_url_tx As String
    Private _api_key_tx As String
    ''' <summary>
    ''' Each _yn flag is its own string, and nothing here ties downloaded_yn to downloaded_dt or
    ''' keeps the two consistent.
    ''' </summary>
    Private _downloaded_yn As String
    Private _downloaded_dt As Nullable(Of DateTime)
    ''' <summary>
    ''' The creat and mod audit fields are never filled in by this class, so whoever creates or
    ''' saves a store must set them.
    ''' </summary>
    Private _creat_dt As Nullable(Of DateTime)
    Private _creat_by As String
    Private _mod_dt As Nullable(Of DateTime)
    Private _mod_by As String
    Private _activ_yn As String
    Private _version_update_dt As Nullable(Of DateTime)
    Private _internal_yn As String
#End Region

#Region "Properties"
    ''' <summary>
    ''' Each property passes straight through to its field, with no validation and no change
    ''' notification, so setting one has no side effects.
    ''' </summary>
    Property store_id() As Decimal
        Get
            Return _store_id
        End Get
        Set(ByVal Value As Decimal)
            _store_id = Value
        End Set
    End Property
    Property name_tx() As String
        Get
            Return _name_tx
        End Get
        Set(ByVal Value As String)
            _name_tx = Value
        End Set
    End Property
    Property sl_license_key_tx() As String
        Get
            Return _sl_license_key_tx
        End Get
        Set(ByVal Value As String)
            _sl_license_key_tx = Value
        End Set
    End Property
    Property sl_version_tx() As String
        Get
            Return _sl_version_tx
        End Get
        Set(ByVal Value As String)
            _sl_version_tx = Value
        End Set
    End Property
    Property sl_cloud_api_version_tx() As String
        Get
            Return _sl_cloud_api_version_tx
        End Get
        Set(ByVal Value As String)
            _sl_cloud_api_version_tx = Value
        End Set
    End Property
    Property sl_cloud_api_url_tx() As String
        Get
            Return _sl_cloud_api_url_tx
        End Get
        Set(ByVal Value As String)
            _sl_cloud_api_url_tx = Value
        End Set
    End Property
    Property api_key_tx() As String
        Get
            Return _api_key_tx
        End Get
        Set(ByVal Value As String)
            _api_key_tx = Value
        End Set
    End Property
    Property downloaded_yn() As String
        Get
            Return _downloaded_yn
        End Get
        Set(ByVal Value As String)
            _downloaded_yn = Value
        End Set
    End Property
    ''' <summary>
    ''' Reading .Value on an empty Nullable throws InvalidOperationException, so check HasValue or
    ''' call GetValueOrDefault first. The same applies to creat_dt, mod_dt and version_update_dt.
    ''' </summary>
    Property downloaded_dt() As Nullable(Of DateTime)
        Get
            Return _downloaded_dt
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            _downloaded_dt = Value
        End Set
    End Property
    Property creat_dt() As Nullable(Of DateTime)
        Get
            Return _creat_dt
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            _creat_dt = Value
        End Set
    End Property
    Property creat_by() As String
        Get
            Return _creat_by
        End Get
        Set(ByVal Value As String)
            _creat_by = Value
        End Set
    End Property
    Property mod_dt() As Nullable(Of DateTime)
        Get
            Return _mod_dt
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            _mod_dt = Value
        End Set
    End Property
    Property mod_by() As String
        Get
            Return _mod_by
        End Get
        Set(ByVal Value As String)
            _mod_by = Value
        End Set
    End Property
    Property activ_yn() As String
        Get
            Return _activ_yn
        End Get
        Set(ByVal Value As String)
            _activ_yn = Value
        End Set
    End Property
    Property version_update_dt() As Nullable(Of DateTime)
        Get
            Return _version_update_dt
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            _version_update_dt = Value
        End Set
    End Property
    Property internal_yn() As String
        Get
            Return _internal_yn
        End Get
        Set(ByVal Value As String)
            _internal_yn = Value
        End Set
    End Property
    ''' <summary>
    ''' Joins name and ID for display. name_tx "Main" with store_id 12D gives "Main - 12". A Decimal
    ''' keeps its scale, so 12.0D gives "Main - 12.0". A name of Nothing gives " - 12".
    ''' </summary>
    ReadOnly Property ConcatenatedNameAndId() As String
        Get
            ' String.Format uses the current culture, so the Decimal can print with a comma. For
            ' example, 12.5D gives "Main - 12,5" where the comma is the decimal separator.
            Return String.Format("{0} - {1}", name_tx, store_id)
        End Get
    End Property
#End Region

End Class
