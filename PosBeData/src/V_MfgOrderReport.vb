' Holds one row of a manufacturing order report as an editable, bindable object: order header
' values plus one detail line's item, quantity, cost, location, style, size, vendor and color
' values. Data arrives from a dtoV_MfgOrderReport through LoadDataFromDto, which pushes each value
' through the property setters between StartDataLoad and EndDataLoad and then, by default, calls
' AcceptChanges. Each field exists three times: the current value, an Old copy taken by BeginEdit
' and restored by CancelEdit, and an Org copy set by AcceptChanges and read through the Original
' properties. GetDto builds a fresh transfer object from the current values and flags, and
' GetClone copies the values into a new instance under a new GUID.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon.dtoModel

''' <summary>
''' Overrides AcceptChanges, BeginEdit, CancelEdit and PkId from BaseBizDataObject; the flags, load
''' brackets and NotifyPropertyChanged used below are not declared in this class body.
''' </summary>
Public Class V_MfgOrderReport
    Inherits BaseBizDataObject


''' <summary>
''' Carried to and from the transfer object unchanged, except in GetClone, which gives the copy a
''' new GUID so the two objects do not share one.
''' </summary>
Private m_DtoGUID As System.Guid
''' <summary>
''' Points at the dto most recently passed to LoadDataFromDto or built by GetDto; each GetDto call
''' replaces it with a new instance.
''' </summary>
Private m_Dto As PosCommon.dtoV_MfgOrderReport
''' <summary>
''' Current values: only the parameterised constructor and CancelEdit write these fields directly;
''' every other path goes through the property setters and their change checks.
''' </summary>
Private m_Mfg_Order_DT As Nullable(Of Date)
Private m_Mfg_Order_ID As Nullable(Of Decimal)
Private m_Ref_Mfg_Order_Sts_CD As String
Private m_Mfg_Order_Name_TX As String
Private m_Status As String
Private m_Mfg_Order_Dtl_ID As Nullable(Of Decimal)
Private m_Item_ID As Nullable(Of Decimal)
Private m_Qty_NR As Nullable(Of Decimal)
Private m_Cost_NR As Nullable(Of Decimal)
Private m_Location_ID As Nullable(Of Decimal)
Private m_Style_TX As String
Private m_Size_TX As String
Private m_Mfg_ID As Nullable(Of Decimal)
Private m_Color_ID As Nullable(Of Decimal)
Private m_Vendor_Name_TX As String
Private m_Color_Name_TX As String
Private m_ItemNum As String
Private m_Name_TX As String
Private m_Location As String
Private m_Size_Units_NR As Nullable(Of Decimal)

''' <summary>
''' May be Nothing; CancelEdit checks for that before removing an unsaved new row from this
''' collection.
''' </summary>
Friend m_ParentList As V_MfgOrderReportCollection

'non db fields
Private m_OldMfg_Order_DT As Nullable(Of Date)
Private m_OldMfg_Order_ID As Nullable(Of Decimal)
Private m_OldRef_Mfg_Order_Sts_CD As String
Private m_OldMfg_Order_Name_TX As String
Private m_OldStatus As String
Private m_OldMfg_Order_Dtl_ID As Nullable(Of Decimal)
Private m_OldItem_ID As Nullable(Of Decimal)
Private m_OldQty_NR As Nullable(Of Decimal)
Private m_OldCost_NR As Nullable(Of Decimal)
Private m_OldLocation_ID As Nullable(Of Decimal)
Private m_OldStyle_TX As String
Private m_OldSize_TX As String
Private m_OldMfg_ID As Nullable(Of Decimal)
Private m_OldColor_ID As Nullable(Of Decimal)
Private m_OldVendor_Name_TX As String
Private m_OldColor_Name_TX As String
Private m_OldItemNum As String
Private m_OldName_TX As String
Private m_OldLocation As String
Private m_OldSize_Units_NR As Nullable(Of Decimal)
''' <summary>
''' Stays Nothing until the first AcceptChanges, so an object made by either constructor and never
''' accepted reports Nothing from every Original property.
''' </summary>
Private m_OrgMfg_Order_DT As Nullable(Of Date)    'original values
Private m_OrgMfg_Order_ID As Nullable(Of Decimal)    'original values
Private m_OrgRef_Mfg_Order_Sts_CD As String    'original values
Private m_OrgMfg_Order_Name_TX As String    'original values
Private m_OrgStatus As String    'original values
Private m_OrgMfg_Order_Dtl_ID As Nullable(Of Decimal)    'original values
Private m_OrgItem_ID As Nullable(Of Decimal)    'original values
Private m_OrgQty_NR As Nullable(Of Decimal)    'original values
Private m_OrgCost_NR As Nullable(Of Decimal)    'original values
Private m_OrgLocation_ID As Nullable(Of Decimal)    'original values
Private m_OrgStyle_TX As String    'original values
Private m_OrgSize_TX As String    'original values
Private m_OrgMfg_ID As Nullable(Of Decimal)    'original values
Private m_OrgColor_ID As Nullable(Of Decimal)    'original values
Private m_OrgVendor_Name_TX As String    'original values
Private m_OrgColor_Name_TX As String    'original values
Private m_OrgItemNum As String    'original values
Private m_OrgName_TX As String    'original values
Private m_OrgLocation As String    'original values
Private m_OrgSize_Units_NR As Nullable(Of Decimal)    'original values

