' Holds one batch-deposit record as an editable object built on BaseBizDataObject, keeping each
' column in three parallel field sets: the current values, an edit snapshot and an accepted
' snapshot. BeginEdit copies the current values into the edit snapshot, and CancelEdit copies them
' back. AcceptChanges copies the current values into the accepted snapshot, which the Original
' read-only properties expose. Data comes in through LoadDataFromDto, which passes each DTO value
' through the change-detecting property setters between StartDataLoad and EndDataLoad. Data goes
' out through GetDto, which builds a fresh dtoRegBalBatchDeposit carrying insert or change flags.
Imports GalriVik
Imports PosCommon
Partial Public Class RegBalBatchDeposit
    Inherits BaseBizDataObject
    ''' <summary>
    ''' Taken from the DTO in LoadDataFromDto and written back out in GetDto; GetClone does not copy
    ''' it.
    ''' </summary>
    Private m_DtoGUID As Guid = Nothing
    ''' <summary>
    ''' Refers to whichever DTO was handled last: LoadDataFromDto sets it to the incoming DTO, and
    ''' every GetDto call replaces it with a newly built one.
    ''' </summary>
    Dim m_Dto As dtoRegBalBatchDeposit
    ''' <summary>
    ''' Current column values, read and written through the public properties below; GetDto,
    ''' GetClone and PkId read them through those properties.
    ''' </summary>
    Private m_Reg_Bal_Batch_ID As Decimal?
    Private m_Proc_Total_NR As Decimal?
    Private m_Reg_Bal_Batch_Setup_ID As Decimal?
    Private m_Creat_BY As String
    Private m_Creat_DT As Date?
    Private m_Mod_BY As String
    Private m_Mod_DT As Date?
    Private m_Batch_Total_NR As Decimal?
    Private m_Name_TX As String
    Private m_Url_TX As String
    Private m_Order_NR As Decimal?
    Private m_Desc_TX As String
    Private m_Batch_Dt As Date?
    Private m_Completed_YN As String
    Private m_Source_Accounting_Account_ID As Decimal?
    Private m_Dest_Accounting_Account_ID As Decimal?
    Private m_Vendor_ID As Decimal?
    ''' <summary>
    ''' Edit snapshot, filled by BeginEdit and copied back by CancelEdit; no other member in this
    ''' class reads these fields.
    ''' </summary>
    Private m_OldReg_Bal_Batch_ID As Decimal?
    Private m_OldProc_Total_NR As Decimal?
    Private m_OldReg_Bal_Batch_Setup_ID As Decimal?
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldBatch_Total_NR As Decimal?
    Private m_OldName_TX As String
    Private m_OldUrl_TX As String
    Private m_OldOrder_NR As Decimal?
    Private m_OldDesc_TX As String
    Private m_OldBatch_Dt As Date?
    Private m_OldCompleted_YN As String
    Private m_OldSource_Accounting_Account_ID As Decimal?
    Private m_OldDest_Accounting_Account_ID As Decimal?
    Private m_OldVendor_ID As Decimal?

    ''' <summary>
    ''' Accepted snapshot, written by AcceptChanges and read through the Original properties;
    ''' comparing it with the current values shows what changed since the last accept.
    ''' </summary>
    Private m_OrgReg_Bal_Batch_ID As Decimal?
    Private m_OrgProc_Total_NR As Decimal?
    Private m_OrgReg_Bal_Batch_Setup_ID As Decimal?
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgBatch_Total_NR As Decimal?
    Private m_OrgName_TX As String
    Private m_OrgUrl_TX As String
    Private m_OrgOrder_NR As Decimal?
    Private m_OrgDesc_TX As String
    Private m_OrgBatch_Dt As Date?
    Private m_OrgCompleted_YN As String
    Private m_OrgSource_Accounting_Account_ID As Decimal?
    Private m_OrgDest_Accounting_Account_ID As Decimal?
    Private m_OrgVendor_ID As Decimal?
    ''' <summary>
    ''' Owning collection, reachable assembly-wide as well as through ParentList. CancelEdit removes
    ''' a new object from it when it is set, and skips the removal when it is Nothing.
    ''' </summary>
    Friend m_ParentList As RegBalBatchDepositCollection


    ''' <summary>
    ''' Default constructor, which runs LoadNew; GetClone builds its copy through this path.
    ''' </summary>
    Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Assigns the fields directly rather than through the setters, so no property-change
    ''' notification is raised and neither snapshot is filled; LoadNew is not called on this path.
    ''' Call AcceptChanges afterwards if the Original properties should report these values.
    ''' </summary>
    Sub New(ByVal nReg_Bal_Batch_ID As Decimal?, ByVal nProc_Total_NR As Decimal?, ByVal nReg_Bal_Batch_Setup_ID As Decimal?, ByVal nCreat_BY As String, ByVal nCreat_DT As Date?, ByVal nMod_BY As String, ByVal nMod_DT As Date?, ByVal nBatch_Total_NR As Decimal?, ByVal nName_TX As String, ByVal nUrl_TX As String, ByVal nOrder_NR As Decimal?, ByVal nDesc_TX As String, ByVal nBatch_Dt As Date?, ByVal nCompleted_YN As String, ByVal nSource_Accounting_Account_ID As Decimal?, ByVal nDest_Accounting_Account_ID As Decimal?, ByVal nVendor_ID As Decimal?)
        m_Reg_Bal_Batch_ID = nReg_Bal_Batch_ID
        m_Proc_Total_NR = nProc_Total_NR
        m_Reg_Bal_Batch_Setup_ID = nReg_Bal_Batch_Setup_ID
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Batch_Total_NR = nBatch_Total_NR
        m_Name_TX = nName_TX
        m_Url_TX = nUrl_TX
        m_Order_NR = nOrder_NR
        m_Desc_TX = nDesc_TX
        m_Batch_Dt = nBatch_Dt
        m_Completed_YN = nCompleted_YN
        m_Source_Accounting_Account_ID = nSource_Accounting_Account_ID
        m_Dest_Accounting_Account_ID = nDest_Accounting_Account_ID
        m_Vendor_ID = nVendor_ID
    End Sub
    Public Property ParentList() As RegBalBatchDepositCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As RegBalBatchDepositCollection)
            m_ParentList = Value
        End Set
    End Property
    ''' <summary>
    ''' Makes the current values the new baseline by copying each one into the accepted snapshot.
    ''' For example, after Name_TX changes from "Batch" to "Batch 2" and AcceptChanges runs, both
    ''' Name_TX and OriginalName_TX return "Batch 2".
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgReg_Bal_Batch_ID = m_Reg_Bal_Batch_ID
        m_OrgProc_Total_NR = m_Proc_Total_NR
        m_OrgReg_Bal_Batch_Setup_ID = m_Reg_Bal_Batch_Setup_ID
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgBatch_Total_NR = m_Batch_Total_NR
        m_OrgName_TX = m_Name_TX
        m_OrgUrl_TX = m_Url_TX
        m_OrgOrder_NR = m_Order_NR
        m_OrgDesc_TX = m_Desc_TX
        m_OrgBatch_Dt = m_Batch_Dt
        m_OrgCompleted_YN = m_Completed_YN
        m_OrgSource_Accounting_Account_ID = m_Source_Accounting_Account_ID
        m_OrgDest_Accounting_Account_ID = m_Dest_Accounting_Account_ID
        m_OrgVendor_ID = m_Vendor_ID
        ' The base call comes after the copy, so the snapshot already matches the current values
        ' when the base class runs.
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Takes the edit snapshot only when no edit is already open, so a second BeginEdit before
    ''' CancelEdit keeps the values from the first call. Setting m_Editing at the end is what makes
    ''' those later calls skip the copy.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldReg_Bal_Batch_ID = m_Reg_Bal_Batch_ID
            m_OldProc_Total_NR = m_Proc_Total_NR
            m_OldReg_Bal_Batch_Setup_ID = m_Reg_Bal_Batch_Setup_ID
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldBatch_Total_NR = m_Batch_Total_NR
            m_OldName_TX = m_Name_TX
            m_OldUrl_TX = m_Url_TX
            m_OldOrder_NR = m_Order_NR
            m_OldDesc_TX = m_Desc_TX
            m_OldBatch_Dt = m_Batch_Dt
            m_OldCompleted_YN = m_Completed_YN
            m_OldSource_Accounting_Account_ID = m_Source_Accounting_Account_ID
            m_OldDest_Accounting_Account_ID = m_Dest_Accounting_Account_ID
            m_OldVendor_ID = m_Vendor_ID
        End If
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Restores the edit snapshot only while an edit is open, writing the fields directly, so no
    ''' change notifications are raised for the restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Reg_Bal_Batch_ID = m_OldReg_Bal_Batch_ID
            m_Proc_Total_NR = m_OldProc_Total_NR
            m_Reg_Bal_Batch_Setup_ID = m_OldReg_Bal_Batch_Setup_ID
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Batch_Total_NR = m_OldBatch_Total_NR
            m_Name_TX = m_OldName_TX
            m_Url_TX = m_OldUrl_TX
            m_Order_NR = m_OldOrder_NR
            m_Desc_TX = m_OldDesc_TX
            m_Batch_Dt = m_OldBatch_Dt
            m_Completed_YN = m_OldCompleted_YN
            m_Source_Accounting_Account_ID = m_OldSource_Accounting_Account_ID
            m_Dest_Accounting_Account_ID = m_OldDest_Accounting_Account_ID
            m_Vendor_ID = m_OldVendor_ID
        End If

        ' if this was a NEW object being edited, tell parent list to remove from list.
        If m_NewObject = True And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Primary key, also returned by PkId. The getter hands back the field, or Nothing when it has
    ''' no value. The setter assigns and notifies in three cases only: unset to set, set to unset,
    ''' or both set with unequal values. Assigning the same value, or Nothing over Nothing, does
    ''' nothing. Equality is Decimal equality, so assigning 5.00 over 5.0 counts as no change and
    ''' the field keeps 5.0.
    ''' </summary>
    Public Property Reg_Bal_Batch_ID() As Decimal?
        Get
            If Not m_Reg_Bal_Batch_ID.HasValue Then
                Return Nothing
            Else
                Return m_Reg_Bal_Batch_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Reg_Bal_Batch_ID.HasValue = False Then
                m_Reg_Bal_Batch_ID = Value
                NotifyPropertyChanged("Reg_Bal_Batch_ID")
            ElseIf m_Reg_Bal_Batch_ID.HasValue = True And Value.HasValue = False Then
                m_Reg_Bal_Batch_ID = Value
                NotifyPropertyChanged("Reg_Bal_Batch_ID")
            ElseIf Value.HasValue = True AndAlso m_Reg_Bal_Batch_ID.HasValue = True AndAlso Not Value.Equals(m_Reg_Bal_Batch_ID) Then
                m_Reg_Bal_Batch_ID = Value
                NotifyPropertyChanged("Reg_Bal_Batch_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Uses the same three-case test: going from 12.5 to Nothing takes the second branch and
    ''' notifies once, while a second Nothing matches no branch.
    ''' </summary>
    Public Property Proc_Total_NR() As Decimal?
        Get
            If Not m_Proc_Total_NR.HasValue Then
                Return Nothing
            Else
                Return m_Proc_Total_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Proc_Total_NR.HasValue = False Then
                m_Proc_Total_NR = Value
                NotifyPropertyChanged("Proc_Total_NR")
            ElseIf m_Proc_Total_NR.HasValue = True And Value.HasValue = False Then
                m_Proc_Total_NR = Value
                NotifyPropertyChanged("Proc_Total_NR")
            ElseIf Value.HasValue = True AndAlso m_Proc_Total_NR.HasValue = True AndAlso Not Value.Equals(m_Proc_Total_NR) Then
                m_Proc_Total_NR = Value
                NotifyPropertyChanged("Proc_Total_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Assigning an equal value, such as 3 over 3, matches no branch, so reloading a DTO with the
    ''' same setup id raises nothing for this column.
    ''' </summary>
    Public Property Reg_Bal_Batch_Setup_ID() As Decimal?
        Get
            If Not m_Reg_Bal_Batch_Setup_ID.HasValue Then
                Return Nothing
            Else
                Return m_Reg_Bal_Batch_Setup_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Reg_Bal_Batch_Setup_ID.HasValue = False Then
                m_Reg_Bal_Batch_Setup_ID = Value
                NotifyPropertyChanged("Reg_Bal_Batch_Setup_ID")
            ElseIf m_Reg_Bal_Batch_Setup_ID.HasValue = True And Value.HasValue = False Then
                m_Reg_Bal_Batch_Setup_ID = Value
                NotifyPropertyChanged("Reg_Bal_Batch_Setup_ID")
            ElseIf Value.HasValue = True AndAlso m_Reg_Bal_Batch_Setup_ID.HasValue = True AndAlso Not Value.Equals(m_Reg_Bal_Batch_Setup_ID) Then
                m_Reg_Bal_Batch_Setup_ID = Value
                NotifyPropertyChanged("Reg_Bal_Batch_Setup_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Treats Nothing and the empty string alike through String.IsNullOrEmpty, so switching between
    ''' them is not a change: assigning an empty string over Nothing leaves the field Nothing and
    ''' raises nothing. The final comparison is String.Equals, which is ordinal and case-sensitive,
    ''' so a change in letter case alone counts as a change.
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
    ''' Dates use the same three-case test: two equal dates raise nothing, and clearing a set date
    ''' to Nothing notifies once.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue = True And m_Creat_DT.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue = True And Value.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue = True AndAlso m_Creat_DT.HasValue = True AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Uses the same empty-as-null rule as Creat_BY. If the field holds an empty string, assigning
    ''' Nothing matches no branch and the empty string is kept.
    ''' </summary>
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
    ''' Assigning the date already held, for instance when an unchanged DTO is reloaded, matches
    ''' none of the branches.
    ''' </summary>
    Public Property Mod_DT() As Date?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue = True And m_Mod_DT.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue = True And Value.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue = True AndAlso m_Mod_DT.HasValue = True AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Decimal comparison ignores trailing zeros, so 100.00 over 100 is no change, while 100.01
    ''' over 100 takes the third branch and notifies.
    ''' </summary>
    Public Property Batch_Total_NR() As Decimal?
        Get
            If Not m_Batch_Total_NR.HasValue Then
                Return Nothing
            Else
                Return m_Batch_Total_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Batch_Total_NR.HasValue = False Then
                m_Batch_Total_NR = Value
                NotifyPropertyChanged("Batch_Total_NR")
            ElseIf m_Batch_Total_NR.HasValue = True And Value.HasValue = False Then
                m_Batch_Total_NR = Value
                NotifyPropertyChanged("Batch_Total_NR")
            ElseIf Value.HasValue = True AndAlso m_Batch_Total_NR.HasValue = True AndAlso Not Value.Equals(m_Batch_Total_NR) Then
                m_Batch_Total_NR = Value
                NotifyPropertyChanged("Batch_Total_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A single space is not empty to IsNullOrEmpty, so assigning " " over Nothing takes the first
    ''' branch and notifies.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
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
    ''' <summary>
    ''' The value is stored as given; the setter applies no format check, only the empty-as-null
    ''' change test.
    ''' </summary>
    Public Property Url_TX() As String
        Get
            Return m_Url_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Url_TX) Then
                m_Url_TX = Value
                NotifyPropertyChanged("Url_TX")
            ElseIf Not String.IsNullOrEmpty(m_Url_TX) And String.IsNullOrEmpty(Value) Then
                m_Url_TX = Value
                NotifyPropertyChanged("Url_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Url_TX) AndAlso Not Value.Equals(m_Url_TX) Then
                m_Url_TX = Value
                NotifyPropertyChanged("Url_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Assigning 2 over 2 raises nothing, while 2 over Nothing takes the first branch and notifies.
    ''' </summary>
    Public Property Order_NR() As Decimal?
        Get
            If Not m_Order_NR.HasValue Then
                Return Nothing
            Else
                Return m_Order_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Order_NR.HasValue = False Then
                m_Order_NR = Value
                NotifyPropertyChanged("Order_NR")
            ElseIf m_Order_NR.HasValue = True And Value.HasValue = False Then
                m_Order_NR = Value
                NotifyPropertyChanged("Order_NR")
            ElseIf Value.HasValue = True AndAlso m_Order_NR.HasValue = True AndAlso Not Value.Equals(m_Order_NR) Then
                m_Order_NR = Value
                NotifyPropertyChanged("Order_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clearing a held description with an empty string takes the second branch, so the field then
    ''' holds the empty string rather than Nothing.
    ''' </summary>
    Public Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Desc_TX) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(Value) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX) AndAlso Not Value.Equals(m_Desc_TX) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' DateTime equality compares exact ticks, so moving the date by any amount, even one second,
    ''' takes the third branch.
    ''' </summary>
    Public Property Batch_Dt() As Date?
        Get
            If Not m_Batch_Dt.HasValue Then
                Return Nothing
            Else
                Return m_Batch_Dt.Value
            End If
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue = True And m_Batch_Dt.HasValue = False Then
                m_Batch_Dt = Value
                NotifyPropertyChanged("Batch_Dt")
            ElseIf m_Batch_Dt.HasValue = True And Value.HasValue = False Then
                m_Batch_Dt = Value
                NotifyPropertyChanged("Batch_Dt")
            ElseIf Value.HasValue = True AndAlso m_Batch_Dt.HasValue = True AndAlso Not Value.Equals(m_Batch_Dt) Then
                m_Batch_Dt = Value
                NotifyPropertyChanged("Batch_Dt")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Any non-empty string is accepted; the setter does not restrict it to particular letters, and
    ''' a change of case alone counts as a change.
    ''' </summary>
    Public Property Completed_YN() As String
        Get
            Return m_Completed_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Completed_YN) Then
                m_Completed_YN = Value
                NotifyPropertyChanged("Completed_YN")
            ElseIf Not String.IsNullOrEmpty(m_Completed_YN) And String.IsNullOrEmpty(Value) Then
                m_Completed_YN = Value
                NotifyPropertyChanged("Completed_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Completed_YN) AndAlso Not Value.Equals(m_Completed_YN) Then
                m_Completed_YN = Value
                NotifyPropertyChanged("Completed_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Source and destination ids are set independently, and no member in this class checks how
    ''' they relate to each other.
    ''' </summary>
    Public Property Source_Accounting_Account_ID() As Decimal?
        Get
            If Not m_Source_Accounting_Account_ID.HasValue Then
                Return Nothing
            Else
                Return m_Source_Accounting_Account_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Source_Accounting_Account_ID.HasValue = False Then
                m_Source_Accounting_Account_ID = Value
                NotifyPropertyChanged("Source_Accounting_Account_ID")
            ElseIf m_Source_Accounting_Account_ID.HasValue = True And Value.HasValue = False Then
                m_Source_Accounting_Account_ID = Value
                NotifyPropertyChanged("Source_Accounting_Account_ID")
            ElseIf Value.HasValue = True AndAlso m_Source_Accounting_Account_ID.HasValue = True AndAlso Not Value.Equals(m_Source_Accounting_Account_ID) Then
                m_Source_Accounting_Account_ID = Value
                NotifyPropertyChanged("Source_Accounting_Account_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clearing this id to Nothing notifies only if a value was held before.
    ''' </summary>
    Public Property Dest_Accounting_Account_ID() As Decimal?
        Get
            If Not m_Dest_Accounting_Account_ID.HasValue Then
                Return Nothing
            Else
                Return m_Dest_Accounting_Account_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Dest_Accounting_Account_ID.HasValue = False Then
                m_Dest_Accounting_Account_ID = Value
                NotifyPropertyChanged("Dest_Accounting_Account_ID")
            ElseIf m_Dest_Accounting_Account_ID.HasValue = True And Value.HasValue = False Then
                m_Dest_Accounting_Account_ID = Value
                NotifyPropertyChanged("Dest_Accounting_Account_ID")
            ElseIf Value.HasValue = True AndAlso m_Dest_Accounting_Account_ID.HasValue = True AndAlso Not Value.Equals(m_Dest_Accounting_Account_ID) Then
                m_Dest_Accounting_Account_ID = Value
                NotifyPropertyChanged("Dest_Accounting_Account_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The last of the seventeen columns copied, in the same order, by LoadDataFromDto, GetDto and
    ''' GetClone.
    ''' </summary>
    Public Property Vendor_ID() As Decimal?
        Get
            If Not m_Vendor_ID.HasValue Then
                Return Nothing
            Else
                Return m_Vendor_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Vendor_ID.HasValue = False Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue = True And Value.HasValue = False Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Value.HasValue = True AndAlso m_Vendor_ID.HasValue = True AndAlso Not Value.Equals(m_Vendor_ID) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' These values come from the accepted snapshot and change only when AcceptChanges runs; the
    ''' setters and CancelEdit leave them as they were.
    ''' </summary>
    Public ReadOnly Property OriginalReg_Bal_Batch_ID As Decimal?
        Get
            Return m_OrgReg_Bal_Batch_ID
        End Get
    End Property
    Public ReadOnly Property OriginalProc_Total_NR As Decimal?
        Get
            Return m_OrgProc_Total_NR
        End Get
    End Property
    Public ReadOnly Property OriginalReg_Bal_Batch_Setup_ID As Decimal?
        Get
            Return m_OrgReg_Bal_Batch_Setup_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalBatch_Total_NR As Decimal?
        Get
            Return m_OrgBatch_Total_NR
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalUrl_TX As String
        Get
            Return m_OrgUrl_TX
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_NR As Decimal?
        Get
            Return m_OrgOrder_NR
        End Get
    End Property
    Public ReadOnly Property OriginalDesc_TX As String
        Get
            Return m_OrgDesc_TX
        End Get
    End Property
    Public ReadOnly Property OriginalBatch_Dt As Date?
        Get
            Return m_OrgBatch_Dt
        End Get
    End Property
    Public ReadOnly Property OriginalCompleted_YN As String
        Get
            Return m_OrgCompleted_YN
        End Get
    End Property
    Public ReadOnly Property OriginalSource_Accounting_Account_ID As Decimal?
        Get
            Return m_OrgSource_Accounting_Account_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDest_Accounting_Account_ID As Decimal?
        Get
            Return m_OrgDest_Accounting_Account_ID
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_ID As Decimal?
        Get
            Return m_OrgVendor_ID
        End Get
    End Property
    ''' <summary>
    ''' Boxes Reg_Bal_Batch_ID as the key; an unset id boxes to Nothing rather than to an empty
    ''' Nullable.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Reg_Bal_Batch_ID
        End Get
    End Property

    ''' <summary>
    ''' Passes Accept as True, so the loaded values also become the Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRegBalBatchDeposit)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' dto must not be Nothing, because its members are read without a check. Values go through the
    ''' property setters, so each one meets the change tests above; for example, an empty string
    ''' from the DTO leaves a field that is currently Nothing as Nothing. The Accept step and the
    ''' child loading both run after EndDataLoad.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRegBalBatchDeposit, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Reg_Bal_Batch_ID = dto.Reg_Bal_Batch_ID
        Proc_Total_NR = dto.Proc_Total_NR
        Reg_Bal_Batch_Setup_ID = dto.Reg_Bal_Batch_Setup_ID
        Creat_BY = dto.Creat_BY
        Creat_DT = dto.Creat_DT
        Mod_BY = dto.Mod_BY
        Mod_DT = dto.Mod_DT
        Batch_Total_NR = dto.Batch_Total_NR
        Name_TX = dto.Name_TX
        Url_TX = dto.Url_TX
        Order_NR = dto.Order_NR
        Desc_TX = dto.Desc_TX
        Batch_Dt = dto.Batch_Dt
        Completed_YN = dto.Completed_YN
        Source_Accounting_Account_ID = dto.Source_Accounting_Account_ID
        Dest_Accounting_Account_ID = dto.Dest_Accounting_Account_ID
        Vendor_ID = dto.Vendor_ID
        EndDataLoad()
        ' With Accept False, the Original properties keep their earlier values while the current
        ' values hold the DTO's.
        If Accept Then
            AcceptChanges()
        End If
        ' Runs whether or not Accept is set, and only after any accept has happened.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on every call and stores it in m_Dto before GetChildDtos runs, so children
    ''' are gathered against this fresh instance. Columns are read through the properties, so unset
    ''' columns are passed as Nothing.
    ''' </summary>
    Public Function GetDto() As dtoRegBalBatchDeposit
        m_Dto = New dtoRegBalBatchDeposit()

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted

        ' IsInserted takes precedence: an inserted object sends IsInserted True and leaves
        ' HasChanges at the DTO default. An object that is neither inserted nor changed sets
        ' neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Reg_Bal_Batch_ID = Me.Reg_Bal_Batch_ID
        m_Dto.Proc_Total_NR = Me.Proc_Total_NR
        m_Dto.Reg_Bal_Batch_Setup_ID = Me.Reg_Bal_Batch_Setup_ID
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Batch_Total_NR = Me.Batch_Total_NR
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Url_TX = Me.Url_TX
        m_Dto.Order_NR = Me.Order_NR
        m_Dto.Desc_TX = Me.Desc_TX
        m_Dto.Batch_Dt = Me.Batch_Dt
        m_Dto.Completed_YN = Me.Completed_YN
        m_Dto.Source_Accounting_Account_ID = Me.Source_Accounting_Account_ID
        m_Dto.Dest_Accounting_Account_ID = Me.Dest_Accounting_Account_ID
        m_Dto.Vendor_ID = Me.Vendor_ID

        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the seventeen column values, through the setters, into an object made by the default
    ''' constructor, so they pass the same change tests; for instance, an empty string is not copied
    ''' over a field that is Nothing in the new object. DtoGUID, IsDeleted, ParentList and both
    ''' snapshots are not copied, and AcceptChanges is not called here.
    ''' </summary>
    Public Function GetClone() As RegBalBatchDeposit
        Dim clone = New RegBalBatchDeposit With
            {
                .Reg_Bal_Batch_ID = Me.Reg_Bal_Batch_ID,
                .Proc_Total_NR = Me.Proc_Total_NR,
                .Reg_Bal_Batch_Setup_ID = Me.Reg_Bal_Batch_Setup_ID,
                .Creat_BY = Me.Creat_BY,
                .Creat_DT = Me.Creat_DT,
                .Mod_BY = Me.Mod_BY,
                .Mod_DT = Me.Mod_DT,
                .Batch_Total_NR = Me.Batch_Total_NR,
                .Name_TX = Me.Name_TX,
                .Url_TX = Me.Url_TX,
                .Order_NR = Me.Order_NR,
                .Desc_TX = Me.Desc_TX,
                .Batch_Dt = Me.Batch_Dt,
                .Completed_YN = Me.Completed_YN,
                .Source_Accounting_Account_ID = Me.Source_Accounting_Account_ID,
                .Dest_Accounting_Account_ID = Me.Dest_Accounting_Account_ID,
                .Vendor_ID = Me.Vendor_ID
            }
        ' No parent list is set on the clone by this method.
        Return clone
    End Function
End Class
