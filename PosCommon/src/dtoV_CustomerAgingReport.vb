''' <summary>
''' Aging row with four separate amount buckets and no total property.
''' </summary>
<Serializable()>
Public Class dtoV_CustomerAgingReport

#Region "Properties"
    ''' <summary>
    ''' Cust_ID is nullable, so a row can exist with no customer id; callers must check HasValue
    ''' before using it as a key or in comparisons.
    ''' </summary>
    Private m_Cust_ID As Decimal?
    ''' <summary>
    ''' FullName is stored text, not built from other fields.
    ''' </summary>
    Private m_FullName As String
    ''' <summary>
    ''' Each bucket is Decimal?. In VB, 10.00 + 20.00 + Nothing + 5.00 gives Nothing rather than
    ''' 35.00, so a total must use GetValueOrDefault or skip missing buckets.
    ''' </summary>
    Private m_ZeroToThirtyDays As Decimal?
    ''' <summary>
    ''' The four buckets are independent fields: nothing here checks that they are non-negative,
    ''' that at least one is set, or how they relate to each other.
    ''' </summary>
    Private m_ThirtyToSixtyDays As Decimal?
    Private m_SixtyToNinetyDays As Decimal?
    Private m_NinetyPlusDays As Decimal?
#End Region

#Region "DTO Common Properties"
    ''' <summary>
    ''' Because the class is Serializable, this GUID and the three flags below are serialized with
    ''' the amounts; nothing in this class assigns the GUID.
    ''' </summary>
    Private m_DtoGUID As Guid
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property

    ''' <summary>
    ''' The three state flags are plain storage and no setter changes another, so a row can be
    ''' IsInserted and IsDeleted at once; callers keep them consistent.
    ''' </summary>
    Private m_IsInserted As Boolean
	Public Property IsInserted() As Boolean
		Get
			Return m_IsInserted
		End Get
		Set(ByVal value As Boolean)
			m_IsInserted = value
		End Set
	End Property

    Private m_HasChanges As Boolean
	Public Property HasChanges() As Boolean
		Get
			Return m_HasChanges
		End Get
		Set(ByVal value As Boolean)
			m_HasChanges = value
		End Set
	End Property

    Private m_IsDeleted As Boolean
	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(ByVal value As Boolean)
			m_IsDeleted = value
		End Set
	End Property
#End Region


    Public Property Cust_ID As Decimal?
        Get
            Return m_Cust_ID
        End Get
        Set(value As Decimal?)
            m_Cust_ID = value
        End Set
    End Property
    Public Property FullName As String
        Get
            Return m_FullName
        End Get
        Set(value As String)
            m_FullName = value
        End Set
    End Property
    ''' <summary>
    ''' No bucket setter raises HasChanges, so code that edits amounts must set that flag itself.
    ''' </summary>
    Public Property ZeroToThirtyDays As Decimal?
        Get
            Return m_ZeroToThirtyDays
        End Get
        Set(value As Decimal?)
            m_ZeroToThirtyDays = value
        End Set
    End Property
    Public Property ThirtyToSixtyDays As Decimal?
        Get
            Return m_ThirtyToSixtyDays
        End Get
        Set(value As Decimal?)
            m_ThirtyToSixtyDays = value
        End Set
    End Property
    Public Property SixtyToNinetyDays As Decimal?
        Get
            Return m_SixtyToNinetyDays
        End Get
        Set(value As Decimal?)
            m_SixtyToNinetyDays = value
        End Set
    End Property
    ''' <summary>
    ''' Setting Nothing here leaves the other buckets as they were; a total over the row then needs
    ''' the missing-bucket handling noted above.
    ''' </summary>
    Public Property NinetyPlusDays As Decimal?
        Get
            Return m_NinetyPlusDays
        End Get
        Set(value As Decimal?)
            m_NinetyPlusDays = value
        End Set
    End Property

End Class
