''' <summary>
''' BaseDTO
''' </summary>
''' <remarks>
''' Used for object transfer between applications
''' </remarks>
<Serializable> _
Public Class dtoHQRefScaleDept


#Region "Class Members"
  ''' <summary>
  ''' The identifier is a Nullable(Of Decimal) that starts as Nothing, so a new instance reports
  ''' HasValue False until a caller assigns it. Reading .Value before that throws
  ''' InvalidOperationException, so test HasValue first.
  ''' </summary>
  Private m_Ref_Scale_Dept_ID As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' Starts as Nothing rather than an empty string, and the property never substitutes a default.
  ''' Callers that need text must handle Nothing themselves.
  ''' </summary>
  Private m_Name_TX As String = Nothing
  ''' <summary>
  ''' The creation and modification stamps are plain stored values. Nothing in this class fills them
  ''' in, so whichever code saves the object has to set them.
  ''' </summary>
  Private m_Creat_DT As System.Nullable(Of System.DateTime) = Nothing
  Private m_Creat_BY As String = Nothing
  Private m_Mod_DT As System.Nullable(Of System.DateTime) = Nothing
  Private m_Mod_BY As String = Nothing
  ''' <summary>
  ''' The setters take any text here, including Nothing. Values are not limited to a Y/N pair, so
  ''' the two _YN flags hold whatever the caller supplies.
  ''' </summary>
  Private m_Activ_YN As String = Nothing
  Private m_Default_YN As String = Nothing
  ''' <summary>
  ''' Kept apart from m_Mod_DT so the two timestamps can differ. Assigning Mod_DT through its
  ''' property leaves this field unchanged, and the reverse is also true.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of System.DateTime) = Nothing
#End Region


#Region "Public Properties"
    ''' <summary>
    ''' Like every data property below, the getter returns the field as stored and the setter
    ''' overwrites it with no check and no side effect. Assigning a value does not set HasChanges.
    ''' </summary>
    Public Property Ref_Scale_Dept_ID() As System.Nullable(Of Decimal) 
        Get
            Return m_Ref_Scale_Dept_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Ref_Scale_Dept_ID = value
        End Set
    End Property
    Public Property Name_TX() As String 
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property
    Public Property Creat_DT() As System.Nullable(Of System.DateTime) 
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
            m_Creat_DT = value
        End Set
    End Property
    Public Property Creat_BY() As String 
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property
    Public Property Mod_DT() As System.Nullable(Of System.DateTime) 
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
            m_Mod_DT = value
        End Set
    End Property
    Public Property Mod_BY() As String 
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property
    Public Property Activ_YN() As String 
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property
    Public Property Default_YN() As String 
        Get
            Return m_Default_YN
        End Get
        Set(ByVal value As String)
            m_Default_YN = value
        End Set
    End Property
    Public Property OriginalMod_DT() As System.Nullable(Of System.DateTime) 
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property
#End Region
#Region "Class Data Transfer Object Information"
  ''' <summary>
  ''' Left uninitialised, so it holds Guid.Empty until a caller assigns one. No constructor here
  ''' generates a value.
  ''' </summary>
  Private m_DtoGUID As System.Guid
  ''' <summary>
  ''' The three state flags start False and change only through their setters. Because the class is
  ''' marked Serializable, runtime serialization copies these private fields along with the data
  ''' fields.
  ''' </summary>
  Private m_IsInserted As Boolean = False
  ''' <summary>
  ''' Changing a data property above leaves this flag False. Code that edits the object must set it
  ''' explicitly.
  ''' </summary>
  Private m_HasChanges As Boolean = False
  ''' <summary>
  ''' The three flags are independent of one another. Nothing here stops IsInserted, HasChanges and
  ''' IsDeleted from all being True at once.
  ''' </summary>
  Private m_IsDeleted As Boolean = False
  ''' <summary>
  ''' Class property for Data Transfer Object reference.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property DtoGUID() As System.Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal Value As System.Guid)
      m_DtoGUID = Value
    End Set
  End Property
  ''' <summary>
  ''' Class property that inticates whether this data object has been inserted into the database.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property IsInserted() As Boolean
    Get
      Return m_IsInserted
    End Get
    Set(ByVal Value As Boolean)
      m_IsInserted = Value
    End Set
  End Property
  ''' <summary>
  ''' Class property that inticates whether this data object has changed.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property HasChanges() As Boolean
    Get
      Return m_HasChanges
    End Get
    Set(ByVal Value As Boolean)
      m_HasChanges = Value
    End Set
  End Property
  ''' <summary>
  ''' Class property that inticates whether this data object is marked for deletion in the database.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property IsDeleted() As Boolean
    Get
      Return m_IsDeleted
    End Get
    Set(ByVal Value As Boolean)
      m_IsDeleted = Value
    End Set
  End Property
#End Region
End Class
