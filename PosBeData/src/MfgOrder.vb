' MfgOrder keeps each scalar field in three copies: the current value, an Old copy taken by
' BeginEdit, and an Org copy taken by AcceptChanges. LoadDataFromDto fills the current values from
' a dtoMfgOrder through the property setters, can accept them, and then merges the nested detail
' DTOs into the MfgOrderDtlsIn and MfgOrderDtlsOut collections. GetDto goes the other way: it
' builds a fresh DTO and attaches only the detail rows that are changed, inserted or deleted. Both
' directions share m_Dto, so GetChildDtos must only run after m_Dto has been assigned. CancelEdit
' restores the Old copy, and for a new object it also removes the object from ParentList.
Imports GalriVik
Imports PosCommon
Public Class MfgOrder
    Inherits BaseBizDataObject

#Region " Declarations "

    ''' <summary>
    ''' Two detail collections of the same type, each built with Me as owner. LoadNew registers both
    ''' in ChildCollections, and GetChildDtos and LoadDataInChildDtos treat them as separate lists.
    ''' </summary>
    Private m_MfgOrderDtlsIn As MfgOrderDtlCollection
    Private m_MfgOrderDtlsOut As MfgOrderDtlCollection
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the DTO most recently passed to LoadDataFromDto or built by GetDto. GetChildDtos
    ''' writes its detail arrays into this instance, and LoadDataInChildDtos reads from it.
    ''' </summary>
    Private m_Dto As dtoMfgOrder
    ''' <summary>
    ''' Current values. The property setters write these and raise NotifyPropertyChanged, while the
    ''' constructors, CancelEdit and AcceptChanges read or write them directly without any
    ''' notification.
    ''' </summary>
    Private m_Mfg_Order_ID As Decimal?
    Private m_Mfg_Order_DT As DateTime?
    Private m_Ref_Mfg_Order_Sts_CD As String
    Private m_Source_Warehouse_ID As Decimal?
    Private m_Dest_Warehouse_ID As Decimal?
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Mfg_Order_Name_TX As String
    Private m_Status As String

    ''' <summary>
    ''' Snapshot taken by BeginEdit and restored by CancelEdit. AcceptChanges does not touch it.
    ''' </summary>
    Private m_OldMfg_Order_ID As Decimal?
    Private m_OldMfg_Order_DT As DateTime?
    Private m_OldRef_Mfg_Order_Sts_CD As String
    Private m_OldSource_Warehouse_ID As Decimal?
    Private m_OldDest_Warehouse_ID As Decimal?
    Private m_OldCreat_DT As DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldMfg_Order_Name_TX As String
    Private m_OldStatus As String

    ''' <summary>
    ''' Accepted values, copied from the current values only in AcceptChanges and exposed through
    ''' the Original properties. Until the first accept they stay Nothing.
    ''' </summary>
    Private m_OrgMfg_Order_ID As Decimal?
    Private m_OrgMfg_Order_DT As DateTime?
    Private m_OrgRef_Mfg_Order_Sts_CD As String
    Private m_OrgSource_Warehouse_ID As Decimal?
    Private m_OrgDest_Warehouse_ID As Decimal?
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgMfg_Order_Name_TX As String
    Private m_OrgStatus As String

    ''' <summary>
    ''' Used by CancelEdit to remove a cancelled new object. When it is Nothing, that removal is
    ''' skipped.
    ''' </summary>
    Friend m_ParentList As MfgOrderCollection

