' Holds one reference record of twelve values as an editable object, keeping each value in three
' copies. The current field is read and written through a setter that raises a change notification
' only when the value really changes. The edit backup is taken by BeginEdit and restored by
' CancelEdit. The original snapshot is taken by AcceptChanges and exposed through the Original
' properties. LoadDataFromDto fills the object from a dtoRefPymt and by default accepts the result
' as the original state, while GetDto builds a fresh dto and GetClone copies the values into a new
' object.
Option Strict Off

Imports PosCommon

Public Class RefPymt
       Inherits GalriVik.BaseBizDataObject

#Region "Local Variables"
	' Dto Identification
	Private m_DtoGUID As System.Guid
	''' <summary>
	''' Last dto passed to LoadDataFromDto or built by GetDto; GetDto replaces it with a new
	''' instance on every call.
	''' </summary>
	Private m_Dto As dtoRefPymt
	' Fields or Properties
	Private m_Ref_Sale_Pay_CD As String
	Private m_Name_TX As String
	Private m_Reg_Bal_Card_Pymt_YN As String
	Private m_Creat_DT As System.Nullable(Of DateTime)
	Private m_Creat_BY As String
	Private m_Mod_DT As System.Nullable(Of DateTime)
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Accounting_Item_ID As System.Nullable(Of Decimal)
	Private m_Created_By_Accounting_YN As String
	Private m_Invoice_Supported_YN As String
	Private m_Custom_Payment_YN As String

	' Backup variables in case of Edit/Cancel
	Private m_OldRef_Sale_Pay_CD As String
       Private m_OldName_TX As String
       Private m_OldReg_Bal_Card_Pymt_YN As String
       Private m_OldCreat_DT As System.Nullable(Of DateTime)
       Private m_OldCreat_BY As String
       Private m_OldMod_DT As System.Nullable(Of DateTime)
       Private m_OldMod_BY As String
       Private m_OldActiv_YN As String
       Private m_OldAccounting_Item_ID As System.Nullable(Of Decimal)
       Private m_OldCreated_By_Accounting_YN As String
       Private m_OldInvoice_Supported_YN As String
       Private m_OldCustom_Payment_YN As String

	' Backup variables so we can tell if there have been changes
	Private m_OrgRef_Sale_Pay_CD As String
       Private m_OrgName_TX As String
       Private m_OrgReg_Bal_Card_Pymt_YN As String
       Private m_OrgCreat_DT As System.Nullable(Of DateTime)
       Private m_OrgCreat_BY As String
       Private m_OrgMod_DT As System.Nullable(Of DateTime)
       Private m_OrgMod_BY As String
       Private m_OrgActiv_YN As String
       Private m_OrgAccounting_Item_ID As System.Nullable(Of Decimal)
       Private m_OrgCreated_By_Accounting_YN As String
       Private m_OrgInvoice_Supported_YN As String
       Private m_OrgCustom_Payment_YN As String

	''' <summary>
	''' Collection holding this item; CancelEdit removes a new object from it, and when it is
	''' Nothing that removal is skipped.
	''' </summary>
	Friend m_ParentList As RefPymtCollection
#End Region

