Imports System
Imports System.Collections.Concurrent
Imports GalriVik
Imports System.Collections.Generic

Imports PosCommon
''' <summary>
''' One promoted item row. Each field has three copies: the current value behind the public
''' property, an m_Old copy taken by BeginEdit for CancelEdit, and an m_Org copy taken by
''' AcceptChanges and exposed through the Original properties. Setters raise a property change only
''' when the value really changes.
''' </summary>
Public Class V_PromoItems
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Runs the base LoadNew. GetClone builds its copy through this constructor.
    ''' </summary>
    Public Sub New()
        ' MyBase.New is written out here. The field-list constructor has no such line, and Visual
        ' Basic then calls the parameterless base constructor on its own, so both paths build the
        ' base the same way.
        MyBase.New()
        ' Runs before any field is set, so a GetClone copy has already been through LoadNew by the
        ' time its values are copied in.
        Call Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Friend, so code in this assembly can set it without going through ParentList. CancelEdit
    ''' uses it to remove a new object. When it is Nothing, CancelEdit removes nothing.
    ''' </summary>
    Friend m_ParentList As V_PromoItemsCollection

#Region "Constructors"

    ''' <summary>
    ''' Fills every field directly. No property change is raised, and LoadNew is not called here,
    ''' unlike in the parameterless constructor. DtoGUID, ParentList and the Original values are not
    ''' set by this constructor. The Original values stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nPromo_ID As Nullable(Of Decimal), ByVal nName_TX As String,
                   ByVal nStyle_TX As String, ByVal nSize_TX As String, ByVal nColor_ID As Nullable(Of Decimal),
                   ByVal nMfg_ID As Nullable(Of Decimal), ByVal nRef_Item_CD As String, ByVal nPromo_Name_TX As String,
                   ByVal nStore_ID As Nullable(Of Decimal), ByVal nStart_DT As Nullable(Of DateTime), ByVal nEnd_DT As Nullable(Of DateTime),
                   ByVal nPromo_Type As String, ByVal nPrimaryItemNum As String, ByVal nVendor_ID As Nullable(Of Decimal),
                   ByVal nVendor_Name_TX As String, ByVal nVendor_YN As String, ByVal nMfg_YN As String,
                   ByVal nRain_Check_YN As String, ByVal nPromoPrice_ID As Nullable(Of Decimal),
                   ByVal nPromo_Split_Price_NR As Nullable(Of Decimal), ByVal nPromo_Tier_Type As String, ByVal nRegPrice As Nullable(Of Decimal),
                   ByVal nPromoPrice As Nullable(Of Decimal), ByVal nMixMatchPrice As Nullable(Of Decimal), ByVal nMixMatchID As Nullable(Of Decimal),
                   ByVal nRef_Mix_Match_CD As String, ByVal nMix_Match_Qty As Nullable(Of Decimal), ByVal nPromoActive_YN As String,
                   ByVal nCreat_BY As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nMod_DT As Nullable(Of DateTime),
                   ByVal nActiv_YN As String, ByVal nRef_Unit_CD As Nullable(Of Decimal), ByVal nUnit_Name_TX As String,
                   ByVal nCombination_YN As String, ByVal nSetCombinaton_YN As String, ByVal nVendor_Part_No As String, ByVal nPLU_TX As String,
                   ByVal nDept_Num_ID As Nullable(Of Decimal), ByVal nTransmitToScale_YN As String, ByVal nSendSpecialPrices_YN As String)

        ' Writes go to the backing fields, so the setter rules do not apply here: "" stays "",
        ' Nothing stays Nothing, and a decimal keeps the scale it was passed with. Example:
        ' nRegPrice 2.50 is stored as 2.50, and setting RegPrice to 2.5 later leaves it at 2.50.
        m_Item_ID = nItem_ID
        m_Promo_ID = nPromo_ID
        m_Name_TX = nName_TX
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Color_ID = nColor_ID
        m_Mfg_ID = nMfg_ID
        m_Ref_Item_CD = nRef_Item_CD
        m_Promo_Name_TX = nPromo_Name_TX
        m_Store_ID = nStore_ID
        ' Dates keep the Kind they were passed with. Nothing here converts between local and UTC
        ' time.
        m_Start_DT = nStart_DT
        m_End_DT = nEnd_DT
        m_Promo_Type = nPromo_Type
        m_PrimaryItemNum = nPrimaryItemNum
        m_Vendor_ID = nVendor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        ' Vendor_YN, Mfg_YN and Rain_Check_YN are adjacent String parameters, as are many others
        ' in this list. A positional call that swaps two of them still compiles and stores each
        ' value in the other's field.
        m_Vendor_YN = nVendor_YN
        m_Mfg_YN = nMfg_YN
        m_Rain_Check_YN = nRain_Check_YN
        m_PromoPrice_ID = nPromoPrice_ID
        m_Promo_Split_Price_NR = nPromo_Split_Price_NR
        m_Promo_Tier_Type = nPromo_Tier_Type
        ' RegPrice, PromoPrice and MixMatchPrice are taken as given. No order between them is
        ' checked, so a promo price above the regular price is stored as passed.
        m_RegPrice = nRegPrice
        m_PromoPrice = nPromoPrice
        m_MixMatchPrice = nMixMatchPrice
        m_MixMatchID = nMixMatchID
        m_Ref_Mix_Match_CD = nRef_Mix_Match_CD
        m_Mix_Match_Qty = nMix_Match_Qty
        m_PromoActive_YN = nPromoActive_YN
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Activ_YN = nActiv_YN
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Unit_Name_TX = nUnit_Name_TX
        m_Combination_YN = nCombination_YN
        m_SetCombinaton_YN = nSetCombinaton_YN
        m_Vendor_Part_No = nVendor_Part_No
        m_PLU_TX = nPLU_TX
        m_Dept_Num_ID = nDept_Num_ID
        m_TransmitToScale_YN = nTransmitToScale_YN
        ' The constructor ends without touching m_Editing, m_ParentList or the m_Old copies. A
        ' CancelEdit before any BeginEdit therefore restores nothing.
        m_SendSpecialPrices_YN = nSendSpecialPrices_YN
    End Sub

#End Region

    ''' <summary>
    ''' Reads and writes m_ParentList. Setting it raises no property change.
    ''' </summary>
    Public Property ParentList As V_PromoItemsCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_PromoItemsCollection)
            ' Only records the reference. The object is not added to that collection here. Setting
            ' it to Nothing stops CancelEdit from calling Remove, even for a new object.
            m_ParentList = value
        End Set
    End Property