#End Region
    ''' <summary>
    ''' Assigns through the properties, so each default raises a change notification if it differs
    ''' from the current value. Mfg_Order_DT gets Today, which is midnight of the current date with
    ''' no time part.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Ref_Mfg_Order_Sts_CD = "OPEN"
        Mfg_Order_DT = Today
        Activ_YN = "Y"
    End Sub


    ''' <summary>
    ''' Both constructors call this after creating the two collections. Called any earlier, it would
    ''' add Nothing to ChildCollections.
    ''' </summary>
    Public Overrides Sub LoadNew()
        ChildCollections.Add(CType(m_MfgOrderDtlsIn, IHasChanges))
        ChildCollections.Add(CType(m_MfgOrderDtlsOut, IHasChanges))

    End Sub

    ''' <summary>
    ''' Each collection contributes every row with HasChanges or IsInserted set, plus every row in
    ''' DeletedItems, and unchanged rows are left out. For example, five rows with one edited and
    ''' one new, plus one removed row, give an array of three DTOs. Both arrays replace whatever
    ''' m_Dto already held.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        ' Get all DTOs in the tied in Child collections, and put them into the main DTO

        Dim MfgOrderDtlsInDtos As New List(Of dtoMfgOrderDtl)
        ' Or does not short-circuit, so HasChanges and IsInserted are both read for every row. A
        ' row that has both flags is still added only once.
        MfgOrderDtlsInDtos.AddRange(MfgOrderDtlsIn.Where(Function(d As MfgOrderDtl) d.HasChanges Or d.IsInserted).Select(Function(d As MfgOrderDtl) d.GetDto))
        ' Deleted rows are appended after the live ones, so a consumer cannot tell deletions apart
        ' by position. Each DTO carries its own IsDeleted state instead.
        MfgOrderDtlsInDtos.AddRange(MfgOrderDtlsIn.DeletedItems.Select(Function(d As MfgOrderDtl) d.GetDto))
        m_Dto.MfgOrderDtlsIn = MfgOrderDtlsInDtos.ToArray
        Dim MfgOrderDtlsOutDtos As New List(Of dtoMfgOrderDtl)
        MfgOrderDtlsOutDtos.AddRange(MfgOrderDtlsOut.Where(Function(d As MfgOrderDtl) d.HasChanges Or d.IsInserted).Select(Function(d As MfgOrderDtl) d.GetDto))
        MfgOrderDtlsOutDtos.AddRange(MfgOrderDtlsOut.DeletedItems.Select(Function(d As MfgOrderDtl) d.GetDto))
        m_Dto.MfgOrderDtlsOut = MfgOrderDtlsOutDtos.ToArray

    End Sub

    ''' <summary>
    ''' A Nothing array leaves that collection as it is, while an empty array is still passed to
    ''' MergeDtos. The result for the In and Out lists is independent.
    ''' </summary>
    Public Overrides Sub LoadDataInChildDtos()
        ' Called during LoadFromDto, so we will create the objects pointed to by the associated DTOs.


        If Not m_Dto.MfgOrderDtlsIn Is Nothing Then
            MfgOrderDtlsIn.MergeDtos(m_Dto.MfgOrderDtlsIn)
        End If
        If Not m_Dto.MfgOrderDtlsOut Is Nothing Then
            MfgOrderDtlsOut.MergeDtos(m_Dto.MfgOrderDtlsOut)
        End If

    End Sub


#Region "Child Tables"
    ''' <summary>
    ''' The setter only replaces the field. ChildCollections keeps the instance that LoadNew
    ''' registered, and GetChildDtos and LoadDataInChildDtos read whatever collection this property
    ''' returns at that moment.
    ''' </summary>
    Public Property MfgOrderDtlsIn() As MfgOrderDtlCollection
        Get
            Return m_MfgOrderDtlsIn
        End Get
        Set(ByVal Value As MfgOrderDtlCollection)
            m_MfgOrderDtlsIn = Value
        End Set
    End Property
    Public Property MfgOrderDtlsOut() As MfgOrderDtlCollection
        Get
            Return m_MfgOrderDtlsOut
        End Get
        Set(ByVal Value As MfgOrderDtlCollection)
            m_MfgOrderDtlsOut = Value
        End Set
    End Property
#End Region

