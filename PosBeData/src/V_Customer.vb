Imports GalriVik
Imports PosCommon

''' <summary>
''' Holds one customer record as a business object with three copies of every scalar value. The m_
''' fields hold the current values behind the properties. The m_Old fields hold the BeginEdit
''' snapshot that CancelEdit restores. The m_Org fields hold the AcceptChanges snapshot behind the
''' Original* properties. GetDto and LoadDataFromDto move the same values to and from a
''' dtoV_Customer. The four child collections travel inside that dto as arrays of changed, inserted
''' and deleted rows.
''' </summary>
Public Class V_Customer
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Field initializers run before any constructor body, so these four collections already exist,
    ''' owned by this customer, when New() calls LoadNew or the long constructor assigns fields.
    ''' </summary>
    Private m_Addresses As New CustomerAddressCollection(Me)
    ''' <summary>
    ''' GetChildDtos and LoadDataInChildDtos reach this field through the Contacts property. That
    ''' getter returns the field itself, so both paths see the same collection until a caller swaps
    ''' it through the setter.
    ''' </summary>
    Private m_Contacts As New V_Customer_ContactCollection(Me)
    ''' <summary>
    ''' Card rows for this customer, kept as a child collection. They are separate from the flat
    ''' Card_No_Tx, Card_Key_TX, Card_Token_TX and Card_Exp_TX fields, and nothing in this class
    ''' copies values between the two.
    ''' </summary>
    Private m_Cards As New CustomerCardCollection(Me)
    Private m_Notes As New CustomerNoteCollection(Me)
    ''' <summary>
    ''' EditSequence is a plain value. It raises no notification and is left out of BeginEdit,
    ''' CancelEdit, AcceptChanges, GetDto, LoadDataFromDto and GetClone.
    ''' </summary>
    Private m_EditSequence As Integer

    ''' <summary>
    ''' Replacing a child collection, here or through the other three collection setters, raises no
    ''' notification and does not update ChildCollections. ChildCollections keeps the instance that
    ''' LoadNew registered.
    ''' </summary>
    Public Property Notes As CustomerNoteCollection
        Get
            ' Returns whichever instance is current. GetChildDtos and LoadDataInChildDtos call
            ' members on it without a Nothing check, so callers must not assign Nothing through
            ' the setter below.
            Return m_Notes
        End Get
        Set(value As CustomerNoteCollection)
            ' Stores the instance as given. No owner link is set on it and it is not added to
            ' ChildCollections, so only code that reads this property sees the replacement.
            m_Notes = value
        End Set
    End Property

    ''' <summary>
    ''' GetChildDtos and LoadDataInChildDtos reach the card rows only through this property and
    ''' never through m_Cards directly. A replacement made here is therefore what gets sent and
    ''' merged.
    ''' </summary>
    Public Property Cards As CustomerCardCollection
        Get
            Return m_Cards
        End Get
        Set(value As CustomerCardCollection)
            ' A plain store with no comparison and no notification. Assigning the same instance
            ' again and assigning a different one look identical to anything watching this object.
            m_Cards = value
        End Set
    End Property

    ''' <summary>
    ''' GetChildDtos reads m_Addresses directly, while LoadDataInChildDtos goes through this
    ''' property. Both resolve to the same field, so they stay consistent even after a replacement.
    ''' </summary>
    Public Property Addresses As CustomerAddressCollection
        Get
            ' Returns the live collection, not a copy. Items a caller adds or removes through it
            ' are the same items GetChildDtos later walks when it builds the Addresses array.
            Return m_Addresses
        End Get
        Set(value As CustomerAddressCollection)
            m_Addresses = value
        End Set
    End Property

    ''' <summary>
    ''' The instance created by the field initializer receives Me as its owner. A collection
    ''' assigned later through the setter keeps whatever owner it was given when it was built.
    ''' </summary>
    Public Property Contacts As V_Customer_ContactCollection
        Get
            Return m_Contacts
        End Get
        Set(value As V_Customer_ContactCollection)
            m_Contacts = value
        End Set
    End Property

    ''' <summary>
    ''' Read and written only through this property. No other member of this class uses the value,
    ''' so anything that depends on it lives outside this class.
    ''' </summary>
    Public Property EditSequence As Integer
        Get
            Return m_EditSequence
        End Get
        Set(value As Integer)
            ' Any Integer, including zero and negative values, is stored without comparing against
            ' the old value. Assigning 3 over 3 and assigning 4 over 3 look the same to observers,
            ' since neither raises anything.
            m_EditSequence = value
        End Set
    End Property

    ''' <summary>
    ''' Property Validator
    ''' </summary>
    ''' <param name="prop">Name of the Property to validate.</param>
    Protected Overrides Sub Validate(prop As String)
        ' The base rules run first. The Else branch below removes any entry under the two name
        ' keys, including one this base call may just have added.
        MyBase.Validate(prop)
        ' The name rule runs only when one of the two name properties is validated. A customer
        ' needs a company name or a first name, and either one suffices. VB's = treats Nothing and
        ' "" as equal, so both count as missing, while whitespace counts as present.
        If prop = "Company_Name_TX" Or prop = "First_Name_TX" Then
            ' Is there a valid value?
            If Company_Name_TX = String.Empty And First_Name_TX = String.Empty Then
                ' Both fields are already known to be empty at this point, so both checks hold and
                ' both keys get an error.
                If Company_Name_TX = String.Empty Then
                    ' Removing before adding leaves at most one entry per key when the rule runs
                    ' again.
                    m_ErrorList.Remove("Company_Name_TX")
                    ' m_ErrorList is keyed by property name, so the entry sits under the same key
                    ' that the name rule tests. The message text is the value stored under that
                    ' key.
                    m_ErrorList.Add("Company_Name_TX", "Company Name Is Invalid")
                End If
                ' This runs in the same pass as the company check. Validating Company_Name_TX
                ' alone, with both names empty, therefore also writes an error under
                ' First_Name_TX, on a field that was not the one validated.
                If First_Name_TX = String.Empty Then
                    m_ErrorList.Remove("First_Name_TX")
                    ' The first-name key gets its own message, distinct from the company message,
                    ' so a reader of the list can tell the two entries apart.
                    m_ErrorList.Add("First_Name_TX", "Customer Name Is Invalid")
                End If
            Else
                ' One name is enough to clear both keys. Example: with both names empty there are
                ' two errors. Once Company_Name_TX gets any text and is validated, both errors are
                ' removed, even though First_Name_TX is still empty.
                m_ErrorList.Remove("Company_Name_TX")
                m_ErrorList.Remove("First_Name_TX")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        ' Only LoadNew runs here. No defaults are applied, so every field starts as Nothing until
        ' LoadDefaults or a load fills it.
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Sets the defaults for a new customer through the property setters, so each value that
    ''' differs from the current one raises a change notification. ParentList must be set before
    ''' this runs, because only its DataManager is checked for Nothing.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        'by default these options are true.
        Accept_Checks_YN = "Y"
        ' The setters ignore a value equal to the current one. Calling LoadDefaults a second time
        ' therefore raises no notifications for flags that still hold these defaults.
        PrintReceipt_YN = "Y"

        ' Tax exemption and note display start off; active status and back orders start on.
        Tax_Exempt_YN = "N"
        ' The constructor that takes arguments does not call LoadDefaults. A customer built that
        ' way keeps whatever Activ_YN value was passed, Nothing included, instead of this "Y".
        Activ_YN = "Y"
        Allow_BackOrders_YN = "Y"
        ' For values that actually change, notifications arrive in the order of these assignments.
        ' The six flags come first, then Credit_Limit_NR, then Default_Terms_ID.
        Display_Note_YN = "N"
        ' Without a DataManager, the credit limit and default terms keep whatever they already
        ' held.
        If Me.ParentList.DataManager IsNot Nothing Then Credit_Limit_NR = Me.ParentList.DataManager.Settings.DefaultCustomerCreditLimit

        ' Looks up the default payment terms with a fresh query on every call.
        Dim rls As RefTermCollection
        ' This is a second, separate Nothing check. Without a DataManager, neither the credit
        ' limit nor the terms are touched, while the six flags above are still set.
        If Me.ParentList.DataManager IsNot Nothing Then
            ' A new RefTermCollection is built on every call and dropped when the method ends.
            ' Nothing caches the lookup, so ten new customers run the terms query ten times.
            rls = New RefTermCollection(Me.ParentList.DataManager)
            ' Both filters must match: the terms must be active and also flagged as default.
            rls.Query.SetWhere_Activ_YN_Equals("Y")
            ' Each SetWhere call adds a condition to rls.Query before the load. Removing either
            ' line widens the match, for example to inactive terms that are flagged as default.
            rls.Query.SetWhere_Default_YN_Equals("Y")
            ' Runs the query built above and fills rls. The Count test and rls(0) below read only
            ' what this call loaded, never rows from an earlier call.
            rls.LoadDataUsingQuery()
            ' If several terms match, the first one loaded wins, since no order is set on the
            ' query. With no match, Default_Terms_ID is left unchanged.
            If rls.Count > 0 Then
                ' Only the id is set; Default_Terms_Name_TX is not filled in here.
                Me.Default_Terms_ID = rls(0).Terms_ID
            End If
        End If
    End Sub


    ''' <summary>
    ''' Registers the four child collections with the base class so they take part in its child
    ''' handling.
    ''' </summary>
    Public Overrides Sub LoadNew()
        ' Both constructors call LoadNew once, before any scalar field is assigned. The four
        ' collections already exist from the field initializers, so each Add receives a live
        ' instance.
        Me.ChildCollections.Add(Me.m_Addresses)
        ' Registration order is addresses, contacts, cards, notes. GetChildDtos and
        ' LoadDataInChildDtos process the collections in this same order.
        Me.ChildCollections.Add(Me.m_Contacts)
        Me.ChildCollections.Add(Me.m_Cards)
        ' A fifth child collection would need its own field, a registration here, and matching
        ' blocks in GetChildDtos and LoadDataInChildDtos. Without all of these it is neither sent
        ' nor merged.
        Me.ChildCollections.Add(Me.m_Notes)
    End Sub

    ''' <summary>
    ''' Writes only the child deltas into m_Dto: changed or inserted items first, then deleted ones;
    ''' unchanged children are left out. m_Dto must already exist, which GetDto ensures by creating
    ''' it first. Example: three addresses (one edited, one new, one unchanged) plus one removed
    ''' give an array of three: the edited and new ones in collection order, then the removed one.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        ' The list fixes the output order: live changed or inserted items first, in collection
        ' order, then deleted ones. ToArray below freezes that order into the dto.
        Dim aDtos As New List(Of dtoCustomerAddress)
        ' HasChanges or IsInserted selects the live items that need saving.
        aDtos.AddRange((From d As CustomerAddress In m_Addresses Where d.HasChanges Or d.IsInserted Select d.GetDto))
        ' Deleted items are no longer in the collection, so they are read from DeletedItems.
        aDtos.AddRange((From d As CustomerAddress In m_Addresses.DeletedItems Select d.GetDto))
        ' An empty collection gives an empty array, never Nothing.
        m_Dto.Addresses = aDtos.ToArray

        ' Contacts follow the same delta rule, read through the Contacts property rather than
        ' m_Contacts. The getter returns the field, so the result is the same.
        Dim aDtosV_Customer_Contact As New List(Of dtoV_Customer_Contact)
        ' Or, not OrElse, reads both flags for every contact. The Where test is still per item, so
        ' a contact that is both changed and inserted appears once, not twice.
        aDtosV_Customer_Contact.AddRange((From d As V_Customer_Contact In Contacts Where d.HasChanges Or d.IsInserted Select d.GetDto))
        ' Removed contacts are appended after all live ones. Within this array, deletions always
        ' come last.
        aDtosV_Customer_Contact.AddRange((From d As V_Customer_Contact In Contacts.DeletedItems Select d.GetDto))
        ' This replaces whatever Contacts array m_Dto held. If GetChildDtos runs after
        ' LoadDataFromDto, m_Dto is the caller's dto, and its original contact rows are
        ' overwritten by this delta.
        m_Dto.Contacts = aDtosV_Customer_Contact.ToArray

        ' Cards use the same two passes. A card that is neither changed nor inserted is left out,
        ' so a fully unchanged customer sends an empty card array.
        Dim aDtosCustomerCard As New List(Of dtoCustomerCard)
        aDtosCustomerCard.AddRange((From d As CustomerCard In Cards Where d.HasChanges Or d.IsInserted Select d.GetDto))
        ' DeletedItems is read through the Cards property. A collection swapped in through the
        ' setter therefore contributes its own deleted list, not the one that LoadNew registered.
        aDtosCustomerCard.AddRange((From d As CustomerCard In Cards.DeletedItems Select d.GetDto))
        m_Dto.Cards = aDtosCustomerCard.ToArray

        ' Example: an unchanged customer with three untouched notes sends an empty Notes array.
        ' LoadDataInChildDtos on a receiving object still passes that empty array to MergeDtos,
        ' because only Nothing is skipped there.
        Dim aDtosCustomerNote As New List(Of dtoCustomerNote)
        aDtosCustomerNote.AddRange((From d As CustomerNote In Notes Where d.HasChanges Or d.IsInserted Select d.GetDto))
        aDtosCustomerNote.AddRange((From d As CustomerNote In Notes.DeletedItems Select d.GetDto))
        ' Example: two notes, one new and one untouched, plus one removed note, give an array of
        ' two: the new note, then the removed one.
        m_Dto.Notes = aDtosCustomerNote.ToArray
    End Sub

    ''' <summary>
    ''' Merges child rows from m_Dto into the live collections. A Nothing array means no child data
    ''' was sent and leaves that collection as it is. An empty array is still passed to MergeDtos.
    ''' </summary>
    Public Overrides Sub LoadDataInChildDtos()
        ' Addresses merge first, matching the order in LoadNew and GetChildDtos. A dto built by
        ' GetDto carries only changed, inserted and deleted rows, so merging one gives MergeDtos
        ' those rows and nothing for unchanged ones.
        If m_Dto.Addresses IsNot Nothing Then Me.Addresses.MergeDtos(m_Dto.Addresses)
        ' Each array is checked on its own. A dto that carries only a Contacts array merges
        ' contacts and leaves the other three collections as they were.
        If m_Dto.Contacts IsNot Nothing Then Me.Contacts.MergeDtos(m_Dto.Contacts)
        If m_Dto.Cards IsNot Nothing Then Me.Cards.MergeDtos(m_Dto.Cards)
        ' When this runs from LoadDataFromDto, it comes after EndDataLoad and after any
        ' AcceptChanges. The child merges therefore happen outside the data-load window opened
        ' there.
        If m_Dto.Notes IsNot Nothing Then Me.Notes.MergeDtos(m_Dto.Notes)
    End Sub

    ''' <summary>
    ''' Fills every backing field directly, bypassing the setters. There are no notifications and no
    ''' empty-value filtering, so "" stays "". No snapshot is taken, so the Original* properties
    ''' return Nothing until AcceptChanges runs. DtoGUID stays Guid.Empty, and LoadNew is
    ''' called, so the child collections are registered in ChildCollections. All arguments are
    ''' positional and required, in the same order as the fields.
    ''' </summary>
    Public Sub New(nCust_ID As Nullable(Of Decimal), nFirst_Name_TX As String, nMI_TX As String, nLast_Name_TX As String, nCompany_Name_TX As String, nSalesTax_FEIN_TX As String, nDOB_DT As Nullable(Of DateTime), nDL_TX As String, nAccept_Checks_YN As String, nNotes_TX As String, nLast_Sale_DT As Nullable(Of DateTime), nBalance_NR As Nullable(Of Decimal), nCredit_Limit_NR As Nullable(Of Decimal), nCreat_BY As String, nCreat_DT As Nullable(Of DateTime), nMod_BY As String, nMod_DT As Nullable(Of DateTime), nActiv_YN As String, nStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime), nEmail_TX As String, nWeb_TX As String, nCreateName As String, nModName As String, nAddress_TX As String, nCity_TX As String, nState_TX As String, nZip_TX As String, nCountry_TX As String, nRef_Address_CD As String, nHome_Phone As String, nHome_Extension_TX As String, nCell_Phone As String, nCell_Extension_TX As String, nFax_Phone As String, nFax_Extension_TX As String, nDefault_Phone As String, nDefault_Terms_Name_TX As String, nRef_Ship_Name_TX As String, nSalesPerson_User_Name_TX As String, nPrimary_Customer_Card_TX As String, nRef_Discount_Level_Name As String, nFullName As String, nAccounting_Link_ID As String, nLast_Sync_DT As Nullable(Of DateTime), nDefault_Terms_ID As Nullable(Of Decimal), nAddress_ID As Nullable(Of Decimal), nRef_Discount_Level_ID As Nullable(Of Decimal), nTax_Exempt_YN As String, nTax_Exempt_TX As String, nLinkTo_Vendor_ID As Nullable(Of Decimal), nPrintReceipt_YN As String, nWeb_Link_ID As String, nCard_No_Tx As String, nCard_Key_TX As String, nCard_Token_TX As String, nCard_Exp_TX As String, nSalesPerson_User_ID As Nullable(Of Decimal), nAllow_BackOrders_YN As String, nRef_Ship_CD As String, nRef_Customer_CD As String, nRef_Customer_Name_TX As String, nTT_Employee_ID As Nullable(Of Decimal), nStoreLiveCloud_Cust_ID As Nullable(Of Decimal), nlblCustomText29 As String, nJira_Account_ID As String, nDisplay_Note_YN As String, nAdmin_Store_ID As Nullable(Of Decimal), nCustsGroup As String, nLicense_Expiration_DT As Nullable(Of DateTime))

        ' LoadNew runs first, so the collections are registered before any scalar field is set.
        ' The assignments below then write straight to the backing fields.
        Me.LoadNew()
        ' Cust_ID lands in the field directly. PkId returns it at once, and no notification
        ' announces it.
        m_Cust_ID = nCust_ID
        ' Nothing in this constructor calls Validate. The name rule is therefore not applied to
        ' the first and company names passed in, even when both are empty.
        m_First_Name_TX = nFirst_Name_TX
        m_MI_TX = nMI_TX
        m_Last_Name_TX = nLast_Name_TX
        m_Company_Name_TX = nCompany_Name_TX
        m_SalesTax_FEIN_TX = nSalesTax_FEIN_TX
        m_DOB_DT = nDOB_DT
        m_DL_TX = nDL_TX
        ' LoadDefaults is not called here. A flag passed as Nothing stays Nothing instead of
        ' getting the "Y" or "N" that LoadDefaults would give a new customer.
        m_Accept_Checks_YN = nAccept_Checks_YN
        m_Notes_TX = nNotes_TX
        m_Last_Sale_DT = nLast_Sale_DT
        m_Balance_NR = nBalance_NR
        ' The credit limit is taken as passed. The DataManager setting that LoadDefaults uses is
        ' not consulted.
        m_Credit_Limit_NR = nCredit_Limit_NR
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Activ_YN = nActiv_YN
        m_StoreLiveCloud_LastLocalUpdate_DT = nStoreLiveCloud_LastLocalUpdate_DT
        m_Email_TX = nEmail_TX
        m_Web_TX = nWeb_TX
        m_CreateName = nCreateName
        m_ModName = nModName
        m_Address_TX = nAddress_TX
        m_City_TX = nCity_TX
        m_State_TX = nState_TX
        m_Zip_TX = nZip_TX
        m_Country_TX = nCountry_TX
        m_Ref_Address_CD = nRef_Address_CD
        m_Home_Phone = nHome_Phone
        m_Home_Extension_TX = nHome_Extension_TX
        m_Cell_Phone = nCell_Phone
        m_Cell_Extension_TX = nCell_Extension_TX
        m_Fax_Phone = nFax_Phone
        m_Fax_Extension_TX = nFax_Extension_TX
        m_Default_Phone = nDefault_Phone
        ' Default_Terms_Name_TX and Default_Terms_ID, set further down, arrive as two separate
        ' arguments. Nothing checks that the name belongs to the id.
        m_Default_Terms_Name_TX = nDefault_Terms_Name_TX
        m_Ref_Ship_Name_TX = nRef_Ship_Name_TX
        m_SalesPerson_User_Name_TX = nSalesPerson_User_Name_TX
        m_Primary_Customer_Card_TX = nPrimary_Customer_Card_TX
        m_Ref_Discount_Level_Name = nRef_Discount_Level_Name
        ' FullName is one of the arguments. It is not assembled from the first, middle and last
        ' names above.
        m_FullName = nFullName
        m_Accounting_Link_ID = nAccounting_Link_ID
        m_Last_Sync_DT = nLast_Sync_DT
        m_Default_Terms_ID = nDefault_Terms_ID
        m_Address_ID = nAddress_ID
        m_Ref_Discount_Level_ID = nRef_Discount_Level_ID
        m_Tax_Exempt_YN = nTax_Exempt_YN
        m_Tax_Exempt_TX = nTax_Exempt_TX
        m_LinkTo_Vendor_ID = nLinkTo_Vendor_ID
        m_PrintReceipt_YN = nPrintReceipt_YN
        m_Web_Link_ID = nWeb_Link_ID
        ' The four card fields arrive as plain strings and are stored as given. They have no link
        ' to the Cards collection that LoadNew registered.
        m_Card_No_Tx = nCard_No_Tx
        m_Card_Key_TX = nCard_Key_TX
        m_Card_Token_TX = nCard_Token_TX
        m_Card_Exp_TX = nCard_Exp_TX
        m_SalesPerson_User_ID = nSalesPerson_User_ID
        m_Allow_BackOrders_YN = nAllow_BackOrders_YN
        m_Ref_Ship_CD = nRef_Ship_CD
        m_Ref_Customer_CD = nRef_Customer_CD
        m_Ref_Customer_Name_TX = nRef_Customer_Name_TX
        m_TT_Employee_ID = nTT_Employee_ID
        m_StoreLiveCloud_Cust_ID = nStoreLiveCloud_Cust_ID
        m_lblCustomText29 = nlblCustomText29
        m_Jira_Account_ID = nJira_Account_ID
        m_Display_Note_YN = nDisplay_Note_YN
        m_Admin_Store_ID = nAdmin_Store_ID
        m_CustsGroup = nCustsGroup
        ' Nothing is set after the last field. EditSequence stays 0 and m_ParentList stays
        ' Nothing, so LoadDefaults and CancelEdit see no parent list until one is assigned.
        m_License_Expiration_DT = nLicense_Expiration_DT
    End Sub

