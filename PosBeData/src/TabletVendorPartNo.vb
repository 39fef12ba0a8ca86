' Keeps one vendor part number record as an editable, change-notifying object and moves it to and
' from its transfer object, dtoTabletVendorPartNo. Each column lives in three parallel fields: the
' current value, an Old snapshot taken by BeginEdit and restored by CancelEdit, and an Org
' snapshot taken by AcceptChanges and exposed through the Original* properties. LoadDataFromDto
' pushes dto values through the property setters inside a StartDataLoad/EndDataLoad bracket, then
' by default accepts them and loads child dtos. GetDto goes the other way, building a fresh dto
' from the current values with an insert or change flag. The object may belong to a
' TabletVendorPartNoCollection through ParentList, which CancelEdit uses to drop a cancelled new
' object.
Imports System
Imports GalriVik
Imports PosCommon

''' <summary>
''' m_Editing, m_NewObject, IsDeleted, IsInserted, HasChanges, NotifyPropertyChanged, LoadNew and
''' the data-load brackets are not declared in this class. A new column must be added in step to the
''' field regions, the parameterized constructor, AcceptChanges, BeginEdit, CancelEdit, its property
''' and Original property, LoadDataFromDto, GetDto and GetClone, or snapshots and dtos will silently
''' drop it.
''' </summary>
Public Class TabletVendorPartNo
    Inherits BaseBizDataObject

#Region " Fields "
	''' <summary>
	''' Carried between dto and object as is; it is in neither snapshot, so CancelEdit never
	''' restores it and GetClone does not copy it.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Holds the last dto passed to LoadDataFromDto or built by GetDto; each GetDto call replaces
	''' it with a new instance.
	''' </summary>
	Private m_Dto As dtoTabletVendorPartNo

	''' <summary>
	''' Current values, read and written by the column properties, the constructors and the dto
	''' methods.
	''' </summary>
	Private m_Part_ID As Nullable(Of Decimal)
	Private m_VendorPartNo As String
	Private m_Item_ID As Nullable(Of Decimal)
	Private m_Vendor_ID As Nullable(Of Decimal)
	Private m_Min_Qty_NR As Nullable(Of Decimal)
	Private m_Order_Qty_NR As Nullable(Of Decimal)
	Private m_Creat_DT As Nullable(Of DateTime)
	Private m_Creat_BY As String
	Private m_Mod_DT As Nullable(Of DateTime)
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Order_YN As String
	Private m_Vendor_Name_TX As String
	Private m_Cost_NR As Nullable(Of Decimal)
	Private m_Order_Item_ID As Nullable(Of Decimal)
	Private m_Extra_Cost_NR As Nullable(Of Decimal)
	Private m_Freight_Cost_NR As Nullable(Of Decimal)
	Private m_Cost_Discount_NR As Nullable(Of Decimal)
	Private m_Sugg_Price_NR As Nullable(Of Decimal)
	Private m_Sugg_Margin_NR As Nullable(Of Decimal)
	Private m_Default_Vendor_YN As String
	Private m_Case_Cost_NR As Nullable(Of Decimal)
#End Region ' Fields

#Region " OriginalFields "
	''' <summary>
	''' Filled by BeginEdit and copied back by CancelEdit; the values are only meaningful while
	''' m_Editing is True and keep whatever the last edit left behind otherwise.
	''' </summary>
	Private m_OldPart_ID As Nullable(Of Decimal)
	Private m_OldVendorPartNo As String
	Private m_OldItem_ID As Nullable(Of Decimal)
	Private m_OldVendor_ID As Nullable(Of Decimal)
	Private m_OldMin_Qty_NR As Nullable(Of Decimal)
	Private m_OldOrder_Qty_NR As Nullable(Of Decimal)
	Private m_OldCreat_DT As Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldOrder_YN As String
	Private m_OldVendor_Name_TX As String
	Private m_OldCost_NR As Nullable(Of Decimal)
	Private m_OldOrder_Item_ID As Nullable(Of Decimal)
	Private m_OldExtra_Cost_NR As Nullable(Of Decimal)
	Private m_OldFreight_Cost_NR As Nullable(Of Decimal)
	Private m_OldCost_Discount_NR As Nullable(Of Decimal)
	Private m_OldSugg_Price_NR As Nullable(Of Decimal)
	Private m_OldSugg_Margin_NR As Nullable(Of Decimal)
	Private m_OldDefault_Vendor_YN As String
	Private m_OldCase_Cost_NR As Nullable(Of Decimal)
#End Region ' OriginalFields

