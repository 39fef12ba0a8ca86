' Holds the pricing, cost, quantity, location and item-link values of a cost change record as
' nullable properties. Each read-write setter stores the incoming value and calls the base class's
' NotifyPropertyChanged with the property's own name only when the value really changes. A change
' is an empty field getting a value, a filled field being cleared, or two present values that
' differ; any other assignment leaves both the field and the listeners untouched. A second group
' of read-only properties returns the m_Org fields as stored and raises no notifications, so those
' values change only through code that writes the fields directly. No property reads or updates
' another, so they can be set in any order.
Partial Public Class CostChange
    Inherits GalriVik.BaseBizDataObject

#Region " ------------------Variables------------------------------------------------"
#End Region
#Region " ------------------Properties-----------------------------------------------"

    '*************************************************************************************
    '* Type: Property                                       Name: Catalog_Margin_Cost_NR
    '*
    '* Purpose: Get/set the catalog margin cost for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Catalog_Margin_Cost_NR As Decimal?
        Get
            ' The getter returns Nothing when the backing field is empty. Otherwise CType unwraps
            ' the Decimal, and the return widens it back to Decimal?, so callers get the stored
            ' value unchanged, scale included (2.50 comes back as 2.50).
            If m_Catalog_Margin_Cost_NR.HasValue = False Then
                ' Nothing here is an empty Decimal?, not zero, because the property type is
                ' nullable.
                Return Nothing
            Else
                Return CType(m_Catalog_Margin_Cost_NR, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' First of the three branches that together define a change: the field is empty and a
            ' value arrives. Both operands of this And are plain HasValue reads, so evaluating
            ' both sides has no side effect.
            If (Value.HasValue = True And m_Catalog_Margin_Cost_NR.HasValue = False) Then
                ' The field is stored before the notification so that a handler reading
                ' Catalog_Margin_Cost_NR during the event sees the new value, not the old one.
                m_Catalog_Margin_Cost_NR = Value
                ' The literal must match the property name exactly. If the property is renamed and
                ' this string is not, notifications go out under a name that no binding or
                ' listener recognises.
                NotifyPropertyChanged("Catalog_Margin_Cost_NR")
            ElseIf (m_Catalog_Margin_Cost_NR.HasValue = True And Value.HasValue = False) Then
                ' Clearing branch: a present value set to Nothing stores Nothing and notifies.
                ' Setting Nothing while the field is already empty matches none of the three
                ' branches, so nothing is stored and nothing is raised.
                m_Catalog_Margin_Cost_NR = Value
                NotifyPropertyChanged("Catalog_Margin_Cost_NR")
            ElseIf (Value.HasValue = True AndAlso m_Catalog_Margin_Cost_NR.HasValue = True AndAlso Not Value.Equals(m_Catalog_Margin_Cost_NR)) Then
                m_Catalog_Margin_Cost_NR = Value
                NotifyPropertyChanged("Catalog_Margin_Cost_NR")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Inventory_Qty_NR
    '*
    '* Purpose: Get/set the inventory quantity for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Inventory_Qty_NR As Decimal?
        Get
            ' Only HasValue decides the result, so a stored 0 comes back as 0, not as Nothing.
            ' Empty and zero stay distinct.
            If m_Inventory_Qty_NR.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Inventory_Qty_NR, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' Assigning 0 to an empty quantity is a change because the test is HasValue, not the
            ' amount: the field becomes 0 and listeners are told.
            If (Value.HasValue = True And m_Inventory_Qty_NR.HasValue = False) Then
                m_Inventory_Qty_NR = Value
                NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf (m_Inventory_Qty_NR.HasValue = True And Value.HasValue = False) Then
                m_Inventory_Qty_NR = Value
                NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf (Value.HasValue = True AndAlso m_Inventory_Qty_NR.HasValue = True AndAlso Not Value.Equals(m_Inventory_Qty_NR)) Then
                m_Inventory_Qty_NR = Value
                NotifyPropertyChanged("Inventory_Qty_NR")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Cost_Discount_NR
    '*
    '* Purpose: Get/set the cost discount percentage for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Cost_Discount_NR As Decimal?
        Get
            ' Returns the stored discount as given. The getter applies no conversion or rounding.
            If m_Cost_Discount_NR.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Cost_Discount_NR, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' The setter accepts any Decimal, including negatives or numbers above 100; no range
            ' check is applied before storing.
            If (Value.HasValue = True And m_Cost_Discount_NR.HasValue = False) Then
                m_Cost_Discount_NR = Value
                NotifyPropertyChanged("Cost_Discount_NR")
            ElseIf (m_Cost_Discount_NR.HasValue = True And Value.HasValue = False) Then
                m_Cost_Discount_NR = Value
                NotifyPropertyChanged("Cost_Discount_NR")
            ElseIf (Value.HasValue = True AndAlso m_Cost_Discount_NR.HasValue = True AndAlso Not Value.Equals(m_Cost_Discount_NR)) Then
                m_Cost_Discount_NR = Value
                NotifyPropertyChanged("Cost_Discount_NR")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Sugg_Price_NR
    '*
    '* Purpose: Get/set the suggested price for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Sugg_Price_NR As Decimal?
        Get
            ' Returns Nothing when no suggested price has been stored, so callers must test
            ' HasValue before doing arithmetic with it.
            If m_Sugg_Price_NR.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Sugg_Price_NR, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' Setting Sugg_Price_NR does not recompute Sugg_Margin_NR or any other property; each
            ' is stored on its own.
            If (Value.HasValue = True And m_Sugg_Price_NR.HasValue = False) Then
                m_Sugg_Price_NR = Value
                NotifyPropertyChanged("Sugg_Price_NR")
            ElseIf (m_Sugg_Price_NR.HasValue = True And Value.HasValue = False) Then
                m_Sugg_Price_NR = Value
                NotifyPropertyChanged("Sugg_Price_NR")
            ElseIf (Value.HasValue = True AndAlso m_Sugg_Price_NR.HasValue = True AndAlso Not Value.Equals(m_Sugg_Price_NR)) Then
                m_Sugg_Price_NR = Value
                NotifyPropertyChanged("Sugg_Price_NR")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Sugg_Margin_NR
    '*
    '* Purpose: Get/set the suggested margin for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************
    Public Property Sugg_Margin_NR As Decimal?
        Get
            ' Same unwrap pattern as the other Decimal? getters: Nothing when empty, otherwise the
            ' stored margin.
            If m_Sugg_Margin_NR.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Sugg_Margin_NR, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' The margin is stored as supplied. Nothing here derives it from Sugg_Price_NR or
            ' checks it against Base_Target_Margin_NR.
            If (Value.HasValue = True And m_Sugg_Margin_NR.HasValue = False) Then
                m_Sugg_Margin_NR = Value
                NotifyPropertyChanged("Sugg_Margin_NR")
            ElseIf (m_Sugg_Margin_NR.HasValue = True And Value.HasValue = False) Then
                m_Sugg_Margin_NR = Value
                NotifyPropertyChanged("Sugg_Margin_NR")
            ElseIf (Value.HasValue = True AndAlso m_Sugg_Margin_NR.HasValue = True AndAlso Not Value.Equals(m_Sugg_Margin_NR)) Then
                m_Sugg_Margin_NR = Value
                NotifyPropertyChanged("Sugg_Margin_NR")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Update_Base_Case_Costs_YN
    '*
    '* Purpose: Get/set the update base case costs YN indicator for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Update_Base_Case_Costs_YN As String
        Get
            ' Returns the field as stored, which may be Nothing, an empty string or any text. No
            ' default is supplied.
            Return (m_Update_Base_Case_Costs_YN)
        End Get
        Set(Value As String)
            ' String.IsNullOrEmpty treats Nothing and "" alike, so going from Nothing to "" (or ""
            ' to Nothing) matches no branch and the field keeps its old form.
            If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN) = True) Then
                m_Update_Base_Case_Costs_YN = Value
                NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            ElseIf (String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN) = False And String.IsNullOrEmpty(Value) = True) Then
                m_Update_Base_Case_Costs_YN = Value
                NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            ElseIf (String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN) = False AndAlso Not Value.Equals(m_Update_Base_Case_Costs_YN)) Then
                m_Update_Base_Case_Costs_YN = Value
                NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Auto_Update_Cost_YN
    '*
    '* Purpose: Get/set the auto update cost YN indicator for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Auto_Update_Cost_YN As String
        Get
            ' Returns the stored text unchanged, with no trimming or upper-casing.
            Return (m_Auto_Update_Cost_YN)
        End Get
        Set(Value As String)
            ' Empty-to-filled branch. Any non-empty text is accepted; the setter does not restrict
            ' the flag to particular letters.
            If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Auto_Update_Cost_YN) = True) Then
                m_Auto_Update_Cost_YN = Value
                NotifyPropertyChanged("Auto_Update_Cost_YN")
            ElseIf (String.IsNullOrEmpty(m_Auto_Update_Cost_YN) = False And String.IsNullOrEmpty(Value) = True) Then
                m_Auto_Update_Cost_YN = Value
                NotifyPropertyChanged("Auto_Update_Cost_YN")
            ElseIf (String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Auto_Update_Cost_YN) = False AndAlso Not Value.Equals(m_Auto_Update_Cost_YN)) Then
                m_Auto_Update_Cost_YN = Value
                NotifyPropertyChanged("Auto_Update_Cost_YN")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Base_Item_ID
    '*
    '* Purpose: Get/set the Base Item ID for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Base_Item_ID As Decimal?
        Get
            ' Nothing means no base item is linked. A present value is returned exactly as stored.
            If m_Base_Item_ID.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Base_Item_ID, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' Linking a base item where none was stored notifies. The setter does not touch
            ' Base_Item_No, Base_Item_Name_TX or Base_Price_Nr, so the caller keeps those in step.
            If (Value.HasValue = True And m_Base_Item_ID.HasValue = False) Then
                m_Base_Item_ID = Value
                NotifyPropertyChanged("Base_Item_ID")
            ElseIf (m_Base_Item_ID.HasValue = True And Value.HasValue = False) Then
                m_Base_Item_ID = Value
                NotifyPropertyChanged("Base_Item_ID")
            ElseIf (Value.HasValue = True AndAlso m_Base_Item_ID.HasValue = True AndAlso Not Value.Equals(m_Base_Item_ID)) Then
                m_Base_Item_ID = Value
                NotifyPropertyChanged("Base_Item_ID")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Base_Item_No()
    '*
    '* Purpose: Get/set the Base Item Number for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Base_Item_No As String
        Get
            ' Returns the stored text, which may be Nothing or "".
            Return (m_Base_Item_No)
        End Get
        Set(Value As String)
            ' Null and "" count as the same empty state for change detection, as in the other
            ' string setters.
            If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Base_Item_No) = True) Then
                m_Base_Item_No = Value
                NotifyPropertyChanged("Base_Item_No")
            ElseIf (String.IsNullOrEmpty(m_Base_Item_No) = False And String.IsNullOrEmpty(Value) = True) Then
                m_Base_Item_No = Value
                NotifyPropertyChanged("Base_Item_No")
            ElseIf (String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Base_Item_No) = False AndAlso Not Value.Equals(m_Base_Item_No)) Then
                m_Base_Item_No = Value
                NotifyPropertyChanged("Base_Item_No")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Base_Price_Nr()
    '*
    '* Purpose: Get/set the Base Price for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Base_Price_Nr As Decimal?
        Get
            ' VB identifiers are case-insensitive, so m_Base_price_Nr and m_Base_Price_Nr name the
            ' same field. The literal passed to NotifyPropertyChanged is an ordinary string,
            ' though, so its spelling and case are exact.
            If m_Base_price_Nr.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Base_price_Nr, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' The base price is stored as given. NewBasePrice is not updated from it.
            If (Value.HasValue = True And m_Base_price_Nr.HasValue = False) Then
                m_Base_price_Nr = Value
                NotifyPropertyChanged("Base_Price_Nr")
            ElseIf (m_Base_price_Nr.HasValue = True And Value.HasValue = False) Then
                m_Base_price_Nr = Value
                NotifyPropertyChanged("Base_Price_Nr")
            ElseIf (Value.HasValue = True AndAlso m_Base_price_Nr.HasValue = True AndAlso Not Value.Equals(m_Base_price_Nr)) Then
                m_Base_price_Nr = Value
                NotifyPropertyChanged("Base_Price_Nr")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Base_Item_Name_TX()
    '*
    '* Purpose: Get/set the Base Item Name for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Base_Item_Name_TX As String
        Get
            ' Returns the stored name text without alteration.
            Return (m_Base_Item_Name_TX)
        End Get
        Set(Value As String)
            ' Any non-empty name is accepted, with no length or trimming rule applied.
            If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Base_Item_Name_TX) = True) Then
                m_Base_Item_Name_TX = Value
                NotifyPropertyChanged("Base_Item_Name_TX")
            ElseIf (String.IsNullOrEmpty(m_Base_Item_Name_TX) = False And String.IsNullOrEmpty(Value) = True) Then
                m_Base_Item_Name_TX = Value
                NotifyPropertyChanged("Base_Item_Name_TX")
            ElseIf (String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Base_Item_Name_TX) = False AndAlso Not Value.Equals(m_Base_Item_Name_TX)) Then
                m_Base_Item_Name_TX = Value
                NotifyPropertyChanged("Base_Item_Name_TX")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Base_Target_Margin_NR()
    '*
    '* Purpose: Get/set the Base Target Margin for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Base_Target_Margin_NR As Decimal?
        Get
            ' Empty means no target margin stored. Callers get Nothing rather than zero.
            If m_Base_Target_Margin_NR.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Base_Target_Margin_NR, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' Value stored without a range check; 0 is a real value distinct from Nothing.
            If (Value.HasValue = True And m_Base_Target_Margin_NR.HasValue = False) Then
                m_Base_Target_Margin_NR = Value
                NotifyPropertyChanged("Base_Target_Margin_NR")
            ElseIf (m_Base_Target_Margin_NR.HasValue = True And Value.HasValue = False) Then
                m_Base_Target_Margin_NR = Value
                NotifyPropertyChanged("Base_Target_Margin_NR")
            ElseIf (Value.HasValue = True AndAlso m_Base_Target_Margin_NR.HasValue = True AndAlso Not Value.Equals(m_Base_Target_Margin_NR)) Then
                m_Base_Target_Margin_NR = Value
                NotifyPropertyChanged("Base_Target_Margin_NR")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: NewBasePrice()
    '*
    '* Purpose: Get/set the New Base Price for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property NewBasePrice As Decimal?
        Get
            ' NewBasePrice has its own field and is independent of Base_Price_Nr; reading one
            ' never reflects assignments to the other.
            If m_NewBasePrice.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_NewBasePrice, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' Storing a first new base price notifies, even when it is 0.
            If (Value.HasValue = True And m_NewBasePrice.HasValue = False) Then
                m_NewBasePrice = Value
                NotifyPropertyChanged("NewBasePrice")
            ElseIf (m_NewBasePrice.HasValue = True And Value.HasValue = False) Then
                m_NewBasePrice = Value
                NotifyPropertyChanged("NewBasePrice")
            ElseIf (Value.HasValue = True AndAlso m_NewBasePrice.HasValue = True AndAlso Not Value.Equals(m_NewBasePrice)) Then
                m_NewBasePrice = Value
                NotifyPropertyChanged("NewBasePrice")
            End If
        End Set
    End Property


    '*************************************************************************************
    '* Type: Property                                       Name: Case_Qty_NR()
    '*
    '* Purpose: Get/set the Case Quantity for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Case_Qty_NR As Decimal?
        Get
            ' Returns the stored case quantity or Nothing. Zero is returned as zero.
            If m_Case_Qty_NR.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Case_Qty_NR, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' No check that the quantity is positive or whole; 0.5 or -1 is stored like any other
            ' number.
            If (Value.HasValue = True And m_Case_Qty_NR.HasValue = False) Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf (m_Case_Qty_NR.HasValue = True And Value.HasValue = False) Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf (Value.HasValue = True AndAlso m_Case_Qty_NR.HasValue = True AndAlso Not Value.Equals(m_Case_Qty_NR)) Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Store_ID()
    '*
    '* Purpose: Get/set the Store Identifier for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Store_ID As Decimal?
        Get
            ' Store_ID is a Decimal? like the other ids here, and Nothing means no store stored.
            If m_Store_ID.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Store_ID, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' Setting a store id where none was stored notifies. Warehouse_ID is not changed with
            ' it.
            If (Value.HasValue = True And m_Store_ID.HasValue = False) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf (m_Store_ID.HasValue = True And Value.HasValue = False) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf (Value.HasValue = True AndAlso m_Store_ID.HasValue = True AndAlso Not Value.Equals(m_Store_ID)) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Last_Price_Change_DT()
    '*
    '* Purpose: Get/set the Last Price Change Date for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Last_Price_Change_DT As Date?
        Get
            ' Date? getter: Nothing when empty, otherwise the stored date and time unchanged.
            If m_Last_Price_Change_DT.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Last_Price_Change_DT, Date)
            End If
        End Get
        Set(Value As Date?)
            ' Any Date is accepted, with no check against the present or against other dates.
            If (Value.HasValue = True And m_Last_Price_Change_DT.HasValue = False) Then
                m_Last_Price_Change_DT = Value
                NotifyPropertyChanged("Last_Price_Change_DT")
            ElseIf (m_Last_Price_Change_DT.HasValue = True And Value.HasValue = False) Then
                m_Last_Price_Change_DT = Value
                NotifyPropertyChanged("Last_Price_Change_DT")
            ElseIf (Value.HasValue = True AndAlso m_Last_Price_Change_DT.HasValue = True AndAlso Not Value.Equals(m_Last_Price_Change_DT)) Then
                m_Last_Price_Change_DT = Value
                NotifyPropertyChanged("Last_Price_Change_DT")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Min_Max_ID()
    '*
    '* Purpose: Get/set the Min Max ID for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Min_Max_ID As Decimal?
        Get
            ' Returns Nothing when no Min_Max_ID is stored.
            If m_Min_Max_ID.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Min_Max_ID, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' The id is stored as supplied. Order_Min_Qty_NR and Order_Max_Qty_NR are not changed
            ' with it.
            If (Value.HasValue = True And m_Min_Max_ID.HasValue = False) Then
                m_Min_Max_ID = Value
                NotifyPropertyChanged("Min_Max_ID")
            ElseIf (m_Min_Max_ID.HasValue = True And Value.HasValue = False) Then
                m_Min_Max_ID = Value
                NotifyPropertyChanged("Min_Max_ID")
            ElseIf (Value.HasValue = True AndAlso m_Min_Max_ID.HasValue = True AndAlso Not Value.Equals(m_Min_Max_ID)) Then
                m_Min_Max_ID = Value
                NotifyPropertyChanged("Min_Max_ID")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Warehouse_ID()
    '*
    '* Purpose: Get/set the Warehouse Identifier for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Warehouse_ID As Decimal?
        Get
            ' Returns the stored warehouse id or Nothing.
            If m_Warehouse_ID.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Warehouse_ID, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' Storing a first warehouse id notifies. It is independent of Store_ID.
            If (Value.HasValue = True And m_Warehouse_ID.HasValue = False) Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf (m_Warehouse_ID.HasValue = True And Value.HasValue = False) Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf (Value.HasValue = True AndAlso m_Warehouse_ID.HasValue = True AndAlso Not Value.Equals(m_Warehouse_ID)) Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Order_Min_Qty_NR()
    '*
    '* Purpose: Get/set the Order Minimum Quantity for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Order_Min_Qty_NR As Decimal?
        Get
            ' Returns the stored minimum or Nothing; zero is a real minimum, not an empty one.
            If m_Order_Min_Qty_NR.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Order_Min_Qty_NR, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' The minimum is stored without comparing it to Order_Max_Qty_NR, so a minimum of 10
            ' with a maximum of 5 is accepted.
            If (Value.HasValue = True And m_Order_Min_Qty_NR.HasValue = False) Then
                m_Order_Min_Qty_NR = Value
                NotifyPropertyChanged("Order_Min_Qty_NR")
            ElseIf (m_Order_Min_Qty_NR.HasValue = True And Value.HasValue = False) Then
                m_Order_Min_Qty_NR = Value
                NotifyPropertyChanged("Order_Min_Qty_NR")
            ElseIf (Value.HasValue = True AndAlso m_Order_Min_Qty_NR.HasValue = True AndAlso Not Value.Equals(m_Order_Min_Qty_NR)) Then
                m_Order_Min_Qty_NR = Value
                NotifyPropertyChanged("Order_Min_Qty_NR")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Order_Max_Qty_NR()
    '*
    '* Purpose: Get/set the Order Maximum Quantity for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Order_Max_Qty_NR As Decimal?
        Get
            ' Returns the stored maximum or Nothing.
            If m_Order_Max_Qty_NR.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Order_Max_Qty_NR, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' As with the minimum, no cross-check is made, and either bound may be set first.
            If (Value.HasValue = True And m_Order_Max_Qty_NR.HasValue = False) Then
                m_Order_Max_Qty_NR = Value
                NotifyPropertyChanged("Order_Max_Qty_NR")
            ElseIf (m_Order_Max_Qty_NR.HasValue = True And Value.HasValue = False) Then
                m_Order_Max_Qty_NR = Value
                NotifyPropertyChanged("Order_Max_Qty_NR")
            ElseIf (Value.HasValue = True AndAlso m_Order_Max_Qty_NR.HasValue = True AndAlso Not Value.Equals(m_Order_Max_Qty_NR)) Then
                m_Order_Max_Qty_NR = Value
                NotifyPropertyChanged("Order_Max_Qty_NR")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Primary_Item_Location_ID()
    '*
    '* Purpose: Get/set the Primary Item Location Identifier for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Primary_Item_Location_ID As Decimal?
        Get
            ' Nothing means no primary location id is stored.
            If m_Primary_Item_Location_ID.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Primary_Item_Location_ID, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' Setting the location id does not update Primary_Item_Location_Name_Tx; the two are
            ' kept in step by the caller.
            If (Value.HasValue = True And m_Primary_Item_Location_ID.HasValue = False) Then
                m_Primary_Item_Location_ID = Value
                NotifyPropertyChanged("Primary_Item_Location_ID")
            ElseIf (m_Primary_Item_Location_ID.HasValue = True And Value.HasValue = False) Then
                m_Primary_Item_Location_ID = Value
                NotifyPropertyChanged("Primary_Item_Location_ID")
            ElseIf (Value.HasValue = True AndAlso m_Primary_Item_Location_ID.HasValue = True AndAlso Not Value.Equals(m_Primary_Item_Location_ID)) Then
                m_Primary_Item_Location_ID = Value
                NotifyPropertyChanged("Primary_Item_Location_ID")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Primary_Item_Location_Name_Tx()
    '*
    '* Purpose: Get/set the Primary Item Location Name for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************
    Public Property Primary_Item_Location_Name_Tx As String
        Get
            ' Returns the stored location name, possibly Nothing or "".
            Return (m_Primary_Item_Location_Name_Tx)
        End Get
        Set(Value As String)
            ' Null and "" are treated as the same empty state.
            If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Primary_Item_Location_Name_Tx) = True) Then
                m_Primary_Item_Location_Name_Tx = Value
                NotifyPropertyChanged("Primary_Item_Location_Name_Tx")
            ElseIf (String.IsNullOrEmpty(m_Primary_Item_Location_Name_Tx) = False And String.IsNullOrEmpty(Value) = True) Then
                m_Primary_Item_Location_Name_Tx = Value
                NotifyPropertyChanged("Primary_Item_Location_Name_Tx")
            ElseIf (String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Primary_Item_Location_Name_Tx) = False AndAlso Not Value.Equals(m_Primary_Item_Location_Name_Tx)) Then
                m_Primary_Item_Location_Name_Tx = Value
                NotifyPropertyChanged("Primary_Item_Location_Name_Tx")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Secondary_Item_Location_ID()
    '*
    '* Purpose: Get/set the Secondary Item Location Identifier for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************

    Public Property Secondary_Item_Location_ID As Decimal?
        Get
            ' Nothing means no secondary location id is stored.
            If m_Secondary_Item_Location_ID.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Secondary_Item_Location_ID, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' Independent of the primary location: setting one never changes the other, and the
            ' same id may be held by both.
            If (Value.HasValue = True And m_Secondary_Item_Location_ID.HasValue = False) Then
                m_Secondary_Item_Location_ID = Value
                NotifyPropertyChanged("Secondary_Item_Location_ID")
            ElseIf (m_Secondary_Item_Location_ID.HasValue = True And Value.HasValue = False) Then
                m_Secondary_Item_Location_ID = Value
                NotifyPropertyChanged("Secondary_Item_Location_ID")
            ElseIf (Value.HasValue = True AndAlso m_Secondary_Item_Location_ID.HasValue = True AndAlso Not Value.Equals(m_Secondary_Item_Location_ID)) Then
                m_Secondary_Item_Location_ID = Value
                NotifyPropertyChanged("Secondary_Item_Location_ID")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Secondary_Item_Location_Name_TX()
    '*
    '* Purpose: Get/set the Secondary Item Location Name for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************
    Public Property Secondary_Item_Location_Name_TX As String
        Get
            ' Returns the stored secondary location name unchanged.
            Return (m_Secondary_Item_Location_Name_TX)
        End Get
        Set(Value As String)
            ' Any non-empty text is accepted as the name.
            If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Secondary_Item_Location_Name_TX) = True) Then
                m_Secondary_Item_Location_Name_TX = Value
                NotifyPropertyChanged("Secondary_Item_Location_Name_TX")
            ElseIf (String.IsNullOrEmpty(m_Secondary_Item_Location_Name_TX) = False And String.IsNullOrEmpty(Value) = True) Then
                m_Secondary_Item_Location_Name_TX = Value
                NotifyPropertyChanged("Secondary_Item_Location_Name_TX")
            ElseIf (String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Secondary_Item_Location_Name_TX) = False AndAlso Not Value.Equals(m_Secondary_Item_Location_Name_TX)) Then
                m_Secondary_Item_Location_Name_TX = Value
                NotifyPropertyChanged("Secondary_Item_Location_Name_TX")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: Parent_Item_ID()
    '*
    '* Purpose: Get/set the Parent Item Identifier for the CostChange entity
    '*
    '* Calls: Base class NotifyPropertyChanged Method
    '*
    '*************************************************************************************
    Public Property Parent_Item_ID() As Decimal?
        Get
            ' The () after the name makes no difference in VB: this is an ordinary property like
            ' the others.
            If m_Parent_Item_ID.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_Parent_Item_ID, Decimal)
            End If
        End Get
        Set(Value As Decimal?)
            ' Linking a parent item where none was stored notifies.
            If (Value.HasValue = True And m_Parent_Item_ID.HasValue = False) Then
                m_Parent_Item_ID = Value
                NotifyPropertyChanged("Parent_Item_ID")
            ElseIf (m_Parent_Item_ID.HasValue = True And Value.HasValue = False) Then
                m_Parent_Item_ID = Value
                NotifyPropertyChanged("Parent_Item_ID")
            ElseIf (Value.HasValue = True AndAlso m_Parent_Item_ID.HasValue = True AndAlso Not Value.Equals(m_Parent_Item_ID)) Then
                m_Parent_Item_ID = Value
                NotifyPropertyChanged("Parent_Item_ID")
            End If
        End Set
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: OriginalItem_ID
    '*
    '* Purpose: Get the original item id for the CostChange entity
    '*
    '*************************************************************************************
    Public ReadOnly Property OriginalItem_ID As Decimal?
        Get
            ' Read-only view of m_OrgItem_ID. The HasValue test gives the same result as returning
            ' the field directly, which the later Original properties do.
            If m_OrgItem_ID.HasValue = False Then
                Return Nothing
            Else
                Return CType(m_OrgItem_ID, Decimal)
            End If
        End Get
    End Property
    '*************************************************************************************
    '* Type: Property                                       Name: OriginalName_TX
    '*
    '* Purpose: Get the original name for the CostChange entity
    '*
    '*************************************************************************************
    Public ReadOnly Property OriginalName_TX As String
        Get
            ' Read-only: there is no setter and no notification, so this value changes only when
            ' m_OrgName_TX is written directly.
            Return (m_OrgName_TX)
        End Get
    End Property

    '*************************************************************************************
    '* Type: Property                                       Name: OriginalDesc_TX
    '*
    '* Purpose: Get the original description for the CostChange entity
    '*
    '*************************************************************************************
    Public ReadOnly Property OriginalDesc_TX As String
        Get
            ' Returns the stored description text as is, which may be Nothing.
            Return (m_OrgDesc_TX)
        End Get
    End Property

    ''' <summary>
    ''' From here on each Original property is a single getter returning its m_Org field directly;
    ''' none of them raises NotifyPropertyChanged.
    ''' </summary>
    Public ReadOnly Property OriginalStyle_TX As String
        Get
            Return (m_OrgStyle_TX)
        End Get
    End Property
    Public ReadOnly Property OriginalSize_TX As String
        Get
            Return (m_OrgSize_TX)
        End Get
    End Property
    ''' <summary>
    ''' A nullable field returned directly already yields Nothing when empty, so no HasValue test is
    ''' needed.
    ''' </summary>
    Public ReadOnly Property OriginalColor_ID As Decimal?
        Get
            Return (m_OrgColor_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_ID As Decimal?
        Get
            Return (m_OrgMfg_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Item_CD As String
        Get
            Return (m_OrgRef_Item_CD)
        End Get
    End Property
    Public ReadOnly Property OriginalImage_Url_TX As String
        Get
            Return (m_OrgImage_Url_TX)
        End Get
    End Property
    ''' <summary>
    ''' String flags are returned exactly as stored, with no default applied when the field is
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalTax_YN As String
        Get
            Return (m_OrgTax_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalFract_YN As String
        Get
            Return (m_OrgFract_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalPrompt_For_Price_YN As String
        Get
            Return (m_OrgPrompt_For_Price_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalPOS_Discountable_YN As String
        Get
            Return (m_OrgPOS_Discountable_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalVariable_Weight_YN As String
        Get
            Return (m_OrgVariable_Weight_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalFood_Stamps_YN As String
        Get
            Return (m_OrgFood_Stamps_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalRain_Check_YN As String
        Get
            Return (m_OrgRain_Check_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return (m_OrgCreat_BY)
        End Get
    End Property
    ''' <summary>
    ''' Returns the stored Date? directly; an empty field comes back as Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalCreat_DT As Date?
        Get
            Return (m_OrgCreat_DT)
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return (m_OrgMod_BY)
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT As Date?
        Get
            Return (m_OrgMod_DT)
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return (m_OrgActiv_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalUPC_TX As String
        Get
            Return (m_OrgUPC_TX)
        End Get
    End Property
    Public ReadOnly Property OriginalColor As String
        Get
            Return (m_OrgColor)
        End Get
    End Property
    Public ReadOnly Property OriginalItemType As String
        Get
            Return (m_OrgItemType)
        End Get
    End Property
    Public ReadOnly Property OriginalStart_Time_DT As Date?
        Get
            Return (m_OrgStart_Time_DT)
        End Get
    End Property
    ''' <summary>
    ''' OriginalNewPrice reads its own field and is not tied to NewBasePrice or any other read-write
    ''' property.
    ''' </summary>
    Public ReadOnly Property OriginalNewPrice As Decimal?
        Get
            Return (m_OrgNewPrice)
        End Get
    End Property
    Public ReadOnly Property OriginalPriceStore As Decimal?
        Get
            Return (m_OrgPriceStore)
        End Get
    End Property
    Public ReadOnly Property OriginalCustom As String
        Get
            Return (m_OrgCustom)
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Custom_ID As Decimal?
        Get
            Return (m_OrgRef_Custom_ID)
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Unit_CD As Decimal?
        Get
            Return (m_OrgRef_Unit_CD)
        End Get
    End Property
    Public ReadOnly Property OriginalUnit_Name_TX As String
        Get
            Return (m_OrgUnit_Name_TX)
        End Get
    End Property
    Public ReadOnly Property OriginalDeposit_Item_ID As Decimal?
        Get
            Return (m_OrgDeposit_Item_ID)
        End Get
    End Property
    ''' <summary>
    ''' OriginalTax1_ID through OriginalTax6_ID are separate fields, each returned on its own with
    ''' no ordering or uniqueness enforced among them.
    ''' </summary>
    Public ReadOnly Property OriginalTax1_ID As Decimal?
        Get
            Return (m_OrgTax1_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalTax2_ID As Decimal?
        Get
            Return (m_OrgTax2_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalTax3_ID As Decimal?
        Get
            Return (m_OrgTax3_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalTax4_ID As Decimal?
        Get
            Return (m_OrgTax4_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalTax5_ID As Decimal?
        Get
            Return (m_OrgTax5_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalTax6_ID As Decimal?
        Get
            Return (m_OrgTax6_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalVendorPartNo As String
        Get
            Return (m_OrgVendorPartNo)
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_ID As Decimal?
        Get
            Return (m_OrgVendor_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalMin_Qty_NR As Decimal?
        Get
            Return (m_OrgMin_Qty_NR)
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_Qty_NR As Decimal?
        Get
            Return (m_OrgOrder_Qty_NR)
        End Get
    End Property
    Public ReadOnly Property OriginalCost_Start_Time_DT As Date?
        Get
            Return (m_OrgCost_Start_Time_DT)
        End Get
    End Property
    ''' <summary>
    ''' OriginalCost and OriginalNewCost read separate fields, and neither is derived from the other
    ''' here.
    ''' </summary>
    Public ReadOnly Property OriginalCost As Decimal?
        Get
            Return (m_OrgCost)
        End Get
    End Property
    Public ReadOnly Property OriginalNewCost As Decimal?
        Get
            Return (m_OrgNewCost)
        End Get
    End Property
    Public ReadOnly Property OriginalPart_ID As Decimal?
        Get
            Return (m_OrgPart_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_YN As String
        Get
            Return (m_OrgOrder_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_Item_ID As Decimal?
        Get
            Return (m_OrgOrder_Item_ID)
        End Get
    End Property
    ''' <summary>
    ''' Category, sub-category and department ids are returned independently; nothing here checks
    ''' that they agree with one another.
    ''' </summary>
    Public ReadOnly Property OriginalCategory_ID As Decimal?
        Get
            Return (m_OrgCategory_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalSub_Category_ID As Decimal?
        Get
            Return (m_OrgSub_Category_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalDept_ID As Decimal?
        Get
            Return (m_OrgDept_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_Type_CD As Decimal?
        Get
            Return (m_OrgMfg_Type_CD)
        End Get
    End Property
    Public ReadOnly Property OriginalDiscontinued_YN As String
        Get
            Return (m_OrgDiscontinued_YN)
        End Get
    End Property
    ''' <summary>
    ''' Returned as stored; the getter neither checks nor normalises the flag text.
    ''' </summary>
    Public ReadOnly Property OriginalTransmitToScale_YN As String
        Get
            Return (m_OrgTransmitToScale_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalCalculateQtyFromPrice_YN As String
        Get
            Return (m_OrgCalculateQtyFromPrice_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalSendSpecialPrices_YN As String
        Get
            Return (m_OrgSendSpecialPrices_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalPLU_TX As String
        Get
            Return (m_OrgPLU_TX)
        End Get
    End Property
    Public ReadOnly Property OriginalOverride_Desc_YN As String
        Get
            Return (m_OrgOverride_Desc_YN)
        End Get
    End Property
    ''' <summary>
    ''' Last read-only property: the stored scale description is returned directly and may be
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalScale_Desc_TX As String
        Get
            Return (m_OrgScale_Desc_TX)
        End Get
    End Property
#End Region
End Class
