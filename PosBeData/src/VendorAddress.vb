' Holds one vendor address record as an editable business object that keeps three copies of each
' of its seventeen values. The first copy is the current values, the second is a snapshot taken by
' BeginEdit for CancelEdit to restore, and the third is a baseline set by AcceptChanges and
' exposed through the Original properties. Data comes in from a dtoVendorAddress through
' LoadDataFromDto, which writes each value through its property setter between StartDataLoad and
' EndDataLoad. Data goes out through GetDto, which builds a fresh dto with an insert or change
' flag. An object can sit in a VendorAddressCollection, and CancelEdit removes it from there while
' it is still new.
Imports PosCommon
Imports GalriVik

Partial Public Class VendorAddress

    Inherits BaseBizDataObject

#Region " DESCRIPTION "

' VendorAddress API

#End Region

    ''' <summary>
    ''' Correlation key copied from an incoming dto and written back into every dto GetDto builds.
    ''' GetClone does not copy it, so a clone keeps whatever LoadNew leaves here.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last dto passed to LoadDataFromDto or built by GetDto. GetDto replaces it on every
    ''' call, so it refers to the most recent of the two.
    ''' </summary>
    Private m_Dto As dtoVendorAddress
    ''' <summary>
    ''' Current values. Public setters change these and raise notifications, while the parameterised
    ''' constructor and CancelEdit assign them directly and raise none.
    ''' </summary>
    Private m_Address_ID As Nullable(Of Decimal)
    Private m_Cust_ID As Nullable(Of Decimal)
    Private m_User_ID As Nullable(Of Decimal)
    Private m_Address_TX As String
    Private m_City_TX As String
    Private m_State_TX As String
    Private m_Zip_TX As String
    Private m_Country_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Ref_Address_CD As String
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Address_Type_TX As String
    Private m_Default_YN As String
    ''' <summary>
    ''' Snapshot filled by BeginEdit and read back only by CancelEdit. It holds stale data whenever
    ''' no edit is open.
    ''' </summary>
    Private m_OldAddress_ID As Nullable(Of Decimal)
    Private m_OldCust_ID As Nullable(Of Decimal)
    Private m_OldUser_ID As Nullable(Of Decimal)
    Private m_OldAddress_TX As String
    Private m_OldCity_TX As String
    Private m_OldState_TX As String
    Private m_OldZip_TX As String
    Private m_OldCountry_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldRef_Address_CD As String
    Private m_OldVendor_ID As Nullable(Of Decimal)
    Private m_OldAddress_Type_TX As String
    Private m_OldDefault_YN As String
    ''' <summary>
    ''' Baseline captured by AcceptChanges and returned by the Original properties. It stays Nothing
    ''' until AcceptChanges runs for the first time.
    ''' </summary>
    Private m_OrgAddress_ID As Nullable(Of Decimal)
    Private m_OrgCust_ID As Nullable(Of Decimal)
    Private m_OrgUser_ID As Nullable(Of Decimal)
    Private m_OrgAddress_TX As String
    Private m_OrgCity_TX As String
    Private m_OrgState_TX As String
    Private m_OrgZip_TX As String
    Private m_OrgCountry_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgRef_Address_CD As String
    Private m_OrgVendor_ID As Nullable(Of Decimal)
    Private m_OrgAddress_Type_TX As String
    Private m_OrgDefault_YN As String

    ''' <summary>
    ''' Friend so the owning collection in this assembly can link the item directly. CancelEdit uses
    ''' it to drop an item that was never committed.
    ''' </summary>
    Friend m_ParentList As VendorAddressCollection

    ''' <summary>
    ''' Base defaults run first, and then four values are set through their setters. Each of the
    ''' four raises a change notification when it differs from what was there before.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        MyBase.LoadDefaults()
        Activ_YN = "Y"
        Ref_Address_CD = "BILL"
        Address_Type_TX = "Billing"
        Default_YN = "N"
    End Sub

    ''' <summary>
    ''' Joins street, city and state with single spaces, then appends " - " and the address type,
    ''' with "Default " before the type when Default_YN is exactly "Y". For example, "12 Main",
    ''' "Springfield", "IL", "Billing" and "Y" give "12 Main Springfield IL - Default Billing". With
    ''' only a type of "Billing", the result is just "Billing" with no separator. Zip and country
    ''' never appear in the result.
    ''' </summary>
    Public ReadOnly Property FullAddress() As String
        Get
            Dim NewAddress As String = String.Empty
            If Me.Address_TX IsNot Nothing AndAlso Me.Address_TX <> String.Empty Then NewAddress += Me.Address_TX
            ' Each separator is added only when text has already been collected, so missing
            ' leading parts leave no stray spaces or dash.
            If Me.City_TX IsNot Nothing AndAlso Me.City_TX <> String.Empty Then
                If NewAddress <> String.Empty Then NewAddress += " "
                NewAddress += Me.City_TX
            End If
            If Me.State_TX IsNot Nothing AndAlso Me.State_TX <> String.Empty Then
                If NewAddress <> String.Empty Then NewAddress += " "
                NewAddress += Me.State_TX
            End If
            If Me.Address_Type_TX IsNot Nothing AndAlso Me.Address_Type_TX <> String.Empty Then
                If NewAddress <> String.Empty Then NewAddress += " - "
                ' The Default flag is read only inside the type branch, so a default address with
                ' no type shows no "Default" marker.
                If Me.Default_YN = "Y" Then
                    NewAddress += "Default "
                End If
                NewAddress += Me.Address_Type_TX
            End If
            Return NewAddress
        End Get
    End Property
    ''' <summary>
    ''' LoadNew from the base class runs before any object initialiser values, so GetClone's
    ''' assignments are applied on top of whatever LoadNew sets up.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes every field straight to its backing store, skipping LoadNew, the setters and their
    ''' notifications. The Original and snapshot values stay Nothing until AcceptChanges or
    ''' BeginEdit run.
    ''' </summary>
    Public Sub New( _
    ByVal nAddress_ID As Nullable(Of Decimal), _
    ByVal nCust_ID As Nullable(Of Decimal), _
    ByVal nUser_ID As Nullable(Of Decimal), _
    ByVal nAddress_TX As String, _
    ByVal nCity_TX As String, _
    ByVal nState_TX As String, _
    ByVal nZip_TX As String, _
    ByVal nCountry_TX As String, _
    ByVal nCreat_DT As Nullable(Of DateTime), _
    ByVal nCreat_BY As String, _
    ByVal nMod_DT As Nullable(Of DateTime), _
    ByVal nMod_BY As String, _
    ByVal nActiv_YN As String, _
    ByVal nRef_Address_CD As String, _
    ByVal nVendor_ID As Nullable(Of Decimal), _
    ByVal nAddress_Type_TX As String, _
    ByVal nDefault_YN As String _
        )
        m_Address_ID = nAddress_ID
        m_Cust_ID = nCust_ID
        m_User_ID = nUser_ID
        m_Address_TX = nAddress_TX
        m_City_TX = nCity_TX
        m_State_TX = nState_TX
        m_Zip_TX = nZip_TX
        m_Country_TX = nCountry_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Ref_Address_CD = nRef_Address_CD
        m_Vendor_ID = nVendor_ID
        m_Address_Type_TX = nAddress_Type_TX
        m_Default_YN = nDefault_YN
    End Sub
    ''' <summary>
    ''' The collection this item belongs to, if any. CancelEdit relies on it to discard a new item.
    ''' </summary>
    Public Property ParentList() As VendorAddressCollection
        Get
            Return m_ParentList
        End Get
        Set(value As VendorAddressCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies all seventeen current values into the baseline before the base class performs its own
    ''' acceptance. After this, each Original property equals its current counterpart.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgAddress_ID = m_Address_ID
        m_OrgCust_ID = m_Cust_ID
        m_OrgUser_ID = m_User_ID
        m_OrgAddress_TX = m_Address_TX
        m_OrgCity_TX = m_City_TX
        m_OrgState_TX = m_State_TX
        m_OrgZip_TX = m_Zip_TX
        m_OrgCountry_TX = m_Country_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgRef_Address_CD = m_Ref_Address_CD
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgAddress_Type_TX = m_Address_Type_TX
        m_OrgDefault_YN = m_Default_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The guard makes nested BeginEdit calls harmless. Only the first call of an edit takes the
    ''' snapshot, so later calls cannot overwrite the values CancelEdit will restore.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing Then Return
        m_OldAddress_ID = m_Address_ID
        m_OldCust_ID = m_Cust_ID
        m_OldUser_ID = m_User_ID
        m_OldAddress_TX = m_Address_TX
        m_OldCity_TX = m_City_TX
        m_OldState_TX = m_State_TX
        m_OldZip_TX = m_Zip_TX
        m_OldCountry_TX = m_Country_TX
        m_OldCreat_DT = m_Creat_DT
        m_OldCreat_BY = m_Creat_BY
        m_OldMod_DT = m_Mod_DT
        m_OldMod_BY = m_Mod_BY
        m_OldActiv_YN = m_Activ_YN
        m_OldRef_Address_CD = m_Ref_Address_CD
        m_OldVendor_ID = m_Vendor_ID
        m_OldAddress_Type_TX = m_Address_Type_TX
        m_OldDefault_YN = m_Default_YN
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot only when an edit is open, writing fields directly so no change
    ''' notifications are raised for the rollback.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Address_ID = m_OldAddress_ID
            m_Cust_ID = m_OldCust_ID
            m_User_ID = m_OldUser_ID
            m_Address_TX = m_OldAddress_TX
            m_City_TX = m_OldCity_TX
            m_State_TX = m_OldState_TX
            m_Zip_TX = m_OldZip_TX
            m_Country_TX = m_OldCountry_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Ref_Address_CD = m_OldRef_Address_CD
            m_Vendor_ID = m_OldVendor_ID
            m_Address_Type_TX = m_OldAddress_Type_TX
            m_Default_YN = m_OldDefault_YN
        End If
        ' Runs whether or not an edit was open: an object still flagged as new removes itself from
        ' its parent list, so a cancelled new row disappears rather than lingering empty.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Cleared last so that the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Every nullable setter follows the same pattern. It stores and notifies when the value goes
    ''' from Nothing to a value, when it goes from a value to Nothing, or when both hold different
    ''' values. Setting Nothing over Nothing, or 5 over 5, does nothing and raises no notification.
    ''' </summary>
    Public Property Address_ID() As Nullable(Of Decimal)
        Get
            If m_Address_ID Is Nothing Then
                Return Nothing
            Else
                Return CDec(m_Address_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value IsNot Nothing AndAlso m_Address_ID Is Nothing Then
                m_Address_ID = CDec(value)
                NotifyPropertyChanged("Address_ID")
            ElseIf m_Address_ID IsNot Nothing AndAlso value Is Nothing Then
                m_Address_ID = value
                NotifyPropertyChanged("Address_ID")
            ElseIf m_Address_ID IsNot Nothing AndAlso value IsNot Nothing Then
                ' Equals on the nullable compares the underlying decimals, so 5 and 5.0 count as
                ' equal and produce no notification.
                If Not value.Equals(m_Address_ID) Then
                    m_Address_ID = CDec(value)
                    NotifyPropertyChanged("Address_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same change-only notification rule as Address_ID.
    ''' </summary>
    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            If m_Cust_ID Is Nothing Then
                Return Nothing
            Else
                Return CDec(m_Cust_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value IsNot Nothing AndAlso m_Cust_ID Is Nothing Then
                m_Cust_ID = CDec(value)
                NotifyPropertyChanged("Cust_ID")
            ElseIf m_Cust_ID IsNot Nothing AndAlso value Is Nothing Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf m_Cust_ID IsNot Nothing AndAlso value IsNot Nothing Then
                If Not value.Equals(m_Cust_ID) Then
                    m_Cust_ID = CDec(value)
                    NotifyPropertyChanged("Cust_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same change-only notification rule as Address_ID.
    ''' </summary>
    Public Property User_ID() As Nullable(Of Decimal)
        Get
            If m_User_ID Is Nothing Then
                Return Nothing
            Else
                Return CDec(m_User_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value IsNot Nothing AndAlso m_User_ID Is Nothing Then
                m_User_ID = CDec(value)
                NotifyPropertyChanged("User_ID")
            ElseIf m_User_ID IsNot Nothing AndAlso value Is Nothing Then
                m_User_ID = value
                NotifyPropertyChanged("User_ID")
            ElseIf m_User_ID IsNot Nothing AndAlso value IsNot Nothing Then
                If Not value.Equals(m_User_ID) Then
                    m_User_ID = CDec(value)
                    NotifyPropertyChanged("User_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Every string setter treats Nothing and "" as the same empty state. Setting "" over Nothing,
    ''' or Nothing over "", stores nothing and raises no notification, so the field keeps whichever
    ''' empty form it already had. Setting a non-empty value over an empty one, or the reverse,
    ''' stores the new value and notifies.
    ''' </summary>
    Public Property Address_TX() As String
        Get
            Return m_Address_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Address_TX) Then
                m_Address_TX = CStr(value)
                NotifyPropertyChanged("Address_TX")
            ElseIf Not String.IsNullOrEmpty(m_Address_TX) And String.IsNullOrEmpty(value) Then
                m_Address_TX = CStr(value)
                NotifyPropertyChanged("Address_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Address_TX) Then
                ' The comparison is ordinal and case-sensitive, so changing "abc" to "ABC" counts
                ' as a change and raises a notification.
                If Not value.Equals(m_Address_TX) Then
                    m_Address_TX = CStr(value)
                    NotifyPropertyChanged("Address_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same empty-equivalence and change-only rules as Address_TX.
    ''' </summary>
    Public Property City_TX() As String
        Get
            Return m_City_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_City_TX) Then
                m_City_TX = CStr(value)
                NotifyPropertyChanged("City_TX")
            ElseIf Not String.IsNullOrEmpty(m_City_TX) And String.IsNullOrEmpty(value) Then
                m_City_TX = CStr(value)
                NotifyPropertyChanged("City_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_City_TX) Then
                If Not value.Equals(m_City_TX) Then
                    m_City_TX = CStr(value)
                    NotifyPropertyChanged("City_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same empty-equivalence and change-only rules as Address_TX.
    ''' </summary>
    Public Property State_TX() As String
        Get
            Return m_State_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_State_TX) Then
                m_State_TX = CStr(value)
                NotifyPropertyChanged("State_TX")
            ElseIf Not String.IsNullOrEmpty(m_State_TX) And String.IsNullOrEmpty(value) Then
                m_State_TX = CStr(value)
                NotifyPropertyChanged("State_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_State_TX) Then
                If Not value.Equals(m_State_TX) Then
                    m_State_TX = CStr(value)
                    NotifyPropertyChanged("State_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same empty-equivalence and change-only rules as Address_TX.
    ''' </summary>
    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Zip_TX) Then
                m_Zip_TX = CStr(value)
                NotifyPropertyChanged("Zip_TX")
            ElseIf Not String.IsNullOrEmpty(m_Zip_TX) And String.IsNullOrEmpty(value) Then
                m_Zip_TX = CStr(value)
                NotifyPropertyChanged("Zip_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Zip_TX) Then
                If Not value.Equals(m_Zip_TX) Then
                    m_Zip_TX = CStr(value)
                    NotifyPropertyChanged("Zip_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same empty-equivalence and change-only rules as Address_TX.
    ''' </summary>
    Public Property Country_TX() As String
        Get
            Return m_Country_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Country_TX) Then
                m_Country_TX = CStr(value)
                NotifyPropertyChanged("Country_TX")
            ElseIf Not String.IsNullOrEmpty(m_Country_TX) And String.IsNullOrEmpty(value) Then
                m_Country_TX = CStr(value)
                NotifyPropertyChanged("Country_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Country_TX) Then
                If Not value.Equals(m_Country_TX) Then
                    m_Country_TX = CStr(value)
                    NotifyPropertyChanged("Country_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same nullable pattern as Address_ID. Two dates are equal only when their ticks
    ''' and Kind match.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return CDate(m_Creat_DT.Value)
            End If
        End Get
        Set(value As Nullable(Of DateTime))
            If value IsNot Nothing AndAlso m_Creat_DT Is Nothing Then
                m_Creat_DT = CDate(value)
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing AndAlso value Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing AndAlso value IsNot Nothing Then
                If Not value.Equals(m_Creat_DT) Then
                    m_Creat_DT = CDate(value)
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same empty-equivalence and change-only rules as Address_TX.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = CStr(value)
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = CStr(value)
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) Then
                If Not value.Equals(m_Creat_BY) Then
                    m_Creat_BY = CStr(value)
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same nullable pattern as Creat_DT.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return CDate(m_Mod_DT.Value)
            End If
        End Get
        Set(value As Nullable(Of DateTime))
            If value IsNot Nothing AndAlso m_Mod_DT Is Nothing Then
                m_Mod_DT = CDate(value)
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing AndAlso value Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing AndAlso value IsNot Nothing Then
                If Not value.Equals(m_Mod_DT) Then
                    m_Mod_DT = CDate(value)
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same empty-equivalence and change-only rules as Address_TX.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = CStr(value)
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = CStr(value)
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) Then
                If Not value.Equals(m_Mod_BY) Then
                    m_Mod_BY = CStr(value)
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets this to "Y". The comparison is case-sensitive, so "y" counts as a
    ''' different value.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = CStr(value)
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = CStr(value)
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) Then
                If Not value.Equals(m_Activ_YN) Then
                    m_Activ_YN = CStr(value)
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets this to "BILL" through this setter.
    ''' </summary>
    Public Property Ref_Address_CD() As String
        Get
            Return m_Ref_Address_CD
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Address_CD) Then
                m_Ref_Address_CD = CStr(value)
                NotifyPropertyChanged("Ref_Address_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Address_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Address_CD = CStr(value)
                NotifyPropertyChanged("Ref_Address_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Address_CD) Then
                If Not value.Equals(m_Ref_Address_CD) Then
                    m_Ref_Address_CD = CStr(value)
                    NotifyPropertyChanged("Ref_Address_CD")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same change-only notification rule as Address_ID.
    ''' </summary>
    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            If m_Vendor_ID Is Nothing Then
                Return Nothing
            Else
                Return CDec(m_Vendor_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value IsNot Nothing AndAlso m_Vendor_ID Is Nothing Then
                m_Vendor_ID = CDec(value)
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID IsNot Nothing AndAlso value Is Nothing Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID IsNot Nothing AndAlso value IsNot Nothing Then
                If Not value.Equals(m_Vendor_ID) Then
                    m_Vendor_ID = CDec(value)
                    NotifyPropertyChanged("Vendor_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' FullAddress appends this text, after a " - " separator, whenever it is non-empty.
    ''' </summary>
    Public Property Address_Type_TX() As String
        Get
            Return m_Address_Type_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Address_Type_TX) Then
                m_Address_Type_TX = CStr(value)
                NotifyPropertyChanged("Address_Type_TX")
            ElseIf Not String.IsNullOrEmpty(m_Address_Type_TX) And String.IsNullOrEmpty(value) Then
                m_Address_Type_TX = CStr(value)
                NotifyPropertyChanged("Address_Type_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Address_Type_TX) Then
                If Not value.Equals(m_Address_Type_TX) Then
                    m_Address_Type_TX = CStr(value)
                    NotifyPropertyChanged("Address_Type_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' FullAddress treats only an exact "Y" here as default. Any other value, including "y", adds
    ''' no marker.
    ''' </summary>
    Public Property Default_YN() As String
        Get
            Return m_Default_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Default_YN) Then
                m_Default_YN = CStr(value)
                NotifyPropertyChanged("Default_YN")
            ElseIf Not String.IsNullOrEmpty(m_Default_YN) And String.IsNullOrEmpty(value) Then
                m_Default_YN = CStr(value)
                NotifyPropertyChanged("Default_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Default_YN) Then
                If Not value.Equals(m_Default_YN) Then
                    m_Default_YN = CStr(value)
                    NotifyPropertyChanged("Default_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original properties return the baseline from the last AcceptChanges, so comparing one
    ''' with its current property shows what changed since then.
    ''' </summary>
    Public ReadOnly Property OriginalAddress_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgAddress_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCust_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property
    Public ReadOnly Property OriginalUser_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgUser_ID
        End Get
    End Property
    Public ReadOnly Property OriginalAddress_TX() As String
        Get
            Return m_OrgAddress_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCity_TX() As String
        Get
            Return m_OrgCity_TX
        End Get
    End Property
    Public ReadOnly Property OriginalState_TX() As String
        Get
            Return m_OrgState_TX
        End Get
    End Property
    Public ReadOnly Property OriginalZip_TX() As String
        Get
            Return m_OrgZip_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCountry_TX() As String
        Get
            Return m_OrgCountry_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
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
    Public ReadOnly Property OriginalRef_Address_CD() As String
        Get
            Return m_OrgRef_Address_CD
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalAddress_Type_TX() As String
        Get
            Return m_OrgAddress_Type_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_YN() As String
        Get
            Return m_OrgDefault_YN
        End Get
    End Property

    ''' <summary>
    ''' The primary key is the address id, boxed. It is Nothing while the record has no id.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Address_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads the dto and then accepts it as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoVendorAddress)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' With Accept False, the Original values keep their earlier baseline, so the loaded values can
    ''' be compared against what was there before the load.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoVendorAddress, ByVal Accept As Boolean)

        ' Passing Nothing for dto throws at the first member access, after StartDataLoad has
        ' already run and before EndDataLoad is reached.
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Each value goes through its setter, so an incoming empty string does not replace a
        ' stored Nothing or the reverse, and a notification is raised only for real differences.
        Address_ID = dto.Address_ID
        Cust_ID = dto.Cust_ID
        User_ID = dto.User_ID
        Address_TX = dto.Address_TX
        City_TX = dto.City_TX
        State_TX = dto.State_TX
        Zip_TX = dto.Zip_TX
        Country_TX = dto.Country_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Ref_Address_CD = dto.Ref_Address_CD
        Vendor_ID = dto.Vendor_ID
        Address_Type_TX = dto.Address_Type_TX
        Default_YN = dto.Default_YN
        EndDataLoad()
        ' The baseline is captured after EndDataLoad, so it reflects the fully loaded values.
        If Accept Then
            AcceptChanges()
        End If
        ' Child dtos are handled after the accept step, whichever way Accept was set.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call instead of reusing the loaded one, so stale flags or values
    ''' from an earlier dto never carry over.
    ''' </summary>
    Public Function GetDto() As dtoVendorAddress
        m_Dto = New dtoVendorAddress()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence over HasChanges, so a new record is flagged only as inserted
        ' even if it has also been edited. An unchanged record gets neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Address_ID = Address_ID
        m_Dto.Cust_ID = Cust_ID
        m_Dto.User_ID = User_ID
        m_Dto.Address_TX = Address_TX
        m_Dto.City_TX = City_TX
        m_Dto.State_TX = State_TX
        m_Dto.Zip_TX = Zip_TX
        m_Dto.Country_TX = Country_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Ref_Address_CD = Ref_Address_CD
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Address_Type_TX = Address_Type_TX
        m_Dto.Default_YN = Default_YN
        ' Child dtos are gathered only after every field of m_Dto is filled.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Creates the copy through the parameterless constructor and then sets the seventeen values
    ''' through their setters. DtoGUID, IsDeleted, ParentList and both snapshots are not copied, and
    ''' the clone keeps the same Address_ID as the source.
    ''' </summary>
    Public Function GetClone() As VendorAddress
        Return New VendorAddress With _
        {.Address_ID = Me.Address_ID, _
        .Cust_ID = Me.Cust_ID, _
        .User_ID = Me.User_ID, _
        .Address_TX = Me.Address_TX, _
        .City_TX = Me.City_TX, _
        .State_TX = Me.State_TX, _
        .Zip_TX = Me.Zip_TX, _
        .Country_TX = Me.Country_TX, _
        .Creat_DT = Me.Creat_DT, _
        .Creat_BY = Me.Creat_BY, _
        .Mod_DT = Me.Mod_DT, _
        .Mod_BY = Me.Mod_BY, _
        .Activ_YN = Me.Activ_YN, _
        .Ref_Address_CD = Me.Ref_Address_CD, _
        .Vendor_ID = Me.Vendor_ID, _
        .Address_Type_TX = Me.Address_Type_TX, _
        .Default_YN = Me.Default_YN _
        }
    End Function

End Class
