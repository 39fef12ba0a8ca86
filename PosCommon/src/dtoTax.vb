''' <summary>
''' DTO class for Tablet.Tax table
''' </summary>
<Serializable()>
Public Class dtoTax

    ''' <summary>
    ''' This is a Private field reached only through the property. Under Serializable it is written
    ''' by field name, and Tax_ID with HasValue False is a separate state from Tax_ID 0.
    ''' </summary>
    Dim m_Tax_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.Tax.Tax_ID
    ''' </summary>
    Public Property Tax_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Tax_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Tax_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Tax_CD is a String and Tax_ID a Decimal?. Neither is derived from or checked against the
    ''' other.
    ''' </summary>
    Dim m_Tax_CD As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Tax.Tax_CD
    ''' </summary>
    Public Property Tax_CD() As String
        Get
            Return m_Tax_CD
        End Get
        Set(ByVal value As String)
            m_Tax_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Name_TX is held as plain text with no length or uniqueness check.
    ''' </summary>
    Dim m_Name_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Tax.Name_TX
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Tax_Rate_NR is stored exactly as given, and the class does not fix its scale. Both 8.25 and
    ''' 0.0825 are accepted, so consumers must agree on the meaning. A tax figure computed by a
    ''' caller from a Nothing rate through lifted arithmetic is itself Nothing.
    ''' </summary>
    Dim m_Tax_Rate_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.Tax.Tax_Rate_NR
    ''' </summary>
    Public Property Tax_Rate_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Tax_Rate_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Tax_Rate_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Creat_DT keeps the assigned DateTime and its Kind unchanged.
    ''' </summary>
    Dim m_Creat_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.Tax.Creat_DT
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Dim m_Creat_BY As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Tax.Creat_BY
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Mod_DT and OriginalMod_DT are set independently. Neither setter writes the other.
    ''' </summary>
    Dim m_Mod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.Tax.Mod_DT
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Dim m_Mod_BY As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Tax.Mod_BY
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Activ_YN accepts any string, and the class does not filter on it.
    ''' </summary>
    Dim m_Activ_YN As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Tax.Activ_YN
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Accounting_Item_ID is stored with no lookup.
    ''' </summary>
    Dim m_Accounting_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.Tax.Accounting_Item_ID
    ''' </summary>
    Public Property Accounting_Item_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Accounting_Item_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Accounting_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Min_Taxable_NR is never applied here. The class does not compare any amount against it or
    ''' skip tax when an amount falls below it.
    ''' </summary>
    Dim m_Min_Taxable_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.Tax.Min_Taxable_NR
    ''' </summary>
    Public Property Min_Taxable_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Min_Taxable_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Min_Taxable_NR = value
        End Set
    End Property

    Dim m_OriginalMod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.Tax.OriginalMod_DT
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property


    ''' <summary>
    ''' DtoGUID has no table column and is never generated by the class. A caller must assign it.
    ''' </summary>
    Dim m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted start False, and no data setter touches them. Changing
    ''' Tax_Rate_NR, for example, leaves HasChanges False unless set explicitly.
    ''' </summary>
    Dim m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Dim m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' IsDeleted is independent of the other two flags, so all three may be True together.
    ''' </summary>
    Dim m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

End Class
