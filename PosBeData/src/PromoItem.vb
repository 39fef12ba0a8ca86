Imports System
Imports System.Collections.Generic
Imports GalriVik
Imports PosCommon
Partial Public Class PromoItem
    Inherits GalriVik.BaseBizDataObject
#Region " Public Properties "
    ''' <summary>
    ''' Defaults for a new promotion row: active, with the promotion active and starting now.
    ''' Start_DT includes the current time of day, not just the date. Store_ID gets 0 rather than
    ''' Nothing.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        ' Activ_YN and PromoActive_YN both start as "Y" but change independently afterward.
        ' Validate can turn Activ_YN to "N" on a blank code, and it never touches PromoActive_YN.
        ' Each assignment here goes through its setter, so on a fresh row with both fields empty
        ' each one raises a change event.
        Activ_YN = "Y"
        PromoActive_YN = "Y"
        ' Now gives the local clock time, so the stored value carries DateTimeKind.Local. Two
        ' defaults taken a moment apart differ in ticks and count as different values in the
        ' Start_DT setter.
        Start_DT = Now
        ' The literal 0 becomes a Nullable(Of Decimal) holding zero, so Store_ID.HasValue is True
        ' afterward and GetDto sends 0, not an empty value.
        Store_ID = 0
    End Sub

    ''' <summary>
    ''' Fills item details when PrimaryItemNum changes. Base validation runs first for every
    ''' property. The clearing and the lookup run only for PrimaryItemNum, and only while
    ''' ForceValidate is True.
    ''' </summary>
    Protected Overrides Sub Validate(ByVal prop As String)
        ' Runs before the PrimaryItemNum branch and regardless of ForceValidate, so whatever
        ' checks the base class applies still happen while GetClone copies values with
        ' ForceValidate off.
        MyBase.Validate(prop)
        ' Both conditions are plain reads, so And evaluating both sides costs nothing. Any other
        ' property name, or ForceValidate False, ends the method right after the base call. For
        ' example, prop "Name_TX" with ForceValidate True skips everything below.
        If prop = "PrimaryItemNum" And m_ForceValidate Then
            ' Only space characters are trimmed. A value made only of spaces counts as blank, but
            ' a value holding a tab does not.
            If String.IsNullOrEmpty(PrimaryItemNum) OrElse PrimaryItemNum.Trim(" "c) = "" Then
                ' A blank code clears the looked-up details, marks the row inactive, and returns
                ' before any query runs. Item_ID keeps its previous value. Each assignment goes
                ' through its setter, so a field that is already blank raises no event.
                Name_TX = String.Empty
                Vendor_Name_TX = String.Empty
                Style_TX = String.Empty
                Size_TX = String.Empty
                Unit_Name_TX = String.Empty
                ' Assigning Nothing leaves the nullable with no value rather than 0. A cleared row
                ' therefore sends no color ID and no regular price through GetDto, and each setter
                ' raises an event only if a value was held before.
                Color_ID = Nothing
                RegPrice = Nothing
                ' Vendor_Part_No is cleared here, but a later match never refills it. After a
                ' blank code followed by a valid one, it stays blank unless something else sets
                ' it.
                Vendor_Part_No = String.Empty
                Activ_YN = "N"
                ' Leaving here also skips the DataManager lookup below, so a blank code is handled
                ' even on an item whose ParentList is not set.
                Exit Sub
            End If
            ' The query runs on the parent list's DataManager. The item must therefore belong to a
            ' PromoItemCollection before PrimaryItemNum is validated with ForceValidate on.
            Dim o As New V_ItemCollection(ParentList.DataManager)
            ' Matches the UPC exactly as stored, with no trimming, so leading or trailing spaces
            ' take part in the match.
            o.Query.SetWhere_UPC_TX_Equals(PrimaryItemNum)
            ' No result is cached. Each time a non-blank code is validated the query runs again,
            ' even when the code equals the one looked up the time before.
            o.LoadDataUsingQuery()
            ' With several matches the first row wins. With no match, every field keeps its
            ' current value, including details filled in by an earlier code.
            If o.Count > 0 Then
                ' A match fills these eight fields only. Vendor_Part_No and Activ_YN are left as
                ' they are, so a row set to "N" by an earlier blank code keeps "N" here.
                Item_ID = o(0).Item_ID
                ' Each copy goes through the setter, so only fields whose value differs from the
                ' current one raise events. For example, moving to another item with the same
                ' Size_TX raises no Size_TX event, while a different Name_TX raises one.
                Name_TX = o(0).Name_TX
                Vendor_Name_TX = o(0).Vendor_Name_TX
                Style_TX = o(0).Style_TX
                Size_TX = o(0).Size_TX
                Unit_Name_TX = o(0).Unit_Name_TX
                ' Unlike the no-match case, a match overwrites every one of these fields, even
                ' with an empty value. A found item whose Color_ID has no value clears the color
                ' held from an earlier item. A found Nothing or "" string clears a field that held
                ' text, following the setters' blank rule.
                Color_ID = o(0).Color_ID
                ' RegPrice takes the item's Reg_Price_NR value.
                RegPrice = o(0).Reg_Price_NR
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults to True. When False, Validate still runs the base validation but skips the
    ''' PrimaryItemNum clearing and lookup.
    ''' </summary>
    Private m_ForceValidate As Boolean = True
    ''' <summary>
    ''' GetClone turns this off while it copies values and turns it back on at the end. Code that
    ''' does the same must restore it itself, since nothing else in this class resets it.
    ''' </summary>
    Public Property ForceValidate() As Boolean
        Get
            Return m_ForceValidate
        End Get
        Set(ByVal value As Boolean)
            ' Takes effect from the next Validate call. Changing it neither re-runs a lookup nor
            ' undoes one already done.
            m_ForceValidate = value
        End Set
    End Property
    ''' <summary>
    ''' LoadNew is supplied by the base class; the parameterised constructor does not call it.
    ''' </summary>
    Public Sub New()
        ' Field initialisers run before this body, so m_ForceValidate is already True when LoadNew
        ' runs.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Builds an item from a full set of column values. There is one parameter per property, in the
    ''' same order as the properties below. Swapping two arguments of the same type still compiles,
    ''' so callers must keep this order.
    ''' </summary>
    Public Sub New( _
            ByVal nItem_ID As System.Nullable(Of Decimal), _
            ByVal nPromo_ID As System.Nullable(Of Decimal), _
            ByVal nName_TX As String, _
            ByVal nStyle_TX As String, _
            ByVal nSize_TX As String, _
            ByVal nColor_ID As System.Nullable(Of Decimal), _
            ByVal nMfg_ID As System.Nullable(Of Decimal), _
            ByVal nRef_Item_CD As String, _
            ByVal nPromo_Name_TX As String, _
            ByVal nStore_ID As System.Nullable(Of Decimal), _
            ByVal nStart_DT As System.Nullable(Of Date), _
            ByVal nEnd_DT As System.Nullable(Of Date), _
            ByVal nPromo_Type As String, _
            ByVal nPrimaryItemNum As String, _
            ByVal nVendor_ID As System.Nullable(Of Decimal), _
            ByVal nVendor_Name_TX As String, _
            ByVal nVendor_YN As String, _
            ByVal nMfg_YN As String, _
            ByVal nRain_Check_YN As String, _
            ByVal nPromoPrice_ID As System.Nullable(Of Decimal), _
            ByVal nPromo_Split_Price_NR As System.Nullable(Of Decimal), _
            ByVal nPromo_Tier_Type As String, _
            ByVal nRegPrice As System.Nullable(Of Decimal), _
            ByVal nPromoPrice As System.Nullable(Of Decimal), _
            ByVal nMixMatchPrice As System.Nullable(Of Decimal), _
            ByVal nMixMatchID As System.Nullable(Of Decimal), _
            ByVal nRef_Mix_Match_CD As String, _
            ByVal nMix_Match_Qty As System.Nullable(Of Decimal), _
            ByVal nPromoActive_YN As String, _
            ByVal nCreat_BY As String, _
            ByVal nCreat_DT As System.Nullable(Of Date), _
            ByVal nMod_BY As String, _
            ByVal nMod_DT As System.Nullable(Of Date), _
            ByVal nActiv_YN As String, _
            ByVal nRef_Unit_CD As System.Nullable(Of Decimal), _
            ByVal nUnit_Name_TX As String, _
            ByVal nCombination_YN As String, _
            ByVal nSetCombinaton_YN As String, _
            ByVal nVendor_Part_No As String, _
            ByVal nPLU_TX As String, _
            ByVal nDept_Num_ID As System.Nullable(Of Decimal), _
            ByVal nTransmitToScale_YN As String, _
            ByVal nSendSpecialPrices_YN As String)

        ' Writes the backing fields directly. No change notifications fire, and PrimaryItemNum is
        ' not validated, so no item lookup happens. This constructor does not call LoadNew or
        ' AcceptChanges, so the Original* values reflect these arguments only after AcceptChanges
        ' is called. DtoGUID and ParentList are not set.
        m_Item_ID = nItem_ID
        ' Each backing field takes the parameter of the same name one to one. The argument
        ' position is the only link between caller and field.
        m_Promo_ID = nPromo_ID
        m_Name_TX = nName_TX
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Color_ID = nColor_ID
        m_Mfg_ID = nMfg_ID
        m_Ref_Item_CD = nRef_Item_CD
        m_Promo_Name_TX = nPromo_Name_TX
        ' Unlike LoadDefaults, nothing fills in missing arguments. Store_ID stays empty here when
        ' Nothing is passed, rather than becoming 0.
        m_Store_ID = nStore_ID
        ' Start_DT is not set to Now when Nothing is passed, so such a row has no start date.
        m_Start_DT = nStart_DT
        m_End_DT = nEnd_DT
        m_Promo_Type = nPromo_Type
        ' The item code is stored as passed, spaces included. The Name_TX, Vendor_Name_TX and
        ' other detail arguments are taken as given even if a UPC lookup on this code would return
        ' different values.
        m_PrimaryItemNum = nPrimaryItemNum
        m_Vendor_ID = nVendor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Vendor_YN = nVendor_YN
        m_Mfg_YN = nMfg_YN
        m_Rain_Check_YN = nRain_Check_YN
        m_PromoPrice_ID = nPromoPrice_ID
        m_Promo_Split_Price_NR = nPromo_Split_Price_NR
        m_Promo_Tier_Type = nPromo_Tier_Type
        ' RegPrice comes from the argument rather than from an item's Reg_Price_NR, because no
        ' lookup runs in this constructor.
        m_RegPrice = nRegPrice
        m_PromoPrice = nPromoPrice
        m_MixMatchPrice = nMixMatchPrice
        m_MixMatchID = nMixMatchID
        m_Ref_Mix_Match_CD = nRef_Mix_Match_CD
        m_Mix_Match_Qty = nMix_Match_Qty
        ' PromoActive_YN gets no "Y" default here. Passing Nothing leaves the row with no
        ' promotion-active flag.
        m_PromoActive_YN = nPromoActive_YN
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        ' Activ_YN likewise has no default, and no blank-code rule applies: a blank
        ' nPrimaryItemNum with nActiv_YN "Y" yields a row marked "Y".
        m_Activ_YN = nActiv_YN
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Unit_Name_TX = nUnit_Name_TX
        m_Combination_YN = nCombination_YN
        m_SetCombinaton_YN = nSetCombinaton_YN
        m_Vendor_Part_No = nVendor_Part_No
        m_PLU_TX = nPLU_TX
        m_Dept_Num_ID = nDept_Num_ID
        m_TransmitToScale_YN = nTransmitToScale_YN
        ' m_ParentList and this class's Org* and m_Old* fields keep their default values, so every
        ' Original* property reads Nothing until AcceptChanges runs.
        m_SendSpecialPrices_YN = nSendSpecialPrices_YN
    End Sub

    ''' <summary>
    ''' Set by the owning collection. Validate reads its DataManager for the item lookup, and
    ''' CancelEdit removes a new item from it.
    ''' </summary>
    Friend m_ParentList As PromoItemCollection
    ''' <summary>
    ''' Assigning here does not add the item to the collection or take it out of an earlier one. It
    ''' only changes which collection Validate and CancelEdit use. Because m_ParentList is Friend,
    ''' code in the same assembly can set the field directly with the same effect.
    ''' </summary>
    Public Property ParentList() As PromoItemCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As PromoItemCollection)
            ' No change event is raised, and no lookup runs again when the list changes.
            m_ParentList = Value
        End Set
    End Property
    ''' <summary>
    ''' Records the current values as the originals read by the Original* properties, then lets the
    ''' base class finish. A new property needs a line here and in BeginEdit, CancelEdit,
    ''' LoadDataFromDto, GetDto and GetClone. Otherwise it will not be tracked, restored,
    ''' transferred or copied.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Reads the backing fields rather than the getters. Both give the same values, since each
        ' getter returns its field unchanged.
        m_OrgItem_ID = m_Item_ID
        m_OrgPromo_ID = m_Promo_ID
        m_OrgName_TX = m_Name_TX
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgColor_ID = m_Color_ID
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgPromo_Name_TX = m_Promo_Name_TX
        m_OrgStore_ID = m_Store_ID
        m_OrgStart_DT = m_Start_DT
        m_OrgEnd_DT = m_End_DT
        m_OrgPromo_Type = m_Promo_Type
        ' The item code is recorded untrimmed, as stored, so "123 " and "123" count as different
        ' originals.
        m_OrgPrimaryItemNum = m_PrimaryItemNum
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgVendor_YN = m_Vendor_YN
        m_OrgMfg_YN = m_Mfg_YN
        m_OrgRain_Check_YN = m_Rain_Check_YN
        m_OrgPromoPrice_ID = m_PromoPrice_ID
        m_OrgPromo_Split_Price_NR = m_Promo_Split_Price_NR
        m_OrgPromo_Tier_Type = m_Promo_Tier_Type
        m_OrgRegPrice = m_RegPrice
        m_OrgPromoPrice = m_PromoPrice
        m_OrgMixMatchPrice = m_MixMatchPrice
        m_OrgMixMatchID = m_MixMatchID
        m_OrgRef_Mix_Match_CD = m_Ref_Mix_Match_CD
        m_OrgMix_Match_Qty = m_Mix_Match_Qty
        m_OrgPromoActive_YN = m_PromoActive_YN
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        ' The recorded Activ_YN is the value after any Validate clearing, for example "N" if a
        ' blank code was validated before this call.
        m_OrgActiv_YN = m_Activ_YN
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgCombination_YN = m_Combination_YN
        m_OrgSetCombinaton_YN = m_SetCombinaton_YN
        m_OrgVendor_Part_No = m_Vendor_Part_No
        m_OrgPLU_TX = m_PLU_TX
        m_OrgDept_Num_ID = m_Dept_Num_ID
        m_OrgTransmitToScale_YN = m_TransmitToScale_YN
        ' This method itself leaves the m_Old* edit snapshot as it is; only the Org* fields move
        ' here.
        m_OrgSendSpecialPrices_YN = m_SendSpecialPrices_YN
        ' The base call comes after every Org* copy, so the originals already match the current
        ' values when it runs.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Edit-session snapshot taken by BeginEdit and restored by CancelEdit. It is kept apart from
    ''' the Org* fields, which hold the last accepted values, so starting or cancelling an edit
    ''' never moves the originals.
    ''' </summary>
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Every m_Old* field holds Nothing until BeginEdit first copies into it. CancelEdit reads them
    ''' only while m_Editing is True.
    ''' </summary>
    Private m_OldPromo_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldColor_ID As System.Nullable(Of Decimal)
    Private m_OldMfg_ID As System.Nullable(Of Decimal)
    Private m_OldRef_Item_CD As String
    Private m_OldPromo_Name_TX As String
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_OldStart_DT As System.Nullable(Of Date)
    Private m_OldEnd_DT As System.Nullable(Of Date)
    Private m_OldPromo_Type As String
    ''' <summary>
    ''' The snapshot keeps PrimaryItemNum together with the details the lookup filled in from it.
    ''' Cancelling therefore restores a matching pair without a new query.
    ''' </summary>
    Private m_OldPrimaryItemNum As String
    Private m_OldVendor_ID As System.Nullable(Of Decimal)
    Private m_OldVendor_Name_TX As String
    Private m_OldVendor_YN As String
    Private m_OldMfg_YN As String
    Private m_OldRain_Check_YN As String
    Private m_OldPromoPrice_ID As System.Nullable(Of Decimal)
    Private m_OldPromo_Split_Price_NR As System.Nullable(Of Decimal)
    Private m_OldPromo_Tier_Type As String
    ''' <summary>
    ''' The snapshot copies the Decimal as stored, so a restore brings back 2.50 exactly as it was
    ''' held, with its scale intact.
    ''' </summary>
    Private m_OldRegPrice As System.Nullable(Of Decimal)
    Private m_OldPromoPrice As System.Nullable(Of Decimal)
    Private m_OldMixMatchPrice As System.Nullable(Of Decimal)
    Private m_OldMixMatchID As System.Nullable(Of Decimal)
    Private m_OldRef_Mix_Match_CD As String
    Private m_OldMix_Match_Qty As System.Nullable(Of Decimal)
    Private m_OldPromoActive_YN As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldActiv_YN As String
    Private m_OldRef_Unit_CD As System.Nullable(Of Decimal)
    Private m_OldUnit_Name_TX As String
    Private m_OldCombination_YN As String
    Private m_OldSetCombinaton_YN As String
    Private m_OldVendor_Part_No As String
    Private m_OldPLU_TX As String
    Private m_OldDept_Num_ID As System.Nullable(Of Decimal)
    Private m_OldTransmitToScale_YN As String
    Private m_OldSendSpecialPrices_YN As String

    ''' <summary>
    ''' Only the first BeginEdit of a session takes a snapshot. Repeated calls keep the earlier one,
    ''' so CancelEdit returns to the state before editing began, not to the state at the last call.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing = False Then
            ' Reads the backing fields directly, so taking the snapshot involves no getters and
            ' raises no events.
            m_OldItem_ID = m_Item_ID
            m_OldPromo_ID = m_Promo_ID
            m_OldName_TX = m_Name_TX
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldColor_ID = m_Color_ID
            m_OldMfg_ID = m_Mfg_ID
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_OldPromo_Name_TX = m_Promo_Name_TX
            m_OldStore_ID = m_Store_ID
            m_OldStart_DT = m_Start_DT
            m_OldEnd_DT = m_End_DT
            m_OldPromo_Type = m_Promo_Type
            m_OldPrimaryItemNum = m_PrimaryItemNum
            m_OldVendor_ID = m_Vendor_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldVendor_YN = m_Vendor_YN
            m_OldMfg_YN = m_Mfg_YN
            m_OldRain_Check_YN = m_Rain_Check_YN
            m_OldPromoPrice_ID = m_PromoPrice_ID
            m_OldPromo_Split_Price_NR = m_Promo_Split_Price_NR
            m_OldPromo_Tier_Type = m_Promo_Tier_Type
            m_OldRegPrice = m_RegPrice
            m_OldPromoPrice = m_PromoPrice
            m_OldMixMatchPrice = m_MixMatchPrice
            m_OldMixMatchID = m_MixMatchID
            m_OldRef_Mix_Match_CD = m_Ref_Mix_Match_CD
            m_OldMix_Match_Qty = m_Mix_Match_Qty
            m_OldPromoActive_YN = m_PromoActive_YN
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldCombination_YN = m_Combination_YN
            m_OldSetCombinaton_YN = m_SetCombinaton_YN
            m_OldVendor_Part_No = m_Vendor_Part_No
            m_OldPLU_TX = m_PLU_TX
            m_OldDept_Num_ID = m_Dept_Num_ID
            m_OldTransmitToScale_YN = m_TransmitToScale_YN
            m_OldSendSpecialPrices_YN = m_SendSpecialPrices_YN
        End If
        ' Set on every call, even a repeated one. In this class only CancelEdit sets it back to
        ' False.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Has two separate effects: the restore needs an open session, and the removal of a new object
    ''' from its list does not. On an object that is not new, with no session open, the call only
    ''' leaves m_Editing False.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            ' Restores the backing fields directly. No change notifications fire for the reverted
            ' values, and no validation runs for the restored PrimaryItemNum.
            m_Item_ID = m_OldItem_ID
            m_Promo_ID = m_OldPromo_ID
            m_Name_TX = m_OldName_TX
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Color_ID = m_OldColor_ID
            m_Mfg_ID = m_OldMfg_ID
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_Promo_Name_TX = m_OldPromo_Name_TX
            m_Store_ID = m_OldStore_ID
            m_Start_DT = m_OldStart_DT
            m_End_DT = m_OldEnd_DT
            m_Promo_Type = m_OldPromo_Type
            ' PrimaryItemNum is written without its setter, so any reaction to item-code changes
            ' does not run for the restored value.
            m_PrimaryItemNum = m_OldPrimaryItemNum
            m_Vendor_ID = m_OldVendor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Vendor_YN = m_OldVendor_YN
            m_Mfg_YN = m_OldMfg_YN
            m_Rain_Check_YN = m_OldRain_Check_YN
            m_PromoPrice_ID = m_OldPromoPrice_ID
            m_Promo_Split_Price_NR = m_OldPromo_Split_Price_NR
            m_Promo_Tier_Type = m_OldPromo_Tier_Type
            m_RegPrice = m_OldRegPrice
            m_PromoPrice = m_OldPromoPrice
            m_MixMatchPrice = m_OldMixMatchPrice
            m_MixMatchID = m_OldMixMatchID
            m_Ref_Mix_Match_CD = m_OldRef_Mix_Match_CD
            m_Mix_Match_Qty = m_OldMix_Match_Qty
            m_PromoActive_YN = m_OldPromoActive_YN
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            ' Activ_YN goes back to its value at BeginEdit. For example, it becomes "Y" again
            ' after a blank code during the edit set it to "N".
            m_Activ_YN = m_OldActiv_YN
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Combination_YN = m_OldCombination_YN
            m_SetCombinaton_YN = m_OldSetCombinaton_YN
            m_Vendor_Part_No = m_OldVendor_Part_No
            m_PLU_TX = m_OldPLU_TX
            m_Dept_Num_ID = m_OldDept_Num_ID
            m_TransmitToScale_YN = m_OldTransmitToScale_YN
            ' Only data fields are restored. DtoGUID, ParentList, ForceValidate, IsDeleted and the
            ' Org* originals keep their current values.
            m_SendSpecialPrices_YN = m_OldSendSpecialPrices_YN
        End If
        ' A new object is taken out of its parent list on cancel even when no edit session was
        ' open. VB reads this as Not (m_ParentList Is Nothing), so an item with no parent list is
        ' simply left alone.
        If m_NewObject And Not m_ParentList Is Nothing Then
            ' This runs after the restore, so a new object leaves the list already holding its
            ' pre-edit values.
            m_ParentList.Remove(Me)
        End If
        ' Closes the session so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub


    ''' <summary>
    ''' Ties this object to the DTO it was loaded from or sent as. LoadDataFromDto copies it in, and
    ''' GetDto copies it out.
    ''' </summary>
    Dim m_DtoGUID As Guid
    ''' <summary>
    ''' Plain storage with no change event, unlike the data properties, so assigning it never goes
    ''' through NotifyPropertyChanged.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Dim m_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Validate writes this from the first matching item. The constructor, DTO load, clone and edit
    ''' restore set it straight from their own sources.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            ' The If yields Nothing when the field has no value and the stored value otherwise, so
            ' the result always equals the field. Every nullable getter below has this same form.
            Return If(System.Nullable.Equals(m_Item_ID, Nothing), Nothing, m_Item_ID)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Raises a change only on a real transition: from no value to a value, from a value to
            ' none, or from one value to a different one. Assigning the stored value again, or
            ' Nothing over Nothing, leaves both the field and the listeners untouched. Every
            ' nullable property below follows this same rule.
            If Value.HasValue = True And m_Item_ID.HasValue = False Then
                ' The field is written before the event fires, so a listener reading Item_ID
                ' during the notification already sees the new value. Every setter below keeps
                ' this order.
                m_Item_ID = Value
                ' The string must match the property name exactly. Renaming the property without
                ' changing this string would send events under the old name.
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue = True And Value.HasValue = False Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            Else
                ' Worked case: with 5 stored, assigning 5 or 5.00 fails the Not Value.Equals test
                ' and nothing happens. Assigning 7 passes all three tests, stores 7 and raises one
                ' Item_ID event.
                If Value.HasValue = True AndAlso m_Item_ID.HasValue = True AndAlso Not Value.Equals(m_Item_ID) Then
                    m_Item_ID = Value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property
    Dim m_Promo_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Neither Validate nor LoadDefaults writes Promo_ID. Its value comes from the constructor, the
    ''' DTO load, a clone, an edit restore or a direct assignment.
    ''' </summary>
    Public Property Promo_ID() As System.Nullable(Of Decimal)
        Get
            Return If(System.Nullable.Equals(m_Promo_ID, Nothing), Nothing, m_Promo_ID)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Promo_ID.HasValue = False Then
                m_Promo_ID = Value
                NotifyPropertyChanged("Promo_ID")
            ElseIf m_Promo_ID.HasValue = True And Value.HasValue = False Then
                m_Promo_ID = Value
                NotifyPropertyChanged("Promo_ID")
            Else
                If Value.HasValue = True AndAlso m_Promo_ID.HasValue = True AndAlso Not Value.Equals(m_Promo_ID) Then
                    m_Promo_ID = Value
                    NotifyPropertyChanged("Promo_ID")
                End If
            End If
        End Set
    End Property
    Dim m_Name_TX As String
    ''' <summary>
    ''' Validate clears this on a blank code and refills it from the first matching item.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string count as the same blank value here. Assigning "" over
            ' Nothing, or Nothing over "", changes nothing and raises no event, so the field keeps
            ' whichever blank form it already had. Every string property below follows this same
            ' rule.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                ' A new value is stored as passed, without trimming. " " over Nothing counts as a
                ' value and keeps its space.
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                ' When a real value is cleared, the blank form passed is the one stored.
                ' Validate's String.Empty leaves "" here, not Nothing, and GetDto later sends "".
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            Else
                ' String.Equals is ordinal and case-sensitive, so "abc" replaced by "ABC" is a
                ' change and raises an event. A value made of spaces counts as a real value here,
                ' not as blank.
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                    m_Name_TX = Value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If
        End Set
    End Property
    Dim m_Style_TX As String
    ''' <summary>
    ''' Set by Validate alongside Name_TX: cleared on a blank code, copied from the first match
    ''' otherwise.
    ''' </summary>
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not Value.Equals(m_Style_TX) Then
                    m_Style_TX = Value
                    NotifyPropertyChanged("Style_TX")
                End If
            End If
        End Set
    End Property
    Dim m_Size_TX As String
    ''' <summary>
    ''' Follows the same lookup rule as Style_TX. A found item with an empty size clears a size held
    ''' from an earlier item.
    ''' </summary>
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not Value.Equals(m_Size_TX) Then
                    m_Size_TX = Value
                    NotifyPropertyChanged("Size_TX")
                End If
            End If
        End Set
    End Property
    Dim m_Color_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Validate assigns Nothing on a blank code. That clears a stored color with one event and does
    ''' nothing when no color is held.
    ''' </summary>
    Public Property Color_ID() As System.Nullable(Of Decimal)
        Get
            Return If(System.Nullable.Equals(m_Color_ID, Nothing), Nothing, m_Color_ID)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Color_ID.HasValue = False Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf m_Color_ID.HasValue = True And Value.HasValue = False Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            Else
                If Value.HasValue = True AndAlso m_Color_ID.HasValue = True AndAlso Not Value.Equals(m_Color_ID) Then
                    m_Color_ID = Value
                    NotifyPropertyChanged("Color_ID")
                End If
            End If
        End Set
    End Property
    Dim m_Mfg_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The lookup does not set Mfg_ID, so a manufacturer ID from an earlier item stays when
    ''' PrimaryItemNum changes to another item.
    ''' </summary>
    Public Property Mfg_ID() As System.Nullable(Of Decimal)
        Get
            Return If(System.Nullable.Equals(m_Mfg_ID, Nothing), Nothing, m_Mfg_ID)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Mfg_ID.HasValue = False Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue = True And Value.HasValue = False Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            Else
                If Value.HasValue = True AndAlso m_Mfg_ID.HasValue = True AndAlso Not Value.Equals(m_Mfg_ID) Then
                    m_Mfg_ID = Value
                    NotifyPropertyChanged("Mfg_ID")
                End If
            End If
        End Set
    End Property
    Dim m_Ref_Item_CD As String
    ''' <summary>
    ''' The lookup does not refresh Ref_Item_CD either, so it keeps its value when the item code
    ''' changes.
    ''' </summary>
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Not Value.Equals(m_Ref_Item_CD) Then
                    m_Ref_Item_CD = Value
                    NotifyPropertyChanged("Ref_Item_CD")
                End If
            End If
        End Set
    End Property
    Dim m_Promo_Name_TX As String
    ''' <summary>
    ''' Validate never writes this, so item-code changes do not touch the promotion name.
    ''' </summary>
    Public Property Promo_Name_TX() As String
        Get
            Return m_Promo_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Promo_Name_TX) Then
                m_Promo_Name_TX = Value
                NotifyPropertyChanged("Promo_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Promo_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Promo_Name_TX = Value
                NotifyPropertyChanged("Promo_Name_TX")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Promo_Name_TX) AndAlso Not Value.Equals(m_Promo_Name_TX) Then
                    m_Promo_Name_TX = Value
                    NotifyPropertyChanged("Promo_Name_TX")
                End If
            End If
        End Set
    End Property
    Dim m_Store_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' When LoadDefaults assigns 0 over an empty field, the first branch below applies and one
    ''' event is raised. Assigning 0 again over a stored 0 raises none.
    ''' </summary>
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            Return If(System.Nullable.Equals(m_Store_ID, Nothing), Nothing, m_Store_ID)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Store_ID.HasValue = False Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue = True And Value.HasValue = False Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            Else
                If Value.HasValue = True AndAlso m_Store_ID.HasValue = True AndAlso Not Value.Equals(m_Store_ID) Then
                    m_Store_ID = Value
                    NotifyPropertyChanged("Store_ID")
                End If
            End If
        End Set
    End Property
    Dim m_Start_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' LoadDefaults fills this with the current time. The parameterised constructor and the DTO
    ''' load take the value they are given, which may be Nothing.
    ''' </summary>
    Public Property Start_DT() As System.Nullable(Of Date)
        Get
            Return If(System.Nullable.Equals(m_Start_DT, Nothing), Nothing, m_Start_DT)
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue = True And m_Start_DT.HasValue = False Then
                m_Start_DT = Value
                NotifyPropertyChanged("Start_DT")
            ElseIf m_Start_DT.HasValue = True And Value.HasValue = False Then
                m_Start_DT = Value
                NotifyPropertyChanged("Start_DT")
            Else
                ' DateTime equality compares ticks only. The same instant with a different
                ' DateTimeKind is not treated as a change, and the stored Kind stays as it was.
                If Value.HasValue = True AndAlso m_Start_DT.HasValue = True AndAlso Not Value.Equals(m_Start_DT) Then
                    m_Start_DT = Value
                    NotifyPropertyChanged("Start_DT")
                End If
            End If
        End Set
    End Property
    Dim m_End_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' LoadDefaults gives no end date, so a defaulted row has none until one is assigned.
    ''' </summary>
    Public Property End_DT() As System.Nullable(Of Date)
        Get
            Return If(System.Nullable.Equals(m_End_DT, Nothing), Nothing, m_End_DT)
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            ' Nothing here keeps End_DT after Start_DT. Either date can be set or cleared on its
            ' own.
            If Value.HasValue = True And m_End_DT.HasValue = False Then
                m_End_DT = Value
                NotifyPropertyChanged("End_DT")
            ElseIf m_End_DT.HasValue = True And Value.HasValue = False Then
                m_End_DT = Value
                NotifyPropertyChanged("End_DT")
            Else
                If Value.HasValue = True AndAlso m_End_DT.HasValue = True AndAlso Not Value.Equals(m_End_DT) Then
                    m_End_DT = Value
                    NotifyPropertyChanged("End_DT")
                End If
            End If
        End Set
    End Property
    Dim m_Promo_Type As String
    ''' <summary>
    ''' Any string is stored. No list of allowed promotion types is checked here.
    ''' </summary>
    Public Property Promo_Type() As String
        Get
            Return m_Promo_Type
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Promo_Type) Then
                m_Promo_Type = Value
                NotifyPropertyChanged("Promo_Type")
            ElseIf Not String.IsNullOrEmpty(m_Promo_Type) And String.IsNullOrEmpty(Value) Then
                m_Promo_Type = Value
                NotifyPropertyChanged("Promo_Type")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Promo_Type) AndAlso Not Value.Equals(m_Promo_Type) Then
                    m_Promo_Type = Value
                    NotifyPropertyChanged("Promo_Type")
                End If
            End If
        End Set
    End Property
    Dim m_PrimaryItemNum As String
    ''' <summary>
    ''' Validate reacts to changes here. A blank value clears the item details, and a value matching
    ''' a UPC fills them in. The value is stored untrimmed.
    ''' </summary>
    Public Property PrimaryItemNum() As String
        Get
            ' Returns the code exactly as stored, spaces included. The blank test in Validate
            ' trims only its own copy.
            Return m_PrimaryItemNum
        End Get
        Set(ByVal Value As String)
            ' Worked case: changing "123" to "123 " passes the final test below, raises an event
            ' and is kept with its trailing space. A lookup on the new value then searches for
            ' "123 ".
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PrimaryItemNum) Then
                m_PrimaryItemNum = Value
                NotifyPropertyChanged("PrimaryItemNum")
            ElseIf Not String.IsNullOrEmpty(m_PrimaryItemNum) And String.IsNullOrEmpty(Value) Then
                ' Going from a code to "" or Nothing raises an event. Going from Nothing to "", or
                ' back, raises none, so nothing listening for this property hears about that
                ' switch.
                m_PrimaryItemNum = Value
                NotifyPropertyChanged("PrimaryItemNum")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PrimaryItemNum) AndAlso Not Value.Equals(m_PrimaryItemNum) Then
                    m_PrimaryItemNum = Value
                    NotifyPropertyChanged("PrimaryItemNum")
                End If
            End If
        End Set
    End Property
    Dim m_Vendor_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The lookup fills Vendor_Name_TX but not Vendor_ID. After a code change, the name can come
    ''' from the new item while Vendor_ID still holds the earlier one.
    ''' </summary>
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            Return If(System.Nullable.Equals(m_Vendor_ID, Nothing), Nothing, m_Vendor_ID)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Vendor_ID.HasValue = False Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue = True And Value.HasValue = False Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            Else
                If Value.HasValue = True AndAlso m_Vendor_ID.HasValue = True AndAlso Not Value.Equals(m_Vendor_ID) Then
                    m_Vendor_ID = Value
                    NotifyPropertyChanged("Vendor_ID")
                End If
            End If
        End Set
    End Property
    Dim m_Vendor_Name_TX As String
    ''' <summary>
    ''' Cleared and refilled by Validate like Name_TX, so it tracks the last matched item rather
    ''' than Vendor_ID.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not Value.Equals(m_Vendor_Name_TX) Then
                    m_Vendor_Name_TX = Value
                    NotifyPropertyChanged("Vendor_Name_TX")
                End If
            End If
        End Set
    End Property
    Dim m_Vendor_YN As String
    ''' <summary>
    ''' Any string is accepted, and nothing here limits the value to "Y" or "N". "y" counts as
    ''' different from "Y" under the case-sensitive comparison, so that swap raises an event.
    ''' </summary>
    Public Property Vendor_YN() As String
        Get
            Return m_Vendor_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_YN) Then
                m_Vendor_YN = Value
                NotifyPropertyChanged("Vendor_YN")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_YN) And String.IsNullOrEmpty(Value) Then
                m_Vendor_YN = Value
                NotifyPropertyChanged("Vendor_YN")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_YN) AndAlso Not Value.Equals(m_Vendor_YN) Then
                    m_Vendor_YN = Value
                    NotifyPropertyChanged("Vendor_YN")
                End If
            End If
        End Set
    End Property
    Dim m_Mfg_YN As String
    ''' <summary>
    ''' Same open range as Vendor_YN: the setter checks only blank versus value and exact equality.
    ''' </summary>
    Public Property Mfg_YN() As String
        Get
            Return m_Mfg_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mfg_YN) Then
                m_Mfg_YN = Value
                NotifyPropertyChanged("Mfg_YN")
            ElseIf Not String.IsNullOrEmpty(m_Mfg_YN) And String.IsNullOrEmpty(Value) Then
                m_Mfg_YN = Value
                NotifyPropertyChanged("Mfg_YN")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mfg_YN) AndAlso Not Value.Equals(m_Mfg_YN) Then
                    m_Mfg_YN = Value
                    NotifyPropertyChanged("Mfg_YN")
                End If
            End If
        End Set
    End Property
    Dim m_Rain_Check_YN As String
    ''' <summary>
    ''' No default is set for this flag in LoadDefaults, so a defaulted row holds whatever LoadNew
    ''' left.
    ''' </summary>
    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Rain_Check_YN) Then
                m_Rain_Check_YN = Value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(m_Rain_Check_YN) And String.IsNullOrEmpty(Value) Then
                m_Rain_Check_YN = Value
                NotifyPropertyChanged("Rain_Check_YN")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Rain_Check_YN) AndAlso Not Value.Equals(m_Rain_Check_YN) Then
                    m_Rain_Check_YN = Value
                    NotifyPropertyChanged("Rain_Check_YN")
                End If
            End If
        End Set
    End Property
    Dim m_PromoPrice_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' PkId reads this property, so changing it changes the row's key as the base class sees it.
    ''' </summary>
    Public Property PromoPrice_ID() As System.Nullable(Of Decimal)
        Get
            Return If(System.Nullable.Equals(m_PromoPrice_ID, Nothing), Nothing, m_PromoPrice_ID)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_PromoPrice_ID.HasValue = False Then
                m_PromoPrice_ID = Value
                NotifyPropertyChanged("PromoPrice_ID")
            ElseIf m_PromoPrice_ID.HasValue = True And Value.HasValue = False Then
                m_PromoPrice_ID = Value
                NotifyPropertyChanged("PromoPrice_ID")
            Else
                If Value.HasValue = True AndAlso m_PromoPrice_ID.HasValue = True AndAlso Not Value.Equals(m_PromoPrice_ID) Then
                    m_PromoPrice_ID = Value
                    NotifyPropertyChanged("PromoPrice_ID")
                End If
            End If
        End Set
    End Property
    Dim m_Promo_Split_Price_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' No range check and no relation to PromoPrice or RegPrice apply here; the value is stored as
    ''' given.
    ''' </summary>
    Public Property Promo_Split_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return If(System.Nullable.Equals(m_Promo_Split_Price_NR, Nothing), Nothing, m_Promo_Split_Price_NR)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Promo_Split_Price_NR.HasValue = False Then
                m_Promo_Split_Price_NR = Value
                NotifyPropertyChanged("Promo_Split_Price_NR")
            ElseIf m_Promo_Split_Price_NR.HasValue = True And Value.HasValue = False Then
                m_Promo_Split_Price_NR = Value
                NotifyPropertyChanged("Promo_Split_Price_NR")
            Else
                If Value.HasValue = True AndAlso m_Promo_Split_Price_NR.HasValue = True AndAlso Not Value.Equals(m_Promo_Split_Price_NR) Then
                    m_Promo_Split_Price_NR = Value
                    NotifyPropertyChanged("Promo_Split_Price_NR")
                End If
            End If
        End Set
    End Property
    Dim m_Promo_Tier_Type As String
    ''' <summary>
    ''' Stored as any string, with no check against Promo_Type.
    ''' </summary>
    Public Property Promo_Tier_Type() As String
        Get
            Return m_Promo_Tier_Type
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Promo_Tier_Type) Then
                m_Promo_Tier_Type = Value
                NotifyPropertyChanged("Promo_Tier_Type")
            ElseIf Not String.IsNullOrEmpty(m_Promo_Tier_Type) And String.IsNullOrEmpty(Value) Then
                m_Promo_Tier_Type = Value
                NotifyPropertyChanged("Promo_Tier_Type")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Promo_Tier_Type) AndAlso Not Value.Equals(m_Promo_Tier_Type) Then
                    m_Promo_Tier_Type = Value
                    NotifyPropertyChanged("Promo_Tier_Type")
                End If
            End If
        End Set
    End Property
    Dim m_RegPrice As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Filled by the item lookup in Validate and cleared there when PrimaryItemNum is blank.
    ''' </summary>
    Public Property RegPrice() As System.Nullable(Of Decimal)
        Get
            ' A cleared RegPrice reads back as Nothing, which is also what GetDto sends for a row
            ' with a blank code.
            Return If(System.Nullable.Equals(m_RegPrice, Nothing), Nothing, m_RegPrice)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_RegPrice.HasValue = False Then
                m_RegPrice = Value
                NotifyPropertyChanged("RegPrice")
            ElseIf m_RegPrice.HasValue = True And Value.HasValue = False Then
                m_RegPrice = Value
                NotifyPropertyChanged("RegPrice")
            Else
                ' Decimal equality is numeric and ignores trailing zeros. With 2.50 stored,
                ' assigning 2.5 raises no event and the field keeps 2.50.
                If Value.HasValue = True AndAlso m_RegPrice.HasValue = True AndAlso Not Value.Equals(m_RegPrice) Then
                    m_RegPrice = Value
                    NotifyPropertyChanged("RegPrice")
                End If
            End If
        End Set
    End Property
    Dim m_PromoPrice As System.Nullable(Of Decimal)
    ''' <summary>
    ''' No rule here ties PromoPrice to RegPrice. A zero or negative value is stored as given.
    ''' </summary>
    Public Property PromoPrice() As System.Nullable(Of Decimal)
        Get
            ' Neither LoadDefaults nor Validate sets PromoPrice, so a new row has no promotion
            ' price until one is assigned.
            Return If(System.Nullable.Equals(m_PromoPrice, Nothing), Nothing, m_PromoPrice)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_PromoPrice.HasValue = False Then
                m_PromoPrice = Value
                NotifyPropertyChanged("PromoPrice")
            ElseIf m_PromoPrice.HasValue = True And Value.HasValue = False Then
                m_PromoPrice = Value
                NotifyPropertyChanged("PromoPrice")
            Else
                If Value.HasValue = True AndAlso m_PromoPrice.HasValue = True AndAlso Not Value.Equals(m_PromoPrice) Then
                    m_PromoPrice = Value
                    NotifyPropertyChanged("PromoPrice")
                End If
            End If
        End Set
    End Property
    Dim m_MixMatchPrice As System.Nullable(Of Decimal)
    ''' <summary>
    ''' No code in this class links MixMatchPrice to MixMatchID or Mix_Match_Qty; each of the three
    ''' is set on its own.
    ''' </summary>
    Public Property MixMatchPrice() As System.Nullable(Of Decimal)
        Get
            Return If(System.Nullable.Equals(m_MixMatchPrice, Nothing), Nothing, m_MixMatchPrice)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_MixMatchPrice.HasValue = False Then
                m_MixMatchPrice = Value
                NotifyPropertyChanged("MixMatchPrice")
            ElseIf m_MixMatchPrice.HasValue = True And Value.HasValue = False Then
                m_MixMatchPrice = Value
                NotifyPropertyChanged("MixMatchPrice")
            Else
                If Value.HasValue = True AndAlso m_MixMatchPrice.HasValue = True AndAlso Not Value.Equals(m_MixMatchPrice) Then
                    m_MixMatchPrice = Value
                    NotifyPropertyChanged("MixMatchPrice")
                End If
            End If
        End Set
    End Property
    Dim m_MixMatchID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' A numeric ID held as Decimal. Its equality ignores trailing zeros just as RegPrice's does.
    ''' </summary>
    Public Property MixMatchID() As System.Nullable(Of Decimal)
        Get
            Return If(System.Nullable.Equals(m_MixMatchID, Nothing), Nothing, m_MixMatchID)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_MixMatchID.HasValue = False Then
                m_MixMatchID = Value
                NotifyPropertyChanged("MixMatchID")
            ElseIf m_MixMatchID.HasValue = True And Value.HasValue = False Then
                m_MixMatchID = Value
                NotifyPropertyChanged("MixMatchID")
            Else
                If Value.HasValue = True AndAlso m_MixMatchID.HasValue = True AndAlso Not Value.Equals(m_MixMatchID) Then
                    m_MixMatchID = Value
                    NotifyPropertyChanged("MixMatchID")
                End If
            End If
        End Set
    End Property
    Dim m_Ref_Mix_Match_CD As String
    ''' <summary>
    ''' Stored as any string; it is not checked against MixMatchID.
    ''' </summary>
    Public Property Ref_Mix_Match_CD() As String
        Get
            Return m_Ref_Mix_Match_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Mix_Match_CD) Then
                m_Ref_Mix_Match_CD = Value
                NotifyPropertyChanged("Ref_Mix_Match_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Mix_Match_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Mix_Match_CD = Value
                NotifyPropertyChanged("Ref_Mix_Match_CD")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Mix_Match_CD) AndAlso Not Value.Equals(m_Ref_Mix_Match_CD) Then
                    m_Ref_Mix_Match_CD = Value
                    NotifyPropertyChanged("Ref_Mix_Match_CD")
                End If
            End If
        End Set
    End Property
    Dim m_Mix_Match_Qty As System.Nullable(Of Decimal)
    Public Property Mix_Match_Qty() As System.Nullable(Of Decimal)
        Get
            Return If(System.Nullable.Equals(m_Mix_Match_Qty, Nothing), Nothing, m_Mix_Match_Qty)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' No range check is applied. Zero or a negative quantity is stored as given.
            If Value.HasValue = True And m_Mix_Match_Qty.HasValue = False Then
                m_Mix_Match_Qty = Value
                NotifyPropertyChanged("Mix_Match_Qty")
            ElseIf m_Mix_Match_Qty.HasValue = True And Value.HasValue = False Then
                m_Mix_Match_Qty = Value
                NotifyPropertyChanged("Mix_Match_Qty")
            Else
                If Value.HasValue = True AndAlso m_Mix_Match_Qty.HasValue = True AndAlso Not Value.Equals(m_Mix_Match_Qty) Then
                    m_Mix_Match_Qty = Value
                    NotifyPropertyChanged("Mix_Match_Qty")
                End If
            End If
        End Set
    End Property
    Dim m_PromoActive_YN As String
    ''' <summary>
    ''' LoadDefaults sets "Y". Validate never changes it, even when it sets Activ_YN to "N".
    ''' </summary>
    Public Property PromoActive_YN() As String
        Get
            Return m_PromoActive_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PromoActive_YN) Then
                m_PromoActive_YN = Value
                NotifyPropertyChanged("PromoActive_YN")
            ElseIf Not String.IsNullOrEmpty(m_PromoActive_YN) And String.IsNullOrEmpty(Value) Then
                m_PromoActive_YN = Value
                NotifyPropertyChanged("PromoActive_YN")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PromoActive_YN) AndAlso Not Value.Equals(m_PromoActive_YN) Then
                    m_PromoActive_YN = Value
                    NotifyPropertyChanged("PromoActive_YN")
                End If
            End If
        End Set
    End Property
    Dim m_Creat_BY As String
    ''' <summary>
    ''' Nothing in this class stamps the creator or modifier fields or their dates. They hold
    ''' whatever the caller, DTO or constructor supplies.
    ''' </summary>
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
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                    m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property
    Dim m_Creat_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Dates compare by ticks, so 10:00:00.000 followed by 10:00:00.001 is a change and the second
    ''' assignment raises an event.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            Return If(System.Nullable.Equals(m_Creat_DT, Nothing), Nothing, m_Creat_DT)
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue = True And m_Creat_DT.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue = True And Value.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            Else
                If Value.HasValue = True AndAlso m_Creat_DT.HasValue = True AndAlso Not Value.Equals(m_Creat_DT) Then
                    m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property
    Dim m_Mod_BY As String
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
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                    m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property
    Dim m_Mod_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Mod_DT is not updated when other fields change; it moves only when assigned directly.
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            Return If(System.Nullable.Equals(m_Mod_DT, Nothing), Nothing, m_Mod_DT)
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue = True And m_Mod_DT.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue = True And Value.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            Else
                If Value.HasValue = True AndAlso m_Mod_DT.HasValue = True AndAlso Not Value.Equals(m_Mod_DT) Then
                    m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property
    Dim m_Activ_YN As String
    ''' <summary>
    ''' Validate sets this to "N" when PrimaryItemNum is blank. LoadDefaults sets it to "Y".
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            Else
                ' Worked case: Validate's "N" over a stored "Y" passes this test and raises an
                ' event. A second blank code finds "N" already stored and raises none.
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                    m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property
    Dim m_Ref_Unit_CD As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The lookup fills Unit_Name_TX but leaves Ref_Unit_CD, so after a code change the two can
    ''' come from different items.
    ''' </summary>
    Public Property Ref_Unit_CD() As System.Nullable(Of Decimal)
        Get
            Return If(System.Nullable.Equals(m_Ref_Unit_CD, Nothing), Nothing, m_Ref_Unit_CD)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Ref_Unit_CD.HasValue = False Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD.HasValue = True And Value.HasValue = False Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            Else
                If Value.HasValue = True AndAlso m_Ref_Unit_CD.HasValue = True AndAlso Not Value.Equals(m_Ref_Unit_CD) Then
                    m_Ref_Unit_CD = Value
                    NotifyPropertyChanged("Ref_Unit_CD")
                End If
            End If
        End Set
    End Property
    Dim m_Unit_Name_TX As String
    ''' <summary>
    ''' Cleared and refilled by Validate with the other lookup fields.
    ''' </summary>
    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not Value.Equals(m_Unit_Name_TX) Then
                    m_Unit_Name_TX = Value
                    NotifyPropertyChanged("Unit_Name_TX")
                End If
            End If
        End Set
    End Property
    Dim m_Combination_YN As String
    ''' <summary>
    ''' Stored as any string, like the other flag fields; nothing ties it to SetCombinaton_YN.
    ''' </summary>
    Public Property Combination_YN() As String
        Get
            Return m_Combination_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Combination_YN) Then
                m_Combination_YN = Value
                NotifyPropertyChanged("Combination_YN")
            ElseIf Not String.IsNullOrEmpty(m_Combination_YN) And String.IsNullOrEmpty(Value) Then
                m_Combination_YN = Value
                NotifyPropertyChanged("Combination_YN")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Combination_YN) AndAlso Not Value.Equals(m_Combination_YN) Then
                    m_Combination_YN = Value
                    NotifyPropertyChanged("Combination_YN")
                End If
            End If
        End Set
    End Property
    Dim m_SetCombinaton_YN As String
    Public Property SetCombinaton_YN() As String
        Get
            Return m_SetCombinaton_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SetCombinaton_YN) Then
                m_SetCombinaton_YN = Value
                NotifyPropertyChanged("SetCombinaton_YN")
            ElseIf Not String.IsNullOrEmpty(m_SetCombinaton_YN) And String.IsNullOrEmpty(Value) Then
                m_SetCombinaton_YN = Value
                NotifyPropertyChanged("SetCombinaton_YN")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SetCombinaton_YN) AndAlso Not Value.Equals(m_SetCombinaton_YN) Then
                    m_SetCombinaton_YN = Value
                    NotifyPropertyChanged("SetCombinaton_YN")
                End If
            End If
        End Set
    End Property
    Dim m_Vendor_Part_No As String
    ''' <summary>
    ''' Validate clears this on a blank code, but a successful lookup never fills it, so its value
    ''' comes from callers, loads or clones.
    ''' </summary>
    Public Property Vendor_Part_No() As String
        Get
            Return m_Vendor_Part_No
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Part_No) Then
                m_Vendor_Part_No = Value
                NotifyPropertyChanged("Vendor_Part_No")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Part_No) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Part_No = Value
                NotifyPropertyChanged("Vendor_Part_No")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Part_No) AndAlso Not Value.Equals(m_Vendor_Part_No) Then
                    m_Vendor_Part_No = Value
                    NotifyPropertyChanged("Vendor_Part_No")
                End If
            End If
        End Set
    End Property
    Dim m_PLU_TX As String
    ''' <summary>
    ''' Stored as any string. The lookup in Validate uses PrimaryItemNum, not this value.
    ''' </summary>
    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PLU_TX) Then
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(Value) Then
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PLU_TX) AndAlso Not Value.Equals(m_PLU_TX) Then
                    m_PLU_TX = Value
                    NotifyPropertyChanged("PLU_TX")
                End If
            End If
        End Set
    End Property
    Dim m_Dept_Num_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Nothing here rounds the value, so a fractional Decimal is kept as given.
    ''' </summary>
    Public Property Dept_Num_ID() As System.Nullable(Of Decimal)
        Get
            Return If(System.Nullable.Equals(m_Dept_Num_ID, Nothing), Nothing, m_Dept_Num_ID)
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Dept_Num_ID.HasValue = False Then
                m_Dept_Num_ID = Value
                NotifyPropertyChanged("Dept_Num_ID")
            ElseIf m_Dept_Num_ID.HasValue = True And Value.HasValue = False Then
                m_Dept_Num_ID = Value
                NotifyPropertyChanged("Dept_Num_ID")
            Else
                If Value.HasValue = True AndAlso m_Dept_Num_ID.HasValue = True AndAlso Not Value.Equals(m_Dept_Num_ID) Then
                    m_Dept_Num_ID = Value
                    NotifyPropertyChanged("Dept_Num_ID")
                End If
            End If
        End Set
    End Property
    Dim m_TransmitToScale_YN As String
    ''' <summary>
    ''' Same open flag range as the other _YN fields; no default is set in LoadDefaults.
    ''' </summary>
    Public Property TransmitToScale_YN() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_TransmitToScale_YN) Then
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not String.IsNullOrEmpty(m_TransmitToScale_YN) And String.IsNullOrEmpty(Value) Then
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_TransmitToScale_YN) AndAlso Not Value.Equals(m_TransmitToScale_YN) Then
                    m_TransmitToScale_YN = Value
                    NotifyPropertyChanged("TransmitToScale_YN")
                End If
            End If
        End Set
    End Property
    Dim m_SendSpecialPrices_YN As String
    ''' <summary>
    ''' Every per-field list in this class ends with this property, and a new property belongs after
    ''' it in each of those lists.
    ''' </summary>
    Public Property SendSpecialPrices_YN() As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SendSpecialPrices_YN) Then
                m_SendSpecialPrices_YN = Value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) And String.IsNullOrEmpty(Value) Then
                m_SendSpecialPrices_YN = Value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            Else
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) AndAlso Not Value.Equals(m_SendSpecialPrices_YN) Then
                    m_SendSpecialPrices_YN = Value
                    NotifyPropertyChanged("SendSpecialPrices_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Written only by AcceptChanges, so it reads Nothing until the first AcceptChanges call.
    ''' </summary>
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Holds the value recorded by the last AcceptChanges. Every Original* property below works the
    ''' same way, and none of them changes during an edit or a cancel.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns the field as is, without the If form the data getters use. The values read
            ' are the same either way.
            Return m_OrgItem_ID
        End Get
    End Property
    Private m_OrgPromo_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalPromo_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPromo_ID
        End Get
    End Property
    Private m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Private m_OrgStyle_TX As String
    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property
    Private m_OrgSize_TX As String
    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property
    Private m_OrgColor_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalColor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgColor_ID
        End Get
    End Property
    Private m_OrgMfg_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalMfg_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property
    Private m_OrgRef_Item_CD As String
    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property
    Private m_OrgPromo_Name_TX As String
    Public ReadOnly Property OriginalPromo_Name_TX() As String
        Get
            Return m_OrgPromo_Name_TX
        End Get
    End Property
    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Private m_OrgStart_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalStart_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgStart_DT
        End Get
    End Property
    Private m_OrgEnd_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalEnd_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgEnd_DT
        End Get
    End Property
    Private m_OrgPromo_Type As String
    Public ReadOnly Property OriginalPromo_Type() As String
        Get
            Return m_OrgPromo_Type
        End Get
    End Property
    Private m_OrgPrimaryItemNum As String
    ''' <summary>
    ''' Neither this nor PrimaryItemNum is trimmed, so comparing them treats "123" and "123 " as a
    ''' change.
    ''' </summary>
    Public ReadOnly Property OriginalPrimaryItemNum() As String
        Get
            Return m_OrgPrimaryItemNum
        End Get
    End Property
    Private m_OrgVendor_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property
    Private m_OrgVendor_Name_TX As String
    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property
    Private m_OrgVendor_YN As String
    Public ReadOnly Property OriginalVendor_YN() As String
        Get
            Return m_OrgVendor_YN
        End Get
    End Property
    Private m_OrgMfg_YN As String
    Public ReadOnly Property OriginalMfg_YN() As String
        Get
            Return m_OrgMfg_YN
        End Get
    End Property
    Private m_OrgRain_Check_YN As String
    Public ReadOnly Property OriginalRain_Check_YN() As String
        Get
            Return m_OrgRain_Check_YN
        End Get
    End Property
    Private m_OrgPromoPrice_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalPromoPrice_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPromoPrice_ID
        End Get
    End Property
    Private m_OrgPromo_Split_Price_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalPromo_Split_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPromo_Split_Price_NR
        End Get
    End Property
    Private m_OrgPromo_Tier_Type As String
    Public ReadOnly Property OriginalPromo_Tier_Type() As String
        Get
            Return m_OrgPromo_Tier_Type
        End Get
    End Property
    Private m_OrgRegPrice As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalRegPrice() As System.Nullable(Of Decimal)
        Get
            ' Holds RegPrice as it stood at the last accept, including a value filled by the
            ' lookup before that call.
            Return m_OrgRegPrice
        End Get
    End Property
    Private m_OrgPromoPrice As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalPromoPrice() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPromoPrice
        End Get
    End Property
    Private m_OrgMixMatchPrice As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalMixMatchPrice() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMixMatchPrice
        End Get
    End Property
    Private m_OrgMixMatchID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalMixMatchID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMixMatchID
        End Get
    End Property
    Private m_OrgRef_Mix_Match_CD As String
    Public ReadOnly Property OriginalRef_Mix_Match_CD() As String
        Get
            Return m_OrgRef_Mix_Match_CD
        End Get
    End Property
    Private m_OrgMix_Match_Qty As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalMix_Match_Qty() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMix_Match_Qty
        End Get
    End Property
    Private m_OrgPromoActive_YN As String
    Public ReadOnly Property OriginalPromoActive_YN() As String
        Get
            Return m_OrgPromoActive_YN
        End Get
    End Property
    Private m_OrgCreat_BY As String
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Private m_OrgMod_BY As String
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Private m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            ' Records Activ_YN at the last accept. A later "N" from a blank code shows up as a
            ' difference from this value.
            Return m_OrgActiv_YN
        End Get
    End Property
    Private m_OrgRef_Unit_CD As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalRef_Unit_CD() As System.Nullable(Of Decimal)
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property
    Private m_OrgUnit_Name_TX As String
    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return m_OrgUnit_Name_TX
        End Get
    End Property
    Private m_OrgCombination_YN As String
    Public ReadOnly Property OriginalCombination_YN() As String
        Get
            Return m_OrgCombination_YN
        End Get
    End Property
    Private m_OrgSetCombinaton_YN As String
    Public ReadOnly Property OriginalSetCombinaton_YN() As String
        Get
            Return m_OrgSetCombinaton_YN
        End Get
    End Property
    Private m_OrgVendor_Part_No As String
    Public ReadOnly Property OriginalVendor_Part_No() As String
        Get
            Return m_OrgVendor_Part_No
        End Get
    End Property
    Private m_OrgPLU_TX As String
    Public ReadOnly Property OriginalPLU_TX() As String
        Get
            Return m_OrgPLU_TX
        End Get
    End Property
    Private m_OrgDept_Num_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalDept_Num_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDept_Num_ID
        End Get
    End Property
    Private m_OrgTransmitToScale_YN As String
    Public ReadOnly Property OriginalTransmitToScale_YN() As String
        Get
            Return m_OrgTransmitToScale_YN
        End Get
    End Property
    Private m_OrgSendSpecialPrices_YN As String
    Public ReadOnly Property OriginalSendSpecialPrices_YN() As String
        Get
            Return m_OrgSendSpecialPrices_YN
        End Get
    End Property
    ''' <summary>
    ''' The base class identifies this row by PromoPrice_ID, not by Item_ID or Promo_ID. A row that
    ''' has no PromoPrice_ID yet has Nothing as its key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Reads through the property. Boxing an empty Nullable(Of Decimal) gives Nothing
            ' rather than a boxed empty value, which is how a row without PromoPrice_ID ends up
            ' with a Nothing key.
            Return PromoPrice_ID
        End Get
    End Property
