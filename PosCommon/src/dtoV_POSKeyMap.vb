' Holds one key-mapping row: a numeric key identifier, an action string, a scan code, a flag
' string, a security identifier, a change date, a sold-item identifier, an active marker and a
' register number. Each value sits in a private field behind a property that stores and returns it
' without checks or conversion. The four bookkeeping members are only stored; nothing here updates
' them when a data property changes.
Imports System


''' <summary>
''' Formatters honoring this attribute write the private fields directly, so renaming a field alters
''' the serialized form.
''' </summary>
<Serializable()> _
Public Class dtoV_POSKeyMap

 Private m_DtoGUID as System.Guid
 Private m_IsInserted As Boolean
 Private m_HasChanges As Boolean
 Private m_IsDeleted As Boolean

    ' Fields 

  	Private m_KEY_ID as Decimal?
  	''' <summary>
  	''' ACTION, SCANCODE and FLAG are free strings. No parsing or validation happens here, so an
  	''' empty value or Nothing is stored as given.
  	''' </summary>
  	Private m_ACTION as String
  	Private m_SCANCODE as String
  	Private m_FLAG as String
  	''' <summary>
  	''' Identifiers use Decimal? so a missing value stays Nothing rather than zero. Check HasValue
  	''' before reading .Value, because .Value on Nothing throws InvalidOperationException.
  	''' </summary>
  	Private m_SECURITYID as Decimal?
  	''' <summary>
  	''' Not stamped automatically; it keeps whatever date the caller assigned.
  	''' </summary>
  	Private m_CHANGE_DT as DateTime?
  	Private m_STUFF_WE_SELL_ID as Decimal?
  	Private m_ACTIV_YN as String
  	Private m_REG_NO_NR as Decimal?
  	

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
    ''' <summary>
    ''' Only stored; changing ACTION or SCANCODE leaves it as it was.
    ''' </summary>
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
    
    
    Public Property KEY_ID() As Decimal?
        Get
            return m_KEY_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_KEY_ID = Value
        End Set
    End Property
    	
    Public Property ACTION() As String
        Get
            return m_ACTION
        End Get
        
        Set (Byval Value As String)
            m_ACTION = Value
        End Set
    End Property
    	
    Public Property SCANCODE() As String
        Get
            return m_SCANCODE
        End Get
        
        Set (Byval Value As String)
            m_SCANCODE = Value
        End Set
    End Property
    	
    Public Property FLAG() As String
        Get
            return m_FLAG
        End Get
        
        Set (Byval Value As String)
            m_FLAG = Value
        End Set
    End Property
    	
    Public Property SECURITYID() As Decimal?
        Get
            return m_SECURITYID
        End Get
        
        Set (Byval Value As Decimal?)
            m_SECURITYID = Value
        End Set
    End Property
    	
    Public Property CHANGE_DT() As DateTime?
        Get
            return m_CHANGE_DT
        End Get
        
        Set (Byval Value As DateTime?)
            m_CHANGE_DT = Value
        End Set
    End Property
    	
    Public Property STUFF_WE_SELL_ID() As Decimal?
        Get
            return m_STUFF_WE_SELL_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_STUFF_WE_SELL_ID = Value
        End Set
    End Property
    	
    Public Property ACTIV_YN() As String
        Get
            return m_ACTIV_YN
        End Get
        
        Set (Byval Value As String)
            m_ACTIV_YN = Value
        End Set
    End Property
    	
    Public Property REG_NO_NR() As Decimal?
        Get
            return m_REG_NO_NR
        End Get
        
        Set (Byval Value As Decimal?)
            m_REG_NO_NR = Value
        End Set
    End Property
    	
End Class 
 