#Region " Constructors "

	''' <summary>
	''' Runs LoadNew after the base constructor; GetClone also starts from this constructor before
	''' it copies any values in.
	''' </summary>
	Public Sub New()
		MyBase.New()
		LoadNew()
	End Sub

       ''' <summary>
       ''' Assigns the fields directly rather than through the setters, so no change notifications
       ''' are raised and LoadNew is not called. The Old and Org copies stay Nothing until BeginEdit
       ''' or AcceptChanges runs, so the Original properties return Nothing at first.
       ''' </summary>
       Public Sub New(ByVal nRef_Sale_Pay_CD As String, ByVal nName_TX As String, ByVal nReg_Bal_Card_Pymt_YN As String, ByVal nCreat_DT As System.Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nAccounting_Item_ID As System.Nullable(Of Decimal), ByVal nCreated_By_Accounting_YN As String, ByVal nInvoice_Supported_YN As String, ByVal nCustom_Payment_YN As String)
           MyBase.New()
           m_Ref_Sale_Pay_CD = nRef_Sale_Pay_CD
           m_Name_TX = nName_TX
           m_Reg_Bal_Card_Pymt_YN = nReg_Bal_Card_Pymt_YN
           m_Creat_DT = nCreat_DT
           m_Creat_BY = nCreat_BY
           m_Mod_DT = nMod_DT
           m_Mod_BY = nMod_BY
           m_Activ_YN = nActiv_YN
           m_Accounting_Item_ID = nAccounting_Item_ID
           m_Created_By_Accounting_YN = nCreated_By_Accounting_YN
           m_Invoice_Supported_YN = nInvoice_Supported_YN
           m_Custom_Payment_YN = nCustom_Payment_YN
       End Sub
#End Region

#Region " Public Properties "

	Public Property ParentList() As RefPymtCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As RefPymtCollection)
			m_ParentList = Value
		End Set
	End Property

#End Region

#Region " Public Methods "

	''' <summary>
	''' Copies every current value into the Org set before the base accept step runs, so afterwards
	''' each Original property equals its current property until the next change.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
		m_OrgName_TX = m_Name_TX
		m_OrgReg_Bal_Card_Pymt_YN = m_Reg_Bal_Card_Pymt_YN
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgAccounting_Item_ID = m_Accounting_Item_ID
		m_OrgCreated_By_Accounting_YN = m_Created_By_Accounting_YN
		m_OrgInvoice_Supported_YN = m_Invoice_Supported_YN
		m_OrgCustom_Payment_YN = m_Custom_Payment_YN
		MyBase.AcceptChanges()
	End Sub

	''' <summary>
	''' The snapshot is taken only when no edit is open. A second BeginEdit before CancelEdit keeps
	''' the first snapshot, so a later cancel reverts to the state before the first call.
	''' </summary>
	Public Overrides Sub BeginEdit()
		If (Not m_Editing) Then
			m_OldRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
			m_OldName_TX = m_Name_TX
			m_OldReg_Bal_Card_Pymt_YN = m_Reg_Bal_Card_Pymt_YN
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldAccounting_Item_ID = m_Accounting_Item_ID
			m_OldCreated_By_Accounting_YN = m_Created_By_Accounting_YN
			m_OldInvoice_Supported_YN = m_Invoice_Supported_YN
			m_OldCustom_Payment_YN = m_Custom_Payment_YN
		End If
		m_Editing = True
	End Sub

	''' <summary>
	''' Values are restored only while an edit is open. The removal of a new object from its parent
	''' list does not depend on that, so cancelling a new object that was never edited still takes
	''' it out of the collection.
	''' </summary>
	Public Overrides Sub CancelEdit()
		If (m_Editing) Then
			m_Ref_Sale_Pay_CD = m_OldRef_Sale_Pay_CD
			m_Name_TX = m_OldName_TX
			m_Reg_Bal_Card_Pymt_YN = m_OldReg_Bal_Card_Pymt_YN
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Accounting_Item_ID = m_OldAccounting_Item_ID
			m_Created_By_Accounting_YN = m_OldCreated_By_Accounting_YN
			m_Invoice_Supported_YN = m_OldInvoice_Supported_YN
			m_Custom_Payment_YN = m_OldCustom_Payment_YN
		End If
		If (m_NewObject) Then
			If (Not m_ParentList Is Nothing) Then m_ParentList.Remove(Me)
		End If
		m_Editing = False
	End Sub

#End Region

#Region " Public Shared Properties "
#End Region

#Region " Public Shared Methods "
#End Region

#Region " Public Properties "

	''' <summary>
	''' Plain setter with no change check or notification, unlike the data properties below.
	''' </summary>
	Public Property DtoGUID() As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal Value As System.Guid)
               m_DtoGUID = Value
           End Set
	End Property

	''' <summary>
	''' Each string property follows this rule. The value changes and a notification is raised in
	''' three cases: empty to non-empty, non-empty to empty, or two non-empty values that differ.
	''' Null and empty count as the same, so setting "" over Nothing, or Nothing over "", does
	''' nothing and the old form stays.
	''' </summary>
	Public Property Ref_Sale_Pay_CD() As String
		Get
			Return m_Ref_Sale_Pay_CD
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Sale_Pay_CD)) Then
				m_Ref_Sale_Pay_CD = Value
				NotifyPropertyChanged("Ref_Sale_Pay_CD")
			ElseIf (Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) And String.IsNullOrEmpty(Value)) Then
				m_Ref_Sale_Pay_CD = Value
				NotifyPropertyChanged("Ref_Sale_Pay_CD")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) AndAlso Not Value.Equals(m_Ref_Sale_Pay_CD)) Then
				m_Ref_Sale_Pay_CD = Value
                   NotifyPropertyChanged("Ref_Sale_Pay_CD")
               End If
		End Set
	End Property

	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX)) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value)) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX)) Then
				m_Name_TX = Value
                   NotifyPropertyChanged("Name_TX")
               End If
		End Set
	End Property

	Public Property Reg_Bal_Card_Pymt_YN() As String
		Get
			Return m_Reg_Bal_Card_Pymt_YN
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Reg_Bal_Card_Pymt_YN)) Then
				m_Reg_Bal_Card_Pymt_YN = Value
				NotifyPropertyChanged("Reg_Bal_Card_Pymt_YN")
			ElseIf (Not String.IsNullOrEmpty(m_Reg_Bal_Card_Pymt_YN) And String.IsNullOrEmpty(Value)) Then
				m_Reg_Bal_Card_Pymt_YN = Value
				NotifyPropertyChanged("Reg_Bal_Card_Pymt_YN")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Reg_Bal_Card_Pymt_YN) AndAlso Not Value.Equals(m_Reg_Bal_Card_Pymt_YN)) Then
				m_Reg_Bal_Card_Pymt_YN = Value
                   NotifyPropertyChanged("Reg_Bal_Card_Pymt_YN")
               End If
		End Set
	End Property

	''' <summary>
	''' Returns Nothing when empty, otherwise a new nullable with the same date, which gives the
	''' caller the same value the field holds.
	''' </summary>
	Public Property Creat_DT() As System.Nullable(Of DateTime)
		Get
			If Not m_Creat_DT.HasValue Then
				Return Nothing
			End If
			Return New System.Nullable(Of DateTime)(m_Creat_DT.Value)
		End Get
		Set(ByVal Value As System.Nullable(Of DateTime))
			' Mirrors the string rule: a change from null to a date, from a date to null, or
			' between two dates that differ is stored and notified, while null over null does
			' nothing. The comparison works on ticks, so 10:00:00 and 10:00:00.001 count as
			' different.
			If (Value.HasValue And Not m_Creat_DT.HasValue) Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf (m_Creat_DT.HasValue And Not Value.HasValue) Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf (Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT)) Then
				m_Creat_DT = Value
                   NotifyPropertyChanged("Creat_DT")
               End If
		End Set
	End Property

	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value)) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY)) Then
				m_Creat_BY = Value
                   NotifyPropertyChanged("Creat_BY")
               End If
		End Set
	End Property

	''' <summary>
	''' Same nullable read and change rule as Creat_DT, applied to the modification date.
	''' </summary>
	Public Property Mod_DT() As System.Nullable(Of DateTime)
		Get
			If Not m_Mod_DT.HasValue Then
				Return Nothing
			End If
			Return New System.Nullable(Of DateTime)(m_Mod_DT.Value)
		End Get
		Set(ByVal Value As System.Nullable(Of DateTime))
			If (Value.HasValue And Not m_Mod_DT.HasValue) Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf (m_Mod_DT.HasValue And Not Value.HasValue) Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf (Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT)) Then
				m_Mod_DT = Value
                   NotifyPropertyChanged("Mod_DT")
               End If
		End Set
	End Property

	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value)) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY)) Then
				m_Mod_BY = Value
                   NotifyPropertyChanged("Mod_BY")
               End If
		End Set
	End Property

	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN)) Then
				m_Activ_YN = Value
                   NotifyPropertyChanged("Activ_YN")
               End If
		End Set
	End Property

	''' <summary>
	''' Decimal values compare by number, not by scale: setting 5.00 over a stored 5 counts as
	''' equal, so the field keeps 5 and no notification is raised.
	''' </summary>
	Public Property Accounting_Item_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Accounting_Item_ID.HasValue Then
				Return Nothing
			End If
			Return New System.Nullable(Of Decimal)(m_Accounting_Item_ID.Value)
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If (Value.HasValue And Not m_Accounting_Item_ID.HasValue) Then
				m_Accounting_Item_ID = Value
				NotifyPropertyChanged("Accounting_Item_ID")
			ElseIf (m_Accounting_Item_ID.HasValue And Not Value.HasValue) Then
				m_Accounting_Item_ID = Value
				NotifyPropertyChanged("Accounting_Item_ID")
			ElseIf (Value.HasValue AndAlso m_Accounting_Item_ID.HasValue AndAlso Not Value.Equals(m_Accounting_Item_ID)) Then
				m_Accounting_Item_ID = Value
                   NotifyPropertyChanged("Accounting_Item_ID")
               End If
		End Set
	End Property

	Public Property Created_By_Accounting_YN() As String
		Get
			Return m_Created_By_Accounting_YN
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Created_By_Accounting_YN)) Then
				m_Created_By_Accounting_YN = Value
				NotifyPropertyChanged("Created_By_Accounting_YN")
			ElseIf (Not String.IsNullOrEmpty(m_Created_By_Accounting_YN) And String.IsNullOrEmpty(Value)) Then
				m_Created_By_Accounting_YN = Value
				NotifyPropertyChanged("Created_By_Accounting_YN")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Created_By_Accounting_YN) AndAlso Not Value.Equals(m_Created_By_Accounting_YN)) Then
				m_Created_By_Accounting_YN = Value
                   NotifyPropertyChanged("Created_By_Accounting_YN")
               End If
		End Set
	End Property

	Public Property Invoice_Supported_YN() As String
		Get
			Return m_Invoice_Supported_YN
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Invoice_Supported_YN)) Then
				m_Invoice_Supported_YN = Value
				NotifyPropertyChanged("Invoice_Supported_YN")
			ElseIf (Not String.IsNullOrEmpty(m_Invoice_Supported_YN) And String.IsNullOrEmpty(Value)) Then
				m_Invoice_Supported_YN = Value
				NotifyPropertyChanged("Invoice_Supported_YN")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Invoice_Supported_YN) AndAlso Not Value.Equals(m_Invoice_Supported_YN)) Then
				m_Invoice_Supported_YN = Value
                   NotifyPropertyChanged("Invoice_Supported_YN")
               End If
		End Set
	End Property

	Public Property Custom_Payment_YN() As String
		Get
			Return m_Custom_Payment_YN
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Custom_Payment_YN)) Then
				m_Custom_Payment_YN = Value
				NotifyPropertyChanged("Custom_Payment_YN")
			ElseIf (Not String.IsNullOrEmpty(m_Custom_Payment_YN) And String.IsNullOrEmpty(Value)) Then
				m_Custom_Payment_YN = Value
				NotifyPropertyChanged("Custom_Payment_YN")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Custom_Payment_YN) AndAlso Not Value.Equals(m_Custom_Payment_YN)) Then
				m_Custom_Payment_YN = Value
                   NotifyPropertyChanged("Custom_Payment_YN")
               End If
		End Set
	End Property

	''' <summary>
	''' Reads the snapshot from the last AcceptChanges; comparing it with the current property shows
	''' whether that field changed since then.
	''' </summary>
	Public ReadOnly Property OriginalRef_Sale_Pay_CD() As String
		Get
               Return m_OrgRef_Sale_Pay_CD
           End Get
       End Property

       Public ReadOnly Property OriginalName_TX() As String
           Get
               Return m_OrgName_TX
           End Get
       End Property

       Public ReadOnly Property OriginalReg_Bal_Card_Pymt_YN() As String
           Get
               Return m_OrgReg_Bal_Card_Pymt_YN
           End Get
       End Property

       Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
           Get
               Return m_OrgCreat_DT
           End Get
       End Property

       Public ReadOnly Property OriginalCreat_BY() As String
           Get
               Return m_OrgCreat_BY
           End Get
       End Property

       Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
           Get
               Return m_OrgMod_DT
           End Get
       End Property

       Public ReadOnly Property OriginalMod_BY() As String
           Get
               Return m_OrgMod_BY
           End Get
       End Property

       Public ReadOnly Property OriginalActiv_YN() As String
           Get
               Return m_OrgActiv_YN
           End Get
       End Property

       Public ReadOnly Property OriginalAccounting_Item_ID() As System.Nullable(Of Decimal)
           Get
               Return m_OrgAccounting_Item_ID
           End Get
       End Property

       Public ReadOnly Property OriginalCreated_By_Accounting_YN() As String
           Get
               Return m_OrgCreated_By_Accounting_YN
           End Get
       End Property

       Public ReadOnly Property OriginalInvoice_Supported_YN() As String
           Get
               Return m_OrgInvoice_Supported_YN
           End Get
       End Property

       Public ReadOnly Property OriginalCustom_Payment_YN() As String
           Get
               Return m_OrgCustom_Payment_YN
           End Get
       End Property

       ''' <summary>
       ''' The key is the current code, read through its property, so renaming the code also changes
       ''' the key the base class sees.
       ''' </summary>
       Public Overrides ReadOnly Property PkId() As Object
           Get
               Return Ref_Sale_Pay_CD
           End Get
       End Property

       ''' <summary>
       ''' Loads with Accept set to True, so the loaded values become the originals.
       ''' </summary>
       Public Sub LoadDataFromDto(ByVal dto As dtoRefPymt)
           LoadDataFromDto(dto, True)
       End Sub

       ''' <summary>
       ''' The dto must not be Nothing, because m_Dto is replaced before the first member access on
       ''' it. Each value goes through its setter between StartDataLoad and EndDataLoad, so the
       ''' setter rules apply. Loading over an existing object replaces differing values, but a null
       ''' or empty dto value over an empty field leaves that field as it was.
       ''' </summary>
       Public Sub LoadDataFromDto(ByVal dto As dtoRefPymt, ByVal Accept As Boolean)
           StartDataLoad()
           m_Dto = dto
           Me.DtoGUID = dto.DtoGUID
           ' The deleted flag is taken from the dto before any field value is set.
           Me.IsDeleted = dto.IsDeleted
           Me.Ref_Sale_Pay_CD = dto.Ref_Sale_Pay_CD
           Me.Name_TX = dto.Name_TX
           Me.Reg_Bal_Card_Pymt_YN = dto.Reg_Bal_Card_Pymt_YN
           Me.Creat_DT = dto.Creat_DT
           Me.Creat_BY = dto.Creat_BY
           Me.Mod_DT = dto.Mod_DT
           Me.Mod_BY = dto.Mod_BY
           Me.Activ_YN = dto.Activ_YN
           Me.Accounting_Item_ID = dto.Accounting_Item_ID
           Me.Created_By_Accounting_YN = dto.Created_By_Accounting_YN
           Me.Invoice_Supported_YN = dto.Invoice_Supported_YN
           Me.Custom_Payment_YN = dto.Custom_Payment_YN
           EndDataLoad()
           ' With Accept set, the loaded values become the Org snapshot. With it cleared, the Org
           ' set keeps its earlier values, so the loaded values read as changes against them.
           If Accept Then
               AcceptChanges()
           End If
           ' Child dtos are loaded after the accept step, whether or not Accept was set.
           LoadDataInChildDtos()
       End Sub

       ''' <summary>
       ''' Builds a new dto on each call and stores it in m_Dto before filling it, so an earlier
       ''' returned dto is not touched.
       ''' </summary>
       Public Function GetDto() As dtoRefPymt
           m_Dto = New dtoRefPymt
           m_Dto.DtoGUID = Me.DtoGUID
           m_Dto.IsDeleted = Me.IsDeleted
           ' Inserted takes precedence: an inserted object that also has changes only gets
           ' IsInserted set. An unchanged existing object gets neither flag, so both keep the dto
           ' defaults.
           If Me.IsInserted Then
               m_Dto.IsInserted = True
           ElseIf Me.HasChanges Then
               m_Dto.HasChanges = True
           End If
           m_Dto.Ref_Sale_Pay_CD = Me.Ref_Sale_Pay_CD
           m_Dto.Name_TX = Me.Name_TX
           m_Dto.Reg_Bal_Card_Pymt_YN = Me.Reg_Bal_Card_Pymt_YN
           m_Dto.Creat_DT = Me.Creat_DT
           m_Dto.Creat_BY = Me.Creat_BY
           m_Dto.Mod_DT = Me.Mod_DT
           m_Dto.Mod_BY = Me.Mod_BY
           m_Dto.Activ_YN = Me.Activ_YN
           m_Dto.Accounting_Item_ID = Me.Accounting_Item_ID
           m_Dto.Created_By_Accounting_YN = Me.Created_By_Accounting_YN
           m_Dto.Invoice_Supported_YN = Me.Invoice_Supported_YN
           m_Dto.Custom_Payment_YN = Me.Custom_Payment_YN
           ' Child dtos are gathered only after every field value has been copied into m_Dto.
           GetChildDtos()
           Return m_Dto
       End Function

       ''' <summary>
       ''' Starts from the parameterless constructor, so LoadNew runs first. Each value is then
       ''' copied through its setter and the copy gets a new DtoGUID, so it does not share the
       ''' source's identifier. IsDeleted, the Old and Org sets, and ParentList are not copied.
       ''' </summary>
       Public Function GetClone() As RefPymt
           Return New RefPymt() With {.DtoGUID = System.Guid.NewGuid, .Ref_Sale_Pay_CD = Me.Ref_Sale_Pay_CD, .Name_TX = Me.Name_TX, .Reg_Bal_Card_Pymt_YN = Me.Reg_Bal_Card_Pymt_YN, .Creat_DT = Me.Creat_DT, .Creat_BY = Me.Creat_BY, .Mod_DT = Me.Mod_DT, .Mod_BY = Me.Mod_BY, .Activ_YN = Me.Activ_YN, .Accounting_Item_ID = Me.Accounting_Item_ID, .Created_By_Accounting_YN = Me.Created_By_Accounting_YN, .Invoice_Supported_YN = Me.Invoice_Supported_YN, .Custom_Payment_YN = Me.Custom_Payment_YN}
       End Function

#End Region

#Region " Public Custom Methods "
#End Region

#Region " Private Methods "
#End Region

   End Class