''' <summary>
''' Object initialisers such as the one in GetClone start here and then assign each property through
''' its setter, so each non-empty value raises its own change notification.
''' </summary>
Public Sub New()
LoadNew()
End Sub

''' <summary>
''' Assigns the backing fields directly, so no NotifyPropertyChanged fires, LoadNew is not called,
''' DtoGUID is not set and the Original values stay Nothing until AcceptChanges is called.
''' </summary>
Public Sub New(ByVal nMfg_Order_DT As Nullable(Of Date), ByVal nMfg_Order_ID As Nullable(Of Decimal), ByVal nRef_Mfg_Order_Sts_CD As String, ByVal nMfg_Order_Name_TX As String, ByVal nStatus As String, ByVal nMfg_Order_Dtl_ID As Nullable(Of Decimal), ByVal nItem_ID As Nullable(Of Decimal), ByVal nQty_NR As Nullable(Of Decimal), ByVal nCost_NR As Nullable(Of Decimal), ByVal nLocation_ID As Nullable(Of Decimal), ByVal nStyle_TX As String, ByVal nSize_TX As String, ByVal nMfg_ID As Nullable(Of Decimal), ByVal nColor_ID As Nullable(Of Decimal), ByVal nVendor_Name_TX As String, ByVal nColor_Name_TX As String, ByVal nItemNum As String, ByVal nName_TX As String, ByVal nLocation As String, ByVal nSize_Units_NR As Nullable(Of Decimal))
m_Mfg_Order_DT = nMfg_Order_DT
m_Mfg_Order_ID = nMfg_Order_ID
m_Ref_Mfg_Order_Sts_CD = nRef_Mfg_Order_Sts_CD
m_Mfg_Order_Name_TX = nMfg_Order_Name_TX
m_Status = nStatus
m_Mfg_Order_Dtl_ID = nMfg_Order_Dtl_ID
m_Item_ID = nItem_ID
m_Qty_NR = nQty_NR
m_Cost_NR = nCost_NR
m_Location_ID = nLocation_ID
m_Style_TX = nStyle_TX
m_Size_TX = nSize_TX
m_Mfg_ID = nMfg_ID
m_Color_ID = nColor_ID
m_Vendor_Name_TX = nVendor_Name_TX
m_Color_Name_TX = nColor_Name_TX
m_ItemNum = nItemNum
m_Name_TX = nName_TX
m_Location = nLocation
m_Size_Units_NR = nSize_Units_NR

End Sub


''' <summary>
''' Plain accessor for m_ParentList without change notification; the collection is not told when
''' this is set.
''' </summary>
Public Property ParentList() As V_MfgOrderReportCollection
Get
Return m_ParentList
End Get
Set(ByVal value As V_MfgOrderReportCollection)
m_ParentList = value
End Set
End Property


''' <summary>
''' Makes the current values the baseline that the Original properties return, then lets the base
''' class finish its own accept step.
''' </summary>
Public Overrides Sub AcceptChanges()
m_OrgMfg_Order_DT = m_Mfg_Order_DT
m_OrgMfg_Order_ID = m_Mfg_Order_ID
m_OrgRef_Mfg_Order_Sts_CD = m_Ref_Mfg_Order_Sts_CD
m_OrgMfg_Order_Name_TX = m_Mfg_Order_Name_TX
m_OrgStatus = m_Status
m_OrgMfg_Order_Dtl_ID = m_Mfg_Order_Dtl_ID
m_OrgItem_ID = m_Item_ID
m_OrgQty_NR = m_Qty_NR
m_OrgCost_NR = m_Cost_NR
m_OrgLocation_ID = m_Location_ID
m_OrgStyle_TX = m_Style_TX
m_OrgSize_TX = m_Size_TX
m_OrgMfg_ID = m_Mfg_ID
m_OrgColor_ID = m_Color_ID
m_OrgVendor_Name_TX = m_Vendor_Name_TX
m_OrgColor_Name_TX = m_Color_Name_TX
m_OrgItemNum = m_ItemNum
m_OrgName_TX = m_Name_TX
m_OrgLocation = m_Location
m_OrgSize_Units_NR = m_Size_Units_NR

MyBase.AcceptChanges()
End Sub

