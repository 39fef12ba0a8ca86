' Holds one mix-match record as eleven column values plus a child criteria collection, keeping
' three copies of each value: the current one, a snapshot taken by BeginEdit for CancelEdit to
' restore, and an accepted copy written by AcceptChanges and exposed through the Original
' properties. Data comes in through LoadDataFromDto, which assigns through the change-checking
' setters, optionally accepts the result, and then merges any child criteria dtos. Data goes out
' through GetDto, which builds a fresh dto flagged as inserted or changed and attaches only the
' criteria that changed, were inserted or were deleted. Setters raise a notification only when the
' value really differs.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon
Public Class MixMatch
    Inherits BaseBizDataObject

#Region " Data Member Declarations "

    ''' <summary>
    ''' Created by both constructors before LoadNew runs, so LoadNew registers this instance and
    ''' never Nothing.
    ''' </summary>
    Private m_MixMatchCriterias As MixMatchCriteriaCollection
    ''' <summary>
    ''' Carried over from a loaded dto and written back into every dto built by GetDto.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last dto loaded or built; LoadDataInChildDtos reads its child array and GetChildDtos writes
    ''' into it.
    ''' </summary>
    Private m_Dto As dtoMixMatch


    Private m_Mix_Match_ID As Decimal?
    Private m_Name_TX As String
    Private m_Ref_Mix_Match_CD As String
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Coupon_TX As String
    Private m_Ref_Discount_ID As Decimal?
    Private m_Discount_All_Items_YN As String

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit and written back by CancelEdit.
    ''' </summary>
    Private m_OldMix_Match_ID As Decimal?
    Private m_OldName_TX As String
    Private m_OldRef_Mix_Match_CD As String
    Private m_OldCreat_DT As DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldCoupon_TX As String
    Private m_OldRef_Discount_ID As Decimal?
    Private m_OldDiscount_All_Items_YN As String

    ''' <summary>
    ''' Values as of the last AcceptChanges, read back through the Original properties.
    ''' </summary>
    Private m_OrgMix_Match_ID As Decimal?
    Private m_OrgName_TX As String
    Private m_OrgRef_Mix_Match_CD As String
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgCoupon_TX As String
    Private m_OrgRef_Discount_ID As Decimal?
    Private m_OrgDiscount_All_Items_YN As String

#End Region


#Region " Child Collection References "
    ''' <summary>
    ''' Friend so the owning collection can set it; CancelEdit uses it to drop an unsaved new item.
    ''' </summary>
    Friend m_ParentList As MixMatchCollection
#End Region


#Region " Base Overrides "
    ''' <summary>
    ''' Goes through the property setters, so a notification is raised only if the field held a
    ''' different or empty value.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Discount_All_Items_YN = "N"
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Adds the same collection instance the constructor just created, so the base class's
    ''' ChildCollections and MixMatchCriterias refer to one object.
    ''' </summary>
    Public Overrides Sub LoadNew()
        MyBase.ChildCollections.Add(m_MixMatchCriterias)
    End Sub

    ''' <summary>
    ''' Children with no changes are left out. For example, with three criteria of which one is
    ''' edited, plus one deleted criterion, the resulting array has two dtos. GetDto must assign
    ''' m_Dto before calling this.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        ' Create list of child dtos that would be assigned to dto parent's collections
        Dim dtos As New List(Of dtoMixMatchCriteria)
        ' First add all child and grand-children that are of concrete type (i.e. actual changes)
        dtos.AddRange((From d In MixMatchCriterias Where d.HasChanges Or d.IsInserted Select d.GetDto))
        ' Now add all child and grand-children that are of deleted items
        dtos.AddRange((From d In MixMatchCriterias.DeletedItems Select d.GetDto))
        ' Finally, set the list of childDtos to dto object's collection property
        m_Dto.MixMatchCriterias = dtos.ToArray
    End Sub

    ''' <summary>
    ''' When the dto carries no child array, the existing criteria are left as they are.
    ''' </summary>
    Public Overrides Sub LoadDataInChildDtos()
        If m_Dto.MixMatchCriterias IsNot Nothing Then
            MixMatchCriterias.MergeDtos(m_Dto.MixMatchCriterias)
        End If
    End Sub
#End Region


#Region " Data Members as properties"
    ''' <summary>
    ''' The setter only swaps the field and does not call LoadNew again.
    ''' </summary>
    Public Property MixMatchCriterias() As MixMatchCriteriaCollection
        Get
            Return m_MixMatchCriterias
        End Get
        Set(ByVal value As MixMatchCriteriaCollection)
            m_MixMatchCriterias = value
        End Set
    End Property
#End Region


