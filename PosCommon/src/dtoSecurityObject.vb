''' <summary>
''' Holds one user-permission row, which links a user ID, an action code and an object ID, as a
''' serializable set of pass-through properties with no validation or change tracking. Most fields
''' mirror table columns, as their type comments show. ObjectName, Dept_ID, ActionName and
''' UserFullName carry no column comment and sit beside the column fields as extra values. DtoGUID
''' and the insert, change and delete flags are left entirely to callers; no property in the class
''' updates them.
''' </summary>
<Serializable()>
Public Class dtoSecurityObject
    ''' <summary>
    ''' Not linked to User_Perms_ID: two instances can share a database key yet carry different
    ''' values here, or the reverse.
    ''' </summary>
    Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' number(15,0) keys are Nullable Decimal, so an instance can exist with Nothing as its key.
    ''' </summary>
    Private m_User_Perms_ID As Nullable(Of Decimal) 'number(15,0)
    Private m_User_ID As Nullable(Of Decimal) 'number(15,0)
    ''' <summary>
    ''' The column caps this code at 20 characters. The setter still stores longer text unchanged.
    ''' </summary>
    Private m_Ref_User_Action_CD As String 'VARCHAR2(20)
    Private m_User_Object_ID As Nullable(Of Decimal) 'number(15,0)
    Private m_Creat_By As String 'VARCHAR2(10)
    Private m_Creat_Dt As Nullable(Of DateTime) 'DATE
    Private m_Mod_By As String 'VARCHAR2(10)
    Private m_Mod_Dt As Nullable(Of DateTime) 'DATE
	Private m_Activ_YN As String 'VARCHAR2(1)
	''' <summary>
	''' These four fields have no column comment and no link to the ID fields. For example, setting
	''' User_ID does not refresh UserFullName, and setting Ref_User_Action_CD does not refresh
	''' ActionName.
	''' </summary>
	Private m_ObjectName As String
	Private m_Dept_ID As Nullable(Of Decimal)
	Private m_ActionName As String
    Private m_UserFullName As String
    ''' <summary>
    ''' Separate copy of a modification date; assigning Mod_Dt does not touch it.
    ''' </summary>
    Private m_OriginalMod_Dt As Nullable(Of DateTime)
	Property DtoGUID As Guid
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
		Set(ByVal value As Boolean)
			m_IsInserted = value
		End Set
	End Property

	''' <summary>
	''' No setter in the class raises this flag, so it changes only when a caller assigns it.
	''' </summary>
	Public Property HasChanges As Boolean
		Get
			Return m_HasChanges
		End Get
		Set(ByVal value As Boolean)
			m_HasChanges = value
		End Set
	End Property
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
	''' <summary>
	''' The column properties below store and return their fields directly, with no null check,
	''' trimming or length limit.
	''' </summary>
	Property User_Perms_ID() As Nullable(Of Decimal)
		Get
			Return m_User_Perms_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_User_Perms_ID = value
        End Set
	End Property
	Property User_ID() As Nullable(Of Decimal)
		Get
			Return m_User_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_User_ID = value
        End Set
	End Property
	Property Ref_User_Action_CD() As String
		Get
			Return m_Ref_User_Action_CD
		End Get
		Set(ByVal value As String)
			m_Ref_User_Action_CD = value
        End Set
	End Property
	Property User_Object_ID() As Nullable(Of Decimal)
		Get
			Return m_User_Object_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_User_Object_ID = value
        End Set
	End Property
	Property Creat_By() As String
		Get
			Return m_Creat_By
		End Get
		Set(ByVal value As String)
			m_Creat_By = value
			
		End Set
	End Property
	Property Creat_Dt() As Nullable(Of DateTime)
		Get
			Return m_Creat_Dt
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Creat_Dt = value
            
        End Set
	End Property
	Property Mod_By() As String
		Get
			Return m_Mod_By
		End Get
		Set(ByVal value As String)
			m_Mod_By = value
			
		End Set
	End Property
	Property Mod_Dt() As Nullable(Of DateTime)
		Get
			Return m_Mod_Dt
		End Get
		Set(ByVal value As Nullable(Of DateTime))
		    m_Mod_Dt = value
        End Set
	End Property
	''' <summary>
	''' Backs a one-character column. Any string, including Nothing, is accepted as given.
	''' </summary>
	Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal value As String)
            m_Activ_YN = value
        End Set
	End Property
	Public Property ObjectName As String
		Get
			Return m_ObjectName
		End Get
		Set(value As String)
			m_ObjectName = value
		End Set
	End Property
	''' <summary>
	''' Nullable Decimal with no column width recorded, so any Decimal value or Nothing is kept.
	''' </summary>
	Public Property Dept_ID As Nullable(Of Decimal)
		Get
			Return m_Dept_ID
		End Get
		Set(value As Nullable(Of Decimal))
			m_Dept_ID = value
		End Set
	End Property
	Public Property ActionName As String
		Get
			Return m_ActionName
		End Get
		Set(value As String)
			m_ActionName = value
		End Set
	End Property
	Public Property UserFullName As String
        Get
            Return m_UserFullName
        End Get
        Set(value As String)
			m_UserFullName = value
		End Set
	End Property
    Public Property OriginalMod_Dt As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_Dt
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_OriginalMod_Dt = value

        End Set
    End Property
End Class
