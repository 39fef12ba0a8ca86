' Carries one row describing a sale as a whole: store, register, user and customer references,
' invoice and sale numbers, transaction, sale and completion dates, several totals, card and name
' text, a status code, and audit data. Each value sits in a private field behind a property that
' returns and stores it unchanged. No total is computed from another, and no date is stamped
' automatically. The DtoGUID, row-state flags and OriginalMod_DT are stored alongside the data,
' and nothing here maintains them.
Imports System


''' <summary>
''' Formatters honoring this attribute write the private fields by name, so renaming or retyping one
''' changes the serialized form.
''' </summary>
<Serializable()> _
Public Class dtoV_PosJournalLocator

 ''' <summary>
 ''' Identity and row-state members, left at their defaults by the constructor and never changed by
 ''' the data setters.
 ''' </summary>
 Private m_DtoGUID as System.Guid
 Private m_IsInserted As Boolean
 Private m_HasChanges As Boolean
 Private m_IsDeleted As Boolean

    ' Fields 

  	Private m_Sale_ID as Decimal?
  	Private m_Store_ID as Decimal?
  	Private m_Reg_Num_NR as Decimal?
  	Private m_User_ID as Decimal?
  	''' <summary>
  	''' Invoice_ID and Sale_ID are independent slots; setting one does not fill the other.
  	''' </summary>
  	Private m_Invoice_ID as Decimal?
  	Private m_POS_Sale_NR as Decimal?
  	''' <summary>
  	''' Trans_DT, Sale_DT and Trans_Complete_DT are not checked against each other, so a
  	''' Trans_Complete_DT earlier than Trans_DT is stored as given.
  	''' </summary>
  	Private m_Trans_DT as DateTime?
  	Private m_Sale_DT as DateTime?
  	Private m_Void_YN as String
  	''' <summary>
  	''' Total_NR, ItemTotal, SaleTotal and PaymentTotal_NR are stored independently with no balance
  	''' check. With SaleTotal = 20.00 and PaymentTotal_NR = 15.00, no 5.00 due is produced here; a
  	''' caller must subtract, and if either is Nothing the Visual Basic difference is Nothing.
  	''' </summary>
  	Private m_Total_NR as Decimal?
  	Private m_Trans_Complete_DT as DateTime?
  	''' <summary>
  	''' Stored as text, so no GUID format is enforced, and it has no link to DtoGUID.
  	''' </summary>
  	Private m_Trans_UID as String
  	Private m_Creat_BY as String
  	Private m_Creat_DT as DateTime?
  	Private m_Mod_BY as String
  	Private m_Mod_DT as DateTime?
  	Private m_Activ_YN as String
  	Private m_Cust_Info_TX as String
  	''' <summary>
  	''' ItemNum is a separate count and is not computed from ItemTotal or from any detail rows.
  	''' </summary>
  	Private m_ItemNum as Decimal?
  	Private m_ItemTotal as Decimal?
  	Private m_SaleTotal as Decimal?
  	''' <summary>
  	''' Users_UserID and User_ID are separate slots; assigning one leaves the other untouched.
  	''' </summary>
  	Private m_Users_UserID as Decimal?
  	Private m_Cust_ID as Decimal?
  	''' <summary>
  	''' Card_No_TX is an ordinary private field, so its text is held as-is in memory and in any
  	''' serialized copy of the object.
  	''' </summary>
  	Private m_Card_No_TX as String
  	Private m_FullName as String
  	Private m_Sale_Sts_CD as String
  	Private m_PaymentTotal_NR as Decimal?
  	Private m_StoreName as Decimal?
  	
    ''' <summary>
    ''' Second modification date kept apart from m_Mod_DT and never copied from it here. Comparing
    ''' the two with = gives Nothing when either is unset, and an If treats that as False.
    ''' </summary>
    Private m_OriginalMod_DT as DateTime?

    ' constructor 
    Public Sub New()
        ' Only chains to the base constructor; fields start as Nothing and flags as False.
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
    	
    Public Property Invoice_ID() As Decimal?
        Get
            return m_Invoice_ID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Invoice_ID = Value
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
    	
    Public Property Trans_DT() As DateTime?
        Get
            return m_Trans_DT
        End Get
        
        Set (Byval Value As DateTime?)
            m_Trans_DT = Value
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
    	
    Public Property Void_YN() As String
        Get
            return m_Void_YN
        End Get
        
        Set (Byval Value As String)
            m_Void_YN = Value
        End Set
    End Property
    	
    Public Property Total_NR() As Decimal?
        Get
            return m_Total_NR
        End Get
        
        Set (Byval Value As Decimal?)
            m_Total_NR = Value
        End Set
    End Property
    	
    Public Property Trans_Complete_DT() As DateTime?
        Get
            return m_Trans_Complete_DT
        End Get
        
        Set (Byval Value As DateTime?)
            m_Trans_Complete_DT = Value
        End Set
    End Property
    	
    Public Property Trans_UID() As String
        Get
            return m_Trans_UID
        End Get
        
        Set (Byval Value As String)
            m_Trans_UID = Value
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
    	
    Public Property Creat_DT() As DateTime?
        Get
            return m_Creat_DT
        End Get
        
        Set (Byval Value As DateTime?)
            m_Creat_DT = Value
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
    	
    Public Property Activ_YN() As String
        Get
            return m_Activ_YN
        End Get
        
        Set (Byval Value As String)
            m_Activ_YN = Value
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
    	
    Public Property ItemNum() As Decimal?
        Get
            return m_ItemNum
        End Get
        
        Set (Byval Value As Decimal?)
            m_ItemNum = Value
        End Set
    End Property
    	
    Public Property ItemTotal() As Decimal?
        Get
            return m_ItemTotal
        End Get
        
        Set (Byval Value As Decimal?)
            m_ItemTotal = Value
        End Set
    End Property
    	
    Public Property SaleTotal() As Decimal?
        Get
            return m_SaleTotal
        End Get
        
        Set (Byval Value As Decimal?)
            m_SaleTotal = Value
        End Set
    End Property
    	
    Public Property Users_UserID() As Decimal?
        Get
            return m_Users_UserID
        End Get
        
        Set (Byval Value As Decimal?)
            m_Users_UserID = Value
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
    	
    Public Property Card_No_TX() As String
        Get
            return m_Card_No_TX
        End Get
        
        Set (Byval Value As String)
            m_Card_No_TX = Value
        End Set
    End Property
    	
    Public Property FullName() As String
        Get
            return m_FullName
        End Get
        
        Set (Byval Value As String)
            m_FullName = Value
        End Set
    End Property
    	
    Public Property Sale_Sts_CD() As String
        Get
            return m_Sale_Sts_CD
        End Get
        
        Set (Byval Value As String)
            m_Sale_Sts_CD = Value
        End Set
    End Property
    	
    Public Property PaymentTotal_NR() As Decimal?
        Get
            return m_PaymentTotal_NR
        End Get
        
        Set (Byval Value As Decimal?)
            m_PaymentTotal_NR = Value
        End Set
    End Property
    	
    Public Property StoreName() As Decimal?
        Get
            return m_StoreName
        End Get
        
        Set (Byval Value As Decimal?)
            m_StoreName = Value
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
 