#Region " ctor "
    ' default constructor
    Public Sub New()
        m_MixMatchCriterias = New MixMatchCriteriaCollection(Me)
        LoadNew()

    End Sub

    ' full constructor
    Public Sub New(ByVal nMix_Match_ID As Decimal?, ByVal nName_TX As String, ByVal nRef_Mix_Match_CD As String, ByVal nCreat_DT As DateTime?, ByVal nCreat_BY As String, ByVal nMod_DT As DateTime?, ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nCoupon_TX As String, ByVal nRef_Discount_ID As Decimal?, ByVal nDiscount_All_Items_YN As String)
        ' Fields are assigned directly, so no notifications are raised and the Original values
        ' stay Nothing until AcceptChanges. Like the default constructor, this one calls LoadNew,
        ' so the criteria collection is added to ChildCollections.
        m_MixMatchCriterias = New MixMatchCriteriaCollection(Me)
        LoadNew()
        m_Mix_Match_ID = nMix_Match_ID
        m_Name_TX = nName_TX
        m_Ref_Mix_Match_CD = nRef_Mix_Match_CD
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Coupon_TX = nCoupon_TX
        m_Ref_Discount_ID = nRef_Discount_ID
        m_Discount_All_Items_YN = nDiscount_All_Items_YN
    End Sub
#End Region


#Region " Shadow Properties "
    Public Property ParentList() As MixMatchCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As MixMatchCollection)
            m_ParentList = value
        End Set
    End Property
#End Region


