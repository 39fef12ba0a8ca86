' Keeps one record's values as nullable decimals, one nullable date-time and strings, each behind
' a property whose getter reads only its own backing field. Each setter works in three cases
' (empty to filled, filled to empty, filled to a different value), stores the incoming value and
' then calls the inherited NotifyPropertyChanged with the property's own name; any other set is
' ignored. Text properties count Nothing and "" as the same empty state, while numeric and date
' properties count only Nothing as empty. No property reads or writes another's field, so they may
' be set in any order.
Imports GalriVik

Partial Public Class CostChange
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Nullable decimal whose getter mirrors its field and whose setter stores and notifies only on
    ''' a real change. Every other Decimal? property in this class repeats this same shape.
    ''' </summary>
    Public Property Vendor_ID() As Decimal?
        Get
            ' A field without a value yields Nothing, so callers must test HasValue before reading
            ' .Value.
            If Not m_Vendor_ID.HasValue Then
                Return Nothing
            Else
                ' Wraps the stored number in a new nullable that compares equal to the field, so
                ' callers see the same number either way.
                Return New Decimal?(m_Vendor_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Case one fills an empty field. And evaluates both operands, which does no harm here
            ' because HasValue has no side effects.
            If Value.HasValue And Not m_Vendor_ID.HasValue Then
                m_Vendor_ID = Value
                ' The string passed must match the property name exactly, because it is the only
                ' thing in the call that says which property changed.
                Me.NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue And Not Value.HasValue Then
                ' Case two clears a filled field, so the notification reports a change to Nothing.
                m_Vendor_ID = Value
                Me.NotifyPropertyChanged("Vendor_ID")
            ElseIf Value.HasValue And m_Vendor_ID.HasValue Then
                ' Case three: both sides hold numbers, so only a numeric difference counts.
                ' Decimal equality ignores scale, so with 5.0 stored, setting 5.00 finds them
                ' equal, stores nothing and the field keeps 5.0. Setting Nothing while the field
                ' is already Nothing matches none of the three branches, so nothing is stored or
                ' raised.
                If Not Value.Equals(m_Vendor_ID) Then
                    m_Vendor_ID = Value
                    Me.NotifyPropertyChanged("Vendor_ID")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Trace: field Nothing, set 12, and the first branch stores 12 and notifies. Set 12 again, and
    ''' the third branch finds them equal and does nothing.
    ''' </summary>
    Public Property Min_Qty_NR() As Decimal?
        Get
            If Not m_Min_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Min_Qty_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Min_Qty_NR.HasValue Then
                m_Min_Qty_NR = Value
                Me.NotifyPropertyChanged("Min_Qty_NR")
            ElseIf m_Min_Qty_NR.HasValue And Not Value.HasValue Then
                ' A reset to Nothing notifies whenever the field held a number, including zero,
                ' because 0 is a value and not the empty state.
                m_Min_Qty_NR = Value
                Me.NotifyPropertyChanged("Min_Qty_NR")
            ElseIf Value.HasValue And m_Min_Qty_NR.HasValue Then
                ' Value.Equals boxes the field and compares the underlying decimals, so 3 and
                ' 3.000 count as equal here.
                If Not Value.Equals(m_Min_Qty_NR) Then
                    m_Min_Qty_NR = Value
                    Me.NotifyPropertyChanged("Min_Qty_NR")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Negative, zero and fractional quantities are stored unchanged, because the setter makes no
    ''' range check.
    ''' </summary>
    Public Property Order_Qty_NR() As Decimal?
        Get
            If Not m_Order_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Order_Qty_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' In every branch the assignment comes before the notification, so a read of
            ' Order_Qty_NR made from inside NotifyPropertyChanged already returns the new number.
            If Value.HasValue And Not m_Order_Qty_NR.HasValue Then
                m_Order_Qty_NR = Value
                Me.NotifyPropertyChanged("Order_Qty_NR")
            ElseIf m_Order_Qty_NR.HasValue And Not Value.HasValue Then
                m_Order_Qty_NR = Value
                Me.NotifyPropertyChanged("Order_Qty_NR")
            ElseIf Value.HasValue And m_Order_Qty_NR.HasValue Then
                ' Trace: field 4, set 4.5, which is unequal, so it is stored and notified. Set
                ' 4.50 next, which equals 4.5, so there is no call and the field keeps 4.5.
                If Not Value.Equals(m_Order_Qty_NR) Then
                    m_Order_Qty_NR = Value
                    Me.NotifyPropertyChanged("Order_Qty_NR")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the only DateTime? property. It follows the decimal pattern, but its third case uses
    ''' DateTime equality rules.
    ''' </summary>
    Public Property Cost_Start_Time_DT() As DateTime?
        Get
            If Not m_Cost_Start_Time_DT.HasValue Then
                Return Nothing
            Else
                ' Returns the stored moment, Kind included, as a new nullable.
                Return New DateTime?(m_Cost_Start_Time_DT.Value)
            End If
        End Get
        Set(ByVal Value As DateTime?)
            ' Moving from no date to any date, even DateTime.MinValue, counts as a change and
            ' notifies.
            If Value.HasValue And Not m_Cost_Start_Time_DT.HasValue Then
                m_Cost_Start_Time_DT = Value
                Me.NotifyPropertyChanged("Cost_Start_Time_DT")
            ElseIf m_Cost_Start_Time_DT.HasValue And Not Value.HasValue Then
                m_Cost_Start_Time_DT = Value
                Me.NotifyPropertyChanged("Cost_Start_Time_DT")
            ElseIf Value.HasValue And m_Cost_Start_Time_DT.HasValue Then
                ' DateTime equality compares ticks and ignores Kind. If the field holds a Local
                ' time and a Utc time with the same ticks is set, nothing is stored, the field
                ' stays Local and no notification is raised. A difference of one tick does count
                ' as a change.
                If Not Value.Equals(m_Cost_Start_Time_DT) Then
                    m_Cost_Start_Time_DT = Value
                    Me.NotifyPropertyChanged("Cost_Start_Time_DT")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' No rounding or scaling is applied: a differing decimal is stored exactly as given, while an
    ''' equal one leaves the earlier representation in place.
    ''' </summary>
    Public Property Cost() As Decimal?
        Get
            If Not m_Cost.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Cost.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Trace: field Nothing, set 9.99, stored and notified. Set Nothing, and the second
            ' branch clears and notifies. Set Nothing again, and no branch matches.
            If Value.HasValue And Not m_Cost.HasValue Then
                m_Cost = Value
                Me.NotifyPropertyChanged("Cost")
            ElseIf m_Cost.HasValue And Not Value.HasValue Then
                m_Cost = Value
                Me.NotifyPropertyChanged("Cost")
            ElseIf Value.HasValue And m_Cost.HasValue Then
                ' Comparing first means rebinding the same price in a loop raises no notifications
                ' after the first set.
                If Not Value.Equals(m_Cost) Then
                    m_Cost = Value
                    Me.NotifyPropertyChanged("Cost")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from Cost: setting either one never touches the other's field or raises the
    ''' other's name.
    ''' </summary>
    Public Property NewCost() As Decimal?
        Get
            If Not m_NewCost.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_NewCost.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Filling NewCost when it is Nothing notifies even if the value equals the current
            ' Cost, because only this property's own field is compared.
            If Value.HasValue And Not m_NewCost.HasValue Then
                m_NewCost = Value
                Me.NotifyPropertyChanged("NewCost")
            ElseIf m_NewCost.HasValue And Not Value.HasValue Then
                m_NewCost = Value
                Me.NotifyPropertyChanged("NewCost")
            ElseIf Value.HasValue And m_NewCost.HasValue Then
                ' A change from 2 to -2 counts as a difference and notifies, because equality
                ' compares sign as well as magnitude.
                If Not Value.Equals(m_NewCost) Then
                    m_NewCost = Value
                    Me.NotifyPropertyChanged("NewCost")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as a decimal, so a fractional value such as 10.5 is stored as given, because nothing
    ''' here restricts it to whole numbers.
    ''' </summary>
    Public Property Part_ID() As Decimal?
        Get
            If Not m_Part_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Part_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Part_ID.HasValue Then
                m_Part_ID = Value
                Me.NotifyPropertyChanged("Part_ID")
            ElseIf m_Part_ID.HasValue And Not Value.HasValue Then
                m_Part_ID = Value
                Me.NotifyPropertyChanged("Part_ID")
            ElseIf Value.HasValue And m_Part_ID.HasValue Then
                ' Equal identifiers, such as 100 and 100.0, are treated as no change, and the
                ' field keeps the form it already had.
                If Not Value.Equals(m_Part_ID) Then
                    m_Part_ID = Value
                    Me.NotifyPropertyChanged("Part_ID")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text property: the getter returns the field as it is, which may be Nothing, "" or any text,
    ''' because the setter does no validation of content.
    ''' </summary>
    Public Property Order_YN() As String
        Get
            ' Empty-to-empty sets are ignored, so this can return Nothing after "" was assigned,
            ' or "" after Nothing. Test with String.IsNullOrEmpty rather than comparing to either
            ' one.
            Return m_Order_YN
        End Get
        Set(ByVal Value As String)
            ' String setters test emptiness with String.IsNullOrEmpty, so Nothing and "" fall into
            ' the same state. Case one puts non-empty text into an empty field.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Order_YN) Then
                m_Order_YN = Value
                Me.NotifyPropertyChanged("Order_YN")
            ElseIf Not String.IsNullOrEmpty(m_Order_YN) And String.IsNullOrEmpty(Value) Then
                ' Case two empties a non-empty field and stores whatever was passed, Nothing or
                ' "", so later reads return exactly that.
                m_Order_YN = Value
                Me.NotifyPropertyChanged("Order_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Order_YN) Then
                ' Comparison is ordinal and case-sensitive. "Y" replacing "y" counts as a change
                ' and notifies, and "Y " differs from "Y" because trailing spaces are kept.
                If Not Value.Equals(m_Order_YN) Then
                    m_Order_YN = Value
                    Me.NotifyPropertyChanged("Order_YN")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three-case decimal setter. Trace: field 7, set 8, stored and notified. Set Nothing,
    ''' cleared and notified.
    ''' </summary>
    Public Property Order_Item_ID() As Decimal?
        Get
            If Not m_Order_Item_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Order_Item_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Order_Item_ID.HasValue Then
                m_Order_Item_ID = Value
                Me.NotifyPropertyChanged("Order_Item_ID")
            ElseIf m_Order_Item_ID.HasValue And Not Value.HasValue Then
                m_Order_Item_ID = Value
                Me.NotifyPropertyChanged("Order_Item_ID")
            ElseIf Value.HasValue And m_Order_Item_ID.HasValue Then
                ' Only reached when both sides hold numbers, so Equals here never compares against
                ' an empty field.
                If Not Value.Equals(m_Order_Item_ID) Then
                    m_Order_Item_ID = Value
                    Me.NotifyPropertyChanged("Order_Item_ID")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Trace: field Nothing, set 0, and the first branch stores 0 and notifies, because zero is a
    ''' value.
    ''' </summary>
    Public Property Category_ID() As Decimal?
        Get
            If Not m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Category_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Category_ID.HasValue Then
                m_Category_ID = Value
                Me.NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not Value.HasValue Then
                m_Category_ID = Value
                Me.NotifyPropertyChanged("Category_ID")
            ElseIf Value.HasValue And m_Category_ID.HasValue Then
                ' Setting 15 over a stored 15.00 is a no-op, and the field keeps 15.00.
                If Not Value.Equals(m_Category_ID) Then
                    m_Category_ID = Value
                    Me.NotifyPropertyChanged("Category_ID")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Set independently of Category_ID: nothing here checks that the two values agree.
    ''' </summary>
    Public Property Sub_Category_ID() As Decimal?
        Get
            If Not m_Sub_Category_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Sub_Category_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Filling an empty field and clearing a filled one each give exactly one notification
            ' per call.
            If Value.HasValue And Not m_Sub_Category_ID.HasValue Then
                m_Sub_Category_ID = Value
                Me.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue And Not Value.HasValue Then
                m_Sub_Category_ID = Value
                Me.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Value.HasValue And m_Sub_Category_ID.HasValue Then
                If Not Value.Equals(m_Sub_Category_ID) Then
                    m_Sub_Category_ID = Value
                    Me.NotifyPropertyChanged("Sub_Category_ID")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Trace: field 3, set 3, and the third branch finds them equal, so nothing is stored or
    ''' raised.
    ''' </summary>
    Public Property Dept_ID() As Decimal?
        Get
            If Not m_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Dept_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = Value
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not Value.HasValue Then
                ' Clearing stores the incoming Nothing, so HasValue on the property reads False
                ' afterwards.
                m_Dept_ID = Value
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf Value.HasValue And m_Dept_ID.HasValue Then
                If Not Value.Equals(m_Dept_ID) Then
                    m_Dept_ID = Value
                    Me.NotifyPropertyChanged("Dept_ID")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any decimal is accepted, because no check limits it to a set of codes.
    ''' </summary>
    Public Property Mfg_Type_CD() As Decimal?
        Get
            If Not m_Mfg_Type_CD.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Mfg_Type_CD.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Mfg_Type_CD.HasValue Then
                m_Mfg_Type_CD = Value
                Me.NotifyPropertyChanged("Mfg_Type_CD")
            ElseIf m_Mfg_Type_CD.HasValue And Not Value.HasValue Then
                m_Mfg_Type_CD = Value
                Me.NotifyPropertyChanged("Mfg_Type_CD")
            ElseIf Value.HasValue And m_Mfg_Type_CD.HasValue Then
                ' Trace: stored 1, set 2, which is unequal, so it is stored and notified.
                If Not Value.Equals(m_Mfg_Type_CD) Then
                    m_Mfg_Type_CD = Value
                    Me.NotifyPropertyChanged("Mfg_Type_CD")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' String flag property with the same empty-state rules as Order_YN. Content is not limited to
    ''' any set of letters.
    ''' </summary>
    Public Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal Value As String)
            ' Trace: field Nothing, set "N", and the first branch stores "N" and notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Discontinued_YN) Then
                m_Discontinued_YN = Value
                Me.NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(m_Discontinued_YN) And String.IsNullOrEmpty(Value) Then
                m_Discontinued_YN = Value
                Me.NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Discontinued_YN) Then
                ' Trace: stored "N", set "n", and ordinal comparison sees a difference, so "n" is
                ' stored and notified.
                If Not Value.Equals(m_Discontinued_YN) Then
                    m_Discontinued_YN = Value
                    Me.NotifyPropertyChanged("Discontinued_YN")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string setter. Because Nothing and "" are one state, changing between them never raises
    ''' TransmitToScale_YN.
    ''' </summary>
    Public Property TransmitToScale_YN() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_TransmitToScale_YN) Then
                m_TransmitToScale_YN = Value
                Me.NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not String.IsNullOrEmpty(m_TransmitToScale_YN) And String.IsNullOrEmpty(Value) Then
                ' Trace: stored "Y", set "", and the second branch stores "" and notifies. A read
                ' now returns "" rather than Nothing.
                m_TransmitToScale_YN = Value
                Me.NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_TransmitToScale_YN) Then
                ' Both sides are non-empty here, so calling Equals on Value cannot meet a null
                ' reference.
                If Not Value.Equals(m_TransmitToScale_YN) Then
                    m_TransmitToScale_YN = Value
                    Me.NotifyPropertyChanged("TransmitToScale_YN")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string setter. Only a non-empty to non-empty change reaches the ordinal comparison.
    ''' </summary>
    Public Property CalculateQtyFromPrice_YN() As String
        Get
            Return m_CalculateQtyFromPrice_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) Then
                m_CalculateQtyFromPrice_YN = Value
                Me.NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) And String.IsNullOrEmpty(Value) Then
                m_CalculateQtyFromPrice_YN = Value
                Me.NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) Then
                ' Trace: stored "Y", set "Y", which is equal, so there is no assignment and no
                ' notification.
                If Not Value.Equals(m_CalculateQtyFromPrice_YN) Then
                    m_CalculateQtyFromPrice_YN = Value
                    Me.NotifyPropertyChanged("CalculateQtyFromPrice_YN")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string setter. Trace: field "", set Nothing, and no branch matches, so the field stays
    ''' "".
    ''' </summary>
    Public Property SendSpecialPrices_YN() As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SendSpecialPrices_YN) Then
                m_SendSpecialPrices_YN = Value
                Me.NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) And String.IsNullOrEmpty(Value) Then
                m_SendSpecialPrices_YN = Value
                Me.NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) Then
                ' A difference in case alone, such as "yes" versus "YES", is stored and notified.
                If Not Value.Equals(m_SendSpecialPrices_YN) Then
                    m_SendSpecialPrices_YN = Value
                    Me.NotifyPropertyChanged("SendSpecialPrices_YN")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Free text with no length or format check. Leading zeros and spaces are kept as given.
    ''' </summary>
    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PLU_TX) Then
                m_PLU_TX = Value
                Me.NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(Value) Then
                m_PLU_TX = Value
                Me.NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_PLU_TX) Then
                ' Trace: stored "0042", set "42", and the ordinal comparison finds them different,
                ' so "42" is stored and notified.
                If Not Value.Equals(m_PLU_TX) Then
                    m_PLU_TX = Value
                    Me.NotifyPropertyChanged("PLU_TX")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string setter. Trace: field Nothing, set "Y", stored and notified.
    ''' </summary>
    Public Property Override_Desc_YN() As String
        Get
            Return m_Override_Desc_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Override_Desc_YN) Then
                m_Override_Desc_YN = Value
                Me.NotifyPropertyChanged("Override_Desc_YN")
            ElseIf Not String.IsNullOrEmpty(m_Override_Desc_YN) And String.IsNullOrEmpty(Value) Then
                m_Override_Desc_YN = Value
                Me.NotifyPropertyChanged("Override_Desc_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Override_Desc_YN) Then
                ' Equal text, even a long string, leaves the field and the listeners untouched.
                If Not Value.Equals(m_Override_Desc_YN) Then
                    m_Override_Desc_YN = Value
                    Me.NotifyPropertyChanged("Override_Desc_YN")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Free text stored as given. Trailing whitespace makes a value different from its trimmed
    ''' form.
    ''' </summary>
    Public Property Scale_Desc_TX() As String
        Get
            Return m_Scale_Desc_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Scale_Desc_TX) Then
                m_Scale_Desc_TX = Value
                Me.NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Scale_Desc_TX) And String.IsNullOrEmpty(Value) Then
                m_Scale_Desc_TX = Value
                Me.NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Scale_Desc_TX) Then
                ' Trace: stored "Apple", set "apple", which is a difference, so it is stored and
                ' notified.
                If Not Value.Equals(m_Scale_Desc_TX) Then
                    m_Scale_Desc_TX = Value
                    Me.NotifyPropertyChanged("Scale_Desc_TX")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same decimal setter. Negative values are not rejected.
    ''' </summary>
    Public Property Wrapped_Tare_Wght_NR() As Decimal?
        Get
            If Not m_Wrapped_Tare_Wght_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Wrapped_Tare_Wght_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Wrapped_Tare_Wght_NR.HasValue Then
                m_Wrapped_Tare_Wght_NR = Value
                Me.NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf m_Wrapped_Tare_Wght_NR.HasValue And Not Value.HasValue Then
                m_Wrapped_Tare_Wght_NR = Value
                Me.NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf Value.HasValue And m_Wrapped_Tare_Wght_NR.HasValue Then
                ' Trace: stored 0.25, set 0.250, which is equal, so there is no change and the
                ' field keeps 0.25.
                If Not Value.Equals(m_Wrapped_Tare_Wght_NR) Then
                    m_Wrapped_Tare_Wght_NR = Value
                    Me.NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of Wrapped_Tare_Wght_NR, with no cross-check between the two.
    ''' </summary>
    Public Property Unwrapped_Tare_Wght_NR() As Decimal?
        Get
            If Not m_Unwrapped_Tare_Wght_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Unwrapped_Tare_Wght_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Unwrapped_Tare_Wght_NR.HasValue Then
                m_Unwrapped_Tare_Wght_NR = Value
                Me.NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf m_Unwrapped_Tare_Wght_NR.HasValue And Not Value.HasValue Then
                m_Unwrapped_Tare_Wght_NR = Value
                Me.NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf Value.HasValue And m_Unwrapped_Tare_Wght_NR.HasValue Then
                ' Trace: stored 0.10, set 0.15, which is unequal, so it is stored and notified.
                If Not Value.Equals(m_Unwrapped_Tare_Wght_NR) Then
                    m_Unwrapped_Tare_Wght_NR = Value
                    Me.NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Free text stored as given. Line breaks and punctuation take part in the ordinal comparison.
    ''' </summary>
    Public Property Ingredients_TX() As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ingredients_TX) Then
                m_Ingredients_TX = Value
                Me.NotifyPropertyChanged("Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ingredients_TX) And String.IsNullOrEmpty(Value) Then
                m_Ingredients_TX = Value
                Me.NotifyPropertyChanged("Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ingredients_TX) Then
                ' A single changed character anywhere in the text counts as a change and notifies.
                If Not Value.Equals(m_Ingredients_TX) Then
                    m_Ingredients_TX = Value
                    Me.NotifyPropertyChanged("Ingredients_TX")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Set separately from Ingredients_TX: nothing keeps the two in step.
    ''' </summary>
    Public Property Ingredients_ID() As Decimal?
        Get
            If Not m_Ingredients_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Ingredients_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Ingredients_ID.HasValue Then
                m_Ingredients_ID = Value
                Me.NotifyPropertyChanged("Ingredients_ID")
            ElseIf m_Ingredients_ID.HasValue And Not Value.HasValue Then
                m_Ingredients_ID = Value
                Me.NotifyPropertyChanged("Ingredients_ID")
            ElseIf Value.HasValue And m_Ingredients_ID.HasValue Then
                ' Trace: stored 20, set 21, stored and notified. Set 21.0 next, which is equal, so
                ' nothing happens.
                If Not Value.Equals(m_Ingredients_ID) Then
                    m_Ingredients_ID = Value
                    Me.NotifyPropertyChanged("Ingredients_ID")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string setter. Text such as "7" and "07" count as different because no parsing is done.
    ''' </summary>
    Public Property Shelf_Life_TX() As String
        Get
            Return m_Shelf_Life_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Shelf_Life_TX) Then
                m_Shelf_Life_TX = Value
                Me.NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf Not String.IsNullOrEmpty(m_Shelf_Life_TX) And String.IsNullOrEmpty(Value) Then
                m_Shelf_Life_TX = Value
                Me.NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Shelf_Life_TX) Then
                ' Trace: stored "7", set "07", and the ordinal comparison differs, so it is stored
                ' and notified.
                If Not Value.Equals(m_Shelf_Life_TX) Then
                    m_Shelf_Life_TX = Value
                    Me.NotifyPropertyChanged("Shelf_Life_TX")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of Dept_ID: setting one leaves the other's field and notifications alone.
    ''' </summary>
    Public Property Dept_Num_ID() As Decimal?
        Get
            If Not m_Dept_Num_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Dept_Num_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Dept_Num_ID.HasValue Then
                m_Dept_Num_ID = Value
                Me.NotifyPropertyChanged("Dept_Num_ID")
            ElseIf m_Dept_Num_ID.HasValue And Not Value.HasValue Then
                m_Dept_Num_ID = Value
                Me.NotifyPropertyChanged("Dept_Num_ID")
            ElseIf Value.HasValue And m_Dept_Num_ID.HasValue Then
                ' Trace: stored 5, set -5, and the sign differs, so it is stored and notified.
                If Not Value.Equals(m_Dept_Num_ID) Then
                    m_Dept_Num_ID = Value
                    Me.NotifyPropertyChanged("Dept_Num_ID")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string setter. Trace: stored "x", set Nothing, and the second branch stores Nothing and
    ''' notifies.
    ''' </summary>
    Public Property Product_Life_TX() As String
        Get
            Return m_Product_Life_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Product_Life_TX) Then
                m_Product_Life_TX = Value
                Me.NotifyPropertyChanged("Product_Life_TX")
            ElseIf Not String.IsNullOrEmpty(m_Product_Life_TX) And String.IsNullOrEmpty(Value) Then
                m_Product_Life_TX = Value
                Me.NotifyPropertyChanged("Product_Life_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Product_Life_TX) Then
                ' Reached only when both texts are non-empty, so the emptiness rules above never
                ' get this far.
                If Not Value.Equals(m_Product_Life_TX) Then
                    m_Product_Life_TX = Value
                    Me.NotifyPropertyChanged("Product_Life_TX")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, with no range check, so 0, negative numbers and values above 100 are all
    ''' accepted.
    ''' </summary>
    Public Property Target_Margin_NR() As Decimal?
        Get
            If Not m_Target_Margin_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Target_Margin_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Target_Margin_NR.HasValue Then
                m_Target_Margin_NR = Value
                Me.NotifyPropertyChanged("Target_Margin_NR")
            ElseIf m_Target_Margin_NR.HasValue And Not Value.HasValue Then
                m_Target_Margin_NR = Value
                Me.NotifyPropertyChanged("Target_Margin_NR")
            ElseIf Value.HasValue And m_Target_Margin_NR.HasValue Then
                ' Trace: stored 30, set 30.0, which is equal, so the field keeps 30 and nothing is
                ' raised.
                If Not Value.Equals(m_Target_Margin_NR) Then
                    m_Target_Margin_NR = Value
                    Me.NotifyPropertyChanged("Target_Margin_NR")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same decimal setter. Trace: field Nothing, set 0, stored and notified.
    ''' </summary>
    Public Property Extra_Cost_NR() As Decimal?
        Get
            If Not m_Extra_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Extra_Cost_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Extra_Cost_NR.HasValue Then
                m_Extra_Cost_NR = Value
                Me.NotifyPropertyChanged("Extra_Cost_NR")
            ElseIf m_Extra_Cost_NR.HasValue And Not Value.HasValue Then
                m_Extra_Cost_NR = Value
                Me.NotifyPropertyChanged("Extra_Cost_NR")
            ElseIf Value.HasValue And m_Extra_Cost_NR.HasValue Then
                ' Trace: stored 1.5, set 1.75, which is unequal, so it is stored and notified.
                If Not Value.Equals(m_Extra_Cost_NR) Then
                    m_Extra_Cost_NR = Value
                    Me.NotifyPropertyChanged("Extra_Cost_NR")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from Extra_Cost_NR and Cost: no total is worked out here.
    ''' </summary>
    Public Property Freight_Cost_NR() As Decimal?
        Get
            If Not m_Freight_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Freight_Cost_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Freight_Cost_NR.HasValue Then
                m_Freight_Cost_NR = Value
                Me.NotifyPropertyChanged("Freight_Cost_NR")
            ElseIf m_Freight_Cost_NR.HasValue And Not Value.HasValue Then
                m_Freight_Cost_NR = Value
                Me.NotifyPropertyChanged("Freight_Cost_NR")
            ElseIf Value.HasValue And m_Freight_Cost_NR.HasValue Then
                ' A change of one thousandth, such as 2.000 to 2.001, counts as a difference and
                ' notifies.
                If Not Value.Equals(m_Freight_Cost_NR) Then
                    m_Freight_Cost_NR = Value
                    Me.NotifyPropertyChanged("Freight_Cost_NR")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same decimal setter. No check links it to any cost field.
    ''' </summary>
    Public Property Reg_Price_NR() As Decimal?
        Get
            If Not m_Reg_Price_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Reg_Price_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Reg_Price_NR.HasValue Then
                m_Reg_Price_NR = Value
                Me.NotifyPropertyChanged("Reg_Price_NR")
            ElseIf m_Reg_Price_NR.HasValue And Not Value.HasValue Then
                m_Reg_Price_NR = Value
                Me.NotifyPropertyChanged("Reg_Price_NR")
            ElseIf Value.HasValue And m_Reg_Price_NR.HasValue Then
                ' Trace: stored 4.99, set 5, stored and notified. Set 5.00 next, which is equal,
                ' so nothing happens.
                If Not Value.Equals(m_Reg_Price_NR) Then
                    m_Reg_Price_NR = Value
                    Me.NotifyPropertyChanged("Reg_Price_NR")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same decimal setter. Trace: field 10, set Nothing, the second branch clears it and notifies.
    ''' </summary>
    Public Property Amnt_NR() As Decimal?
        Get
            If Not m_Amnt_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Amnt_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Amnt_NR.HasValue Then
                m_Amnt_NR = Value
                Me.NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue And Not Value.HasValue Then
                m_Amnt_NR = Value
                Me.NotifyPropertyChanged("Amnt_NR")
            ElseIf Value.HasValue And m_Amnt_NR.HasValue Then
                ' Reached only with two numbers, so comparing against an empty field is impossible
                ' here.
                If Not Value.Equals(m_Amnt_NR) Then
                    m_Amnt_NR = Value
                    Me.NotifyPropertyChanged("Amnt_NR")
                Else
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last property, with the same three-case setter. It is stored as given and not worked out
    ''' from the other fields.
    ''' </summary>
    Public Property Average_Margin_Cost_NR() As Decimal?
        Get
            If Not m_Average_Margin_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Average_Margin_Cost_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Average_Margin_Cost_NR.HasValue Then
                m_Average_Margin_Cost_NR = Value
                Me.NotifyPropertyChanged("Average_Margin_Cost_NR")
            ElseIf m_Average_Margin_Cost_NR.HasValue And Not Value.HasValue Then
                m_Average_Margin_Cost_NR = Value
                Me.NotifyPropertyChanged("Average_Margin_Cost_NR")
            ElseIf Value.HasValue And m_Average_Margin_Cost_NR.HasValue Then
                ' Trace: stored 2.5, set 2.50, which is equal, so there is no change. Set 2.6
                ' next, stored and notified.
                If Not Value.Equals(m_Average_Margin_Cost_NR) Then
                    m_Average_Margin_Cost_NR = Value
                    Me.NotifyPropertyChanged("Average_Margin_Cost_NR")
                Else
                End If
            End If
        End Set
    End Property

End Class
