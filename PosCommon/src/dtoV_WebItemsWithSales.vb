''' <summary>
''' An item with its price, tax and sales figures. It is Serializable, so every field type must stay
''' serializable.
''' </summary>
<Serializable()> _
Public Class dtoV_WebItemsWithSales

#Region "Variables Declaration"
    ''' <summary>
    ''' Each Nullable(Of Decimal) and Date field starts as Nothing, and each String field starts as
    ''' Nothing. A new instance carries no price, tax or sales value until a caller sets one.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' UPC_TX is text, so any leading zeros stay as given. Nothing checks its length or that it
    ''' holds only digits.
    ''' </summary>
    Private m_UPC_TX As String
    Private m_Name_TX As String
    ''' <summary>
    ''' Tax_YN and Tax_Rate_NR are set separately. A rate can be present while Tax_YN holds any
    ''' string, and the rate can be Nothing while Tax_YN suggests tax applies.
    ''' </summary>
    Private m_Tax_YN As String
    Private m_Dept_Name_TX As String
    Private m_Size_TX As String
    Private m_Unit_Name_TX As String
    ''' <summary>
    ''' Store_ID is a single value per instance. Nothing here stops the same Item_ID from appearing
    ''' in several instances with different Store_ID, prices and sales figures.
    ''' </summary>
    Private m_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Deposit_Item_Price_NR is not added to Unit_Price_NR or Sale_Price_NR anywhere in this class.
    ''' With a unit price of 2.00 and a deposit of 0.10, no property here returns 2.10.
    ''' </summary>
    Private m_Deposit_Item_Price_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Prices and rates are stored exactly as given; no rounding or scaling happens here.
    ''' </summary>
    Private m_Tax_Rate_NR As Nullable(Of Decimal)
    Private m_Unit_Price_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Unit_Price_NR and Sale_Price_NR are both kept. Nothing here picks one based on On_Sale_YN or
    ''' the start and end times.
    ''' </summary>
    Private m_Sale_Price_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Last_Sale_DT is independent of the sales windows. It can hold a date while
    ''' Past_1_Day_Sales_NR is zero or Nothing.
    ''' </summary>
    Private m_Last_Sale_DT As Nullable(Of Date)
    ''' <summary>
    ''' Each sales window is set independently, and no relation between them is enforced here. The
    ''' Nullable arithmetic passes Nothing through: with Past_30 at 12 and Past_60 Nothing, Past_60
    ''' - Past_30 is Nothing.
    ''' </summary>
    Private m_Past_1_Day_Sales_NR As Nullable(Of Decimal)
    Private m_Past_7_Day_Sales_NR As Nullable(Of Decimal)
    Private m_Past_30_Day_Sales_NR As Nullable(Of Decimal)
    Private m_Past_60_Day_Sales_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' On_Sale_YN accepts any string, and nothing here compares it with Start_Time_DT, End_Time_DT
    ''' or the current time.
    ''' </summary>
    Private m_On_Sale_YN As String
    ''' <summary>
    ''' Either time may be Nothing, and nothing here checks that Start_Time_DT comes before
    ''' End_Time_DT.
    ''' </summary>
    Private m_Start_Time_DT As Nullable(Of Date)
    Private m_End_Time_DT As Nullable(Of Date)
    ''' <summary>
    ''' Web_Item_YN accepts any string, and nothing here filters or rejects instances by its value.
    ''' </summary>
    Private m_Web_Item_YN As String
    ''' <summary>
    ''' Ingredients_TX has no length limit here, so any cap comes from whatever stores or displays
    ''' it.
    ''' </summary>
    Private m_Ingredients_TX As String
    ''' <summary>
    ''' Dept_ID and Dept_Name_TX are stored separately, and nothing checks that they match.
    ''' </summary>
    Private m_Dept_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' No code in the class assigns DtoGUID. It keeps the default Guid until a caller sets one, so
    ''' it cannot tell apart instances that were never given one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The state flags are independent, and no setter sets HasChanges.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region "Properties"
    ''' <summary>
    ''' Every property is a plain get and set on its backing field. None validates, rounds, converts
    ''' or marks the instance as changed.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property
    ''' <summary>
    ''' Because no setter touches HasChanges, a caller that edits prices or sales figures must set
    ''' it itself. Otherwise the instance still reports no changes.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property
    ''' <summary>
    ''' With the Serializable attribute, a formatter that writes fields uses the private m_ names.
    ''' Renaming a backing field changes the serialized form even when the property name is
    ''' unchanged.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Item_ID = value
        End Set
    End Property
    Public Property UPC_TX() As String
        Get
            Return Me.m_UPC_TX
        End Get
        Set(value As String)
            Me.m_UPC_TX = value
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(value As String)
            Me.m_Name_TX = value
        End Set
    End Property
    Public Property Tax_YN() As String
        Get
            Return Me.m_Tax_YN
        End Get
        Set(value As String)
            Me.m_Tax_YN = value
        End Set
    End Property
    Public Property Dept_Name_TX() As String
        Get
            Return Me.m_Dept_Name_TX
        End Get
        Set(value As String)
            Me.m_Dept_Name_TX = value
        End Set
    End Property
    Public Property Size_TX() As String
        Get
            Return Me.m_Size_TX
        End Get
        Set(value As String)
            Me.m_Size_TX = value
        End Set
    End Property
    Public Property Unit_Name_TX() As String
        Get
            Return Me.m_Unit_Name_TX
        End Get
        Set(value As String)
            Me.m_Unit_Name_TX = value
        End Set
    End Property
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Store_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Store_ID = value
        End Set
    End Property
    Public Property Deposit_Item_Price_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Deposit_Item_Price_NR
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Deposit_Item_Price_NR = value
        End Set
    End Property
    ''' <summary>
    ''' Nullable arithmetic passes Nothing through. With Unit_Price_NR at 2.00 and Tax_Rate_NR
    ''' Nothing, Unit_Price_NR * Tax_Rate_NR is Nothing, not zero, so a missing rate gives a missing
    ''' amount.
    ''' </summary>
    Public Property Tax_Rate_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Tax_Rate_NR
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Tax_Rate_NR = value
        End Set
    End Property
    Public Property Unit_Price_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Unit_Price_NR
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Unit_Price_NR = value
        End Set
    End Property
    ''' <summary>
    ''' Sale_Price_NR may be Nothing whatever On_Sale_YN holds. Reading .Value without checking
    ''' HasValue throws InvalidOperationException when no sale price is set.
    ''' </summary>
    Public Property Sale_Price_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Sale_Price_NR
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Sale_Price_NR = value
        End Set
    End Property
    Public Property Last_Sale_DT() As Nullable(Of Date)
        Get
            Return Me.m_Last_Sale_DT
        End Get
        Set(value As Nullable(Of Date))
            Me.m_Last_Sale_DT = value
        End Set
    End Property
    Public Property Past_1_Day_Sales_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Past_1_Day_Sales_NR
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Past_1_Day_Sales_NR = value
        End Set
    End Property
    Public Property Past_7_Day_Sales_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Past_7_Day_Sales_NR
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Past_7_Day_Sales_NR = value
        End Set
    End Property
    Public Property Past_30_Day_Sales_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Past_30_Day_Sales_NR
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Past_30_Day_Sales_NR = value
        End Set
    End Property
    Public Property Past_60_Day_Sales_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Past_60_Day_Sales_NR
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Past_60_Day_Sales_NR = value
        End Set
    End Property
    Public Property On_Sale_YN() As String
        Get
            Return Me.m_On_Sale_YN
        End Get
        Set(value As String)
            Me.m_On_Sale_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Start_Time_DT and End_Time_DT are stored as given, with no time zone or kind adjustment. Any
    ''' comparison against a clock is left to the caller.
    ''' </summary>
    Public Property Start_Time_DT() As Nullable(Of Date)
        Get
            Return Me.m_Start_Time_DT
        End Get
        Set(value As Nullable(Of Date))
            Me.m_Start_Time_DT = value
        End Set
    End Property
    Public Property End_Time_DT() As Nullable(Of Date)
        Get
            Return Me.m_End_Time_DT
        End Get
        Set(value As Nullable(Of Date))
            Me.m_End_Time_DT = value
        End Set
    End Property
    Public Property Web_Item_YN() As String
        Get
            Return Me.m_Web_Item_YN
        End Get
        Set(value As String)
            Me.m_Web_Item_YN = value
        End Set
    End Property
    Public Property Ingredients_TX() As String
        Get
            Return Me.m_Ingredients_TX
        End Get
        Set(value As String)
            Me.m_Ingredients_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Dept_ID is the last property and, like the others, is returned exactly as set, with Nothing
    ''' meaning no department id was given.
    ''' </summary>
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Dept_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Dept_ID = value
        End Set
    End Property
#End Region

End Class
