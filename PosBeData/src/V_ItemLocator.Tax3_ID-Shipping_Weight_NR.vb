' Holds a set of item values as private fields behind public properties of a partial class derived
' from BaseBizDataObject: tax and reference identifiers, inventory quantity and cost, scale and
' ingredient text, web catalog fields, two dates and a shipping weight. Each getter hands back its
' field's value, and each setter decides whether the incoming value counts as a change. It stores
' and reports a value only when it does. Reporting goes through the inherited
' NotifyPropertyChanged, called after the field is written, with the property's own name as the
' argument. No property reads or writes another's field, so properties can be set in any order and
' one assignment never triggers notifications for others.
Imports Newtonsoft.Json
Imports PosBeData.My.Resources
Imports PosCommon.ApplicationParameters
Imports EventEmitter
Imports GalriVik
Partial Public Class V_ItemLocator
    Inherits BaseBizDataObject
    ''' <summary>
    ''' Each field is written by the matching setter below. A new instance starts with every field
    ''' at Nothing, so every property reads Nothing until something assigns it.
    ''' </summary>
    Private m_Tax3_ID As System.Nullable(Of Decimal)
    Private m_Tax4_ID As System.Nullable(Of Decimal)
    Private m_Tax5_ID As System.Nullable(Of Decimal)
    Private m_Tax6_ID As System.Nullable(Of Decimal)
    Private m_Ref_Custom_ID As System.Nullable(Of Decimal)
    Private m_Inventory_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' String fields can end up holding either Nothing or an empty string, and the getters return
    ''' whichever was stored, even though the setters treat both as the same empty state.
    ''' </summary>
    Private m_Discontinued_YN As String
    Private m_TransmitToScale_YN As String
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    Private m_PLU_TX As String
    Private m_Scale_Desc_TX As String
    Private m_Override_Desc_YN As String
    Private m_Wrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_Unwrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_Ingredients_TX As String
    Private m_Ingredients_ID As System.Nullable(Of Decimal)
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    Private m_Web_Item_YN As String
    Private m_Web_Deactivate_YN As String
    Private m_Ref_Web_Category_ID As System.Nullable(Of Decimal)
    Private m_Web_Category_Num_TX As String
    Private m_WebCatName As String
    Private m_Web_Link_ID As System.Nullable(Of Decimal)
    Private m_Cost_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Both date fields are nullable, so an unknown date is held as Nothing rather than as
    ''' Date.MinValue.
    ''' </summary>
    Private m_LastCount_DT As System.Nullable(Of Date)
    Private m_Store_Ingredients_TX As String
    Private m_Last_Sale_DT As System.Nullable(Of Date)
    Private m_Web_Inventory_Item_ID As String
    Private m_Website_Title_TX As String
    Private m_Website_Handle_TX As String
    Private m_Shipping_Weight_NR As System.Nullable(Of Decimal)
