' Holds one record of sale, sale-line, user, customer, department, category and store values as an
' editable business object built on BaseBizDataObject. Each column is kept in three sets of
' backing fields: the current values, an edit snapshot that BeginEdit takes and CancelEdit
' restores, and an accepted baseline that AcceptChanges writes and the Original properties expose.
' Data normally arrives through LoadDataFromDto, which pushes each dto value through the
' change-notifying property setters between the base class's StartDataLoad and EndDataLoad calls
' and, by default, then accepts the loaded state. GetDto does the reverse: it builds a fresh dto
' carrying the current values plus inserted, changed and deleted flags. The field constructor,
' BeginEdit, CancelEdit and AcceptChanges write backing fields directly and raise no
' property-change notifications, while LoadDataFromDto and GetClone go through the setters.
Imports GalriVik
Imports System.Data.SqlClient
Imports System.Math
Imports System.Xml.XPath
Imports PosCommon
Imports System.Collections.Generic
Imports PosBeData.PosBeExtensions


''' <summary>
''' PkId returns Nothing for every instance, so this class has no key object of its own. DtoGUID is
''' the identifying value carried in both directions between object and dto, and GetClone gives each
''' clone a new one.
''' </summary>
Public Class V_AuditLargeDiscountReport
Inherits BaseBizDataObject


#Region "Member Vars"

    ''' <summary>
    ''' Backing value for DtoGUID. LoadDataFromDto copies it from the dto and GetDto copies it back.
    ''' The field constructor never assigns it.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds either the dto passed to the last LoadDataFromDto or the dto most recently built by
    ''' GetDto. Each GetDto call replaces it with a new instance instead of updating the previous
    ''' one.
    ''' </summary>
    Private m_Dto As dtoV_AuditLargeDiscountReport
    ''' <summary>
    ''' Current values start here. The property setters and the field constructor write them,
    ''' BeginEdit copies them into the m_Old fields, and AcceptChanges copies them into the m_Org
    ''' fields. Nullable types let a missing column stay Nothing instead of turning into zero or a
    ''' default date.
    ''' </summary>
    Private m_Sale_ID As System.Nullable(Of Decimal)
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Reg_Num_NR As System.Nullable(Of Decimal)
    Private m_POS_Sale_NR As System.Nullable(Of Decimal)
    Private m_Sale_DT As System.Nullable(Of System.DateTime)
    Private m_Trans_Complete_DT As System.Nullable(Of System.DateTime)
    Private m_Total_NR As System.Nullable(Of Decimal)
    Private m_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Current string values. The setters treat Nothing and an empty string as the same value, so
    ''' either one can end up stored, depending on what was there before.
    ''' </summary>
    Private m_Sku_TX As String
    Private m_Name_TX As String
    Private m_Qty_Sold_NR As System.Nullable(Of Decimal)
    Private m_Ref_Sale_Dtl_CD As String
    Private m_Dept_ID As System.Nullable(Of Decimal)
    Private m_Category_ID As System.Nullable(Of Decimal)
    Private m_Dol_Sold_NR As System.Nullable(Of Decimal)
    Private m_UserName As String
    Private m_UserNum As String
    Private m_Cust_ID As System.Nullable(Of Decimal)
    Private m_CustName As String
    Private m_Card_No_TX As String
    Private m_Dept_Name_TX As String
    Private m_Category_Name_TX As String
    Private m_Users_UserID As System.Nullable(Of Decimal)
    Private m_Sale_Percent_NR As System.Nullable(Of Decimal)
    Private m_Store_Name_TX As String
    ''' <summary>
    ''' Last of the current-value fields. Any field added to the class needs matching m_Old and
    ''' m_Org fields, plus lines in both constructors, AcceptChanges, BeginEdit, CancelEdit,
    ''' LoadDataFromDto, GetDto and GetClone, or it will silently drop out of that path.
    ''' </summary>
    Private m_AuditType As String
    ''' <summary>
    ''' Edit snapshot. BeginEdit fills it only when no edit is open, and only CancelEdit reads it.
    ''' Before the first BeginEdit these fields hold nothing meaningful.
    ''' </summary>
    Private m_OldSale_ID As System.Nullable(Of Decimal)
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_OldReg_Num_NR As System.Nullable(Of Decimal)
    Private m_OldPOS_Sale_NR As System.Nullable(Of Decimal)
    Private m_OldSale_DT As System.Nullable(Of System.DateTime)
    Private m_OldTrans_Complete_DT As System.Nullable(Of System.DateTime)
    Private m_OldTotal_NR As System.Nullable(Of Decimal)
    Private m_OldSale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldSku_TX As String
    Private m_OldName_TX As String
    Private m_OldQty_Sold_NR As System.Nullable(Of Decimal)
    Private m_OldRef_Sale_Dtl_CD As String
    Private m_OldDept_ID As System.Nullable(Of Decimal)
    Private m_OldCategory_ID As System.Nullable(Of Decimal)
    Private m_OldDol_Sold_NR As System.Nullable(Of Decimal)
    Private m_OldUserName As String
    Private m_OldUserNum As String
    Private m_OldCust_ID As System.Nullable(Of Decimal)
    Private m_OldCustName As String
    Private m_OldCard_No_TX As String
    Private m_OldDept_Name_TX As String
    Private m_OldCategory_Name_TX As String
    Private m_OldUsers_UserID As System.Nullable(Of Decimal)
    Private m_OldSale_Percent_NR As System.Nullable(Of Decimal)
    Private m_OldStore_Name_TX As String
    Private m_OldAuditType As String
    ''' <summary>
    ''' Accepted baseline. Only AcceptChanges writes it, and only the Original read-only properties
    ''' read it. An object made with the field constructor leaves these fields unset until
    ''' AcceptChanges runs.
    ''' </summary>
    Private m_OrgSale_ID As System.Nullable(Of Decimal)
    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Private m_OrgReg_Num_NR As System.Nullable(Of Decimal)
    Private m_OrgPOS_Sale_NR As System.Nullable(Of Decimal)
    Private m_OrgSale_DT As System.Nullable(Of System.DateTime)
    Private m_OrgTrans_Complete_DT As System.Nullable(Of System.DateTime)
    Private m_OrgTotal_NR As System.Nullable(Of Decimal)
    Private m_OrgSale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgSku_TX As String
    Private m_OrgName_TX As String
    Private m_OrgQty_Sold_NR As System.Nullable(Of Decimal)
    Private m_OrgRef_Sale_Dtl_CD As String
    Private m_OrgDept_ID As System.Nullable(Of Decimal)
    Private m_OrgCategory_ID As System.Nullable(Of Decimal)
    Private m_OrgDol_Sold_NR As System.Nullable(Of Decimal)
    Private m_OrgUserName As String
    Private m_OrgUserNum As String
    Private m_OrgCust_ID As System.Nullable(Of Decimal)
    Private m_OrgCustName As String
    Private m_OrgCard_No_TX As String
    Private m_OrgDept_Name_TX As String
    Private m_OrgCategory_Name_TX As String
    Private m_OrgUsers_UserID As System.Nullable(Of Decimal)
    Private m_OrgSale_Percent_NR As System.Nullable(Of Decimal)
    Private m_OrgStore_Name_TX As String
    Private m_OrgAuditType As String

#End Region

#Region "Constructors"

    '*****************************************************************
    ' Create a new, empty object
    '*****************************************************************
    Public Sub New()
        ' LoadNew is inherited and is called only from this parameterless constructor. The
        ' field-value constructor below does not call it, so objects built that way skip whatever
        ' setup it performs.
        LoadNew()
    End Sub

    '*****************************************************************
    ' Create an object from field values
    '*****************************************************************
    Public Sub New(ByVal nSale_ID As System.Nullable(Of Decimal), ByVal nStore_ID As System.Nullable(Of Decimal), ByVal nReg_Num_NR As System.Nullable(Of Decimal), ByVal nPOS_Sale_NR As System.Nullable(Of Decimal), ByVal nSale_DT As System.Nullable(Of System.DateTime), ByVal nTrans_Complete_DT As System.Nullable(Of System.DateTime), ByVal nTotal_NR As System.Nullable(Of Decimal), ByVal nSale_Dtl_ID As System.Nullable(Of Decimal), ByVal nItem_ID As System.Nullable(Of Decimal), ByVal nSku_TX As String, ByVal nName_TX As String, ByVal nQty_Sold_NR As System.Nullable(Of Decimal), ByVal nRef_Sale_Dtl_CD As String, ByVal nDept_ID As System.Nullable(Of Decimal), ByVal nCategory_ID As System.Nullable(Of Decimal), ByVal nDol_Sold_NR As System.Nullable(Of Decimal), ByVal nUserName As String, ByVal nUserNum As String, ByVal nCust_ID As System.Nullable(Of Decimal), ByVal nCustName As String, ByVal nCard_No_TX As String, ByVal nDept_Name_TX As String, ByVal nCategory_Name_TX As String, ByVal nUsers_UserID As System.Nullable(Of Decimal), ByVal nSale_Percent_NR As System.Nullable(Of Decimal), ByVal nStore_Name_TX As String, ByVal nAuditType As String)
        ' Assigns backing fields directly instead of going through the properties. As a result, no
        ' NotifyPropertyChanged call happens, and neither the edit snapshot nor the Original
        ' baseline is set. Call AcceptChanges afterwards if the Original properties should report
        ' these values.
        m_Sale_ID = nSale_ID
        m_Store_ID = nStore_ID
        m_Reg_Num_NR = nReg_Num_NR
        m_POS_Sale_NR = nPOS_Sale_NR
        m_Sale_DT = nSale_DT
        m_Trans_Complete_DT = nTrans_Complete_DT
        m_Total_NR = nTotal_NR
        m_Sale_Dtl_ID = nSale_Dtl_ID
        m_Item_ID = nItem_ID
        m_Sku_TX = nSku_TX
        m_Name_TX = nName_TX
        m_Qty_Sold_NR = nQty_Sold_NR
        m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
        m_Dept_ID = nDept_ID
        m_Category_ID = nCategory_ID
        m_Dol_Sold_NR = nDol_Sold_NR
        m_UserName = nUserName
        m_UserNum = nUserNum
        m_Cust_ID = nCust_ID
        m_CustName = nCustName
        m_Card_No_TX = nCard_No_TX
        m_Dept_Name_TX = nDept_Name_TX
        m_Category_Name_TX = nCategory_Name_TX
        m_Users_UserID = nUsers_UserID
        m_Sale_Percent_NR = nSale_Percent_NR
        m_Store_Name_TX = nStore_Name_TX
        ' DtoGUID is not among the parameters, so an object built here keeps whatever Guid the
        ' field holds by default until a caller or LoadDataFromDto assigns one.
        m_AuditType = nAuditType
    End Sub

#End Region

#Region " Prop Change Method "

    '*****************************************************************
    ' Collection that this object belongs to
    '*****************************************************************
    Friend m_ParentList As V_AuditLargeDiscountReportCollection
    ''' <summary>
    ''' CancelEdit reads this list to remove a new object from its collection. The setter only
    ''' stores the reference; it does not add this object to the collection or remove it from an
    ''' earlier one.
    ''' </summary>
    Public Property ParentList() As V_AuditLargeDiscountReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_AuditLargeDiscountReportCollection)
            m_ParentList = Value
        End Set
    End Property

