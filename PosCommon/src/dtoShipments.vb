''' <summary>
''' Holds one shipment row tied to an invoice, with tracking, charge, weight, package and web-link
''' data, as a serializable set of private fields behind plain get/set properties. Values go in and
''' come out unchanged, and the class derives nothing. Totals are not computed from per-package
''' figures, and the void indicator is just the stored text. The type comments on the fields name
''' the column each one mirrors. DtoGUID and the state flags are maintained only by callers.
''' </summary>
<Serializable()>
Public Class dtoShipments
    Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

	''' <summary>
	''' Both keys are number(15,0) held as Nullable Decimal. Setting Invoice_ID does not fill
	''' Invoice_Web_Link_ID or any other field.
	''' </summary>
	Private m_Shipment_ID As Nullable(Of Decimal) 'number(15,0)
	Private m_Invoice_ID As Nullable(Of Decimal) 'number(15,0)
	''' <summary>
	''' A bare number column with no precision recorded. Decimal keeps a fractional charge such as
	''' 12.35 exact, which binary floating point would not.
	''' </summary>
	Private m_Total_Charge_NR As Nullable(Of Decimal) 'number
	''' <summary>
	''' The 512-character text columns in this class get no length check from their setters.
	''' </summary>
	Private m_Track_TX As String 'VARCHAR2(512)
	Private m_Total_Weight_NR As Nullable(Of Decimal) 'number
	Private m_Ship_ID_TX As String 'VARCHAR2(512)
	''' <summary>
	''' One-character indicator column held as a String. Nothing, an empty string and
	''' multi-character text all pass through unchanged.
	''' </summary>
	Private m_Void_Ind_TX As String 'VARCHAR2(1)
	Private m_Ref_No_TX As String 'VARCHAR2(512)
	''' <summary>
	''' The package figures and the totals are independent. For example, with Packages_NR set to 3
	''' and Package_Charge_NR to 10, Total_Charge_NR stays at whatever was last assigned, not 30.
	''' </summary>
	Private m_Packages_NR As Nullable(Of Decimal) 'number
	Private m_Master_Ship_ID_TX As String 'VARCHAR2(512)
	Private m_Package_Charge_NR As Nullable(Of Decimal) 'number
	Private m_Package_Weight_NR As Nullable(Of Decimal) 'number
	''' <summary>
	''' Ref_Ship_CD and Web_Ship_CD are both 40-character code columns, but they are separate fields
	''' and setting one leaves the other unchanged.
	''' </summary>
	Private m_Ref_Ship_CD As String 'VARCHAR2(40)
	''' <summary>
	''' Web_Link_ID and Invoice_Web_Link_ID are separate number(15,0) values, and neither is derived
	''' from Shipment_ID or Invoice_ID.
	''' </summary>
	Private m_Web_Link_ID As Nullable(Of Decimal) 'number(15,0)
	Private m_Creat_DT As Nullable(Of DateTime) 'DATE
	Private m_Creat_BY As String 'VARCHAR2(10)
	Private m_Mod_DT As Nullable(Of DateTime) 'DATE
	Private m_Mod_BY As String 'VARCHAR2(10)
	Private m_Activ_YN As String 'VARCHAR2(1)
	Private m_Invoice_Web_Link_ID As Nullable(Of Decimal) 'number(15,0)
	Private m_Web_Ship_CD As String 'VARCHAR2(40)
    ''' <summary>
    ''' Holds its own date apart from Mod_DT, so the two can differ.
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
	''' <summary>
	''' Plain flag, False until a caller sets it; no other property changes it.
	''' </summary>
	Public Property IsInserted As Boolean
		Get
			Return m_IsInserted
		End Get
		Set(ByVal value As Boolean)
			m_IsInserted = value
		End Set
	End Property

	''' <summary>
	''' No column setter in this class raises this flag.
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

	Property Shipment_ID() As Nullable(Of Decimal)
		Get
			Return m_Shipment_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Shipment_ID = value
		End Set
	End Property
	Property Invoice_ID() As Nullable(Of Decimal)
		Get
			Return m_Invoice_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Invoice_ID = value
		End Set
	End Property
	''' <summary>
	''' Returns exactly the stored value; a sum of package charges is never substituted.
	''' </summary>
	Property Total_Charge_NR() As Nullable(Of Decimal)
		Get
			Return m_Total_Charge_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Total_Charge_NR = value
		End Set
	End Property
	Property Track_TX() As String
		Get
			Return m_Track_TX
		End Get
		Set(ByVal value As String)
			m_Track_TX = value
		End Set
	End Property
	Property Total_Weight_NR() As Nullable(Of Decimal)
		Get
			Return m_Total_Weight_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Total_Weight_NR = value
		End Set
	End Property
	Property Ship_ID_TX() As String
		Get
			Return m_Ship_ID_TX
		End Get
		Set(ByVal value As String)
			m_Ship_ID_TX = value
		End Set
	End Property
	''' <summary>
	''' The getter returns the raw text, so a comparison against a particular indicator letter is
	''' done by whoever reads it.
	''' </summary>
	Property Void_Ind_TX() As String
		Get
			Return m_Void_Ind_TX
		End Get
		Set(ByVal value As String)
			m_Void_Ind_TX = value
		End Set
	End Property
	Property Ref_No_TX() As String
		Get
			Return m_Ref_No_TX
		End Get
		Set(ByVal value As String)
			m_Ref_No_TX = value
		End Set
	End Property
	Property Packages_NR() As Nullable(Of Decimal)
		Get
			Return m_Packages_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Packages_NR = value
		End Set
	End Property
	''' <summary>
	''' Stored alongside Ship_ID_TX with no link between them, so either can be set without the
	''' other.
	''' </summary>
	Property Master_Ship_ID_TX() As String
		Get
			Return m_Master_Ship_ID_TX
		End Get
		Set(ByVal value As String)
			m_Master_Ship_ID_TX = value
		End Set
	End Property
	Property Package_Charge_NR() As Nullable(Of Decimal)
		Get
			Return m_Package_Charge_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Package_Charge_NR = value
		End Set
	End Property
	Property Package_Weight_NR() As Nullable(Of Decimal)
		Get
			Return m_Package_Weight_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Package_Weight_NR = value
		End Set
	End Property
	Property Ref_Ship_CD() As String
		Get
			Return m_Ref_Ship_CD
		End Get
		Set(ByVal value As String)
			m_Ref_Ship_CD = value
		End Set
	End Property
	Property Web_Link_ID() As Nullable(Of Decimal)
		Get
			Return m_Web_Link_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Web_Link_ID = value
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
	Property Mod_DT() As Nullable(Of DateTime)
		Get
			Return m_Mod_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Mod_DT = value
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
	Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal value As String)
			m_Activ_YN = value
		End Set
	End Property
	Property Invoice_Web_Link_ID() As Nullable(Of Decimal)
		Get
			Return m_Invoice_Web_Link_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Invoice_Web_Link_ID = value
		End Set
	End Property
	Property Web_Ship_CD() As String
		Get
			Return m_Web_Ship_CD
		End Get
		Set(ByVal value As String)
			m_Web_Ship_CD = value
		End Set
	End Property
    ''' <summary>
    ''' Changing Mod_DT does not update this property, and assigning this property does not update
    ''' Mod_DT.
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
