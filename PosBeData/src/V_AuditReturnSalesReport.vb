' Holds one row of a return-sales audit report as a bindable object that keeps three copies of
' every column: the current values, an undo snapshot taken by BeginEdit, and a baseline taken by
' AcceptChanges, which the Original* properties expose. Data usually arrives through
' LoadDataFromDto, which passes each DTO column through the property setters between StartDataLoad
' and EndDataLoad and then, by default, accepts the result as the baseline. Each setter calls
' NotifyPropertyChanged only when the value really changes, and it counts empty and Nothing
' strings as equal. GetDto goes the other way: it builds a fresh DTO from the current values plus
' an insert or change flag. GetClone copies the values into a new instance that has its own GUID.
' An instance may belong to a V_AuditReturnSalesReportCollection, and CancelEdit uses that link to
' drop a new row that is abandoned.
Imports PosCommon
Imports GalriVik
''' <summary>
''' The edit and state flags used below (m_Editing, m_NewObject, IsDeleted, IsInserted, HasChanges)
''' and the load and notify hooks come from BaseBizDataObject; this class adds the columns, their
''' three copies and the code that moves values between them.
''' </summary>
Public Class V_AuditReturnSalesReport
Inherits BaseBizDataObject

#Region " Member variables "
''' <summary>
''' Ties this object to a DTO. LoadDataFromDto copies it in, GetDto copies it out, and GetClone
''' gives each clone a value from Guid.NewGuid, so a source and its clone carry different GUIDs.
''' </summary>
Private m_DtoGUID As Guid
''' <summary>
''' Holds the DTO last loaded or built. Each GetDto call replaces it with a new instance rather than
''' updating the old one, so a DTO returned earlier is not touched by later edits made through this
''' class.
''' </summary>
Private m_Dto As dtoV_AuditReturnSalesReport
''' <summary>
''' Current column values, read and written through the public properties below. The numeric and
''' date columns are Nullable, so a missing value stays distinct from 0 or DateTime.MinValue.
''' </summary>
Private m_Sale_Dtl_ID As System.Nullable(Of Decimal)
Private m_Sale_ID As System.Nullable(Of Decimal)
Private m_Item_ID As System.Nullable(Of Decimal)
Private m_Sku_TX As String
Private m_Name_TX As String
Private m_Qty_Sold_NR As System.Nullable(Of Decimal)
Private m_Calc_Qty_Sold As System.Nullable(Of Decimal)
Private m_POS_Sale_Dtl_ID As System.Nullable(Of Decimal)
Private m_Return_ID As System.Nullable(Of Decimal)
Private m_Dept_ID As System.Nullable(Of Decimal)
Private m_Category_ID As System.Nullable(Of Decimal)
Private m_CustName As String
Private m_Store_ID As System.Nullable(Of Decimal)
Private m_Reg_Num_NR As System.Nullable(Of Decimal)
Private m_POS_Sale_NR As System.Nullable(Of Decimal)
Private m_Sale_DT As System.Nullable(Of DateTime)
Private m_Trans_DT As System.Nullable(Of DateTime)
Private m_Trans_Complete_DT As System.Nullable(Of DateTime)
Private m_Users_UserID As System.Nullable(Of Decimal)
Private m_User_ID As System.Nullable(Of Decimal)
Private m_UserName As String
Private m_Return_POS_Sale_NR As System.Nullable(Of Decimal)
Private m_returnsaleid As System.Nullable(Of Decimal)
Private m_Return_POS_Sale_DT As System.Nullable(Of DateTime)
Private m_Return_Reg_No As System.Nullable(Of Decimal)
Private m_Return_Store_ID As System.Nullable(Of Decimal)
Private m_Return_User_ID As System.Nullable(Of Decimal)
Private m_Category_Name_TX As String
Private m_Dept_Name_TX As String
Private m_Dol_Sold_NR As System.Nullable(Of Decimal)
Private m_AuditType As String

''' <summary>
''' Undo snapshot. BeginEdit copies every current value here when an edit starts, and CancelEdit
''' copies them back. Nothing else writes these fields, so they only mean something after a
''' BeginEdit.
''' </summary>
Private m_OldSale_Dtl_ID As System.Nullable(Of Decimal)
Private m_OldSale_ID As System.Nullable(Of Decimal)
Private m_OldItem_ID As System.Nullable(Of Decimal)
Private m_OldSku_TX As String
Private m_OldName_TX As String
Private m_OldQty_Sold_NR As System.Nullable(Of Decimal)
Private m_OldCalc_Qty_Sold As System.Nullable(Of Decimal)
Private m_OldPOS_Sale_Dtl_ID As System.Nullable(Of Decimal)
Private m_OldReturn_ID As System.Nullable(Of Decimal)
Private m_OldDept_ID As System.Nullable(Of Decimal)
Private m_OldCategory_ID As System.Nullable(Of Decimal)
Private m_OldCustName As String
Private m_OldStore_ID As System.Nullable(Of Decimal)
Private m_OldReg_Num_NR As System.Nullable(Of Decimal)
Private m_OldPOS_Sale_NR As System.Nullable(Of Decimal)
Private m_OldSale_DT As System.Nullable(Of DateTime)
Private m_OldTrans_DT As System.Nullable(Of DateTime)
Private m_OldTrans_Complete_DT As System.Nullable(Of DateTime)
Private m_OldUsers_UserID As System.Nullable(Of Decimal)
Private m_OldUser_ID As System.Nullable(Of Decimal)
Private m_OldUserName As String
Private m_OldReturn_POS_Sale_NR As System.Nullable(Of Decimal)
Private m_Oldreturnsaleid As System.Nullable(Of Decimal)
Private m_OldReturn_POS_Sale_DT As System.Nullable(Of DateTime)
Private m_OldReturn_Reg_No As System.Nullable(Of Decimal)
Private m_OldReturn_Store_ID As System.Nullable(Of Decimal)
Private m_OldReturn_User_ID As System.Nullable(Of Decimal)
Private m_OldCategory_Name_TX As String
Private m_OldDept_Name_TX As String
Private m_OldDol_Sold_NR As System.Nullable(Of Decimal)
Private m_OldAuditType As String

''' <summary>
''' Baseline values, written only by AcceptChanges and read only through the Original* properties.
''' They stay Nothing until the first AcceptChanges, which neither the value constructor nor
''' GetClone calls.
''' </summary>
Private m_OrgSale_Dtl_ID As System.Nullable(Of Decimal)
Private m_OrgSale_ID As System.Nullable(Of Decimal)
Private m_OrgItem_ID As System.Nullable(Of Decimal)
Private m_OrgSku_TX As String
Private m_OrgName_TX As String
Private m_OrgQty_Sold_NR As System.Nullable(Of Decimal)
Private m_OrgCalc_Qty_Sold As System.Nullable(Of Decimal)
Private m_OrgPOS_Sale_Dtl_ID As System.Nullable(Of Decimal)
Private m_OrgReturn_ID As System.Nullable(Of Decimal)
Private m_OrgDept_ID As System.Nullable(Of Decimal)
Private m_OrgCategory_ID As System.Nullable(Of Decimal)
Private m_OrgCustName As String
Private m_OrgStore_ID As System.Nullable(Of Decimal)
Private m_OrgReg_Num_NR As System.Nullable(Of Decimal)
Private m_OrgPOS_Sale_NR As System.Nullable(Of Decimal)
Private m_OrgSale_DT As System.Nullable(Of DateTime)
Private m_OrgTrans_DT As System.Nullable(Of DateTime)
Private m_OrgTrans_Complete_DT As System.Nullable(Of DateTime)
Private m_OrgUsers_UserID As System.Nullable(Of Decimal)
Private m_OrgUser_ID As System.Nullable(Of Decimal)
Private m_OrgUserName As String
Private m_OrgReturn_POS_Sale_NR As System.Nullable(Of Decimal)
Private m_Orgreturnsaleid As System.Nullable(Of Decimal)
Private m_OrgReturn_POS_Sale_DT As System.Nullable(Of DateTime)
Private m_OrgReturn_Reg_No As System.Nullable(Of Decimal)
Private m_OrgReturn_Store_ID As System.Nullable(Of Decimal)
Private m_OrgReturn_User_ID As System.Nullable(Of Decimal)
Private m_OrgCategory_Name_TX As String
Private m_OrgDept_Name_TX As String
Private m_OrgDol_Sold_NR As System.Nullable(Of Decimal)
Private m_OrgAuditType As String