#End Region

#Region "Public Methods"

    '****************************************************
    ' Accept changes to this object
    '****************************************************
    Public Overrides Sub AcceptChanges()
        ' Copies every current value into the baseline before the base class runs. Afterwards each
        ' Original property returns the present value. For example, if Total_NR was loaded as 10,
        ' set to 12, and then accepted, OriginalTotal_NR reads 12.
        m_OrgSale_ID = m_Sale_ID
        m_OrgStore_ID = m_Store_ID
        m_OrgReg_Num_NR = m_Reg_Num_NR
        m_OrgPOS_Sale_NR = m_POS_Sale_NR
        m_OrgSale_DT = m_Sale_DT
        m_OrgTrans_Complete_DT = m_Trans_Complete_DT
        m_OrgTotal_NR = m_Total_NR
        m_OrgSale_Dtl_ID = m_Sale_Dtl_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgSku_TX = m_Sku_TX
        m_OrgName_TX = m_Name_TX
        m_OrgQty_Sold_NR = m_Qty_Sold_NR
        m_OrgRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
        m_OrgDept_ID = m_Dept_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgDol_Sold_NR = m_Dol_Sold_NR
        m_OrgUserName = m_UserName
        m_OrgUserNum = m_UserNum
        m_OrgCust_ID = m_Cust_ID
        m_OrgCustName = m_CustName
        m_OrgCard_No_TX = m_Card_No_TX
        m_OrgDept_Name_TX = m_Dept_Name_TX
        m_OrgCategory_Name_TX = m_Category_Name_TX
        m_OrgUsers_UserID = m_Users_UserID
        m_OrgSale_Percent_NR = m_Sale_Percent_NR
        m_OrgStore_Name_TX = m_Store_Name_TX
        m_OrgAuditType = m_AuditType

        ' Runs after the baseline is written. The edit snapshot and the editing flag are not
        ' touched, so an edit opened before AcceptChanges can still be cancelled back to the
        ' BeginEdit values afterwards.
        MyBase.AcceptChanges()
    End Sub

    '******************************************************
    ' start an edit on this object
    '******************************************************
    Public Overrides Sub BeginEdit()
        ' The guard keeps the first snapshot when BeginEdit is called more than once. For example:
        ' BeginEdit with Qty_Sold_NR 1, set it to 3, call BeginEdit again, then CancelEdit.
        ' Qty_Sold_NR returns to 1, not 3. m_Editing is not declared in this class.
        If Not m_Editing Then
            m_OldSale_ID = m_Sale_ID
            m_OldStore_ID = m_Store_ID
            m_OldReg_Num_NR = m_Reg_Num_NR
            m_OldPOS_Sale_NR = m_POS_Sale_NR
            m_OldSale_DT = m_Sale_DT
            m_OldTrans_Complete_DT = m_Trans_Complete_DT
            m_OldTotal_NR = m_Total_NR
            m_OldSale_Dtl_ID = m_Sale_Dtl_ID
            m_OldItem_ID = m_Item_ID
            m_OldSku_TX = m_Sku_TX
            m_OldName_TX = m_Name_TX
            m_OldQty_Sold_NR = m_Qty_Sold_NR
            m_OldRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
            m_OldDept_ID = m_Dept_ID
            m_OldCategory_ID = m_Category_ID
            m_OldDol_Sold_NR = m_Dol_Sold_NR
            m_OldUserName = m_UserName
            m_OldUserNum = m_UserNum
            m_OldCust_ID = m_Cust_ID
            m_OldCustName = m_CustName
            m_OldCard_No_TX = m_Card_No_TX
            m_OldDept_Name_TX = m_Dept_Name_TX
            m_OldCategory_Name_TX = m_Category_Name_TX
            m_OldUsers_UserID = m_Users_UserID
            m_OldSale_Percent_NR = m_Sale_Percent_NR
            m_OldStore_Name_TX = m_Store_Name_TX
            m_OldAuditType = m_AuditType

        End If
        ' Set on every call, including repeated ones, so a single CancelEdit ends the edit however
        ' many BeginEdit calls came before it.
        m_Editing = True
    End Sub
    '****************************************************************
    ' Cancel edits to this object
    '****************************************************************
    Public Overrides Sub CancelEdit()
        ' Values are restored only while an edit is open, so a CancelEdit without a prior
        ' BeginEdit leaves every field as it is. Restoration writes the backing fields directly,
        ' so no property-change notification announces the reverted values.
        If m_Editing Then
            m_Sale_ID = m_OldSale_ID
            m_Store_ID = m_OldStore_ID
            m_Reg_Num_NR = m_OldReg_Num_NR
            m_POS_Sale_NR = m_OldPOS_Sale_NR
            m_Sale_DT = m_OldSale_DT
            m_Trans_Complete_DT = m_OldTrans_Complete_DT
            m_Total_NR = m_OldTotal_NR
            m_Sale_Dtl_ID = m_OldSale_Dtl_ID
            m_Item_ID = m_OldItem_ID
            m_Sku_TX = m_OldSku_TX
            m_Name_TX = m_OldName_TX
            m_Qty_Sold_NR = m_OldQty_Sold_NR
            m_Ref_Sale_Dtl_CD = m_OldRef_Sale_Dtl_CD
            m_Dept_ID = m_OldDept_ID
            m_Category_ID = m_OldCategory_ID
            m_Dol_Sold_NR = m_OldDol_Sold_NR
            m_UserName = m_OldUserName
            m_UserNum = m_OldUserNum
            m_Cust_ID = m_OldCust_ID
            m_CustName = m_OldCustName
            m_Card_No_TX = m_OldCard_No_TX
            m_Dept_Name_TX = m_OldDept_Name_TX
            m_Category_Name_TX = m_OldCategory_Name_TX
            m_Users_UserID = m_OldUsers_UserID
            m_Sale_Percent_NR = m_OldSale_Percent_NR
            m_Store_Name_TX = m_OldStore_Name_TX
            m_AuditType = m_OldAuditType

        End If

        ' Runs whether or not an edit was open. An object flagged as new that belongs to a
        ' collection removes itself from that collection. The `Is Nothing` test does not
        ' dereference m_ParentList, so the non-short-circuit And is harmless when it is Nothing.
        If (m_NewObject And Not m_ParentList Is Nothing) Then
            m_ParentList.Remove(Me)
        End If
        ' Cleared last, so the next BeginEdit takes a fresh snapshot of the values as they stand
        ' after the cancel.
        m_Editing = False
    End Sub