#Region "Properties"
    ''' <summary>
    '''Tax3_ID
    ''' </summary>
    Public Property Tax3_ID() As System.Nullable(Of Decimal)
        Get
            ' CType on an empty nullable would throw InvalidOperationException, so the empty case
            ' is handled first. The value branch unwraps and re-wraps the decimal, which yields
            ' the same value; Nullable is a structure, so the caller receives its own copy.
            If m_Tax3_ID Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Tax3_ID, Decimal))
            End If
        End Get
        Set(Value As System.Nullable(Of Decimal))
            ' Only three transitions count as a change: empty to value, value to empty, and one
            ' value to a different value. When both sides are Nothing, or both hold equal
            ' decimals, no branch matches, and the field and notifications are left untouched.
            If Not Value Is Nothing And m_Tax3_ID Is Nothing Then
                m_Tax3_ID = Value
                ' The field is assigned before NotifyPropertyChanged runs, so anything reacting to
                ' the notification and reading Tax3_ID already sees the new value.
                NotifyPropertyChanged("Tax3_ID")
            ElseIf Not m_Tax3_ID Is Nothing And Value Is Nothing Then
                ' Assigning Nothing while a value is stored clears the field and notifies.
                ' Afterwards the getter returns Nothing, not zero.
                m_Tax3_ID = Value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Tax3_ID Is Nothing AndAlso Not Value.Equals(m_Tax3_ID) Then
                ' Nullable.Equals compares the underlying decimals, and decimal equality ignores
                ' scale. If 1.0 is stored and 1.00 arrives, Equals is True, so nothing is written
                ' and the field keeps 1.0 with its original scale.
                m_Tax3_ID = Value
                NotifyPropertyChanged("Tax3_ID")
            End If
        End Set
    End Property
    ''' <summary>
    '''Tax4_ID
    ''' </summary>
    Public Property Tax4_ID() As System.Nullable(Of Decimal)
        Get
            If m_Tax4_ID Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Tax4_ID, Decimal))
            End If
        End Get
        Set(Value As System.Nullable(Of Decimal))
            ' The non-short-circuit And evaluates both operands, but each is a plain Nothing test,
            ' so this cannot throw. Setting 3 on an empty field takes this branch and notifies
            ' once.
            If Not Value Is Nothing And m_Tax4_ID Is Nothing Then
                m_Tax4_ID = Value
                NotifyPropertyChanged("Tax4_ID")
            ElseIf Not m_Tax4_ID Is Nothing And Value Is Nothing Then
                m_Tax4_ID = Value
                NotifyPropertyChanged("Tax4_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Tax4_ID Is Nothing AndAlso Not Value.Equals(m_Tax4_ID) Then
                ' At this point both sides are known to hold values, so only the decimals are
                ' compared. For example, 4 stored and 4.5 incoming are unequal, so 4.5 is stored
                ' and the change is reported.
                m_Tax4_ID = Value
                NotifyPropertyChanged("Tax4_ID")
            End If
        End Set
    End Property
    ''' <summary>
    '''Tax5_ID
    ''' </summary>
    Public Property Tax5_ID() As System.Nullable(Of Decimal)
        Get
            If m_Tax5_ID Is Nothing Then
                Return Nothing
            Else
                ' The Nothing check just above guarantees the field has a value here, so the CType
                ' unwrap cannot fail.
                Return New System.Nullable(Of Decimal)(CType(m_Tax5_ID, Decimal))
            End If
        End Get
        Set(Value As System.Nullable(Of Decimal))
            ' Zero is a real value and not treated as empty. Setting 0 on an empty field notifies
            ' through this branch, and setting Nothing afterwards notifies through the clearing
            ' branch.
            If Not Value Is Nothing And m_Tax5_ID Is Nothing Then
                m_Tax5_ID = Value
                NotifyPropertyChanged("Tax5_ID")
            ElseIf Not m_Tax5_ID Is Nothing And Value Is Nothing Then
                m_Tax5_ID = Value
                NotifyPropertyChanged("Tax5_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Tax5_ID Is Nothing AndAlso Not Value.Equals(m_Tax5_ID) Then
                m_Tax5_ID = Value
                NotifyPropertyChanged("Tax5_ID")
            End If
        End Set
    End Property
    ''' <summary>
    '''Tax6_ID
    ''' </summary>
    Public Property Tax6_ID() As System.Nullable(Of Decimal)
        Get
            If m_Tax6_ID Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Tax6_ID, Decimal))
            End If
        End Get
        Set(Value As System.Nullable(Of Decimal))
            If Not Value Is Nothing And m_Tax6_ID Is Nothing Then
                m_Tax6_ID = Value
                ' The literal passed to NotifyPropertyChanged is the property's own name. Renaming
                ' the property without editing this string would report a name that no longer
                ' exists on the class.
                NotifyPropertyChanged("Tax6_ID")
            ElseIf Not m_Tax6_ID Is Nothing And Value Is Nothing Then
                m_Tax6_ID = Value
                ' The field stores Nothing rather than a default number, keeping "not set"
                ' distinct from 0 for later reads.
                NotifyPropertyChanged("Tax6_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Tax6_ID Is Nothing AndAlso Not Value.Equals(m_Tax6_ID) Then
                m_Tax6_ID = Value
                NotifyPropertyChanged("Tax6_ID")
            End If
        End Set
    End Property
    ''' <summary>
    '''Ref_Custom_ID
    ''' </summary>
    Public Property Ref_Custom_ID() As System.Nullable(Of Decimal)
        Get
            If m_Ref_Custom_ID Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Ref_Custom_ID, Decimal))
            End If
        End Get
        Set(Value As System.Nullable(Of Decimal))
            ' No range or whole-number check is applied, so a fractional value such as 2.5 is
            ' stored and reported like any other decimal.
            If Not Value Is Nothing And m_Ref_Custom_ID Is Nothing Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf Not m_Ref_Custom_ID Is Nothing And Value Is Nothing Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Ref_Custom_ID Is Nothing AndAlso Not Value.Equals(m_Ref_Custom_ID) Then
                ' Reassigning the same identifier, for instance 12 over 12, fails the Equals test
                ' and produces no notification, so repeated loads stay silent.
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            End If
        End Set
    End Property
    ''' <summary>
    '''Inventory_Qty_NR
    ''' </summary>
    Public Property Inventory_Qty_NR() As System.Nullable(Of Decimal)
        Get
            If m_Inventory_Qty_NR Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Inventory_Qty_NR, Decimal))
            End If
        End Get
        Set(Value As System.Nullable(Of Decimal))
            ' Negative quantities are accepted unchanged. Setting -3 on an empty field notifies;
            ' setting -3 again notifies nothing, because Equals then returns True.
            If Not Value Is Nothing And m_Inventory_Qty_NR Is Nothing Then
                m_Inventory_Qty_NR = Value
                NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf Not m_Inventory_Qty_NR Is Nothing And Value Is Nothing Then
                m_Inventory_Qty_NR = Value
                NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf Not Value Is Nothing AndAlso Not m_Inventory_Qty_NR Is Nothing AndAlso Not Value.Equals(m_Inventory_Qty_NR) Then
                ' A count moving from 10 to 7 reaches this branch because both are present and
                ' unequal. 7 is stored and one notification is raised.
                m_Inventory_Qty_NR = Value
                NotifyPropertyChanged("Inventory_Qty_NR")
            End If
        End Set
    End Property
    ''' <summary>
    '''Discontinued_YN
    ''' </summary>
    Public Property Discontinued_YN() As String
        Get
            ' The stored reference is returned as is, so callers can observe whether the field
            ' holds Nothing or an empty string.
            Return m_Discontinued_YN
        End Get
        Set(Value As String)
            ' IsNullOrEmpty treats Nothing and "" as the same empty state, so moving between them
            ' matches no branch. If the field is Nothing and "" is assigned, nothing is stored, no
            ' notification fires, and the getter still returns Nothing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Discontinued_YN) Then
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(m_Discontinued_YN) And String.IsNullOrEmpty(Value) Then
                ' The clearing branch stores the incoming empty form itself. If "Y" is stored and
                ' "" is assigned, the field becomes "", not Nothing, and a later assignment of
                ' Nothing is then ignored.
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Discontinued_YN) AndAlso Not Value.Equals(m_Discontinued_YN) Then
                ' Calling Value.Equals on Nothing would throw NullReferenceException. The
                ' preceding AndAlso tests short-circuit first, so Equals is reached only when both
                ' strings are non-empty.
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            End If
        End Set
    End Property
    ''' <summary>
    '''TransmitToScale_YN
    ''' </summary>
    Public Property TransmitToScale_YN() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(Value As String)
            ' And evaluates both IsNullOrEmpty calls even when the first is False. Both accept
            ' Nothing, so full evaluation is harmless here.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_TransmitToScale_YN) Then
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not String.IsNullOrEmpty(m_TransmitToScale_YN) And String.IsNullOrEmpty(Value) Then
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_TransmitToScale_YN) AndAlso Not Value.Equals(m_TransmitToScale_YN) Then
                ' String.Equals(String) is an ordinal, case-sensitive comparison. With "Y" stored,
                ' assigning "y" counts as a change, stores "y" and notifies.
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            End If
        End Set
    End Property
    ''' <summary>
    '''CalculateQtyFromPrice_YN
    ''' </summary>
    Public Property CalculateQtyFromPrice_YN() As String
        Get
            Return m_CalculateQtyFromPrice_YN
        End Get
        Set(Value As String)
            ' A string of only spaces is not empty to IsNullOrEmpty. Assigning " " to an empty
            ' field takes this branch, stores the space and notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) Then
                m_CalculateQtyFromPrice_YN = Value
                NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) And String.IsNullOrEmpty(Value) Then
                m_CalculateQtyFromPrice_YN = Value
                NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) AndAlso Not Value.Equals(m_CalculateQtyFromPrice_YN) Then
                ' Any non-empty text is accepted; nothing limits its letters or length. "Yes"
                ' replacing "Y" differs under Equals, so it is stored and reported.
                m_CalculateQtyFromPrice_YN = Value
                NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            End If
        End Set
    End Property
    ''' <summary>
    '''SendSpecialPrices_YN
    ''' </summary>
    Public Property SendSpecialPrices_YN() As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(Value As String)
            ' Trace with the field holding "" and "N" incoming: IsNullOrEmpty("N") is False and
            ' IsNullOrEmpty("") is True, so this first branch stores "N" and notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SendSpecialPrices_YN) Then
                m_SendSpecialPrices_YN = Value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) And String.IsNullOrEmpty(Value) Then
                m_SendSpecialPrices_YN = Value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) AndAlso Not Value.Equals(m_SendSpecialPrices_YN) Then
                m_SendSpecialPrices_YN = Value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            End If
        End Set
    End Property
    ''' <summary>
    '''PLU_TX
    ''' </summary>
    Public Property PLU_TX() As String
        Get
            ' The getter applies no trimming or formatting, so the text comes back exactly as the
            ' setter stored it.
            Return m_PLU_TX
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PLU_TX) Then
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(Value) Then
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PLU_TX) AndAlso Not Value.Equals(m_PLU_TX) Then
                ' The comparison is textual, not numeric. "0042" replacing "42" is a different
                ' string, so it is stored and reported even though both read as the same number.
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            End If
        End Set
    End Property
    ''' <summary>
    '''Scale_Desc_TX
    ''' </summary>
    Public Property Scale_Desc_TX() As String
        Get
            Return m_Scale_Desc_TX
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Scale_Desc_TX) Then
                m_Scale_Desc_TX = Value
                NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Scale_Desc_TX) And String.IsNullOrEmpty(Value) Then
                m_Scale_Desc_TX = Value
                NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Scale_Desc_TX) AndAlso Not Value.Equals(m_Scale_Desc_TX) Then
                ' Trailing spaces matter to Equals. "Ham " replacing "Ham" is a change, is stored
                ' with the space and triggers a notification.
                m_Scale_Desc_TX = Value
                NotifyPropertyChanged("Scale_Desc_TX")
            End If
        End Set
    End Property
    ''' <summary>
    '''Override_Desc_YN
    ''' </summary>
    Public Property Override_Desc_YN() As String
        Get
            Return m_Override_Desc_YN
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Override_Desc_YN) Then
                m_Override_Desc_YN = Value
                NotifyPropertyChanged("Override_Desc_YN")
            ElseIf Not String.IsNullOrEmpty(m_Override_Desc_YN) And String.IsNullOrEmpty(Value) Then
                ' Once this branch has stored "" or Nothing, assigning the other empty form
                ' changes nothing, because neither side then passes the Not IsNullOrEmpty test.
                m_Override_Desc_YN = Value
                NotifyPropertyChanged("Override_Desc_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Override_Desc_YN) AndAlso Not Value.Equals(m_Override_Desc_YN) Then
                m_Override_Desc_YN = Value
                NotifyPropertyChanged("Override_Desc_YN")
            End If
        End Set
    End Property
    ''' <summary>
    '''Wrapped_Tare_Wght_NR
    ''' </summary>
    Public Property Wrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
        Get
            If m_Wrapped_Tare_Wght_NR Is Nothing Then
                Return Nothing
            Else
                ' An empty field yields Nothing, and a stored weight of 0 yields 0, so callers can
                ' tell "no tare set" from a zero tare.
                Return New System.Nullable(Of Decimal)(CType(m_Wrapped_Tare_Wght_NR, Decimal))
            End If
        End Get
        Set(Value As System.Nullable(Of Decimal))
            If Not Value Is Nothing And m_Wrapped_Tare_Wght_NR Is Nothing Then
                m_Wrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf Not m_Wrapped_Tare_Wght_NR Is Nothing And Value Is Nothing Then
                m_Wrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf Not Value Is Nothing AndAlso Not m_Wrapped_Tare_Wght_NR Is Nothing AndAlso Not Value.Equals(m_Wrapped_Tare_Wght_NR) Then
                ' Scale differences are not changes. With 0.5 stored, assigning 0.50 is Equal, so
                ' the field keeps 0.5 and no notification is raised; assigning 0.55 is stored and
                ' reported.
                m_Wrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            End If
        End Set
    End Property
    ''' <summary>
    '''Unwrapped_Tare_Wght_NR
    ''' </summary>
    Public Property Unwrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
        Get
            If m_Unwrapped_Tare_Wght_NR Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Unwrapped_Tare_Wght_NR, Decimal))
            End If
        End Get
        Set(Value As System.Nullable(Of Decimal))
            ' The setter does no range check, so a negative tare such as -0.1 is stored and
            ' reported like any other value.
            If Not Value Is Nothing And m_Unwrapped_Tare_Wght_NR Is Nothing Then
                m_Unwrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf Not m_Unwrapped_Tare_Wght_NR Is Nothing And Value Is Nothing Then
                m_Unwrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf Not Value Is Nothing AndAlso Not m_Unwrapped_Tare_Wght_NR Is Nothing AndAlso Not Value.Equals(m_Unwrapped_Tare_Wght_NR) Then
                ' For two present values the decision rests solely on decimal Equals; identical
                ' reassignment leaves the field and listeners untouched.
                m_Unwrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            End If
        End Set
    End Property
    ''' <summary>
    '''Ingredients_TX
    ''' </summary>
    Public Property Ingredients_TX() As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(Value As String)
            ' Long text receives no special handling: the same three-way test applies, and an
            ' empty string is treated as no text at all.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ingredients_TX) Then
                m_Ingredients_TX = Value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ingredients_TX) And String.IsNullOrEmpty(Value) Then
                m_Ingredients_TX = Value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ingredients_TX) AndAlso Not Value.Equals(m_Ingredients_TX) Then
                ' Equals compares the full text character by character. Reassigning identical text
                ' raises nothing, while a change of a single character, such as a comma, is stored
                ' and notified.
                m_Ingredients_TX = Value
                NotifyPropertyChanged("Ingredients_TX")
            End If
        End Set
    End Property
    ''' <summary>
    '''Ingredients_ID
    ''' </summary>
    Public Property Ingredients_ID() As System.Nullable(Of Decimal)
        Get
            If m_Ingredients_ID Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Ingredients_ID, Decimal))
            End If
        End Get
        Set(Value As System.Nullable(Of Decimal))
            ' This identifier is independent of Ingredients_TX. Setting one never writes or
            ' notifies for the other.
            If Not Value Is Nothing And m_Ingredients_ID Is Nothing Then
                m_Ingredients_ID = Value
                NotifyPropertyChanged("Ingredients_ID")
            ElseIf Not m_Ingredients_ID Is Nothing And Value Is Nothing Then
                m_Ingredients_ID = Value
                NotifyPropertyChanged("Ingredients_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Ingredients_ID Is Nothing AndAlso Not Value.Equals(m_Ingredients_ID) Then
                m_Ingredients_ID = Value
                NotifyPropertyChanged("Ingredients_ID")
            End If
        End Set
    End Property
    ''' <summary>
    '''Shelf_Life_TX
    ''' </summary>
    Public Property Shelf_Life_TX() As String
        Get
            Return m_Shelf_Life_TX
        End Get
        Set(Value As String)
            ' Text is stored verbatim, so a value like "7 days" is kept as typed, with no parsing
            ' into a number of days.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Shelf_Life_TX) Then
                m_Shelf_Life_TX = Value
                NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf Not String.IsNullOrEmpty(m_Shelf_Life_TX) And String.IsNullOrEmpty(Value) Then
                m_Shelf_Life_TX = Value
                NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Shelf_Life_TX) AndAlso Not Value.Equals(m_Shelf_Life_TX) Then
                m_Shelf_Life_TX = Value
                NotifyPropertyChanged("Shelf_Life_TX")
            End If
        End Set
    End Property
    ''' <summary>
    '''Product_Life_TX
    ''' </summary>
    Public Property Product_Life_TX() As String
        Get
            Return m_Product_Life_TX
        End Get
        Set(Value As String)
            ' The first branch covers the first assignment after construction, when the field is
            ' still Nothing, so the initial non-empty value always raises a notification.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Product_Life_TX) Then
                m_Product_Life_TX = Value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf Not String.IsNullOrEmpty(m_Product_Life_TX) And String.IsNullOrEmpty(Value) Then
                m_Product_Life_TX = Value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Product_Life_TX) AndAlso Not Value.Equals(m_Product_Life_TX) Then
                m_Product_Life_TX = Value
                NotifyPropertyChanged("Product_Life_TX")
            End If
        End Set
    End Property
    ''' <summary>
    '''Web_Item_YN
    ''' </summary>
    Public Property Web_Item_YN() As String
        Get
            Return m_Web_Item_YN
        End Get
        Set(Value As String)
            ' The first non-empty value on a fresh instance is stored and notified; assigning
            ' Nothing or "" at that point is ignored, because the field is already empty.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Item_YN) Then
                m_Web_Item_YN = Value
                NotifyPropertyChanged("Web_Item_YN")
            ElseIf Not String.IsNullOrEmpty(m_Web_Item_YN) And String.IsNullOrEmpty(Value) Then
                m_Web_Item_YN = Value
                NotifyPropertyChanged("Web_Item_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Item_YN) AndAlso Not Value.Equals(m_Web_Item_YN) Then
                m_Web_Item_YN = Value
                NotifyPropertyChanged("Web_Item_YN")
            End If
        End Set
    End Property
    ''' <summary>
    '''Web_Deactivate_YN
    ''' </summary>
    Public Property Web_Deactivate_YN() As String
        Get
            Return m_Web_Deactivate_YN
        End Get
        Set(Value As String)
            ' Case counts: with "N" stored, assigning "n" stores the lowercase letter and
            ' notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Deactivate_YN) Then
                m_Web_Deactivate_YN = Value
                NotifyPropertyChanged("Web_Deactivate_YN")
            ElseIf Not String.IsNullOrEmpty(m_Web_Deactivate_YN) And String.IsNullOrEmpty(Value) Then
                m_Web_Deactivate_YN = Value
                NotifyPropertyChanged("Web_Deactivate_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Deactivate_YN) AndAlso Not Value.Equals(m_Web_Deactivate_YN) Then
                m_Web_Deactivate_YN = Value
                NotifyPropertyChanged("Web_Deactivate_YN")
            End If
        End Set
    End Property
    ''' <summary>
    '''Ref_Web_Category_ID
    ''' </summary>
    Public Property Ref_Web_Category_ID() As System.Nullable(Of Decimal)
        Get
            If m_Ref_Web_Category_ID Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Ref_Web_Category_ID, Decimal))
            End If
        End Get
        Set(Value As System.Nullable(Of Decimal))
            ' A category identifier of 0 is a real value: setting it on an empty field notifies,
            ' and the getter then returns 0, not Nothing.
            If Not Value Is Nothing And m_Ref_Web_Category_ID Is Nothing Then
                m_Ref_Web_Category_ID = Value
                NotifyPropertyChanged("Ref_Web_Category_ID")
            ElseIf Not m_Ref_Web_Category_ID Is Nothing And Value Is Nothing Then
                m_Ref_Web_Category_ID = Value
                NotifyPropertyChanged("Ref_Web_Category_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Ref_Web_Category_ID Is Nothing AndAlso Not Value.Equals(m_Ref_Web_Category_ID) Then
                m_Ref_Web_Category_ID = Value
                NotifyPropertyChanged("Ref_Web_Category_ID")
            End If
        End Set
    End Property
    ''' <summary>
    '''Web_Category_Num_TX
    ''' </summary>
    Public Property Web_Category_Num_TX() As String
        Get
            Return m_Web_Category_Num_TX
        End Get
        Set(Value As String)
            ' This value is text even though its name suggests a number. "07" and "7" are
            ' different strings, so replacing one with the other is reported as a change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Category_Num_TX) Then
                m_Web_Category_Num_TX = Value
                NotifyPropertyChanged("Web_Category_Num_TX")
            ElseIf Not String.IsNullOrEmpty(m_Web_Category_Num_TX) And String.IsNullOrEmpty(Value) Then
                m_Web_Category_Num_TX = Value
                NotifyPropertyChanged("Web_Category_Num_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Category_Num_TX) AndAlso Not Value.Equals(m_Web_Category_Num_TX) Then
                m_Web_Category_Num_TX = Value
                NotifyPropertyChanged("Web_Category_Num_TX")
            End If
        End Set
    End Property
    ''' <summary>
    '''WebCatName
    ''' </summary>
    Public Property WebCatName() As String
        Get
            Return m_WebCatName
        End Get
        Set(Value As String)
            ' Spaces count as content: changing "Bakery" to "Bakery " is a change under Equals and
            ' triggers a notification.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_WebCatName) Then
                m_WebCatName = Value
                NotifyPropertyChanged("WebCatName")
            ElseIf Not String.IsNullOrEmpty(m_WebCatName) And String.IsNullOrEmpty(Value) Then
                m_WebCatName = Value
                NotifyPropertyChanged("WebCatName")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_WebCatName) AndAlso Not Value.Equals(m_WebCatName) Then
                m_WebCatName = Value
                NotifyPropertyChanged("WebCatName")
            End If
        End Set
    End Property
    ''' <summary>
    '''Web_Link_ID
    ''' </summary>
    Public Property Web_Link_ID() As System.Nullable(Of Decimal)
        Get
            If m_Web_Link_ID Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Web_Link_ID, Decimal))
            End If
        End Get
        Set(Value As System.Nullable(Of Decimal))
            ' Clearing works like the other nullable properties: assigning Nothing over a stored
            ' identifier takes the second branch, stores Nothing and notifies.
            If Not Value Is Nothing And m_Web_Link_ID Is Nothing Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf Not m_Web_Link_ID Is Nothing And Value Is Nothing Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Web_Link_ID Is Nothing AndAlso Not Value.Equals(m_Web_Link_ID) Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            End If
        End Set
    End Property
    ''' <summary>
    '''Cost_NR
    ''' </summary>
    Public Property Cost_NR() As System.Nullable(Of Decimal)
        Get
            If m_Cost_NR Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Cost_NR, Decimal))
            End If
        End Get
        Set(Value As System.Nullable(Of Decimal))
            ' Cost accepts any decimal, including 0 and negatives, with no rounding applied on the
            ' way in.
            If Not Value Is Nothing And m_Cost_NR Is Nothing Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Not m_Cost_NR Is Nothing And Value Is Nothing Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Not Value Is Nothing AndAlso Not m_Cost_NR Is Nothing AndAlso Not Value.Equals(m_Cost_NR) Then
                ' With 2.5 stored, assigning 2.50 is Equal and ignored, while 2.49 differs, so
                ' 2.49 is stored and reported.
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property
    ''' <summary>
    '''LastCount_DT
    ''' </summary>
    Public Property LastCount_DT() As System.Nullable(Of Date)
        Get
            ' The null check guards the CType unwrap, which would throw on an empty nullable date.
            If m_LastCount_DT Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(CType(m_LastCount_DT, Date))
            End If
        End Get
        Set(Value As System.Nullable(Of Date))
            ' A date assigned to an empty field, or Nothing assigned over a stored date, always
            ' counts as a change and notifies.
            If Not Value Is Nothing And m_LastCount_DT Is Nothing Then
                m_LastCount_DT = Value
                NotifyPropertyChanged("LastCount_DT")
            ElseIf Not m_LastCount_DT Is Nothing And Value Is Nothing Then
                m_LastCount_DT = Value
                NotifyPropertyChanged("LastCount_DT")
            ElseIf Not Value Is Nothing AndAlso Not m_LastCount_DT Is Nothing AndAlso Not Value.Equals(m_LastCount_DT) Then
                ' DateTime equality compares ticks and ignores Kind. The same clock time marked
                ' Local and marked Utc compares equal, so the field keeps its old Kind and nothing
                ' is reported. The same day at a different time of day is a change.
                m_LastCount_DT = Value
                NotifyPropertyChanged("LastCount_DT")
            End If
        End Set
    End Property
    ''' <summary>
    '''Store_Ingredients_TX
    ''' </summary>
    Public Property Store_Ingredients_TX() As String
        Get
            Return m_Store_Ingredients_TX
        End Get
        Set(Value As String)
            ' Like Ingredients_TX, this text is compared ordinally, and empty and Nothing are
            ' folded together when deciding whether a change occurred.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Store_Ingredients_TX) Then
                m_Store_Ingredients_TX = Value
                NotifyPropertyChanged("Store_Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(m_Store_Ingredients_TX) And String.IsNullOrEmpty(Value) Then
                m_Store_Ingredients_TX = Value
                NotifyPropertyChanged("Store_Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Store_Ingredients_TX) AndAlso Not Value.Equals(m_Store_Ingredients_TX) Then
                m_Store_Ingredients_TX = Value
                NotifyPropertyChanged("Store_Ingredients_TX")
            End If
        End Set
    End Property
    ''' <summary>
    '''Last_Sale_DT
    ''' </summary>
    Public Property Last_Sale_DT() As System.Nullable(Of Date)
        Get
            If m_Last_Sale_DT Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(CType(m_Last_Sale_DT, Date))
            End If
        End Get
        Set(Value As System.Nullable(Of Date))
            ' Setting a sale date on a fresh instance takes this branch and notifies, because the
            ' field starts as Nothing.
            If Not Value Is Nothing And m_Last_Sale_DT Is Nothing Then
                m_Last_Sale_DT = Value
                NotifyPropertyChanged("Last_Sale_DT")
            ElseIf Not m_Last_Sale_DT Is Nothing And Value Is Nothing Then
                m_Last_Sale_DT = Value
                NotifyPropertyChanged("Last_Sale_DT")
            ElseIf Not Value Is Nothing AndAlso Not m_Last_Sale_DT Is Nothing AndAlso Not Value.Equals(m_Last_Sale_DT) Then
                ' A date-only value and the same date with a time component have different ticks,
                ' so replacing one with the other is stored and reported.
                m_Last_Sale_DT = Value
                NotifyPropertyChanged("Last_Sale_DT")
            End If
        End Set
    End Property
    ''' <summary>
    '''Web_Inventory_Item_ID
    ''' </summary>
    Public Property Web_Inventory_Item_ID() As String
        Get
            Return m_Web_Inventory_Item_ID
        End Get
        Set(Value As String)
            ' The identifier is held as text, with no format or length check. Case and leading
            ' zeros are significant to the later Equals test.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Inventory_Item_ID) Then
                m_Web_Inventory_Item_ID = Value
                NotifyPropertyChanged("Web_Inventory_Item_ID")
            ElseIf Not String.IsNullOrEmpty(m_Web_Inventory_Item_ID) And String.IsNullOrEmpty(Value) Then
                m_Web_Inventory_Item_ID = Value
                NotifyPropertyChanged("Web_Inventory_Item_ID")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Inventory_Item_ID) AndAlso Not Value.Equals(m_Web_Inventory_Item_ID) Then
                m_Web_Inventory_Item_ID = Value
                NotifyPropertyChanged("Web_Inventory_Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    '''Website_Title_TX
    ''' </summary>
    Public Property Website_Title_TX() As String
        Get
            Return m_Website_Title_TX
        End Get
        Set(Value As String)
            ' Title text follows the string rule: Nothing and "" are one empty state, and any
            ' non-empty text is a value.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Website_Title_TX) Then
                m_Website_Title_TX = Value
                NotifyPropertyChanged("Website_Title_TX")
            ElseIf Not String.IsNullOrEmpty(m_Website_Title_TX) And String.IsNullOrEmpty(Value) Then
                m_Website_Title_TX = Value
                NotifyPropertyChanged("Website_Title_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Website_Title_TX) AndAlso Not Value.Equals(m_Website_Title_TX) Then
                ' An ordinal comparison decides the third branch, so a title differing only by
                ' letter case is stored and reported.
                m_Website_Title_TX = Value
                NotifyPropertyChanged("Website_Title_TX")
            End If
        End Set
    End Property
    ''' <summary>
    '''Website_Handle_TX
    ''' </summary>
    Public Property Website_Handle_TX() As String
        Get
            Return m_Website_Handle_TX
        End Get
        Set(Value As String)
            ' With the field holding Nothing, assigning "" is not a change, so the field remains
            ' Nothing and no notification fires.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Website_Handle_TX) Then
                m_Website_Handle_TX = Value
                NotifyPropertyChanged("Website_Handle_TX")
            ElseIf Not String.IsNullOrEmpty(m_Website_Handle_TX) And String.IsNullOrEmpty(Value) Then
                m_Website_Handle_TX = Value
                NotifyPropertyChanged("Website_Handle_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Website_Handle_TX) AndAlso Not Value.Equals(m_Website_Handle_TX) Then
                ' AndAlso stops before Equals when either side is empty, keeping this comparison
                ' from running on Nothing.
                m_Website_Handle_TX = Value
                NotifyPropertyChanged("Website_Handle_TX")
            End If
        End Set
    End Property
    ''' <summary>
    '''Shipping_Weight_NR
    ''' </summary>
    Public Property Shipping_Weight_NR() As System.Nullable(Of Decimal)
        Get
            ' An unset weight returns Nothing, which keeps it distinct from an explicit weight of
            ' 0.
            If m_Shipping_Weight_NR Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Shipping_Weight_NR, Decimal))
            End If
        End Get
        Set(Value As System.Nullable(Of Decimal))
            ' No range check is made, so a negative weight such as -1 is stored and reported when
            ' it replaces Nothing.
            If Not Value Is Nothing And m_Shipping_Weight_NR Is Nothing Then
                m_Shipping_Weight_NR = Value
                NotifyPropertyChanged("Shipping_Weight_NR")
            ElseIf Not m_Shipping_Weight_NR Is Nothing And Value Is Nothing Then
                m_Shipping_Weight_NR = Value
                NotifyPropertyChanged("Shipping_Weight_NR")
            ElseIf Not Value Is Nothing AndAlso Not m_Shipping_Weight_NR Is Nothing AndAlso Not Value.Equals(m_Shipping_Weight_NR) Then
                ' With 2.000 stored, assigning 2 is Equal and ignored, while 2.25 differs, so 2.25
                ' is stored and then reported.
                m_Shipping_Weight_NR = Value
                NotifyPropertyChanged("Shipping_Weight_NR")
            End If
        End Set
    End Property
#End Region
End Class