''' <summary>
''' Owning collection, or Nothing for a free-standing row. It is Friend, so code in the same
''' assembly can set it directly as well as through ParentList. CancelEdit follows it to remove an
''' abandoned new row.
''' </summary>
Friend m_ParentList As V_AuditReturnSalesReportCollection
#End Region

#Region " New code "

''' <summary>
''' Only calls LoadNew from the base class. No column field is assigned here, so each one keeps its
''' default of Nothing unless LoadNew sets it.
''' </summary>
Public Sub New()
LoadNew()
End Sub

''' <summary>
''' Builds a row straight from column values by writing the fields directly. No setter runs, so no
''' change notification is raised, and both "" and Nothing are stored exactly as passed. LoadNew is
''' not called, DtoGUID is not assigned, and the Original* baseline stays Nothing until
''' AcceptChanges.
''' </summary>
Public Sub New( _
ByVal nSale_Dtl_ID As System.Nullable(Of Decimal), _
ByVal nSale_ID As System.Nullable(Of Decimal), _
ByVal nItem_ID As System.Nullable(Of Decimal), _
ByVal nSku_TX As String, _
ByVal nName_TX As String, _
ByVal nQty_Sold_NR As System.Nullable(Of Decimal), _
ByVal nCalc_Qty_Sold As System.Nullable(Of Decimal), _
ByVal nPOS_Sale_Dtl_ID As System.Nullable(Of Decimal), _
ByVal nReturn_ID As System.Nullable(Of Decimal), _
ByVal nDept_ID As System.Nullable(Of Decimal), _
ByVal nCategory_ID As System.Nullable(Of Decimal), _
ByVal nCustName As String, _
ByVal nStore_ID As System.Nullable(Of Decimal), _
ByVal nReg_Num_NR As System.Nullable(Of Decimal), _
ByVal nPOS_Sale_NR As System.Nullable(Of Decimal), _
ByVal nSale_DT As System.Nullable(Of DateTime), _
ByVal nTrans_DT As System.Nullable(Of DateTime), _
ByVal nTrans_Complete_DT As System.Nullable(Of DateTime), _
ByVal nUsers_UserID As System.Nullable(Of Decimal), _
ByVal nUser_ID As System.Nullable(Of Decimal), _
ByVal nUserName As String, _
ByVal nReturn_POS_Sale_NR As System.Nullable(Of Decimal), _
ByVal nreturnsaleid As System.Nullable(Of Decimal), _
ByVal nReturn_POS_Sale_DT As System.Nullable(Of DateTime), _
ByVal nReturn_Reg_No As System.Nullable(Of Decimal), _
ByVal nReturn_Store_ID As System.Nullable(Of Decimal), _
ByVal nReturn_User_ID As System.Nullable(Of Decimal), _
ByVal nCategory_Name_TX As String, _
ByVal nDept_Name_TX As String, _
ByVal nDol_Sold_NR As System.Nullable(Of Decimal), _
ByVal nAuditType As String)
'Then load the provided values into the new object 
m_Sale_Dtl_ID = nSale_Dtl_ID
' Parameters map one to one onto the fields in declaration order. A new column has to be added
' here, to all three field groups, and to AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto,
' GetDto and GetClone, or the copies will drift apart.
m_Sale_ID = nSale_ID
m_Item_ID = nItem_ID
m_Sku_TX = nSku_TX
m_Name_TX = nName_TX
m_Qty_Sold_NR = nQty_Sold_NR
m_Calc_Qty_Sold = nCalc_Qty_Sold
m_POS_Sale_Dtl_ID = nPOS_Sale_Dtl_ID
m_Return_ID = nReturn_ID
m_Dept_ID = nDept_ID
m_Category_ID = nCategory_ID
m_CustName = nCustName
m_Store_ID = nStore_ID
m_Reg_Num_NR = nReg_Num_NR
m_POS_Sale_NR = nPOS_Sale_NR
m_Sale_DT = nSale_DT
m_Trans_DT = nTrans_DT
m_Trans_Complete_DT = nTrans_Complete_DT
m_Users_UserID = nUsers_UserID
m_User_ID = nUser_ID
m_UserName = nUserName
m_Return_POS_Sale_NR = nReturn_POS_Sale_NR
m_returnsaleid = nreturnsaleid
m_Return_POS_Sale_DT = nReturn_POS_Sale_DT
m_Return_Reg_No = nReturn_Reg_No
m_Return_Store_ID = nReturn_Store_ID
m_Return_User_ID = nReturn_User_ID
m_Category_Name_TX = nCategory_Name_TX
m_Dept_Name_TX = nDept_Name_TX
m_Dol_Sold_NR = nDol_Sold_NR
m_AuditType = nAuditType
End Sub

#End Region


#Region " Public Parent Property "

''' <summary>
''' Plain accessor with no notification. Assigning it does not add the row to the collection; it
''' only records the link that CancelEdit follows.
''' </summary>
Public Property ParentList() As V_AuditReturnSalesReportCollection
Get
  Return m_ParentList
End Get
Set(ByVal value As V_AuditReturnSalesReportCollection)
  m_ParentList = value
End Set
End Property

#End Region

#Region " AcceptChanges, BeginEdit and CancelEdit "

''' <summary>
''' Makes the current values the new baseline for the Original* properties. Example: after an
''' earlier accept with Qty_Sold_NR at 2 and a later edit to 3, OriginalQty_Sold_NR reads 2 before
''' this call and 3 after it.
''' </summary>
Public Overrides Sub AcceptChanges()
m_OrgSale_Dtl_ID = m_Sale_Dtl_ID
m_OrgSale_ID = m_Sale_ID
m_OrgItem_ID = m_Item_ID
m_OrgSku_TX = m_Sku_TX
m_OrgName_TX = m_Name_TX
m_OrgQty_Sold_NR = m_Qty_Sold_NR
m_OrgCalc_Qty_Sold = m_Calc_Qty_Sold
m_OrgPOS_Sale_Dtl_ID = m_POS_Sale_Dtl_ID
m_OrgReturn_ID = m_Return_ID
m_OrgDept_ID = m_Dept_ID
m_OrgCategory_ID = m_Category_ID
m_OrgCustName = m_CustName
m_OrgStore_ID = m_Store_ID
m_OrgReg_Num_NR = m_Reg_Num_NR
m_OrgPOS_Sale_NR = m_POS_Sale_NR
m_OrgSale_DT = m_Sale_DT
m_OrgTrans_DT = m_Trans_DT
m_OrgTrans_Complete_DT = m_Trans_Complete_DT
m_OrgUsers_UserID = m_Users_UserID
m_OrgUser_ID = m_User_ID
m_OrgUserName = m_UserName
m_OrgReturn_POS_Sale_NR = m_Return_POS_Sale_NR
m_Orgreturnsaleid = m_returnsaleid
m_OrgReturn_POS_Sale_DT = m_Return_POS_Sale_DT
m_OrgReturn_Reg_No = m_Return_Reg_No
m_OrgReturn_Store_ID = m_Return_Store_ID
m_OrgReturn_User_ID = m_Return_User_ID
m_OrgCategory_Name_TX = m_Category_Name_TX
m_OrgDept_Name_TX = m_Dept_Name_TX
m_OrgDol_Sold_NR = m_Dol_Sold_NR
m_OrgAuditType = m_AuditType
' Runs last, once every baseline field already holds the accepted value; the base class handles
' its own flags here.
MyBase.AcceptChanges()
End Sub