#Region " AcceptedFields "
	''' <summary>
	''' Filled by AcceptChanges and returned by the Original* properties; until AcceptChanges runs
	''' they keep their default Nothing.
	''' </summary>
	Private m_OrgPart_ID As Nullable(Of Decimal)
	Private m_OrgVendorPartNo As String
	Private m_OrgItem_ID As Nullable(Of Decimal)
	Private m_OrgVendor_ID As Nullable(Of Decimal)
	Private m_OrgMin_Qty_NR As Nullable(Of Decimal)
	Private m_OrgOrder_Qty_NR As Nullable(Of Decimal)
	Private m_OrgCreat_DT As Nullable(Of DateTime)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As Nullable(Of DateTime)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String
	Private m_OrgOrder_YN As String
	Private m_OrgVendor_Name_TX As String
	Private m_OrgCost_NR As Nullable(Of Decimal)
	Private m_OrgOrder_Item_ID As Nullable(Of Decimal)
	Private m_OrgExtra_Cost_NR As Nullable(Of Decimal)
	Private m_OrgFreight_Cost_NR As Nullable(Of Decimal)
	Private m_OrgCost_Discount_NR As Nullable(Of Decimal)
	Private m_OrgSugg_Price_NR As Nullable(Of Decimal)
	Private m_OrgSugg_Margin_NR As Nullable(Of Decimal)
	Private m_OrgDefault_Vendor_YN As String
	Private m_OrgCase_Cost_NR As Nullable(Of Decimal)
#End Region ' AcceptedFields

	''' <summary>
	''' Initial state is left to LoadNew, which is not declared in this class; GetClone builds its
	''' copy on this constructor.
	''' </summary>
	Public Sub New()
		MyBase.New()
		LoadNew()
	End Sub

    ''' <summary>
    ''' Takes all 22 column values in field order, the same order the dto methods use.
    ''' </summary>
    Public Sub New(ByVal nPart_ID As Nullable(Of Decimal), _
                   ByVal nVendorPartNo As String, _
                   ByVal nItem_ID As Nullable(Of Decimal), _
                   ByVal nVendor_ID As Nullable(Of Decimal), _
                   ByVal nMin_Qty_NR As Nullable(Of Decimal), _
                   ByVal nOrder_Qty_NR As Nullable(Of Decimal), _
                   ByVal nCreat_DT As Nullable(Of DateTime), _
                   ByVal nCreat_BY As String, _
                   ByVal nMod_DT As Nullable(Of DateTime), _
                   ByVal nMod_BY As String, _
                   ByVal nActiv_YN As String, _
                   ByVal nOrder_YN As String, _
                   ByVal nVendor_Name_TX As String, _
                   ByVal nCost_NR As Nullable(Of Decimal), _
                   ByVal nOrder_Item_ID As Nullable(Of Decimal), _
                   ByVal nExtra_Cost_NR As Nullable(Of Decimal), _
                   ByVal nFreight_Cost_NR As Nullable(Of Decimal), _
                   ByVal nCost_Discount_NR As Nullable(Of Decimal), _
                   ByVal nSugg_Price_NR As Nullable(Of Decimal), _
                   ByVal nSugg_Margin_NR As Nullable(Of Decimal), _
                   ByVal nDefault_Vendor_YN As String, _
                   ByVal nCase_Cost_NR As Nullable(Of Decimal))
        ' The fields are written directly, so no NotifyPropertyChanged fires and the setters'
        ' empty rules do not apply: an empty string passed here stays "" instead of being ignored.
        ' Neither LoadNew nor AcceptChanges is called, so the Original* properties return Nothing
        ' until AcceptChanges is called.
        MyBase.New()
		Me.m_Part_ID = nPart_ID
		Me.m_VendorPartNo = nVendorPartNo
		Me.m_Item_ID = nItem_ID
		Me.m_Vendor_ID = nVendor_ID
		Me.m_Min_Qty_NR = nMin_Qty_NR
		Me.m_Order_Qty_NR = nOrder_Qty_NR
		Me.m_Creat_DT = nCreat_DT
		Me.m_Creat_BY = nCreat_BY
		Me.m_Mod_DT = nMod_DT
		Me.m_Mod_BY = nMod_BY
		Me.m_Activ_YN = nActiv_YN
		Me.m_Order_YN = nOrder_YN
		Me.m_Vendor_Name_TX = nVendor_Name_TX
		Me.m_Cost_NR = nCost_NR
		Me.m_Order_Item_ID = nOrder_Item_ID
		Me.m_Extra_Cost_NR = nExtra_Cost_NR
		Me.m_Freight_Cost_NR = nFreight_Cost_NR
		Me.m_Cost_Discount_NR = nCost_Discount_NR
		Me.m_Sugg_Price_NR = nSugg_Price_NR
		Me.m_Sugg_Margin_NR = nSugg_Margin_NR
		Me.m_Default_Vendor_YN = nDefault_Vendor_YN
		Me.m_Case_Cost_NR = nCase_Cost_NR

    End Sub

#Region " Public Parent List "
	''' <summary>
	''' Friend access lets code in the same assembly set the list without going through the
	''' property; a Nothing value means the object is not in a list, and CancelEdit then removes
	''' nothing.
	''' </summary>
	Friend m_ParentList As TabletVendorPartNoCollection
	Public Property ParentList() As TabletVendorPartNoCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal value As TabletVendorPartNoCollection)
			m_ParentList = value
		End Set
	End Property
