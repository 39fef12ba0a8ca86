' Represents a gift card record: a set of header fields plus a collection of detail rows, moved to
' and from a PosCommon.dtoGiftCard. Each header field has three copies: the current value, an
' Original copy taken by AcceptChanges, and an Old copy taken by BeginEdit and put back by
' CancelEdit. LoadDataFromDto fills the fields through their setters, can accept them as original,
' and then merges the detail DTOs. GetDto builds a new DTO and adds only the detail rows that
' changed, were inserted or were deleted. Both directions share m_Dto, so the child steps must run
' after m_Dto is set for the current load or export. Validate blocks making a card inactive while
' it has a nonzero balance.
Imports System
Imports System.ComponentModel
Public Class GiftCard
    Inherits GalriVik.BaseBizDataObject
#Region "Data Properties"
    ''' <summary>
    ''' The detail collection is created as a field initializer with this object as its owner, so it
    ''' exists before either constructor body runs; LoadNew then registers it.
    ''' </summary>
    Private m_GiftCardDtls As GiftCardDtlCollection = New GiftCardDtlCollection(Me)
#End Region
    Public Overrides Sub LoadNew()
        ' Both constructors call this once, so each instance puts its detail collection into
        ' ChildCollections exactly once.
        ChildCollections.Add(m_GiftCardDtls)
    End Sub
    ''' <summary>
    ''' The setter only swaps the field. ChildCollections keeps whichever collection LoadNew
    ''' registered at construction.
    ''' </summary>
    Public Property GiftCardDtls() As GiftCardDtlCollection
        Get
            Return m_GiftCardDtls
        End Get
        Set(ByVal Value As GiftCardDtlCollection)
            m_GiftCardDtls = Value
        End Set
    End Property

    ''' <summary>
    ''' This reads m_Dto, so it must run after GetDto has assigned a fresh DTO. Unchanged details
    ''' are left out. For example, with five details where one was edited, one is new and one was
    ''' removed into DeletedItems, the array holds three DTOs.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        Dim ldtos As New List(Of PosCommon.dtoGiftCardDtl)
        ldtos.AddRange((From d In GiftCardDtls Where d.HasChanges Or d.IsInserted Select d.GetDto))
        ' Deleted details are no longer in the live collection, so they are taken from
        ' DeletedItems so that the deletions are still sent.
        ldtos.AddRange((From d In GiftCardDtls.DeletedItems Select d.GetDto))
        m_Dto.GiftCardDtls = ldtos.ToArray
    End Sub
    ''' <summary>
    ''' This merges into the existing detail collection rather than rebuilding it. When the DTO
    ''' carries no detail array, the current details stay exactly as they were.
    ''' </summary>
    Public Overrides Sub LoadDataInChildDtos()
        If Not (m_Dto.GiftCardDtls Is Nothing) Then
            GiftCardDtls.MergeDtos(m_Dto.GiftCardDtls)
        End If
    End Sub
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' The base validation runs first. This override only handles Activ_YN and adds to or clears
    ''' that one entry in m_ErrorList.
    ''' </summary>
    Protected Overrides Sub Validate(ByVal prop As String)
        MyBase.Validate(prop)
        If prop = "Activ_YN" Then
            If Activ_YN = "N" Then
                ' A missing balance counts as allowed. For example, Bal_NR of 25.50 with Activ_YN
                ' "N" records the error and returns before the Remove. Bal_NR of 0 or Nothing
                ' falls through, and the Remove clears any earlier error.
                If Not Bal_NR Is Nothing AndAlso Bal_NR <> 0 Then
                    m_ErrorList.Add("Activ_YN", "Only Gift Cards With $0.00 Balances May Be In-Activated!")
                    Exit Sub
                End If
            End If
            ' Any value other than "N", such as "Y", also reaches this line, so switching back to
            ' active clears a previously recorded error.
            m_ErrorList.Remove("Activ_YN")
        End If
    End Sub
