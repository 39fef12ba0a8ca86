''' <summary>
''' Carries one line of a current special prices report: the item with its department and category
''' IDs and names, UPC, size and unit text, the special amount with its start and end times, the
''' regular price, a promotion name and a further Name_TX. Each property reads or writes only its
''' own field, so the class does no price arithmetic and does not check the time window. It keeps
''' the same four common flags as the other DTOs, which change only when a caller sets them. Being
''' Serializable, all private fields travel with the object under runtime serialization.
''' </summary>
<Serializable()>
Public Class dtoV_CurrentSpecialPricesReport

#Region "Properties"
    Private m_Item_ID As Decimal?
    Private m_Dept_ID As Decimal?
    ''' <summary>
    ''' Stored beside m_Dept_ID but not looked up from it, so the name and ID stay consistent only
    ''' if callers set both.
    ''' </summary>
    Private m_DeptnameTx As String
    Private m_Category_ID As Decimal?
    Private m_CatNameTx As String
    ''' <summary>
    ''' Text, so a code with leading zeros keeps them.
    ''' </summary>
    Private m_UPC_TX As String
    Private m_ItemNameTx As String
    ''' <summary>
    ''' Size and unit are separate text fields; nothing joins them into one display value.
    ''' </summary>
    Private m_Size_TX As String
    Private m_Unit_Name_TX As String
    ''' <summary>
    ''' Held apart from m_RegPrice; the class does not compute a saving or check that this amount is
    ''' lower.
    ''' </summary>
    Private m_Amnt_NR As Decimal?
    ''' <summary>
    ''' Start and end are independent nullable dates; an open-ended special can leave m_End_Time_DT
    ''' as Nothing.
    ''' </summary>
    Private m_Start_Time_DT As DateTime?
    Private m_End_Time_DT As DateTime?
    Private m_RegPrice As Decimal?
    ''' <summary>
    ''' Lowercase name is used as it stands; the property below exposes it under the same spelling.
    ''' </summary>
    Private m_promoname As String
    ''' <summary>
    ''' Separate from m_ItemNameTx; the class treats them as two unrelated strings.
    ''' </summary>
    Private m_Name_TX As String
#End Region

#Region "DTO Common Properties"
    Private m_DtoGUID As Guid
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property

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

    Public Property Item_ID As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(value As Decimal?)
            m_Item_ID = value
        End Set
    End Property
    Public Property Dept_ID As Decimal?
        Get
            Return m_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Dept_ID = value
        End Set
    End Property
    Public Property DeptnameTx As String
        Get
            Return m_DeptnameTx
        End Get
        Set(value As String)
            m_DeptnameTx = value
        End Set
    End Property
    Public Property Category_ID As Decimal?
        Get
            Return m_Category_ID
        End Get
        Set(value As Decimal?)
            m_Category_ID = value
        End Set
    End Property
    Public Property CatNameTx As String
        Get
            Return m_CatNameTx
        End Get
        Set(value As String)
            m_CatNameTx = value
        End Set
    End Property
    Public Property UPC_TX As String
        Get
            Return m_UPC_TX
        End Get
        Set(value As String)
            m_UPC_TX = value
        End Set
    End Property
    Public Property ItemNameTx As String
        Get
            Return m_ItemNameTx
        End Get
        Set(value As String)
            m_ItemNameTx = value
        End Set
    End Property
    Public Property Size_TX As String
        Get
            Return m_Size_TX
        End Get
        Set(value As String)
            m_Size_TX = value
        End Set
    End Property
    Public Property Unit_Name_TX As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(value As String)
            m_Unit_Name_TX = value
        End Set
    End Property
    Public Property Amnt_NR As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(value As Decimal?)
            m_Amnt_NR = value
        End Set
    End Property
    Public Property Start_Time_DT As DateTime?
        Get
            Return m_Start_Time_DT
        End Get
        Set(value As DateTime?)
            m_Start_Time_DT = value
        End Set
    End Property
    Public Property End_Time_DT As DateTime?
        Get
            Return m_End_Time_DT
        End Get
        Set(value As DateTime?)
            m_End_Time_DT = value
        End Set
    End Property
    ''' <summary>
    ''' Nullable, so an item with no regular price can still appear in the report.
    ''' </summary>
    Public Property RegPrice As Decimal?
        Get
            Return m_RegPrice
        End Get
        Set(value As Decimal?)
            m_RegPrice = value
        End Set
    End Property
    Public Property promoname As String
        Get
            Return m_promoname
        End Get
        Set(value As String)
            m_promoname = value
        End Set
    End Property
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property
End Class
