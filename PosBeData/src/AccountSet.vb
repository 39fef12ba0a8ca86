' Holds one account-set record as nullable fields and keeps three copies of every field: the
' current values, an "Old" snapshot for edit and cancel, and an "Org" baseline for AcceptChanges.
' Data comes in through the full constructor or LoadDataFromDto from a PosCommon.dtoAccountSet,
' and it goes out through GetDto, which builds a fresh dto with insert and change flags. Setters
' raise NotifyPropertyChanged only when the stored value really changes. BeginEdit and CancelEdit
' share the inherited m_Editing flag. Cancelling a new object also removes it from ParentList.
Imports GalriVik

Public Class AccountSet
    Inherits BaseBizDataObject


    ''' <summary>
    ''' Copied to and from the dto on load and GetDto; GetClone gives the clone a new Guid instead
    ''' of this one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Points at the dto last loaded or built; GetDto replaces it with a new instance on each call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoAccountSet
    ''' <summary>
    ''' Current values, written by the property setters, by the full constructor, and directly by
    ''' CancelEdit.
    ''' </summary>
    Private m_Account_Set_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Sales_Accounting_Item_ID As System.Nullable(Of Decimal)
    Private m_COGS_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_Inventory_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_Cost_Adj_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_Inventory_Rcvd_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_Mfg_Labor_Accounting_Account_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Snapshot taken by BeginEdit and read only by CancelEdit to roll back the current values.
    ''' </summary>
    Private m_OldAccount_Set_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldSales_Accounting_Item_ID As System.Nullable(Of Decimal)
    Private m_OldCOGS_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_OldInventory_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_OldCost_Adj_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_OldInventory_Rcvd_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldAccounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_OldMfg_Labor_Accounting_Account_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Baseline written only in AcceptChanges and exposed read-only through the Original*
    ''' properties; it stays Nothing until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgAccount_Set_ID As System.Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgSales_Accounting_Item_ID As System.Nullable(Of Decimal)
    Private m_OrgCOGS_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_OrgInventory_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_OrgCost_Adj_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_OrgInventory_Rcvd_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgAccounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_OrgMfg_Labor_Accounting_Account_ID As System.Nullable(Of Decimal)

    ' used to remove deletes from collection
    Friend m_ParentList As AccountSetCollection

    ''' <summary>
    ''' The default goes through the Activ_YN setter rather than the field, so a change notification
    ''' is raised when the value was not already "Y".
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        ' load default values for new objects in default constructor


        Me.Activ_YN = "Y"
    End Sub


    ''' <summary>
    ''' All initial state for a parameterless instance comes from the base LoadNew.
    ''' </summary>
    Public Sub New()
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the backing fields directly, so no setter logic or change notification runs and
    ''' LoadNew is not called; the Org and Old copies stay Nothing, e.g. OriginalName_TX reads
    ''' Nothing right after construction until AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nAccount_Set_ID As System.Nullable(Of Decimal), ByVal nName_TX As String, ByVal nSales_Accounting_Item_ID As System.Nullable(Of Decimal), ByVal nCOGS_Accounting_Account_ID As System.Nullable(Of Decimal), ByVal nInventory_Accounting_Account_ID As System.Nullable(Of Decimal), ByVal nCost_Adj_Accounting_Account_ID As System.Nullable(Of Decimal), ByVal nInventory_Rcvd_Accounting_Account_ID As System.Nullable(Of Decimal), ByVal nCreat_DT As System.Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nAccounting_Dept_ID As System.Nullable(Of Decimal), ByVal nMfg_Labor_Accounting_Account_ID As System.Nullable(Of Decimal))
        m_Account_Set_ID = nAccount_Set_ID
        m_Name_TX = nName_TX
        m_Sales_Accounting_Item_ID = nSales_Accounting_Item_ID
        m_COGS_Accounting_Account_ID = nCOGS_Accounting_Account_ID
        m_Inventory_Accounting_Account_ID = nInventory_Accounting_Account_ID
        m_Cost_Adj_Accounting_Account_ID = nCost_Adj_Accounting_Account_ID
        m_Inventory_Rcvd_Accounting_Account_ID = nInventory_Rcvd_Accounting_Account_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Accounting_Dept_ID = nAccounting_Dept_ID
        m_Mfg_Labor_Accounting_Account_ID = nMfg_Labor_Accounting_Account_ID

    End Sub

    ''' <summary>
    ''' Collection that CancelEdit removes this object from when a new object is cancelled; the
    ''' Friend field can also be set directly within the assembly.
    ''' </summary>
    Public Property ParentList() As AccountSetCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As AccountSetCollection)
            m_ParentList = Value
        End Set
    End Property


    ''' <summary>
    ''' Copies every current field into the Org baseline before the base class handles its own
    ''' accept step, so Original* reads match the current values afterwards.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgAccount_Set_ID = m_Account_Set_ID
        m_OrgName_TX = m_Name_TX
        m_OrgSales_Accounting_Item_ID = m_Sales_Accounting_Item_ID
        m_OrgCOGS_Accounting_Account_ID = m_COGS_Accounting_Account_ID
        m_OrgInventory_Accounting_Account_ID = m_Inventory_Accounting_Account_ID
        m_OrgCost_Adj_Accounting_Account_ID = m_Cost_Adj_Accounting_Account_ID
        m_OrgInventory_Rcvd_Accounting_Account_ID = m_Inventory_Rcvd_Accounting_Account_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgAccounting_Dept_ID = m_Accounting_Dept_ID
        m_OrgMfg_Labor_Accounting_Account_ID = m_Mfg_Labor_Accounting_Account_ID

        MyBase.AcceptChanges()
    End Sub


    ''' <summary>
    ''' The guard keeps the first snapshot when BeginEdit is called again during an edit: Name_TX
    ''' "A", BeginEdit, set "B", BeginEdit again, and Old still holds "A", so CancelEdit restores
    ''' "A".
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldAccount_Set_ID = m_Account_Set_ID
            m_OldName_TX = m_Name_TX
            m_OldSales_Accounting_Item_ID = m_Sales_Accounting_Item_ID
            m_OldCOGS_Accounting_Account_ID = m_COGS_Accounting_Account_ID
            m_OldInventory_Accounting_Account_ID = m_Inventory_Accounting_Account_ID
            m_OldCost_Adj_Accounting_Account_ID = m_Cost_Adj_Accounting_Account_ID
            m_OldInventory_Rcvd_Accounting_Account_ID = m_Inventory_Rcvd_Accounting_Account_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldAccounting_Dept_ID = m_Accounting_Dept_ID
            m_OldMfg_Labor_Accounting_Account_ID = m_Mfg_Labor_Accounting_Account_ID
        End If
        ' Set on every call, so an edit opened once stays open until CancelEdit clears it.
        m_Editing = True

    End Sub

    ''' <summary>
    ''' Restores fields directly, not through the setters, so listeners get no PropertyChanged for
    ''' the reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Account_Set_ID = m_OldAccount_Set_ID
            m_Name_TX = m_OldName_TX
            m_Sales_Accounting_Item_ID = m_OldSales_Accounting_Item_ID
            m_COGS_Accounting_Account_ID = m_OldCOGS_Accounting_Account_ID
            m_Inventory_Accounting_Account_ID = m_OldInventory_Accounting_Account_ID
            m_Cost_Adj_Accounting_Account_ID = m_OldCost_Adj_Accounting_Account_ID
            m_Inventory_Rcvd_Accounting_Account_ID = m_OldInventory_Rcvd_Accounting_Account_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Accounting_Dept_ID = m_OldAccounting_Dept_ID
            m_Mfg_Labor_Accounting_Account_ID = m_OldMfg_Labor_Accounting_Account_ID
        End If

        ' if we are canceling out "New" then remove the object from the ParentList
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        ' Cleared last so the next BeginEdit takes a new snapshot.
        m_Editing = False

    End Sub


    ''' <summary>
    ''' Plain accessor with no change check and no notification.
    ''' </summary>
    Public Property DtoGUID() As [Guid]
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns Nothing when the field has no value, otherwise the decimal wrapped back
    ''' into a nullable.
    ''' </summary>
    Public Property Account_Set_ID() As System.Nullable(Of Decimal)
        Get
            If m_Account_Set_ID Is Nothing Then Return Nothing
            Return CType(m_Account_Set_ID, Decimal)
        End Get


        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Both sides empty counts as unchanged, so the property exits without storing or
            ' notifying.
            if (Not Value.HasValue AndAlso Not m_Account_Set_ID.HasValue) Then Exit Property
            ' OrElse short-circuits, so the decimal casts run only when both sides have values.
            ' For example, with 5 stored, setting 5 does nothing, setting 7 stores and notifies,
            ' and setting Nothing stores Nothing and notifies.
            If (Not Value.HasValue AndAlso m_Account_Set_ID.HasValue) OrElse (Value.HasValue AndAlso Not m_Account_Set_ID.HasValue) OrElse  CType(Value, Decimal) <> CType(m_Account_Set_ID, Decimal) Then
                m_Account_Set_ID = Value
                NotifyPropertyChanged("Account_Set_ID")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get

        Set(ByVal Value As String)
            ' Nothing and "" count as equal here: with Nothing stored, setting "" exits and the
            ' field stays Nothing rather than becoming "".
            if String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Name_TX) Then Exit Property
            ' AndAlso binds tighter than OrElse, so this reads as (empty to non-empty) or
            ' (non-empty to empty) or (texts differ). With "abc" stored, setting "" stores "" and
            ' notifies.
            If String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) OrElse Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Name_TX) OrElse  CType(Value, String) <> CType(m_Name_TX, String) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Sales_Accounting_Item_ID() As System.Nullable(Of Decimal)
        Get
            If m_Sales_Accounting_Item_ID Is Nothing Then Return Nothing
            Return CType(m_Sales_Accounting_Item_ID, Decimal)
        End Get


        Set(ByVal Value As System.Nullable(Of Decimal))
            if (Not Value.HasValue AndAlso Not m_Sales_Accounting_Item_ID.HasValue) Then Exit Property
            If (Not Value.HasValue AndAlso m_Sales_Accounting_Item_ID.HasValue) OrElse (Value.HasValue AndAlso Not m_Sales_Accounting_Item_ID.HasValue) OrElse  CType(Value, Decimal) <> CType(m_Sales_Accounting_Item_ID, Decimal) Then
                m_Sales_Accounting_Item_ID = Value
                NotifyPropertyChanged("Sales_Accounting_Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change detection as Account_Set_ID: notification fires only on a null/value
    ''' switch or a different decimal.
    ''' </summary>
    Public Property COGS_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            If m_COGS_Accounting_Account_ID Is Nothing Then Return Nothing
            Return CType(m_COGS_Accounting_Account_ID, Decimal)
        End Get


        Set(ByVal Value As System.Nullable(Of Decimal))
            if (Not Value.HasValue AndAlso Not m_COGS_Accounting_Account_ID.HasValue) Then Exit Property
            If (Not Value.HasValue AndAlso m_COGS_Accounting_Account_ID.HasValue) OrElse (Value.HasValue AndAlso Not m_COGS_Accounting_Account_ID.HasValue) OrElse  CType(Value, Decimal) <> CType(m_COGS_Accounting_Account_ID, Decimal) Then
                m_COGS_Accounting_Account_ID = Value
                NotifyPropertyChanged("COGS_Accounting_Account_ID")
            End If
        End Set
    End Property

    Public Property Inventory_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            If m_Inventory_Accounting_Account_ID Is Nothing Then Return Nothing
            Return CType(m_Inventory_Accounting_Account_ID, Decimal)
        End Get


        Set(ByVal Value As System.Nullable(Of Decimal))
            if (Not Value.HasValue AndAlso Not m_Inventory_Accounting_Account_ID.HasValue) Then Exit Property
            If (Not Value.HasValue AndAlso m_Inventory_Accounting_Account_ID.HasValue) OrElse (Value.HasValue AndAlso Not m_Inventory_Accounting_Account_ID.HasValue) OrElse  CType(Value, Decimal) <> CType(m_Inventory_Accounting_Account_ID, Decimal) Then
                m_Inventory_Accounting_Account_ID = Value
                NotifyPropertyChanged("Inventory_Accounting_Account_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting the same decimal again raises no notification, so an unchanged reload leaves this
    ''' property quiet.
    ''' </summary>
    Public Property Cost_Adj_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            If m_Cost_Adj_Accounting_Account_ID Is Nothing Then Return Nothing
            Return CType(m_Cost_Adj_Accounting_Account_ID, Decimal)
        End Get


        Set(ByVal Value As System.Nullable(Of Decimal))
            if (Not Value.HasValue AndAlso Not m_Cost_Adj_Accounting_Account_ID.HasValue) Then Exit Property
            If (Not Value.HasValue AndAlso m_Cost_Adj_Accounting_Account_ID.HasValue) OrElse (Value.HasValue AndAlso Not m_Cost_Adj_Accounting_Account_ID.HasValue) OrElse  CType(Value, Decimal) <> CType(m_Cost_Adj_Accounting_Account_ID, Decimal) Then
                m_Cost_Adj_Accounting_Account_ID = Value
                NotifyPropertyChanged("Cost_Adj_Accounting_Account_ID")
            End If
        End Set
    End Property

    Public Property Inventory_Rcvd_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            If m_Inventory_Rcvd_Accounting_Account_ID Is Nothing Then Return Nothing
            Return CType(m_Inventory_Rcvd_Accounting_Account_ID, Decimal)
        End Get


        Set(ByVal Value As System.Nullable(Of Decimal))
            if (Not Value.HasValue AndAlso Not m_Inventory_Rcvd_Accounting_Account_ID.HasValue) Then Exit Property
            If (Not Value.HasValue AndAlso m_Inventory_Rcvd_Accounting_Account_ID.HasValue) OrElse (Value.HasValue AndAlso Not m_Inventory_Rcvd_Accounting_Account_ID.HasValue) OrElse  CType(Value, Decimal) <> CType(m_Inventory_Rcvd_Accounting_Account_ID, Decimal) Then
                m_Inventory_Rcvd_Accounting_Account_ID = Value
                NotifyPropertyChanged("Inventory_Rcvd_Accounting_Account_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date comparison uses the full date and time value, so a value that differs only in its time
    ''' part counts as a change and notifies.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If m_Creat_DT Is Nothing Then Return Nothing
            Return CType(m_Creat_DT, Date)
        End Get


        Set(ByVal Value As System.Nullable(Of Date))
            if (Not Value.HasValue AndAlso Not m_Creat_DT.HasValue) Then Exit Property
            If (Not Value.HasValue AndAlso m_Creat_DT.HasValue) OrElse (Value.HasValue AndAlso Not m_Creat_DT.HasValue) OrElse  CType(Value, Date) <> CType(m_Creat_DT, Date) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same empty-equals-Nothing rule as Name_TX applies to this string.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get

        Set(ByVal Value As String)
            if String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Creat_BY) Then Exit Property
            If String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) OrElse Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Creat_BY) OrElse  CType(Value, String) <> CType(m_Creat_BY, String) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like Creat_DT, any difference in the time part is treated as a change.
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If m_Mod_DT Is Nothing Then Return Nothing
            Return CType(m_Mod_DT, Date)
        End Get


        Set(ByVal Value As System.Nullable(Of Date))
            if (Not Value.HasValue AndAlso Not m_Mod_DT.HasValue) Then Exit Property
            If (Not Value.HasValue AndAlso m_Mod_DT.HasValue) OrElse (Value.HasValue AndAlso Not m_Mod_DT.HasValue) OrElse  CType(Value, Date) <> CType(m_Mod_DT, Date) Then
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
            if String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Mod_BY) Then Exit Property
            If String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) OrElse Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Mod_BY) OrElse  CType(Value, String) <> CType(m_Mod_BY, String) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets "Y" through this setter. Since Nothing and "" count as equal, clearing an
    ''' unset flag never notifies.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get

        Set(ByVal Value As String)
            if String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Activ_YN) Then Exit Property
            If String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) OrElse Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Activ_YN) OrElse  CType(Value, String) <> CType(m_Activ_YN, String) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change rule as the other decimal properties.
    ''' </summary>
    Public Property Accounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            If m_Accounting_Dept_ID Is Nothing Then Return Nothing
            Return CType(m_Accounting_Dept_ID, Decimal)
        End Get


        Set(ByVal Value As System.Nullable(Of Decimal))
            if (Not Value.HasValue AndAlso Not m_Accounting_Dept_ID.HasValue) Then Exit Property
            If (Not Value.HasValue AndAlso m_Accounting_Dept_ID.HasValue) OrElse (Value.HasValue AndAlso Not m_Accounting_Dept_ID.HasValue) OrElse  CType(Value, Decimal) <> CType(m_Accounting_Dept_ID, Decimal) Then
                m_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Accounting_Dept_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The last field in every copy block (Old, Org, dto, clone), so a new column has to be added
    ''' to each of those places in the same way.
    ''' </summary>
    Public Property Mfg_Labor_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            If m_Mfg_Labor_Accounting_Account_ID Is Nothing Then Return Nothing
            Return CType(m_Mfg_Labor_Accounting_Account_ID, Decimal)
        End Get


        Set(ByVal Value As System.Nullable(Of Decimal))
            if (Not Value.HasValue AndAlso Not m_Mfg_Labor_Accounting_Account_ID.HasValue) Then Exit Property
            If (Not Value.HasValue AndAlso m_Mfg_Labor_Accounting_Account_ID.HasValue) OrElse (Value.HasValue AndAlso Not m_Mfg_Labor_Accounting_Account_ID.HasValue) OrElse  CType(Value, Decimal) <> CType(m_Mfg_Labor_Accounting_Account_ID, Decimal) Then
                m_Mfg_Labor_Accounting_Account_ID = Value
                NotifyPropertyChanged("Mfg_Labor_Accounting_Account_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original* properties return the Org baseline as it stood at the last AcceptChanges, or
    ''' Nothing before the first one.
    ''' </summary>
    Public ReadOnly Property OriginalAccount_Set_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAccount_Set_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSales_Accounting_Item_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSales_Accounting_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCOGS_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCOGS_Accounting_Account_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Accounting_Account_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCost_Adj_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCost_Adj_Accounting_Account_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_Rcvd_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Rcvd_Accounting_Account_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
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

    Public ReadOnly Property OriginalAccounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAccounting_Dept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_Labor_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMfg_Labor_Accounting_Account_ID
        End Get
    End Property


    ''' <summary>
    ''' Boxes the nullable ID; when Account_Set_ID has no value, the result is Nothing rather than a
    ''' boxed empty nullable.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Account_Set_ID
        End Get
    End Property


    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values become the Org baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoAccountSet)
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Assigns through the property setters between StartDataLoad and EndDataLoad, so the
    ''' unchanged-value checks apply: a dto identical to the current state raises no per-field
    ''' notifications. A Nothing dto throws at the first member access.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoAccountSet, ByVal Accept As Boolean)
        Me.StartDataLoad()

        ' Keeps a reference to the caller's dto rather than a copy.
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted comes from the dto before the fields, so the deleted state is in place while
        ' the field values are loaded.
        Me.IsDeleted = dto.IsDeleted
        Me.Account_Set_ID = dto.Account_Set_ID
        Me.Name_TX = dto.Name_TX
        Me.Sales_Accounting_Item_ID = dto.Sales_Accounting_Item_ID
        Me.COGS_Accounting_Account_ID = dto.COGS_Accounting_Account_ID
        Me.Inventory_Accounting_Account_ID = dto.Inventory_Accounting_Account_ID
        Me.Cost_Adj_Accounting_Account_ID = dto.Cost_Adj_Accounting_Account_ID
        Me.Inventory_Rcvd_Accounting_Account_ID = dto.Inventory_Rcvd_Accounting_Account_ID
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Accounting_Dept_ID = dto.Accounting_Dept_ID
        Me.Mfg_Labor_Accounting_Account_ID = dto.Mfg_Labor_Accounting_Account_ID

        Me.EndDataLoad()

        ' With Accept False, the Org baseline keeps its earlier values, so the loaded values
        ' differ from Original* until AcceptChanges is called.
        If Accept Then
            Me.AcceptChanges()
        End If

        ' Child loading runs after the optional accept, so it sees the parent already accepted
        ' when Accept is True.
        Me.LoadDataInChildDtos()
    End Sub


    ''' <summary>
    ''' Builds a new dto on every call instead of reusing the loaded one, so callers get a separate
    ''' object each time.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoAccountSet

        m_Dto = New PosCommon.dtoAccountSet

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes priority: for a new object with edits, only IsInserted is set and
        ' HasChanges keeps the dto's default. Neither flag is set when the object is neither
        ' inserted nor changed.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Account_Set_ID = Me.Account_Set_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Sales_Accounting_Item_ID = Me.Sales_Accounting_Item_ID
        m_Dto.COGS_Accounting_Account_ID = Me.COGS_Accounting_Account_ID
        m_Dto.Inventory_Accounting_Account_ID = Me.Inventory_Accounting_Account_ID
        m_Dto.Cost_Adj_Accounting_Account_ID = Me.Cost_Adj_Accounting_Account_ID
        m_Dto.Inventory_Rcvd_Accounting_Account_ID = Me.Inventory_Rcvd_Accounting_Account_ID
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Accounting_Dept_ID = Me.Accounting_Dept_ID
        m_Dto.Mfg_Labor_Accounting_Account_ID = Me.Mfg_Labor_Accounting_Account_ID

        ' Runs after m_Dto already points at the new filled dto, so child dtos can be attached to
        ' it.
        Me.GetChildDtos()

        Return m_Dto

    End Function


    ''' <summary>
    ''' Built with the default constructor, so LoadNew runs first, and the initializer then assigns
    ''' through the setters, which may raise notifications. A fresh Guid separates the clone's dto
    ''' identity. IsDeleted, ParentList and the Org and Old copies are not carried over, but
    ''' Account_Set_ID is, so the clone reports the same PkId.
    ''' </summary>
    Public Function GetClone() As AccountSet
        Return New AccountSet() With {.DtoGUID = Guid.NewGuid(),
            .Account_Set_ID = Me.Account_Set_ID,
            .Name_TX = Me.Name_TX,
            .Sales_Accounting_Item_ID = Me.Sales_Accounting_Item_ID,
            .COGS_Accounting_Account_ID = Me.COGS_Accounting_Account_ID,
            .Inventory_Accounting_Account_ID = Me.Inventory_Accounting_Account_ID,
            .Cost_Adj_Accounting_Account_ID = Me.Cost_Adj_Accounting_Account_ID,
            .Inventory_Rcvd_Accounting_Account_ID = Me.Inventory_Rcvd_Accounting_Account_ID,
            .Creat_DT = Me.Creat_DT,
            .Creat_BY = Me.Creat_BY,
            .Mod_DT = Me.Mod_DT,
            .Mod_BY = Me.Mod_BY,
            .Activ_YN = Me.Activ_YN,
            .Accounting_Dept_ID = Me.Accounting_Dept_ID,
            .Mfg_Labor_Accounting_Account_ID = Me.Mfg_Labor_Accounting_Account_ID}
    End Function

End Class