''' <summary>
''' Takes the snapshot only when no edit is open, so repeated calls keep the first one; e.g. Qty_NR
''' 5, BeginEdit, set 7, BeginEdit again, CancelEdit gives 5, not 7.
''' </summary>
Public Overrides Sub BeginEdit()
If m_Editing = False Then
m_OldMfg_Order_DT = m_Mfg_Order_DT
m_OldMfg_Order_ID = m_Mfg_Order_ID
m_OldRef_Mfg_Order_Sts_CD = m_Ref_Mfg_Order_Sts_CD
m_OldMfg_Order_Name_TX = m_Mfg_Order_Name_TX
m_OldStatus = m_Status
m_OldMfg_Order_Dtl_ID = m_Mfg_Order_Dtl_ID
m_OldItem_ID = m_Item_ID
m_OldQty_NR = m_Qty_NR
m_OldCost_NR = m_Cost_NR
m_OldLocation_ID = m_Location_ID
m_OldStyle_TX = m_Style_TX
m_OldSize_TX = m_Size_TX
m_OldMfg_ID = m_Mfg_ID
m_OldColor_ID = m_Color_ID
m_OldVendor_Name_TX = m_Vendor_Name_TX
m_OldColor_Name_TX = m_Color_Name_TX
m_OldItemNum = m_ItemNum
m_OldName_TX = m_Name_TX
m_OldLocation = m_Location
m_OldSize_Units_NR = m_Size_Units_NR

End If
' Set even when an edit was already open, so it is harmless to call BeginEdit more than once.
m_Editing = True
End Sub

''' <summary>
''' Restores the snapshot by writing the fields directly, so bound views get no change notification
''' for the reverted values.
''' </summary>
Public Overrides Sub CancelEdit()
If m_Editing = True Then
m_Mfg_Order_DT = m_OldMfg_Order_DT
m_Mfg_Order_ID = m_OldMfg_Order_ID
m_Ref_Mfg_Order_Sts_CD = m_OldRef_Mfg_Order_Sts_CD
m_Mfg_Order_Name_TX = m_OldMfg_Order_Name_TX
m_Status = m_OldStatus
m_Mfg_Order_Dtl_ID = m_OldMfg_Order_Dtl_ID
m_Item_ID = m_OldItem_ID
m_Qty_NR = m_OldQty_NR
m_Cost_NR = m_OldCost_NR
m_Location_ID = m_OldLocation_ID
m_Style_TX = m_OldStyle_TX
m_Size_TX = m_OldSize_TX
m_Mfg_ID = m_OldMfg_ID
m_Color_ID = m_OldColor_ID
m_Vendor_Name_TX = m_OldVendor_Name_TX
m_Color_Name_TX = m_OldColor_Name_TX
m_ItemNum = m_OldItemNum
m_Name_TX = m_OldName_TX
m_Location = m_OldLocation
m_Size_Units_NR = m_OldSize_Units_NR

End If
' Runs whether or not an edit was open: a row still marked new is taken out of its parent
' collection on cancel, and it is left alone when no parent is set.
If Me.m_NewObject = True Then
If (m_ParentList IsNot Nothing) Then
	m_ParentList.Remove(Me)
End If
End If
' Cleared so that a later CancelEdit without a new BeginEdit does not restore a stale snapshot.
m_Editing = False
End Sub

''' <summary>
''' No change notification and no check; GetDto and LoadDataFromDto copy it as is.
''' </summary>
Public Property DtoGUID() As System.Guid
Get
Return m_DtoGUID
End Get
Set(ByVal value As System.Guid)
m_DtoGUID = value
End Set
End Property
''' <summary>
''' The getter's new Nullable equals the stored one. The setter covers three changes: empty to
''' value, value to empty, and one value to a different value. Empty to empty and equal values match
''' no branch, so nothing is stored and nothing is raised.
''' </summary>
Public Property Mfg_Order_DT() As Nullable(Of Date)
Get
If m_Mfg_Order_DT.HasValue = False Then
	Return New Nullable(Of Date)
Else
	Return New Nullable(Of Date)(m_Mfg_Order_DT.Value)
End If
End Get
Set(ByVal value As Nullable(Of Date))
If value.HasValue = True AndAlso m_Mfg_Order_DT.HasValue = False Then
	m_Mfg_Order_DT = value
	NotifyPropertyChanged("Mfg_Order_DT")
ElseIf m_Mfg_Order_DT.HasValue = True AndAlso value.HasValue = False Then
	m_Mfg_Order_DT = value
	NotifyPropertyChanged("Mfg_Order_DT")
ElseIf value.HasValue = True AndAlso m_Mfg_Order_DT.HasValue = True AndAlso value.Equals(m_Mfg_Order_DT) = False Then
	m_Mfg_Order_DT = value
	NotifyPropertyChanged("Mfg_Order_DT")
End If
End Set
End Property
''' <summary>
''' Same three-branch rule as Mfg_Order_DT: only a real change from the stored value is stored and
''' notified.
''' </summary>
Public Property Mfg_Order_ID() As Nullable(Of Decimal)
Get
If m_Mfg_Order_ID.HasValue = False Then
	Return New Nullable(Of Decimal)
Else
	Return New Nullable(Of Decimal)(m_Mfg_Order_ID.Value)
End If
End Get
Set(ByVal value As Nullable(Of Decimal))
If value.HasValue = True AndAlso m_Mfg_Order_ID.HasValue = False Then
	m_Mfg_Order_ID = value
	NotifyPropertyChanged("Mfg_Order_ID")
ElseIf m_Mfg_Order_ID.HasValue = True AndAlso value.HasValue = False Then
	m_Mfg_Order_ID = value
	NotifyPropertyChanged("Mfg_Order_ID")
