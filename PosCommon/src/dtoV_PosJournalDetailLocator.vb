' Carries one flat row combining a sale's header values (store, register, user, customer, dates,
' void and active markers) with one sold line's values (amount, quantity, prices, cost, up to six
' tax identifiers, item, category and vendor references, suspend status) and customer contact
' text. Every value sits in a private field exposed by a property that stores and returns it
' unchanged, with no validation or calculation. Because header and line values live side by side
' in one object, editing a header value here affects only this instance and no other line of the
' same sale. The DtoGUID and row-state flags are only stored; nothing here updates them.
Imports System


''' <summary>
''' Formatters honoring this attribute serialize the private fields by name, so renaming, retyping
''' or removing any of the many fields below changes the serialized shape.
''' </summary>
<Serializable()> _
Public Class dtoV_PosJournalDetailLocator

 ''' <summary>
 ''' Identity and row-state members, left at their defaults by the constructor. No setter below
 ''' changes them, so HasChanges reflects an edit only if the caller sets it.
 ''' </summary>
 Private m_DtoGUID as System.Guid
 Private m_IsInserted As Boolean
 Private m_HasChanges As Boolean
 Private m_IsDeleted As Boolean

    ' Fields 

  	Private m_Sale_ID as Decimal?
  	Private m_Store_ID as Decimal?
  	Private m_POS_Sale_NR as Decimal?
  	Private m_Reg_Num_NR as Decimal?
  	Private m_User_ID as Decimal?
  	Private m_Cust_ID as Decimal?
  	''' <summary>
  	''' Sale_DT, Trans_DT and Sale_Dtl_DT are separate values. No ordering between them is enforced,
  	''' and none is filled from another.
  	''' </summary>
  	Private m_Sale_DT as DateTime?
  	Private m_Trans_DT as DateTime?
  	''' <summary>
  	''' Void_YN and Sale_Activ_YN are plain strings with no check that ties them together, so any
  	''' combination of the two is stored as given.
  	''' </summary>
  	Private m_Void_YN as String
  	Private m_Sale_Activ_YN as String
  	Private m_Sale_Dtl_ID as Decimal?
  	''' <summary>
  	''' Amount and quantity are independent. With Qty_Sold_NR = 3 and Unit_Price_NR = 4.00,
  	''' Dol_Sold_NR stays whatever was assigned (Nothing if unset); no 12.00 is computed here.
  	''' </summary>
  	Private m_Dol_Sold_NR as Decimal?
  	Private m_Qty_Sold_NR as Decimal?
  	Private m_Name_TX as String
  	''' <summary>
  	''' ERRCRCT_YN, Sale_Dtl_Activ_YN and Tax_YN are kept as text with no restriction on their
  	''' values.
  	''' </summary>
  	Private m_ERRCRCT_YN as String
  	Private m_Sale_Dtl_DT as DateTime?
  	Private m_Sale_Dtl_Activ_YN as String
  	Private m_Ref_Sale_Dtl_CD as String
  	Private m_Tax_YN as String
  	Private m_Sku_TX as String
  	Private m_Sub_Category_ID as Decimal?
  	Private m_Modifiers_TX as String
  	''' <summary>
  	''' Ext_Price_NR is not derived from Unit_Price_NR and Qty_Sold_NR. Setting Unit_Price_NR = 2.50
  	''' and Qty_Sold_NR = 4 leaves Ext_Price_NR unchanged rather than 10.00, so callers must set
  	''' each one.
  	''' </summary>
  	Private m_Ext_Price_NR as Decimal?
  	Private m_Unit_Price_NR as Decimal?
  	''' <summary>
  	''' Six separate tax identifier slots rather than a collection. Code that walks them must name
  	''' each property, and any slot not assigned stays Nothing.
  	''' </summary>
  	Private m_Tax1_ID as Decimal?
  	Private m_Tax2_ID as Decimal?
  	Private m_Tax3_ID as Decimal?
  	Private m_Tax4_ID as Decimal?
  	Private m_Tax5_ID as Decimal?
  	Private m_Tax6_ID as Decimal?
  	''' <summary>
  	''' Cost_NR and Old_Price_NR are stored as given; no margin or price difference is computed from
  	''' them.
  	''' </summary>
  	Private m_Cost_NR as Decimal?
  	Private m_Old_Price_NR as Decimal?
  	Private m_Item_ID as Decimal?
  	''' <summary>
  	''' Ref_Unit_CD is numeric, unlike the string code fields, so it cannot hold text codes.
  	''' </summary>
  	Private m_Ref_Unit_CD as Decimal?
  	Private m_Style_TX as String
  	Private m_Mfg_ID as Decimal?
  	Private m_Size_TX as String
  	''' <summary>
  	''' Cust_Info_TX is kept separately from Cust_Name through Cust_Phone; nothing here builds one
  	''' from the others.
  	''' </summary>
  	Private m_Cust_Info_TX as String
  	Private m_Location_No_Inventory_TX as String
  	Private m_Vendor_ID as Decimal?
  	Private m_Category_ID as Decimal?
  	Private m_Dept_ID as Decimal?
  	Private m_Store_Number_TX as String
  	''' <summary>
  	''' Suspended_YN and Suspend_Sale_Status_CD are independent; setting one does not change the
  	''' other.
  	''' </summary>
  	Private m_Suspended_YN as String
  	Private m_Suspend_Sale_Status_CD as String
  	''' <summary>
  	''' Customer contact values are plain strings with no format check. Keeping Cust_Zip and
  	''' Cust_Phone as String preserves leading zeros that a numeric type would drop.
  	''' </summary>
  	Private m_Cust_Name as String
  	Private m_Cust_Street_Address as String
  	Private m_Cust_City as String
  	Private m_Cust_State as String
  	Private m_Cust_Zip as String
  	Private m_Cust_Phone as String
  	

    ' constructor 
    Public Sub New()
        ' Only chains to the base constructor. Every data field starts as Nothing and every flag
        ' as False.
        MyBase.new
    End Sub

    ' Properties 
    Public Property DtoGUID() As System.Guid
        Get
            Return (m_DtoGUID)
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return (m_IsInserted)
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns exactly what was last assigned; changing a data property does not set it.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return (m_HasChanges)
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return (m_IsDeleted)
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
    
    
    Public Property Sale_ID() As Decimal?
        Get
            return m_Sale_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Sale_ID = Value
        End Set
    End Property
    	
    Public Property Store_ID() As Decimal?
        Get
            return m_Store_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Store_ID = Value
        End Set
    End Property
    	
    Public Property POS_Sale_NR() As Decimal?
        Get
            return m_POS_Sale_NR
        End Get
        
        Set (Byval Value As Decimal?)
            m_POS_Sale_NR = Value
        End Set
    End Property
    	
    Public Property Reg_Num_NR() As Decimal?
        Get
            return m_Reg_Num_NR
        End Get
        
        Set (Byval Value As Decimal?)
            m_Reg_Num_NR = Value
        End Set
    End Property
    	
    Public Property User_ID() As Decimal?
        Get
            return m_User_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_User_ID = Value
        End Set
    End Property
    	
    Public Property Cust_ID() As Decimal?
        Get
            return m_Cust_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Cust_ID = Value
        End Set
    End Property
    	
    Public Property Sale_DT() As DateTime?
        Get
            return m_Sale_DT
        End Get
        
        Set (Byval Value As DateTime?)
            m_Sale_DT = Value
        End Set
    End Property
    	
    Public Property Trans_DT() As DateTime?
        Get
            return m_Trans_DT
        End Get
        
        Set (Byval Value As DateTime?)
            m_Trans_DT = Value
        End Set
    End Property
    	
    ''' <summary>
    ''' Stored as given; no check relates it to Sale_Activ_YN or Sale_Dtl_Activ_YN.
    ''' </summary>
    Public Property Void_YN() As String
        Get
            return m_Void_YN
        End Get
        
        Set (Byval Value As String)
            m_Void_YN = Value
        End Set
    End Property
    	
    Public Property Sale_Activ_YN() As String
        Get
            return m_Sale_Activ_YN
        End Get
        
        Set (Byval Value As String)
            m_Sale_Activ_YN = Value
        End Set
    End Property
    	
    Public Property Sale_Dtl_ID() As Decimal?
        Get
            return m_Sale_Dtl_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Sale_Dtl_ID = Value
        End Set
    End Property
    	
    ''' <summary>
    ''' Any Decimal? is accepted here, including negative or fractional amounts.
    ''' </summary>
    Public Property Dol_Sold_NR() As Decimal?
        Get
            return m_Dol_Sold_NR
        End Get
        
        Set (Byval Value As Decimal?)
            m_Dol_Sold_NR = Value
        End Set
    End Property
    	
    Public Property Qty_Sold_NR() As Decimal?
        Get
            return m_Qty_Sold_NR
        End Get
        
        Set (Byval Value As Decimal?)
            m_Qty_Sold_NR = Value
        End Set
    End Property
    	
    Public Property Name_TX() As String
        Get
            return m_Name_TX
        End Get
        
        Set (Byval Value As String)
            m_Name_TX = Value
        End Set
    End Property
    	
    Public Property ERRCRCT_YN() As String
        Get
            return m_ERRCRCT_YN
        End Get
        
        Set (Byval Value As String)
            m_ERRCRCT_YN = Value
        End Set
    End Property
    	
    Public Property Sale_Dtl_DT() As DateTime?
        Get
            return m_Sale_Dtl_DT
        End Get
        
        Set (Byval Value As DateTime?)
            m_Sale_Dtl_DT = Value
        End Set
    End Property
    	
    Public Property Sale_Dtl_Activ_YN() As String
        Get
            return m_Sale_Dtl_Activ_YN
        End Get
        
        Set (Byval Value As String)
            m_Sale_Dtl_Activ_YN = Value
        End Set
    End Property
    	
    Public Property Ref_Sale_Dtl_CD() As String
        Get
            return m_Ref_Sale_Dtl_CD
        End Get
        
        Set (Byval Value As String)
            m_Ref_Sale_Dtl_CD = Value
        End Set
    End Property
    	
    Public Property Tax_YN() As String
        Get
            return m_Tax_YN
        End Get
        
        Set (Byval Value As String)
            m_Tax_YN = Value
        End Set
    End Property
    	
    Public Property Sku_TX() As String
        Get
            return m_Sku_TX
        End Get
        
        Set (Byval Value As String)
            m_Sku_TX = Value
        End Set
    End Property
    	
    Public Property Sub_Category_ID() As Decimal?
        Get
            return m_Sub_Category_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Sub_Category_ID = Value
        End Set
    End Property
    	
    Public Property Modifiers_TX() As String
        Get
            return m_Modifiers_TX
        End Get
        
        Set (Byval Value As String)
            m_Modifiers_TX = Value
        End Set
    End Property
    	
    ''' <summary>
    ''' Summing this across lines with + gives Nothing as soon as one line is Nothing, because
    ''' Visual Basic lifts arithmetic on nullables. GetValueOrDefault treats a missing value as zero
    ''' instead.
    ''' </summary>
    Public Property Ext_Price_NR() As Decimal?
        Get
            return m_Ext_Price_NR
        End Get
        
        Set (Byval Value As Decimal?)
            m_Ext_Price_NR = Value
        End Set
    End Property
    	
    Public Property Unit_Price_NR() As Decimal?
        Get
            return m_Unit_Price_NR
        End Get
        
        Set (Byval Value As Decimal?)
            m_Unit_Price_NR = Value
        End Set
    End Property
    	
    Public Property Tax1_ID() As Decimal?
        Get
            return m_Tax1_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Tax1_ID = Value
        End Set
    End Property
    	
    Public Property Tax2_ID() As Decimal?
        Get
            return m_Tax2_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Tax2_ID = Value
        End Set
    End Property
    	
    Public Property Tax3_ID() As Decimal?
        Get
            return m_Tax3_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Tax3_ID = Value
        End Set
    End Property
    	
    Public Property Tax4_ID() As Decimal?
        Get
            return m_Tax4_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Tax4_ID = Value
        End Set
    End Property
    	
    Public Property Tax5_ID() As Decimal?
        Get
            return m_Tax5_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Tax5_ID = Value
        End Set
    End Property
    	
    Public Property Tax6_ID() As Decimal?
        Get
            return m_Tax6_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Tax6_ID = Value
        End Set
    End Property
    	
    Public Property Cost_NR() As Decimal?
        Get
            return m_Cost_NR
        End Get
        
        Set (Byval Value As Decimal?)
            m_Cost_NR = Value
        End Set
    End Property
    	
    Public Property Old_Price_NR() As Decimal?
        Get
            return m_Old_Price_NR
        End Get
        
        Set (Byval Value As Decimal?)
            m_Old_Price_NR = Value
        End Set
    End Property
    	
    Public Property Item_ID() As Decimal?
        Get
            return m_Item_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Item_ID = Value
        End Set
    End Property
    	
    Public Property Ref_Unit_CD() As Decimal?
        Get
            return m_Ref_Unit_CD
        End Get
        
        Set (Byval Value As Decimal?)
            m_Ref_Unit_CD = Value
        End Set
    End Property
    	
    Public Property Style_TX() As String
        Get
            return m_Style_TX
        End Get
        
        Set (Byval Value As String)
            m_Style_TX = Value
        End Set
    End Property
    	
    Public Property Mfg_ID() As Decimal?
        Get
            return m_Mfg_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Mfg_ID = Value
        End Set
    End Property
    	
    Public Property Size_TX() As String
        Get
            return m_Size_TX
        End Get
        
        Set (Byval Value As String)
            m_Size_TX = Value
        End Set
    End Property
    	
    Public Property Cust_Info_TX() As String
        Get
            return m_Cust_Info_TX
        End Get
        
        Set (Byval Value As String)
            m_Cust_Info_TX = Value
        End Set
    End Property
    	
    Public Property Location_No_Inventory_TX() As String
        Get
            return m_Location_No_Inventory_TX
        End Get
        
        Set (Byval Value As String)
            m_Location_No_Inventory_TX = Value
        End Set
    End Property
    	
    Public Property Vendor_ID() As Decimal?
        Get
            return m_Vendor_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Vendor_ID = Value
        End Set
    End Property
    	
    Public Property Category_ID() As Decimal?
        Get
            return m_Category_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Category_ID = Value
        End Set
    End Property
    	
    Public Property Dept_ID() As Decimal?
        Get
            return m_Dept_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Dept_ID = Value
        End Set
    End Property
    	
    ''' <summary>
    ''' Text store number kept apart from the numeric Store_ID; neither is derived from the other.
    ''' </summary>
    Public Property Store_Number_TX() As String
        Get
            return m_Store_Number_TX
        End Get
        
        Set (Byval Value As String)
            m_Store_Number_TX = Value
        End Set
    End Property
    	
    Public Property Suspended_YN() As String
        Get
            return m_Suspended_YN
        End Get
        
        Set (Byval Value As String)
            m_Suspended_YN = Value
        End Set
    End Property
    	
    Public Property Suspend_Sale_Status_CD() As String
        Get
            return m_Suspend_Sale_Status_CD
        End Get
        
        Set (Byval Value As String)
            m_Suspend_Sale_Status_CD = Value
        End Set
    End Property
    	
    Public Property Cust_Name() As String
        Get
            return m_Cust_Name
        End Get
        
        Set (Byval Value As String)
            m_Cust_Name = Value
        End Set
    End Property
    	
    Public Property Cust_Street_Address() As String
        Get
            return m_Cust_Street_Address
        End Get
        
        Set (Byval Value As String)
            m_Cust_Street_Address = Value
        End Set
    End Property
    	
    Public Property Cust_City() As String
        Get
            return m_Cust_City
        End Get
        
        Set (Byval Value As String)
            m_Cust_City = Value
        End Set
    End Property
    	
    Public Property Cust_State() As String
        Get
            return m_Cust_State
        End Get
        
        Set (Byval Value As String)
            m_Cust_State = Value
        End Set
    End Property
    	
    Public Property Cust_Zip() As String
        Get
            return m_Cust_Zip
        End Get
        
        Set (Byval Value As String)
            m_Cust_Zip = Value
        End Set
    End Property
    	
    ''' <summary>
    ''' Like every property here, it returns the field directly, so reading it before any assignment
    ''' gives Nothing.
    ''' </summary>
    Public Property Cust_Phone() As String
        Get
            return m_Cust_Phone
        End Get
        
        Set (Byval Value As String)
            m_Cust_Phone = Value
        End Set
    End Property
    	
End Class 
 
