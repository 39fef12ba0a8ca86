' Holds one store batch row as an editable business object built on BaseBizDataObject, and maps it
' to and from dtoV_StoreBatchHQ. Each column is kept in three parallel field sets. The first holds
' the current values behind the public properties. The second is an edit snapshot that BeginEdit
' takes and CancelEdit restores. The third is an accepted baseline that AcceptChanges writes and
' the Original properties read. Data usually comes in through LoadDataFromDto, which feeds DTO
' values through the change-aware setters between StartDataLoad and EndDataLoad and then accepts
' them by default. GetDto and GetClone read the current values back out: GetDto into a fresh DTO
' carrying insert and change flags, GetClone into a new object with a new DtoGUID.
Imports GalriVik
Imports PosCommon



''' <summary>
''' The class lists all thirteen columns in many places: the three field sets, the parameterized
''' constructor, AcceptChanges, BeginEdit, CancelEdit, each property and Original property,
''' LoadDataFromDto, GetDto and GetClone. A new column must be added to every one of them, because a
''' step that leaves it out silently skips that column.
''' </summary>
Public Class V_StoreBatchHQ
    Inherits BaseBizDataObject

    ''' <summary>
    ''' This flag sits outside the snapshots, the DTO and the clone, so editing, cancelling,
    ''' reloading or cloning never changes it.
    ''' </summary>
    Private m_Selected As Boolean = False
    ' Private variables
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the DTO most recently passed to LoadDataFromDto or built by GetDto. The reference is
    ''' kept as passed, and each GetDto call replaces it with a new instance.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_StoreBatchHQ
    ''' <summary>
    ''' These are the current values. The parameterized constructor and CancelEdit write them
    ''' directly, without change notification. Every other writer in this class goes through the
    ''' properties.
    ''' </summary>
    Private m_Store_Batch_HQ_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Store_Catalog_ID As Nullable(Of Decimal)
    Private m_Ref_Batch_Status_CD As String
    Private m_Store_Batch_HQ_DT As Nullable(Of DateTime)
    Private m_Log_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Ref_HQ_Store_Batch_Type_CD As String
    Private m_Transmit_DT As Nullable(Of DateTime)


    ' Private variables for Original values
    Private m_OldStore_Batch_HQ_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldStore_Catalog_ID As Nullable(Of Decimal)
    Private m_OldRef_Batch_Status_CD As String
    Private m_OldStore_Batch_HQ_DT As Nullable(Of DateTime)
    Private m_OldLog_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldRef_HQ_Store_Batch_Type_CD As String
    Private m_OldTransmit_DT As Nullable(Of DateTime)


    ' Private variables for AcceptChanges
    Private m_OrgStore_Batch_HQ_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgStore_Catalog_ID As Nullable(Of Decimal)
    Private m_OrgRef_Batch_Status_CD As String
    Private m_OrgStore_Batch_HQ_DT As Nullable(Of DateTime)
    Private m_OrgLog_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgRef_HQ_Store_Batch_Type_CD As String
    Private m_OrgTransmit_DT As Nullable(Of DateTime)


    ''' <summary>
    ''' The default goes through the Activ_YN setter, so it raises a change notification like any
    ''' edit. It is skipped when Activ_YN already holds "Y".
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub
    Public Property Selected As Boolean
        Get
            Return m_Selected
        End Get
        Set(value As Boolean)
            m_Selected = value
        End Set
    End Property
    'Private variable for parent list reference
    Friend m_ParentList As V_StoreBatchHQCollection

    ''' <summary>
    ''' GetClone also uses this constructor. LoadNew is inherited and runs before any caller or
    ''' object initializer sets a property, so the initializer can overwrite whatever LoadNew sets.
    ''' </summary>
    Public Sub New()
        MyBase.New
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the current fields directly, so no notifications fire, and an empty string is stored
    ''' exactly as given. LoadNew is not run here, and VB calls the parameterless base constructor
    ''' implicitly. The snapshot and baseline fields stay Nothing, so every Original property
    ''' returns Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(
        ByVal nStore_Batch_HQ_ID As Nullable(Of Decimal),
        ByVal nName_TX As String,
        ByVal nStore_Catalog_ID As Nullable(Of Decimal),
        ByVal nRef_Batch_Status_CD As String,
        ByVal nStore_Batch_HQ_DT As Nullable(Of DateTime),
        ByVal nLog_TX As String,
        ByVal nCreat_DT As Nullable(Of DateTime),
        ByVal nCreat_BY As String,
        ByVal nMod_DT As Nullable(Of DateTime),
        ByVal nMod_BY As String,
        ByVal nActiv_YN As String,
        ByVal nRef_HQ_Store_Batch_Type_CD As String,
        ByVal nTransmit_DT As Nullable(Of DateTime))
        m_Store_Batch_HQ_ID = nStore_Batch_HQ_ID
        m_Name_TX = nName_TX
        m_Store_Catalog_ID = nStore_Catalog_ID
        m_Ref_Batch_Status_CD = nRef_Batch_Status_CD
        m_Store_Batch_HQ_DT = nStore_Batch_HQ_DT
        m_Log_TX = nLog_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Ref_HQ_Store_Batch_Type_CD = nRef_HQ_Store_Batch_Type_CD
        m_Transmit_DT = nTransmit_DT
    End Sub

    ''' <summary>
    ''' CancelEdit uses this reference to remove a new object from its list. When no list is
    ''' assigned, cancelling a new object only rolls back its values.
    ''' </summary>
    Public Property ParentList As V_StoreBatchHQCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_StoreBatchHQCollection)
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Copies every current value into the baseline that the Original properties return, then lets
    ''' the base class finish. For example, load Name_TX = "A" and accept, then set it to "B":
    ''' Name_TX reads "B" while OriginalName_TX stays "A" until the next AcceptChanges.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgStore_Batch_HQ_ID = m_Store_Batch_HQ_ID
        m_OrgName_TX = m_Name_TX
        m_OrgStore_Catalog_ID = m_Store_Catalog_ID
        m_OrgRef_Batch_Status_CD = m_Ref_Batch_Status_CD
        m_OrgStore_Batch_HQ_DT = m_Store_Batch_HQ_DT
        m_OrgLog_TX = m_Log_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgRef_HQ_Store_Batch_Type_CD = m_Ref_HQ_Store_Batch_Type_CD
        m_OrgTransmit_DT = m_Transmit_DT
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only while m_Editing is False. A second BeginEdit during the same edit
    ''' keeps the first snapshot, so a later cancel rolls back to the state before the outermost
    ''' call. This snapshot is separate from the AcceptChanges baseline.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If (Not m_Editing) Then
            m_OldStore_Batch_HQ_ID = m_Store_Batch_HQ_ID
            m_OldName_TX = m_Name_TX
            m_OldStore_Catalog_ID = m_Store_Catalog_ID
            m_OldRef_Batch_Status_CD = m_Ref_Batch_Status_CD
            m_OldStore_Batch_HQ_DT = m_Store_Batch_HQ_DT
            m_OldLog_TX = m_Log_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldRef_HQ_Store_Batch_Type_CD = m_Ref_HQ_Store_Batch_Type_CD
            m_OldTransmit_DT = m_Transmit_DT
        End If
        ' The flag is set after the copy, so the guard above lets only the first call of an edit
        ' take the snapshot.
        m_Editing = True
    End Sub


    ''' <summary>
    ''' Rolls back by writing the fields directly, so no property change notifications are raised
    ''' for the restored values. When no edit is in progress, the values are left as they are.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If (m_Editing) Then
            m_Store_Batch_HQ_ID = m_OldStore_Batch_HQ_ID
            m_Name_TX = m_OldName_TX
            m_Store_Catalog_ID = m_OldStore_Catalog_ID
            m_Ref_Batch_Status_CD = m_OldRef_Batch_Status_CD
            m_Store_Batch_HQ_DT = m_OldStore_Batch_HQ_DT
            m_Log_TX = m_OldLog_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Ref_HQ_Store_Batch_Type_CD = m_OldRef_HQ_Store_Batch_Type_CD
            m_Transmit_DT = m_OldTransmit_DT
        End If

        ' This check sits outside the edit guard. Once ParentList is set, any CancelEdit on a new
        ' object removes it from the list, even if BeginEdit was never called.
        If (m_NewObject = True And m_ParentList IsNot Nothing) Then
            m_ParentList.Remove(Me)
        End If

        m_Editing = False
    End Sub


    ''' <summary>
    ''' Carries the object's identity across DTO round trips. It is not part of any snapshot, its
    ''' setter raises no notification, and GetClone gives the clone a fresh one.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property ' Store_Batch_HQ_ID
    ''' <summary>
    ''' The getter rebuilds the Nullable from the stored value, which gives the same result as
    ''' returning the field. The setter assigns and notifies only on a real change. Nothing to 5, 5
    ''' to Nothing and 5 to 6 each notify, while 5 to 5 and Nothing to Nothing leave the field
    ''' alone. Every Nullable property below follows the same rule.
    ''' </summary>
    Public Property Store_Batch_HQ_ID As Nullable(Of Decimal)
        Get
            If (m_Store_Batch_HQ_ID.HasValue = False) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Store_Batch_HQ_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue = True And m_Store_Batch_HQ_ID.HasValue = False Then
                m_Store_Batch_HQ_ID = value
                NotifyPropertyChanged("Store_Batch_HQ_ID")
            ElseIf m_Store_Batch_HQ_ID.HasValue = True And value.HasValue = False Then
                m_Store_Batch_HQ_ID = value
                NotifyPropertyChanged("Store_Batch_HQ_ID")
            ElseIf value.HasValue = True AndAlso
        m_Store_Batch_HQ_ID.HasValue = True AndAlso
        value <> m_Store_Batch_HQ_ID Then
                m_Store_Batch_HQ_ID = value
                NotifyPropertyChanged("Store_Batch_HQ_ID")
            End If
        End Set
    End Property ' Name_TX
    ''' <summary>
    ''' The string setters treat Nothing and "" as equal. Starting from Nothing, setting "" matches
    ''' no branch and the field stays Nothing. Starting from "A", setting "" or Nothing stores it
    ''' and notifies. Going from "A" to "a" notifies, because Equals compares ordinally and is
    ''' case-sensitive. Every string property below follows this rule.
    ''' </summary>
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Name_TX) = True Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(m_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso
        (String.IsNullOrEmpty(m_Name_TX) = False AndAlso
        value.Equals(m_Name_TX) = False) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property ' Store_Catalog_ID
    ''' <summary>
    ''' Decimal equality is numeric, so setting 5.0 over a stored 5 counts as unchanged. The field
    ''' then keeps its earlier scale and no notification fires.
    ''' </summary>
    Public Property Store_Catalog_ID As Nullable(Of Decimal)
        Get
            If (m_Store_Catalog_ID.HasValue = False) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Store_Catalog_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue = True And m_Store_Catalog_ID.HasValue = False Then
                m_Store_Catalog_ID = value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf m_Store_Catalog_ID.HasValue = True And value.HasValue = False Then
                m_Store_Catalog_ID = value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf value.HasValue = True AndAlso
        m_Store_Catalog_ID.HasValue = True AndAlso
        value <> m_Store_Catalog_ID Then
                m_Store_Catalog_ID = value
                NotifyPropertyChanged("Store_Catalog_ID")
            End If
        End Set
    End Property ' Ref_Batch_Status_CD
    ''' <summary>
    ''' The code is stored without trimming or case folding, so "A " and "A" count as different
    ''' values and switching between them notifies.
    ''' </summary>
    Public Property Ref_Batch_Status_CD As String
        Get
            Return m_Ref_Batch_Status_CD
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Ref_Batch_Status_CD) = True Then
                m_Ref_Batch_Status_CD = value
                NotifyPropertyChanged("Ref_Batch_Status_CD")
            ElseIf String.IsNullOrEmpty(m_Ref_Batch_Status_CD) = False And String.IsNullOrEmpty(value) = True Then
                m_Ref_Batch_Status_CD = value
                NotifyPropertyChanged("Ref_Batch_Status_CD")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso
        (String.IsNullOrEmpty(m_Ref_Batch_Status_CD) = False AndAlso
        value.Equals(m_Ref_Batch_Status_CD) = False) Then
                m_Ref_Batch_Status_CD = value
                NotifyPropertyChanged("Ref_Batch_Status_CD")
            End If
        End Set
    End Property ' Store_Batch_HQ_DT
    ''' <summary>
    ''' DateTime equality compares ticks only, so two values that differ by a single tick count as a
    ''' change and are stored.
    ''' </summary>
    Public Property Store_Batch_HQ_DT As Nullable(Of DateTime)
        Get
            If (m_Store_Batch_HQ_DT.HasValue = False) Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(m_Store_Batch_HQ_DT.Value)
            End If
        End Get
        Set(value As Nullable(Of DateTime))
            If value.HasValue = True And m_Store_Batch_HQ_DT.HasValue = False Then
                m_Store_Batch_HQ_DT = value
                NotifyPropertyChanged("Store_Batch_HQ_DT")
            ElseIf m_Store_Batch_HQ_DT.HasValue = True And value.HasValue = False Then
                m_Store_Batch_HQ_DT = value
                NotifyPropertyChanged("Store_Batch_HQ_DT")
            ElseIf value.HasValue = True AndAlso
        m_Store_Batch_HQ_DT.HasValue = True AndAlso
        value <> m_Store_Batch_HQ_DT Then
                m_Store_Batch_HQ_DT = value
                NotifyPropertyChanged("Store_Batch_HQ_DT")
            End If
        End Set
    End Property ' Log_TX
    Public Property Log_TX As String
        Get
            Return m_Log_TX
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Log_TX) = True Then
                m_Log_TX = value
                NotifyPropertyChanged("Log_TX")
            ElseIf String.IsNullOrEmpty(m_Log_TX) = False And String.IsNullOrEmpty(value) = True Then
                m_Log_TX = value
                NotifyPropertyChanged("Log_TX")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso
        (String.IsNullOrEmpty(m_Log_TX) = False AndAlso
        value.Equals(m_Log_TX) = False) Then
                m_Log_TX = value
                NotifyPropertyChanged("Log_TX")
            End If
        End Set
    End Property ' Creat_DT
    Public Property Creat_DT As Nullable(Of DateTime)
        Get
            If (m_Creat_DT.HasValue = False) Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(m_Creat_DT.Value)
            End If
        End Get
        Set(value As Nullable(Of DateTime))
            If value.HasValue = True And m_Creat_DT.HasValue = False Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue = True And value.HasValue = False Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue = True AndAlso
        m_Creat_DT.HasValue = True AndAlso
        value <> m_Creat_DT Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property ' Creat_BY
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Creat_BY) = True Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(m_Creat_BY) = False And String.IsNullOrEmpty(value) = True Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso
        (String.IsNullOrEmpty(m_Creat_BY) = False AndAlso
        value.Equals(m_Creat_BY) = False) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property ' Mod_DT
    Public Property Mod_DT As Nullable(Of DateTime)
        Get
            If (m_Mod_DT.HasValue = False) Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(m_Mod_DT.Value)
            End If
        End Get
        Set(value As Nullable(Of DateTime))
            If value.HasValue = True And m_Mod_DT.HasValue = False Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue = True And value.HasValue = False Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue = True AndAlso
        m_Mod_DT.HasValue = True AndAlso
        value <> m_Mod_DT Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property ' Mod_BY
    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Mod_BY) = True Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(m_Mod_BY) = False And String.IsNullOrEmpty(value) = True Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso
        (String.IsNullOrEmpty(m_Mod_BY) = False AndAlso
        value.Equals(m_Mod_BY) = False) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property ' Activ_YN
    ''' <summary>
    ''' LoadDefaults is the only code here that gives this column a value of its own ("Y"). The
    ''' setter accepts any non-empty string without checking it.
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Activ_YN) = True Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(m_Activ_YN) = False And String.IsNullOrEmpty(value) = True Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso
        (String.IsNullOrEmpty(m_Activ_YN) = False AndAlso
        value.Equals(m_Activ_YN) = False) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property ' Ref_HQ_Store_Batch_Type_CD
    Public Property Ref_HQ_Store_Batch_Type_CD As String
        Get
            Return m_Ref_HQ_Store_Batch_Type_CD
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Ref_HQ_Store_Batch_Type_CD) = True Then
                m_Ref_HQ_Store_Batch_Type_CD = value
                NotifyPropertyChanged("Ref_HQ_Store_Batch_Type_CD")
            ElseIf String.IsNullOrEmpty(m_Ref_HQ_Store_Batch_Type_CD) = False And String.IsNullOrEmpty(value) = True Then
                m_Ref_HQ_Store_Batch_Type_CD = value
                NotifyPropertyChanged("Ref_HQ_Store_Batch_Type_CD")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso
        (String.IsNullOrEmpty(m_Ref_HQ_Store_Batch_Type_CD) = False AndAlso
        value.Equals(m_Ref_HQ_Store_Batch_Type_CD) = False) Then
                m_Ref_HQ_Store_Batch_Type_CD = value
                NotifyPropertyChanged("Ref_HQ_Store_Batch_Type_CD")
            End If
        End Set
    End Property ' Transmit_DT
    ''' <summary>
    ''' Because only ticks are compared, the same ticks marked Local and Utc count as unchanged, and
    ''' the Kind already stored is kept.
    ''' </summary>
    Public Property Transmit_DT As Nullable(Of DateTime)
        Get
            If (m_Transmit_DT.HasValue = False) Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(m_Transmit_DT.Value)
            End If
        End Get
        Set(value As Nullable(Of DateTime))
            If value.HasValue = True And m_Transmit_DT.HasValue = False Then
                m_Transmit_DT = value
                NotifyPropertyChanged("Transmit_DT")
            ElseIf m_Transmit_DT.HasValue = True And value.HasValue = False Then
                m_Transmit_DT = value
                NotifyPropertyChanged("Transmit_DT")
            ElseIf value.HasValue = True AndAlso
        m_Transmit_DT.HasValue = True AndAlso
        value <> m_Transmit_DT Then
                m_Transmit_DT = value
                NotifyPropertyChanged("Transmit_DT")
            End If
        End Set
    End Property ' Original Store_Batch_HQ_ID
    ''' <summary>
    ''' The Original properties return the baseline from the last AcceptChanges. BeginEdit,
    ''' CancelEdit and property sets leave them unchanged. Comparing a property with its Original
    ''' counterpart shows whether that column changed since the last accept.
    ''' </summary>
    Public ReadOnly Property OriginalStore_Batch_HQ_ID As Nullable(Of Decimal)
        Get
            Return m_OrgStore_Batch_HQ_ID
        End Get
    End Property ' Original Name_TX
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property ' Original Store_Catalog_ID
    Public ReadOnly Property OriginalStore_Catalog_ID As Nullable(Of Decimal)
        Get
            Return m_OrgStore_Catalog_ID
        End Get
    End Property ' Original Ref_Batch_Status_CD
    Public ReadOnly Property OriginalRef_Batch_Status_CD As String
        Get
            Return m_OrgRef_Batch_Status_CD
        End Get
    End Property ' Original Store_Batch_HQ_DT
    Public ReadOnly Property OriginalStore_Batch_HQ_DT As Nullable(Of DateTime)
        Get
            Return m_OrgStore_Batch_HQ_DT
        End Get
    End Property ' Original Log_TX
    Public ReadOnly Property OriginalLog_TX As String
        Get
            Return m_OrgLog_TX
        End Get
    End Property ' Original Creat_DT
    Public ReadOnly Property OriginalCreat_DT As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property ' Original Creat_BY
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property ' Original Mod_DT
    Public ReadOnly Property OriginalMod_DT As Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property ' Original Mod_BY
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property ' Original Activ_YN
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property ' Original Ref_HQ_Store_Batch_Type_CD
    Public ReadOnly Property OriginalRef_HQ_Store_Batch_Type_CD As String
        Get
            Return m_OrgRef_HQ_Store_Batch_Type_CD
        End Get
    End Property ' Original Transmit_DT
    Public ReadOnly Property OriginalTransmit_DT As Nullable(Of DateTime)
        Get
            Return m_OrgTransmit_DT
        End Get
    End Property ' This object's primary key.

    ''' <summary>
    ''' Boxing the Nullable key gives Nothing when it has no value, and a boxed Decimal otherwise.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Implicit type conversion for Tables with Composite Primary keys might not work.
            ' If you have trouble, replace this code with a solution specific to your application.
            Return Store_Batch_HQ_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values become the Original baseline at once.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_StoreBatchHQ)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values pass through the setters, so only columns that differ are written, and an empty DTO
    ''' string never replaces a Nothing field. When the object already holds data, any column that
    ''' is Nothing in the DTO gets cleared. With Accept False, the Original properties keep their
    ''' earlier values. dto must not be Nothing, because its members are read directly.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_StoreBatchHQ, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Store_Batch_HQ_ID = dto.Store_Batch_HQ_ID
        Name_TX = dto.Name_TX
        Store_Catalog_ID = dto.Store_Catalog_ID
        Ref_Batch_Status_CD = dto.Ref_Batch_Status_CD
        Store_Batch_HQ_DT = dto.Store_Batch_HQ_DT
        Log_TX = dto.Log_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Ref_HQ_Store_Batch_Type_CD = dto.Ref_HQ_Store_Batch_Type_CD
        Transmit_DT = dto.Transmit_DT
        EndDataLoad()
        ' AcceptChanges runs after EndDataLoad, and LoadDataInChildDtos runs last, after any
        ' accept.
        If Accept = True Then
            AcceptChanges()
        End If
        ' Load Data for all child objects
        LoadDataInChildDtos()
    End Sub


    ''' <summary>
    ''' Builds a new DTO on every call instead of updating the loaded one, and stores it in m_Dto.
    ''' IsInserted takes precedence. An inserted object's DTO gets IsInserted and leaves HasChanges
    ''' unset. An existing object's DTO gets HasChanges only when the object has changes. IsDeleted
    ''' is copied as is in both cases.
    ''' </summary>
    Public Function GetDto() As dtoV_StoreBatchHQ
        m_Dto = New dtoV_StoreBatchHQ()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        If IsInserted = True Then
            m_Dto.IsInserted = True
        Else
            If HasChanges = True Then
                m_Dto.HasChanges = True
            End If
        End If
        m_Dto.Store_Batch_HQ_ID = Store_Batch_HQ_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Store_Catalog_ID = Store_Catalog_ID
        m_Dto.Ref_Batch_Status_CD = Ref_Batch_Status_CD
        m_Dto.Store_Batch_HQ_DT = Store_Batch_HQ_DT
        m_Dto.Log_TX = Log_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Ref_HQ_Store_Batch_Type_CD = Ref_HQ_Store_Batch_Type_CD
        m_Dto.Transmit_DT = Transmit_DT
        ' GetChildDtos runs after m_Dto holds the new DTO with all its columns filled.
        GetChildDtos()
        Return m_Dto
    End Function

    ' Clone a new object from this one, assign a new DtoGuid, and return the clone.
    Public Function GetClone() As V_StoreBatchHQ
        ' The clone comes from the parameterless constructor and gets its values through the
        ' property setters, so it raises its own notifications. It keeps the same
        ' Store_Batch_HQ_ID, so two objects share one key. IsDeleted, Selected, ParentList and the
        ' Original baseline are not copied.
        Return New V_StoreBatchHQ() With {
            .DtoGUID = Guid.NewGuid(),
            .Store_Batch_HQ_ID = Store_Batch_HQ_ID,
            .Name_TX = Name_TX,
            .Store_Catalog_ID = Store_Catalog_ID,
            .Ref_Batch_Status_CD = Ref_Batch_Status_CD,
            .Store_Batch_HQ_DT = Store_Batch_HQ_DT,
            .Log_TX = Log_TX,
            .Creat_DT = Creat_DT,
            .Creat_BY = Creat_BY,
            .Mod_DT = Mod_DT,
            .Mod_BY = Mod_BY,
            .Activ_YN = Activ_YN,
            .Ref_HQ_Store_Batch_Type_CD = Ref_HQ_Store_Batch_Type_CD,
            .Transmit_DT = Transmit_DT
        }
    End Function
End Class
