' Holds one promotion detail row as an editable business object and moves it to and from a
' PosCommon.dtoV_PromoDtl transfer object. Each column is kept three times. The current value sits
' behind a change-notifying property. An original copy is filled by AcceptChanges and exposed by
' the Original… getters. An old copy is taken by BeginEdit and restored by CancelEdit.
' LoadDataFromDto fills the properties between StartDataLoad and EndDataLoad and then, by default,
' accepts them, while GetDto and GetClone read the properties back out and CancelEdit removes a
' cancelled new row from its ParentList.
Partial Public Class V_PromoDtl
    Inherits GalriVik.BaseBizDataObject


    ''' <summary>
    ''' Ties this row to a transfer object. LoadDataFromDto copies it in, GetDto copies it out, and
    ''' GetClone gives the copy a fresh one, so a clone and its source never share it.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last transfer object seen. LoadDataFromDto stores the one passed in, and each GetDto call
    ''' replaces it with a newly built one, so it does not follow property changes made after either
    ''' call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_PromoDtl
#Region " Constructor Overloads "
    ''' <summary>
    ''' Leaves all setup to the inherited LoadNew. GetClone relies on this constructor running
    ''' before its object initializer assigns the properties.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Builds a row from every column value at once by writing straight into the backing fields.
    ''' The setters are bypassed, so no NotifyPropertyChanged call is made and DtoGUID is left
    ''' unset. This constructor does not call LoadNew itself, and it does not fill the Original… or
    ''' old snapshots. Call AcceptChanges afterwards if the Original… getters should report these
    ''' values.
    ''' </summary>
    Public Sub New( _
        ByVal nPromo_Dtl_ID As System.Nullable(Of Decimal), _
        ByVal nItem_ID As System.Nullable(Of Decimal), _
        ByVal nPromo_ID As System.Nullable(Of Decimal), _
        ByVal nName_TX As String, _
        ByVal nStyle_TX As String, _
        ByVal nSize_TX As String, _
        ByVal nColor_ID As System.Nullable(Of Decimal), _
        ByVal nMfg_ID As System.Nullable(Of Decimal), _
        ByVal nPromo_Name_TX As String, _
        ByVal nStore_ID As System.Nullable(Of Decimal), _
        ByVal nStart_DT As System.Nullable(Of DateTime), _
        ByVal nEnd_DT As System.Nullable(Of DateTime), _
        ByVal nPromo_Type As String, _
        ByVal nPrimaryItemNum As String, _
        ByVal nVendor_ID As System.Nullable(Of Decimal), _
        ByVal nVendor_Name_TX As String, _
        ByVal nRegPrice As System.Nullable(Of Decimal), _
        ByVal nRegPriceId As System.Nullable(Of Decimal), _
        ByVal nGroupPrice As System.Nullable(Of Decimal), _
        ByVal nGroupPriceId As System.Nullable(Of Decimal), _
        ByVal nPromo_Split_Price_NR As System.Nullable(Of Decimal), _
        ByVal nActiv_YN As String, _
        ByVal nPromoPrice_ID As System.Nullable(Of Decimal), _
        ByVal nPromoPrice_NR As System.Nullable(Of Decimal), _
        ByVal nMixMatchPrice_ID As System.Nullable(Of Decimal), _
        ByVal nMixMatchPrice_NR As System.Nullable(Of Decimal), _
        ByVal nMixMatchID As System.Nullable(Of Decimal), _
        ByVal nRef_Mix_Match_CD As String, _
        ByVal nMix_Match_Qty As System.Nullable(Of Decimal), _
        ByVal nPromoActive_YN As String, _
        ByVal nCreat_BY As String, _
        ByVal nCreat_DT As System.Nullable(Of DateTime), _
        ByVal nMod_BY As String, _
        ByVal nMod_DT As System.Nullable(Of DateTime), _
        ByVal nRef_Unit_CD As System.Nullable(Of Decimal), _
        ByVal nUnit_Name_TX As String, _
        ByVal nCombination_YN As String, _
        ByVal nTransmitToScale_YN As String, _
        ByVal nSendSpecialPrices_YN As String, _
        ByVal nPrice_Groups As String, _
        ByVal nVendor_Part_No As String, _
        ByVal nScale_Dept_ID As System.Nullable(Of Decimal))
        ' The field order here matches AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto,
        ' GetDto and GetClone. A new column needs an entry in every one of these lists, or it will
        ' be lost on cancel, accept or transfer.
        m_Promo_Dtl_ID = nPromo_Dtl_ID
        m_Item_ID = nItem_ID
        m_Promo_ID = nPromo_ID
        m_Name_TX = nName_TX
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Color_ID = nColor_ID
        m_Mfg_ID = nMfg_ID
        m_Promo_Name_TX = nPromo_Name_TX
        m_Store_ID = nStore_ID
        m_Start_DT = nStart_DT
        m_End_DT = nEnd_DT
        m_Promo_Type = nPromo_Type
        m_PrimaryItemNum = nPrimaryItemNum
        m_Vendor_ID = nVendor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_RegPrice = nRegPrice
        m_RegPriceId = nRegPriceId
        m_GroupPrice = nGroupPrice
        m_GroupPriceId = nGroupPriceId
        m_Promo_Split_Price_NR = nPromo_Split_Price_NR
        m_Activ_YN = nActiv_YN
        m_PromoPrice_ID = nPromoPrice_ID
        m_PromoPrice_NR = nPromoPrice_NR
        m_MixMatchPrice_ID = nMixMatchPrice_ID
        m_MixMatchPrice_NR = nMixMatchPrice_NR
        m_MixMatchID = nMixMatchID
        m_Ref_Mix_Match_CD = nRef_Mix_Match_CD
        m_Mix_Match_Qty = nMix_Match_Qty
        m_PromoActive_YN = nPromoActive_YN
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Unit_Name_TX = nUnit_Name_TX
        m_Combination_YN = nCombination_YN
        m_TransmitToScale_YN = nTransmitToScale_YN
        m_SendSpecialPrices_YN = nSendSpecialPrices_YN
        m_Price_Groups = nPrice_Groups
        m_Vendor_Part_No = nVendor_Part_No
        m_Scale_Dept_ID = nScale_Dept_ID
    End Sub
#End Region
#Region " FK lookups "
    ''' <summary>
    ''' Collection this row belongs to, if any. Shadows hides a base-class member of the same name
    ''' so the property can be typed as V_PromoDtlCollection. CancelEdit reads the backing field to
    ''' drop a cancelled new row.
    ''' </summary>
    Public Shadows Property ParentList() As V_PromoDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_PromoDtlCollection)
            m_ParentList = value
        End Set
    End Property
    ''' <summary>
    ''' Friend, so other code in this assembly can attach or detach the row by writing the field
    ''' directly instead of going through the property.
    ''' </summary>
    Friend m_ParentList As V_PromoDtlCollection