#Region " Business Properties and Methods "

    ''' <summary>
    ''' CancelEdit removes a new object from this list, and LoadDefaults reads the DataManager
    ''' through it.
    ''' </summary>
    Friend m_ParentList As V_CustomerCollection
    ''' <summary>
    ''' The field is Friend, so code in the same assembly can set it without going through this
    ''' property. Both routes are plain stores with no notification.
    ''' </summary>
    Public Property ParentList As V_CustomerCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_CustomerCollection)
            ' Assigning a list here does not add this customer to it. The setter only records the
            ' reference that CancelEdit and LoadDefaults later read.
            m_ParentList = value
        End Set
    End Property

#Region " Private Fields "
    ''' <summary>
    ''' Identifies this object across the round trip through a transfer object. GetDto copies it
    ''' out, LoadDataFromDto reads it back, and GetClone gives the clone a new one.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' The last transfer object built by GetDto or passed to LoadDataFromDto. The child methods
    ''' read and write their arrays on it.
    ''' </summary>
    Private m_Dto As dtoV_Customer

    ''' <summary>
    ''' Current values, read and written through the properties below.
    ''' </summary>
    Private m_Cust_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' String fields may hold Nothing or "", and the two are kept apart. The setters never turn one
    ''' empty form into the other, and BeginEdit and AcceptChanges copy whichever form is present.
    ''' </summary>
    Private m_First_Name_TX As String
    Private m_MI_TX As String
    Private m_Last_Name_TX As String
    Private m_Company_Name_TX As String
    Private m_SalesTax_FEIN_TX As String
    ''' <summary>
    ''' Nullable dates and numbers use HasValue to mean present. A stored Nothing is returned by the
    ''' getter as Nothing, and a stored value comes back unchanged.
    ''' </summary>
    Private m_DOB_DT As Nullable(Of DateTime)
    Private m_DL_TX As String
    Private m_Accept_Checks_YN As String
    Private m_Notes_TX As String
    Private m_Last_Sale_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' No field in this class is derived from another. Balance_NR and Credit_Limit_NR, for
    ''' instance, are never compared or combined here.
    ''' </summary>
    Private m_Balance_NR As Nullable(Of Decimal)
    Private m_Credit_Limit_NR As Nullable(Of Decimal)
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Activ_YN As String
    Private m_StoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime)
    Private m_Email_TX As String
    Private m_Web_TX As String
    Private m_CreateName As String
    Private m_ModName As String
    Private m_Address_TX As String
    Private m_City_TX As String
    Private m_State_TX As String
    Private m_Zip_TX As String
    Private m_Country_TX As String
    Private m_Ref_Address_CD As String
    Private m_Home_Phone As String
    Private m_Home_Extension_TX As String
    Private m_Cell_Phone As String
    Private m_Cell_Extension_TX As String
    Private m_Fax_Phone As String
    Private m_Fax_Extension_TX As String
    Private m_Default_Phone As String
    Private m_Default_Terms_Name_TX As String
    Private m_Ref_Ship_Name_TX As String
    Private m_SalesPerson_User_Name_TX As String
    Private m_Primary_Customer_Card_TX As String
    Private m_Ref_Discount_Level_Name As String
    Private m_FullName As String
    Private m_Accounting_Link_ID As String
    Private m_Last_Sync_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Default_Terms_ID is the only field that LoadDefaults fills from a database lookup. The other
    ''' fields it sets get constants or a DataManager setting.
    ''' </summary>
    Private m_Default_Terms_ID As Nullable(Of Decimal)
    Private m_Address_ID As Nullable(Of Decimal)
    Private m_Ref_Discount_Level_ID As Nullable(Of Decimal)
    Private m_Tax_Exempt_YN As String
    Private m_Tax_Exempt_TX As String
    Private m_LinkTo_Vendor_ID As Nullable(Of Decimal)
    Private m_PrintReceipt_YN As String
    Private m_Web_Link_ID As String
    Private m_Card_No_Tx As String
    Private m_Card_Key_TX As String
    Private m_Card_Token_TX As String
    Private m_Card_Exp_TX As String
    Private m_SalesPerson_User_ID As Nullable(Of Decimal)
    Private m_Allow_BackOrders_YN As String
    Private m_Ref_Ship_CD As String
    Private m_Ref_Customer_CD As String
    Private m_Ref_Customer_Name_TX As String
    Private m_TT_Employee_ID As Nullable(Of Decimal)
    Private m_StoreLiveCloud_Cust_ID As Nullable(Of Decimal)
    Private m_lblCustomText29 As String
    Private m_Jira_Account_ID As String
    Private m_Display_Note_YN As String
    Private m_Admin_Store_ID As Nullable(Of Decimal)
    Private m_CustsGroup As String
    ''' <summary>
    ''' This is the last current-value field. Every field from m_Cust_ID to here has matching m_Old
    ''' and m_Org fields and is listed in BeginEdit, CancelEdit, AcceptChanges, GetDto,
    ''' LoadDataFromDto and GetClone. A new field must be added to each of these, or that step
    ''' silently drops it.
    ''' </summary>
    Private m_License_Expiration_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' Snapshot taken by BeginEdit and restored by CancelEdit.
    ''' </summary>
    Private m_OldCust_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Before the first BeginEdit these hold Nothing. Within this class, m_Editing is set only by
    ''' BeginEdit after it fills them, so CancelEdit never restores those initial Nothing values.
    ''' </summary>
    Private m_OldFirst_Name_TX As String
    Private m_OldMI_TX As String
    Private m_OldLast_Name_TX As String
    Private m_OldCompany_Name_TX As String
    Private m_OldSalesTax_FEIN_TX As String
    Private m_OldDOB_DT As Nullable(Of DateTime)
    Private m_OldDL_TX As String
    Private m_OldAccept_Checks_YN As String
    Private m_OldNotes_TX As String
    Private m_OldLast_Sale_DT As Nullable(Of DateTime)
    Private m_OldBalance_NR As Nullable(Of Decimal)
    Private m_OldCredit_Limit_NR As Nullable(Of Decimal)
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldActiv_YN As String
    Private m_OldStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime)
    Private m_OldEmail_TX As String
    Private m_OldWeb_TX As String
    Private m_OldCreateName As String
    Private m_OldModName As String
    Private m_OldAddress_TX As String
    Private m_OldCity_TX As String
    Private m_OldState_TX As String
    Private m_OldZip_TX As String
    Private m_OldCountry_TX As String
    Private m_OldRef_Address_CD As String
    Private m_OldHome_Phone As String
    Private m_OldHome_Extension_TX As String
    Private m_OldCell_Phone As String
    Private m_OldCell_Extension_TX As String
    Private m_OldFax_Phone As String
    Private m_OldFax_Extension_TX As String
    Private m_OldDefault_Phone As String
    Private m_OldDefault_Terms_Name_TX As String
    Private m_OldRef_Ship_Name_TX As String
    Private m_OldSalesPerson_User_Name_TX As String
    Private m_OldPrimary_Customer_Card_TX As String
    Private m_OldRef_Discount_Level_Name As String
    Private m_OldFullName As String
    Private m_OldAccounting_Link_ID As String
    Private m_OldLast_Sync_DT As Nullable(Of DateTime)
    Private m_OldDefault_Terms_ID As Nullable(Of Decimal)
    Private m_OldAddress_ID As Nullable(Of Decimal)
    Private m_OldRef_Discount_Level_ID As Nullable(Of Decimal)
    Private m_OldTax_Exempt_YN As String
    Private m_OldTax_Exempt_TX As String
    Private m_OldLinkTo_Vendor_ID As Nullable(Of Decimal)
    Private m_OldPrintReceipt_YN As String
    Private m_OldWeb_Link_ID As String
    Private m_OldCard_No_Tx As String
    Private m_OldCard_Key_TX As String
    Private m_OldCard_Token_TX As String
    Private m_OldCard_Exp_TX As String
    Private m_OldSalesPerson_User_ID As Nullable(Of Decimal)
    Private m_OldAllow_BackOrders_YN As String
    Private m_OldRef_Ship_CD As String
    Private m_OldRef_Customer_CD As String
    Private m_OldRef_Customer_Name_TX As String
    Private m_OldTT_Employee_ID As Nullable(Of Decimal)
    Private m_OldStoreLiveCloud_Cust_ID As Nullable(Of Decimal)
    Private m_OldlblCustomText29 As String
    Private m_OldJira_Account_ID As String
    Private m_OldDisplay_Note_YN As String
    Private m_OldAdmin_Store_ID As Nullable(Of Decimal)
    Private m_OldCustsGroup As String
    Private m_OldLicense_Expiration_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' Snapshot taken by AcceptChanges and exposed through the Original* properties.
    ''' </summary>
    Private m_OrgCust_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' These change only in AcceptChanges. CancelEdit and LoadDataFromDto with Accept False leave
    ''' them untouched, so Original* can lag behind both the current values and the edit snapshot.
    ''' </summary>
    Private m_OrgFirst_Name_TX As String
    Private m_OrgMI_TX As String
    Private m_OrgLast_Name_TX As String
    Private m_OrgCompany_Name_TX As String
    Private m_OrgSalesTax_FEIN_TX As String
    Private m_OrgDOB_DT As Nullable(Of DateTime)
    Private m_OrgDL_TX As String
    Private m_OrgAccept_Checks_YN As String
    Private m_OrgNotes_TX As String
    Private m_OrgLast_Sale_DT As Nullable(Of DateTime)
    Private m_OrgBalance_NR As Nullable(Of Decimal)
    Private m_OrgCredit_Limit_NR As Nullable(Of Decimal)
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgActiv_YN As String
    Private m_OrgStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime)
    Private m_OrgEmail_TX As String
    Private m_OrgWeb_TX As String
    Private m_OrgCreateName As String
    Private m_OrgModName As String
    Private m_OrgAddress_TX As String
    Private m_OrgCity_TX As String
    Private m_OrgState_TX As String
    Private m_OrgZip_TX As String
    Private m_OrgCountry_TX As String
    Private m_OrgRef_Address_CD As String
    Private m_OrgHome_Phone As String
    Private m_OrgHome_Extension_TX As String
    Private m_OrgCell_Phone As String
    Private m_OrgCell_Extension_TX As String
    Private m_OrgFax_Phone As String
    Private m_OrgFax_Extension_TX As String
    Private m_OrgDefault_Phone As String
    Private m_OrgDefault_Terms_Name_TX As String
    Private m_OrgRef_Ship_Name_TX As String
    Private m_OrgSalesPerson_User_Name_TX As String
    Private m_OrgPrimary_Customer_Card_TX As String
    Private m_OrgRef_Discount_Level_Name As String
    Private m_OrgFullName As String
    Private m_OrgAccounting_Link_ID As String
    Private m_OrgLast_Sync_DT As Nullable(Of DateTime)
    Private m_OrgDefault_Terms_ID As Nullable(Of Decimal)
    Private m_OrgAddress_ID As Nullable(Of Decimal)
    Private m_OrgRef_Discount_Level_ID As Nullable(Of Decimal)
    Private m_OrgTax_Exempt_YN As String
    Private m_OrgTax_Exempt_TX As String
    Private m_OrgLinkTo_Vendor_ID As Nullable(Of Decimal)
    Private m_OrgPrintReceipt_YN As String
    Private m_OrgWeb_Link_ID As String
    Private m_OrgCard_No_Tx As String
    Private m_OrgCard_Key_TX As String
    Private m_OrgCard_Token_TX As String
    Private m_OrgCard_Exp_TX As String
    Private m_OrgSalesPerson_User_ID As Nullable(Of Decimal)
    Private m_OrgAllow_BackOrders_YN As String
    Private m_OrgRef_Ship_CD As String
    Private m_OrgRef_Customer_CD As String
    Private m_OrgRef_Customer_Name_TX As String
    Private m_OrgTT_Employee_ID As Nullable(Of Decimal)
    Private m_OrgStoreLiveCloud_Cust_ID As Nullable(Of Decimal)
    Private m_OrglblCustomText29 As String
    Private m_OrgJira_Account_ID As String
    Private m_OrgDisplay_Note_YN As String
    Private m_OrgAdmin_Store_ID As Nullable(Of Decimal)
    Private m_OrgCustsGroup As String
    Private m_OrgLicense_Expiration_DT As Nullable(Of DateTime)


