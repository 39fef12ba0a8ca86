' Holds one record of a code, a name, creation and modification date-and-user pairs and an active
' flag as an editable object on BaseBizDataObject, and maps it to and from PosCommon.dtoRefItem.
' Loading from a dto runs every value through the setters, which notify only on a real change, and
' then normally calls AcceptChanges to fix the Original baseline. An edit session saves Old copies
' in BeginEdit that CancelEdit puts back, and a cancelled new object is removed from its
' ParentList. GetDto rebuilds a dto for saving with insert or change flags, and GetClone makes a
' copy with the same values.
Imports GalriVik

Public Class RefItem
    Inherits BaseBizDataObject
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Points at the dto last passed to LoadDataFromDto, until GetDto swaps in a newly built one.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefItem
    Private m_Ref_Item_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String

#Region " Constructors "

    ''' <summary>
    ''' The base constructor runs first, then LoadNew. GetClone depends on this path for its copy.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.LoadNew()
    End Sub
    ''' <summary>
    ''' Assigns the fields without going through the setters, so nothing is notified, LoadNew is
    ''' skipped, and OriginalRef_Item_CD and the other Original values remain Nothing until
    ''' AcceptChanges.
    ''' </summary>
    Public Sub New(
        ByVal nRef_Item_CD As [String], _
        ByVal nName_TX As [String], _
        ByVal nCreat_DT As Date?, _
        ByVal nCreat_BY As [String], _
        ByVal nMod_DT As Date?, _
        ByVal nMod_BY As [String], _
        ByVal nActiv_YN As [String])
        m_Ref_Item_CD = nRef_Item_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub
#End Region 'Constructors

#Region " Object Interaction "

    ''' <summary>
    ''' Friend access lets code in this assembly set the list without the property. CancelEdit uses
    ''' it to remove a new item.
    ''' </summary>
    Friend m_ParentList As RefItemCollection
    Public Property ParentList() As RefItemCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RefItemCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the Org baseline from the current fields and only then calls the base AcceptChanges.
    ''' For example, after Name_TX goes from "A" to "B" and this runs, OriginalName_TX reads "B".
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only when no edit is open. Calling BeginEdit twice keeps the values
    ''' from the first call, so a later CancelEdit undoes both rounds of changes.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Puts the Old copies back into the fields directly, so the restored values raise no
    ''' property-changed notification.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If
        ' This check is independent of m_Editing, so a new object with a list is taken out of it
        ' even if BeginEdit was never called.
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
    ''' Nothing and "" are treated alike: with the field Nothing, setting "" hits none of the
    ''' branches and the field is left Nothing with no notification. Two non-empty values are
    ''' compared with ordinal, case-sensitive String.Equals, so "x1" to "X1" is stored and notified,
    ''' but "x1" to "x1" is not.
    ''' </summary>
    Public Property Ref_Item_CD() As [String]
        Get
            Return m_Ref_Item_CD
        End Get
        Set(value As [String])
            If Not [String].IsNullOrEmpty(value) And _
               [String].IsNullOrEmpty(m_Ref_Item_CD) Then
                ' value has changed to something from nothing
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not [String].IsNullOrEmpty(m_Ref_Item_CD) And _
               [String].IsNullOrEmpty(value) Then
                ' value has changed to nothing from something
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not [String].IsNullOrEmpty(value) AndAlso _
               Not [String].IsNullOrEmpty(m_Ref_Item_CD) AndAlso _
               Not value.Equals(m_Ref_Item_CD) Then
                ' neither is nothing, but value has changed
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rule as Ref_Item_CD: switching between Nothing and empty does nothing, and every other
    ''' actual change is stored and announced.
    ''' </summary>
    Public Property Name_TX() As [String]
        Get
            Return m_Name_TX
        End Get
        Set(value As [String])
            If Not [String].IsNullOrEmpty(value) And _
               [String].IsNullOrEmpty(m_Name_TX) Then
                ' value has changed to something from nothing
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not [String].IsNullOrEmpty(m_Name_TX) And _
               [String].IsNullOrEmpty(value) Then
                ' value has changed to nothing from something
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not [String].IsNullOrEmpty(value) AndAlso _
               Not [String].IsNullOrEmpty(m_Name_TX) AndAlso _
               Not value.Equals(m_Name_TX) Then
                ' neither is nothing, but value has changed
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter in effect returns the same nullable that is stored. The setter uses Nullable
    ''' Equals on the full Date value, so a change of time alone on the same day still notifies.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(value As Date?)
            If value IsNot Nothing And m_Creat_DT Is Nothing Then
                ' value has changed to something from nothing
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing And value Is Nothing Then
                ' value has changed to nothing from something
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value IsNot Nothing AndAlso m_Creat_DT IsNot Nothing AndAlso Not value.Equals(m_Creat_DT) Then
                ' neither is nothing, but value has changed
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string test as Name_TX. Going from "u" to "" stores "" and notifies, while going from
    ''' "" to Nothing is ignored.
    ''' </summary>
    Public Property Creat_BY() As [String]
        Get
            Return m_Creat_BY
        End Get
        Set(value As [String])
            If Not [String].IsNullOrEmpty(value) And _
               [String].IsNullOrEmpty(m_Creat_BY) Then
                ' value has changed to something from nothing
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not [String].IsNullOrEmpty(m_Creat_BY) And _
               [String].IsNullOrEmpty(value) Then
                ' value has changed to nothing from something
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not [String].IsNullOrEmpty(value) AndAlso _
               Not [String].IsNullOrEmpty(m_Creat_BY) AndAlso _
               Not value.Equals(m_Creat_BY) Then
                ' neither is nothing, but value has changed
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Mirrors Creat_DT: a switch between Nothing and a date always notifies, and two dates notify
    ''' only when Equals says they differ.
    ''' </summary>
    Public Property Mod_DT() As Date?
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(value As Date?)
            If value IsNot Nothing And m_Mod_DT Is Nothing Then
                ' value has changed to something from nothing
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing And value Is Nothing Then
                ' value has changed to nothing from something
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value IsNot Nothing AndAlso m_Mod_DT IsNot Nothing AndAlso Not value.Equals(m_Mod_DT) Then
                ' neither is nothing, but value has changed
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Because Nothing and "" are treated alike, the field keeps whichever of the two it already
    ''' held when set to the other.
    ''' </summary>
    Public Property Mod_BY() As [String]
        Get
            Return m_Mod_BY
        End Get
        Set(value As [String])
            If Not [String].IsNullOrEmpty(value) And _
               [String].IsNullOrEmpty(m_Mod_BY) Then
                ' value has changed to something from nothing
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not [String].IsNullOrEmpty(m_Mod_BY) And _
               [String].IsNullOrEmpty(value) Then
                ' value has changed to nothing from something
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not [String].IsNullOrEmpty(value) AndAlso _
               Not [String].IsNullOrEmpty(m_Mod_BY) AndAlso _
               Not value.Equals(m_Mod_BY) Then
                ' neither is nothing, but value has changed
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any non-empty string is accepted; the setter tests only for a change, not for particular
    ''' values.
    ''' </summary>
    Public Property Activ_YN() As [String]
        Get
            Return m_Activ_YN
        End Get
        Set(value As [String])
            If Not [String].IsNullOrEmpty(value) And _
               [String].IsNullOrEmpty(m_Activ_YN) Then
                ' value has changed to something from nothing
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not [String].IsNullOrEmpty(m_Activ_YN) And _
               [String].IsNullOrEmpty(value) Then
                ' value has changed to nothing from something
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not [String].IsNullOrEmpty(value) AndAlso _
               Not [String].IsNullOrEmpty(m_Activ_YN) AndAlso _
               Not value.Equals(m_Activ_YN) Then
                ' neither is nothing, but value has changed
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

