' Holds one row of a discount summary as an editable business object with change tracking. It
' moves rows in and out of dtoV_DiscountSummaryReport through LoadDataFromDto and GetDto. Each
' field keeps three copies: the current value, an Old snapshot taken by BeginEdit, and an Original
' value set by AcceptChanges. CancelEdit restores values from the Old snapshot. Property setters
' raise NotifyPropertyChanged only when the stored value really changes. LoadDataFromDto writes
' through those same setters, between StartDataLoad and EndDataLoad, and then can accept the
' loaded values as the originals.
Imports GalriVik
Imports PosCommon.DtoConverter
Imports PosCommon.ClassHelpers
Imports PosCommon

''' <summary>
''' The editing flags m_Editing and m_NewObject, the data-load bracketing, and the IsDeleted,
''' IsInserted and HasChanges flags all come from BaseBizDataObject; this class only supplies the
''' per-field copies.
''' </summary>
Public Class V_DiscountSummaryReport
    Inherits BaseBizDataObject

#Region "Private Variables"
    ''' <summary>
    ''' Set from the DTO on load, written back into every DTO that GetDto builds, and replaced by a
    ''' fresh Guid in GetClone.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Points to the DTO given to the last LoadDataFromDto or built by the last GetDto; each GetDto
    ''' call replaces it.
    ''' </summary>
    Private m_Dto As dtoV_DiscountSummaryReport

    ''' <summary>
    ''' Current values; the public properties read and write these, and the constructors assign them
    ''' directly.
    ''' </summary>
    Private m_Store_ID As Decimal?
    Private m_StoreName As String
    Private m_Ref_Discount_Level_ID As Decimal?
    Private m_Name_TX As String
    Private m_Ref_Sale_Dtl_CD As String
    Private m_Trans_DT As Date?
    Private m_Amnt_Nr As Decimal?
    Private m_Qty As Decimal?
    Private m_Reg_Num_NR As Decimal?
    Private m_Users_UserID As Decimal?
    Private m_User_ID As Decimal?
    Private m_POS_Sale_NR As Decimal?

#End Region