#End Region

#Region " IEditableObject Methods "
    ''' <summary>
    ''' Makes the current values the new baseline. Each field is copied into its m_Org… counterpart,
    ''' which the Original… getters return, and only then does the inherited AcceptChanges run.
    ''' Example: RegPrice is loaded and accepted as 4.99, then set to 3.99; OriginalRegPrice stays
    ''' 4.99 until this method runs and then becomes 3.99.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgPromo_Dtl_ID = m_Promo_Dtl_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgPromo_ID = m_Promo_ID
        m_OrgName_TX = m_Name_TX
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgColor_ID = m_Color_ID
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgPromo_Name_TX = m_Promo_Name_TX
        m_OrgStore_ID = m_Store_ID
        m_OrgStart_DT = m_Start_DT
        m_OrgEnd_DT = m_End_DT
        m_OrgPromo_Type = m_Promo_Type
        m_OrgPrimaryItemNum = m_PrimaryItemNum
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgRegPrice = m_RegPrice
        m_OrgRegPriceId = m_RegPriceId
        m_OrgGroupPrice = m_GroupPrice
        m_OrgGroupPriceId = m_GroupPriceId
        m_OrgPromo_Split_Price_NR = m_Promo_Split_Price_NR
        m_OrgActiv_YN = m_Activ_YN
        m_OrgPromoPrice_ID = m_PromoPrice_ID
        m_OrgPromoPrice_NR = m_PromoPrice_NR
        m_OrgMixMatchPrice_ID = m_MixMatchPrice_ID
        m_OrgMixMatchPrice_NR = m_MixMatchPrice_NR
        m_OrgMixMatchID = m_MixMatchID
        m_OrgRef_Mix_Match_CD = m_Ref_Mix_Match_CD
        m_OrgMix_Match_Qty = m_Mix_Match_Qty
        m_OrgPromoActive_YN = m_PromoActive_YN
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgCombination_YN = m_Combination_YN
        m_OrgTransmitToScale_YN = m_TransmitToScale_YN
        m_OrgSendSpecialPrices_YN = m_SendSpecialPrices_YN
        m_OrgPrice_Groups = m_Price_Groups
        m_OrgVendor_Part_No = m_Vendor_Part_No
        m_OrgScale_Dept_ID = m_Scale_Dept_ID
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Snapshot taken by BeginEdit and restored by CancelEdit. It is separate from the m_Org…
    ''' fields, so cancelling returns to the values at BeginEdit, not to the last accepted values.
    ''' </summary>
    Private m_OldPromo_Dtl_ID As System.Nullable(Of Decimal)
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldPromo_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldColor_ID As System.Nullable(Of Decimal)
    Private m_OldMfg_ID As System.Nullable(Of Decimal)
    Private m_OldPromo_Name_TX As String
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_OldStart_DT As System.Nullable(Of DateTime)
    Private m_OldEnd_DT As System.Nullable(Of DateTime)
    Private m_OldPromo_Type As String
    Private m_OldPrimaryItemNum As String
    Private m_OldVendor_ID As System.Nullable(Of Decimal)
    Private m_OldVendor_Name_TX As String
    Private m_OldRegPrice As System.Nullable(Of Decimal)
    Private m_OldRegPriceId As System.Nullable(Of Decimal)
    Private m_OldGroupPrice As System.Nullable(Of Decimal)
    Private m_OldGroupPriceId As System.Nullable(Of Decimal)
    Private m_OldPromo_Split_Price_NR As System.Nullable(Of Decimal)
    Private m_OldActiv_YN As String
    Private m_OldPromoPrice_ID As System.Nullable(Of Decimal)
    Private m_OldPromoPrice_NR As System.Nullable(Of Decimal)
    Private m_OldMixMatchPrice_ID As System.Nullable(Of Decimal)
    Private m_OldMixMatchPrice_NR As System.Nullable(Of Decimal)
    Private m_OldMixMatchID As System.Nullable(Of Decimal)
    Private m_OldRef_Mix_Match_CD As String
    Private m_OldMix_Match_Qty As System.Nullable(Of Decimal)
    Private m_OldPromoActive_YN As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As System.Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As System.Nullable(Of DateTime)
    Private m_OldRef_Unit_CD As System.Nullable(Of Decimal)
    Private m_OldUnit_Name_TX As String
    Private m_OldCombination_YN As String
    Private m_OldTransmitToScale_YN As String
    Private m_OldSendSpecialPrices_YN As String
    Private m_OldPrice_Groups As String
    Private m_OldVendor_Part_No As String
    Private m_OldScale_Dept_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Starts an edit by saving every current value into the m_Old… fields. The snapshot is taken
    ''' only when no edit is in progress, so repeated calls keep the first one. Example: BeginEdit
    ''' with RegPrice 5, set 6, BeginEdit again, set 7, then CancelEdit brings back 5, not 6.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' m_Editing is inherited state. In this class only BeginEdit and CancelEdit write it.
        If Not m_Editing Then
            'Copy Current Field values into then Old values
            m_OldPromo_Dtl_ID = m_Promo_Dtl_ID
            m_OldItem_ID = m_Item_ID
            m_OldPromo_ID = m_Promo_ID
            m_OldName_TX = m_Name_TX
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldColor_ID = m_Color_ID
            m_OldMfg_ID = m_Mfg_ID
            m_OldPromo_Name_TX = m_Promo_Name_TX
            m_OldStore_ID = m_Store_ID
            m_OldStart_DT = m_Start_DT
            m_OldEnd_DT = m_End_DT
            m_OldPromo_Type = m_Promo_Type
            m_OldPrimaryItemNum = m_PrimaryItemNum
            m_OldVendor_ID = m_Vendor_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldRegPrice = m_RegPrice
            m_OldRegPriceId = m_RegPriceId
            m_OldGroupPrice = m_GroupPrice
            m_OldGroupPriceId = m_GroupPriceId
            m_OldPromo_Split_Price_NR = m_Promo_Split_Price_NR
            m_OldActiv_YN = m_Activ_YN
            m_OldPromoPrice_ID = m_PromoPrice_ID
            m_OldPromoPrice_NR = m_PromoPrice_NR
            m_OldMixMatchPrice_ID = m_MixMatchPrice_ID
            m_OldMixMatchPrice_NR = m_MixMatchPrice_NR
            m_OldMixMatchID = m_MixMatchID
            m_OldRef_Mix_Match_CD = m_Ref_Mix_Match_CD
            m_OldMix_Match_Qty = m_Mix_Match_Qty
            m_OldPromoActive_YN = m_PromoActive_YN
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldCombination_YN = m_Combination_YN
            m_OldTransmitToScale_YN = m_TransmitToScale_YN
            m_OldSendSpecialPrices_YN = m_SendSpecialPrices_YN
            m_OldPrice_Groups = m_Price_Groups
            m_OldVendor_Part_No = m_Vendor_Part_No
            m_OldScale_Dept_ID = m_Scale_Dept_ID
        End If
        ' Set on every call, after any copy, so later BeginEdit calls skip the snapshot until
        ' CancelEdit clears the flag.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Undoes an edit by copying the m_Old… values back into the fields. Calling it without a prior
    ''' BeginEdit skips the restore but still runs the new-object check below.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            'Copy the Old values into the current Field values
            m_Promo_Dtl_ID = m_OldPromo_Dtl_ID
            m_Item_ID = m_OldItem_ID
            m_Promo_ID = m_OldPromo_ID
            m_Name_TX = m_OldName_TX
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Color_ID = m_OldColor_ID
            m_Mfg_ID = m_OldMfg_ID
            m_Promo_Name_TX = m_OldPromo_Name_TX
            m_Store_ID = m_OldStore_ID
            m_Start_DT = m_OldStart_DT
            m_End_DT = m_OldEnd_DT
            m_Promo_Type = m_OldPromo_Type
            m_PrimaryItemNum = m_OldPrimaryItemNum
            m_Vendor_ID = m_OldVendor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_RegPrice = m_OldRegPrice
            m_RegPriceId = m_OldRegPriceId
            m_GroupPrice = m_OldGroupPrice
            m_GroupPriceId = m_OldGroupPriceId
            m_Promo_Split_Price_NR = m_OldPromo_Split_Price_NR
            m_Activ_YN = m_OldActiv_YN
            m_PromoPrice_ID = m_OldPromoPrice_ID
            m_PromoPrice_NR = m_OldPromoPrice_NR
            m_MixMatchPrice_ID = m_OldMixMatchPrice_ID
            m_MixMatchPrice_NR = m_OldMixMatchPrice_NR
            m_MixMatchID = m_OldMixMatchID
            m_Ref_Mix_Match_CD = m_OldRef_Mix_Match_CD
            m_Mix_Match_Qty = m_OldMix_Match_Qty
            m_PromoActive_YN = m_OldPromoActive_YN
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Combination_YN = m_OldCombination_YN
            m_TransmitToScale_YN = m_OldTransmitToScale_YN
            m_SendSpecialPrices_YN = m_OldSendSpecialPrices_YN
            m_Price_Groups = m_OldPrice_Groups
            m_Vendor_Part_No = m_OldVendor_Part_No
            m_Scale_Dept_ID = m_OldScale_Dept_ID
            'Don't validate while canceling only while ending
        End If
        ' A row still flagged as new is removed from its collection on cancel, whether or not an
        ' edit was active. With no ParentList, the row is left where it is.
        If m_NewObject Then
            'The object is being discarded, or it will stay in the collection
            'and be "blank"
            If Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
        m_Editing = False

    End Sub

