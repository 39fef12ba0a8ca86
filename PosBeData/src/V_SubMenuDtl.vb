' Holds one row of the sub-menu detail view as an editable object that keeps three copies of every
' column: the live values, an edit snapshot taken by BeginEdit, and an accepted snapshot taken by
' AcceptChanges and exposed through the Original* properties. Data comes in one of two ways. The
' positional constructor writes the fields directly, while LoadDataFromDto goes through the
' property setters between StartDataLoad and EndDataLoad and then accepts by default. Each column
' setter assigns the value and calls NotifyPropertyChanged only when the value really changes.
' GetDto builds a fresh dtoV_SubMenuDtl from the live values plus status flags, and GetClone
' copies the live values into a new instance with a new DtoGUID.
Imports PosCommon
Imports GalriVik

''' <summary>
''' Every column appears three times: live (m_X), edit snapshot (m_OldX) and accepted snapshot
''' (m_OrgX). Adding a column means adding all three fields and its lines in the positional
''' constructor, AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone.
''' </summary>
Public Class V_SubMenuDtl
	Inherits BaseBizDataObject

#Region " Private Consts "


#End Region ' Private Consts

#Region " Private Data Members "

	''' <summary>
	''' Identity of the DTO exchanged with this object. LoadDataFromDto copies it in, GetDto copies
	''' it out, and GetClone gives the copy a new one.
	''' </summary>
	Private m_DtoGUID As Guid

	''' <summary>
	''' LoadDataFromDto keeps a reference to the DTO passed in, and each GetDto call replaces it
	''' with the instance it builds.
	''' </summary>
	Private m_Dto As dtoV_SubMenuDtl
	''' <summary>
	''' Live column values, read and written by the public properties. The positional constructor
	''' and CancelEdit write them directly, so no notification fires on those paths.
	''' </summary>
	Private m_SubMenu_ID As Decimal?
	Private m_Detail_Store_ID As Decimal?
	Private m_Menu_ID As Decimal?
	Private m_MenuItem_ID As Decimal?
	Private m_Item_ID As Decimal?
	Private m_Name_TX As String
	Private m_ImageUrl_TX As String
	Private m_Color_TX As String
	Private m_Creat_DT As Date?
	Private m_Creat_BY As String
	Private m_Mod_DT As Date?
	Private m_Mod_BY As String
	Private m_Detail_Activ_YN As String
	Private m_Header_Activ_YN As String
	Private m_SKU_TX As String
	Private m_Control_Name_TX As String
	Private m_Sub_Menu_Header_ID As Decimal?
	Private m_Header_Name_TX As String
	Private m_Layout_FilePath_TX As String
	Private m_Layout_Json_TX As String
	Private m_Ref_Sub_Menu_Type_CD As String
	Private m_Sub_Menu_No_TX As String
	Private m_Header_Store_ID As Decimal?
	Private m_SLAction_TX As String
	''' <summary>
	''' Edit snapshot, filled by BeginEdit only when no edit is in progress and copied back by
	''' CancelEdit.
	''' </summary>
	Private m_OldSubMenu_ID As Decimal?
	Private m_OldDetail_Store_ID As Decimal?
	Private m_OldMenu_ID As Decimal?
	Private m_OldMenuItem_ID As Decimal?
	Private m_OldItem_ID As Decimal?
	Private m_OldName_TX As String
	Private m_OldImageUrl_TX As String
	Private m_OldColor_TX As String
	Private m_OldCreat_DT As Date?
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As Date?
	Private m_OldMod_BY As String
	Private m_OldDetail_Activ_YN As String
	Private m_OldHeader_Activ_YN As String
	Private m_OldSKU_TX As String
	Private m_OldControl_Name_TX As String
	Private m_OldSub_Menu_Header_ID As Decimal?
	Private m_OldHeader_Name_TX As String
	Private m_OldLayout_FilePath_TX As String
	Private m_OldLayout_Json_TX As String
	Private m_OldRef_Sub_Menu_Type_CD As String
	Private m_OldSub_Menu_No_TX As String
	Private m_OldHeader_Store_ID As Decimal?
	Private m_OldSLAction_TX As String
	''' <summary>
	''' Accepted snapshot, written in the shown code only by AcceptChanges and read only through the
	''' Original* properties; edits and CancelEdit never touch it.
	''' </summary>
	Private m_OrgSubMenu_ID As Decimal?
	Private m_OrgDetail_Store_ID As Decimal?
	Private m_OrgMenu_ID As Decimal?
	Private m_OrgMenuItem_ID As Decimal?
	Private m_OrgItem_ID As Decimal?
	Private m_OrgName_TX As String
	Private m_OrgImageUrl_TX As String
	Private m_OrgColor_TX As String
	Private m_OrgCreat_DT As Date?
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As Date?
	Private m_OrgMod_BY As String
	Private m_OrgDetail_Activ_YN As String
	Private m_OrgHeader_Activ_YN As String
	Private m_OrgSKU_TX As String
	Private m_OrgControl_Name_TX As String
	Private m_OrgSub_Menu_Header_ID As Decimal?
	Private m_OrgHeader_Name_TX As String
	Private m_OrgLayout_FilePath_TX As String
	Private m_OrgLayout_Json_TX As String
	Private m_OrgRef_Sub_Menu_Type_CD As String
	Private m_OrgSub_Menu_No_TX As String
	Private m_OrgHeader_Store_ID As Decimal?
	Private m_OrgSLAction_TX As String

	'Parent List (if any)
	Friend m_ParentList As V_SubMenuDtlCollection

#End Region ' Private Data Members

#Region " Construction "

	''' <summary>
	''' Runs the base constructor and then LoadNew. GetClone starts from this constructor before
	''' copying values in through the setters.
	''' </summary>
	Public Sub New()
		MyBase.New()

		LoadNew()

	End Sub

	''' <summary>
	''' Arguments follow the field declaration order and go straight into the live fields, so no
	''' setter logic or NotifyPropertyChanged runs. LoadNew is not called, DtoGUID is not assigned,
	''' and neither snapshot is filled until BeginEdit or AcceptChanges is called.
	''' </summary>
	Public Sub New(ByVal nSubMenu_ID As Decimal?, ByVal nDetail_Store_ID As Decimal?, ByVal nMenu_ID As Decimal?, ByVal nMenuItem_ID As Decimal?, ByVal nItem_ID As Decimal?, ByVal nName_TX As String, ByVal nImageUrl_TX As String, ByVal nColor_TX As String, ByVal nCreat_DT As Date?, ByVal nCreat_BY As String, ByVal nMod_DT As Date?, ByVal nMod_BY As String, ByVal nDetail_Activ_YN As String, ByVal nHeader_Activ_YN As String, ByVal nSKU_TX As String, ByVal nControl_Name_TX As String, ByVal nSub_Menu_Header_ID As Decimal?, ByVal nHeader_Name_TX As String, ByVal nLayout_FilePath_TX As String, ByVal nLayout_Json_TX As String, ByVal nRef_Sub_Menu_Type_CD As String, ByVal nSub_Menu_No_TX As String, ByVal nHeader_Store_ID As Decimal?, ByVal nSLAction_TX As String)
		MyBase.New()

		m_SubMenu_ID = nSubMenu_ID
		m_Detail_Store_ID = nDetail_Store_ID
		m_Menu_ID = nMenu_ID
		m_MenuItem_ID = nMenuItem_ID
		m_Item_ID = nItem_ID
		m_Name_TX = nName_TX
		m_ImageUrl_TX = nImageUrl_TX
		m_Color_TX = nColor_TX
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Detail_Activ_YN = nDetail_Activ_YN
		m_Header_Activ_YN = nHeader_Activ_YN
		m_SKU_TX = nSKU_TX
		m_Control_Name_TX = nControl_Name_TX
		m_Sub_Menu_Header_ID = nSub_Menu_Header_ID
		m_Header_Name_TX = nHeader_Name_TX
		m_Layout_FilePath_TX = nLayout_FilePath_TX
		m_Layout_Json_TX = nLayout_Json_TX
		m_Ref_Sub_Menu_Type_CD = nRef_Sub_Menu_Type_CD
		m_Sub_Menu_No_TX = nSub_Menu_No_TX
		m_Header_Store_ID = nHeader_Store_ID
		m_SLAction_TX = nSLAction_TX

	End Sub

