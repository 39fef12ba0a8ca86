' Holds one customer card record as an editable object that keeps three copies of every column:
' the current values, a snapshot taken when an edit begins, and the accepted values from the last
' AcceptChanges. The property setters raise NotifyPropertyChanged only when a value goes from
' empty to filled, from filled to empty, or to a different value. CancelEdit writes the edit
' snapshot straight back into the fields and raises no notifications. Data comes in through the
' constructors or LoadDataFromDto and goes out through GetDto or GetClone, and the DTO routines
' also hand off to child DTO handling. CancelEdit can only restore what an earlier BeginEdit
' captured, and the Original properties only report what an earlier AcceptChanges captured.
Imports System.Xml.Serialization

''' <summary>
''' Encapsulates a row of data from the Customer_Card_TB table. 
''' </summary>
Public Class CustomerCardRemoveChar
    Inherits GalriVik.BaseBizDataObject

#Region " Member Variables "
    ''' <summary>
    ''' Identifier carried to and from the DTO. GetClone gives each clone a fresh one, so a clone
    ''' never shares the source's identifier.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the DTO this object last touched: the one passed to LoadDataFromDto or the new one
    ''' built by GetDto, whichever ran last.
    ''' </summary>
    Private m_Dto As PosCommon.dtoCustomerCardRemoveChar
    ''' <summary>
    ''' Current column values, fifteen in all. The public properties read and write these, and the
    ''' DTO, clone and change-tracking routines copy them as one set.
    ''' </summary>
    Private m_Cust_Card_ID As Decimal?
    Private m_Cust_ID As Decimal?
    Private m_Card_TX As String
    Private m_Card_Name_TX As String
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Ref_Customer_Card_CD As String
    Private m_StoreLiveCloud_Cust_Card_ID As Decimal?
    Private m_Primary_Card_YN As String
    Private m_StoreLiveCloud_LastLocalUpdate_DT As DateTime?
    Private m_Payment_Processor_Card_TX As String
    Private m_RemoveCharsCard_TX As String
    ''' <summary>
    ''' Snapshot of the current values, taken by the first BeginEdit of an edit and copied back by
    ''' CancelEdit. These stay Nothing until BeginEdit has run at least once.
    ''' </summary>
    Private m_OldCust_Card_ID As Decimal?
    Private m_OldCust_ID As Decimal?
    Private m_OldCard_TX As String
    Private m_OldCard_Name_TX As String
    Private m_OldCreat_DT As DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldRef_Customer_Card_CD As String
    Private m_OldStoreLiveCloud_Cust_Card_ID As Decimal?
    Private m_OldPrimary_Card_YN As String
    Private m_OldStoreLiveCloud_LastLocalUpdate_DT As DateTime?
    Private m_OldPayment_Processor_Card_TX As String
    Private m_OldRemoveCharsCard_TX As String
    ''' <summary>
    ''' Values as of the last AcceptChanges, exposed read-only through the Original properties. For
    ''' an object built by the value constructor they stay Nothing until AcceptChanges is called.
    ''' </summary>
    Private m_OrgCust_Card_ID As Decimal?
    Private m_OrgCust_ID As Decimal?
    Private m_OrgCard_TX As String
    Private m_OrgCard_Name_TX As String
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgRef_Customer_Card_CD As String
    Private m_OrgStoreLiveCloud_Cust_Card_ID As Decimal?
    Private m_OrgPrimary_Card_YN As String
    Private m_OrgStoreLiveCloud_LastLocalUpdate_DT As DateTime?
    Private m_OrgPayment_Processor_Card_TX As String
    Private m_OrgRemoveCharsCard_TX As String
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Initialise a CustomerCardRemoveChar object. 
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()
        ' LoadNew is inherited. Only this parameterless constructor calls it; the value
        ' constructor does not.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Initialise a CustomerCardRemoveChar object with the given values.
    ''' </summary>
    Public Sub New(ByVal nCust_Card_ID As Decimal?, _
                    ByVal nCust_ID As Decimal?, _
                    ByVal nCard_TX As String, _
                    ByVal nCard_Name_TX As String, _
                    ByVal nCreat_DT As DateTime?, _
                    ByVal nCreat_BY As String, _
                    ByVal nMod_DT As DateTime?, _
                    ByVal nMod_BY As String, _
                    ByVal nActiv_YN As String, _
                    ByVal nRef_Customer_Card_CD As String, _
                    ByVal nStoreLiveCloud_Cust_Card_ID As Decimal?, _
                    ByVal nPrimary_Card_YN As String, _
                    ByVal nStoreLiveCloud_LastLocalUpdate_DT As DateTime?, _
                    ByVal nPayment_Processor_Card_TX As String, _
                    ByVal nRemoveCharsCard_TX As String)
        ' Fields are assigned directly rather than through the properties. No change notifications
        ' are raised, and the setters' empty-string rules do not apply, so Nothing and "" are both
        ' kept exactly as passed. The Original and edit-snapshot values stay Nothing.
        m_Cust_Card_ID = nCust_Card_ID
        m_Cust_ID = nCust_ID
        m_Card_TX = nCard_TX
        m_Card_Name_TX = nCard_Name_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Ref_Customer_Card_CD = nRef_Customer_Card_CD
        m_StoreLiveCloud_Cust_Card_ID = nStoreLiveCloud_Cust_Card_ID
        m_Primary_Card_YN = nPrimary_Card_YN
        m_StoreLiveCloud_LastLocalUpdate_DT = nStoreLiveCloud_LastLocalUpdate_DT
        m_Payment_Processor_Card_TX = nPayment_Processor_Card_TX
        m_RemoveCharsCard_TX = nRemoveCharsCard_TX
    End Sub
#End Region

#Region " Parent / Child Properties "
    ''' <summary>
    ''' The collection this object belongs to. It is Friend so code in the same assembly can set it
    ''' without going through the property. CancelEdit uses it to take a new, cancelled object out
    ''' of that list.
    ''' </summary>
    Friend m_ParentList As CustomerCardRemoveCharCollection

    ''' <summary>
    ''' Left out of XML, so serializing a card does not also serialize the collection that holds it.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    Public Property ParentList() As CustomerCardRemoveCharCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As CustomerCardRemoveCharCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

