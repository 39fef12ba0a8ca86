' RefSaleDtl holds one reference record: a code that serves as its key, a name, creation and
' modification stamps, an active flag and an optional accounting item id. Each value lives in
' three fields. The current field is what the properties expose, the Old copy is captured by
' BeginEdit so CancelEdit can restore it, and the Org copy is the baseline taken by AcceptChanges
' and exposed by the Original properties. Data comes in from a dtoRefSaleDtl through
' LoadDataFromDto, which routes values through the property setters between StartDataLoad and
' EndDataLoad, and goes back out through GetDto.
Imports PosCommon
Imports GalriVik

Partial Public Class RefSaleDtl
    Inherits BaseBizDataObject
#Region "Declarations"
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the dto most recently loaded by LoadDataFromDto or built by GetDto; each GetDto call
    ''' replaces it with a new instance.
    ''' </summary>
    Private m_Dto As dtoRefSaleDtl
    Private m_Ref_Sale_Dtl_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT? As DateTime
    Private m_Creat_BY As String
    Private m_Mod_DT? As DateTime
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Accounting_Item_ID? As Decimal

    'Used in edits to arrange for Undo functionality
    Private m_OldRef_Sale_Dtl_CD As String
    ''' <summary>
    ''' Filled only by BeginEdit and read only by CancelEdit.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldCreat_DT? As DateTime
    Private m_OldCreat_BY As String
    Private m_OldMod_DT? As DateTime
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldAccounting_Item_ID? As Decimal

    'Used to track changes
    Private m_OrgRef_Sale_Dtl_CD As String
    ''' <summary>
    ''' Written only by AcceptChanges, so they stay Nothing until the first accept, even when the
    ''' object was built with the full constructor.
    ''' </summary>
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT? As DateTime
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT? As DateTime
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgAccounting_Item_ID? As Decimal

    ''' <summary>
    ''' CancelEdit uses this to drop an unsaved new object from its list; it is Friend so the
    ''' collection can set it directly.
    ''' </summary>
    Friend m_ParentList As RefSaleDtlCollection
