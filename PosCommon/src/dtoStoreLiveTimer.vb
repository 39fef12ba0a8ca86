''' <summary>
''' Holds the state of one timer entry as a serializable record. That state includes current and
''' previous time values, an index, a running indicator, a start time, links to an account, issue,
''' user and customer, contact details and a work-log note. The properties only store and return
''' their fields, and the class does no timing of its own. Time_NR is never advanced, and
''' Prev_Time_NR is never filled from Time_NR. As in the other DTOs, callers set DtoGUID and the
''' insert, change and delete flags.
''' </summary>
<Serializable()>
Public Class dtoStoreLiveTimer
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' The bare number columns here become Nullable Decimal with no scale limit recorded, so a
    ''' fractional value such as 90.5 is held exactly.
    ''' </summary>
    Private m_Time_NR As Nullable(Of Decimal) 'number
	''' <summary>
	''' Setting Time_NR does not copy the old value into this field. A caller that wants the
	''' previous value kept must assign it explicitly.
	''' </summary>
	Private m_Prev_Time_NR As Nullable(Of Decimal) 'number
	Private m_Timer_Index_NR As Nullable(Of Decimal) 'number
	Private m_Name_TX As String 'VARCHAR2(40)
	''' <summary>
	''' The column comment gives a width of 8 characters, wider than the one-character Activ_YN, and
	''' the setter checks neither the width nor the content.
	''' </summary>
	Private m_Is_Running_YN As String 'VARCHAR2(8)
	''' <summary>
	''' Independent of Time_NR; assigning a start time does not reset or recompute any time value.
	''' </summary>
	Private m_Start_Time_DT As Nullable(Of DateTime) 'DATE
	Private m_Account_NR As Nullable(Of Decimal) 'number
	Private m_Issue_ID As Nullable(Of Decimal) 'number
	Private m_Issue_Key_TX As String 'VARCHAR2(16)
	Private m_Work_Log_TX As String 'VARCHAR2(255)
	''' <summary>
	''' Spelled UserID, without the underscore that User_ID carries in the other DTOs, so code that
	''' maps fields by name must use this spelling.
	''' </summary>
	Private m_UserID As Nullable(Of Decimal) 'number
	''' <summary>
	''' Timer_ID is the only number(15,0) field here; the other numeric fields are bare number
	''' columns.
	''' </summary>
	Private m_Timer_ID As Nullable(Of Decimal) 'number(15,0)
	Private m_Activ_YN As String 'VARCHAR2(1)
	Private m_Mod_DT As Nullable(Of DateTime) 'DATE
	Private m_Creat_DT As Nullable(Of DateTime) 'DATE
	Private m_Creat_BY As String 'VARCHAR2(10)
	Private m_Mod_BY As String 'VARCHAR2(10)
	Private m_Cust_ID As Nullable(Of Decimal) 'number
	''' <summary>
	''' A 20-character phone column. The setter accepts longer or empty text unchanged.
	''' </summary>
	Private m_Phone_TX As String 'VARCHAR2(20)
	Private m_Contact_Name_TX As String 'VARCHAR2(40)
    ''' <summary>
    ''' No column comment; it keeps its own date apart from Mod_DT.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)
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
    ''' No setter in this class raises this flag, so it changes only when a caller assigns it.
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
    ''' Returns the stored value unchanged, so it never reflects elapsed time since Start_Time_DT.
    ''' </summary>
    Property Time_NR() As Nullable(Of Decimal)
		Get
			Return m_Time_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Time_NR = value
		End Set
	End Property
	Property Prev_Time_NR() As Nullable(Of Decimal)
		Get
			Return m_Prev_Time_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Prev_Time_NR = value
		End Set
	End Property
	Property Timer_Index_NR() As Nullable(Of Decimal)
		Get
			Return m_Timer_Index_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Timer_Index_NR = value
		End Set
	End Property
	Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal value As String)
			m_Name_TX = value
		End Set
	End Property
	''' <summary>
	''' The getter returns raw text, so any check for a particular running value is made by the
	''' reader.
	''' </summary>
	Property Is_Running_YN() As String
		Get
			Return m_Is_Running_YN
		End Get
		Set(ByVal value As String)
			m_Is_Running_YN = value
		End Set
	End Property
	Property Start_Time_DT() As Nullable(Of DateTime)
		Get
			Return m_Start_Time_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Start_Time_DT = value
		End Set
	End Property
	Property Account_NR() As Nullable(Of Decimal)
		Get
			Return m_Account_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Account_NR = value
		End Set
	End Property
	Property Issue_ID() As Nullable(Of Decimal)
		Get
			Return m_Issue_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Issue_ID = value
		End Set
	End Property
	Property Issue_Key_TX() As String
		Get
			Return m_Issue_Key_TX
		End Get
		Set(ByVal value As String)
			m_Issue_Key_TX = value
		End Set
	End Property
	Property Work_Log_TX() As String
		Get
			Return m_Work_Log_TX
		End Get
		Set(ByVal value As String)
			m_Work_Log_TX = value
		End Set
	End Property
	''' <summary>
	''' Not linked to Cust_ID or Account_NR; each ID is set on its own.
	''' </summary>
	Property UserID() As Nullable(Of Decimal)
		Get
			Return m_UserID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_UserID = value
		End Set
	End Property
	Property Timer_ID() As Nullable(Of Decimal)
		Get
			Return m_Timer_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Timer_ID = value
		End Set
	End Property
	Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal value As String)
			m_Activ_YN = value
		End Set
	End Property
	Property Mod_DT() As Nullable(Of DateTime)
		Get
			Return m_Mod_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Mod_DT = value
		End Set
	End Property
	Property Creat_DT() As Nullable(Of DateTime)
		Get
			Return m_Creat_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Creat_DT = value
		End Set
	End Property
	Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal value As String)
			m_Creat_BY = value
		End Set
	End Property
	Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal value As String)
			m_Mod_BY = value
		End Set
	End Property
	Property Cust_ID() As Nullable(Of Decimal)
		Get
			Return m_Cust_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Cust_ID = value
		End Set
	End Property
	Property Phone_TX() As String
		Get
			Return m_Phone_TX
		End Get
		Set(ByVal value As String)
			m_Phone_TX = value
		End Set
	End Property
	Property Contact_Name_TX() As String
		Get
			Return m_Contact_Name_TX
		End Get
		Set(ByVal value As String)
			m_Contact_Name_TX = value
		End Set
	End Property
    ''' <summary>
    ''' Declared Public explicitly, while the column properties rely on the default access. Both end
    ''' up Public, and this value is never updated from Mod_DT.
    ''' </summary>
    Public Property OriginalMod_DT As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_OriginalMod_DT = value

        End Set
    End Property
End Class
