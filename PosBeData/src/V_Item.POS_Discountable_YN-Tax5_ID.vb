' Holds one item record as a partial V_Item class: yes/no flag strings, creator and modifier names
' and dates, UPC, PLU and SKU codes, department and category text, prices, and decimal reference
' and tax IDs. Each property reads straight from its own backing field. Each setter writes that
' field only when the value goes from empty to set, from set to empty, or between two different
' non-empty values. After writing, it calls the inherited NotifyPropertyChanged with the
' property's own name. Properties share no state with one another, so they can be set in any
' order.
Imports GalriVik
Partial Public Class V_Item
    Inherits BaseBizDataObject
    ''' <summary>
    ''' The getter hands back whatever the setter last accepted, so it can return Nothing, an empty
    ''' string or a value. The setter sorts each assignment into one of three cases; an assignment
    ''' that fits none of them is dropped without a notification.
    ''' </summary>
    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal value As String)
            ' First case: an incoming non-empty value over a stored Nothing or "". The
            ' non-short-circuit And evaluates both tests, which does not throw because
            ' String.IsNullOrEmpty accepts Nothing. When both sides are empty, no case matches:
            ' with Nothing stored, setting "" leaves Nothing in place.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_POS_Discountable_YN) Then

                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf (Not String.IsNullOrEmpty(m_POS_Discountable_YN)) And String.IsNullOrEmpty(value) Then

                ' Second case: the stored value is non-empty and the incoming one is Nothing or
                ' "". The field takes exactly what was passed, so clearing with "" stores "" and
                ' clearing with Nothing stores Nothing.
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_POS_Discountable_YN) AndAlso Not value.Equals(m_POS_Discountable_YN) Then

                ' Third case: both values are non-empty and differ. String.Equals is ordinal and
                ' case-sensitive, so "Y" over "y" counts as a change. "Y" over "Y" matches no case
                ' and raises nothing.
                m_POS_Discountable_YN = value
                ' The field is assigned before NotifyPropertyChanged runs, so anything that reads
                ' the property back during that call sees the new value.
                NotifyPropertyChanged("POS_Discountable_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Trace: stored "N", set "" goes to the second case, stores "" and notifies. A later set to
    ''' Nothing finds both sides empty, so the field stays "" and no notification follows.
    ''' </summary>
    Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Variable_Weight_YN) Then

                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Variable_Weight_YN)) And String.IsNullOrEmpty(value) Then

                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Variable_Weight_YN) AndAlso Not value.Equals(m_Variable_Weight_YN) Then

                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Trace: stored Nothing, set "Y" takes the first case and notifies once. Setting "Y" again
    ''' fails all three tests, so repeated identical assignments never notify twice.
    ''' </summary>
    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Food_Stamps_YN) Then

                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Food_Stamps_YN)) And String.IsNullOrEmpty(value) Then

                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Food_Stamps_YN) AndAlso Not value.Equals(m_Food_Stamps_YN) Then

                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' String.IsNullOrEmpty treats whitespace as content. A single space " " over a stored Nothing
    ''' takes the first case and is stored as a real value.
    ''' </summary>
    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Rain_Check_YN) Then

                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Rain_Check_YN)) And String.IsNullOrEmpty(value) Then

                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Rain_Check_YN) AndAlso Not value.Equals(m_Rain_Check_YN) Then

                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The setter does no validation; any non-empty string of any length or content is accepted and
    ''' stored unchanged.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then

                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY)) And String.IsNullOrEmpty(value) Then

                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then

                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The comparison does no trimming. "ABC" stored and "ABC " assigned differ by the trailing
    ''' space, so the third case fires and the padded value replaces the old one.
    ''' </summary>
    Public Property CreateName() As String
        Get
            Return m_CreateName
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CreateName) Then

                m_CreateName = value
                NotifyPropertyChanged("CreateName")
            ElseIf (Not String.IsNullOrEmpty(m_CreateName)) And String.IsNullOrEmpty(value) Then

                m_CreateName = value
                NotifyPropertyChanged("CreateName")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_CreateName) AndAlso Not value.Equals(m_CreateName) Then

                m_CreateName = value
                NotifyPropertyChanged("CreateName")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Setting this name does not touch Mod_BY or Mod_DT. Each of the three has its own field and
    ''' notification, so callers must assign each one separately.
    ''' </summary>
    Public Property ModName() As String
        Get
            Return m_ModName
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ModName) Then

                m_ModName = value
                NotifyPropertyChanged("ModName")
            ElseIf (Not String.IsNullOrEmpty(m_ModName)) And String.IsNullOrEmpty(value) Then

                m_ModName = value
                NotifyPropertyChanged("ModName")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ModName) AndAlso Not value.Equals(m_ModName) Then

                m_ModName = value
                NotifyPropertyChanged("ModName")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The getter returns an empty Nullable when the field has no value. In a function typed
    ''' Nullable(Of DateTime), Nothing becomes "no value" rather than DateTime.MinValue.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            End If
            Return m_Creat_DT.Value
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            ' This follows the same three cases as the string setters, with HasValue in place of
            ' the empty-string test. The non-short-circuit And reads HasValue on both sides, which
            ' never throws.
            If value.HasValue And Not m_Creat_DT.HasValue Then

                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then

                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then

                ' Nullable.Equals compares the underlying DateTime by Ticks and ignores Kind. A
                ' UTC and a local time with equal ticks count as equal, so the stored value and
                ' its original Kind are kept.
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Trace: stored "abc", set "ABC" takes the third case because ordinal comparison sees the case
    ''' difference. The field becomes "ABC" and a notification follows.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then

                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY)) And String.IsNullOrEmpty(value) Then

                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then

                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The getter turns an unset field into an empty Nullable, never a default date, so callers
    ''' must check HasValue before reading Value.
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            End If
            Return m_Mod_DT.Value
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            ' Two dates one tick apart count as different and take the third case. Assigning
            ' Nothing over Nothing matches no case and raises nothing.
            If value.HasValue And Not m_Mod_DT.HasValue Then

                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then

                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then

                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Values are stored as given, with no conversion to upper case or to a fixed set of letters,
    ''' so "y", "Y" and "yes" are three distinct stored states.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then

                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN)) And String.IsNullOrEmpty(value) Then

                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then

                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The text is compared as a string, not a number. Stored "012" and incoming "12" differ, so
    ''' the third case replaces it; leading zeros are never added or removed.
    ''' </summary>
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC_TX) Then

                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(m_UPC_TX)) And String.IsNullOrEmpty(value) Then

                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not value.Equals(m_UPC_TX) Then

                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored "Red" and incoming "red" differ under ordinal comparison, so a case-only edit still
    ''' writes the field and notifies.
    ''' </summary>
    Public Property Color() As String
        Get
            Return m_Color
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Color) Then

                m_Color = value
                NotifyPropertyChanged("Color")
            ElseIf (Not String.IsNullOrEmpty(m_Color)) And String.IsNullOrEmpty(value) Then

                m_Color = value
                NotifyPropertyChanged("Color")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Color) AndAlso Not value.Equals(m_Color) Then

                m_Color = value
                NotifyPropertyChanged("Color")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The setter accepts any non-empty string; nothing checks it against a list of allowed types.
    ''' </summary>
    Public Property ItemType() As String
        Get
            Return m_ItemType
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ItemType) Then

                m_ItemType = value
                NotifyPropertyChanged("ItemType")
            ElseIf (Not String.IsNullOrEmpty(m_ItemType)) And String.IsNullOrEmpty(value) Then

                m_ItemType = value
                NotifyPropertyChanged("ItemType")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ItemType) AndAlso Not value.Equals(m_ItemType) Then

                m_ItemType = value
                NotifyPropertyChanged("ItemType")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Changing Dept leaves Category and Sub_Category untouched, so a caller that moves an item
    ''' must update all three itself.
    ''' </summary>
    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept) Then

                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf (Not String.IsNullOrEmpty(m_Dept)) And String.IsNullOrEmpty(value) Then

                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept) AndAlso Not value.Equals(m_Dept) Then

                m_Dept = value
                NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property
    ''' <summary>
    ''' No link to Sub_Category is kept; setting Category to "" clears only this field, through the
    ''' second case.
    ''' </summary>
    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category) Then

                m_Category = value
                NotifyPropertyChanged("Category")
            ElseIf (Not String.IsNullOrEmpty(m_Category)) And String.IsNullOrEmpty(value) Then

                m_Category = value
                NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Category) AndAlso Not value.Equals(m_Category) Then

                m_Category = value
                NotifyPropertyChanged("Category")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clearing works only from a non-empty stored value. Setting Nothing when "" is stored matches
    ''' no case, so the field stays "".
    ''' </summary>
    Public Property Sub_Category() As String
        Get
            Return m_Sub_Category
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sub_Category) Then

                m_Sub_Category = value
                NotifyPropertyChanged("Sub_Category")
            ElseIf (Not String.IsNullOrEmpty(m_Sub_Category)) And String.IsNullOrEmpty(value) Then

                m_Sub_Category = value
                NotifyPropertyChanged("Sub_Category")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sub_Category) AndAlso Not value.Equals(m_Sub_Category) Then

                m_Sub_Category = value
                NotifyPropertyChanged("Sub_Category")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The getter gives an empty Nullable when no price is stored, so an unset price is never
    ''' mistaken for zero.
    ''' </summary>
    Public Property Reg_Price_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Reg_Price_NR.HasValue Then
                Return Nothing
            End If
            Return m_Reg_Price_NR.Value
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Zero counts as a value: stored Nothing, set 0 takes the first case because HasValue
            ' is true.
            If value.HasValue And Not m_Reg_Price_NR.HasValue Then

                m_Reg_Price_NR = value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf m_Reg_Price_NR.HasValue And Not value.HasValue Then

                m_Reg_Price_NR = value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf value.HasValue AndAlso m_Reg_Price_NR.HasValue AndAlso Not value.Equals(m_Reg_Price_NR) Then

                ' Decimal.Equals compares numeric value and ignores scale. Stored 1.0 and set 1.00
                ' match no case, so 1.0 and its one-digit scale stay. Set 1.01 differs and is
                ' written here.
                m_Reg_Price_NR = value
                NotifyPropertyChanged("Reg_Price_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' No rounding, sign check or range check is applied; negative amounts such as -2.50 are stored
    ''' as given.
    ''' </summary>
    Public Property Amnt_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Amnt_NR.HasValue Then
                Return Nothing
            End If
            Return m_Amnt_NR.Value
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Trace: stored Nothing, set 5 takes the first case; then set Nothing takes the second
            ' case and clears it. Each step notifies once.
            If value.HasValue And Not m_Amnt_NR.HasValue Then

                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue And Not value.HasValue Then

                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not value.Equals(m_Amnt_NR) Then

                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This date is stored independently of PriceEnd_DT, and nothing checks that one comes before
    ''' the other.
    ''' </summary>
    Public Property PriceChange_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_PriceChange_DT.HasValue Then
                Return Nothing
            End If
            Return m_PriceChange_DT.Value
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            If value.HasValue And Not m_PriceChange_DT.HasValue Then

                m_PriceChange_DT = value
                NotifyPropertyChanged("PriceChange_DT")
            ElseIf m_PriceChange_DT.HasValue And Not value.HasValue Then

                m_PriceChange_DT = value
                NotifyPropertyChanged("PriceChange_DT")
            ElseIf value.HasValue AndAlso m_PriceChange_DT.HasValue AndAlso Not value.Equals(m_PriceChange_DT) Then

                m_PriceChange_DT = value
                NotifyPropertyChanged("PriceChange_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' An end date earlier than PriceChange_DT is accepted, since each setter sees only its own
    ''' field.
    ''' </summary>
    Public Property PriceEnd_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_PriceEnd_DT.HasValue Then
                Return Nothing
            End If
            Return m_PriceEnd_DT.Value
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            If value.HasValue And Not m_PriceEnd_DT.HasValue Then

                m_PriceEnd_DT = value
                NotifyPropertyChanged("PriceEnd_DT")
            ElseIf m_PriceEnd_DT.HasValue And Not value.HasValue Then

                m_PriceEnd_DT = value
                NotifyPropertyChanged("PriceEnd_DT")
            ElseIf value.HasValue AndAlso m_PriceEnd_DT.HasValue AndAlso Not value.Equals(m_PriceEnd_DT) Then

                m_PriceEnd_DT = value
                NotifyPropertyChanged("PriceEnd_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The setter follows the same string cases; a name that differs only in case or spacing still
    ''' counts as new.
    ''' </summary>
    Public Property Mix_Name_TX() As String
        Get
            Return m_Mix_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mix_Name_TX) Then

                m_Mix_Name_TX = value
                NotifyPropertyChanged("Mix_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Mix_Name_TX)) And String.IsNullOrEmpty(value) Then

                m_Mix_Name_TX = value
                NotifyPropertyChanged("Mix_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mix_Name_TX) AndAlso Not value.Equals(m_Mix_Name_TX) Then

                m_Mix_Name_TX = value
                NotifyPropertyChanged("Mix_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' UPC and UPC_TX have separate fields and notifications. Assigning one never copies into or
    ''' clears the other.
    ''' </summary>
    Public Property UPC() As String
        Get
            Return m_UPC
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC) Then

                m_UPC = value
                NotifyPropertyChanged("UPC")
            ElseIf (Not String.IsNullOrEmpty(m_UPC)) And String.IsNullOrEmpty(value) Then

                m_UPC = value
                NotifyPropertyChanged("UPC")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC) AndAlso Not value.Equals(m_UPC) Then

                m_UPC = value
                NotifyPropertyChanged("UPC")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Trace: stored "4011", set "4011" matches no case and nothing happens. Set "04011" differs as
    ''' a string and takes the third case.
    ''' </summary>
    Public Property PLU() As String
        Get
            Return m_PLU
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_PLU) Then

                m_PLU = value
                NotifyPropertyChanged("PLU")
            ElseIf (Not String.IsNullOrEmpty(m_PLU)) And String.IsNullOrEmpty(value) Then

                m_PLU = value
                NotifyPropertyChanged("PLU")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_PLU) AndAlso Not value.Equals(m_PLU) Then

                m_PLU = value
                NotifyPropertyChanged("PLU")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The value is stored as given; the setter generates nothing and accepts any non-empty string.
    ''' </summary>
    Public Property AutoSku() As String
        Get
            Return m_AutoSku
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_AutoSku) Then

                m_AutoSku = value
                NotifyPropertyChanged("AutoSku")
            ElseIf (Not String.IsNullOrEmpty(m_AutoSku)) And String.IsNullOrEmpty(value) Then

                m_AutoSku = value
                NotifyPropertyChanged("AutoSku")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_AutoSku) AndAlso Not value.Equals(m_AutoSku) Then

                m_AutoSku = value
                NotifyPropertyChanged("AutoSku")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This decimal ID is stored apart from the Custom text, so setting one leaves the other as it
    ''' was.
    ''' </summary>
    Public Property Ref_Custom_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Ref_Custom_ID.HasValue Then
                Return Nothing
            End If
            Return m_Ref_Custom_ID.Value
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Trace: stored 7, set 7.0 compares equal under Decimal.Equals, so no case matches and
            ' no notification is raised.
            If value.HasValue And Not m_Ref_Custom_ID.HasValue Then

                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf m_Ref_Custom_ID.HasValue And Not value.HasValue Then

                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf value.HasValue AndAlso m_Ref_Custom_ID.HasValue AndAlso Not value.Equals(m_Ref_Custom_ID) Then

                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The string and decimal setters differ in one way: here "" and Nothing both count as empty,
    ''' while the decimal properties have only HasValue to go on.
    ''' </summary>
    Public Property Custom() As String
        Get
            Return m_Custom
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Custom) Then

                m_Custom = value
                NotifyPropertyChanged("Custom")
            ElseIf (Not String.IsNullOrEmpty(m_Custom)) And String.IsNullOrEmpty(value) Then

                m_Custom = value
                NotifyPropertyChanged("Custom")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Custom) AndAlso Not value.Equals(m_Custom) Then

                m_Custom = value
                NotifyPropertyChanged("Custom")
            End If
        End Set
    End Property
    ''' <summary>
    ''' An incoming empty string over a non-empty one takes the second case and stores "", not
    ''' Nothing.
    ''' </summary>
    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then

                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Unit_Name_TX)) And String.IsNullOrEmpty(value) Then

                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not value.Equals(m_Unit_Name_TX) Then

                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The code string is compared ordinally with no trimming, so surrounding spaces make it a
    ''' different value.
    ''' </summary>
    Public Property Invatron_Code_TX() As String
        Get
            Return m_Invatron_Code_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Invatron_Code_TX) Then

                m_Invatron_Code_TX = value
                NotifyPropertyChanged("Invatron_Code_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Invatron_Code_TX)) And String.IsNullOrEmpty(value) Then

                m_Invatron_Code_TX = value
                NotifyPropertyChanged("Invatron_Code_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Invatron_Code_TX) AndAlso Not value.Equals(m_Invatron_Code_TX) Then

                m_Invatron_Code_TX = value
                NotifyPropertyChanged("Invatron_Code_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This text and Mfg_Type_CD are independent fields; changing one does not look up or update
    ''' the other.
    ''' </summary>
    Public Property Mfg_Type_Name_TX() As String
        Get
            Return m_Mfg_Type_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mfg_Type_Name_TX) Then

                m_Mfg_Type_Name_TX = value
                NotifyPropertyChanged("Mfg_Type_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Mfg_Type_Name_TX)) And String.IsNullOrEmpty(value) Then

                m_Mfg_Type_Name_TX = value
                NotifyPropertyChanged("Mfg_Type_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mfg_Type_Name_TX) AndAlso Not value.Equals(m_Mfg_Type_Name_TX) Then

                m_Mfg_Type_Name_TX = value
                NotifyPropertyChanged("Mfg_Type_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Any decimal is accepted, including fractions such as 2.5 and negatives, since the setter
    ''' only checks HasValue and equality.
    ''' </summary>
    Public Property Mfg_Type_CD() As System.Nullable(Of Decimal)
        Get
            If Not m_Mfg_Type_CD.HasValue Then
                Return Nothing
            End If
            Return m_Mfg_Type_CD.Value
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Mfg_Type_CD.HasValue Then

                m_Mfg_Type_CD = value
                NotifyPropertyChanged("Mfg_Type_CD")
            ElseIf m_Mfg_Type_CD.HasValue And Not value.HasValue Then

                m_Mfg_Type_CD = value
                NotifyPropertyChanged("Mfg_Type_CD")
            ElseIf value.HasValue AndAlso m_Mfg_Type_CD.HasValue AndAlso Not value.Equals(m_Mfg_Type_CD) Then

                m_Mfg_Type_CD = value
                NotifyPropertyChanged("Mfg_Type_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' An unset ID reads back as an empty Nullable, while an ID of 0 reads back as a real value;
    ''' the two states stay distinct.
    ''' </summary>
    Public Property Deposit_Item_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Deposit_Item_ID.HasValue Then
                Return Nothing
            End If
            Return m_Deposit_Item_ID.Value
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Deposit_Item_ID.HasValue Then

                m_Deposit_Item_ID = value
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf m_Deposit_Item_ID.HasValue And Not value.HasValue Then

                m_Deposit_Item_ID = value
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf value.HasValue AndAlso m_Deposit_Item_ID.HasValue AndAlso Not value.Equals(m_Deposit_Item_ID) Then

                m_Deposit_Item_ID = value
                NotifyPropertyChanged("Deposit_Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Tax1_ID through Tax5_ID are separate slots with no ordering rule; any slot may hold a value
    ''' while a lower-numbered one is empty.
    ''' </summary>
    Public Property Tax1_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Tax1_ID.HasValue Then
                Return Nothing
            End If
            Return m_Tax1_ID.Value
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Tax1_ID.HasValue Then

                m_Tax1_ID = value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf m_Tax1_ID.HasValue And Not value.HasValue Then

                m_Tax1_ID = value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf value.HasValue AndAlso m_Tax1_ID.HasValue AndAlso Not value.Equals(m_Tax1_ID) Then

                m_Tax1_ID = value
                NotifyPropertyChanged("Tax1_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Trace: stored 3, set 4 takes the third case, writes 4 and notifies "Tax2_ID"; Tax1_ID and
    ''' Tax3_ID are not touched.
    ''' </summary>
    Public Property Tax2_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Tax2_ID.HasValue Then
                Return Nothing
            End If
            Return m_Tax2_ID.Value
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Tax2_ID.HasValue Then

                m_Tax2_ID = value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf m_Tax2_ID.HasValue And Not value.HasValue Then

                m_Tax2_ID = value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf value.HasValue AndAlso m_Tax2_ID.HasValue AndAlso Not value.Equals(m_Tax2_ID) Then

                m_Tax2_ID = value
                NotifyPropertyChanged("Tax2_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clearing this slot with Nothing takes the second case only when a value is stored; clearing
    ''' an empty slot raises nothing.
    ''' </summary>
    Public Property Tax3_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Tax3_ID.HasValue Then
                Return Nothing
            End If
            Return m_Tax3_ID.Value
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Tax3_ID.HasValue Then

                m_Tax3_ID = value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf m_Tax3_ID.HasValue And Not value.HasValue Then

                m_Tax3_ID = value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf value.HasValue AndAlso m_Tax3_ID.HasValue AndAlso Not value.Equals(m_Tax3_ID) Then

                m_Tax3_ID = value
                NotifyPropertyChanged("Tax3_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing here checks that the five tax IDs differ, so two slots can hold the same ID.
    ''' </summary>
    Public Property Tax4_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Tax4_ID.HasValue Then
                Return Nothing
            End If
            Return m_Tax4_ID.Value
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Tax4_ID.HasValue Then

                m_Tax4_ID = value
                NotifyPropertyChanged("Tax4_ID")
            ElseIf m_Tax4_ID.HasValue And Not value.HasValue Then

                m_Tax4_ID = value
                NotifyPropertyChanged("Tax4_ID")
            ElseIf value.HasValue AndAlso m_Tax4_ID.HasValue AndAlso Not value.Equals(m_Tax4_ID) Then

                m_Tax4_ID = value
                NotifyPropertyChanged("Tax4_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This setter works the same way as Tax1_ID through Tax4_ID. The notification name must match
    ''' the property name exactly, so a rename needs the string changed in step.
    ''' </summary>
    Public Property Tax5_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Tax5_ID.HasValue Then
                Return Nothing
            End If
            Return m_Tax5_ID.Value
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Tax5_ID.HasValue Then

                m_Tax5_ID = value
                NotifyPropertyChanged("Tax5_ID")
            ElseIf m_Tax5_ID.HasValue And Not value.HasValue Then

                m_Tax5_ID = value
                NotifyPropertyChanged("Tax5_ID")
            ElseIf value.HasValue AndAlso m_Tax5_ID.HasValue AndAlso Not value.Equals(m_Tax5_ID) Then

                m_Tax5_ID = value
                NotifyPropertyChanged("Tax5_ID")
            End If
        End Set
    End Property
End Class
