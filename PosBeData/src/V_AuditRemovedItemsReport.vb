' Holds one removed-item audit report row as nineteen nullable fields, each kept in three copies:
' the current value, an edit snapshot (m_Old*) and an accepted snapshot (m_Org*). BeginEdit copies
' current values into the edit snapshot once per edit, CancelEdit copies them back and pulls a new
' row out of its parent collection, and AcceptChanges copies current values into the accepted
' snapshot before handing on to the base class. Every setter stores a value and raises
' NotifyPropertyChanged only when it really differs, and the Original properties read the accepted
' snapshot.
Imports GalriVik
Imports PosCommon

Partial Public Class V_AuditRemovedItemsReport
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity carried with the object through transfer-object copies; LoadDataFromDto takes it
    ''' from the transfer object and GetClone gives each clone a new one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The transfer object last loaded by LoadDataFromDto or built by GetDto; every GetDto call
    ''' replaces it with a new instance.
    ''' </summary>
    Private m_Dto As dtoV_AuditRemovedItemsReport
    ''' <summary>
    ''' Current values, read and written by the public properties. All are nullable types or
    ''' strings, so any column may be absent.
    ''' </summary>
    Private m_Item_ID As Decimal?
    Private m_Sale_ID As Decimal?
    Private m_Sku_TX As String
    Private m_Reg_Num_NR As Decimal?
    Private m_POS_Sale_NR As Decimal?
    Private m_Name_TX As String
    Private m_Desc_TX As String
    Private m_Unit_Price_NR As Decimal?
    Private m_Trans_DT As DateTime?
    Private m_User_ID As Decimal?
    Private m_Users_UserID As Decimal?
    Private m_username As String
    Private m_Cust_ID As Decimal?
    Private m_Customer_Name_TX As String
    Private m_Qty_Sold_NR As Decimal?
    Private m_AuditType As String
    Private m_Category_Name_TX As String
    Private m_Dept_Name_TX As String
    Private m_Trans_Complete_DT As DateTime?

    ''' <summary>
    ''' Edit snapshot, filled by BeginEdit and read back only by CancelEdit. Outside an edit it may
    ''' still hold values from an earlier one.
    ''' </summary>
    Private m_OldItem_ID As Decimal?
    Private m_OldSale_ID As Decimal?
    Private m_OldSku_TX As String
    Private m_OldReg_Num_NR As Decimal?
    Private m_OldPOS_Sale_NR As Decimal?
    Private m_OldName_TX As String
    Private m_OldDesc_TX As String
    Private m_OldUnit_Price_NR As Decimal?
    Private m_OldTrans_DT As DateTime?
    Private m_OldUser_ID As Decimal?
    Private m_OldUsers_UserID As Decimal?
    Private m_Oldusername As String
    Private m_OldCust_ID As Decimal?
    Private m_OldCustomer_Name_TX As String
    Private m_OldQty_Sold_NR As Decimal?
    Private m_OldAuditType As String
    Private m_OldCategory_Name_TX As String
    Private m_OldDept_Name_TX As String
    Private m_OldTrans_Complete_DT As DateTime?

    ''' <summary>
    ''' Accepted snapshot, filled by AcceptChanges and exposed through the Original properties. It
    ''' stays Nothing until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgItem_ID As Decimal?
    Private m_OrgSale_ID As Decimal?
    Private m_OrgSku_TX As String
    Private m_OrgReg_Num_NR As Decimal?
    Private m_OrgPOS_Sale_NR As Decimal?
    Private m_OrgName_TX As String
    Private m_OrgDesc_TX As String
    Private m_OrgUnit_Price_NR As Decimal?
    Private m_OrgTrans_DT As DateTime?
    Private m_OrgUser_ID As Decimal?
    Private m_OrgUsers_UserID As Decimal?
    Private m_Orgusername As String
    Private m_OrgCust_ID As Decimal?
    Private m_OrgCustomer_Name_TX As String
    Private m_OrgQty_Sold_NR As Decimal?
    Private m_OrgAuditType As String
    Private m_OrgCategory_Name_TX As String
    Private m_OrgDept_Name_TX As String
    Private m_OrgTrans_Complete_DT As DateTime?

    ''' <summary>
    ''' Friend, so the owning collection can set it without the property. CancelEdit uses it to
    ''' remove a new row; Nothing means the row is in no collection.
    ''' </summary>
    Friend m_ParentList As V_AuditRemovedItemsReportCollection

    ''' <summary>
    ''' LoadNew runs only from this constructor; the constructor that takes values does not call it.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the backing fields directly, so no NotifyPropertyChanged fires and neither snapshot
    ''' is filled. Call AcceptChanges afterwards if the Original properties should return these
    ''' values. Unlike the empty constructor it skips LoadNew and does not set DtoGUID.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Decimal?, ByVal nSale_ID As Decimal?, ByVal nSku_TX As String, ByVal nReg_Num_NR As Decimal?, ByVal nPOS_Sale_NR As Decimal?, ByVal nName_TX As String, ByVal nDesc_TX As String, ByVal nUnit_Price_NR As Decimal?, ByVal nTrans_DT As DateTime?, ByVal nUser_ID As Decimal?, ByVal nUsers_UserID As Decimal?, ByVal nusername As String, ByVal nCust_ID As Decimal?, ByVal nCustomer_Name_TX As String, ByVal nQty_Sold_NR As Decimal?, ByVal nAuditType As String, ByVal nCategory_Name_TX As String, ByVal nDept_Name_TX As String, ByVal nTrans_Complete_DT As DateTime?)
        m_Item_ID = nItem_ID
        m_Sale_ID = nSale_ID
        m_Sku_TX = nSku_TX
        m_Reg_Num_NR = nReg_Num_NR
        m_POS_Sale_NR = nPOS_Sale_NR
        m_Name_TX = nName_TX
        m_Desc_TX = nDesc_TX
        m_Unit_Price_NR = nUnit_Price_NR
        m_Trans_DT = nTrans_DT
        m_User_ID = nUser_ID
        m_Users_UserID = nUsers_UserID
        m_username = nusername
        m_Cust_ID = nCust_ID
        m_Customer_Name_TX = nCustomer_Name_TX
        m_Qty_Sold_NR = nQty_Sold_NR
        m_AuditType = nAuditType
        m_Category_Name_TX = nCategory_Name_TX
        m_Dept_Name_TX = nDept_Name_TX
        m_Trans_Complete_DT = nTrans_Complete_DT
    End Sub

    ''' <summary>
    ''' Setting it only stores the reference; it does not add the row to that collection or remove
    ''' it from a previous one.
    ''' </summary>
    Public Property ParentList() As V_AuditRemovedItemsReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_AuditRemovedItemsReportCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' The snapshot is copied before the base call, so once this returns every Original property
    ''' matches its current value; e.g. Sku_TX "A" gives OriginalSku_TX "A".
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgSale_ID = m_Sale_ID
        m_OrgSku_TX = m_Sku_TX
        m_OrgReg_Num_NR = m_Reg_Num_NR
        m_OrgPOS_Sale_NR = m_POS_Sale_NR
        m_OrgName_TX = m_Name_TX
        m_OrgDesc_TX = m_Desc_TX
        m_OrgUnit_Price_NR = m_Unit_Price_NR
        m_OrgTrans_DT = m_Trans_DT
        m_OrgUser_ID = m_User_ID
        m_OrgUsers_UserID = m_Users_UserID
        m_Orgusername = m_username
        m_OrgCust_ID = m_Cust_ID
        m_OrgCustomer_Name_TX = m_Customer_Name_TX
        m_OrgQty_Sold_NR = m_Qty_Sold_NR
        m_OrgAuditType = m_AuditType
        m_OrgCategory_Name_TX = m_Category_Name_TX
        m_OrgDept_Name_TX = m_Dept_Name_TX
        m_OrgTrans_Complete_DT = m_Trans_Complete_DT
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit takes the snapshot. Example: Sku_TX is "A",
        ' BeginEdit, set "B", BeginEdit again, then CancelEdit gives back "A", not "B".
        If (Not m_Editing) Then
            m_OldItem_ID = m_Item_ID
            m_OldSale_ID = m_Sale_ID
            m_OldSku_TX = m_Sku_TX
            m_OldReg_Num_NR = m_Reg_Num_NR
            m_OldPOS_Sale_NR = m_POS_Sale_NR
            m_OldName_TX = m_Name_TX
            m_OldDesc_TX = m_Desc_TX
            m_OldUnit_Price_NR = m_Unit_Price_NR
            m_OldTrans_DT = m_Trans_DT
            m_OldUser_ID = m_User_ID
            m_OldUsers_UserID = m_Users_UserID
            m_Oldusername = m_username
            m_OldCust_ID = m_Cust_ID
            m_OldCustomer_Name_TX = m_Customer_Name_TX
            m_OldQty_Sold_NR = m_Qty_Sold_NR
            m_OldAuditType = m_AuditType
            m_OldCategory_Name_TX = m_Category_Name_TX
            m_OldDept_Name_TX = m_Dept_Name_TX
            m_OldTrans_Complete_DT = m_Trans_Complete_DT
        End If
        ' Set on every call, so a repeated BeginEdit keeps the same edit open.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores into the backing fields, not through the setters, so no NotifyPropertyChanged fires
    ''' for reverted values and listeners are not told of the rollback.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without an open edit the Old fields may be stale from an earlier edit, so they are
        ' restored only while editing.
        If (m_Editing) Then
            m_Item_ID = m_OldItem_ID
            m_Sale_ID = m_OldSale_ID
            m_Sku_TX = m_OldSku_TX
            m_Reg_Num_NR = m_OldReg_Num_NR
            m_POS_Sale_NR = m_OldPOS_Sale_NR
            m_Name_TX = m_OldName_TX
            m_Desc_TX = m_OldDesc_TX
            m_Unit_Price_NR = m_OldUnit_Price_NR
            m_Trans_DT = m_OldTrans_DT
            m_User_ID = m_OldUser_ID
            m_Users_UserID = m_OldUsers_UserID
            m_username = m_Oldusername
            m_Cust_ID = m_OldCust_ID
            m_Customer_Name_TX = m_OldCustomer_Name_TX
            m_Qty_Sold_NR = m_OldQty_Sold_NR
            m_AuditType = m_OldAuditType
            m_Category_Name_TX = m_OldCategory_Name_TX
            m_Dept_Name_TX = m_OldDept_Name_TX
            m_Trans_Complete_DT = m_OldTrans_Complete_DT
        End If

        ' Runs whether or not an edit was open: a row flagged as new leaves its parent collection
        ' on any CancelEdit.
        If (m_NewObject) Then
            If (Not m_ParentList Is Nothing) Then
                m_ParentList.Remove(Me)
            End If
        End If

        ' Closes the edit so that the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Plain store with no change check and no notification, unlike the data properties.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Public Property Item_ID() As Decimal?
        Get
            ' Returns Nothing or a nullable holding the same value, which gives the same result as
            ' returning the field.
            If (Not m_Item_ID.HasValue) Then
                Return Nothing
            Else
                Return New Decimal?(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Three cases store and notify: absent to present, present to absent, or two different
            ' values. Example: Nothing to 5 takes the first branch, 5 to Nothing the second, 5 to
            ' 6 the third, while 5 to 5 or Nothing to Nothing takes none and stays silent. And
            ' evaluates both sides here, which cannot fail because HasValue never throws.
            If (Value.HasValue And Not m_Item_ID.HasValue) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID.HasValue And Not Value.HasValue) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID)) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    ''' <summary>
    ''' Same change test as Item_ID, including the decimal scale rule.
    ''' </summary>
    Public Property Sale_ID() As Decimal?
        Get
            If (Not m_Sale_ID.HasValue) Then
                Return Nothing
            Else
                Return New Decimal?(m_Sale_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Sale_ID.HasValue) Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf (m_Sale_ID.HasValue And Not Value.HasValue) Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf (Value.HasValue AndAlso m_Sale_ID.HasValue AndAlso Not Value.Equals(m_Sale_ID)) Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    ''' <summary>
    ''' String properties differ from the nullable ones: Nothing and "" count as the same empty
    ''' state.
    ''' </summary>
    Public Property Sku_TX() As String
        Get
            Return m_Sku_TX
        End Get
        Set(ByVal Value As String)
            ' Because IsNullOrEmpty treats both as empty, replacing Nothing with "" or "" with
            ' Nothing takes no branch, and the field keeps whichever of the two it held.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Sku_TX)) Then
                m_Sku_TX = Value
                NotifyPropertyChanged("Sku_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Sku_TX) And String.IsNullOrEmpty(Value)) Then
                m_Sku_TX = Value
                NotifyPropertyChanged("Sku_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Sku_TX) AndAlso Not Value.Equals(m_Sku_TX)) Then
                m_Sku_TX = Value
                NotifyPropertyChanged("Sku_TX")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Item_ID.
    ''' </summary>
    Public Property Reg_Num_NR() As Decimal?
        Get
            If (Not m_Reg_Num_NR.HasValue) Then
                Return Nothing
            Else
                Return New Decimal?(m_Reg_Num_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Reg_Num_NR.HasValue) Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf (m_Reg_Num_NR.HasValue And Not Value.HasValue) Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf (Value.HasValue AndAlso m_Reg_Num_NR.HasValue AndAlso Not Value.Equals(m_Reg_Num_NR)) Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Item_ID.
    ''' </summary>
    Public Property POS_Sale_NR() As Decimal?
        Get
            If (Not m_POS_Sale_NR.HasValue) Then
                Return Nothing
            Else
                Return New Decimal?(m_POS_Sale_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_POS_Sale_NR.HasValue) Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf (m_POS_Sale_NR.HasValue And Not Value.HasValue) Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf (Value.HasValue AndAlso m_POS_Sale_NR.HasValue AndAlso Not Value.Equals(m_POS_Sale_NR)) Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    ''' <summary>
    ''' Same empty-string and case rules as Sku_TX.
    ''' </summary>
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
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    ''' <summary>
    ''' Same empty-string and case rules as Sku_TX.
    ''' </summary>
    Public Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Desc_TX)) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(Value)) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX) AndAlso Not Value.Equals(m_Desc_TX)) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    Public Property Unit_Price_NR() As Decimal?
        Get
            If (Not m_Unit_Price_NR.HasValue) Then
                Return Nothing
            Else
                Return New Decimal?(m_Unit_Price_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' As with Item_ID, setting 2.5 over a stored 2.50 is equal by value, so the field
            ' keeps 2.50 and nothing fires.
            If (Value.HasValue And Not m_Unit_Price_NR.HasValue) Then
                m_Unit_Price_NR = Value
                NotifyPropertyChanged("Unit_Price_NR")
            ElseIf (m_Unit_Price_NR.HasValue And Not Value.HasValue) Then
                m_Unit_Price_NR = Value
                NotifyPropertyChanged("Unit_Price_NR")
            ElseIf (Value.HasValue AndAlso m_Unit_Price_NR.HasValue AndAlso Not Value.Equals(m_Unit_Price_NR)) Then
                m_Unit_Price_NR = Value
                NotifyPropertyChanged("Unit_Price_NR")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    ''' <summary>
    ''' Date properties use the same three-case change test as the decimal ones.
    ''' </summary>
    Public Property Trans_DT() As DateTime?
        Get
            If (Not m_Trans_DT.HasValue) Then
                Return Nothing
            Else
                Return New DateTime?(m_Trans_DT.Value)
            End If
        End Get
        Set(ByVal Value As DateTime?)
            If (Value.HasValue And Not m_Trans_DT.HasValue) Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf (m_Trans_DT.HasValue And Not Value.HasValue) Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf (Value.HasValue AndAlso m_Trans_DT.HasValue AndAlso Not Value.Equals(m_Trans_DT)) Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Item_ID.
    ''' </summary>
    Public Property User_ID() As Decimal?
        Get
            If (Not m_User_ID.HasValue) Then
                Return Nothing
            Else
                Return New Decimal?(m_User_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_User_ID.HasValue) Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            ElseIf (m_User_ID.HasValue And Not Value.HasValue) Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            ElseIf (Value.HasValue AndAlso m_User_ID.HasValue AndAlso Not Value.Equals(m_User_ID)) Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Item_ID.
    ''' </summary>
    Public Property Users_UserID() As Decimal?
        Get
            If (Not m_Users_UserID.HasValue) Then
                Return Nothing
            Else
                Return New Decimal?(m_Users_UserID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Users_UserID.HasValue) Then
                m_Users_UserID = Value
                NotifyPropertyChanged("Users_UserID")
            ElseIf (m_Users_UserID.HasValue And Not Value.HasValue) Then
                m_Users_UserID = Value
                NotifyPropertyChanged("Users_UserID")
            ElseIf (Value.HasValue AndAlso m_Users_UserID.HasValue AndAlso Not Value.Equals(m_Users_UserID)) Then
                m_Users_UserID = Value
                NotifyPropertyChanged("Users_UserID")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    ''' <summary>
    ''' Same empty-string rule as Sku_TX; a change in letter case alone still notifies.
    ''' </summary>
    Public Property username() As String
        Get
            Return m_username
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_username)) Then
                m_username = Value
                NotifyPropertyChanged("username")
            ElseIf (Not String.IsNullOrEmpty(m_username) And String.IsNullOrEmpty(Value)) Then
                m_username = Value
                NotifyPropertyChanged("username")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_username) AndAlso Not Value.Equals(m_username)) Then
                m_username = Value
                NotifyPropertyChanged("username")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Item_ID.
    ''' </summary>
    Public Property Cust_ID() As Decimal?
        Get
            If (Not m_Cust_ID.HasValue) Then
                Return Nothing
            Else
                Return New Decimal?(m_Cust_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Cust_ID.HasValue) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf (m_Cust_ID.HasValue And Not Value.HasValue) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf (Value.HasValue AndAlso m_Cust_ID.HasValue AndAlso Not Value.Equals(m_Cust_ID)) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    ''' <summary>
    ''' Same empty-string and case rules as Sku_TX.
    ''' </summary>
    Public Property Customer_Name_TX() As String
        Get
            Return m_Customer_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Customer_Name_TX)) Then
                m_Customer_Name_TX = Value
                NotifyPropertyChanged("Customer_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Customer_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Customer_Name_TX = Value
                NotifyPropertyChanged("Customer_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Customer_Name_TX) AndAlso Not Value.Equals(m_Customer_Name_TX)) Then
                m_Customer_Name_TX = Value
                NotifyPropertyChanged("Customer_Name_TX")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    Public Property Qty_Sold_NR() As Decimal?
        Get
            If (Not m_Qty_Sold_NR.HasValue) Then
                Return Nothing
            Else
                Return New Decimal?(m_Qty_Sold_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' As with Item_ID, a quantity of 1 set over a stored 1.0 is the same value, so the
            ' field keeps 1.0 and nothing fires.
            If (Value.HasValue And Not m_Qty_Sold_NR.HasValue) Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
            ElseIf (m_Qty_Sold_NR.HasValue And Not Value.HasValue) Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
            ElseIf (Value.HasValue AndAlso m_Qty_Sold_NR.HasValue AndAlso Not Value.Equals(m_Qty_Sold_NR)) Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    ''' <summary>
    ''' Same empty-string and case rules as Sku_TX; "" and Nothing are never told apart.
    ''' </summary>
    Public Property AuditType() As String
        Get
            Return m_AuditType
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_AuditType)) Then
                m_AuditType = Value
                NotifyPropertyChanged("AuditType")
            ElseIf (Not String.IsNullOrEmpty(m_AuditType) And String.IsNullOrEmpty(Value)) Then
                m_AuditType = Value
                NotifyPropertyChanged("AuditType")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_AuditType) AndAlso Not Value.Equals(m_AuditType)) Then
                m_AuditType = Value
                NotifyPropertyChanged("AuditType")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    ''' <summary>
    ''' Same empty-string and case rules as Sku_TX.
    ''' </summary>
    Public Property Category_Name_TX() As String
        Get
            Return m_Category_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Category_Name_TX)) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Category_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Category_Name_TX) AndAlso Not Value.Equals(m_Category_Name_TX)) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    ''' <summary>
    ''' Same empty-string and case rules as Sku_TX.
    ''' </summary>
    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_TX)) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_TX) AndAlso Not Value.Equals(m_Dept_Name_TX)) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    Public Property Trans_Complete_DT() As DateTime?
        Get
            If (Not m_Trans_Complete_DT.HasValue) Then
                Return Nothing
            Else
                Return New DateTime?(m_Trans_Complete_DT.Value)
            End If
        End Get
        Set(ByVal Value As DateTime?)
            ' Same three-case test and tick-only comparison as Trans_DT.
            If (Value.HasValue And Not m_Trans_Complete_DT.HasValue) Then
                m_Trans_Complete_DT = Value
                NotifyPropertyChanged("Trans_Complete_DT")
            ElseIf (m_Trans_Complete_DT.HasValue And Not Value.HasValue) Then
                m_Trans_Complete_DT = Value
                NotifyPropertyChanged("Trans_Complete_DT")
            ElseIf (Value.HasValue AndAlso m_Trans_Complete_DT.HasValue AndAlso Not Value.Equals(m_Trans_Complete_DT)) Then
                m_Trans_Complete_DT = Value
                NotifyPropertyChanged("Trans_Complete_DT")
            End If ' Do Nothing - No need to update anything
        End Set
    End Property

    ''' <summary>
    ''' The Original properties return the accepted snapshot as stored: Nothing before the first
    ''' AcceptChanges, and edits made since the last AcceptChanges do not show here. Comparing e.g.
    ''' Item_ID with OriginalItem_ID shows whether a field has moved since then.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSale_ID() As Decimal?
        Get
            Return m_OrgSale_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSku_TX() As String
        Get
            Return m_OrgSku_TX
        End Get
    End Property

    Public ReadOnly Property OriginalReg_Num_NR() As Decimal?
        Get
            Return m_OrgReg_Num_NR
        End Get
    End Property

    Public ReadOnly Property OriginalPOS_Sale_NR() As Decimal?
        Get
            Return m_OrgPOS_Sale_NR
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDesc_TX() As String
        Get
            Return m_OrgDesc_TX
        End Get
    End Property

    Public ReadOnly Property OriginalUnit_Price_NR() As Decimal?
        Get
            Return m_OrgUnit_Price_NR
        End Get
    End Property

    Public ReadOnly Property OriginalTrans_DT() As DateTime?
        Get
            Return m_OrgTrans_DT
        End Get
    End Property

    Public ReadOnly Property OriginalUser_ID() As Decimal?
        Get
            Return m_OrgUser_ID
        End Get
    End Property

    Public ReadOnly Property OriginalUsers_UserID() As Decimal?
        Get
            Return m_OrgUsers_UserID
        End Get
    End Property

    ''' <summary>
    ''' Follows the lower-case field name, like the username property.
    ''' </summary>
    Public ReadOnly Property Originalusername() As String
        Get
            Return m_Orgusername
        End Get
    End Property

    Public ReadOnly Property OriginalCust_ID() As Decimal?
        Get
            Return m_OrgCust_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCustomer_Name_TX() As String
        Get
            Return m_OrgCustomer_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalQty_Sold_NR() As Decimal?
        Get
            Return m_OrgQty_Sold_NR
        End Get
    End Property

    Public ReadOnly Property OriginalAuditType() As String
        Get
            Return m_OrgAuditType
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_Name_TX() As String
        Get
            Return m_OrgCategory_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDept_Name_TX() As String
        Get
            Return m_OrgDept_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Last of the Original properties; like the others it has no setter and changes only through
    ''' AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalTrans_Complete_DT() As DateTime?
        Get
            Return m_OrgTrans_Complete_DT
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing for every row, so anything keyed on PkId cannot tell two rows of this report
    ''' apart.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

End Class
