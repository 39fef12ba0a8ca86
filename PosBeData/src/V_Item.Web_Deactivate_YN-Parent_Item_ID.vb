' Holds one item record's column values as typed properties, each backed by a field of this
' partial class, and reports changes through NotifyPropertyChanged on the BaseBizDataObject base.
' Every getter returns the stored value as it is. Every setter first checks whether the old and
' new values are empty, then decides whether anything changed. A setter assigns the field and
' reports the property's name only when the value really differs. For strings, Nothing and ""
' count as the same empty state; for Nullable values, two empty Nullables count as equal. The
' properties share no state with one another and can be set in any order.
Imports System.Data.SQLite
Imports GalriVik

Partial Public Class V_Item
    Inherits BaseBizDataObject

    ''' <summary>
    ''' The getter returns the backing field directly. Callers therefore see whichever empty form
    ''' the field last took, Nothing or "", because the setter below decides when that field is
    ''' replaced.
    ''' </summary>
    Public Property Web_Deactivate_YN As String
        Get
            Return m_Web_Deactivate_YN
        End Get
        Set(value As String)
            ' First case: the field is empty and a non-empty value arrives. For example, the field
            ' holds Nothing and the value is "Y", so "Y" is stored and reported. Both sides of And
            ' are evaluated, which cannot throw because String.IsNullOrEmpty accepts Nothing.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_Deactivate_YN) Then
                m_Web_Deactivate_YN = value
                ' The string passed is this property's own name, spelled exactly. A rename must
                ' change this literal too, because the compiler does not compare the two.
                MyBase.NotifyPropertyChanged("Web_Deactivate_YN")
            ElseIf Not String.IsNullOrEmpty(m_Web_Deactivate_YN) And String.IsNullOrEmpty(value) Then
                ' Second case clears the property. A non-empty field given Nothing or "" takes
                ' that exact empty value. After setting "", the getter returns "", not Nothing.
                m_Web_Deactivate_YN = value
                MyBase.NotifyPropertyChanged("Web_Deactivate_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Web_Deactivate_YN) Then
                ' String.Equals here is ordinal and case-sensitive. Field "Y" with value "y", or
                ' "Y" with "Y ", counts as a change and is stored and reported. Writing the
                ' identical "Y" again does nothing.
                If value.Equals(m_Web_Deactivate_YN) = False Then
                    m_Web_Deactivate_YN = value
                    MyBase.NotifyPropertyChanged("Web_Deactivate_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter rebuilds the Nullable rather than returning the field. Nullable(Of Decimal) is a
    ''' structure, so in both branches the caller receives its own copy and cannot change the stored
    ''' value through it.
    ''' </summary>
    Public Property Ref_Web_Category_ID As Nullable(Of Decimal)
        Get
            If (Not m_Ref_Web_Category_ID.HasValue) Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Ref_Web_Category_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            ' Assigning a number to an empty field takes this case. For example, Nothing followed
            ' by 5 stores 5 and reports it. And evaluates both HasValue checks, and neither can
            ' throw.
            If value.HasValue And Not m_Ref_Web_Category_ID.HasValue Then
                m_Ref_Web_Category_ID = value
                MyBase.NotifyPropertyChanged("Ref_Web_Category_ID")
            ElseIf m_Ref_Web_Category_ID.HasValue And Not value.HasValue Then
                ' Clearing case: the field held a number and an empty Nullable arrived. The field
                ' becomes empty and the change is reported once.
                m_Ref_Web_Category_ID = value
                MyBase.NotifyPropertyChanged("Ref_Web_Category_ID")
            ElseIf value.HasValue AndAlso m_Ref_Web_Category_ID.HasValue Then
                ' Nullable.Equals compares the Decimal values by number, ignoring scale. With 5.0
                ' stored, setting 5.00 counts as equal, so the field keeps 5.0 and nothing is
                ' reported. Setting 6 is stored and reported.
                If value.Equals(m_Ref_Web_Category_ID) = False Then
                    m_Ref_Web_Category_ID = value
                    MyBase.NotifyPropertyChanged("Ref_Web_Category_ID")
                End If
            End If
        End Set
    End Property

    Public Property Prompt_For_Description_YN As String
        Get
            Return m_Prompt_For_Description_YN
        End Get
        Set(value As String)
            ' Same three-case rule as Web_Deactivate_YN. A caller toggling between "Y" and "N"
            ' gets one report per real flip. Writing the current value again reports nothing.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Prompt_For_Description_YN) Then
                m_Prompt_For_Description_YN = value
                MyBase.NotifyPropertyChanged("Prompt_For_Description_YN")
            ElseIf Not String.IsNullOrEmpty(m_Prompt_For_Description_YN) And String.IsNullOrEmpty(value) Then
                m_Prompt_For_Description_YN = value
                MyBase.NotifyPropertyChanged("Prompt_For_Description_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Prompt_For_Description_YN) Then
                If value.Equals(m_Prompt_For_Description_YN) = False Then
                    m_Prompt_For_Description_YN = value
                    MyBase.NotifyPropertyChanged("Prompt_For_Description_YN")
                End If
            End If
        End Set
    End Property

    Public Property Serving_Size_Per_Container_TX As String
        Get
            Return m_Serving_Size_Per_Container_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Serving_Size_Per_Container_TX) Then
                m_Serving_Size_Per_Container_TX = value
                MyBase.NotifyPropertyChanged("Serving_Size_Per_Container_TX")
            ElseIf Not String.IsNullOrEmpty(m_Serving_Size_Per_Container_TX) And String.IsNullOrEmpty(value) Then
                m_Serving_Size_Per_Container_TX = value
                MyBase.NotifyPropertyChanged("Serving_Size_Per_Container_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Serving_Size_Per_Container_TX) Then
                ' Whole strings are compared exactly, and the setter does no trimming or
                ' normalising. Changing "2" to "2.0", or adding surrounding spaces, counts as a
                ' new value and is reported.
                If value.Equals(m_Serving_Size_Per_Container_TX) = False Then
                    m_Serving_Size_Per_Container_TX = value
                    MyBase.NotifyPropertyChanged("Serving_Size_Per_Container_TX")
                End If
            End If
        End Set
    End Property

    Public Property Serving_Size_Name_TX As String
        Get
            Return m_Serving_Size_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Serving_Size_Name_TX) Then
                m_Serving_Size_Name_TX = value
                MyBase.NotifyPropertyChanged("Serving_Size_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Serving_Size_Name_TX) And String.IsNullOrEmpty(value) Then
                ' An empty write over text stores the empty value exactly as supplied. Field "cup"
                ' given Nothing ends as Nothing; given "", it ends as "". Either way, one change
                ' is reported.
                m_Serving_Size_Name_TX = value
                MyBase.NotifyPropertyChanged("Serving_Size_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Serving_Size_Name_TX) Then
                If value.Equals(m_Serving_Size_Name_TX) = False Then
                    m_Serving_Size_Name_TX = value
                    MyBase.NotifyPropertyChanged("Serving_Size_Name_TX")
                End If
            End If
        End Set
    End Property

    Public Property Label_Format2_TX As String
        Get
            Return m_Label_Format2_TX
        End Get
        Set(value As String)
            ' Trace from empty: field "" and value "A" takes this first case. A following write of
            ' "A" reaches the third case, finds the strings equal, and stops there.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Label_Format2_TX) Then
                m_Label_Format2_TX = value
                MyBase.NotifyPropertyChanged("Label_Format2_TX")
            ElseIf Not String.IsNullOrEmpty(m_Label_Format2_TX) And String.IsNullOrEmpty(value) Then
                m_Label_Format2_TX = value
                MyBase.NotifyPropertyChanged("Label_Format2_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Label_Format2_TX) Then
                If value.Equals(m_Label_Format2_TX) = False Then
                    m_Label_Format2_TX = value
                    MyBase.NotifyPropertyChanged("Label_Format2_TX")
                End If
            End If
        End Set
    End Property

    Public Property Web_Link_ID As Nullable(Of Decimal)
        Get
            ' Getter trace: an empty field yields an empty Nullable from the first branch. A field
            ' holding 7 yields a new Nullable holding 7.
            If (Not m_Web_Link_ID.HasValue) Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Web_Link_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Web_Link_ID.HasValue Then
                m_Web_Link_ID = value
                MyBase.NotifyPropertyChanged("Web_Link_ID")
            ElseIf m_Web_Link_ID.HasValue And Not value.HasValue Then
                m_Web_Link_ID = value
                MyBase.NotifyPropertyChanged("Web_Link_ID")
            ElseIf value.HasValue AndAlso m_Web_Link_ID.HasValue Then
                ' Equality is on the numeric value only. With 7 held, setting 7 or 7.00 again
                ' changes nothing. Setting 8 replaces it and reports the change.
                If value.Equals(m_Web_Link_ID) = False Then
                    m_Web_Link_ID = value
                    MyBase.NotifyPropertyChanged("Web_Link_ID")
                End If
            End If
        End Set
    End Property

    Public Property Serialize_YN As String
        Get
            Return m_Serialize_YN
        End Get
        Set(value As String)
            ' A first non-empty flag, such as "N" into a field holding "", is reported even though
            ' "" and Nothing are both treated as unset. Only the move from empty to non-empty
            ' counts as a change here.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Serialize_YN) Then
                m_Serialize_YN = value
                MyBase.NotifyPropertyChanged("Serialize_YN")
            ElseIf Not String.IsNullOrEmpty(m_Serialize_YN) And String.IsNullOrEmpty(value) Then
                m_Serialize_YN = value
                MyBase.NotifyPropertyChanged("Serialize_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Serialize_YN) Then
                If value.Equals(m_Serialize_YN) = False Then
                    m_Serialize_YN = value
                    MyBase.NotifyPropertyChanged("Serialize_YN")
                End If
            End If
        End Set
    End Property

    Public Property Master_Mfg_Template_ID As Nullable(Of Decimal)
        Get
            If (Not m_Master_Mfg_Template_ID.HasValue) Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Master_Mfg_Template_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Master_Mfg_Template_ID.HasValue Then
                m_Master_Mfg_Template_ID = value
                MyBase.NotifyPropertyChanged("Master_Mfg_Template_ID")
            ElseIf m_Master_Mfg_Template_ID.HasValue And Not value.HasValue Then
                ' Clearing trace: field 12 and value Nothing fails the first test, passes this
                ' one, stores the empty Nullable, and reports. A second clear then matches no
                ' case.
                m_Master_Mfg_Template_ID = value
                MyBase.NotifyPropertyChanged("Master_Mfg_Template_ID")
            ElseIf value.HasValue AndAlso m_Master_Mfg_Template_ID.HasValue Then
                If value.Equals(m_Master_Mfg_Template_ID) = False Then
                    m_Master_Mfg_Template_ID = value
                    MyBase.NotifyPropertyChanged("Master_Mfg_Template_ID")
                End If
            End If
        End Set
    End Property

    Public Property LastCount_DT As Nullable(Of Date)
        Get
            ' An empty field returns a new empty Nullable(Of Date). Otherwise the returned copy
            ' carries the same date and time, Kind included.
            If (Not m_LastCount_DT.HasValue) Then
                Return New Nullable(Of Date)
            Else
                Return New Nullable(Of Date)(m_LastCount_DT.Value)
            End If
        End Get
        Set(value As Nullable(Of Date))
            If value.HasValue And Not m_LastCount_DT.HasValue Then
                m_LastCount_DT = value
                MyBase.NotifyPropertyChanged("LastCount_DT")
            ElseIf m_LastCount_DT.HasValue And Not value.HasValue Then
                m_LastCount_DT = value
                MyBase.NotifyPropertyChanged("LastCount_DT")
            ElseIf value.HasValue AndAlso m_LastCount_DT.HasValue Then
                ' Date equality compares ticks only. A value with the same ticks but a different
                ' Kind counts as equal, so the stored Kind stays as first set. A date one tick
                ' later is stored and reported.
                If value.Equals(m_LastCount_DT) = False Then
                    m_LastCount_DT = value
                    MyBase.NotifyPropertyChanged("LastCount_DT")
                End If
            End If
        End Set
    End Property

    Public Property StoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date)
        Get
            If (Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue) Then
                Return New Nullable(Of Date)
            Else
                Return New Nullable(Of Date)(m_StoreLiveCloud_LastLocalUpdate_DT.Value)
            End If
        End Get
        Set(value As Nullable(Of Date))
            If value.HasValue And Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
                m_StoreLiveCloud_LastLocalUpdate_DT = value
                MyBase.NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf m_StoreLiveCloud_LastLocalUpdate_DT.HasValue And Not value.HasValue Then
                m_StoreLiveCloud_LastLocalUpdate_DT = value
                MyBase.NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf value.HasValue AndAlso m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
                ' Both Date properties also carry time of day. Two timestamps on the same day but
                ' one second apart differ here, so the later one replaces the earlier and is
                ' reported.
                If value.Equals(m_StoreLiveCloud_LastLocalUpdate_DT) = False Then
                    m_StoreLiveCloud_LastLocalUpdate_DT = value
                    MyBase.NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
                End If
            End If
        End Set
    End Property

    Public Property PrimaryCaseOrder_Qty As Nullable(Of Decimal)
        Get
            If (Not m_PrimaryCaseOrder_Qty.HasValue) Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_PrimaryCaseOrder_Qty.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_PrimaryCaseOrder_Qty.HasValue Then
                m_PrimaryCaseOrder_Qty = value
                MyBase.NotifyPropertyChanged("PrimaryCaseOrder_Qty")
            ElseIf m_PrimaryCaseOrder_Qty.HasValue And Not value.HasValue Then
                m_PrimaryCaseOrder_Qty = value
                MyBase.NotifyPropertyChanged("PrimaryCaseOrder_Qty")
            ElseIf value.HasValue AndAlso m_PrimaryCaseOrder_Qty.HasValue Then
                ' Zero is a value, not an absence. Field Nothing set to 0 takes the first case and
                ' is reported. Setting 0 to Nothing then takes the clearing case.
                If value.Equals(m_PrimaryCaseOrder_Qty) = False Then
                    m_PrimaryCaseOrder_Qty = value
                    MyBase.NotifyPropertyChanged("PrimaryCaseOrder_Qty")
                End If
            End If
        End Set
    End Property

    Public Property Web_Inventory_Item_ID As String
        Get
            Return m_Web_Inventory_Item_ID
        End Get
        Set(value As String)
            ' The identifier is kept as text, so "0012" and "12" are different values. Replacing
            ' one with the other takes the third case and is reported.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_Inventory_Item_ID) Then
                m_Web_Inventory_Item_ID = value
                MyBase.NotifyPropertyChanged("Web_Inventory_Item_ID")
            ElseIf Not String.IsNullOrEmpty(m_Web_Inventory_Item_ID) And String.IsNullOrEmpty(value) Then
                m_Web_Inventory_Item_ID = value
                MyBase.NotifyPropertyChanged("Web_Inventory_Item_ID")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Web_Inventory_Item_ID) Then
                If value.Equals(m_Web_Inventory_Item_ID) = False Then
                    m_Web_Inventory_Item_ID = value
                    MyBase.NotifyPropertyChanged("Web_Inventory_Item_ID")
                End If
            End If
        End Set
    End Property

    Public Property Website_Title_TX As String
        Get
            Return m_Website_Title_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Website_Title_TX) Then
                m_Website_Title_TX = value
                MyBase.NotifyPropertyChanged("Website_Title_TX")
            ElseIf Not String.IsNullOrEmpty(m_Website_Title_TX) And String.IsNullOrEmpty(value) Then
                m_Website_Title_TX = value
                MyBase.NotifyPropertyChanged("Website_Title_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Website_Title_TX) Then
                ' Titles differing only in letter case, such as "Blue Mug" and "blue mug", are
                ' unequal under this comparison. The new spelling is stored and reported.
                If value.Equals(m_Website_Title_TX) = False Then
                    m_Website_Title_TX = value
                    MyBase.NotifyPropertyChanged("Website_Title_TX")
                End If
            End If
        End Set
    End Property

    Public Property Website_Handle_TX As String
        Get
            Return m_Website_Handle_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Website_Handle_TX) Then
                m_Website_Handle_TX = value
                MyBase.NotifyPropertyChanged("Website_Handle_TX")
            ElseIf Not String.IsNullOrEmpty(m_Website_Handle_TX) And String.IsNullOrEmpty(value) Then
                ' Clearing the handle with either Nothing or "" is accepted and reported once.
                ' Clearing it again with the other empty form is ignored, as described for
                ' Web_Deactivate_YN.
                m_Website_Handle_TX = value
                MyBase.NotifyPropertyChanged("Website_Handle_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Website_Handle_TX) Then
                If value.Equals(m_Website_Handle_TX) = False Then
                    m_Website_Handle_TX = value
                    MyBase.NotifyPropertyChanged("Website_Handle_TX")
                End If
            End If
        End Set
    End Property

    Public Property Shipping_Weight_NR As Nullable(Of Decimal)
        Get
            If (Not m_Shipping_Weight_NR.HasValue) Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Shipping_Weight_NR.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            ' Zero or negative weights are stored like any other number. The setter applies no
            ' range check, only the emptiness and equality tests.
            If value.HasValue And Not m_Shipping_Weight_NR.HasValue Then
                m_Shipping_Weight_NR = value
                MyBase.NotifyPropertyChanged("Shipping_Weight_NR")
            ElseIf m_Shipping_Weight_NR.HasValue And Not value.HasValue Then
                m_Shipping_Weight_NR = value
                MyBase.NotifyPropertyChanged("Shipping_Weight_NR")
            ElseIf value.HasValue AndAlso m_Shipping_Weight_NR.HasValue Then
                If value.Equals(m_Shipping_Weight_NR) = False Then
                    m_Shipping_Weight_NR = value
                    MyBase.NotifyPropertyChanged("Shipping_Weight_NR")
                End If
            End If
        End Set
    End Property

    Public Property Ref_Web_Template_ID As Nullable(Of Decimal)
        Get
            If (Not m_Ref_Web_Template_ID.HasValue) Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Ref_Web_Template_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Ref_Web_Template_ID.HasValue Then
                m_Ref_Web_Template_ID = value
                MyBase.NotifyPropertyChanged("Ref_Web_Template_ID")
            ElseIf m_Ref_Web_Template_ID.HasValue And Not value.HasValue Then
                ' Setting this ID to Nothing while it holds a number is the only way, through this
                ' property, to return it to the empty state.
                m_Ref_Web_Template_ID = value
                MyBase.NotifyPropertyChanged("Ref_Web_Template_ID")
            ElseIf value.HasValue AndAlso m_Ref_Web_Template_ID.HasValue Then
                If value.Equals(m_Ref_Web_Template_ID) = False Then
                    m_Ref_Web_Template_ID = value
                    MyBase.NotifyPropertyChanged("Ref_Web_Template_ID")
                End If
            End If
        End Set
    End Property

    Public Property Ship_Length_NR As Nullable(Of Decimal)
        Get
            If (Not m_Ship_Length_NR.HasValue) Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Ship_Length_NR.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Ship_Length_NR.HasValue Then
                m_Ship_Length_NR = value
                MyBase.NotifyPropertyChanged("Ship_Length_NR")
            ElseIf m_Ship_Length_NR.HasValue And Not value.HasValue Then
                m_Ship_Length_NR = value
                MyBase.NotifyPropertyChanged("Ship_Length_NR")
            ElseIf value.HasValue AndAlso m_Ship_Length_NR.HasValue Then
                ' Length, width and height are stored and reported separately, each under its own
                ' name. Setting all three can produce up to three reports, one per dimension that
                ' actually changed.
                If value.Equals(m_Ship_Length_NR) = False Then
                    m_Ship_Length_NR = value
                    MyBase.NotifyPropertyChanged("Ship_Length_NR")
                End If
            End If
        End Set
    End Property

    Public Property Ship_Width_NR As Nullable(Of Decimal)
        Get
            If (Not m_Ship_Width_NR.HasValue) Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Ship_Width_NR.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Ship_Width_NR.HasValue Then
                m_Ship_Width_NR = value
                MyBase.NotifyPropertyChanged("Ship_Width_NR")
            ElseIf m_Ship_Width_NR.HasValue And Not value.HasValue Then
                m_Ship_Width_NR = value
                MyBase.NotifyPropertyChanged("Ship_Width_NR")
            ElseIf value.HasValue AndAlso m_Ship_Width_NR.HasValue Then
                ' Worked case: width 10.5 set to 10.50 compares equal, so the field keeps 10.5 and
                ' nothing is reported. Width 10.5 set to 10.6 is stored and reported.
                If value.Equals(m_Ship_Width_NR) = False Then
                    m_Ship_Width_NR = value
                    MyBase.NotifyPropertyChanged("Ship_Width_NR")
                End If
            End If
        End Set
    End Property

    Public Property Ship_Height_NR As Nullable(Of Decimal)
        Get
            If (Not m_Ship_Height_NR.HasValue) Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Ship_Height_NR.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Ship_Height_NR.HasValue Then
                m_Ship_Height_NR = value
                MyBase.NotifyPropertyChanged("Ship_Height_NR")
            ElseIf m_Ship_Height_NR.HasValue And Not value.HasValue Then
                m_Ship_Height_NR = value
                MyBase.NotifyPropertyChanged("Ship_Height_NR")
            ElseIf value.HasValue AndAlso m_Ship_Height_NR.HasValue Then
                ' Height follows the same rule. Starting empty, a write of 3 takes the first case;
                ' a second write of 3 takes this third case and stops at the equality test.
                If value.Equals(m_Ship_Height_NR) = False Then
                    m_Ship_Height_NR = value
                    MyBase.NotifyPropertyChanged("Ship_Height_NR")
                End If
            End If
        End Set
    End Property

    Public Property SEO_Title_TX As String
        Get
            Return m_SEO_Title_TX
        End Get
        Set(value As String)
            ' An SEO title arriving while the field is Nothing or "" is stored and reported
            ' without any comparison. The equality test runs only once both values are non-empty.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SEO_Title_TX) Then
                m_SEO_Title_TX = value
                MyBase.NotifyPropertyChanged("SEO_Title_TX")
            ElseIf Not String.IsNullOrEmpty(m_SEO_Title_TX) And String.IsNullOrEmpty(value) Then
                m_SEO_Title_TX = value
                MyBase.NotifyPropertyChanged("SEO_Title_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SEO_Title_TX) Then
                If value.Equals(m_SEO_Title_TX) = False Then
                    m_SEO_Title_TX = value
                    MyBase.NotifyPropertyChanged("SEO_Title_TX")
                End If
            End If
        End Set
    End Property

    Public Property SEO_Desc_TX As String
        Get
            Return m_SEO_Desc_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SEO_Desc_TX) Then
                m_SEO_Desc_TX = value
                MyBase.NotifyPropertyChanged("SEO_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_SEO_Desc_TX) And String.IsNullOrEmpty(value) Then
                m_SEO_Desc_TX = value
                MyBase.NotifyPropertyChanged("SEO_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SEO_Desc_TX) Then
                ' A long description that differs from the stored one by a single character fails
                ' Equals and replaces the whole stored string. No partial updates are made.
                If value.Equals(m_SEO_Desc_TX) = False Then
                    m_SEO_Desc_TX = value
                    MyBase.NotifyPropertyChanged("SEO_Desc_TX")
                End If
            End If
        End Set
    End Property

    Public Property Web_Desc_TX As String
        Get
            Return m_Web_Desc_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_Desc_TX) Then
                m_Web_Desc_TX = value
                MyBase.NotifyPropertyChanged("Web_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Web_Desc_TX) And String.IsNullOrEmpty(value) Then
                m_Web_Desc_TX = value
                MyBase.NotifyPropertyChanged("Web_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Web_Desc_TX) Then
                ' Line-ending differences count too. Text with "\r\n" and the same text with "\n"
                ' are unequal here, so converting between them stores and reports a change.
                If value.Equals(m_Web_Desc_TX) = False Then
                    m_Web_Desc_TX = value
                    MyBase.NotifyPropertyChanged("Web_Desc_TX")
                End If
            End If
        End Set
    End Property

    Public Property Depreciation_Item_YN As String
        Get
            Return m_Depreciation_Item_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Depreciation_Item_YN) Then
                m_Depreciation_Item_YN = value
                MyBase.NotifyPropertyChanged("Depreciation_Item_YN")
            ElseIf Not String.IsNullOrEmpty(m_Depreciation_Item_YN) And String.IsNullOrEmpty(value) Then
                m_Depreciation_Item_YN = value
                MyBase.NotifyPropertyChanged("Depreciation_Item_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Depreciation_Item_YN) Then
                ' The flag's content is not validated. Any non-empty text, not just "Y" or "N", is
                ' stored under the same three cases.
                If value.Equals(m_Depreciation_Item_YN) = False Then
                    m_Depreciation_Item_YN = value
                    MyBase.NotifyPropertyChanged("Depreciation_Item_YN")
                End If
            End If
        End Set
    End Property

    Public Property Force_Shelf_Life_YN As String
        Get
            Return m_Force_Shelf_Life_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Force_Shelf_Life_YN) Then
                m_Force_Shelf_Life_YN = value
                MyBase.NotifyPropertyChanged("Force_Shelf_Life_YN")
            ElseIf Not String.IsNullOrEmpty(m_Force_Shelf_Life_YN) And String.IsNullOrEmpty(value) Then
                m_Force_Shelf_Life_YN = value
                MyBase.NotifyPropertyChanged("Force_Shelf_Life_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Force_Shelf_Life_YN) Then
                ' Writing "Y" to a field already holding "Y" reaches this comparison, finds the
                ' strings equal, and skips both the assignment and the report.
                If value.Equals(m_Force_Shelf_Life_YN) = False Then
                    m_Force_Shelf_Life_YN = value
                    MyBase.NotifyPropertyChanged("Force_Shelf_Life_YN")
                End If
            End If
        End Set
    End Property

    Public Property Force_Product_Life_YN As String
        Get
            Return m_Force_Product_Life_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Force_Product_Life_YN) Then
                m_Force_Product_Life_YN = value
                MyBase.NotifyPropertyChanged("Force_Product_Life_YN")
            ElseIf Not String.IsNullOrEmpty(m_Force_Product_Life_YN) And String.IsNullOrEmpty(value) Then
                ' Reset trace: field "Y" given "" takes this second case, stores "", and reports.
                ' A later write of Nothing matches no case and the field stays "".
                m_Force_Product_Life_YN = value
                MyBase.NotifyPropertyChanged("Force_Product_Life_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Force_Product_Life_YN) Then
                If value.Equals(m_Force_Product_Life_YN) = False Then
                    m_Force_Product_Life_YN = value
                    MyBase.NotifyPropertyChanged("Force_Product_Life_YN")
                End If
            End If
        End Set
    End Property

    Public Property Tax_Category_Code_ID As Nullable(Of Decimal)
        Get
            If (Not m_Tax_Category_Code_ID.HasValue) Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Tax_Category_Code_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Tax_Category_Code_ID.HasValue Then
                m_Tax_Category_Code_ID = value
                MyBase.NotifyPropertyChanged("Tax_Category_Code_ID")
            ElseIf m_Tax_Category_Code_ID.HasValue And Not value.HasValue Then
                m_Tax_Category_Code_ID = value
                MyBase.NotifyPropertyChanged("Tax_Category_Code_ID")
            ElseIf value.HasValue AndAlso m_Tax_Category_Code_ID.HasValue Then
                ' The code ID compares by numeric value. Stored 3 and incoming 3.0 are equal, so
                ' the stored 3 keeps its original scale.
                If value.Equals(m_Tax_Category_Code_ID) = False Then
                    m_Tax_Category_Code_ID = value
                    MyBase.NotifyPropertyChanged("Tax_Category_Code_ID")
                End If
            End If
        End Set
    End Property

    Public Property Ref_Tax_CD As String
        Get
            Return m_Ref_Tax_CD
        End Get
        Set(value As String)
            ' A tax code written for the first time is reported even if it is a single space. " "
            ' is not empty to String.IsNullOrEmpty, so it counts as a real value.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Tax_CD) Then
                m_Ref_Tax_CD = value
                MyBase.NotifyPropertyChanged("Ref_Tax_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Tax_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Tax_CD = value
                MyBase.NotifyPropertyChanged("Ref_Tax_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Tax_CD) Then
                If value.Equals(m_Ref_Tax_CD) = False Then
                    m_Ref_Tax_CD = value
                    MyBase.NotifyPropertyChanged("Ref_Tax_CD")
                End If
            End If
        End Set
    End Property

    Public Property Code_Name_TX As String
        Get
            Return m_Code_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Code_Name_TX) Then
                m_Code_Name_TX = value
                MyBase.NotifyPropertyChanged("Code_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Code_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Code_Name_TX = value
                MyBase.NotifyPropertyChanged("Code_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Code_Name_TX) Then
                ' Names that look alike but differ in case or spacing are distinct here. Each such
                ' edit is stored and reported.
                If value.Equals(m_Code_Name_TX) = False Then
                    m_Code_Name_TX = value
                    MyBase.NotifyPropertyChanged("Code_Name_TX")
                End If
            End If
        End Set
    End Property

    Public Property Dont_Send_Nutrifacts_YN As String
        Get
            Return m_Dont_Send_Nutrifacts_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dont_Send_Nutrifacts_YN) Then
                m_Dont_Send_Nutrifacts_YN = value
                MyBase.NotifyPropertyChanged("Dont_Send_Nutrifacts_YN")
            ElseIf Not String.IsNullOrEmpty(m_Dont_Send_Nutrifacts_YN) And String.IsNullOrEmpty(value) Then
                ' Clearing this flag stores the supplied empty value. Afterwards the getter
                ' returns Nothing or "", depending on which one the caller passed.
                m_Dont_Send_Nutrifacts_YN = value
                MyBase.NotifyPropertyChanged("Dont_Send_Nutrifacts_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dont_Send_Nutrifacts_YN) Then
                If value.Equals(m_Dont_Send_Nutrifacts_YN) = False Then
                    m_Dont_Send_Nutrifacts_YN = value
                    MyBase.NotifyPropertyChanged("Dont_Send_Nutrifacts_YN")
                End If
            End If
        End Set
    End Property

    Public Property Store_Catalog_ID As Nullable(Of Decimal)
        Get
            If (Not m_Store_Catalog_ID.HasValue) Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Store_Catalog_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Store_Catalog_ID.HasValue Then
                m_Store_Catalog_ID = value
                MyBase.NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf m_Store_Catalog_ID.HasValue And Not value.HasValue Then
                m_Store_Catalog_ID = value
                MyBase.NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf value.HasValue AndAlso m_Store_Catalog_ID.HasValue Then
                ' A catalog ID replaced by a different number, such as 2 by 3, passes this test
                ' and is reported. The same number again is ignored.
                If value.Equals(m_Store_Catalog_ID) = False Then
                    m_Store_Catalog_ID = value
                    MyBase.NotifyPropertyChanged("Store_Catalog_ID")
                End If
            End If
        End Set
    End Property

    Public Property Parent_Item_ID As Nullable(Of Decimal)
        Get
            If (Not m_Parent_Item_ID.HasValue) Then
                Return New Nullable(Of Decimal)
            Else
                ' Getter trace: with 40 stored, a new Nullable holding 40 is returned. Changing
                ' that returned copy has no effect on this item.
                Return New Nullable(Of Decimal)(m_Parent_Item_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Parent_Item_ID.HasValue Then
                m_Parent_Item_ID = value
                MyBase.NotifyPropertyChanged("Parent_Item_ID")
            ElseIf m_Parent_Item_ID.HasValue And Not value.HasValue Then
                m_Parent_Item_ID = value
                MyBase.NotifyPropertyChanged("Parent_Item_ID")
            ElseIf value.HasValue AndAlso m_Parent_Item_ID.HasValue Then
                ' Reassigning the same parent ID, such as 40 over 40, reports nothing. A different
                ' ID, or clearing it to Nothing in the case above, is stored and reported.
                If value.Equals(m_Parent_Item_ID) = False Then
                    m_Parent_Item_ID = value
                    MyBase.NotifyPropertyChanged("Parent_Item_ID")
                End If
            End If
        End Set
    End Property

End Class