''' <summary>
''' Starts an edit that CancelEdit can undo. A second BeginEdit while already editing keeps the
''' first snapshot. Example: Dol_Sold_NR 10, BeginEdit, set 12, BeginEdit again, set 15, CancelEdit:
''' the value returns to 10, not 12.
''' </summary>
Public Overrides Sub BeginEdit()
If m_Editing = False Then
  'Set the Undo values to the existing values
  m_OldSale_Dtl_ID = m_Sale_Dtl_ID
  m_OldSale_ID = m_Sale_ID
  m_OldItem_ID = m_Item_ID
  m_OldSku_TX = m_Sku_TX
  m_OldName_TX = m_Name_TX
  m_OldQty_Sold_NR = m_Qty_Sold_NR
  m_OldCalc_Qty_Sold = m_Calc_Qty_Sold
  m_OldPOS_Sale_Dtl_ID = m_POS_Sale_Dtl_ID
  m_OldReturn_ID = m_Return_ID
  m_OldDept_ID = m_Dept_ID
  m_OldCategory_ID = m_Category_ID
  m_OldCustName = m_CustName
  m_OldStore_ID = m_Store_ID
  m_OldReg_Num_NR = m_Reg_Num_NR
  m_OldPOS_Sale_NR = m_POS_Sale_NR
  m_OldSale_DT = m_Sale_DT
  m_OldTrans_DT = m_Trans_DT
  m_OldTrans_Complete_DT = m_Trans_Complete_DT
  m_OldUsers_UserID = m_Users_UserID
  m_OldUser_ID = m_User_ID
  m_OldUserName = m_UserName
  m_OldReturn_POS_Sale_NR = m_Return_POS_Sale_NR
  m_Oldreturnsaleid = m_returnsaleid
  m_OldReturn_POS_Sale_DT = m_Return_POS_Sale_DT
  m_OldReturn_Reg_No = m_Return_Reg_No
  m_OldReturn_Store_ID = m_Return_Store_ID
  m_OldReturn_User_ID = m_Return_User_ID
  m_OldCategory_Name_TX = m_Category_Name_TX
  m_OldDept_Name_TX = m_Dept_Name_TX
  m_OldDol_Sold_NR = m_Dol_Sold_NR
  m_OldAuditType = m_AuditType
End If
' Set after the snapshot so that repeated calls skip it; within this class only CancelEdit clears
' it again.
m_Editing = True
End Sub

''' <summary>
''' Rolls back to the BeginEdit snapshot and ends the edit. Without a prior BeginEdit the values are
''' left alone, but the new-row removal below still runs.
''' </summary>
Public Overrides Sub CancelEdit()
' The restore writes the fields directly and bypasses the setters, so no NotifyPropertyChanged is
' raised for the rolled-back values.
If m_Editing = True Then
  'Reset the values from the undo values
  m_Sale_Dtl_ID = m_OldSale_Dtl_ID
  m_Sale_ID = m_OldSale_ID
  m_Item_ID = m_OldItem_ID
  m_Sku_TX = m_OldSku_TX
  m_Name_TX = m_OldName_TX
  m_Qty_Sold_NR = m_OldQty_Sold_NR
  m_Calc_Qty_Sold = m_OldCalc_Qty_Sold
  m_POS_Sale_Dtl_ID = m_OldPOS_Sale_Dtl_ID
  m_Return_ID = m_OldReturn_ID
  m_Dept_ID = m_OldDept_ID
  m_Category_ID = m_OldCategory_ID
  m_CustName = m_OldCustName
  m_Store_ID = m_OldStore_ID
  m_Reg_Num_NR = m_OldReg_Num_NR
  m_POS_Sale_NR = m_OldPOS_Sale_NR
  m_Sale_DT = m_OldSale_DT
  m_Trans_DT = m_OldTrans_DT
  m_Trans_Complete_DT = m_OldTrans_Complete_DT
  m_Users_UserID = m_OldUsers_UserID
  m_User_ID = m_OldUser_ID
  m_UserName = m_OldUserName
  m_Return_POS_Sale_NR = m_OldReturn_POS_Sale_NR
  m_returnsaleid = m_Oldreturnsaleid
  m_Return_POS_Sale_DT = m_OldReturn_POS_Sale_DT
  m_Return_Reg_No = m_OldReturn_Reg_No
  m_Return_Store_ID = m_OldReturn_Store_ID
  m_Return_User_ID = m_OldReturn_User_ID
  m_Category_Name_TX = m_OldCategory_Name_TX
  m_Dept_Name_TX = m_OldDept_Name_TX
  m_Dol_Sold_NR = m_OldDol_Sold_NR
  m_AuditType = m_OldAuditType
End If

' A row that the base class flags as new is taken out of its collection on cancel, whether or not
' any values were restored. When ParentList was never set, nothing is removed and the row simply
' ends its edit.
If m_NewObject = True And Not m_ParentList Is Nothing Then
  m_ParentList.Remove(Me)
End If

' Cleared last, so the next BeginEdit takes a fresh snapshot.
m_Editing = False
End Sub

#End Region

#Region " Public Properties "


'DtoGuid 
Public Property DtoGUID() As Guid
Get
  Return m_DtoGUID
End Get
Set(ByVal value As Guid)
  ' Unlike the column properties, this one neither compares nor notifies; every assignment is
  ' stored.
  m_DtoGUID = value
End Set
End Property


'Sale_Dtl_ID 
Public Property Sale_Dtl_ID() As System.Nullable(Of Decimal)
Get
  ' Returning Nothing from a Nullable(Of Decimal) getter yields an empty Nullable, so callers get
  ' exactly what the field holds; a missing id is not turned into 0.
  If m_Sale_Dtl_ID.HasValue = False Then Return Nothing
  Return m_Sale_Dtl_ID.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Assigns and notifies only on a real change, in three cases: empty to value, value to empty, or
  ' value to a different value. An empty value over an empty field, or 5 over 5, matches no branch
  ' and raises nothing. Example: field 5 and value 7 reach the third branch, Equals is False, the
  ' field becomes 7 and Sale_Dtl_ID is announced.
  If value.HasValue = True And m_Sale_Dtl_ID.HasValue = False Then
    m_Sale_Dtl_ID = value
    Me.NotifyPropertyChanged("Sale_Dtl_ID")
  ElseIf m_Sale_Dtl_ID.HasValue = True And value.HasValue = False Then
    m_Sale_Dtl_ID = value
    Me.NotifyPropertyChanged("Sale_Dtl_ID")
  ElseIf value.HasValue = True AndAlso m_Sale_Dtl_ID.HasValue = True Then
    ' Nullable.Equals compares the decimals by value, so 5.0 and 5.00 count as equal; the field
    ' keeps its old scale and no notification is raised.
    If value.Equals(m_Sale_Dtl_ID) = False Then
      m_Sale_Dtl_ID = value
      Me.NotifyPropertyChanged("Sale_Dtl_ID")
    End If
  End If
End Set
End Property

'Sale_ID 
Public Property Sale_ID() As System.Nullable(Of Decimal)
Get
  If m_Sale_ID.HasValue = False Then Return Nothing
  Return m_Sale_ID.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Clearing is reported like any other change. Example: field 42 with an empty value takes the
  ' second branch, stores the empty Nullable and notifies Sale_ID.
  If value.HasValue = True And m_Sale_ID.HasValue = False Then
    m_Sale_ID = value
    Me.NotifyPropertyChanged("Sale_ID")
  ElseIf m_Sale_ID.HasValue = True And value.HasValue = False Then
    m_Sale_ID = value
    Me.NotifyPropertyChanged("Sale_ID")
  ElseIf value.HasValue = True AndAlso m_Sale_ID.HasValue = True Then
    If value.Equals(m_Sale_ID) = False Then
      m_Sale_ID = value
      Me.NotifyPropertyChanged("Sale_ID")
    End If
  End If
End Set
End Property

'Item_ID 
Public Property Item_ID() As System.Nullable(Of Decimal)
Get
  If m_Item_ID.HasValue = False Then Return Nothing
  Return m_Item_ID.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Item_ID is not checked against Sku_TX or Name_TX; changing one leaves the others as they were.
  If value.HasValue = True And m_Item_ID.HasValue = False Then
    m_Item_ID = value
    Me.NotifyPropertyChanged("Item_ID")
  ElseIf m_Item_ID.HasValue = True And value.HasValue = False Then
    m_Item_ID = value
    Me.NotifyPropertyChanged("Item_ID")
  ElseIf value.HasValue = True AndAlso m_Item_ID.HasValue = True Then
    If value.Equals(m_Item_ID) = False Then
      m_Item_ID = value
      Me.NotifyPropertyChanged("Item_ID")
    End If
  End If
End Set
End Property

'Sku_TX 
Public Property Sku_TX() As String
Get
  ' Returns the field as stored, which may be Nothing or "" depending on how it was set. A caller
  ' testing for a missing SKU has to allow for both.
  Return m_Sku_TX
End Get
Set(ByVal value As String)
  ' Strings are tested with String.IsNullOrEmpty, so Nothing and "" count as the same empty value.
  ' Empty to text, text to empty, or one text to a different text assigns and notifies. Nothing
  ' over "" or "" over Nothing matches no branch, so the field keeps whichever of the two it
  ' already held.
  If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Sku_TX) = True Then
    m_Sku_TX = value
    Me.NotifyPropertyChanged("Sku_TX")
  ElseIf String.IsNullOrEmpty(m_Sku_TX) = False And String.IsNullOrEmpty(value) = True Then
    m_Sku_TX = value
    Me.NotifyPropertyChanged("Sku_TX")
  ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Sku_TX) = False AndAlso value.Equals(m_Sku_TX) = False Then
    ' AndAlso keeps value.Equals from running until value is known to be non-empty, so it never
    ' sees Nothing. The comparison is ordinal and case-sensitive, so "abc" over "ABC" counts as a
    ' change.
    m_Sku_TX = value
    Me.NotifyPropertyChanged("Sku_TX")
  End If
End Set
End Property

'Name_TX 
Public Property Name_TX() As String
Get
  Return m_Name_TX
End Get
Set(ByVal value As String)
  ' IsNullOrEmpty does not trim, so "   " counts as text. Replacing "Widget" with "   " takes the
  ' third branch, assigns and notifies.
  If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Name_TX) = True Then
    m_Name_TX = value
    Me.NotifyPropertyChanged("Name_TX")
  ElseIf String.IsNullOrEmpty(m_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
    m_Name_TX = value
    Me.NotifyPropertyChanged("Name_TX")
  ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Name_TX) = False AndAlso value.Equals(m_Name_TX) = False Then
    m_Name_TX = value
    Me.NotifyPropertyChanged("Name_TX")
  End If
End Set
End Property

'Qty_Sold_NR 
Public Property Qty_Sold_NR() As System.Nullable(Of Decimal)
Get
  If m_Qty_Sold_NR.HasValue = False Then Return Nothing
  Return m_Qty_Sold_NR.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' No range check is made, so zero and negative quantities are stored like any other. 0 over an
  ' empty field is a change and notifies, because 0 is a value.
  If value.HasValue = True And m_Qty_Sold_NR.HasValue = False Then
    m_Qty_Sold_NR = value
    Me.NotifyPropertyChanged("Qty_Sold_NR")
  ElseIf m_Qty_Sold_NR.HasValue = True And value.HasValue = False Then
    m_Qty_Sold_NR = value
    Me.NotifyPropertyChanged("Qty_Sold_NR")
  ElseIf value.HasValue = True AndAlso m_Qty_Sold_NR.HasValue = True Then
    If value.Equals(m_Qty_Sold_NR) = False Then
      m_Qty_Sold_NR = value
      Me.NotifyPropertyChanged("Qty_Sold_NR")
    End If
  End If
End Set
End Property

'Calc_Qty_Sold 
Public Property Calc_Qty_Sold() As System.Nullable(Of Decimal)
Get
  If m_Calc_Qty_Sold.HasValue = False Then Return Nothing
  Return m_Calc_Qty_Sold.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Kept separately from Qty_Sold_NR; nothing in this class derives one from the other, so each
  ' must be set on its own.
  If value.HasValue = True And m_Calc_Qty_Sold.HasValue = False Then
    m_Calc_Qty_Sold = value
    Me.NotifyPropertyChanged("Calc_Qty_Sold")
  ElseIf m_Calc_Qty_Sold.HasValue = True And value.HasValue = False Then
    m_Calc_Qty_Sold = value
    Me.NotifyPropertyChanged("Calc_Qty_Sold")
  ElseIf value.HasValue = True AndAlso m_Calc_Qty_Sold.HasValue = True Then
    If value.Equals(m_Calc_Qty_Sold) = False Then
      m_Calc_Qty_Sold = value
      Me.NotifyPropertyChanged("Calc_Qty_Sold")
    End If
  End If
End Set
End Property

'POS_Sale_Dtl_ID 
Public Property POS_Sale_Dtl_ID() As System.Nullable(Of Decimal)
Get
  If m_POS_Sale_Dtl_ID.HasValue = False Then Return Nothing
  Return m_POS_Sale_Dtl_ID.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Separate from Sale_Dtl_ID; the two can hold different numbers, and each one notifies under its
  ' own name.
  If value.HasValue = True And m_POS_Sale_Dtl_ID.HasValue = False Then
    m_POS_Sale_Dtl_ID = value
    Me.NotifyPropertyChanged("POS_Sale_Dtl_ID")
  ElseIf m_POS_Sale_Dtl_ID.HasValue = True And value.HasValue = False Then
    m_POS_Sale_Dtl_ID = value
    Me.NotifyPropertyChanged("POS_Sale_Dtl_ID")
  ElseIf value.HasValue = True AndAlso m_POS_Sale_Dtl_ID.HasValue = True Then
    If value.Equals(m_POS_Sale_Dtl_ID) = False Then
      m_POS_Sale_Dtl_ID = value
      Me.NotifyPropertyChanged("POS_Sale_Dtl_ID")
    End If
  End If
End Set
End Property

'Return_ID 
Public Property Return_ID() As System.Nullable(Of Decimal)
Get
  If m_Return_ID.HasValue = False Then Return Nothing
  Return m_Return_ID.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Any decimal is accepted, fractions included; the setter compares but never rounds or
  ' validates.
  If value.HasValue = True And m_Return_ID.HasValue = False Then
    m_Return_ID = value
    Me.NotifyPropertyChanged("Return_ID")
  ElseIf m_Return_ID.HasValue = True And value.HasValue = False Then
    m_Return_ID = value
    Me.NotifyPropertyChanged("Return_ID")
  ElseIf value.HasValue = True AndAlso m_Return_ID.HasValue = True Then
    If value.Equals(m_Return_ID) = False Then
      m_Return_ID = value
      Me.NotifyPropertyChanged("Return_ID")
    End If
  End If
End Set
End Property

'Dept_ID 
Public Property Dept_ID() As System.Nullable(Of Decimal)
Get
  If m_Dept_ID.HasValue = False Then Return Nothing
  Return m_Dept_ID.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Setting Dept_ID does not look up, change or clear Dept_Name_TX; the two are kept in step only
  ' by whoever sets them.
  If value.HasValue = True And m_Dept_ID.HasValue = False Then
    m_Dept_ID = value
    Me.NotifyPropertyChanged("Dept_ID")
  ElseIf m_Dept_ID.HasValue = True And value.HasValue = False Then
    m_Dept_ID = value
    Me.NotifyPropertyChanged("Dept_ID")
  ElseIf value.HasValue = True AndAlso m_Dept_ID.HasValue = True Then
    If value.Equals(m_Dept_ID) = False Then
      m_Dept_ID = value
      Me.NotifyPropertyChanged("Dept_ID")
    End If
  End If
End Set
End Property

'Category_ID 
Public Property Category_ID() As System.Nullable(Of Decimal)
Get
  If m_Category_ID.HasValue = False Then Return Nothing
  Return m_Category_ID.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Category_ID and Category_Name_TX are likewise independent; a reload sets both from the DTO,
  ' but a direct assignment changes only one.
  If value.HasValue = True And m_Category_ID.HasValue = False Then
    m_Category_ID = value
    Me.NotifyPropertyChanged("Category_ID")
  ElseIf m_Category_ID.HasValue = True And value.HasValue = False Then
    m_Category_ID = value
    Me.NotifyPropertyChanged("Category_ID")
  ElseIf value.HasValue = True AndAlso m_Category_ID.HasValue = True Then
    If value.Equals(m_Category_ID) = False Then
      m_Category_ID = value
      Me.NotifyPropertyChanged("Category_ID")
    End If
  End If
End Set
End Property

'CustName 
Public Property CustName() As String
Get
  Return m_CustName
End Get
Set(ByVal value As String)
  ' A name that differs only in case or in a trailing space, such as "north" and "North ", counts
  ' as a change and notifies.
  If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_CustName) = True Then
    m_CustName = value
    Me.NotifyPropertyChanged("CustName")
  ElseIf String.IsNullOrEmpty(m_CustName) = False And String.IsNullOrEmpty(value) = True Then
    m_CustName = value
    Me.NotifyPropertyChanged("CustName")
  ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_CustName) = False AndAlso value.Equals(m_CustName) = False Then
    m_CustName = value
    Me.NotifyPropertyChanged("CustName")
  End If
End Set
End Property

'Store_ID 
Public Property Store_ID() As System.Nullable(Of Decimal)
Get
  If m_Store_ID.HasValue = False Then Return Nothing
  Return m_Store_ID.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Nothing here compares Store_ID with Return_Store_ID; the two can differ and each is tracked on
  ' its own.
  If value.HasValue = True And m_Store_ID.HasValue = False Then
    m_Store_ID = value
    Me.NotifyPropertyChanged("Store_ID")
  ElseIf m_Store_ID.HasValue = True And value.HasValue = False Then
    m_Store_ID = value
    Me.NotifyPropertyChanged("Store_ID")
  ElseIf value.HasValue = True AndAlso m_Store_ID.HasValue = True Then
    If value.Equals(m_Store_ID) = False Then
      m_Store_ID = value
      Me.NotifyPropertyChanged("Store_ID")
    End If
  End If
End Set
End Property

'Reg_Num_NR 
Public Property Reg_Num_NR() As System.Nullable(Of Decimal)
Get
  If m_Reg_Num_NR.HasValue = False Then Return Nothing
  Return m_Reg_Num_NR.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Same three-way change test as the other numeric columns. Example: Reg_Num_NR 3 set to 3.0
  ' stays silent because the decimals are equal.
  If value.HasValue = True And m_Reg_Num_NR.HasValue = False Then
    m_Reg_Num_NR = value
    Me.NotifyPropertyChanged("Reg_Num_NR")
  ElseIf m_Reg_Num_NR.HasValue = True And value.HasValue = False Then
    m_Reg_Num_NR = value
    Me.NotifyPropertyChanged("Reg_Num_NR")
  ElseIf value.HasValue = True AndAlso m_Reg_Num_NR.HasValue = True Then
    If value.Equals(m_Reg_Num_NR) = False Then
      m_Reg_Num_NR = value
      Me.NotifyPropertyChanged("Reg_Num_NR")
    End If
  End If
End Set
End Property

'POS_Sale_NR 
Public Property POS_Sale_NR() As System.Nullable(Of Decimal)
Get
  If m_POS_Sale_NR.HasValue = False Then Return Nothing
  Return m_POS_Sale_NR.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' POS_Sale_NR and Return_POS_Sale_NR are separate columns; setting one never touches the other.
  If value.HasValue = True And m_POS_Sale_NR.HasValue = False Then
    m_POS_Sale_NR = value
    Me.NotifyPropertyChanged("POS_Sale_NR")
  ElseIf m_POS_Sale_NR.HasValue = True And value.HasValue = False Then
    m_POS_Sale_NR = value
    Me.NotifyPropertyChanged("POS_Sale_NR")
  ElseIf value.HasValue = True AndAlso m_POS_Sale_NR.HasValue = True Then
    If value.Equals(m_POS_Sale_NR) = False Then
      m_POS_Sale_NR = value
      Me.NotifyPropertyChanged("POS_Sale_NR")
    End If
  End If
End Set
End Property

'Sale_DT 
Public Property Sale_DT() As System.Nullable(Of DateTime)
Get
  If m_Sale_DT.HasValue = False Then Return Nothing
  Return m_Sale_DT.Value
End Get
Set(ByVal value As System.Nullable(Of DateTime))
  ' DateTime.Equals compares ticks only, so two values that differ only in Kind count as equal and
  ' the new Kind is not stored. A value one tick apart is a change and notifies.
  If value.HasValue = True And m_Sale_DT.HasValue = False Then
    m_Sale_DT = value
    Me.NotifyPropertyChanged("Sale_DT")
  ElseIf m_Sale_DT.HasValue = True And value.HasValue = False Then
    m_Sale_DT = value
    Me.NotifyPropertyChanged("Sale_DT")
  ElseIf value.HasValue = True AndAlso m_Sale_DT.HasValue = True Then
    If value.Equals(m_Sale_DT) = False Then
      m_Sale_DT = value
      Me.NotifyPropertyChanged("Sale_DT")
    End If
  End If
End Set
End Property

'Trans_DT 
Public Property Trans_DT() As System.Nullable(Of DateTime)
Get
  If m_Trans_DT.HasValue = False Then Return Nothing
  Return m_Trans_DT.Value
End Get
Set(ByVal value As System.Nullable(Of DateTime))
  ' Example: a field holding a date with a time part, set to the same date at midnight, differs in
  ' ticks and is replaced and announced.
  If value.HasValue = True And m_Trans_DT.HasValue = False Then
    m_Trans_DT = value
    Me.NotifyPropertyChanged("Trans_DT")
  ElseIf m_Trans_DT.HasValue = True And value.HasValue = False Then
    m_Trans_DT = value
    Me.NotifyPropertyChanged("Trans_DT")
  ElseIf value.HasValue = True AndAlso m_Trans_DT.HasValue = True Then
    If value.Equals(m_Trans_DT) = False Then
      m_Trans_DT = value
      Me.NotifyPropertyChanged("Trans_DT")
    End If
  End If
End Set
End Property

'Trans_Complete_DT 
Public Property Trans_Complete_DT() As System.Nullable(Of DateTime)
Get
  If m_Trans_Complete_DT.HasValue = False Then Return Nothing
  Return m_Trans_Complete_DT.Value
End Get
Set(ByVal value As System.Nullable(Of DateTime))
  ' No order between Trans_DT and Trans_Complete_DT is enforced; either can be set, cleared or
  ' changed alone, so a completion earlier than the transaction is accepted.
  If value.HasValue = True And m_Trans_Complete_DT.HasValue = False Then
    m_Trans_Complete_DT = value
    Me.NotifyPropertyChanged("Trans_Complete_DT")
  ElseIf m_Trans_Complete_DT.HasValue = True And value.HasValue = False Then
    m_Trans_Complete_DT = value
    Me.NotifyPropertyChanged("Trans_Complete_DT")
  ElseIf value.HasValue = True AndAlso m_Trans_Complete_DT.HasValue = True Then
    If value.Equals(m_Trans_Complete_DT) = False Then
      m_Trans_Complete_DT = value
      Me.NotifyPropertyChanged("Trans_Complete_DT")
    End If
  End If
End Set
End Property

'Users_UserID 
Public Property Users_UserID() As System.Nullable(Of Decimal)
Get
  If m_Users_UserID.HasValue = False Then Return Nothing
  Return m_Users_UserID.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Users_UserID and User_ID are separate fields with separate notifications; setting one never
  ' affects the other.
  If value.HasValue = True And m_Users_UserID.HasValue = False Then
    m_Users_UserID = value
    Me.NotifyPropertyChanged("Users_UserID")
  ElseIf m_Users_UserID.HasValue = True And value.HasValue = False Then
    m_Users_UserID = value
    Me.NotifyPropertyChanged("Users_UserID")
  ElseIf value.HasValue = True AndAlso m_Users_UserID.HasValue = True Then
    If value.Equals(m_Users_UserID) = False Then
      m_Users_UserID = value
      Me.NotifyPropertyChanged("Users_UserID")
    End If
  End If
End Set
End Property

'User_ID 
Public Property User_ID() As System.Nullable(Of Decimal)
Get
  If m_User_ID.HasValue = False Then Return Nothing
  Return m_User_ID.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Same three-way rule: an empty User_ID over an empty field raises nothing, and a value over
  ' empty notifies.
  If value.HasValue = True And m_User_ID.HasValue = False Then
    m_User_ID = value
    Me.NotifyPropertyChanged("User_ID")
  ElseIf m_User_ID.HasValue = True And value.HasValue = False Then
    m_User_ID = value
    Me.NotifyPropertyChanged("User_ID")
  ElseIf value.HasValue = True AndAlso m_User_ID.HasValue = True Then
    If value.Equals(m_User_ID) = False Then
      m_User_ID = value
      Me.NotifyPropertyChanged("User_ID")
    End If
  End If
End Set
End Property

'UserName 
Public Property UserName() As String
Get
  Return m_UserName
End Get
Set(ByVal value As String)
  ' Whitespace-only user names count as text, not empty, under IsNullOrEmpty.
  If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_UserName) = True Then
    m_UserName = value
    Me.NotifyPropertyChanged("UserName")
  ElseIf String.IsNullOrEmpty(m_UserName) = False And String.IsNullOrEmpty(value) = True Then
    m_UserName = value
    Me.NotifyPropertyChanged("UserName")
  ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_UserName) = False AndAlso value.Equals(m_UserName) = False Then
    m_UserName = value
    Me.NotifyPropertyChanged("UserName")
  End If
End Set
End Property

'Return_POS_Sale_NR 
Public Property Return_POS_Sale_NR() As System.Nullable(Of Decimal)
Get
  If m_Return_POS_Sale_NR.HasValue = False Then Return Nothing
  Return m_Return_POS_Sale_NR.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Clearing this number notifies in the same way as setting it, through the second branch.
  If value.HasValue = True And m_Return_POS_Sale_NR.HasValue = False Then
    m_Return_POS_Sale_NR = value
    Me.NotifyPropertyChanged("Return_POS_Sale_NR")
  ElseIf m_Return_POS_Sale_NR.HasValue = True And value.HasValue = False Then
    m_Return_POS_Sale_NR = value
    Me.NotifyPropertyChanged("Return_POS_Sale_NR")
  ElseIf value.HasValue = True AndAlso m_Return_POS_Sale_NR.HasValue = True Then
    If value.Equals(m_Return_POS_Sale_NR) = False Then
      m_Return_POS_Sale_NR = value
      Me.NotifyPropertyChanged("Return_POS_Sale_NR")
    End If
  End If
End Set
End Property


'returnsaleid 
Public Property returnsaleid() As System.Nullable(Of Decimal)
Get
  If m_returnsaleid.HasValue = False Then Return Nothing
  Return m_returnsaleid.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' The name passed to NotifyPropertyChanged is the lowercase "returnsaleid", spelled exactly as
  ' the property; if the property is renamed, this string has to follow.
  If value.HasValue = True And m_returnsaleid.HasValue = False Then
    m_returnsaleid = value
    Me.NotifyPropertyChanged("returnsaleid")
  ElseIf m_returnsaleid.HasValue = True And value.HasValue = False Then
    m_returnsaleid = value
    Me.NotifyPropertyChanged("returnsaleid")
  ElseIf value.HasValue = True AndAlso m_returnsaleid.HasValue = True Then
    If value.Equals(m_returnsaleid) = False Then
      m_returnsaleid = value
      Me.NotifyPropertyChanged("returnsaleid")
    End If
  End If
End Set
End Property

'Return_POS_Sale_DT 
Public Property Return_POS_Sale_DT() As System.Nullable(Of DateTime)
Get
  If m_Return_POS_Sale_DT.HasValue = False Then Return Nothing
  Return m_Return_POS_Sale_DT.Value
End Get
Set(ByVal value As System.Nullable(Of DateTime))
  ' The same tick-only comparison as Sale_DT applies to the return's date.
  If value.HasValue = True And m_Return_POS_Sale_DT.HasValue = False Then
    m_Return_POS_Sale_DT = value
    Me.NotifyPropertyChanged("Return_POS_Sale_DT")
  ElseIf m_Return_POS_Sale_DT.HasValue = True And value.HasValue = False Then
    m_Return_POS_Sale_DT = value
    Me.NotifyPropertyChanged("Return_POS_Sale_DT")
  ElseIf value.HasValue = True AndAlso m_Return_POS_Sale_DT.HasValue = True Then
    If value.Equals(m_Return_POS_Sale_DT) = False Then
      m_Return_POS_Sale_DT = value
      Me.NotifyPropertyChanged("Return_POS_Sale_DT")
    End If
  End If
End Set
End Property

'Return_Reg_No 
Public Property Return_Reg_No() As System.Nullable(Of Decimal)
Get
  If m_Return_Reg_No.HasValue = False Then Return Nothing
  Return m_Return_Reg_No.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Same rules as Reg_Num_NR, kept separately for the return side.
  If value.HasValue = True And m_Return_Reg_No.HasValue = False Then
    m_Return_Reg_No = value
    Me.NotifyPropertyChanged("Return_Reg_No")
  ElseIf m_Return_Reg_No.HasValue = True And value.HasValue = False Then
    m_Return_Reg_No = value
    Me.NotifyPropertyChanged("Return_Reg_No")
  ElseIf value.HasValue = True AndAlso m_Return_Reg_No.HasValue = True Then
    If value.Equals(m_Return_Reg_No) = False Then
      m_Return_Reg_No = value
      Me.NotifyPropertyChanged("Return_Reg_No")
    End If
  End If
End Set
End Property

'Return_Store_ID 
Public Property Return_Store_ID() As System.Nullable(Of Decimal)
Get
  If m_Return_Store_ID.HasValue = False Then Return Nothing
  Return m_Return_Store_ID.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Kept apart from Store_ID; nothing in this class compares the two.
  If value.HasValue = True And m_Return_Store_ID.HasValue = False Then
    m_Return_Store_ID = value
    Me.NotifyPropertyChanged("Return_Store_ID")
  ElseIf m_Return_Store_ID.HasValue = True And value.HasValue = False Then
    m_Return_Store_ID = value
    Me.NotifyPropertyChanged("Return_Store_ID")
  ElseIf value.HasValue = True AndAlso m_Return_Store_ID.HasValue = True Then
    If value.Equals(m_Return_Store_ID) = False Then
      m_Return_Store_ID = value
      Me.NotifyPropertyChanged("Return_Store_ID")
    End If
  End If
End Set
End Property

'Return_User_ID 
Public Property Return_User_ID() As System.Nullable(Of Decimal)
Get
  If m_Return_User_ID.HasValue = False Then Return Nothing
  Return m_Return_User_ID.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Separate from User_ID and Users_UserID; each of the three notifies only under its own name.
  If value.HasValue = True And m_Return_User_ID.HasValue = False Then
    m_Return_User_ID = value
    Me.NotifyPropertyChanged("Return_User_ID")
  ElseIf m_Return_User_ID.HasValue = True And value.HasValue = False Then
    m_Return_User_ID = value
    Me.NotifyPropertyChanged("Return_User_ID")
  ElseIf value.HasValue = True AndAlso m_Return_User_ID.HasValue = True Then
    If value.Equals(m_Return_User_ID) = False Then
      m_Return_User_ID = value
      Me.NotifyPropertyChanged("Return_User_ID")
    End If
  End If
End Set
End Property

'Category_Name_TX 
Public Property Category_Name_TX() As String
Get
  Return m_Category_Name_TX
End Get
Set(ByVal value As String)
  ' Example: field "Toys", value "toys": both are non-empty and Equals is False, so the field is
  ' replaced and Category_Name_TX is announced.
  If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Category_Name_TX) = True Then
    m_Category_Name_TX = value
    Me.NotifyPropertyChanged("Category_Name_TX")
  ElseIf String.IsNullOrEmpty(m_Category_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
    m_Category_Name_TX = value
    Me.NotifyPropertyChanged("Category_Name_TX")
  ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Category_Name_TX) = False AndAlso value.Equals(m_Category_Name_TX) = False Then
    m_Category_Name_TX = value
    Me.NotifyPropertyChanged("Category_Name_TX")
  End If
End Set
End Property

'Dept_Name_TX 
Public Property Dept_Name_TX() As String
Get
  Return m_Dept_Name_TX
End Get
Set(ByVal value As String)
  ' Example: field "Grocery", value "": the second branch clears the field to "" and notifies; a
  ' later Nothing over that "" is ignored.
  If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Dept_Name_TX) = True Then
    m_Dept_Name_TX = value
    Me.NotifyPropertyChanged("Dept_Name_TX")
  ElseIf String.IsNullOrEmpty(m_Dept_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
    m_Dept_Name_TX = value
    Me.NotifyPropertyChanged("Dept_Name_TX")
  ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Dept_Name_TX) = False AndAlso value.Equals(m_Dept_Name_TX) = False Then
    m_Dept_Name_TX = value
    Me.NotifyPropertyChanged("Dept_Name_TX")
  End If
End Set
End Property

'Dol_Sold_NR 
Public Property Dol_Sold_NR() As System.Nullable(Of Decimal)
Get
  If m_Dol_Sold_NR.HasValue = False Then Return Nothing
  Return m_Dol_Sold_NR.Value
End Get
Set(ByVal value As System.Nullable(Of Decimal))
  ' Example: 19.99 over 19.99 raises nothing, 19.99 over 20 assigns and notifies, and an empty
  ' value over 20 clears the amount and notifies.
  If value.HasValue = True And m_Dol_Sold_NR.HasValue = False Then
    m_Dol_Sold_NR = value
    Me.NotifyPropertyChanged("Dol_Sold_NR")
  ElseIf m_Dol_Sold_NR.HasValue = True And value.HasValue = False Then
    m_Dol_Sold_NR = value
    Me.NotifyPropertyChanged("Dol_Sold_NR")
  ElseIf value.HasValue = True AndAlso m_Dol_Sold_NR.HasValue = True Then
    If value.Equals(m_Dol_Sold_NR) = False Then
      m_Dol_Sold_NR = value
      Me.NotifyPropertyChanged("Dol_Sold_NR")
    End If
  End If
End Set
End Property

'AuditType 
Public Property AuditType() As String
Get
  Return m_AuditType
End Get
Set(ByVal value As String)
  ' Example: after a load left AuditType as "", setting Nothing changes nothing, while setting any
  ' non-empty text assigns and notifies.
  If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_AuditType) = True Then
    m_AuditType = value
    Me.NotifyPropertyChanged("AuditType")
  ElseIf String.IsNullOrEmpty(m_AuditType) = False And String.IsNullOrEmpty(value) = True Then
    m_AuditType = value
    Me.NotifyPropertyChanged("AuditType")
  ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_AuditType) = False AndAlso value.Equals(m_AuditType) = False Then
    m_AuditType = value
    Me.NotifyPropertyChanged("AuditType")
  End If
End Set
End Property


'OriginalSale_Dtl_ID 
Public ReadOnly Property OriginalSale_Dtl_ID() As System.Nullable(Of Decimal)
Get
  ' Reads the AcceptChanges baseline, not the current value. It is Nothing until the first
  ' AcceptChanges and is not changed by BeginEdit or CancelEdit.
  Return m_OrgSale_Dtl_ID
End Get
End Property

'OriginalSale_ID 
Public ReadOnly Property OriginalSale_ID() As System.Nullable(Of Decimal)
Get
  Return m_OrgSale_ID
End Get
End Property

'OriginalItem_ID 
Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
Get
  Return m_OrgItem_ID
End Get
End Property

'OriginalSku_TX 
Public ReadOnly Property OriginalSku_TX() As String
Get
  ' Strings are immutable, so the baseline reference taken at AcceptChanges keeps its text even
  ' after Sku_TX is reassigned.
  Return m_OrgSku_TX
End Get
End Property

'OriginalName_TX 
Public ReadOnly Property OriginalName_TX() As String
Get
  Return m_OrgName_TX
End Get
End Property

'OriginalQty_Sold_NR 
Public ReadOnly Property OriginalQty_Sold_NR() As System.Nullable(Of Decimal)
Get
  Return m_OrgQty_Sold_NR
End Get
End Property

'OriginalCalc_Qty_Sold 
Public ReadOnly Property OriginalCalc_Qty_Sold() As System.Nullable(Of Decimal)
Get
  Return m_OrgCalc_Qty_Sold
End Get
End Property

'OriginalPOS_Sale_Dtl_ID 
Public ReadOnly Property OriginalPOS_Sale_Dtl_ID() As System.Nullable(Of Decimal)
Get
  Return m_OrgPOS_Sale_Dtl_ID
End Get
End Property

'OriginalReturn_ID 
Public ReadOnly Property OriginalReturn_ID() As System.Nullable(Of Decimal)
Get
  Return m_OrgReturn_ID
End Get
End Property

'OriginalDept_ID 
Public ReadOnly Property OriginalDept_ID() As System.Nullable(Of Decimal)
Get
  Return m_OrgDept_ID
End Get
End Property

'OriginalCategory_ID 
Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of Decimal)
Get
  Return m_OrgCategory_ID
End Get
End Property

'OriginalCustName 
Public ReadOnly Property OriginalCustName() As String
Get
  Return m_OrgCustName
End Get
End Property

'OriginalStore_ID 
Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
Get
  Return m_OrgStore_ID
End Get
End Property

'OriginalReg_Num_NR 
Public ReadOnly Property OriginalReg_Num_NR() As System.Nullable(Of Decimal)
Get
  Return m_OrgReg_Num_NR
End Get
End Property

'OriginalPOS_Sale_NR 
Public ReadOnly Property OriginalPOS_Sale_NR() As System.Nullable(Of Decimal)
Get
  Return m_OrgPOS_Sale_NR
End Get
End Property

'OriginalSale_DT 
Public ReadOnly Property OriginalSale_DT() As System.Nullable(Of DateTime)
Get
  ' Comparing this with Sale_DT shows whether the date moved since the last accept; they are equal
  ' right after LoadDataFromDto with Accept True.
  Return m_OrgSale_DT
End Get
End Property

'OriginalTrans_DT 
Public ReadOnly Property OriginalTrans_DT() As System.Nullable(Of DateTime)
Get
  Return m_OrgTrans_DT
End Get
End Property

'OriginalTrans_Complete_DT 
Public ReadOnly Property OriginalTrans_Complete_DT() As System.Nullable(Of DateTime)
Get
  Return m_OrgTrans_Complete_DT
End Get
End Property

'OriginalUsers_UserID 
Public ReadOnly Property OriginalUsers_UserID() As System.Nullable(Of Decimal)
Get
  Return m_OrgUsers_UserID
End Get
End Property

'OriginalUser_ID 
Public ReadOnly Property OriginalUser_ID() As System.Nullable(Of Decimal)
Get
  Return m_OrgUser_ID
End Get
End Property

'OriginalUserName 
Public ReadOnly Property OriginalUserName() As String
Get
  Return m_OrgUserName
End Get
End Property


'OriginalReturn_POS_Sale_NR 
Public ReadOnly Property OriginalReturn_POS_Sale_NR() As System.Nullable(Of Decimal)
Get
  Return m_OrgReturn_POS_Sale_NR
End Get
End Property


'Originalreturnsaleid 
Public ReadOnly Property Originalreturnsaleid() As System.Nullable(Of Decimal)
Get
  Return m_Orgreturnsaleid
End Get
End Property

'OriginalReturn_POS_Sale_DT 
Public ReadOnly Property OriginalReturn_POS_Sale_DT() As System.Nullable(Of DateTime)
Get
  Return m_OrgReturn_POS_Sale_DT
End Get
End Property

'OriginalReturn_Reg_No 
Public ReadOnly Property OriginalReturn_Reg_No() As System.Nullable(Of Decimal)
Get
  Return m_OrgReturn_Reg_No
End Get
End Property

'OriginalReturn_Store_ID 
Public ReadOnly Property OriginalReturn_Store_ID() As System.Nullable(Of Decimal)
Get
  Return m_OrgReturn_Store_ID
End Get
End Property

'OriginalReturn_User_ID 
Public ReadOnly Property OriginalReturn_User_ID() As System.Nullable(Of Decimal)
Get
  Return m_OrgReturn_User_ID
End Get
End Property

'OriginalCategory_Name_TX 
Public ReadOnly Property OriginalCategory_Name_TX() As String
Get
  Return m_OrgCategory_Name_TX
End Get
End Property

'OriginalDept_Name_TX 
Public ReadOnly Property OriginalDept_Name_TX() As String
Get
  Return m_OrgDept_Name_TX
End Get
End Property

'OriginalDol_Sold_NR 
Public ReadOnly Property OriginalDol_Sold_NR() As System.Nullable(Of Decimal)
Get
  Return m_OrgDol_Sold_NR
End Get
End Property

'OriginalAuditType 
Public ReadOnly Property OriginalAuditType() As String
Get
  ' Last of the baseline readers. Like the others, it returns the field as captured, including ""
  ' or Nothing.
  Return m_OrgAuditType
End Get
End Property


''' <summary>
''' Returns Nothing for every instance; none of the columns is offered as a primary key.
''' </summary>
Public Overrides ReadOnly Property PkId() As Object
Get
  Return Nothing
