''' <summary>
''' Holds one log entry: a description, a receiving address string, a source string, a document
''' number and document text, the response text, and audit timestamps and users, together with the
''' shared tracking flags and identifier. Getters and setters are plain field access. The object is
''' therefore a passive container whose state changes only when a caller assigns a property. Because
''' it is marked Serializable, every private field goes with it across serialization.
''' </summary>
<Serializable()> _
Public Class dtoEmailLog

    Private m_Email_ID As System.Nullable(Of Decimal)
    Private m_Description_TX As String
    ''' <summary>
    ''' No format check is made, so any string, including an empty one or Nothing, is stored
    ''' unchanged.
    ''' </summary>
    Private m_Receiving_Email_TX As String
    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_BY As String
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Private m_Activ_YN As String
    Private m_Email_Source_TX As String
    ''' <summary>
    ''' Doc_NR and Doc_TX are stored independently, and the class does not derive one from the
    ''' other. A number of 1024 with Doc_TX left as Nothing is therefore a state this object
    ''' accepts.
    ''' </summary>
    Private m_Doc_NR As System.Nullable(Of Decimal)
    Private m_Doc_TX As String
    ''' <summary>
    ''' Kept as plain text. The class does not parse or shorten it, so its length is limited only by
    ''' what callers assign.
    ''' </summary>
    Private m_Postmark_Response_TX As String

    ''' <summary>
    ''' Not linked to Mod_DT. It changes only through its own setter, so it keeps an earlier value
    ''' for as long as callers leave it alone.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of System.DateTime)

    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    ''' <summary>
    ''' A plain Boolean that starts False on a new instance and changes only when assigned. Nothing
    ''' here sets it after a save.
    ''' </summary>
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property


    ''' <summary>
    ''' Nullable, so an entry with no identifier yet reads back as Nothing rather than 0.
    ''' </summary>
    Public Property Email_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Email_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Email_ID = value
        End Set
    End Property

    Public Property Description_TX() As String
        Get
            Return Me.m_Description_TX
        End Get
        Set(value As String)
            Me.m_Description_TX = value
        End Set
    End Property

    Public Property Receiving_Email_TX() As String
        Get
            Return Me.m_Receiving_Email_TX
        End Get
        Set(value As String)
            Me.m_Receiving_Email_TX = value
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(value As String)
            Me.m_Mod_BY = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(value As String)
            Me.m_Creat_BY = value
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_Creat_DT = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(value As String)
            Me.m_Activ_YN = value
        End Set
    End Property

    Public Property Email_Source_TX() As String
        Get
            Return Me.m_Email_Source_TX
        End Get
        Set(value As String)
            Me.m_Email_Source_TX = value
        End Set
    End Property

    Public Property Doc_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Doc_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Doc_NR = value
        End Set
    End Property

    Public Property Doc_TX() As String
        Get
            Return Me.m_Doc_TX
        End Get
        Set(value As String)
            Me.m_Doc_TX = value
        End Set
    End Property

    Public Property Postmark_Response_TX() As String
        Get
            Return Me.m_Postmark_Response_TX
        End Get
        Set(value As String)
            Me.m_Postmark_Response_TX = value
        End Set
    End Property

    Public Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_OriginalMod_DT = value
        End Set
    End Property

End Class