ElseIf value.HasValue = True AndAlso m_Mfg_Order_ID.HasValue = True AndAlso value.Equals(m_Mfg_Order_ID) = False Then
	m_Mfg_Order_ID = value
	NotifyPropertyChanged("Mfg_Order_ID")
End If
End Set
End Property
''' <summary>
''' String setters test with IsNullOrEmpty, so Nothing and "" count as the same: with the field
''' Nothing, setting "" matches no branch and the field stays Nothing. Non-empty values compare with
''' String.Equals, which is ordinal and case-sensitive, so "a" to "A" is stored and notified.
''' </summary>
Public Property Ref_Mfg_Order_Sts_CD() As String
Get
Return m_Ref_Mfg_Order_Sts_CD
End Get
Set(ByVal value As String)
If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Ref_Mfg_Order_Sts_CD) = True Then
	m_Ref_Mfg_Order_Sts_CD = value
	NotifyPropertyChanged("Ref_Mfg_Order_Sts_CD")
ElseIf String.IsNullOrEmpty(m_Ref_Mfg_Order_Sts_CD) = False AndAlso String.IsNullOrEmpty(value) = True Then
	m_Ref_Mfg_Order_Sts_CD = value
	NotifyPropertyChanged("Ref_Mfg_Order_Sts_CD")
ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Ref_Mfg_Order_Sts_CD) = False AndAlso value.Equals(m_Ref_Mfg_Order_Sts_CD) = False Then
	m_Ref_Mfg_Order_Sts_CD = value
	NotifyPropertyChanged("Ref_Mfg_Order_Sts_CD")
End If
End Set
End Property
''' <summary>
''' A value of only spaces is not empty to IsNullOrEmpty, so " " replacing Nothing counts as a
''' change and is notified.
''' </summary>
Public Property Mfg_Order_Name_TX() As String
Get
Return m_Mfg_Order_Name_TX
End Get
Set(ByVal value As String)
If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Mfg_Order_Name_TX) = True Then
	m_Mfg_Order_Name_TX = value
	NotifyPropertyChanged("Mfg_Order_Name_TX")
ElseIf String.IsNullOrEmpty(m_Mfg_Order_Name_TX) = False AndAlso String.IsNullOrEmpty(value) = True Then
	m_Mfg_Order_Name_TX = value
	NotifyPropertyChanged("Mfg_Order_Name_TX")
ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Mfg_Order_Name_TX) = False AndAlso value.Equals(m_Mfg_Order_Name_TX) = False Then
	m_Mfg_Order_Name_TX = value
	NotifyPropertyChanged("Mfg_Order_Name_TX")
End If
End Set
End Property
''' <summary>
''' Kept apart from Ref_Mfg_Order_Sts_CD; no code here keeps the two in step.
''' </summary>
Public Property Status() As String
Get
Return m_Status
End Get
Set(ByVal value As String)
If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Status) = True Then
	m_Status = value
	NotifyPropertyChanged("Status")
ElseIf String.IsNullOrEmpty(m_Status) = False AndAlso String.IsNullOrEmpty(value) = True Then
	m_Status = value
	NotifyPropertyChanged("Status")
ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Status) = False AndAlso value.Equals(m_Status) = False Then
	m_Status = value
	NotifyPropertyChanged("Status")
End If
End Set
End Property
''' <summary>
''' This is the value PkId returns, so changing it changes the key the object reports.
''' </summary>
Public Property Mfg_Order_Dtl_ID() As Nullable(Of Decimal)
Get
If m_Mfg_Order_Dtl_ID.HasValue = False Then
	Return New Nullable(Of Decimal)
Else
	Return New Nullable(Of Decimal)(m_Mfg_Order_Dtl_ID.Value)
End If
End Get
Set(ByVal value As Nullable(Of Decimal))
If value.HasValue = True AndAlso m_Mfg_Order_Dtl_ID.HasValue = False Then
	m_Mfg_Order_Dtl_ID = value
	NotifyPropertyChanged("Mfg_Order_Dtl_ID")
ElseIf m_Mfg_Order_Dtl_ID.HasValue = True AndAlso value.HasValue = False Then
	m_Mfg_Order_Dtl_ID = value
	NotifyPropertyChanged("Mfg_Order_Dtl_ID")
ElseIf value.HasValue = True AndAlso m_Mfg_Order_Dtl_ID.HasValue = True AndAlso value.Equals(m_Mfg_Order_Dtl_ID) = False Then
	m_Mfg_Order_Dtl_ID = value
	NotifyPropertyChanged("Mfg_Order_Dtl_ID")
End If
End Set
End Property
''' <summary>
''' No check that the item exists or matches ItemNum; the two are set independently.
''' </summary>
Public Property Item_ID() As Nullable(Of Decimal)
Get
If m_Item_ID.HasValue = False Then
	Return New Nullable(Of Decimal)
Else
	Return New Nullable(Of Decimal)(m_Item_ID.Value)
End If
End Get
Set(ByVal value As Nullable(Of Decimal))
If value.HasValue = True AndAlso m_Item_ID.HasValue = False Then
	m_Item_ID = value
	NotifyPropertyChanged("Item_ID")
