''' <summary>
''' BaseDTO
''' </summary>
''' <remarks>
''' Used for object transfer between applications
''' </remarks>
<Serializable> _
Public Class dtoHQSubCategory


#Region "Class Members"
  ''' <summary>
  ''' Starts as Nothing, so HasValue is False until assigned. Reading .Value first throws
  ''' InvalidOperationException.
  ''' </summary>
  Private m_Sub_Category_ID As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' The parent link is nullable. An instance can exist with no category assigned, and no check
  ''' confirms the category exists.
  ''' </summary>
  Private m_Category_ID As System.Nullable(Of Decimal) = Nothing
  Private m_Name_TX As String = Nothing
  ''' <summary>
  ''' A text code and a numeric reference, held independently. Neither is filled in from the other.
  ''' </summary>
  Private m_Ref_Item_CD As String = Nothing
  Private m_Ref_Custom_ID As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' The eight _YN behaviour flags are free strings. Each setter accepts any text, including
  ''' Nothing, and no flag depends on another.
  ''' </summary>
  Private m_Fract_YN As String = Nothing
  ''' <summary>
  ''' Independent of the six Default_Tax_ID fields. Setting it does not clear or fill any of them,
  ''' and they can hold values while this flag is Nothing.
  ''' </summary>
  Private m_Tax_YN As String = Nothing
  Private m_Prompt_For_Price_YN As String = Nothing
  Private m_POS_Discountable_YN As String = Nothing
  Private m_Variable_Weight_YN As String = Nothing
  Private m_Food_Stamps_YN As String = Nothing
  Private m_Rain_Check_YN As String = Nothing
  ''' <summary>
  ''' The creation and modification stamps are stored only. This class does not set them, so they
  ''' stay Nothing unless assigned.
  ''' </summary>
  Private m_Creat_DT As System.Nullable(Of System.DateTime) = Nothing
  Private m_Creat_BY As String = Nothing
  Private m_Mod_DT As System.Nullable(Of System.DateTime) = Nothing
  Private m_Mod_BY As String = Nothing
  ''' <summary>
  ''' Accepts any string, including Nothing. Values are not restricted to Y or N.
  ''' </summary>
  Private m_Activ_YN As String = Nothing
  ''' <summary>
  ''' Six separate tax slots. Each may be Nothing independently, gaps are allowed (slot 1 empty with
  ''' slot 3 set), and nothing stops the same ID from appearing in more than one slot.
  ''' </summary>
  Private m_Default_Tax_ID1 As System.Nullable(Of Decimal) = Nothing
  Private m_Default_Tax_ID2 As System.Nullable(Of Decimal) = Nothing
  Private m_Default_Tax_ID3 As System.Nullable(Of Decimal) = Nothing
  Private m_Default_Tax_ID4 As System.Nullable(Of Decimal) = Nothing
  Private m_Default_Tax_ID5 As System.Nullable(Of Decimal) = Nothing
  Private m_Default_Tax_ID6 As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' A second identifier kept beside m_Sub_Category_ID. The two are independent, so either can be
  ''' Nothing while the other holds a value.
  ''' </summary>
  Private m_StoreLiveCloud_Sub_Category_ID As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' Stored separately from m_Mod_DT and m_OriginalMod_DT. Setting one of these timestamps never
  ''' changes the others.
  ''' </summary>
  Private m_StoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of System.DateTime) = Nothing
  ''' <summary>
  ''' Kept apart from m_Mod_DT, so an earlier timestamp can be kept here while Mod_DT is reassigned.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of System.DateTime) = Nothing
#End Region


