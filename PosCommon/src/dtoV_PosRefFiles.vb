' Holds one reference-file row: an identifier, a name, a type string, raw content bytes, an active
' marker, a modification date and a file path. Each value is stored in a private field and
' returned unchanged by its property, with no file access, encoding or validation. The DtoGUID,
' row-state flags and OriginalMod_DT are only stored, and nothing here keeps them in step with the
' data.
Imports System


''' <summary>
''' Formatters honoring this attribute serialize the private fields, including the whole byte array.
''' </summary>
<Serializable()> _
Public Class dtoV_PosRefFiles

 Private m_DtoGUID as System.Guid
 Private m_IsInserted As Boolean
 Private m_HasChanges As Boolean
 Private m_IsDeleted As Boolean

    ' Fields 

  	Private m_Ref_File_ID as Decimal?
  	Private m_Name_TX as String
  	Private m_Type as String
  	''' <summary>
  	''' Reference to the content bytes. The getter returns this same array and the setter keeps the
  	''' caller's array rather than a copy, so writing into either changes this object's content.
  	''' </summary>
  	Private m_Value_BL as Byte()
  	Private m_Activ_YN as String
  	Private m_Mod_DT as DateTime?
  	''' <summary>
  	''' FilePath is independent of Value_BL; nothing here reads from or writes to the path.
  	''' </summary>
  	Private m_FilePath as String
  	
    ''' <summary>
    ''' Kept apart from m_Mod_DT; neither is copied into the other by this class.
    ''' </summary>
    Private m_OriginalMod_DT as DateTime?

    ' constructor 
    Public Sub New()
        MyBase.new
    End Sub

    ' Properties 
    Public Property DtoGUID() As System.Guid
        Get
            Return (m_DtoGUID)
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return (m_IsInserted)
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return (m_HasChanges)
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return (m_IsDeleted)
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
    
    
    Public Property Ref_File_ID() As Decimal?
        Get
            return m_Ref_File_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Ref_File_ID = Value
        End Set
    End Property
    	
    Public Property Name_TX() As String
        Get
            return m_Name_TX
        End Get
        
        Set (Byval Value As String)
            m_Name_TX = Value
        End Set
    End Property
    	
    Public Property Type() As String
        Get
            return m_Type
        End Get
        
        Set (Byval Value As String)
            m_Type = Value
        End Set
    End Property
    	
    Public Property Value_BL() As Byte()
        Get
            return m_Value_BL
        End Get
        
        Set (Byval Value As Byte())
            m_Value_BL = Value
        End Set
    End Property
    	
    Public Property Activ_YN() As String
        Get
            return m_Activ_YN
        End Get
        
        Set (Byval Value As String)
            m_Activ_YN = Value
        End Set
    End Property
    	
    Public Property Mod_DT() As DateTime?
        Get
            return m_Mod_DT
        End Get
        
        Set (Byval Value As DateTime?)
            m_Mod_DT = Value
        End Set
    End Property
    	
    Public Property FilePath() As String
        Get
            return m_FilePath
        End Get
        
        Set (Byval Value As String)
            m_FilePath = Value
        End Set
    End Property
    	
    Public Property OriginalMod_DT() As DateTime?
        Get
            return m_OriginalMod_DT
        End Get
        
        Set (Byval Value As DateTime?)
            m_OriginalMod_DT = Value
        End Set
    End Property
    	
End Class 
 