ElseIf m_Item_ID.HasValue = True AndAlso value.HasValue = False Then
	m_Item_ID = value
	NotifyPropertyChanged("Item_ID")
ElseIf value.HasValue = True AndAlso m_Item_ID.HasValue = True AndAlso value.Equals(m_Item_ID) = False Then
	m_Item_ID = value
	NotifyPropertyChanged("Item_ID")
End If
End Set
End Property
''' <summary>
''' The comparison uses Decimal equality, which ignores scale: with 5 stored, setting 5.0 matches no
''' branch, so the field keeps 5 and no notification fires.
''' </summary>
Public Property Qty_NR() As Nullable(Of Decimal)
Get
If m_Qty_NR.HasValue = False Then
	Return New Nullable(Of Decimal)
Else
	Return New Nullable(Of Decimal)(m_Qty_NR.Value)
End If
End Get
Set(ByVal value As Nullable(Of Decimal))
If value.HasValue = True AndAlso m_Qty_NR.HasValue = False Then
	m_Qty_NR = value
	NotifyPropertyChanged("Qty_NR")
ElseIf m_Qty_NR.HasValue = True AndAlso value.HasValue = False Then
	m_Qty_NR = value
	NotifyPropertyChanged("Qty_NR")
ElseIf value.HasValue = True AndAlso m_Qty_NR.HasValue = True AndAlso value.Equals(m_Qty_NR) = False Then
	m_Qty_NR = value
	NotifyPropertyChanged("Qty_NR")
End If
End Set
End Property
''' <summary>
''' Like the other numeric setters, it accepts any value, including zero and negatives; no range is
''' enforced here.
''' </summary>
Public Property Cost_NR() As Nullable(Of Decimal)
Get
If m_Cost_NR.HasValue = False Then
	Return New Nullable(Of Decimal)
Else
	Return New Nullable(Of Decimal)(m_Cost_NR.Value)
End If
End Get
Set(ByVal value As Nullable(Of Decimal))
If value.HasValue = True AndAlso m_Cost_NR.HasValue = False Then
	m_Cost_NR = value
	NotifyPropertyChanged("Cost_NR")
ElseIf m_Cost_NR.HasValue = True AndAlso value.HasValue = False Then
	m_Cost_NR = value
	NotifyPropertyChanged("Cost_NR")
ElseIf value.HasValue = True AndAlso m_Cost_NR.HasValue = True AndAlso value.Equals(m_Cost_NR) = False Then
	m_Cost_NR = value
	NotifyPropertyChanged("Cost_NR")
End If
End Set
End Property
''' <summary>
''' Independent of the Location text: setting one leaves the other unchanged.
''' </summary>
Public Property Location_ID() As Nullable(Of Decimal)
Get
If m_Location_ID.HasValue = False Then
	Return New Nullable(Of Decimal)
Else
	Return New Nullable(Of Decimal)(m_Location_ID.Value)
End If
End Get
Set(ByVal value As Nullable(Of Decimal))
If value.HasValue = True AndAlso m_Location_ID.HasValue = False Then
	m_Location_ID = value
	NotifyPropertyChanged("Location_ID")
ElseIf m_Location_ID.HasValue = True AndAlso value.HasValue = False Then
	m_Location_ID = value
	NotifyPropertyChanged("Location_ID")
ElseIf value.HasValue = True AndAlso m_Location_ID.HasValue = True AndAlso value.Equals(m_Location_ID) = False Then
	m_Location_ID = value
	NotifyPropertyChanged("Location_ID")
End If
End Set
End Property
''' <summary>
''' Same Nothing-equals-empty and case-sensitive rules as Ref_Mfg_Order_Sts_CD.
''' </summary>
Public Property Style_TX() As String
Get
Return m_Style_TX
End Get
Set(ByVal value As String)
If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Style_TX) = True Then
	m_Style_TX = value
	NotifyPropertyChanged("Style_TX")
ElseIf String.IsNullOrEmpty(m_Style_TX) = False AndAlso String.IsNullOrEmpty(value) = True Then
	m_Style_TX = value
	NotifyPropertyChanged("Style_TX")
ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Style_TX) = False AndAlso value.Equals(m_Style_TX) = False Then
	m_Style_TX = value
	NotifyPropertyChanged("Style_TX")
End If
End Set
End Property
Public Property Size_TX() As String
Get
Return m_Size_TX
End Get
Set(ByVal value As String)
If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Size_TX) = True Then
	m_Size_TX = value
	NotifyPropertyChanged("Size_TX")
ElseIf String.IsNullOrEmpty(m_Size_TX) = False AndAlso String.IsNullOrEmpty(value) = True Then
	m_Size_TX = value
	NotifyPropertyChanged("Size_TX")
ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Size_TX) = False AndAlso value.Equals(m_Size_TX) = False Then
	m_Size_TX = value
	NotifyPropertyChanged("Size_TX")