#Region "IEditableCollectionItem Methods"

    ''' <summary>
    ''' Makes the current values the new baseline returned by the Original properties. It does not
    ''' touch the m_Old copies or the edit flag. An open edit therefore stays open, and CancelEdit
    ''' still goes back to the BeginEdit snapshot, not to this baseline.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' These are plain field-to-field copies, not setter calls, so the baseline takes the exact
        ' current form. A field holding "" gives an Original of "", and a decimal 2.50 gives 2.50.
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
        ' Worked example: PromoPrice is loaded as 4.99 and accepted, then set to 3.99.
        ' OriginalPromoPrice reads 4.99 until this line runs again, then reads 3.99, and the two
        ' match until the next edit.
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
        m_OrgActiv_YN = m_Activ_YN
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgCombination_YN = m_Combination_YN
        m_OrgSetCombinaton_YN = m_SetCombinaton_YN
        m_OrgVendor_Part_No = m_Vendor_Part_No
        m_OrgPLU_TX = m_PLU_TX
        m_OrgDept_Num_ID = m_Dept_Num_ID
        m_OrgTransmitToScale_YN = m_TransmitToScale_YN
        ' Last field copied. A field added to the class but not to this list keeps its previous
        ' baseline, or Nothing, after every accept.
        m_OrgSendSpecialPrices_YN = m_SendSpecialPrices_YN
        ' The base AcceptChanges runs after the m_Org copies are written, so the Original
        ' properties already hold the new baseline when it runs.
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Within this class, only CancelEdit writes m_Editing back to False. Setting properties while
    ''' the flag is True does not refresh the snapshot, because the setters never touch the m_Old
    ''' fields.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes a snapshot. Later calls made while already editing keep
        ' that snapshot, so CancelEdit always returns to the state before the first BeginEdit. The
        ' m_Old copies are separate from the m_Org baseline: a cancelled edit does not move the
        ' baseline.
        If Not m_Editing Then
            '
            ' Save current values so could hold multiple levels
            ' of EndEdit/CancelEdit calls (not currently done)
            '
            m_OldItem_ID = m_Item_ID
            ' The copies are direct field reads, so the snapshot holds the exact stored form,
            ' including "" versus Nothing and decimal scale. CancelEdit can therefore restore it
            ' exactly.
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
            ' Example: RegPrice 2.5 is copied here. After RegPrice is set to 3.0 and CancelEdit
            ' runs, the field is 2.5 again, and RegPrice reads 2.5 without any RegPrice
            ' notification for the restore.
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
            ' Last snapshot line. Any field added to the class needs its own line here and a
            ' matching one in CancelEdit, or a cancel leaves that field at its edited value.
            m_OldSendSpecialPrices_YN = m_SendSpecialPrices_YN
        End If
        ' Set on every call, including repeated calls while already editing.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Worked sequence: BeginEdit while Promo_Type is "A", set Promo_Type to "B", then CancelEdit.
    ''' The field is "A" again and m_Editing is False. A second CancelEdit skips the restore, since
    ''' the flag is already False, and runs only the new-object check.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' The fields are written directly, not through the properties, so no property change is
        ' raised for the restored values. Bound views show the old values only once they read the
        ' properties again.
        If m_Editing Then
            '
            ' Put everything back as it was
            '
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
            m_PrimaryItemNum = m_OldPrimaryItemNum
            m_Vendor_ID = m_OldVendor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Vendor_YN = m_OldVendor_YN
            m_Mfg_YN = m_OldMfg_YN
            m_Rain_Check_YN = m_OldRain_Check_YN
            m_PromoPrice_ID = m_OldPromoPrice_ID
            m_Promo_Split_Price_NR = m_OldPromo_Split_Price_NR
            m_Promo_Tier_Type = m_OldPromo_Tier_Type
            ' On an object where BeginEdit never ran, this block is skipped. The m_Old fields,
            ' which only BeginEdit writes, are then never copied over the current values.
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
            m_Activ_YN = m_OldActiv_YN
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Combination_YN = m_OldCombination_YN
            m_SetCombinaton_YN = m_OldSetCombinaton_YN
            m_Vendor_Part_No = m_OldVendor_Part_No
            m_PLU_TX = m_OldPLU_TX
            m_Dept_Num_ID = m_OldDept_Num_ID
            m_TransmitToScale_YN = m_OldTransmitToScale_YN
            m_SendSpecialPrices_YN = m_OldSendSpecialPrices_YN
        End If
        ' This check sits outside the If, so it runs even when no edit is open. A new object that
        ' has a parent list is taken out of that list on every CancelEdit, after any restore
        ' above.
        If m_NewObject And (m_ParentList IsNot Nothing) Then
            ' m_NewObject is read here but not changed. A later CancelEdit on the same new object
            ' therefore reaches this call again with the same parent list.
            m_ParentList.Remove(Me)
        End If
        ' Cleared even when no edit was open, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

#End Region

