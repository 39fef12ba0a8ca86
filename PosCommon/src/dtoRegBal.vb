<Serializable()> _
Public Class dtoRegBal
    ''' <summary>
    ''' Serializable means the binary formatter writes these private fields by name. Renaming,
    ''' retyping or removing one changes the serialized form, so client and service must use the
    ''' same shape. The four child arrays start as Nothing and stay Nothing until a caller
    ''' assigns them, so readers must check before iterating.
    ''' </summary>
    Private m_BillBreakDowns As dtoRegBalBillBreakDown()
    Private m_RegBalCardPymts As dtoRegBalCardPymt()
    Private m_RegBalNonCardPymts As dtoRegBalNonCardPymt()
    Private m_RegBalChecks As dtoRegBalCheck()
    Private m_Reg_Bal_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' This is a separate copy of the owning summary's Reg_Bal_Summary_ID. Adding this record
    ''' to a summary's RegBals array does not set it, so the caller keeps the two equal.
    ''' </summary>
    Private m_Reg_Bal_Summary_ID As System.Nullable(Of Decimal)
    Private m_Reg_No_NR As System.Nullable(Of Decimal)
    Private m_Pos_Sales_NR As System.Nullable(Of Decimal)
    Private m_Start_Cash_NR As System.Nullable(Of Decimal)
    Private m_Over_Short_NR As System.Nullable(Of Decimal)
    Private m_Mfg_Discnt_NR As System.Nullable(Of Decimal)
    Private m_Mfg_Discnt_Adj_NR As System.Nullable(Of Decimal)
    Private m_Tax_NR As System.Nullable(Of Decimal)
    Private m_Sales_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Held as Decimal rather than an integer type, so a fractional count is accepted as given.
    ''' </summary>
    Private m_Trans_Count_Nr As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Stored as given. Setting Over_Short_NR or Trans_Count_Nr leaves this value unchanged, so
    ''' callers keep the three in step themselves.
    ''' </summary>
    Private m_OverShortPerTran As System.Nullable(Of Decimal)
    Private m_Creat_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' The Len figures in the headers are not checked by any setter. A Creat_BY or Mod_BY
    ''' longer than 8, or a Memo_TX longer than 300, is stored as given.
    ''' </summary>
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_User_ID As System.Nullable(Of Decimal)
    Private m_Memo_TX As String
    Private m_Last_Calculated_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Independent of m_Mod_DT: neither setter touches the other. A caller that updates Mod_DT
    ''' still holds the earlier value here.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Never generated in this class. Every new instance holds the same default value until a
    ''' caller assigns one, so it does not tell instances apart on its own.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' The setter keeps the caller's array reference, so element changes made through either
    ''' reference are seen by both. Nothing is accepted and replaces any existing array.
    ''' </summary>
    Public Property BillBreakDowns() As dtoRegBalBillBreakDown()
        Get
            Return m_BillBreakDowns
        End Get
        Set(value As dtoRegBalBillBreakDown())
            m_BillBreakDowns = value
        End Set
    End Property

    Public Property RegBalCardPymts() As dtoRegBalCardPymt()
        Get
            Return m_RegBalCardPymts
        End Get
        Set(value As dtoRegBalCardPymt())
            m_RegBalCardPymts = value
        End Set
    End Property

    Public Property RegBalNonCardPymts() As dtoRegBalNonCardPymt()
        Get
            Return m_RegBalNonCardPymts
        End Get
        Set(value As dtoRegBalNonCardPymt())
            m_RegBalNonCardPymts = value
        End Set
    End Property

    Public Property RegBalChecks() As dtoRegBalCheck()
        Get
            Return m_RegBalChecks
        End Get
        Set(value As dtoRegBalCheck())
            m_RegBalChecks = value
        End Set
    End Property

    ' Client Specific 
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property


    ' These 3 are for when you are adding a dto to a dto array
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' No setter in this class raises HasChanges. Changing a field leaves it False until a
    ''' caller sets it explicitly.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' The three flags are independent. Nothing here stops IsInserted and IsDeleted from both
    ''' being True, so the consumer decides which one wins.
    ''' </summary>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    ''' <sumary>
    ''' Table:  Reg_Bal
    ''' Type:  Decimal
    ''' Nullable:  True
    ''' Len:  0
    ''' Decimals:  0
    ''' Autogenerated:  True
    ''' </sumary>
    Public Property Reg_Bal_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Reg_Bal_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Reg_Bal_ID = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  Decimal
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Reg_Bal_Summary_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Reg_Bal_Summary_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Reg_Bal_Summary_ID = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  Decimal
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Reg_No_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Reg_No_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Reg_No_NR = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  Decimal
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Pos_Sales_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Pos_Sales_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Pos_Sales_NR = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  Decimal
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Start_Cash_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Start_Cash_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Start_Cash_NR = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  Decimal
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Over_Short_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Over_Short_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Over_Short_NR = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  Decimal
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Mfg_Discnt_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Mfg_Discnt_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Mfg_Discnt_NR = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  Decimal
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Mfg_Discnt_Adj_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Mfg_Discnt_Adj_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Mfg_Discnt_Adj_NR = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  Decimal
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Tax_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Tax_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Tax_NR = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  Decimal
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Sales_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Sales_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Sales_NR = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  Decimal
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Trans_Count_Nr() As System.Nullable(Of Decimal)
        Get
            Return m_Trans_Count_Nr
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Trans_Count_Nr = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  Decimal
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property OverShortPerTran() As System.Nullable(Of Decimal)
        Get
            Return m_OverShortPerTran
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_OverShortPerTran = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  DateTime
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(value As System.Nullable(Of Date))
            m_Creat_DT = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  String
    ' Nullable:  True
    ' Len:  8
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  DateTime
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(value As System.Nullable(Of Date))
            m_Mod_DT = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  String
    ' Nullable:  True
    ' Len:  8
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  Decimal
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property User_ID() As System.Nullable(Of Decimal)
        Get
            Return m_User_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_User_ID = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  String
    ' Nullable:  True
    ' Len:  300
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Memo_TX() As String
        Get
            Return m_Memo_TX
        End Get
        Set(value As String)
            m_Memo_TX = value
        End Set
    End Property

    ' Table:  Reg_Bal
    ' Type:  DateTime
    ' Nullable:  True
    ' Len:  0
    ' Decimals:  0
    ' Autogenerated:  False
    Public Property Last_Calculated_DT() As System.Nullable(Of Date)
        Get
            Return m_Last_Calculated_DT
        End Get
        Set(value As System.Nullable(Of Date))
            m_Last_Calculated_DT = value
        End Set
    End Property

    ' Client Specific Field 
    Public Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As System.Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property

End Class

