Imports GalriVik
Imports PosCommon

Partial Public Class V_QBCustomer
    Inherits BaseBizDataObject

#Region " Constructors "
    ''' <summary>
    ''' LoadNew puts the address and card collections in ChildCollections. The field-by-field
    ''' constructor below calls it too.
    ''' </summary>
    Public Sub New()
        ' MyBase.New has to be the first statement of a Visual Basic constructor, so LoadNew
        ' always runs on an instance whose base part is already initialized. No field of this
        ' class is assigned here, so each current, Org and Old field keeps its language default:
        ' Nothing for strings and no value for the nullables.
        MyBase.New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fields are assigned directly, bypassing the setters, so no change notifications fire and
    ''' empty strings are kept as given. LoadNew is called. The Original* values stay empty
    ''' until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nCust_ID As Nullable(Of Decimal), _
                    ByVal nFirst_Name_TX As String, _
                    ByVal nMI_TX As String, _
                    ByVal nLast_Name_TX As String, _
                    ByVal nCompany_Name_TX As String, _
                    ByVal nSalesTax_FEIN_TX As String, _
                    ByVal nDOB_DT As Nullable(Of Date), _
                    ByVal nDL_TX As String, _
                    ByVal nAccept_Checks_YN As String, _
                    ByVal nNotes_TX As String, _
                    ByVal nLast_Sale_DT As Nullable(Of Date), _
                    ByVal nBalance_NR As Nullable(Of Decimal), _
                    ByVal nCredit_Limit_NR As Nullable(Of Decimal), _
                    ByVal nCreat_BY As String, _
                    ByVal nCreat_DT As Nullable(Of Date), _
                    ByVal nMod_BY As String, _
                    ByVal nMod_DT As Nullable(Of Date), _
                    ByVal nActiv_YN As String, _
                    ByVal nEmail_TX As String, _
                    ByVal nWeb_TX As String, _
                    ByVal nAddress_TX As String, _
                    ByVal nCity_TX As String, _
                    ByVal nState_TX As String, _
                    ByVal nZip_TX As String, _
                    ByVal nCountry_TX As String, _
                    ByVal nRef_Address_CD As String, _
                    ByVal nHome_Phone As String, _
                    ByVal nCell_Phone As String, _
                    ByVal nFax_Phone As String, _
                    ByVal nFullName As String, _
                    ByVal nAddress_ID As Nullable(Of Decimal), _
                    ByVal nShipAddress As String, _
                    ByVal nShipCity As String, _
                    ByVal nShipState As String, _
                    ByVal nShipZip As String, _
                    ByVal nShipCountry As String, _
                    ByVal nShipAddress_ID As Nullable(Of Decimal), _
                    ByVal nAccounting_Link_ID As String, _
                    ByVal nLast_Sync_DT As Nullable(Of Date), _
                    ByVal nDefault_Terms_ID As Nullable(Of Decimal), _
                    ByVal nWeb_Link_ID As String, _
                    ByVal nTerms_Accounting_Link_ID As String)
        ' LoadNew runs before the assignments below, so whatever it does to these fields, the
        ' arguments have the last word. Because the m_ fields are written directly, passing "" for
        ' nFirst_Name_TX stores "". Setting First_Name_TX to "" on a customer built with the
        ' parameterless constructor would take no setter branch and leave Nothing.
        MyBase.New()
        LoadNew()
        ' The key is written straight into the field, so PkId returns nCust_ID as soon as the
        ' constructor finishes. If nCust_ID has no value, the customer has no key and PkId returns
        ' Nothing.
        Me.m_Cust_ID = nCust_ID
        Me.m_First_Name_TX = nFirst_Name_TX
        Me.m_MI_TX = nMI_TX
        Me.m_Last_Name_TX = nLast_Name_TX
        Me.m_Company_Name_TX = nCompany_Name_TX
        Me.m_SalesTax_FEIN_TX = nSalesTax_FEIN_TX
        Me.m_DOB_DT = nDOB_DT
        Me.m_DL_TX = nDL_TX
        Me.m_Accept_Checks_YN = nAccept_Checks_YN
        Me.m_Notes_TX = nNotes_TX
        Me.m_Last_Sale_DT = nLast_Sale_DT
        ' Balance and credit limit are taken as given, with no range check. A negative balance, or
        ' a limit below the balance, is accepted.
        Me.m_Balance_NR = nBalance_NR
        Me.m_Credit_Limit_NR = nCredit_Limit_NR
        Me.m_Creat_BY = nCreat_BY
        Me.m_Creat_DT = nCreat_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Activ_YN = nActiv_YN
        Me.m_Email_TX = nEmail_TX
        Me.m_Web_TX = nWeb_TX
        ' The billing address parts go into flat fields. These assignments add nothing to any
        ' collection, so no address entry is created from these arguments.
        Me.m_Address_TX = nAddress_TX
        Me.m_City_TX = nCity_TX
        Me.m_State_TX = nState_TX
        Me.m_Zip_TX = nZip_TX
        Me.m_Country_TX = nCountry_TX
        Me.m_Ref_Address_CD = nRef_Address_CD
        Me.m_Home_Phone = nHome_Phone
        Me.m_Cell_Phone = nCell_Phone
        Me.m_Fax_Phone = nFax_Phone
        Me.m_FullName = nFullName
        ' Address_ID and ShipAddress_ID are stored as given. Nothing here checks that either one
        ' refers to an existing address.
        Me.m_Address_ID = nAddress_ID
        Me.m_ShipAddress = nShipAddress
        Me.m_ShipCity = nShipCity
        Me.m_ShipState = nShipState
        Me.m_ShipZip = nShipZip
        Me.m_ShipCountry = nShipCountry
        Me.m_ShipAddress_ID = nShipAddress_ID
        Me.m_Accounting_Link_ID = nAccounting_Link_ID
        Me.m_Last_Sync_DT = nLast_Sync_DT
        Me.m_Default_Terms_ID = nDefault_Terms_ID
        Me.m_Web_Link_ID = nWeb_Link_ID
        ' The constructor does not set DtoGUID, m_Dto, ParentList or any Old or Org field. A
        ' customer built this way has no dto until GetDto or LoadDataFromDto assigns m_Dto.
        Me.m_Terms_Accounting_Link_ID = nTerms_Accounting_Link_ID
    End Sub