#End Region ' Public Parent List

#Region " Accept Changes "
	''' <summary>
	''' Copies every current value into the Org fields, so right afterwards each Original* property
	''' equals its column property.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		Me.m_OrgPart_ID = m_Part_ID
		Me.m_OrgVendorPartNo = m_VendorPartNo
		Me.m_OrgItem_ID = m_Item_ID
		Me.m_OrgVendor_ID = m_Vendor_ID
		Me.m_OrgMin_Qty_NR = m_Min_Qty_NR
		Me.m_OrgOrder_Qty_NR = m_Order_Qty_NR
		Me.m_OrgCreat_DT = m_Creat_DT
		Me.m_OrgCreat_BY = m_Creat_BY
		Me.m_OrgMod_DT = m_Mod_DT
		Me.m_OrgMod_BY = m_Mod_BY
		Me.m_OrgActiv_YN = m_Activ_YN
		Me.m_OrgOrder_YN = m_Order_YN
		Me.m_OrgVendor_Name_TX = m_Vendor_Name_TX
		Me.m_OrgCost_NR = m_Cost_NR
		Me.m_OrgOrder_Item_ID = m_Order_Item_ID
		Me.m_OrgExtra_Cost_NR = m_Extra_Cost_NR
		Me.m_OrgFreight_Cost_NR = m_Freight_Cost_NR
		Me.m_OrgCost_Discount_NR = m_Cost_Discount_NR
		Me.m_OrgSugg_Price_NR = m_Sugg_Price_NR
		Me.m_OrgSugg_Margin_NR = m_Sugg_Margin_NR
		Me.m_OrgDefault_Vendor_YN = m_Default_Vendor_YN
		Me.m_OrgCase_Cost_NR = m_Case_Cost_NR
        ' The base call comes after the copy, so the snapshot is complete before the base handles
        ' its own accept state; the Old fields are untouched, so an active edit can still be
        ' cancelled back to its BeginEdit values.
        MyBase.AcceptChanges()
	End Sub
#End Region ' Accept Changes

#Region " BeginEdit "
	Public Overrides Sub BeginEdit()
		' The snapshot is taken only when no edit is active: with BeginEdit called twice and a
		' column changed in between, the second call keeps the first snapshot, so CancelEdit
		' returns to the state before the whole edit.
		If Not m_Editing Then
			m_OldPart_ID = m_Part_ID
			m_OldVendorPartNo = m_VendorPartNo
			m_OldItem_ID = m_Item_ID
			m_OldVendor_ID = m_Vendor_ID
			m_OldMin_Qty_NR = m_Min_Qty_NR
			m_OldOrder_Qty_NR = m_Order_Qty_NR
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldOrder_YN = m_Order_YN
			m_OldVendor_Name_TX = m_Vendor_Name_TX
			m_OldCost_NR = m_Cost_NR
			m_OldOrder_Item_ID = m_Order_Item_ID
			m_OldExtra_Cost_NR = m_Extra_Cost_NR
			m_OldFreight_Cost_NR = m_Freight_Cost_NR
			m_OldCost_Discount_NR = m_Cost_Discount_NR
			m_OldSugg_Price_NR = m_Sugg_Price_NR
			m_OldSugg_Margin_NR = m_Sugg_Margin_NR
			m_OldDefault_Vendor_YN = m_Default_Vendor_YN
			m_OldCase_Cost_NR = m_Case_Cost_NR
		End If
		' Set outside the guard, so repeated calls leave it True without retaking the snapshot.
		m_Editing = True
	End Sub
#End Region ' BeginEdit

#Region " CancelEdit "
	''' <summary>
	''' Restores the BeginEdit snapshot by writing the fields directly, so listeners get no
	''' NotifyPropertyChanged for the reverted columns and must refresh by other means.
	''' </summary>
	Public Overrides Sub CancelEdit()
		' Without an active edit the Old fields may be stale, so nothing is restored.
		If m_Editing Then
			Me.m_Part_ID = m_OldPart_ID
			Me.m_VendorPartNo = m_OldVendorPartNo
			Me.m_Item_ID = m_OldItem_ID
			Me.m_Vendor_ID = m_OldVendor_ID
			Me.m_Min_Qty_NR = m_OldMin_Qty_NR
			Me.m_Order_Qty_NR = m_OldOrder_Qty_NR
			Me.m_Creat_DT = m_OldCreat_DT
			Me.m_Creat_BY = m_OldCreat_BY
			Me.m_Mod_DT = m_OldMod_DT
			Me.m_Mod_BY = m_OldMod_BY
			Me.m_Activ_YN = m_OldActiv_YN
			Me.m_Order_YN = m_OldOrder_YN
			Me.m_Vendor_Name_TX = m_OldVendor_Name_TX
			Me.m_Cost_NR = m_OldCost_NR
			Me.m_Order_Item_ID = m_OldOrder_Item_ID
			Me.m_Extra_Cost_NR = m_OldExtra_Cost_NR
			Me.m_Freight_Cost_NR = m_OldFreight_Cost_NR
			Me.m_Cost_Discount_NR = m_OldCost_Discount_NR
			Me.m_Sugg_Price_NR = m_OldSugg_Price_NR
			Me.m_Sugg_Margin_NR = m_OldSugg_Margin_NR
			Me.m_Default_Vendor_YN = m_OldDefault_Vendor_YN
			Me.m_Case_Cost_NR = m_OldCase_Cost_NR
		End If
		' Runs whether or not an edit was active: any CancelEdit on an object still flagged new
		' and attached to a list removes it from that list. Not applies to the Is Nothing test
		' alone, so this reads m_NewObject And (the list is set).
		If m_NewObject And Not m_ParentList Is Nothing Then
			m_ParentList.Remove(Me)
		End If
		' Ends the edit so the next BeginEdit takes a fresh snapshot.
		m_Editing = False
	End Sub
#End Region ' CancelEdit

#Region " Column Properties "
	''' <summary>
	''' Plain property with no change test and no notification, unlike the column properties.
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
	''' The getter rebuilds an equal Nullable, which gives the same result as returning the field.
	''' The setter stores and notifies only when going from Nothing to a value, from a value to
	''' Nothing, or from one value to a different one. Setting the same value, or Nothing over
	''' Nothing, does nothing.
	''' </summary>
	Public Property Part_ID() As Nullable(Of Decimal)
		Get
			If Not m_Part_ID.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Part_ID.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
            ' And evaluates both HasValue checks; neither has side effects, so the result matches
            ' AndAlso.
            If Value.HasValue And Not m_Part_ID.HasValue Then
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            ElseIf m_Part_ID.HasValue And Not Value.HasValue Then
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            ElseIf Value.HasValue AndAlso m_Part_ID.HasValue AndAlso Not Value.Equals(m_Part_ID) Then
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            End If
        End Set
	End Property

	''' <summary>
	''' String columns test with IsNullOrEmpty, so Nothing and "" are one empty state. With Nothing
	''' stored, setting "" matches no branch and the field stays Nothing; with "" stored, setting
	''' Nothing likewise changes nothing.
	''' </summary>
	Public Property VendorPartNo() As String
		Get
			Return m_VendorPartNo
		End Get
		Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_VendorPartNo) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf Not String.IsNullOrEmpty(m_VendorPartNo) And String.IsNullOrEmpty(Value) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_VendorPartNo) AndAlso Not Value.Equals(m_VendorPartNo) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            End If
        End Set
	End Property

	''' <summary>
	''' Same three-case change test as Part_ID; the property name passed to NotifyPropertyChanged
	''' must match the property for bound listeners to react.
	''' </summary>
	Public Property Item_ID() As Nullable(Of Decimal)
		Get
			If Not m_Item_ID.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Item_ID.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
	End Property

	''' <summary>
	''' Same change test as Part_ID; a value is stored as given, with no lookup against any vendor
	''' list.
	''' </summary>
	Public Property Vendor_ID() As Nullable(Of Decimal)
		Get
			If Not m_Vendor_ID.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Vendor_ID.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Vendor_ID.HasValue Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue And Not Value.HasValue Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not Value.Equals(m_Vendor_ID) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
	End Property

	''' <summary>
	''' Accepts any Decimal, including zero and negatives; 0 over Nothing is a change, 0 over 0.00
	''' is not.
	''' </summary>
	Public Property Min_Qty_NR() As Nullable(Of Decimal)
		Get
			If Not m_Min_Qty_NR.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Min_Qty_NR.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Min_Qty_NR.HasValue Then
                m_Min_Qty_NR = Value
                NotifyPropertyChanged("Min_Qty_NR")
            ElseIf m_Min_Qty_NR.HasValue And Not Value.HasValue Then
                m_Min_Qty_NR = Value
                NotifyPropertyChanged("Min_Qty_NR")
            ElseIf Value.HasValue AndAlso m_Min_Qty_NR.HasValue AndAlso Not Value.Equals(m_Min_Qty_NR) Then
                m_Min_Qty_NR = Value
                NotifyPropertyChanged("Min_Qty_NR")
            End If
        End Set
	End Property

	''' <summary>
	''' Same change test as Min_Qty_NR; the two quantities are stored independently and not checked
	''' against each other here.
	''' </summary>
	Public Property Order_Qty_NR() As Nullable(Of Decimal)
		Get
			If Not m_Order_Qty_NR.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Order_Qty_NR.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Order_Qty_NR.HasValue Then
                m_Order_Qty_NR = Value
                NotifyPropertyChanged("Order_Qty_NR")
            ElseIf m_Order_Qty_NR.HasValue And Not Value.HasValue Then
                m_Order_Qty_NR = Value
                NotifyPropertyChanged("Order_Qty_NR")
            ElseIf Value.HasValue AndAlso m_Order_Qty_NR.HasValue AndAlso Not Value.Equals(m_Order_Qty_NR) Then
                m_Order_Qty_NR = Value
                NotifyPropertyChanged("Order_Qty_NR")
            End If
        End Set
	End Property

	''' <summary>
	''' Nullable DateTime equality compares ticks only, so a value that differs from the stored one
	''' only in Kind counts as unchanged and is not stored.
	''' </summary>
	Public Property Creat_DT() As Nullable(Of DateTime)
		Get
			If Not m_Creat_DT.HasValue Then Return Nothing
			Return New Nullable(Of DateTime)(m_Creat_DT.Value)
		End Get
		Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
	End Property

	''' <summary>
	''' Same empty rule as VendorPartNo: a blank name over Nothing is not written.
	''' </summary>
	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
	End Property

	''' <summary>
	''' Same tick-based equality as Creat_DT; nothing here updates this column when other columns
	''' change.
	''' </summary>
	Public Property Mod_DT() As Nullable(Of DateTime)
		Get
			If Not m_Mod_DT.HasValue Then Return Nothing
			Return New Nullable(Of DateTime)(m_Mod_DT.Value)
		End Get
		Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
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
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
	End Property

	''' <summary>
	''' Stores any string, not only single letters; case matters, so "y" replacing "Y" is stored and
	''' notified.
	''' </summary>
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
	End Property

	Public Property Order_YN() As String
		Get
			Return m_Order_YN
		End Get
		Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Order_YN) Then
                m_Order_YN = Value
                NotifyPropertyChanged("Order_YN")
            ElseIf Not String.IsNullOrEmpty(m_Order_YN) And String.IsNullOrEmpty(Value) Then
                m_Order_YN = Value
                NotifyPropertyChanged("Order_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Order_YN) AndAlso Not Value.Equals(m_Order_YN) Then
                m_Order_YN = Value
                NotifyPropertyChanged("Order_YN")
            End If
        End Set
	End Property

	''' <summary>
	''' Same empty and case rules as VendorPartNo; this value is not looked up from Vendor_ID here.
	''' </summary>
	Public Property Vendor_Name_TX() As String
		Get
			Return m_Vendor_Name_TX
		End Get
		Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not Value.Equals(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
	End Property

	''' <summary>
	''' Stored as given; no other cost or price column is derived from it here.
	''' </summary>
	Public Property Cost_NR() As Nullable(Of Decimal)
		Get
			If Not m_Cost_NR.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Cost_NR.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Cost_NR.HasValue Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf m_Cost_NR.HasValue And Not Value.HasValue Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Value.HasValue AndAlso m_Cost_NR.HasValue AndAlso Not Value.Equals(m_Cost_NR) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
	End Property

	Public Property Order_Item_ID() As Nullable(Of Decimal)
		Get
			If Not m_Order_Item_ID.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Order_Item_ID.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Order_Item_ID.HasValue Then
                m_Order_Item_ID = Value
                NotifyPropertyChanged("Order_Item_ID")
            ElseIf m_Order_Item_ID.HasValue And Not Value.HasValue Then
                m_Order_Item_ID = Value
                NotifyPropertyChanged("Order_Item_ID")
            ElseIf Value.HasValue AndAlso m_Order_Item_ID.HasValue AndAlso Not Value.Equals(m_Order_Item_ID) Then
                m_Order_Item_ID = Value
                NotifyPropertyChanged("Order_Item_ID")
            End If
        End Set
	End Property

	Public Property Extra_Cost_NR() As Nullable(Of Decimal)
		Get
			If Not m_Extra_Cost_NR.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Extra_Cost_NR.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Extra_Cost_NR.HasValue Then
                m_Extra_Cost_NR = Value
                NotifyPropertyChanged("Extra_Cost_NR")
            ElseIf m_Extra_Cost_NR.HasValue And Not Value.HasValue Then
                m_Extra_Cost_NR = Value
                NotifyPropertyChanged("Extra_Cost_NR")
            ElseIf Value.HasValue AndAlso m_Extra_Cost_NR.HasValue AndAlso Not Value.Equals(m_Extra_Cost_NR) Then
                m_Extra_Cost_NR = Value
                NotifyPropertyChanged("Extra_Cost_NR")
            End If
        End Set
	End Property

	Public Property Freight_Cost_NR() As Nullable(Of Decimal)
		Get
			If Not m_Freight_Cost_NR.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Freight_Cost_NR.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Freight_Cost_NR.HasValue Then
                m_Freight_Cost_NR = Value
                NotifyPropertyChanged("Freight_Cost_NR")
            ElseIf m_Freight_Cost_NR.HasValue And Not Value.HasValue Then
                m_Freight_Cost_NR = Value
                NotifyPropertyChanged("Freight_Cost_NR")
            ElseIf Value.HasValue AndAlso m_Freight_Cost_NR.HasValue AndAlso Not Value.Equals(m_Freight_Cost_NR) Then
                m_Freight_Cost_NR = Value
                NotifyPropertyChanged("Freight_Cost_NR")
            End If
        End Set
	End Property

	''' <summary>
	''' Same change test as Cost_NR; no discount is applied to any other column here.
	''' </summary>
	Public Property Cost_Discount_NR() As Nullable(Of Decimal)
		Get
			If Not m_Cost_Discount_NR.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Cost_Discount_NR.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Cost_Discount_NR.HasValue Then
                m_Cost_Discount_NR = Value
                NotifyPropertyChanged("Cost_Discount_NR")
            ElseIf m_Cost_Discount_NR.HasValue And Not Value.HasValue Then
                m_Cost_Discount_NR = Value
                NotifyPropertyChanged("Cost_Discount_NR")
            ElseIf Value.HasValue AndAlso m_Cost_Discount_NR.HasValue AndAlso Not Value.Equals(m_Cost_Discount_NR) Then
                m_Cost_Discount_NR = Value
                NotifyPropertyChanged("Cost_Discount_NR")
            End If
        End Set
	End Property

	''' <summary>
	''' Same change test as Cost_NR; Sugg_Price_NR and Sugg_Margin_NR are stored independently and
	''' not recomputed from each other here.
	''' </summary>
	Public Property Sugg_Price_NR() As Nullable(Of Decimal)
		Get
			If Not m_Sugg_Price_NR.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Sugg_Price_NR.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Sugg_Price_NR.HasValue Then
                m_Sugg_Price_NR = Value
                NotifyPropertyChanged("Sugg_Price_NR")
            ElseIf m_Sugg_Price_NR.HasValue And Not Value.HasValue Then
                m_Sugg_Price_NR = Value
                NotifyPropertyChanged("Sugg_Price_NR")
            ElseIf Value.HasValue AndAlso m_Sugg_Price_NR.HasValue AndAlso Not Value.Equals(m_Sugg_Price_NR) Then
                m_Sugg_Price_NR = Value
                NotifyPropertyChanged("Sugg_Price_NR")
            End If
        End Set
	End Property

	Public Property Sugg_Margin_NR() As Nullable(Of Decimal)
		Get
			If Not m_Sugg_Margin_NR.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Sugg_Margin_NR.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Sugg_Margin_NR.HasValue Then
                m_Sugg_Margin_NR = Value
                NotifyPropertyChanged("Sugg_Margin_NR")
            ElseIf m_Sugg_Margin_NR.HasValue And Not Value.HasValue Then
                m_Sugg_Margin_NR = Value
                NotifyPropertyChanged("Sugg_Margin_NR")
            ElseIf Value.HasValue AndAlso m_Sugg_Margin_NR.HasValue AndAlso Not Value.Equals(m_Sugg_Margin_NR) Then
                m_Sugg_Margin_NR = Value
                NotifyPropertyChanged("Sugg_Margin_NR")
            End If
        End Set
	End Property

	''' <summary>
	''' Held per object; setting it changes no other member of ParentList.
	''' </summary>
	Public Property Default_Vendor_YN() As String
		Get
			Return m_Default_Vendor_YN
		End Get
		Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Default_Vendor_YN) Then
                m_Default_Vendor_YN = Value
                NotifyPropertyChanged("Default_Vendor_YN")
            ElseIf Not String.IsNullOrEmpty(m_Default_Vendor_YN) And String.IsNullOrEmpty(Value) Then
                m_Default_Vendor_YN = Value
                NotifyPropertyChanged("Default_Vendor_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Default_Vendor_YN) AndAlso Not Value.Equals(m_Default_Vendor_YN) Then
                m_Default_Vendor_YN = Value
                NotifyPropertyChanged("Default_Vendor_YN")
            End If
        End Set
	End Property

	''' <summary>
	''' Same change test as Cost_NR, stored independently of Cost_NR and Order_Qty_NR.
	''' </summary>
	Public Property Case_Cost_NR() As Nullable(Of Decimal)
		Get
			If Not m_Case_Cost_NR.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Case_Cost_NR.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Case_Cost_NR.HasValue Then
                m_Case_Cost_NR = Value
                NotifyPropertyChanged("Case_Cost_NR")
            ElseIf m_Case_Cost_NR.HasValue And Not Value.HasValue Then
                m_Case_Cost_NR = Value
                NotifyPropertyChanged("Case_Cost_NR")
            ElseIf Value.HasValue AndAlso m_Case_Cost_NR.HasValue AndAlso Not Value.Equals(m_Case_Cost_NR) Then
                m_Case_Cost_NR = Value
                NotifyPropertyChanged("Case_Cost_NR")
            End If
        End Set
	End Property

#Region " Original Value Properties "
	''' <summary>
	''' Returns the value as of the last AcceptChanges, not as of BeginEdit, so it still holds the
	''' accepted value while an edit is in progress.
	''' </summary>
	Public ReadOnly Property OriginalPart_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgPart_ID
		End Get
	End Property

	Public ReadOnly Property OriginalVendorPartNo() As String
		Get
			Return m_OrgVendorPartNo
		End Get
	End Property

	Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgItem_ID
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgVendor_ID
		End Get
	End Property

	Public ReadOnly Property OriginalMin_Qty_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgMin_Qty_NR
		End Get
	End Property

	Public ReadOnly Property OriginalOrder_Qty_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgOrder_Qty_NR
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property

	Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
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

	Public ReadOnly Property OriginalOrder_YN() As String
		Get
			Return m_OrgOrder_YN
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_Name_TX() As String
		Get
			Return m_OrgVendor_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalCost_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgCost_NR
		End Get
	End Property

	Public ReadOnly Property OriginalOrder_Item_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgOrder_Item_ID
		End Get
	End Property

	Public ReadOnly Property OriginalExtra_Cost_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgExtra_Cost_NR
		End Get
	End Property

	Public ReadOnly Property OriginalFreight_Cost_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgFreight_Cost_NR
		End Get
	End Property

	Public ReadOnly Property OriginalCost_Discount_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgCost_Discount_NR
		End Get
	End Property

	Public ReadOnly Property OriginalSugg_Price_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgSugg_Price_NR
		End Get
	End Property

	Public ReadOnly Property OriginalSugg_Margin_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgSugg_Margin_NR
		End Get
	End Property

	Public ReadOnly Property OriginalDefault_Vendor_YN() As String
		Get
			Return m_OrgDefault_Vendor_YN
		End Get
	End Property

	Public ReadOnly Property OriginalCase_Cost_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgCase_Cost_NR
		End Get
	End Property

#End Region ' OrignalProperties

#Region " Keys "
#Region " PkId "
	''' <summary>
	''' Boxes Part_ID as Object; a Part_ID without a value boxes to Nothing, so an object with no id
	''' yet has a Nothing key.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Part_ID
		End Get
	End Property
#End Region ' PkId

#End Region ' Keys

#End Region ' Column Properties

    ''' <summary>
    ''' Loads and accepts in one step, so the Original* properties equal the loaded values
    ''' afterwards.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoTabletVendorPartNo)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing: its members are read right away, which would throw a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoTabletVendorPartNo, ByVal Accept As Boolean)
        ' Values go through the setters between StartDataLoad and EndDataLoad, so the setters'
        ' change tests apply: only columns that differ from the current values are stored and
        ' notified, and an empty string in the dto does not replace a Nothing here.
        StartDataLoad()
        ' Kept so the last loaded dto stays referenced from this object until GetDto replaces it.
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the dto before any column is set.
        Me.IsDeleted = dto.IsDeleted
        Me.Part_ID = dto.Part_ID
        Me.VendorPartNo = dto.VendorPartNo
        Me.Item_ID = dto.Item_ID
        Me.Vendor_ID = dto.Vendor_ID
        Me.Min_Qty_NR = dto.Min_Qty_NR
        Me.Order_Qty_NR = dto.Order_Qty_NR
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Order_YN = dto.Order_YN
        Me.Vendor_Name_TX = dto.Vendor_Name_TX
        Me.Cost_NR = dto.Cost_NR
        Me.Order_Item_ID = dto.Order_Item_ID
        Me.Extra_Cost_NR = dto.Extra_Cost_NR
        Me.Freight_Cost_NR = dto.Freight_Cost_NR
        Me.Cost_Discount_NR = dto.Cost_Discount_NR
        Me.Sugg_Price_NR = dto.Sugg_Price_NR
        Me.Sugg_Margin_NR = dto.Sugg_Margin_NR
        Me.Default_Vendor_YN = dto.Default_Vendor_YN
        Me.Case_Cost_NR = dto.Case_Cost_NR
        EndDataLoad()
        ' Accepting after EndDataLoad puts the loaded values into the Org snapshot; with Accept
        ' False the Original* properties keep their earlier values, so the loaded columns show as
        ' differences from them.
        If Accept Then AcceptChanges()
        ' Child dtos are loaded last, after the columns and the optional accept.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call, so earlier dtos returned to callers are not changed by later
    ''' edits.
    ''' </summary>
    Public Function GetDto() As dtoTabletVendorPartNo
        m_Dto = New dtoTabletVendorPartNo()
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Insert takes precedence: an inserted object that was also changed sends only IsInserted
        ' True. HasChanges is set only for a changed object that is not inserted, and an unchanged
        ' one sets neither flag.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' The column getters return current values, not the Org snapshot, so unaccepted edits are
        ' sent.
        m_Dto.Part_ID = Me.Part_ID
        m_Dto.VendorPartNo = Me.VendorPartNo
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Vendor_ID = Me.Vendor_ID
        m_Dto.Min_Qty_NR = Me.Min_Qty_NR
        m_Dto.Order_Qty_NR = Me.Order_Qty_NR
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Order_YN = Me.Order_YN
        m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
        m_Dto.Cost_NR = Me.Cost_NR
        m_Dto.Order_Item_ID = Me.Order_Item_ID
        m_Dto.Extra_Cost_NR = Me.Extra_Cost_NR
        m_Dto.Freight_Cost_NR = Me.Freight_Cost_NR
        m_Dto.Cost_Discount_NR = Me.Cost_Discount_NR
        m_Dto.Sugg_Price_NR = Me.Sugg_Price_NR
        m_Dto.Sugg_Margin_NR = Me.Sugg_Margin_NR
        m_Dto.Default_Vendor_YN = Me.Default_Vendor_YN
        m_Dto.Case_Cost_NR = Me.Case_Cost_NR
        ' Called after m_Dto already refers to the new, fully filled dto, so child dtos can be
        ' attached to it.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the 22 column values into an object made by the parameterless constructor; DtoGUID,
    ''' IsDeleted, ParentList and both snapshots are not copied from this object.
    ''' </summary>
    Public Function GetClone() As TabletVendorPartNo
        ' The initializer runs the clone's setters, so each copied value that differs from the
        ' clone's starting value raises a notification on the clone, and an empty string may end
        ' as Nothing or "" under the setters' empty rule.
        Return New TabletVendorPartNo() With { _
                      .Part_ID = Part_ID, _
                      .VendorPartNo = Me.VendorPartNo, _
                      .Item_ID = Item_ID, _
                      .Vendor_ID = Vendor_ID, _
                      .Min_Qty_NR = Min_Qty_NR, _
                      .Order_Qty_NR = Order_Qty_NR, _
                      .Creat_DT = Creat_DT, _
                      .Creat_BY = Creat_BY, _
                      .Mod_DT = Mod_DT, _
                      .Mod_BY = Mod_BY, _
                      .Activ_YN = Activ_YN, _
                      .Order_YN = Order_YN, _
                      .Vendor_Name_TX = Vendor_Name_TX, _
                      .Cost_NR = Cost_NR, _
                      .Order_Item_ID = Order_Item_ID, _
                      .Extra_Cost_NR = Extra_Cost_NR, _
                      .Freight_Cost_NR = Freight_Cost_NR, _
                      .Cost_Discount_NR = Cost_Discount_NR, _
                      .Sugg_Price_NR = Sugg_Price_NR, _
                      .Sugg_Margin_NR = Sugg_Margin_NR, _
                      .Default_Vendor_YN = Default_Vendor_YN, _
                      .Case_Cost_NR = Case_Cost_NR _
               }
    End Function

End Class