#Region "Originals Variables"
    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session and copied back by CancelEdit.
    ''' </summary>
    Private m_OldStore_ID As Decimal?
    Private m_OldStoreName As String
    Private m_OldRef_Discount_Level_ID As Decimal?
    Private m_OldName_TX As String
    Private m_OldRef_Sale_Dtl_CD As String
    Private m_OldTrans_DT As Date?
    Private m_OldAmnt_Nr As Decimal?
    Private m_OldQty As Decimal?
    Private m_OldReg_Num_NR As Decimal?
    Private m_OldUsers_UserID As Decimal?
    Private m_OldUser_ID As Decimal?
    Private m_OldPOS_Sale_NR As Decimal?

    ''' <summary>
    ''' Baseline values, set only by AcceptChanges and exposed through the read-only Original
    ''' properties.
    ''' </summary>
    Private m_OrgStore_ID As Decimal?
    Private m_OrgStoreName As String
    Private m_OrgRef_Discount_Level_ID As Decimal?
    Private m_OrgName_TX As String
    Private m_OrgRef_Sale_Dtl_CD As String
    Private m_OrgTrans_DT As Date?
    Private m_OrgAmnt_Nr As Decimal?
    Private m_OrgQty As Decimal?
    Private m_OrgReg_Num_NR As Decimal?
    Private m_OrgUsers_UserID As Decimal?
    Private m_OrgUser_ID As Decimal?
    Private m_OrgPOS_Sale_NR As Decimal?

#End Region

    ''' <summary>
    ''' Friend so that the owning collection can set it directly; CancelEdit uses it to drop a new
    ''' object that is being cancelled.
    ''' </summary>
    Friend m_ParentList As V_DiscountSummaryReportCollection

    ' Create a New V_DiscountSummaryReport
    Public Sub New()
        ' Everything else about a blank object is left to LoadNew in the base class.
        LoadNew()
    End Sub

    ' Create a V_DiscountSummaryReport from Key Fields
    Public Sub New(ByVal nStore_ID As Decimal?, ByVal nStoreName As String, ByVal nRef_Discount_Level_ID As Decimal?, ByVal nName_TX As String, ByVal nRef_Sale_Dtl_CD As String, ByVal nTrans_DT As Date?, ByVal nAmnt_Nr As Decimal?, ByVal nQty As Decimal?, ByVal nReg_Num_NR As Decimal?, ByVal nUsers_UserID As Decimal?, ByVal nUser_ID As Decimal?, ByVal nPOS_Sale_NR As Decimal?)
        ' Fields are assigned directly, so no property-change notification fires, LoadNew is not
        ' called, and the Original and Old copies stay unset until AcceptChanges or BeginEdit
        ' runs.
        m_Store_ID = nStore_ID
        m_StoreName = nStoreName
        m_Ref_Discount_Level_ID = nRef_Discount_Level_ID
        m_Name_TX = nName_TX
        m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
        m_Trans_DT = nTrans_DT
        m_Amnt_Nr = nAmnt_Nr
        m_Qty = nQty
        m_Reg_Num_NR = nReg_Num_NR
        m_Users_UserID = nUsers_UserID
        m_User_ID = nUser_ID
        m_POS_Sale_NR = nPOS_Sale_NR
    End Sub

    ' Get/Set Common Properties.  
    ' Encapsulated in part to avoid common programming mistakes.

    Public Property ParentList() As V_DiscountSummaryReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_DiscountSummaryReportCollection)
            m_ParentList = Value
        End Set
    End Property

    ' Accept Changes sets the Original variables equal to the current values
    '   When a dataobjects changes are accepted, it also calls accept changes for all child objects
    Public Overrides Sub AcceptChanges()

        ' Set the Original variables equal to the current values
        m_OrgStore_ID = m_Store_ID
        m_OrgStoreName = m_StoreName
        m_OrgRef_Discount_Level_ID = m_Ref_Discount_Level_ID
        m_OrgName_TX = m_Name_TX
        m_OrgRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
        m_OrgTrans_DT = m_Trans_DT
        m_OrgAmnt_Nr = m_Amnt_Nr
        m_OrgQty = m_Qty
        m_OrgReg_Num_NR = m_Reg_Num_NR
        m_OrgUsers_UserID = m_Users_UserID
        m_OrgUser_ID = m_User_ID
        m_OrgPOS_Sale_NR = m_POS_Sale_NR

        ' The base call comes after the Original fields are copied, so whatever the base does on
        ' accept already sees the new baseline.
        MyBase.AcceptChanges()

    End Sub

    ' BeginEdit saves the current database values to an Old area in case the edit is cancelled
    '   Note: BeginEdit has no effect on child dataobjects
    Public Overrides Sub BeginEdit()

        ' The snapshot is taken only when no edit is open, so a second BeginEdit call does not
        ' overwrite the values that CancelEdit will restore.
        If Not m_Editing Then
            ' Set the Old variables to the current values
            m_OldStore_ID = m_Store_ID
            m_OldStoreName = m_StoreName
            m_OldRef_Discount_Level_ID = m_Ref_Discount_Level_ID
            m_OldName_TX = m_Name_TX
            m_OldRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
            m_OldTrans_DT = m_Trans_DT
            m_OldAmnt_Nr = m_Amnt_Nr
            m_OldQty = m_Qty
            m_OldReg_Num_NR = m_Reg_Num_NR
            m_OldUsers_UserID = m_Users_UserID
            m_OldUser_ID = m_User_ID
            m_OldPOS_Sale_NR = m_POS_Sale_NR

        End If
        ' Stays True until CancelEdit clears it; AcceptChanges does not reset it here.
        m_Editing = True

    End Sub

    ' CancelChanges/Edit restores the original values of the object if the object's edits are cancelled.
    '   If the cancelled Object is a NewObject (Added by the User), then the object is removed from its parent list

    Public Overrides Sub CancelEdit()
        ' Values are restored only while an edit is open, so calling CancelEdit without BeginEdit
        ' leaves the fields unchanged.
        If m_Editing Then
            ' Restore the Old variables to the current values
            m_Store_ID = m_OldStore_ID
            m_StoreName = m_OldStoreName
            m_Ref_Discount_Level_ID = m_OldRef_Discount_Level_ID
            m_Name_TX = m_OldName_TX
            m_Ref_Sale_Dtl_CD = m_OldRef_Sale_Dtl_CD
            m_Trans_DT = m_OldTrans_DT
            m_Amnt_Nr = m_OldAmnt_Nr
            m_Qty = m_OldQty
            m_Reg_Num_NR = m_OldReg_Num_NR
            m_Users_UserID = m_OldUsers_UserID
            m_User_ID = m_OldUser_ID
            m_POS_Sale_NR = m_OldPOS_Sale_NR

        End If
        ' This check does not depend on m_Editing, so a new object in a list is removed even when
        ' no edit was begun.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
        m_Editing = False
    End Sub
#Region "Public Properties"

    ''' <summary>
    ''' A plain property with no change notification, unlike the data properties below.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get
            ' Both branches return the field unchanged; the nullable value passes through as it
            ' is.
            If m_Store_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Store_ID
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Three cases raise a change: Nothing to a value, a value to Nothing, or one value to
            ' a different one. Setting Nothing over Nothing does nothing. Decimal equality
            ' compares numbers, not scale: with the field at 5, setting 5.00 raises no event and
            ' keeps 5, while setting 0 over Nothing stores 0 and notifies.
            If Value IsNot Nothing And m_Store_ID Is Nothing Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID IsNot Nothing And Value Is Nothing Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Value IsNot Nothing AndAlso m_Store_ID IsNot Nothing AndAlso Not Value.Equals(m_Store_ID) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    Public Property StoreName() As String
        Get
            Return m_StoreName
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string count as the same here: setting "" over Nothing, or
            ' Nothing over "", changes nothing and raises no event. Non-empty strings are compared
            ' with String.Equals, which is case-sensitive, so "a" to "A" counts as a change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_StoreName) Then
                m_StoreName = Value
                NotifyPropertyChanged("StoreName")
            ElseIf Not String.IsNullOrEmpty(m_StoreName) And String.IsNullOrEmpty(Value) Then
                m_StoreName = Value
                NotifyPropertyChanged("StoreName")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_StoreName) AndAlso Not Value.Equals(m_StoreName) Then
                m_StoreName = Value
                NotifyPropertyChanged("StoreName")
            End If
        End Set
    End Property

    Public Property Ref_Discount_Level_ID() As Decimal?
        Get
            If m_Ref_Discount_Level_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Ref_Discount_Level_ID
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three-way rule as Store_ID: a change is raised only when exactly one side is
            ' Nothing or when both values differ.
            If Value IsNot Nothing And m_Ref_Discount_Level_ID Is Nothing Then
                m_Ref_Discount_Level_ID = Value
                NotifyPropertyChanged("Ref_Discount_Level_ID")
            ElseIf m_Ref_Discount_Level_ID IsNot Nothing And Value Is Nothing Then
                m_Ref_Discount_Level_ID = Value
                NotifyPropertyChanged("Ref_Discount_Level_ID")
            ElseIf Value IsNot Nothing AndAlso m_Ref_Discount_Level_ID IsNot Nothing AndAlso Not Value.Equals(m_Ref_Discount_Level_ID) Then
                m_Ref_Discount_Level_ID = Value
                NotifyPropertyChanged("Ref_Discount_Level_ID")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty-string rule as StoreName: moving between Nothing and "" is not a change.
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

    Public Property Ref_Sale_Dtl_CD() As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(ByVal Value As String)
            ' Same empty-string rule as StoreName; the case-sensitive comparison also applies to
            ' this code value.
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

    Public Property Trans_DT() As Date?
        Get
            If m_Trans_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Trans_DT
            End If
        End Get
        Set(ByVal Value As Date?)
            ' DateTime equality compares ticks only, so a value that differs only in its Kind
            ' raises no change and the old Kind is kept.
            If Value IsNot Nothing And m_Trans_DT Is Nothing Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf m_Trans_DT IsNot Nothing And Value Is Nothing Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf Value IsNot Nothing AndAlso m_Trans_DT IsNot Nothing AndAlso Not Value.Equals(m_Trans_DT) Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            End If
        End Set
    End Property

    Public Property Amnt_Nr() As Decimal?
        Get
            If m_Amnt_Nr Is Nothing Then
                Return Nothing
            Else
                Return m_Amnt_Nr
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three-way nullable rule as Store_ID; 10.50 over 10.5 is treated as equal.
            If Value IsNot Nothing And m_Amnt_Nr Is Nothing Then
                m_Amnt_Nr = Value
                NotifyPropertyChanged("Amnt_Nr")
            ElseIf m_Amnt_Nr IsNot Nothing And Value Is Nothing Then
                m_Amnt_Nr = Value
                NotifyPropertyChanged("Amnt_Nr")
            ElseIf Value IsNot Nothing AndAlso m_Amnt_Nr IsNot Nothing AndAlso Not Value.Equals(m_Amnt_Nr) Then
                m_Amnt_Nr = Value
                NotifyPropertyChanged("Amnt_Nr")
            End If
        End Set
    End Property

    Public Property Qty() As Decimal?
        Get
            If m_Qty Is Nothing Then
                Return Nothing
            Else
                Return m_Qty
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same nullable change rule as Store_ID.
            If Value IsNot Nothing And m_Qty Is Nothing Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
            ElseIf m_Qty IsNot Nothing And Value Is Nothing Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
            ElseIf Value IsNot Nothing AndAlso m_Qty IsNot Nothing AndAlso Not Value.Equals(m_Qty) Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
            End If
        End Set
    End Property

    Public Property Reg_Num_NR() As Decimal?
        Get
            If m_Reg_Num_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Reg_Num_NR
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same nullable change rule as Store_ID.
            If Value IsNot Nothing And m_Reg_Num_NR Is Nothing Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf m_Reg_Num_NR IsNot Nothing And Value Is Nothing Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf Value IsNot Nothing AndAlso m_Reg_Num_NR IsNot Nothing AndAlso Not Value.Equals(m_Reg_Num_NR) Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            End If
        End Set
    End Property

    Public Property Users_UserID() As Decimal?
        Get
            If m_Users_UserID Is Nothing Then
                Return Nothing
            Else
                Return m_Users_UserID
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same nullable change rule as Store_ID; this value is stored separately from User_ID.
            If Value IsNot Nothing And m_Users_UserID Is Nothing Then
                m_Users_UserID = Value
                NotifyPropertyChanged("Users_UserID")
            ElseIf m_Users_UserID IsNot Nothing And Value Is Nothing Then
                m_Users_UserID = Value
                NotifyPropertyChanged("Users_UserID")
            ElseIf Value IsNot Nothing AndAlso m_Users_UserID IsNot Nothing AndAlso Not Value.Equals(m_Users_UserID) Then
                m_Users_UserID = Value
                NotifyPropertyChanged("Users_UserID")
            End If
        End Set
    End Property

    Public Property User_ID() As Decimal?
        Get
            If m_User_ID Is Nothing Then
                Return Nothing
            Else
                Return m_User_ID
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same nullable change rule as Store_ID.
            If Value IsNot Nothing And m_User_ID Is Nothing Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            ElseIf m_User_ID IsNot Nothing And Value Is Nothing Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            ElseIf Value IsNot Nothing AndAlso m_User_ID IsNot Nothing AndAlso Not Value.Equals(m_User_ID) Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            End If
        End Set
    End Property

    Public Property POS_Sale_NR() As Decimal?
        Get
            If m_POS_Sale_NR Is Nothing Then
                Return Nothing
            Else
                Return m_POS_Sale_NR
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same nullable change rule as Store_ID.
            If Value IsNot Nothing And m_POS_Sale_NR Is Nothing Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf m_POS_Sale_NR IsNot Nothing And Value Is Nothing Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf Value IsNot Nothing AndAlso m_POS_Sale_NR IsNot Nothing AndAlso Not Value.Equals(m_POS_Sale_NR) Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            End If
        End Set
    End Property

#End Region

#Region "Public Original Value properties"

    ''' <summary>
    ''' These return the values from the last AcceptChanges, so before any accept they are Nothing;
    ''' comparing them with the current properties shows what has changed since.
    ''' </summary>
    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStoreName() As String
        Get
            Return m_OrgStoreName
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Discount_Level_ID() As Decimal?
        Get
            Return m_OrgRef_Discount_Level_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Sale_Dtl_CD() As String
        Get
            Return m_OrgRef_Sale_Dtl_CD
        End Get
    End Property

    Public ReadOnly Property OriginalTrans_DT() As Date?
        Get
            Return m_OrgTrans_DT
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_Nr() As Decimal?
        Get
            Return m_OrgAmnt_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalQty() As Decimal?
        Get
            Return m_OrgQty
        End Get
    End Property

    Public ReadOnly Property OriginalReg_Num_NR() As Decimal?
        Get
            Return m_OrgReg_Num_NR
        End Get
    End Property

    Public ReadOnly Property OriginalUsers_UserID() As Decimal?
        Get
            Return m_OrgUsers_UserID
        End Get
    End Property

    Public ReadOnly Property OriginalUser_ID() As Decimal?
        Get
            Return m_OrgUser_ID
        End Get
    End Property

    Public ReadOnly Property OriginalPOS_Sale_NR() As Decimal?
        Get
            Return m_OrgPOS_Sale_NR
        End Get
    End Property

#End Region

    ''' <summary>
    ''' No key value is exposed for this object; callers asking the base class for PkId always get
    ''' Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' The one-argument overload always accepts the loaded values as the new originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_DiscountSummaryReport)
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoV_DiscountSummaryReport, ByVal Accept As Boolean)
        ' Every field below goes through its property setter, so the empty-string and equality
        ' rules apply: a DTO field that is Nothing will not replace a current "" in a string
        ' property.
        Me.StartDataLoad()
        ' The DTO reference is kept, not copied, until the next GetDto replaces it.
        Me.m_Dto = dto

        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is set before the data fields, inside the same load bracket.
        Me.IsDeleted = dto.IsDeleted
        Me.Store_ID = dto.Store_ID
        Me.StoreName = dto.StoreName
        Me.Ref_Discount_Level_ID = dto.Ref_Discount_Level_ID
        Me.Name_TX = dto.Name_TX
        Me.Ref_Sale_Dtl_CD = dto.Ref_Sale_Dtl_CD
        Me.Trans_DT = dto.Trans_DT
        Me.Amnt_Nr = dto.Amnt_Nr
        Me.Qty = dto.Qty
        Me.Reg_Num_NR = dto.Reg_Num_NR
        Me.Users_UserID = dto.Users_UserID
        Me.User_ID = dto.User_ID
        Me.POS_Sale_NR = dto.POS_Sale_NR
        Me.EndDataLoad()

        ' With Accept False the Original values keep their earlier baseline, so the loaded values
        ' show as changes against it.
        If Accept Then
            Me.AcceptChanges()
        End If

        ' Runs after the accept step and outside the StartDataLoad and EndDataLoad bracket.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_DiscountSummaryReport
        ' A new DTO is built on every call, so earlier DTOs returned by this method are not
        ' updated afterwards.
        m_Dto = New dtoV_DiscountSummaryReport()
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted wins over HasChanges: an inserted object never gets HasChanges set here, and
        ' an unchanged object leaves HasChanges at the DTO's own default.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If

        m_Dto.Store_ID = Me.Store_ID
        m_Dto.StoreName = Me.StoreName
        m_Dto.Ref_Discount_Level_ID = Me.Ref_Discount_Level_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD
        m_Dto.Trans_DT = Me.Trans_DT
        m_Dto.Amnt_Nr = Me.Amnt_Nr
        m_Dto.Qty = Me.Qty
        m_Dto.Reg_Num_NR = Me.Reg_Num_NR
        m_Dto.Users_UserID = Me.Users_UserID
        m_Dto.User_ID = Me.User_ID
        m_Dto.POS_Sale_NR = Me.POS_Sale_NR
        ' Runs after all scalar fields are on m_Dto and before it is returned.
        GetChildDtos()
        Return m_Dto
    End Function

    Public Function GetClone() As V_DiscountSummaryReport
        ' The clone is built through the parameterless constructor and the property setters, with
        ' a new DtoGUID. IsDeleted, ParentList and the Original and Old values are not carried
        ' over, so the clone has no accepted baseline until AcceptChanges is called on it.
        Return New V_DiscountSummaryReport() With { _
            .DtoGUID = Guid.NewGuid(), _
            .Store_ID = Me.Store_ID, _
            .StoreName = Me.StoreName, _
            .Ref_Discount_Level_ID = Me.Ref_Discount_Level_ID, _
            .Name_TX = Me.Name_TX, _
            .Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD, _
            .Trans_DT = Me.Trans_DT, _
            .Amnt_Nr = Me.Amnt_Nr, _
            .Qty = Me.Qty, _
            .Reg_Num_NR = Me.Reg_Num_NR, _
            .Users_UserID = Me.Users_UserID, _
            .User_ID = Me.User_ID, _
            .POS_Sale_NR = Me.POS_Sale_NR _
            }
    End Function

End Class