#End Region

    ''' <summary>
    ''' CancelEdit uses this to drop a new customer from its list. When it is Nothing, no removal
    ''' happens.
    ''' </summary>
    Friend m_ParentList As V_QBCustomerCollection
    ''' <summary>
    ''' The setter only stores the reference. It neither adds this customer to the collection nor
    ''' raises a notification, so whoever puts a new customer into a list must also set this for
    ''' CancelEdit to remove it.
    ''' </summary>
    Public Property ParentList() As V_QBCustomerCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_QBCustomerCollection)
            m_ParentList = value
        End Set
    End Property

#Region " DataStore "
    ''' <summary>
    ''' Carries the dto identity across round trips: LoadDataFromDto copies it in, GetDto copies it
    ''' out, and GetClone assigns a fresh one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last dto loaded or built. GetChildDtos and LoadDataInChildDtos work on this
    ''' instance, so it must be set before either runs.
    ''' </summary>
    Private m_Dto As dtoV_QBCustomer
    ''' <summary>
    ''' Current values. Each field also has an Org copy, the baseline set by AcceptChanges, and an
    ''' Old copy, the snapshot taken by BeginEdit. A new field needs all three, plus entries in
    ''' AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone.
    ''' </summary>
    Private m_Cust_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' String fields start as Nothing. The setters treat Nothing and "" as one empty state, so the
    ''' empty form a field holds depends on how it was last written. The field-by-field constructor
    ''' and CancelEdit write fields directly; the setters write only when emptiness or text actually
    ''' changes.
    ''' </summary>
    Private m_First_Name_TX, m_MI_TX, m_Last_Name_TX As String
    Private m_Company_Name_TX, m_SalesTax_FEIN_TX As String
    ''' <summary>
    ''' Date fields hold the full DateTime, including time of day and Kind. Nothing here strips the
    ''' time, so a DOB_DT carrying a time keeps it through the setters, GetDto and GetClone.
    ''' </summary>
    Private m_DOB_DT As Nullable(Of Date)
    Private m_DL_TX, m_Accept_Checks_YN, m_Notes_TX As String
    Private m_Last_Sale_DT As Nullable(Of Date)
    ''' <summary>
    ''' Decimal values keep the scale they were first stored with. The setters compare 5 and 5.00 as
    ''' equal, so if 5 is stored first, assigning 5.00 later leaves 5 in place.
    ''' </summary>
    Private m_Balance_NR, m_Credit_Limit_NR As Nullable(Of Decimal)
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Activ_YN, m_Email_TX, m_Web_TX, m_Address_TX, m_City_TX, m_State_TX, m_Zip_TX, m_Country_TX, m_Ref_Address_CD, m_Home_Phone, m_Cell_Phone, m_Fax_Phone, m_FullName As String
    Private m_Address_ID As Nullable(Of Decimal)
    Private m_ShipAddress, m_ShipCity, m_ShipState, m_ShipZip, m_ShipCountry As String
    Private m_ShipAddress_ID As Nullable(Of Decimal)
    Private m_Accounting_Link_ID As String
    Private m_Last_Sync_DT As Nullable(Of Date)
    Private m_Default_Terms_ID As Nullable(Of Decimal)
    Private m_Web_Link_ID, m_Terms_Accounting_Link_ID As String
#End Region

#Region " Shadow DataStore "
    ' Shadowing Duplicates the current values as the "Original" Values.
    Private m_OrgCust_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Each Org field has the same type as its current field. In this class they are written only
    ''' by AcceptChanges and read only by the Original* properties, so no setter, BeginEdit,
    ''' CancelEdit or dto load moves them directly.
    ''' </summary>
    Private m_OrgFirst_Name_TX, m_OrgMI_TX, m_OrgLast_Name_TX As String
    Private m_OrgCompany_Name_TX, m_OrgSalesTax_FEIN_TX As String
    Private m_OrgDOB_DT As Nullable(Of Date)
    Private m_OrgDL_TX, m_OrgAccept_Checks_YN, m_OrgNotes_TX As String
    Private m_OrgLast_Sale_DT As Nullable(Of Date)
    Private m_OrgBalance_NR, m_OrgCredit_Limit_NR As Nullable(Of Decimal)
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgActiv_YN, m_OrgEmail_TX, m_OrgWeb_TX, m_OrgAddress_TX, m_OrgCity_TX, m_OrgState_TX, m_OrgZip_TX, m_OrgCountry_TX, m_OrgRef_Address_CD, m_OrgHome_Phone, m_OrgCell_Phone, m_OrgFax_Phone, m_OrgFullName As String
    Private m_OrgAddress_ID As Nullable(Of Decimal)
    Private m_OrgShipAddress, m_OrgShipCity, m_OrgShipState, m_OrgShipZip, m_OrgShipCountry As String
    Private m_OrgShipAddress_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' These three are declared together, while the current fields declare Accounting_Link_ID on
    ''' its own line. Declaration order has no effect; what matters is that AcceptChanges pairs each
    ''' Org field with its own current field.
    ''' </summary>
    Private m_OrgAccounting_Link_ID, m_OrgWeb_Link_ID, m_OrgTerms_Accounting_Link_ID As String
    Private m_OrgLast_Sync_DT As Nullable(Of Date)
    Private m_OrgDefault_Terms_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Makes the current values the new baseline for the Original* properties. Until this first
    ''' runs, every Original* value is Nothing or has no value.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Strings are immutable and nullables are value types, so each assignment fixes the
        ' baseline. A later setter replaces m_Last_Name_TX without touching the Org copy. Example:
        ' AcceptChanges runs while Last_Name_TX is "Lee", then it is set to "Li".
        ' OriginalLast_Name_TX stays "Lee" until AcceptChanges runs again.
        m_OrgCust_ID = m_Cust_ID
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
        m_OrgEmail_TX = m_Email_TX
        m_OrgWeb_TX = m_Web_TX
        m_OrgAddress_TX = m_Address_TX
        m_OrgCity_TX = m_City_TX
        m_OrgState_TX = m_State_TX
        m_OrgZip_TX = m_Zip_TX
        m_OrgCountry_TX = m_Country_TX
        m_OrgRef_Address_CD = m_Ref_Address_CD
        m_OrgHome_Phone = m_Home_Phone
        m_OrgCell_Phone = m_Cell_Phone
        m_OrgFax_Phone = m_Fax_Phone
        m_OrgFullName = m_FullName
        m_OrgAddress_ID = m_Address_ID
        m_OrgShipAddress = m_ShipAddress
        m_OrgShipCity = m_ShipCity
        m_OrgShipState = m_ShipState
        m_OrgShipZip = m_ShipZip
        m_OrgShipCountry = m_ShipCountry
        m_OrgShipAddress_ID = m_ShipAddress_ID
        m_OrgAccounting_Link_ID = m_Accounting_Link_ID
        m_OrgLast_Sync_DT = m_Last_Sync_DT
        m_OrgDefault_Terms_ID = m_Default_Terms_ID
        m_OrgWeb_Link_ID = m_Web_Link_ID
        ' This is the last field copied. A field added to the class but left out of this list
        ' would keep whatever Original value it had before, after every AcceptChanges.
        m_OrgTerms_Accounting_Link_ID = m_Terms_Accounting_Link_ID
        ' The base class runs last, after the Org fields already match the current ones.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Opens an edit by saving the Old snapshot that CancelEdit restores. It never touches the Org
    ''' baseline, so the Original* values stay as the last AcceptChanges left them while the edit is
    ''' open.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes the snapshot. Nested calls keep the values from before
        ' the first edit, so one CancelEdit reverts all of them.
        If Not m_Editing Then
            ' Shadowing Duplicates the current values as the "Old" Values 
            m_OldCust_ID = m_Cust_ID
            ' Each Old copy pairs with the field of the same name in CancelEdit. A field missing
            ' from this list would be restored to a value saved by an earlier edit. A field
            ' missing from the CancelEdit list would not be reverted at all.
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
            m_OldEmail_TX = m_Email_TX
            m_OldWeb_TX = m_Web_TX
            m_OldAddress_TX = m_Address_TX
            m_OldCity_TX = m_City_TX
            m_OldState_TX = m_State_TX
            m_OldZip_TX = m_Zip_TX
            m_OldCountry_TX = m_Country_TX
            m_OldRef_Address_CD = m_Ref_Address_CD
            m_OldHome_Phone = m_Home_Phone
            m_OldCell_Phone = m_Cell_Phone
            m_OldFax_Phone = m_Fax_Phone
            m_OldFullName = m_FullName
            m_OldAddress_ID = m_Address_ID
            m_OldShipAddress = m_ShipAddress
            m_OldShipCity = m_ShipCity
            m_OldShipState = m_ShipState
            m_OldShipZip = m_ShipZip
            m_OldShipCountry = m_ShipCountry
            m_OldShipAddress_ID = m_ShipAddress_ID
            m_OldAccounting_Link_ID = m_Accounting_Link_ID
            m_OldLast_Sync_DT = m_Last_Sync_DT
            m_OldDefault_Terms_ID = m_Default_Terms_ID
            m_OldWeb_Link_ID = m_Web_Link_ID
            ' This is the last field of the snapshot. Example: First_Name_TX is "Ann"; BeginEdit
            ' runs, the name is set to "Anna", BeginEdit runs again, and the name is set to
            ' "Annie". The second call skips this block, so m_OldFirst_Name_TX is still "Ann" and
            ' CancelEdit returns to "Ann".
            m_OldTerms_Accounting_Link_ID = m_Terms_Accounting_Link_ID
        End If
        ' Set even when already editing, so repeated BeginEdit calls leave the snapshot unchanged.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Reverts the fields to the BeginEdit snapshot if an edit is open, then removes a new customer
    ''' from its parent list, and ends the edit on every path. The Org baseline is not touched, so
    ''' the Original* values are the same before and after.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Fields are restored directly, bypassing the setters, so no change notifications fire for
        ' the reverted values.
        If Me.m_Editing Then
            ' Restore Old Values into Current values
            m_Cust_ID = m_OldCust_ID
            ' Every field BeginEdit saved is copied back, in the same order. Example: Balance_NR
            ' is 100 at BeginEdit and then set to 250. After CancelEdit, m_Balance_NR is 100 again
            ' and OriginalBalance_NR is unchanged.
            m_First_Name_TX = m_OldFirst_Name_TX
            m_MI_TX = m_OldMI_TX
            m_Last_Name_TX = m_OldLast_Name_TX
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
            m_Email_TX = m_OldEmail_TX
            m_Web_TX = m_OldWeb_TX
            m_Address_TX = m_OldAddress_TX
            m_City_TX = m_OldCity_TX
            m_State_TX = m_OldState_TX
            m_Zip_TX = m_OldZip_TX
            m_Country_TX = m_OldCountry_TX
            m_Ref_Address_CD = m_OldRef_Address_CD
            m_Home_Phone = m_OldHome_Phone
            m_Cell_Phone = m_OldCell_Phone
            m_Fax_Phone = m_OldFax_Phone
            m_FullName = m_OldFullName
            m_Address_ID = m_OldAddress_ID
            m_ShipAddress = m_OldShipAddress
            m_ShipCity = m_OldShipCity
            m_ShipState = m_OldShipState
            m_ShipZip = m_OldShipZip
            m_ShipCountry = m_OldShipCountry
            m_ShipAddress_ID = m_OldShipAddress_ID
            m_Accounting_Link_ID = m_OldAccounting_Link_ID
            m_Last_Sync_DT = m_OldLast_Sync_DT
            m_Default_Terms_ID = m_OldDefault_Terms_ID
            m_Web_Link_ID = m_OldWeb_Link_ID
            m_Terms_Accounting_Link_ID = m_OldTerms_Accounting_Link_ID
        End If
        ' This check sits outside the edit check above, so it runs even when no edit was open. A
        ' new customer is dropped from its parent list on cancel; with no parent list, nothing is
        ' removed.
        If Me.m_NewObject And m_ParentList IsNot Nothing Then
            ' The fields are already restored when Remove runs, so the list drops this customer
            ' with its pre-edit values. A customer that is not new stays in its list and only has
            ' its values reverted.
            m_ParentList.Remove(Me)
        End If
        ' Cleared with or without an open edit, so the next BeginEdit always takes a fresh
        ' snapshot instead of keeping the one from this edit.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Edit snapshot filled by BeginEdit and read back by CancelEdit. It is separate from the Org
    ''' baseline, which only AcceptChanges sets.
    ''' </summary>
    Private m_OldCust_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The Old fields match the current ones in type. They are written only by BeginEdit when no
    ''' edit is open and read only by CancelEdit, so they hold the values from the start of the
    ''' outermost edit.
    ''' </summary>
    Private m_OldFirst_Name_TX, m_OldMI_TX, m_OldLast_Name_TX As String
    Private m_OldCompany_Name_TX, m_OldSalesTax_FEIN_TX As String
    Private m_OldDOB_DT As Nullable(Of Date)
    Private m_OldDL_TX, m_OldAccept_Checks_YN, m_OldNotes_TX As String
    Private m_OldLast_Sale_DT As Nullable(Of Date)
    Private m_OldBalance_NR, m_OldCredit_Limit_NR As Nullable(Of Decimal)
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldActiv_YN, m_OldEmail_TX, m_OldWeb_TX, m_OldAddress_TX, m_OldCity_TX, m_OldState_TX, m_OldZip_TX, m_OldCountry_TX, m_OldRef_Address_CD, m_OldHome_Phone, m_OldCell_Phone, m_OldFax_Phone, m_OldFullName As String
    Private m_OldAddress_ID As Nullable(Of Decimal)
    Private m_OldShipAddress, m_OldShipCity, m_OldShipState, m_OldShipZip, m_OldShipCountry As String
    Private m_OldShipAddress_ID As Nullable(Of Decimal)
    Private m_OldAccounting_Link_ID, m_OldWeb_Link_ID, m_OldTerms_Accounting_Link_ID As String
    Private m_OldLast_Sync_DT As Nullable(Of Date)
    Private m_OldDefault_Terms_ID As Nullable(Of Decimal)

#End Region

#Region "Public Properties "

    ''' <summary>
    ''' Plain storage with no change check and no notification, unlike the field properties.
    ''' LoadDataFromDto and GetClone write it through this property, and GetDto reads it.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Cust_ID is what PkId returns, so changing it through this setter changes the key the
    ''' customer reports. No other property here reads it.
    ''' </summary>
    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            ' Nullable is a value type, so the caller always receives a copy; changing it does not
            ' alter the stored field. A customer not yet saved has no Cust_ID, and PkId then boxes
            ' to Nothing.
            If Not m_Cust_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Cust_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' The setter stores and notifies only on a real change: no value to a value, a value
            ' to no value, or two differing values. Equal values are ignored, so loading the same
            ' data twice raises no events.
            If Value.HasValue And Not m_Cust_ID.HasValue Then
                ' No value to a value takes this branch, for example Nothing to 1042. Assigning
                ' 5.00 over a stored 5 takes no branch, because decimal equality ignores scale, so
                ' the field keeps 5 and no event is raised.
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf m_Cust_ID.HasValue And Not Value.HasValue Then
                ' A value to no value, for example 1042 to Nothing, clears the key. PkId then
                ' returns Nothing.
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Value.HasValue AndAlso m_Cust_ID.HasValue AndAlso _
                   Not Value.Equals(m_Cust_ID) Then
                ' Both have values and they differ, for example 1042 to 1043. Value.Equals boxes
                ' the field, and for a nullable with a value it compares the two decimals
                ' themselves.
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property

    Public Property First_Name_TX() As String
        Get
            ' May return Nothing or "" for a blank name; Validate treats both as blank.
            Return m_First_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" count as the same empty state. Setting "" over Nothing, or Nothing
            ' over "", changes nothing and raises no notification; the field keeps whichever empty
            ' form it already had.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_First_Name_TX) Then
                ' Case one: the field is empty and the new value is not, for example Nothing or ""
                ' to "Ann". The value is stored exactly as given, without trimming or case change.
                m_First_Name_TX = Value
                NotifyPropertyChanged("First_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_First_Name_TX) And String.IsNullOrEmpty(Value) Then
                ' Case two: the field has text and the new value is empty. The empty form that
                ' arrives is stored: "Ann" to "" leaves "", and "Ann" to Nothing leaves Nothing.
                m_First_Name_TX = Value
                NotifyPropertyChanged("First_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_First_Name_TX) AndAlso _
                   Not Value.Equals(m_First_Name_TX) Then
                ' Case three: both have text and they differ by ordinal, case-sensitive
                ' comparison, so "ann" replacing "Ann" is stored and notified. Value cannot be
                ' Nothing in this branch, which is why calling Equals on it cannot fail.
                m_First_Name_TX = Value
                NotifyPropertyChanged("First_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No length limit is applied, so a full middle name is stored as readily as a single initial.
    ''' </summary>
    Public Property MI_TX() As String
        Get
            Return m_MI_TX
        End Get
        Set(ByVal Value As String)
            ' The string passed to NotifyPropertyChanged is a literal that the compiler does not
            ' check against the property name. Renaming a property means changing its literal too.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_MI_TX) Then
                m_MI_TX = Value
                NotifyPropertyChanged("MI_TX")
            ElseIf Not String.IsNullOrEmpty(m_MI_TX) And String.IsNullOrEmpty(Value) Then
                m_MI_TX = Value
                NotifyPropertyChanged("MI_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_MI_TX) AndAlso _
                   Not Value.Equals(m_MI_TX) Then
                m_MI_TX = Value
                NotifyPropertyChanged("MI_TX")
            End If
        End Set
    End Property

    Public Property Last_Name_TX() As String
        Get
            Return m_Last_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Spaces count as text. "Lee " differs from "Lee", so a trailing space is stored and
            ' notified, and a value made only of spaces is not treated as empty.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Last_Name_TX) Then
                m_Last_Name_TX = Value
                NotifyPropertyChanged("Last_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Last_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Last_Name_TX = Value
                NotifyPropertyChanged("Last_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Last_Name_TX) AndAlso _
                   Not Value.Equals(m_Last_Name_TX) Then
                m_Last_Name_TX = Value
                NotifyPropertyChanged("Last_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This field and First_Name_TX are the two that Validate checks; at least one must be
    ''' non-blank.
    ''' </summary>
    Public Property Company_Name_TX() As String
        Get
            Return m_Company_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Same three-case rule as First_Name_TX. This setter looks only at its own field, so
            ' clearing the company name while First_Name_TX is also blank leaves both blank
            ' without complaint here.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Company_Name_TX) Then
                m_Company_Name_TX = Value
                NotifyPropertyChanged("Company_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Company_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Company_Name_TX = Value
                NotifyPropertyChanged("Company_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Company_Name_TX) AndAlso _
                   Not Value.Equals(m_Company_Name_TX) Then
                m_Company_Name_TX = Value
                NotifyPropertyChanged("Company_Name_TX")
            End If
        End Set
    End Property

    Public Property SalesTax_FEIN_TX() As String
        Get
            Return m_SalesTax_FEIN_TX
        End Get
        Set(ByVal Value As String)
            ' No format is checked. The same number written with and without a dash gives two
            ' different strings, so the second replaces the first and notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SalesTax_FEIN_TX) Then
                m_SalesTax_FEIN_TX = Value
                NotifyPropertyChanged("SalesTax_FEIN_TX")
            ElseIf Not String.IsNullOrEmpty(m_SalesTax_FEIN_TX) And String.IsNullOrEmpty(Value) Then
                m_SalesTax_FEIN_TX = Value
                NotifyPropertyChanged("SalesTax_FEIN_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SalesTax_FEIN_TX) AndAlso _
                   Not Value.Equals(m_SalesTax_FEIN_TX) Then
                m_SalesTax_FEIN_TX = Value
                NotifyPropertyChanged("SalesTax_FEIN_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date equality compares ticks only. A value with the same ticks but a different Kind, for
    ''' example local instead of UTC, counts as equal and is not stored.
    ''' </summary>
    Public Property DOB_DT() As Nullable(Of Date)
        Get
            ' Returns the stored date unchanged, with its time of day and Kind as they were
            ' stored.
            If Not m_DOB_DT.HasValue Then
                Return New Nullable(Of Date)
            Else
                Return New Nullable(Of Date)(m_DOB_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' Nothing to a date stores it, and a date to Nothing clears it. Two dates one tick
            ' apart differ, so a value carrying a time of day replaces a midnight value of the
            ' same day.
            If Value.HasValue And Not m_DOB_DT.HasValue Then
                m_DOB_DT = Value
                NotifyPropertyChanged("DOB_DT")
            ElseIf m_DOB_DT.HasValue And Not Value.HasValue Then
                m_DOB_DT = Value
                NotifyPropertyChanged("DOB_DT")
            ElseIf Value.HasValue AndAlso m_DOB_DT.HasValue AndAlso _
                   Not Value.Equals(m_DOB_DT) Then
                m_DOB_DT = Value
                NotifyPropertyChanged("DOB_DT")
            End If
        End Set
    End Property

    Public Property DL_TX() As String
        Get
            Return m_DL_TX
        End Get
        Set(ByVal Value As String)
            ' Stored as given. No format check, issuing-state check or uniqueness check is made
            ' here.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_DL_TX) Then
                m_DL_TX = Value
                NotifyPropertyChanged("DL_TX")
            ElseIf Not String.IsNullOrEmpty(m_DL_TX) And String.IsNullOrEmpty(Value) Then
                m_DL_TX = Value
                NotifyPropertyChanged("DL_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_DL_TX) AndAlso _
                   Not Value.Equals(m_DL_TX) Then
                m_DL_TX = Value
                NotifyPropertyChanged("DL_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets "Y". Because the comparison is case-sensitive, "y" replacing "Y" is stored
    ''' and notified. Clearing to "" stores the empty string and notifies.
    ''' </summary>
    Public Property Accept_Checks_YN() As String
        Get
            Return m_Accept_Checks_YN
        End Get
        Set(ByVal Value As String)
            ' Any string is accepted. "N", "Y", "Yes" or "X" are all stored, because the setter
            ' compares only the text and not against a fixed set of values.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Accept_Checks_YN) Then
                m_Accept_Checks_YN = Value
                NotifyPropertyChanged("Accept_Checks_YN")
            ElseIf Not String.IsNullOrEmpty(m_Accept_Checks_YN) And String.IsNullOrEmpty(Value) Then
                m_Accept_Checks_YN = Value
                NotifyPropertyChanged("Accept_Checks_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Accept_Checks_YN) AndAlso _
                   Not Value.Equals(m_Accept_Checks_YN) Then
                m_Accept_Checks_YN = Value
                NotifyPropertyChanged("Accept_Checks_YN")
            End If
        End Set
    End Property

    Public Property Notes_TX() As String
        Get
            Return m_Notes_TX
        End Get
        Set(ByVal Value As String)
            ' String.IsNullOrEmpty does not treat whitespace as empty. Replacing "" with "   "
            ' takes the first branch, and the spaces are stored and notified.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Notes_TX) Then
                m_Notes_TX = Value
                NotifyPropertyChanged("Notes_TX")
            ElseIf Not String.IsNullOrEmpty(m_Notes_TX) And String.IsNullOrEmpty(Value) Then
                m_Notes_TX = Value
                NotifyPropertyChanged("Notes_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Notes_TX) AndAlso _
                   Not Value.Equals(m_Notes_TX) Then
                m_Notes_TX = Value
                NotifyPropertyChanged("Notes_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing here updates this when a sale is made; it changes only when assigned or loaded.
    ''' </summary>
    Public Property Last_Sale_DT() As Nullable(Of Date)
        Get
            If Not m_Last_Sale_DT.HasValue Then
                Return New Nullable(Of Date)
            Else
                Return New Nullable(Of Date)(m_Last_Sale_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' Assigning the same instant again raises nothing. An earlier or a later date is
            ' stored alike, because the setter never compares which one comes first.
            If Value.HasValue And Not m_Last_Sale_DT.HasValue Then
                m_Last_Sale_DT = Value
                NotifyPropertyChanged("Last_Sale_DT")
            ElseIf m_Last_Sale_DT.HasValue And Not Value.HasValue Then
                m_Last_Sale_DT = Value
                NotifyPropertyChanged("Last_Sale_DT")
            ElseIf Value.HasValue AndAlso m_Last_Sale_DT.HasValue AndAlso _
                   Not Value.Equals(m_Last_Sale_DT) Then
                m_Last_Sale_DT = Value
                NotifyPropertyChanged("Last_Sale_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No value differs from zero: replacing a stored 0 with Nothing notifies, and so does
    ''' replacing Nothing with 0.
    ''' </summary>
    Public Property Balance_NR() As Nullable(Of Decimal)
        Get
            If Not m_Balance_NR.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Balance_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Example: Nothing to 0 takes the first branch, and 0 to 12.50 takes the third. 12.50
            ' to 12.5 takes none, because the two decimals are equal, so 12.50 stays stored.
            If Value.HasValue And Not m_Balance_NR.HasValue Then
                m_Balance_NR = Value
                NotifyPropertyChanged("Balance_NR")
            ElseIf m_Balance_NR.HasValue And Not Value.HasValue Then
                m_Balance_NR = Value
                NotifyPropertyChanged("Balance_NR")
            ElseIf Value.HasValue AndAlso m_Balance_NR.HasValue AndAlso _
                   Not Value.Equals(m_Balance_NR) Then
                m_Balance_NR = Value
                NotifyPropertyChanged("Balance_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No check ties this to Balance_NR, and any value, negative included, is stored as given.
    ''' </summary>
    Public Property Credit_Limit_NR() As Nullable(Of Decimal)
        Get
            If Not m_Credit_Limit_NR.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Credit_Limit_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Example: 500 to 500.00 raises nothing and keeps 500. 500 to -1 is stored and
            ' notified, since no branch looks at the sign.
            If Value.HasValue And Not m_Credit_Limit_NR.HasValue Then
                m_Credit_Limit_NR = Value
                NotifyPropertyChanged("Credit_Limit_NR")
            ElseIf m_Credit_Limit_NR.HasValue And Not Value.HasValue Then
                m_Credit_Limit_NR = Value
                NotifyPropertyChanged("Credit_Limit_NR")
            ElseIf Value.HasValue AndAlso m_Credit_Limit_NR.HasValue AndAlso _
                   Not Value.Equals(m_Credit_Limit_NR) Then
                m_Credit_Limit_NR = Value
                NotifyPropertyChanged("Credit_Limit_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creat_BY, Creat_DT, Mod_BY and Mod_DT are plain fields. No setter here stamps them when
    ''' other fields change.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Stored as given, so the creator name can be replaced after creation like any other
            ' field.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso _
                   Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return New Nullable(Of Date)
            Else
                Return New Nullable(Of Date)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' The creation date is not locked once set. A later assignment with a different date
            ' replaces it and notifies.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso _
                   Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            ' Same three-case string rule. It holds only what a caller or a dto assigns.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso _
                   Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return New Nullable(Of Date)
            Else
                Return New Nullable(Of Date)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' Example: 10:00:00.000 to 10:00:00.001 on the same day differ in ticks, so the later
            ' value is stored and notified.
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso _
                   Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets "Y". As with Accept_Checks_YN, any string is accepted as given.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Clearing "Y" to "" or Nothing takes the second branch and stores the empty form that
            ' was given.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso _
                   Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Email_TX() As String
        Get
            Return m_Email_TX
        End Get
        Set(ByVal Value As String)
            ' No format check is made. Text that differs only in letter case counts as a change
            ' and replaces the stored value.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Email_TX) Then
                m_Email_TX = Value
                NotifyPropertyChanged("Email_TX")
            ElseIf Not String.IsNullOrEmpty(m_Email_TX) And String.IsNullOrEmpty(Value) Then
                m_Email_TX = Value
                NotifyPropertyChanged("Email_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Email_TX) AndAlso _
                   Not Value.Equals(m_Email_TX) Then
                m_Email_TX = Value
                NotifyPropertyChanged("Email_TX")
            End If
        End Set
    End Property

    Public Property Web_TX() As String
        Get
            Return m_Web_TX
        End Get
        Set(ByVal Value As String)
            ' Stored as given, with no check of its form.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_TX) Then
                m_Web_TX = Value
                NotifyPropertyChanged("Web_TX")
            ElseIf Not String.IsNullOrEmpty(m_Web_TX) And String.IsNullOrEmpty(Value) Then
                m_Web_TX = Value
                NotifyPropertyChanged("Web_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_TX) AndAlso _
                   Not Value.Equals(m_Web_TX) Then
                m_Web_TX = Value
                NotifyPropertyChanged("Web_TX")
            End If
        End Set
    End Property

    Public Property Address_TX() As String
        Get
            Return m_Address_TX
        End Get
        Set(ByVal Value As String)
            ' A single text field. Line breaks or commas inside it are kept as given and not split
            ' into parts.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Address_TX) Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")
            ElseIf Not String.IsNullOrEmpty(m_Address_TX) And String.IsNullOrEmpty(Value) Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Address_TX) AndAlso _
                   Not Value.Equals(m_Address_TX) Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")
            End If
        End Set
    End Property

    Public Property City_TX() As String
        Get
            Return m_City_TX
        End Get
        Set(ByVal Value As String)
            ' Same three-case rule. A city name differing only by a trailing space counts as a new
            ' value.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_City_TX) Then
                m_City_TX = Value
                NotifyPropertyChanged("City_TX")
            ElseIf Not String.IsNullOrEmpty(m_City_TX) And String.IsNullOrEmpty(Value) Then
                m_City_TX = Value
                NotifyPropertyChanged("City_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_City_TX) AndAlso _
                   Not Value.Equals(m_City_TX) Then
                m_City_TX = Value
                NotifyPropertyChanged("City_TX")
            End If
        End Set
    End Property

    Public Property State_TX() As String
        Get
            Return m_State_TX
        End Get
        Set(ByVal Value As String)
            ' No length or code check. "ny" and "NY" are different values, and the second replaces
            ' the first.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_State_TX) Then
                m_State_TX = Value
                NotifyPropertyChanged("State_TX")
            ElseIf Not String.IsNullOrEmpty(m_State_TX) And String.IsNullOrEmpty(Value) Then
                m_State_TX = Value
                NotifyPropertyChanged("State_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_State_TX) AndAlso _
                   Not Value.Equals(m_State_TX) Then
                m_State_TX = Value
                NotifyPropertyChanged("State_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kept as text, so leading zeros survive: "02134" stays five characters.
    ''' </summary>
    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing checks that the text is digits. A longer postal code replaces a shorter one
            ' because the strings differ.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Zip_TX) Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")
            ElseIf Not String.IsNullOrEmpty(m_Zip_TX) And String.IsNullOrEmpty(Value) Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Zip_TX) AndAlso _
                   Not Value.Equals(m_Zip_TX) Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")
            End If
        End Set
    End Property

    Public Property Country_TX() As String
        Get
            Return m_Country_TX
        End Get
        Set(ByVal Value As String)
            ' Stored as given, with no lookup against any list of countries.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Country_TX) Then
                m_Country_TX = Value
                NotifyPropertyChanged("Country_TX")
            ElseIf Not String.IsNullOrEmpty(m_Country_TX) And String.IsNullOrEmpty(Value) Then
                m_Country_TX = Value
                NotifyPropertyChanged("Country_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Country_TX) AndAlso _
                   Not Value.Equals(m_Country_TX) Then
                m_Country_TX = Value
                NotifyPropertyChanged("Country_TX")
            End If
        End Set
    End Property

    Public Property Ref_Address_CD() As String
        Get
            Return m_Ref_Address_CD
        End Get
        Set(ByVal Value As String)
            ' Stored as text with no lookup. Nothing here checks it against the address fields or
            ' the Addresses collection.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Address_CD) Then
                m_Ref_Address_CD = Value
                NotifyPropertyChanged("Ref_Address_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Address_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Address_CD = Value
                NotifyPropertyChanged("Ref_Address_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Address_CD) AndAlso _
                   Not Value.Equals(m_Ref_Address_CD) Then
                m_Ref_Address_CD = Value
                NotifyPropertyChanged("Ref_Address_CD")
            End If
        End Set
    End Property

    Public Property Home_Phone() As String
        Get
            Return m_Home_Phone
        End Get
        Set(ByVal Value As String)
            ' Phone numbers are plain text. The same number written with and without punctuation
            ' counts as two different values, and the second replaces the first.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Home_Phone) Then
                m_Home_Phone = Value
                NotifyPropertyChanged("Home_Phone")
            ElseIf Not String.IsNullOrEmpty(m_Home_Phone) And String.IsNullOrEmpty(Value) Then
                m_Home_Phone = Value
                NotifyPropertyChanged("Home_Phone")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Home_Phone) AndAlso _
                   Not Value.Equals(m_Home_Phone) Then
                m_Home_Phone = Value
                NotifyPropertyChanged("Home_Phone")
            End If
        End Set
    End Property

    Public Property Cell_Phone() As String
        Get
            Return m_Cell_Phone
        End Get
        Set(ByVal Value As String)
            ' Same rule as Home_Phone. A cell number is not derived from or checked against the
            ' other phones.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cell_Phone) Then
                m_Cell_Phone = Value
                NotifyPropertyChanged("Cell_Phone")
            ElseIf Not String.IsNullOrEmpty(m_Cell_Phone) And String.IsNullOrEmpty(Value) Then
                m_Cell_Phone = Value
                NotifyPropertyChanged("Cell_Phone")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Cell_Phone) AndAlso _
                   Not Value.Equals(m_Cell_Phone) Then
                m_Cell_Phone = Value
                NotifyPropertyChanged("Cell_Phone")
            End If
        End Set
    End Property

    Public Property Fax_Phone() As String
        Get
            Return m_Fax_Phone
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Fax_Phone) Then
                m_Fax_Phone = Value
                NotifyPropertyChanged("Fax_Phone")
            ElseIf Not String.IsNullOrEmpty(m_Fax_Phone) And String.IsNullOrEmpty(Value) Then
                m_Fax_Phone = Value
                NotifyPropertyChanged("Fax_Phone")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Fax_Phone) AndAlso _
                   Not Value.Equals(m_Fax_Phone) Then
                m_Fax_Phone = Value
                NotifyPropertyChanged("Fax_Phone")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as given. It is not built from the name fields here, so it can disagree with
    ''' First_Name_TX and Last_Name_TX.
    ''' </summary>
    Public Property FullName() As String
        Get
            Return m_FullName
        End Get
        Set(ByVal Value As String)
            ' Because FullName is not rebuilt, changing First_Name_TX raises a notification for
            ' First_Name_TX only, never for FullName.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_FullName) Then
                m_FullName = Value
                NotifyPropertyChanged("FullName")
            ElseIf Not String.IsNullOrEmpty(m_FullName) And String.IsNullOrEmpty(Value) Then
                m_FullName = Value
                NotifyPropertyChanged("FullName")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_FullName) AndAlso _
                   Not Value.Equals(m_FullName) Then
                m_FullName = Value
                NotifyPropertyChanged("FullName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held apart from the Addresses collection; nothing here keeps the two in step.
    ''' </summary>
    Public Property Address_ID() As Nullable(Of Decimal)
        Get
            If Not m_Address_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Address_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Example: 7 to 7.0 raises nothing and keeps 7. 7 to Nothing clears the id and
            ' notifies.
            If Value.HasValue And Not m_Address_ID.HasValue Then
                m_Address_ID = Value
                NotifyPropertyChanged("Address_ID")
            ElseIf m_Address_ID.HasValue And Not Value.HasValue Then
                m_Address_ID = Value
                NotifyPropertyChanged("Address_ID")
            ElseIf Value.HasValue AndAlso m_Address_ID.HasValue AndAlso _
                   Not Value.Equals(m_Address_ID) Then
                m_Address_ID = Value
                NotifyPropertyChanged("Address_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The shipping fields are independent of the billing fields; nothing here copies one set to
    ''' the other.
    ''' </summary>
    Public Property ShipAddress() As String
        Get
            Return m_ShipAddress
        End Get
        Set(ByVal Value As String)
            ' The same three-case rule as the billing address applies. Copying billing text here
            ' is left to the caller.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ShipAddress) Then
                m_ShipAddress = Value
                NotifyPropertyChanged("ShipAddress")
            ElseIf Not String.IsNullOrEmpty(m_ShipAddress) And String.IsNullOrEmpty(Value) Then
                m_ShipAddress = Value
                NotifyPropertyChanged("ShipAddress")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ShipAddress) AndAlso _
                   Not Value.Equals(m_ShipAddress) Then
                m_ShipAddress = Value
                NotifyPropertyChanged("ShipAddress")
            End If
        End Set
    End Property

    Public Property ShipCity() As String
        Get
            Return m_ShipCity
        End Get
        Set(ByVal Value As String)
            ' Same three-case string rule, independent of City_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ShipCity) Then
                m_ShipCity = Value
                NotifyPropertyChanged("ShipCity")
            ElseIf Not String.IsNullOrEmpty(m_ShipCity) And String.IsNullOrEmpty(Value) Then
                m_ShipCity = Value
                NotifyPropertyChanged("ShipCity")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ShipCity) AndAlso _
                   Not Value.Equals(m_ShipCity) Then
                m_ShipCity = Value
                NotifyPropertyChanged("ShipCity")
            End If
        End Set
    End Property

    Public Property ShipState() As String
        Get
            Return m_ShipState
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ShipState) Then
                m_ShipState = Value
                NotifyPropertyChanged("ShipState")
            ElseIf Not String.IsNullOrEmpty(m_ShipState) And String.IsNullOrEmpty(Value) Then
                m_ShipState = Value
                NotifyPropertyChanged("ShipState")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ShipState) AndAlso _
                   Not Value.Equals(m_ShipState) Then
                m_ShipState = Value
                NotifyPropertyChanged("ShipState")
            End If
        End Set
    End Property

    Public Property ShipZip() As String
        Get
            Return m_ShipZip
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ShipZip) Then
                m_ShipZip = Value
                NotifyPropertyChanged("ShipZip")
            ElseIf Not String.IsNullOrEmpty(m_ShipZip) And String.IsNullOrEmpty(Value) Then
                m_ShipZip = Value
                NotifyPropertyChanged("ShipZip")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ShipZip) AndAlso _
                   Not Value.Equals(m_ShipZip) Then
                m_ShipZip = Value
                NotifyPropertyChanged("ShipZip")
            End If
        End Set
    End Property

    Public Property ShipCountry() As String
        Get
            Return m_ShipCountry
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ShipCountry) Then
                m_ShipCountry = Value
                NotifyPropertyChanged("ShipCountry")
            ElseIf Not String.IsNullOrEmpty(m_ShipCountry) And String.IsNullOrEmpty(Value) Then
                m_ShipCountry = Value
                NotifyPropertyChanged("ShipCountry")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ShipCountry) AndAlso _
                   Not Value.Equals(m_ShipCountry) Then
                m_ShipCountry = Value
                NotifyPropertyChanged("ShipCountry")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like Address_ID, held apart from the Addresses collection.
    ''' </summary>
    Public Property ShipAddress_ID() As Nullable(Of Decimal)
        Get
            If Not m_ShipAddress_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_ShipAddress_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' May equal Address_ID or differ from it. No code here compares the two.
            If Value.HasValue And Not m_ShipAddress_ID.HasValue Then
                m_ShipAddress_ID = Value
                NotifyPropertyChanged("ShipAddress_ID")
            ElseIf m_ShipAddress_ID.HasValue And Not Value.HasValue Then
                m_ShipAddress_ID = Value
                NotifyPropertyChanged("ShipAddress_ID")
            ElseIf Value.HasValue AndAlso m_ShipAddress_ID.HasValue AndAlso _
                   Not Value.Equals(m_ShipAddress_ID) Then
                m_ShipAddress_ID = Value
                NotifyPropertyChanged("ShipAddress_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing and "" are interchangeable here, so a cleared link may be held in either form.
    ''' </summary>
    Public Property Accounting_Link_ID() As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(ByVal Value As String)
            ' Compared case-sensitively. Two ids that differ only in letter case count as
            ' different, and the new one replaces the old.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Accounting_Link_ID) Then
                m_Accounting_Link_ID = Value
                NotifyPropertyChanged("Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(m_Accounting_Link_ID) And String.IsNullOrEmpty(Value) Then
                m_Accounting_Link_ID = Value
                NotifyPropertyChanged("Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Link_ID) AndAlso _
                   Not Value.Equals(m_Accounting_Link_ID) Then
                m_Accounting_Link_ID = Value
                NotifyPropertyChanged("Accounting_Link_ID")
            End If
        End Set
    End Property

    Public Property Last_Sync_DT() As Nullable(Of Date)
        Get
            If Not m_Last_Sync_DT.HasValue Then
                Return New Nullable(Of Date)
            Else
                Return New Nullable(Of Date)(m_Last_Sync_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' Nothing here stamps this when data changes. It moves only by assignment, by a dto
            ' load, or through the constructor.
            If Value.HasValue And Not m_Last_Sync_DT.HasValue Then
                m_Last_Sync_DT = Value
                NotifyPropertyChanged("Last_Sync_DT")
            ElseIf m_Last_Sync_DT.HasValue And Not Value.HasValue Then
                m_Last_Sync_DT = Value
                NotifyPropertyChanged("Last_Sync_DT")
            ElseIf Value.HasValue AndAlso m_Last_Sync_DT.HasValue AndAlso _
                   Not Value.Equals(m_Last_Sync_DT) Then
                m_Last_Sync_DT = Value
                NotifyPropertyChanged("Last_Sync_DT")
            End If
        End Set
    End Property

    Public Property Default_Terms_ID() As Nullable(Of Decimal)
        Get
            If Not m_Default_Terms_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Default_Terms_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Example: Nothing to 3 stores and notifies; 3 to 3.0 takes no branch. No check is
            ' made that the id exists.
            If Value.HasValue And Not m_Default_Terms_ID.HasValue Then
                m_Default_Terms_ID = Value
                NotifyPropertyChanged("Default_Terms_ID")
            ElseIf m_Default_Terms_ID.HasValue And Not Value.HasValue Then
                m_Default_Terms_ID = Value
                NotifyPropertyChanged("Default_Terms_ID")
            ElseIf Value.HasValue AndAlso m_Default_Terms_ID.HasValue AndAlso _
                   Not Value.Equals(m_Default_Terms_ID) Then
                m_Default_Terms_ID = Value
                NotifyPropertyChanged("Default_Terms_ID")
            End If
        End Set
    End Property

    Public Property Web_Link_ID() As String
        Get
            Return m_Web_Link_ID
        End Get
        Set(ByVal Value As String)
            ' Same three-case string rule, with ordinal comparison.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Link_ID) Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf Not String.IsNullOrEmpty(m_Web_Link_ID) And String.IsNullOrEmpty(Value) Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Link_ID) AndAlso _
                   Not Value.Equals(m_Web_Link_ID) Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held apart from Default_Terms_ID; no code here keeps the two in step.
    ''' </summary>
    Public Property Terms_Accounting_Link_ID() As String
        Get
            Return m_Terms_Accounting_Link_ID
        End Get
        Set(ByVal Value As String)
            ' Same three-case string rule. It changes only when assigned or loaded, never as a
            ' side effect of Default_Terms_ID.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Terms_Accounting_Link_ID) Then
                m_Terms_Accounting_Link_ID = Value
                NotifyPropertyChanged("Terms_Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(m_Terms_Accounting_Link_ID) And String.IsNullOrEmpty(Value) Then
                m_Terms_Accounting_Link_ID = Value
                NotifyPropertyChanged("Terms_Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Terms_Accounting_Link_ID) AndAlso _
                   Not Value.Equals(m_Terms_Accounting_Link_ID) Then
                m_Terms_Accounting_Link_ID = Value
                NotifyPropertyChanged("Terms_Accounting_Link_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Original* values come from the last AcceptChanges, not from BeginEdit. They hold Nothing or
    ''' no value until AcceptChanges first runs.
    ''' </summary>
    Public ReadOnly Property OriginalCust_ID() As Nullable(Of Decimal)
        Get
            ' Returns the Org field as stored, without rebuilding the nullable the way the Cust_ID
            ' getter does. The result is the same, since a nullable is returned by value.
            Return m_OrgCust_ID
        End Get
    End Property

    Public ReadOnly Property OriginalFirst_Name_TX() As String
        Get
            ' Either empty form can appear here, exactly as First_Name_TX held it when
            ' AcceptChanges last ran.
            Return m_OrgFirst_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalMI_TX() As String
        Get
            Return m_OrgMI_TX
        End Get
    End Property

    Public ReadOnly Property OriginalLast_Name_TX() As String
        Get
            Return m_OrgLast_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCompany_Name_TX() As String
        Get
            Return m_OrgCompany_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSalesTax_FEIN_TX() As String
        Get
            Return m_OrgSalesTax_FEIN_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDOB_DT() As Nullable(Of Date)
        Get
            ' Comparing this with DOB_DT shows whether the date changed since the last
            ' AcceptChanges. BeginEdit does not move this value.
            Return m_OrgDOB_DT
        End Get
    End Property

    Public ReadOnly Property OriginalDL_TX() As String
        Get
            Return m_OrgDL_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAccept_Checks_YN() As String
        Get
            Return m_OrgAccept_Checks_YN
        End Get
    End Property

    Public ReadOnly Property OriginalNotes_TX() As String
        Get
            Return m_OrgNotes_TX
        End Get
    End Property

    Public ReadOnly Property OriginalLast_Sale_DT() As Nullable(Of Date)
        Get
            Return m_OrgLast_Sale_DT
        End Get
    End Property

    Public ReadOnly Property OriginalBalance_NR() As Nullable(Of Decimal)
        Get
            ' Example: Balance_NR is 100 at AcceptChanges and then set to 80. OriginalBalance_NR
            ' stays 100 until AcceptChanges runs again.
            Return m_OrgBalance_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCredit_Limit_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCredit_Limit_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalEmail_TX() As String
        Get
            Return m_OrgEmail_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_TX() As String
        Get
            Return m_OrgWeb_TX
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

    Public ReadOnly Property OriginalRef_Address_CD() As String
        Get
            Return m_OrgRef_Address_CD
        End Get
    End Property

    Public ReadOnly Property OriginalHome_Phone() As String
        Get
            Return m_OrgHome_Phone
        End Get
    End Property

    Public ReadOnly Property OriginalCell_Phone() As String
        Get
            Return m_OrgCell_Phone
        End Get
    End Property

    Public ReadOnly Property OriginalFax_Phone() As String
        Get
            Return m_OrgFax_Phone
        End Get
    End Property

    Public ReadOnly Property OriginalFullName() As String
        Get
            Return m_OrgFullName
        End Get
    End Property

    Public ReadOnly Property OriginalAddress_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgAddress_ID
        End Get
    End Property

    Public ReadOnly Property OriginalShipAddress() As String
        Get
            Return m_OrgShipAddress
        End Get
    End Property

    Public ReadOnly Property OriginalShipCity() As String
        Get
            Return m_OrgShipCity
        End Get
    End Property

    Public ReadOnly Property OriginalShipState() As String
        Get
            Return m_OrgShipState
        End Get
    End Property

    Public ReadOnly Property OriginalShipZip() As String
        Get
            Return m_OrgShipZip
        End Get
    End Property

    Public ReadOnly Property OriginalShipCountry() As String
        Get
            Return m_OrgShipCountry
        End Get
    End Property

    Public ReadOnly Property OriginalShipAddress_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgShipAddress_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAccounting_Link_ID() As String
        Get
            ' Holds the link as it was at the last AcceptChanges, so it can be compared with
            ' Accounting_Link_ID to see whether the link changed.
            Return m_OrgAccounting_Link_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLast_Sync_DT() As Nullable(Of Date)
        Get
            Return m_OrgLast_Sync_DT
        End Get
    End Property

    Public ReadOnly Property OriginalDefault_Terms_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Terms_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Link_ID() As String
        Get
            Return m_OrgWeb_Link_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTerms_Accounting_Link_ID() As String
        Get
            Return m_OrgTerms_Accounting_Link_ID
        End Get
    End Property

#End Region

#Region "Primary Key"

    ''' <summary>
    ''' Boxing a Cust_ID with no value gives Nothing rather than a boxed empty nullable.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Goes through the Cust_ID getter, so a key written directly by the field-by-field
            ' constructor or restored by CancelEdit shows up here, even though no notification
            ' fired for it.
            Return Me.Cust_ID()
        End Get
    End Property

#End Region

#Region " Dto Support "

    ''' <summary>
    ''' Loads and accepts, so the loaded values become the Original* baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_QBCustomer)
        ' Passing True means the loaded values also become the Original* baseline, and m_Dto holds
        ' this dto afterward.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, because its DtoGUID is read before anything else. The assignments
    ''' go through the setters, so the empty-string rule applies: a "" in the dto does not replace
    ''' Nothing, and fields equal to the current value raise no notification.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_QBCustomer, Accept As Boolean)
        ' Every field assignment sits between StartDataLoad and EndDataLoad. AcceptChanges and the
        ' child merge both come after EndDataLoad.
        MyBase.StartDataLoad()
        ' Set first so that LoadDataInChildDtos, at the end, reads this dto's child arrays.
        m_Dto = dto
        ' The dto identity and deleted flag are taken before any field, so they are already set if
        ' a later setter throws.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        ' A dto without Cust_ID clears an existing id, since going from a value to no value counts
        ' as a change.
        Me.Cust_ID = dto.Cust_ID
        ' Strings follow the setter rule. A "" in the dto over a field holding text clears it to
        ' "", while Nothing in the dto over a field holding Nothing changes nothing.
        Me.First_Name_TX = dto.First_Name_TX
        Me.MI_TX = dto.MI_TX
        Me.Last_Name_TX = dto.Last_Name_TX
        Me.Company_Name_TX = dto.Company_Name_TX
        Me.SalesTax_FEIN_TX = dto.SalesTax_FEIN_TX
        Me.DOB_DT = dto.DOB_DT
        Me.DL_TX = dto.DL_TX
        Me.Accept_Checks_YN = dto.Accept_Checks_YN
        Me.Notes_TX = dto.Notes_TX
        Me.Last_Sale_DT = dto.Last_Sale_DT
        ' Example: the field holds 10 and the dto holds 10.00. No branch is taken, so the field
        ' keeps 10 and no event fires.
        Me.Balance_NR = dto.Balance_NR
        Me.Credit_Limit_NR = dto.Credit_Limit_NR
        Me.Creat_BY = dto.Creat_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Activ_YN = dto.Activ_YN
        Me.Email_TX = dto.Email_TX
        Me.Web_TX = dto.Web_TX
        Me.Address_TX = dto.Address_TX
        Me.City_TX = dto.City_TX
        Me.State_TX = dto.State_TX
        Me.Zip_TX = dto.Zip_TX
        Me.Country_TX = dto.Country_TX
        Me.Ref_Address_CD = dto.Ref_Address_CD
        Me.Home_Phone = dto.Home_Phone
        Me.Cell_Phone = dto.Cell_Phone
        Me.Fax_Phone = dto.Fax_Phone
        Me.FullName = dto.FullName
        Me.Address_ID = dto.Address_ID
        Me.ShipAddress = dto.ShipAddress
        Me.ShipCity = dto.ShipCity
        Me.ShipState = dto.ShipState
        Me.ShipZip = dto.ShipZip
        Me.ShipCountry = dto.ShipCountry
        Me.ShipAddress_ID = dto.ShipAddress_ID
        Me.Accounting_Link_ID = dto.Accounting_Link_ID
        Me.Last_Sync_DT = dto.Last_Sync_DT
        Me.Default_Terms_ID = dto.Default_Terms_ID
        Me.Web_Link_ID = dto.Web_Link_ID
        Me.Terms_Accounting_Link_ID = dto.Terms_Accounting_Link_ID
        ' EndDataLoad is reached only if every setter above returned. An exception in one of them
        ' leaves it uncalled and skips AcceptChanges and the child merge.
        MyBase.EndDataLoad()
        ' With Accept False, the Original* values keep their earlier snapshot.
        If Accept Then
            ' Runs after EndDataLoad, so AcceptChanges copies the freshly loaded values, including
            ' a Cust_ID cleared by a dto that had none.
            Me.AcceptChanges()
        End If
        ' Children are merged last, after the parent's fields and any AcceptChanges.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Each call builds a new dto and replaces m_Dto. GetChildDtos fills the child arrays of that
    ''' new dto, so it must stay after the new dto is created.
    ''' </summary>
    Public Function GetDto() As dtoV_QBCustomer
        ' The previous m_Dto, whether loaded or built earlier, is replaced. A caller still holding
        ' that object keeps it as a separate instance that later calls do not update.
        m_Dto = New dtoV_QBCustomer
        ' DtoGUID goes out unchanged, so a dto built here carries the same identity the customer
        ' got from its last LoadDataFromDto or from DtoGUID.
        m_Dto.DtoGUID = Me.DtoGUID
        ' IsDeleted is sent apart from IsInserted and HasChanges, so a deleted customer can also
        ' carry one of those flags.
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence: an inserted customer is sent without HasChanges set, even
        ' if it was edited after insert.
        If Me.IsInserted Then
            ' Example: a new customer, inserted and then edited, sends IsInserted True and
            ' HasChanges not set. An existing customer with edits sends HasChanges True. If
            ' neither applies, both flags are left as the new dto has them.
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Only current values are sent; Original* values do not go into the dto.
        m_Dto.Cust_ID = Me.Cust_ID
        ' Each value goes through its getter, so nullables arrive as fresh copies and strings as
        ' the same references. An empty string goes out in whichever form the field holds, "" or
        ' Nothing.
        m_Dto.First_Name_TX = Me.First_Name_TX
        m_Dto.MI_TX = Me.MI_TX
        m_Dto.Last_Name_TX = Me.Last_Name_TX
        m_Dto.Company_Name_TX = Me.Company_Name_TX
        m_Dto.SalesTax_FEIN_TX = Me.SalesTax_FEIN_TX
        m_Dto.DOB_DT = Me.DOB_DT
        m_Dto.DL_TX = Me.DL_TX
        m_Dto.Accept_Checks_YN = Me.Accept_Checks_YN
        m_Dto.Notes_TX = Me.Notes_TX
        m_Dto.Last_Sale_DT = Me.Last_Sale_DT
        m_Dto.Balance_NR = Me.Balance_NR
        m_Dto.Credit_Limit_NR = Me.Credit_Limit_NR
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Email_TX = Me.Email_TX
        m_Dto.Web_TX = Me.Web_TX
        m_Dto.Address_TX = Me.Address_TX
        m_Dto.City_TX = Me.City_TX
        m_Dto.State_TX = Me.State_TX
        m_Dto.Zip_TX = Me.Zip_TX
        m_Dto.Country_TX = Me.Country_TX
        m_Dto.Ref_Address_CD = Me.Ref_Address_CD
        m_Dto.Home_Phone = Me.Home_Phone
        m_Dto.Cell_Phone = Me.Cell_Phone
        m_Dto.Fax_Phone = Me.Fax_Phone
        m_Dto.FullName = Me.FullName
        m_Dto.Address_ID = Me.Address_ID
        m_Dto.ShipAddress = Me.ShipAddress
        m_Dto.ShipCity = Me.ShipCity
        m_Dto.ShipState = Me.ShipState
        m_Dto.ShipZip = Me.ShipZip
        m_Dto.ShipCountry = Me.ShipCountry
        m_Dto.ShipAddress_ID = Me.ShipAddress_ID
        m_Dto.Accounting_Link_ID = Me.Accounting_Link_ID
        m_Dto.Last_Sync_DT = Me.Last_Sync_DT
        m_Dto.Default_Terms_ID = Me.Default_Terms_ID
        m_Dto.Web_Link_ID = Me.Web_Link_ID
        m_Dto.Terms_Accounting_Link_ID = Me.Terms_Accounting_Link_ID
        ' GetChildDtos works on m_Dto, which at this point is the dto just filled, so the child
        ' arrays are set on the same object returned below.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The clone is filled through its own setters. Every clone field starts empty, so empty
    ''' strings stay Nothing. IsDeleted, the Original* values, addresses and cards are not copied;
    ''' the clone starts with its own empty collections.
    ''' </summary>
    Public Function GetClone() As V_QBCustomer
        ' The clone goes through the parameterless constructor, so LoadNew runs for it and it gets
        ' its own collections. GetClone does not set the clone's ParentList.
        Dim cln As New V_QBCustomer
        ' A fresh DtoGUID keeps the clone from being matched to this customer's dto.
        cln.DtoGUID = System.Guid.NewGuid
        ' Cust_ID is copied as well, so the clone has the same primary key until it is changed.
        cln.Cust_ID = Me.Cust_ID
        ' The clone's fields start empty, so each non-empty value takes the first setter branch
        ' and raises a notification on the clone, while empty values take no branch.
        cln.First_Name_TX = Me.First_Name_TX
        cln.MI_TX = Me.MI_TX
        cln.Last_Name_TX = Me.Last_Name_TX
        cln.Company_Name_TX = Me.Company_Name_TX
        cln.SalesTax_FEIN_TX = Me.SalesTax_FEIN_TX
        cln.DOB_DT = Me.DOB_DT
        cln.DL_TX = Me.DL_TX
        cln.Accept_Checks_YN = Me.Accept_Checks_YN
        cln.Notes_TX = Me.Notes_TX
        cln.Last_Sale_DT = Me.Last_Sale_DT
        cln.Balance_NR = Me.Balance_NR
        cln.Credit_Limit_NR = Me.Credit_Limit_NR
        cln.Creat_BY = Me.Creat_BY
        cln.Creat_DT = Me.Creat_DT
        cln.Mod_BY = Me.Mod_BY
        cln.Mod_DT = Me.Mod_DT
        cln.Activ_YN = Me.Activ_YN
        cln.Email_TX = Me.Email_TX
        cln.Web_TX = Me.Web_TX
        cln.Address_TX = Me.Address_TX
        cln.City_TX = Me.City_TX
        cln.State_TX = Me.State_TX
        cln.Zip_TX = Me.Zip_TX
        cln.Country_TX = Me.Country_TX
        cln.Ref_Address_CD = Me.Ref_Address_CD
        cln.Home_Phone = Me.Home_Phone
        cln.Cell_Phone = Me.Cell_Phone
        cln.Fax_Phone = Me.Fax_Phone
        cln.FullName = Me.FullName
        cln.Address_ID = Me.Address_ID
        cln.ShipAddress = Me.ShipAddress
        cln.ShipCity = Me.ShipCity
        cln.ShipState = Me.ShipState
        cln.ShipZip = Me.ShipZip
        cln.ShipCountry = Me.ShipCountry
        cln.ShipAddress_ID = Me.ShipAddress_ID
        cln.Accounting_Link_ID = Me.Accounting_Link_ID
        cln.Last_Sync_DT = Me.Last_Sync_DT
        cln.Default_Terms_ID = Me.Default_Terms_ID
        cln.Web_Link_ID = Me.Web_Link_ID
        cln.Terms_Accounting_Link_ID = Me.Terms_Accounting_Link_ID
        ' The clone's m_Dto is unset, so its child dto methods have nothing to work on until
        ' GetDto or LoadDataFromDto runs on it.
        Return cln
    End Function
#End Region

End Class