#End Region

    ''' <summary>
    ''' Splits on spaces, dropping empty pieces, then upper-cases the first letter and lower-cases
    ''' the rest of each word, using the current culture. Runs of spaces collapse to one, so "  jOHN
    ''' smith " becomes "John Smith", and Nothing or "" gives an empty string.
    ''' </summary>
    Public ReadOnly Property Name_TX_Formatted As String
        Get
            If String.IsNullOrEmpty(m_Name_TX) Then Return String.Empty
            Dim words = m_Name_TX.Split(New Char() {" "c}, System.StringSplitOptions.RemoveEmptyEntries)
            For i As Integer = 0 To words.Length - 1
                words(i) = Char.ToUpper(words(i).Chars(0)) & words(i).Substring(1).ToLower
            Next
            Return String.Join(" ", words)
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        ' LoadNew is inherited and runs only on this constructor, not on the field-by-field one
        ' below.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so no change notifications fire and the Original baseline stays
    ''' empty until AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nRef_Sale_Dtl_CD As String, ByVal nName_TX As String, ByVal nCreat_DT? As DateTime, ByVal nCreat_BY As String, ByVal nMod_DT? As DateTime, ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nAccounting_Item_ID? As Decimal)
        'Used when populating list from database to minimuse hits to database.
        MyBase.New()
        m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Accounting_Item_ID = nAccounting_Item_ID
    End Sub

    Public Property ParentList As RefSaleDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(value As RefSaleDtlCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org baseline before the base class runs its own accept
    ''' step.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'Accept the changes to the database. Gets called from database add and database update methods

        m_OrgRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgAccounting_Item_ID = m_Accounting_Item_ID

        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first call. If BeginEdit runs, the name goes from "A"
        ' to "B", and BeginEdit runs again, CancelEdit still restores "A".
        If Not Me.m_Editing Then
            Me.m_OldRef_Sale_Dtl_CD = Me.m_Ref_Sale_Dtl_CD
            Me.m_OldName_TX = Me.m_Name_TX
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldActiv_YN = Me.m_Activ_YN
            Me.m_OldAccounting_Item_ID = Me.m_Accounting_Item_ID

        End If
        Me.m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            ' Restores the fields directly rather than through the setters, so no change
            ' notifications fire for the rolled-back values.
            Me.m_Ref_Sale_Dtl_CD = Me.m_OldRef_Sale_Dtl_CD
            Me.m_Name_TX = Me.m_OldName_TX
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_Accounting_Item_ID = Me.m_OldAccounting_Item_ID

        End If
        ' A new object is removed from its parent list even when no edit was in progress, because
        ' this check sits outside the m_Editing test.
        If Me.m_NewObject Then
            If Me.m_ParentList IsNot Nothing Then
                Me.m_ParentList.Remove(Me)
            End If
        End If
        Me.m_Editing = False
    End Sub

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Ref_Sale_Dtl_CD As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(ByVal nRef_Sale_Dtl_CD As String)
            ' Null and empty count as the same value here. Going from Nothing to "" matches no
            ' branch, so nothing is stored and no notification fires. Each of the three branches
            ' sets the field and raises the notification only on a real change. The same pattern
            ' is repeated in every setter below.
            If Not String.IsNullOrEmpty(nRef_Sale_Dtl_CD) And String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) Then
                m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) And String.IsNullOrEmpty(nRef_Sale_Dtl_CD) Then
                m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf Not String.IsNullOrEmpty(nRef_Sale_Dtl_CD) AndAlso Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) AndAlso Not nRef_Sale_Dtl_CD.Equals(m_Ref_Sale_Dtl_CD) Then
                m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            End If
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal nName_TX As String)
            If Not String.IsNullOrEmpty(nName_TX) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = nName_TX
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(nName_TX) Then
                m_Name_TX = nName_TX
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(nName_TX) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not nName_TX.Equals(m_Name_TX) Then
                m_Name_TX = nName_TX
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT As DateTime?
        Get
            ' The early return gives the same result as returning the field, since an empty
            ' nullable already reads as Nothing.
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            End If
            Return m_Creat_DT
        End Get
        Set(ByVal nCreat_DT As DateTime?)
            If nCreat_DT.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = nCreat_DT
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not nCreat_DT.HasValue Then
                m_Creat_DT = nCreat_DT
                NotifyPropertyChanged("Creat_DT")
            ElseIf nCreat_DT.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not nCreat_DT.Equals(m_Creat_DT) Then
                m_Creat_DT = nCreat_DT
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal nCreat_BY As String)
            If Not String.IsNullOrEmpty(nCreat_BY) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = nCreat_BY
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(nCreat_BY) Then
                m_Creat_BY = nCreat_BY
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(nCreat_BY) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not nCreat_BY.Equals(m_Creat_BY) Then
                m_Creat_BY = nCreat_BY
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT As DateTime?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            End If
            Return m_Mod_DT
        End Get
        Set(ByVal nMod_DT? As DateTime)
            If nMod_DT.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = nMod_DT
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not nMod_DT.HasValue Then
                m_Mod_DT = nMod_DT
                NotifyPropertyChanged("Mod_DT")
            ElseIf nMod_DT.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not nMod_DT.Equals(m_Mod_DT) Then
                m_Mod_DT = nMod_DT
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal nMod_BY As String)
            If Not String.IsNullOrEmpty(nMod_BY) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = nMod_BY
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(nMod_BY) Then
                m_Mod_BY = nMod_BY
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(nMod_BY) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not nMod_BY.Equals(m_Mod_BY) Then
                m_Mod_BY = nMod_BY
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal nActiv_YN As String)
            If Not String.IsNullOrEmpty(nActiv_YN) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = nActiv_YN
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(nActiv_YN) Then
                m_Activ_YN = nActiv_YN
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(nActiv_YN) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not nActiv_YN.Equals(m_Activ_YN) Then
                m_Activ_YN = nActiv_YN
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The id is optional, and the setter treats Nothing like the other empty cases.
    ''' </summary>
    Public Property Accounting_Item_ID As Decimal?
        Get
            If Not m_Accounting_Item_ID.HasValue Then
                Return Nothing
            End If
            Return m_Accounting_Item_ID
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Accounting_Item_ID.HasValue Then
                m_Accounting_Item_ID = value
                NotifyPropertyChanged("Accounting_Item_ID")
            ElseIf m_Accounting_Item_ID.HasValue And Not value.HasValue Then
                m_Accounting_Item_ID = value
                NotifyPropertyChanged("Accounting_Item_ID")
            ElseIf value.HasValue AndAlso m_Accounting_Item_ID.HasValue AndAlso Not value.Equals(m_Accounting_Item_ID) Then
                m_Accounting_Item_ID = value
                NotifyPropertyChanged("Accounting_Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This and the following Original properties return the values captured by the last
    ''' AcceptChanges, or Nothing if AcceptChanges has never run.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Sale_Dtl_CD As String
        Get
            Return m_OrgRef_Sale_Dtl_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT As DateTime?
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalAccounting_Item_ID As Decimal?
        Get
            Return m_OrgAccounting_Item_ID
        End Get
    End Property

    ''' <summary>
    ''' The code is the key returned to the base class, read through the public property.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Ref_Sale_Dtl_CD
        End Get
    End Property
#Region "PosCommon Dto interfaces"
    ''' <summary>
    ''' Loads the dto and accepts it as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefSaleDtl)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' A Nothing dto throws at the DtoGUID read, after StartDataLoad has already been called. With
    ''' Accept False, the Original values keep their earlier baseline instead of taking the loaded
    ''' ones.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefSaleDtl, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted

        ' Values pass through the setters, so the null and empty rules apply. An empty dto name
        ' does not overwrite a stored Nothing, and a stored Nothing is not replaced by "".
        Ref_Sale_Dtl_CD = dto.Ref_Sale_Dtl_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Accounting_Item_ID = dto.Accounting_Item_ID

        EndDataLoad()
        If Accept Then
            AcceptChanges()
        End If

        ' Child dtos are loaded last, after this object's own fields and any accept.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoRefSaleDtl
        ' A fresh dto is built on every call, so changes made to an earlier returned dto do not
        ' affect this one.
        m_Dto = New dtoRefSaleDtl

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes priority: an inserted object never sets HasChanges on the dto, which is
        ' left at the dto's default.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        m_Dto.Ref_Sale_Dtl_CD = Ref_Sale_Dtl_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Accounting_Item_ID = Accounting_Item_ID

        ' Children are gathered after the scalar fields are copied into m_Dto.
        GetChildDtos()

        Return m_Dto
    End Function
#End Region

    Public Function GetClone() As RefSaleDtl
        ' The clone goes through the default constructor, so LoadNew runs, and then each value is
        ' assigned through its setter. DtoGUID, ParentList and the Original baseline are not
        ' copied.
        Return New RefSaleDtl With {.Ref_Sale_Dtl_CD = Ref_Sale_Dtl_CD, .Name_TX = Name_TX, .Creat_DT = Creat_DT, .Creat_BY = Creat_BY, .Mod_DT = Mod_DT, .Mod_BY = Mod_BY, .Activ_YN = Activ_YN, .Accounting_Item_ID = Accounting_Item_ID}
    End Function

End Class
