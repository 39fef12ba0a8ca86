' Holds one import record as a set of private fields, each behind a read/write property that only
' stores and returns the value, with no validation, conversion or side effects. Nearly all item
' values are strings, while the identifier and the audit dates use nullable types, so an unset
' value stays distinct from zero or a real date. The bookkeeping members DtoGUID, IsInserted,
' HasChanges and IsDeleted sit beside the data, but the class itself never sets them, so the code
' that loads, edits or saves an instance has to maintain them. Because the class is marked
' Serializable and no field is excluded, every field travels with a serialized copy, the
' bookkeeping flags included.
Imports System
Imports System.Data.SqlClient

<Serializable> Public Class dtoImport

    ''' <summary>
    ''' Nullable, so a record not yet given an identifier reads as Nothing (HasValue False) rather
    ''' than 0, and reading Import_ID.Value while it is unset throws InvalidOperationException.
    ''' </summary>
    Private m_Import_ID As System.Nullable(Of Decimal)
    Private m_Ref_Import_Type_CD As String
    Private m_Name_TX As String
    Private m_Source_Match_TX As String
    Private m_Destination_Match_TX As String
    Private m_Item_Name_TX As String
    Private m_Item_Style_TX As String
    Private m_Item_Size_TX As String
    Private m_Item_Color_TX As String
    Private m_Item_Vendor_No_TX As String
    ''' <summary>
    ''' The item fields in this block are plain strings, even those named for cost, price or
    ''' quantity. Nothing here parses them, so a value such as "12.50" is stored and returned as
    ''' text, and any numeric check falls to the caller.
    ''' </summary>
    Private m_Item_Cost_TX As String
    Private m_Item_Price_TX As String
    Private m_Item_UPC_TX As String
    Private m_Item_UPC1_TX As String
    Private m_Item_UPC2_TX As String
    Private m_Item_UPC3_TX As String
    Private m_Item_Qty_TX As String
    Private m_Item_Pkg_Qty_TX As String
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Declared as String rather than Boolean, so the setter accepts any text or Nothing; the class
    ''' does not restrict it to particular letters.
    ''' </summary>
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
    ''' <summary>
    ''' Tax1_TX through Tax6_TX are six independent strings with no link to Tax_YN in this class, so
    ''' setting one changes none of the others.
    ''' </summary>
    Private m_Tax1_TX As String
    Private m_Tax2_TX As String
    Private m_Tax3_TX As String
    Private m_Tax4_TX As String
    Private m_Tax5_TX As String
    Private m_Tax6_TX As String
    ''' <summary>
    ''' Kept apart from m_Mod_DT, and assigning Mod_DT never touches this field, so the two differ
    ''' only when a caller sets them differently.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Never assigned inside the class, so a newly constructed instance keeps the default Guid
    ''' until a caller supplies one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' These flags start as False on construction and change only through their own setters. No
    ''' data setter flips HasChanges, so an edit through, for example, Item_Price_TX leaves
    ''' HasChanges False unless the caller also sets it.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' A plain pass-through. The class defines no Equals override, so two instances with identical
    ''' data are still compared as distinct objects, whatever their DtoGUID values.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Returned exactly as last set. It is not derived from Import_ID, so an instance that already
    ''' holds an Import_ID can still report False.
    ''' </summary>
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this clears no data field and does not touch Activ_YN; the record keeps every value,
    ''' and the two are read independently.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Takes Nullable(Of Decimal), so callers can pass Nothing to clear it; an Integer such as 42
    ''' widens implicitly to 42D on assignment.
    ''' </summary>
    Public Property Import_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Import_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Import_ID = value
        End Set
    End Property

    Public Property Ref_Import_Type_CD() As String
        Get
            Return Me.m_Ref_Import_Type_CD
        End Get
        Set(ByVal value As String)
            Me.m_Ref_Import_Type_CD = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Name_TX = value
        End Set
    End Property

    Public Property Source_Match_TX() As String
        Get
            Return Me.m_Source_Match_TX
        End Get
        Set(ByVal value As String)
            Me.m_Source_Match_TX = value
        End Set
    End Property

    Public Property Destination_Match_TX() As String
        Get
            Return Me.m_Destination_Match_TX
        End Get
        Set(ByVal value As String)
            Me.m_Destination_Match_TX = value
        End Set
    End Property

    Public Property Item_Name_TX() As String
        Get
            Return Me.m_Item_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Name_TX = value
        End Set
    End Property

    Public Property Item_Style_TX() As String
        Get
            Return Me.m_Item_Style_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Style_TX = value
        End Set
    End Property

    Public Property Item_Size_TX() As String
        Get
            Return Me.m_Item_Size_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Size_TX = value
        End Set
    End Property

    Public Property Item_Color_TX() As String
        Get
            Return Me.m_Item_Color_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Color_TX = value
        End Set
    End Property

    Public Property Item_Vendor_No_TX() As String
        Get
            Return Me.m_Item_Vendor_No_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Vendor_No_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored text verbatim. A caller that needs a number must parse it, for example
    ''' Decimal.Parse("12.50") gives 12.5D, and Parse throws when the text is Nothing or not
    ''' numeric.
    ''' </summary>
    Public Property Item_Cost_TX() As String
        Get
            Return Me.m_Item_Cost_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Cost_TX = value
        End Set
    End Property

    Public Property Item_Price_TX() As String
        Get
            Return Me.m_Item_Price_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Price_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Item_UPC_TX and Item_UPC1_TX to Item_UPC3_TX are four separate strings with no ordering or
    ''' uniqueness rule here, so the same value can be stored in more than one of them.
    ''' </summary>
    Public Property Item_UPC_TX() As String
        Get
            Return Me.m_Item_UPC_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_UPC_TX = value
        End Set
    End Property

    Public Property Item_UPC1_TX() As String
        Get
            Return Me.m_Item_UPC1_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_UPC1_TX = value
        End Set
    End Property

    Public Property Item_UPC2_TX() As String
        Get
            Return Me.m_Item_UPC2_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_UPC2_TX = value
        End Set
    End Property

    Public Property Item_UPC3_TX() As String
        Get
            Return Me.m_Item_UPC3_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_UPC3_TX = value
        End Set
    End Property

    Public Property Item_Qty_TX() As String
        Get
            Return Me.m_Item_Qty_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Qty_TX = value
        End Set
    End Property

    Public Property Item_Pkg_Qty_TX() As String
        Get
            Return Me.m_Item_Pkg_Qty_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Pkg_Qty_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Nullable DateTime, so an unset creation date reads as Nothing rather than DateTime.MinValue.
    ''' A lifted comparison such as Creat_DT &lt; Mod_DT yields Nothing when either side is unset,
    ''' and an If on that result takes the False branch.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            Me.m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal value As String)
            Me.m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            Me.m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal value As String)
            Me.m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal value As String)
            Me.m_Activ_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of Ref_Import_Type_CD, and changing the code does not refresh this
    ''' name, so the two can disagree unless the caller keeps them aligned.
    ''' </summary>
    Public Property Import_Type_Name_TX() As String
        Get
            Return Me.m_Import_Type_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Import_Type_Name_TX = value
        End Set
    End Property

    Public Property Item_Cost_Discount_TX() As String
        Get
            Return Me.m_Item_Cost_Discount_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Cost_Discount_TX = value
        End Set
    End Property

    Public Property Item_Sugg_Price_TX() As String
        Get
            Return Me.m_Item_Sugg_Price_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Sugg_Price_TX = value
        End Set
    End Property

    Public Property Item_Sugg_Margin_TX() As String
        Get
            Return Me.m_Item_Sugg_Margin_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Sugg_Margin_TX = value
        End Set
    End Property

    Public Property Item_Category_TX() As String
        Get
            Return Me.m_Item_Category_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Category_TX = value
        End Set
    End Property

    Public Property Item_Dept_TX() As String
        Get
            Return Me.m_Item_Dept_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Dept_TX = value
        End Set
    End Property

    Public Property Item_Ingredients_TX() As String
        Get
            Return Me.m_Item_Ingredients_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Ingredients_TX = value
        End Set
    End Property

    Public Property Item_Mfg_TX() As String
        Get
            Return Me.m_Item_Mfg_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Mfg_TX = value
        End Set
    End Property

    Public Property Item_PLU_TX() As String
        Get
            Return Me.m_Item_PLU_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_PLU_TX = value
        End Set
    End Property

    Public Property Item_Desc_TX() As String
        Get
            Return Me.m_Item_Desc_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Desc_TX = value
        End Set
    End Property

    Public Property Item_Unit_TX() As String
        Get
            Return Me.m_Item_Unit_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Unit_TX = value
        End Set
    End Property

    Public Property Item_Sub_Category_TX() As String
        Get
            Return Me.m_Item_Sub_Category_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Sub_Category_TX = value
        End Set
    End Property

    Public Property Item_Import_Vendor_TX() As String
        Get
            Return Me.m_Item_Import_Vendor_TX
        End Get
        Set(ByVal value As String)
            Me.m_Item_Import_Vendor_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other _YN members this is a free string. Compare it with care: under Option Compare
    ''' Binary, the VB default, "y" and "Y" are different values.
    ''' </summary>
    Public Property Food_Stamps_YN() As String
        Get
            Return Me.m_Food_Stamps_YN
        End Get
        Set(ByVal value As String)
            Me.m_Food_Stamps_YN = value
        End Set
    End Property

    Public Property Tax_YN() As String
        Get
            Return Me.m_Tax_YN
        End Get
        Set(ByVal value As String)
            Me.m_Tax_YN = value
        End Set
    End Property

    Public Property Tax1_TX() As String
        Get
            Return Me.m_Tax1_TX
        End Get
        Set(ByVal value As String)
            Me.m_Tax1_TX = value
        End Set
    End Property

    Public Property Tax2_TX() As String
        Get
            Return Me.m_Tax2_TX
        End Get
        Set(ByVal value As String)
            Me.m_Tax2_TX = value
        End Set
    End Property

    Public Property Tax3_TX() As String
        Get
            Return Me.m_Tax3_TX
        End Get
        Set(ByVal value As String)
            Me.m_Tax3_TX = value
        End Set
    End Property

    Public Property Tax4_TX() As String
        Get
            Return Me.m_Tax4_TX
        End Get
        Set(ByVal value As String)
            Me.m_Tax4_TX = value
        End Set
    End Property

    Public Property Tax5_TX() As String
        Get
            Return Me.m_Tax5_TX
        End Get
        Set(ByVal value As String)
            Me.m_Tax5_TX = value
        End Set
    End Property

    Public Property Tax6_TX() As String
        Get
            Return Me.m_Tax6_TX
        End Get
        Set(ByVal value As String)
            Me.m_Tax6_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Only ever read and written through this pass-through; the class never copies Mod_DT into it,
    ''' so both start as Nothing on construction.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            Me.m_OriginalMod_DT = value
        End Set
    End Property

End Class