#Region "Public Properties"
    ''' <summary>
    ''' Each property in this class passes the value straight through to its field, with no
    ''' validation and no side effect. Setting any of them leaves HasChanges untouched.
    ''' </summary>
    Public Property Sub_Category_ID() As System.Nullable(Of Decimal) 
        Get
            Return m_Sub_Category_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Sub_Category_ID = value
        End Set
    End Property
    Public Property Category_ID() As System.Nullable(Of Decimal) 
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Category_ID = value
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
    Public Property Ref_Item_CD() As String 
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Item_CD = value
        End Set
    End Property
    Public Property Ref_Custom_ID() As System.Nullable(Of Decimal) 
        Get
            Return m_Ref_Custom_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Ref_Custom_ID = value
        End Set
    End Property
    Public Property Fract_YN() As String 
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal value As String)
            m_Fract_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Because the type is String, Nothing and "" are distinct stored states. The property returns
    ''' exactly what was last assigned.
    ''' </summary>
    Public Property Tax_YN() As String 
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal value As String)
            m_Tax_YN = value
        End Set
    End Property
    Public Property Prompt_For_Price_YN() As String 
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal value As String)
            m_Prompt_For_Price_YN = value
        End Set
    End Property
    Public Property POS_Discountable_YN() As String 
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal value As String)
            m_POS_Discountable_YN = value
        End Set
    End Property
    Public Property Variable_Weight_YN() As String 
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal value As String)
            m_Variable_Weight_YN = value
        End Set
    End Property
    Public Property Food_Stamps_YN() As String 
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal value As String)
            m_Food_Stamps_YN = value
        End Set
    End Property
    Public Property Rain_Check_YN() As String 
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal value As String)
            m_Rain_Check_YN = value
        End Set
    End Property
    Public Property Creat_DT() As System.Nullable(Of System.DateTime) 
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
            m_Creat_DT = value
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
    Public Property Mod_DT() As System.Nullable(Of System.DateTime) 
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
            m_Mod_DT = value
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
    Public Property Activ_YN() As String 
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Assigning a tax ID here does not shift or compact the other slots. Each of the six
    ''' properties reads and writes only its own field.
    ''' </summary>
    Public Property Default_Tax_ID1() As System.Nullable(Of Decimal) 
        Get
            Return m_Default_Tax_ID1
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Default_Tax_ID1 = value
        End Set
    End Property
    Public Property Default_Tax_ID2() As System.Nullable(Of Decimal) 
        Get
            Return m_Default_Tax_ID2
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Default_Tax_ID2 = value
        End Set
    End Property
    Public Property Default_Tax_ID3() As System.Nullable(Of Decimal) 
        Get
            Return m_Default_Tax_ID3
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Default_Tax_ID3 = value
        End Set
    End Property
    Public Property Default_Tax_ID4() As System.Nullable(Of Decimal) 
        Get
            Return m_Default_Tax_ID4
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Default_Tax_ID4 = value
        End Set
    End Property
    Public Property Default_Tax_ID5() As System.Nullable(Of Decimal) 
        Get
            Return m_Default_Tax_ID5
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Default_Tax_ID5 = value
        End Set
    End Property
    Public Property Default_Tax_ID6() As System.Nullable(Of Decimal) 
        Get
            Return m_Default_Tax_ID6
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Default_Tax_ID6 = value
        End Set
    End Property
    Public Property StoreLiveCloud_Sub_Category_ID() As System.Nullable(Of Decimal) 
        Get
            Return m_StoreLiveCloud_Sub_Category_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_StoreLiveCloud_Sub_Category_ID = value
        End Set
    End Property
    Public Property StoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of System.DateTime) 
        Get
            Return m_StoreLiveCloud_LastLocalUpdate_DT
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
            m_StoreLiveCloud_LastLocalUpdate_DT = value
        End Set
    End Property
    Public Property OriginalMod_DT() As System.Nullable(Of System.DateTime) 
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property
#End Region
#Region "Class Data Transfer Object Information"
  ''' <summary>
  ''' Uninitialised, so it holds Guid.Empty until a caller assigns one. No value is generated on
  ''' construction.
  ''' </summary>
  Private m_DtoGUID As System.Guid
  ''' <summary>
  ''' The flags start False. As private fields of a Serializable class, they travel with the
  ''' sub-category data through runtime serialization.
  ''' </summary>
  Private m_IsInserted As Boolean = False
  ''' <summary>
  ''' Not raised by any data setter above. Code that edits the object must set it explicitly.
  ''' </summary>
  Private m_HasChanges As Boolean = False
  ''' <summary>
  ''' Independent of IsInserted and HasChanges. Any combination of the three flags can be stored.
  ''' </summary>
  Private m_IsDeleted As Boolean = False
  ''' <summary>
  ''' Class property for Data Transfer Object reference.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property DtoGUID() As System.Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal Value As System.Guid)
      m_DtoGUID = Value
    End Set
  End Property
  ''' <summary>
  ''' Class property that inticates whether this data object has been inserted into the database.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property IsInserted() As Boolean
    Get
      Return m_IsInserted
    End Get
    Set(ByVal Value As Boolean)
      m_IsInserted = Value
    End Set
  End Property
  ''' <summary>
  ''' Class property that inticates whether this data object has changed.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property HasChanges() As Boolean
    Get
      Return m_HasChanges
    End Get
    Set(ByVal Value As Boolean)
      m_HasChanges = Value
    End Set
  End Property
  ''' <summary>
  ''' Class property that inticates whether this data object is marked for deletion in the database.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property IsDeleted() As Boolean
    Get
      Return m_IsDeleted
    End Get
    Set(ByVal Value As Boolean)
      m_IsDeleted = Value
    End Set
  End Property
#End Region
End Class