#Region " Constructors "

    ''' <summary>
    ''' The collections must exist before LoadNew runs, because LoadNew registers them. No defaults
    ''' are loaded here; LoadDefaults has to be called separately.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        m_MfgOrderDtlsIn = New MfgOrderDtlCollection(Me)
        m_MfgOrderDtlsOut = New MfgOrderDtlCollection(Me)
        LoadNew()
    End Sub
    ''' <summary>
    ''' This constructor writes the fields directly, so no change notifications are raised and the
    ''' Org values stay Nothing. It calls LoadNew after creating the detail collections, so they are
    ''' added to ChildCollections.
    ''' </summary>
    Public Sub New(
                ByVal nMfg_Order_ID As Decimal?,
                ByVal nMfg_Order_DT As DateTime?,
                ByVal nRef_Mfg_Order_Sts_CD As String,
                ByVal nSource_Warehouse_ID As Decimal?,
                ByVal nDest_Warehouse_ID As Decimal?,
                ByVal nCreat_DT As DateTime?,
                ByVal nCreat_BY As String,
                ByVal nMod_DT As DateTime?,
                ByVal nMod_BY As String,
                ByVal nActiv_YN As String,
                ByVal nMfg_Order_Name_TX As String,
                ByVal nStatus As String
    )
        MyBase.New()
        m_MfgOrderDtlsIn = New MfgOrderDtlCollection(Me)
        m_MfgOrderDtlsOut = New MfgOrderDtlCollection(Me)
        LoadNew()
        m_Mfg_Order_ID = nMfg_Order_ID
        m_Mfg_Order_DT = nMfg_Order_DT
        m_Ref_Mfg_Order_Sts_CD = nRef_Mfg_Order_Sts_CD
        m_Source_Warehouse_ID = nSource_Warehouse_ID
        m_Dest_Warehouse_ID = nDest_Warehouse_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Mfg_Order_Name_TX = nMfg_Order_Name_TX
        m_Status = nStatus
    End Sub

#End Region

