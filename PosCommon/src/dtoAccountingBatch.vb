''' <summary>
''' Holds a batch record and its dtoAccountingEntry children as a serializable bag of values with no
''' behaviour: every property reads or writes one private field directly, with no validation,
''' defaulting or change tracking. Because the type is marked Serializable, runtime serialization
''' copies every private field, including the child array and the DtoGUID, IsInserted, HasChanges
''' and IsDeleted flags. Callers own all of this state and must set the flags and OriginalMod_DT
''' themselves, since no setter updates one field when another changes.
''' </summary>
<Serializable()> _
Public Class dtoAccountingBatch
	''' <summary>
	''' The child array is held by reference. The getter returns this same object, so a change to an
	''' element is seen by every holder of the batch. Nothing is stored as it is given.
	''' </summary>
	Private m_AccountingEntries As dtoAccountingEntry()
	''' <summary>
	''' This stays Nothing until assigned. In VB, comparing it with = while it is Nothing yields
	''' Nothing, which an If treats as False, so two batches that both lack a value never match that
	''' way.
	''' </summary>
	Private m_Accounting_Batch_ID As Nullable(Of Decimal)
	Private m_Batch_Name_TX As String
	Private m_Batch_DT As Nullable(Of DateTime)
	Private m_Import_DT As Nullable(Of DateTime)
	Private m_Imported_YN As String
	Private m_Creat_DT As Nullable(Of DateTime)
	Private m_Creat_BY As String
	Private m_Mod_DT As Nullable(Of DateTime)
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Accounting_Link_ID As String
	''' <summary>
	''' This is kept apart from m_Mod_DT: assigning Mod_DT leaves this field untouched, so the
	''' starting value and the current value can travel together.
	''' </summary>
	Private m_OriginalMod_DT As Nullable(Of DateTime)
	Private m_DtoGUID As System.Guid
	Private m_IsInserted As Boolean
	''' <summary>
	''' None of the other setters raises this flag; it changes only when a caller assigns
	''' HasChanges.
	''' </summary>
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

	Public Property AccountingEntries() As dtoAccountingEntry()
		Get
			Return m_AccountingEntries
		End Get
		Set(ByVal value As dtoAccountingEntry())
			' The setter stores the reference without copying it, so later edits to the passed
			' array show through this property.
			m_AccountingEntries = value
		End Set
	End Property
	Public Property DtoGUID As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As System.Guid)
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
	Public Property Accounting_Batch_ID As Nullable(Of Decimal)
		Get
			Return m_Accounting_Batch_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Accounting_Batch_ID = value
		End Set
	End Property
	Public Property Batch_Name_TX As String
		Get
			Return m_Batch_Name_TX
		End Get
		Set(ByVal value As String)
			m_Batch_Name_TX = value
		End Set
	End Property
	Public Property Batch_DT As Nullable(Of DateTime)
		Get
			Return m_Batch_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Batch_DT = value
		End Set
	End Property
	Public Property Import_DT As Nullable(Of DateTime)
		Get
			Return m_Import_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Import_DT = value
		End Set
	End Property
	Public Property Imported_YN As String
		Get
			Return m_Imported_YN
		End Get
		Set(ByVal value As String)
			m_Imported_YN = value
		End Set
	End Property
	Public Property Creat_DT As Nullable(Of DateTime)
		Get
			Return m_Creat_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Creat_DT = value
		End Set
	End Property
	Public Property Creat_BY As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal value As String)
			m_Creat_BY = value
		End Set
	End Property
	Public Property Mod_DT As Nullable(Of DateTime)
		Get
			Return m_Mod_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Mod_DT = value
		End Set
	End Property
	Public Property Mod_BY As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal value As String)
			m_Mod_BY = value
		End Set
	End Property
	Public Property Activ_YN As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal value As String)
			m_Activ_YN = value
		End Set
	End Property
	Public Property Accounting_Link_ID As String
		Get
			Return m_Accounting_Link_ID
		End Get
		Set(ByVal value As String)
			m_Accounting_Link_ID = value
		End Set
	End Property
	Public Property OriginalMod_DT As Nullable(Of DateTime)
		Get
			Return m_OriginalMod_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_OriginalMod_DT = value
		End Set
	End Property
End Class