#Region " Public Functions "

    ''' <summary>
    ''' Makes the current values the new baseline that the Original properties report. The copies
    ''' are made before the base call. This method itself leaves the Old snapshot fields and
    ''' m_Editing untouched.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgCust_Card_ID = m_Cust_Card_ID
        m_OrgCust_ID = m_Cust_ID
        m_OrgCard_TX = m_Card_TX
        m_OrgCard_Name_TX = m_Card_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgRef_Customer_Card_CD = m_Ref_Customer_Card_CD
        m_OrgStoreLiveCloud_Cust_Card_ID = m_StoreLiveCloud_Cust_Card_ID
        m_OrgPrimary_Card_YN = m_Primary_Card_YN
        m_OrgStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
        m_OrgPayment_Processor_Card_TX = m_Payment_Processor_Card_TX
        m_OrgRemoveCharsCard_TX = m_RemoveCharsCard_TX

        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Copies the current values into the Old fields only when no edit is in progress, so repeated
    ''' BeginEdit calls keep the first snapshot. Example: Card_TX "A", BeginEdit, set it to "B",
    ''' BeginEdit again, then CancelEdit restores "A", not "B".
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldCust_Card_ID = m_Cust_Card_ID
            m_OldCust_ID = m_Cust_ID
            m_OldCard_TX = m_Card_TX
            m_OldCard_Name_TX = m_Card_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldRef_Customer_Card_CD = m_Ref_Customer_Card_CD
            m_OldStoreLiveCloud_Cust_Card_ID = m_StoreLiveCloud_Cust_Card_ID
            m_OldPrimary_Card_YN = m_Primary_Card_YN
            m_OldStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
            m_OldPayment_Processor_Card_TX = m_Payment_Processor_Card_TX
            m_OldRemoveCharsCard_TX = m_RemoveCharsCard_TX

        End If
        ' Set on every call. m_Editing is inherited, and CancelEdit reads it to decide whether to
        ' restore.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot by writing the fields directly, so listeners receive no
    ''' NotifyPropertyChanged for the reverted values. If no edit is in progress, nothing is
    ''' restored.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Cust_Card_ID = m_OldCust_Card_ID
            m_Cust_ID = m_OldCust_ID
            m_Card_TX = m_OldCard_TX
            m_Card_Name_TX = m_OldCard_Name_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Ref_Customer_Card_CD = m_OldRef_Customer_Card_CD
            m_StoreLiveCloud_Cust_Card_ID = m_OldStoreLiveCloud_Cust_Card_ID
            m_Primary_Card_YN = m_OldPrimary_Card_YN
            m_StoreLiveCloud_LastLocalUpdate_DT = m_OldStoreLiveCloud_LastLocalUpdate_DT
            m_Payment_Processor_Card_TX = m_OldPayment_Processor_Card_TX
            m_RemoveCharsCard_TX = m_OldRemoveCharsCard_TX

        End If

        ' This test sits outside the editing check. A new object that has a parent list is removed
        ' from it on any CancelEdit, even one with no prior BeginEdit. m_NewObject is inherited
        ' state.
        If m_NewObject AndAlso m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        ' Ends the edit so the next BeginEdit takes a fresh snapshot.
        m_Editing = False

    End Sub

    ''' <summary>
    ''' Not written to XML. Within this class it is only read and set by the DTO and clone routines.
    ''' </summary>
    <XmlIgnoreAttribute()>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the other column properties, it carries no XML attribute marker, so XmlSerializer
    ''' writes it as a child element. It is also the value PkId returns.
    ''' </summary>
    Public Property Cust_Card_ID() As Decimal?
        Get
            ' Returns Nothing when there is no value, and otherwise a nullable holding the same
            ' value. The result is the same as returning the field itself.
            If Not m_Cust_Card_ID.HasValue Then Return Nothing
            Return New Decimal?(m_Cust_Card_ID.Value)
        End Get
        Set(ByVal value As Decimal?)
            ' Stores the value and notifies in three cases: empty to filled, filled to empty, or
            ' both filled with different values. Nothing onto Nothing matches no branch. Example:
            ' 5 onto 5 is silent, while 5 onto 7 or Nothing onto 5 stores and notifies. Every
            ' Decimal? and DateTime? property below repeats this pattern.
            If (value.HasValue And Not m_Cust_Card_ID.HasValue) Then
                m_Cust_Card_ID = value
                NotifyPropertyChanged("Cust_Card_ID")
            ElseIf (m_Cust_Card_ID.HasValue And Not value.HasValue) Then
                m_Cust_Card_ID = value
                NotifyPropertyChanged("Cust_Card_ID")
            ElseIf (value.HasValue AndAlso m_Cust_Card_ID.HasValue) Then
                ' Nullable Equals compares the underlying values. Decimal equality ignores scale,
                ' so setting 5.00 over 5.0 raises nothing and the stored 5.0 keeps its scale.
                If Not value.Equals(m_Cust_Card_ID) Then
                    m_Cust_Card_ID = value
                    NotifyPropertyChanged("Cust_Card_ID")
                End If
            End If
        End Set
    End Property

    <XmlAttribute()> _
    Public Property Cust_ID() As Decimal?
        Get
            If Not m_Cust_ID.HasValue Then Return Nothing
            Return New Decimal?(m_Cust_ID.Value)
        End Get
        Set(ByVal value As Decimal?)
            If (value.HasValue And Not m_Cust_ID.HasValue) Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf (m_Cust_ID.HasValue And Not value.HasValue) Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf (value.HasValue AndAlso m_Cust_ID.HasValue) Then
                If Not value.Equals(m_Cust_ID) Then
                    m_Cust_ID = value
                    NotifyPropertyChanged("Cust_ID")
                End If
            End If
        End Set
    End Property

    <XmlAttribute()> _
    Public Property Card_TX() As String
        Get
            Return m_Card_TX
        End Get
        Set(ByVal value As String)
            ' Treats Nothing and "" as the same empty state. Nothing onto "" or "" onto Nothing
            ' matches no branch, so the field keeps its old form and nothing is raised. "abc" onto
            ' "" stores "" and notifies. Every String property below follows this pattern.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Card_TX)) Then
                m_Card_TX = value
                NotifyPropertyChanged("Card_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Card_TX) And String.IsNullOrEmpty(value)) Then
                m_Card_TX = value
                NotifyPropertyChanged("Card_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Card_TX)) Then
                ' The comparison is ordinal and case-sensitive, so "y" over "Y" counts as a
                ' change. Here value is known to be non-empty, so calling Equals on it is valid.
                If Not value.Equals(m_Card_TX) Then
                    m_Card_TX = value
                    NotifyPropertyChanged("Card_TX")
                End If
            End If
        End Set
    End Property

    <XmlAttribute()> _
    Public Property Card_Name_TX() As String
        Get
            Return m_Card_Name_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Card_Name_TX)) Then
                m_Card_Name_TX = value
                NotifyPropertyChanged("Card_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Card_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Card_Name_TX = value
                NotifyPropertyChanged("Card_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Card_Name_TX)) Then
                If Not value.Equals(m_Card_Name_TX) Then
                    m_Card_Name_TX = value
                    NotifyPropertyChanged("Card_Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Two dates that differ by a single tick count as different and raise a notification.
    ''' </summary>
    <XmlAttribute()> _
    Public Property Creat_DT() As DateTime?
        Get
            If Not m_Creat_DT.HasValue Then Return Nothing
            Return New DateTime?(m_Creat_DT.Value)
        End Get
        Set(ByVal value As DateTime?)
            If (value.HasValue And Not m_Creat_DT.HasValue) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue And Not value.HasValue) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (value.HasValue AndAlso m_Creat_DT.HasValue) Then
                If Not value.Equals(m_Creat_DT) Then
                    m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    <XmlAttribute()> _
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY)) Then
                If Not value.Equals(m_Creat_BY) Then
                    m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    <XmlAttribute()> _
    Public Property Mod_DT() As DateTime?
        Get
            If Not m_Mod_DT.HasValue Then Return Nothing
            Return New DateTime?(m_Mod_DT.Value)
        End Get
        Set(ByVal value As DateTime?)
            If (value.HasValue And Not m_Mod_DT.HasValue) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue And Not value.HasValue) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (value.HasValue AndAlso m_Mod_DT.HasValue) Then
                If Not value.Equals(m_Mod_DT) Then
                    m_Mod_DT = value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    <XmlAttribute()> _
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY)) Then
                If Not value.Equals(m_Mod_BY) Then
                    m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter does not check the text; any non-empty string is stored as given.
    ''' </summary>
    <XmlAttribute()> _
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN)) Then
                If Not value.Equals(m_Activ_YN) Then
                    m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    <XmlAttribute()> _
    Public Property Ref_Customer_Card_CD() As String
        Get
            Return m_Ref_Customer_Card_CD
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Customer_Card_CD)) Then
                m_Ref_Customer_Card_CD = value
                NotifyPropertyChanged("Ref_Customer_Card_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Customer_Card_CD) And String.IsNullOrEmpty(value)) Then
                m_Ref_Customer_Card_CD = value
                NotifyPropertyChanged("Ref_Customer_Card_CD")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Customer_Card_CD)) Then
                If Not value.Equals(m_Ref_Customer_Card_CD) Then
                    m_Ref_Customer_Card_CD = value
                    NotifyPropertyChanged("Ref_Customer_Card_CD")
                End If
            End If
        End Set
    End Property

    <XmlAttribute()> _
    Public Property StoreLiveCloud_Cust_Card_ID() As Decimal?
        Get
            If Not m_StoreLiveCloud_Cust_Card_ID.HasValue Then Return Nothing
            Return New Decimal?(m_StoreLiveCloud_Cust_Card_ID.Value)
        End Get
        Set(ByVal value As Decimal?)
            If (value.HasValue And Not m_StoreLiveCloud_Cust_Card_ID.HasValue) Then
                m_StoreLiveCloud_Cust_Card_ID = value
                NotifyPropertyChanged("StoreLiveCloud_Cust_Card_ID")
            ElseIf (m_StoreLiveCloud_Cust_Card_ID.HasValue And Not value.HasValue) Then
                m_StoreLiveCloud_Cust_Card_ID = value
                NotifyPropertyChanged("StoreLiveCloud_Cust_Card_ID")
            ElseIf (value.HasValue AndAlso m_StoreLiveCloud_Cust_Card_ID.HasValue) Then
                If Not value.Equals(m_StoreLiveCloud_Cust_Card_ID) Then
                    m_StoreLiveCloud_Cust_Card_ID = value
                    NotifyPropertyChanged("StoreLiveCloud_Cust_Card_ID")
                End If
            End If
        End Set
    End Property

    <XmlAttribute()> _
    Public Property Primary_Card_YN() As String
        Get
            Return m_Primary_Card_YN
        End Get
        Set(ByVal value As String)
            ' Stored as given. The setter checks neither the text nor the flags of other cards in
            ' the parent list.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Primary_Card_YN)) Then
                m_Primary_Card_YN = value
                NotifyPropertyChanged("Primary_Card_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Primary_Card_YN) And String.IsNullOrEmpty(value)) Then
                m_Primary_Card_YN = value
                NotifyPropertyChanged("Primary_Card_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Primary_Card_YN)) Then
                If Not value.Equals(m_Primary_Card_YN) Then
                    m_Primary_Card_YN = value
                    NotifyPropertyChanged("Primary_Card_YN")
                End If
            End If
        End Set
    End Property

    <XmlAttribute()> _
    Public Property StoreLiveCloud_LastLocalUpdate_DT() As DateTime?
        Get
            If Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then Return Nothing
            Return New DateTime?(m_StoreLiveCloud_LastLocalUpdate_DT.Value)
        End Get
        Set(ByVal value As DateTime?)
            If (value.HasValue And Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue) Then
                m_StoreLiveCloud_LastLocalUpdate_DT = value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf (m_StoreLiveCloud_LastLocalUpdate_DT.HasValue And Not value.HasValue) Then
                m_StoreLiveCloud_LastLocalUpdate_DT = value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf (value.HasValue AndAlso m_StoreLiveCloud_LastLocalUpdate_DT.HasValue) Then
                If Not value.Equals(m_StoreLiveCloud_LastLocalUpdate_DT) Then
                    m_StoreLiveCloud_LastLocalUpdate_DT = value
                    NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
                End If
            End If
        End Set
    End Property

    <XmlAttribute()> _
    Public Property Payment_Processor_Card_TX() As String
        Get
            Return m_Payment_Processor_Card_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Payment_Processor_Card_TX)) Then
                m_Payment_Processor_Card_TX = value
                NotifyPropertyChanged("Payment_Processor_Card_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Payment_Processor_Card_TX) And String.IsNullOrEmpty(value)) Then
                m_Payment_Processor_Card_TX = value
                NotifyPropertyChanged("Payment_Processor_Card_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Payment_Processor_Card_TX)) Then
                If Not value.Equals(m_Payment_Processor_Card_TX) Then
                    m_Payment_Processor_Card_TX = value
                    NotifyPropertyChanged("Payment_Processor_Card_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held and copied like every other column. No code in this class removes characters from this
    ''' value or from Card_TX.
    ''' </summary>
    <XmlAttribute()> _
    Public Property RemoveCharsCard_TX() As String
        Get
            Return m_RemoveCharsCard_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_RemoveCharsCard_TX)) Then
                m_RemoveCharsCard_TX = value
                NotifyPropertyChanged("RemoveCharsCard_TX")
            ElseIf (Not String.IsNullOrEmpty(m_RemoveCharsCard_TX) And String.IsNullOrEmpty(value)) Then
                m_RemoveCharsCard_TX = value
                NotifyPropertyChanged("RemoveCharsCard_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_RemoveCharsCard_TX)) Then
                If Not value.Equals(m_RemoveCharsCard_TX) Then
                    m_RemoveCharsCard_TX = value
                    NotifyPropertyChanged("RemoveCharsCard_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other Original properties, this one is excluded from XML. It returns the field
    ''' directly and is Nothing before the first AcceptChanges.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    Public ReadOnly Property OriginalCust_Card_ID() As Decimal?
        Get
            Return m_OrgCust_Card_ID
        End Get
    End Property


    ''' <summary>
    ''' Each Original property below carries the same XML attribute name as its current-value
    ''' property; for example, both this and Cust_ID use "Cust_ID".
    ''' </summary>
    <XmlAttribute("Cust_ID")> _
    Public ReadOnly Property OriginalCust_ID() As Decimal?
        Get
            Return m_OrgCust_ID
        End Get
    End Property


    <XmlAttribute("Card_TX")> _
    Public ReadOnly Property OriginalCard_TX() As String
        Get
            Return m_OrgCard_TX
        End Get
    End Property


    <XmlAttribute("Card_Name_TX")> _
    Public ReadOnly Property OriginalCard_Name_TX() As String
        Get
            Return m_OrgCard_Name_TX
        End Get
    End Property


    <XmlAttribute("Creat_DT")> _
    Public ReadOnly Property OriginalCreat_DT() As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property


    <XmlAttribute("Creat_BY")> _
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property


    <XmlAttribute("Mod_DT")> _
    Public ReadOnly Property OriginalMod_DT() As DateTime?
        Get
            Return m_OrgMod_DT
        End Get
    End Property


    <XmlAttribute("Mod_BY")> _
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property


    <XmlAttribute("Activ_YN")> _
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property


    <XmlAttribute("Ref_Customer_Card_CD")> _
    Public ReadOnly Property OriginalRef_Customer_Card_CD() As String
        Get
            Return m_OrgRef_Customer_Card_CD
        End Get
    End Property


    <XmlAttribute("StoreLiveCloud_Cust_Card_ID")> _
    Public ReadOnly Property OriginalStoreLiveCloud_Cust_Card_ID() As Decimal?
        Get
            Return m_OrgStoreLiveCloud_Cust_Card_ID
        End Get
    End Property


    <XmlAttribute("Primary_Card_YN")> _
    Public ReadOnly Property OriginalPrimary_Card_YN() As String
        Get
            Return m_OrgPrimary_Card_YN
        End Get
    End Property


    <XmlAttribute("StoreLiveCloud_LastLocalUpdate_DT")> _
    Public ReadOnly Property OriginalStoreLiveCloud_LastLocalUpdate_DT() As DateTime?
        Get
            Return m_OrgStoreLiveCloud_LastLocalUpdate_DT
        End Get
    End Property


    <XmlAttribute("Payment_Processor_Card_TX")> _
    Public ReadOnly Property OriginalPayment_Processor_Card_TX() As String
        Get
            Return m_OrgPayment_Processor_Card_TX
        End Get
    End Property


    <XmlAttribute("RemoveCharsCard_TX")> _
    Public ReadOnly Property OriginalRemoveCharsCard_TX() As String
        Get
            Return m_OrgRemoveCharsCard_TX
        End Get
    End Property


    ''' <summary>
    ''' Boxes Cust_Card_ID. An empty nullable boxes to Nothing, so a card that has no ID yet has a
    ''' PkId of Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Cust_Card_ID
        End Get
    End Property

#End Region

#Region "DTO Routines"
    ''' <summary>
    ''' Overload that always accepts, so after the load the Original properties equal the loaded
    ''' values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoCustomerCardRemoveChar)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values go in through the properties between StartDataLoad and EndDataLoad, so the setter
    ''' rules apply. For example, a dto Card_TX of "" loaded over Nothing leaves Nothing, and
    ''' unchanged values raise no notification. A Nothing dto throws NullReferenceException at
    ''' dto.DtoGUID, after StartDataLoad has run but before EndDataLoad.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoCustomerCardRemoveChar, ByVal Accept As Boolean)

        StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is an inherited property and is taken from the DTO as it stands.
        Me.IsDeleted = dto.IsDeleted
        Me.Cust_Card_ID = dto.Cust_Card_ID
        Me.Cust_ID = dto.Cust_ID
        Me.Card_TX = dto.Card_TX
        Me.Card_Name_TX = dto.Card_Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Ref_Customer_Card_CD = dto.Ref_Customer_Card_CD
        Me.StoreLiveCloud_Cust_Card_ID = dto.StoreLiveCloud_Cust_Card_ID
        Me.Primary_Card_YN = dto.Primary_Card_YN
        Me.StoreLiveCloud_LastLocalUpdate_DT = dto.StoreLiveCloud_LastLocalUpdate_DT
        Me.Payment_Processor_Card_TX = dto.Payment_Processor_Card_TX
        Me.RemoveCharsCard_TX = dto.RemoveCharsCard_TX
        EndDataLoad()
        ' Accepting comes after EndDataLoad, so the baseline captures the full loaded set. With
        ' Accept False, the Original properties keep their earlier values, and any difference from
        ' the loaded values remains visible.
        If Accept Then AcceptChanges()

        ' Runs whether or not Accept is True, and only after this object's own values are loaded
        ' and, if asked, accepted.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Return a <see cref="PosCommon.dtoCustomerCardRemoveChar">DTO</see> object populated with the values from this Customer Card object.
    ''' </summary>
    ''' <returns>A new <see cref="PosCommon.dtoCustomerCardRemoveChar">DTO</see> representation of this object.</returns>
    ''' <remarks></remarks>
    Public Function GetDto() As PosCommon.dtoCustomerCardRemoveChar
        ' Every call builds a new DTO and replaces m_Dto. DTOs returned by earlier calls are not
        ' updated by later ones.
        m_Dto = New PosCommon.dtoCustomerCardRemoveChar
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' At most one flag is set. An inserted object reports IsInserted even if it also has
        ' changes, and the DTO's HasChanges is then left at its default. An object that is neither
        ' inserted nor changed sets neither flag.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Cust_Card_ID = Me.Cust_Card_ID
        m_Dto.Cust_ID = Me.Cust_ID
        m_Dto.Card_TX = Me.Card_TX
        m_Dto.Card_Name_TX = Me.Card_Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Ref_Customer_Card_CD = Me.Ref_Customer_Card_CD
        m_Dto.StoreLiveCloud_Cust_Card_ID = Me.StoreLiveCloud_Cust_Card_ID
        m_Dto.Primary_Card_YN = Me.Primary_Card_YN
        m_Dto.StoreLiveCloud_LastLocalUpdate_DT = Me.StoreLiveCloud_LastLocalUpdate_DT
        m_Dto.Payment_Processor_Card_TX = Me.Payment_Processor_Card_TX
        m_Dto.RemoveCharsCard_TX = Me.RemoveCharsCard_TX

        ' Called after m_Dto is fully populated and before it is returned, so the child routine
        ' runs against the DTO this call returns.
        GetChildDtos()

        Return m_Dto
    End Function
    ''' <summary>
    ''' Return a new <see cref="CustomerCardRemoveChar"/> object populated with the values from this object.
    ''' </summary>
    ''' <returns>A new <see cref="CustomerCardRemoveChar"/> copy of this object.</returns>
    ''' <remarks></remarks>
    Public Function GetClone() As CustomerCardRemoveChar
        ' Built with the parameterless constructor, so LoadNew runs, then filled through the
        ' properties, which raise notifications on the clone. It gets a new GUID but keeps
        ' Cust_Card_ID, so clone and source have the same PkId. IsDeleted, ParentList, the
        ' Original values and the edit snapshot are not copied.
        Dim retVal As New CustomerCardRemoveChar
        retVal.DtoGUID = System.Guid.NewGuid
        retVal.Cust_Card_ID = Me.Cust_Card_ID
        retVal.Cust_ID = Me.Cust_ID
        retVal.Card_TX = Me.Card_TX
        retVal.Card_Name_TX = Me.Card_Name_TX
        retVal.Creat_DT = Me.Creat_DT
        retVal.Creat_BY = Me.Creat_BY
        retVal.Mod_DT = Me.Mod_DT
        retVal.Mod_BY = Me.Mod_BY
        retVal.Activ_YN = Me.Activ_YN
        retVal.Ref_Customer_Card_CD = Me.Ref_Customer_Card_CD
        retVal.StoreLiveCloud_Cust_Card_ID = Me.StoreLiveCloud_Cust_Card_ID
        retVal.Primary_Card_YN = Me.Primary_Card_YN
        retVal.StoreLiveCloud_LastLocalUpdate_DT = Me.StoreLiveCloud_LastLocalUpdate_DT
        retVal.Payment_Processor_Card_TX = Me.Payment_Processor_Card_TX
        retVal.RemoveCharsCard_TX = Me.RemoveCharsCard_TX
        Return retVal
    End Function

#End Region
End Class