#Region "Entity Properties"

    ''' <summary>
    ''' LoadDataFromDto takes this value from the dto and GetDto writes it back, so an object and
    ''' the dto built from it share one GUID. GetClone gives its copy a newly generated one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Unlike the entity properties, setting DtoGUID raises no property change.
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
    ''' Only LoadDataFromDto and GetDto write this field. It refers to the dto passed in, or to the
    ''' one most recently built.
    ''' </summary>
    Private m_Dto As dtoV_PromoItems

    ''' <summary>
    ''' Every field in this region has matching lines in the field-list constructor, AcceptChanges,
    ''' BeginEdit, CancelEdit, the Original region, LoadDataFromDto, GetDto and GetClone. A new
    ''' field left out of any of them is skipped by that step without error.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The name given to NotifyPropertyChanged is a string literal in each branch below. Renaming
    ''' this property means changing all three "Item_ID" strings too, or listeners are told about
    ''' the old name.
    ''' </summary>
    Public Property Item_ID As Nullable(Of Decimal)
        Get
            ' Returns Nothing when no value is held, otherwise the held decimal.
            If m_Item_ID.HasValue = False Then Return Nothing
            ' The HasValue test above comes first, so this wrap only ever sees a stored value. The
            ' result holds the same decimal with its scale unchanged.
            Return New Nullable(Of Decimal)(m_Item_ID)
        End Get
        Set(value As Nullable(Of Decimal))
            ' The three branches cover Nothing to a value, a value to Nothing, and one value to a
            ' different value. Assigning Nothing over Nothing matches none of them, so nothing is
            ' raised.
            If value.HasValue And m_Item_ID.HasValue = False Then
                ' Trace: field Nothing, value 7. The first branch matches, the field becomes 7,
                ' and Item_ID is raised once.
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And value.HasValue = False Then
                ' Trace: field 7, value Nothing. The second branch clears the field and raises
                ' Item_ID, and a later read returns Nothing.
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue Then
                ' Decimal equality compares numeric value, not scale. Example: with the field at
                ' 5.0, assigning 5.00 gives Equals True, so the field stays 5.0 and no change is
                ' raised. This setter cannot change only the scale. Every decimal property below
                ' follows the same rule.
                If value.Equals(m_Item_ID) = False Then
                    m_Item_ID = value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property

    Private m_Promo_ID As Nullable(Of Decimal)
    Public Property Promo_ID As Nullable(Of Decimal)
        Get
            If m_Promo_ID.HasValue = False Then Return Nothing
            Return New Nullable(Of Decimal)(m_Promo_ID)
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And m_Promo_ID.HasValue = False Then
                m_Promo_ID = value
                NotifyPropertyChanged("Promo_ID")
            ElseIf m_Promo_ID.HasValue And value.HasValue = False Then
                m_Promo_ID = value
                NotifyPropertyChanged("Promo_ID")
            ElseIf value.HasValue AndAlso m_Promo_ID.HasValue Then
                ' Trace: field 12, value 12. Only this branch matches. Equals is True, so the
                ' field is left as it is and nothing is raised.
                If value.Equals(m_Promo_ID) = False Then
                    m_Promo_ID = value
                    NotifyPropertyChanged("Promo_ID")
                End If
            End If
        End Set
    End Property

    Private m_Name_TX As String
    ''' <summary>
    ''' Same three-branch pattern as the decimal setters, but emptiness is judged with
    ''' String.IsNullOrEmpty instead of HasValue.
    ''' </summary>
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            ' Nothing and "" count as the same empty value. Writing "" over Nothing, or Nothing
            ' over "", matches none of the three branches, so the field keeps its old form and no
            ' change is raised. Example: with the field at Nothing, assigning "" leaves it
            ' Nothing. The same rule applies to every string property below.
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And (String.IsNullOrEmpty(value)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) Then
                ' String.Equals is ordinal and case-sensitive. Replacing "ABC" with "abc" counts
                ' as a change and raises Name_TX. A trailing space also makes the strings differ.
                If Not value.Equals(m_Name_TX) Then
                    m_Name_TX = value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If
        End Set
    End Property

    Private m_Style_TX As String
    Public Property Style_TX As String
        Get
            Return m_Style_TX
        End Get
        Set(value As String)
            ' Whitespace does not count as empty here. With the field at "", assigning " " takes
            ' the first branch, stores the space and raises Style_TX.
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Style_TX)) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And (String.IsNullOrEmpty(value)) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) Then
                If Not value.Equals(m_Style_TX) Then
                    m_Style_TX = value
                    NotifyPropertyChanged("Style_TX")
                End If
            End If
        End Set
    End Property

    Private m_Size_TX As String
    Public Property Size_TX As String
        Get
            Return m_Size_TX
        End Get
        Set(value As String)
            ' Trace: field "M", value Nothing. The second branch stores Nothing and raises
            ' Size_TX. Assigning "" instead stores "" the same way, so the form of empty written
            ' in this case is whatever the caller passed.
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Size_TX)) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And (String.IsNullOrEmpty(value)) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) Then
                If Not value.Equals(m_Size_TX) Then
                    m_Size_TX = value
                    NotifyPropertyChanged("Size_TX")
                End If
            End If
        End Set
    End Property

    Private m_Color_ID As Nullable(Of Decimal)
    Public Property Color_ID As Nullable(Of Decimal)
        Get
            If m_Color_ID.HasValue = False Then Return Nothing
            Return New Nullable(Of Decimal)(m_Color_ID)
        End Get
        Set(value As Nullable(Of Decimal))
            ' No range is checked. With the field at 3, assigning -3 or 0 fails Equals, so the new
            ' value is stored and Color_ID is raised.
            If value.HasValue And m_Color_ID.HasValue = False Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf m_Color_ID.HasValue And value.HasValue = False Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf value.HasValue AndAlso m_Color_ID.HasValue Then
                If value.Equals(m_Color_ID) = False Then
                    m_Color_ID = value
                    NotifyPropertyChanged("Color_ID")
                End If
            End If
        End Set
    End Property

    Private m_Mfg_ID As Nullable(Of Decimal)
    Public Property Mfg_ID As Nullable(Of Decimal)
        Get
            If m_Mfg_ID.HasValue = False Then Return Nothing
            Return New Nullable(Of Decimal)(m_Mfg_ID)
        End Get
        Set(value As Nullable(Of Decimal))
            ' Zero is a value, not empty. With the field at Nothing, assigning 0 has HasValue
            ' True, so the first branch stores 0 and raises Mfg_ID.
            If value.HasValue And m_Mfg_ID.HasValue = False Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue And value.HasValue = False Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf value.HasValue AndAlso m_Mfg_ID.HasValue Then
                If value.Equals(m_Mfg_ID) = False Then
                    m_Mfg_ID = value
                    NotifyPropertyChanged("Mfg_ID")
                End If
            End If
        End Set
    End Property

    Private m_Ref_Item_CD As String
    Public Property Ref_Item_CD As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(value As String)
            ' Trace: field "ab12", value "AB12". Both are non-empty, so the third branch runs. The
            ' ordinal Equals is False, and the new casing is stored and raised.
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Ref_Item_CD)) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And (String.IsNullOrEmpty(value)) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) Then
                If Not value.Equals(m_Ref_Item_CD) Then
                    m_Ref_Item_CD = value
                    NotifyPropertyChanged("Ref_Item_CD")
                End If
            End If
        End Set
    End Property

    Private m_Promo_Name_TX As String
    Public Property Promo_Name_TX As String
        Get
            Return m_Promo_Name_TX
        End Get
        Set(value As String)
            ' No length or content check is made. Any non-empty string the caller passes is stored
            ' as is.
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Promo_Name_TX)) Then
                m_Promo_Name_TX = value
                NotifyPropertyChanged("Promo_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Promo_Name_TX) And (String.IsNullOrEmpty(value)) Then
                m_Promo_Name_TX = value
                NotifyPropertyChanged("Promo_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Promo_Name_TX) Then
                If Not value.Equals(m_Promo_Name_TX) Then
                    m_Promo_Name_TX = value
                    NotifyPropertyChanged("Promo_Name_TX")
                End If
            End If
        End Set
    End Property

    Private m_Store_ID As Nullable(Of Decimal)
    Public Property Store_ID As Nullable(Of Decimal)
        Get
            If m_Store_ID.HasValue = False Then Return Nothing
            Return New Nullable(Of Decimal)(m_Store_ID)
        End Get
        Set(value As Nullable(Of Decimal))
            ' Trace: field 1, value 1.0. The third branch runs, and Equals is True because the
            ' values are numerically equal. The field keeps 1 and Store_ID is not raised.
            If value.HasValue And m_Store_ID.HasValue = False Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And value.HasValue = False Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue Then
                If value.Equals(m_Store_ID) = False Then
                    m_Store_ID = value
                    NotifyPropertyChanged("Store_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Declared as Nullable(Of Date) while the property uses Nullable(Of DateTime). Date is the
    ''' Visual Basic name for DateTime, so both are one type and no conversion happens.
    ''' </summary>
    Private m_Start_DT As Nullable(Of Date)
    Public Property Start_DT As Nullable(Of DateTime)
        Get
            If m_Start_DT.HasValue = False Then Return Nothing
            Return New Nullable(Of DateTime)(m_Start_DT)
        End Get
        Set(value As Nullable(Of DateTime))
            If value.HasValue And m_Start_DT.HasValue = False Then
                m_Start_DT = value
                NotifyPropertyChanged("Start_DT")
            ElseIf m_Start_DT.HasValue And value.HasValue = False Then
                m_Start_DT = value
                NotifyPropertyChanged("Start_DT")
            ElseIf value.HasValue AndAlso m_Start_DT.HasValue Then
                ' DateTime equality compares ticks only and ignores Kind. A Local value replaced
                ' by one with the same ticks marked Utc is not seen as a change, so the field
                ' keeps its old Kind. End_DT, Creat_DT and Mod_DT behave the same.
                If value.Equals(m_Start_DT) = False Then
                    m_Start_DT = value
                    NotifyPropertyChanged("Start_DT")
                End If
            End If
        End Set
    End Property

    Private m_End_DT As Nullable(Of Date)
    ''' <summary>
    ''' End_DT is not compared with Start_DT. An end earlier than the start is stored and raised
    ''' like any other change.
    ''' </summary>
    Public Property End_DT As Nullable(Of DateTime)
        Get
            If m_End_DT.HasValue = False Then Return Nothing
            Return New Nullable(Of DateTime)(m_End_DT)
        End Get
        Set(value As Nullable(Of DateTime))
            If value.HasValue And m_End_DT.HasValue = False Then
                m_End_DT = value
                NotifyPropertyChanged("End_DT")
            ElseIf m_End_DT.HasValue And value.HasValue = False Then
                m_End_DT = value
                NotifyPropertyChanged("End_DT")
            ElseIf value.HasValue AndAlso m_End_DT.HasValue Then
                If value.Equals(m_End_DT) = False Then
                    m_End_DT = value
                    NotifyPropertyChanged("End_DT")
                End If
            End If
        End Set
    End Property

    Private m_Promo_Type As String
    ''' <summary>
    ''' Trace: field "P", value "P". The third branch runs and Equals is True, so nothing is stored
    ''' or raised. A value of "p" would count as a change.
    ''' </summary>
    Public Property Promo_Type As String
        Get
            Return m_Promo_Type
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Promo_Type)) Then
                m_Promo_Type = value
                NotifyPropertyChanged("Promo_Type")
            ElseIf Not String.IsNullOrEmpty(m_Promo_Type) And (String.IsNullOrEmpty(value)) Then
                m_Promo_Type = value
                NotifyPropertyChanged("Promo_Type")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Promo_Type) Then
                If Not value.Equals(m_Promo_Type) Then
                    m_Promo_Type = value
                    NotifyPropertyChanged("Promo_Type")
                End If
            End If
        End Set
    End Property

    Private m_PrimaryItemNum As String
    ''' <summary>
    ''' Kept as text, so "007" and "7" are different values. Assigning one over the other is stored
    ''' and raises PrimaryItemNum.
    ''' </summary>
    Public Property PrimaryItemNum As String
        Get
            Return m_PrimaryItemNum
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_PrimaryItemNum)) Then
                m_PrimaryItemNum = value
                NotifyPropertyChanged("PrimaryItemNum")
            ElseIf Not String.IsNullOrEmpty(m_PrimaryItemNum) And (String.IsNullOrEmpty(value)) Then
                m_PrimaryItemNum = value
                NotifyPropertyChanged("PrimaryItemNum")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_PrimaryItemNum) Then
                If Not value.Equals(m_PrimaryItemNum) Then
                    m_PrimaryItemNum = value
                    NotifyPropertyChanged("PrimaryItemNum")
                End If
            End If
        End Set
    End Property

    Private m_Vendor_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Trace: field 40, value 41. Equals is False, so the field becomes 41 and Vendor_ID is raised.
    ''' Setting 40 back raises it again, because each setter compares only with the current field,
    ''' not with the Original value.
    ''' </summary>
    Public Property Vendor_ID As Nullable(Of Decimal)
        Get
            If m_Vendor_ID.HasValue = False Then Return Nothing
            Return New Nullable(Of Decimal)(m_Vendor_ID)
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And m_Vendor_ID.HasValue = False Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue And value.HasValue = False Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf value.HasValue AndAlso m_Vendor_ID.HasValue Then
                If value.Equals(m_Vendor_ID) = False Then
                    m_Vendor_ID = value
                    NotifyPropertyChanged("Vendor_ID")
                End If
            End If
        End Set
    End Property

    Private m_Vendor_Name_TX As String
    ''' <summary>
    ''' Like every setter in this region, this one never reads the m_Old or m_Org copies. Its only
    ''' comparison is with the current field.
    ''' </summary>
    Public Property Vendor_Name_TX As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Vendor_Name_TX)) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And (String.IsNullOrEmpty(value)) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                If Not value.Equals(m_Vendor_Name_TX) Then
                    m_Vendor_Name_TX = value
                    NotifyPropertyChanged("Vendor_Name_TX")
                End If
            End If
        End Set
    End Property

    Private m_Vendor_YN As String
    ''' <summary>
    ''' No check limits the value to one character or to a fixed set. "yes" is stored as given, and
    ''' "y" replacing "Y" counts as a change.
    ''' </summary>
    Public Property Vendor_YN As String
        Get
            Return m_Vendor_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Vendor_YN)) Then
                m_Vendor_YN = value
                NotifyPropertyChanged("Vendor_YN")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_YN) And (String.IsNullOrEmpty(value)) Then
                m_Vendor_YN = value
                NotifyPropertyChanged("Vendor_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_YN) Then
                If Not value.Equals(m_Vendor_YN) Then
                    m_Vendor_YN = value
                    NotifyPropertyChanged("Vendor_YN")
                End If
            End If
        End Set
    End Property

    Private m_Mfg_YN As String
    ''' <summary>
    ''' Independent of Vendor_YN. Setting one never touches the other, so both can hold the same
    ''' flag at once.
    ''' </summary>
    Public Property Mfg_YN As String
        Get
            Return m_Mfg_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Mfg_YN)) Then
                m_Mfg_YN = value
                NotifyPropertyChanged("Mfg_YN")
            ElseIf Not String.IsNullOrEmpty(m_Mfg_YN) And (String.IsNullOrEmpty(value)) Then
                m_Mfg_YN = value
                NotifyPropertyChanged("Mfg_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mfg_YN) Then
                If Not value.Equals(m_Mfg_YN) Then
                    m_Mfg_YN = value
                    NotifyPropertyChanged("Mfg_YN")
                End If
            End If
        End Set
    End Property

    Private m_Rain_Check_YN As String
    ''' <summary>
    ''' Trace: field "N", value "". The second branch stores "" and raises Rain_Check_YN. A
    ''' following assignment of Nothing matches no branch and leaves "".
    ''' </summary>
    Public Property Rain_Check_YN As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Rain_Check_YN)) Then
                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(m_Rain_Check_YN) And (String.IsNullOrEmpty(value)) Then
                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Rain_Check_YN) Then
                If Not value.Equals(m_Rain_Check_YN) Then
                    m_Rain_Check_YN = value
                    NotifyPropertyChanged("Rain_Check_YN")
                End If
            End If
        End Set
    End Property

    Private m_PromoPrice_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Any decimal is accepted, fractions included. 2.5 is stored just as 2 is.
    ''' </summary>
    Public Property PromoPrice_ID As Nullable(Of Decimal)
        Get
            If m_PromoPrice_ID.HasValue = False Then Return Nothing
            Return New Nullable(Of Decimal)(m_PromoPrice_ID)
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And m_PromoPrice_ID.HasValue = False Then
                m_PromoPrice_ID = value
                NotifyPropertyChanged("PromoPrice_ID")
            ElseIf m_PromoPrice_ID.HasValue And value.HasValue = False Then
                m_PromoPrice_ID = value
                NotifyPropertyChanged("PromoPrice_ID")
            ElseIf value.HasValue AndAlso m_PromoPrice_ID.HasValue Then
                If value.Equals(m_PromoPrice_ID) = False Then
                    m_PromoPrice_ID = value
                    NotifyPropertyChanged("PromoPrice_ID")
                End If
            End If
        End Set
    End Property

    Private m_Promo_Split_Price_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Trace: field 3, value 3.000. Equals is True, so the field stays 3. To store a different
    ''' scale, the field has to pass through Nothing first; then 3.000 goes in through the first
    ''' branch.
    ''' </summary>
    Public Property Promo_Split_Price_NR As Nullable(Of Decimal)
        Get
            If m_Promo_Split_Price_NR.HasValue = False Then Return Nothing
            Return New Nullable(Of Decimal)(m_Promo_Split_Price_NR)
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And m_Promo_Split_Price_NR.HasValue = False Then
                m_Promo_Split_Price_NR = value
                NotifyPropertyChanged("Promo_Split_Price_NR")
            ElseIf m_Promo_Split_Price_NR.HasValue And value.HasValue = False Then
                m_Promo_Split_Price_NR = value
                NotifyPropertyChanged("Promo_Split_Price_NR")
            ElseIf value.HasValue AndAlso m_Promo_Split_Price_NR.HasValue Then
                If value.Equals(m_Promo_Split_Price_NR) = False Then
                    m_Promo_Split_Price_NR = value
                    NotifyPropertyChanged("Promo_Split_Price_NR")
                End If
            End If
        End Set
    End Property

    Private m_Promo_Tier_Type As String
    ''' <summary>
    ''' Free text like Promo_Type. The two are set and raised separately.
    ''' </summary>
    Public Property Promo_Tier_Type As String
        Get
            Return m_Promo_Tier_Type
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Promo_Tier_Type)) Then
                m_Promo_Tier_Type = value
                NotifyPropertyChanged("Promo_Tier_Type")
            ElseIf Not String.IsNullOrEmpty(m_Promo_Tier_Type) And (String.IsNullOrEmpty(value)) Then
                m_Promo_Tier_Type = value
                NotifyPropertyChanged("Promo_Tier_Type")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Promo_Tier_Type) Then
                If Not value.Equals(m_Promo_Tier_Type) Then
                    m_Promo_Tier_Type = value
                    NotifyPropertyChanged("Promo_Tier_Type")
                End If
            End If
        End Set
    End Property

    Private m_RegPrice As Nullable(Of Decimal)
    Public Property RegPrice As Nullable(Of Decimal)
        Get
            If m_RegPrice.HasValue = False Then Return Nothing
            Return New Nullable(Of Decimal)(m_RegPrice)
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And m_RegPrice.HasValue = False Then
                m_RegPrice = value
                NotifyPropertyChanged("RegPrice")
            ElseIf m_RegPrice.HasValue And value.HasValue = False Then
                m_RegPrice = value
                NotifyPropertyChanged("RegPrice")
            ElseIf value.HasValue AndAlso m_RegPrice.HasValue Then
                ' The scale rule matters for prices. A RegPrice of 2.5 replaced by 2.50 stays 2.5
                ' and raises nothing, so GetDto later sends 2.5.
                If value.Equals(m_RegPrice) = False Then
                    m_RegPrice = value
                    NotifyPropertyChanged("RegPrice")
                End If
            End If
        End Set
    End Property

    Private m_PromoPrice As Nullable(Of Decimal)
    ''' <summary>
    ''' PromoPrice is not compared with RegPrice. A promotional price above the regular price is
    ''' stored and raised as given.
    ''' </summary>
    Public Property PromoPrice As Nullable(Of Decimal)
        Get
            If m_PromoPrice.HasValue = False Then Return Nothing
            Return New Nullable(Of Decimal)(m_PromoPrice)
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And m_PromoPrice.HasValue = False Then
                m_PromoPrice = value
                NotifyPropertyChanged("PromoPrice")
            ElseIf m_PromoPrice.HasValue And value.HasValue = False Then
                m_PromoPrice = value
                NotifyPropertyChanged("PromoPrice")
            ElseIf value.HasValue AndAlso m_PromoPrice.HasValue Then
                If value.Equals(m_PromoPrice) = False Then
                    m_PromoPrice = value
                    NotifyPropertyChanged("PromoPrice")
                End If
            End If
        End Set
    End Property

    Private m_MixMatchPrice As Nullable(Of Decimal)
    ''' <summary>
    ''' Trace: field Nothing, value 0. HasValue is True for 0, so the first branch stores 0 and
    ''' raises MixMatchPrice. A zero price and no price stay distinct.
    ''' </summary>
    Public Property MixMatchPrice As Nullable(Of Decimal)
        Get
            If m_MixMatchPrice.HasValue = False Then Return Nothing
            Return New Nullable(Of Decimal)(m_MixMatchPrice)
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And m_MixMatchPrice.HasValue = False Then
                m_MixMatchPrice = value
                NotifyPropertyChanged("MixMatchPrice")
            ElseIf m_MixMatchPrice.HasValue And value.HasValue = False Then
                m_MixMatchPrice = value
                NotifyPropertyChanged("MixMatchPrice")
            ElseIf value.HasValue AndAlso m_MixMatchPrice.HasValue Then
                If value.Equals(m_MixMatchPrice) = False Then
                    m_MixMatchPrice = value
                    NotifyPropertyChanged("MixMatchPrice")
                End If
            End If
        End Set
    End Property

    Private m_MixMatchID As Nullable(Of Decimal)
    ''' <summary>
    ''' Clearing works field by field. With the field at 9, assigning Nothing takes the second
    ''' branch, and the other mix-match fields keep their values, because no setter clears a related
    ''' field.
    ''' </summary>
    Public Property MixMatchID As Nullable(Of Decimal)
        Get
            If m_MixMatchID.HasValue = False Then Return Nothing
            Return New Nullable(Of Decimal)(m_MixMatchID)
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And m_MixMatchID.HasValue = False Then
                m_MixMatchID = value
                NotifyPropertyChanged("MixMatchID")
            ElseIf m_MixMatchID.HasValue And value.HasValue = False Then
                m_MixMatchID = value
                NotifyPropertyChanged("MixMatchID")
            ElseIf value.HasValue AndAlso m_MixMatchID.HasValue Then
                If value.Equals(m_MixMatchID) = False Then
                    m_MixMatchID = value
                    NotifyPropertyChanged("MixMatchID")
                End If
            End If
        End Set
    End Property

    Private m_Ref_Mix_Match_CD As String
    ''' <summary>
    ''' Unlike Ref_Unit_CD, this code is a string and follows the empty-string rule.
    ''' </summary>
    Public Property Ref_Mix_Match_CD As String
        Get
            Return m_Ref_Mix_Match_CD
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Ref_Mix_Match_CD)) Then
                m_Ref_Mix_Match_CD = value
                NotifyPropertyChanged("Ref_Mix_Match_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Mix_Match_CD) And (String.IsNullOrEmpty(value)) Then
                m_Ref_Mix_Match_CD = value
                NotifyPropertyChanged("Ref_Mix_Match_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Mix_Match_CD) Then
                If Not value.Equals(m_Ref_Mix_Match_CD) Then
                    m_Ref_Mix_Match_CD = value
                    NotifyPropertyChanged("Ref_Mix_Match_CD")
                End If
            End If
        End Set
    End Property

    Private m_Mix_Match_Qty As Nullable(Of Decimal)
    Public Property Mix_Match_Qty As Nullable(Of Decimal)
        Get
            If m_Mix_Match_Qty.HasValue = False Then Return Nothing
            Return New Nullable(Of Decimal)(m_Mix_Match_Qty)
        End Get
        Set(value As Nullable(Of Decimal))
            ' Mix_Match_Qty keeps its old scale in the same way. 3 replaced by 3.00 stays 3.
            If value.HasValue And m_Mix_Match_Qty.HasValue = False Then
                ' Fractional quantities such as 1.5 are accepted. Nothing here requires a whole
                ' number or a positive count.
                m_Mix_Match_Qty = value
                NotifyPropertyChanged("Mix_Match_Qty")
            ElseIf m_Mix_Match_Qty.HasValue And value.HasValue = False Then
                m_Mix_Match_Qty = value
                NotifyPropertyChanged("Mix_Match_Qty")
            ElseIf value.HasValue AndAlso m_Mix_Match_Qty.HasValue Then
                If value.Equals(m_Mix_Match_Qty) = False Then
                    m_Mix_Match_Qty = value
                    NotifyPropertyChanged("Mix_Match_Qty")
                End If
            End If
        End Set
    End Property

    Private m_PromoActive_YN As String
    ''' <summary>
    ''' Separate from Activ_YN. The two flags are set and raised independently.
    ''' </summary>
    Public Property PromoActive_YN As String
        Get
            Return m_PromoActive_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_PromoActive_YN)) Then
                m_PromoActive_YN = value
                NotifyPropertyChanged("PromoActive_YN")
            ElseIf Not String.IsNullOrEmpty(m_PromoActive_YN) And (String.IsNullOrEmpty(value)) Then
                m_PromoActive_YN = value
                NotifyPropertyChanged("PromoActive_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_PromoActive_YN) Then
                If Not value.Equals(m_PromoActive_YN) Then
                    m_PromoActive_YN = value
                    NotifyPropertyChanged("PromoActive_YN")
                End If
            End If
        End Set
    End Property

    Private m_Creat_BY As String
    ''' <summary>
    ''' Nothing in this class fills this in by itself. It changes only when a caller, a dto load or
    ''' a clone sets it.
    ''' </summary>
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And (String.IsNullOrEmpty(value)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) Then
                If Not value.Equals(m_Creat_BY) Then
                    m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    Private m_Creat_DT As Nullable(Of Date)
    ''' <summary>
    ''' Creat_DT is not locked once set. A later assignment of a different time replaces it and
    ''' raises Creat_DT.
    ''' </summary>
    Public Property Creat_DT As Nullable(Of DateTime)
        Get
            If m_Creat_DT.HasValue = False Then Return Nothing
            Return New Nullable(Of DateTime)(m_Creat_DT)
        End Get
        Set(value As Nullable(Of DateTime))
            If value.HasValue And m_Creat_DT.HasValue = False Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And value.HasValue = False Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue Then
                If value.Equals(m_Creat_DT) = False Then
                    m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    Private m_Mod_BY As String
    ''' <summary>
    ''' Setting other properties does not update Mod_BY or Mod_DT. Each changes only through its own
    ''' setter.
    ''' </summary>
    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And (String.IsNullOrEmpty(value)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) Then
                If Not value.Equals(m_Mod_BY) Then
                    m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    Private m_Mod_DT As Nullable(Of Date)
    ''' <summary>
    ''' Trace: field holds a time, value is one tick later. The ticks differ, Equals is False, and
    ''' the new time is stored and raised.
    ''' </summary>
    Public Property Mod_DT As Nullable(Of DateTime)
        Get
            If m_Mod_DT.HasValue = False Then Return Nothing
            Return New Nullable(Of DateTime)(m_Mod_DT)
        End Get
        Set(value As Nullable(Of DateTime))
            If value.HasValue And m_Mod_DT.HasValue = False Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And value.HasValue = False Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue Then
                If value.Equals(m_Mod_DT) = False Then
                    m_Mod_DT = value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    Private m_Activ_YN As String
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            ' Trace: field Nothing, value "N". The first branch stores "N" and raises Activ_YN.
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And (String.IsNullOrEmpty(value)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) Then
                If Not value.Equals(m_Activ_YN) Then
                    m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    ''' <summary>
    ''' Despite the _CD suffix, this is a decimal. It follows the HasValue and numeric-equality
    ''' rules, not the empty-string rule used by Ref_Item_CD.
    ''' </summary>
    Public Property Ref_Unit_CD As Nullable(Of Decimal)
        Get
            If m_Ref_Unit_CD.HasValue = False Then Return Nothing
            Return New Nullable(Of Decimal)(m_Ref_Unit_CD)
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And m_Ref_Unit_CD.HasValue = False Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD.HasValue And value.HasValue = False Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf value.HasValue AndAlso m_Ref_Unit_CD.HasValue Then
                If value.Equals(m_Ref_Unit_CD) = False Then
                    m_Ref_Unit_CD = value
                    NotifyPropertyChanged("Ref_Unit_CD")
                End If
            End If
        End Set
    End Property

    Private m_Unit_Name_TX As String
    ''' <summary>
    ''' Stored independently of Ref_Unit_CD. Changing one never updates the other.
    ''' </summary>
    Public Property Unit_Name_TX As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Unit_Name_TX)) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And (String.IsNullOrEmpty(value)) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) Then
                If Not value.Equals(m_Unit_Name_TX) Then
                    m_Unit_Name_TX = value
                    NotifyPropertyChanged("Unit_Name_TX")
                End If
            End If
        End Set
    End Property

    Private m_Combination_YN As String
    ''' <summary>
    ''' Combination_YN and SetCombinaton_YN are separate fields with separate notifications.
    ''' </summary>
    Public Property Combination_YN As String
        Get
            Return m_Combination_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Combination_YN)) Then
                m_Combination_YN = value
                NotifyPropertyChanged("Combination_YN")
            ElseIf Not String.IsNullOrEmpty(m_Combination_YN) And (String.IsNullOrEmpty(value)) Then
                m_Combination_YN = value
                NotifyPropertyChanged("Combination_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Combination_YN) Then
                If Not value.Equals(m_Combination_YN) Then
                    m_Combination_YN = value
                    NotifyPropertyChanged("Combination_YN")
                End If
            End If
        End Set
    End Property

    Private m_SetCombinaton_YN As String
    ''' <summary>
    ''' The property name and the notification string use the same spelling, SetCombinaton_YN. A
    ''' binding must use that exact name to receive the change.
    ''' </summary>
    Public Property SetCombinaton_YN As String
        Get
            Return m_SetCombinaton_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_SetCombinaton_YN)) Then
                m_SetCombinaton_YN = value
                NotifyPropertyChanged("SetCombinaton_YN")
            ElseIf Not String.IsNullOrEmpty(m_SetCombinaton_YN) And (String.IsNullOrEmpty(value)) Then
                m_SetCombinaton_YN = value
                NotifyPropertyChanged("SetCombinaton_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SetCombinaton_YN) Then
                If Not value.Equals(m_SetCombinaton_YN) Then
                    m_SetCombinaton_YN = value
                    NotifyPropertyChanged("SetCombinaton_YN")
                End If
            End If
        End Set
    End Property

    Private m_Vendor_Part_No As String
    ''' <summary>
    ''' Not tied to Vendor_ID. Neither setter reads the other.
    ''' </summary>
    Public Property Vendor_Part_No As String
        Get
            Return m_Vendor_Part_No
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_Vendor_Part_No)) Then
                m_Vendor_Part_No = value
                NotifyPropertyChanged("Vendor_Part_No")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Part_No) And (String.IsNullOrEmpty(value)) Then
                m_Vendor_Part_No = value
                NotifyPropertyChanged("Vendor_Part_No")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Part_No) Then
                If Not value.Equals(m_Vendor_Part_No) Then
                    m_Vendor_Part_No = value
                    NotifyPropertyChanged("Vendor_Part_No")
                End If
            End If
        End Set
    End Property

    Private m_PLU_TX As String
    ''' <summary>
    ''' Held as text, so leading zeros survive. "00412" is stored as given and is a different value
    ''' from "412".
    ''' </summary>
    Public Property PLU_TX As String
        Get
            Return m_PLU_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_PLU_TX)) Then
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(m_PLU_TX) And (String.IsNullOrEmpty(value)) Then
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_PLU_TX) Then
                If Not value.Equals(m_PLU_TX) Then
                    m_PLU_TX = value
                    NotifyPropertyChanged("PLU_TX")
                End If
            End If
        End Set
    End Property

    Private m_Dept_Num_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Trace: field 20, value 20.00. Equals is True, so 20 stays and nothing is raised.
    ''' </summary>
    Public Property Dept_Num_ID As Nullable(Of Decimal)
        Get
            If m_Dept_Num_ID.HasValue = False Then Return Nothing
            Return New Nullable(Of Decimal)(m_Dept_Num_ID)
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And m_Dept_Num_ID.HasValue = False Then
                m_Dept_Num_ID = value
                NotifyPropertyChanged("Dept_Num_ID")
            ElseIf m_Dept_Num_ID.HasValue And value.HasValue = False Then
                m_Dept_Num_ID = value
                NotifyPropertyChanged("Dept_Num_ID")
            ElseIf value.HasValue AndAlso m_Dept_Num_ID.HasValue Then
                If value.Equals(m_Dept_Num_ID) = False Then
                    m_Dept_Num_ID = value
                    NotifyPropertyChanged("Dept_Num_ID")
                End If
            End If
        End Set
    End Property

    Private m_TransmitToScale_YN As String
    ''' <summary>
    ''' No link to SendSpecialPrices_YN. Each flag is set and raised on its own.
    ''' </summary>
    Public Property TransmitToScale_YN As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_TransmitToScale_YN)) Then
                m_TransmitToScale_YN = value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not String.IsNullOrEmpty(m_TransmitToScale_YN) And (String.IsNullOrEmpty(value)) Then
                m_TransmitToScale_YN = value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_TransmitToScale_YN) Then
                If Not value.Equals(m_TransmitToScale_YN) Then
                    m_TransmitToScale_YN = value
                    NotifyPropertyChanged("TransmitToScale_YN")
                End If
            End If
        End Set
    End Property

    Private m_SendSpecialPrices_YN As String
    ''' <summary>
    ''' Last entity field. The Original region below pairs it with m_OldSendSpecialPrices_YN and
    ''' m_OrgSendSpecialPrices_YN.
    ''' </summary>
    Public Property SendSpecialPrices_YN As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And (String.IsNullOrEmpty(m_SendSpecialPrices_YN)) Then
                m_SendSpecialPrices_YN = value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) And (String.IsNullOrEmpty(value)) Then
                m_SendSpecialPrices_YN = value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) Then
                If Not value.Equals(m_SendSpecialPrices_YN) Then
                    m_SendSpecialPrices_YN = value
                    NotifyPropertyChanged("SendSpecialPrices_YN")
                End If
            End If
        End Set
    End Property


#End Region

#Region "Original Values"

    ''' <summary>
    ''' Two copies per field. m_Old is written only by BeginEdit and read only by CancelEdit. m_Org
    ''' is written only by AcceptChanges and read only by its Original property.
    ''' </summary>
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OrgItem_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' This is the value at the last AcceptChanges, not the value before the current edit. That
    ''' earlier value is m_OldItem_ID, which is not exposed.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID As Nullable(Of Decimal)
        Get
            ' Returns the stored Nullable as is, without the HasValue test that the Item_ID getter
            ' makes. Both give Nothing when no value is held.
            Return m_OrgItem_ID
        End Get
    End Property

    Private m_OldPromo_ID As Nullable(Of Decimal)
    Private m_OrgPromo_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalPromo_ID As Nullable(Of Decimal)
        Get
            Return m_OrgPromo_ID
        End Get
    End Property

    Private m_OldName_TX As String
    Private m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX As String
        Get
            ' Keeps the exact form that was accepted. If Name_TX held "" at AcceptChanges, this
            ' returns "", not Nothing.
            Return m_OrgName_TX
        End Get
    End Property

    Private m_OldStyle_TX As String
    Private m_OrgStyle_TX As String
    Public ReadOnly Property OriginalStyle_TX As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property

    Private m_OldSize_TX As String
    Private m_OrgSize_TX As String
    Public ReadOnly Property OriginalSize_TX As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property

    Private m_OldColor_ID As Nullable(Of Decimal)
    Private m_OrgColor_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalColor_ID As Nullable(Of Decimal)
        Get
            Return m_OrgColor_ID
        End Get
    End Property

    Private m_OldMfg_ID As Nullable(Of Decimal)
    Private m_OrgMfg_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalMfg_ID As Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property

    Private m_OldRef_Item_CD As String
    Private m_OrgRef_Item_CD As String
    Public ReadOnly Property OriginalRef_Item_CD As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property

    Private m_OldPromo_Name_TX As String
    Private m_OrgPromo_Name_TX As String
    Public ReadOnly Property OriginalPromo_Name_TX As String
        Get
            Return m_OrgPromo_Name_TX
        End Get
    End Property

    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalStore_ID As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Private m_OldStart_DT As Nullable(Of Date)
    Private m_OrgStart_DT As Nullable(Of Date)
    ''' <summary>
    ''' Typed Nullable(Of Date), the same type as Start_DT's Nullable(Of DateTime), so the two can
    ''' be compared directly.
    ''' </summary>
    Public ReadOnly Property OriginalStart_DT As Nullable(Of Date)
        Get
            Return m_OrgStart_DT
        End Get
    End Property

    Private m_OldEnd_DT As Nullable(Of Date)
    Private m_OrgEnd_DT As Nullable(Of Date)
    Public ReadOnly Property OriginalEnd_DT As Nullable(Of Date)
        Get
            Return m_OrgEnd_DT
        End Get
    End Property

    Private m_OldPromo_Type As String
    Private m_OrgPromo_Type As String
    Public ReadOnly Property OriginalPromo_Type As String
        Get
            Return m_OrgPromo_Type
        End Get
    End Property

    Private m_OldPrimaryItemNum As String
    Private m_OrgPrimaryItemNum As String
    Public ReadOnly Property OriginalPrimaryItemNum As String
        Get
            Return m_OrgPrimaryItemNum
        End Get
    End Property

    Private m_OldVendor_ID As Nullable(Of Decimal)
    Private m_OrgVendor_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalVendor_ID As Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property

    Private m_OldVendor_Name_TX As String
    Private m_OrgVendor_Name_TX As String
    Public ReadOnly Property OriginalVendor_Name_TX As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property

    Private m_OldVendor_YN As String
    Private m_OrgVendor_YN As String
    Public ReadOnly Property OriginalVendor_YN As String
        Get
            Return m_OrgVendor_YN
        End Get
    End Property

    Private m_OldMfg_YN As String
    Private m_OrgMfg_YN As String
    Public ReadOnly Property OriginalMfg_YN As String
        Get
            Return m_OrgMfg_YN
        End Get
    End Property

    Private m_OldRain_Check_YN As String
    Private m_OrgRain_Check_YN As String
    Public ReadOnly Property OriginalRain_Check_YN As String
        Get
            Return m_OrgRain_Check_YN
        End Get
    End Property

    Private m_OldPromoPrice_ID As Nullable(Of Decimal)
    Private m_OrgPromoPrice_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalPromoPrice_ID As Nullable(Of Decimal)
        Get
            Return m_OrgPromoPrice_ID
        End Get
    End Property

    Private m_OldPromo_Split_Price_NR As Nullable(Of Decimal)
    Private m_OrgPromo_Split_Price_NR As Nullable(Of Decimal)
    Public ReadOnly Property OriginalPromo_Split_Price_NR As Nullable(Of Decimal)
        Get
            Return m_OrgPromo_Split_Price_NR
        End Get
    End Property

    Private m_OldPromo_Tier_Type As String
    Private m_OrgPromo_Tier_Type As String
    Public ReadOnly Property OriginalPromo_Tier_Type As String
        Get
            Return m_OrgPromo_Tier_Type
        End Get
    End Property

    Private m_OldRegPrice As Nullable(Of Decimal)
    Private m_OrgRegPrice As Nullable(Of Decimal)
    Public ReadOnly Property OriginalRegPrice As Nullable(Of Decimal)
        Get
            ' Worked example: RegPrice is accepted at 5, then BeginEdit runs and RegPrice is set
            ' to 4. RegPrice reads 4 and this reads 5. CancelEdit brings RegPrice back to 5 from
            ' m_OldRegPrice. This property reads 5 throughout, since CancelEdit never writes m_Org
            ' fields.
            Return m_OrgRegPrice
        End Get
    End Property

    Private m_OldPromoPrice As Nullable(Of Decimal)
    Private m_OrgPromoPrice As Nullable(Of Decimal)
    Public ReadOnly Property OriginalPromoPrice As Nullable(Of Decimal)
        Get
            ' Worked example: PromoPrice is accepted at 3.99, then BeginEdit runs, PromoPrice is
            ' set to 2.99, and AcceptChanges runs while still editing. This now reads 2.99, yet a
            ' following CancelEdit puts PromoPrice back to 3.99, so current and Original differ.
            Return m_OrgPromoPrice
        End Get
    End Property

    Private m_OldMixMatchPrice As Nullable(Of Decimal)
    Private m_OrgMixMatchPrice As Nullable(Of Decimal)
    Public ReadOnly Property OriginalMixMatchPrice As Nullable(Of Decimal)
        Get
            Return m_OrgMixMatchPrice
        End Get
    End Property

    Private m_OldMixMatchID As Nullable(Of Decimal)
    Private m_OrgMixMatchID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalMixMatchID As Nullable(Of Decimal)
        Get
            Return m_OrgMixMatchID
        End Get
    End Property

    Private m_OldRef_Mix_Match_CD As String
    Private m_OrgRef_Mix_Match_CD As String
    Public ReadOnly Property OriginalRef_Mix_Match_CD As String
        Get
            Return m_OrgRef_Mix_Match_CD
        End Get
    End Property

    Private m_OldMix_Match_Qty As Nullable(Of Decimal)
    Private m_OrgMix_Match_Qty As Nullable(Of Decimal)
    Public ReadOnly Property OriginalMix_Match_Qty As Nullable(Of Decimal)
        Get
            ' Scale is kept from the accepted field. A quantity accepted as 3.00 is returned here
            ' as 3.00.
            Return m_OrgMix_Match_Qty
        End Get
    End Property

    Private m_OldPromoActive_YN As String
    Private m_OrgPromoActive_YN As String
    Public ReadOnly Property OriginalPromoActive_YN As String
        Get
            Return m_OrgPromoActive_YN
        End Get
    End Property

    Private m_OldCreat_BY As String
    Private m_OrgCreat_BY As String
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_DT As Nullable(Of Date)
    Public ReadOnly Property OriginalCreat_DT As Nullable(Of Date)
        Get
            ' The DateTime Kind is kept from the field as it was at AcceptChanges.
            Return m_OrgCreat_DT
        End Get
    End Property

    Private m_OldMod_BY As String
    Private m_OrgMod_BY As String
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OrgMod_DT As Nullable(Of Date)
    Public ReadOnly Property OriginalMod_DT As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Private m_OldActiv_YN As String
    Private m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Private m_OldRef_Unit_CD As Nullable(Of Decimal)
    Private m_OrgRef_Unit_CD As Nullable(Of Decimal)
    Public ReadOnly Property OriginalRef_Unit_CD As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property

    Private m_OldUnit_Name_TX As String
    Private m_OrgUnit_Name_TX As String
    Public ReadOnly Property OriginalUnit_Name_TX As String
        Get
            Return m_OrgUnit_Name_TX
        End Get
    End Property

    Private m_OldCombination_YN As String
    Private m_OrgCombination_YN As String
    Public ReadOnly Property OriginalCombination_YN As String
        Get
            Return m_OrgCombination_YN
        End Get
    End Property

    Private m_OldSetCombinaton_YN As String
    Private m_OrgSetCombinaton_YN As String
    Public ReadOnly Property OriginalSetCombinaton_YN As String
        Get
            Return m_OrgSetCombinaton_YN
        End Get
    End Property

    Private m_OldVendor_Part_No As String
    Private m_OrgVendor_Part_No As String
    Public ReadOnly Property OriginalVendor_Part_No As String
        Get
            Return m_OrgVendor_Part_No
        End Get
    End Property

    Private m_OldPLU_TX As String
    Private m_OrgPLU_TX As String
    Public ReadOnly Property OriginalPLU_TX As String
        Get
            Return m_OrgPLU_TX
        End Get
    End Property

    Private m_OldDept_Num_ID As Nullable(Of Decimal)
    Private m_OrgDept_Num_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalDept_Num_ID As Nullable(Of Decimal)
        Get
            Return m_OrgDept_Num_ID
        End Get
    End Property

    Private m_OldTransmitToScale_YN As String
    Private m_OrgTransmitToScale_YN As String
    Public ReadOnly Property OriginalTransmitToScale_YN As String
        Get
            Return m_OrgTransmitToScale_YN
        End Get
    End Property

    Private m_OldSendSpecialPrices_YN As String
    Private m_OrgSendSpecialPrices_YN As String
    Public ReadOnly Property OriginalSendSpecialPrices_YN As String
        Get
            ' Last Original property. Each Original getter returns its m_Org field directly, so
            ' none raises a notification or reads the current value.
            Return m_OrgSendSpecialPrices_YN
        End Get
    End Property


#End Region

#Region "PkID Entity Identifier"
    ''' <summary>
    ''' Always Nothing. This type reports no primary key through PkId.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Any two instances give the same Nothing here. DtoGUID is the per-object value this
            ' class assigns.
            Return Nothing
        End Get

    End Property
#End Region

#Region "Dto Functions"
    ''' <summary>
    ''' Shorthand for the two-argument overload with Accept True. A caller that needs to keep an
    ''' earlier baseline calls that overload with False.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_PromoItems)
        ' Loads and accepts, so the loaded values become the Original baseline.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing. It is kept as m_Dto and read field by field. With Accept False, the
    ''' loaded values do not become the Original baseline, which keeps whatever the last
    ''' AcceptChanges recorded.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_PromoItems, ByVal Accept As Boolean)


        ' Every property below is set through its setter between StartDataLoad and EndDataLoad, so
        ' the setter rules apply. An empty dto string does not replace a Nothing field. A dto
        ' decimal equal in value but different in scale is not copied.
        Call MyBase.StartDataLoad()
        ' Set before any property is loaded, so m_Dto already refers to the incoming dto while the
        ' setters run.
        m_Dto = dto
        ' A plain assignment with no change check. The object takes the dto's GUID even if it
        ' already held another.
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the dto as is, before any field is loaded.
        Me.IsDeleted = dto.IsDeleted

        ' Trace: object Item_ID 5, dto Item_ID 5.00. The setter sees equal values and keeps 5.
        ' With the dto at Nothing and the object at 5, the field is cleared.
        Me.Item_ID = dto.Item_ID

        Me.Promo_ID = dto.Promo_ID

        ' When this object holds "" and the dto holds Nothing, or the reverse, the object keeps
        ' its own form. After the load the two can differ in that way, and a later GetDto sends
        ' the form kept here.
        Me.Name_TX = dto.Name_TX

        Me.Style_TX = dto.Style_TX

        Me.Size_TX = dto.Size_TX

        Me.Color_ID = dto.Color_ID

        Me.Mfg_ID = dto.Mfg_ID

        Me.Ref_Item_CD = dto.Ref_Item_CD

        Me.Promo_Name_TX = dto.Promo_Name_TX

        Me.Store_ID = dto.Store_ID

        ' Dates arrive through the setter. A dto time with the same ticks but a different Kind
        ' leaves the stored Kind in place.
        Me.Start_DT = dto.Start_DT

        Me.End_DT = dto.End_DT

        Me.Promo_Type = dto.Promo_Type

        Me.PrimaryItemNum = dto.PrimaryItemNum

        Me.Vendor_ID = dto.Vendor_ID

        Me.Vendor_Name_TX = dto.Vendor_Name_TX

        Me.Vendor_YN = dto.Vendor_YN

        Me.Mfg_YN = dto.Mfg_YN

        Me.Rain_Check_YN = dto.Rain_Check_YN

        Me.PromoPrice_ID = dto.PromoPrice_ID

        Me.Promo_Split_Price_NR = dto.Promo_Split_Price_NR

        Me.Promo_Tier_Type = dto.Promo_Tier_Type

        ' Prices are loaded one by one with no cross-check. RegPrice, PromoPrice and MixMatchPrice
        ' each take the dto value under the decimal setter rules.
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

        ' Last field load. Each dto field is read once, in the same order the fields are declared.
        Me.SendSpecialPrices_YN = dto.SendSpecialPrices_YN

        ' Closes the load begun by StartDataLoad above. Every setter call between the two ran
        ' while that load was open.
        Call MyBase.EndDataLoad()

        ' Runs after EndDataLoad, so the baseline is taken from the fully loaded values. Child
        ' dtos are loaded only after that.
        If Accept Then AcceptChanges()

        ' Runs on both paths, Accept True or False. On the True path it runs after the accept, so
        ' the Original values are already set when the child dtos are loaded.
        Call LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Reads every value through the public getters, so the dto receives each field in the form the
    ''' setters kept. Nothing here runs the setter rules again.
    ''' </summary>
    Public Function GetDto() As dtoV_PromoItems
        ' Each call builds a fresh dto and replaces m_Dto. A dto returned by an earlier call is
        ' not updated by later edits.
        m_Dto = New dtoV_PromoItems


        ' Copied so the dto carries this object's GUID. A dto built from a clone carries the
        ' clone's own new GUID instead.
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence over HasChanges. An inserted row never gets HasChanges set
        ' here, and an unchanged row gets neither flag from this method. IsDeleted is copied
        ' separately, so a deleted row can also carry one of the other two flags.
        If IsInserted Then
            ' Trace: IsInserted True and HasChanges True put IsInserted True on the dto.
            ' IsInserted False and HasChanges True put HasChanges True instead.
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If


        ' Values go straight onto the new dto's members with no comparison. The dto ends up with
        ' exactly what the getters return, Nothing included.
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


        ' Each date goes out with the Kind held here.
        m_Dto.Start_DT = Me.Start_DT


        m_Dto.End_DT = Me.End_DT


        m_Dto.Promo_Type = Me.Promo_Type


        m_Dto.PrimaryItemNum = Me.PrimaryItemNum


        m_Dto.Vendor_ID = Me.Vendor_ID


        m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX


        m_Dto.Vendor_YN = Me.Vendor_YN


        m_Dto.Mfg_YN = Me.Mfg_YN


        m_Dto.Rain_Check_YN = Me.Rain_Check_YN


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


        m_Dto.Activ_YN = Me.Activ_YN


        m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD


        m_Dto.Unit_Name_TX = Me.Unit_Name_TX


        m_Dto.Combination_YN = Me.Combination_YN


        m_Dto.SetCombinaton_YN = Me.SetCombinaton_YN


        m_Dto.Vendor_Part_No = Me.Vendor_Part_No


        m_Dto.PLU_TX = Me.PLU_TX


        m_Dto.Dept_Num_ID = Me.Dept_Num_ID


        m_Dto.TransmitToScale_YN = Me.TransmitToScale_YN


        ' Last field copied. A field added to the class must be added here too, or the dto does
        ' not receive it.
        m_Dto.SendSpecialPrices_YN = Me.SendSpecialPrices_YN

        ' Called after every field is copied, so the child dtos are gathered onto a dto whose own
        ' fields are already complete.
        GetChildDtos()
        ' Returns m_Dto, the dto just built here and completed by GetChildDtos.
        Return m_Dto
    End Function

    ''' <summary>
    ''' Returns a separate object with the same field values and a new DtoGUID. The source object is
    ''' left unchanged.
    ''' </summary>
    Public Function GetClone() As V_PromoItems
        ' Built with the parameterless constructor, so the clone goes through LoadNew before any
        ' value is copied in.
        Dim newV_PromoItems As New V_PromoItems
        With newV_PromoItems
            ' A new GUID, so the clone is not matched to this object's dto. IsDeleted, ParentList,
            ' the Original values and the edit state are not copied.
            .DtoGUID = System.Guid.NewGuid()

            ' Values go through the clone's setters. A property change is raised for each field
            ' that differs from what the new object started with. The empty-string and
            ' decimal-scale rules also apply: a source "" is not written when the clone's field is
            ' Nothing, so the clone can hold Nothing where the source holds "".
            .Item_ID = Me.Item_ID

            ' Trace: source Promo_ID 12, clone field Nothing. The first branch stores 12 and
            ' raises Promo_ID on the clone, not on this object.
            .Promo_ID = Me.Promo_ID

            .Name_TX = Me.Name_TX

            .Style_TX = Me.Style_TX

            .Size_TX = Me.Size_TX

            .Color_ID = Me.Color_ID

            .Mfg_ID = Me.Mfg_ID

            .Ref_Item_CD = Me.Ref_Item_CD

            .Promo_Name_TX = Me.Promo_Name_TX

            .Store_ID = Me.Store_ID

            ' If the clone's field holds no value yet, the first branch stores the source time
            ' with its Kind.
            .Start_DT = Me.Start_DT

            .End_DT = Me.End_DT

            .Promo_Type = Me.Promo_Type

            .PrimaryItemNum = Me.PrimaryItemNum

            .Vendor_ID = Me.Vendor_ID

            .Vendor_Name_TX = Me.Vendor_Name_TX

            .Vendor_YN = Me.Vendor_YN

            .Mfg_YN = Me.Mfg_YN

            .Rain_Check_YN = Me.Rain_Check_YN

            .PromoPrice_ID = Me.PromoPrice_ID

            .Promo_Split_Price_NR = Me.Promo_Split_Price_NR

            .Promo_Tier_Type = Me.Promo_Tier_Type

            ' Decimal scale: if the clone's RegPrice holds no value, a source 2.50 is stored as
            ' 2.50. If the clone's RegPrice already holds 2.5, it stays 2.5.
            .RegPrice = Me.RegPrice

            .PromoPrice = Me.PromoPrice

            .MixMatchPrice = Me.MixMatchPrice

            .MixMatchID = Me.MixMatchID

            .Ref_Mix_Match_CD = Me.Ref_Mix_Match_CD

            .Mix_Match_Qty = Me.Mix_Match_Qty

            .PromoActive_YN = Me.PromoActive_YN

            .Creat_BY = Me.Creat_BY

            .Creat_DT = Me.Creat_DT

            .Mod_BY = Me.Mod_BY

            .Mod_DT = Me.Mod_DT

            .Activ_YN = Me.Activ_YN

            .Ref_Unit_CD = Me.Ref_Unit_CD

            .Unit_Name_TX = Me.Unit_Name_TX

            .Combination_YN = Me.Combination_YN

            .SetCombinaton_YN = Me.SetCombinaton_YN

            .Vendor_Part_No = Me.Vendor_Part_No

            .PLU_TX = Me.PLU_TX

            .Dept_Num_ID = Me.Dept_Num_ID

            .TransmitToScale_YN = Me.TransmitToScale_YN

            ' Last copy. GetClone never calls AcceptChanges or BeginEdit on the clone, so the
            ' clone's Original values and edit snapshot are not taken from the source here.
            .SendSpecialPrices_YN = Me.SendSpecialPrices_YN

        End With
        ' The caller gets the only reference to the clone. This object keeps no link to it.
        Return newV_PromoItems
    End Function

#End Region

End Class
