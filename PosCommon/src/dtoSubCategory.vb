' Holds one Sub_Category record as a serializable set of values. Every property is a plain getter
' and setter over a private backing field, with no validation, defaulting or change tracking
' inside the class. Identifiers and tax references are nullable Decimals and timestamps are
' nullable DateTimes, so an unset value reads as Nothing rather than zero or the minimum date. The
' four bookkeeping properties (DtoGUID, IsInserted, HasChanges, IsDeleted) are not driven by the
' data setters, so whatever code loads, edits or saves the record has to set them itself. No call
' order matters, since no setter reads or changes another field.
Option Explicit On

Imports System
''' <summary>
''' This file contains the DTO (Data transfer Object) for the Sub_Category table.
''' </summary>
<Serializable()> _
Public Class dtoSubCategory
    ''' <summary>
    ''' A new instance holds Nothing here, so code must check HasValue before reading .Value,
    ''' because Value throws on an unset Nullable.
    ''' </summary>
    Private m_Sub_Category_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' This is stored exactly as given; the class does not check it against any category, and
    ''' Nothing is accepted.
    ''' </summary>
    Private m_Category_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The class carries the Serializable attribute, so formatters that honor it write these
    ''' private fields by name. Renaming or retyping a backing field therefore changes the
    ''' serialized form, even when the public property stays the same.
    ''' </summary>
    Private m_Name_TX As String
    ''' <summary>
    ''' This is a free-text code: any string, including Nothing, is accepted and nothing is checked
    ''' against a list.
    ''' </summary>
    Private m_Ref_Item_CD As String
    ''' <summary>
    ''' An unset value is Nothing rather than 0, so code that sums or compares it should use
    ''' GetValueOrDefault or check HasValue first.
    ''' </summary>
    Private m_Ref_Custom_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The _YN members are Strings, not Booleans, and their setters accept any text or Nothing. A
    ''' new instance starts with every string field unset, so comparisons against them must allow
    ''' for Nothing.
    ''' </summary>
    Private m_Fract_YN As String
    Private m_Tax_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    ''' <summary>
    ''' The audit pairs Creat_DT/Creat_BY and Mod_DT/Mod_BY change only when a caller assigns them.
    ''' No setter stamps a time or user, so editing a data property leaves Mod_DT as it was.
    ''' </summary>
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' These are six separate tax slots rather than a collection, so callers track which slots are
    ''' in use and an unset slot reads as Nothing. Example: assigning Default_Tax_ID1 = 3 and
    ''' Default_Tax_ID3 = 7 leaves slot 2 as Nothing, and nothing compacts the gap.
    ''' </summary>
    Private m_Default_Tax_ID1 As System.Nullable(Of Decimal)
    Private m_Default_Tax_ID2 As System.Nullable(Of Decimal)
    Private m_Default_Tax_ID3 As System.Nullable(Of Decimal)
    Private m_Default_Tax_ID4 As System.Nullable(Of Decimal)
    Private m_Default_Tax_ID5 As System.Nullable(Of Decimal)
    Private m_Default_Tax_ID6 As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The StoreLiveCloud pair is independent of the local Sub_Category_ID and of Mod_DT; this
    ''' class neither fills nor updates either of them.
    ''' </summary>
    Private m_StoreLiveCloud_Sub_Category_ID As System.Nullable(Of Decimal)
    Private m_StoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' This is kept apart from Mod_DT: assigning Mod_DT never changes this value, so each keeps
    ''' whatever the caller last assigned.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of DateTime)

    ''' <summary>
    ''' The class never creates a Guid for this field; it holds only what a caller assigns.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' These three flags start False and are independent. The class enforces no combination, so an
    ''' instance can carry IsInserted and IsDeleted together unless callers prevent it.
    ''' </summary>
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' None of the data setters raises HasChanges, so code that edits a property must also set this
    ''' flag if anything relies on it.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
    Public Property Sub_Category_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Sub_Category_ID = Value
        End Set
    End Property
    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Category_ID = Value
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Name_TX = Value
        End Set
    End Property
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            m_Ref_Item_CD = Value
        End Set
    End Property
    Public Property Ref_Custom_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Ref_Custom_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Ref_Custom_ID = Value
        End Set
    End Property
    Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal Value As String)
            m_Fract_YN = Value
        End Set
    End Property
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal Value As String)
            m_Tax_YN = Value
        End Set
    End Property
    Public Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal Value As String)
            m_Prompt_For_Price_YN = Value
        End Set
    End Property
    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal Value As String)
            m_POS_Discountable_YN = Value
        End Set
    End Property
    Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal Value As String)
            m_Variable_Weight_YN = Value
        End Set
    End Property
    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal Value As String)
            m_Food_Stamps_YN = Value
        End Set
    End Property
    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal Value As String)
            m_Rain_Check_YN = Value
        End Set
    End Property
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_Creat_DT = Value
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            m_Creat_BY = Value
        End Set
    End Property
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_Mod_DT = Value
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            m_Mod_BY = Value
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property
    ''' <summary>
    ''' Each Default_Tax_ID property writes only its own slot. Setting one to Nothing clears that
    ''' slot without shifting the others.
    ''' </summary>
    Public Property Default_Tax_ID1() As System.Nullable(Of Decimal)
        Get
            Return m_Default_Tax_ID1
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Default_Tax_ID1 = Value
        End Set
    End Property
    Public Property Default_Tax_ID2() As System.Nullable(Of Decimal)
        Get
            Return m_Default_Tax_ID2
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Default_Tax_ID2 = Value
        End Set
    End Property
    Public Property Default_Tax_ID3() As System.Nullable(Of Decimal)
        Get
            Return m_Default_Tax_ID3
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Default_Tax_ID3 = Value
        End Set
    End Property
    Public Property Default_Tax_ID4() As System.Nullable(Of Decimal)
        Get
            Return m_Default_Tax_ID4
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Default_Tax_ID4 = Value
        End Set
    End Property
    Public Property Default_Tax_ID5() As System.Nullable(Of Decimal)
        Get
            Return m_Default_Tax_ID5
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Default_Tax_ID5 = Value
        End Set
    End Property
    Public Property Default_Tax_ID6() As System.Nullable(Of Decimal)
        Get
            Return m_Default_Tax_ID6
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Default_Tax_ID6 = Value
        End Set
    End Property
    ''' <summary>
    ''' Assigning Nothing clears the stored ID; the setter does not fall back to Sub_Category_ID.
    ''' </summary>
    Public Property StoreLiveCloud_Sub_Category_ID() As System.Nullable(Of Decimal)
        Get
            Return m_StoreLiveCloud_Sub_Category_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_StoreLiveCloud_Sub_Category_ID = Value
        End Set
    End Property
    Public Property StoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of DateTime)
        Get
            Return m_StoreLiveCloud_LastLocalUpdate_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_StoreLiveCloud_LastLocalUpdate_DT = Value
        End Set
    End Property
    Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_OriginalMod_DT = Value
        End Set
    End Property
End Class
