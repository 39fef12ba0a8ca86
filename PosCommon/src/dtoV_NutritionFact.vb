' Holds one nutrition-fact row for an item, together with fields of the reference definition it
' points to: name, unit, daily number, sort order and several flags. It also carries four members
' used while the object travels between server and client: a GUID and the inserted, changed and
' deleted flags. Every property is a direct get/set over its own private field, with no validation
' and no side effects. No member reads another, so properties can be filled in any order. The
' Serializable attribute marks the type for runtime serialization, and no field is marked
' NonSerialized, so the flags and GUID are copied along with the row data.
Option Strict On
''' <summary>
''' <para><pre>
''' Title:		POS Web
''' Description: 	Data Transfer object of Table/View V_NutritionFacts 
''' </pre></para>
''' </summary>
<Serializable()>
Public Class dtoV_NutritionFact
    ''' <summary>
    ''' Nullable fields start as Nothing rather than zero. Callers should test HasValue before
    ''' reading .Value, which throws InvalidOperationException when the field is empty.
    ''' </summary>
    Private m_Nutrition_Facts_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Ref_Nutrition_Facts_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Value_TX and Percentage_Value_TX are kept as free text, so nothing here parses or
    ''' range-checks them. Like every String field, they start as Nothing, not as an empty string.
    ''' </summary>
    Private m_Value_TX As String
    Private m_Percentage_Value_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Ref_Name_TX As String
    ''' <summary>
    ''' The _YN fields are plain strings and the class accepts any text. Any flag convention is kept
    ''' only by the code that fills or reads them.
    ''' </summary>
    Private m_Value_YN As String
    Private m_Percentage_Value_YN As String
    Private m_Unit_Of_Measure_TX As String
    Private m_Daily_NR As Nullable(Of Decimal)
    Private m_Sort_Order_TX As Nullable(Of Decimal)
    ''' <summary>
    ''' This flag is stored apart from Activ_YN, so the row's own flag and the referenced
    ''' definition's flag can differ; nothing here reconciles them.
    ''' </summary>
    Private m_Ref_Nutrition_Facts_Activ_YN As String
    Private m_Invatron_CD As String
    Private m_Eplum_CD As String
    ''' <summary>
    ''' OriginalMod_DT is separate from Mod_DT, and no setter copies one into the other. A caller
    ''' that needs both must set each one explicitly.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Unique identifier for each DTO transfer between server &amp; client
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Indicated whether is DTO was recently inserted 
    ''' </summary>
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Indicated whether is DTO was modified by the client
    ''' </summary>
    Private m_HasChanges As Boolean
    ''' <summary>
    ''' Indicate whether the DTO was deleted by the client
    ''' </summary>
    Private m_IsDeleted As Boolean

