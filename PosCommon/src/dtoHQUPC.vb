''' <summary>
''' BaseDTO
''' </summary>
''' <remarks>
''' Used for object transfer between applications
''' </remarks>
<Serializable> _
Public Class dtoHQUPC


#Region "Class Members"
  ''' <summary>
  ''' Starts as Nothing, so HasValue is False until assigned. Calling .Value on an unset value
  ''' throws InvalidOperationException.
  ''' </summary>
  Private m_UPC_ID As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' Held as a String, so leading zeros survive. For example "012345" keeps all six characters,
  ''' whereas storing it as a Decimal would give 12345. The setter does not check length or digits.
  ''' </summary>
  Private m_UPC_TX As String = Nothing
  ''' <summary>
  ''' Nullable, so a code not yet tied to an item can carry Nothing here. No check links it to an
  ''' existing item.
  ''' </summary>
  Private m_Item_ID As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' Any string is accepted, including Nothing. Nothing across instances prevents several objects
  ''' with the same Item_ID from each holding a primary marker.
  ''' </summary>
  Private m_Primary_YN As String = Nothing
  ''' <summary>
  ''' A free-text code kept separate from UPC_TX. Neither field is derived from the other.
  ''' </summary>
  Private m_Ref_UPC_CD As String = Nothing
  ''' <summary>
  ''' The creation and modification stamps are stored only. This class does not fill them, so they
  ''' stay Nothing unless assigned.
  ''' </summary>
  Private m_Creat_DT As System.Nullable(Of System.DateTime) = Nothing
  Private m_Creat_BY As String = Nothing
  Private m_Mod_DT As System.Nullable(Of System.DateTime) = Nothing
  Private m_Mod_BY As String = Nothing
  ''' <summary>
  ''' Accepts any string, including Nothing. Values are not restricted to Y or N.
  ''' </summary>
  Private m_Activ_YN As String = Nothing
  ''' <summary>
  ''' A second identifier kept beside UPC_ID. The two are independent, so either may be Nothing
  ''' while the other has a value.
  ''' </summary>
  Private m_StoreLiveCloud_UPC_ID As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' Stored separately from m_Mod_DT and m_OriginalMod_DT. Updating one of these timestamps never
  ''' changes the others.
  ''' </summary>
  Private m_StoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of System.DateTime) = Nothing
  ''' <summary>
  ''' Kept apart from m_Mod_DT, so an earlier timestamp can be retained here while Mod_DT is changed
  ''' through its property.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of System.DateTime) = Nothing
#End Region


#Region "Public Properties"
    ''' <summary>
    ''' Every property in this class is a direct pass-through with no validation or side effect.
    ''' Setting UPC_TX, for instance, leaves HasChanges False.
    ''' </summary>
    Public Property UPC_ID() As System.Nullable(Of Decimal) 
        Get
            Return m_UPC_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_UPC_ID = value
        End Set
    End Property
    ''' <summary>
    ''' Because the type is String, assigning Nothing and assigning "" are distinct states. The
    ''' setter preserves whichever is given.
    ''' </summary>
    Public Property UPC_TX() As String 
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            m_UPC_TX = value
        End Set
    End Property
    Public Property Item_ID() As System.Nullable(Of Decimal) 
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property
    Public Property Primary_YN() As String 
        Get
            Return m_Primary_YN
        End Get
        Set(ByVal value As String)
            m_Primary_YN = value
        End Set
    End Property
    Public Property Ref_UPC_CD() As String 
        Get
            Return m_Ref_UPC_CD
        End Get
        Set(ByVal value As String)
            m_Ref_UPC_CD = value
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
    Public Property StoreLiveCloud_UPC_ID() As System.Nullable(Of Decimal) 
        Get
            Return m_StoreLiveCloud_UPC_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_StoreLiveCloud_UPC_ID = value
        End Set
    End Property
    Public Property StoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of System.DateTime) 
        Get
            Return m_StoreLiveCloud_LastLocalUpdate_DT
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
            m_StoreLiveCloud_LastLocalUpdate_DT = value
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
  ''' No initialiser, so it equals Guid.Empty until a caller assigns it. Fresh instances cannot be
  ''' told apart by this value alone.
  ''' </summary>
  Private m_DtoGUID As System.Guid
  ''' <summary>
  ''' The flags start False and change only through their setters. As private fields of a
  ''' Serializable class, they are copied by runtime serialization along with the UPC data.
  ''' </summary>
  Private m_IsInserted As Boolean = False
  ''' <summary>
  ''' Not set by any data property. Code that edits the object must raise it explicitly if it wants
  ''' the edit noticed.
  ''' </summary>
  Private m_HasChanges As Boolean = False
  ''' <summary>
  ''' Independent of the other two flags. All three may be True together, because no rule here ties
  ''' them.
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