End If
End Set
End Property
''' <summary>
''' Not tied to Vendor_Name_TX in this class; each is set on its own.
''' </summary>
Public Property Mfg_ID() As Nullable(Of Decimal)
Get
If m_Mfg_ID.HasValue = False Then
	Return New Nullable(Of Decimal)
Else
	Return New Nullable(Of Decimal)(m_Mfg_ID.Value)
End If
End Get
Set(ByVal value As Nullable(Of Decimal))
If value.HasValue = True AndAlso m_Mfg_ID.HasValue = False Then
	m_Mfg_ID = value
	NotifyPropertyChanged("Mfg_ID")
ElseIf m_Mfg_ID.HasValue = True AndAlso value.HasValue = False Then
	m_Mfg_ID = value
	NotifyPropertyChanged("Mfg_ID")
ElseIf value.HasValue = True AndAlso m_Mfg_ID.HasValue = True AndAlso value.Equals(m_Mfg_ID) = False Then
	m_Mfg_ID = value
	NotifyPropertyChanged("Mfg_ID")
End If
End Set
End Property
''' <summary>
''' Not tied to Color_Name_TX in this class; each is set on its own.
''' </summary>
Public Property Color_ID() As Nullable(Of Decimal)
Get
If m_Color_ID.HasValue = False Then
	Return New Nullable(Of Decimal)
Else
	Return New Nullable(Of Decimal)(m_Color_ID.Value)
End If
End Get
Set(ByVal value As Nullable(Of Decimal))
If value.HasValue = True AndAlso m_Color_ID.HasValue = False Then
	m_Color_ID = value
	NotifyPropertyChanged("Color_ID")
ElseIf m_Color_ID.HasValue = True AndAlso value.HasValue = False Then
	m_Color_ID = value
	NotifyPropertyChanged("Color_ID")
ElseIf value.HasValue = True AndAlso m_Color_ID.HasValue = True AndAlso value.Equals(m_Color_ID) = False Then
	m_Color_ID = value
	NotifyPropertyChanged("Color_ID")
End If
End Set
End Property
Public Property Vendor_Name_TX() As String
Get
Return m_Vendor_Name_TX
End Get
Set(ByVal value As String)
If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Vendor_Name_TX) = True Then
	m_Vendor_Name_TX = value
	NotifyPropertyChanged("Vendor_Name_TX")
ElseIf String.IsNullOrEmpty(m_Vendor_Name_TX) = False AndAlso String.IsNullOrEmpty(value) = True Then
	m_Vendor_Name_TX = value
	NotifyPropertyChanged("Vendor_Name_TX")
ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Vendor_Name_TX) = False AndAlso value.Equals(m_Vendor_Name_TX) = False Then
	m_Vendor_Name_TX = value
	NotifyPropertyChanged("Vendor_Name_TX")
End If
End Set
End Property
Public Property Color_Name_TX() As String
Get
Return m_Color_Name_TX
End Get
Set(ByVal value As String)
If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Color_Name_TX) = True Then
	m_Color_Name_TX = value
	NotifyPropertyChanged("Color_Name_TX")
ElseIf String.IsNullOrEmpty(m_Color_Name_TX) = False AndAlso String.IsNullOrEmpty(value) = True Then
	m_Color_Name_TX = value
	NotifyPropertyChanged("Color_Name_TX")
ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Color_Name_TX) = False AndAlso value.Equals(m_Color_Name_TX) = False Then
	m_Color_Name_TX = value
	NotifyPropertyChanged("Color_Name_TX")
End If
End Set
End Property
''' <summary>
''' A text value unrelated in code to Item_ID; changing one does not touch the other.
''' </summary>
Public Property ItemNum() As String
Get
Return m_ItemNum
End Get
Set(ByVal value As String)
If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_ItemNum) = True Then
	m_ItemNum = value
	NotifyPropertyChanged("ItemNum")
ElseIf String.IsNullOrEmpty(m_ItemNum) = False AndAlso String.IsNullOrEmpty(value) = True Then
	m_ItemNum = value
	NotifyPropertyChanged("ItemNum")
ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_ItemNum) = False AndAlso value.Equals(m_ItemNum) = False Then
	m_ItemNum = value
	NotifyPropertyChanged("ItemNum")
End If
End Set
End Property
Public Property Name_TX() As String
Get
Return m_Name_TX
End Get
Set(ByVal value As String)
If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Name_TX) = True Then
	m_Name_TX = value
	NotifyPropertyChanged("Name_TX")
ElseIf String.IsNullOrEmpty(m_Name_TX) = False AndAlso String.IsNullOrEmpty(value) = True Then
	m_Name_TX = value
	NotifyPropertyChanged("Name_TX")
ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Name_TX) = False AndAlso value.Equals(m_Name_TX) = False Then
	m_Name_TX = value
	NotifyPropertyChanged("Name_TX")
End If
End Set
End Property
''' <summary>
''' Same string rules as the other text setters; Location_ID is not updated from it.
''' </summary>
Public Property Location() As String
Get
Return m_Location
End Get
Set(ByVal value As String)
If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Location) = True Then
	m_Location = value
	NotifyPropertyChanged("Location")