#Region "Constructors"
    ''' <summary>
    ''' This is the default construction path; GetClone also uses it, so a clone starts with its own
    ''' empty, registered detail collection.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' This constructor writes the fields directly, so no change notifications fire and no Original
    ''' or Old values are set. It calls LoadNew, so the detail collection is added to
    ''' ChildCollections.
    ''' </summary>
    Public Sub New(ByVal nGift_Card_ID As Nullable(Of Decimal), ByVal ncard_no_tx As String, ByVal nname_tx As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nWeb_Link_ID As Nullable(Of Decimal), ByVal nBal_NR As Nullable(Of Decimal), ByVal nIssue_DT As Nullable(Of DateTime), ByVal nLast_Activity_DT As Nullable(Of DateTime), ByVal nLast_Activity_Mod_DT As Nullable(Of DateTime))
        ' With no explicit MyBase.New, Visual Basic calls the base parameterless constructor
        ' before this line runs.
        LoadNew()
        m_Gift_Card_ID = nGift_Card_ID
        m_card_no_tx = ncard_no_tx
        m_name_tx = nname_tx
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Web_Link_ID = nWeb_Link_ID
        m_Bal_NR = nBal_NR
        m_Issue_DT = nIssue_DT
        m_Last_Activity_DT = nLast_Activity_DT
        m_Last_Activity_Mod_DT = nLast_Activity_Mod_DT
    End Sub