#End Region
#Region " Dto Methods "

    ''' <summary>
    ''' Set at the start of LoadDataFromDto and of GetDto, before LoadDataInChildDtos or
    ''' GetChildDtos runs. While those calls run, it holds the DTO of the current load or build.
    ''' </summary>
    Private m_Dto As dtoPromoItem
    ''' <summary>
    ''' Loads and accepts, so the DTO's values become the originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoPromoItem)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' dto must not be Nothing; its fields are read at once. Values pass through the property
    ''' setters, so only values that differ from the current ones raise events. A blank string in
    ''' the DTO does not replace the other blank form already held.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoPromoItem, ByVal Accept As Boolean)
        ' Every property assignment below falls between StartDataLoad and EndDataLoad.
        ' AcceptChanges and the child load come after EndDataLoad.
        StartDataLoad()
        ' Kept before any field is set, so the rest of this call and the child load work against
        ' this DTO.
        m_Dto = dto
        ' Copied first, so the object carries the DTO's identity through the rest of the load, and
        ' GetDto later sends it back unchanged.
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the DTO before any field value is assigned.
        Me.IsDeleted = dto.IsDeleted

        ' Each value goes through its setter, so a field already equal to the DTO's raises
        ' nothing. Loading the same DTO twice in a row raises no events on the second load.
        Me.Item_ID = dto.Item_ID
        Me.Promo_ID = dto.Promo_ID
        Me.Name_TX = dto.Name_TX
        Me.Style_TX = dto.Style_TX
        Me.Size_TX = dto.Size_TX
        Me.Color_ID = dto.Color_ID
        Me.Mfg_ID = dto.Mfg_ID
        Me.Ref_Item_CD = dto.Ref_Item_CD
        Me.Promo_Name_TX = dto.Promo_Name_TX
        Me.Store_ID = dto.Store_ID
        Me.Start_DT = dto.Start_DT
        Me.End_DT = dto.End_DT
        Me.Promo_Type = dto.Promo_Type
        ' PrimaryItemNum is set after Name_TX, Style_TX, Size_TX and Color_ID but before
        ' Vendor_Name_TX, RegPrice and Unit_Name_TX. Anything reacting to this assignment sees the
        ' row only partly loaded, and the DTO values assigned after it go through their setters on
        ' top of whatever that reaction left.
        Me.PrimaryItemNum = dto.PrimaryItemNum
        Me.Vendor_ID = dto.Vendor_ID
        Me.Vendor_Name_TX = dto.Vendor_Name_TX
        Me.Vendor_YN = dto.Vendor_YN
        Me.Mfg_YN = dto.Mfg_YN
        Me.Rain_Check_YN = dto.Rain_Check_YN
        ' The row key is set partway through, so PkId changes mid-load when the DTO carries a
        ' different PromoPrice_ID.
        Me.PromoPrice_ID = dto.PromoPrice_ID
        Me.Promo_Split_Price_NR = dto.Promo_Split_Price_NR
        Me.Promo_Tier_Type = dto.Promo_Tier_Type
        Me.RegPrice = dto.RegPrice
        Me.PromoPrice = dto.PromoPrice
        Me.MixMatchPrice = dto.MixMatchPrice
        Me.MixMatchID = dto.MixMatchID
        Me.Ref_Mix_Match_CD = dto.Ref_Mix_Match_CD
        Me.Mix_Match_Qty = dto.Mix_Match_Qty
        Me.PromoActive_YN = dto.PromoActive_YN
        Me.Creat_BY = dto.Creat_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Activ_YN = dto.Activ_YN
        Me.Ref_Unit_CD = dto.Ref_Unit_CD
        Me.Unit_Name_TX = dto.Unit_Name_TX
        Me.Combination_YN = dto.Combination_YN
        Me.SetCombinaton_YN = dto.SetCombinaton_YN
        Me.Vendor_Part_No = dto.Vendor_Part_No
        Me.PLU_TX = dto.PLU_TX
        Me.Dept_Num_ID = dto.Dept_Num_ID
        Me.TransmitToScale_YN = dto.TransmitToScale_YN
        Me.SendSpecialPrices_YN = dto.SendSpecialPrices_YN
        ' Closes the load bracket before any originals are recorded.
        EndDataLoad()
        ' With Accept False, the Original* values keep their earlier snapshot, and the loaded
        ' values stand as edits against them.
        If Accept Then
            ' Because this call comes after EndDataLoad, the Org* copies reflect every field the
            ' DTO supplied.
            AcceptChanges()
        End If
        ' Runs whether or not Accept is True, after this object's own fields are loaded.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a fresh DTO on every call and keeps it in m_Dto, replacing any DTO kept from a load
    ''' or an earlier call.
    ''' </summary>
    Public Function GetDto() As dtoPromoItem
        m_Dto = New dtoPromoItem
        ' Copying DtoGUID back makes a round trip match: a DTO loaded, edited and built again
        ' carries the same GUID.
        m_Dto.DtoGUID = Me.DtoGUID
        ' IsDeleted is sent whatever the insert or change flags say, so a deleted row that is also
        ' inserted carries both IsDeleted and IsInserted.
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence. An inserted object sends only that flag, and HasChanges is
        ' left unset even if fields were edited afterwards, so one DTO never carries both flags.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the getters, which return the fields unchanged. Strings go out
        ' in whichever blank form they hold.
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Promo_ID = Me.Promo_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Style_TX = Me.Style_TX
        m_Dto.Size_TX = Me.Size_TX
        m_Dto.Color_ID = Me.Color_ID
        m_Dto.Mfg_ID = Me.Mfg_ID
        m_Dto.Ref_Item_CD = Me.Ref_Item_CD
        m_Dto.Promo_Name_TX = Me.Promo_Name_TX
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Start_DT = Me.Start_DT
        m_Dto.End_DT = Me.End_DT
        m_Dto.Promo_Type = Me.Promo_Type
        ' Sent untrimmed, exactly as stored.
        m_Dto.PrimaryItemNum = Me.PrimaryItemNum
        m_Dto.Vendor_ID = Me.Vendor_ID
        m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
        m_Dto.Vendor_YN = Me.Vendor_YN
        m_Dto.Mfg_YN = Me.Mfg_YN
        m_Dto.Rain_Check_YN = Me.Rain_Check_YN
        ' The row key goes out as Nothing for a row that has none yet, matching what PkId reports.
        m_Dto.PromoPrice_ID = Me.PromoPrice_ID
        m_Dto.Promo_Split_Price_NR = Me.Promo_Split_Price_NR
        m_Dto.Promo_Tier_Type = Me.Promo_Tier_Type
        m_Dto.RegPrice = Me.RegPrice
        m_Dto.PromoPrice = Me.PromoPrice
        m_Dto.MixMatchPrice = Me.MixMatchPrice
        m_Dto.MixMatchID = Me.MixMatchID
        m_Dto.Ref_Mix_Match_CD = Me.Ref_Mix_Match_CD
        m_Dto.Mix_Match_Qty = Me.Mix_Match_Qty
        m_Dto.PromoActive_YN = Me.PromoActive_YN
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Mod_DT = Me.Mod_DT
        ' The Activ_YN sent is the value after any Validate clearing, so a row whose code was
        ' blanked goes out as "N".
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD
        m_Dto.Unit_Name_TX = Me.Unit_Name_TX
        m_Dto.Combination_YN = Me.Combination_YN
        m_Dto.SetCombinaton_YN = Me.SetCombinaton_YN
        m_Dto.Vendor_Part_No = Me.Vendor_Part_No
        m_Dto.PLU_TX = Me.PLU_TX
        m_Dto.Dept_Num_ID = Me.Dept_Num_ID
        m_Dto.TransmitToScale_YN = Me.TransmitToScale_YN
        m_Dto.SendSpecialPrices_YN = Me.SendSpecialPrices_YN
        ' Child DTOs are gathered after this object's own fields are filled.
        GetChildDtos()
        ' The caller receives the same instance kept in m_Dto, so changes the caller makes to it
        ' show through m_Dto until the next load or GetDto.
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the field values into a new object made with the default constructor. The clone gets
    ''' its own new DtoGUID. ParentList, IsDeleted, ForceValidate and the Original* snapshots are
    ''' not copied. Values pass through the setters, so the clone raises a change notification for
    ''' each field that differs from its starting value.
    ''' </summary>
    Public Function GetClone() As PromoItem

        ' The default constructor runs LoadNew first, so the clone starts from whatever that
        ' leaves. Each copy below raises an event only where the source differs from that start.
        Dim clone As PromoItem = New PromoItem
        ' A new GUID keeps the clone from sharing its source's DtoGUID.
        clone.DtoGUID = System.Guid.NewGuid()
        ' The copied values are taken as they are, so no item lookup runs while they are set.
        clone.ForceValidate = False
        ' Each copy uses the setters with their blank and equality rules. For example, a source
        ' Name_TX of "" copied over a clone Nothing leaves Nothing in the clone.
        clone.Item_ID = Me.Item_ID
        clone.Promo_ID = Me.Promo_ID
        clone.Name_TX = Me.Name_TX
        clone.Style_TX = Me.Style_TX
        clone.Size_TX = Me.Size_TX
        clone.Color_ID = Me.Color_ID
        clone.Mfg_ID = Me.Mfg_ID
        clone.Ref_Item_CD = Me.Ref_Item_CD
        clone.Promo_Name_TX = Me.Promo_Name_TX
        clone.Store_ID = Me.Store_ID
        clone.Start_DT = Me.Start_DT
        clone.End_DT = Me.End_DT
        clone.Promo_Type = Me.Promo_Type
        ' The clone has no ParentList, and Validate's lookup needs one for its DataManager. With
        ' ForceValidate False, that path is skipped for this assignment.
        clone.PrimaryItemNum = Me.PrimaryItemNum
        clone.Vendor_ID = Me.Vendor_ID
        clone.Vendor_Name_TX = Me.Vendor_Name_TX
        clone.Vendor_YN = Me.Vendor_YN
        clone.Mfg_YN = Me.Mfg_YN
        clone.Rain_Check_YN = Me.Rain_Check_YN
        ' The key is copied as well, so the clone and its source report the same PkId while their
        ' DtoGUIDs differ.
        clone.PromoPrice_ID = Me.PromoPrice_ID
        clone.Promo_Split_Price_NR = Me.Promo_Split_Price_NR
        clone.Promo_Tier_Type = Me.Promo_Tier_Type
        clone.RegPrice = Me.RegPrice
        clone.PromoPrice = Me.PromoPrice
        clone.MixMatchPrice = Me.MixMatchPrice
        clone.MixMatchID = Me.MixMatchID
        clone.Ref_Mix_Match_CD = Me.Ref_Mix_Match_CD
        clone.Mix_Match_Qty = Me.Mix_Match_Qty
        clone.PromoActive_YN = Me.PromoActive_YN
        clone.Creat_BY = Me.Creat_BY
        clone.Creat_DT = Me.Creat_DT
        clone.Mod_BY = Me.Mod_BY
        clone.Mod_DT = Me.Mod_DT
        clone.Activ_YN = Me.Activ_YN
        clone.Ref_Unit_CD = Me.Ref_Unit_CD
        clone.Unit_Name_TX = Me.Unit_Name_TX
        clone.Combination_YN = Me.Combination_YN
        clone.SetCombinaton_YN = Me.SetCombinaton_YN
        clone.Vendor_Part_No = Me.Vendor_Part_No
        clone.PLU_TX = Me.PLU_TX
        clone.Dept_Num_ID = Me.Dept_Num_ID
        clone.TransmitToScale_YN = Me.TransmitToScale_YN
        clone.SendSpecialPrices_YN = Me.SendSpecialPrices_YN
        ' Set back to True whatever the source's own setting, so Validate's lookup is enabled on
        ' the clone from here on, even if the source had it off.
        clone.ForceValidate = True

        ' GetClone does not add the clone to any collection and does not call AcceptChanges, so
        ' the copied values are not recorded as originals by this method.
        Return clone
    End Function


#End Region
End Class
