''' <summary>
''' Carries one report category, keyed by a string code rather than a numeric ID, together with an
''' array of report name dtos, as serializable private fields behind plain get/set properties. No
''' property validates or links values, and the GUID, state flags and OriginalMod_DT are only ever
''' what callers assign.
''' </summary>
<System.Serializable()> _
Public Class dtoReportCategory

#Region " Member Variables "

    ''' <summary>
    ''' Reports starts as Nothing and is passed through by reference, so changes to elements after
    ''' assignment show up in this object. Report elements must be serializable too for field-based
    ''' serialization to work.
    ''' </summary>
    Private m_Reports() As dtoReportName
    ''' <summary>
    ''' The key is a String, unlike the nullable decimal IDs in sibling dtos. VB = on strings
    ''' follows Option Compare, which decides whether two codes differing only in case match.
    ''' </summary>
    Private m_Report_Category_CD As String
    Private m_Report_Category_Name_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' ShowOnMenu_YN is stored apart from Activ_YN; setting one does not change the other, so any
    ''' pairing of the two can exist.
    ''' </summary>
    Private m_ShowOnMenu_YN As String

    Private m_OriginalMod_DT As Nullable(Of Date)
    ' Use this to map from/to a corresponding dto on a web service for saving via a web service
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' State flags start False and are never changed by other setters; editing Reports or any field
    ''' leaves HasChanges as it was.
    ''' </summary>
    Private m_IsInserted As Boolean = False
    Private m_HasChanges As Boolean = False
    Private m_IsDeleted As Boolean = False
#End Region

#Region " Properties "

    Public Property Reports() As dtoReportName()
        Get
            Return m_Reports
        End Get
        Set(ByVal value As dtoReportName())
            m_Reports = value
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

    Public Property Report_Category_CD() As String
        Get
            Return m_Report_Category_CD
        End Get
        Set(ByVal Value As String)
            m_Report_Category_CD = Value
        End Set
    End Property

    Public Property Report_Category_Name_TX() As String
        Get
            Return m_Report_Category_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Report_Category_Name_TX = Value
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

    Public Property ShowOnMenu_YN() As String
        Get
            Return m_ShowOnMenu_YN
        End Get
        Set(ByVal Value As String)
            m_ShowOnMenu_YN = Value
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
            ' No guard here; the write-once rule depends on callers never assigning this after
            ' load, and comparisons with Mod_DT via = give Nothing when either side is Nothing.
            m_OriginalMod_DT = Value
        End Set
    End Property

#End Region

End Class