End Get
End Property

#End Region

#Region " Loading code "

''' <summary>
''' Loads and accepts in one step, so after this call every Original* property equals its current
''' value.
''' </summary>
Public Sub LoadDataFromDto(ByVal dto As dtoV_AuditReturnSalesReport)
LoadDataFromDto(dto, True)
End Sub

''' <summary>
''' Copies a DTO into this object through the property setters, between StartDataLoad and
''' EndDataLoad. With Accept True the loaded values become the baseline. With False the previous
''' baseline stays, so the Original* properties can still differ from what was just loaded. dto must
''' not be Nothing, because its members are read without a check.
''' </summary>
Public Sub LoadDataFromDto(ByVal dto As dtoV_AuditReturnSalesReport, ByVal Accept As Boolean)

StartDataLoad()
' Remembered until the next GetDto, which replaces it with a newly built instance.
m_Dto = dto
Me.DtoGUID = dto.DtoGUID
' Only IsDeleted is taken from the DTO's flags; IsInserted and HasChanges are not read back here.
Me.IsDeleted = dto.IsDeleted

' Because the values go through the setters, the change rules apply: a column equal to the current
' value is skipped, and a "" column over a Nothing field, or the reverse, keeps the field's old
' form. Example: reloading over Sku_TX "A1" with a DTO whose Sku_TX is Nothing clears it to
' Nothing and notifies.
Me.Sale_Dtl_ID = dto.Sale_Dtl_ID
Me.Sale_ID = dto.Sale_ID
Me.Item_ID = dto.Item_ID
Me.Sku_TX = dto.Sku_TX
Me.Name_TX = dto.Name_TX
Me.Qty_Sold_NR = dto.Qty_Sold_NR
Me.Calc_Qty_Sold = dto.Calc_Qty_Sold
Me.POS_Sale_Dtl_ID = dto.POS_Sale_Dtl_ID
Me.Return_ID = dto.Return_ID
Me.Dept_ID = dto.Dept_ID
Me.Category_ID = dto.Category_ID
Me.CustName = dto.CustName
Me.Store_ID = dto.Store_ID
Me.Reg_Num_NR = dto.Reg_Num_NR
Me.POS_Sale_NR = dto.POS_Sale_NR
Me.Sale_DT = dto.Sale_DT
Me.Trans_DT = dto.Trans_DT
Me.Trans_Complete_DT = dto.Trans_Complete_DT
Me.Users_UserID = dto.Users_UserID
Me.User_ID = dto.User_ID
Me.UserName = dto.UserName
Me.Return_POS_Sale_NR = dto.Return_POS_Sale_NR
Me.returnsaleid = dto.returnsaleid
Me.Return_POS_Sale_DT = dto.Return_POS_Sale_DT
Me.Return_Reg_No = dto.Return_Reg_No
Me.Return_Store_ID = dto.Return_Store_ID
Me.Return_User_ID = dto.Return_User_ID
Me.Category_Name_TX = dto.Category_Name_TX
Me.Dept_Name_TX = dto.Dept_Name_TX
Me.Dol_Sold_NR = dto.Dol_Sold_NR
Me.AuditType = dto.AuditType