ElseIf String.IsNullOrEmpty(m_Location) = False AndAlso String.IsNullOrEmpty(value) = True Then
	m_Location = value
	NotifyPropertyChanged("Location")
ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Location) = False AndAlso value.Equals(m_Location) = False Then
	m_Location = value
	NotifyPropertyChanged("Location")
End If
End Set
End Property
''' <summary>
''' Uses the same three-branch rule and Decimal equality as Qty_NR.
''' </summary>
Public Property Size_Units_NR() As Nullable(Of Decimal)
Get
If m_Size_Units_NR.HasValue = False Then
	Return New Nullable(Of Decimal)
Else
	Return New Nullable(Of Decimal)(m_Size_Units_NR.Value)
End If
End Get
Set(ByVal value As Nullable(Of Decimal))
If value.HasValue = True AndAlso m_Size_Units_NR.HasValue = False Then
	m_Size_Units_NR = value
	NotifyPropertyChanged("Size_Units_NR")
ElseIf m_Size_Units_NR.HasValue = True AndAlso value.HasValue = False Then
	m_Size_Units_NR = value
	NotifyPropertyChanged("Size_Units_NR")
ElseIf value.HasValue = True AndAlso m_Size_Units_NR.HasValue = True AndAlso value.Equals(m_Size_Units_NR) = False Then
	m_Size_Units_NR = value
	NotifyPropertyChanged("Size_Units_NR")
End If
End Set
End Property
''' <summary>
''' The Original properties return the Org fields directly: the values from the last AcceptChanges,
''' or Nothing if it has never run.
''' </summary>
Public ReadOnly Property OriginalMfg_Order_DT() As Nullable(Of Date)
Get
Return m_OrgMfg_Order_DT
End Get
End Property
Public ReadOnly Property OriginalMfg_Order_ID() As Nullable(Of Decimal)
Get
Return m_OrgMfg_Order_ID
End Get
End Property
Public ReadOnly Property OriginalRef_Mfg_Order_Sts_CD() As String
Get
Return m_OrgRef_Mfg_Order_Sts_CD
End Get
End Property
Public ReadOnly Property OriginalMfg_Order_Name_TX() As String
Get
Return m_OrgMfg_Order_Name_TX
End Get
End Property
Public ReadOnly Property OriginalStatus() As String
Get
Return m_OrgStatus
End Get
End Property
Public ReadOnly Property OriginalMfg_Order_Dtl_ID() As Nullable(Of Decimal)
Get
Return m_OrgMfg_Order_Dtl_ID
End Get
End Property
Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
Get
Return m_OrgItem_ID
End Get
End Property
Public ReadOnly Property OriginalQty_NR() As Nullable(Of Decimal)
Get
Return m_OrgQty_NR
End Get
End Property
Public ReadOnly Property OriginalCost_NR() As Nullable(Of Decimal)
Get
Return m_OrgCost_NR
End Get
End Property
Public ReadOnly Property OriginalLocation_ID() As Nullable(Of Decimal)
Get
Return m_OrgLocation_ID
End Get
End Property
Public ReadOnly Property OriginalStyle_TX() As String
Get
Return m_OrgStyle_TX
End Get
End Property
Public ReadOnly Property OriginalSize_TX() As String
Get
Return m_OrgSize_TX
End Get
End Property
Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
Get
Return m_OrgMfg_ID
End Get
End Property
Public ReadOnly Property OriginalColor_ID() As Nullable(Of Decimal)
Get
Return m_OrgColor_ID
End Get
End Property
Public ReadOnly Property OriginalVendor_Name_TX() As String
Get
Return m_OrgVendor_Name_TX
End Get
End Property
Public ReadOnly Property OriginalColor_Name_TX() As String
Get
Return m_OrgColor_Name_TX
End Get
End Property
Public ReadOnly Property OriginalItemNum() As String
Get
Return m_OrgItemNum
End Get
End Property
Public ReadOnly Property OriginalName_TX() As String
Get
Return m_OrgName_TX
End Get
End Property
Public ReadOnly Property OriginalLocation() As String
Get
Return m_OrgLocation
End Get
End Property
Public ReadOnly Property OriginalSize_Units_NR() As Nullable(Of Decimal)
Get
Return m_OrgSize_Units_NR
End Get
End Property


''' <summary>
''' Boxing a Nullable with no value gives Nothing, so a row without a detail id reports Nothing as
''' its key.
''' </summary>
Public Overrides ReadOnly Property PkId As Object
Get
Return Mfg_Order_Dtl_ID 
End Get
End Property


''' <summary>
''' Loads and accepts in one call, so the loaded values become the originals.
''' </summary>
Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_MfgOrderReport)
LoadDataFromDto(dto, True)
End Sub

''' <summary>
''' With Accept False, the Original values keep their earlier baseline, so the loaded values compare
''' against what was last accepted rather than against themselves.
''' </summary>
Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_MfgOrderReport, ByVal Accept As Boolean)
StartDataLoad()


