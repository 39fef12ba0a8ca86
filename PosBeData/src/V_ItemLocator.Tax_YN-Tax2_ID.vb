' Holds one item's descriptive values in private backing fields, each behind a public property:
' yes/no flag strings, text codes, nullable decimal identifiers, prices and quantities, and
' nullable timestamps. Every setter takes the same path. It compares the incoming value with the
' stored one, and only when they differ does it assign the field and then call
' NotifyPropertyChanged with the property's own name. Listeners therefore hear about real changes
' and not about repeated writes. String properties treat Nothing and "" as one empty state, while
' nullable properties treat "no value" as a state of its own. No property reads or writes another
' property's field, so values can be set in any order.
Imports System.Math
Imports GalriVik

Partial Public Class V_ItemLocator
    Inherits BaseBizDataObject

#Region "Class Property Declarations"
    ''' <summary>
    ''' The string fields start as Nothing. The setters see Nothing and "" as equal, so whichever of
    ''' the two is stored stays there until a non-empty string is assigned. Code reading these
    ''' values back should test them with String.IsNullOrEmpty rather than comparing to Nothing or
    ''' to "".
    ''' </summary>
    Private m_Tax_YN As String
    Private m_Fract_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    ''' <summary>
    ''' Nullable fields start with HasValue False, and a getter then returns an empty Nullable. A
    ''' first assignment of any value, including 0, counts as a change and raises an event.
    ''' </summary>
    Private m_Parent_Item_ID As Nullable(Of Decimal)
    Private m_Rain_Check_YN As String
    Private m_Creat_BY As String
    ''' <summary>
    ''' The setters compare the timestamp fields with DateTime equality, which looks only at the
    ''' tick count. Two values with the same ticks but a different DateTimeKind therefore count as
    ''' the same.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Activ_YN As String
    Private m_UPC_TX As String
    Private m_Color As String
    Private m_ItemType As String
    Private m_Dept As String
    Private m_Category As String
    Private m_Sub_Category As String
    Private m_Reg_Price_NR As Nullable(Of Decimal)
    Private m_Amnt_NR As Nullable(Of Decimal)
    Private m_Last_Price_Change_DT As Nullable(Of DateTime)
    Private m_UPC As String
    Private m_AutoSku As String
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Vendor_Part_No As String
    Private m_Min_Qty_Nr As Nullable(Of Decimal)
    Private m_Invoice_Qty As Nullable(Of Decimal)
    Private m_PrimaryCaseOrder_Qty As Nullable(Of Decimal)
    Private m_Custom As String
    Private m_Unit_Name_TX As String
    Private m_Mfg_Type_Name_TX As String
    Private m_Mfg_Type_CD As Nullable(Of Decimal)
    Private m_Deposit_Item_ID As Nullable(Of Decimal)
    Private m_Tax1_ID As Nullable(Of Decimal)
    Private m_Tax2_ID As Nullable(Of Decimal)

#End Region

