' Holds a set of item attributes as public properties over private m_ fields, as one part of the
' partial class V_Item, which inherits GalriVik.BaseBizDataObject. Numeric attributes are Decimal?
' and the rest are String. Each setter first assigns the field and then calls the inherited
' NotifyPropertyChanged with the property's own name, but only when the stored value really
' changes, so assigning the current value again raises nothing. Decimal? setters treat Nothing as
' a state distinct from every number, including zero. String setters treat Nothing and the empty
' string as one state. Getters have no side effects and can be called in any order.
Partial Public Class V_Item
    Inherits GalriVik.BaseBizDataObject
#Region "Private Field Members (m_*)"
#End Region
#Region "Public Properties (Tax6_ID, Deposit_Item_Name_TX, Inventory_Qty_NR, Average_Margin_Cost_NR, Catalog_Margin_Cost_NR, Discontinued_YN, TransmitToScale_YN, DeleteFromScale_YN, CalculateQtyFromPrice_YN, SendSpecialPrices_YN, PLU_TX, Override_Desc_YN, Scale_Desc_TX, Wrapped_Tare_Wght_NR, Unwrapped_Tare_Wght_NR, Ingredients_TX, Ingredients_ID, Shelf_Life_TX, Product_Life_TX, Desc_Font_Size_NR, Ingredient_Font_Size_NR, Dept_Num_ID, Target_Margin_NR, Store_Ingredients_TX, Store_Name_TX, No_Name_Overwrite_YN, No_Ingredients_Overwrite_YN, Label_Format_TX, Force_Tare_YN, Product_Group_TX, Update_Base_Case_Costs_YN, Auto_Update_Cost_YN, Web_Item_YN)"
    Public Property Tax6_ID As Decimal?
        Get
            ' The getter rebuilds a Nullable from the field: an empty Decimal? when there is no
            ' value, otherwise a new Decimal? around the same number. Because Decimal? is a
            ' structure, the caller gets a copy either way and cannot alter m_Tax6_ID through it.
            Dim myNullableResult As Decimal?
            If Not (Me.m_Tax6_ID.HasValue) Then
                myNullableResult = New Decimal?
            Else
                myNullableResult = New Decimal?(Me.m_Tax6_ID.Value)
            End If
            Return myNullableResult
        End Get
        Set(ByVal value As Decimal?)
            ' Three branches decide whether a change happened: empty to number, number to empty,
            ' or number to a different number. When both sides are empty, or both hold equal
            ' numbers, no branch fires and no notification is raised. The first two tests use And,
            ' so both sides are evaluated, but reading HasValue has no effect beyond the test.
            If (value.HasValue And Not Me.m_Tax6_ID.HasValue) Then
                Me.m_Tax6_ID = value
                Me.NotifyPropertyChanged("Tax6_ID")
            ElseIf (Me.m_Tax6_ID.HasValue And Not value.HasValue) Then
                ' Clearing counts as a change only when a number was stored. For example, stored 0
                ' and set Nothing lands here, because 0 is a value and not an empty state.
                Me.m_Tax6_ID = value
                Me.NotifyPropertyChanged("Tax6_ID")
            ElseIf (value.HasValue AndAlso Me.m_Tax6_ID.HasValue AndAlso Not value.Equals(Me.m_Tax6_ID)) Then
                ' Equals compares Decimal values numerically and ignores scale. Stored 1.0 and set
                ' 1.00 are equal, so this branch is skipped and the field keeps 1.0. Stored 1.0
                ' and set 1.5 differ, so the field is replaced before the notification, and a
                ' handler reading Tax6_ID sees 1.5.
                Me.m_Tax6_ID = value
                Me.NotifyPropertyChanged("Tax6_ID")
            End If
        End Set
    End Property
    Public Property Deposit_Item_Name_TX As String
        Get
            ' The getter returns the field exactly as stored, so a caller can see either Nothing
            ' or an empty string depending on earlier assignments; the setter never converts one
            ' into the other.
            Return Me.m_Deposit_Item_Name_TX
        End Get
        Set(ByVal value As String)
            ' These tests mirror the Decimal? setters, with IsNullOrEmpty as the empty test. Trace
            ' stored Nothing and set "": the first test fails because value is empty, the second
            ' because the field is empty, and the third because value is empty. The field stays
            ' Nothing and nothing is raised.
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_Deposit_Item_Name_TX)) Then
                Me.m_Deposit_Item_Name_TX = value
                Me.NotifyPropertyChanged("Deposit_Item_Name_TX")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_Deposit_Item_Name_TX) And [String].IsNullOrEmpty(value)) Then
                ' A change from non-empty to empty fires here and stores the incoming value as
                ' given. Stored "abc" and set "" leaves "" in the field; set Nothing leaves
                ' Nothing.
                Me.m_Deposit_Item_Name_TX = value
                Me.NotifyPropertyChanged("Deposit_Item_Name_TX")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_Deposit_Item_Name_TX) AndAlso Not value.Equals(Me.m_Deposit_Item_Name_TX)) Then
                ' AndAlso stops before value.Equals when value is Nothing, which would otherwise
                ' throw a NullReferenceException. Equals is ordinal and case-sensitive, so "abc"
                ' replaced by "ABC" counts as a change and notifies.
                Me.m_Deposit_Item_Name_TX = value
                Me.NotifyPropertyChanged("Deposit_Item_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The change test works like Tax6_ID. Assigning 5 when 5.00 is stored raises nothing and keeps
    ''' 5.00. Assigning 0 when Nothing is stored fills the field and notifies.
    ''' </summary>
    Public Property Inventory_Qty_NR As Decimal?
        Get
            Dim myNullableResult As Decimal?
            If Not (Me.m_Inventory_Qty_NR.HasValue) Then
                myNullableResult = New Decimal?
            Else
                myNullableResult = New Decimal?(Me.m_Inventory_Qty_NR.Value)
            End If
            Return myNullableResult
        End Get
        Set(ByVal value As Decimal?)
            If (value.HasValue And Not Me.m_Inventory_Qty_NR.HasValue) Then
                Me.m_Inventory_Qty_NR = value
                Me.NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf (Me.m_Inventory_Qty_NR.HasValue And Not value.HasValue) Then
                Me.m_Inventory_Qty_NR = value
                Me.NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf (value.HasValue AndAlso Me.m_Inventory_Qty_NR.HasValue AndAlso Not value.Equals(Me.m_Inventory_Qty_NR)) Then
                Me.m_Inventory_Qty_NR = value
                Me.NotifyPropertyChanged("Inventory_Qty_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The setter applies no range check and negative numbers take the same path as positive ones.
    ''' Stored -2 and set 3 replaces the field and notifies, so any bounds would have to be enforced
    ''' outside this setter.
    ''' </summary>
    Public Property Average_Margin_Cost_NR As Decimal?
        Get
            Dim myNullableResult As Decimal?
            If Not (Me.m_Average_Margin_Cost_NR.HasValue) Then
                myNullableResult = New Decimal?
            Else
                myNullableResult = New Decimal?(Me.m_Average_Margin_Cost_NR.Value)
            End If
            Return myNullableResult
        End Get
        Set(ByVal value As Decimal?)
            If (value.HasValue And Not Me.m_Average_Margin_Cost_NR.HasValue) Then
                Me.m_Average_Margin_Cost_NR = value
                Me.NotifyPropertyChanged("Average_Margin_Cost_NR")
            ElseIf (Me.m_Average_Margin_Cost_NR.HasValue And Not value.HasValue) Then
                Me.m_Average_Margin_Cost_NR = value
                Me.NotifyPropertyChanged("Average_Margin_Cost_NR")
            ElseIf (value.HasValue AndAlso Me.m_Average_Margin_Cost_NR.HasValue AndAlso Not value.Equals(Me.m_Average_Margin_Cost_NR)) Then
                Me.m_Average_Margin_Cost_NR = value
                Me.NotifyPropertyChanged("Average_Margin_Cost_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only m_Catalog_Margin_Cost_NR is read or written here. Nothing ties this value to
    ''' Average_Margin_Cost_NR, so changing one notifies under its own name and leaves the other
    ''' untouched.
    ''' </summary>
    Public Property Catalog_Margin_Cost_NR As Decimal?
        Get
            Dim myNullableResult As Decimal?
            If Not (Me.m_Catalog_Margin_Cost_NR.HasValue) Then
                myNullableResult = New Decimal?
            Else
                myNullableResult = New Decimal?(Me.m_Catalog_Margin_Cost_NR.Value)
            End If
            Return myNullableResult
        End Get
        Set(ByVal value As Decimal?)
            If (value.HasValue And Not Me.m_Catalog_Margin_Cost_NR.HasValue) Then
                Me.m_Catalog_Margin_Cost_NR = value
                Me.NotifyPropertyChanged("Catalog_Margin_Cost_NR")
            ElseIf (Me.m_Catalog_Margin_Cost_NR.HasValue And Not value.HasValue) Then
                Me.m_Catalog_Margin_Cost_NR = value
                Me.NotifyPropertyChanged("Catalog_Margin_Cost_NR")
            ElseIf (value.HasValue AndAlso Me.m_Catalog_Margin_Cost_NR.HasValue AndAlso Not value.Equals(Me.m_Catalog_Margin_Cost_NR)) Then
                Me.m_Catalog_Margin_Cost_NR = value
                Me.NotifyPropertyChanged("Catalog_Margin_Cost_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A string of only spaces is not empty for IsNullOrEmpty. Stored Nothing and set " " takes the
    ''' first branch, stores the spaces and notifies.
    ''' </summary>
    Public Property Discontinued_YN As String
        Get
            Return Me.m_Discontinued_YN
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_Discontinued_YN)) Then
                Me.m_Discontinued_YN = value
                Me.NotifyPropertyChanged("Discontinued_YN")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_Discontinued_YN) And [String].IsNullOrEmpty(value)) Then
                Me.m_Discontinued_YN = value
                Me.NotifyPropertyChanged("Discontinued_YN")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_Discontinued_YN) AndAlso Not value.Equals(Me.m_Discontinued_YN)) Then
                Me.m_Discontinued_YN = value
                Me.NotifyPropertyChanged("Discontinued_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' No trimming is done before comparing. Stored "abc" and set "abc " (with a trailing space)
    ''' differ, so the field is replaced and a notification is raised.
    ''' </summary>
    Public Property TransmitToScale_YN As String
        Get
            Return Me.m_TransmitToScale_YN
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_TransmitToScale_YN)) Then
                Me.m_TransmitToScale_YN = value
                Me.NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_TransmitToScale_YN) And [String].IsNullOrEmpty(value)) Then
                Me.m_TransmitToScale_YN = value
                Me.NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_TransmitToScale_YN) AndAlso Not value.Equals(Me.m_TransmitToScale_YN)) Then
                Me.m_TransmitToScale_YN = value
                Me.NotifyPropertyChanged("TransmitToScale_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Assigning the same text twice, such as "abc" then "abc", changes nothing the second time and
    ''' raises nothing. Code that sets this property in a loop produces a notification only on a
    ''' real change.
    ''' </summary>
    Public Property DeleteFromScale_YN As String
        Get
            Return Me.m_DeleteFromScale_YN
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_DeleteFromScale_YN)) Then
                Me.m_DeleteFromScale_YN = value
                Me.NotifyPropertyChanged("DeleteFromScale_YN")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_DeleteFromScale_YN) And [String].IsNullOrEmpty(value)) Then
                Me.m_DeleteFromScale_YN = value
                Me.NotifyPropertyChanged("DeleteFromScale_YN")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_DeleteFromScale_YN) AndAlso Not value.Equals(Me.m_DeleteFromScale_YN)) Then
                Me.m_DeleteFromScale_YN = value
                Me.NotifyPropertyChanged("DeleteFromScale_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The name passed to NotifyPropertyChanged is a string literal that the compiler does not
    ''' check against the property. Renaming CalculateQtyFromPrice_YN without editing all three
    ''' literals would raise notifications under the old name.
    ''' </summary>
    Public Property CalculateQtyFromPrice_YN As String
        Get
            Return Me.m_CalculateQtyFromPrice_YN
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_CalculateQtyFromPrice_YN)) Then
                Me.m_CalculateQtyFromPrice_YN = value
                Me.NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_CalculateQtyFromPrice_YN) And [String].IsNullOrEmpty(value)) Then
                Me.m_CalculateQtyFromPrice_YN = value
                Me.NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_CalculateQtyFromPrice_YN) AndAlso Not value.Equals(Me.m_CalculateQtyFromPrice_YN)) Then
                Me.m_CalculateQtyFromPrice_YN = value
                Me.NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clearing to either Nothing or "" notifies once. Clearing again, for example Nothing followed
    ''' by "", hits no branch because both count as empty, so only the first clear notifies.
    ''' </summary>
    Public Property SendSpecialPrices_YN As String
        Get
            Return Me.m_SendSpecialPrices_YN
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_SendSpecialPrices_YN)) Then
                Me.m_SendSpecialPrices_YN = value
                Me.NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_SendSpecialPrices_YN) And [String].IsNullOrEmpty(value)) Then
                Me.m_SendSpecialPrices_YN = value
                Me.NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_SendSpecialPrices_YN) AndAlso Not value.Equals(Me.m_SendSpecialPrices_YN)) Then
                Me.m_SendSpecialPrices_YN = value
                Me.NotifyPropertyChanged("SendSpecialPrices_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Because PLU_TX is a String, "0123" and "123" are different values and switching between them
    ''' notifies. In the Decimal? properties, 0123 and 123 would be equal numbers.
    ''' </summary>
    Public Property PLU_TX As String
        Get
            Return Me.m_PLU_TX
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_PLU_TX)) Then
                Me.m_PLU_TX = value
                Me.NotifyPropertyChanged("PLU_TX")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_PLU_TX) And [String].IsNullOrEmpty(value)) Then
                Me.m_PLU_TX = value
                Me.NotifyPropertyChanged("PLU_TX")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_PLU_TX) AndAlso Not value.Equals(Me.m_PLU_TX)) Then
                Me.m_PLU_TX = value
                Me.NotifyPropertyChanged("PLU_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The setter reads only the incoming value and m_Override_Desc_YN, never another property. It
    ''' can be assigned before or after Scale_Desc_TX without changing either result.
    ''' </summary>
    Public Property Override_Desc_YN As String
        Get
            Return Me.m_Override_Desc_YN
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_Override_Desc_YN)) Then
                Me.m_Override_Desc_YN = value
                Me.NotifyPropertyChanged("Override_Desc_YN")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_Override_Desc_YN) And [String].IsNullOrEmpty(value)) Then
                Me.m_Override_Desc_YN = value
                Me.NotifyPropertyChanged("Override_Desc_YN")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_Override_Desc_YN) AndAlso Not value.Equals(Me.m_Override_Desc_YN)) Then
                Me.m_Override_Desc_YN = value
                Me.NotifyPropertyChanged("Override_Desc_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text is kept as given, with no trimming or length limit. A description with embedded line
    ''' breaks is stored exactly, and a difference in any single character, including a line break,
    ''' counts as a change.
    ''' </summary>
    Public Property Scale_Desc_TX As String
        Get
            Return Me.m_Scale_Desc_TX
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_Scale_Desc_TX)) Then
                Me.m_Scale_Desc_TX = value
                Me.NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_Scale_Desc_TX) And [String].IsNullOrEmpty(value)) Then
                Me.m_Scale_Desc_TX = value
                Me.NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_Scale_Desc_TX) AndAlso Not value.Equals(Me.m_Scale_Desc_TX)) Then
                Me.m_Scale_Desc_TX = value
                Me.NotifyPropertyChanged("Scale_Desc_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Fractional values are compared numerically. Stored 0.250 and set 0.25 are equal, so the
    ''' field keeps 0.250 and nothing is raised; stored 0.25 and set 0.26 differ, so the field is
    ''' replaced and notifies.
    ''' </summary>
    Public Property Wrapped_Tare_Wght_NR As Decimal?
        Get
            Dim myNullableResult As Decimal?
            If Not (Me.m_Wrapped_Tare_Wght_NR.HasValue) Then
                myNullableResult = New Decimal?
            Else
                myNullableResult = New Decimal?(Me.m_Wrapped_Tare_Wght_NR.Value)
            End If
            Return myNullableResult
        End Get
        Set(ByVal value As Decimal?)
            If (value.HasValue And Not Me.m_Wrapped_Tare_Wght_NR.HasValue) Then
                Me.m_Wrapped_Tare_Wght_NR = value
                Me.NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf (Me.m_Wrapped_Tare_Wght_NR.HasValue And Not value.HasValue) Then
                Me.m_Wrapped_Tare_Wght_NR = value
                Me.NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf (value.HasValue AndAlso Me.m_Wrapped_Tare_Wght_NR.HasValue AndAlso Not value.Equals(Me.m_Wrapped_Tare_Wght_NR)) Then
                Me.m_Wrapped_Tare_Wght_NR = value
                Me.NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' An empty result reaches the caller as a Decimal? without a value, and reading .Value on it
    ''' throws InvalidOperationException. Check HasValue first; GetValueOrDefault would return 0 and
    ''' hide the empty state.
    ''' </summary>
    Public Property Unwrapped_Tare_Wght_NR As Decimal?
        Get
            Dim myNullableResult As Decimal?
            If Not (Me.m_Unwrapped_Tare_Wght_NR.HasValue) Then
                myNullableResult = New Decimal?
            Else
                myNullableResult = New Decimal?(Me.m_Unwrapped_Tare_Wght_NR.Value)
            End If
            Return myNullableResult
        End Get
        Set(ByVal value As Decimal?)
            If (value.HasValue And Not Me.m_Unwrapped_Tare_Wght_NR.HasValue) Then
                Me.m_Unwrapped_Tare_Wght_NR = value
                Me.NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf (Me.m_Unwrapped_Tare_Wght_NR.HasValue And Not value.HasValue) Then
                Me.m_Unwrapped_Tare_Wght_NR = value
                Me.NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf (value.HasValue AndAlso Me.m_Unwrapped_Tare_Wght_NR.HasValue AndAlso Not value.Equals(Me.m_Unwrapped_Tare_Wght_NR)) Then
                Me.m_Unwrapped_Tare_Wght_NR = value
                Me.NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The setter touches only m_Ingredients_TX. Assigning it neither changes nor clears
    ''' Ingredients_ID, and each property notifies only under its own name.
    ''' </summary>
    Public Property Ingredients_TX As String
        Get
            Return Me.m_Ingredients_TX
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_Ingredients_TX)) Then
                Me.m_Ingredients_TX = value
                Me.NotifyPropertyChanged("Ingredients_TX")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_Ingredients_TX) And [String].IsNullOrEmpty(value)) Then
                Me.m_Ingredients_TX = value
                Me.NotifyPropertyChanged("Ingredients_TX")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_Ingredients_TX) AndAlso Not value.Equals(Me.m_Ingredients_TX)) Then
                Me.m_Ingredients_TX = value
                Me.NotifyPropertyChanged("Ingredients_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' There is no rounding or integer check, so a fractional value such as 2.5 is stored as given.
    ''' Stored 2 and set 2.0 are equal numbers, which means no change and no notification.
    ''' </summary>
    Public Property Ingredients_ID As Decimal?
        Get
            Dim myNullableResult As Decimal?
            If Not (Me.m_Ingredients_ID.HasValue) Then
                myNullableResult = New Decimal?
            Else
                myNullableResult = New Decimal?(Me.m_Ingredients_ID.Value)
            End If
            Return myNullableResult
        End Get
        Set(ByVal value As Decimal?)
            If (value.HasValue And Not Me.m_Ingredients_ID.HasValue) Then
                Me.m_Ingredients_ID = value
                Me.NotifyPropertyChanged("Ingredients_ID")
            ElseIf (Me.m_Ingredients_ID.HasValue And Not value.HasValue) Then
                Me.m_Ingredients_ID = value
                Me.NotifyPropertyChanged("Ingredients_ID")
            ElseIf (value.HasValue AndAlso Me.m_Ingredients_ID.HasValue AndAlso Not value.Equals(Me.m_Ingredients_ID)) Then
                Me.m_Ingredients_ID = value
                Me.NotifyPropertyChanged("Ingredients_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A field that starts as Nothing counts as empty, just like "", so the first non-empty
    ''' assignment always takes the first branch and notifies. For example, stored "" and set "abc"
    ''' replaces the field.
    ''' </summary>
    Public Property Shelf_Life_TX As String
        Get
            Return Me.m_Shelf_Life_TX
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_Shelf_Life_TX)) Then
                Me.m_Shelf_Life_TX = value
                Me.NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_Shelf_Life_TX) And [String].IsNullOrEmpty(value)) Then
                Me.m_Shelf_Life_TX = value
                Me.NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_Shelf_Life_TX) AndAlso Not value.Equals(Me.m_Shelf_Life_TX)) Then
                Me.m_Shelf_Life_TX = value
                Me.NotifyPropertyChanged("Shelf_Life_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Equals here is ordinal, so two strings that look alike but use different characters, such as
    ''' a hyphen and a minus sign, count as different and notify.
    ''' </summary>
    Public Property Product_Life_TX As String
        Get
            Return Me.m_Product_Life_TX
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_Product_Life_TX)) Then
                Me.m_Product_Life_TX = value
                Me.NotifyPropertyChanged("Product_Life_TX")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_Product_Life_TX) And [String].IsNullOrEmpty(value)) Then
                Me.m_Product_Life_TX = value
                Me.NotifyPropertyChanged("Product_Life_TX")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_Product_Life_TX) AndAlso Not value.Equals(Me.m_Product_Life_TX)) Then
                Me.m_Product_Life_TX = value
                Me.NotifyPropertyChanged("Product_Life_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Zero and negative sizes pass without checks. Stored Nothing and set 0 notifies, and stored 0
    ''' and set Nothing notifies again, so toggling between them gives one notification per
    ''' assignment.
    ''' </summary>
    Public Property Desc_Font_Size_NR As Decimal?
        Get
            Dim myNullableResult As Decimal?
            If Not (Me.m_Desc_Font_Size_NR.HasValue) Then
                myNullableResult = New Decimal?
            Else
                myNullableResult = New Decimal?(Me.m_Desc_Font_Size_NR.Value)
            End If
            Return myNullableResult
        End Get
        Set(ByVal value As Decimal?)
            If (value.HasValue And Not Me.m_Desc_Font_Size_NR.HasValue) Then
                Me.m_Desc_Font_Size_NR = value
                Me.NotifyPropertyChanged("Desc_Font_Size_NR")
            ElseIf (Me.m_Desc_Font_Size_NR.HasValue And Not value.HasValue) Then
                Me.m_Desc_Font_Size_NR = value
                Me.NotifyPropertyChanged("Desc_Font_Size_NR")
            ElseIf (value.HasValue AndAlso Me.m_Desc_Font_Size_NR.HasValue AndAlso Not value.Equals(Me.m_Desc_Font_Size_NR)) Then
                Me.m_Desc_Font_Size_NR = value
                Me.NotifyPropertyChanged("Desc_Font_Size_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Setting Nothing when Nothing is stored hits none of the three branches. Clearing an already
    ''' empty value raises nothing, and the getter keeps returning an empty Decimal?.
    ''' </summary>
    Public Property Ingredient_Font_Size_NR As Decimal?
        Get
            Dim myNullableResult As Decimal?
            If Not (Me.m_Ingredient_Font_Size_NR.HasValue) Then
                myNullableResult = New Decimal?
            Else
                myNullableResult = New Decimal?(Me.m_Ingredient_Font_Size_NR.Value)
            End If
            Return myNullableResult
        End Get
        Set(ByVal value As Decimal?)
            If (value.HasValue And Not Me.m_Ingredient_Font_Size_NR.HasValue) Then
                Me.m_Ingredient_Font_Size_NR = value
                Me.NotifyPropertyChanged("Ingredient_Font_Size_NR")
            ElseIf (Me.m_Ingredient_Font_Size_NR.HasValue And Not value.HasValue) Then
                Me.m_Ingredient_Font_Size_NR = value
                Me.NotifyPropertyChanged("Ingredient_Font_Size_NR")
            ElseIf (value.HasValue AndAlso Me.m_Ingredient_Font_Size_NR.HasValue AndAlso Not value.Equals(Me.m_Ingredient_Font_Size_NR)) Then
                Me.m_Ingredient_Font_Size_NR = value
                Me.NotifyPropertyChanged("Ingredient_Font_Size_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The setter does no arithmetic on the value, so any Decimal is stored without overflow or
    ''' rounding. Only the HasValue tests and Equals decide whether the field is replaced.
    ''' </summary>
    Public Property Dept_Num_ID As Decimal?
        Get
            Dim myNullableResult As Decimal?
            If Not (Me.m_Dept_Num_ID.HasValue) Then
                myNullableResult = New Decimal?
            Else
                myNullableResult = New Decimal?(Me.m_Dept_Num_ID.Value)
            End If
            Return myNullableResult
        End Get
        Set(ByVal value As Decimal?)
            If (value.HasValue And Not Me.m_Dept_Num_ID.HasValue) Then
                Me.m_Dept_Num_ID = value
                Me.NotifyPropertyChanged("Dept_Num_ID")
            ElseIf (Me.m_Dept_Num_ID.HasValue And Not value.HasValue) Then
                Me.m_Dept_Num_ID = value
                Me.NotifyPropertyChanged("Dept_Num_ID")
            ElseIf (value.HasValue AndAlso Me.m_Dept_Num_ID.HasValue AndAlso Not value.Equals(Me.m_Dept_Num_ID)) Then
                Me.m_Dept_Num_ID = value
                Me.NotifyPropertyChanged("Dept_Num_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' No value is derived from the cost properties. A new target such as 0.3 or 30 is stored as
    ''' given without scaling, and it notifies only when it differs numerically from the stored one.
    ''' </summary>
    Public Property Target_Margin_NR As Decimal?
        Get
            Dim myNullableResult As Decimal?
            If Not (Me.m_Target_Margin_NR.HasValue) Then
                myNullableResult = New Decimal?
            Else
                myNullableResult = New Decimal?(Me.m_Target_Margin_NR.Value)
            End If
            Return myNullableResult
        End Get
        Set(ByVal value As Decimal?)
            If (value.HasValue And Not Me.m_Target_Margin_NR.HasValue) Then
                Me.m_Target_Margin_NR = value
                Me.NotifyPropertyChanged("Target_Margin_NR")
            ElseIf (Me.m_Target_Margin_NR.HasValue And Not value.HasValue) Then
                Me.m_Target_Margin_NR = value
                Me.NotifyPropertyChanged("Target_Margin_NR")
            ElseIf (value.HasValue AndAlso Me.m_Target_Margin_NR.HasValue AndAlso Not value.Equals(Me.m_Target_Margin_NR)) Then
                Me.m_Target_Margin_NR = value
                Me.NotifyPropertyChanged("Target_Margin_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The setter does not read Ingredients_TX or No_Ingredients_Overwrite_YN. Assigning
    ''' Store_Ingredients_TX follows only its own change test, whatever those properties hold.
    ''' </summary>
    Public Property Store_Ingredients_TX As String
        Get
            Return Me.m_Store_Ingredients_TX
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_Store_Ingredients_TX)) Then
                Me.m_Store_Ingredients_TX = value
                Me.NotifyPropertyChanged("Store_Ingredients_TX")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_Store_Ingredients_TX) And [String].IsNullOrEmpty(value)) Then
                Me.m_Store_Ingredients_TX = value
                Me.NotifyPropertyChanged("Store_Ingredients_TX")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_Store_Ingredients_TX) AndAlso Not value.Equals(Me.m_Store_Ingredients_TX)) Then
                Me.m_Store_Ingredients_TX = value
                Me.NotifyPropertyChanged("Store_Ingredients_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Because Nothing and "" are one state here, a caller cannot switch between them once the
    ''' field is empty. Testing String.IsNullOrEmpty on the getter's result covers both.
    ''' </summary>
    Public Property Store_Name_TX As String
        Get
            Return Me.m_Store_Name_TX
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_Store_Name_TX)) Then
                Me.m_Store_Name_TX = value
                Me.NotifyPropertyChanged("Store_Name_TX")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_Store_Name_TX) And [String].IsNullOrEmpty(value)) Then
                Me.m_Store_Name_TX = value
                Me.NotifyPropertyChanged("Store_Name_TX")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_Store_Name_TX) AndAlso Not value.Equals(Me.m_Store_Name_TX)) Then
                Me.m_Store_Name_TX = value
                Me.NotifyPropertyChanged("Store_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' As a worked sequence, assigning Nothing, "abc", "abc", "" and then Nothing (starting from
    ''' Nothing) gives notifications 0, 1, 0, 1, 0. Only the move to "abc" and the clear to "" count
    ''' as changes.
    ''' </summary>
    Public Property No_Name_Overwrite_YN As String
        Get
            Return Me.m_No_Name_Overwrite_YN
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_No_Name_Overwrite_YN)) Then
                Me.m_No_Name_Overwrite_YN = value
                Me.NotifyPropertyChanged("No_Name_Overwrite_YN")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_No_Name_Overwrite_YN) And [String].IsNullOrEmpty(value)) Then
                Me.m_No_Name_Overwrite_YN = value
                Me.NotifyPropertyChanged("No_Name_Overwrite_YN")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_No_Name_Overwrite_YN) AndAlso Not value.Equals(Me.m_No_Name_Overwrite_YN)) Then
                Me.m_No_Name_Overwrite_YN = value
                Me.NotifyPropertyChanged("No_Name_Overwrite_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only m_No_Ingredients_Overwrite_YN is written here. Assigning this property changes no
    ''' ingredient text and raises no notification for Ingredients_TX or Store_Ingredients_TX.
    ''' </summary>
    Public Property No_Ingredients_Overwrite_YN As String
        Get
            Return Me.m_No_Ingredients_Overwrite_YN
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_No_Ingredients_Overwrite_YN)) Then
                Me.m_No_Ingredients_Overwrite_YN = value
                Me.NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_No_Ingredients_Overwrite_YN) And [String].IsNullOrEmpty(value)) Then
                Me.m_No_Ingredients_Overwrite_YN = value
                Me.NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_No_Ingredients_Overwrite_YN) AndAlso Not value.Equals(Me.m_No_Ingredients_Overwrite_YN)) Then
                Me.m_No_Ingredients_Overwrite_YN = value
                Me.NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The first two tests use And rather than AndAlso, so both IsNullOrEmpty calls run even when
    ''' the first is False. Since IsNullOrEmpty accepts Nothing, neither call can throw.
    ''' </summary>
    Public Property Label_Format_TX As String
        Get
            Return Me.m_Label_Format_TX
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_Label_Format_TX)) Then
                Me.m_Label_Format_TX = value
                Me.NotifyPropertyChanged("Label_Format_TX")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_Label_Format_TX) And [String].IsNullOrEmpty(value)) Then
                Me.m_Label_Format_TX = value
                Me.NotifyPropertyChanged("Label_Format_TX")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_Label_Format_TX) AndAlso Not value.Equals(Me.m_Label_Format_TX)) Then
                Me.m_Label_Format_TX = value
                Me.NotifyPropertyChanged("Label_Format_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The setter does not look at Wrapped_Tare_Wght_NR or Unwrapped_Tare_Wght_NR. It accepts a new
    ''' value even while both weights are Nothing.
    ''' </summary>
    Public Property Force_Tare_YN As String
        Get
            Return Me.m_Force_Tare_YN
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_Force_Tare_YN)) Then
                Me.m_Force_Tare_YN = value
                Me.NotifyPropertyChanged("Force_Tare_YN")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_Force_Tare_YN) And [String].IsNullOrEmpty(value)) Then
                Me.m_Force_Tare_YN = value
                Me.NotifyPropertyChanged("Force_Tare_YN")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_Force_Tare_YN) AndAlso Not value.Equals(Me.m_Force_Tare_YN)) Then
                Me.m_Force_Tare_YN = value
                Me.NotifyPropertyChanged("Force_Tare_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' String.Equals compares contents, not references. Stored "abc" and set an "abc" built by
    ''' concatenation at run time are equal, so no notification is raised.
    ''' </summary>
    Public Property Product_Group_TX As String
        Get
            Return Me.m_Product_Group_TX
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_Product_Group_TX)) Then
                Me.m_Product_Group_TX = value
                Me.NotifyPropertyChanged("Product_Group_TX")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_Product_Group_TX) And [String].IsNullOrEmpty(value)) Then
                Me.m_Product_Group_TX = value
                Me.NotifyPropertyChanged("Product_Group_TX")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_Product_Group_TX) AndAlso Not value.Equals(Me.m_Product_Group_TX)) Then
                Me.m_Product_Group_TX = value
                Me.NotifyPropertyChanged("Product_Group_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Reading this property never notifies. Only the setter's change branches call
    ''' NotifyPropertyChanged, and each assignment reaches at most one of them.
    ''' </summary>
    Public Property Update_Base_Case_Costs_YN As String
        Get
            Return Me.m_Update_Base_Case_Costs_YN
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_Update_Base_Case_Costs_YN)) Then
                Me.m_Update_Base_Case_Costs_YN = value
                Me.NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_Update_Base_Case_Costs_YN) And [String].IsNullOrEmpty(value)) Then
                Me.m_Update_Base_Case_Costs_YN = value
                Me.NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_Update_Base_Case_Costs_YN) AndAlso Not value.Equals(Me.m_Update_Base_Case_Costs_YN)) Then
                Me.m_Update_Base_Case_Costs_YN = value
                Me.NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The setter does not recompute any cost. It writes only m_Auto_Update_Cost_YN and notifies
    ''' under "Auto_Update_Cost_YN", so Average_Margin_Cost_NR and Catalog_Margin_Cost_NR keep their
    ''' values.
    ''' </summary>
    Public Property Auto_Update_Cost_YN As String
        Get
            Return Me.m_Auto_Update_Cost_YN
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_Auto_Update_Cost_YN)) Then
                Me.m_Auto_Update_Cost_YN = value
                Me.NotifyPropertyChanged("Auto_Update_Cost_YN")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_Auto_Update_Cost_YN) And [String].IsNullOrEmpty(value)) Then
                Me.m_Auto_Update_Cost_YN = value
                Me.NotifyPropertyChanged("Auto_Update_Cost_YN")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_Auto_Update_Cost_YN) AndAlso Not value.Equals(Me.m_Auto_Update_Cost_YN)) Then
                Me.m_Auto_Update_Cost_YN = value
                Me.NotifyPropertyChanged("Auto_Update_Cost_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored "abc" and set Nothing takes the second branch: the field becomes Nothing and a
    ''' notification is raised. Assigning "abc" again then takes the first branch and notifies, so a
    ''' clear followed by a restore gives two notifications.
    ''' </summary>
    Public Property Web_Item_YN As String
        Get
            Return Me.m_Web_Item_YN
        End Get
        Set(ByVal value As String)
            If (Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(Me.m_Web_Item_YN)) Then
                Me.m_Web_Item_YN = value
                Me.NotifyPropertyChanged("Web_Item_YN")
            ElseIf (Not [String].IsNullOrEmpty(Me.m_Web_Item_YN) And [String].IsNullOrEmpty(value)) Then
                Me.m_Web_Item_YN = value
                Me.NotifyPropertyChanged("Web_Item_YN")
            ElseIf (Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(Me.m_Web_Item_YN) AndAlso Not value.Equals(Me.m_Web_Item_YN)) Then
                Me.m_Web_Item_YN = value
                Me.NotifyPropertyChanged("Web_Item_YN")
            End If
        End Set
    End Property
#End Region
End Class