m_Dto = dto
' dto is read at once, so passing Nothing throws a NullReferenceException before any value is
' copied.
Me.DtoGUID = dto.DtoGUID
Me.IsDeleted = dto.IsDeleted
' The values go through the setters, so a non-empty incoming value replaces the stored one. An
' incoming "" leaves an existing Nothing as Nothing and the reverse, because both count as empty.
Me.Mfg_Order_DT = dto.Mfg_Order_DT
Me.Mfg_Order_ID = dto.Mfg_Order_ID
Me.Ref_Mfg_Order_Sts_CD = dto.Ref_Mfg_Order_Sts_CD
Me.Mfg_Order_Name_TX = dto.Mfg_Order_Name_TX
Me.Status = dto.Status
Me.Mfg_Order_Dtl_ID = dto.Mfg_Order_Dtl_ID
Me.Item_ID = dto.Item_ID
Me.Qty_NR = dto.Qty_NR
Me.Cost_NR = dto.Cost_NR
Me.Location_ID = dto.Location_ID
Me.Style_TX = dto.Style_TX
Me.Size_TX = dto.Size_TX
Me.Mfg_ID = dto.Mfg_ID
Me.Color_ID = dto.Color_ID
Me.Vendor_Name_TX = dto.Vendor_Name_TX
Me.Color_Name_TX = dto.Color_Name_TX
Me.ItemNum = dto.ItemNum
Me.Name_TX = dto.Name_TX
Me.Location = dto.Location
Me.Size_Units_NR = dto.Size_Units_NR

' The load bracket is closed before AcceptChanges, and LoadDataInChildDtos runs last, after the
' accept step.
Me.EndDataLoad()
If Accept = True Then
Me.AcceptChanges()
End If

LoadDataInChildDtos()
End Sub

''' <summary>
''' Builds a new dto on every call instead of updating the loaded one. An inserted row sets only
''' IsInserted; HasChanges is copied only for rows that are not inserted, so an inserted and then
''' edited row leaves HasChanges at its default.
''' </summary>
Public Function GetDto() As PosCommon.dtoV_MfgOrderReport

' Assigned to the field before GetChildDtos runs, so that method reaches this new dto through
' m_Dto and not the previous one.
m_Dto = New PosCommon.dtoV_MfgOrderReport()

m_Dto.DtoGUID = Me.DtoGUID
m_Dto.IsDeleted = Me.IsDeleted
If Me.IsInserted = True Then
m_Dto.IsInserted = True
ElseIf Me.HasChanges = True Then
m_Dto.HasChanges = True
End If

m_Dto.Mfg_Order_DT = Me.Mfg_Order_DT
m_Dto.Mfg_Order_ID = Me.Mfg_Order_ID
m_Dto.Ref_Mfg_Order_Sts_CD = Me.Ref_Mfg_Order_Sts_CD
m_Dto.Mfg_Order_Name_TX = Me.Mfg_Order_Name_TX
m_Dto.Status = Me.Status
m_Dto.Mfg_Order_Dtl_ID = Me.Mfg_Order_Dtl_ID
m_Dto.Item_ID = Me.Item_ID
m_Dto.Qty_NR = Me.Qty_NR
m_Dto.Cost_NR = Me.Cost_NR
m_Dto.Location_ID = Me.Location_ID
m_Dto.Style_TX = Me.Style_TX
m_Dto.Size_TX = Me.Size_TX
m_Dto.Mfg_ID = Me.Mfg_ID
m_Dto.Color_ID = Me.Color_ID
m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
m_Dto.Color_Name_TX = Me.Color_Name_TX
m_Dto.ItemNum = Me.ItemNum
m_Dto.Name_TX = Me.Name_TX
m_Dto.Location = Me.Location
m_Dto.Size_Units_NR = Me.Size_Units_NR

GetChildDtos()

Return m_Dto

End Function

''' <summary>
''' Copies only the twenty values through the setters after New(); IsDeleted, the change flags,
''' ParentList and the Original values are not carried over. The copy keeps Mfg_Order_Dtl_ID, so it
''' reports the same PkId as the source under a new DtoGUID.
''' </summary>
Public Function GetClone() As V_MfgOrderReport


Return New V_MfgOrderReport With _
 {.DtoGUID = Guid.NewGuid, _
  .Mfg_Order_DT = Mfg_Order_DT, _
  .Mfg_Order_ID = Mfg_Order_ID, _
  .Ref_Mfg_Order_Sts_CD = Ref_Mfg_Order_Sts_CD, _
  .Mfg_Order_Name_TX = Mfg_Order_Name_TX, _
  .Status = Status, _
  .Mfg_Order_Dtl_ID = Mfg_Order_Dtl_ID, _
  .Item_ID = Item_ID, _
  .Qty_NR = Qty_NR, _
  .Cost_NR = Cost_NR, _
  .Location_ID = Location_ID, _
  .Style_TX = Style_TX, _
  .Size_TX = Size_TX, _
  .Mfg_ID = Mfg_ID, _
  .Color_ID = Color_ID, _
  .Vendor_Name_TX = Vendor_Name_TX, _
  .Color_Name_TX = Color_Name_TX, _
  .ItemNum = ItemNum, _
  .Name_TX = Name_TX, _
  .Location = Location, _
  .Size_Units_NR = Size_Units_NR}

End Function


End Class