#End Region
#Region "Methods"
    ''' <summary>
    ''' This is the back-reference to the owning list. CancelEdit uses it to drop a new object from
    ''' the list, and it stays Nothing for cards that are not held in a list.
    ''' </summary>
    Friend m_ParentList As GiftCardCollection
    Public Property ParentList() As GiftCardCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As GiftCardCollection)
            m_ParentList = Value
        End Set
    End Property
    ''' <summary>
    ''' This copies every current field into the Original fields and then lets the base class
    ''' finish. For example, after LoadDataFromDto with Accept True, OriginalBal_NR equals the
    ''' balance that was just loaded.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgGift_Card_ID = m_Gift_Card_ID
        m_Orgcard_no_tx = m_card_no_tx
        m_Orgname_tx = m_name_tx
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgWeb_Link_ID = m_Web_Link_ID
        m_OrgBal_NR = m_Bal_NR
        m_OrgIssue_DT = m_Issue_DT
        m_OrgLast_Activity_DT = m_Last_Activity_DT
        m_OrgLast_Activity_Mod_DT = m_Last_Activity_Mod_DT
        MyBase.AcceptChanges()
    End Sub
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first BeginEdit of an edit session. For example,
        ' BeginEdit, set Bal_NR to 10, then BeginEdit again: a later CancelEdit still restores the
        ' balance from before the first call.
        If Not m_Editing Then
            m_OldGift_Card_ID = m_Gift_Card_ID
            m_Oldcard_no_tx = m_card_no_tx
            m_Oldname_tx = m_name_tx
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldWeb_Link_ID = m_Web_Link_ID
            m_OldBal_NR = m_Bal_NR
            m_OldIssue_DT = m_Issue_DT
            m_OldLast_Activity_DT = m_Last_Activity_DT
            m_OldLast_Activity_Mod_DT = m_Last_Activity_Mod_DT
        End If
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Fields are restored by writing the backing fields directly, so no NotifyPropertyChanged
    ''' events fire and the detail collection is not touched.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Gift_Card_ID = m_OldGift_Card_ID
            m_card_no_tx = m_Oldcard_no_tx
            m_name_tx = m_Oldname_tx
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Web_Link_ID = m_OldWeb_Link_ID
            m_Bal_NR = m_OldBal_NR
            m_Issue_DT = m_OldIssue_DT
            m_Last_Activity_DT = m_OldLast_Activity_DT
            m_Last_Activity_Mod_DT = m_OldLast_Activity_Mod_DT
        End If
        ' This check runs whether or not an edit was in progress. A new object that has a parent
        ' list is removed from that list on any CancelEdit. The And does not short-circuit, but
        ' both sides are plain flag and Nothing tests.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub
#End Region
#Region "Public Properties"
    ''' <summary>
    ''' This GUID identifies the object across a DTO round trip. LoadDataFromDto and GetDto copy it
    ''' in and out, and GetClone gives the copy a new one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Private m_Gift_Card_ID As Nullable(Of Decimal)
    Public Property Gift_Card_ID() As Nullable(Of Decimal)
        Get
            ' The getter returns Nothing when there is no value, and otherwise a Nullable that
            ' wraps the same value.
            If Not m_Gift_Card_ID.HasValue Then Return Nothing
            Return New Nullable(Of Decimal)(m_Gift_Card_ID.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' The setter assigns and notifies only on a real change: null to a value, a value to
            ' null, or two different values. Setting 5 over 5, or Nothing over Nothing, does
            ' nothing. The other nullable setters below follow the same pattern.
            If Value.HasValue And Not m_Gift_Card_ID.HasValue Then
                m_Gift_Card_ID = Value
                NotifyPropertyChanged("Gift_Card_ID")
            ElseIf m_Gift_Card_ID.HasValue And Not Value.HasValue Then
                m_Gift_Card_ID = Value
                NotifyPropertyChanged("Gift_Card_ID")
            ElseIf Value.HasValue AndAlso m_Gift_Card_ID.HasValue AndAlso Not Value.Equals(m_Gift_Card_ID) Then
                m_Gift_Card_ID = Value
                NotifyPropertyChanged("Gift_Card_ID")
            End If
        End Set
    End Property
    Private m_card_no_tx As String
    Public Property card_no_tx() As String
        Get
            Return m_card_no_tx
        End Get
        Set(ByVal Value As String)
            ' Null and empty strings count as equal here. Setting "" over Nothing, or Nothing over
            ' "", changes nothing and fires no event. Setting "abc" over Nothing fires an event.
            ' The other string setters follow the same pattern.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_card_no_tx) Then
                m_card_no_tx = Value
                NotifyPropertyChanged("card_no_tx")
            ElseIf Not String.IsNullOrEmpty(m_card_no_tx) And String.IsNullOrEmpty(Value) Then
                m_card_no_tx = Value
                NotifyPropertyChanged("card_no_tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_card_no_tx) AndAlso Not Value.Equals(m_card_no_tx) Then
                m_card_no_tx = Value
                NotifyPropertyChanged("card_no_tx")
            End If
        End Set
    End Property
    Private m_name_tx As String
    Public Property name_tx() As String
        Get
            Return m_name_tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_name_tx) Then
                m_name_tx = Value
                NotifyPropertyChanged("name_tx")
            ElseIf Not String.IsNullOrEmpty(m_name_tx) And String.IsNullOrEmpty(Value) Then
                m_name_tx = Value
                NotifyPropertyChanged("name_tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_name_tx) AndAlso Not Value.Equals(m_name_tx) Then
                m_name_tx = Value
                NotifyPropertyChanged("name_tx")
            End If
        End Set
    End Property
    Private m_Creat_DT As Nullable(Of DateTime)
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then Return Nothing
            Return New Nullable(Of DateTime)(m_Creat_DT.Value)
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Private m_Creat_BY As String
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
    Private m_Mod_DT As Nullable(Of DateTime)
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then Return Nothing
            Return New Nullable(Of DateTime)(m_Mod_DT.Value)
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    Private m_Mod_BY As String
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
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Validate checks this field against Bal_NR. The check compares against the exact
            ' string "N".
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    Private m_Web_Link_ID As Nullable(Of Decimal)
    Public Property Web_Link_ID() As Nullable(Of Decimal)
        Get
            If Not m_Web_Link_ID.HasValue Then Return Nothing
            Return New Nullable(Of Decimal)(m_Web_Link_ID.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Web_Link_ID.HasValue Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf m_Web_Link_ID.HasValue And Not Value.HasValue Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf Value.HasValue AndAlso m_Web_Link_ID.HasValue AndAlso Not Value.Equals(m_Web_Link_ID) Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            End If
        End Set
    End Property
    Private m_Bal_NR As Nullable(Of Decimal)
    Public Property Bal_NR() As Nullable(Of Decimal)
        Get
            If Not m_Bal_NR.HasValue Then Return Nothing
            Return New Nullable(Of Decimal)(m_Bal_NR.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Decimal equality is numeric, so replacing 1.0 with 1.00 is not treated as a change
            ' and fires no notification.
            If Value.HasValue And Not m_Bal_NR.HasValue Then
                m_Bal_NR = Value
                NotifyPropertyChanged("Bal_NR")
            ElseIf m_Bal_NR.HasValue And Not Value.HasValue Then
                m_Bal_NR = Value
                NotifyPropertyChanged("Bal_NR")
            ElseIf Value.HasValue AndAlso m_Bal_NR.HasValue AndAlso Not Value.Equals(m_Bal_NR) Then
                m_Bal_NR = Value
                NotifyPropertyChanged("Bal_NR")
            End If
        End Set
    End Property
    Private m_Issue_DT As Nullable(Of DateTime)
    Public Property Issue_DT() As Nullable(Of DateTime)
        Get
            If Not m_Issue_DT.HasValue Then Return Nothing
            Return New Nullable(Of DateTime)(m_Issue_DT.Value)
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue And Not m_Issue_DT.HasValue Then
                m_Issue_DT = Value
                NotifyPropertyChanged("Issue_DT")
            ElseIf m_Issue_DT.HasValue And Not Value.HasValue Then
                m_Issue_DT = Value
                NotifyPropertyChanged("Issue_DT")
            ElseIf Value.HasValue AndAlso m_Issue_DT.HasValue AndAlso Not Value.Equals(m_Issue_DT) Then
                m_Issue_DT = Value
                NotifyPropertyChanged("Issue_DT")
            End If
        End Set
    End Property
    Private m_Last_Activity_DT As Nullable(Of DateTime)
    Public Property Last_Activity_DT() As Nullable(Of DateTime)
        Get
            If Not m_Last_Activity_DT.HasValue Then Return Nothing
            Return New Nullable(Of DateTime)(m_Last_Activity_DT.Value)
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue And Not m_Last_Activity_DT.HasValue Then
                m_Last_Activity_DT = Value
                NotifyPropertyChanged("Last_Activity_DT")
            ElseIf m_Last_Activity_DT.HasValue And Not Value.HasValue Then
                m_Last_Activity_DT = Value
                NotifyPropertyChanged("Last_Activity_DT")
            ElseIf Value.HasValue AndAlso m_Last_Activity_DT.HasValue AndAlso Not Value.Equals(m_Last_Activity_DT) Then
                m_Last_Activity_DT = Value
                NotifyPropertyChanged("Last_Activity_DT")
            End If
        End Set
    End Property
    Private m_Last_Activity_Mod_DT As Nullable(Of DateTime)
    Public Property Last_Activity_Mod_DT() As Nullable(Of DateTime)
        Get
            If Not m_Last_Activity_Mod_DT.HasValue Then Return Nothing
            Return New Nullable(Of DateTime)(m_Last_Activity_Mod_DT.Value)
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue And Not m_Last_Activity_Mod_DT.HasValue Then
                m_Last_Activity_Mod_DT = Value
                NotifyPropertyChanged("Last_Activity_Mod_DT")
            ElseIf m_Last_Activity_Mod_DT.HasValue And Not Value.HasValue Then
                m_Last_Activity_Mod_DT = Value
                NotifyPropertyChanged("Last_Activity_Mod_DT")
            ElseIf Value.HasValue AndAlso m_Last_Activity_Mod_DT.HasValue AndAlso Not Value.Equals(m_Last_Activity_Mod_DT) Then
                m_Last_Activity_Mod_DT = Value
                NotifyPropertyChanged("Last_Activity_Mod_DT")
            End If
        End Set
    End Property
#End Region
#Region "Original And New Properties"
    ''' <summary>
    ''' The Original fields are written only by AcceptChanges. For an object built by a constructor
    ''' they stay Nothing until the first accept.
    ''' </summary>
    Private m_OrgGift_Card_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalGift_Card_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgGift_Card_ID
        End Get
    End Property
    Private m_Orgcard_no_tx As String
    Public ReadOnly Property Originalcard_no_tx() As String
        Get
            Return m_Orgcard_no_tx
        End Get
    End Property
    Private m_Orgname_tx As String
    Public ReadOnly Property Originalname_tx() As String
        Get
            Return m_Orgname_tx
        End Get
    End Property
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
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
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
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
    Private m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Private m_OrgWeb_Link_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalWeb_Link_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWeb_Link_ID
        End Get
    End Property
    Private m_OrgBal_NR As Nullable(Of Decimal)
    Public ReadOnly Property OriginalBal_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgBal_NR
        End Get
    End Property
    Private m_OrgIssue_DT As Nullable(Of DateTime)
    Public ReadOnly Property OriginalIssue_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgIssue_DT
        End Get
    End Property
    Private m_OrgLast_Activity_DT As Nullable(Of DateTime)
    Public ReadOnly Property OriginalLast_Activity_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgLast_Activity_DT
        End Get
    End Property
    Private m_OrgLast_Activity_Mod_DT As Nullable(Of DateTime)
    Public ReadOnly Property OriginalLast_Activity_Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgLast_Activity_Mod_DT
        End Get
    End Property
#End Region
#Region "Old Properties"
    ''' <summary>
    ''' These fields are written only by BeginEdit and read only by CancelEdit. Outside an edit
    ''' session they may hold values from an earlier session.
    ''' </summary>
    Private m_OldGift_Card_ID As Nullable(Of Decimal)
    Private m_Oldcard_no_tx As String
    Private m_Oldname_tx As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldWeb_Link_ID As Nullable(Of Decimal)
    Private m_OldBal_NR As Nullable(Of Decimal)
    Private m_OldIssue_DT As Nullable(Of DateTime)
    Private m_OldLast_Activity_DT As Nullable(Of DateTime)
    Private m_OldLast_Activity_Mod_DT As Nullable(Of DateTime)
#End Region
#Region "Dto Mapping Methods"
    ''' <summary>
    ''' This field is shared state. LoadDataFromDto stores the incoming DTO here, and GetDto
    ''' replaces it with a new one. GetChildDtos and LoadDataInChildDtos work on whichever DTO it
    ''' currently holds.
    ''' </summary>
    Private m_Dto As PosCommon.dtoGiftCard
    ''' <summary>
    ''' This returns the boxed Gift_Card_ID, or Nothing while the card has no ID.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Gift_Card_ID
        End Get
    End Property
    ''' <summary>
    ''' This overload always accepts the loaded values as the new Original snapshot.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoGiftCard)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' The dto argument must not be Nothing, because its DtoGUID is read at once. The values go
    ''' through the property setters, so a DTO value equal to the current value leaves that field
    ''' unchanged and unnotified. A null DTO string also cannot overwrite a current empty string.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoGiftCard, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Gift_Card_ID = dto.Gift_Card_ID
        card_no_tx = dto.card_no_tx
        name_tx = dto.name_tx
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Web_Link_ID = dto.Web_Link_ID
        Bal_NR = dto.Bal_NR
        Issue_DT = dto.Issue_DT
        Last_Activity_DT = dto.Last_Activity_DT
        Last_Activity_Mod_DT = dto.Last_Activity_Mod_DT
        EndDataLoad()
        ' With Accept False, the Original snapshot keeps its earlier values, so the object can
        ' still report the differences. AcceptChanges runs before the detail merge.
        If Accept Then AcceptChanges()
        ' This must come after m_Dto is assigned above, because the merge reads the detail array
        ' from that DTO.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Each call builds a new DTO and overwrites m_Dto, so any DTO returned earlier is no longer
    ''' the one the child methods use.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoGiftCard
        m_Dto = New PosCommon.dtoGiftCard
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Inserted takes precedence over changed. A new card that was also edited is sent with
        ' IsInserted True and HasChanges left at its default.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Gift_Card_ID = Gift_Card_ID
        m_Dto.card_no_tx = card_no_tx
        m_Dto.name_tx = name_tx
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Web_Link_ID = Web_Link_ID
        m_Dto.Bal_NR = Bal_NR
        m_Dto.Issue_DT = Issue_DT
        m_Dto.Last_Activity_DT = Last_Activity_DT
        m_Dto.Last_Activity_Mod_DT = Last_Activity_Mod_DT
        ' This runs last, so the detail array is attached to the DTO that was just built.
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' The clone is made through the default constructor, which gives it a new DtoGUID and an empty
    ''' detail collection. Header fields are copied through their setters, so those setters fire
    ''' change notifications. Detail rows, IsDeleted, ParentList and the Original and Old values are
    ''' not copied.
    ''' </summary>
    Public Function GetClone() As GiftCard
        Return New GiftCard() With {
            .DtoGUID = Guid.NewGuid,
            .Gift_Card_ID = Gift_Card_ID, _
            .card_no_tx = card_no_tx, _
            .name_tx = name_tx, _
            .Creat_DT = Creat_DT, _
            .Creat_BY = Creat_BY, _
            .Mod_DT = Mod_DT, _
            .Mod_BY = Mod_BY, _
            .Activ_YN = Activ_YN, _
            .Web_Link_ID = Web_Link_ID, _
            .Bal_NR = Bal_NR, _
            .Issue_DT = Issue_DT, _
            .Last_Activity_DT = Last_Activity_DT, _
            .Last_Activity_Mod_DT = Last_Activity_Mod_DT
        }
    End Function
#End Region
End Class
