' Holds one row of the price-override audit report as a bindable object with three copies of its
' nineteen data fields: the live values, an edit snapshot and an accepted snapshot. Values come in
' either from a DTO through LoadDataFromDto or from the field-by-field constructor.
' LoadDataFromDto sends them through the property setters and, by default, then accepts them. The
' constructor writes the live fields directly. BeginEdit copies the live values into the edit
' snapshot and CancelEdit copies them back, while AcceptChanges copies them into the accepted
' snapshot that the Original properties expose. GetDto copies the live values into a fresh DTO
' that carries an inserted or changed flag, and GetClone copies them into a new object with its
' own GUID.
Imports GalriVik
Imports PosCommon

''' <summary>
''' Contains the business logic (data and behavior) for V_AuditPriceOverridesReport.
''' </summary>
Public Class V_AuditPriceOverridesReport
    Inherits BaseBizDataObject

#Region " Private Fields "
    ''' <summary>
    ''' Identity carried to and from the DTO. It is outside both snapshots, so CancelEdit leaves it
    ''' untouched and GetClone gives the copy a new GUID instead.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Refers to the last DTO passed to LoadDataFromDto or built by GetDto. GetDto replaces it with
    ''' a new DTO on every call.
    ''' </summary>
    Private m_Dto As dtoV_AuditPriceOverridesReport
    ''' <summary>
    ''' Live values. The public properties read and write these, and every copy routine below copies
    ''' from or into them.
    ''' </summary>
    Private m_Item_ID As Decimal?
    Private m_Name_TX As String
    Private m_Sku_TX As String
    Private m_Sale_ID As Decimal?
    Private m_POS_Sale_NR As Decimal?
    Private m_Reg_Num_NR As Decimal?
    Private m_Desc_TX As String
    Private m_Unit_Name_TX As String
    Private m_Size_TX As String
    Private m_Unit_Price_NR As Decimal?
    Private m_Old_Price_NR As Decimal?
    Private m_User_ID As Decimal?
    Private m_Users_UserID As Decimal?
    Private m_username As String
    Private m_Sale_DT As DateTime?
    Private m_Dept_Name_TX As String
    Private m_Category_Name_TX As String
    Private m_AuditType As String
    Private m_Trans_Complete_DT As DateTime?
    ''' <summary>
    ''' Edit snapshot. BeginEdit fills it and CancelEdit restores from it, and it holds the values
    ''' as they were at the first BeginEdit of the current edit.
    ''' </summary>
    Private m_OldItem_ID As Decimal?
    Private m_OldName_TX As String
    Private m_OldSku_TX As String
    Private m_OldSale_ID As Decimal?
    Private m_OldPOS_Sale_NR As Decimal?
    Private m_OldReg_Num_NR As Decimal?
    Private m_OldDesc_TX As String
    Private m_OldUnit_Name_TX As String
    Private m_OldSize_TX As String
    Private m_OldUnit_Price_NR As Decimal?
    ''' <summary>
    ''' Edit-snapshot copy of m_Old_Price_NR, named with the same Old prefix as its neighbours.
    ''' </summary>
    Private m_OldOld_Price_NR As Decimal?
    Private m_OldUser_ID As Decimal?
    Private m_OldUsers_UserID As Decimal?
    Private m_Oldusername As String
    Private m_OldSale_DT As DateTime?
    Private m_OldDept_Name_TX As String
    Private m_OldCategory_Name_TX As String
    Private m_OldAuditType As String
    Private m_OldTrans_Complete_DT As DateTime?
    ''' <summary>
    ''' Accepted snapshot. Only AcceptChanges fills it, and the Original properties expose it
    ''' read-only. Until AcceptChanges runs, each of these fields is Nothing.
    ''' </summary>
    Private m_OrgItem_ID As Decimal?
    Private m_OrgName_TX As String
    Private m_OrgSku_TX As String
    Private m_OrgSale_ID As Decimal?
    Private m_OrgPOS_Sale_NR As Decimal?
    Private m_OrgReg_Num_NR As Decimal?
    Private m_OrgDesc_TX As String
    Private m_OrgUnit_Name_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgUnit_Price_NR As Decimal?
    Private m_OrgOld_Price_NR As Decimal?
    Private m_OrgUser_ID As Decimal?
    Private m_OrgUsers_UserID As Decimal?
    Private m_Orgusername As String
    Private m_OrgSale_DT As DateTime?
    Private m_OrgDept_Name_TX As String
    Private m_OrgCategory_Name_TX As String
    Private m_OrgAuditType As String
    Private m_OrgTrans_Complete_DT As DateTime?
#End Region

#Region " Base Biz Methods "

         ''' <summary>
         ''' Owning collection, if any. CancelEdit removes a new object from it, and the field is
         ''' Friend so code in the same assembly can set it without going through the property.
         ''' </summary>
         Friend m_ParentList As V_AuditPriceOverridesReportCollection
         ''' <summary>
         ''' Starts from the base class's new-object state through LoadNew. No field is set here, so
         ''' every value and both snapshots begin as Nothing.
         ''' </summary>
         Public Sub New()
            Me.LoadNew()
         End Sub

         ''' <summary>
         ''' Writes the live fields directly and bypasses the setters, so no change notification is
         ''' raised and LoadNew is not called. The edit and accepted snapshots stay Nothing until
         ''' BeginEdit or AcceptChanges runs.
         ''' </summary>
         Public Sub New(nItem_ID As Decimal?, _
                 nName_TX As String, _
                 nSku_TX As String, _
                 nSale_ID As Decimal?, _
                 nPOS_Sale_NR As Decimal?, _
                 nReg_Num_NR As Decimal?, _
                 nDesc_TX As String, _
                 nUnit_Name_TX As String, _
                 nSize_TX As String, _
                 nUnit_Price_NR As Decimal?, _
                 nOld_Price_NR As Decimal?, _
                 nUser_ID As Decimal?, _
                 nUsers_UserID As Decimal?, _
                 nusername As String, _
                 nSale_DT As DateTime?, _
                 nDept_Name_TX As String, _
                 nCategory_Name_TX As String, _
                 nAuditType As String, _
                 nTrans_Complete_DT As DateTime?)
            m_Item_ID = nItem_ID
            m_Name_TX = nName_TX
            m_Sku_TX = nSku_TX
            m_Sale_ID = nSale_ID
            m_POS_Sale_NR = nPOS_Sale_NR
            m_Reg_Num_NR = nReg_Num_NR
            m_Desc_TX = nDesc_TX
            m_Unit_Name_TX = nUnit_Name_TX
            m_Size_TX = nSize_TX
            m_Unit_Price_NR = nUnit_Price_NR
            m_Old_Price_NR = nOld_Price_NR
            m_User_ID = nUser_ID
            m_Users_UserID = nUsers_UserID
            m_username = nusername
            m_Sale_DT = nSale_DT
            m_Dept_Name_TX = nDept_Name_TX
            m_Category_Name_TX = nCategory_Name_TX
            m_AuditType = nAuditType
            m_Trans_Complete_DT = nTrans_Complete_DT
         End Sub
         Public Property ParentList() As V_AuditPriceOverridesReportCollection
             Get
                 Return m_ParentList
             End Get
             Set(ByVal Value As V_AuditPriceOverridesReportCollection)
                 m_ParentList = Value
             End Set
         End Property

    ''' <summary>
    ''' Copies every live value into the accepted snapshot, then calls the base accept step.
    ''' Example: load Unit_Price_NR as 4.99, set it to 3.49, and OriginalUnit_Price_NR still reads
    ''' 4.99 until this method runs again.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgName_TX = m_Name_TX
        m_OrgSku_TX = m_Sku_TX
        m_OrgSale_ID = m_Sale_ID
        m_OrgPOS_Sale_NR = m_POS_Sale_NR
        m_OrgReg_Num_NR = m_Reg_Num_NR
        m_OrgDesc_TX = m_Desc_TX
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgUnit_Price_NR = m_Unit_Price_NR
        m_OrgOld_Price_NR = m_Old_Price_NR
        m_OrgUser_ID = m_User_ID
        m_OrgUsers_UserID = m_Users_UserID
        m_Orgusername = m_username
        m_OrgSale_DT = m_Sale_DT
        m_OrgDept_Name_TX = m_Dept_Name_TX
        m_OrgCategory_Name_TX = m_Category_Name_TX
        m_OrgAuditType = m_AuditType
        m_OrgTrans_Complete_DT = m_Trans_Complete_DT
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Takes the edit snapshot only when no edit is open, so a second BeginEdit keeps the first
    ''' snapshot instead of saving edited values. Example: Name_TX is A, BeginEdit, set it to B,
    ''' BeginEdit again, then CancelEdit, and Name_TX returns to A.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldItem_ID = m_Item_ID
            m_OldName_TX = m_Name_TX
            m_OldSku_TX = m_Sku_TX
            m_OldSale_ID = m_Sale_ID
            m_OldPOS_Sale_NR = m_POS_Sale_NR
            m_OldReg_Num_NR = m_Reg_Num_NR
            m_OldDesc_TX = m_Desc_TX
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldSize_TX = m_Size_TX
            m_OldUnit_Price_NR = m_Unit_Price_NR
            m_OldOld_Price_NR = m_Old_Price_NR
            m_OldUser_ID = m_User_ID
            m_OldUsers_UserID = m_Users_UserID
            m_Oldusername = m_username
            m_OldSale_DT = m_Sale_DT
            m_OldDept_Name_TX = m_Dept_Name_TX
            m_OldCategory_Name_TX = m_Category_Name_TX
            m_OldAuditType = m_AuditType
            m_OldTrans_Complete_DT = m_Trans_Complete_DT
        End If
        ' Set whether or not a snapshot was just taken. m_Editing is not declared in this class
        ' and is shared with CancelEdit.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the live values only if an edit is open. The restore writes straight to the fields,
    ''' so no property-change notification is raised for the restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Item_ID = m_OldItem_ID
            m_Name_TX = m_OldName_TX
            m_Sku_TX = m_OldSku_TX
            m_Sale_ID = m_OldSale_ID
            m_POS_Sale_NR = m_OldPOS_Sale_NR
            m_Reg_Num_NR = m_OldReg_Num_NR
            m_Desc_TX = m_OldDesc_TX
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Size_TX = m_OldSize_TX
            m_Unit_Price_NR = m_OldUnit_Price_NR
            m_Old_Price_NR = m_OldOld_Price_NR
            m_User_ID = m_OldUser_ID
            m_Users_UserID = m_OldUsers_UserID
            m_username = m_Oldusername
            m_Sale_DT = m_OldSale_DT
            m_Dept_Name_TX = m_OldDept_Name_TX
            m_Category_Name_TX = m_OldCategory_Name_TX
            m_AuditType = m_OldAuditType
            m_Trans_Complete_DT = m_OldTrans_Complete_DT
        End If
        ' This removal runs even when no edit was open. Calling CancelEdit on a new object that
        ' belongs to a collection therefore removes it from that collection. Without a parent
        ' list, the step is skipped.
        If m_NewObject Then
            If Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        ' Closes the edit so that the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

#End Region

#Region " Public Properties "
    ''' <summary>
    ''' Plain get and set with no change notification, unlike the data properties below.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property
      Public Property Item_ID() As Decimal?
         Get
            ' Returns Nothing, or a new nullable that wraps the same value. The caller sees the
            ' same result as if the field were returned directly.
            If Not m_Item_ID.HasValue Then
               Return Nothing
            Else
               Return New Decimal?(m_Item_ID.Value)
            End If
         End Get
         Set(ByVal Value As Decimal?)
            ' Assigns and raises a notification only on a real change, in three cases: Nothing to
            ' a value, a value to Nothing, or one value to a different value. Nothing to Nothing
            ' matches no branch. The last case uses Decimal equality, which ignores scale. Setting
            ' 5.00 over a stored 5 therefore counts as equal: the stored 5 is kept and nothing
            ' fires.
            If Value.HasValue And Not m_Item_ID.HasValue Then
               m_Item_ID = Value
               MyBase.NotifyPropertyChanged("Item_ID")
            ElseIf Not Value.HasValue And m_Item_ID.HasValue Then
               m_Item_ID = Value
               MyBase.NotifyPropertyChanged("Item_ID")
			 ElseIf (Value.HasValue And m_Item_ID.HasValue) AndAlso Not Value.Equals(m_Item_ID) Then
               m_Item_ID = Value
               MyBase.NotifyPropertyChanged("Item_ID")
            End If
         End Set
      End Property

      Public Property Name_TX() As String
         Get
            Return m_Name_TX
         End Get
         Set(ByVal Value As String)
            ' Treats Nothing and an empty string alike when deciding. Moving from one to the other
            ' matches no branch, so the field keeps whichever form it had and nothing fires. Two
            ' non-empty values are compared with String.Equals, which is ordinal and
            ' case-sensitive, so changing abc to ABC counts as a change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
               m_Name_TX = Value
               MyBase.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
               m_Name_TX = Value
               MyBase.NotifyPropertyChanged("Name_TX")
			 ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX)) AndAlso Not Value.Equals(m_Name_TX) Then
               m_Name_TX = Value
               MyBase.NotifyPropertyChanged("Name_TX")
            End If
         End Set
      End Property

      Public Property Sku_TX() As String
         Get
            Return m_Sku_TX
         End Get
         Set(ByVal Value As String)
            ' Uses the same change rules as Name_TX. A SKU that differs only by letter case counts
            ' as a change and is stored.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Sku_TX) Then
               m_Sku_TX = Value
               MyBase.NotifyPropertyChanged("Sku_TX")
            ElseIf Not String.IsNullOrEmpty(m_Sku_TX) And String.IsNullOrEmpty(Value) Then
               m_Sku_TX = Value
               MyBase.NotifyPropertyChanged("Sku_TX")
			 ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Sku_TX)) AndAlso Not Value.Equals(m_Sku_TX) Then
               m_Sku_TX = Value
               MyBase.NotifyPropertyChanged("Sku_TX")
            End If
         End Set
      End Property

      Public Property Sale_ID() As Decimal?
         Get
            If Not m_Sale_ID.HasValue Then
               Return Nothing
            Else
               Return New Decimal?(m_Sale_ID.Value)
            End If
         End Get
         Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Sale_ID.HasValue Then
               m_Sale_ID = Value
               MyBase.NotifyPropertyChanged("Sale_ID")
            ElseIf Not Value.HasValue And m_Sale_ID.HasValue Then
               m_Sale_ID = Value
               MyBase.NotifyPropertyChanged("Sale_ID")
			 ElseIf (Value.HasValue And m_Sale_ID.HasValue) AndAlso Not Value.Equals(m_Sale_ID) Then
               m_Sale_ID = Value
               MyBase.NotifyPropertyChanged("Sale_ID")
            End If
         End Set
      End Property

      Public Property POS_Sale_NR() As Decimal?
         Get
            If Not m_POS_Sale_NR.HasValue Then
               Return Nothing
            Else
               Return New Decimal?(m_POS_Sale_NR.Value)
            End If
         End Get
         Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_POS_Sale_NR.HasValue Then
               m_POS_Sale_NR = Value
               MyBase.NotifyPropertyChanged("POS_Sale_NR")
            ElseIf Not Value.HasValue And m_POS_Sale_NR.HasValue Then
               m_POS_Sale_NR = Value
               MyBase.NotifyPropertyChanged("POS_Sale_NR")
			 ElseIf (Value.HasValue And m_POS_Sale_NR.HasValue) AndAlso Not Value.Equals(m_POS_Sale_NR) Then
               m_POS_Sale_NR = Value
               MyBase.NotifyPropertyChanged("POS_Sale_NR")
            End If
         End Set
      End Property

      Public Property Reg_Num_NR() As Decimal?
         Get
            If Not m_Reg_Num_NR.HasValue Then
               Return Nothing
            Else
               Return New Decimal?(m_Reg_Num_NR.Value)
            End If
         End Get
         Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Reg_Num_NR.HasValue Then
               m_Reg_Num_NR = Value
               MyBase.NotifyPropertyChanged("Reg_Num_NR")
            ElseIf Not Value.HasValue And m_Reg_Num_NR.HasValue Then
               m_Reg_Num_NR = Value
               MyBase.NotifyPropertyChanged("Reg_Num_NR")
			 ElseIf (Value.HasValue And m_Reg_Num_NR.HasValue) AndAlso Not Value.Equals(m_Reg_Num_NR) Then
               m_Reg_Num_NR = Value
               MyBase.NotifyPropertyChanged("Reg_Num_NR")
            End If
         End Set
      End Property

      Public Property Desc_TX() As String
         Get
            Return m_Desc_TX
         End Get
         Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Desc_TX) Then
               m_Desc_TX = Value
               MyBase.NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(Value) Then
               m_Desc_TX = Value
               MyBase.NotifyPropertyChanged("Desc_TX")
			 ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX)) AndAlso Not Value.Equals(m_Desc_TX) Then
               m_Desc_TX = Value
               MyBase.NotifyPropertyChanged("Desc_TX")
            End If
         End Set
      End Property

      Public Property Unit_Name_TX() As String
         Get
            Return m_Unit_Name_TX
         End Get
         Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
               m_Unit_Name_TX = Value
               MyBase.NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(Value) Then
               m_Unit_Name_TX = Value
               MyBase.NotifyPropertyChanged("Unit_Name_TX")
			 ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX)) AndAlso Not Value.Equals(m_Unit_Name_TX) Then
               m_Unit_Name_TX = Value
               MyBase.NotifyPropertyChanged("Unit_Name_TX")
            End If
         End Set
      End Property

      Public Property Size_TX() As String
         Get
            Return m_Size_TX
         End Get
         Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX) Then
               m_Size_TX = Value
               MyBase.NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value) Then
               m_Size_TX = Value
               MyBase.NotifyPropertyChanged("Size_TX")
			 ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX)) AndAlso Not Value.Equals(m_Size_TX) Then
               m_Size_TX = Value
               MyBase.NotifyPropertyChanged("Size_TX")
            End If
         End Set
      End Property

      Public Property Unit_Price_NR() As Decimal?
         Get
            If Not m_Unit_Price_NR.HasValue Then
               Return Nothing
            Else
               Return New Decimal?(m_Unit_Price_NR.Value)
            End If
         End Get
         Set(ByVal Value As Decimal?)
            ' Example: with 4.99 stored, setting 3.49 takes the third branch and raises one
            ' notification for Unit_Price_NR. Setting 4.990 instead compares equal and leaves 4.99
            ' stored.
            If Value.HasValue And Not m_Unit_Price_NR.HasValue Then
               m_Unit_Price_NR = Value
               MyBase.NotifyPropertyChanged("Unit_Price_NR")
            ElseIf Not Value.HasValue And m_Unit_Price_NR.HasValue Then
               m_Unit_Price_NR = Value
               MyBase.NotifyPropertyChanged("Unit_Price_NR")
			 ElseIf (Value.HasValue And m_Unit_Price_NR.HasValue) AndAlso Not Value.Equals(m_Unit_Price_NR) Then
               m_Unit_Price_NR = Value
               MyBase.NotifyPropertyChanged("Unit_Price_NR")
            End If
         End Set
      End Property

      ''' <summary>
      ''' A live data value, separate from the edit-snapshot field m_OldOld_Price_NR. It is saved,
      ''' restored and accepted like every other field.
      ''' </summary>
      Public Property Old_Price_NR() As Decimal?
         Get
            If Not m_Old_Price_NR.HasValue Then
               Return Nothing
            Else
               Return New Decimal?(m_Old_Price_NR.Value)
            End If
         End Get
         Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Old_Price_NR.HasValue Then
               m_Old_Price_NR = Value
               MyBase.NotifyPropertyChanged("Old_Price_NR")
            ElseIf Not Value.HasValue And m_Old_Price_NR.HasValue Then
               m_Old_Price_NR = Value
               MyBase.NotifyPropertyChanged("Old_Price_NR")
			 ElseIf (Value.HasValue And m_Old_Price_NR.HasValue) AndAlso Not Value.Equals(m_Old_Price_NR) Then
               m_Old_Price_NR = Value
               MyBase.NotifyPropertyChanged("Old_Price_NR")
            End If
         End Set
      End Property

      Public Property User_ID() As Decimal?
         Get
            If Not m_User_ID.HasValue Then
               Return Nothing
            Else
               Return New Decimal?(m_User_ID.Value)
            End If
         End Get
         Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_User_ID.HasValue Then
               m_User_ID = Value
               MyBase.NotifyPropertyChanged("User_ID")
            ElseIf Not Value.HasValue And m_User_ID.HasValue Then
               m_User_ID = Value
               MyBase.NotifyPropertyChanged("User_ID")
			 ElseIf (Value.HasValue And m_User_ID.HasValue) AndAlso Not Value.Equals(m_User_ID) Then
               m_User_ID = Value
               MyBase.NotifyPropertyChanged("User_ID")
            End If
         End Set
      End Property

      ''' <summary>
      ''' Tracked independently of User_ID. Nothing in this class keeps the two values in step.
      ''' </summary>
      Public Property Users_UserID() As Decimal?
         Get
            If Not m_Users_UserID.HasValue Then
               Return Nothing
            Else
               Return New Decimal?(m_Users_UserID.Value)
            End If
         End Get
         Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Users_UserID.HasValue Then
               m_Users_UserID = Value
               MyBase.NotifyPropertyChanged("Users_UserID")
            ElseIf Not Value.HasValue And m_Users_UserID.HasValue Then
               m_Users_UserID = Value
               MyBase.NotifyPropertyChanged("Users_UserID")
			 ElseIf (Value.HasValue And m_Users_UserID.HasValue) AndAlso Not Value.Equals(m_Users_UserID) Then
               m_Users_UserID = Value
               MyBase.NotifyPropertyChanged("Users_UserID")
            End If
         End Set
      End Property

      ''' <summary>
      ''' The lowercase name is used as it stands by the loader, GetDto and GetClone, so any rename
      ''' has to touch all of them.
      ''' </summary>
      Public Property username() As String
         Get
            Return m_username
         End Get
         Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_username) Then
               m_username = Value
               MyBase.NotifyPropertyChanged("username")
            ElseIf Not String.IsNullOrEmpty(m_username) And String.IsNullOrEmpty(Value) Then
               m_username = Value
               MyBase.NotifyPropertyChanged("username")
			 ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_username)) AndAlso Not Value.Equals(m_username) Then
               m_username = Value
               MyBase.NotifyPropertyChanged("username")
            End If
         End Set
      End Property

      Public Property Sale_DT() As DateTime?
         Get
            If Not m_Sale_DT.HasValue Then
               Return Nothing
            Else
               Return New DateTime?(m_Sale_DT.Value)
            End If
         End Get
         Set(ByVal Value As DateTime?)
            ' DateTime equality compares ticks only. A new value that differs from the stored one
            ' only in Kind counts as unchanged and is not stored.
            If Value.HasValue And Not m_Sale_DT.HasValue Then
               m_Sale_DT = Value
               MyBase.NotifyPropertyChanged("Sale_DT")
            ElseIf Not Value.HasValue And m_Sale_DT.HasValue Then
               m_Sale_DT = Value
               MyBase.NotifyPropertyChanged("Sale_DT")
			 ElseIf (Value.HasValue And m_Sale_DT.HasValue) AndAlso Not Value.Equals(m_Sale_DT) Then
               m_Sale_DT = Value
               MyBase.NotifyPropertyChanged("Sale_DT")
            End If
         End Set
      End Property

      Public Property Dept_Name_TX() As String
         Get
            Return m_Dept_Name_TX
         End Get
         Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_TX) Then
               m_Dept_Name_TX = Value
               MyBase.NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(Value) Then
               m_Dept_Name_TX = Value
               MyBase.NotifyPropertyChanged("Dept_Name_TX")
			 ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_TX)) AndAlso Not Value.Equals(m_Dept_Name_TX) Then
               m_Dept_Name_TX = Value
               MyBase.NotifyPropertyChanged("Dept_Name_TX")
            End If
         End Set
      End Property

      Public Property Category_Name_TX() As String
         Get
            Return m_Category_Name_TX
         End Get
         Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Category_Name_TX) Then
               m_Category_Name_TX = Value
               MyBase.NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Category_Name_TX) And String.IsNullOrEmpty(Value) Then
               m_Category_Name_TX = Value
               MyBase.NotifyPropertyChanged("Category_Name_TX")
			 ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Category_Name_TX)) AndAlso Not Value.Equals(m_Category_Name_TX) Then
               m_Category_Name_TX = Value
               MyBase.NotifyPropertyChanged("Category_Name_TX")
            End If
         End Set
      End Property

      Public Property AuditType() As String
         Get
            Return m_AuditType
         End Get
         Set(ByVal Value As String)
            ' Compared case-sensitively like the other strings, so the stored text keeps the exact
            ' casing of the last differing value set.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_AuditType) Then
               m_AuditType = Value
               MyBase.NotifyPropertyChanged("AuditType")
            ElseIf Not String.IsNullOrEmpty(m_AuditType) And String.IsNullOrEmpty(Value) Then
               m_AuditType = Value
               MyBase.NotifyPropertyChanged("AuditType")
			 ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_AuditType)) AndAlso Not Value.Equals(m_AuditType) Then
               m_AuditType = Value
               MyBase.NotifyPropertyChanged("AuditType")
            End If
         End Set
      End Property

      Public Property Trans_Complete_DT() As DateTime?
         Get
            If Not m_Trans_Complete_DT.HasValue Then
               Return Nothing
            Else
               Return New DateTime?(m_Trans_Complete_DT.Value)
            End If
         End Get
         Set(ByVal Value As DateTime?)
            If Value.HasValue And Not m_Trans_Complete_DT.HasValue Then
               m_Trans_Complete_DT = Value
               MyBase.NotifyPropertyChanged("Trans_Complete_DT")
            ElseIf Not Value.HasValue And m_Trans_Complete_DT.HasValue Then
               m_Trans_Complete_DT = Value
               MyBase.NotifyPropertyChanged("Trans_Complete_DT")
			 ElseIf (Value.HasValue And m_Trans_Complete_DT.HasValue) AndAlso Not Value.Equals(m_Trans_Complete_DT) Then
               m_Trans_Complete_DT = Value
               MyBase.NotifyPropertyChanged("Trans_Complete_DT")
            End If
         End Set
      End Property

      ''' <summary>
      ''' Read-only view of the accepted snapshot. It is Nothing until AcceptChanges has run,
      ''' including on an object built with the field-by-field constructor.
      ''' </summary>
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

      Public ReadOnly Property OriginalSku_TX() As String
         Get
            Return m_OrgSku_TX
         End Get
      End Property

      Public ReadOnly Property OriginalSale_ID() As Decimal?
         Get
            Return m_OrgSale_ID
         End Get
      End Property

      Public ReadOnly Property OriginalPOS_Sale_NR() As Decimal?
         Get
            Return m_OrgPOS_Sale_NR
         End Get
      End Property

      Public ReadOnly Property OriginalReg_Num_NR() As Decimal?
         Get
            Return m_OrgReg_Num_NR
         End Get
      End Property

      Public ReadOnly Property OriginalDesc_TX() As String
         Get
            Return m_OrgDesc_TX
         End Get
      End Property

      Public ReadOnly Property OriginalUnit_Name_TX() As String
         Get
            Return m_OrgUnit_Name_TX
         End Get
      End Property

      Public ReadOnly Property OriginalSize_TX() As String
         Get
            Return m_OrgSize_TX
         End Get
      End Property

      Public ReadOnly Property OriginalUnit_Price_NR() As Decimal?
         Get
            Return m_OrgUnit_Price_NR
         End Get
      End Property

      Public ReadOnly Property OriginalOld_Price_NR() As Decimal?
         Get
            Return m_OrgOld_Price_NR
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

      Public ReadOnly Property Originalusername() As String
         Get
            Return m_Orgusername
         End Get
      End Property

      Public ReadOnly Property OriginalSale_DT() As DateTime?
         Get
            Return m_OrgSale_DT
         End Get
      End Property

      Public ReadOnly Property OriginalDept_Name_TX() As String
         Get
            Return m_OrgDept_Name_TX
         End Get
      End Property

      Public ReadOnly Property OriginalCategory_Name_TX() As String
         Get
            Return m_OrgCategory_Name_TX
         End Get
      End Property

      Public ReadOnly Property OriginalAuditType() As String
         Get
            Return m_OrgAuditType
         End Get
      End Property

      Public ReadOnly Property OriginalTrans_Complete_DT() As DateTime?
         Get
            Return m_OrgTrans_Complete_DT
         End Get
      End Property