#End Region
#Region " Column Definitions "

    ''' <summary>
    ''' Plain GUID with no change check and no notification, unlike the column properties below.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Key column, returned by PkId. The getter gives an empty Nullable when no value is set and
    ''' otherwise a new one around the stored value. For a structure this is the same as returning a
    ''' copy of the field.
    ''' </summary>
    Public Property [Promo_Dtl_ID]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_Promo_Dtl_ID.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_Promo_Dtl_ID.Value))
        End Get
        Set
            ' Assigns and notifies only on a real change: from no value to a value, from a value
            ' to none, or between two different values. Setting the same value again does nothing,
            ' so no redundant notice is raised.
            If (value.HasValue AndAlso Not m_Promo_Dtl_ID.HasValue) _
                        OrElse (m_Promo_Dtl_ID.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_Promo_Dtl_ID.HasValue AndAlso Not value.Equals(m_Promo_Dtl_ID)) Then
                m_Promo_Dtl_ID = Value
                NotifyPropertyChanged("Promo_Dtl_ID")
            End If
        End Set
    End Property
    Private m_Promo_Dtl_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Trace with Item_ID holding 12. Setting 12 again fails all three tests and does nothing.
    ''' Setting Nothing passes the second test, stores no value and notifies "Item_ID". Setting 15
    ''' passes the third test.
    ''' </summary>
    Public Property [Item_ID]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_Item_ID.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_Item_ID.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_Item_ID.HasValue) _
                        OrElse (m_Item_ID.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID)) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    Private m_Item_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' The string given to NotifyPropertyChanged is the property's own name. When a column is
    ''' renamed, this literal has to change with it, or listeners hear about a name that no longer
    ''' exists.
    ''' </summary>
    Public Property [Promo_ID]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_Promo_ID.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_Promo_ID.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_Promo_ID.HasValue) _
                        OrElse (m_Promo_ID.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_Promo_ID.HasValue AndAlso Not value.Equals(m_Promo_ID)) Then
                m_Promo_ID = Value
                NotifyPropertyChanged("Promo_ID")
            End If
        End Set
    End Property
    Private m_Promo_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Treats Nothing and an empty string as the same value. Setting an empty string while the
    ''' field is Nothing, or Nothing while it is empty, changes nothing and raises no notice, so the
    ''' field keeps whichever of the two it held. Between two non-empty strings the test is
    ''' String.Equals, which is ordinal and case-sensitive, so "abc" to "ABC" counts as a change.
    ''' </summary>
    Public Property [Name_TX]() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' The first two clauses use And, so both sides are evaluated; IsNullOrEmpty accepts
            ' Nothing, so that is harmless. The third uses AndAlso, so Value.Equals is reached
            ' only when Value is not Nothing.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX)) _
                        OrElse (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    Private m_Name_TX As String

    Public Property [Style_TX]() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX)) _
                        OrElse (Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not Value.Equals(m_Style_TX)) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property
    Private m_Style_TX As String

    Public Property [Size_TX]() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX)) _
                        OrElse (Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not Value.Equals(m_Size_TX)) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property
    Private m_Size_TX As String

    ''' <summary>
    ''' Only the setter raises notices. Code in this class that writes m_Color_ID directly, as the
    ''' constructor and CancelEdit do, changes the value silently.
    ''' </summary>
    Public Property [Color_ID]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_Color_ID.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_Color_ID.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_Color_ID.HasValue) _
                        OrElse (m_Color_ID.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not value.Equals(m_Color_ID)) Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property
    Private m_Color_ID As System.Nullable(Of Decimal)

    Public Property [Mfg_ID]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_Mfg_ID.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_Mfg_ID.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_Mfg_ID.HasValue) _
                        OrElse (m_Mfg_ID.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not value.Equals(m_Mfg_ID)) Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property
    Private m_Mfg_ID As System.Nullable(Of Decimal)

    Public Property [Promo_Name_TX]() As String
        Get
            Return m_Promo_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Promo_Name_TX)) _
                        OrElse (Not String.IsNullOrEmpty(m_Promo_Name_TX) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Promo_Name_TX) AndAlso Not Value.Equals(m_Promo_Name_TX)) Then
                m_Promo_Name_TX = Value
                NotifyPropertyChanged("Promo_Name_TX")
            End If
        End Set
    End Property
    Private m_Promo_Name_TX As String

    ''' <summary>
    ''' An empty Nullable is stored as given and passed unchanged to GetDto and GetClone. Nothing in
    ''' this class supplies a default store.
    ''' </summary>
    Public Property [Store_ID]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_Store_ID.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_Store_ID.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_Store_ID.HasValue) _
                        OrElse (m_Store_ID.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID)) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
    Private m_Store_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Nullable Equals on DateTime compares ticks only. Two values with the same ticks but a
    ''' different Kind count as equal, and the stored value keeps its Kind.
    ''' </summary>
    Public Property [Start_DT]() As System.Nullable(Of DateTime)
        Get
            Return If(Not m_Start_DT.HasValue, New System.Nullable(Of DateTime)(), New System.Nullable(Of DateTime)(m_Start_DT.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_Start_DT.HasValue) _
                        OrElse (m_Start_DT.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_Start_DT.HasValue AndAlso Not value.Equals(m_Start_DT)) Then
                m_Start_DT = Value
                NotifyPropertyChanged("Start_DT")
            End If
        End Set
    End Property
    Private m_Start_DT As System.Nullable(Of DateTime)

    ''' <summary>
    ''' No check here ties End_DT to Start_DT, so any pair is accepted, including an end before the
    ''' start or only one of the two set.
    ''' </summary>
    Public Property [End_DT]() As System.Nullable(Of DateTime)
        Get
            Return If(Not m_End_DT.HasValue, New System.Nullable(Of DateTime)(), New System.Nullable(Of DateTime)(m_End_DT.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_End_DT.HasValue) _
                        OrElse (m_End_DT.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_End_DT.HasValue AndAlso Not value.Equals(m_End_DT)) Then
                m_End_DT = Value
                NotifyPropertyChanged("End_DT")
            End If
        End Set
    End Property
    Private m_End_DT As System.Nullable(Of DateTime)

    ''' <summary>
    ''' Free text. The setter does not check it against any set of allowed values.
    ''' </summary>
    Public Property [Promo_Type]() As String
        Get
            Return m_Promo_Type
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Promo_Type)) _
                        OrElse (Not String.IsNullOrEmpty(m_Promo_Type) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Promo_Type) AndAlso Not Value.Equals(m_Promo_Type)) Then
                m_Promo_Type = Value
                NotifyPropertyChanged("Promo_Type")
            End If
        End Set
    End Property
    Private m_Promo_Type As String

    ''' <summary>
    ''' Text rather than a number, so leading zeros are kept exactly. "007" and "7" are different
    ''' values to the setter.
    ''' </summary>
    Public Property [PrimaryItemNum]() As String
        Get
            Return m_PrimaryItemNum
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PrimaryItemNum)) _
                        OrElse (Not String.IsNullOrEmpty(m_PrimaryItemNum) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PrimaryItemNum) AndAlso Not Value.Equals(m_PrimaryItemNum)) Then
                m_PrimaryItemNum = Value
                NotifyPropertyChanged("PrimaryItemNum")
            End If
        End Set
    End Property
    Private m_PrimaryItemNum As String

    Public Property [Vendor_ID]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_Vendor_ID.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_Vendor_ID.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_Vendor_ID.HasValue) _
                        OrElse (m_Vendor_ID.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not value.Equals(m_Vendor_ID)) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property
    Private m_Vendor_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Whitespace is not trimmed. A single space is not empty to IsNullOrEmpty, so changing Nothing
    ''' to " " counts as a change and notifies.
    ''' </summary>
    Public Property [Vendor_Name_TX]() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX)) _
                        OrElse (Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not Value.Equals(m_Vendor_Name_TX)) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property
    Private m_Vendor_Name_TX As String

    ''' <summary>
    ''' Decimal equality is numeric. Setting 4.50 while 4.5 is stored counts as no change, so the
    ''' field keeps 4.5 with its original scale and no notice is raised.
    ''' </summary>
    Public Property [RegPrice]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_RegPrice.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_RegPrice.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_RegPrice.HasValue) _
                        OrElse (m_RegPrice.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_RegPrice.HasValue AndAlso Not value.Equals(m_RegPrice)) Then
                m_RegPrice = Value
                NotifyPropertyChanged("RegPrice")
            End If
        End Set
    End Property
    Private m_RegPrice As System.Nullable(Of Decimal)

    Public Property [RegPriceId]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_RegPriceId.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_RegPriceId.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_RegPriceId.HasValue) _
                        OrElse (m_RegPriceId.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_RegPriceId.HasValue AndAlso Not value.Equals(m_RegPriceId)) Then
                m_RegPriceId = Value
                NotifyPropertyChanged("RegPriceId")
            End If
        End Set
    End Property
    Private m_RegPriceId As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Held next to its own ID column and independent of RegPrice. The class computes nothing from
    ''' the price columns.
    ''' </summary>
    Public Property [GroupPrice]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_GroupPrice.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_GroupPrice.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_GroupPrice.HasValue) _
                        OrElse (m_GroupPrice.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_GroupPrice.HasValue AndAlso Not value.Equals(m_GroupPrice)) Then
                m_GroupPrice = Value
                NotifyPropertyChanged("GroupPrice")
            End If
        End Set
    End Property
    Private m_GroupPrice As System.Nullable(Of Decimal)

    Public Property [GroupPriceId]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_GroupPriceId.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_GroupPriceId.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_GroupPriceId.HasValue) _
                        OrElse (m_GroupPriceId.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_GroupPriceId.HasValue AndAlso Not value.Equals(m_GroupPriceId)) Then
                m_GroupPriceId = Value
                NotifyPropertyChanged("GroupPriceId")
            End If
        End Set
    End Property
    Private m_GroupPriceId As System.Nullable(Of Decimal)

    ''' <summary>
    ''' No range check. Zero, negative values and no value are all stored as given.
    ''' </summary>
    Public Property [Promo_Split_Price_NR]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_Promo_Split_Price_NR.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_Promo_Split_Price_NR.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_Promo_Split_Price_NR.HasValue) _
                        OrElse (m_Promo_Split_Price_NR.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_Promo_Split_Price_NR.HasValue AndAlso Not value.Equals(m_Promo_Split_Price_NR)) Then
                m_Promo_Split_Price_NR = Value
                NotifyPropertyChanged("Promo_Split_Price_NR")
            End If
        End Set
    End Property
    Private m_Promo_Split_Price_NR As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Compared case-sensitively, so "Y" and "y" are different values here and switching between
    ''' them notifies.
    ''' </summary>
    Public Property [Activ_YN]() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) _
                        OrElse (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    Private m_Activ_YN As String

    Public Property [PromoPrice_ID]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_PromoPrice_ID.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_PromoPrice_ID.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_PromoPrice_ID.HasValue) _
                        OrElse (m_PromoPrice_ID.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_PromoPrice_ID.HasValue AndAlso Not value.Equals(m_PromoPrice_ID)) Then
                m_PromoPrice_ID = Value
                NotifyPropertyChanged("PromoPrice_ID")
            End If
        End Set
    End Property
    Private m_PromoPrice_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Stored with full Decimal precision. Nothing in this class rounds the value.
    ''' </summary>
    Public Property [PromoPrice_NR]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_PromoPrice_NR.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_PromoPrice_NR.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_PromoPrice_NR.HasValue) _
                        OrElse (m_PromoPrice_NR.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_PromoPrice_NR.HasValue AndAlso Not value.Equals(m_PromoPrice_NR)) Then
                m_PromoPrice_NR = Value
                NotifyPropertyChanged("PromoPrice_NR")
            End If
        End Set
    End Property
    Private m_PromoPrice_NR As System.Nullable(Of Decimal)

    Public Property [MixMatchPrice_ID]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_MixMatchPrice_ID.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_MixMatchPrice_ID.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_MixMatchPrice_ID.HasValue) _
                        OrElse (m_MixMatchPrice_ID.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_MixMatchPrice_ID.HasValue AndAlso Not value.Equals(m_MixMatchPrice_ID)) Then
                m_MixMatchPrice_ID = Value
                NotifyPropertyChanged("MixMatchPrice_ID")
            End If
        End Set
    End Property
    Private m_MixMatchPrice_ID As System.Nullable(Of Decimal)

    Public Property [MixMatchPrice_NR]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_MixMatchPrice_NR.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_MixMatchPrice_NR.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_MixMatchPrice_NR.HasValue) _
                        OrElse (m_MixMatchPrice_NR.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_MixMatchPrice_NR.HasValue AndAlso Not value.Equals(m_MixMatchPrice_NR)) Then
                m_MixMatchPrice_NR = Value
                NotifyPropertyChanged("MixMatchPrice_NR")
            End If
        End Set
    End Property
    Private m_MixMatchPrice_NR As System.Nullable(Of Decimal)

    Public Property [MixMatchID]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_MixMatchID.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_MixMatchID.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_MixMatchID.HasValue) _
                        OrElse (m_MixMatchID.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_MixMatchID.HasValue AndAlso Not value.Equals(m_MixMatchID)) Then
                m_MixMatchID = Value
                NotifyPropertyChanged("MixMatchID")
            End If
        End Set
    End Property
    Private m_MixMatchID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Code text is compared ordinally, and trailing spaces count, so "A " and "A" are different
    ''' values.
    ''' </summary>
    Public Property [Ref_Mix_Match_CD]() As String
        Get
            Return m_Ref_Mix_Match_CD
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Mix_Match_CD)) _
                        OrElse (Not String.IsNullOrEmpty(m_Ref_Mix_Match_CD) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Mix_Match_CD) AndAlso Not Value.Equals(m_Ref_Mix_Match_CD)) Then
                m_Ref_Mix_Match_CD = Value
                NotifyPropertyChanged("Ref_Mix_Match_CD")
            End If
        End Set
    End Property
    Private m_Ref_Mix_Match_CD As String

    ''' <summary>
    ''' Kept as a nullable Decimal rather than an integer, so fractional quantities are stored as
    ''' given.
    ''' </summary>
    Public Property [Mix_Match_Qty]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_Mix_Match_Qty.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_Mix_Match_Qty.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_Mix_Match_Qty.HasValue) _
                        OrElse (m_Mix_Match_Qty.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_Mix_Match_Qty.HasValue AndAlso Not value.Equals(m_Mix_Match_Qty)) Then
                m_Mix_Match_Qty = Value
                NotifyPropertyChanged("Mix_Match_Qty")
            End If
        End Set
    End Property
    Private m_Mix_Match_Qty As System.Nullable(Of Decimal)

    Public Property [PromoActive_YN]() As String
        Get
            Return m_PromoActive_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PromoActive_YN)) _
                        OrElse (Not String.IsNullOrEmpty(m_PromoActive_YN) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PromoActive_YN) AndAlso Not Value.Equals(m_PromoActive_YN)) Then
                m_PromoActive_YN = Value
                NotifyPropertyChanged("PromoActive_YN")
            End If
        End Set
    End Property
    Private m_PromoActive_YN As String

    Public Property [Creat_BY]() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) _
                        OrElse (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Private m_Creat_BY As String

    ''' <summary>
    ''' Nothing in this class fills the audit columns on its own. They hold only what
    ''' LoadDataFromDto, the constructor, GetClone or a caller assigns.
    ''' </summary>
    Public Property [Creat_DT]() As System.Nullable(Of DateTime)
        Get
            Return If(Not m_Creat_DT.HasValue, New System.Nullable(Of DateTime)(), New System.Nullable(Of DateTime)(m_Creat_DT.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_Creat_DT.HasValue) _
                        OrElse (m_Creat_DT.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT)) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Private m_Creat_DT As System.Nullable(Of DateTime)

    Public Property [Mod_BY]() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) _
                        OrElse (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    Private m_Mod_BY As String

    ''' <summary>
    ''' A separate property with its own notice. Setting Mod_BY does not touch it, and setting it
    ''' does not touch Mod_BY.
    ''' </summary>
    Public Property [Mod_DT]() As System.Nullable(Of DateTime)
        Get
            Return If(Not m_Mod_DT.HasValue, New System.Nullable(Of DateTime)(), New System.Nullable(Of DateTime)(m_Mod_DT.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_Mod_DT.HasValue) _
                        OrElse (m_Mod_DT.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT)) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    Private m_Mod_DT As System.Nullable(Of DateTime)

    Public Property [Ref_Unit_CD]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_Ref_Unit_CD.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_Ref_Unit_CD.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_Ref_Unit_CD.HasValue) _
                        OrElse (m_Ref_Unit_CD.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_Ref_Unit_CD.HasValue AndAlso Not value.Equals(m_Ref_Unit_CD)) Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property
    Private m_Ref_Unit_CD As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Stored alongside Ref_Unit_CD but not derived from it. Changing one leaves the other as it
    ''' was.
    ''' </summary>
    Public Property [Unit_Name_TX]() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Unit_Name_TX)) _
                        OrElse (Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not Value.Equals(m_Unit_Name_TX)) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property
    Private m_Unit_Name_TX As String

    Public Property [Combination_YN]() As String
        Get
            Return m_Combination_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Combination_YN)) _
                        OrElse (Not String.IsNullOrEmpty(m_Combination_YN) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Combination_YN) AndAlso Not Value.Equals(m_Combination_YN)) Then
                m_Combination_YN = Value
                NotifyPropertyChanged("Combination_YN")
            End If
        End Set
    End Property
    Private m_Combination_YN As String

    Public Property [TransmitToScale_YN]() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_TransmitToScale_YN)) _
                        OrElse (Not String.IsNullOrEmpty(m_TransmitToScale_YN) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_TransmitToScale_YN) AndAlso Not Value.Equals(m_TransmitToScale_YN)) Then
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            End If
        End Set
    End Property
    Private m_TransmitToScale_YN As String

    Public Property [SendSpecialPrices_YN]() As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SendSpecialPrices_YN)) _
                        OrElse (Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) AndAlso Not Value.Equals(m_SendSpecialPrices_YN)) Then
                m_SendSpecialPrices_YN = Value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            End If
        End Set
    End Property
    Private m_SendSpecialPrices_YN As String

    ''' <summary>
    ''' Held as one string. This class neither splits nor parses it.
    ''' </summary>
    Public Property [Price_Groups]() As String
        Get
            Return m_Price_Groups
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Price_Groups)) _
                        OrElse (Not String.IsNullOrEmpty(m_Price_Groups) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Price_Groups) AndAlso Not Value.Equals(m_Price_Groups)) Then
                m_Price_Groups = Value
                NotifyPropertyChanged("Price_Groups")
            End If
        End Set
    End Property
    Private m_Price_Groups As String

    ''' <summary>
    ''' As with every string column, a change from text to an empty string notifies, but a change
    ''' from an empty string to Nothing does not.
    ''' </summary>
    Public Property [Vendor_Part_No]() As String
        Get
            Return m_Vendor_Part_No
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Part_No)) _
                        OrElse (Not String.IsNullOrEmpty(m_Vendor_Part_No) And String.IsNullOrEmpty(Value)) _
                        OrElse (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Part_No) AndAlso Not Value.Equals(m_Vendor_Part_No)) Then
                m_Vendor_Part_No = Value
                NotifyPropertyChanged("Vendor_Part_No")
            End If
        End Set
    End Property
    Private m_Vendor_Part_No As String

    Public Property [Scale_Dept_ID]() As System.Nullable(Of Decimal)
        Get
            Return If(Not m_Scale_Dept_ID.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(m_Scale_Dept_ID.Value))
        End Get
        Set
            If (value.HasValue AndAlso Not m_Scale_Dept_ID.HasValue) _
                        OrElse (m_Scale_Dept_ID.HasValue AndAlso Not value.HasValue) _
                        OrElse (value.HasValue AndAlso m_Scale_Dept_ID.HasValue AndAlso Not value.Equals(m_Scale_Dept_ID)) Then
                m_Scale_Dept_ID = Value
                NotifyPropertyChanged("Scale_Dept_ID")
            End If
        End Set
    End Property
    Private m_Scale_Dept_ID As System.Nullable(Of Decimal)
#End Region

#Region " Original Prop Getters "
    ''' <summary>
    ''' The key as of the last AcceptChanges. It differs from Promo_Dtl_ID when the key has been set
    ''' to another value since then.
    ''' </summary>
    Public ReadOnly Property [OriginalPromo_Dtl_ID]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPromo_Dtl_ID
        End Get
    End Property
    ''' <summary>
    ''' Written only by AcceptChanges and, having no setter, moved only when changes are accepted;
    ''' the same holds for every m_Org… field below.
    ''' </summary>
    Private m_OrgPromo_Dtl_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalItem_ID]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalPromo_ID]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPromo_ID
        End Get
    End Property
    Private m_OrgPromo_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Original strings keep Nothing versus empty exactly as the field held them, because
    ''' AcceptChanges copies the fields themselves rather than going through the setters.
    ''' </summary>
    Public ReadOnly Property [OriginalName_TX]() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Private m_OrgName_TX As String
    Public ReadOnly Property [OriginalStyle_TX]() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property
    Private m_OrgStyle_TX As String
    Public ReadOnly Property [OriginalSize_TX]() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property
    Private m_OrgSize_TX As String
    Public ReadOnly Property [OriginalColor_ID]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgColor_ID
        End Get
    End Property
    Private m_OrgColor_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalMfg_ID]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property
    Private m_OrgMfg_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalPromo_Name_TX]() As String
        Get
            Return m_OrgPromo_Name_TX
        End Get
    End Property
    Private m_OrgPromo_Name_TX As String
    Public ReadOnly Property [OriginalStore_ID]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalStart_DT]() As System.Nullable(Of DateTime)
        Get
            Return m_OrgStart_DT
        End Get
    End Property
    Private m_OrgStart_DT As System.Nullable(Of DateTime)
    Public ReadOnly Property [OriginalEnd_DT]() As System.Nullable(Of DateTime)
        Get
            Return m_OrgEnd_DT
        End Get
    End Property
    Private m_OrgEnd_DT As System.Nullable(Of DateTime)
    Public ReadOnly Property [OriginalPromo_Type]() As String
        Get
            Return m_OrgPromo_Type
        End Get
    End Property
    Private m_OrgPromo_Type As String
    Public ReadOnly Property [OriginalPrimaryItemNum]() As String
        Get
            Return m_OrgPrimaryItemNum
        End Get
    End Property
    Private m_OrgPrimaryItemNum As String
    Public ReadOnly Property [OriginalVendor_ID]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property
    Private m_OrgVendor_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalVendor_Name_TX]() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property
    Private m_OrgVendor_Name_TX As String
    ''' <summary>
    ''' Compare with RegPrice to see whether the price changed since the last accept. Nullable
    ''' comparison treats two missing values as equal, and a missing value as unequal to any number.
    ''' </summary>
    Public ReadOnly Property [OriginalRegPrice]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgRegPrice
        End Get
    End Property
    Private m_OrgRegPrice As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalRegPriceId]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgRegPriceId
        End Get
    End Property
    Private m_OrgRegPriceId As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalGroupPrice]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgGroupPrice
        End Get
    End Property
    Private m_OrgGroupPrice As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalGroupPriceId]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgGroupPriceId
        End Get
    End Property
    Private m_OrgGroupPriceId As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalPromo_Split_Price_NR]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPromo_Split_Price_NR
        End Get
    End Property
    Private m_OrgPromo_Split_Price_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalActiv_YN]() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Private m_OrgActiv_YN As String
    Public ReadOnly Property [OriginalPromoPrice_ID]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPromoPrice_ID
        End Get
    End Property
    Private m_OrgPromoPrice_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalPromoPrice_NR]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPromoPrice_NR
        End Get
    End Property
    Private m_OrgPromoPrice_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalMixMatchPrice_ID]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMixMatchPrice_ID
        End Get
    End Property
    Private m_OrgMixMatchPrice_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalMixMatchPrice_NR]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMixMatchPrice_NR
        End Get
    End Property
    Private m_OrgMixMatchPrice_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalMixMatchID]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMixMatchID
        End Get
    End Property
    Private m_OrgMixMatchID As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalRef_Mix_Match_CD]() As String
        Get
            Return m_OrgRef_Mix_Match_CD
        End Get
    End Property
    Private m_OrgRef_Mix_Match_CD As String
    Public ReadOnly Property [OriginalMix_Match_Qty]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMix_Match_Qty
        End Get
    End Property
    Private m_OrgMix_Match_Qty As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalPromoActive_YN]() As String
        Get
            Return m_OrgPromoActive_YN
        End Get
    End Property
    Private m_OrgPromoActive_YN As String
    Public ReadOnly Property [OriginalCreat_BY]() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Private m_OrgCreat_BY As String
    Public ReadOnly Property [OriginalCreat_DT]() As System.Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Private m_OrgCreat_DT As System.Nullable(Of DateTime)
    Public ReadOnly Property [OriginalMod_BY]() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Private m_OrgMod_BY As String
    Public ReadOnly Property [OriginalMod_DT]() As System.Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Private m_OrgMod_DT As System.Nullable(Of DateTime)
    Public ReadOnly Property [OriginalRef_Unit_CD]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property
    Private m_OrgRef_Unit_CD As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalUnit_Name_TX]() As String
        Get
            Return m_OrgUnit_Name_TX
        End Get
    End Property
    Private m_OrgUnit_Name_TX As String
    Public ReadOnly Property [OriginalCombination_YN]() As String
        Get
            Return m_OrgCombination_YN
        End Get
    End Property
    Private m_OrgCombination_YN As String
    Public ReadOnly Property [OriginalTransmitToScale_YN]() As String
        Get
            Return m_OrgTransmitToScale_YN
        End Get
    End Property
    Private m_OrgTransmitToScale_YN As String
    Public ReadOnly Property [OriginalSendSpecialPrices_YN]() As String
        Get
            Return m_OrgSendSpecialPrices_YN
        End Get
    End Property
    Private m_OrgSendSpecialPrices_YN As String
    Public ReadOnly Property [OriginalPrice_Groups]() As String
        Get
            Return m_OrgPrice_Groups
        End Get
    End Property
    Private m_OrgPrice_Groups As String
    Public ReadOnly Property [OriginalVendor_Part_No]() As String
        Get
            Return m_OrgVendor_Part_No
        End Get
    End Property
    Private m_OrgVendor_Part_No As String
    ''' <summary>
    ''' Like the other Original… getters, returns the field as it is instead of wrapping it in a new
    ''' Nullable as the column getters do. The caller receives the same copied value either way.
    ''' </summary>
    Public ReadOnly Property [OriginalScale_Dept_ID]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgScale_Dept_ID
        End Get
    End Property
    Private m_OrgScale_Dept_ID As System.Nullable(Of Decimal)
#End Region

#Region "PkId"
    ''' <summary>
    ''' Exposes the key to the base class as Object. Promo_Dtl_ID is boxed, so a row with no key
    ''' yields Nothing and a row with a key yields a boxed Decimal.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Promo_Dtl_ID
        End Get
    End Property