#Region " Original Values "
    ''' <summary>
    ''' Two backing copies per value. Old holds the BeginEdit snapshot for CancelEdit, and Org holds
    ''' the AcceptChanges baseline returned by the Original property.
    ''' </summary>
    Private m_OldRef_Item_CD As [String]
    Private m_OrgRef_Item_CD As [String]
    Public ReadOnly Property OriginalRef_Item_CD() As [String]
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property
    Private m_OldName_TX As [String]
    Private m_OrgName_TX As [String]
    Public ReadOnly Property OriginalName_TX() As [String]
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Private m_OldCreat_DT As Date?
    Private m_OrgCreat_DT As Date?
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Private m_OldCreat_BY As [String]
    Private m_OrgCreat_BY As [String]
    Public ReadOnly Property OriginalCreat_BY() As [String]
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Private m_OldMod_DT As Date?
    Private m_OrgMod_DT As Date?
    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Private m_OldMod_BY As [String]
    Private m_OrgMod_BY As [String]
    Public ReadOnly Property OriginalMod_BY() As [String]
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Private m_OldActiv_YN As [String]
    Private m_OrgActiv_YN As [String]
    Public ReadOnly Property OriginalActiv_YN() As [String]
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
#End Region
    ''' <summary>
    ''' Reports the current Ref_Item_CD, not the original one, so editing the code changes the key
    ''' the object reports right away.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Ref_Item_CD
        End Get
    End Property

#End Region 'Object Interaction

    ''' <summary>
    ''' Shortcut that always accepts after loading, so the Original values equal the loaded ones.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefItem)
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Each assignment passes through a setter, so only values that differ from the current fields
    ''' are notified. A Nothing or empty dto string leaves a field alone only when that field is
    ''' already Nothing or empty. Passing False for Accept leaves the Original values as they were
    ''' before this load.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefItem, ByVal Accept As Boolean)
        Me.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Ref_Item_CD = dto.Ref_Item_CD
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN

        ' EndDataLoad precedes AcceptChanges so the baseline reflects the completed load, and
        ' child dtos are loaded only after this object's own fields are set.
        Me.EndDataLoad()
        If Accept Then Me.AcceptChanges()
        Me.LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' A new dto is created on each call rather than updating m_Dto in place. It carries DtoGUID,
    ''' IsDeleted, one state flag and the seven values before GetChildDtos runs.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRefItem
        ' rebuild Dto for save
        m_Dto = New PosCommon.dtoRefItem()
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Only one flag is set. An inserted object that was also edited is marked IsInserted
        ' alone, and an object that is neither inserted nor changed gets no flag.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Item_CD = Me.Ref_Item_CD
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN

        ' Runs once m_Dto already refers to the rebuilt dto with its fields filled.
        Me.GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The seven values are copied through the setters of a fresh object built with LoadNew.
    ''' DtoGUID, IsDeleted, ParentList and the Original values are not carried over.
    ''' </summary>
    Public Function GetClone() As RefItem
        Dim newRefItem As New RefItem()
        newRefItem.Ref_Item_CD = Me.Ref_Item_CD
        newRefItem.Name_TX = Me.Name_TX
        newRefItem.Creat_DT = Me.Creat_DT
        newRefItem.Creat_BY = Me.Creat_BY
        newRefItem.Mod_DT = Me.Mod_DT
        newRefItem.Mod_BY = Me.Mod_BY
        newRefItem.Activ_YN = Me.Activ_YN

        Return newRefItem
    End Function

End Class