#End Region

    '''<summary>
    ''' Unique identifer for the DTO
    '''</summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Always returns Nothing, so this object supplies no key through PkId.
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values also become the Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_AuditPriceOverridesReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Sends each DTO value through its property setter between StartDataLoad and EndDataLoad, then
    ''' optionally accepts, and finally loads child DTOs. Because the setters assign only on a
    ''' change, a DTO value equal to the current one, such as 5.00 over a stored 5, leaves the
    ''' stored value as it was. The dto argument is not checked for Nothing, so the first member
    ''' read is where a Nothing argument fails.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_AuditPriceOverridesReport, ByVal Accept As Boolean)

        StartDataLoad()

        m_Dto = dto

        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is not declared in this class and is copied alongside the data values. It
        ' belongs to neither snapshot.
        Me.IsDeleted = dto.IsDeleted
        Me.Item_ID = dto.Item_ID
        Me.Name_TX = dto.Name_TX
        Me.Sku_TX = dto.Sku_TX
        Me.Sale_ID = dto.Sale_ID
        Me.POS_Sale_NR = dto.POS_Sale_NR
        Me.Reg_Num_NR = dto.Reg_Num_NR
        Me.Desc_TX = dto.Desc_TX
        Me.Unit_Name_TX = dto.Unit_Name_TX
        Me.Size_TX = dto.Size_TX
        Me.Unit_Price_NR = dto.Unit_Price_NR
        Me.Old_Price_NR = dto.Old_Price_NR
        Me.User_ID = dto.User_ID
        Me.Users_UserID = dto.Users_UserID
        Me.username = dto.username
        Me.Sale_DT = dto.Sale_DT
        Me.Dept_Name_TX = dto.Dept_Name_TX
        Me.Category_Name_TX = dto.Category_Name_TX
        Me.AuditType = dto.AuditType
        Me.Trans_Complete_DT = dto.Trans_Complete_DT

        EndDataLoad()

        ' Accepting after EndDataLoad makes the accepted snapshot match the loaded values. With
        ' Accept False, the Original values keep whatever they held before the load.
        If Accept Then
            AcceptChanges()
        End If

        ' Runs last, after any accept, whatever the value of Accept.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new DTO from the live values on each call instead of reusing the loaded one, and
    ''' stores it in m_Dto.
    ''' </summary>
    Public Function GetDto() As dtoV_AuditPriceOverridesReport

        m_Dto = New dtoV_AuditPriceOverridesReport
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted

            ' Inserted takes precedence over changed. An inserted object that also has changes
            ' sets only IsInserted and leaves HasChanges at the DTO's default. Neither flag is
            ' explicitly set to False here.
            If Me.IsInserted Then
                m_Dto.IsInserted = True
            ElseIf Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
            m_Dto.Item_ID = Me.Item_ID
            m_Dto.Name_TX = Me.Name_TX
            m_Dto.Sku_TX = Me.Sku_TX
            m_Dto.Sale_ID = Me.Sale_ID
            m_Dto.POS_Sale_NR = Me.POS_Sale_NR
            m_Dto.Reg_Num_NR = Me.Reg_Num_NR
            m_Dto.Desc_TX = Me.Desc_TX
            m_Dto.Unit_Name_TX = Me.Unit_Name_TX
            m_Dto.Size_TX = Me.Size_TX
            m_Dto.Unit_Price_NR = Me.Unit_Price_NR
            m_Dto.Old_Price_NR = Me.Old_Price_NR
            m_Dto.User_ID = Me.User_ID
            m_Dto.Users_UserID = Me.Users_UserID
            m_Dto.username = Me.username
            m_Dto.Sale_DT = Me.Sale_DT
            m_Dto.Dept_Name_TX = Me.Dept_Name_TX
            m_Dto.Category_Name_TX = Me.Category_Name_TX
            m_Dto.AuditType = Me.AuditType
            m_Dto.Trans_Complete_DT = Me.Trans_Complete_DT

        ' Runs after the row values are copied, at which point m_Dto already refers to the new
        ' DTO.
        GetChildDtos()

        Return m_Dto


    End Function

    ''' <summary>
    ''' Copies the live values into a new object built by the parameterless constructor, so LoadNew
    ''' runs first and then the setters. IsDeleted, the edit snapshot, the accepted snapshot and the
    ''' parent list are not copied, so the clone's Original values are Nothing.
    ''' </summary>
    Public Function GetClone() As V_AuditPriceOverridesReport
        Dim clone As New V_AuditPriceOverridesReport()
        clone.DtoGUID = System.Guid.NewGuid
             ' Setting through the properties on a fresh object raises a notification for each
             ' value that is neither Nothing nor empty, because every target field starts as
             ' Nothing.
             clone.Item_ID = Me.Item_ID
             clone.Name_TX = Me.Name_TX
             clone.Sku_TX = Me.Sku_TX
             clone.Sale_ID = Me.Sale_ID
             clone.POS_Sale_NR = Me.POS_Sale_NR
             clone.Reg_Num_NR = Me.Reg_Num_NR
             clone.Desc_TX = Me.Desc_TX
             clone.Unit_Name_TX = Me.Unit_Name_TX
             clone.Size_TX = Me.Size_TX
             clone.Unit_Price_NR = Me.Unit_Price_NR
             clone.Old_Price_NR = Me.Old_Price_NR
             clone.User_ID = Me.User_ID
             clone.Users_UserID = Me.Users_UserID
             clone.username = Me.username
             clone.Sale_DT = Me.Sale_DT
             clone.Dept_Name_TX = Me.Dept_Name_TX
             clone.Category_Name_TX = Me.Category_Name_TX
             clone.AuditType = Me.AuditType
             clone.Trans_Complete_DT = Me.Trans_Complete_DT
        Return clone
    End Function


End Class