#End Region
#Region " Custom Code "
    ''' <summary>
    ''' Short form that loads and accepts, so the loaded values become the originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_PromoDtl)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Copies every column from the transfer object into this row through the property setters, so
    ''' the equality checks above still apply. A column whose value is unchanged is skipped, and an
    ''' empty string from the DTO does not replace a Nothing already held. dto must not be Nothing,
    ''' because its DtoGUID is read right after the reference is stored.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_PromoDtl, ByVal Accept As Boolean)
        ' Called before any field is touched, so every column setter below runs inside the load
        ' span.
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' Taken from the DTO too, so a DTO flagged as deleted produces a row flagged as deleted.
        IsDeleted = dto.IsDeleted
        ' Setting the key here also changes what PkId returns from now on.
        Promo_Dtl_ID = dto.Promo_Dtl_ID
        Item_ID = dto.Item_ID
        Promo_ID = dto.Promo_ID
        Name_TX = dto.Name_TX
        Style_TX = dto.Style_TX
        Size_TX = dto.Size_TX
        Color_ID = dto.Color_ID
        Mfg_ID = dto.Mfg_ID
        Promo_Name_TX = dto.Promo_Name_TX
        Store_ID = dto.Store_ID
        Start_DT = dto.Start_DT
        End_DT = dto.End_DT
        Promo_Type = dto.Promo_Type
        PrimaryItemNum = dto.PrimaryItemNum
        Vendor_ID = dto.Vendor_ID
        Vendor_Name_TX = dto.Vendor_Name_TX
        RegPrice = dto.RegPrice
        RegPriceId = dto.RegPriceId
        GroupPrice = dto.GroupPrice
        GroupPriceId = dto.GroupPriceId
        Promo_Split_Price_NR = dto.Promo_Split_Price_NR
        Activ_YN = dto.Activ_YN
        PromoPrice_ID = dto.PromoPrice_ID
        PromoPrice_NR = dto.PromoPrice_NR
        MixMatchPrice_ID = dto.MixMatchPrice_ID
        MixMatchPrice_NR = dto.MixMatchPrice_NR
        MixMatchID = dto.MixMatchID
        Ref_Mix_Match_CD = dto.Ref_Mix_Match_CD
        Mix_Match_Qty = dto.Mix_Match_Qty
        PromoActive_YN = dto.PromoActive_YN
        Creat_BY = dto.Creat_BY
        Creat_DT = dto.Creat_DT
        Mod_BY = dto.Mod_BY
        Mod_DT = dto.Mod_DT
        Ref_Unit_CD = dto.Ref_Unit_CD
        Unit_Name_TX = dto.Unit_Name_TX
        Combination_YN = dto.Combination_YN
        TransmitToScale_YN = dto.TransmitToScale_YN
        SendSpecialPrices_YN = dto.SendSpecialPrices_YN
        Price_Groups = dto.Price_Groups
        Vendor_Part_No = dto.Vendor_Part_No
        Scale_Dept_ID = dto.Scale_Dept_ID
        ' Closes the load span before AcceptChanges runs, so the values are accepted after loading
        ' has ended.
        EndDataLoad()
        ' With Accept True the loaded values become the originals. With False the Original… values
        ' stay as they were, so the loaded values show as differences. Example: OriginalRegPrice
        ' 4.99 and a DTO RegPrice of 3.99 with Accept False leave RegPrice at 3.99 against an
        ' original of 4.99.
        If Accept Then
            AcceptChanges()
        End If
        ' Called last, after the columns are loaded and, when requested, accepted.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a fresh transfer object from the current property values and also keeps it in m_Dto.
    ''' IsDeleted is always copied, then IsInserted if set, otherwise HasChanges if set, so this
    ''' method never sets both flags. Child DTOs are gathered after all columns are filled in.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_PromoDtl
        m_Dto = New PosCommon.dtoV_PromoDtl
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Example: a row that is both inserted and changed gets IsInserted True and HasChanges
        ' left at the DTO's default. An existing row with no changes gets neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' Columns are read through the getters. For the Nullable columns this gives the same value
        ' as the field.
        m_Dto.Promo_Dtl_ID = Promo_Dtl_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Promo_ID = Promo_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Style_TX = Style_TX
        m_Dto.Size_TX = Size_TX
        m_Dto.Color_ID = Color_ID
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.Promo_Name_TX = Promo_Name_TX
        m_Dto.Store_ID = Store_ID
        m_Dto.Start_DT = Start_DT
        m_Dto.End_DT = End_DT
        m_Dto.Promo_Type = Promo_Type
        m_Dto.PrimaryItemNum = PrimaryItemNum
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.RegPrice = RegPrice
        m_Dto.RegPriceId = RegPriceId
        m_Dto.GroupPrice = GroupPrice
        m_Dto.GroupPriceId = GroupPriceId
        m_Dto.Promo_Split_Price_NR = Promo_Split_Price_NR
        m_Dto.Activ_YN = Activ_YN
        m_Dto.PromoPrice_ID = PromoPrice_ID
        m_Dto.PromoPrice_NR = PromoPrice_NR
        m_Dto.MixMatchPrice_ID = MixMatchPrice_ID
        m_Dto.MixMatchPrice_NR = MixMatchPrice_NR
        m_Dto.MixMatchID = MixMatchID
        m_Dto.Ref_Mix_Match_CD = Ref_Mix_Match_CD
        m_Dto.Mix_Match_Qty = Mix_Match_Qty
        m_Dto.PromoActive_YN = PromoActive_YN
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Ref_Unit_CD = Ref_Unit_CD
        m_Dto.Unit_Name_TX = Unit_Name_TX
        m_Dto.Combination_YN = Combination_YN
        m_Dto.TransmitToScale_YN = TransmitToScale_YN
        m_Dto.SendSpecialPrices_YN = SendSpecialPrices_YN
        m_Dto.Price_Groups = Price_Groups
        m_Dto.Vendor_Part_No = Vendor_Part_No
        m_Dto.Scale_Dept_ID = Scale_Dept_ID

        ' Runs once m_Dto already refers to the newly built object and all its columns are set.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Returns a new row with the same column values but a new DtoGUID. The parameterless
    ''' constructor runs LoadNew first, and then each value goes through its setter, so the setters'
    ''' change checks and notices apply on the clone. IsDeleted, ParentList and the original and old
    ''' snapshots are not copied. The key is copied, so the clone's PkId equals the source's.
    ''' </summary>
    Public Function GetClone() As V_PromoDtl
        ' Object initializer assignments run after the constructor, in the order listed. DtoGUID
        ' is set first and is never taken from the source.
        Return New V_PromoDtl With { _
            .DtoGUID = System.Guid.NewGuid, _
            .Promo_Dtl_ID = Promo_Dtl_ID, _
            .Item_ID = Item_ID, _
            .Promo_ID = Promo_ID, _
            .Name_TX = Name_TX, _
            .Style_TX = Style_TX, _
            .Size_TX = Size_TX, _
            .Color_ID = Color_ID, _
            .Mfg_ID = Mfg_ID, _
            .Promo_Name_TX = Promo_Name_TX, _
            .Store_ID = Store_ID, _
            .Start_DT = Start_DT, _
            .End_DT = End_DT, _
            .Promo_Type = Promo_Type, _
            .PrimaryItemNum = PrimaryItemNum, _
            .Vendor_ID = Vendor_ID, _
            .Vendor_Name_TX = Vendor_Name_TX, _
            .RegPrice = RegPrice, _
            .RegPriceId = RegPriceId, _
            .GroupPrice = GroupPrice, _
            .GroupPriceId = GroupPriceId, _
            .Promo_Split_Price_NR = Promo_Split_Price_NR, _
            .Activ_YN = Activ_YN, _
            .PromoPrice_ID = PromoPrice_ID, _
            .PromoPrice_NR = PromoPrice_NR, _
            .MixMatchPrice_ID = MixMatchPrice_ID, _
            .MixMatchPrice_NR = MixMatchPrice_NR, _
            .MixMatchID = MixMatchID, _
            .Ref_Mix_Match_CD = Ref_Mix_Match_CD, _
            .Mix_Match_Qty = Mix_Match_Qty, _
            .PromoActive_YN = PromoActive_YN, _
            .Creat_BY = Creat_BY, _
            .Creat_DT = Creat_DT, _
            .Mod_BY = Mod_BY, _
            .Mod_DT = Mod_DT, _
            .Ref_Unit_CD = Ref_Unit_CD, _
            .Unit_Name_TX = Unit_Name_TX, _
            .Combination_YN = Combination_YN, _
            .TransmitToScale_YN = TransmitToScale_YN, _
            .SendSpecialPrices_YN = SendSpecialPrices_YN, _
            .Price_Groups = Price_Groups, _
            .Vendor_Part_No = Vendor_Part_No, _
            .Scale_Dept_ID = Scale_Dept_ID _
        }
    End Function
#End Region
End Class