#Region " Constructors & Destructors"
    ''' <summary>
    ''' Standard Class Constructor
    ''' </summary>
    Public Sub New()
    End Sub
#End Region

#Region " DTO Constructors & Destructors "
    ''' <summary>
    ''' Unique identifier for each DTO transfer between server &amp; client
    ''' </summary>
    ''' <value>Returns/sets the GUID Value</value>
    Public Property DtoGUID() As Guid
        Get
            ' Assigning to the property name sets the Get's return value; every getter in this
            ' class uses this VB idiom.
            DtoGUID = m_DtoGUID
        End Get
        Set(value As Guid)
            ' The constructor assigns nothing, so the GUID stays Guid.Empty until a caller sets
            ' it.
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Indicates whether the DTO was recently inserted 
    ''' </summary>
    ''' <value>Returns / sets a boolean value</value>
    Public Property IsInserted() As Boolean
        Get
            IsInserted = m_IsInserted
        End Get
        Set(value As Boolean)
            ' Setting this flag leaves HasChanges and IsDeleted untouched. The four bookkeeping
            ' members are independent, and the flags all default to False.
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Indicates whether is DTO was modified by the client
    ''' </summary>
    ''' <value>Returns / sets the boolean value</value>
    Public Property HasChanges() As Boolean
        Get
            HasChanges = m_HasChanges
        End Get
        Set(value As Boolean)
            ' No data-property setter raises this flag. Code that edits fields must set HasChanges
            ' itself if it relies on it.
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Indicates whether the DTO has been marked for deletion from the database
    ''' </summary>
    ''' <value>Returns / sets the Boolean value</value>
    Public Property IsDeleted() As Boolean
        Get
            IsDeleted = m_IsDeleted
        End Get
        Set(value As Boolean)
            ' Marking the object deleted clears no field values; the row data stays in place and
            ' is serialized alongside the flag.
            m_IsDeleted = value
        End Set
    End Property

#End Region

#Region " Object Property Region"
    ''' <summary>
    ''' Each data property below stores exactly what it is given, Nothing included, with no checks
    ''' and no side effects.
    ''' </summary>
    Public Property Nutrition_Facts_ID() As Nullable(Of Decimal)
        Get
            Nutrition_Facts_ID = m_Nutrition_Facts_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Nutrition_Facts_ID = value
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Item_ID = m_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Public Property Ref_Nutrition_Facts_ID() As Nullable(Of Decimal)
        Get
            Ref_Nutrition_Facts_ID = m_Ref_Nutrition_Facts_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Ref_Nutrition_Facts_ID = value
        End Set
    End Property

    Public Property Value_TX() As String
        Get
            Value_TX = m_Value_TX
        End Get
        Set(value As String)
            m_Value_TX = value
        End Set
    End Property

    Public Property Percentage_Value_TX() As String
        Get
            Percentage_Value_TX = m_Percentage_Value_TX
        End Get
        Set(value As String)
            m_Percentage_Value_TX = value
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Creat_DT = m_Creat_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Creat_BY = m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Mod_DT = m_Mod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Mod_BY = m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Activ_YN = m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Ref_Name_TX() As String
        Get
            Ref_Name_TX = m_Ref_Name_TX
        End Get
        Set(value As String)
            m_Ref_Name_TX = value
        End Set
    End Property

    Public Property Value_YN() As String
        Get
            Value_YN = m_Value_YN
        End Get
        Set(value As String)
            m_Value_YN = value
        End Set
    End Property

    Public Property Percentage_Value_YN() As String
        Get
            Percentage_Value_YN = m_Percentage_Value_YN
        End Get
        Set(value As String)
            m_Percentage_Value_YN = value
        End Set
    End Property

    Public Property Unit_Of_Measure_TX() As String
        Get
            Unit_Of_Measure_TX = m_Unit_Of_Measure_TX
        End Get
        Set(value As String)
            m_Unit_Of_Measure_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Because Daily_NR is a nullable Decimal, an unset value stays Nothing and can be told apart
    ''' from an explicit 0.
    ''' </summary>
    Public Property Daily_NR() As Nullable(Of Decimal)
        Get
            Daily_NR = m_Daily_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Daily_NR = value
        End Set
    End Property

    ''' <summary>
    ''' This property is typed as a nullable Decimal, so ordering by it compares numbers: 2 sorts
    ''' before 10, whereas text comparison would put "10" first.
    ''' </summary>
    Public Property Sort_Order_TX() As Nullable(Of Decimal)
        Get
            Sort_Order_TX = m_Sort_Order_TX
        End Get
        Set(value As Nullable(Of Decimal))
            m_Sort_Order_TX = value
        End Set
    End Property

    Public Property Ref_Nutrition_Facts_Activ_YN() As String
        Get
            Ref_Nutrition_Facts_Activ_YN = m_Ref_Nutrition_Facts_Activ_YN
        End Get
        Set(value As String)
            m_Ref_Nutrition_Facts_Activ_YN = value
        End Set
    End Property

    Public Property Invatron_CD() As String
        Get
            Invatron_CD = m_Invatron_CD
        End Get
        Set(value As String)
            m_Invatron_CD = value
        End Set
    End Property

    Public Property Eplum_CD() As String
        Get
            Eplum_CD = m_Eplum_CD
        End Get
        Set(value As String)
            m_Eplum_CD = value
        End Set
    End Property

    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            OriginalMod_DT = m_OriginalMod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

#End Region

End Class
