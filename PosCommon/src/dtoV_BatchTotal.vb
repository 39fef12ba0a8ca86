''' <summary>
''' Carries batch total values between layers: an amount, card-company and sale-pay codes, register
''' number, pay date, store, batch setup identifiers, a batch name and an active flag. Each property
''' reads and writes its own private field and nothing else, so no value is computed, checked or
''' linked to another here. The four common flags change only when a caller sets them. Because the
''' class is marked Serializable, runtime serialization copies every private field, the flags
''' included.
''' </summary>
<Serializable()>
Public Class dtoV_BatchTotal


	''' <summary>
	''' Nullable, so a missing amount stays Nothing instead of reading as zero; HasValue tells a
	''' total of 0 apart from no total at all.
	''' </summary>
	Private m_Amount_NR As Decimal?
	Private m_Ref_Card_Co_CD As String
	Private m_Ref_Sale_Pay_cd As String
	Private m_Reg_Num_NR As Decimal?
	''' <summary>
	''' Nothing here means no pay date was given, which is distinct from any real date value.
	''' </summary>
	Private m_Pay_DT As DateTime?
	Private m_Store_ID As Decimal?
	''' <summary>
	''' Both the numeric setup ID and the code field below are kept; the class does not derive one
	''' from the other or keep them consistent.
	''' </summary>
	Private m_Reg_Bal_Batch_Setup_ID As Decimal?
	Private m_Ref_Reg_Bal_Batch_Setup_CD As String
	Private m_Batch_Name As String
	Private m_Activ_YN As String

#Region "DTO Common Properties"
	''' <summary>
	''' Never generated by this class; it keeps its default value until a caller assigns one.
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

	Private m_IsInserted As Boolean
	Public Property IsInserted() As Boolean
		Get
			Return m_IsInserted
		End Get
		Set(ByVal value As Boolean)
			m_IsInserted = value
		End Set
	End Property

	''' <summary>
	''' Setting a data property below does not raise this flag; whoever edits the object must set it
	''' for the change to be seen.
	''' </summary>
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


    Public Property Amount_NR As Decimal?
        Get
            Return m_Amount_NR
        End Get
        Set(value As Decimal?)
            m_Amount_NR = value
        End Set
    End Property
    Public Property Ref_Card_Co_CD As String
        Get
            Return m_Ref_Card_Co_CD
        End Get
        Set(value As String)
            m_Ref_Card_Co_CD = value
        End Set
    End Property
    Public Property Ref_Sale_Pay_cd As String
        Get
            Return m_Ref_Sale_Pay_cd
        End Get
        Set(value As String)
            m_Ref_Sale_Pay_cd = value
        End Set
    End Property
    Public Property Reg_Num_NR As Decimal?
        Get
            Return m_Reg_Num_NR
        End Get
        Set(value As Decimal?)
            m_Reg_Num_NR = value
        End Set
    End Property
    Public Property Pay_DT As DateTime?
        Get
            Return m_Pay_DT
        End Get
        Set(value As DateTime?)
            m_Pay_DT = value
        End Set
    End Property
    Public Property Store_ID As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(value As Decimal?)
            m_Store_ID = value
        End Set
    End Property
    Public Property Reg_Bal_Batch_Setup_ID As Decimal?
        Get
            Return m_Reg_Bal_Batch_Setup_ID
        End Get
        Set(value As Decimal?)
            m_Reg_Bal_Batch_Setup_ID = value
        End Set
    End Property
    Public Property Ref_Reg_Bal_Batch_Setup_CD As String
        Get
            Return m_Ref_Reg_Bal_Batch_Setup_CD
        End Get
        Set(value As String)
            m_Ref_Reg_Bal_Batch_Setup_CD = value
        End Set
    End Property
    Public Property Batch_Name As String
        Get
            Return m_Batch_Name
        End Get
        Set(value As String)
            m_Batch_Name = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as plain text with no check, so values other than a Y or N, including Nothing, pass
    ''' through unchanged.
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property


End Class
