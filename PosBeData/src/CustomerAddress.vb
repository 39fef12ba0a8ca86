' Holds one customer address record as a bindable business object that keeps three parallel copies
' of every field: the current values, a rollback snapshot taken by BeginEdit and restored by
' CancelEdit, and an "original" baseline captured by AcceptChanges and exposed through the
' read-only Original properties. Each property setter writes its field and raises a change
' notification only when the value really changes, and string setters treat Nothing and empty text
' as the same value. Data comes in through LoadDataFromDto, which assigns through those setters
' between StartDataLoad and EndDataLoad and by default then accepts the loaded values as the
' baseline. Data goes out through GetDto, which builds a fresh DTO flagged as inserted or changed.
' CancelEdit on a new object also removes it from the collection it was added to.
Imports System.ComponentModel
Imports GalriVik
Imports System.Xml.Serialization
Imports PosCommon

Public Class CustomerAddress
    Inherits BaseBizDataObject


    ''' <summary>
    ''' Copied from each loaded DTO and written back into every DTO that GetDto builds, so the
    ''' identifier survives a load and save round trip.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last DTO loaded or built; GetDto replaces it with a new instance on every call.
    ''' </summary>
    Private m_Dto As dtoCustomerAddress
    Private m_Address_ID As Decimal?
    Private m_Cust_ID As Decimal?
    Private m_User_ID As Decimal?
    Private m_Address_TX As String
    Private m_City_TX As String
    Private m_State_TX As String
    Private m_Zip_TX As String
    Private m_Country_TX As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Ref_Address_CD As String
    Private m_Vendor_ID As Decimal?
    Private m_Address_Type_TX As String
    Private m_Default_YN As String
    ''' <summary>
    ''' Rollback snapshot: BeginEdit fills these Old fields and CancelEdit copies them back into the
    ''' current fields.
    ''' </summary>
    Private m_OldAddress_ID As Decimal?
    Private m_OldCust_ID As Decimal?
    Private m_OldUser_ID As Decimal?
    Private m_OldAddress_TX As String
    Private m_OldCity_TX As String
    Private m_OldState_TX As String
    Private m_OldZip_TX As String
    Private m_OldCountry_TX As String
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldRef_Address_CD As String
    Private m_OldVendor_ID As Decimal?
    Private m_OldAddress_Type_TX As String
    Private m_OldDefault_YN As String
    ''' <summary>
    ''' Baseline values: in this class they are written only by AcceptChanges and are read back
    ''' through the Original properties.
    ''' </summary>
    Private m_OrgAddress_ID As Decimal?
    Private m_OrgCust_ID As Decimal?
    Private m_OrgUser_ID As Decimal?
    Private m_OrgAddress_TX As String
    Private m_OrgCity_TX As String
    Private m_OrgState_TX As String
    Private m_OrgZip_TX As String
    Private m_OrgCountry_TX As String
    Private m_OrgCreat_DT As Date?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgRef_Address_CD As String
    Private m_OrgVendor_ID As Decimal?
    Private m_OrgAddress_Type_TX As String
    Private m_OrgDefault_YN As String
    ''' <summary>
    ''' Back reference to the owning collection, which CancelEdit uses to remove an object that was
    ''' never saved.
    ''' </summary>
    Friend m_ParentList As CustomerAddressCollection

    ''' <summary>
    ''' The base defaults run first, then these assignments go through the property setters, so each
    ''' default raises a change notification when it differs from the current value. The result is
    ''' an active, non-default shipping address.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        MyBase.LoadDefaults()
        Activ_YN = "Y"
        Ref_Address_CD = "SHIP"
        Address_Type_TX = "Shipping"
        Default_YN = "N"
    End Sub


    ''' <summary>
    ''' Joins the non-empty parts with single spaces and appends the type after " - ". Zip and
    ''' country are never included. For example, Address "12 Main", City "Springfield", State "IL",
    ''' type "Shipping" and Default_YN "Y" give "12 Main Springfield IL - Default Shipping". With
    ''' only the type set, the separator is skipped and the result is "Default Shipping" or
    ''' "Shipping".
    ''' </summary>
    Public ReadOnly Property FullAddress As String
        Get
            Dim fa As String = String.Empty
            If Address_TX IsNot Nothing AndAlso Address_TX <> String.Empty Then fa = fa & Address_TX
            If City_TX IsNot Nothing AndAlso City_TX <> String.Empty Then
                If fa <> String.Empty Then fa = fa & " "
                fa = fa & City_TX
            End If
            If State_TX IsNot Nothing AndAlso State_TX <> String.Empty Then
                If fa <> String.Empty Then fa = fa & " "
                fa = fa & State_TX
            End If
            If Address_Type_TX IsNot Nothing AndAlso Address_Type_TX <> String.Empty Then
                If fa <> String.Empty Then fa = fa & " - "
                ' The "Default " prefix needs an exact "Y" and is only added when a type is
                ' present; Default_YN "y" or "Y" with an empty type adds nothing.
                If Default_YN = "Y" Then fa = fa & "Default "
                fa = fa & Address_Type_TX
            End If
            Return fa
        End Get
    End Property
    ''' <summary>
    ''' Delegates to the base class's LoadNew; LoadDefaults is not called here, so callers that want
    ''' the shipping defaults must call it themselves.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Assigns the fields directly, bypassing the setters. No change notifications fire, LoadNew is
    ''' not called, and the Original values stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(
ByVal nAddress_ID As Decimal?,ByVal nCust_ID As Decimal?,ByVal nUser_ID As Decimal?,
ByVal nAddress_TX As String,
ByVal nCity_TX As String,
ByVal nState_TX As String,
ByVal nZip_TX As String,
ByVal nCountry_TX As String,
ByVal nCreat_DT As Date?,
ByVal nCreat_BY As String,
ByVal nMod_DT As Date?,
ByVal nMod_BY As String,
ByVal nActiv_YN As String,
ByVal nRef_Address_CD As String,ByVal nVendor_ID As Decimal?,
ByVal nAddress_Type_TX As String,
ByVal nDefault_YN As String)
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
    Public Property ParentList As CustomerAddressCollection
        Get
            Return Me.m_ParentList
        End Get
        Set
            Me.m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the baseline before the base AcceptChanges runs, so the
    ''' Original properties reflect exactly what was accepted.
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
    Public Overrides Sub BeginEdit()
        ' The guard keeps the first snapshot when BeginEdit is called again without an intervening
        ' CancelEdit, so a later cancel rolls back to the state before the first call, not to an
        ' intermediate edit.
        If Not m_Editing Then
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
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Restores the fields directly rather than through the setters, so the rollback raises no
        ' property change notifications and bound views must refresh some other way.
        If m_Editing Then
            Me.m_Address_ID = m_OldAddress_ID
            Me.m_Cust_ID = m_OldCust_ID
            Me.m_User_ID = m_OldUser_ID
            Me.m_Address_TX = m_OldAddress_TX
            Me.m_City_TX = m_OldCity_TX
            Me.m_State_TX = m_OldState_TX
            Me.m_Zip_TX = m_OldZip_TX
            Me.m_Country_TX = m_OldCountry_TX
            Me.m_Creat_DT = m_OldCreat_DT
            Me.m_Creat_BY = m_OldCreat_BY
            Me.m_Mod_DT = m_OldMod_DT
            Me.m_Mod_BY = m_OldMod_BY
            Me.m_Activ_YN = m_OldActiv_YN
            Me.m_Ref_Address_CD = m_OldRef_Address_CD
            Me.m_Vendor_ID = m_OldVendor_ID
            Me.m_Address_Type_TX = m_OldAddress_Type_TX
            Me.m_Default_YN = m_OldDefault_YN
        End If
        ' This check sits outside the editing test, so a new object is dropped from its parent
        ' collection even when CancelEdit is called without a prior BeginEdit.
        If Me.m_NewObject Then
            If Me.m_ParentList IsNot Nothing Then
                Me.m_ParentList.Remove(Me)
            End If
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set
            m_DtoGUID = Value
        End Set
    End Property
    Public Property Address_ID As Decimal?
        Get
            ' Returns the stored nullable unchanged; the branch only makes the Nothing case
            ' explicit.
            If Not m_Address_ID.HasValue Then
                Return Nothing
            Else
                Return m_Address_ID.Value
            End If
        End Get
        Set
            ' There are three cases: Nothing to a value, a value to Nothing, and one value to a
            ' different one. Assigning an equal value, or Nothing over Nothing, does nothing and
            ' raises no notification. Decimal equality ignores scale, so setting 1.00 over 1.0 is
            ' not a change and the stored value keeps its old scale.
            If Value.HasValue And Not m_Address_ID.HasValue Then
                m_Address_ID = Value
                NotifyPropertyChanged("Address_ID")
            ElseIf m_Address_ID.HasValue And Not Value.HasValue Then
                m_Address_ID = Value
                NotifyPropertyChanged("Address_ID")
            ElseIf Value.HasValue AndAlso m_Address_ID.HasValue AndAlso Not Value.Equals(m_Address_ID) Then
                m_Address_ID = Value
                NotifyPropertyChanged("Address_ID")
            End If
        End Set
    End Property
    Public Property Cust_ID As Decimal?
        Get
            If Not m_Cust_ID.HasValue Then
                Return Nothing
            Else
                Return m_Cust_ID.Value
            End If
        End Get
        Set
            ' Same three-case change detection as Address_ID: only a real change is stored and
            ' announced.
            If Value.HasValue And Not m_Cust_ID.HasValue Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf m_Cust_ID.HasValue And Not Value.HasValue Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Value.HasValue AndAlso m_Cust_ID.HasValue AndAlso Not Value.Equals(m_Cust_ID) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property
    Public Property User_ID As Decimal?
        Get
            If Not m_User_ID.HasValue Then
                Return Nothing
            Else
                Return m_User_ID.Value
            End If
        End Get
        Set
            ' Same three-case change detection as Address_ID.
            If Value.HasValue And Not m_User_ID.HasValue Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            ElseIf m_User_ID.HasValue And Not Value.HasValue Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            ElseIf Value.HasValue AndAlso m_User_ID.HasValue AndAlso Not Value.Equals(m_User_ID) Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            End If
        End Set
    End Property
    Public Property Address_TX As String
        Get
            If Not m_Address_TX Is Nothing Then
                Return m_Address_TX
            Else
                Return Nothing
            End If
        End Get
        Set
            ' Nothing and "" count as equal, so assigning "" to a field holding Nothing leaves it
            ' Nothing, and the reverse also does nothing. Non-empty values are compared with
            ' String.Equals, which is case-sensitive: "main st" over "Main St" is a change and
            ' raises a notification.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Address_TX) Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")
            ElseIf Not String.IsNullOrEmpty(m_Address_TX) And String.IsNullOrEmpty(Value) Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Address_TX) AndAlso Not Value.Equals(m_Address_TX) Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")
            End If
        End Set
    End Property

    Public Property City_TX As String
        Get
            If Not m_City_TX Is Nothing Then
                Return m_City_TX
            Else
                Return Nothing
            End If
        End Get
        Set
            ' Same empty-equals-Nothing, case-sensitive change detection as Address_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_City_TX) Then
                m_City_TX = Value
                NotifyPropertyChanged("City_TX")
            ElseIf Not String.IsNullOrEmpty(m_City_TX) And String.IsNullOrEmpty(Value) Then
                m_City_TX = Value
                NotifyPropertyChanged("City_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_City_TX) AndAlso Not Value.Equals(m_City_TX) Then
                m_City_TX = Value
                NotifyPropertyChanged("City_TX")
            End If
        End Set
    End Property

    Public Property State_TX As String
        Get
            If Not m_State_TX Is Nothing Then
                Return m_State_TX
            Else
                Return Nothing
            End If
        End Get
        Set
            ' Same empty-equals-Nothing, case-sensitive change detection as Address_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_State_TX) Then
                m_State_TX = Value
                NotifyPropertyChanged("State_TX")
            ElseIf Not String.IsNullOrEmpty(m_State_TX) And String.IsNullOrEmpty(Value) Then
                m_State_TX = Value
                NotifyPropertyChanged("State_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_State_TX) AndAlso Not Value.Equals(m_State_TX) Then
                m_State_TX = Value
                NotifyPropertyChanged("State_TX")
            End If
        End Set
    End Property

    Public Property Zip_TX As String
        Get
            If Not m_Zip_TX Is Nothing Then
                Return m_Zip_TX
            Else
                Return Nothing
            End If
        End Get
        Set
            ' Same change detection as Address_TX; the zip is kept as text, so leading zeros
            ' survive.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Zip_TX) Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")
            ElseIf Not String.IsNullOrEmpty(m_Zip_TX) And String.IsNullOrEmpty(Value) Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Zip_TX) AndAlso Not Value.Equals(m_Zip_TX) Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")
            End If
        End Set
    End Property

    Public Property Country_TX As String
        Get
            If Not m_Country_TX Is Nothing Then
                Return m_Country_TX
            Else
                Return Nothing
            End If
        End Get
        Set
            ' Same empty-equals-Nothing, case-sensitive change detection as Address_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Country_TX) Then
                m_Country_TX = Value
                NotifyPropertyChanged("Country_TX")
            ElseIf Not String.IsNullOrEmpty(m_Country_TX) And String.IsNullOrEmpty(Value) Then
                m_Country_TX = Value
                NotifyPropertyChanged("Country_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Country_TX) AndAlso Not Value.Equals(m_Country_TX) Then
                m_Country_TX = Value
                NotifyPropertyChanged("Country_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT As Date?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set
            ' Dates are compared with Date equality, which looks at ticks only, so two values
            ' differing only in DateTimeKind count as equal and the stored Kind is kept.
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

    Public Property Creat_BY As String
        Get
            If Not m_Creat_BY Is Nothing Then
                Return m_Creat_BY
            Else
                Return Nothing
            End If
        End Get
        Set
            ' Same empty-equals-Nothing, case-sensitive change detection as Address_TX.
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

    Public Property Mod_DT As Date?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set
            ' Same tick-based comparison as Creat_DT.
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

    Public Property Mod_BY As String
        Get
            If Not m_Mod_BY Is Nothing Then
                Return m_Mod_BY
            Else
                Return Nothing
            End If
        End Get
        Set
            ' Same empty-equals-Nothing, case-sensitive change detection as Address_TX.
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

    Public Property Activ_YN As String
        Get
            If Not m_Activ_YN Is Nothing Then
                Return m_Activ_YN
            Else
                Return Nothing
            End If
        End Get
        Set
            ' Stored as free text; LoadDefaults sets it to "Y", but the setter accepts any string,
            ' and "" leaves an unset field as Nothing.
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

    Public Property Ref_Address_CD As String
        Get
            If Not m_Ref_Address_CD Is Nothing Then
                Return m_Ref_Address_CD
            Else
                Return Nothing
            End If
        End Get
        Set
            ' Same empty-equals-Nothing, case-sensitive change detection as Address_TX;
            ' LoadDefaults sets "SHIP".
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Address_CD) Then
                m_Ref_Address_CD = Value
                NotifyPropertyChanged("Ref_Address_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Address_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Address_CD = Value
                NotifyPropertyChanged("Ref_Address_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Address_CD) AndAlso Not Value.Equals(m_Ref_Address_CD) Then
                m_Ref_Address_CD = Value
                NotifyPropertyChanged("Ref_Address_CD")
            End If
        End Set
    End Property

    Public Property Vendor_ID As Decimal?
        Get
            If Not m_Vendor_ID.HasValue Then
                Return Nothing
            Else
                Return m_Vendor_ID.Value
            End If
        End Get
        Set
            ' Same three-case nullable change detection as Address_ID.
            If Value.HasValue And Not m_Vendor_ID.HasValue Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue And Not Value.HasValue Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not Value.Equals(m_Vendor_ID) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property
    Public Property Address_Type_TX As String
        Get
            If Not m_Address_Type_TX Is Nothing Then
                Return m_Address_Type_TX
            Else
                Return Nothing
            End If
        End Get
        Set
            ' This text is what FullAddress appends after " - ", so clearing it also removes the
            ' "Default " marker from that display.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Address_Type_TX) Then
                m_Address_Type_TX = Value
                NotifyPropertyChanged("Address_Type_TX")
            ElseIf Not String.IsNullOrEmpty(m_Address_Type_TX) And String.IsNullOrEmpty(Value) Then
                m_Address_Type_TX = Value
                NotifyPropertyChanged("Address_Type_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Address_Type_TX) AndAlso Not Value.Equals(m_Address_Type_TX) Then
                m_Address_Type_TX = Value
                NotifyPropertyChanged("Address_Type_TX")
            End If
        End Set
    End Property

    Public Property Default_YN As String
        Get
            If Not m_Default_YN Is Nothing Then
                Return m_Default_YN
            Else
                Return Nothing
            End If
        End Get
        Set
            ' FullAddress treats only an exact "Y" as default; any other text, including lowercase
            ' "y", reads as not default there.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Default_YN) Then
                m_Default_YN = Value
                NotifyPropertyChanged("Default_YN")
            ElseIf Not String.IsNullOrEmpty(m_Default_YN) And String.IsNullOrEmpty(Value) Then
                m_Default_YN = Value
                NotifyPropertyChanged("Default_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Default_YN) AndAlso Not Value.Equals(m_Default_YN) Then
                m_Default_YN = Value
                NotifyPropertyChanged("Default_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each Original property returns the value captured by the last AcceptChanges. Before any
    ''' AcceptChanges, for example right after the parameterized constructor, it returns Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalAddress_ID As Decimal?
        Get
            Return Me.m_OrgAddress_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCust_ID As Decimal?
        Get
            Return Me.m_OrgCust_ID
        End Get
    End Property
    Public ReadOnly Property OriginalUser_ID As Decimal?
        Get
            Return Me.m_OrgUser_ID
        End Get
    End Property
    Public ReadOnly Property OriginalAddress_TX As String
        Get
            Return Me.m_OrgAddress_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCity_TX As String
        Get
            Return Me.m_OrgCity_TX
        End Get
    End Property
    Public ReadOnly Property OriginalState_TX As String
        Get
            Return Me.m_OrgState_TX
        End Get
    End Property
    Public ReadOnly Property OriginalZip_TX As String
        Get
            Return Me.m_OrgZip_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCountry_TX As String
        Get
            Return Me.m_OrgCountry_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT As Date?
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT As Date?
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Address_CD As String
        Get
            Return Me.m_OrgRef_Address_CD
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_ID As Decimal?
        Get
            Return Me.m_OrgVendor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalAddress_Type_TX As String
        Get
            Return Me.m_OrgAddress_Type_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_YN As String
        Get
            Return Me.m_OrgDefault_YN
        End Get
    End Property

    ''' <summary>
    ''' Returns the boxed Address_ID, which is Nothing for an address that has not been given an
    ''' identifier yet.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Address_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and then accepts, so the loaded values become the Original baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoCustomerAddress)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The values are assigned through the setters, so a DTO field that is Nothing clears an
    ''' existing value, and an empty DTO string leaves a Nothing field as Nothing. IsDeleted is set
    ''' before the fields.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoCustomerAddress, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted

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

        ' With Accept False, the baseline from the previous AcceptChanges stays in place, so the
        ' Original properties still show the pre-load values. Child DTOs are loaded in either
        ' case, after this step.
        If Accept Then AcceptChanges()
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoCustomerAddress
        ' A new DTO is built on every call, so a DTO already handed out is never changed by a
        ' later call.
        m_Dto = New dtoCustomerAddress
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: an inserted object that was also edited is sent with only
        ' IsInserted set, not HasChanges. IsDeleted is copied on its own, whatever these flags
        ' say.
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
        ' Child DTOs are gathered after the scalar fields, into the same m_Dto instance that is
        ' returned.
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy starts from the parameterless constructor and is filled through the setters, so
    ''' empty strings in the source stay Nothing in the copy. DtoGUID, IsDeleted, ParentList and the
    ''' Original baseline are not copied.
    ''' </summary>
    Public Function GetClone() As CustomerAddress
        Dim custAddr As New CustomerAddress
        custAddr.Address_ID = Address_ID
        custAddr.Cust_ID = Cust_ID
        custAddr.User_ID = User_ID
        custAddr.Address_TX = Address_TX
        custAddr.City_TX = City_TX
        custAddr.State_TX = State_TX
        custAddr.Zip_TX = Zip_TX
        custAddr.Country_TX = Country_TX
        custAddr.Creat_DT = Creat_DT
        custAddr.Creat_BY = Creat_BY
        custAddr.Mod_DT = Mod_DT
        custAddr.Mod_BY = Mod_BY
        custAddr.Activ_YN = Activ_YN
        custAddr.Ref_Address_CD = Ref_Address_CD
        custAddr.Vendor_ID = Vendor_ID
        custAddr.Address_Type_TX = Address_Type_TX
        custAddr.Default_YN = Default_YN
        Return custAddr
    End Function
End Class