#Region " Public Methods "
    ''' <summary>
    ''' Takes the accepted snapshot before handing off to the base class. Fields are copied
    ''' directly, so no notifications are raised.
    ''' </summary>
    Public Overrides Sub AcceptChanges()


        m_OrgMix_Match_ID = m_Mix_Match_ID
        m_OrgName_TX = m_Name_TX
        m_OrgRef_Mix_Match_CD = m_Ref_Mix_Match_CD
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgCoupon_TX = m_Coupon_TX
        m_OrgRef_Discount_ID = m_Ref_Discount_ID
        m_OrgDiscount_All_Items_YN = m_Discount_All_Items_YN

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Because of this guard, repeated BeginEdit calls keep the first snapshot, so CancelEdit
    ''' returns to the state from before the whole edit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldMix_Match_ID = m_Mix_Match_ID
            m_OldName_TX = m_Name_TX
            m_OldRef_Mix_Match_CD = m_Ref_Mix_Match_CD
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldCoupon_TX = m_Coupon_TX
            m_OldRef_Discount_ID = m_Ref_Discount_ID
            m_OldDiscount_All_Items_YN = m_Discount_All_Items_YN

        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Fields are restored directly, without notifications. The removal below does not depend on
    ''' m_Editing, so a new item that has a parent list is removed even when no edit was begun.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Mix_Match_ID = m_OldMix_Match_ID
            m_Name_TX = m_OldName_TX
            m_Ref_Mix_Match_CD = m_OldRef_Mix_Match_CD
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Coupon_TX = m_OldCoupon_TX
            m_Ref_Discount_ID = m_OldRef_Discount_ID
            m_Discount_All_Items_YN = m_OldDiscount_All_Items_YN

        End If
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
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
    ''' A notification is raised on a change from Nothing to a value, from a value to Nothing, or
    ''' from one value to a different value. Decimal equality compares numeric value, so setting
    ''' 5.00 over 5.0 changes nothing and raises nothing.
    ''' </summary>
    Public Property Mix_Match_ID() As Decimal?
        Get
            If m_Mix_Match_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Decimal?(m_Mix_Match_ID.Value)
            End If
        End Get
        Set(ByVal nVal As Decimal?)
            If (nVal.HasValue And (m_Mix_Match_ID.HasValue = False)) Then
                m_Mix_Match_ID = nVal
                NotifyPropertyChanged("Mix_Match_ID")
            ElseIf (m_Mix_Match_ID.HasValue And nVal.HasValue = False) Then
                m_Mix_Match_ID = nVal
                NotifyPropertyChanged("Mix_Match_ID")
            ElseIf nVal.HasValue AndAlso m_Mix_Match_ID.HasValue AndAlso Not nVal.Equals(m_Mix_Match_ID) Then
                m_Mix_Match_ID = nVal
                NotifyPropertyChanged("Mix_Match_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing and the empty string count as the same value. Setting "" over Nothing leaves the
    ''' field Nothing with no notification, while setting "" over "A" stores "" and notifies.
    ''' Comparison is ordinal and case-sensitive, so "a" over "A" counts as a change.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal nVal As String)
            If (Not String.IsNullOrEmpty(nVal) And String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = nVal
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(nVal)) Then
                m_Name_TX = nVal
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(nVal) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not nVal.Equals(m_Name_TX) Then
                m_Name_TX = nVal
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same change rule as Name_TX.
    ''' </summary>
    Public Property Ref_Mix_Match_CD() As String
        Get
            Return m_Ref_Mix_Match_CD
        End Get
        Set(ByVal nVal As String)
            If (Not String.IsNullOrEmpty(nVal) And String.IsNullOrEmpty(m_Ref_Mix_Match_CD)) Then
                m_Ref_Mix_Match_CD = nVal
                NotifyPropertyChanged("Ref_Mix_Match_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Mix_Match_CD) And String.IsNullOrEmpty(nVal)) Then
                m_Ref_Mix_Match_CD = nVal
                NotifyPropertyChanged("Ref_Mix_Match_CD")
            ElseIf Not String.IsNullOrEmpty(nVal) AndAlso Not String.IsNullOrEmpty(m_Ref_Mix_Match_CD) AndAlso Not nVal.Equals(m_Ref_Mix_Match_CD) Then
                m_Ref_Mix_Match_CD = nVal
                NotifyPropertyChanged("Ref_Mix_Match_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime equality compares ticks only, so the same instant with a different Kind is not
    ''' treated as a change.
    ''' </summary>
    Public Property Creat_DT() As DateTime?
        Get
            If m_Creat_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Date?(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal nVal As DateTime?)
            If (nVal.HasValue And (m_Creat_DT.HasValue = False)) Then
                m_Creat_DT = nVal
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue And nVal.HasValue = False) Then
                m_Creat_DT = nVal
                NotifyPropertyChanged("Creat_DT")
            ElseIf nVal.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not nVal.Equals(m_Creat_DT) Then
                m_Creat_DT = nVal
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rule as Name_TX: Nothing and empty count as equal, and the comparison is
    ''' case-sensitive.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal nVal As String)
            If (Not String.IsNullOrEmpty(nVal) And String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = nVal
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(nVal)) Then
                m_Creat_BY = nVal
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(nVal) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not nVal.Equals(m_Creat_BY) Then
                m_Creat_BY = nVal
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same tick-based change rule as Creat_DT.
    ''' </summary>
    Public Property Mod_DT() As DateTime?
        Get
            If m_Mod_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Date?(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal nVal As DateTime?)
            If (nVal.HasValue And (m_Mod_DT.HasValue = False)) Then
                m_Mod_DT = nVal
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue And nVal.HasValue = False) Then
                m_Mod_DT = nVal
                NotifyPropertyChanged("Mod_DT")
            ElseIf nVal.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not nVal.Equals(m_Mod_DT) Then
                m_Mod_DT = nVal
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rule as Name_TX.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal nVal As String)
            If (Not String.IsNullOrEmpty(nVal) And String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = nVal
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(nVal)) Then
                m_Mod_BY = nVal
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(nVal) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not nVal.Equals(m_Mod_BY) Then
                m_Mod_BY = nVal
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A lowercase "y" set over "Y" counts as a change because the comparison is case-sensitive.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal nVal As String)
            If (Not String.IsNullOrEmpty(nVal) And String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = nVal
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(nVal)) Then
                m_Activ_YN = nVal
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(nVal) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not nVal.Equals(m_Activ_YN) Then
                m_Activ_YN = nVal
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rule as Name_TX, so clearing a coupon to "" over Nothing is not a change.
    ''' </summary>
    Public Property Coupon_TX() As String
        Get
            Return m_Coupon_TX
        End Get
        Set(ByVal nVal As String)
            If (Not String.IsNullOrEmpty(nVal) And String.IsNullOrEmpty(m_Coupon_TX)) Then
                m_Coupon_TX = nVal
                NotifyPropertyChanged("Coupon_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Coupon_TX) And String.IsNullOrEmpty(nVal)) Then
                m_Coupon_TX = nVal
                NotifyPropertyChanged("Coupon_TX")
            ElseIf Not String.IsNullOrEmpty(nVal) AndAlso Not String.IsNullOrEmpty(m_Coupon_TX) AndAlso Not nVal.Equals(m_Coupon_TX) Then
                m_Coupon_TX = nVal
                NotifyPropertyChanged("Coupon_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and value rules as Mix_Match_ID.
    ''' </summary>
    Public Property Ref_Discount_ID() As Decimal?
        Get
            If m_Ref_Discount_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Decimal?(m_Ref_Discount_ID.Value)
            End If
        End Get
        Set(ByVal nVal As Decimal?)
            If (nVal.HasValue And (m_Ref_Discount_ID.HasValue = False)) Then
                m_Ref_Discount_ID = nVal
                NotifyPropertyChanged("Ref_Discount_ID")
            ElseIf (m_Ref_Discount_ID.HasValue And nVal.HasValue = False) Then
                m_Ref_Discount_ID = nVal
                NotifyPropertyChanged("Ref_Discount_ID")
            ElseIf nVal.HasValue AndAlso m_Ref_Discount_ID.HasValue AndAlso Not nVal.Equals(m_Ref_Discount_ID) Then
                m_Ref_Discount_ID = nVal
                NotifyPropertyChanged("Ref_Discount_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rule as Name_TX.
    ''' </summary>
    Public Property Discount_All_Items_YN() As String
        Get
            Return m_Discount_All_Items_YN
        End Get
        Set(ByVal nVal As String)
            If (Not String.IsNullOrEmpty(nVal) And String.IsNullOrEmpty(m_Discount_All_Items_YN)) Then
                m_Discount_All_Items_YN = nVal
                NotifyPropertyChanged("Discount_All_Items_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Discount_All_Items_YN) And String.IsNullOrEmpty(nVal)) Then
                m_Discount_All_Items_YN = nVal
                NotifyPropertyChanged("Discount_All_Items_YN")
            ElseIf Not String.IsNullOrEmpty(nVal) AndAlso Not String.IsNullOrEmpty(m_Discount_All_Items_YN) AndAlso Not nVal.Equals(m_Discount_All_Items_YN) Then
                m_Discount_All_Items_YN = nVal
                NotifyPropertyChanged("Discount_All_Items_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing until AcceptChanges runs, whichever constructor was used.
    ''' </summary>
    Public ReadOnly Property OriginalMix_Match_ID() As Decimal?
        Get
            Return m_OrgMix_Match_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Mix_Match_CD() As String
        Get
            Return m_OrgRef_Mix_Match_CD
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

    Public ReadOnly Property OriginalCoupon_TX() As String
        Get
            Return m_OrgCoupon_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Discount_ID() As Decimal?
        Get
            Return m_OrgRef_Discount_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDiscount_All_Items_YN() As String
        Get
            Return m_OrgDiscount_All_Items_YN
        End Get
    End Property

    ''' <summary>
    ''' Boxing an empty Decimal? yields Nothing, so a record without an ID has a Nothing key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Mix_Match_ID
        End Get
    End Property
#End Region


#Region " Data Transfer object loader for full call "
    ''' <summary>
    ''' Always accepts the loaded values as the originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoMixMatch)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values go through the setters, so an empty string arriving over Nothing leaves Nothing in
    ''' place. Children are merged only after the accept step, so the parent's originals already
    ''' hold the dto values when the criteria load.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoMixMatch, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Mix_Match_ID = dto.Mix_Match_ID
        Name_TX = dto.Name_TX
        Ref_Mix_Match_CD = dto.Ref_Mix_Match_CD
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Coupon_TX = dto.Coupon_TX
        Ref_Discount_ID = dto.Ref_Discount_ID
        Discount_All_Items_YN = dto.Discount_All_Items_YN
        EndDataLoad()
        If Accept Then
            AcceptChanges()
        End If
        LoadDataInChildDtos()
    End Sub
#End Region


#Region " Data Transfer object getter of edited/created instances "
    ''' <summary>
    ''' Replaces any earlier m_Dto. IsInserted takes precedence, so a dto is never flagged both
    ''' inserted and changed, and an unchanged record gets neither flag.
    ''' </summary>
    Public Function GetDto() As dtoMixMatch
        m_Dto = New dtoMixMatch
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Mix_Match_ID = Mix_Match_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Ref_Mix_Match_CD = Ref_Mix_Match_CD
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Coupon_TX = Coupon_TX
        m_Dto.Ref_Discount_ID = Ref_Discount_ID
        m_Dto.Discount_All_Items_YN = Discount_All_Items_YN

        ' Must run last, because it attaches the child array to the m_Dto created above.
        GetChildDtos()
        Return m_Dto
    End Function


    ''' <summary>
    ''' Copies only the eleven column values through the setters, so empty strings in the source
    ''' stay Nothing in the clone. DtoGUID, IsDeleted, the Original values and the criteria are not
    ''' copied; the clone gets its own new criteria collection.
    ''' </summary>
    Public Function GetClone() As MixMatch
        Return New MixMatch() With {.Mix_Match_ID = Mix_Match_ID, .Name_TX = Name_TX, .Ref_Mix_Match_CD = Ref_Mix_Match_CD, .Creat_DT = Creat_DT, .Creat_BY = Creat_BY, .Mod_DT = Mod_DT, .Mod_BY = Mod_BY, .Activ_YN = Activ_YN, .Coupon_TX = Coupon_TX, .Ref_Discount_ID = Ref_Discount_ID, .Discount_All_Items_YN = Discount_All_Items_YN}
    End Function
#End Region

End Class