' Closes the phase opened by StartDataLoad before the optional AcceptChanges runs.
EndDataLoad()
If Accept = True Then AcceptChanges()

' Runs after the accept step, with every column already in place.
LoadDataInChildDtos()

End Sub


''' <summary>
''' Builds a new DTO from the current values. IsInserted takes precedence: an inserted row that was
''' also edited is sent with only IsInserted True, and HasChanges is set only on a row that is not
''' inserted. A row with neither flag leaves both at the DTO's defaults.
''' </summary>
Public Function GetDto() As dtoV_AuditReturnSalesReport

m_Dto = New dtoV_AuditReturnSalesReport
m_Dto.DtoGUID = DtoGUID
m_Dto.IsDeleted = IsDeleted
If IsInserted = True Then
  m_Dto.IsInserted = True
ElseIf HasChanges = True Then
  m_Dto.HasChanges = True
End If
' Values are read through the getters, which return the fields unchanged, so "" and Nothing
' strings go out exactly as stored.
m_Dto.Sale_Dtl_ID = Sale_Dtl_ID
m_Dto.Sale_ID = Sale_ID
m_Dto.Item_ID = Item_ID
m_Dto.Sku_TX = Sku_TX
m_Dto.Name_TX = Name_TX
m_Dto.Qty_Sold_NR = Qty_Sold_NR
m_Dto.Calc_Qty_Sold = Calc_Qty_Sold
m_Dto.POS_Sale_Dtl_ID = POS_Sale_Dtl_ID
m_Dto.Return_ID = Return_ID
m_Dto.Dept_ID = Dept_ID
m_Dto.Category_ID = Category_ID
m_Dto.CustName = CustName
m_Dto.Store_ID = Store_ID
m_Dto.Reg_Num_NR = Reg_Num_NR
m_Dto.POS_Sale_NR = POS_Sale_NR
m_Dto.Sale_DT = Sale_DT
m_Dto.Trans_DT = Trans_DT
m_Dto.Trans_Complete_DT = Trans_Complete_DT
m_Dto.Users_UserID = Users_UserID
m_Dto.User_ID = User_ID
m_Dto.UserName = UserName
m_Dto.Return_POS_Sale_NR = Return_POS_Sale_NR
m_Dto.returnsaleid = returnsaleid
m_Dto.Return_POS_Sale_DT = Return_POS_Sale_DT
m_Dto.Return_Reg_No = Return_Reg_No
m_Dto.Return_Store_ID = Return_Store_ID
m_Dto.Return_User_ID = Return_User_ID
m_Dto.Category_Name_TX = Category_Name_TX
m_Dto.Dept_Name_TX = Dept_Name_TX
m_Dto.Dol_Sold_NR = Dol_Sold_NR
m_Dto.AuditType = AuditType

' Called once every column is on m_Dto, which now holds the instance about to be returned.
GetChildDtos()

Return m_Dto

End Function

''' <summary>
''' Copies the current values into a new instance made by the parameterless constructor and gives it
''' a new GUID. The copy runs through the setters, so the clone gets no ParentList, no IsDeleted, no
''' baseline and no undo snapshot. A "" in the source stays Nothing in the clone wherever the
''' clone's field is still Nothing.
''' </summary>
Public Function GetClone() As V_AuditReturnSalesReport
Return New V_AuditReturnSalesReport() With {.DtoGUID = Guid.NewGuid(), _
      .Sale_Dtl_ID = Me.Sale_Dtl_ID, _
.Sale_ID = Me.Sale_ID, _
.Item_ID = Me.Item_ID, _
.Sku_TX = Me.Sku_TX, _
.Name_TX = Me.Name_TX, _
.Qty_Sold_NR = Me.Qty_Sold_NR, _
.Calc_Qty_Sold = Me.Calc_Qty_Sold, _
.POS_Sale_Dtl_ID = Me.POS_Sale_Dtl_ID, _
.Return_ID = Me.Return_ID, _
.Dept_ID = Me.Dept_ID, _
.Category_ID = Me.Category_ID, _
.CustName = Me.CustName, _
.Store_ID = Me.Store_ID, _
.Reg_Num_NR = Me.Reg_Num_NR, _
.POS_Sale_NR = Me.POS_Sale_NR, _
.Sale_DT = Me.Sale_DT, _
.Trans_DT = Me.Trans_DT, _
.Trans_Complete_DT = Me.Trans_Complete_DT, _
.Users_UserID = Me.Users_UserID, _
.User_ID = Me.User_ID, _
.UserName = Me.UserName, _
.Return_POS_Sale_NR = Me.Return_POS_Sale_NR, _
.returnsaleid = Me.returnsaleid, _
.Return_POS_Sale_DT = Me.Return_POS_Sale_DT, _
.Return_Reg_No = Me.Return_Reg_No, _
.Return_Store_ID = Me.Return_Store_ID, _
.Return_User_ID = Me.Return_User_ID, _
.Category_Name_TX = Me.Category_Name_TX, _
.Dept_Name_TX = Me.Dept_Name_TX, _
.Dol_Sold_NR = Me.Dol_Sold_NR, _
.AuditType = Me.AuditType _
} 
End Function

#End Region

End Class
