' Holds one import-mapping record as an editable business object: 41 text fields, a nullable
' decimal ID and two nullable dates, each kept in three copies. The copies are the current value,
' an m_Old snapshot taken by BeginEdit so CancelEdit can restore it, and an m_Org baseline taken
' by AcceptChanges and exposed through the Original properties. Data normally enters through
' LoadDataFromDto, which pushes each dto value through the property setters between StartDataLoad
' and EndDataLoad and then accepts the result as the baseline. Data leaves through GetDto, which
' builds a fresh dto flagged as inserted or changed. Each of the 44 data setters assigns and
' raises NotifyPropertyChanged only on a real change, treating Nothing and an empty string as the
' same value, and GetClone copies the current values into a new instance under a new DtoGUID.
Imports GalriVik

Public Class Import
    Inherits BaseBizDataObject

#Region "Member Variables"

    ''' <summary>
    ''' Identity of the dto this object was last loaded from. LoadDataFromDto copies it in, GetDto
    ''' writes it back out, and GetClone replaces it with Guid.NewGuid so a clone never shares it
    ''' with its source.
    ''' </summary>
    Dim m_DtoGUID As Guid
    ''' <summary>
    ''' The last dto this object handled. LoadDataFromDto stores the dto it was given, and every
    ''' GetDto call replaces the reference with a newly built dto before GetChildDtos runs.
    ''' </summary>
    Private m_Dto As PosCommon.dtoImport
    ''' <summary>
    ''' Current values start here, one field per public property. The setters below filter out no-op
    ''' writes, but the full constructor and CancelEdit write these fields directly, so those two
    ''' paths raise no NotifyPropertyChanged.
    ''' </summary>
    Private m_Import_ID As Decimal?
    Private m_Ref_Import_Type_CD As String
    Private m_Name_TX As String
    Private m_Source_Match_TX As String
    Private m_Destination_Match_TX As String
    Private m_Item_Name_TX As String
    Private m_Item_Style_TX As String
    Private m_Item_Size_TX As String
    Private m_Item_Color_TX As String
    Private m_Item_Vendor_No_TX As String
    Private m_Item_Cost_TX As String
    Private m_Item_Price_TX As String
    Private m_Item_UPC_TX As String
    Private m_Item_UPC1_TX As String
    Private m_Item_UPC2_TX As String
    Private m_Item_UPC3_TX As String
    Private m_Item_Qty_TX As String
    Private m_Item_Pkg_Qty_TX As String
    ''' <summary>
    ''' Creat_DT and Mod_DT are the only dates. Together with Import_ID, these three nullable fields
    ''' use HasValue checks in their setters instead of String.IsNullOrEmpty.
    ''' </summary>
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Import_Type_Name_TX As String
    Private m_Item_Cost_Discount_TX As String
    Private m_Item_Sugg_Price_TX As String
    Private m_Item_Sugg_Margin_TX As String
    Private m_Item_Category_TX As String
    Private m_Item_Dept_TX As String
    Private m_Item_Ingredients_TX As String
    Private m_Item_Mfg_TX As String
    Private m_Item_PLU_TX As String
    Private m_Item_Desc_TX As String
    Private m_Item_Unit_TX As String
    Private m_Item_Sub_Category_TX As String
    Private m_Item_Import_Vendor_TX As String
    Private m_Food_Stamps_YN As String
    Private m_Tax_YN As String
    Private m_Tax1_TX As String
    Private m_Tax2_TX As String
    Private m_Tax3_TX As String
    Private m_Tax4_TX As String
    Private m_Tax5_TX As String
    Private m_Tax6_TX As String

    '    Original Values
    Private m_OldImport_ID As Decimal?
    ''' <summary>
    ''' The m_Old fields, from m_OldImport_ID just above to m_OldTax6_TX, are written only by
    ''' BeginEdit and read only by CancelEdit. They hold the values as they were when the current
    ''' edit began, which is not the accepted baseline.
    ''' </summary>
    Private m_OldRef_Import_Type_CD As String
    Private m_OldName_TX As String
    Private m_OldSource_Match_TX As String
    Private m_OldDestination_Match_TX As String
    Private m_OldItem_Name_TX As String
    Private m_OldItem_Style_TX As String
    Private m_OldItem_Size_TX As String
    Private m_OldItem_Color_TX As String
    Private m_OldItem_Vendor_No_TX As String
    Private m_OldItem_Cost_TX As String
    Private m_OldItem_Price_TX As String
    Private m_OldItem_UPC_TX As String
    Private m_OldItem_UPC1_TX As String
    Private m_OldItem_UPC2_TX As String
    Private m_OldItem_UPC3_TX As String
    Private m_OldItem_Qty_TX As String
    Private m_OldItem_Pkg_Qty_TX As String
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldImport_Type_Name_TX As String
    Private m_OldItem_Cost_Discount_TX As String
    Private m_OldItem_Sugg_Price_TX As String
    Private m_OldItem_Sugg_Margin_TX As String
    Private m_OldItem_Category_TX As String
    Private m_OldItem_Dept_TX As String
    Private m_OldItem_Ingredients_TX As String
    Private m_OldItem_Mfg_TX As String
    Private m_OldItem_PLU_TX As String
    Private m_OldItem_Desc_TX As String
    Private m_OldItem_Unit_TX As String
    Private m_OldItem_Sub_Category_TX As String
    Private m_OldItem_Import_Vendor_TX As String
    Private m_OldFood_Stamps_YN As String
    Private m_OldTax_YN As String
    Private m_OldTax1_TX As String
    Private m_OldTax2_TX As String
    Private m_OldTax3_TX As String
    Private m_OldTax4_TX As String
    Private m_OldTax5_TX As String
    Private m_OldTax6_TX As String

    '    Original Value members
    Private m_OrgImport_ID As Decimal?
    ''' <summary>
    ''' The m_Org fields, from m_OrgImport_ID just above onward, are written only in AcceptChanges
    ''' and read only by the Original properties. Until AcceptChanges first runs they are all
    ''' Nothing, so an object built with the full constructor reports Nothing for every Original
    ''' value.
    ''' </summary>
    Private m_OrgRef_Import_Type_CD As String
    Private m_OrgName_TX As String
    Private m_OrgSource_Match_TX As String
    Private m_OrgDestination_Match_TX As String
    Private m_OrgItem_Name_TX As String
    Private m_OrgItem_Style_TX As String
    Private m_OrgItem_Size_TX As String
    Private m_OrgItem_Color_TX As String
    Private m_OrgItem_Vendor_No_TX As String
    Private m_OrgItem_Cost_TX As String
    Private m_OrgItem_Price_TX As String
    Private m_OrgItem_UPC_TX As String
    Private m_OrgItem_UPC1_TX As String
    Private m_OrgItem_UPC2_TX As String
    Private m_OrgItem_UPC3_TX As String
    Private m_OrgItem_Qty_TX As String
    Private m_OrgItem_Pkg_Qty_TX As String
    Private m_OrgCreat_DT As Date?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgImport_Type_Name_TX As String
    Private m_OrgItem_Cost_Discount_TX As String
    Private m_OrgItem_Sugg_Price_TX As String
    Private m_OrgItem_Sugg_Margin_TX As String
    Private m_OrgItem_Category_TX As String
    Private m_OrgItem_Dept_TX As String
    Private m_OrgItem_Ingredients_TX As String
    Private m_OrgItem_Mfg_TX As String
    Private m_OrgItem_PLU_TX As String
    Private m_OrgItem_Desc_TX As String
    Private m_OrgItem_Unit_TX As String
    Private m_OrgItem_Sub_Category_TX As String
    Private m_OrgItem_Import_Vendor_TX As String
    Private m_OrgFood_Stamps_YN As String
    Private m_OrgTax_YN As String
    Private m_OrgTax1_TX As String
    Private m_OrgTax2_TX As String
    Private m_OrgTax3_TX As String
    Private m_OrgTax4_TX As String
    Private m_OrgTax5_TX As String
    Private m_OrgTax6_TX As String

    ' Parent properties
    Friend m_ParentList As ImportCollection

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Override of the base defaults hook. It goes through the Activ_YN setter, so on an object
    ''' whose m_Activ_YN is still Nothing the first setter branch stores "Y" and raises
    ''' NotifyPropertyChanged.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Default constructor, also used by GetClone. Whatever state LoadNew sets up is what a clone
    ''' starts from before its values are copied in.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns every field straight from its argument and bypasses the setters. As a result no
    ''' change notification fires, Nothing and empty strings are kept exactly as passed, and LoadNew
    ''' is not called. The m_Org baseline stays Nothing until AcceptChanges, and m_DtoGUID is not a
    ''' parameter, so it keeps its default.
    ''' </summary>
    Public Sub New(ByVal nImport_ID As Decimal?, ByVal nRef_Import_Type_CD As String, ByVal nName_TX As String, ByVal nSource_Match_TX As String, ByVal nDestination_Match_TX As String, ByVal nItem_Name_TX As String, ByVal nItem_Style_TX As String, ByVal nItem_Size_TX As String, ByVal nItem_Color_TX As String, ByVal nItem_Vendor_No_TX As String, ByVal nItem_Cost_TX As String, ByVal nItem_Price_TX As String, ByVal nItem_UPC_TX As String, ByVal nItem_UPC1_TX As String, ByVal nItem_UPC2_TX As String, ByVal nItem_UPC3_TX As String, ByVal nItem_Qty_TX As String, ByVal nItem_Pkg_Qty_TX As String, ByVal nCreat_DT As Date?, ByVal nCreat_BY As String, ByVal nMod_DT As Date?, ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nImport_Type_Name_TX As String, ByVal nItem_Cost_Discount_TX As String, ByVal nItem_Sugg_Price_TX As String, ByVal nItem_Sugg_Margin_TX As String, ByVal nItem_Category_TX As String, ByVal nItem_Dept_TX As String, ByVal nItem_Ingredients_TX As String, ByVal nItem_Mfg_TX As String, ByVal nItem_PLU_TX As String, ByVal nItem_Desc_TX As String, ByVal nItem_Unit_TX As String, ByVal nItem_Sub_Category_TX As String, ByVal nItem_Import_Vendor_TX As String, ByVal nFood_Stamps_YN As String, ByVal nTax_YN As String, ByVal nTax1_TX As String, ByVal nTax2_TX As String, ByVal nTax3_TX As String, ByVal nTax4_TX As String, ByVal nTax5_TX As String, ByVal nTax6_TX As String)
        m_Import_ID = nImport_ID
        m_Ref_Import_Type_CD = nRef_Import_Type_CD
        m_Name_TX = nName_TX
        m_Source_Match_TX = nSource_Match_TX
        m_Destination_Match_TX = nDestination_Match_TX
        m_Item_Name_TX = nItem_Name_TX
        m_Item_Style_TX = nItem_Style_TX
        m_Item_Size_TX = nItem_Size_TX
        m_Item_Color_TX = nItem_Color_TX
        m_Item_Vendor_No_TX = nItem_Vendor_No_TX
        m_Item_Cost_TX = nItem_Cost_TX
        m_Item_Price_TX = nItem_Price_TX
        m_Item_UPC_TX = nItem_UPC_TX
        m_Item_UPC1_TX = nItem_UPC1_TX
        m_Item_UPC2_TX = nItem_UPC2_TX
        m_Item_UPC3_TX = nItem_UPC3_TX
        m_Item_Qty_TX = nItem_Qty_TX
        m_Item_Pkg_Qty_TX = nItem_Pkg_Qty_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Import_Type_Name_TX = nImport_Type_Name_TX
        m_Item_Cost_Discount_TX = nItem_Cost_Discount_TX
        m_Item_Sugg_Price_TX = nItem_Sugg_Price_TX
        m_Item_Sugg_Margin_TX = nItem_Sugg_Margin_TX
        m_Item_Category_TX = nItem_Category_TX
        m_Item_Dept_TX = nItem_Dept_TX
        m_Item_Ingredients_TX = nItem_Ingredients_TX
        m_Item_Mfg_TX = nItem_Mfg_TX
        m_Item_PLU_TX = nItem_PLU_TX
        m_Item_Desc_TX = nItem_Desc_TX
        m_Item_Unit_TX = nItem_Unit_TX
        m_Item_Sub_Category_TX = nItem_Sub_Category_TX
        m_Item_Import_Vendor_TX = nItem_Import_Vendor_TX
        m_Food_Stamps_YN = nFood_Stamps_YN
        m_Tax_YN = nTax_YN
        m_Tax1_TX = nTax1_TX
        m_Tax2_TX = nTax2_TX
        m_Tax3_TX = nTax3_TX
        m_Tax4_TX = nTax4_TX
        m_Tax5_TX = nTax5_TX
        m_Tax6_TX = nTax6_TX
    End Sub