#End Region

#Region "Friend Properties"

    '*****************************************************************
    ' GUID of Data Transfer Object for ESL data collections
    '*****************************************************************
    Public Property DtoGUID() As System.Guid
        Get
            ' Returns the stored Guid as is. Nothing in this class checks it for uniqueness.
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

#End Region

#Region "Public Properties"

    '*****************************************************************
    ' Get/set the value of Sale_ID
    '*****************************************************************
    Public Property Sale_ID() As System.Nullable(Of Decimal)
        Get
            ' Returning Nothing or .Value both convert back to Nullable(Of Decimal), so the getter
            ' always gives the field's value unchanged. A caller must check HasValue before
            ' reading .Value.
            If Not m_Sale_ID.HasValue Then
                Return Nothing
            Else
                Return m_Sale_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' The setter assigns and notifies in exactly three cases: filling an empty value,
            ' clearing a set value, or replacing a set value with a different one. For example,
            ' setting 7 over Nothing takes the first branch, Nothing over 7 takes the second, and
            ' 7 over 8 takes the third. Nothing over Nothing, or 7 over 7, does neither.
            If Value.HasValue And Not m_Sale_ID.HasValue Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf m_Sale_ID.HasValue And Not Value.HasValue Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf Value.HasValue AndAlso m_Sale_ID.HasValue AndAlso Not Value.Equals(m_Sale_ID) Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Store_ID
    '*****************************************************************
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            ' Same nullable pattern as Sale_ID. A caller can compare the result to Nothing through
            ' HasValue without unwrapping it.
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Setting Nothing over Nothing, as happens when a loaded dto has no store value for an
            ' object that also has none, raises no notification.
            If Value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not Value.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Reg_Num_NR
    '*****************************************************************
    Public Property Reg_Num_NR() As System.Nullable(Of Decimal)
        Get
            ' Gives back the stored Nullable(Of Decimal) directly, whether or not it has a value.
            If Not m_Reg_Num_NR.HasValue Then
                Return Nothing
            Else
                Return m_Reg_Num_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' No range or integer check is made, so a fractional value such as 2.5 is stored as
            ' given.
            If Value.HasValue And Not m_Reg_Num_NR.HasValue Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf m_Reg_Num_NR.HasValue And Not Value.HasValue Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf Value.HasValue AndAlso m_Reg_Num_NR.HasValue AndAlso Not Value.Equals(m_Reg_Num_NR) Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of POS_Sale_NR
    '*****************************************************************
    Public Property POS_Sale_NR() As System.Nullable(Of Decimal)
        Get
            ' The getter never throws, even when no value is stored.
            If Not m_POS_Sale_NR.HasValue Then
                Return Nothing
            Else
                Return m_POS_Sale_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' A change from 100 to 101 takes the third branch and notifies once. Assigning 101
            ' again changes nothing.
            If Value.HasValue And Not m_POS_Sale_NR.HasValue Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf m_POS_Sale_NR.HasValue And Not Value.HasValue Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf Value.HasValue AndAlso m_POS_Sale_NR.HasValue AndAlso Not Value.Equals(m_POS_Sale_NR) Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Sale_DT
    '*****************************************************************
    Public Property Sale_DT() As System.Nullable(Of System.DateTime)
        Get
            ' Returns the stored date with its time part and Kind unchanged.
            If Not m_Sale_DT.HasValue Then
                Return Nothing
            Else
                Return m_Sale_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            ' Dates follow the same fill, clear and change branches as the decimal properties.
            If Value.HasValue And Not m_Sale_DT.HasValue Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            ElseIf m_Sale_DT.HasValue And Not Value.HasValue Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            ElseIf Value.HasValue AndAlso m_Sale_DT.HasValue AndAlso Not Value.Equals(m_Sale_DT) Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Trans_Complete_DT
    '*****************************************************************
    Public Property Trans_Complete_DT() As System.Nullable(Of System.DateTime)
        Get
            ' Returns Nothing when no completion date has been stored.
            If Not m_Trans_Complete_DT.HasValue Then
                Return Nothing
            Else
                Return m_Trans_Complete_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            If Value.HasValue And Not m_Trans_Complete_DT.HasValue Then
                m_Trans_Complete_DT = Value
                NotifyPropertyChanged("Trans_Complete_DT")
            ElseIf m_Trans_Complete_DT.HasValue And Not Value.HasValue Then
                m_Trans_Complete_DT = Value
                NotifyPropertyChanged("Trans_Complete_DT")
            ElseIf Value.HasValue AndAlso m_Trans_Complete_DT.HasValue AndAlso Not Value.Equals(m_Trans_Complete_DT) Then
                m_Trans_Complete_DT = Value
                NotifyPropertyChanged("Trans_Complete_DT")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Total_NR
    '*****************************************************************
    Public Property Total_NR() As System.Nullable(Of Decimal)
        Get
            ' Returns the stored amount with its scale as it was assigned.
            If Not m_Total_NR.HasValue Then
                Return Nothing
            Else
                Return m_Total_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Zero counts as a value, so setting 0 over Nothing takes the first branch and
            ' notifies. Negative totals are accepted without any check.
            If Value.HasValue And Not m_Total_NR.HasValue Then
                m_Total_NR = Value
                NotifyPropertyChanged("Total_NR")
            ElseIf m_Total_NR.HasValue And Not Value.HasValue Then
                m_Total_NR = Value
                NotifyPropertyChanged("Total_NR")
            ElseIf Value.HasValue AndAlso m_Total_NR.HasValue AndAlso Not Value.Equals(m_Total_NR) Then
                m_Total_NR = Value
                NotifyPropertyChanged("Total_NR")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Sale_Dtl_ID
    '*****************************************************************
    Public Property Sale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns the stored line identifier unchanged.
            If Not m_Sale_Dtl_ID.HasValue Then
                Return Nothing
            Else
                Return m_Sale_Dtl_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Same three-branch rule as the other decimal properties, so a stored value is
            ' replaced only by a different non-empty value or by Nothing.
            If Value.HasValue And Not m_Sale_Dtl_ID.HasValue Then
                m_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Sale_Dtl_ID")
            ElseIf m_Sale_Dtl_ID.HasValue And Not Value.HasValue Then
                m_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Sale_Dtl_ID")
            ElseIf Value.HasValue AndAlso m_Sale_Dtl_ID.HasValue AndAlso Not Value.Equals(m_Sale_Dtl_ID) Then
                m_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Sale_Dtl_ID")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Item_ID
    '*****************************************************************
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns the stored item identifier unchanged.
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Setting 42 over Nothing notifies once. Setting 42 again afterwards does nothing
            ' because the values are equal.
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

    '*****************************************************************
    ' Get/set the value of Sku_TX
    '*****************************************************************
    Public Property Sku_TX() As String
        Get
            ' Returns exactly what was stored, which may be Nothing or an empty string.
            Return m_Sku_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string count as the same state. For example, setting "" over
            ' Nothing, or Nothing over "", leaves the field untouched and raises no notification,
            ' so the stored form of emptiness depends on what was there first.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Sku_TX) Then
                m_Sku_TX = Value
                NotifyPropertyChanged("Sku_TX")
            ElseIf Not String.IsNullOrEmpty(m_Sku_TX) And String.IsNullOrEmpty(Value) Then
                m_Sku_TX = Value
                NotifyPropertyChanged("Sku_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Sku_TX) AndAlso Not Value.Equals(m_Sku_TX) Then
                m_Sku_TX = Value
                NotifyPropertyChanged("Sku_TX")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Name_TX
    '*****************************************************************
    Public Property Name_TX() As String
        Get
            ' Returns the stored text without trimming.
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' A whitespace-only string is not empty to IsNullOrEmpty, so setting " " over Nothing
            ' takes this branch and notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Qty_Sold_NR
    '*****************************************************************
    Public Property Qty_Sold_NR() As System.Nullable(Of Decimal)
        Get
            ' Returns Nothing when no quantity has been stored.
            If Not m_Qty_Sold_NR.HasValue Then
                Return Nothing
            Else
                Return m_Qty_Sold_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Negative and fractional quantities are stored as given; for example, -1 over Nothing
            ' notifies with no further check.
            If Value.HasValue And Not m_Qty_Sold_NR.HasValue Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
            ElseIf m_Qty_Sold_NR.HasValue And Not Value.HasValue Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
            ElseIf Value.HasValue AndAlso m_Qty_Sold_NR.HasValue AndAlso Not Value.Equals(m_Qty_Sold_NR) Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Ref_Sale_Dtl_CD
    '*****************************************************************
    Public Property Ref_Sale_Dtl_CD() As String
        Get
            ' Returns the stored code, which may be Nothing or empty.
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(ByVal Value As String)
            ' If the field holds Nothing and "" is assigned, it stays Nothing, and GetDto then
            ' sends Nothing for this column.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) Then
                m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) AndAlso Not Value.Equals(m_Ref_Sale_Dtl_CD) Then
                m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Dept_ID
    '*****************************************************************
    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns the stored department identifier unchanged.
            If Not m_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return m_Dept_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Nothing in this class links this value to Dept_Name_TX; each is set independently.
            If Value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not Value.HasValue Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not Value.Equals(m_Dept_ID) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Category_ID
    '*****************************************************************
    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns the stored category identifier unchanged.
            If Not m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return m_Category_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Like Dept_ID, this value is never checked against Category_Name_TX.
            If Value.HasValue And Not m_Category_ID.HasValue Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not Value.HasValue Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf Value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not Value.Equals(m_Category_ID) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Dol_Sold_NR
    '*****************************************************************
    Public Property Dol_Sold_NR() As System.Nullable(Of Decimal)
        Get
            ' Returns the stored amount unchanged.
            If Not m_Dol_Sold_NR.HasValue Then
                Return Nothing
            Else
                Return m_Dol_Sold_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Same decimal rule, so 19.90 over a stored 19.9 is treated as equal and leaves 19.9
            ' in place.
            If Value.HasValue And Not m_Dol_Sold_NR.HasValue Then
                m_Dol_Sold_NR = Value
                NotifyPropertyChanged("Dol_Sold_NR")
            ElseIf m_Dol_Sold_NR.HasValue And Not Value.HasValue Then
                m_Dol_Sold_NR = Value
                NotifyPropertyChanged("Dol_Sold_NR")
            ElseIf Value.HasValue AndAlso m_Dol_Sold_NR.HasValue AndAlso Not Value.Equals(m_Dol_Sold_NR) Then
                m_Dol_Sold_NR = Value
                NotifyPropertyChanged("Dol_Sold_NR")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of UserName
    '*****************************************************************
    Public Property UserName() As String
        Get
            ' Returns the stored text exactly as set.
            Return m_UserName
        End Get
        Set(ByVal Value As String)
            ' Same empty-equivalence rule as the other strings, so Nothing and "" never replace
            ' each other.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UserName) Then
                m_UserName = Value
                NotifyPropertyChanged("UserName")
            ElseIf Not String.IsNullOrEmpty(m_UserName) And String.IsNullOrEmpty(Value) Then
                m_UserName = Value
                NotifyPropertyChanged("UserName")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UserName) AndAlso Not Value.Equals(m_UserName) Then
                m_UserName = Value
                NotifyPropertyChanged("UserName")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of UserNum
    '*****************************************************************
    Public Property UserNum() As String
        Get
            ' Returns the stored text unchanged; it is a string, not a number.
            Return m_UserNum
        End Get
        Set(ByVal Value As String)
            ' Because this is text, "007" and "7" are different values, and setting one over the
            ' other notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UserNum) Then
                m_UserNum = Value
                NotifyPropertyChanged("UserNum")
            ElseIf Not String.IsNullOrEmpty(m_UserNum) And String.IsNullOrEmpty(Value) Then
                m_UserNum = Value
                NotifyPropertyChanged("UserNum")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UserNum) AndAlso Not Value.Equals(m_UserNum) Then
                m_UserNum = Value
                NotifyPropertyChanged("UserNum")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Cust_ID
    '*****************************************************************
    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns Nothing when no customer identifier was stored.
            If Not m_Cust_ID.HasValue Then
                Return Nothing
            Else
                Return m_Cust_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Cust_ID and CustName are set independently, with no check that they belong together.
            If Value.HasValue And Not m_Cust_ID.HasValue Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf m_Cust_ID.HasValue And Not Value.HasValue Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Value.HasValue AndAlso m_Cust_ID.HasValue AndAlso Not Value.Equals(m_Cust_ID) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of CustName
    '*****************************************************************
    Public Property CustName() As String
        Get
            ' Returns the stored text unchanged.
            Return m_CustName
        End Get
        Set(ByVal Value As String)
            ' Setting a non-empty name over Nothing or "" always notifies, whatever form of
            ' emptiness was stored.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_CustName) Then
                m_CustName = Value
                NotifyPropertyChanged("CustName")
            ElseIf Not String.IsNullOrEmpty(m_CustName) And String.IsNullOrEmpty(Value) Then
                m_CustName = Value
                NotifyPropertyChanged("CustName")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_CustName) AndAlso Not Value.Equals(m_CustName) Then
                m_CustName = Value
                NotifyPropertyChanged("CustName")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Card_No_TX
    '*****************************************************************
    Public Property Card_No_TX() As String
        Get
            ' Returns the stored text unchanged. This class applies no masking or formatting to
            ' it.
            Return m_Card_No_TX
        End Get
        Set(ByVal Value As String)
            ' The value is kept exactly as given, including any spaces or separators, and compared
            ' ordinally.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Card_No_TX) Then
                m_Card_No_TX = Value
                NotifyPropertyChanged("Card_No_TX")
            ElseIf Not String.IsNullOrEmpty(m_Card_No_TX) And String.IsNullOrEmpty(Value) Then
                m_Card_No_TX = Value
                NotifyPropertyChanged("Card_No_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Card_No_TX) AndAlso Not Value.Equals(m_Card_No_TX) Then
                m_Card_No_TX = Value
                NotifyPropertyChanged("Card_No_TX")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Dept_Name_TX
    '*****************************************************************
    Public Property Dept_Name_TX() As String
        Get
            ' Returns the stored text unchanged.
            Return m_Dept_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Follows the shared string rule: fill, clear or change, with Nothing and "" treated
            ' as equal.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_TX) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_TX) AndAlso Not Value.Equals(m_Dept_Name_TX) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Category_Name_TX
    '*****************************************************************
    Public Property Category_Name_TX() As String
        Get
            ' Returns the stored text unchanged.
            Return m_Category_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Assigning the same text twice notifies only on the first assignment.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Category_Name_TX) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Category_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Category_Name_TX) AndAlso Not Value.Equals(m_Category_Name_TX) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Users_UserID
    '*****************************************************************
    Public Property Users_UserID() As System.Nullable(Of Decimal)
        Get
            ' Returns the stored identifier unchanged.
            If Not m_Users_UserID.HasValue Then
                Return Nothing
            Else
                Return m_Users_UserID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' This value and UserNum are separate fields, and the class never checks one against
            ' the other.
            If Value.HasValue And Not m_Users_UserID.HasValue Then
                m_Users_UserID = Value
                NotifyPropertyChanged("Users_UserID")
            ElseIf m_Users_UserID.HasValue And Not Value.HasValue Then
                m_Users_UserID = Value
                NotifyPropertyChanged("Users_UserID")
            ElseIf Value.HasValue AndAlso m_Users_UserID.HasValue AndAlso Not Value.Equals(m_Users_UserID) Then
                m_Users_UserID = Value
                NotifyPropertyChanged("Users_UserID")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Sale_Percent_NR
    '*****************************************************************
    Public Property Sale_Percent_NR() As System.Nullable(Of Decimal)
        Get
            ' Returns the stored value unchanged.
            If Not m_Sale_Percent_NR.HasValue Then
                Return Nothing
            Else
                Return m_Sale_Percent_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' No range check is made, so values below 0 or above 100 are stored as given. The code
            ' does not fix whether the number is a fraction or a whole percent.
            If Value.HasValue And Not m_Sale_Percent_NR.HasValue Then
                m_Sale_Percent_NR = Value
                NotifyPropertyChanged("Sale_Percent_NR")
            ElseIf m_Sale_Percent_NR.HasValue And Not Value.HasValue Then
                m_Sale_Percent_NR = Value
                NotifyPropertyChanged("Sale_Percent_NR")
            ElseIf Value.HasValue AndAlso m_Sale_Percent_NR.HasValue AndAlso Not Value.Equals(m_Sale_Percent_NR) Then
                m_Sale_Percent_NR = Value
                NotifyPropertyChanged("Sale_Percent_NR")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of Store_Name_TX
    '*****************************************************************
    Public Property Store_Name_TX() As String
        Get
            ' Returns the stored text unchanged.
            Return m_Store_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Stored independently of Store_ID, with no consistency check between the two.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Store_Name_TX) Then
                m_Store_Name_TX = Value
                NotifyPropertyChanged("Store_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Store_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Store_Name_TX = Value
                NotifyPropertyChanged("Store_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Store_Name_TX) AndAlso Not Value.Equals(m_Store_Name_TX) Then
                m_Store_Name_TX = Value
                NotifyPropertyChanged("Store_Name_TX")
            End If
        End Set
    End Property

    '*****************************************************************
    ' Get/set the value of AuditType
    '*****************************************************************
    Public Property AuditType() As String
        Get
            ' Returns the stored text unchanged.
            Return m_AuditType
        End Get
        Set(ByVal Value As String)
            ' Any text is accepted; this class does not restrict it to a fixed set of values.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_AuditType) Then
                m_AuditType = Value
                NotifyPropertyChanged("AuditType")
            ElseIf Not String.IsNullOrEmpty(m_AuditType) And String.IsNullOrEmpty(Value) Then
                m_AuditType = Value
                NotifyPropertyChanged("AuditType")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_AuditType) AndAlso Not Value.Equals(m_AuditType) Then
                m_AuditType = Value
                NotifyPropertyChanged("AuditType")
            End If
        End Set
    End Property
#End Region

#Region "Public ReadOnly Properties"

    '****************************************************************
    ' Get the original value of Sale_ID
    '****************************************************************
    Public ReadOnly Property OriginalSale_ID() As System.Nullable(Of Decimal)
        Get
            ' Reads the baseline set by the last AcceptChanges. Edits made since then do not show
            ' here, and CancelEdit does not change it.
            Return m_OrgSale_ID
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Store_ID
    '****************************************************************
    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            ' Stays unset until AcceptChanges runs, for example on an object built with the field
            ' constructor.
            Return m_OrgStore_ID
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Reg_Num_NR
    '****************************************************************
    Public ReadOnly Property OriginalReg_Num_NR() As System.Nullable(Of Decimal)
        Get
            ' Reflects the value at the last AcceptChanges, not the value at BeginEdit.
            Return m_OrgReg_Num_NR
        End Get
    End Property

    '****************************************************************
    ' Get the original value of POS_Sale_NR
    '****************************************************************
    Public ReadOnly Property OriginalPOS_Sale_NR() As System.Nullable(Of Decimal)
        Get
            ' Compare with POS_Sale_NR to tell whether this column changed since the last accept.
            Return m_OrgPOS_Sale_NR
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Sale_DT
    '****************************************************************
    Public ReadOnly Property OriginalSale_DT() As System.Nullable(Of System.DateTime)
        Get
            ' Returns the baseline date, including its Kind as it was when accepted.
            Return m_OrgSale_DT
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Trans_Complete_DT
    '****************************************************************
    Public ReadOnly Property OriginalTrans_Complete_DT() As System.Nullable(Of System.DateTime)
        Get
            ' Unchanged by LoadDataFromDto called with Accept set to False.
            Return m_OrgTrans_Complete_DT
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Total_NR
    '****************************************************************
    Public ReadOnly Property OriginalTotal_NR() As System.Nullable(Of Decimal)
        Get
            ' Returns the baseline amount with the scale it had when accepted.
            Return m_OrgTotal_NR
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Sale_Dtl_ID
    '****************************************************************
    Public ReadOnly Property OriginalSale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns the baseline line identifier.
            Return m_OrgSale_Dtl_ID
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Item_ID
    '****************************************************************
    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns the baseline item identifier.
            Return m_OrgItem_ID
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Sku_TX
    '****************************************************************
    Public ReadOnly Property OriginalSku_TX() As String
        Get
            ' Returns the baseline text, which may be Nothing or "" depending on how the current
            ' value was stored.
            Return m_OrgSku_TX
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Name_TX
    '****************************************************************
    Public ReadOnly Property OriginalName_TX() As String
        Get
            ' Returns the baseline text exactly as it was when accepted.
            Return m_OrgName_TX
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Qty_Sold_NR
    '****************************************************************
    Public ReadOnly Property OriginalQty_Sold_NR() As System.Nullable(Of Decimal)
        Get
            ' Returns the baseline quantity.
            Return m_OrgQty_Sold_NR
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Ref_Sale_Dtl_CD
    '****************************************************************
    Public ReadOnly Property OriginalRef_Sale_Dtl_CD() As String
        Get
            ' Returns the baseline code.
            Return m_OrgRef_Sale_Dtl_CD
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Dept_ID
    '****************************************************************
    Public ReadOnly Property OriginalDept_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns the baseline department identifier.
            Return m_OrgDept_ID
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Category_ID
    '****************************************************************
    Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns the baseline category identifier.
            Return m_OrgCategory_ID
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Dol_Sold_NR
    '****************************************************************
    Public ReadOnly Property OriginalDol_Sold_NR() As System.Nullable(Of Decimal)
        Get
            ' Returns the baseline amount.
            Return m_OrgDol_Sold_NR
        End Get
    End Property

    '****************************************************************
    ' Get the original value of UserName
    '****************************************************************
    Public ReadOnly Property OriginalUserName() As String
        Get
            ' Returns the baseline text.
            Return m_OrgUserName
        End Get
    End Property

    '****************************************************************
    ' Get the original value of UserNum
    '****************************************************************
    Public ReadOnly Property OriginalUserNum() As String
        Get
            ' Returns the baseline text.
            Return m_OrgUserNum
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Cust_ID
    '****************************************************************
    Public ReadOnly Property OriginalCust_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns the baseline customer identifier.
            Return m_OrgCust_ID
        End Get
    End Property

    '****************************************************************
    ' Get the original value of CustName
    '****************************************************************
    Public ReadOnly Property OriginalCustName() As String
        Get
            ' Returns the baseline text.
            Return m_OrgCustName
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Card_No_TX
    '****************************************************************
    Public ReadOnly Property OriginalCard_No_TX() As String
        Get
            ' Returns the baseline text exactly as stored.
            Return m_OrgCard_No_TX
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Dept_Name_TX
    '****************************************************************
    Public ReadOnly Property OriginalDept_Name_TX() As String
        Get
            ' Returns the baseline text.
            Return m_OrgDept_Name_TX
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Category_Name_TX
    '****************************************************************
    Public ReadOnly Property OriginalCategory_Name_TX() As String
        Get
            ' Returns the baseline text.
            Return m_OrgCategory_Name_TX
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Users_UserID
    '****************************************************************
    Public ReadOnly Property OriginalUsers_UserID() As System.Nullable(Of Decimal)
        Get
            ' Returns the baseline identifier.
            Return m_OrgUsers_UserID
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Sale_Percent_NR
    '****************************************************************
    Public ReadOnly Property OriginalSale_Percent_NR() As System.Nullable(Of Decimal)
        Get
            ' Returns the baseline value.
            Return m_OrgSale_Percent_NR
        End Get
    End Property

    '****************************************************************
    ' Get the original value of Store_Name_TX
    '****************************************************************
    Public ReadOnly Property OriginalStore_Name_TX() As String
        Get
            ' Returns the baseline text.
            Return m_OrgStore_Name_TX
        End Get
    End Property

    '****************************************************************
    ' Get the original value of AuditType
    '****************************************************************
    Public ReadOnly Property OriginalAuditType() As String
        Get
            ' Returns the baseline text.
            Return m_OrgAuditType
        End Get
    End Property

    '*****************************************************************
    ' Return the primary key object
    '*****************************************************************
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Every instance answers Nothing, so code that locates objects by PkId cannot tell two
            ' of these apart.
            Return Nothing
        End Get
    End Property

#End Region

#Region " Dto Conversion Routines "

    '**************************************************************************
    ' REQR-503
    ' Method: LoadDataFromDto()
    ' Description: Load field values from summary dto
    '
    '**************************************************************************
    Public Sub LoadDataFromDto(ByVal dto As dtoV_AuditLargeDiscountReport)
        ' Defaults to accepting the loaded values, so the Original properties match the dto once
        ' the load finishes.
        LoadDataFromDto(dto, True)
    End Sub

    '**************************************************************************
    ' REQR-503
    ' Method: LoadDataFromDto()
    ' Description: Load field values from summary dto. If Accept is true
    '   then once dto is loaded object state is not changed from unmodified.
    '   if false object changes properties of IsInserted, etc.
    '**************************************************************************
    Public Sub LoadDataFromDto(ByVal dto As dtoV_AuditLargeDiscountReport, ByVal Accept As Boolean)
        ' All property assignments sit between StartDataLoad and EndDataLoad. Code that sets
        ' properties during a load should stay inside this pair.
        MyBase.StartDataLoad()

        ' The dto is read on the next line, so it must not be Nothing. The reference is kept in
        ' m_Dto until GetDto replaces it.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' The deleted flag is taken from the dto before any column value is loaded.
        Me.IsDeleted = dto.IsDeleted
        ' Values go through the setters, so their equality rules apply. Reloading an identical dto
        ' triggers no notification, and a dto that supplies "" for a string the object holds as
        ' Nothing leaves Nothing in place.
        Sale_ID = dto.Sale_ID
        Store_ID = dto.Store_ID
        Reg_Num_NR = dto.Reg_Num_NR
        POS_Sale_NR = dto.POS_Sale_NR
        Sale_DT = dto.Sale_DT
        Trans_Complete_DT = dto.Trans_Complete_DT
        Total_NR = dto.Total_NR
        Sale_Dtl_ID = dto.Sale_Dtl_ID
        Item_ID = dto.Item_ID
        Sku_TX = dto.Sku_TX
        Name_TX = dto.Name_TX
        Qty_Sold_NR = dto.Qty_Sold_NR
        Ref_Sale_Dtl_CD = dto.Ref_Sale_Dtl_CD
        Dept_ID = dto.Dept_ID
        Category_ID = dto.Category_ID
        Dol_Sold_NR = dto.Dol_Sold_NR
        UserName = dto.UserName
        UserNum = dto.UserNum
        Cust_ID = dto.Cust_ID
        CustName = dto.CustName
        Card_No_TX = dto.Card_No_TX
        Dept_Name_TX = dto.Dept_Name_TX
        Category_Name_TX = dto.Category_Name_TX
        Users_UserID = dto.Users_UserID
        Sale_Percent_NR = dto.Sale_Percent_NR
        Store_Name_TX = dto.Store_Name_TX
        AuditType = dto.AuditType

        ' Ends the load before AcceptChanges, so accepting happens outside the loading state.
        MyBase.EndDataLoad()

        ' With Accept set to False, the baseline keeps its earlier values. For example, if
        ' OriginalTotal_NR was 10 and the dto carries 12, Total_NR reads 12 while OriginalTotal_NR
        ' still reads 10.
        If Accept Then
            AcceptChanges()
        End If

        ' Runs after the optional accept, on both the True and False paths.
        LoadDataInChildDtos()
    End Sub

    '**************************************************************************
    ' REQR-503
    ' Method: GetDto()
    ' Description: Get current object state as a data transfer object
    '**************************************************************************
    Public Function GetDto() As dtoV_AuditLargeDiscountReport
        ' A new dto is built on each call, so a dto returned earlier is not affected by later
        ' changes or calls.
        m_Dto = New dtoV_AuditLargeDiscountReport
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted

        ' Inserted takes precedence. An object that is both inserted and changed yields a dto with
        ' IsInserted True, and HasChanges is left at the dto's own default. IsDeleted was copied
        ' above, independently of both.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' Values are read through the getters, so Nothing versus "" is passed on exactly as
        ' stored.
        m_Dto.Sale_ID = Me.Sale_ID
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Reg_Num_NR = Me.Reg_Num_NR
        m_Dto.POS_Sale_NR = Me.POS_Sale_NR
        m_Dto.Sale_DT = Me.Sale_DT
        m_Dto.Trans_Complete_DT = Me.Trans_Complete_DT
        m_Dto.Total_NR = Me.Total_NR
        m_Dto.Sale_Dtl_ID = Me.Sale_Dtl_ID
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Sku_TX = Me.Sku_TX
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Qty_Sold_NR = Me.Qty_Sold_NR
        m_Dto.Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Dol_Sold_NR = Me.Dol_Sold_NR
        m_Dto.UserName = Me.UserName
        m_Dto.UserNum = Me.UserNum
        m_Dto.Cust_ID = Me.Cust_ID
        m_Dto.CustName = Me.CustName
        m_Dto.Card_No_TX = Me.Card_No_TX
        m_Dto.Dept_Name_TX = Me.Dept_Name_TX
        m_Dto.Category_Name_TX = Me.Category_Name_TX
        m_Dto.Users_UserID = Me.Users_UserID
        m_Dto.Sale_Percent_NR = Me.Sale_Percent_NR
        m_Dto.Store_Name_TX = Me.Store_Name_TX
        m_Dto.AuditType = Me.AuditType

        ' Called only after m_Dto has been replaced and filled, so the field values are already in
        ' place when it runs.
        GetChildDtos()

        ' Returns the same instance now held in m_Dto.
        Return m_Dto
    End Function

    '**************************************************************************
    ' REQR-503
    ' Method: GetClone()
    ' Description: Get a copy of this object with a new GUID
    '**************************************************************************
    Public Function GetClone() As V_AuditLargeDiscountReport

        ' The parameterless constructor runs LoadNew, so the clone starts as a fresh object rather
        ' than a copy of this one's state flags.
        Dim clone As New V_AuditLargeDiscountReport

        ' A new Guid keeps the clone's DtoGUID distinct from the source's.
        clone.DtoGUID = System.Guid.NewGuid
        ' Values are copied through the setters, so the clone raises its own notifications.
        ' IsDeleted, ParentList, the Original baseline and any edit snapshot are not copied. Where
        ' the source holds "" and the clone's field is Nothing, the clone keeps Nothing.
        clone.Sale_ID = Me.Sale_ID
        clone.Store_ID = Me.Store_ID
        clone.Reg_Num_NR = Me.Reg_Num_NR
        clone.POS_Sale_NR = Me.POS_Sale_NR
        clone.Sale_DT = Me.Sale_DT
        clone.Trans_Complete_DT = Me.Trans_Complete_DT
        clone.Total_NR = Me.Total_NR
        clone.Sale_Dtl_ID = Me.Sale_Dtl_ID
        clone.Item_ID = Me.Item_ID
        clone.Sku_TX = Me.Sku_TX
        clone.Name_TX = Me.Name_TX
        clone.Qty_Sold_NR = Me.Qty_Sold_NR
        clone.Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD
        clone.Dept_ID = Me.Dept_ID
        clone.Category_ID = Me.Category_ID
        clone.Dol_Sold_NR = Me.Dol_Sold_NR
        clone.UserName = Me.UserName
        clone.UserNum = Me.UserNum
        clone.Cust_ID = Me.Cust_ID
        clone.CustName = Me.CustName
        clone.Card_No_TX = Me.Card_No_TX
        clone.Dept_Name_TX = Me.Dept_Name_TX
        clone.Category_Name_TX = Me.Category_Name_TX
        clone.Users_UserID = Me.Users_UserID
        clone.Sale_Percent_NR = Me.Sale_Percent_NR
        clone.Store_Name_TX = Me.Store_Name_TX
        clone.AuditType = Me.AuditType


        ' The clone is not added to ParentList or to any collection.
        Return clone
    End Function
#End Region

End Class
