' Holds one row of the V_ItemLite view as a serializable object. Each private field backs a public
' property of the same name that reads and writes it without validation, conversion or side
' effects. Numeric and date columns use nullable types, so a database NULL stays apart from zero
' or a default date. Four tracking properties sit beside the data. No code in the class reads or
' sets them, so the code that loads, edits or saves the object must keep them in step with the
' data. Option Strict Off permits implicit narrowing conversions and late binding in this file.
Option Strict Off


''' <summary>
''' The auto-updatable Data Transfer Object for records which map to the V_ItemLite view in the TSQL database.
''' The basic table or view definitions are defined in the database schema file
''' "$\database\BaseDatabaseSchema.sql"
''' </summary>
<System.Serializable()> _
Public Class dtoV_ItemLite

#Region " Data Structure "


    ''' <summary>
    ''' Nullable, so an unset value stays Nothing instead of becoming 0. Callers must test HasValue
    ''' before reading .Value, or an InvalidOperationException is thrown.
    ''' </summary>
    Private m_Item_ID As Decimal?
    ''' <summary>
    ''' String fields start as Nothing until a value is assigned, so callers reading them must allow
    ''' for Nothing.
    ''' </summary>
    Private m_Name_TX As String
    Private m_Ref_Unit_CD As Decimal?
    Private m_Unit_Name_TX As String
    ''' <summary>
    ''' The _YN fields are kept as free text rather than Boolean. The class accepts any string and
    ''' leaves its meaning to callers.
    ''' </summary>
    Private m_Tax_YN As String
    Private m_Activ_YN As String
    Private m_Creat_BY As String
    ''' <summary>
    ''' DateTime? holds Nothing for a missing date rather than DateTime.MinValue.
    ''' </summary>
    Private m_Creat_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Category_ID As Decimal?
    Private m_Mfg_ID As Decimal?
    Private m_Size_TX As String
    Private m_Primary_UPC_TX As String
    Private m_EBMS_GUID As String
    Private m_EBMS_Item_ID As String
    Private m_PLU_TX As String
    Private m_No_Name_Overwrite_YN As String
    ''' <summary>
    ''' Price and inventory use Decimal?, which keeps decimal fractions exact. As a result, 0.1 +
    ''' 0.2 compares equal to 0.3 here, which would not hold with Double.
    ''' </summary>
    Private m_Price_NR As Decimal?
    Private m_Store_ID As Decimal?
    Private m_Inventory_NR As Decimal?
    Private m_UserID As Decimal?
    Private m_Warehouse_ID As Decimal?
    Private m_Location_ID As Decimal?
    Private m_Ref_Adjust_CD As String
    ''' <summary>
    ''' The three numbered UPC fields, Primary_UPC_TX and Unit_UPC_TX are separate strings. Nothing
    ''' in the class keeps them distinct or in sync.
    ''' </summary>
    Private m_UPC1_TX As String
    Private m_UPC2_TX As String
    Private m_UPC3_TX As String
    Private m_Unit_UPC_TX As String

#End Region

#Region " Tracking "

    ''' <summary>
    ''' Tracking state is separate from the view columns. Because the class is Serializable, these
    ''' flags and the GUID are serialized along with the data fields.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Defaults to False and is never set by the data property setters. For example, assigning
    ''' Price_NR leaves HasChanges False until a caller sets it explicitly.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' The GUID is only stored here. The class neither generates nor checks it, so any uniqueness
    ''' depends on whoever assigns it.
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
    ''' IsInserted, HasChanges and IsDeleted are independent Booleans. The class does not stop them
    ''' being True together, so callers decide which one governs.
    ''' </summary>
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Item_ID is a plain nullable value. Nothing here requires it to be set before the object is
    ''' used.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Item_ID = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property Ref_Unit_CD() As Decimal?
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(ByVal value As Decimal?)
            m_Ref_Unit_CD = value
        End Set
    End Property

    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            m_Unit_Name_TX = value
        End Set
    End Property

    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal value As String)
            m_Tax_YN = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Creat_DT passes the DateTime? through unchanged, including its Kind, with no conversion to
    ''' local or UTC time.
    ''' </summary>
    Public Property Creat_DT() As DateTime?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Creat_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Category_ID() As Decimal?
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Category_ID = value
        End Set
    End Property

    Public Property Mfg_ID() As Decimal?
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Mfg_ID = value
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            m_Size_TX = value
        End Set
    End Property

    Public Property Primary_UPC_TX() As String
        Get
            Return m_Primary_UPC_TX
        End Get
        Set(ByVal value As String)
            m_Primary_UPC_TX = value
        End Set
    End Property

    Public Property EBMS_GUID() As String
        Get
            Return m_EBMS_GUID
        End Get
        Set(ByVal value As String)
            m_EBMS_GUID = value
        End Set
    End Property

    Public Property EBMS_Item_ID() As String
        Get
            Return m_EBMS_Item_ID
        End Get
        Set(ByVal value As String)
            m_EBMS_Item_ID = value
        End Set
    End Property

    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal value As String)
            m_PLU_TX = value
        End Set
    End Property

    Public Property No_Name_Overwrite_YN() As String
        Get
            Return m_No_Name_Overwrite_YN
        End Get
        Set(ByVal value As String)
            m_No_Name_Overwrite_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Price_NR accepts any Decimal value, including negatives and Nothing. Any range rule must be
    ''' applied outside this class.
    ''' </summary>
    Public Property Price_NR() As Decimal?
        Get
            Return m_Price_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Price_NR = value
        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Store_ID = value
        End Set
    End Property

    Public Property Inventory_NR() As Decimal?
        Get
            Return m_Inventory_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Inventory_NR = value
        End Set
    End Property

    Public Property UserID() As Decimal?
        Get
            Return m_UserID
        End Get
        Set(ByVal value As Decimal?)
            m_UserID = value
        End Set
    End Property

    Public Property Warehouse_ID() As Decimal?
        Get
            Return m_Warehouse_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Warehouse_ID = value
        End Set
    End Property

    Public Property Location_ID() As Decimal?
        Get
            Return m_Location_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Location_ID = value
        End Set
    End Property

    Public Property Ref_Adjust_CD() As String
        Get
            Return m_Ref_Adjust_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Adjust_CD = value
        End Set
    End Property

    Public Property UPC1_TX() As String
        Get
            Return m_UPC1_TX
        End Get
        Set(ByVal value As String)
            m_UPC1_TX = value
        End Set
    End Property

    Public Property UPC2_TX() As String
        Get
            Return m_UPC2_TX
        End Get
        Set(ByVal value As String)
            m_UPC2_TX = value
        End Set
    End Property

    Public Property UPC3_TX() As String
        Get
            Return m_UPC3_TX
        End Get
        Set(ByVal value As String)
            m_UPC3_TX = value
        End Set
    End Property

    Public Property Unit_UPC_TX() As String
        Get
            Return m_Unit_UPC_TX
        End Get
        Set(ByVal value As String)
            m_Unit_UPC_TX = value
        End Set
    End Property

#End Region

End Class