#Region " Public Properties "
    ''' <summary>
    ''' Writes m_ParentList directly, the same field the owning collection can set as a Friend.
    ''' </summary>
    Public Property ParentList() As MfgOrderCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As MfgOrderCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Should be called only by the owning collection object when its AcceptChanges is called.
    ''' </summary>
    ''' <remarks>Resets original values to new current values and resets IsDirty to False</remarks>
    Public Overrides Sub AcceptChanges()

        ' Only the Org values move. The Old snapshot stays, so a CancelEdit after this still
        ' restores the values from BeginEdit, not the ones just accepted.
        m_OrgMfg_Order_ID = m_Mfg_Order_ID
        m_OrgMfg_Order_DT = m_Mfg_Order_DT
        m_OrgRef_Mfg_Order_Sts_CD = m_Ref_Mfg_Order_Sts_CD
        m_OrgSource_Warehouse_ID = m_Source_Warehouse_ID
        m_OrgDest_Warehouse_ID = m_Dest_Warehouse_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgMfg_Order_Name_TX = m_Mfg_Order_Name_TX
        m_OrgStatus = m_Status

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' A second BeginEdit during an open edit keeps the first snapshot, so one CancelEdit rolls
    ''' back to the state before the outermost BeginEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Save current values if we aren't already in an edit.
        If Not m_Editing Then
            m_OldMfg_Order_ID = m_Mfg_Order_ID
            m_OldMfg_Order_DT = m_Mfg_Order_DT
            m_OldRef_Mfg_Order_Sts_CD = m_Ref_Mfg_Order_Sts_CD
            m_OldSource_Warehouse_ID = m_Source_Warehouse_ID
            m_OldDest_Warehouse_ID = m_Dest_Warehouse_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldMfg_Order_Name_TX = m_Mfg_Order_Name_TX
            m_OldStatus = m_Status

        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Fields are restored only when an edit is open. The new-object removal runs in either case,
    ''' and m_Editing ends as False.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Restore every property back to its original state.
        If m_Editing Then
            ' Restores the fields directly, so no change notifications are raised for values that
            ' revert.
            m_Mfg_Order_ID = m_OldMfg_Order_ID
            m_Mfg_Order_DT = m_OldMfg_Order_DT
            m_Ref_Mfg_Order_Sts_CD = m_OldRef_Mfg_Order_Sts_CD
            m_Source_Warehouse_ID = m_OldSource_Warehouse_ID
            m_Dest_Warehouse_ID = m_OldDest_Warehouse_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Mfg_Order_Name_TX = m_OldMfg_Order_Name_TX
            m_Status = m_OldStatus

        End If
        ' If we are canceling out of a new object, then we need to mark it deleted and remove it from the list.
        If m_NewObject Then
            ' Removing the object from its owning collection is all that happens here. The object
            ' itself keeps its field values.
            If Not m_ParentList Is Nothing Then m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

#End Region

#Region " Public Business Properties and Methods "


    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Every nullable setter follows the same three cases: value set from empty, value cleared, or
    ''' both set and different. Only these cases assign and notify, so assigning an equal value, or
    ''' Nothing over Nothing, raises nothing.
    ''' </summary>
    Public Property Mfg_Order_ID() As Decimal?
        Get
            If m_Mfg_Order_ID.HasValue Then
                Return m_Mfg_Order_ID.Value
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And (Not m_Mfg_Order_ID.HasValue) Then
                m_Mfg_Order_ID = Value
                NotifyPropertyChanged("Mfg_Order_ID")
            ElseIf m_Mfg_Order_ID.HasValue And (Not Value.HasValue) Then
                m_Mfg_Order_ID = Value
                NotifyPropertyChanged("Mfg_Order_ID")
            ElseIf Value.HasValue AndAlso m_Mfg_Order_ID.HasValue AndAlso Not Value.Equals(m_Mfg_Order_ID) Then
                m_Mfg_Order_ID = Value
                NotifyPropertyChanged("Mfg_Order_ID")
            End If
        End Set
    End Property
    Public Property Mfg_Order_DT() As DateTime?
        Get
            If m_Mfg_Order_DT.HasValue Then
                Return m_Mfg_Order_DT.Value
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As DateTime?)
            If Value.HasValue And (Not m_Mfg_Order_DT.HasValue) Then
                m_Mfg_Order_DT = Value
                NotifyPropertyChanged("Mfg_Order_DT")
            ElseIf m_Mfg_Order_DT.HasValue And (Not Value.HasValue) Then
                m_Mfg_Order_DT = Value
                NotifyPropertyChanged("Mfg_Order_DT")
            ElseIf Value.HasValue AndAlso m_Mfg_Order_DT.HasValue AndAlso Not Value.Equals(m_Mfg_Order_DT) Then
                m_Mfg_Order_DT = Value
                NotifyPropertyChanged("Mfg_Order_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Every string setter treats Nothing and "" as the same empty state. Assigning "" over Nothing
    ''' matches no branch, so the field stays Nothing and nothing is raised. Going from "X" to ""
    ''' does assign "".
    ''' </summary>
    Public Property Ref_Mfg_Order_Sts_CD() As String
        Get
            Return m_Ref_Mfg_Order_Sts_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And (String.IsNullOrEmpty(m_Ref_Mfg_Order_Sts_CD)) Then
                m_Ref_Mfg_Order_Sts_CD = Value
                NotifyPropertyChanged("Ref_Mfg_Order_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Mfg_Order_Sts_CD) And (String.IsNullOrEmpty(Value)) Then
                m_Ref_Mfg_Order_Sts_CD = Value
                NotifyPropertyChanged("Ref_Mfg_Order_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Mfg_Order_Sts_CD) AndAlso Not Value.Equals(m_Ref_Mfg_Order_Sts_CD) Then
                m_Ref_Mfg_Order_Sts_CD = Value
                NotifyPropertyChanged("Ref_Mfg_Order_Sts_CD")
            End If
        End Set
    End Property
    Public Property Source_Warehouse_ID() As Decimal?
        Get
            If m_Source_Warehouse_ID.HasValue Then
                Return m_Source_Warehouse_ID.Value
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And (Not m_Source_Warehouse_ID.HasValue) Then
                m_Source_Warehouse_ID = Value
                NotifyPropertyChanged("Source_Warehouse_ID")
            ElseIf m_Source_Warehouse_ID.HasValue And (Not Value.HasValue) Then
                m_Source_Warehouse_ID = Value
                NotifyPropertyChanged("Source_Warehouse_ID")
            ElseIf Value.HasValue AndAlso m_Source_Warehouse_ID.HasValue AndAlso Not Value.Equals(m_Source_Warehouse_ID) Then
                m_Source_Warehouse_ID = Value
                NotifyPropertyChanged("Source_Warehouse_ID")
            End If
        End Set
    End Property
    Public Property Dest_Warehouse_ID() As Decimal?
        Get
            If m_Dest_Warehouse_ID.HasValue Then
                Return m_Dest_Warehouse_ID.Value
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And (Not m_Dest_Warehouse_ID.HasValue) Then
                m_Dest_Warehouse_ID = Value
                NotifyPropertyChanged("Dest_Warehouse_ID")
            ElseIf m_Dest_Warehouse_ID.HasValue And (Not Value.HasValue) Then
                m_Dest_Warehouse_ID = Value
                NotifyPropertyChanged("Dest_Warehouse_ID")
            ElseIf Value.HasValue AndAlso m_Dest_Warehouse_ID.HasValue AndAlso Not Value.Equals(m_Dest_Warehouse_ID) Then
                m_Dest_Warehouse_ID = Value
                NotifyPropertyChanged("Dest_Warehouse_ID")
            End If
        End Set
    End Property
    Public Property Creat_DT() As DateTime?
        Get
            If m_Creat_DT.HasValue Then
                Return m_Creat_DT.Value
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As DateTime?)
            If Value.HasValue And (Not m_Creat_DT.HasValue) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And (Not Value.HasValue) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And (String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And (String.IsNullOrEmpty(Value)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Public Property Mod_DT() As DateTime?
        Get
            If m_Mod_DT.HasValue Then
                Return m_Mod_DT.Value
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As DateTime?)
            If Value.HasValue And (Not m_Mod_DT.HasValue) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And (Not Value.HasValue) Then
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
            If Not String.IsNullOrEmpty(Value) And (String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And (String.IsNullOrEmpty(Value)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And (String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And (String.IsNullOrEmpty(Value)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    Public Property Mfg_Order_Name_TX() As String
        Get
            Return m_Mfg_Order_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And (String.IsNullOrEmpty(m_Mfg_Order_Name_TX)) Then
                m_Mfg_Order_Name_TX = Value
                NotifyPropertyChanged("Mfg_Order_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Mfg_Order_Name_TX) And (String.IsNullOrEmpty(Value)) Then
                m_Mfg_Order_Name_TX = Value
                NotifyPropertyChanged("Mfg_Order_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mfg_Order_Name_TX) AndAlso Not Value.Equals(m_Mfg_Order_Name_TX) Then
                m_Mfg_Order_Name_TX = Value
                NotifyPropertyChanged("Mfg_Order_Name_TX")
            End If
        End Set
    End Property
    Public Property Status() As String
        Get
            Return m_Status
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And (String.IsNullOrEmpty(m_Status)) Then
                m_Status = Value
                NotifyPropertyChanged("Status")
            ElseIf Not String.IsNullOrEmpty(m_Status) And (String.IsNullOrEmpty(Value)) Then
                m_Status = Value
                NotifyPropertyChanged("Status")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Status) AndAlso Not Value.Equals(m_Status) Then
                m_Status = Value
                NotifyPropertyChanged("Status")
            End If
        End Set
    End Property


    ' Original Values -- These should be set during object creation and after object updates and inserts only.
    Public ReadOnly Property OriginalMfg_Order_ID() As Decimal?
        Get
            ' Each Original property returns the value captured by the last AcceptChanges, or
            ' Nothing when no accept has run yet.
            Return m_OrgMfg_Order_ID
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_Order_DT() As DateTime?
        Get
            Return m_OrgMfg_Order_DT
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Mfg_Order_Sts_CD() As String
        Get
            Return m_OrgRef_Mfg_Order_Sts_CD
        End Get
    End Property
    Public ReadOnly Property OriginalSource_Warehouse_ID() As Decimal?
        Get
            Return m_OrgSource_Warehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDest_Warehouse_ID() As Decimal?
        Get
            Return m_OrgDest_Warehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As DateTime?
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

    ''' <summary>
    ''' Boxing a Decimal? with no value gives Nothing, so an unsaved order without an ID reports a
    ''' Nothing key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Mfg_Order_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads the DTO and always accepts the loaded values as the originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoMfgOrder)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, because its members are read directly. m_Dto is stored first, so
    ''' LoadDataInChildDtos later reads the detail arrays from this same DTO.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoMfgOrder, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        ' DtoGUID and IsDeleted are copied from the DTO first, then each scalar goes through its
        ' property setter. Because of the setters' empty-string rule, a DTO "" over a Nothing
        ' field leaves Nothing in place.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Values equal to the current ones raise no notification, even during the data load.
        Mfg_Order_ID = dto.Mfg_Order_ID
        Mfg_Order_DT = dto.Mfg_Order_DT
        Ref_Mfg_Order_Sts_CD = dto.Ref_Mfg_Order_Sts_CD
        Source_Warehouse_ID = dto.Source_Warehouse_ID
        Dest_Warehouse_ID = dto.Dest_Warehouse_ID
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Mfg_Order_Name_TX = dto.Mfg_Order_Name_TX
        Status = dto.Status

        EndDataLoad()

        ' Note -- Accept changes before diving into child objects.
        If Accept Then AcceptChanges()
        ' Now -- do all the child collections.
        LoadDataInChildDtos()

    End Sub

    Public Function GetDto() As dtoMfgOrder
        m_Dto = New dtoMfgOrder
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence, so an inserted object with edits gets only IsInserted on
        ' its DTO, and HasChanges is left unassigned.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Reading through the properties gives the same values as the fields. A nullable with no
        ' value is copied across as Nothing.
        m_Dto.Mfg_Order_ID = Mfg_Order_ID
        m_Dto.Mfg_Order_DT = Mfg_Order_DT
        m_Dto.Ref_Mfg_Order_Sts_CD = Ref_Mfg_Order_Sts_CD
        m_Dto.Source_Warehouse_ID = Source_Warehouse_ID
        m_Dto.Dest_Warehouse_ID = Dest_Warehouse_ID
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Mfg_Order_Name_TX = Mfg_Order_Name_TX
        m_Dto.Status = Status

        ' Now get sub dtos from tied in collections.
        GetChildDtos()

        ' The returned DTO is also kept in m_Dto, so a later LoadDataInChildDtos without a reload
        ' would read these change-only detail arrays.
        Return m_Dto
    End Function

    ''' <summary>
    ''' The clone is a new MfgOrder with its own empty detail collections registered by LoadNew.
    ''' Detail rows, IsDeleted, ParentList and the Org values are not carried over.
    ''' </summary>
    Public Function GetClone() As MfgOrder
        Dim Clone As New MfgOrder()

        ' A fresh Guid keeps the clone's DTO apart from the source, but Mfg_Order_ID is copied
        ' unchanged below, so both objects report the same PkId.
        Clone.DtoGUID = Guid.NewGuid
        ' Assigning through the setters raises a change notification on the clone for each field
        ' that goes from empty to set.
        Clone.Mfg_Order_ID = Mfg_Order_ID
        Clone.Mfg_Order_DT = Mfg_Order_DT
        Clone.Ref_Mfg_Order_Sts_CD = Ref_Mfg_Order_Sts_CD
        Clone.Source_Warehouse_ID = Source_Warehouse_ID
        Clone.Dest_Warehouse_ID = Dest_Warehouse_ID
        Clone.Creat_DT = Creat_DT
        Clone.Creat_BY = Creat_BY
        Clone.Mod_DT = Mod_DT
        Clone.Mod_BY = Mod_BY
        Clone.Activ_YN = Activ_YN
        Clone.Mfg_Order_Name_TX = Mfg_Order_Name_TX
        Clone.Status = Status

        Return Clone
    End Function


#End Region

End Class
