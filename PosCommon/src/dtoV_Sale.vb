''' <summary>
''' Holds one record made of detail, payment and tax object arrays plus header numbers, dates and
''' text, each behind a plain get/set property with no logic. Totals, counts and ids are whatever
''' the caller assigns; nothing is calculated or checked, so no call order is needed. With no
''' constructor, a new instance has Guid.Empty, False flags and Nothing elsewhere, including Nothing
''' rather than empty arrays. The Serializable attribute lets binary serializers copy the private
''' fields, which also requires the three array element types to be serializable.
''' </summary>
<Serializable()> Public Class dtoV_Sale
    ''' <summary>
    ''' Returns the stored array reference, not a copy, so an element changed by one caller changes
    ''' for every holder; Total_NR, ItemTotal and ItemNum are not recomputed from it.
    ''' </summary>
    Private m_SaleDtls As dtoSaleDtl()
    Public Property SaleDtls() As dtoSaleDtl()
        Get
            Return m_SaleDtls
        End Get
        Set(ByVal value As dtoSaleDtl())
            m_SaleDtls = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing until assigned, so code iterating it needs a null check; an unset array is not an
    ''' empty one.
    ''' </summary>
    Private m_Pymts As dtoPymt()
    Public Property Pymts() As dtoPymt()
        Get
            Return m_Pymts
        End Get
        Set(ByVal value As dtoPymt())
            m_Pymts = value
        End Set
    End Property
    ''' <summary>
    ''' The backing field is m_Tax while the property is Taxes; binary serialization records the
    ''' field name, so renaming m_Tax changes the serialized form while renaming Taxes changes the
    ''' public surface.
    ''' </summary>
    Private m_Tax As dtoV_Tax()
    Public Property Taxes() As dtoV_Tax()
        Get
            Return m_Tax
        End Get
        Set(ByVal value As dtoV_Tax())
            m_Tax = value
        End Set
    End Property
    ''' <summary>
    ''' Stays Guid.Empty until set and has no connection to Trans_UID.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted start False and are independent; Void_YN and Activ_YN
    ''' do not affect IsDeleted.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    ''' <summary>
    ''' Nullable so an instance can carry no id; GetValueOrDefault on an unset value gives 0, the
    ''' same as a stored 0.
    ''' </summary>
    Private m_Sale_ID As Decimal?
    Public Property Sale_ID() As Decimal?
        Get
            Return m_Sale_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Sale_ID = value
        End Set
    End Property
    Private m_Store_ID As Decimal?
    Public Property Store_ID() As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Store_ID = value
        End Set
    End Property
    Private m_Reg_Num_NR As Decimal?
    Public Property Reg_Num_NR() As Decimal?
        Get
            Return m_Reg_Num_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Reg_Num_NR = value
        End Set
    End Property
    Private m_User_ID As Decimal?
    Public Property User_ID() As Decimal?
        Get
            Return m_User_ID
        End Get
        Set(ByVal value As Decimal?)
            m_User_ID = value
        End Set
    End Property
    Private m_Invoice_ID As Decimal?
    Public Property Invoice_ID() As Decimal?
        Get
            Return m_Invoice_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Invoice_ID = value
        End Set
    End Property
    Private m_POS_Sale_NR As Decimal?
    Public Property POS_Sale_NR() As Decimal?
        Get
            Return m_POS_Sale_NR
        End Get
        Set(ByVal value As Decimal?)
            m_POS_Sale_NR = value
        End Set
    End Property
    ''' <summary>
    ''' Trans_DT, Sale_DT and Trans_Complete_DT are independent nullable dates with no ordering
    ''' enforced, so a completion date earlier than Sale_DT is stored as given.
    ''' </summary>
    Private m_Trans_DT As Date?
    Public Property Trans_DT() As Date?
        Get
            Return m_Trans_DT
        End Get
        Set(ByVal value As Date?)
            m_Trans_DT = value
        End Set
    End Property
    Private m_Sale_DT As Date?
    Public Property Sale_DT() As Date?
        Get
            Return m_Sale_DT
        End Get
        Set(ByVal value As Date?)
            m_Sale_DT = value
        End Set
    End Property
    ''' <summary>
    ''' Any text is accepted, and setting it changes no other field, Total_NR included.
    ''' </summary>
    Private m_Void_YN As String
    Public Property Void_YN() As String
        Get
            Return m_Void_YN
        End Get
        Set(ByVal value As String)
            m_Void_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Total_NR, ItemTotal and SaleTotal are separate values with no relation enforced; SaleDtls
    ''' could add up to 30.00 while Total_NR holds 25.00 and SaleTotal is Nothing.
    ''' </summary>
    Private m_Total_NR As Decimal?
    Public Property Total_NR() As Decimal?
        Get
            Return m_Total_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Total_NR = value
        End Set
    End Property
    Private m_Trans_Complete_DT As Date?
    Public Property Trans_Complete_DT() As Date?
        Get
            Return m_Trans_Complete_DT
        End Get
        Set(ByVal value As Date?)
            m_Trans_Complete_DT = value
        End Set
    End Property
    Private m_Trans_UID As String
    Public Property Trans_UID() As String
        Get
            Return m_Trans_UID
        End Get
        Set(ByVal value As String)
            m_Trans_UID = value
        End Set
    End Property
    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property
    Private m_Creat_DT As Date?
    Public Property Creat_DT() As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Date?)
            m_Creat_DT = value
        End Set
    End Property
    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property
    Private m_Mod_DT As Date?
    Public Property Mod_DT() As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Date?)
            m_Mod_DT = value
        End Set
    End Property
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property
    Private m_Cust_Info_TX As String
    Public Property Cust_Info_TX() As String
        Get
            Return m_Cust_Info_TX
        End Get
        Set(ByVal value As String)
            m_Cust_Info_TX = value
        End Set
    End Property
    Private m_ItemNum As Decimal?
    Public Property ItemNum() As Decimal?
        Get
            Return m_ItemNum
        End Get
        Set(ByVal value As Decimal?)
            m_ItemNum = value
        End Set
    End Property
    Private m_ItemTotal As Decimal?
    Public Property ItemTotal() As Decimal?
        Get
            Return m_ItemTotal
        End Get
        Set(ByVal value As Decimal?)
            m_ItemTotal = value
        End Set
    End Property
    Private m_SaleTotal As Decimal?
    Public Property SaleTotal() As Decimal?
        Get
            Return m_SaleTotal
        End Get
        Set(ByVal value As Decimal?)
            m_SaleTotal = value
        End Set
    End Property
    ''' <summary>
    ''' Kept apart from User_ID; both are nullable numbers and neither is copied into the other.
    ''' </summary>
    Private m_Users_UserID As Decimal?
    Public Property Users_UserID() As Decimal?
        Get
            Return m_Users_UserID
        End Get
        Set(ByVal value As Decimal?)
            m_Users_UserID = value
        End Set
    End Property
    Private m_Cust_ID As Decimal?
    Public Property Cust_ID() As Decimal?
        Get
            Return m_Cust_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Cust_ID = value
        End Set
    End Property
    ''' <summary>
    ''' Held as a String, so leading zeros and spacing come back exactly as assigned.
    ''' </summary>
    Private m_Card_No_TX As String
    Public Property Card_No_TX() As String
        Get
            Return m_Card_No_TX
        End Get
        Set(ByVal value As String)
            m_Card_No_TX = value
        End Set
    End Property
    Private m_FullName As String
    Public Property FullName() As String
        Get
            Return m_FullName
        End Get
        Set(ByVal value As String)
            m_FullName = value
        End Set
    End Property
    Private m_Sale_Sts_CD As String
    Public Property Sale_Sts_CD() As String
        Get
            Return m_Sale_Sts_CD
        End Get
        Set(ByVal value As String)
            m_Sale_Sts_CD = value
        End Set
    End Property
    ''' <summary>
    ''' Typed Decimal? like the id fields, so it holds a number or Nothing, whereas Store_Number_TX
    ''' beside it is text.
    ''' </summary>
    Private m_StoreName As Decimal?
    Public Property StoreName() As Decimal?
        Get
            Return m_StoreName
        End Get
        Set(ByVal value As Decimal?)
            m_StoreName = value
        End Set
    End Property
    Private m_Store_Number_TX As String
    Public Property Store_Number_TX() As String
        Get
            Return m_Store_Number_TX
        End Get
        Set(ByVal value As String)
            m_Store_Number_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Not kept in step with Mod_DT; once Mod_DT is reassigned the two differ until this is set
    ''' too.
    ''' </summary>
    Private m_OriginalMod_DT As Date?
    Public Property OriginalMod_DT() As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