#End Region
#Region " Public Methods and Props "

    ''' <summary>
    ''' Copies every current value into the m_Org snapshot, so the Original* properties reflect the
    ''' values at this point. This override leaves the m_Old edit snapshot alone, so a later
    ''' CancelEdit in the same edit still returns to the BeginEdit values.
    ''' </summary>
    Public Overrides Sub AcceptChanges()


        ' Raw fields are copied, so Nothing and "" keep their exact form in the originals.
        m_OrgCust_ID = m_Cust_ID
        ' Example: after AcceptChanges with City_TX "Oslo", OriginalCity_TX returns "Oslo".
        ' Setting City_TX to "Bergen" leaves OriginalCity_TX at "Oslo" until the next
        ' AcceptChanges copies "Bergen" across.
        m_OrgFirst_Name_TX = m_First_Name_TX
        m_OrgMI_TX = m_MI_TX
        m_OrgLast_Name_TX = m_Last_Name_TX
        m_OrgCompany_Name_TX = m_Company_Name_TX
        m_OrgSalesTax_FEIN_TX = m_SalesTax_FEIN_TX
        m_OrgDOB_DT = m_DOB_DT
        m_OrgDL_TX = m_DL_TX
        m_OrgAccept_Checks_YN = m_Accept_Checks_YN
        m_OrgNotes_TX = m_Notes_TX
        m_OrgLast_Sale_DT = m_Last_Sale_DT
        m_OrgBalance_NR = m_Balance_NR
        m_OrgCredit_Limit_NR = m_Credit_Limit_NR
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
        m_OrgEmail_TX = m_Email_TX
        m_OrgWeb_TX = m_Web_TX
        m_OrgCreateName = m_CreateName
        m_OrgModName = m_ModName
        m_OrgAddress_TX = m_Address_TX
        m_OrgCity_TX = m_City_TX
        m_OrgState_TX = m_State_TX
        m_OrgZip_TX = m_Zip_TX
        m_OrgCountry_TX = m_Country_TX
        m_OrgRef_Address_CD = m_Ref_Address_CD
        m_OrgHome_Phone = m_Home_Phone
        m_OrgHome_Extension_TX = m_Home_Extension_TX
        m_OrgCell_Phone = m_Cell_Phone
        m_OrgCell_Extension_TX = m_Cell_Extension_TX
        m_OrgFax_Phone = m_Fax_Phone
        m_OrgFax_Extension_TX = m_Fax_Extension_TX
        m_OrgDefault_Phone = m_Default_Phone
        m_OrgDefault_Terms_Name_TX = m_Default_Terms_Name_TX
        m_OrgRef_Ship_Name_TX = m_Ref_Ship_Name_TX
        m_OrgSalesPerson_User_Name_TX = m_SalesPerson_User_Name_TX
        m_OrgPrimary_Customer_Card_TX = m_Primary_Customer_Card_TX
        m_OrgRef_Discount_Level_Name = m_Ref_Discount_Level_Name
        m_OrgFullName = m_FullName
        m_OrgAccounting_Link_ID = m_Accounting_Link_ID
        m_OrgLast_Sync_DT = m_Last_Sync_DT
        ' Default_Terms_ID is snapshotted like any other field. Accepting after LoadDefaults
        ' therefore makes the looked-up terms id the original value.
        m_OrgDefault_Terms_ID = m_Default_Terms_ID
        m_OrgAddress_ID = m_Address_ID
        m_OrgRef_Discount_Level_ID = m_Ref_Discount_Level_ID
        m_OrgTax_Exempt_YN = m_Tax_Exempt_YN
        m_OrgTax_Exempt_TX = m_Tax_Exempt_TX
        m_OrgLinkTo_Vendor_ID = m_LinkTo_Vendor_ID
        m_OrgPrintReceipt_YN = m_PrintReceipt_YN
        m_OrgWeb_Link_ID = m_Web_Link_ID
        m_OrgCard_No_Tx = m_Card_No_Tx
        m_OrgCard_Key_TX = m_Card_Key_TX
        m_OrgCard_Token_TX = m_Card_Token_TX
        m_OrgCard_Exp_TX = m_Card_Exp_TX
        m_OrgSalesPerson_User_ID = m_SalesPerson_User_ID
        m_OrgAllow_BackOrders_YN = m_Allow_BackOrders_YN
        m_OrgRef_Ship_CD = m_Ref_Ship_CD
        m_OrgRef_Customer_CD = m_Ref_Customer_CD
        m_OrgRef_Customer_Name_TX = m_Ref_Customer_Name_TX
        m_OrgTT_Employee_ID = m_TT_Employee_ID
        m_OrgStoreLiveCloud_Cust_ID = m_StoreLiveCloud_Cust_ID
        m_OrglblCustomText29 = m_lblCustomText29
        m_OrgJira_Account_ID = m_Jira_Account_ID
        m_OrgDisplay_Note_YN = m_Display_Note_YN
        m_OrgAdmin_Store_ID = m_Admin_Store_ID
        m_OrgCustsGroup = m_CustsGroup
        m_OrgLicense_Expiration_DT = m_License_Expiration_DT

        ' The base class runs last, after the snapshot is complete.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Restores the BeginEdit snapshot straight into the backing fields, so reverted values raise
    ''' no change notification and bypass the setter rules. Child collections are not reverted here.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without an edit in progress there is no snapshot to restore, and the fields are left as
        ' they are.
        If m_Editing Then
            ' Example: BeginEdit with Cust_ID 7, then Cust_ID = 9 notifies. CancelEdit sets the
            ' field back to 7 with no notification, so the only announced change is the one to 9.
            m_Cust_ID = m_OldCust_ID
            m_First_Name_TX = m_OldFirst_Name_TX
            m_MI_TX = m_OldMI_TX
            m_Last_Name_TX = m_OldLast_Name_TX
            ' The company and first names are restored without Validate running, and m_ErrorList
            ' is not touched. Name errors recorded during the edit stay in place even when the
            ' restored names would pass the rule.
            m_Company_Name_TX = m_OldCompany_Name_TX
            m_SalesTax_FEIN_TX = m_OldSalesTax_FEIN_TX
            m_DOB_DT = m_OldDOB_DT
            m_DL_TX = m_OldDL_TX
            m_Accept_Checks_YN = m_OldAccept_Checks_YN
            m_Notes_TX = m_OldNotes_TX
            m_Last_Sale_DT = m_OldLast_Sale_DT
            m_Balance_NR = m_OldBalance_NR
            m_Credit_Limit_NR = m_OldCredit_Limit_NR
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Activ_YN = m_OldActiv_YN
            m_StoreLiveCloud_LastLocalUpdate_DT = m_OldStoreLiveCloud_LastLocalUpdate_DT
            m_Email_TX = m_OldEmail_TX
            m_Web_TX = m_OldWeb_TX
            m_CreateName = m_OldCreateName
            m_ModName = m_OldModName
            m_Address_TX = m_OldAddress_TX
            m_City_TX = m_OldCity_TX
            m_State_TX = m_OldState_TX
            m_Zip_TX = m_OldZip_TX
            m_Country_TX = m_OldCountry_TX
            m_Ref_Address_CD = m_OldRef_Address_CD
            m_Home_Phone = m_OldHome_Phone
            m_Home_Extension_TX = m_OldHome_Extension_TX
            m_Cell_Phone = m_OldCell_Phone
            m_Cell_Extension_TX = m_OldCell_Extension_TX
            m_Fax_Phone = m_OldFax_Phone
            m_Fax_Extension_TX = m_OldFax_Extension_TX
            m_Default_Phone = m_OldDefault_Phone
            m_Default_Terms_Name_TX = m_OldDefault_Terms_Name_TX
            m_Ref_Ship_Name_TX = m_OldRef_Ship_Name_TX
            m_SalesPerson_User_Name_TX = m_OldSalesPerson_User_Name_TX
            m_Primary_Customer_Card_TX = m_OldPrimary_Customer_Card_TX
            m_Ref_Discount_Level_Name = m_OldRef_Discount_Level_Name
            m_FullName = m_OldFullName
            m_Accounting_Link_ID = m_OldAccounting_Link_ID
            m_Last_Sync_DT = m_OldLast_Sync_DT
            m_Default_Terms_ID = m_OldDefault_Terms_ID
            m_Address_ID = m_OldAddress_ID
            m_Ref_Discount_Level_ID = m_OldRef_Discount_Level_ID
            m_Tax_Exempt_YN = m_OldTax_Exempt_YN
            m_Tax_Exempt_TX = m_OldTax_Exempt_TX
            m_LinkTo_Vendor_ID = m_OldLinkTo_Vendor_ID
            m_PrintReceipt_YN = m_OldPrintReceipt_YN
            m_Web_Link_ID = m_OldWeb_Link_ID
            m_Card_No_Tx = m_OldCard_No_Tx
            m_Card_Key_TX = m_OldCard_Key_TX
            m_Card_Token_TX = m_OldCard_Token_TX
            m_Card_Exp_TX = m_OldCard_Exp_TX
            m_SalesPerson_User_ID = m_OldSalesPerson_User_ID
            m_Allow_BackOrders_YN = m_OldAllow_BackOrders_YN
            m_Ref_Ship_CD = m_OldRef_Ship_CD
            m_Ref_Customer_CD = m_OldRef_Customer_CD
            m_Ref_Customer_Name_TX = m_OldRef_Customer_Name_TX
            m_TT_Employee_ID = m_OldTT_Employee_ID
            m_StoreLiveCloud_Cust_ID = m_OldStoreLiveCloud_Cust_ID
            m_lblCustomText29 = m_OldlblCustomText29
            m_Jira_Account_ID = m_OldJira_Account_ID
            m_Display_Note_YN = m_OldDisplay_Note_YN
            m_Admin_Store_ID = m_OldAdmin_Store_ID
            m_CustsGroup = m_OldCustsGroup
            m_License_Expiration_DT = m_OldLicense_Expiration_DT

        End If
        ' A new object is removed from its parent list even when no edit was in progress. Not
        ' applies to the whole Is test: Not (m_ParentList Is Nothing).
        If Me.m_NewObject And Not m_ParentList Is Nothing Then m_ParentList.Remove(Me)
        ' Ends the edit, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Takes the snapshot only on the first call. Nested BeginEdit calls keep it, so CancelEdit
    ''' always returns to the state at the first BeginEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' This class resets m_Editing only in CancelEdit, and its AcceptChanges override does not
        ' touch the flag. BeginEdit after an accept keeps the earlier snapshot unless m_Editing
        ' has been cleared.
        If Not m_Editing Then
            ' Raw fields are copied, so an empty value keeps its exact form, Nothing or "", for
            ' restoring.
            m_OldCust_ID = m_Cust_ID
            ' The copy reads fields, not getters. No notification fires, and the setter rules play
            ' no part in what is saved.
            m_OldFirst_Name_TX = m_First_Name_TX
            m_OldMI_TX = m_MI_TX
            m_OldLast_Name_TX = m_Last_Name_TX
            m_OldCompany_Name_TX = m_Company_Name_TX
            m_OldSalesTax_FEIN_TX = m_SalesTax_FEIN_TX
            m_OldDOB_DT = m_DOB_DT
            m_OldDL_TX = m_DL_TX
            m_OldAccept_Checks_YN = m_Accept_Checks_YN
            m_OldNotes_TX = m_Notes_TX
            m_OldLast_Sale_DT = m_Last_Sale_DT
            m_OldBalance_NR = m_Balance_NR
            m_OldCredit_Limit_NR = m_Credit_Limit_NR
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
            m_OldEmail_TX = m_Email_TX
            m_OldWeb_TX = m_Web_TX
            m_OldCreateName = m_CreateName
            m_OldModName = m_ModName
            m_OldAddress_TX = m_Address_TX
            m_OldCity_TX = m_City_TX
            m_OldState_TX = m_State_TX
            m_OldZip_TX = m_Zip_TX
            m_OldCountry_TX = m_Country_TX
            m_OldRef_Address_CD = m_Ref_Address_CD
            m_OldHome_Phone = m_Home_Phone
            m_OldHome_Extension_TX = m_Home_Extension_TX
            m_OldCell_Phone = m_Cell_Phone
            m_OldCell_Extension_TX = m_Cell_Extension_TX
            m_OldFax_Phone = m_Fax_Phone
            m_OldFax_Extension_TX = m_Fax_Extension_TX
            m_OldDefault_Phone = m_Default_Phone
            m_OldDefault_Terms_Name_TX = m_Default_Terms_Name_TX
            m_OldRef_Ship_Name_TX = m_Ref_Ship_Name_TX
            m_OldSalesPerson_User_Name_TX = m_SalesPerson_User_Name_TX
            m_OldPrimary_Customer_Card_TX = m_Primary_Customer_Card_TX
            m_OldRef_Discount_Level_Name = m_Ref_Discount_Level_Name
            m_OldFullName = m_FullName
            m_OldAccounting_Link_ID = m_Accounting_Link_ID
            m_OldLast_Sync_DT = m_Last_Sync_DT
            m_OldDefault_Terms_ID = m_Default_Terms_ID
            m_OldAddress_ID = m_Address_ID
            m_OldRef_Discount_Level_ID = m_Ref_Discount_Level_ID
            m_OldTax_Exempt_YN = m_Tax_Exempt_YN
            m_OldTax_Exempt_TX = m_Tax_Exempt_TX
            m_OldLinkTo_Vendor_ID = m_LinkTo_Vendor_ID
            m_OldPrintReceipt_YN = m_PrintReceipt_YN
            m_OldWeb_Link_ID = m_Web_Link_ID
            m_OldCard_No_Tx = m_Card_No_Tx
            m_OldCard_Key_TX = m_Card_Key_TX
            m_OldCard_Token_TX = m_Card_Token_TX
            m_OldCard_Exp_TX = m_Card_Exp_TX
            m_OldSalesPerson_User_ID = m_SalesPerson_User_ID
            m_OldAllow_BackOrders_YN = m_Allow_BackOrders_YN
            m_OldRef_Ship_CD = m_Ref_Ship_CD
            m_OldRef_Customer_CD = m_Ref_Customer_CD
            m_OldRef_Customer_Name_TX = m_Ref_Customer_Name_TX
            m_OldTT_Employee_ID = m_TT_Employee_ID
            m_OldStoreLiveCloud_Cust_ID = m_StoreLiveCloud_Cust_ID
            m_OldlblCustomText29 = m_lblCustomText29
            m_OldJira_Account_ID = m_Jira_Account_ID
            m_OldDisplay_Note_YN = m_Display_Note_YN
            m_OldAdmin_Store_ID = m_Admin_Store_ID
            m_OldCustsGroup = m_CustsGroup
            m_OldLicense_Expiration_DT = m_License_Expiration_DT
        End If
        ' Marks the edit as open even when the snapshot was already taken.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Plain property without change notification.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            ' Neither constructor assigns a value. A customer built with New() also carries
            ' Guid.Empty until a load, a clone or a caller sets one.
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            ' Apart from being copied to and from dtos and replaced in clones, this value is not
            ' compared or looked up anywhere in this class.
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Every nullable setter in this class follows the same rule as this one. A value appearing, a
    ''' value clearing, or a different value stores and notifies; an equal value is dropped without
    ''' notification. Cust_ID is also what PkId returns.
    ''' </summary>
    Public Property Cust_ID As Nullable(Of Decimal)
        Get
            ' Returns Nothing for an empty field; otherwise the value is wrapped again, so the
            ' getter always yields exactly what is stored.
            If Not m_Cust_ID.HasValue Then Return Nothing
            Return m_Cust_ID.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Example: the field is empty and 12 is assigned, so it is stored and notified.
            ' Assigning 12 again does nothing. Assigning Nothing clears the field and notifies.
            If value.HasValue And Not m_Cust_ID.HasValue Then
                m_Cust_ID = value
                ' The string passed is the property's own name, and the same convention holds in
                ' every setter. Renaming a property means changing its string too.
                NotifyPropertyChanged("Cust_ID")
                Return
            End If
            If Not value.HasValue And m_Cust_ID.HasValue Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
                Return
            End If
            ' Nullable Equals compares the underlying values. For Decimal, 5.0 and 5.00 are equal,
            ' so assigning 5.00 over 5.0 is ignored and the stored value keeps its one decimal
            ' place.
            If value.HasValue AndAlso m_Cust_ID.HasValue AndAlso Not value.Equals(m_Cust_ID) Then
                ' Reached only when both sides hold values. Example: with 12 stored, assigning 13
                ' stores 13 and notifies once, and assigning 12.0 over 12 does nothing.
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Every string setter in this class follows the same three-case rule. Empty to text, text to
    ''' empty, or text to different text stores the value and raises NotifyPropertyChanged; any
    ''' other assignment is ignored. Nothing and "" both count as empty. Assigning "" to a field
    ''' holding Nothing, or Nothing to a field holding "", neither stores nor notifies, so the field
    ''' keeps whichever empty form it already had.
    ''' </summary>
    Public Property First_Name_TX As String
        Get
            ' The getter returns the raw field. A caller may see "" from the long constructor or a
            ' dto, and Nothing on a fresh New(), so code reading it should treat both as empty.
            Return m_First_Name_TX
        End Get
        Set(ByVal value As String)
            ' Case one: the field is empty and the new value has text. Whitespace such as " "
            ' counts as text here, so it is stored and notified.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_First_Name_TX) Then
                ' The incoming reference is stored as is. No string setter in this class trims, so
                ' " Ann " keeps its spaces.
                m_First_Name_TX = value
                NotifyPropertyChanged("First_Name_TX")
                Return
            End If
            ' Case two: the field has text and the new value is Nothing or "". The field then
            ' takes that exact empty form.
            If Not String.IsNullOrEmpty(m_First_Name_TX) And String.IsNullOrEmpty(value) Then
                m_First_Name_TX = value
                NotifyPropertyChanged("First_Name_TX")
                Return
            End If
            ' Case three: both hold text. String.Equals is ordinal and case-sensitive, so "y"
            ' replacing "Y" counts as a change and notifies.
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_First_Name_TX) AndAlso Not value.Equals(m_First_Name_TX) Then
                m_First_Name_TX = value
                NotifyPropertyChanged("First_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three cases as First_Name_TX, with no length limit. A full middle name is stored just
    ''' like a single initial.
    ''' </summary>
    Public Property MI_TX As String
        Get
            Return m_MI_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_MI_TX) Then
                m_MI_TX = value
                NotifyPropertyChanged("MI_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_MI_TX) And String.IsNullOrEmpty(value) Then
                m_MI_TX = value
                NotifyPropertyChanged("MI_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_MI_TX) AndAlso Not value.Equals(m_MI_TX) Then
                m_MI_TX = value
                NotifyPropertyChanged("MI_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Validate does not read this name. A customer with only a last name still fails the name
    ''' rule, because only Company_Name_TX and First_Name_TX are tested.
    ''' </summary>
    Public Property Last_Name_TX As String
        Get
            Return m_Last_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Last_Name_TX) Then
                m_Last_Name_TX = value
                NotifyPropertyChanged("Last_Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Last_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Last_Name_TX = value
                NotifyPropertyChanged("Last_Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Last_Name_TX) AndAlso Not value.Equals(m_Last_Name_TX) Then
                m_Last_Name_TX = value
                NotifyPropertyChanged("Last_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Company_Name_TX and First_Name_TX feed the name rule in Validate, and at least one of them
    ''' must hold text.
    ''' </summary>
    Public Property Company_Name_TX As String
        Get
            Return m_Company_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Company_Name_TX) Then
                m_Company_Name_TX = value
                ' Validate tests for this same literal. The notification string and the Validate
                ' check must therefore change together.
                NotifyPropertyChanged("Company_Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Company_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Company_Name_TX = value
                NotifyPropertyChanged("Company_Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Company_Name_TX) AndAlso Not value.Equals(m_Company_Name_TX) Then
                m_Company_Name_TX = value
                NotifyPropertyChanged("Company_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Free text with no format check. Dashes, spaces and letters are all stored as given.
    ''' </summary>
    Public Property SalesTax_FEIN_TX As String
        Get
            Return m_SalesTax_FEIN_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SalesTax_FEIN_TX) Then
                m_SalesTax_FEIN_TX = value
                NotifyPropertyChanged("SalesTax_FEIN_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_SalesTax_FEIN_TX) And String.IsNullOrEmpty(value) Then
                m_SalesTax_FEIN_TX = value
                NotifyPropertyChanged("SalesTax_FEIN_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SalesTax_FEIN_TX) AndAlso Not value.Equals(m_SalesTax_FEIN_TX) Then
                m_SalesTax_FEIN_TX = value
                NotifyPropertyChanged("SalesTax_FEIN_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime equality compares ticks only, not Kind. Assigning a value with the same ticks but a
    ''' different Kind is therefore ignored, and the old Kind is kept.
    ''' </summary>
    Public Property DOB_DT As Nullable(Of DateTime)
        Get
            If Not m_DOB_DT.HasValue Then Return Nothing
            Return m_DOB_DT.Value
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' There is no range check. A future date, or DateTime.MinValue, is stored and notified
            ' like any other value.
            If value.HasValue And Not m_DOB_DT.HasValue Then
                m_DOB_DT = value
                NotifyPropertyChanged("DOB_DT")
                Return
            End If
            If Not value.HasValue And m_DOB_DT.HasValue Then
                m_DOB_DT = value
                NotifyPropertyChanged("DOB_DT")
                Return
            End If
            If value.HasValue AndAlso m_DOB_DT.HasValue AndAlso Not value.Equals(m_DOB_DT) Then
                m_DOB_DT = value
                NotifyPropertyChanged("DOB_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' GetDto and GetClone copy it like the other strings. No other member of this class reads it
    ''' or branches on it.
    ''' </summary>
    Public Property DL_TX As String
        Get
            Return m_DL_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_DL_TX) Then
                m_DL_TX = value
                NotifyPropertyChanged("DL_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_DL_TX) And String.IsNullOrEmpty(value) Then
                m_DL_TX = value
                NotifyPropertyChanged("DL_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_DL_TX) AndAlso Not value.Equals(m_DL_TX) Then
                m_DL_TX = value
                NotifyPropertyChanged("DL_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Y/N flags are stored as text, and the setter compares case-sensitively, so "y" and "Y" are
    ''' different values. LoadDefaults starts this one at "Y".
    ''' </summary>
    Public Property Accept_Checks_YN As String
        Get
            Return m_Accept_Checks_YN
        End Get
        Set(ByVal value As String)
            ' Any text is accepted, not only Y or N, so "Yes" is stored as given. No member of
            ' this class branches on this flag.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Accept_Checks_YN) Then
                m_Accept_Checks_YN = value
                NotifyPropertyChanged("Accept_Checks_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Accept_Checks_YN) And String.IsNullOrEmpty(value) Then
                m_Accept_Checks_YN = value
                NotifyPropertyChanged("Accept_Checks_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Accept_Checks_YN) AndAlso Not value.Equals(m_Accept_Checks_YN) Then
                m_Accept_Checks_YN = value
                NotifyPropertyChanged("Accept_Checks_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is a single text value, separate from the Notes collection. It travels as a scalar on
    ''' the dto, while note rows go through the dto's Notes array.
    ''' </summary>
    Public Property Notes_TX As String
        Get
            Return m_Notes_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Notes_TX) Then
                m_Notes_TX = value
                NotifyPropertyChanged("Notes_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Notes_TX) And String.IsNullOrEmpty(value) Then
                m_Notes_TX = value
                NotifyPropertyChanged("Notes_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Notes_TX) AndAlso Not value.Equals(m_Notes_TX) Then
                m_Notes_TX = value
                NotifyPropertyChanged("Notes_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No member of this class sets it on its own. It changes only through this setter,
    ''' LoadDataFromDto, the long constructor or CancelEdit.
    ''' </summary>
    Public Property Last_Sale_DT As Nullable(Of DateTime)
        Get
            If Not m_Last_Sale_DT.HasValue Then Return Nothing
            Return m_Last_Sale_DT.Value
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not m_Last_Sale_DT.HasValue Then
                m_Last_Sale_DT = value
                NotifyPropertyChanged("Last_Sale_DT")
                Return
            End If
            If Not value.HasValue And m_Last_Sale_DT.HasValue Then
                m_Last_Sale_DT = value
                NotifyPropertyChanged("Last_Sale_DT")
                Return
            End If
            If value.HasValue AndAlso m_Last_Sale_DT.HasValue AndAlso Not value.Equals(m_Last_Sale_DT) Then
                m_Last_Sale_DT = value
                NotifyPropertyChanged("Last_Sale_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Negative values are stored like any other value. Neither this setter nor any other member
    ''' compares the balance with Credit_Limit_NR.
    ''' </summary>
    Public Property Balance_NR As Nullable(Of Decimal)
        Get
            If Not m_Balance_NR.HasValue Then Return Nothing
            Return m_Balance_NR.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Balance_NR.HasValue Then
                m_Balance_NR = value
                NotifyPropertyChanged("Balance_NR")
                Return
            End If
            If Not value.HasValue And m_Balance_NR.HasValue Then
                m_Balance_NR = value
                NotifyPropertyChanged("Balance_NR")
                Return
            End If
            If value.HasValue AndAlso m_Balance_NR.HasValue AndAlso Not value.Equals(m_Balance_NR) Then
                m_Balance_NR = value
                NotifyPropertyChanged("Balance_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults fills this from the DataManager settings when a DataManager is present.
    ''' </summary>
    Public Property Credit_Limit_NR As Nullable(Of Decimal)
        Get
            If Not m_Credit_Limit_NR.HasValue Then Return Nothing
            Return m_Credit_Limit_NR.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' LoadDefaults applies the DataManager default through this setter. Applying it to a
            ' customer that already holds the same limit raises nothing.
            If value.HasValue And Not m_Credit_Limit_NR.HasValue Then
                m_Credit_Limit_NR = value
                NotifyPropertyChanged("Credit_Limit_NR")
                Return
            End If
            If Not value.HasValue And m_Credit_Limit_NR.HasValue Then
                m_Credit_Limit_NR = value
                NotifyPropertyChanged("Credit_Limit_NR")
                Return
            End If
            If value.HasValue AndAlso m_Credit_Limit_NR.HasValue AndAlso Not value.Equals(m_Credit_Limit_NR) Then
                m_Credit_Limit_NR = value
                NotifyPropertyChanged("Credit_Limit_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' These fields are not stamped automatically. No member of this class writes a user or a time
    ''' into Creat_BY, Creat_DT, Mod_BY or Mod_DT.
    ''' </summary>
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Creat_DT As Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then Return Nothing
            Return m_Creat_DT.Value
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
                Return
            End If
            If Not value.HasValue And m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
                Return
            End If
            If value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then Return Nothing
            Return m_Mod_DT.Value
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' DateTime values with different ticks differ. A Mod_DT one tick later than the stored
            ' one is stored and notified, while a copy with the same ticks is dropped.
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
                Return
            End If
            If Not value.HasValue And m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
                Return
            End If
            If value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults starts this at "Y".
    ''' </summary>
    Public Property Activ_YN As String
        Get
            ' No member of this class branches on this flag. An inactive customer loads, edits,
            ' clones and builds a dto the same way as an active one.
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing here updates this timestamp when other fields change. It holds whatever was last
    ''' assigned or loaded.
    ''' </summary>
    Public Property StoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime)
        Get
            If Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then Return Nothing
            Return m_StoreLiveCloud_LastLocalUpdate_DT.Value
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
                m_StoreLiveCloud_LastLocalUpdate_DT = value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
                Return
            End If
            If Not value.HasValue And m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
                m_StoreLiveCloud_LastLocalUpdate_DT = value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
                Return
            End If
            If value.HasValue AndAlso m_StoreLiveCloud_LastLocalUpdate_DT.HasValue AndAlso Not value.Equals(m_StoreLiveCloud_LastLocalUpdate_DT) Then
                m_StoreLiveCloud_LastLocalUpdate_DT = value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' There is no format check. Any non-empty text is stored, and a value without an at sign is
    ''' kept just like one with it.
    ''' </summary>
    Public Property Email_TX As String
        Get
            Return m_Email_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Email_TX) Then
                m_Email_TX = value
                NotifyPropertyChanged("Email_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Email_TX) And String.IsNullOrEmpty(value) Then
                m_Email_TX = value
                NotifyPropertyChanged("Email_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Email_TX) AndAlso Not value.Equals(m_Email_TX) Then
                m_Email_TX = value
                NotifyPropertyChanged("Email_TX")
            End If
        End Set
    End Property

    Public Property Web_TX As String
        Get
            Return m_Web_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_TX) Then
                m_Web_TX = value
                NotifyPropertyChanged("Web_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Web_TX) And String.IsNullOrEmpty(value) Then
                m_Web_TX = value
                NotifyPropertyChanged("Web_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Web_TX) AndAlso Not value.Equals(m_Web_TX) Then
                m_Web_TX = value
                NotifyPropertyChanged("Web_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Separate from Creat_BY. Nothing copies one into the other, so the two can hold different
    ''' text.
    ''' </summary>
    Public Property CreateName As String
        Get
            Return m_CreateName
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CreateName) Then
                m_CreateName = value
                NotifyPropertyChanged("CreateName")
                Return
            End If
            If Not String.IsNullOrEmpty(m_CreateName) And String.IsNullOrEmpty(value) Then
                m_CreateName = value
                NotifyPropertyChanged("CreateName")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_CreateName) AndAlso Not value.Equals(m_CreateName) Then
                m_CreateName = value
                NotifyPropertyChanged("CreateName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of Mod_BY, in the same way that CreateName is independent of Creat_BY.
    ''' </summary>
    Public Property ModName As String
        Get
            Return m_ModName
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ModName) Then
                m_ModName = value
                NotifyPropertyChanged("ModName")
                Return
            End If
            If Not String.IsNullOrEmpty(m_ModName) And String.IsNullOrEmpty(value) Then
                m_ModName = value
                NotifyPropertyChanged("ModName")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ModName) AndAlso Not value.Equals(m_ModName) Then
                m_ModName = value
                NotifyPropertyChanged("ModName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' These flat address fields sit beside the Addresses collection. Nothing in this class copies
    ''' between them, so an edit to one does not appear in the other.
    ''' </summary>
    Public Property Address_TX As String
        Get
            Return m_Address_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Address_TX) Then
                m_Address_TX = value
                NotifyPropertyChanged("Address_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Address_TX) And String.IsNullOrEmpty(value) Then
                m_Address_TX = value
                NotifyPropertyChanged("Address_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Address_TX) AndAlso Not value.Equals(m_Address_TX) Then
                m_Address_TX = value
                NotifyPropertyChanged("Address_TX")
            End If
        End Set
    End Property

    Public Property City_TX As String
        Get
            Return m_City_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_City_TX) Then
                m_City_TX = value
                NotifyPropertyChanged("City_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_City_TX) And String.IsNullOrEmpty(value) Then
                m_City_TX = value
                NotifyPropertyChanged("City_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_City_TX) AndAlso Not value.Equals(m_City_TX) Then
                m_City_TX = value
                NotifyPropertyChanged("City_TX")
            End If
        End Set
    End Property

    Public Property State_TX As String
        Get
            Return m_State_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_State_TX) Then
                m_State_TX = value
                NotifyPropertyChanged("State_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_State_TX) And String.IsNullOrEmpty(value) Then
                m_State_TX = value
                NotifyPropertyChanged("State_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_State_TX) AndAlso Not value.Equals(m_State_TX) Then
                m_State_TX = value
                NotifyPropertyChanged("State_TX")
            End If
        End Set
    End Property

    Public Property Zip_TX As String
        Get
            Return m_Zip_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Zip_TX) Then
                m_Zip_TX = value
                NotifyPropertyChanged("Zip_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Zip_TX) And String.IsNullOrEmpty(value) Then
                m_Zip_TX = value
                NotifyPropertyChanged("Zip_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Zip_TX) AndAlso Not value.Equals(m_Zip_TX) Then
                m_Zip_TX = value
                NotifyPropertyChanged("Zip_TX")
            End If
        End Set
    End Property

    Public Property Country_TX As String
        Get
            Return m_Country_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Country_TX) Then
                m_Country_TX = value
                NotifyPropertyChanged("Country_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Country_TX) And String.IsNullOrEmpty(value) Then
                m_Country_TX = value
                NotifyPropertyChanged("Country_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Country_TX) AndAlso Not value.Equals(m_Country_TX) Then
                m_Country_TX = value
                NotifyPropertyChanged("Country_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as free text. This class neither looks the code up nor checks it against any list.
    ''' </summary>
    Public Property Ref_Address_CD As String
        Get
            Return m_Ref_Address_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Address_CD) Then
                m_Ref_Address_CD = value
                NotifyPropertyChanged("Ref_Address_CD")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Ref_Address_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Address_CD = value
                NotifyPropertyChanged("Ref_Address_CD")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Address_CD) AndAlso Not value.Equals(m_Ref_Address_CD) Then
                m_Ref_Address_CD = value
                NotifyPropertyChanged("Ref_Address_CD")
            End If
        End Set
    End Property

    Public Property Home_Phone As String
        Get
            Return m_Home_Phone
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Home_Phone) Then
                m_Home_Phone = value
                NotifyPropertyChanged("Home_Phone")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Home_Phone) And String.IsNullOrEmpty(value) Then
                m_Home_Phone = value
                NotifyPropertyChanged("Home_Phone")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Home_Phone) AndAlso Not value.Equals(m_Home_Phone) Then
                m_Home_Phone = value
                NotifyPropertyChanged("Home_Phone")
            End If
        End Set
    End Property

    Public Property Home_Extension_TX As String
        Get
            Return m_Home_Extension_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Home_Extension_TX) Then
                m_Home_Extension_TX = value
                NotifyPropertyChanged("Home_Extension_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Home_Extension_TX) And String.IsNullOrEmpty(value) Then
                m_Home_Extension_TX = value
                NotifyPropertyChanged("Home_Extension_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Home_Extension_TX) AndAlso Not value.Equals(m_Home_Extension_TX) Then
                m_Home_Extension_TX = value
                NotifyPropertyChanged("Home_Extension_TX")
            End If
        End Set
    End Property

    Public Property Cell_Phone As String
        Get
            Return m_Cell_Phone
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Cell_Phone) Then
                m_Cell_Phone = value
                NotifyPropertyChanged("Cell_Phone")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Cell_Phone) And String.IsNullOrEmpty(value) Then
                m_Cell_Phone = value
                NotifyPropertyChanged("Cell_Phone")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Cell_Phone) AndAlso Not value.Equals(m_Cell_Phone) Then
                m_Cell_Phone = value
                NotifyPropertyChanged("Cell_Phone")
            End If
        End Set
    End Property

    Public Property Cell_Extension_TX As String
        Get
            Return m_Cell_Extension_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Cell_Extension_TX) Then
                m_Cell_Extension_TX = value
                NotifyPropertyChanged("Cell_Extension_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Cell_Extension_TX) And String.IsNullOrEmpty(value) Then
                m_Cell_Extension_TX = value
                NotifyPropertyChanged("Cell_Extension_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Cell_Extension_TX) AndAlso Not value.Equals(m_Cell_Extension_TX) Then
                m_Cell_Extension_TX = value
                NotifyPropertyChanged("Cell_Extension_TX")
            End If
        End Set
    End Property

    Public Property Fax_Phone As String
        Get
            Return m_Fax_Phone
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Fax_Phone) Then
                m_Fax_Phone = value
                NotifyPropertyChanged("Fax_Phone")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Fax_Phone) And String.IsNullOrEmpty(value) Then
                m_Fax_Phone = value
                NotifyPropertyChanged("Fax_Phone")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Fax_Phone) AndAlso Not value.Equals(m_Fax_Phone) Then
                m_Fax_Phone = value
                NotifyPropertyChanged("Fax_Phone")
            End If
        End Set
    End Property

    Public Property Fax_Extension_TX As String
        Get
            Return m_Fax_Extension_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Fax_Extension_TX) Then
                m_Fax_Extension_TX = value
                NotifyPropertyChanged("Fax_Extension_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Fax_Extension_TX) And String.IsNullOrEmpty(value) Then
                m_Fax_Extension_TX = value
                NotifyPropertyChanged("Fax_Extension_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Fax_Extension_TX) AndAlso Not value.Equals(m_Fax_Extension_TX) Then
                m_Fax_Extension_TX = value
                NotifyPropertyChanged("Fax_Extension_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not derived from Home_Phone, Cell_Phone or Fax_Phone. It is set on its own and may match
    ''' none of them.
    ''' </summary>
    Public Property Default_Phone As String
        Get
            Return m_Default_Phone
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Default_Phone) Then
                m_Default_Phone = value
                NotifyPropertyChanged("Default_Phone")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Default_Phone) And String.IsNullOrEmpty(value) Then
                m_Default_Phone = value
                NotifyPropertyChanged("Default_Phone")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Default_Phone) AndAlso Not value.Equals(m_Default_Phone) Then
                m_Default_Phone = value
                NotifyPropertyChanged("Default_Phone")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Set independently of Default_Terms_ID; nothing in this class keeps the two in line.
    ''' </summary>
    Public Property Default_Terms_Name_TX As String
        Get
            Return m_Default_Terms_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Default_Terms_Name_TX) Then
                m_Default_Terms_Name_TX = value
                NotifyPropertyChanged("Default_Terms_Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Default_Terms_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Default_Terms_Name_TX = value
                NotifyPropertyChanged("Default_Terms_Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Default_Terms_Name_TX) AndAlso Not value.Equals(m_Default_Terms_Name_TX) Then
                m_Default_Terms_Name_TX = value
                NotifyPropertyChanged("Default_Terms_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The ship name and Ref_Ship_CD are separate fields. Setting one leaves the other unchanged.
    ''' </summary>
    Public Property Ref_Ship_Name_TX As String
        Get
            Return m_Ref_Ship_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Ship_Name_TX) Then
                m_Ref_Ship_Name_TX = value
                NotifyPropertyChanged("Ref_Ship_Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Ref_Ship_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Ref_Ship_Name_TX = value
                NotifyPropertyChanged("Ref_Ship_Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Ship_Name_TX) AndAlso Not value.Equals(m_Ref_Ship_Name_TX) Then
                m_Ref_Ship_Name_TX = value
                NotifyPropertyChanged("Ref_Ship_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of SalesPerson_User_ID. No lookup ties the name to the id here.
    ''' </summary>
    Public Property SalesPerson_User_Name_TX As String
        Get
            Return m_SalesPerson_User_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SalesPerson_User_Name_TX) Then
                m_SalesPerson_User_Name_TX = value
                NotifyPropertyChanged("SalesPerson_User_Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_SalesPerson_User_Name_TX) And String.IsNullOrEmpty(value) Then
                m_SalesPerson_User_Name_TX = value
                NotifyPropertyChanged("SalesPerson_User_Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SalesPerson_User_Name_TX) AndAlso Not value.Equals(m_SalesPerson_User_Name_TX) Then
                m_SalesPerson_User_Name_TX = value
                NotifyPropertyChanged("SalesPerson_User_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not derived from the Cards collection. It holds whatever text was assigned or loaded,
    ''' whether or not a matching card row exists.
    ''' </summary>
    Public Property Primary_Customer_Card_TX As String
        Get
            Return m_Primary_Customer_Card_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Primary_Customer_Card_TX) Then
                m_Primary_Customer_Card_TX = value
                NotifyPropertyChanged("Primary_Customer_Card_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Primary_Customer_Card_TX) And String.IsNullOrEmpty(value) Then
                m_Primary_Customer_Card_TX = value
                NotifyPropertyChanged("Primary_Customer_Card_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Primary_Customer_Card_TX) AndAlso Not value.Equals(m_Primary_Customer_Card_TX) Then
                m_Primary_Customer_Card_TX = value
                NotifyPropertyChanged("Primary_Customer_Card_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Paired with Ref_Discount_Level_ID by name only. This class never checks that the two agree.
    ''' </summary>
    Public Property Ref_Discount_Level_Name As String
        Get
            Return m_Ref_Discount_Level_Name
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Discount_Level_Name) Then
                m_Ref_Discount_Level_Name = value
                NotifyPropertyChanged("Ref_Discount_Level_Name")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Ref_Discount_Level_Name) And String.IsNullOrEmpty(value) Then
                m_Ref_Discount_Level_Name = value
                NotifyPropertyChanged("Ref_Discount_Level_Name")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Discount_Level_Name) AndAlso Not value.Equals(m_Ref_Discount_Level_Name) Then
                m_Ref_Discount_Level_Name = value
                NotifyPropertyChanged("Ref_Discount_Level_Name")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as given; nothing in this class derives it from the name parts.
    ''' </summary>
    Public Property FullName As String
        Get
            Return m_FullName
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_FullName) Then
                m_FullName = value
                NotifyPropertyChanged("FullName")
                Return
            End If
            If Not String.IsNullOrEmpty(m_FullName) And String.IsNullOrEmpty(value) Then
                m_FullName = value
                NotifyPropertyChanged("FullName")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_FullName) AndAlso Not value.Equals(m_FullName) Then
                m_FullName = value
                NotifyPropertyChanged("FullName")
            End If
        End Set
    End Property

    Public Property Accounting_Link_ID As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Accounting_Link_ID) Then
                m_Accounting_Link_ID = value
                NotifyPropertyChanged("Accounting_Link_ID")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Accounting_Link_ID) And String.IsNullOrEmpty(value) Then
                m_Accounting_Link_ID = value
                NotifyPropertyChanged("Accounting_Link_ID")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Link_ID) AndAlso Not value.Equals(m_Accounting_Link_ID) Then
                m_Accounting_Link_ID = value
                NotifyPropertyChanged("Accounting_Link_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Neither GetDto nor LoadDataFromDto stamps it. It changes only when a value for it is
    ''' assigned or loaded, like any other field.
    ''' </summary>
    Public Property Last_Sync_DT As Nullable(Of DateTime)
        Get
            If Not m_Last_Sync_DT.HasValue Then Return Nothing
            Return m_Last_Sync_DT.Value
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not m_Last_Sync_DT.HasValue Then
                m_Last_Sync_DT = value
                NotifyPropertyChanged("Last_Sync_DT")
                Return
            End If
            If Not value.HasValue And m_Last_Sync_DT.HasValue Then
                m_Last_Sync_DT = value
                NotifyPropertyChanged("Last_Sync_DT")
                Return
            End If
            If value.HasValue AndAlso m_Last_Sync_DT.HasValue AndAlso Not value.Equals(m_Last_Sync_DT) Then
                m_Last_Sync_DT = value
                NotifyPropertyChanged("Last_Sync_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults fills this from the first active default terms row it finds.
    ''' </summary>
    Public Property Default_Terms_ID As Nullable(Of Decimal)
        Get
            If Not m_Default_Terms_ID.HasValue Then Return Nothing
            Return m_Default_Terms_ID.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Default_Terms_ID.HasValue Then
                m_Default_Terms_ID = value
                NotifyPropertyChanged("Default_Terms_ID")
                Return
            End If
            If Not value.HasValue And m_Default_Terms_ID.HasValue Then
                m_Default_Terms_ID = value
                NotifyPropertyChanged("Default_Terms_ID")
                Return
            End If
            ' Reached when a different id replaces the current one. For example, LoadDefaults
            ' finding terms 4 on a customer that held 2 stores 4 and notifies.
            If value.HasValue AndAlso m_Default_Terms_ID.HasValue AndAlso Not value.Equals(m_Default_Terms_ID) Then
                m_Default_Terms_ID = value
                NotifyPropertyChanged("Default_Terms_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Separate from the Addresses collection. No member of this class checks that an address row
    ''' with this id exists.
    ''' </summary>
    Public Property Address_ID As Nullable(Of Decimal)
        Get
            If Not m_Address_ID.HasValue Then Return Nothing
            Return m_Address_ID.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Address_ID.HasValue Then
                m_Address_ID = value
                NotifyPropertyChanged("Address_ID")
                Return
            End If
            If Not value.HasValue And m_Address_ID.HasValue Then
                m_Address_ID = value
                NotifyPropertyChanged("Address_ID")
                Return
            End If
            If value.HasValue AndAlso m_Address_ID.HasValue AndAlso Not value.Equals(m_Address_ID) Then
                m_Address_ID = value
                NotifyPropertyChanged("Address_ID")
            End If
        End Set
    End Property

    Public Property Ref_Discount_Level_ID As Nullable(Of Decimal)
        Get
            If Not m_Ref_Discount_Level_ID.HasValue Then Return Nothing
            Return m_Ref_Discount_Level_ID.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Ref_Discount_Level_ID.HasValue Then
                m_Ref_Discount_Level_ID = value
                NotifyPropertyChanged("Ref_Discount_Level_ID")
                Return
            End If
            If Not value.HasValue And m_Ref_Discount_Level_ID.HasValue Then
                m_Ref_Discount_Level_ID = value
                NotifyPropertyChanged("Ref_Discount_Level_ID")
                Return
            End If
            If value.HasValue AndAlso m_Ref_Discount_Level_ID.HasValue AndAlso Not value.Equals(m_Ref_Discount_Level_ID) Then
                m_Ref_Discount_Level_ID = value
                NotifyPropertyChanged("Ref_Discount_Level_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults starts this at "N".
    ''' </summary>
    Public Property Tax_Exempt_YN As String
        Get
            Return m_Tax_Exempt_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_Exempt_YN) Then
                m_Tax_Exempt_YN = value
                NotifyPropertyChanged("Tax_Exempt_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Tax_Exempt_YN) And String.IsNullOrEmpty(value) Then
                m_Tax_Exempt_YN = value
                NotifyPropertyChanged("Tax_Exempt_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Tax_Exempt_YN) AndAlso Not value.Equals(m_Tax_Exempt_YN) Then
                m_Tax_Exempt_YN = value
                NotifyPropertyChanged("Tax_Exempt_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not cleared when Tax_Exempt_YN is set to "N". The two fields change independently.
    ''' </summary>
    Public Property Tax_Exempt_TX As String
        Get
            Return m_Tax_Exempt_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_Exempt_TX) Then
                m_Tax_Exempt_TX = value
                NotifyPropertyChanged("Tax_Exempt_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Tax_Exempt_TX) And String.IsNullOrEmpty(value) Then
                m_Tax_Exempt_TX = value
                NotifyPropertyChanged("Tax_Exempt_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Tax_Exempt_TX) AndAlso Not value.Equals(m_Tax_Exempt_TX) Then
                m_Tax_Exempt_TX = value
                NotifyPropertyChanged("Tax_Exempt_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Zero is a value, not an absence. Nothing means no link, while 0 is stored and notified like
    ''' any other id.
    ''' </summary>
    Public Property LinkTo_Vendor_ID As Nullable(Of Decimal)
        Get
            If Not m_LinkTo_Vendor_ID.HasValue Then Return Nothing
            Return m_LinkTo_Vendor_ID.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_LinkTo_Vendor_ID.HasValue Then
                m_LinkTo_Vendor_ID = value
                NotifyPropertyChanged("LinkTo_Vendor_ID")
                Return
            End If
            If Not value.HasValue And m_LinkTo_Vendor_ID.HasValue Then
                m_LinkTo_Vendor_ID = value
                NotifyPropertyChanged("LinkTo_Vendor_ID")
                Return
            End If
            If value.HasValue AndAlso m_LinkTo_Vendor_ID.HasValue AndAlso Not value.Equals(m_LinkTo_Vendor_ID) Then
                m_LinkTo_Vendor_ID = value
                NotifyPropertyChanged("LinkTo_Vendor_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults starts this at "Y".
    ''' </summary>
    Public Property PrintReceipt_YN As String
        Get
            Return m_PrintReceipt_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_PrintReceipt_YN) Then
                m_PrintReceipt_YN = value
                NotifyPropertyChanged("PrintReceipt_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(m_PrintReceipt_YN) And String.IsNullOrEmpty(value) Then
                m_PrintReceipt_YN = value
                NotifyPropertyChanged("PrintReceipt_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_PrintReceipt_YN) AndAlso Not value.Equals(m_PrintReceipt_YN) Then
                m_PrintReceipt_YN = value
                NotifyPropertyChanged("PrintReceipt_YN")
            End If
        End Set
    End Property

    Public Property Web_Link_ID As String
        Get
            Return m_Web_Link_ID
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_Link_ID) Then
                m_Web_Link_ID = value
                NotifyPropertyChanged("Web_Link_ID")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Web_Link_ID) And String.IsNullOrEmpty(value) Then
                m_Web_Link_ID = value
                NotifyPropertyChanged("Web_Link_ID")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Web_Link_ID) AndAlso Not value.Equals(m_Web_Link_ID) Then
                m_Web_Link_ID = value
                NotifyPropertyChanged("Web_Link_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Card_No_Tx, Card_Key_TX, Card_Token_TX and Card_Exp_TX follow the plain string rules. They
    ''' go out in every dto that GetDto builds, and GetClone copies them into the clone.
    ''' </summary>
    Public Property Card_No_Tx As String
        Get
            Return m_Card_No_Tx
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Card_No_Tx) Then
                m_Card_No_Tx = value
                NotifyPropertyChanged("Card_No_Tx")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Card_No_Tx) And String.IsNullOrEmpty(value) Then
                m_Card_No_Tx = value
                NotifyPropertyChanged("Card_No_Tx")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Card_No_Tx) AndAlso Not value.Equals(m_Card_No_Tx) Then
                m_Card_No_Tx = value
                NotifyPropertyChanged("Card_No_Tx")
            End If
        End Set
    End Property

    Public Property Card_Key_TX As String
        Get
            Return m_Card_Key_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Card_Key_TX) Then
                m_Card_Key_TX = value
                NotifyPropertyChanged("Card_Key_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Card_Key_TX) And String.IsNullOrEmpty(value) Then
                m_Card_Key_TX = value
                NotifyPropertyChanged("Card_Key_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Card_Key_TX) AndAlso Not value.Equals(m_Card_Key_TX) Then
                m_Card_Key_TX = value
                NotifyPropertyChanged("Card_Key_TX")
            End If
        End Set
    End Property

    Public Property Card_Token_TX As String
        Get
            Return m_Card_Token_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Card_Token_TX) Then
                m_Card_Token_TX = value
                NotifyPropertyChanged("Card_Token_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Card_Token_TX) And String.IsNullOrEmpty(value) Then
                m_Card_Token_TX = value
                NotifyPropertyChanged("Card_Token_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Card_Token_TX) AndAlso Not value.Equals(m_Card_Token_TX) Then
                m_Card_Token_TX = value
                NotifyPropertyChanged("Card_Token_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as text. No date parsing or expiry check takes place.
    ''' </summary>
    Public Property Card_Exp_TX As String
        Get
            Return m_Card_Exp_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Card_Exp_TX) Then
                m_Card_Exp_TX = value
                NotifyPropertyChanged("Card_Exp_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Card_Exp_TX) And String.IsNullOrEmpty(value) Then
                m_Card_Exp_TX = value
                NotifyPropertyChanged("Card_Exp_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Card_Exp_TX) AndAlso Not value.Equals(m_Card_Exp_TX) Then
                m_Card_Exp_TX = value
                NotifyPropertyChanged("Card_Exp_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of SalesPerson_User_Name_TX. Setting the id leaves the name unchanged.
    ''' </summary>
    Public Property SalesPerson_User_ID As Nullable(Of Decimal)
        Get
            If Not m_SalesPerson_User_ID.HasValue Then Return Nothing
            Return m_SalesPerson_User_ID.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_SalesPerson_User_ID.HasValue Then
                m_SalesPerson_User_ID = value
                NotifyPropertyChanged("SalesPerson_User_ID")
                Return
            End If
            If Not value.HasValue And m_SalesPerson_User_ID.HasValue Then
                m_SalesPerson_User_ID = value
                NotifyPropertyChanged("SalesPerson_User_ID")
                Return
            End If
            If value.HasValue AndAlso m_SalesPerson_User_ID.HasValue AndAlso Not value.Equals(m_SalesPerson_User_ID) Then
                m_SalesPerson_User_ID = value
                NotifyPropertyChanged("SalesPerson_User_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults starts this at "Y".
    ''' </summary>
    Public Property Allow_BackOrders_YN As String
        Get
            Return m_Allow_BackOrders_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Allow_BackOrders_YN) Then
                m_Allow_BackOrders_YN = value
                NotifyPropertyChanged("Allow_BackOrders_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Allow_BackOrders_YN) And String.IsNullOrEmpty(value) Then
                m_Allow_BackOrders_YN = value
                NotifyPropertyChanged("Allow_BackOrders_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Allow_BackOrders_YN) AndAlso Not value.Equals(m_Allow_BackOrders_YN) Then
                m_Allow_BackOrders_YN = value
                NotifyPropertyChanged("Allow_BackOrders_YN")
            End If
        End Set
    End Property

    Public Property Ref_Ship_CD As String
        Get
            Return m_Ref_Ship_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Ship_CD) Then
                m_Ref_Ship_CD = value
                NotifyPropertyChanged("Ref_Ship_CD")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Ref_Ship_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Ship_CD = value
                NotifyPropertyChanged("Ref_Ship_CD")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Ship_CD) AndAlso Not value.Equals(m_Ref_Ship_CD) Then
                m_Ref_Ship_CD = value
                NotifyPropertyChanged("Ref_Ship_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The code and Ref_Customer_Name_TX are stored separately. Nothing ties the name to this code.
    ''' </summary>
    Public Property Ref_Customer_CD As String
        Get
            Return m_Ref_Customer_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Customer_CD) Then
                m_Ref_Customer_CD = value
                NotifyPropertyChanged("Ref_Customer_CD")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Ref_Customer_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Customer_CD = value
                NotifyPropertyChanged("Ref_Customer_CD")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Customer_CD) AndAlso Not value.Equals(m_Ref_Customer_CD) Then
                m_Ref_Customer_CD = value
                NotifyPropertyChanged("Ref_Customer_CD")
            End If
        End Set
    End Property

    Public Property Ref_Customer_Name_TX As String
        Get
            Return m_Ref_Customer_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Customer_Name_TX) Then
                m_Ref_Customer_Name_TX = value
                NotifyPropertyChanged("Ref_Customer_Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Ref_Customer_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Ref_Customer_Name_TX = value
                NotifyPropertyChanged("Ref_Customer_Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Customer_Name_TX) AndAlso Not value.Equals(m_Ref_Customer_Name_TX) Then
                m_Ref_Customer_Name_TX = value
                NotifyPropertyChanged("Ref_Customer_Name_TX")
            End If
        End Set
    End Property

    Public Property TT_Employee_ID As Nullable(Of Decimal)
        Get
            If Not m_TT_Employee_ID.HasValue Then Return Nothing
            Return m_TT_Employee_ID.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_TT_Employee_ID.HasValue Then
                m_TT_Employee_ID = value
                NotifyPropertyChanged("TT_Employee_ID")
                Return
            End If
            If Not value.HasValue And m_TT_Employee_ID.HasValue Then
                m_TT_Employee_ID = value
                NotifyPropertyChanged("TT_Employee_ID")
                Return
            End If
            If value.HasValue AndAlso m_TT_Employee_ID.HasValue AndAlso Not value.Equals(m_TT_Employee_ID) Then
                m_TT_Employee_ID = value
                NotifyPropertyChanged("TT_Employee_ID")
            End If
        End Set
    End Property

    Public Property StoreLiveCloud_Cust_ID As Nullable(Of Decimal)
        Get
            If Not m_StoreLiveCloud_Cust_ID.HasValue Then Return Nothing
            Return m_StoreLiveCloud_Cust_ID.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_StoreLiveCloud_Cust_ID.HasValue Then
                m_StoreLiveCloud_Cust_ID = value
                NotifyPropertyChanged("StoreLiveCloud_Cust_ID")
                Return
            End If
            If Not value.HasValue And m_StoreLiveCloud_Cust_ID.HasValue Then
                m_StoreLiveCloud_Cust_ID = value
                NotifyPropertyChanged("StoreLiveCloud_Cust_ID")
                Return
            End If
            If value.HasValue AndAlso m_StoreLiveCloud_Cust_ID.HasValue AndAlso Not value.Equals(m_StoreLiveCloud_Cust_ID) Then
                m_StoreLiveCloud_Cust_ID = value
                NotifyPropertyChanged("StoreLiveCloud_Cust_ID")
            End If
        End Set
    End Property

    Public Property lblCustomText29 As String
        Get
            Return m_lblCustomText29
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_lblCustomText29) Then
                m_lblCustomText29 = value
                NotifyPropertyChanged("lblCustomText29")
                Return
            End If
            If Not String.IsNullOrEmpty(m_lblCustomText29) And String.IsNullOrEmpty(value) Then
                m_lblCustomText29 = value
                NotifyPropertyChanged("lblCustomText29")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_lblCustomText29) AndAlso Not value.Equals(m_lblCustomText29) Then
                m_lblCustomText29 = value
                NotifyPropertyChanged("lblCustomText29")
            End If
        End Set
    End Property

    Public Property Jira_Account_ID As String
        Get
            Return m_Jira_Account_ID
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Jira_Account_ID) Then
                m_Jira_Account_ID = value
                NotifyPropertyChanged("Jira_Account_ID")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Jira_Account_ID) And String.IsNullOrEmpty(value) Then
                m_Jira_Account_ID = value
                NotifyPropertyChanged("Jira_Account_ID")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Jira_Account_ID) AndAlso Not value.Equals(m_Jira_Account_ID) Then
                m_Jira_Account_ID = value
                NotifyPropertyChanged("Jira_Account_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults starts this at "N".
    ''' </summary>
    Public Property Display_Note_YN As String
        Get
            Return m_Display_Note_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Display_Note_YN) Then
                m_Display_Note_YN = value
                NotifyPropertyChanged("Display_Note_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Display_Note_YN) And String.IsNullOrEmpty(value) Then
                m_Display_Note_YN = value
                NotifyPropertyChanged("Display_Note_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Display_Note_YN) AndAlso Not value.Equals(m_Display_Note_YN) Then
                m_Display_Note_YN = value
                NotifyPropertyChanged("Display_Note_YN")
            End If
        End Set
    End Property

    Public Property Admin_Store_ID As Nullable(Of Decimal)
        Get
            If Not m_Admin_Store_ID.HasValue Then Return Nothing
            Return m_Admin_Store_ID.Value
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Admin_Store_ID.HasValue Then
                m_Admin_Store_ID = value
                NotifyPropertyChanged("Admin_Store_ID")
                Return
            End If
            If Not value.HasValue And m_Admin_Store_ID.HasValue Then
                m_Admin_Store_ID = value
                NotifyPropertyChanged("Admin_Store_ID")
                Return
            End If
            If value.HasValue AndAlso m_Admin_Store_ID.HasValue AndAlso Not value.Equals(m_Admin_Store_ID) Then
                m_Admin_Store_ID = value
                NotifyPropertyChanged("Admin_Store_ID")
            End If
        End Set
    End Property

    Public Property CustsGroup As String
        Get
            Return m_CustsGroup
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CustsGroup) Then
                m_CustsGroup = value
                NotifyPropertyChanged("CustsGroup")
                Return
            End If
            If Not String.IsNullOrEmpty(m_CustsGroup) And String.IsNullOrEmpty(value) Then
                m_CustsGroup = value
                NotifyPropertyChanged("CustsGroup")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_CustsGroup) AndAlso Not value.Equals(m_CustsGroup) Then
                m_CustsGroup = value
                NotifyPropertyChanged("CustsGroup")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing in this class compares this date with the current time or with any other date.
    ''' </summary>
    Public Property License_Expiration_DT As Nullable(Of DateTime)
        Get
            If Not m_License_Expiration_DT.HasValue Then Return Nothing
            Return m_License_Expiration_DT.Value
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not m_License_Expiration_DT.HasValue Then
                m_License_Expiration_DT = value
                NotifyPropertyChanged("License_Expiration_DT")
                Return
            End If
            If Not value.HasValue And m_License_Expiration_DT.HasValue Then
                m_License_Expiration_DT = value
                NotifyPropertyChanged("License_Expiration_DT")
                Return
            End If
            If value.HasValue AndAlso m_License_Expiration_DT.HasValue AndAlso Not value.Equals(m_License_Expiration_DT) Then
                m_License_Expiration_DT = value
                NotifyPropertyChanged("License_Expiration_DT")
            End If
        End Set
    End Property

#Region " Old Properties for Original Values "

    ''' <summary>
    ''' Values as of the last AcceptChanges. On an object that has never been accepted, for example
    ''' one built with the long constructor, they are all Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalCust_ID As Nullable(Of Decimal)
        Get
            ' Returns the raw Nullable, the same form the Cust_ID getter returns. Comparing the
            ' two shows whether the id changed since the last AcceptChanges.
            Return m_OrgCust_ID
        End Get
    End Property
    ''' <summary>
    ''' VB's = treats Nothing and "" as equal, while String.Equals does not. Comparing an Original*
    ''' string with its current value gives different answers depending on which one is used when
    ''' one side is Nothing and the other "".
    ''' </summary>
    Public ReadOnly Property OriginalFirst_Name_TX As String
        Get
            Return m_OrgFirst_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalMI_TX As String
        Get
            Return m_OrgMI_TX
        End Get
    End Property
    Public ReadOnly Property OriginalLast_Name_TX As String
        Get
            Return m_OrgLast_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCompany_Name_TX As String
        Get
            Return m_OrgCompany_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalSalesTax_FEIN_TX As String
        Get
            Return m_OrgSalesTax_FEIN_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDOB_DT As Nullable(Of DateTime)
        Get
            Return m_OrgDOB_DT
        End Get
    End Property
    Public ReadOnly Property OriginalDL_TX As String
        Get
            Return m_OrgDL_TX
        End Get
    End Property
    Public ReadOnly Property OriginalAccept_Checks_YN As String
        Get
            Return m_OrgAccept_Checks_YN
        End Get
    End Property
    Public ReadOnly Property OriginalNotes_TX As String
        Get
            Return m_OrgNotes_TX
        End Get
    End Property
    Public ReadOnly Property OriginalLast_Sale_DT As Nullable(Of DateTime)
        Get
            Return m_OrgLast_Sale_DT
        End Get
    End Property
    Public ReadOnly Property OriginalBalance_NR As Nullable(Of Decimal)
        Get
            Return m_OrgBalance_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCredit_Limit_NR As Nullable(Of Decimal)
        Get
            Return m_OrgCredit_Limit_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT As Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime)
        Get
            Return m_OrgStoreLiveCloud_LastLocalUpdate_DT
        End Get
    End Property
    Public ReadOnly Property OriginalEmail_TX As String
        Get
            Return m_OrgEmail_TX
        End Get
    End Property
    Public ReadOnly Property OriginalWeb_TX As String
        Get
            Return m_OrgWeb_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCreateName As String
        Get
            Return m_OrgCreateName
        End Get
    End Property
    Public ReadOnly Property OriginalModName As String
        Get
            Return m_OrgModName
        End Get
    End Property
    Public ReadOnly Property OriginalAddress_TX As String
        Get
            Return m_OrgAddress_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCity_TX As String
        Get
            Return m_OrgCity_TX
        End Get
    End Property
    Public ReadOnly Property OriginalState_TX As String
        Get
            Return m_OrgState_TX
        End Get
    End Property
    Public ReadOnly Property OriginalZip_TX As String
        Get
            Return m_OrgZip_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCountry_TX As String
        Get
            Return m_OrgCountry_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Address_CD As String
        Get
            Return m_OrgRef_Address_CD
        End Get
    End Property
    Public ReadOnly Property OriginalHome_Phone As String
        Get
            Return m_OrgHome_Phone
        End Get
    End Property
    Public ReadOnly Property OriginalHome_Extension_TX As String
        Get
            Return m_OrgHome_Extension_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCell_Phone As String
        Get
            Return m_OrgCell_Phone
        End Get
    End Property
    Public ReadOnly Property OriginalCell_Extension_TX As String
        Get
            Return m_OrgCell_Extension_TX
        End Get
    End Property
    Public ReadOnly Property OriginalFax_Phone As String
        Get
            Return m_OrgFax_Phone
        End Get
    End Property
    Public ReadOnly Property OriginalFax_Extension_TX As String
        Get
            Return m_OrgFax_Extension_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Phone As String
        Get
            Return m_OrgDefault_Phone
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Terms_Name_TX As String
        Get
            Return m_OrgDefault_Terms_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Ship_Name_TX As String
        Get
            Return m_OrgRef_Ship_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalSalesPerson_User_Name_TX As String
        Get
            Return m_OrgSalesPerson_User_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalPrimary_Customer_Card_TX As String
        Get
            Return m_OrgPrimary_Customer_Card_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Discount_Level_Name As String
        Get
            Return m_OrgRef_Discount_Level_Name
        End Get
    End Property
    Public ReadOnly Property OriginalFullName As String
        Get
            Return m_OrgFullName
        End Get
    End Property
    Public ReadOnly Property OriginalAccounting_Link_ID As String
        Get
            Return m_OrgAccounting_Link_ID
        End Get
    End Property
    Public ReadOnly Property OriginalLast_Sync_DT As Nullable(Of DateTime)
        Get
            Return m_OrgLast_Sync_DT
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Terms_ID As Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Terms_ID
        End Get
    End Property
    Public ReadOnly Property OriginalAddress_ID As Nullable(Of Decimal)
        Get
            Return m_OrgAddress_ID
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Discount_Level_ID As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Discount_Level_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTax_Exempt_YN As String
        Get
            Return m_OrgTax_Exempt_YN
        End Get
    End Property
    Public ReadOnly Property OriginalTax_Exempt_TX As String
        Get
            Return m_OrgTax_Exempt_TX
        End Get
    End Property
    Public ReadOnly Property OriginalLinkTo_Vendor_ID As Nullable(Of Decimal)
        Get
            Return m_OrgLinkTo_Vendor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalPrintReceipt_YN As String
        Get
            Return m_OrgPrintReceipt_YN
        End Get
    End Property
    Public ReadOnly Property OriginalWeb_Link_ID As String
        Get
            Return m_OrgWeb_Link_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCard_No_Tx As String
        Get
            Return m_OrgCard_No_Tx
        End Get
    End Property
    Public ReadOnly Property OriginalCard_Key_TX As String
        Get
            Return m_OrgCard_Key_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCard_Token_TX As String
        Get
            Return m_OrgCard_Token_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCard_Exp_TX As String
        Get
            Return m_OrgCard_Exp_TX
        End Get
    End Property
    Public ReadOnly Property OriginalSalesPerson_User_ID As Nullable(Of Decimal)
        Get
            Return m_OrgSalesPerson_User_ID
        End Get
    End Property
    Public ReadOnly Property OriginalAllow_BackOrders_YN As String
        Get
            Return m_OrgAllow_BackOrders_YN
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Ship_CD As String
        Get
            Return m_OrgRef_Ship_CD
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Customer_CD As String
        Get
            Return m_OrgRef_Customer_CD
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Customer_Name_TX As String
        Get
            Return m_OrgRef_Customer_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalTT_Employee_ID As Nullable(Of Decimal)
        Get
            Return m_OrgTT_Employee_ID
        End Get
    End Property
    Public ReadOnly Property OriginalStoreLiveCloud_Cust_ID As Nullable(Of Decimal)
        Get
            Return m_OrgStoreLiveCloud_Cust_ID
        End Get
    End Property
    Public ReadOnly Property OriginallblCustomText29 As String
        Get
            Return m_OrglblCustomText29
        End Get
    End Property
    Public ReadOnly Property OriginalJira_Account_ID As String
        Get
            Return m_OrgJira_Account_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDisplay_Note_YN As String
        Get
            Return m_OrgDisplay_Note_YN
        End Get
    End Property
    Public ReadOnly Property OriginalAdmin_Store_ID As Nullable(Of Decimal)
        Get
            Return m_OrgAdmin_Store_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCustsGroup As String
        Get
            Return m_OrgCustsGroup
        End Get
    End Property
    Public ReadOnly Property OriginalLicense_Expiration_DT As Nullable(Of DateTime)
        Get
            Return m_OrgLicense_Expiration_DT
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Returns Cust_ID boxed. A customer without an id yields Nothing, because boxing an empty
    ''' Nullable gives a null reference.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Each read boxes a new object. Two reads for a customer with id 12 give equal values
            ' but different references, so PkId values must be compared with Equals.
            Return Cust_ID

        End Get
    End Property
    ''' <summary>
    ''' Loads value from Dto
    ''' </summary>
    ''' <param name="dto"></param>
    Public Sub LoadDataFromDto(dto As dtoV_Customer)
        ' Loads and accepts in one step, so the loaded values become the originals.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Loads through the property setters, so the setter rules apply. Values equal to the current
    ''' ones are skipped, and a field holding "" keeps it when the dto carries Nothing (and the
    ''' reverse). dto must not be Nothing, because the first read from it would throw.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_Customer, Accept As Boolean)
        ' All field assignments sit between StartDataLoad and EndDataLoad. The accept step and the
        ' child merge run only after EndDataLoad.
        StartDataLoad()
        ' d is another name for dto, not a copy. Every read below comes from the caller's object,
        ' and the same object is kept in m_Dto.
        Dim d As dtoV_Customer = dto
        ' Kept so that LoadDataInChildDtos below reads its child arrays from this same dto.
        m_Dto = d

        ' Taking over the dto's identity means a later GetDto sends the same DtoGUID back.
        DtoGUID = d.DtoGUID

        ' The delete flag is loaded from the dto along with the fields.
        IsDeleted = d.IsDeleted
        ' The setters skip equal values. Loading the same dto twice raises property notifications
        ' only during the first load.
        Cust_ID = d.Cust_ID
        First_Name_TX = d.First_Name_TX
        MI_TX = d.MI_TX
        Last_Name_TX = d.Last_Name_TX
        Company_Name_TX = d.Company_Name_TX
        SalesTax_FEIN_TX = d.SalesTax_FEIN_TX
        DOB_DT = d.DOB_DT
        DL_TX = d.DL_TX
        Accept_Checks_YN = d.Accept_Checks_YN
        Notes_TX = d.Notes_TX
        Last_Sale_DT = d.Last_Sale_DT
        Balance_NR = d.Balance_NR
        Credit_Limit_NR = d.Credit_Limit_NR
        Creat_BY = d.Creat_BY
        Creat_DT = d.Creat_DT
        Mod_BY = d.Mod_BY
        Mod_DT = d.Mod_DT
        Activ_YN = d.Activ_YN
        StoreLiveCloud_LastLocalUpdate_DT = d.StoreLiveCloud_LastLocalUpdate_DT
        Email_TX = d.Email_TX
        Web_TX = d.Web_TX
        CreateName = d.CreateName
        ModName = d.ModName
        Address_TX = d.Address_TX
        City_TX = d.City_TX
        State_TX = d.State_TX
        Zip_TX = d.Zip_TX
        Country_TX = d.Country_TX
        Ref_Address_CD = d.Ref_Address_CD
        Home_Phone = d.Home_Phone
        Home_Extension_TX = d.Home_Extension_TX
        Cell_Phone = d.Cell_Phone
        Cell_Extension_TX = d.Cell_Extension_TX
        Fax_Phone = d.Fax_Phone
        Fax_Extension_TX = d.Fax_Extension_TX
        Default_Phone = d.Default_Phone
        Default_Terms_Name_TX = d.Default_Terms_Name_TX
        Ref_Ship_Name_TX = d.Ref_Ship_Name_TX
        SalesPerson_User_Name_TX = d.SalesPerson_User_Name_TX
        Primary_Customer_Card_TX = d.Primary_Customer_Card_TX
        Ref_Discount_Level_Name = d.Ref_Discount_Level_Name
        FullName = d.FullName
        Accounting_Link_ID = d.Accounting_Link_ID
        Last_Sync_DT = d.Last_Sync_DT
        ' The value from the dto replaces whatever LoadDefaults looked up. When the dto carries
        ' Nothing and the field holds an id, the id is cleared.
        Default_Terms_ID = d.Default_Terms_ID
        Address_ID = d.Address_ID
        Ref_Discount_Level_ID = d.Ref_Discount_Level_ID
        Tax_Exempt_YN = d.Tax_Exempt_YN
        Tax_Exempt_TX = d.Tax_Exempt_TX
        LinkTo_Vendor_ID = d.LinkTo_Vendor_ID
        PrintReceipt_YN = d.PrintReceipt_YN
        Web_Link_ID = d.Web_Link_ID
        Card_No_Tx = d.Card_No_Tx
        Card_Key_TX = d.Card_Key_TX
        Card_Token_TX = d.Card_Token_TX
        Card_Exp_TX = d.Card_Exp_TX
        SalesPerson_User_ID = d.SalesPerson_User_ID
        Allow_BackOrders_YN = d.Allow_BackOrders_YN
        Ref_Ship_CD = d.Ref_Ship_CD
        Ref_Customer_CD = d.Ref_Customer_CD
        Ref_Customer_Name_TX = d.Ref_Customer_Name_TX
        TT_Employee_ID = d.TT_Employee_ID
        StoreLiveCloud_Cust_ID = d.StoreLiveCloud_Cust_ID
        lblCustomText29 = d.lblCustomText29
        Jira_Account_ID = d.Jira_Account_ID
        Display_Note_YN = d.Display_Note_YN
        Admin_Store_ID = d.Admin_Store_ID
        CustsGroup = d.CustsGroup
        ' This is the last scalar field. The collection properties are not replaced; their
        ' contents change only through the child merge below.
        License_Expiration_DT = d.License_Expiration_DT

        EndDataLoad()
        ' With Accept True, the loaded values become the new originals. With Accept False, the
        ' m_Org values and the Original* properties keep whatever they held before this load.
        If Accept Then AcceptChanges()
        ' Children are merged after the accept step and whatever Accept is.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a fresh transfer object on every call and replaces m_Dto with it. A dto returned by
    ''' an earlier call is therefore no longer the one this object holds.
    ''' </summary>
    Public Function GetDto() As dtoV_Customer
        ' Replacing m_Dto here also drops the dto that LoadDataFromDto stored. A later
        ' LoadDataInChildDtos call reads this new object's arrays instead.
        m_Dto = New dtoV_Customer
        ' The same DtoGUID goes out on every call, so repeated dtos from one object share it.
        m_Dto.DtoGUID = DtoGUID
        ' IsDeleted is copied on its own, so a deleted record still carries the insert or change
        ' flag set below.
        m_Dto.IsDeleted = IsDeleted
        ' Only one of the two flags is set. An inserted record is sent as inserted even if it was
        ' edited afterwards, and a record in neither state sends neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the getters, which return the stored form. A field holding "" or
        ' Nothing goes out in that same form.
        m_Dto.Cust_ID = Cust_ID
        m_Dto.First_Name_TX = First_Name_TX
        m_Dto.MI_TX = MI_TX
        m_Dto.Last_Name_TX = Last_Name_TX
        m_Dto.Company_Name_TX = Company_Name_TX
        m_Dto.SalesTax_FEIN_TX = SalesTax_FEIN_TX
        m_Dto.DOB_DT = DOB_DT
        m_Dto.DL_TX = DL_TX
        m_Dto.Accept_Checks_YN = Accept_Checks_YN
        m_Dto.Notes_TX = Notes_TX
        m_Dto.Last_Sale_DT = Last_Sale_DT
        m_Dto.Balance_NR = Balance_NR
        m_Dto.Credit_Limit_NR = Credit_Limit_NR
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Activ_YN = Activ_YN
        m_Dto.StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT
        m_Dto.Email_TX = Email_TX
        m_Dto.Web_TX = Web_TX
        m_Dto.CreateName = CreateName
        m_Dto.ModName = ModName
        m_Dto.Address_TX = Address_TX
        m_Dto.City_TX = City_TX
        m_Dto.State_TX = State_TX
        m_Dto.Zip_TX = Zip_TX
        m_Dto.Country_TX = Country_TX
        m_Dto.Ref_Address_CD = Ref_Address_CD
        m_Dto.Home_Phone = Home_Phone
        m_Dto.Home_Extension_TX = Home_Extension_TX
        m_Dto.Cell_Phone = Cell_Phone
        m_Dto.Cell_Extension_TX = Cell_Extension_TX
        m_Dto.Fax_Phone = Fax_Phone
        m_Dto.Fax_Extension_TX = Fax_Extension_TX
        m_Dto.Default_Phone = Default_Phone
        m_Dto.Default_Terms_Name_TX = Default_Terms_Name_TX
        m_Dto.Ref_Ship_Name_TX = Ref_Ship_Name_TX
        m_Dto.SalesPerson_User_Name_TX = SalesPerson_User_Name_TX
        m_Dto.Primary_Customer_Card_TX = Primary_Customer_Card_TX
        m_Dto.Ref_Discount_Level_Name = Ref_Discount_Level_Name
        m_Dto.FullName = FullName
        m_Dto.Accounting_Link_ID = Accounting_Link_ID
        m_Dto.Last_Sync_DT = Last_Sync_DT
        m_Dto.Default_Terms_ID = Default_Terms_ID
        m_Dto.Address_ID = Address_ID
        m_Dto.Ref_Discount_Level_ID = Ref_Discount_Level_ID
        m_Dto.Tax_Exempt_YN = Tax_Exempt_YN
        m_Dto.Tax_Exempt_TX = Tax_Exempt_TX
        m_Dto.LinkTo_Vendor_ID = LinkTo_Vendor_ID
        m_Dto.PrintReceipt_YN = PrintReceipt_YN
        m_Dto.Web_Link_ID = Web_Link_ID
        m_Dto.Card_No_Tx = Card_No_Tx
        m_Dto.Card_Key_TX = Card_Key_TX
        m_Dto.Card_Token_TX = Card_Token_TX
        m_Dto.Card_Exp_TX = Card_Exp_TX
        m_Dto.SalesPerson_User_ID = SalesPerson_User_ID
        m_Dto.Allow_BackOrders_YN = Allow_BackOrders_YN
        m_Dto.Ref_Ship_CD = Ref_Ship_CD
        m_Dto.Ref_Customer_CD = Ref_Customer_CD
        m_Dto.Ref_Customer_Name_TX = Ref_Customer_Name_TX
        m_Dto.TT_Employee_ID = TT_Employee_ID
        m_Dto.StoreLiveCloud_Cust_ID = StoreLiveCloud_Cust_ID
        m_Dto.lblCustomText29 = lblCustomText29
        m_Dto.Jira_Account_ID = Jira_Account_ID
        m_Dto.Display_Note_YN = Display_Note_YN
        m_Dto.Admin_Store_ID = Admin_Store_ID
        m_Dto.CustsGroup = CustsGroup
        m_Dto.License_Expiration_DT = License_Expiration_DT

        ' Must follow the assignment of m_Dto above, because GetChildDtos writes the child arrays
        ' into m_Dto.
        GetChildDtos()
        ' Returned after GetChildDtos has filled all four child arrays. Every dto from this method
        ' carries non-Nothing child arrays, which may be empty.
        Return m_Dto

    End Function

    ''' <summary>
    ''' Copies the scalar fields into a new customer that has its own DtoGUID. Child collections,
    ''' EditSequence, IsDeleted, ParentList and the Original* values are not copied. Cust_ID is
    ''' copied, so the clone has the same PkId as its source.
    ''' </summary>
    Public Function GetClone() As V_Customer
        ' New() runs first, then the initializer assigns through the setters. Every non-empty
        ' value raises a notification on the clone. A source field holding "" arrives as Nothing,
        ' because the clone's field starts as Nothing and empty-to-empty is ignored.
        Return New V_Customer With {
            .DtoGUID = Guid.NewGuid,
            .Cust_ID = Cust_ID,
            .First_Name_TX = First_Name_TX,
            .MI_TX = MI_TX,
            .Last_Name_TX = Last_Name_TX,
            .Company_Name_TX = Company_Name_TX,
            .SalesTax_FEIN_TX = SalesTax_FEIN_TX,
            .DOB_DT = DOB_DT,
            .DL_TX = DL_TX,
            .Accept_Checks_YN = Accept_Checks_YN,
            .Notes_TX = Notes_TX,
            .Last_Sale_DT = Last_Sale_DT,
            .Balance_NR = Balance_NR,
            .Credit_Limit_NR = Credit_Limit_NR,
            .Creat_BY = Creat_BY,
            .Creat_DT = Creat_DT,
            .Mod_BY = Mod_BY,
            .Mod_DT = Mod_DT,
            .Activ_YN = Activ_YN,
            .StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT,
            .Email_TX = Email_TX,
            .Web_TX = Web_TX,
            .CreateName = CreateName,
            .ModName = ModName,
            .Address_TX = Address_TX,
            .City_TX = City_TX,
            .State_TX = State_TX,
            .Zip_TX = Zip_TX,
            .Country_TX = Country_TX,
            .Ref_Address_CD = Ref_Address_CD,
            .Home_Phone = Home_Phone,
            .Home_Extension_TX = Home_Extension_TX,
            .Cell_Phone = Cell_Phone,
            .Cell_Extension_TX = Cell_Extension_TX,
            .Fax_Phone = Fax_Phone,
            .Fax_Extension_TX = Fax_Extension_TX,
            .Default_Phone = Default_Phone,
            .Default_Terms_Name_TX = Default_Terms_Name_TX,
            .Ref_Ship_Name_TX = Ref_Ship_Name_TX,
            .SalesPerson_User_Name_TX = SalesPerson_User_Name_TX,
            .Primary_Customer_Card_TX = Primary_Customer_Card_TX,
            .Ref_Discount_Level_Name = Ref_Discount_Level_Name,
            .FullName = FullName,
            .Accounting_Link_ID = Accounting_Link_ID,
            .Last_Sync_DT = Last_Sync_DT,
            .Default_Terms_ID = Default_Terms_ID,
            .Address_ID = Address_ID,
            .Ref_Discount_Level_ID = Ref_Discount_Level_ID,
            .Tax_Exempt_YN = Tax_Exempt_YN,
            .Tax_Exempt_TX = Tax_Exempt_TX,
            .LinkTo_Vendor_ID = LinkTo_Vendor_ID,
            .PrintReceipt_YN = PrintReceipt_YN,
            .Web_Link_ID = Web_Link_ID,
            .Card_No_Tx = Card_No_Tx,
            .Card_Key_TX = Card_Key_TX,
            .Card_Token_TX = Card_Token_TX,
            .Card_Exp_TX = Card_Exp_TX,
            .SalesPerson_User_ID = SalesPerson_User_ID,
            .Allow_BackOrders_YN = Allow_BackOrders_YN,
            .Ref_Ship_CD = Ref_Ship_CD,
            .Ref_Customer_CD = Ref_Customer_CD,
            .Ref_Customer_Name_TX = Ref_Customer_Name_TX,
            .TT_Employee_ID = TT_Employee_ID,
            .StoreLiveCloud_Cust_ID = StoreLiveCloud_Cust_ID,
            .lblCustomText29 = lblCustomText29,
            .Jira_Account_ID = Jira_Account_ID,
            .Display_Note_YN = Display_Note_YN,
            .Admin_Store_ID = Admin_Store_ID,
            .CustsGroup = CustsGroup,
            .License_Expiration_DT = License_Expiration_DT}
    End Function

#End Region ' Public Methods and Props

#End Region

End Class