#End Region

#Region "Parent Properties"

    ''' <summary>
    ''' The collection that holds this object. CancelEdit reads the backing m_ParentList field to
    ''' remove a new object from it. Because that field is Friend, code elsewhere in the assembly
    ''' can assign it without going through this property.
    ''' </summary>
    Public Property ParentList() As ImportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As ImportCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new baseline: each m_Org field takes its matching current
    ''' field, so the Original properties report what was just accepted. For example, after loading
    ''' Name_TX "A", setting it to "B" and calling this, OriginalName_TX returns "B".
    ''' MyBase.AcceptChanges is called only after all 44 fields are copied, so whatever the base
    ''' class does there happens once the baseline is complete.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        '    clear the original values to the current
        m_OrgImport_ID = m_Import_ID
        m_OrgRef_Import_Type_CD = m_Ref_Import_Type_CD
        m_OrgName_TX = m_Name_TX
        m_OrgSource_Match_TX = m_Source_Match_TX
        m_OrgDestination_Match_TX = m_Destination_Match_TX
        m_OrgItem_Name_TX = m_Item_Name_TX
        m_OrgItem_Style_TX = m_Item_Style_TX
        m_OrgItem_Size_TX = m_Item_Size_TX
        m_OrgItem_Color_TX = m_Item_Color_TX
        m_OrgItem_Vendor_No_TX = m_Item_Vendor_No_TX
        m_OrgItem_Cost_TX = m_Item_Cost_TX
        m_OrgItem_Price_TX = m_Item_Price_TX
        m_OrgItem_UPC_TX = m_Item_UPC_TX
        m_OrgItem_UPC1_TX = m_Item_UPC1_TX
        m_OrgItem_UPC2_TX = m_Item_UPC2_TX
        m_OrgItem_UPC3_TX = m_Item_UPC3_TX
        m_OrgItem_Qty_TX = m_Item_Qty_TX
        m_OrgItem_Pkg_Qty_TX = m_Item_Pkg_Qty_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgImport_Type_Name_TX = m_Import_Type_Name_TX
        m_OrgItem_Cost_Discount_TX = m_Item_Cost_Discount_TX
        m_OrgItem_Sugg_Price_TX = m_Item_Sugg_Price_TX
        m_OrgItem_Sugg_Margin_TX = m_Item_Sugg_Margin_TX
        m_OrgItem_Category_TX = m_Item_Category_TX
        m_OrgItem_Dept_TX = m_Item_Dept_TX
        m_OrgItem_Ingredients_TX = m_Item_Ingredients_TX
        m_OrgItem_Mfg_TX = m_Item_Mfg_TX
        m_OrgItem_PLU_TX = m_Item_PLU_TX
        m_OrgItem_Desc_TX = m_Item_Desc_TX
        m_OrgItem_Unit_TX = m_Item_Unit_TX
        m_OrgItem_Sub_Category_TX = m_Item_Sub_Category_TX
        m_OrgItem_Import_Vendor_TX = m_Item_Import_Vendor_TX
        m_OrgFood_Stamps_YN = m_Food_Stamps_YN
        m_OrgTax_YN = m_Tax_YN
        m_OrgTax1_TX = m_Tax1_TX
        m_OrgTax2_TX = m_Tax2_TX
        m_OrgTax3_TX = m_Tax3_TX
        m_OrgTax4_TX = m_Tax4_TX
        m_OrgTax5_TX = m_Tax5_TX
        m_OrgTax6_TX = m_Tax6_TX
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Copies the current values into the m_Old fields, but only when no edit is in progress, so
    ''' nested or repeated BeginEdit calls keep the first snapshot. Example: Name_TX is "A",
    ''' BeginEdit, set "B", BeginEdit again, set "C"; CancelEdit then restores "A", not "B".
    ''' </summary>
    Public Overrides Sub BeginEdit()
        '    Load original data

        If Not m_Editing Then
            m_OldImport_ID = m_Import_ID
            m_OldRef_Import_Type_CD = m_Ref_Import_Type_CD
            m_OldName_TX = m_Name_TX
            m_OldSource_Match_TX = m_Source_Match_TX
            m_OldDestination_Match_TX = m_Destination_Match_TX
            m_OldItem_Name_TX = m_Item_Name_TX
            m_OldItem_Style_TX = m_Item_Style_TX
            m_OldItem_Size_TX = m_Item_Size_TX
            m_OldItem_Color_TX = m_Item_Color_TX
            m_OldItem_Vendor_No_TX = m_Item_Vendor_No_TX
            m_OldItem_Cost_TX = m_Item_Cost_TX
            m_OldItem_Price_TX = m_Item_Price_TX
            m_OldItem_UPC_TX = m_Item_UPC_TX
            m_OldItem_UPC1_TX = m_Item_UPC1_TX
            m_OldItem_UPC2_TX = m_Item_UPC2_TX
            m_OldItem_UPC3_TX = m_Item_UPC3_TX
            m_OldItem_Qty_TX = m_Item_Qty_TX
            m_OldItem_Pkg_Qty_TX = m_Item_Pkg_Qty_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldImport_Type_Name_TX = m_Import_Type_Name_TX
            m_OldItem_Cost_Discount_TX = m_Item_Cost_Discount_TX
            m_OldItem_Sugg_Price_TX = m_Item_Sugg_Price_TX
            m_OldItem_Sugg_Margin_TX = m_Item_Sugg_Margin_TX
            m_OldItem_Category_TX = m_Item_Category_TX
            m_OldItem_Dept_TX = m_Item_Dept_TX
            m_OldItem_Ingredients_TX = m_Item_Ingredients_TX
            m_OldItem_Mfg_TX = m_Item_Mfg_TX
            m_OldItem_PLU_TX = m_Item_PLU_TX
            m_OldItem_Desc_TX = m_Item_Desc_TX
            m_OldItem_Unit_TX = m_Item_Unit_TX
            m_OldItem_Sub_Category_TX = m_Item_Sub_Category_TX
            m_OldItem_Import_Vendor_TX = m_Item_Import_Vendor_TX
            m_OldFood_Stamps_YN = m_Food_Stamps_YN
            m_OldTax_YN = m_Tax_YN
            m_OldTax1_TX = m_Tax1_TX
            m_OldTax2_TX = m_Tax2_TX
            m_OldTax3_TX = m_Tax3_TX
            m_OldTax4_TX = m_Tax4_TX
            m_OldTax5_TX = m_Tax5_TX
            m_OldTax6_TX = m_Tax6_TX
        End If

        ' Set after the snapshot on every call. CancelEdit relies on this flag to decide whether
        ' the m_Old values are valid to restore.
        m_Editing = True

    End Sub

    ''' <summary>
    ''' Undoes the open edit by copying the m_Old snapshot back into the fields, and does so only
    ''' when m_Editing is set. The fields are written directly, so no NotifyPropertyChanged is
    ''' raised for the restored values, and listeners tracking these properties are not told of the
    ''' restore.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then
            m_Import_ID = m_OldImport_ID
            m_Ref_Import_Type_CD = m_OldRef_Import_Type_CD
            m_Name_TX = m_OldName_TX
            m_Source_Match_TX = m_OldSource_Match_TX
            m_Destination_Match_TX = m_OldDestination_Match_TX
            m_Item_Name_TX = m_OldItem_Name_TX
            m_Item_Style_TX = m_OldItem_Style_TX
            m_Item_Size_TX = m_OldItem_Size_TX
            m_Item_Color_TX = m_OldItem_Color_TX
            m_Item_Vendor_No_TX = m_OldItem_Vendor_No_TX
            m_Item_Cost_TX = m_OldItem_Cost_TX
            m_Item_Price_TX = m_OldItem_Price_TX
            m_Item_UPC_TX = m_OldItem_UPC_TX
            m_Item_UPC1_TX = m_OldItem_UPC1_TX
            m_Item_UPC2_TX = m_OldItem_UPC2_TX
            m_Item_UPC3_TX = m_OldItem_UPC3_TX
            m_Item_Qty_TX = m_OldItem_Qty_TX
            m_Item_Pkg_Qty_TX = m_OldItem_Pkg_Qty_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Import_Type_Name_TX = m_OldImport_Type_Name_TX
            m_Item_Cost_Discount_TX = m_OldItem_Cost_Discount_TX
            m_Item_Sugg_Price_TX = m_OldItem_Sugg_Price_TX
            m_Item_Sugg_Margin_TX = m_OldItem_Sugg_Margin_TX
            m_Item_Category_TX = m_OldItem_Category_TX
            m_Item_Dept_TX = m_OldItem_Dept_TX
            m_Item_Ingredients_TX = m_OldItem_Ingredients_TX
            m_Item_Mfg_TX = m_OldItem_Mfg_TX
            m_Item_PLU_TX = m_OldItem_PLU_TX
            m_Item_Desc_TX = m_OldItem_Desc_TX
            m_Item_Unit_TX = m_OldItem_Unit_TX
            m_Item_Sub_Category_TX = m_OldItem_Sub_Category_TX
            m_Item_Import_Vendor_TX = m_OldItem_Import_Vendor_TX
            m_Food_Stamps_YN = m_OldFood_Stamps_YN
            m_Tax_YN = m_OldTax_YN
            m_Tax1_TX = m_OldTax1_TX
            m_Tax2_TX = m_OldTax2_TX
            m_Tax3_TX = m_OldTax3_TX
            m_Tax4_TX = m_OldTax4_TX
            m_Tax5_TX = m_OldTax5_TX
            m_Tax6_TX = m_OldTax6_TX
        End If

        ' This removal is checked separately from the restore, so a new object leaves its parent
        ' list even when CancelEdit is called without a prior BeginEdit. A new object with no
        ' parent list simply stays detached.
        If m_NewObject Then
            '    a new object is removed from its parent list
            If m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        ' Cleared last, so that the next BeginEdit takes a fresh snapshot instead of keeping the
        ' old one.
        m_Editing = False
    End Sub

#End Region

#Region "Standard Properties"

    ''' <summary>
    ''' Plain setter with no change check and no notification, unlike the data properties.
    ''' LoadDataFromDto and GetClone both write it.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property


    ''' <summary>
    ''' Nullable ID with a three-way setter. A value replacing no value, or no value replacing a
    ''' value, is always stored and notified. Between two values, only a real difference counts, and
    ''' Nothing over Nothing is a no-op.
    ''' </summary>
    Public Property Import_ID() As Decimal?
        Get
            Return m_Import_ID
        End Get
        Set(ByVal Value As Decimal?)
            ' Decimal equality ignores scale. With 5.0 stored, setting 5.00 fails the final Equals
            ' test, so the field keeps 5.0 and no event is raised.
            If Value.HasValue And Not m_Import_ID.HasValue Then
                'Allow Set
                m_Import_ID = Value
                NotifyPropertyChanged("Import_ID")
            ElseIf Not Value.HasValue And m_Import_ID.HasValue Then
                'Allow Set
                m_Import_ID = Value
                NotifyPropertyChanged("Import_ID")
            Else
                'Check for actual change
                If Value.HasValue AndAlso m_Import_ID.HasValue AndAlso Not Value.Equals(m_Import_ID) Then
                    'Allow Set                   
                    m_Import_ID = Value
                    NotifyPropertyChanged("Import_ID")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Text setter pattern shared by every string property. A non-empty value over a null-or-empty
    ''' one, or a null-or-empty value over a non-empty one, is stored and notified. Two non-empty
    ''' values are compared with String.Equals, which is ordinal and case-sensitive. Nothing and ""
    ''' count as the same, so with Nothing stored, setting "" changes nothing and the field stays
    ''' Nothing.
    ''' </summary>
    Public Property Ref_Import_Type_CD() As String
        Get
            Return m_Ref_Import_Type_CD
        End Get
        Set(ByVal Value As String)
            ' Trace with "IMP" stored: setting "imp" reaches the last branch and is stored because
            ' the case differs. Setting "IMP" again passes no test and raises nothing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Import_Type_CD) Then
                'Allow Set
                m_Ref_Import_Type_CD = Value
                NotifyPropertyChanged("Ref_Import_Type_CD")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ref_Import_Type_CD) Then
                'Allow Set
                m_Ref_Import_Type_CD = Value
                NotifyPropertyChanged("Ref_Import_Type_CD")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Import_Type_CD) AndAlso Not Value.Equals(m_Ref_Import_Type_CD) Then
                    'Allow Set
                    m_Ref_Import_Type_CD = Value
                    NotifyPropertyChanged("Ref_Import_Type_CD")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rules as Ref_Import_Type_CD. Whitespace does not count as empty: with Nothing
    ''' stored, setting " " takes the first branch and is stored and notified.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                'Allow Set
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Name_TX) Then
                'Allow Set
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                    'Allow Set
                    m_Name_TX = Value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The two empty-related branches use the non-short-circuit And, which is harmless because
    ''' String.IsNullOrEmpty accepts Nothing. The final branch uses AndAlso, so Value.Equals is
    ''' reached only when Value is non-empty.
    ''' </summary>
    Public Property Source_Match_TX() As String
        Get
            Return m_Source_Match_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Source_Match_TX) Then
                'Allow Set
                m_Source_Match_TX = Value
                NotifyPropertyChanged("Source_Match_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Source_Match_TX) Then
                'Allow Set
                m_Source_Match_TX = Value
                NotifyPropertyChanged("Source_Match_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Source_Match_TX) AndAlso Not Value.Equals(m_Source_Match_TX) Then
                    'Allow Set
                    m_Source_Match_TX = Value
                    NotifyPropertyChanged("Source_Match_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Clearing is allowed. With "X" stored, setting Nothing or "" hits the second branch, stores
    ''' exactly what was passed, and notifies once.
    ''' </summary>
    Public Property Destination_Match_TX() As String
        Get
            Return m_Destination_Match_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Destination_Match_TX) Then
                'Allow Set
                m_Destination_Match_TX = Value
                NotifyPropertyChanged("Destination_Match_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Destination_Match_TX) Then
                'Allow Set
                m_Destination_Match_TX = Value
                NotifyPropertyChanged("Destination_Match_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Destination_Match_TX) AndAlso Not Value.Equals(m_Destination_Match_TX) Then
                    'Allow Set
                    m_Destination_Match_TX = Value
                    NotifyPropertyChanged("Destination_Match_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' After a clear has stored "", a later Nothing is not stored. The field can therefore hold
    ''' either Nothing or "", depending on which empty form cleared it.
    ''' </summary>
    Public Property Item_Name_TX() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Name_TX) Then
                'Allow Set
                m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Name_TX) Then
                'Allow Set
                m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Name_TX) AndAlso Not Value.Equals(m_Item_Name_TX) Then
                    'Allow Set
                    m_Item_Name_TX = Value
                    NotifyPropertyChanged("Item_Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fires at most once per effective change. Setting "S1" twice in a row raises a single
    ''' NotifyPropertyChanged("Item_Style_TX"), because the second write matches the stored value.
    ''' </summary>
    Public Property Item_Style_TX() As String
        Get
            Return m_Item_Style_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Style_TX) Then
                'Allow Set
                m_Item_Style_TX = Value
                NotifyPropertyChanged("Item_Style_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Style_TX) Then
                'Allow Set
                m_Item_Style_TX = Value
                NotifyPropertyChanged("Item_Style_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Style_TX) AndAlso Not Value.Equals(m_Item_Style_TX) Then
                    'Allow Set
                    m_Item_Style_TX = Value
                    NotifyPropertyChanged("Item_Style_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Comparison is exact, so "10" and "10 " are different values. A trailing space in incoming
    ''' data is kept and reported as a change.
    ''' </summary>
    Public Property Item_Size_TX() As String
        Get
            Return m_Item_Size_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Size_TX) Then
                'Allow Set
                m_Item_Size_TX = Value
                NotifyPropertyChanged("Item_Size_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Size_TX) Then
                'Allow Set
                m_Item_Size_TX = Value
                NotifyPropertyChanged("Item_Size_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Size_TX) AndAlso Not Value.Equals(m_Item_Size_TX) Then
                    'Allow Set
                    m_Item_Size_TX = Value
                    NotifyPropertyChanged("Item_Size_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The name passed to NotifyPropertyChanged is a string literal that matches the property name.
    ''' Renaming the property without updating its three literals would leave listeners watching the
    ''' old name.
    ''' </summary>
    Public Property Item_Color_TX() As String
        Get
            Return m_Item_Color_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Color_TX) Then
                'Allow Set
                m_Item_Color_TX = Value
                NotifyPropertyChanged("Item_Color_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Color_TX) Then
                'Allow Set
                m_Item_Color_TX = Value
                NotifyPropertyChanged("Item_Color_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Color_TX) AndAlso Not Value.Equals(m_Item_Color_TX) Then
                    'Allow Set
                    m_Item_Color_TX = Value
                    NotifyPropertyChanged("Item_Color_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as text, so "007" and "7" are different values and leading zeros survive. No numeric
    ''' parsing happens in this class.
    ''' </summary>
    Public Property Item_Vendor_No_TX() As String
        Get
            Return m_Item_Vendor_No_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Vendor_No_TX) Then
                'Allow Set
                m_Item_Vendor_No_TX = Value
                NotifyPropertyChanged("Item_Vendor_No_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Vendor_No_TX) Then
                'Allow Set
                m_Item_Vendor_No_TX = Value
                NotifyPropertyChanged("Item_Vendor_No_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Vendor_No_TX) AndAlso Not Value.Equals(m_Item_Vendor_No_TX) Then
                    'Allow Set
                    m_Item_Vendor_No_TX = Value
                    NotifyPropertyChanged("Item_Vendor_No_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as a string although the name suggests a cost, so changing "1.50" to "1.5" counts as a
    ''' change. The decimal Import_ID behaves differently: equal values of different scale do not
    ''' count as a change there.
    ''' </summary>
    Public Property Item_Cost_TX() As String
        Get
            Return m_Item_Cost_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Cost_TX) Then
                'Allow Set
                m_Item_Cost_TX = Value
                NotifyPropertyChanged("Item_Cost_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Cost_TX) Then
                'Allow Set
                m_Item_Cost_TX = Value
                NotifyPropertyChanged("Item_Cost_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Cost_TX) AndAlso Not Value.Equals(m_Item_Cost_TX) Then
                    'Allow Set
                    m_Item_Cost_TX = Value
                    NotifyPropertyChanged("Item_Cost_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' With Nothing stored, setting "" is ignored entirely: the field stays Nothing and no
    ''' notification is raised.
    ''' </summary>
    Public Property Item_Price_TX() As String
        Get
            Return m_Item_Price_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Price_TX) Then
                'Allow Set
                m_Item_Price_TX = Value
                NotifyPropertyChanged("Item_Price_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Price_TX) Then
                'Allow Set
                m_Item_Price_TX = Value
                NotifyPropertyChanged("Item_Price_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Price_TX) AndAlso Not Value.Equals(m_Item_Price_TX) Then
                    'Allow Set
                    m_Item_Price_TX = Value
                    NotifyPropertyChanged("Item_Price_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' One of four parallel UPC slots, this one plus UPC1 to UPC3. Each slot has its own field,
    ''' snapshot and baseline, and nothing here keeps the slots distinct or ordered.
    ''' </summary>
    Public Property Item_UPC_TX() As String
        Get
            Return m_Item_UPC_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_UPC_TX) Then
                'Allow Set
                m_Item_UPC_TX = Value
                NotifyPropertyChanged("Item_UPC_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_UPC_TX) Then
                'Allow Set
                m_Item_UPC_TX = Value
                NotifyPropertyChanged("Item_UPC_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_UPC_TX) AndAlso Not Value.Equals(m_Item_UPC_TX) Then
                    'Allow Set
                    m_Item_UPC_TX = Value
                    NotifyPropertyChanged("Item_UPC_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Loaded, exported and cloned in the same position as its siblings. A dto with UPC1 set and
    ''' UPC left empty round-trips unchanged, because no slot depends on another.
    ''' </summary>
    Public Property Item_UPC1_TX() As String
        Get
            Return m_Item_UPC1_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_UPC1_TX) Then
                'Allow Set
                m_Item_UPC1_TX = Value
                NotifyPropertyChanged("Item_UPC1_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_UPC1_TX) Then
                'Allow Set
                m_Item_UPC1_TX = Value
                NotifyPropertyChanged("Item_UPC1_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_UPC1_TX) AndAlso Not Value.Equals(m_Item_UPC1_TX) Then
                    'Allow Set
                    m_Item_UPC1_TX = Value
                    NotifyPropertyChanged("Item_UPC1_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Trace: with "A" stored, setting Nothing takes the second branch, so the field becomes
    ''' Nothing and notifies. Setting "" next matches no branch, so the field stays Nothing.
    ''' </summary>
    Public Property Item_UPC2_TX() As String
        Get
            Return m_Item_UPC2_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_UPC2_TX) Then
                'Allow Set
                m_Item_UPC2_TX = Value
                NotifyPropertyChanged("Item_UPC2_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_UPC2_TX) Then
                'Allow Set
                m_Item_UPC2_TX = Value
                NotifyPropertyChanged("Item_UPC2_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_UPC2_TX) AndAlso Not Value.Equals(m_Item_UPC2_TX) Then
                    'Allow Set
                    m_Item_UPC2_TX = Value
                    NotifyPropertyChanged("Item_UPC2_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Passing the same string instance or an equal copy has the same effect, because String.Equals
    ''' compares content, not reference.
    ''' </summary>
    Public Property Item_UPC3_TX() As String
        Get
            Return m_Item_UPC3_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_UPC3_TX) Then
                'Allow Set
                m_Item_UPC3_TX = Value
                NotifyPropertyChanged("Item_UPC3_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_UPC3_TX) Then
                'Allow Set
                m_Item_UPC3_TX = Value
                NotifyPropertyChanged("Item_UPC3_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_UPC3_TX) AndAlso Not Value.Equals(m_Item_UPC3_TX) Then
                    'Allow Set
                    m_Item_UPC3_TX = Value
                    NotifyPropertyChanged("Item_UPC3_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Quantity text is not validated. "abc" or "-3" is stored just like "3", as long as it differs
    ''' from the current value.
    ''' </summary>
    Public Property Item_Qty_TX() As String
        Get
            Return m_Item_Qty_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Qty_TX) Then
                'Allow Set
                m_Item_Qty_TX = Value
                NotifyPropertyChanged("Item_Qty_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Qty_TX) Then
                'Allow Set
                m_Item_Qty_TX = Value
                NotifyPropertyChanged("Item_Qty_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Qty_TX) AndAlso Not Value.Equals(m_Item_Qty_TX) Then
                    'Allow Set
                    m_Item_Qty_TX = Value
                    NotifyPropertyChanged("Item_Qty_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of Item_Qty_TX: setting one never touches the other's field, snapshot or
    ''' baseline.
    ''' </summary>
    Public Property Item_Pkg_Qty_TX() As String
        Get
            Return m_Item_Pkg_Qty_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Pkg_Qty_TX) Then
                'Allow Set
                m_Item_Pkg_Qty_TX = Value
                NotifyPropertyChanged("Item_Pkg_Qty_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Pkg_Qty_TX) Then
                'Allow Set
                m_Item_Pkg_Qty_TX = Value
                NotifyPropertyChanged("Item_Pkg_Qty_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Pkg_Qty_TX) AndAlso Not Value.Equals(m_Item_Pkg_Qty_TX) Then
                    'Allow Set
                    m_Item_Pkg_Qty_TX = Value
                    NotifyPropertyChanged("Item_Pkg_Qty_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date version of the three-way setter. Gaining or losing a value always stores and notifies.
    ''' Two values are compared with Date equality, which looks at ticks only, so the same instant
    ''' with a different Kind is treated as no change.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                'Allow Set
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not Value.HasValue And m_Creat_DT.HasValue Then
                'Allow Set
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            Else
                'Check for actual change
                If Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                    'Allow Set                   
                    m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing in this class fills Creat_BY, Creat_DT, Mod_BY or Mod_DT automatically. They change
    ''' only through these setters, the full constructor, CancelEdit, a dto load or cloning.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                'Allow Set
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Creat_BY) Then
                'Allow Set
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                    'Allow Set
                    m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting Nothing while a date is stored clears it and notifies. Setting Nothing again
    ''' afterwards reaches the final check, which needs both sides to have values, so it is ignored.
    ''' </summary>
    Public Property Mod_DT() As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                'Allow Set
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not Value.HasValue And m_Mod_DT.HasValue Then
                'Allow Set
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            Else
                'Check for actual change
                If Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                    'Allow Set                   
                    m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same text rules as Creat_BY. A value differing only in case from the stored one, such as
    ''' "ADMIN" over "admin", is stored and notified.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                'Allow Set
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Mod_BY) Then
                'Allow Set
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                    'Allow Set
                    m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults seeds this with "Y". After that, "N" replaces it through the final branch, and
    ''' "" or Nothing clears it through the second branch. Any other text, such as "y", is stored
    ''' too, because the setter checks only for change, not for content.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                'Allow Set
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Activ_YN) Then
                'Allow Set
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                    'Allow Set
                    m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of Ref_Import_Type_CD: changing the code does not update this name. Both are
    ''' loaded and exported as separate dto fields.
    ''' </summary>
    Public Property Import_Type_Name_TX() As String
        Get
            Return m_Import_Type_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Import_Type_Name_TX) Then
                'Allow Set
                m_Import_Type_Name_TX = Value
                NotifyPropertyChanged("Import_Type_Name_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Import_Type_Name_TX) Then
                'Allow Set
                m_Import_Type_Name_TX = Value
                NotifyPropertyChanged("Import_Type_Name_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Import_Type_Name_TX) AndAlso Not Value.Equals(m_Import_Type_Name_TX) Then
                    'Allow Set
                    m_Import_Type_Name_TX = Value
                    NotifyPropertyChanged("Import_Type_Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored verbatim as text. The class applies no discount arithmetic to Item_Cost_TX or to any
    ''' other field.
    ''' </summary>
    Public Property Item_Cost_Discount_TX() As String
        Get
            Return m_Item_Cost_Discount_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Cost_Discount_TX) Then
                'Allow Set
                m_Item_Cost_Discount_TX = Value
                NotifyPropertyChanged("Item_Cost_Discount_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Cost_Discount_TX) Then
                'Allow Set
                m_Item_Cost_Discount_TX = Value
                NotifyPropertyChanged("Item_Cost_Discount_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Cost_Discount_TX) AndAlso Not Value.Equals(m_Item_Cost_Discount_TX) Then
                    'Allow Set
                    m_Item_Cost_Discount_TX = Value
                    NotifyPropertyChanged("Item_Cost_Discount_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like Item_Price_TX, this is plain text. This class never derives one price from the other,
    ''' so updating either leaves the other untouched.
    ''' </summary>
    Public Property Item_Sugg_Price_TX() As String
        Get
            Return m_Item_Sugg_Price_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Sugg_Price_TX) Then
                'Allow Set
                m_Item_Sugg_Price_TX = Value
                NotifyPropertyChanged("Item_Sugg_Price_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Sugg_Price_TX) Then
                'Allow Set
                m_Item_Sugg_Price_TX = Value
                NotifyPropertyChanged("Item_Sugg_Price_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Sugg_Price_TX) AndAlso Not Value.Equals(m_Item_Sugg_Price_TX) Then
                    'Allow Set
                    m_Item_Sugg_Price_TX = Value
                    NotifyPropertyChanged("Item_Sugg_Price_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A margin of "25" and one of "25%" are different strings, and both are accepted. Any
    ''' interpretation of the value happens outside this class.
    ''' </summary>
    Public Property Item_Sugg_Margin_TX() As String
        Get
            Return m_Item_Sugg_Margin_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Sugg_Margin_TX) Then
                'Allow Set
                m_Item_Sugg_Margin_TX = Value
                NotifyPropertyChanged("Item_Sugg_Margin_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Sugg_Margin_TX) Then
                'Allow Set
                m_Item_Sugg_Margin_TX = Value
                NotifyPropertyChanged("Item_Sugg_Margin_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Sugg_Margin_TX) AndAlso Not Value.Equals(m_Item_Sugg_Margin_TX) Then
                    'Allow Set
                    m_Item_Sugg_Margin_TX = Value
                    NotifyPropertyChanged("Item_Sugg_Margin_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Item_Category_TX and Item_Sub_Category_TX have no link enforced here, so clearing the
    ''' category leaves the sub-category value in place.
    ''' </summary>
    Public Property Item_Category_TX() As String
        Get
            Return m_Item_Category_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Category_TX) Then
                'Allow Set
                m_Item_Category_TX = Value
                NotifyPropertyChanged("Item_Category_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Category_TX) Then
                'Allow Set
                m_Item_Category_TX = Value
                NotifyPropertyChanged("Item_Category_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Category_TX) AndAlso Not Value.Equals(m_Item_Category_TX) Then
                    'Allow Set
                    m_Item_Category_TX = Value
                    NotifyPropertyChanged("Item_Category_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The field is assigned before NotifyPropertyChanged runs, so a handler that reads
    ''' Item_Dept_TX during the event already sees the new value.
    ''' </summary>
    Public Property Item_Dept_TX() As String
        Get
            Return m_Item_Dept_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Dept_TX) Then
                'Allow Set
                m_Item_Dept_TX = Value
                NotifyPropertyChanged("Item_Dept_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Dept_TX) Then
                'Allow Set
                m_Item_Dept_TX = Value
                NotifyPropertyChanged("Item_Dept_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Dept_TX) AndAlso Not Value.Equals(m_Item_Dept_TX) Then
                    'Allow Set
                    m_Item_Dept_TX = Value
                    NotifyPropertyChanged("Item_Dept_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter applies no length limit, so long text is stored as given.
    ''' </summary>
    Public Property Item_Ingredients_TX() As String
        Get
            Return m_Item_Ingredients_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Ingredients_TX) Then
                'Allow Set
                m_Item_Ingredients_TX = Value
                NotifyPropertyChanged("Item_Ingredients_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Ingredients_TX) Then
                'Allow Set
                m_Item_Ingredients_TX = Value
                NotifyPropertyChanged("Item_Ingredients_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Ingredients_TX) AndAlso Not Value.Equals(m_Item_Ingredients_TX) Then
                    'Allow Set
                    m_Item_Ingredients_TX = Value
                    NotifyPropertyChanged("Item_Ingredients_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' With "" stored, setting Nothing is ignored. m_Item_Mfg_TX can therefore end up as either
    ''' Nothing or "", depending on which empty form cleared it.
    ''' </summary>
    Public Property Item_Mfg_TX() As String
        Get
            Return m_Item_Mfg_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Mfg_TX) Then
                'Allow Set
                m_Item_Mfg_TX = Value
                NotifyPropertyChanged("Item_Mfg_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Mfg_TX) Then
                'Allow Set
                m_Item_Mfg_TX = Value
                NotifyPropertyChanged("Item_Mfg_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Mfg_TX) AndAlso Not Value.Equals(m_Item_Mfg_TX) Then
                    'Allow Set
                    m_Item_Mfg_TX = Value
                    NotifyPropertyChanged("Item_Mfg_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Value.Equals uses ordinal comparison, so whether a new value counts as a change does not
    ''' depend on the current culture.
    ''' </summary>
    Public Property Item_PLU_TX() As String
        Get
            Return m_Item_PLU_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_PLU_TX) Then
                'Allow Set
                m_Item_PLU_TX = Value
                NotifyPropertyChanged("Item_PLU_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_PLU_TX) Then
                'Allow Set
                m_Item_PLU_TX = Value
                NotifyPropertyChanged("Item_PLU_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_PLU_TX) AndAlso Not Value.Equals(m_Item_PLU_TX) Then
                    'Allow Set
                    m_Item_PLU_TX = Value
                    NotifyPropertyChanged("Item_PLU_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' During LoadDataFromDto this setter still raises NotifyPropertyChanged for real changes. The
    ''' load's StartDataLoad and EndDataLoad calls surround it.
    ''' </summary>
    Public Property Item_Desc_TX() As String
        Get
            Return m_Item_Desc_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Desc_TX) Then
                'Allow Set
                m_Item_Desc_TX = Value
                NotifyPropertyChanged("Item_Desc_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Desc_TX) Then
                'Allow Set
                m_Item_Desc_TX = Value
                NotifyPropertyChanged("Item_Desc_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Desc_TX) AndAlso Not Value.Equals(m_Item_Desc_TX) Then
                    'Allow Set
                    m_Item_Desc_TX = Value
                    NotifyPropertyChanged("Item_Desc_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unit text is compared exactly, so "EA" replacing "ea" is a change and is notified.
    ''' </summary>
    Public Property Item_Unit_TX() As String
        Get
            Return m_Item_Unit_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Unit_TX) Then
                'Allow Set
                m_Item_Unit_TX = Value
                NotifyPropertyChanged("Item_Unit_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Unit_TX) Then
                'Allow Set
                m_Item_Unit_TX = Value
                NotifyPropertyChanged("Item_Unit_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Unit_TX) AndAlso Not Value.Equals(m_Item_Unit_TX) Then
                    'Allow Set
                    m_Item_Unit_TX = Value
                    NotifyPropertyChanged("Item_Unit_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' CancelEdit restores this from m_OldItem_Sub_Category_TX only while m_Editing is set. A
    ''' cancel with no prior BeginEdit therefore leaves the current value alone.
    ''' </summary>
    Public Property Item_Sub_Category_TX() As String
        Get
            Return m_Item_Sub_Category_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Sub_Category_TX) Then
                'Allow Set
                m_Item_Sub_Category_TX = Value
                NotifyPropertyChanged("Item_Sub_Category_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Sub_Category_TX) Then
                'Allow Set
                m_Item_Sub_Category_TX = Value
                NotifyPropertyChanged("Item_Sub_Category_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Sub_Category_TX) AndAlso Not Value.Equals(m_Item_Sub_Category_TX) Then
                    'Allow Set
                    m_Item_Sub_Category_TX = Value
                    NotifyPropertyChanged("Item_Sub_Category_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Separate from Item_Vendor_No_TX. GetClone copies both, so a clone keeps the same vendor text
    ''' even though it gets a new DtoGUID.
    ''' </summary>
    Public Property Item_Import_Vendor_TX() As String
        Get
            Return m_Item_Import_Vendor_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Import_Vendor_TX) Then
                'Allow Set
                m_Item_Import_Vendor_TX = Value
                NotifyPropertyChanged("Item_Import_Vendor_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Import_Vendor_TX) Then
                'Allow Set
                m_Item_Import_Vendor_TX = Value
                NotifyPropertyChanged("Item_Import_Vendor_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Import_Vendor_TX) AndAlso Not Value.Equals(m_Item_Import_Vendor_TX) Then
                    'Allow Set
                    m_Item_Import_Vendor_TX = Value
                    NotifyPropertyChanged("Item_Import_Vendor_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults does not set this _YN field, unlike Activ_YN, so it keeps whatever value it had
    ''' until one is assigned.
    ''' </summary>
    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                'Allow Set
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                'Allow Set
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Food_Stamps_YN) AndAlso Not Value.Equals(m_Food_Stamps_YN) Then
                    'Allow Set
                    m_Food_Stamps_YN = Value
                    NotifyPropertyChanged("Food_Stamps_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not tied to Tax1_TX through Tax6_TX here: setting Tax_YN to "N" leaves those six values as
    ''' they were.
    ''' </summary>
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax_YN) Then
                'Allow Set
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Tax_YN) Then
                'Allow Set
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso Not Value.Equals(m_Tax_YN) Then
                    'Allow Set
                    m_Tax_YN = Value
                    NotifyPropertyChanged("Tax_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' First of six parallel tax slots. Each one is snapshotted by BeginEdit, restored by
    ''' CancelEdit, baselined by AcceptChanges and carried through the dto in the same way.
    ''' </summary>
    Public Property Tax1_TX() As String
        Get
            Return m_Tax1_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax1_TX) Then
                'Allow Set
                m_Tax1_TX = Value
                NotifyPropertyChanged("Tax1_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Tax1_TX) Then
                'Allow Set
                m_Tax1_TX = Value
                NotifyPropertyChanged("Tax1_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax1_TX) AndAlso Not Value.Equals(m_Tax1_TX) Then
                    'Allow Set
                    m_Tax1_TX = Value
                    NotifyPropertyChanged("Tax1_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Trace: Tax2_TX is "X", BeginEdit, set "Y" (notified), then CancelEdit puts "X" back directly
    ''' with no notification. The last event listeners saw therefore still reflects "Y".
    ''' </summary>
    Public Property Tax2_TX() As String
        Get
            Return m_Tax2_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax2_TX) Then
                'Allow Set
                m_Tax2_TX = Value
                NotifyPropertyChanged("Tax2_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Tax2_TX) Then
                'Allow Set
                m_Tax2_TX = Value
                NotifyPropertyChanged("Tax2_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax2_TX) AndAlso Not Value.Equals(m_Tax2_TX) Then
                    'Allow Set
                    m_Tax2_TX = Value
                    NotifyPropertyChanged("Tax2_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Trace: set "T", then AcceptChanges makes OriginalTax3_TX "T". A later set to "U" changes
    ''' only Tax3_TX, so the two differ until the next AcceptChanges.
    ''' </summary>
    Public Property Tax3_TX() As String
        Get
            Return m_Tax3_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax3_TX) Then
                'Allow Set
                m_Tax3_TX = Value
                NotifyPropertyChanged("Tax3_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Tax3_TX) Then
                'Allow Set
                m_Tax3_TX = Value
                NotifyPropertyChanged("Tax3_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax3_TX) AndAlso Not Value.Equals(m_Tax3_TX) Then
                    'Allow Set
                    m_Tax3_TX = Value
                    NotifyPropertyChanged("Tax3_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A dto load with Accept set to False stores the dto's value here but leaves OriginalTax4_TX
    ''' at its previous baseline.
    ''' </summary>
    Public Property Tax4_TX() As String
        Get
            Return m_Tax4_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax4_TX) Then
                'Allow Set
                m_Tax4_TX = Value
                NotifyPropertyChanged("Tax4_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Tax4_TX) Then
                'Allow Set
                m_Tax4_TX = Value
                NotifyPropertyChanged("Tax4_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax4_TX) AndAlso Not Value.Equals(m_Tax4_TX) Then
                    'Allow Set
                    m_Tax4_TX = Value
                    NotifyPropertyChanged("Tax4_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' GetDto copies this value into the new dto even when it has not changed. Only the dto-level
    ''' IsInserted and HasChanges flags, not per-field state, tell the receiver whether anything
    ''' changed.
    ''' </summary>
    Public Property Tax5_TX() As String
        Get
            Return m_Tax5_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax5_TX) Then
                'Allow Set
                m_Tax5_TX = Value
                NotifyPropertyChanged("Tax5_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Tax5_TX) Then
                'Allow Set
                m_Tax5_TX = Value
                NotifyPropertyChanged("Tax5_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax5_TX) AndAlso Not Value.Equals(m_Tax5_TX) Then
                    'Allow Set
                    m_Tax5_TX = Value
                    NotifyPropertyChanged("Tax5_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last of the data properties. Adding a field means updating the constructor, AcceptChanges,
    ''' BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone as well; otherwise the new field
    ''' would skip snapshots, baselines or dto transfer.
    ''' </summary>
    Public Property Tax6_TX() As String
        Get
            Return m_Tax6_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax6_TX) Then
                'Allow Set
                m_Tax6_TX = Value
                NotifyPropertyChanged("Tax6_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Tax6_TX) Then
                'Allow Set
                m_Tax6_TX = Value
                NotifyPropertyChanged("Tax6_TX")
            Else
                'Check for actual change
                If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax6_TX) AndAlso Not Value.Equals(m_Tax6_TX) Then
                    'Allow Set
                    m_Tax6_TX = Value
                    NotifyPropertyChanged("Tax6_TX")
                End If
            End If
        End Set
    End Property

#End Region

#Region "Original Value Properties"


    ''' <summary>
    ''' Read-only view of the m_Org baseline written by AcceptChanges. Comparing OriginalImport_ID
    ''' with Import_ID shows whether the key changed since the last accept. Returns Nothing until
    ''' AcceptChanges first runs.
    ''' </summary>
    Public ReadOnly Property OriginalImport_ID() As Decimal?
        Get
            Return m_OrgImport_ID
        End Get
    End Property


    ''' <summary>
    ''' Like every Original property, this only reads the baseline. No setter exists, so the
    ''' baseline can move only through AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Import_Type_CD() As String
        Get
            Return m_OrgRef_Import_Type_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSource_Match_TX() As String
        Get
            Return m_OrgSource_Match_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDestination_Match_TX() As String
        Get
            Return m_OrgDestination_Match_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Name_TX() As String
        Get
            Return m_OrgItem_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Style_TX() As String
        Get
            Return m_OrgItem_Style_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Size_TX() As String
        Get
            Return m_OrgItem_Size_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Color_TX() As String
        Get
            Return m_OrgItem_Color_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Vendor_No_TX() As String
        Get
            Return m_OrgItem_Vendor_No_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Cost_TX() As String
        Get
            Return m_OrgItem_Cost_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Price_TX() As String
        Get
            Return m_OrgItem_Price_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_UPC_TX() As String
        Get
            Return m_OrgItem_UPC_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_UPC1_TX() As String
        Get
            Return m_OrgItem_UPC1_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_UPC2_TX() As String
        Get
            Return m_OrgItem_UPC2_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_UPC3_TX() As String
        Get
            Return m_OrgItem_UPC3_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Qty_TX() As String
        Get
            Return m_OrgItem_Qty_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Pkg_Qty_TX() As String
        Get
            Return m_OrgItem_Pkg_Qty_TX
        End Get
    End Property


    ''' <summary>
    ''' The baseline dates follow the same rule: they are copied as-is in AcceptChanges, with no
    ''' equality check, so a Nothing date is baselined as Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property


    Public ReadOnly Property OriginalMod_DT() As Date?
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

    Public ReadOnly Property OriginalImport_Type_Name_TX() As String
        Get
            Return m_OrgImport_Type_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Cost_Discount_TX() As String
        Get
            Return m_OrgItem_Cost_Discount_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Sugg_Price_TX() As String
        Get
            Return m_OrgItem_Sugg_Price_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Sugg_Margin_TX() As String
        Get
            Return m_OrgItem_Sugg_Margin_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Category_TX() As String
        Get
            Return m_OrgItem_Category_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Dept_TX() As String
        Get
            Return m_OrgItem_Dept_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Ingredients_TX() As String
        Get
            Return m_OrgItem_Ingredients_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Mfg_TX() As String
        Get
            Return m_OrgItem_Mfg_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_PLU_TX() As String
        Get
            Return m_OrgItem_PLU_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Desc_TX() As String
        Get
            Return m_OrgItem_Desc_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Unit_TX() As String
        Get
            Return m_OrgItem_Unit_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Sub_Category_TX() As String
        Get
            Return m_OrgItem_Sub_Category_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Import_Vendor_TX() As String
        Get
            Return m_OrgItem_Import_Vendor_TX
        End Get
    End Property

    Public ReadOnly Property OriginalFood_Stamps_YN() As String
        Get
            Return m_OrgFood_Stamps_YN
        End Get
    End Property

    Public ReadOnly Property OriginalTax_YN() As String
        Get
            Return m_OrgTax_YN
        End Get
    End Property

    Public ReadOnly Property OriginalTax1_TX() As String
        Get
            Return m_OrgTax1_TX
        End Get
    End Property

    Public ReadOnly Property OriginalTax2_TX() As String
        Get
            Return m_OrgTax2_TX
        End Get
    End Property

    Public ReadOnly Property OriginalTax3_TX() As String
        Get
            Return m_OrgTax3_TX
        End Get
    End Property

    Public ReadOnly Property OriginalTax4_TX() As String
        Get
            Return m_OrgTax4_TX
        End Get
    End Property

    Public ReadOnly Property OriginalTax5_TX() As String
        Get
            Return m_OrgTax5_TX
        End Get
    End Property

    ''' <summary>
    ''' Last of the Original properties. Each one maps to exactly one m_Org field, assigned on the
    ''' matching line of AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalTax6_TX() As String
        Get
            Return m_OrgTax6_TX
        End Get
    End Property

#End Region

#Region "Primary Key"

    ''' <summary>
    ''' Key exposed to the base class as Object. Boxing a Decimal? with no value yields Nothing, so
    ''' an object whose Import_ID is unset reports a Nothing key; with 42 stored, it reports a boxed
    ''' Decimal 42.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Import_ID
        End Get
    End Property

#End Region

#Region "Dto Loading"

    ''' <summary>
    ''' Convenience overload that always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoImport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Loads a dto through the property setters, so each field follows the same change rules as a
    ''' user edit. A dto value of "" leaves a stored Nothing as Nothing, and an unchanged value
    ''' raises no event. dto must not be Nothing, because its DtoGUID is read before anything else.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoImport, ByVal Accept As Boolean)
        ' StartDataLoad and EndDataLoad bracket every field assignment, so the whole load is
        ' marked as one phase around the setter calls.
        Me.StartDataLoad()

        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken before any data field is set, so the deletion flag is already in
        ' place while the setters run.
        Me.IsDeleted = dto.IsDeleted


        Me.Import_ID = dto.Import_ID
        Me.Ref_Import_Type_CD = dto.Ref_Import_Type_CD
        Me.Name_TX = dto.Name_TX
        Me.Source_Match_TX = dto.Source_Match_TX
        Me.Destination_Match_TX = dto.Destination_Match_TX
        Me.Item_Name_TX = dto.Item_Name_TX
        Me.Item_Style_TX = dto.Item_Style_TX
        Me.Item_Size_TX = dto.Item_Size_TX
        Me.Item_Color_TX = dto.Item_Color_TX
        Me.Item_Vendor_No_TX = dto.Item_Vendor_No_TX
        Me.Item_Cost_TX = dto.Item_Cost_TX
        Me.Item_Price_TX = dto.Item_Price_TX
        Me.Item_UPC_TX = dto.Item_UPC_TX
        Me.Item_UPC1_TX = dto.Item_UPC1_TX
        Me.Item_UPC2_TX = dto.Item_UPC2_TX
        Me.Item_UPC3_TX = dto.Item_UPC3_TX
        Me.Item_Qty_TX = dto.Item_Qty_TX
        Me.Item_Pkg_Qty_TX = dto.Item_Pkg_Qty_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Import_Type_Name_TX = dto.Import_Type_Name_TX
        Me.Item_Cost_Discount_TX = dto.Item_Cost_Discount_TX
        Me.Item_Sugg_Price_TX = dto.Item_Sugg_Price_TX
        Me.Item_Sugg_Margin_TX = dto.Item_Sugg_Margin_TX
        Me.Item_Category_TX = dto.Item_Category_TX
        Me.Item_Dept_TX = dto.Item_Dept_TX
        Me.Item_Ingredients_TX = dto.Item_Ingredients_TX
        Me.Item_Mfg_TX = dto.Item_Mfg_TX
        Me.Item_PLU_TX = dto.Item_PLU_TX
        Me.Item_Desc_TX = dto.Item_Desc_TX
        Me.Item_Unit_TX = dto.Item_Unit_TX
        Me.Item_Sub_Category_TX = dto.Item_Sub_Category_TX
        Me.Item_Import_Vendor_TX = dto.Item_Import_Vendor_TX
        Me.Food_Stamps_YN = dto.Food_Stamps_YN
        Me.Tax_YN = dto.Tax_YN
        Me.Tax1_TX = dto.Tax1_TX
        Me.Tax2_TX = dto.Tax2_TX
        Me.Tax3_TX = dto.Tax3_TX
        Me.Tax4_TX = dto.Tax4_TX
        Me.Tax5_TX = dto.Tax5_TX
        Me.Tax6_TX = dto.Tax6_TX
        Me.EndDataLoad()
        ' Runs after EndDataLoad, so the baseline captures the fully loaded values. With Accept
        ' False the previous m_Org values stay, and the Original properties then show what was
        ' accepted before this load.
        If Accept Then AcceptChanges()

        ' Runs last, after the optional accept, whether or not Accept is True.
        LoadDataInChildDtos()
    End Sub

#End Region

#Region "Get Dto"
    ''' <summary>
    ''' Builds a new dto from the current values on each call. It replaces the reference held in
    ''' m_Dto instead of updating the previous dto.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoImport
        'init dto
        Me.m_Dto = New PosCommon.dtoImport

        With Me.m_Dto
            .DtoGUID = Me.DtoGUID
            ' IsDeleted is copied unconditionally, so a deleted object's dto can also carry
            ' IsInserted or HasChanges.
            .IsDeleted = Me.IsDeleted

            ' At most one change flag is set. An inserted object reports IsInserted even if it
            ' also has changes, and HasChanges is set only for objects that are not inserted. When
            ' neither applies, both flags keep the new dto's own defaults.
            If Me.IsInserted Then
                .IsInserted = True
            ElseIf Me.HasChanges Then
                .HasChanges = True
            End If

            .Import_ID = Me.Import_ID
            .Ref_Import_Type_CD = Me.Ref_Import_Type_CD
            .Name_TX = Me.Name_TX
            .Source_Match_TX = Me.Source_Match_TX
            .Destination_Match_TX = Me.Destination_Match_TX
            .Item_Name_TX = Me.Item_Name_TX
            .Item_Style_TX = Me.Item_Style_TX
            .Item_Size_TX = Me.Item_Size_TX
            .Item_Color_TX = Me.Item_Color_TX
            .Item_Vendor_No_TX = Me.Item_Vendor_No_TX
            .Item_Cost_TX = Me.Item_Cost_TX
            .Item_Price_TX = Me.Item_Price_TX
            .Item_UPC_TX = Me.Item_UPC_TX
            .Item_UPC1_TX = Me.Item_UPC1_TX
            .Item_UPC2_TX = Me.Item_UPC2_TX
            .Item_UPC3_TX = Me.Item_UPC3_TX
            .Item_Qty_TX = Me.Item_Qty_TX
            .Item_Pkg_Qty_TX = Me.Item_Pkg_Qty_TX
            .Creat_DT = Me.Creat_DT
            .Creat_BY = Me.Creat_BY
            .Mod_DT = Me.Mod_DT
            .Mod_BY = Me.Mod_BY
            .Activ_YN = Me.Activ_YN
            .Import_Type_Name_TX = Me.Import_Type_Name_TX
            .Item_Cost_Discount_TX = Me.Item_Cost_Discount_TX
            .Item_Sugg_Price_TX = Me.Item_Sugg_Price_TX
            .Item_Sugg_Margin_TX = Me.Item_Sugg_Margin_TX
            .Item_Category_TX = Me.Item_Category_TX
            .Item_Dept_TX = Me.Item_Dept_TX
            .Item_Ingredients_TX = Me.Item_Ingredients_TX
            .Item_Mfg_TX = Me.Item_Mfg_TX
            .Item_PLU_TX = Me.Item_PLU_TX
            .Item_Desc_TX = Me.Item_Desc_TX
            .Item_Unit_TX = Me.Item_Unit_TX
            .Item_Sub_Category_TX = Me.Item_Sub_Category_TX
            .Item_Import_Vendor_TX = Me.Item_Import_Vendor_TX
            .Food_Stamps_YN = Me.Food_Stamps_YN
            .Tax_YN = Me.Tax_YN
            .Tax1_TX = Me.Tax1_TX
            .Tax2_TX = Me.Tax2_TX
            .Tax3_TX = Me.Tax3_TX
            .Tax4_TX = Me.Tax4_TX
            .Tax5_TX = Me.Tax5_TX
            .Tax6_TX = Me.Tax6_TX

        End With
        ' Called after every field is copied, with m_Dto already holding the new dto, and before
        ' that dto is returned.
        GetChildDtos()
        Return Me.m_Dto
    End Function

#End Region

#Region "Create Copy"
    ''' <summary>
    ''' Copies the current values into a new Import through the setters. The clone gets a new
    ''' DtoGUID but the same Import_ID, so its PkId equals the source's.
    ''' </summary>
    Public Function GetClone() As Import
        ' Built with the default constructor, so LoadNew runs first. The copied values are then
        ' applied on top through the setters, raising the clone's notifications for each value
        ' that differs from what the new object already holds.
        Dim r As New Import
        With r
            ' A new GUID keeps the clone from sharing dto identity with the source, even though
            ' every data field matches.
            .DtoGUID = Guid.NewGuid
            ' Not carried over: ParentList, IsDeleted, the m_Old snapshot, the m_Org baseline and
            ' m_Dto. The clone's Original values stay Nothing until AcceptChanges is called on it.
            .Import_ID = Me.Import_ID
            .Ref_Import_Type_CD = Me.Ref_Import_Type_CD
            .Name_TX = Me.Name_TX
            .Source_Match_TX = Me.Source_Match_TX
            .Destination_Match_TX = Me.Destination_Match_TX
            .Item_Name_TX = Me.Item_Name_TX
            .Item_Style_TX = Me.Item_Style_TX
            .Item_Size_TX = Me.Item_Size_TX
            .Item_Color_TX = Me.Item_Color_TX
            .Item_Vendor_No_TX = Me.Item_Vendor_No_TX
            .Item_Cost_TX = Me.Item_Cost_TX
            .Item_Price_TX = Me.Item_Price_TX
            .Item_UPC_TX = Me.Item_UPC_TX
            .Item_UPC1_TX = Me.Item_UPC1_TX
            .Item_UPC2_TX = Me.Item_UPC2_TX
            .Item_UPC3_TX = Me.Item_UPC3_TX
            .Item_Qty_TX = Me.Item_Qty_TX
            .Item_Pkg_Qty_TX = Me.Item_Pkg_Qty_TX
            .Creat_DT = Me.Creat_DT
            .Creat_BY = Me.Creat_BY
            .Mod_DT = Me.Mod_DT
            .Mod_BY = Me.Mod_BY
            .Activ_YN = Me.Activ_YN
            .Import_Type_Name_TX = Me.Import_Type_Name_TX
            .Item_Cost_Discount_TX = Me.Item_Cost_Discount_TX
            .Item_Sugg_Price_TX = Me.Item_Sugg_Price_TX
            .Item_Sugg_Margin_TX = Me.Item_Sugg_Margin_TX
            .Item_Category_TX = Me.Item_Category_TX
            .Item_Dept_TX = Me.Item_Dept_TX
            .Item_Ingredients_TX = Me.Item_Ingredients_TX
            .Item_Mfg_TX = Me.Item_Mfg_TX
            .Item_PLU_TX = Me.Item_PLU_TX
            .Item_Desc_TX = Me.Item_Desc_TX
            .Item_Unit_TX = Me.Item_Unit_TX
            .Item_Sub_Category_TX = Me.Item_Sub_Category_TX
            .Item_Import_Vendor_TX = Me.Item_Import_Vendor_TX
            .Food_Stamps_YN = Me.Food_Stamps_YN
            .Tax_YN = Me.Tax_YN
            .Tax1_TX = Me.Tax1_TX
            .Tax2_TX = Me.Tax2_TX
            .Tax3_TX = Me.Tax3_TX
            .Tax4_TX = Me.Tax4_TX
            .Tax5_TX = Me.Tax5_TX
            .Tax6_TX = Me.Tax6_TX

        End With
        ' The clone is returned with no parent list. Placing it in a collection and setting
        ' ParentList is up to the caller.
        Return r
    End Function

#End Region

End Class
