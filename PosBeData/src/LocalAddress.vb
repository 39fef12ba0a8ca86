' Holds one address record as a business object with sixteen values (IDs, address text, date and
' name stamps, and flag strings), each behind a property whose setter stores a new value and
' raises NotifyPropertyChanged only when the value really changes. Three copies of the data
' coexist: the live fields, an accepted baseline in the m_Org* fields that AcceptChanges refreshes
' and the Original* properties expose, and an edit snapshot in the m_Old* fields that BeginEdit
' takes and CancelEdit restores. CancelEdit also drops a new object from its parent list. Setting
' ParentList hands that list's database connections down to the object. GetClone builds a separate
' instance from the current values through the same setters.
Option Strict Off
Imports System.Collections.ObjectModel
Imports GalriVik

''' <summary>
''' Callers that want undo must call BeginEdit before changing properties, because CancelEdit
''' restores values only while the editing flag is set. AcceptChanges sets the baseline that the
''' Original* properties report, independently of any open edit.
''' </summary>
Public Class LocalAddress
   Inherits BaseBizDataObject

   ''' <summary>
   ''' LoadNew runs before any value is set. GetClone relies on this constructor and then writes
   ''' every value through the property setters, so the setters compare against whatever state
   ''' LoadNew leaves.
   ''' </summary>
   Public Sub New()
       LoadNew()
   End Sub

   ''' <summary>
   ''' Writes the fields directly rather than through the properties, so no NotifyPropertyChanged is
   ''' raised and an empty string is stored exactly as passed. Neither the m_Org* baseline nor the
   ''' m_Old* snapshot is filled here, so every Original* property returns Nothing until
   ''' AcceptChanges is called.
   ''' </summary>
   Public Sub New(ByVal nAddress_ID As System.Nullable(Of Decimal), ByVal nCust_ID As System.Nullable(Of Decimal), ByVal nUser_ID As System.Nullable(Of Decimal), ByVal nAddress_TX As String, ByVal nCity_TX As String, ByVal nState_TX As String, ByVal nZip_TX As String, ByVal nCountry_TX As String, ByVal nCreat_DT As System.Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nRef_Address_CD As String, ByVal nVendor_ID As System.Nullable(Of Decimal), ByVal nDefault_YN As String)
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
       m_Default_YN = nDefault_YN
   End Sub
   ''' <summary>
   ''' Copies each live field into its m_Org* twin, making the current values the baseline that the
   ''' Original* properties return. The copies are field to field, so no change notifications fire.
   ''' The base class's own AcceptChanges runs only after all sixteen copies are in place.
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
       m_OrgDefault_YN = m_Default_YN
       MyBase.AcceptChanges()
   End Sub
   ''' <summary>
   ''' Snapshots the live values only when no edit is already open, so nested calls keep the
   ''' earliest snapshot. For example, with City_TX "A": BeginEdit, set "B", BeginEdit again, set
   ''' "C", then CancelEdit brings back "A", not "B". The flag is set after the check, so the first
   ''' call both snapshots and opens the edit.
   ''' </summary>
   Public Overrides Sub BeginEdit()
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
           m_OldDefault_YN = m_Default_YN
       End If
       m_Editing = True
   End Sub
   ''' <summary>
   ''' Rolls the live fields back from the m_Old* snapshot only if BeginEdit opened an edit. The
   ''' restore writes fields directly, so bound listeners receive no change notification for the
   ''' rolled-back values. The m_Org* baseline is left alone.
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
           m_Default_YN = m_OldDefault_YN
       End If

       ' This check runs whether or not an edit was open. A new object that still has a parent
       ' list is removed from that list on cancel. The list is cast to Collection(Of LocalAddress)
       ' to reach Remove.
       If m_NewObject And m_ParentList IsNot Nothing Then
           CType(m_ParentList, Collection(Of LocalAddress)).Remove(Me)
       End If

       ' Cleared last so that the next BeginEdit takes a fresh snapshot instead of reusing the old
       ' one.
       m_Editing = False
   End Sub

   ''' <summary>
   ''' Backing value for Address_ID. PkId returns it, so it serves as this object's key.
   ''' </summary>
   Private m_Address_ID As System.Nullable(Of Decimal)
   Public Property Address_ID() As System.Nullable(Of Decimal)
       Get
           ' Returns Nothing when there is no value and otherwise rewraps the value, so the getter
           ' yields exactly what the field holds.
           If Not m_Address_ID.HasValue Then
               Return Nothing
           Else
               Return m_Address_ID.Value
           End If
       End Get
       Set(ByVal value As System.Nullable(Of Decimal))
           ' The three branches cover the only real changes: no value to a value, a value to no
           ' value, and one value to a different one. Setting Nothing over Nothing, or 5 over 5,
           ' matches no branch, so nothing is stored and no notification fires. Setting 7 over 5
           ' takes the third branch. Is Nothing on a Nullable tests for no value.
           If value.HasValue And m_Address_ID Is Nothing Then
               m_Address_ID = value
               NotifyPropertyChanged("Address_ID")
           ElseIf m_Address_ID.HasValue And Not value.HasValue Then
               m_Address_ID = value
               NotifyPropertyChanged("Address_ID")
           ElseIf value.HasValue AndAlso m_Address_ID.HasValue AndAlso Not value.Equals(m_Address_ID) Then
               m_Address_ID = value
               NotifyPropertyChanged("Address_ID")
           End If
       End Set
   End Property

   Private m_Cust_ID As System.Nullable(Of Decimal)
   ''' <summary>
   ''' Uses the same change-only setter as Address_ID. AcceptChanges, BeginEdit, CancelEdit and
   ''' GetClone all read or write this field alongside the other fifteen.
   ''' </summary>
   Public Property Cust_ID() As System.Nullable(Of Decimal)
       Get
           If Not m_Cust_ID.HasValue Then
               Return Nothing
           Else
               Return m_Cust_ID.Value
           End If
       End Get
       Set(ByVal value As System.Nullable(Of Decimal))
           If value.HasValue And m_Cust_ID Is Nothing Then
               m_Cust_ID = value
               NotifyPropertyChanged("Cust_ID")
           ElseIf m_Cust_ID.HasValue And Not value.HasValue Then
               m_Cust_ID = value
               NotifyPropertyChanged("Cust_ID")
           ElseIf value.HasValue AndAlso m_Cust_ID.HasValue AndAlso Not value.Equals(m_Cust_ID) Then
               m_Cust_ID = value
               NotifyPropertyChanged("Cust_ID")
           End If
       End Set
   End Property

   Private m_User_ID As System.Nullable(Of Decimal)
   ''' <summary>
   ''' Change-only setter on the same three-branch pattern. A Nothing assignment clears the value
   ''' and notifies only if a value was present.
   ''' </summary>
   Public Property User_ID() As System.Nullable(Of Decimal)
       Get
           If Not m_User_ID.HasValue Then
               Return Nothing
           Else
               Return m_User_ID.Value
           End If
       End Get
       Set(ByVal value As System.Nullable(Of Decimal))
           If value.HasValue And m_User_ID Is Nothing Then
               m_User_ID = value
               NotifyPropertyChanged("User_ID")
           ElseIf m_User_ID.HasValue And Not value.HasValue Then
               m_User_ID = value
               NotifyPropertyChanged("User_ID")
           ElseIf value.HasValue AndAlso m_User_ID.HasValue AndAlso Not value.Equals(m_User_ID) Then
               m_User_ID = value
               NotifyPropertyChanged("User_ID")
           End If
       End Set
   End Property

   Private m_Address_TX As String
   Public Property Address_TX() As String
       Get
           Return m_Address_TX
       End Get
       Set(ByVal value As String)
           ' The string setters treat Nothing and "" alike as empty. Text over empty, empty over
           ' text, and different text over text are stored and notified, and every other case is
           ' ignored. That includes switching between Nothing and "": assigning "" to a field that
           ' holds Nothing leaves it Nothing.
           If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Address_TX) Then
               m_Address_TX = value
               NotifyPropertyChanged("Address_TX")
           ElseIf Not String.IsNullOrEmpty(m_Address_TX) And String.IsNullOrEmpty(value) Then
               m_Address_TX = value
               NotifyPropertyChanged("Address_TX")
           ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Address_TX) AndAlso Not value.Equals(m_Address_TX) Then
               m_Address_TX = value
               NotifyPropertyChanged("Address_TX")
           End If
       End Set
   End Property

   Private m_City_TX As String
   ''' <summary>
   ''' IsNullOrEmpty does not treat whitespace as empty, so setting " " over Nothing stores the
   ''' space and raises a notification.
   ''' </summary>
   Public Property City_TX() As String
       Get
           Return m_City_TX
       End Get
       Set(ByVal value As String)
           If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_City_TX) Then
               m_City_TX = value
               NotifyPropertyChanged("City_TX")
           ElseIf Not String.IsNullOrEmpty(m_City_TX) And String.IsNullOrEmpty(value) Then
               m_City_TX = value
               NotifyPropertyChanged("City_TX")
           ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_City_TX) AndAlso Not value.Equals(m_City_TX) Then
               m_City_TX = value
               NotifyPropertyChanged("City_TX")
           End If
       End Set
   End Property

   Private m_State_TX As String
   ''' <summary>
   ''' Same change-only string rule as Address_TX. The setter does no trimming or validation of its
   ''' own.
   ''' </summary>
   Public Property State_TX() As String
       Get
           Return m_State_TX
       End Get
       Set(ByVal value As String)
           If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_State_TX) Then
               m_State_TX = value
               NotifyPropertyChanged("State_TX")
           ElseIf Not String.IsNullOrEmpty(m_State_TX) And String.IsNullOrEmpty(value) Then
               m_State_TX = value
               NotifyPropertyChanged("State_TX")
           ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_State_TX) AndAlso Not value.Equals(m_State_TX) Then
               m_State_TX = value
               NotifyPropertyChanged("State_TX")
           End If
       End Set
   End Property

   Private m_Zip_TX As String
   ''' <summary>
   ''' Held as text, so leading zeros are kept. For example, "01234" over "1234" differs under
   ''' Equals and is stored with a notification.
   ''' </summary>
   Public Property Zip_TX() As String
       Get
           Return m_Zip_TX
       End Get
       Set(ByVal value As String)
           If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Zip_TX) Then
               m_Zip_TX = value
               NotifyPropertyChanged("Zip_TX")
           ElseIf Not String.IsNullOrEmpty(m_Zip_TX) And String.IsNullOrEmpty(value) Then
               m_Zip_TX = value
               NotifyPropertyChanged("Zip_TX")
           ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Zip_TX) AndAlso Not value.Equals(m_Zip_TX) Then
               m_Zip_TX = value
               NotifyPropertyChanged("Zip_TX")
           End If
       End Set
   End Property

   Private m_Country_TX As String
   ''' <summary>
   ''' Same change-only string rule. Assigning Nothing over existing text clears it through the
   ''' second branch.
   ''' </summary>
   Public Property Country_TX() As String
       Get
           Return m_Country_TX
       End Get
       Set(ByVal value As String)
           If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Country_TX) Then
               m_Country_TX = value
               NotifyPropertyChanged("Country_TX")
           ElseIf Not String.IsNullOrEmpty(m_Country_TX) And String.IsNullOrEmpty(value) Then
               m_Country_TX = value
               NotifyPropertyChanged("Country_TX")
           ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Country_TX) AndAlso Not value.Equals(m_Country_TX) Then
               m_Country_TX = value
               NotifyPropertyChanged("Country_TX")
           End If
       End Set
   End Property

   Private m_Creat_DT As System.Nullable(Of Date)
   ''' <summary>
   ''' DateTime equality compares ticks and ignores Kind. A value one millisecond later is therefore
   ''' a change, while the same instant marked Local instead of Utc is not.
   ''' </summary>
   Public Property Creat_DT() As System.Nullable(Of Date)
       Get
           If Not m_Creat_DT.HasValue Then
               Return Nothing
           Else
               Return m_Creat_DT.Value
           End If
       End Get
       Set(ByVal value As System.Nullable(Of Date))
           If value.HasValue And m_Creat_DT Is Nothing Then
               m_Creat_DT = value
               NotifyPropertyChanged("Creat_DT")
           ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
               m_Creat_DT = value
               NotifyPropertyChanged("Creat_DT")
           ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
               m_Creat_DT = value
               NotifyPropertyChanged("Creat_DT")
           End If
       End Set
   End Property

   Private m_Creat_BY As String
   ''' <summary>
   ''' Change-only string setter. Because the constructor bypasses it, a name given there is stored
   ''' even when it is "".
   ''' </summary>
   Public Property Creat_BY() As String
       Get
           Return m_Creat_BY
       End Get
       Set(ByVal value As String)
           If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
               m_Creat_BY = value
               NotifyPropertyChanged("Creat_BY")
           ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
               m_Creat_BY = value
               NotifyPropertyChanged("Creat_BY")
           ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
               m_Creat_BY = value
               NotifyPropertyChanged("Creat_BY")
           End If
       End Set
   End Property

   Private m_Mod_DT As System.Nullable(Of Date)
   ''' <summary>
   ''' Same tick-based change test as Creat_DT. Clearing it to Nothing notifies only when a date was
   ''' present.
   ''' </summary>
   Public Property Mod_DT() As System.Nullable(Of Date)
       Get
           If Not m_Mod_DT.HasValue Then
               Return Nothing
           Else
               Return m_Mod_DT.Value
           End If
       End Get
       Set(ByVal value As System.Nullable(Of Date))
           If value.HasValue And m_Mod_DT Is Nothing Then
               m_Mod_DT = value
               NotifyPropertyChanged("Mod_DT")
           ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
               m_Mod_DT = value
               NotifyPropertyChanged("Mod_DT")
           ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
               m_Mod_DT = value
               NotifyPropertyChanged("Mod_DT")
           End If
       End Set
   End Property

   Private m_Mod_BY As String
   ''' <summary>
   ''' Follows the shared string rule. The value is not compared to Creat_BY or set automatically
   ''' anywhere in this class.
   ''' </summary>
   Public Property Mod_BY() As String
       Get
           Return m_Mod_BY
       End Get
       Set(ByVal value As String)
           If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
               m_Mod_BY = value
               NotifyPropertyChanged("Mod_BY")
           ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
               m_Mod_BY = value
               NotifyPropertyChanged("Mod_BY")
           ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
               m_Mod_BY = value
               NotifyPropertyChanged("Mod_BY")
           End If
       End Set
   End Property

   Private m_Activ_YN As String
   ''' <summary>
   ''' Any non-empty text is accepted with no check on its content. "y" and "Y" are both stored and
   ''' count as different values.
   ''' </summary>
   Public Property Activ_YN() As String
       Get
           Return m_Activ_YN
       End Get
       Set(ByVal value As String)
           If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
               m_Activ_YN = value
               NotifyPropertyChanged("Activ_YN")
           ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
               m_Activ_YN = value
               NotifyPropertyChanged("Activ_YN")
           ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
               m_Activ_YN = value
               NotifyPropertyChanged("Activ_YN")
           End If
       End Set
   End Property

   Private m_Ref_Address_CD As String
   ''' <summary>
   ''' Change-only string setter. Like every string property, its value is carried over by GetClone
   ''' only if the setter rules let it through.
   ''' </summary>
   Public Property Ref_Address_CD() As String
       Get
           Return m_Ref_Address_CD
       End Get
       Set(ByVal value As String)
           If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Address_CD) Then
               m_Ref_Address_CD = value
               NotifyPropertyChanged("Ref_Address_CD")
           ElseIf Not String.IsNullOrEmpty(m_Ref_Address_CD) And String.IsNullOrEmpty(value) Then
               m_Ref_Address_CD = value
               NotifyPropertyChanged("Ref_Address_CD")
           ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Address_CD) AndAlso Not value.Equals(m_Ref_Address_CD) Then
               m_Ref_Address_CD = value
               NotifyPropertyChanged("Ref_Address_CD")
           End If
       End Set
   End Property

   Private m_Vendor_ID As System.Nullable(Of Decimal)
   ''' <summary>
   ''' Nullable Decimal with the same three-branch setter as Address_ID. It is independent of
   ''' Cust_ID and User_ID; no code here ties the three together.
   ''' </summary>
   Public Property Vendor_ID() As System.Nullable(Of Decimal)
       Get
           If Not m_Vendor_ID.HasValue Then
               Return Nothing
           Else
               Return m_Vendor_ID.Value
           End If
       End Get
       Set(ByVal value As System.Nullable(Of Decimal))
           If value.HasValue And m_Vendor_ID Is Nothing Then
               m_Vendor_ID = value
               NotifyPropertyChanged("Vendor_ID")
           ElseIf m_Vendor_ID.HasValue And Not value.HasValue Then
               m_Vendor_ID = value
               NotifyPropertyChanged("Vendor_ID")
           ElseIf value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not value.Equals(m_Vendor_ID) Then
               m_Vendor_ID = value
               NotifyPropertyChanged("Vendor_ID")
           End If
       End Set
   End Property

   Private m_Default_YN As String
   ''' <summary>
   ''' Shared string rule. Nothing here keeps this flag unique across the addresses in a parent
   ''' list.
   ''' </summary>
   Public Property Default_YN() As String
       Get
           Return m_Default_YN
       End Get
       Set(ByVal value As String)
           If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Default_YN) Then
               m_Default_YN = value
               NotifyPropertyChanged("Default_YN")
           ElseIf Not String.IsNullOrEmpty(m_Default_YN) And String.IsNullOrEmpty(value) Then
               m_Default_YN = value
               NotifyPropertyChanged("Default_YN")
           ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Default_YN) AndAlso Not value.Equals(m_Default_YN) Then
               m_Default_YN = value
               NotifyPropertyChanged("Default_YN")
           End If
       End Set
   End Property


#Region " Properties for Original Values "
   ''' <summary>
   ''' Baseline values written only by AcceptChanges. Until that call each one holds its type
   ''' default, Nothing.
   ''' </summary>
   Private m_OrgAddress_ID As System.Nullable(Of Decimal)
   ''' <summary>
   ''' Read-only, so the baseline can move only through AcceptChanges, never through a property
   ''' assignment.
   ''' </summary>
   Public ReadOnly Property OriginalAddress_ID() As System.Nullable(Of Decimal)
       Get
           Return m_OrgAddress_ID
       End Get
   End Property

   Private m_OrgCust_ID As System.Nullable(Of Decimal)
   Public ReadOnly Property OriginalCust_ID() As System.Nullable(Of Decimal)
       Get
           Return m_OrgCust_ID
       End Get
   End Property

   Private m_OrgUser_ID As System.Nullable(Of Decimal)
   Public ReadOnly Property OriginalUser_ID() As System.Nullable(Of Decimal)
       Get
           Return m_OrgUser_ID
       End Get
   End Property

   Private m_OrgAddress_TX As String
   ''' <summary>
   ''' Compared with Address_TX, this shows whether the text differs from the last accepted value.
   ''' BeginEdit and CancelEdit never change it.
   ''' </summary>
   Public ReadOnly Property OriginalAddress_TX() As String
       Get
           Return m_OrgAddress_TX
       End Get
   End Property

   Private m_OrgCity_TX As String
   Public ReadOnly Property OriginalCity_TX() As String
       Get
           Return m_OrgCity_TX
       End Get
   End Property

   Private m_OrgState_TX As String
   Public ReadOnly Property OriginalState_TX() As String
       Get
           Return m_OrgState_TX
       End Get
   End Property

   Private m_OrgZip_TX As String
   Public ReadOnly Property OriginalZip_TX() As String
       Get
           Return m_OrgZip_TX
       End Get
   End Property

   Private m_OrgCountry_TX As String
   Public ReadOnly Property OriginalCountry_TX() As String
       Get
           Return m_OrgCountry_TX
       End Get
   End Property

   Private m_OrgCreat_DT As System.Nullable(Of Date)
   ''' <summary>
   ''' Holds the creation date as of the last AcceptChanges. It is Nothing both before that call and
   ''' when the accepted value had none.
   ''' </summary>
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

   Private m_OrgActiv_YN As String
   ''' <summary>
   ''' Reports the flag text as last accepted, exactly as stored, including case.
   ''' </summary>
   Public ReadOnly Property OriginalActiv_YN() As String
       Get
           Return m_OrgActiv_YN
       End Get
   End Property

   Private m_OrgRef_Address_CD As String
   Public ReadOnly Property OriginalRef_Address_CD() As String
       Get
           Return m_OrgRef_Address_CD
       End Get
   End Property

   Private m_OrgVendor_ID As System.Nullable(Of Decimal)
   Public ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
       Get
           Return m_OrgVendor_ID
       End Get
   End Property

   Private m_OrgDefault_YN As String
   ''' <summary>
   ''' The last member of the baseline. Like the others, it is not copied by GetClone.
   ''' </summary>
   Public ReadOnly Property OriginalDefault_YN() As String
       Get
           Return m_OrgDefault_YN
       End Get
   End Property
#End Region


   ''' <summary>
   ''' Edit snapshot written by BeginEdit on its first call and read back only by CancelEdit. Unlike
   ''' the m_Org* baseline, it has no public accessor, and AcceptChanges never touches it.
   ''' </summary>
   Private m_OldAddress_ID As System.Nullable(Of Decimal)
   Private m_OldCust_ID As System.Nullable(Of Decimal)
   Private m_OldUser_ID As System.Nullable(Of Decimal)
   Private m_OldAddress_TX As String
   Private m_OldCity_TX As String
   Private m_OldState_TX As String
   Private m_OldZip_TX As String
   Private m_OldCountry_TX As String
   Private m_OldCreat_DT As System.Nullable(Of Date)
   Private m_OldCreat_BY As String
   Private m_OldMod_DT As System.Nullable(Of Date)
   Private m_OldMod_BY As String
   Private m_OldActiv_YN As String
   Private m_OldRef_Address_CD As String
   Private m_OldVendor_ID As System.Nullable(Of Decimal)
   Private m_OldDefault_YN As String
   ''' <summary>
   ''' Declared Friend, so code in the same assembly can assign it directly and skip the connection
   ''' hand-off that the ParentList setter performs. CancelEdit reads it to decide whether to remove
   ''' the object.
   ''' </summary>
   Friend m_ParentList As LocalAddressCollection
   Public Property ParentList() As LocalAddressCollection
       Get
           Return m_ParentList
       End Get
       Set(ByVal value As LocalAddressCollection)
           ' The setter reads DBConn and LocalDBConn from value, so it needs a non-Nothing list.
           ' The field is assigned before those calls.
           m_ParentList = value
           SetDBConn(value.DBConn)
           LocalSetDBConn(value.LocalDBConn)
       End Set
   End Property

   ''' <summary>
   ''' Boxes Address_ID, so an object with no ID yet yields Nothing rather than a boxed empty
   ''' Nullable.
   ''' </summary>
   Public Overrides ReadOnly Property PkId() As Object
       Get
           Return Address_ID
       End Get
   End Property

   ''' <summary>
   ''' Copies the sixteen current values into a new instance through the property setters. Each
   ''' copied value that changes the new object's field raises NotifyPropertyChanged there, and
   ''' copying follows the setter rules: a source "" is never written over a field that is Nothing.
   ''' The baseline, the edit snapshot and the ParentList are not copied, so the clone has no parent
   ''' list and its Original* values stay Nothing until AcceptChanges.
   ''' </summary>
   Public Function GetClone() As LocalAddress
       Return New LocalAddress With
           {.Address_ID = Me.Address_ID,
           .Cust_ID = Me.Cust_ID,
           .User_ID = Me.User_ID,
           .Address_TX = Me.Address_TX,
           .City_TX = Me.City_TX,
           .State_TX = Me.State_TX,
           .Zip_TX = Me.Zip_TX,
           .Country_TX = Me.Country_TX,
           .Creat_DT = Me.Creat_DT,
           .Creat_BY = Me.Creat_BY,
           .Mod_DT = Me.Mod_DT,
           .Mod_BY = Me.Mod_BY,
           .Activ_YN = Me.Activ_YN,
           .Ref_Address_CD = Me.Ref_Address_CD,
           .Vendor_ID = Me.Vendor_ID,
           .Default_YN = Me.Default_YN}
   End Function

End Class
