' Wraps one row of web tag data (nine nullable ID, text and date fields) as an editable business
' object with change notification, edit rollback and an accepted-values baseline. Data comes in
' through LoadDataFromDto or the field constructor and goes out through GetDto, which builds a
' fresh dto, or GetClone, which builds a copy with a new GUID. Each property setter calls
' NotifyPropertyChanged only when the value actually changes. Three sets of fields hold three
' states: the current m_ fields, the m_Old snapshot taken by BeginEdit, and the m_Org baseline
' copied by AcceptChanges. CancelEdit restores the m_Old snapshot.
Option Strict On
Option Explicit On
Option Infer Off
Imports PosCommon
Public Class V_WebTags
    Inherits GalriVik.BaseBizDataObject
    ''' <summary>
    ''' UI selection flag only. Both constructors reset it to False, and it is not carried into the
    ''' dto, the edit snapshot, the accepted baseline or a clone.
    ''' </summary>
    Private m_Selected As Boolean
    Public Property Selected() As Boolean
        Get
            Return m_Selected
        End Get
        Set(ByVal value As Boolean)
            m_Selected = value
        End Set
    End Property
    ''' <summary>
    ''' Identity carried to and from the dto. GetClone gives the copy a new one, so a clone never
    ''' shares the source's GUID.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds whichever dto was last loaded or last built. GetDto replaces it on every call.
    ''' </summary>
    Private m_Dto As dtoV_WebTags
    Private m_Web_Tags_ID As System.Nullable(Of Decimal)
    Private m_Ref_Web_Tags_ID As System.Nullable(Of Decimal)
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Activ_YN As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Public Sub New()
        m_Selected = False
        LoadNew()
    End Sub
    ''' <summary>
    ''' Assigns the fields directly rather than through the setters, so no change notifications fire
    ''' and LoadNew is not called. The m_Org baseline stays unset until AcceptChanges runs.
    ''' </summary>
    Public Sub New(
           ByVal nWeb_Tags_ID As System.Nullable(Of Decimal),
           ByVal nRef_Web_Tags_ID As System.Nullable(Of Decimal),
           ByVal nItem_ID As System.Nullable(Of Decimal),
           ByVal nName_TX As String,
           ByVal nActiv_YN As String,
           ByVal nCreat_DT As System.Nullable(Of Date),
           ByVal nCreat_BY As String,
           ByVal nMod_DT As System.Nullable(Of Date),
           ByVal nMod_BY As String)
        m_Selected = False

        m_Web_Tags_ID = nWeb_Tags_ID
        m_Ref_Web_Tags_ID = nRef_Web_Tags_ID
        m_Item_ID = nItem_ID
        m_Name_TX = nName_TX
        m_Activ_YN = nActiv_YN
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
    End Sub
    ''' <summary>
    ''' Friend so code in the same assembly can attach the row without going through the property.
    ''' CancelEdit uses it to drop an unsaved new row from its list.
    ''' </summary>
    Friend m_ParentList As V_WebTagsCollection
    Public Property ParentList() As V_WebTagsCollection
        Get
            Return (m_ParentList)
        End Get
        Set(ByVal value As V_WebTagsCollection)
            m_ParentList = value
        End Set
    End Property
    ''' <summary>
    ''' Copies every current field into its m_Org counterpart before the base call, which makes the
    ''' Original properties report the values as they stand now.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgWeb_Tags_ID = m_Web_Tags_ID
        m_OrgRef_Web_Tags_ID = m_Ref_Web_Tags_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgName_TX = m_Name_TX
        m_OrgActiv_YN = m_Activ_YN
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Values captured by BeginEdit. CancelEdit writes them back; they are not read anywhere else.
    ''' </summary>
    Private m_OldWeb_Tags_ID As System.Nullable(Of Decimal)
    Private m_OldRef_Web_Tags_ID As System.Nullable(Of Decimal)
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldActiv_YN As String
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first BeginEdit. A second call while editing keeps the
        ' earlier values, so CancelEdit rolls back to the state before the first call.
        If m_Editing = False Then
            m_OldWeb_Tags_ID = m_Web_Tags_ID
            m_OldRef_Web_Tags_ID = m_Ref_Web_Tags_ID
            m_OldItem_ID = m_Item_ID
            m_OldName_TX = m_Name_TX
            m_OldActiv_YN = m_Activ_YN
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY

        End If
        m_Editing = True
    End Sub
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            ' Restores the fields directly rather than through the setters, so the rollback raises
            ' no property-changed notifications.
            m_Web_Tags_ID = m_OldWeb_Tags_ID
            m_Ref_Web_Tags_ID = m_OldRef_Web_Tags_ID
            m_Item_ID = m_OldItem_ID
            m_Name_TX = m_OldName_TX
            m_Activ_YN = m_OldActiv_YN
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY

        End If
        ' This check does not depend on m_Editing. A new object that is attached to a list is
        ' removed from it whenever CancelEdit is called. Both operands of And are always
        ' evaluated.
        If (Me.m_NewObject = True And Me.m_ParentList IsNot Nothing) Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False

    End Sub
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Web_Tags_ID() As System.Nullable(Of Decimal)
        Get
            ' Yields the same result as returning the field itself: Nothing when empty, otherwise
            ' a nullable holding the same number.
            If m_Web_Tags_ID.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Web_Tags_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Stores and notifies in only three cases: empty to value, value to empty, or two
            ' different values. Empty to empty and 5 to 5 change nothing and raise no
            ' notification.
            If value.HasValue = True And m_Web_Tags_ID.HasValue = False Then
                m_Web_Tags_ID = value
                MyBase.NotifyPropertyChanged("Web_Tags_ID")
            ElseIf m_Web_Tags_ID.HasValue = True And value.HasValue = False Then
                m_Web_Tags_ID = value
                MyBase.NotifyPropertyChanged("Web_Tags_ID")
            ElseIf (value.HasValue = True And m_Web_Tags_ID.HasValue = True) AndAlso value.Equals(m_Web_Tags_ID) = False Then
                m_Web_Tags_ID = value
                MyBase.NotifyPropertyChanged("Web_Tags_ID")
            End If
        End Set
    End Property

    Public Property Ref_Web_Tags_ID() As System.Nullable(Of Decimal)
        Get
            If m_Ref_Web_Tags_ID.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Ref_Web_Tags_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Uses the same three-case change test as Web_Tags_ID, so only a real change stores
            ' the value and notifies.
            If value.HasValue = True And m_Ref_Web_Tags_ID.HasValue = False Then
                m_Ref_Web_Tags_ID = value
                MyBase.NotifyPropertyChanged("Ref_Web_Tags_ID")
            ElseIf m_Ref_Web_Tags_ID.HasValue = True And value.HasValue = False Then
                m_Ref_Web_Tags_ID = value
                MyBase.NotifyPropertyChanged("Ref_Web_Tags_ID")
            ElseIf (value.HasValue = True And m_Ref_Web_Tags_ID.HasValue = True) AndAlso value.Equals(m_Ref_Web_Tags_ID) = False Then
                m_Ref_Web_Tags_ID = value
                MyBase.NotifyPropertyChanged("Ref_Web_Tags_ID")
            End If
        End Set
    End Property

    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            If m_Item_ID.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Uses the same three-case change test: only empty to value, value to empty, or a
            ' different value stores and notifies.
            If value.HasValue = True And m_Item_ID.HasValue = False Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue = True And value.HasValue = False Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
            ElseIf (value.HasValue = True And m_Item_ID.HasValue = True) AndAlso value.Equals(m_Item_ID) = False Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' IsNullOrEmpty treats Nothing and "" as the same. Setting "" when the field is
            ' Nothing, or the reverse, matches no branch, so the field keeps its old form and
            ' nothing is raised.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso value.Equals(m_Name_TX) = False Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' Uses the same string rule as Name_TX: an empty value and Nothing are not told apart,
            ' and a case-only difference counts as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso value.Equals(m_Activ_YN) = False Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If m_Creat_DT.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            ' Nullable Date Equals compares the wrapped dates, so assigning the same moment again
            ' raises no notification.
            If value.HasValue = True And m_Creat_DT.HasValue = False Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue = True And value.HasValue = False Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf (value.HasValue = True And m_Creat_DT.HasValue = True) AndAlso value.Equals(m_Creat_DT) = False Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            ' Uses the same string change test as Name_TX.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso value.Equals(m_Creat_BY) = False Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If m_Mod_DT.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            ' Uses the same nullable change test as Creat_DT.
            If value.HasValue = True And m_Mod_DT.HasValue = False Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue = True And value.HasValue = False Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf (value.HasValue = True And m_Mod_DT.HasValue = True) AndAlso value.Equals(m_Mod_DT) = False Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            ' Uses the same string change test as Name_TX.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso value.Equals(m_Mod_BY) = False Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Baseline written only by AcceptChanges. Until then it keeps its default, or whatever an
    ''' earlier accept stored.
    ''' </summary>
    Private m_OrgWeb_Tags_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalWeb_Tags_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgWeb_Tags_ID
        End Get
    End Property
    Private m_OrgRef_Web_Tags_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalRef_Web_Tags_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgRef_Web_Tags_ID
        End Get
    End Property
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Private m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Private m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Private m_OrgCreat_BY As String
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Private m_OrgMod_BY As String
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    ''' <summary>
    ''' Boxes the nullable ID. An empty Web_Tags_ID comes back as Nothing rather than as a boxed
    ''' empty nullable.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Web_Tags_ID
        End Get
    End Property
    Public Sub LoadDataFromDto(ByVal dto As dtoV_WebTags)
        ' The one-argument form always accepts, so after loading, the Original properties equal
        ' the loaded values.
        LoadDataFromDto(dto, True)
    End Sub
    Public Sub LoadDataFromDto(ByVal dto As dtoV_WebTags, ByVal Accept As Boolean)

        ' The data-load bracket surrounds only the field copies. AcceptChanges and the child load
        ' run after EndDataLoad. If dto is Nothing, the call throws at dto.DtoGUID after
        ' StartDataLoad has run and before EndDataLoad is reached.
        Me.StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Values go through the property setters, so the change tests apply. A dto "" over an
        ' existing Nothing, or the reverse, is not copied.
        Web_Tags_ID = dto.Web_Tags_ID
        Ref_Web_Tags_ID = dto.Ref_Web_Tags_ID
        Item_ID = dto.Item_ID
        Name_TX = dto.Name_TX
        Activ_YN = dto.Activ_YN
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Me.EndDataLoad()
        ' With Accept False, the m_Org fields keep their previous baseline, so the Original
        ' properties can differ from the values just loaded.
        If Accept = True Then AcceptChanges()
        Me.LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto on every call rather than updating the one that was loaded, and keeps a
    ''' reference to it in m_Dto before returning it.
    ''' </summary>
    Public Function GetDto() As dtoV_WebTags

        m_Dto = New dtoV_WebTags

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence. An inserted row's dto gets only IsInserted, and HasChanges
        ' is set only for rows that are not inserted, so this method never sets both flags.
        If Me.IsInserted = True Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges = True Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Web_Tags_ID = Web_Tags_ID
        m_Dto.Ref_Web_Tags_ID = Ref_Web_Tags_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY

        ' Runs after the scalar fields are filled, so it sees the finished dto in m_Dto before it
        ' is returned.
        Me.GetChildDtos()
        Return m_Dto
    End Function

    Public Function GetClone() As V_WebTags

        ' The parameterless constructor runs LoadNew, and values are then copied through the
        ' setters. Selected, IsDeleted, ParentList and the m_Org baseline are not copied.
        Dim myClone As New V_WebTags()
        myClone.DtoGUID = System.Guid.NewGuid
        myClone.Web_Tags_ID = Web_Tags_ID
        myClone.Ref_Web_Tags_ID = Ref_Web_Tags_ID
        myClone.Item_ID = Item_ID
        myClone.Name_TX = Name_TX
        myClone.Activ_YN = Activ_YN
        myClone.Creat_DT = Creat_DT
        myClone.Creat_BY = Creat_BY
        myClone.Mod_DT = Mod_DT
        myClone.Mod_BY = Mod_BY

        Return myClone

    End Function

End Class
