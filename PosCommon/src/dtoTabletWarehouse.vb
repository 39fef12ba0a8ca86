''' <summary>
''' DTO class for Tablet.Warehouse table
''' </summary>
<Serializable()>
Public Class dtoTabletWarehouse

    ''' <summary>
    ''' This is a Private field behind the property. With Serializable it is written by field name,
    ''' and an unassigned Warehouse_ID has HasValue False rather than 0.
    ''' </summary>
    Dim m_Warehouse_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Warehouse_ID
    ''' </summary>
    Public Property Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Warehouse_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Warehouse_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Warehouse_Name_TX is separate from Warehouse_Mailing_Name_TX. Setting one leaves the other
    ''' untouched.
    ''' </summary>
    Dim m_Warehouse_Name_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Warehouse_Name_TX
    ''' </summary>
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            m_Warehouse_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Warehouse_Address_ID and the address text fields from Address_TX to Country_TX are stored
    ''' side by side. No lookup keeps them in agreement.
    ''' </summary>
    Dim m_Warehouse_Address_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Warehouse_Address_ID
    ''' </summary>
    Public Property Warehouse_Address_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Warehouse_Address_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Warehouse_Address_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Warehouse_Phone_ID and Phone_TX are independent. Assigning the id does not fill the text,
    ''' and the reverse also holds.
    ''' </summary>
    Dim m_Warehouse_Phone_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Warehouse_Phone_ID
    ''' </summary>
    Public Property Warehouse_Phone_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Warehouse_Phone_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Warehouse_Phone_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Warehouse_Fax_ID and Fax are likewise independent, and Fax is kept as a String exactly as
    ''' given.
    ''' </summary>
    Dim m_Warehouse_Fax_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Warehouse_Fax_ID
    ''' </summary>
    Public Property Warehouse_Fax_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Warehouse_Fax_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Warehouse_Fax_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Directions_TX and Notes_TX are free text with no length check.
    ''' </summary>
    Dim m_Directions_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Directions_TX
    ''' </summary>
    Public Property Directions_TX() As String
        Get
            Return m_Directions_TX
        End Get
        Set(ByVal value As String)
            m_Directions_TX = value
        End Set
    End Property

    Dim m_Notes_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Notes_TX
    ''' </summary>
    Public Property Notes_TX() As String
        Get
            Return m_Notes_TX
        End Get
        Set(ByVal value As String)
            m_Notes_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Creat_DT is stored as assigned, including its DateTime Kind, with no conversion.
    ''' </summary>
    Dim m_Creat_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Creat_DT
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
    ''' Corresponding DB column Tablet.Warehouse.Creat_BY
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
    ''' Mod_DT changes only through its own setter. OriginalMod_DT is not updated with it.
    ''' </summary>
    Dim m_Mod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Mod_DT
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
    ''' Corresponding DB column Tablet.Warehouse.Mod_BY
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
    ''' Activ_YN accepts any string. The class does not act on its value.
    ''' </summary>
    Dim m_Activ_YN As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Activ_YN
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Dim m_Address_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Address_TX
    ''' </summary>
    Public Property Address_TX() As String
        Get
            Return m_Address_TX
        End Get
        Set(ByVal value As String)
            m_Address_TX = value
        End Set
    End Property

    Dim m_City_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.City_TX
    ''' </summary>
    Public Property City_TX() As String
        Get
            Return m_City_TX
        End Get
        Set(ByVal value As String)
            m_City_TX = value
        End Set
    End Property

    Dim m_State_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.State_TX
    ''' </summary>
    Public Property State_TX() As String
        Get
            Return m_State_TX
        End Get
        Set(ByVal value As String)
            m_State_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Zip_TX is a String, so values with leading zeros or letters are preserved as given.
    ''' </summary>
    Dim m_Zip_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Zip_TX
    ''' </summary>
    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get
        Set(ByVal value As String)
            m_Zip_TX = value
        End Set
    End Property

    Dim m_Country_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Country_TX
    ''' </summary>
    Public Property Country_TX() As String
        Get
            Return m_Country_TX
        End Get
        Set(ByVal value As String)
            m_Country_TX = value
        End Set
    End Property

    Dim m_Phone_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Phone_TX
    ''' </summary>
    Public Property Phone_TX() As String
        Get
            Return m_Phone_TX
        End Get
        Set(ByVal value As String)
            m_Phone_TX = value
        End Set
    End Property

    Dim m_Fax As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Fax
    ''' </summary>
    Public Property Fax() As String
        Get
            Return m_Fax
        End Get
        Set(ByVal value As String)
            m_Fax = value
        End Set
    End Property

    ''' <summary>
    ''' Default_Warehouse_Location_ID is stored without any check that the location belongs to this
    ''' Warehouse_ID.
    ''' </summary>
    Dim m_Default_Warehouse_Location_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Default_Warehouse_Location_ID
    ''' </summary>
    Public Property Default_Warehouse_Location_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Default_Warehouse_Location_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Default_Warehouse_Location_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Accounting_Dept_ID and Account_Set_ID are separate Decimal? fields. Neither is derived from
    ''' the other.
    ''' </summary>
    Dim m_Accounting_Dept_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Accounting_Dept_ID
    ''' </summary>
    Public Property Accounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Accounting_Dept_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Accounting_Dept_ID = value
        End Set
    End Property

    Dim m_Account_Set_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Account_Set_ID
    ''' </summary>
    Public Property Account_Set_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Account_Set_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Account_Set_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Warehouse_Mailing_Name_TX is not defaulted from Warehouse_Name_TX. It stays Nothing unless
    ''' assigned.
    ''' </summary>
    Dim m_Warehouse_Mailing_Name_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.Warehouse_Mailing_Name_TX
    ''' </summary>
    Public Property Warehouse_Mailing_Name_TX() As String
        Get
            Return m_Warehouse_Mailing_Name_TX
        End Get
        Set(ByVal value As String)
            m_Warehouse_Mailing_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' OriginalMod_DT is set only through this property, never from Mod_DT.
    ''' </summary>
    Dim m_OriginalMod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.Warehouse.OriginalMod_DT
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
    ''' DtoGUID has no table column and is never generated by the class. Callers must assign it.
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
    ''' The three state flags start False, and no data setter changes them. Editing City_TX, for
    ''' example, leaves HasChanges False until the caller sets it.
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
    ''' IsDeleted is independent, so setting it does not reset IsInserted or HasChanges.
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
