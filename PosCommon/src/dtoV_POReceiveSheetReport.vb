' Carries one row of purchase-order receive data between layers: vendor and order identifiers,
' ship-to name, and per-item quantity, case quantity, cost, case cost, selling price and
' description, plus audit names and dates. Each value sits in a private m_ field and is reached
' only through a matching property, whose getter returns the field and whose setter stores the
' argument unchanged. Four bookkeeping members (DtoGUID, IsInserted, HasChanges and IsDeleted) are
' kept beside the data. No code here reads or updates them, so the code that fills the object
' decides what they mean. No call order is required, and properties can be set in any sequence.
Imports System


''' <summary>
''' Marks the type for runtime serialization. Formatters that honor this attribute write the private
''' m_ fields themselves, so renaming, retyping or removing a field changes the serialized shape and
''' can stop previously serialized data from loading.
''' </summary>
<Serializable()> _
Public Class dtoV_POReceiveSheetReport

 ''' <summary>
 ''' Identity slot for this instance. The constructor assigns nothing to it, so it keeps the Guid
 ''' default until a caller sets DtoGUID.
 ''' </summary>
 Private m_DtoGUID as System.Guid
 ''' <summary>
 ''' Row-state flags, all False after construction. No data setter touches them, so a caller that
 ''' edits Qty_NR must also set HasChanges itself if that flag is to reflect the edit.
 ''' </summary>
 Private m_IsInserted As Boolean
 Private m_HasChanges As Boolean
 Private m_IsDeleted As Boolean

    ' Fields 

  	Private m_Vendor_Name_TX as String
  	Private m_Vendor_Order_No_TX as String
  	Private m_PO_No_TX as String
  	Private m_PO_DT as DateTime?
  	Private m_Ship_To_Name_TX as String
  	''' <summary>
  	''' Quantity and cost fields are stored independently and never derived from one another. With
  	''' Case_Qty_NR = 12 and Cost_NR = 1.50, Case_Cost_NR stays Nothing until assigned; it does not
  	''' become 18.00.
  	''' </summary>
  	Private m_Qty_NR as Decimal?
  	Private m_Case_Qty_NR as Decimal?
  	''' <summary>
  	''' Nullable numbers let a missing value stay Nothing instead of becoming zero. In Visual Basic,
  	''' arithmetic with a Nothing operand yields Nothing, so Qty_NR * Cost_NR is Nothing whenever
  	''' either side is unset.
  	''' </summary>
  	Private m_Cost_NR as Decimal?
  	Private m_Case_Cost_NR as Decimal?
  	Private m_Item_ID as Decimal?
  	Private m_Item_Desc_TX as String
  	Private m_UPC_TX as String
  	Private m_Sell_Price_NR as Decimal?
  	Private m_Size_TX as String
  	Private m_Unit_Name_TX as String
  	Private m_PO_Detail_ID as Decimal?
  	''' <summary>
  	''' Held as free text with no check on its content, so any string, including Nothing, is stored
  	''' as given.
  	''' </summary>
  	Private m_Activ_YN as String
  	Private m_Creat_BY as String
  	Private m_Mod_BY as String
  	''' <summary>
  	''' Neither Mod_DT nor Creat_DT is stamped with the current time by its setter; each changes
  	''' only when a caller assigns it.
  	''' </summary>
  	Private m_Mod_DT as DateTime?
  	Private m_Creat_DT as DateTime?
  	Private m_PO_ID as Decimal?
  	Private m_Phone_TX as String
  	Private m_Fax_TX as String
  	Private m_Sort_Order_NR as Decimal?
  	
    ''' <summary>
    ''' Second modification date kept apart from m_Mod_DT. Nothing here copies one into the other,
    ''' so the caller must fill both. Comparing them with = in Visual Basic gives Nothing when
    ''' either is Nothing, and an If treats that as False.
    ''' </summary>
    Private m_OriginalMod_DT as DateTime?

    ' constructor 
    Public Sub New()
        ' Only chains to the base constructor. Strings and nullables start as Nothing and the
        ' flags start as False.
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
    ''' Returns exactly what was last assigned; no data setter in this type changes it.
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
    
    
    Public Property Vendor_Name_TX() As String
        Get
            return m_Vendor_Name_TX
        End Get
        
        Set (Byval Value As String)
            m_Vendor_Name_TX = Value
        End Set
    End Property
    	
    Public Property Vendor_Order_No_TX() As String
        Get
            return m_Vendor_Order_No_TX
        End Get
        
        Set (Byval Value As String)
            m_Vendor_Order_No_TX = Value
        End Set
    End Property
    	
    Public Property PO_No_TX() As String
        Get
            return m_PO_No_TX
        End Get
        
        Set (Byval Value As String)
            m_PO_No_TX = Value
        End Set
    End Property
    	
    Public Property PO_DT() As DateTime?
        Get
            return m_PO_DT
        End Get
        
        Set (Byval Value As DateTime?)
            m_PO_DT = Value
        End Set
    End Property
    	
    Public Property Ship_To_Name_TX() As String
        Get
            return m_Ship_To_Name_TX
        End Get
        
        Set (Byval Value As String)
            m_Ship_To_Name_TX = Value
        End Set
    End Property
    	
    Public Property Qty_NR() As Decimal?
        Get
            return m_Qty_NR
        End Get
        
        Set (Byval Value As Decimal?)
            m_Qty_NR = Value
        End Set
    End Property
    	
    Public Property Case_Qty_NR() As Decimal?
        Get
            return m_Case_Qty_NR
        End Get
        
        Set (Byval Value As Decimal?)
            m_Case_Qty_NR = Value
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
    	
    Public Property Case_Cost_NR() As Decimal?
        Get
            return m_Case_Cost_NR
        End Get
        
        Set (Byval Value As Decimal?)
            m_Case_Cost_NR = Value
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
    	
    Public Property Item_Desc_TX() As String
        Get
            return m_Item_Desc_TX
        End Get
        
        Set (Byval Value As String)
            m_Item_Desc_TX = Value
        End Set
    End Property
    	
    Public Property UPC_TX() As String
        Get
            return m_UPC_TX
        End Get
        
        Set (Byval Value As String)
            m_UPC_TX = Value
        End Set
    End Property
    	
    Public Property Sell_Price_NR() As Decimal?
        Get
            return m_Sell_Price_NR
        End Get
        
        Set (Byval Value As Decimal?)
            m_Sell_Price_NR = Value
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
    	
    Public Property Unit_Name_TX() As String
        Get
            return m_Unit_Name_TX
        End Get
        
        Set (Byval Value As String)
            m_Unit_Name_TX = Value
        End Set
    End Property
    	
    Public Property PO_Detail_ID() As Decimal?
        Get
            return m_PO_Detail_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_PO_Detail_ID = Value
        End Set
    End Property
    	
    Public Property Activ_YN() As String
        Get
            return m_Activ_YN
        End Get
        
        Set (Byval Value As String)
            m_Activ_YN = Value
        End Set
    End Property
    	
    Public Property Creat_BY() As String
        Get
            return m_Creat_BY
        End Get
        
        Set (Byval Value As String)
            m_Creat_BY = Value
        End Set
    End Property
    	
    Public Property Mod_BY() As String
        Get
            return m_Mod_BY
        End Get
        
        Set (Byval Value As String)
            m_Mod_BY = Value
        End Set
    End Property
    	
    Public Property Mod_DT() As DateTime?
        Get
            return m_Mod_DT
        End Get
        
        Set (Byval Value As DateTime?)
            m_Mod_DT = Value
        End Set
    End Property
    	
    Public Property Creat_DT() As DateTime?
        Get
            return m_Creat_DT
        End Get
        
        Set (Byval Value As DateTime?)
            m_Creat_DT = Value
        End Set
    End Property
    	
    Public Property PO_ID() As Decimal?
        Get
            return m_PO_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_PO_ID = Value
        End Set
    End Property
    	
    Public Property Phone_TX() As String
        Get
            return m_Phone_TX
        End Get
        
        Set (Byval Value As String)
            m_Phone_TX = Value
        End Set
    End Property
    	
    Public Property Fax_TX() As String
        Get
            return m_Fax_TX
        End Get
        
        Set (Byval Value As String)
            m_Fax_TX = Value
        End Set
    End Property
    	
    Public Property Sort_Order_NR() As Decimal?
        Get
            return m_Sort_Order_NR
        End Get
        
        Set (Byval Value As Decimal?)
            m_Sort_Order_NR = Value
        End Set
    End Property
    	
    ''' <summary>
    ''' Setting this leaves Mod_DT untouched, and the reverse is also true.
    ''' </summary>
    Public Property OriginalMod_DT() As DateTime?
        Get
            return m_OriginalMod_DT
        End Get
        
        Set (Byval Value As DateTime?)
            m_OriginalMod_DT = Value
        End Set
    End Property
    	
End Class 
 