#Region "Class Property Accessors"
    ''' <summary>
    ''' Flag text is stored as given, with no check that it is "Y" or "N". Worked through: with "N"
    ''' stored, setting "Y" takes the first branch, the values differ, the field becomes "Y" and
    ''' "Tax_YN" is raised. Setting "Y" again raises nothing. Setting "" takes the second branch and
    ''' raises once. A following Nothing matches no branch, so the field keeps "" and no event
    ''' fires.
    ''' </summary>
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal MyValue As String)
            ' VB's And evaluates both IsNullOrEmpty calls every time, which has no side effect
            ' here. The inner MyValue.Equals is reached only when MyValue is non-empty, so it is
            ' never called on Nothing.
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Tax_YN) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Tax_YN) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Tax_YN = MyValue
                    ' The field is written before the notification, so any handler that reads
                    ' Tax_YN during the event already gets the new value. Reversing the two lines
                    ' would hand listeners the old one.
                    NotifyPropertyChanged("Tax_YN")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Tax_YN)) Then
                ' The incoming empty value is stored exactly as passed, so after this branch the
                ' field may hold "" or Nothing, depending on what the caller supplied.
                m_Tax_YN = MyValue
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Tax_YN) Then
                ' This branch places the first non-empty value over an empty field. When both
                ' sides are empty, none of the three branches runs, which is how repeated clears
                ' stay silent.
                m_Tax_YN = MyValue
                NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The String.Equals call in this setter is ordinal and case-sensitive. With "Y" stored,
    ''' setting "y" counts as a change: it replaces the field and raises "Fract_YN".
    ''' </summary>
    Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Fract_YN) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Fract_YN) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Fract_YN = MyValue
                    ' This literal must match the property name exactly. Renaming Fract_YN without
                    ' updating the string would leave listeners that match on the new name unaware
                    ' of changes.
                    NotifyPropertyChanged("Fract_YN")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Fract_YN)) Then
                ' Example: with "Y" stored, setting Nothing fails the first condition because
                ' MyValue is empty and satisfies this one. The field becomes Nothing and one event
                ' fires.
                m_Fract_YN = MyValue
                NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Fract_YN) Then
                m_Fract_YN = MyValue
                NotifyPropertyChanged("Fract_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' IsNullOrEmpty does not trim, so a single space " " counts as a value. With the field empty,
    ''' setting " " stores it and raises "Prompt_For_Price_YN", and a later "Y" is a further change.
    ''' </summary>
    Public Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal MyValue As String)
            ' Example of a write that does nothing: with "N" stored, setting "N" makes both sides
            ' non-empty, Equals returns True, nothing is assigned and no event fires.
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Prompt_For_Price_YN) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Prompt_For_Price_YN = MyValue
                    NotifyPropertyChanged("Prompt_For_Price_YN")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Prompt_For_Price_YN)) Then
                m_Prompt_For_Price_YN = MyValue
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = MyValue
                NotifyPropertyChanged("Prompt_For_Price_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Example of the empty-to-empty case: with the field still Nothing, setting "" finds both
    ''' sides empty. No branch runs, the field stays Nothing and "POS_Discountable_YN" is not
    ''' raised.
    ''' </summary>
    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_POS_Discountable_YN) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_POS_Discountable_YN) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_POS_Discountable_YN = MyValue
                    NotifyPropertyChanged("POS_Discountable_YN")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_POS_Discountable_YN)) Then
                m_POS_Discountable_YN = MyValue
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = MyValue
                NotifyPropertyChanged("POS_Discountable_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only m_Variable_Weight_YN is touched here, so setting this flag has no effect on any price
    ''' or quantity property of the class.
    ''' </summary>
    Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Variable_Weight_YN) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Variable_Weight_YN) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Variable_Weight_YN = MyValue
                    NotifyPropertyChanged("Variable_Weight_YN")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Variable_Weight_YN)) Then
                m_Variable_Weight_YN = MyValue
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = MyValue
                NotifyPropertyChanged("Variable_Weight_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Example: with the field empty, setting "Y" goes through the third branch, is stored and
    ''' raises one event. Setting "N" next goes through the first branch, differs, is stored and
    ''' raises a second event, so two writes give two events.
    ''' </summary>
    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Food_Stamps_YN) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Food_Stamps_YN = MyValue
                    NotifyPropertyChanged("Food_Stamps_YN")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Food_Stamps_YN)) Then
                m_Food_Stamps_YN = MyValue
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = MyValue
                NotifyPropertyChanged("Food_Stamps_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This is the nullable counterpart of the string pattern. The three branches cover value over
    ''' none, none over value, and value over value; none over none falls through with no event.
    ''' There is no empty-string equivalent here, so 0 is an ordinary value, distinct from having no
    ''' value.
    ''' </summary>
    Public Property Parent_Item_ID() As Nullable(Of Decimal)
        Get
            ' The getter rebuilds its result instead of returning the field. For no value it
            ' returns an empty Nullable; otherwise CDec unwraps the stored Decimal and a new
            ' Nullable wraps it, giving the same value the field holds.
            If Not m_Parent_Item_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(CDec(m_Parent_Item_ID))
            End If
        End Get
        Set(ByVal MyValue As Nullable(Of Decimal))
            ' And evaluates both HasValue checks every time. Neither check has side effects, so
            ' the outcome is the same as with AndAlso.
            If MyValue.HasValue And Not m_Parent_Item_ID.HasValue Then
                m_Parent_Item_ID = MyValue
                NotifyPropertyChanged("Parent_Item_ID")
            ElseIf (Not MyValue.HasValue _
                    And m_Parent_Item_ID.HasValue) Then
                ' Assigning the empty MyValue leaves the field with HasValue False, so the next
                ' value written goes through the first branch again and raises an event.
                m_Parent_Item_ID = MyValue
                NotifyPropertyChanged("Parent_Item_ID")
            ElseIf MyValue.HasValue And m_Parent_Item_ID.HasValue Then
                ' Nullable Equals compares the underlying Decimals by numeric value, so scale is
                ' ignored. With 5.0 stored, setting 5.00 counts as equal: no event fires and the
                ' field keeps 5.0. Setting 5.01 differs and replaces it.
                If Not MyValue.Equals(m_Parent_Item_ID) Then
                    m_Parent_Item_ID = MyValue
                    NotifyPropertyChanged("Parent_Item_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Example: with "N" stored, writing Nothing clears the field and raises one "Rain_Check_YN".
    ''' Writing "" right after is treated as no change.
    ''' </summary>
    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Rain_Check_YN) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Rain_Check_YN) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Rain_Check_YN = MyValue
                    NotifyPropertyChanged("Rain_Check_YN")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Rain_Check_YN)) Then
                m_Rain_Check_YN = MyValue
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Rain_Check_YN) Then
                m_Rain_Check_YN = MyValue
                NotifyPropertyChanged("Rain_Check_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing in this setter keeps the value from being replaced once set. A later, different
    ''' value overwrites it and raises "Creat_BY" like any other property.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Creat_BY) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Creat_BY) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Creat_BY = MyValue
                    NotifyPropertyChanged("Creat_BY")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = MyValue
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = MyValue
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This uses the same three-way nullable pattern, applied to a DateTime. Example: with
    ''' 10:00:00.000 stored, setting 10:00:00.001 changes the ticks, so the field is replaced and
    ''' "Creat_DT" is raised. No rounding is done, so sub-second differences always count.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then
                Return New Nullable(Of DateTime)
            Else
                ' CDate unwraps the stored DateTime with its ticks and Kind, and the new Nullable
                ' carries them unchanged.
                Return New Nullable(Of DateTime)(CDate(m_Creat_DT))
            End If
        End Get
        Set(ByVal MyValue As Nullable(Of DateTime))
            If MyValue.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = MyValue
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Not MyValue.HasValue _
                    And m_Creat_DT.HasValue) Then
                m_Creat_DT = MyValue
                NotifyPropertyChanged("Creat_DT")
            ElseIf MyValue.HasValue And m_Creat_DT.HasValue Then
                ' DateTime equality ignores Kind. Writing a Utc value over a Local one with equal
                ' ticks therefore lands here with Equals True: the stored Kind is kept and nothing
                ' is raised.
                If Not MyValue.Equals(m_Creat_DT) Then
                    m_Creat_DT = MyValue
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Mod_BY is independent of Mod_DT, and setting one never updates the other. Code recording a
    ''' modification has to set both.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Mod_BY) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Mod_BY) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Mod_BY = MyValue
                    NotifyPropertyChanged("Mod_BY")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = MyValue
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = MyValue
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clearing works as for the other nullables. With a date stored, assigning an empty Nullable
    ''' takes the second branch, empties the field and raises "Mod_DT"; clearing again raises
    ''' nothing.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return New Nullable(Of DateTime)
            Else
                Return New Nullable(Of DateTime)(CDate(m_Mod_DT))
            End If
        End Get
        Set(ByVal MyValue As Nullable(Of DateTime))
            If MyValue.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = MyValue
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Not MyValue.HasValue _
                    And m_Mod_DT.HasValue) Then
                m_Mod_DT = MyValue
                NotifyPropertyChanged("Mod_DT")
            ElseIf MyValue.HasValue And m_Mod_DT.HasValue Then
                If Not MyValue.Equals(m_Mod_DT) Then
                    m_Mod_DT = MyValue
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Activ_YN only stores the text. Nothing in this class reacts to its value, so setting it to
    ''' "N" changes no other property.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Activ_YN) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Activ_YN) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Activ_YN = MyValue
                    NotifyPropertyChanged("Activ_YN")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = MyValue
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = MyValue
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' UPC_TX is compared as exact text, so "012345" and "12345" are different values and switching
    ''' between them raises "UPC_TX". No digit or length check is made.
    ''' </summary>
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_UPC_TX) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_UPC_TX) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_UPC_TX = MyValue
                    NotifyPropertyChanged("UPC_TX")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_UPC_TX)) Then
                m_UPC_TX = MyValue
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_UPC_TX) Then
                m_UPC_TX = MyValue
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Equality includes case and trailing spaces. With "Red" stored, setting "Red " is a change,
    ''' and the value is stored with the space.
    ''' </summary>
    Public Property Color() As String
        Get
            Return m_Color
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Color) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Color) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Color = MyValue
                    NotifyPropertyChanged("Color")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Color)) Then
                m_Color = MyValue
                NotifyPropertyChanged("Color")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Color) Then
                m_Color = MyValue
                NotifyPropertyChanged("Color")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The stored value is whatever text the caller passes; it is not checked against any list of
    ''' types.
    ''' </summary>
    Public Property ItemType() As String
        Get
            Return m_ItemType
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_ItemType) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_ItemType) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_ItemType = MyValue
                    NotifyPropertyChanged("ItemType")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_ItemType)) Then
                m_ItemType = MyValue
                NotifyPropertyChanged("ItemType")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_ItemType) Then
                m_ItemType = MyValue
                NotifyPropertyChanged("ItemType")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Example: with "Grocery" stored, setting "Grocery" raises nothing. Setting "" clears the
    ''' field and raises "Dept" once. Setting "Grocery" again from empty raises once more, through
    ''' the third branch.
    ''' </summary>
    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Dept) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Dept) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Dept = MyValue
                    NotifyPropertyChanged("Dept")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Dept)) Then
                m_Dept = MyValue
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Dept) Then
                m_Dept = MyValue
                NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Category, Dept and Sub_Category are separate fields. Changing Category leaves Sub_Category
    ''' as it was, so a caller that moves an item must set the subcategory itself if it should
    ''' change.
    ''' </summary>
    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Category) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Category) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Category = MyValue
                    NotifyPropertyChanged("Category")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Category)) Then
                m_Category = MyValue
                NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Category) Then
                m_Category = MyValue
                NotifyPropertyChanged("Category")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Empty over empty is silent here as well, so clearing an already-cleared subcategory raises
    ''' no event.
    ''' </summary>
    Public Property Sub_Category() As String
        Get
            Return m_Sub_Category
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Sub_Category) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Sub_Category) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Sub_Category = MyValue
                    NotifyPropertyChanged("Sub_Category")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Sub_Category)) Then
                m_Sub_Category = MyValue
                NotifyPropertyChanged("Sub_Category")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Sub_Category) Then
                m_Sub_Category = MyValue
                NotifyPropertyChanged("Sub_Category")
            End If
        End Set
    End Property
    ''' <summary>
    ''' No range check is made, so negative amounts and zero are stored as given. Example: with the
    ''' field empty, setting 0 takes the first branch, is stored and raises "Reg_Price_NR". Setting
    ''' 0.00 next is value over value, Decimal equality says equal, and nothing is raised.
    ''' </summary>
    Public Property Reg_Price_NR() As Nullable(Of Decimal)
        Get
            If Not m_Reg_Price_NR.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(CDec(m_Reg_Price_NR))
            End If
        End Get
        Set(ByVal MyValue As Nullable(Of Decimal))
            If MyValue.HasValue And Not m_Reg_Price_NR.HasValue Then
                m_Reg_Price_NR = MyValue
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf (Not MyValue.HasValue _
                    And m_Reg_Price_NR.HasValue) Then
                m_Reg_Price_NR = MyValue
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf MyValue.HasValue And m_Reg_Price_NR.HasValue Then
                If Not MyValue.Equals(m_Reg_Price_NR) Then
                    m_Reg_Price_NR = MyValue
                    NotifyPropertyChanged("Reg_Price_NR")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Amnt_NR is kept apart from Reg_Price_NR, and neither setter reads the other. The two can
    ''' hold different amounts, and no value is derived from the pair here.
    ''' </summary>
    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            If Not m_Amnt_NR.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(CDec(m_Amnt_NR))
            End If
        End Get
        Set(ByVal MyValue As Nullable(Of Decimal))
            If MyValue.HasValue And Not m_Amnt_NR.HasValue Then
                m_Amnt_NR = MyValue
                NotifyPropertyChanged("Amnt_NR")
            ElseIf (Not MyValue.HasValue _
                    And m_Amnt_NR.HasValue) Then
                m_Amnt_NR = MyValue
                NotifyPropertyChanged("Amnt_NR")
            ElseIf MyValue.HasValue And m_Amnt_NR.HasValue Then
                If Not MyValue.Equals(m_Amnt_NR) Then
                    m_Amnt_NR = MyValue
                    NotifyPropertyChanged("Amnt_NR")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' The price setters never touch this timestamp. Writing a new Reg_Price_NR or Amnt_NR leaves
    ''' it unchanged unless the caller sets it too.
    ''' </summary>
    Public Property Last_Price_Change_DT() As Nullable(Of DateTime)
        Get
            If Not m_Last_Price_Change_DT.HasValue Then
                Return New Nullable(Of DateTime)
            Else
                Return New Nullable(Of DateTime)(CDate(m_Last_Price_Change_DT))
            End If
        End Get
        Set(ByVal MyValue As Nullable(Of DateTime))
            If MyValue.HasValue And Not m_Last_Price_Change_DT.HasValue Then
                m_Last_Price_Change_DT = MyValue
                NotifyPropertyChanged("Last_Price_Change_DT")
            ElseIf (Not MyValue.HasValue _
                    And m_Last_Price_Change_DT.HasValue) Then
                m_Last_Price_Change_DT = MyValue
                NotifyPropertyChanged("Last_Price_Change_DT")
            ElseIf MyValue.HasValue And m_Last_Price_Change_DT.HasValue Then
                If Not MyValue.Equals(m_Last_Price_Change_DT) Then
                    m_Last_Price_Change_DT = MyValue
                    NotifyPropertyChanged("Last_Price_Change_DT")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' UPC and UPC_TX have separate backing fields and separate events. Setting one raises only its
    ''' own name and leaves the other untouched.
    ''' </summary>
    Public Property UPC() As String
        Get
            Return m_UPC
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_UPC) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_UPC) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_UPC = MyValue
                    NotifyPropertyChanged("UPC")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_UPC)) Then
                m_UPC = MyValue
                NotifyPropertyChanged("UPC")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_UPC) Then
                m_UPC = MyValue
                NotifyPropertyChanged("UPC")
            End If
        End Set
    End Property
    ''' <summary>
    ''' AutoSku is stored as text and compared exactly. Nothing here generates a value, so it stays
    ''' empty until assigned.
    ''' </summary>
    Public Property AutoSku() As String
        Get
            Return m_AutoSku
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_AutoSku) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_AutoSku) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_AutoSku = MyValue
                    NotifyPropertyChanged("AutoSku")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_AutoSku)) Then
                m_AutoSku = MyValue
                NotifyPropertyChanged("AutoSku")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_AutoSku) Then
                m_AutoSku = MyValue
                NotifyPropertyChanged("AutoSku")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The identifier is held as a Decimal, so 12 and 12.0 compare equal. Replacing one with the
    ''' other raises no "Vendor_ID", and the stored form is kept.
    ''' </summary>
    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            If Not m_Vendor_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(CDec(m_Vendor_ID))
            End If
        End Get
        Set(ByVal MyValue As Nullable(Of Decimal))
            If MyValue.HasValue And Not m_Vendor_ID.HasValue Then
                m_Vendor_ID = MyValue
                NotifyPropertyChanged("Vendor_ID")
            ElseIf (Not MyValue.HasValue _
                    And m_Vendor_ID.HasValue) Then
                m_Vendor_ID = MyValue
                NotifyPropertyChanged("Vendor_ID")
            ElseIf MyValue.HasValue And m_Vendor_ID.HasValue Then
                If Not MyValue.Equals(m_Vendor_ID) Then
                    m_Vendor_ID = MyValue
                    NotifyPropertyChanged("Vendor_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' This value goes through the same ordinal check, so "AB-1" and "ab-1" differ and switching
    ''' between them raises "Vendor_Part_No".
    ''' </summary>
    Public Property Vendor_Part_No() As String
        Get
            Return m_Vendor_Part_No
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Vendor_Part_No) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Vendor_Part_No) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Vendor_Part_No = MyValue
                    NotifyPropertyChanged("Vendor_Part_No")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Vendor_Part_No)) Then
                m_Vendor_Part_No = MyValue
                NotifyPropertyChanged("Vendor_Part_No")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Vendor_Part_No) Then
                m_Vendor_Part_No = MyValue
                NotifyPropertyChanged("Vendor_Part_No")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Quantities accept fractions, zero and negatives. Setting 2.5 over an empty field raises
    ''' "Min_Qty_Nr"; setting 2.50 after that raises nothing, since the Decimal values are equal.
    ''' </summary>
    Public Property Min_Qty_Nr() As Nullable(Of Decimal)
        Get
            If Not m_Min_Qty_Nr.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(CDec(m_Min_Qty_Nr))
            End If
        End Get
        Set(ByVal MyValue As Nullable(Of Decimal))
            If MyValue.HasValue And Not m_Min_Qty_Nr.HasValue Then
                m_Min_Qty_Nr = MyValue
                NotifyPropertyChanged("Min_Qty_Nr")
            ElseIf (Not MyValue.HasValue _
                    And m_Min_Qty_Nr.HasValue) Then
                m_Min_Qty_Nr = MyValue
                NotifyPropertyChanged("Min_Qty_Nr")
            ElseIf MyValue.HasValue And m_Min_Qty_Nr.HasValue Then
                If Not MyValue.Equals(m_Min_Qty_Nr) Then
                    m_Min_Qty_Nr = MyValue
                    NotifyPropertyChanged("Min_Qty_Nr")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Invoice_Qty is independent of Min_Qty_Nr and PrimaryCaseOrder_Qty. No quantity setter checks
    ''' or adjusts the others.
    ''' </summary>
    Public Property Invoice_Qty() As Nullable(Of Decimal)
        Get
            If Not m_Invoice_Qty.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(CDec(m_Invoice_Qty))
            End If
        End Get
        Set(ByVal MyValue As Nullable(Of Decimal))
            If MyValue.HasValue And Not m_Invoice_Qty.HasValue Then
                m_Invoice_Qty = MyValue
                NotifyPropertyChanged("Invoice_Qty")
            ElseIf (Not MyValue.HasValue _
                    And m_Invoice_Qty.HasValue) Then
                m_Invoice_Qty = MyValue
                NotifyPropertyChanged("Invoice_Qty")
            ElseIf MyValue.HasValue And m_Invoice_Qty.HasValue Then
                If Not MyValue.Equals(m_Invoice_Qty) Then
                    m_Invoice_Qty = MyValue
                    NotifyPropertyChanged("Invoice_Qty")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Example: with 12 stored, setting an empty Nullable takes the second branch, empties the
    ''' field and raises the event. The getter then returns an empty Nullable.
    ''' </summary>
    Public Property PrimaryCaseOrder_Qty() As Nullable(Of Decimal)
        Get
            If Not m_PrimaryCaseOrder_Qty.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(CDec(m_PrimaryCaseOrder_Qty))
            End If
        End Get
        Set(ByVal MyValue As Nullable(Of Decimal))
            If MyValue.HasValue And Not m_PrimaryCaseOrder_Qty.HasValue Then
                m_PrimaryCaseOrder_Qty = MyValue
                NotifyPropertyChanged("PrimaryCaseOrder_Qty")
            ElseIf (Not MyValue.HasValue _
                    And m_PrimaryCaseOrder_Qty.HasValue) Then
                m_PrimaryCaseOrder_Qty = MyValue
                NotifyPropertyChanged("PrimaryCaseOrder_Qty")
            ElseIf MyValue.HasValue And m_PrimaryCaseOrder_Qty.HasValue Then
                If Not MyValue.Equals(m_PrimaryCaseOrder_Qty) Then
                    m_PrimaryCaseOrder_Qty = MyValue
                    NotifyPropertyChanged("PrimaryCaseOrder_Qty")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Free text with the shared empty-aware compare. Strings of any length are stored whole, with
    ''' no limit applied in this setter.
    ''' </summary>
    Public Property Custom() As String
        Get
            Return m_Custom
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Custom) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Custom) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Custom = MyValue
                    NotifyPropertyChanged("Custom")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Custom)) Then
                m_Custom = MyValue
                NotifyPropertyChanged("Custom")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Custom) Then
                m_Custom = MyValue
                NotifyPropertyChanged("Custom")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Example: with Nothing stored, setting "EA" goes through the third branch, is stored and
    ''' raises "Unit_Name_TX". Setting "ea" next goes through the first branch; the case differs, so
    ''' it is stored and raised again.
    ''' </summary>
    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Unit_Name_TX) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Unit_Name_TX) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Unit_Name_TX = MyValue
                    NotifyPropertyChanged("Unit_Name_TX")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Unit_Name_TX)) Then
                m_Unit_Name_TX = MyValue
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
                m_Unit_Name_TX = MyValue
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This text is held separately from Mfg_Type_CD. Setting the code does not fill in the name,
    ''' and setting the name does not fill in the code.
    ''' </summary>
    Public Property Mfg_Type_Name_TX() As String
        Get
            Return m_Mfg_Type_Name_TX
        End Get
        Set(ByVal MyValue As String)
            If Not String.IsNullOrEmpty(MyValue) And Not _
                String.IsNullOrEmpty(m_Mfg_Type_Name_TX) Then
                ''#If the new value IsNot Null And the Original value "IsNot Null"
                ''#then compare new to old
                If Not MyValue.Equals(m_Mfg_Type_Name_TX) Then
                    ''#if old doesn't match the new value then
                    ''#assign the new value and
                    m_Mfg_Type_Name_TX = MyValue
                    NotifyPropertyChanged("Mfg_Type_Name_TX")
                End If
            ElseIf (String.IsNullOrEmpty(MyValue) _
               And Not String.IsNullOrEmpty(m_Mfg_Type_Name_TX)) Then
                m_Mfg_Type_Name_TX = MyValue
                NotifyPropertyChanged("Mfg_Type_Name_TX")
            ElseIf Not String.IsNullOrEmpty(MyValue) And String.IsNullOrEmpty(m_Mfg_Type_Name_TX) Then
                m_Mfg_Type_Name_TX = MyValue
                NotifyPropertyChanged("Mfg_Type_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A code of 0 is a real value, distinct from no value. Moving between 0 and empty therefore
    ''' raises "Mfg_Type_CD" in each direction.
    ''' </summary>
    Public Property Mfg_Type_CD() As Nullable(Of Decimal)
        Get
            If Not m_Mfg_Type_CD.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(CDec(m_Mfg_Type_CD))
            End If
        End Get
        Set(ByVal MyValue As Nullable(Of Decimal))
            If MyValue.HasValue And Not m_Mfg_Type_CD.HasValue Then
                m_Mfg_Type_CD = MyValue
                NotifyPropertyChanged("Mfg_Type_CD")
            ElseIf (Not MyValue.HasValue _
                    And m_Mfg_Type_CD.HasValue) Then
                m_Mfg_Type_CD = MyValue
                NotifyPropertyChanged("Mfg_Type_CD")
            ElseIf MyValue.HasValue And m_Mfg_Type_CD.HasValue Then
                If Not MyValue.Equals(m_Mfg_Type_CD) Then
                    m_Mfg_Type_CD = MyValue
                    NotifyPropertyChanged("Mfg_Type_CD")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only the identifier is stored here. The setter does not look up the item it refers to or
    ''' check that it exists.
    ''' </summary>
    Public Property Deposit_Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Deposit_Item_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(CDec(m_Deposit_Item_ID))
            End If
        End Get
        Set(ByVal MyValue As Nullable(Of Decimal))
            If MyValue.HasValue And Not m_Deposit_Item_ID.HasValue Then
                m_Deposit_Item_ID = MyValue
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf (Not MyValue.HasValue _
                    And m_Deposit_Item_ID.HasValue) Then
                m_Deposit_Item_ID = MyValue
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf MyValue.HasValue And m_Deposit_Item_ID.HasValue Then
                If Not MyValue.Equals(m_Deposit_Item_ID) Then
                    m_Deposit_Item_ID = MyValue
                    NotifyPropertyChanged("Deposit_Item_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Tax1_ID, Tax2_ID and Tax_YN are set independently, so clearing Tax_YN leaves both
    ''' identifiers in place.
    ''' </summary>
    Public Property Tax1_ID() As Nullable(Of Decimal)
        Get
            If Not m_Tax1_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(CDec(m_Tax1_ID))
            End If
        End Get
        Set(ByVal MyValue As Nullable(Of Decimal))
            If MyValue.HasValue And Not m_Tax1_ID.HasValue Then
                m_Tax1_ID = MyValue
                NotifyPropertyChanged("Tax1_ID")
            ElseIf (Not MyValue.HasValue _
                    And m_Tax1_ID.HasValue) Then
                m_Tax1_ID = MyValue
                NotifyPropertyChanged("Tax1_ID")
            ElseIf MyValue.HasValue And m_Tax1_ID.HasValue Then
                If Not MyValue.Equals(m_Tax1_ID) Then
                    m_Tax1_ID = MyValue
                    NotifyPropertyChanged("Tax1_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing compares this value with Tax1_ID, so both may hold the same number. Example: with
    ''' Tax1_ID at 3, setting Tax2_ID to 3 over an empty field stores it and raises only "Tax2_ID".
    ''' </summary>
    Public Property Tax2_ID() As Nullable(Of Decimal)
        Get
            If Not m_Tax2_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(CDec(m_Tax2_ID))
            End If
        End Get
        Set(ByVal MyValue As Nullable(Of Decimal))
            If MyValue.HasValue And Not m_Tax2_ID.HasValue Then
                m_Tax2_ID = MyValue
                NotifyPropertyChanged("Tax2_ID")
            ElseIf (Not MyValue.HasValue _
                    And m_Tax2_ID.HasValue) Then
                m_Tax2_ID = MyValue
                NotifyPropertyChanged("Tax2_ID")
            ElseIf MyValue.HasValue And m_Tax2_ID.HasValue Then
                ' Two present values are replaced only when they differ numerically. With 3
                ' stored, writing 3.0 raises nothing, and writing 4 replaces the field and raises
                ' once.
                If Not MyValue.Equals(m_Tax2_ID) Then
                    m_Tax2_ID = MyValue
                    NotifyPropertyChanged("Tax2_ID")
                End If
            End If
        End Set
    End Property
#End Region

End Class