#End Region ' Construction

#Region " Parent List "

	''' <summary>
	''' Collection that owns this row. CancelEdit uses it to drop a still-new row, and when it is
	''' Nothing that removal is skipped.
	''' </summary>
	Public Property ParentList() As V_SubMenuDtlCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As V_SubMenuDtlCollection)
			m_ParentList = Value
		End Set
	End Property

#End Region ' Parent List

#Region " Status Control "

	''' <summary>
	''' Copies every live value into the accepted snapshot, so the Original* properties report the
	''' values as of this call. Example: Name_TX changed from A to B and then accepted gives
	''' OriginalName_TX = B.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgSubMenu_ID = m_SubMenu_ID
		m_OrgDetail_Store_ID = m_Detail_Store_ID
		m_OrgMenu_ID = m_Menu_ID
		m_OrgMenuItem_ID = m_MenuItem_ID
		m_OrgItem_ID = m_Item_ID
		m_OrgName_TX = m_Name_TX
		m_OrgImageUrl_TX = m_ImageUrl_TX
		m_OrgColor_TX = m_Color_TX
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgDetail_Activ_YN = m_Detail_Activ_YN
		m_OrgHeader_Activ_YN = m_Header_Activ_YN
		m_OrgSKU_TX = m_SKU_TX
		m_OrgControl_Name_TX = m_Control_Name_TX
		m_OrgSub_Menu_Header_ID = m_Sub_Menu_Header_ID
		m_OrgHeader_Name_TX = m_Header_Name_TX
		m_OrgLayout_FilePath_TX = m_Layout_FilePath_TX
		m_OrgLayout_Json_TX = m_Layout_Json_TX
		m_OrgRef_Sub_Menu_Type_CD = m_Ref_Sub_Menu_Type_CD
		m_OrgSub_Menu_No_TX = m_Sub_Menu_No_TX
		m_OrgHeader_Store_ID = m_Header_Store_ID
		m_OrgSLAction_TX = m_SLAction_TX
		' The base version runs only after the accepted snapshot is complete.
		MyBase.AcceptChanges()
	End Sub

	''' <summary>
	''' Sets the rollback point that CancelEdit restores.
	''' </summary>
	Public Overrides Sub BeginEdit()
		' Only the first BeginEdit of a session takes the snapshot; a later call while m_Editing
		' is True keeps the earlier one. Example: Menu_ID 1, BeginEdit, set 2, BeginEdit, set 3,
		' CancelEdit restores 1.
		If Not Me.m_Editing Then
			m_OldSubMenu_ID = m_SubMenu_ID
			m_OldDetail_Store_ID = m_Detail_Store_ID
			m_OldMenu_ID = m_Menu_ID
			m_OldMenuItem_ID = m_MenuItem_ID
			m_OldItem_ID = m_Item_ID
			m_OldName_TX = m_Name_TX
			m_OldImageUrl_TX = m_ImageUrl_TX
			m_OldColor_TX = m_Color_TX
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldDetail_Activ_YN = m_Detail_Activ_YN
			m_OldHeader_Activ_YN = m_Header_Activ_YN
			m_OldSKU_TX = m_SKU_TX
			m_OldControl_Name_TX = m_Control_Name_TX
			m_OldSub_Menu_Header_ID = m_Sub_Menu_Header_ID
			m_OldHeader_Name_TX = m_Header_Name_TX
			m_OldLayout_FilePath_TX = m_Layout_FilePath_TX
			m_OldLayout_Json_TX = m_Layout_Json_TX
			m_OldRef_Sub_Menu_Type_CD = m_Ref_Sub_Menu_Type_CD
			m_OldSub_Menu_No_TX = m_Sub_Menu_No_TX
			m_OldHeader_Store_ID = m_Header_Store_ID
			m_OldSLAction_TX = m_SLAction_TX
		End If
		' Set whether or not the snapshot was taken, which is what makes repeated calls skip it.
		m_Editing = True
	End Sub

	''' <summary>
	''' Rolls the live values back to the first BeginEdit of the session and, for a new object,
	''' takes it out of its owning collection.
	''' </summary>
	Public Overrides Sub CancelEdit()
		' The Old fields may still hold a snapshot from an earlier session, so values are restored
		' only during an active edit. Restoring writes the fields directly, so no
		' NotifyPropertyChanged fires for the values put back.
		If Me.m_Editing Then
			m_SubMenu_ID = m_OldSubMenu_ID
			m_Detail_Store_ID = m_OldDetail_Store_ID
			m_Menu_ID = m_OldMenu_ID
			m_MenuItem_ID = m_OldMenuItem_ID
			m_Item_ID = m_OldItem_ID
			m_Name_TX = m_OldName_TX
			m_ImageUrl_TX = m_OldImageUrl_TX
			m_Color_TX = m_OldColor_TX
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Detail_Activ_YN = m_OldDetail_Activ_YN
			m_Header_Activ_YN = m_OldHeader_Activ_YN
			m_SKU_TX = m_OldSKU_TX
			m_Control_Name_TX = m_OldControl_Name_TX
			m_Sub_Menu_Header_ID = m_OldSub_Menu_Header_ID
			m_Header_Name_TX = m_OldHeader_Name_TX
			m_Layout_FilePath_TX = m_OldLayout_FilePath_TX
			m_Layout_Json_TX = m_OldLayout_Json_TX
			m_Ref_Sub_Menu_Type_CD = m_OldRef_Sub_Menu_Type_CD
			m_Sub_Menu_No_TX = m_OldSub_Menu_No_TX
			m_Header_Store_ID = m_OldHeader_Store_ID
			m_SLAction_TX = m_OldSLAction_TX
		End If
		' This check sits outside the m_Editing test, so a new object that has a parent is removed
		' on every CancelEdit, even one without a prior BeginEdit.
		If m_NewObject AndAlso m_ParentList IsNot Nothing Then
			m_ParentList.Remove(Me)
		End If
		' Cleared last, so the next BeginEdit takes a fresh snapshot.
		m_Editing = False
	End Sub

#End Region ' Status Control

#Region " Public Properties "

	''' <summary>
	''' Plain get and set with no change check or notification, unlike the column properties.
	''' </summary>
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property

	''' <summary>
	''' All Decimal? and Date? column properties follow this same getter and setter pattern.
	''' </summary>
	Public Property SubMenu_ID() As Decimal?
		Get
			' Yields the stored number, or Nothing when the field holds none.
			If Not m_SubMenu_ID.HasValue Then Return Nothing
			Return m_SubMenu_ID.Value
		End Get
		Set(ByVal Value As Decimal?)
			' Assigns and notifies only on a real change: Nothing to a value, a value to Nothing,
			' or one value to a different one. Setting the current value, or Nothing over Nothing,
			' does nothing. Example: with 5 stored, setting 5 does nothing, setting 7 notifies,
			' and setting Nothing notifies.
			If Value.HasValue AndAlso Not m_SubMenu_ID.HasValue Then
				m_SubMenu_ID = Value
				NotifyPropertyChanged("SubMenu_ID")
			ElseIf Not Value.HasValue AndAlso m_SubMenu_ID.HasValue Then
				m_SubMenu_ID = Value
				NotifyPropertyChanged("SubMenu_ID")
			ElseIf Value.HasValue AndAlso m_SubMenu_ID.HasValue Then
				' Nullable Equals compares the underlying Decimals numerically, so 5 and 5.0 count
				' as equal and do not notify.
				If Not Value.Equals( m_SubMenu_ID) Then
					m_SubMenu_ID = Value
					NotifyPropertyChanged("SubMenu_ID")
				End If
			End If
		End Set
	End Property

	Public Property Detail_Store_ID() As Decimal?
		Get
			If Not m_Detail_Store_ID.HasValue Then Return Nothing
			Return m_Detail_Store_ID.Value
		End Get
		Set(ByVal Value As Decimal?)
			If Value.HasValue AndAlso Not m_Detail_Store_ID.HasValue Then
				m_Detail_Store_ID = Value
				NotifyPropertyChanged("Detail_Store_ID")
			ElseIf Not Value.HasValue AndAlso m_Detail_Store_ID.HasValue Then
				m_Detail_Store_ID = Value
				NotifyPropertyChanged("Detail_Store_ID")
			ElseIf Value.HasValue AndAlso m_Detail_Store_ID.HasValue Then
				If Not Value.Equals( m_Detail_Store_ID) Then
					m_Detail_Store_ID = Value
					NotifyPropertyChanged("Detail_Store_ID")
				End If
			End If
		End Set
	End Property

	Public Property Menu_ID() As Decimal?
		Get
			If Not m_Menu_ID.HasValue Then Return Nothing
			Return m_Menu_ID.Value
		End Get
		Set(ByVal Value As Decimal?)
			If Value.HasValue AndAlso Not m_Menu_ID.HasValue Then
				m_Menu_ID = Value
				NotifyPropertyChanged("Menu_ID")
			ElseIf Not Value.HasValue AndAlso m_Menu_ID.HasValue Then
				m_Menu_ID = Value
				NotifyPropertyChanged("Menu_ID")
			ElseIf Value.HasValue AndAlso m_Menu_ID.HasValue Then
				If Not Value.Equals( m_Menu_ID) Then
					m_Menu_ID = Value
					NotifyPropertyChanged("Menu_ID")
				End If
			End If
		End Set
	End Property

	Public Property MenuItem_ID() As Decimal?
		Get
			If Not m_MenuItem_ID.HasValue Then Return Nothing
			Return m_MenuItem_ID.Value
		End Get
		Set(ByVal Value As Decimal?)
			If Value.HasValue AndAlso Not m_MenuItem_ID.HasValue Then
				m_MenuItem_ID = Value
				NotifyPropertyChanged("MenuItem_ID")
			ElseIf Not Value.HasValue AndAlso m_MenuItem_ID.HasValue Then
				m_MenuItem_ID = Value
				NotifyPropertyChanged("MenuItem_ID")
			ElseIf Value.HasValue AndAlso m_MenuItem_ID.HasValue Then
				If Not Value.Equals( m_MenuItem_ID) Then
					m_MenuItem_ID = Value
					NotifyPropertyChanged("MenuItem_ID")
				End If
			End If
		End Set
	End Property

	Public Property Item_ID() As Decimal?
		Get
			If Not m_Item_ID.HasValue Then Return Nothing
			Return m_Item_ID.Value
		End Get
		Set(ByVal Value As Decimal?)
			If Value.HasValue AndAlso Not m_Item_ID.HasValue Then
				m_Item_ID = Value
				NotifyPropertyChanged("Item_ID")
			ElseIf Not Value.HasValue AndAlso m_Item_ID.HasValue Then
				m_Item_ID = Value
				NotifyPropertyChanged("Item_ID")
			ElseIf Value.HasValue AndAlso m_Item_ID.HasValue Then
				If Not Value.Equals( m_Item_ID) Then
					m_Item_ID = Value
					NotifyPropertyChanged("Item_ID")
				End If
			End If
		End Set
	End Property

	''' <summary>
	''' All String column properties follow this pattern and treat Nothing and the empty string as
	''' the same value.
	''' </summary>
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Name_TX) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			ElseIf String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) Then
				' String Equals here is ordinal and case-sensitive, so setting Red over red counts
				' as a change and notifies.
				If Not Value.Equals(m_Name_TX) Then
					m_Name_TX = Value
					NotifyPropertyChanged("Name_TX")
				End If
			End If
		End Set
	End Property

	Public Property ImageUrl_TX() As String
		Get
			Return m_ImageUrl_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_ImageUrl_TX) Then
				m_ImageUrl_TX = Value
				NotifyPropertyChanged("ImageUrl_TX")
			ElseIf String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ImageUrl_TX) Then
				m_ImageUrl_TX = Value
				NotifyPropertyChanged("ImageUrl_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ImageUrl_TX) Then
				If Not Value.Equals(m_ImageUrl_TX) Then
					m_ImageUrl_TX = Value
					NotifyPropertyChanged("ImageUrl_TX")
				End If
			End If
		End Set
	End Property

	Public Property Color_TX() As String
		Get
			Return m_Color_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Color_TX) Then
				m_Color_TX = Value
				NotifyPropertyChanged("Color_TX")
			ElseIf String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Color_TX) Then
				m_Color_TX = Value
				NotifyPropertyChanged("Color_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Color_TX) Then
				If Not Value.Equals(m_Color_TX) Then
					m_Color_TX = Value
					NotifyPropertyChanged("Color_TX")
				End If
			End If
		End Set
	End Property

	''' <summary>
	''' Uses the same change rules as the Decimal? properties. DateTime equality compares ticks, so
	''' two times that differ by any fraction of a second count as a change.
	''' </summary>
	Public Property Creat_DT() As Date?
		Get
			If Not m_Creat_DT.HasValue Then Return Nothing
			Return m_Creat_DT.Value
		End Get
		Set(ByVal Value As Date?)
			If Value.HasValue AndAlso Not m_Creat_DT.HasValue Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf Not Value.HasValue AndAlso m_Creat_DT.HasValue Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue Then
				If Not Value.Equals( m_Creat_DT) Then
					m_Creat_DT = Value
					NotifyPropertyChanged("Creat_DT")
				End If
			End If
		End Set
	End Property

	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Creat_BY) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			ElseIf String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) Then
				If Not Value.Equals(m_Creat_BY) Then
					m_Creat_BY = Value
					NotifyPropertyChanged("Creat_BY")
				End If
			End If
		End Set
	End Property

	Public Property Mod_DT() As Date?
		Get
			If Not m_Mod_DT.HasValue Then Return Nothing
			Return m_Mod_DT.Value
		End Get
		Set(ByVal Value As Date?)
			If Value.HasValue AndAlso Not m_Mod_DT.HasValue Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf Not Value.HasValue AndAlso m_Mod_DT.HasValue Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue Then
				If Not Value.Equals( m_Mod_DT) Then
					m_Mod_DT = Value
					NotifyPropertyChanged("Mod_DT")
				End If
			End If
		End Set
	End Property

	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Mod_BY) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			ElseIf String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) Then
				If Not Value.Equals(m_Mod_BY) Then
					m_Mod_BY = Value
					NotifyPropertyChanged("Mod_BY")
				End If
			End If
		End Set
	End Property

	Public Property Detail_Activ_YN() As String
		Get
			Return m_Detail_Activ_YN
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Detail_Activ_YN) Then
				m_Detail_Activ_YN = Value
				NotifyPropertyChanged("Detail_Activ_YN")
			ElseIf String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Detail_Activ_YN) Then
				m_Detail_Activ_YN = Value
				NotifyPropertyChanged("Detail_Activ_YN")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Detail_Activ_YN) Then
				If Not Value.Equals(m_Detail_Activ_YN) Then
					m_Detail_Activ_YN = Value
					NotifyPropertyChanged("Detail_Activ_YN")
				End If
			End If
		End Set
	End Property

	Public Property Header_Activ_YN() As String
		Get
			Return m_Header_Activ_YN
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Header_Activ_YN) Then
				m_Header_Activ_YN = Value
				NotifyPropertyChanged("Header_Activ_YN")
			ElseIf String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Header_Activ_YN) Then
				m_Header_Activ_YN = Value
				NotifyPropertyChanged("Header_Activ_YN")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Header_Activ_YN) Then
				If Not Value.Equals(m_Header_Activ_YN) Then
					m_Header_Activ_YN = Value
					NotifyPropertyChanged("Header_Activ_YN")
				End If
			End If
		End Set
	End Property

	Public Property SKU_TX() As String
		Get
			Return m_SKU_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_SKU_TX) Then
				m_SKU_TX = Value
				NotifyPropertyChanged("SKU_TX")
			ElseIf String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SKU_TX) Then
				m_SKU_TX = Value
				NotifyPropertyChanged("SKU_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SKU_TX) Then
				If Not Value.Equals(m_SKU_TX) Then
					m_SKU_TX = Value
					NotifyPropertyChanged("SKU_TX")
				End If
			End If
		End Set
	End Property

	Public Property Control_Name_TX() As String
		Get
			Return m_Control_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Control_Name_TX) Then
				m_Control_Name_TX = Value
				NotifyPropertyChanged("Control_Name_TX")
			ElseIf String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Control_Name_TX) Then
				m_Control_Name_TX = Value
				NotifyPropertyChanged("Control_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Control_Name_TX) Then
				If Not Value.Equals(m_Control_Name_TX) Then
					m_Control_Name_TX = Value
					NotifyPropertyChanged("Control_Name_TX")
				End If
			End If
		End Set
	End Property

	Public Property Sub_Menu_Header_ID() As Decimal?
		Get
			If Not m_Sub_Menu_Header_ID.HasValue Then Return Nothing
			Return m_Sub_Menu_Header_ID.Value
		End Get
		Set(ByVal Value As Decimal?)
			If Value.HasValue AndAlso Not m_Sub_Menu_Header_ID.HasValue Then
				m_Sub_Menu_Header_ID = Value
				NotifyPropertyChanged("Sub_Menu_Header_ID")
			ElseIf Not Value.HasValue AndAlso m_Sub_Menu_Header_ID.HasValue Then
				m_Sub_Menu_Header_ID = Value
				NotifyPropertyChanged("Sub_Menu_Header_ID")
			ElseIf Value.HasValue AndAlso m_Sub_Menu_Header_ID.HasValue Then
				If Not Value.Equals( m_Sub_Menu_Header_ID) Then
					m_Sub_Menu_Header_ID = Value
					NotifyPropertyChanged("Sub_Menu_Header_ID")
				End If
			End If
		End Set
	End Property

	Public Property Header_Name_TX() As String
		Get
			Return m_Header_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Header_Name_TX) Then
				m_Header_Name_TX = Value
				NotifyPropertyChanged("Header_Name_TX")
			ElseIf String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Header_Name_TX) Then
				m_Header_Name_TX = Value
				NotifyPropertyChanged("Header_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Header_Name_TX) Then
				If Not Value.Equals(m_Header_Name_TX) Then
					m_Header_Name_TX = Value
					NotifyPropertyChanged("Header_Name_TX")
				End If
			End If
		End Set
	End Property

	Public Property Layout_FilePath_TX() As String
		Get
			Return m_Layout_FilePath_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Layout_FilePath_TX) Then
				m_Layout_FilePath_TX = Value
				NotifyPropertyChanged("Layout_FilePath_TX")
			ElseIf String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Layout_FilePath_TX) Then
				m_Layout_FilePath_TX = Value
				NotifyPropertyChanged("Layout_FilePath_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Layout_FilePath_TX) Then
				If Not Value.Equals(m_Layout_FilePath_TX) Then
					m_Layout_FilePath_TX = Value
					NotifyPropertyChanged("Layout_FilePath_TX")
				End If
			End If
		End Set
	End Property

	Public Property Layout_Json_TX() As String
		Get
			Return m_Layout_Json_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Layout_Json_TX) Then
				m_Layout_Json_TX = Value
				NotifyPropertyChanged("Layout_Json_TX")
			ElseIf String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Layout_Json_TX) Then
				m_Layout_Json_TX = Value
				NotifyPropertyChanged("Layout_Json_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Layout_Json_TX) Then
				If Not Value.Equals(m_Layout_Json_TX) Then
					m_Layout_Json_TX = Value
					NotifyPropertyChanged("Layout_Json_TX")
				End If
			End If
		End Set
	End Property

	Public Property Ref_Sub_Menu_Type_CD() As String
		Get
			Return m_Ref_Sub_Menu_Type_CD
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Ref_Sub_Menu_Type_CD) Then
				m_Ref_Sub_Menu_Type_CD = Value
				NotifyPropertyChanged("Ref_Sub_Menu_Type_CD")
			ElseIf String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Sub_Menu_Type_CD) Then
				m_Ref_Sub_Menu_Type_CD = Value
				NotifyPropertyChanged("Ref_Sub_Menu_Type_CD")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Sub_Menu_Type_CD) Then
				If Not Value.Equals(m_Ref_Sub_Menu_Type_CD) Then
					m_Ref_Sub_Menu_Type_CD = Value
					NotifyPropertyChanged("Ref_Sub_Menu_Type_CD")
				End If
			End If
		End Set
	End Property

	Public Property Sub_Menu_No_TX() As String
		Get
			Return m_Sub_Menu_No_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Sub_Menu_No_TX) Then
				m_Sub_Menu_No_TX = Value
				NotifyPropertyChanged("Sub_Menu_No_TX")
			ElseIf String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Sub_Menu_No_TX) Then
				m_Sub_Menu_No_TX = Value
				NotifyPropertyChanged("Sub_Menu_No_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Sub_Menu_No_TX) Then
				If Not Value.Equals(m_Sub_Menu_No_TX) Then
					m_Sub_Menu_No_TX = Value
					NotifyPropertyChanged("Sub_Menu_No_TX")
				End If
			End If
		End Set
	End Property

	Public Property Header_Store_ID() As Decimal?
		Get
			If Not m_Header_Store_ID.HasValue Then Return Nothing
			Return m_Header_Store_ID.Value
		End Get
		Set(ByVal Value As Decimal?)
			If Value.HasValue AndAlso Not m_Header_Store_ID.HasValue Then
				m_Header_Store_ID = Value
				NotifyPropertyChanged("Header_Store_ID")
			ElseIf Not Value.HasValue AndAlso m_Header_Store_ID.HasValue Then
				m_Header_Store_ID = Value
				NotifyPropertyChanged("Header_Store_ID")
			ElseIf Value.HasValue AndAlso m_Header_Store_ID.HasValue Then
				If Not Value.Equals( m_Header_Store_ID) Then
					m_Header_Store_ID = Value
					NotifyPropertyChanged("Header_Store_ID")
				End If
			End If
		End Set
	End Property

	''' <summary>
	''' Same string rules as the other text columns: assigning the same text twice notifies only on
	''' the first assignment.
	''' </summary>
	Public Property SLAction_TX() As String
		Get
			Return m_SLAction_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_SLAction_TX) Then
				m_SLAction_TX = Value
				NotifyPropertyChanged("SLAction_TX")
			ElseIf String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SLAction_TX) Then
				m_SLAction_TX = Value
				NotifyPropertyChanged("SLAction_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SLAction_TX) Then
				If Not Value.Equals(m_SLAction_TX) Then
					m_SLAction_TX = Value
					NotifyPropertyChanged("SLAction_TX")
				End If
			End If
		End Set
	End Property

	''' <summary>
	''' The Original* properties return the accepted snapshot, not the BeginEdit one.
	''' </summary>
	Public ReadOnly Property OriginalSubMenu_ID() As Decimal?
		Get
			Return m_OrgSubMenu_ID
		End Get
	End Property

	Public ReadOnly Property OriginalDetail_Store_ID() As Decimal?
		Get
			Return m_OrgDetail_Store_ID
		End Get
	End Property

	Public ReadOnly Property OriginalMenu_ID() As Decimal?
		Get
			Return m_OrgMenu_ID
		End Get
	End Property

	Public ReadOnly Property OriginalMenuItem_ID() As Decimal?
		Get
			Return m_OrgMenuItem_ID
		End Get
	End Property

	Public ReadOnly Property OriginalItem_ID() As Decimal?
		Get
			Return m_OrgItem_ID
		End Get
	End Property

	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return m_OrgName_TX
		End Get
	End Property

	Public ReadOnly Property OriginalImageUrl_TX() As String
		Get
			Return m_OrgImageUrl_TX
		End Get
	End Property

	Public ReadOnly Property OriginalColor_TX() As String
		Get
			Return m_OrgColor_TX
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_DT() As Date?
		Get
			Return m_OrgCreat_DT
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property

	Public ReadOnly Property OriginalMod_DT() As Date?
		Get
			Return m_OrgMod_DT
		End Get
	End Property

	Public ReadOnly Property OriginalMod_BY() As String
		Get
			Return m_OrgMod_BY
		End Get
	End Property

	Public ReadOnly Property OriginalDetail_Activ_YN() As String
		Get
			Return m_OrgDetail_Activ_YN
		End Get
	End Property

	Public ReadOnly Property OriginalHeader_Activ_YN() As String
		Get
			Return m_OrgHeader_Activ_YN
		End Get
	End Property

	Public ReadOnly Property OriginalSKU_TX() As String
		Get
			Return m_OrgSKU_TX
		End Get
	End Property

	Public ReadOnly Property OriginalControl_Name_TX() As String
		Get
			Return m_OrgControl_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalSub_Menu_Header_ID() As Decimal?
		Get
			Return m_OrgSub_Menu_Header_ID
		End Get
	End Property

	Public ReadOnly Property OriginalHeader_Name_TX() As String
		Get
			Return m_OrgHeader_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalLayout_FilePath_TX() As String
		Get
			Return m_OrgLayout_FilePath_TX
		End Get
	End Property

	Public ReadOnly Property OriginalLayout_Json_TX() As String
		Get
			Return m_OrgLayout_Json_TX
		End Get
	End Property

	Public ReadOnly Property OriginalRef_Sub_Menu_Type_CD() As String
		Get
			Return m_OrgRef_Sub_Menu_Type_CD
		End Get
	End Property

	Public ReadOnly Property OriginalSub_Menu_No_TX() As String
		Get
			Return m_OrgSub_Menu_No_TX
		End Get
	End Property

	Public ReadOnly Property OriginalHeader_Store_ID() As Decimal?
		Get
			Return m_OrgHeader_Store_ID
		End Get
	End Property

	Public ReadOnly Property OriginalSLAction_TX() As String
		Get
			Return m_OrgSLAction_TX
		End Get
	End Property

    ''' <summary>
    ''' Key reported to the base class: SubMenu_ID boxed as Object, which comes out as Nothing when
    ''' no ID is stored.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return SubMenu_ID
        End Get
	End Property

#End Region ' Public Properties

#Region " DTO Methods and Overloads "

	''' <summary>
	''' Loads and accepts in one call.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_SubMenuDtl)
		LoadDataFromDto(dto, True)
	End Sub
	''' <summary>
	''' Load the data from a DTO into the object.
	''' </summary>
	''' <param name="dto">The DTO to be loaded.</param>
	''' <param name="Accept">Indicates whether changes are to be accepted.</param>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_SubMenuDtl, ByVal Accept As Boolean)
		' Every assignment up to EndDataLoad goes through the property setters inside this
		' bracket. A Nothing dto fails at the first dto member read, after StartDataLoad has run,
		' so EndDataLoad is not reached.
		Me.StartDataLoad()

		m_Dto = dto
		DtoGUID = dto.DtoGUID
		IsDeleted = dto.IsDeleted
		' Setter rules apply during the load: a field whose DTO value equals the current one is
		' neither reassigned nor notified. For strings, an empty DTO value does not replace a
		' stored Nothing, and the reverse also holds.
		SubMenu_ID = dto.SubMenu_ID
		Detail_Store_ID = dto.Detail_Store_ID
		Menu_ID = dto.Menu_ID
		MenuItem_ID = dto.MenuItem_ID
		Item_ID = dto.Item_ID
		Name_TX = dto.Name_TX
		ImageUrl_TX = dto.ImageUrl_TX
		Color_TX = dto.Color_TX
		Creat_DT = dto.Creat_DT
		Creat_BY = dto.Creat_BY
		Mod_DT = dto.Mod_DT
		Mod_BY = dto.Mod_BY
		Detail_Activ_YN = dto.Detail_Activ_YN
		Header_Activ_YN = dto.Header_Activ_YN
		SKU_TX = dto.SKU_TX
		Control_Name_TX = dto.Control_Name_TX
		Sub_Menu_Header_ID = dto.Sub_Menu_Header_ID
		Header_Name_TX = dto.Header_Name_TX
		Layout_FilePath_TX = dto.Layout_FilePath_TX
		Layout_Json_TX = dto.Layout_Json_TX
		Ref_Sub_Menu_Type_CD = dto.Ref_Sub_Menu_Type_CD
		Sub_Menu_No_TX = dto.Sub_Menu_No_TX
		Header_Store_ID = dto.Header_Store_ID
		SLAction_TX = dto.SLAction_TX

		' EndDataLoad runs before AcceptChanges, so the accepted snapshot holds the fully loaded
		' values.
		Me.EndDataLoad()
		' With Accept False, the Original* properties keep whatever they held before the load.
		If Accept Then
			AcceptChanges()
		End If

		' Child DTOs are loaded last, after the optional accept, on both paths.
		LoadDataInChildDtos()
	End Sub

	''' <summary>
	''' Creates and returns a DTO from the data in this object.
	''' </summary>
	Public Function GetDto() As dtoV_SubMenuDtl
		' Builds a new DTO on every call and stores it in m_Dto, replacing any earlier one; that
		' same instance is returned.
		m_Dto = New dtoV_SubMenuDtl
		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' At most one of the two status flags is set. An inserted object reports IsInserted alone
		' even if HasChanges is also true, while IsDeleted is copied on its own.
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If
		' Values are read through the getters, so a missing number or date is sent as Nothing, and
		' strings go out exactly as stored, Nothing or empty alike.
		m_Dto.SubMenu_ID = SubMenu_ID
		m_Dto.Detail_Store_ID = Detail_Store_ID
		m_Dto.Menu_ID = Menu_ID
		m_Dto.MenuItem_ID = MenuItem_ID
		m_Dto.Item_ID = Item_ID
		m_Dto.Name_TX = Name_TX
		m_Dto.ImageUrl_TX = ImageUrl_TX
		m_Dto.Color_TX = Color_TX
		m_Dto.Creat_DT = Creat_DT
		m_Dto.Creat_BY = Creat_BY
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Mod_BY = Mod_BY
		m_Dto.Detail_Activ_YN = Detail_Activ_YN
		m_Dto.Header_Activ_YN = Header_Activ_YN
		m_Dto.SKU_TX = SKU_TX
		m_Dto.Control_Name_TX = Control_Name_TX
		m_Dto.Sub_Menu_Header_ID = Sub_Menu_Header_ID
		m_Dto.Header_Name_TX = Header_Name_TX
		m_Dto.Layout_FilePath_TX = Layout_FilePath_TX
		m_Dto.Layout_Json_TX = Layout_Json_TX
		m_Dto.Ref_Sub_Menu_Type_CD = Ref_Sub_Menu_Type_CD
		m_Dto.Sub_Menu_No_TX = Sub_Menu_No_TX
		m_Dto.Header_Store_ID = Header_Store_ID
		m_Dto.SLAction_TX = SLAction_TX

		' Runs after every column is filled and m_Dto holds the new instance, and before that
		' instance is returned.
		GetChildDtos()

		Return m_Dto
	End Function

#End Region ' DTO Methods and Overloads

#Region " Clone "

	''' <summary>
	''' Creates and returns a clone of this object.
	''' </summary>
	Public Function GetClone() As V_SubMenuDtl

		' The default constructor runs LoadNew first. Values then pass through the setters, which
		' notify for each value that differs from what the new instance already holds.
		Dim Copy As New V_SubMenuDtl()
		' A new GUID keeps the copy's DTO identity apart from the source's.
		Copy.DtoGUID = System.Guid.NewGuid()

		' Only the live column values are copied. IsDeleted, ParentList, m_Dto and both snapshots
		' are not carried over by this method.
		Copy.SubMenu_ID = SubMenu_ID
		Copy.Detail_Store_ID = Detail_Store_ID
		Copy.Menu_ID = Menu_ID
		Copy.MenuItem_ID = MenuItem_ID
		Copy.Item_ID = Item_ID
		Copy.Name_TX = Name_TX
		Copy.ImageUrl_TX = ImageUrl_TX
		Copy.Color_TX = Color_TX
		Copy.Creat_DT = Creat_DT
		Copy.Creat_BY = Creat_BY
		Copy.Mod_DT = Mod_DT
		Copy.Mod_BY = Mod_BY
		Copy.Detail_Activ_YN = Detail_Activ_YN
		Copy.Header_Activ_YN = Header_Activ_YN
		Copy.SKU_TX = SKU_TX
		Copy.Control_Name_TX = Control_Name_TX
		Copy.Sub_Menu_Header_ID = Sub_Menu_Header_ID
		Copy.Header_Name_TX = Header_Name_TX
		Copy.Layout_FilePath_TX = Layout_FilePath_TX
		Copy.Layout_Json_TX = Layout_Json_TX
		Copy.Ref_Sub_Menu_Type_CD = Ref_Sub_Menu_Type_CD
		Copy.Sub_Menu_No_TX = Sub_Menu_No_TX
		Copy.Header_Store_ID = Header_Store_ID
		Copy.SLAction_TX = SLAction_TX

		' The copy is returned without AcceptChanges or BeginEdit being called on it here.
		Return Copy

	End Function

#End Region ' Clone
End Class
