Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports GalriVik
Imports PosCommon
Partial Public Class V_ItemLocator
    Inherits BaseBizDataObject

#Region " Data Properties "


#Region " Ref_Web_Template_ID "

    ''' <summary>
    ''' Starts as Nothing until the setter or LoadDataFromDto assigns it.
    ''' </summary>
    Dim m_Ref_Web_Template_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Stores and notifies only on a real change. Nothing over Nothing, or a value equal to the
    ''' current one, leaves the field alone and raises no notice.
    ''' </summary>
    Public Property Ref_Web_Template_ID() As Nullable(Of Decimal)
        Get
            ' Nullable is a structure, so both branches hand the caller its own copy, and an empty
            ' field comes back as Nothing.
            If Not m_Ref_Web_Template_ID.HasValue Then
                ' Returning Nothing from a Nullable(Of Decimal) property yields an empty Nullable,
                ' so callers test HasValue instead of getting a number such as zero.
                Return Nothing
            Else
                ' Value is read only after HasValue was confirmed, so it cannot throw
                ' InvalidOperationException; the result carries the stored decimal exactly, scale
                ' included.
                Return New Nullable(Of Decimal)(m_Ref_Web_Template_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Nothing to a value. The notice is raised after the assignment, so a handler that
            ' reads the property sees the new value.
            If Value.HasValue And Not m_Ref_Web_Template_ID.HasValue Then
                ' Here Value holds a number and the field is empty, so no equality test is needed;
                ' Nothing then 7 stores 7 and calls NotifyPropertyChanged once.
                m_Ref_Web_Template_ID = Value
                ' The property name is passed as a literal string, so renaming the property means
                ' changing this text too, or listeners matching on the name stop seeing it.
                NotifyPropertyChanged("Ref_Web_Template_ID")
            ElseIf m_Ref_Web_Template_ID.HasValue And Not Value.HasValue Then
                ' Clearing a value to Nothing counts as a change and is announced.
                m_Ref_Web_Template_ID = Value
                ' A clear reports the same property name as an edit, so a listener tells them
                ' apart only by reading the property, which now returns Nothing.
                NotifyPropertyChanged("Ref_Web_Template_ID")
            ElseIf Value.HasValue AndAlso m_Ref_Web_Template_ID.HasValue AndAlso Not Value.Equals(m_Ref_Web_Template_ID) Then
                ' Decimal equality ignores scale. Replacing 12.5 with 12.50 is no change: the
                ' field keeps 12.5 and no notice is raised. Replacing 12.5 with 12.6 stores the
                ' new value and notifies.
                m_Ref_Web_Template_ID = Value
                ' Reached only when both sides hold numbers that differ; when both are empty no
                ' branch matches and the setter returns without touching the field.
                NotifyPropertyChanged("Ref_Web_Template_ID")
            End If
        End Set
    End Property

#End Region

#Region " Ship_Length_NR "

    ''' <summary>
    ''' Starts empty, so Ship_Length_NR reads as Nothing until the setter or a load stores a number.
    ''' </summary>
    Dim m_Ship_Length_NR As Nullable(Of Decimal)

    ''' <summary>
    ''' Same change rules as Ref_Web_Template_ID, including the scale example.
    ''' </summary>
    Public Property Ship_Length_NR() As Nullable(Of Decimal)
        Get
            ' The empty test comes first so that .Value below is never read on an empty field.
            If Not m_Ship_Length_NR.HasValue Then
                Return Nothing
            Else
                ' The copy carries the exact decimal, so a stored 12.50 comes back as 12.50 rather
                ' than a rescaled 12.5.
                Return New Nullable(Of Decimal)(m_Ship_Length_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' And evaluates both HasValue tests without short-circuiting, which is harmless
            ' because HasValue never throws on an empty Nullable.
            If Value.HasValue And Not m_Ship_Length_NR.HasValue Then
                m_Ship_Length_NR = Value
                NotifyPropertyChanged("Ship_Length_NR")
            ElseIf m_Ship_Length_NR.HasValue And Not Value.HasValue Then
                ' Assigning the empty Value is what clears the field; 30 then Nothing leaves
                ' HasValue False and calls NotifyPropertyChanged once.
                m_Ship_Length_NR = Value
                NotifyPropertyChanged("Ship_Length_NR")
            ElseIf Value.HasValue AndAlso m_Ship_Length_NR.HasValue AndAlso Not Value.Equals(m_Ship_Length_NR) Then
                ' Value.Equals boxes the field and compares decimal values; 30 then 31 fails the
                ' equality test, so 31 is stored here.
                m_Ship_Length_NR = Value
                ' One NotifyPropertyChanged call per real change; assigning the same length again
                ' matches no branch and makes no further call.
                NotifyPropertyChanged("Ship_Length_NR")
            End If
        End Set
    End Property

#End Region

#Region " Ship_Width_NR "

    ''' <summary>
    ''' Holds the width independently of length and height; this setter never touches the other two
    ''' dimension fields.
    ''' </summary>
    Dim m_Ship_Width_NR As Nullable(Of Decimal)

    ''' <summary>
    ''' Same change rules as Ref_Web_Template_ID.
    ''' </summary>
    Public Property Ship_Width_NR() As Nullable(Of Decimal)
        Get
            ' Empty test first, so the Nullable returned is empty exactly when no width is stored.
            If Not m_Ship_Width_NR.HasValue Then
                Return Nothing
            Else
                ' Returns a new Nullable wrapping the same decimal, so the caller cannot change
                ' m_Ship_Width_NR through the result.
                Return New Nullable(Of Decimal)(m_Ship_Width_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Only the Nothing-to-number case lands here; zero counts as a value, so Nothing then
            ' 0 stores 0 and notifies.
            If Value.HasValue And Not m_Ship_Width_NR.HasValue Then
                m_Ship_Width_NR = Value
                NotifyPropertyChanged("Ship_Width_NR")
            ElseIf m_Ship_Width_NR.HasValue And Not Value.HasValue Then
                ' Clearing width to Nothing goes through this branch even when the stored width
                ' was 0, since 0 still has HasValue True.
                m_Ship_Width_NR = Value
                NotifyPropertyChanged("Ship_Width_NR")
            ElseIf Value.HasValue AndAlso m_Ship_Width_NR.HasValue AndAlso Not Value.Equals(m_Ship_Width_NR) Then
                m_Ship_Width_NR = Value
                ' Notifies under the name Ship_Width_NR only; listeners for length or height are
                ' not called by this setter.
                NotifyPropertyChanged("Ship_Width_NR")
            End If
        End Set
    End Property

#End Region

#Region " Ship_Height_NR "

    ''' <summary>
    ''' Starts empty; the getter reports Nothing, not 0, until a height is stored.
    ''' </summary>
    Dim m_Ship_Height_NR As Nullable(Of Decimal)

    ''' <summary>
    ''' Same change rules as Ref_Web_Template_ID.
    ''' </summary>
    Public Property Ship_Height_NR() As Nullable(Of Decimal)
        Get
            If Not m_Ship_Height_NR.HasValue Then
                Return Nothing
            Else
                ' The constructed Nullable always has HasValue True, matching the non-empty field
                ' it was built from.
                Return New Nullable(Of Decimal)(m_Ship_Height_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' An empty field takes any number here, including a negative one, since the setter
            ' applies no range check.
            If Value.HasValue And Not m_Ship_Height_NR.HasValue Then
                m_Ship_Height_NR = Value
                NotifyPropertyChanged("Ship_Height_NR")
            ElseIf m_Ship_Height_NR.HasValue And Not Value.HasValue Then
                ' The ElseIf above uses And, so both HasValue tests run even when the first is
                ' already False; the outcome is the same as with AndAlso.
                m_Ship_Height_NR = Value
                NotifyPropertyChanged("Ship_Height_NR")
            ElseIf Value.HasValue AndAlso m_Ship_Height_NR.HasValue AndAlso Not Value.Equals(m_Ship_Height_NR) Then
                ' 5 then -5 differ under Decimal equality, so the sign change is stored and
                ' notified.
                m_Ship_Height_NR = Value
                ' Called after the field is updated, the same as in the other two branches.
                NotifyPropertyChanged("Ship_Height_NR")
            End If
        End Set
    End Property

#End Region

#Region " SEO_Title_TX "

    ''' <summary>
    ''' Starts as Nothing; the getter hands back whichever empty form, Nothing or "", was last
    ''' stored, so callers should test it with IsNullOrEmpty rather than comparing to either one.
    ''' </summary>
    Dim m_SEO_Title_TX As String

    ''' <summary>
    ''' Nothing and "" count as the same empty value. Setting "" over Nothing, or Nothing over "",
    ''' does nothing, so the field keeps whichever empty form it already had.
    ''' </summary>
    Public Property SEO_Title_TX() As String
        Get
            ' Strings are immutable, so handing out the stored reference gives the caller no way
            ' to change the field.
            Return m_SEO_Title_TX
        End Get
        Set(ByVal Value As String)

            ' Only IsNullOrEmpty is tested, so whitespace counts as text. Setting " " over Nothing
            ' stores it and notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SEO_Title_TX) Then
                ' Reached for text over either empty form; Nothing then "Sale" stores "Sale" and
                ' calls NotifyPropertyChanged once.
                m_SEO_Title_TX = Value
                ' The string literal must match the property name exactly for listeners that
                ' filter by name.
                NotifyPropertyChanged("SEO_Title_TX")
            ElseIf Not String.IsNullOrEmpty(m_SEO_Title_TX) And String.IsNullOrEmpty(Value) Then
                ' Clearing stores the exact empty form given, either Nothing or "".
                m_SEO_Title_TX = Value
                ' A clear to "" and a clear to Nothing both notify, but they leave different
                ' values in the field for the getter to return.
                NotifyPropertyChanged("SEO_Title_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SEO_Title_TX) AndAlso Not Value.Equals(m_SEO_Title_TX) Then
                ' String.Equals is ordinal and case-sensitive here. Changing "abc" to "ABC" stores
                ' the new text and notifies.
                m_SEO_Title_TX = Value
                ' Only text that differs character by character reaches here; "Sale " with a
                ' trailing space differs from "Sale" and is stored.
                NotifyPropertyChanged("SEO_Title_TX")
            End If
        End Set
    End Property

#End Region

#Region " SEO_Desc_TX "

    ''' <summary>
    ''' Starts as Nothing; the setter applies no length or content check to the description.
    ''' </summary>
    Dim m_SEO_Desc_TX As String

    ''' <summary>
    ''' Same change rules as SEO_Title_TX.
    ''' </summary>
    Public Property SEO_Desc_TX() As String
        Get
            ' Returns the stored reference unchanged; no trimming or default is applied on read.
            Return m_SEO_Desc_TX
        End Get
        Set(ByVal Value As String)

            ' And evaluates both IsNullOrEmpty calls; neither throws on Nothing, so the
            ' non-short-circuit form causes no error in this first branch.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SEO_Desc_TX) Then
                m_SEO_Desc_TX = Value
                NotifyPropertyChanged("SEO_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_SEO_Desc_TX) And String.IsNullOrEmpty(Value) Then
                ' Clearing keeps the given empty form; a later "" over this Nothing would then
                ' match no branch and change nothing.
                m_SEO_Desc_TX = Value
                NotifyPropertyChanged("SEO_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SEO_Desc_TX) AndAlso Not Value.Equals(m_SEO_Desc_TX) Then
                ' Reached only after AndAlso confirmed Value is not empty, which is what keeps the
                ' Value.Equals call above from running on Nothing.
                m_SEO_Desc_TX = Value
                ' For example, "Blue" then "blue" reaches here and notifies, since String.Equals
                ' compares ordinally.
                NotifyPropertyChanged("SEO_Desc_TX")
            End If
        End Set
    End Property

#End Region

#Region " Web_Desc_TX "

    ''' <summary>
    ''' Starts as Nothing and keeps whatever string the setter last stored, with no trimming.
    ''' </summary>
    Dim m_Web_Desc_TX As String

    ''' <summary>
    ''' Same change rules as SEO_Title_TX.
    ''' </summary>
    Public Property Web_Desc_TX() As String
        Get
            ' Plain return of the field; an unset description reads as Nothing.
            Return m_Web_Desc_TX
        End Get
        Set(ByVal Value As String)

            ' Whitespace-only text passes the IsNullOrEmpty test, so a tab over Nothing is stored
            ' and notified.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Desc_TX) Then
                m_Web_Desc_TX = Value
                NotifyPropertyChanged("Web_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Web_Desc_TX) And String.IsNullOrEmpty(Value) Then
                ' A caller passing "" over existing text lands here and leaves "" in the field,
                ' not Nothing.
                m_Web_Desc_TX = Value
                NotifyPropertyChanged("Web_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Desc_TX) AndAlso Not Value.Equals(m_Web_Desc_TX) Then
                m_Web_Desc_TX = Value
                ' Notifies after assignment, so a handler reading Web_Desc_TX sees the new text.
                NotifyPropertyChanged("Web_Desc_TX")
            End If
        End Set
    End Property

#End Region

#Region " Web_Variant_Item_ID "

    ''' <summary>
    ''' Starts empty; because the id is a decimal, 5 and 5.0 count as the same id under the setter's
    ''' test.
    ''' </summary>
    Dim m_Web_Variant_Item_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Same change rules as Ref_Web_Template_ID.
    ''' </summary>
    Public Property Web_Variant_Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Web_Variant_Item_ID.HasValue Then
                Return Nothing
            Else
                ' Wraps the stored decimal in a new Nullable, so the caller's copy is independent
                ' of the field.
                Return New Nullable(Of Decimal)(m_Web_Variant_Item_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Nothing then 5 takes this branch and stores 5.
            If Value.HasValue And Not m_Web_Variant_Item_ID.HasValue Then
                m_Web_Variant_Item_ID = Value
                NotifyPropertyChanged("Web_Variant_Item_ID")
            ElseIf m_Web_Variant_Item_ID.HasValue And Not Value.HasValue Then
                ' 5 then Nothing takes this branch and empties the field.
                m_Web_Variant_Item_ID = Value
                NotifyPropertyChanged("Web_Variant_Item_ID")
            ElseIf Value.HasValue AndAlso m_Web_Variant_Item_ID.HasValue AndAlso Not Value.Equals(m_Web_Variant_Item_ID) Then
                ' 5 then 6 takes this branch; 5 then 5.0 matches none of the three branches and
                ' leaves 5 in place.
                m_Web_Variant_Item_ID = Value
                NotifyPropertyChanged("Web_Variant_Item_ID")
            End If
        End Set
    End Property

#End Region

#Region " Label_Format_TX "

    ''' <summary>
    ''' Starts as Nothing; the setter stores text exactly as given.
    ''' </summary>
    Dim m_Label_Format_TX As String

    ''' <summary>
    ''' Same change rules as SEO_Title_TX.
    ''' </summary>
    Public Property Label_Format_TX() As String
        Get
            ' Returns the stored reference, so an unset format reads as Nothing rather than "".
            Return m_Label_Format_TX
        End Get
        Set(ByVal Value As String)

            ' Any non-empty text over Nothing or "" takes this branch, with no check of its
            ' contents.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Label_Format_TX) Then
                m_Label_Format_TX = Value
                NotifyPropertyChanged("Label_Format_TX")
            ElseIf Not String.IsNullOrEmpty(m_Label_Format_TX) And String.IsNullOrEmpty(Value) Then
                m_Label_Format_TX = Value
                ' One NotifyPropertyChanged call per clear; clearing again with either empty form
                ' matches no branch and makes no call.
                NotifyPropertyChanged("Label_Format_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Label_Format_TX) AndAlso Not Value.Equals(m_Label_Format_TX) Then
                m_Label_Format_TX = Value
                ' "A" then "a" is a change under ordinal comparison, so it is stored and notified.
                NotifyPropertyChanged("Label_Format_TX")
            End If
        End Set
    End Property

#End Region

#Region " Label_Format2_TX "

    ''' <summary>
    ''' Independent of m_Label_Format_TX; setting one format never changes the other.
    ''' </summary>
    Dim m_Label_Format2_TX As String

    ''' <summary>
    ''' Same change rules as SEO_Title_TX.
    ''' </summary>
    Public Property Label_Format2_TX() As String
        Get
            ' Plain read; there is no fallback to Label_Format_TX when this one is empty.
            Return m_Label_Format2_TX
        End Get
        Set(ByVal Value As String)

            ' Text over either empty form takes this branch.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Label_Format2_TX) Then
                m_Label_Format2_TX = Value
                NotifyPropertyChanged("Label_Format2_TX")
            ElseIf Not String.IsNullOrEmpty(m_Label_Format2_TX) And String.IsNullOrEmpty(Value) Then
                m_Label_Format2_TX = Value
                ' Every branch of this setter reports under the same name, Label_Format2_TX.
                NotifyPropertyChanged("Label_Format2_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Label_Format2_TX) AndAlso Not Value.Equals(m_Label_Format2_TX) Then
                m_Label_Format2_TX = Value
                ' Only distinct text reaches here, so assigning the same format twice calls
                ' NotifyPropertyChanged once.
                NotifyPropertyChanged("Label_Format2_TX")
            End If
        End Set
    End Property

#End Region

#Region " Product_Group_TX "

    ''' <summary>
    ''' Starts as Nothing until set or loaded.
    ''' </summary>
    Dim m_Product_Group_TX As String

    ''' <summary>
    ''' Same change rules as SEO_Title_TX.
    ''' </summary>
    Public Property Product_Group_TX() As String
        Get
            Return m_Product_Group_TX
        End Get
        Set(ByVal Value As String)

            ' "Group A" over Nothing stores it and notifies; "" over Nothing matches no branch and
            ' changes nothing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Product_Group_TX) Then
                m_Product_Group_TX = Value
                NotifyPropertyChanged("Product_Group_TX")
            ElseIf Not String.IsNullOrEmpty(m_Product_Group_TX) And String.IsNullOrEmpty(Value) Then
                m_Product_Group_TX = Value
                ' After this clear the getter returns whichever empty form was passed in.
                NotifyPropertyChanged("Product_Group_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Product_Group_TX) AndAlso Not Value.Equals(m_Product_Group_TX) Then
                m_Product_Group_TX = Value
                ' "Group A" then "group a" is stored and notified, since the comparison is
                ' case-sensitive.
                NotifyPropertyChanged("Product_Group_TX")
            End If
        End Set
    End Property

#End Region

#Region " Case_Qty_NR "

    ''' <summary>
    ''' Starts empty; a quantity of 0 is a stored value, distinct from Nothing.
    ''' </summary>
    Dim m_Case_Qty_NR As Nullable(Of Decimal)

    ''' <summary>
    ''' Same change rules as Ref_Web_Template_ID. Going from 24 to 24.0 is no change.
    ''' </summary>
    Public Property Case_Qty_NR() As Nullable(Of Decimal)
        Get
            If Not m_Case_Qty_NR.HasValue Then
                Return Nothing
            Else
                ' The returned copy keeps the stored scale, so a stored 24.0 reads back as 24.0.
                Return New Nullable(Of Decimal)(m_Case_Qty_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Nothing then 24 takes this branch and calls NotifyPropertyChanged once.
            If Value.HasValue And Not m_Case_Qty_NR.HasValue Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf m_Case_Qty_NR.HasValue And Not Value.HasValue Then
                m_Case_Qty_NR = Value
                ' 24 then Nothing clears the field and notifies.
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf Value.HasValue AndAlso m_Case_Qty_NR.HasValue AndAlso Not Value.Equals(m_Case_Qty_NR) Then
                m_Case_Qty_NR = Value
                ' 24 then 12 fails Decimal equality, so 12 is stored and notified.
                NotifyPropertyChanged("Case_Qty_NR")
            End If
        End Set
    End Property

#End Region

#Region " Serialize_YN "

    ''' <summary>
    ''' Starts as Nothing; the setter accepts any text, not only single letters.
    ''' </summary>
    Dim m_Serialize_YN As String

    ''' <summary>
    ''' Same change rules as SEO_Title_TX. The comparison is case-sensitive, so "Y" to "y" counts as
    ''' a change and notifies.
    ''' </summary>
    Public Property Serialize_YN() As String
        Get
            ' Returns exactly what was stored, with case preserved.
            Return m_Serialize_YN
        End Get
        Set(ByVal Value As String)

            ' "Y" over Nothing, or over "", takes this branch.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Serialize_YN) Then
                m_Serialize_YN = Value
                NotifyPropertyChanged("Serialize_YN")
            ElseIf Not String.IsNullOrEmpty(m_Serialize_YN) And String.IsNullOrEmpty(Value) Then
                m_Serialize_YN = Value
                ' "Y" then Nothing clears and notifies, so Nothing is what the getter returns
                ' next.
                NotifyPropertyChanged("Serialize_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Serialize_YN) AndAlso Not Value.Equals(m_Serialize_YN) Then
                m_Serialize_YN = Value
                ' "Y" then "N" differs and is stored; "Y" then "Y" matches no branch and makes no
                ' call.
                NotifyPropertyChanged("Serialize_YN")
            End If
        End Set
    End Property

#End Region


#End Region

#Region " Original Values "

#Region " OriginalItem_ID "

    ''' <summary>
    ''' Each Original property is read-only from outside and sits beside the current value of the
    ''' same name. For example, OriginalShip_Length_NR pairs with Ship_Length_NR.
    ''' </summary>
    Dim m_OrgItem_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' DataObjectField marks the column as primary key, identity and not nullable for data-binding
    ''' tools. It only describes the column and does not check the field, which is typed to allow
    ''' Nothing.
    ''' </summary>
    <DataObjectField(True, True, False)>
    <DataDictionary("")>
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            ' There is no setter, so outside code can only read this value; Nullable is a
            ' structure, so the caller gets a copy.
            Return m_OrgItem_ID
        End Get
    End Property

#End Region

#Region " OriginalName_TX "

    ''' <summary>
    ''' Kept as a plain String, separate from the current Name_TX value.
    ''' </summary>
    Dim m_OrgName_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalName_TX() As String
        Get
            ' Returns the stored reference; strings are immutable, so the caller cannot change it.
            Return m_OrgName_TX
        End Get
    End Property

#End Region

#Region " OriginalDesc_TX "

    Dim m_OrgDesc_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalDesc_TX() As String
        Get
            Return m_OrgDesc_TX
        End Get
    End Property

#End Region

#Region " OriginalDept_ID "

    Dim m_OrgDept_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            ' Returns a copy of the Nullable; an empty one reads as Nothing rather than 0.
            Return m_OrgDept_ID
        End Get
    End Property

#End Region

#Region " OriginalCategory_ID "

    Dim m_OrgCategory_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

#End Region

#Region " OriginalSub_Category_ID "

    Dim m_OrgSub_Category_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalSub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property

#End Region

#Region " OriginalStyle_TX "

    Dim m_OrgStyle_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property

#End Region

#Region " OriginalSize_TX "

    Dim m_OrgSize_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property

#End Region

#Region " OriginalRef_Unit_CD "

    Dim m_OrgRef_Unit_CD As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalRef_Unit_CD() As Nullable(Of Decimal)
        Get
            ' Held as a decimal, so the original code is compared and returned as a number, not
            ' text.
            Return m_OrgRef_Unit_CD
        End Get
    End Property

#End Region

#Region " OriginalColor_ID "

    Dim m_OrgColor_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalColor_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgColor_ID
        End Get
    End Property

#End Region

#Region " OriginalMfg_ID "

    Dim m_OrgMfg_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property

#End Region

#Region " OriginalVendor_Name_TX "

    Dim m_OrgVendor_Name_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property

#End Region

#Region " OriginalRef_Item_CD "

    Dim m_OrgRef_Item_CD As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property

#End Region

#Region " OriginalImage_Url_TX "

    Dim m_OrgImage_Url_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalImage_Url_TX() As String
        Get
            Return m_OrgImage_Url_TX
        End Get
    End Property

#End Region

#Region " OriginalTax_YN "

    Dim m_OrgTax_YN As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalTax_YN() As String
        Get
            Return m_OrgTax_YN
        End Get
    End Property

#End Region

#Region " OriginalFract_YN "

    Dim m_OrgFract_YN As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalFract_YN() As String
        Get
            Return m_OrgFract_YN
        End Get
    End Property

#End Region

#Region " OriginalPrompt_For_Price_YN "

    Dim m_OrgPrompt_For_Price_YN As String

    ''' <summary>
    ''' DataDictionary gets "N" here instead of the empty text most Original properties use;
    ''' OriginalPOS_Discountable_YN is the other one with "N".
    ''' </summary>
    <DataDictionary("N")>
    Public ReadOnly Property OriginalPrompt_For_Price_YN() As String
        Get
            Return m_OrgPrompt_For_Price_YN
        End Get
    End Property

#End Region

#Region " OriginalPOS_Discountable_YN "

    Dim m_OrgPOS_Discountable_YN As String

    ''' <summary>
    ''' The attribute only annotates the property; the getter still returns the field unchanged.
    ''' </summary>
    <DataDictionary("N")>
    Public ReadOnly Property OriginalPOS_Discountable_YN() As String
        Get
            Return m_OrgPOS_Discountable_YN
        End Get
    End Property

#End Region

#Region " OriginalVariable_Weight_YN "

    Dim m_OrgVariable_Weight_YN As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalVariable_Weight_YN() As String
        Get
            Return m_OrgVariable_Weight_YN
        End Get
    End Property

#End Region

#Region " OriginalFood_Stamps_YN "

    Dim m_OrgFood_Stamps_YN As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalFood_Stamps_YN() As String
        Get
            Return m_OrgFood_Stamps_YN
        End Get
    End Property

#End Region

#Region " OriginalParent_Item_ID "

    Dim m_OrgParent_Item_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalParent_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgParent_Item_ID
        End Get
    End Property

#End Region

#Region " OriginalRain_Check_YN "

    Dim m_OrgRain_Check_YN As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalRain_Check_YN() As String
        Get
            Return m_OrgRain_Check_YN
        End Get
    End Property

#End Region

#Region " OriginalCreat_BY "

    Dim m_OrgCreat_BY As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

#End Region

#Region " OriginalCreat_DT "

    ''' <summary>
    ''' Nullable(Of DateTime) returns a copy; an unset date reads with HasValue False rather than as
    ''' DateTime.MinValue.
    ''' </summary>
    Dim m_OrgCreat_DT As Nullable(Of DateTime)

    <DataDictionary("")>
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

#End Region

#Region " OriginalMod_BY "

    Dim m_OrgMod_BY As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

#End Region

#Region " OriginalMod_DT "

    Dim m_OrgMod_DT As Nullable(Of DateTime)

    <DataDictionary("")>
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            ' A copy with HasValue False when no modification date is held.
            Return m_OrgMod_DT
        End Get
    End Property

#End Region

#Region " OriginalActiv_YN "

    Dim m_OrgActiv_YN As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

#End Region

#Region " OriginalUPC_TX "

    Dim m_OrgUPC_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property

#End Region

#Region " OriginalColor "

    Dim m_OrgColor As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalColor() As String
        Get
            Return m_OrgColor
        End Get
    End Property

#End Region

#Region " OriginalItemType "

    Dim m_OrgItemType As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalItemType() As String
        Get
            Return m_OrgItemType
        End Get
    End Property

#End Region

#Region " OriginalDept "

    Dim m_OrgDept As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalDept() As String
        Get
            Return m_OrgDept
        End Get
    End Property

#End Region

#Region " OriginalCategory "

    Dim m_OrgCategory As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalCategory() As String
        Get
            Return m_OrgCategory
        End Get
    End Property

#End Region

#Region " OriginalSub_Category "

    Dim m_OrgSub_Category As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalSub_Category() As String
        Get
            Return m_OrgSub_Category
        End Get
    End Property

#End Region

#Region " OriginalReg_Price_NR "

    Dim m_OrgReg_Price_NR As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalReg_Price_NR() As Nullable(Of Decimal)
        Get
            ' An empty original price is Nothing, not 0, since the field is Nullable(Of Decimal).
            Return m_OrgReg_Price_NR
        End Get
    End Property

#End Region

#Region " OriginalAmnt_NR "

    Dim m_OrgAmnt_NR As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalAmnt_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

#End Region

#Region " OriginalLast_Price_Change_DT "

    Dim m_OrgLast_Price_Change_DT As Nullable(Of DateTime)

    <DataDictionary("")>
    Public ReadOnly Property OriginalLast_Price_Change_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgLast_Price_Change_DT
        End Get
    End Property

#End Region

#Region " OriginalUPC "

    Dim m_OrgUPC As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalUPC() As String
        Get
            Return m_OrgUPC
        End Get
    End Property

#End Region

#Region " OriginalAutoSku "

    Dim m_OrgAutoSku As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalAutoSku() As String
        Get
            Return m_OrgAutoSku
        End Get
    End Property

#End Region

#Region " OriginalVendor_ID "

    Dim m_OrgVendor_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property

#End Region

#Region " OriginalVendor_Part_No "

    Dim m_OrgVendor_Part_No As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalVendor_Part_No() As String
        Get
            Return m_OrgVendor_Part_No
        End Get
    End Property

#End Region

#Region " OriginalMin_Qty_Nr "

    Dim m_OrgMin_Qty_Nr As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalMin_Qty_Nr() As Nullable(Of Decimal)
        Get
            Return m_OrgMin_Qty_Nr
        End Get
    End Property

#End Region

#Region " OriginalInvoice_Qty "

    Dim m_OrgInvoice_Qty As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalInvoice_Qty() As Nullable(Of Decimal)
        Get
            Return m_OrgInvoice_Qty
        End Get
    End Property

#End Region

#Region " OriginalPrimaryCaseOrder_Qty "

    Dim m_OrgPrimaryCaseOrder_Qty As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalPrimaryCaseOrder_Qty() As Nullable(Of Decimal)
        Get
            Return m_OrgPrimaryCaseOrder_Qty
        End Get
    End Property

#End Region

#Region " OriginalCustom "

    Dim m_OrgCustom As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalCustom() As String
        Get
            Return m_OrgCustom
        End Get
    End Property

#End Region

#Region " OriginalUnit_Name_TX "

    Dim m_OrgUnit_Name_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return m_OrgUnit_Name_TX
        End Get
    End Property

#End Region

#Region " OriginalMfg_Type_Name_TX "

    Dim m_OrgMfg_Type_Name_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalMfg_Type_Name_TX() As String
        Get
            Return m_OrgMfg_Type_Name_TX
        End Get
    End Property

#End Region

#Region " OriginalMfg_Type_CD "

    Dim m_OrgMfg_Type_CD As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalMfg_Type_CD() As Nullable(Of Decimal)
        Get
            Return m_OrgMfg_Type_CD
        End Get
    End Property

#End Region

#Region " OriginalDeposit_Item_ID "

    Dim m_OrgDeposit_Item_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalDeposit_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDeposit_Item_ID
        End Get
    End Property

#End Region

#Region " OriginalTax1_ID "

    Dim m_OrgTax1_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalTax1_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax1_ID
        End Get
    End Property

#End Region

#Region " OriginalTax2_ID "

    Dim m_OrgTax2_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalTax2_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax2_ID
        End Get
    End Property

#End Region

#Region " OriginalTax3_ID "

    Dim m_OrgTax3_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalTax3_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax3_ID
        End Get
    End Property

#End Region

#Region " OriginalTax4_ID "

    Dim m_OrgTax4_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalTax4_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax4_ID
        End Get
    End Property

#End Region

#Region " OriginalTax5_ID "

    Dim m_OrgTax5_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalTax5_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax5_ID
        End Get
    End Property

#End Region

#Region " OriginalTax6_ID "

    Dim m_OrgTax6_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalTax6_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax6_ID
        End Get
    End Property

#End Region

#Region " OriginalRef_Custom_ID "

    Dim m_OrgRef_Custom_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalRef_Custom_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Custom_ID
        End Get
    End Property

#End Region

#Region " OriginalInventory_Qty_NR "

    Dim m_OrgInventory_Qty_NR As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalInventory_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Qty_NR
        End Get
    End Property

#End Region

#Region " OriginalDiscontinued_YN "

    Dim m_OrgDiscontinued_YN As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalDiscontinued_YN() As String
        Get
            Return m_OrgDiscontinued_YN
        End Get
    End Property

#End Region

#Region " OriginalTransmitToScale_YN "

    Dim m_OrgTransmitToScale_YN As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalTransmitToScale_YN() As String
        Get
            Return m_OrgTransmitToScale_YN
        End Get
    End Property

#End Region

#Region " OriginalCalculateQtyFromPrice_YN "

    Dim m_OrgCalculateQtyFromPrice_YN As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalCalculateQtyFromPrice_YN() As String
        Get
            Return m_OrgCalculateQtyFromPrice_YN
        End Get
    End Property

#End Region

#Region " OriginalSendSpecialPrices_YN "

    Dim m_OrgSendSpecialPrices_YN As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalSendSpecialPrices_YN() As String
        Get
            Return m_OrgSendSpecialPrices_YN
        End Get
    End Property

#End Region

#Region " OriginalPLU_TX "

    Dim m_OrgPLU_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalPLU_TX() As String
        Get
            Return m_OrgPLU_TX
        End Get
    End Property

#End Region

#Region " OriginalScale_Desc_TX "

    Dim m_OrgScale_Desc_TX As String

    ''' <summary>
    ''' The DataDictionary text here is a phrase rather than "" or a single letter; as an attribute
    ''' it describes the property and does not change what the getter returns.
    ''' </summary>
    <DataDictionary("Override Scale Desc")>
    Public ReadOnly Property OriginalScale_Desc_TX() As String
        Get
            Return m_OrgScale_Desc_TX
        End Get
    End Property

#End Region

#Region " OriginalOverride_Desc_YN "

    Dim m_OrgOverride_Desc_YN As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalOverride_Desc_YN() As String
        Get
            Return m_OrgOverride_Desc_YN
        End Get
    End Property

#End Region

#Region " OriginalWrapped_Tare_Wght_NR "

    Dim m_OrgWrapped_Tare_Wght_NR As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalWrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgWrapped_Tare_Wght_NR
        End Get
    End Property

#End Region

#Region " OriginalUnwrapped_Tare_Wght_NR "

    Dim m_OrgUnwrapped_Tare_Wght_NR As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalUnwrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgUnwrapped_Tare_Wght_NR
        End Get
    End Property

#End Region

#Region " OriginalIngredients_TX "

    Dim m_OrgIngredients_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalIngredients_TX() As String
        Get
            Return m_OrgIngredients_TX
        End Get
    End Property

#End Region

#Region " OriginalIngredients_ID "

    Dim m_OrgIngredients_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalIngredients_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgIngredients_ID
        End Get
    End Property

#End Region

#Region " OriginalShelf_Life_TX "

    Dim m_OrgShelf_Life_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalShelf_Life_TX() As String
        Get
            Return m_OrgShelf_Life_TX
        End Get
    End Property

#End Region

#Region " OriginalProduct_Life_TX "

    Dim m_OrgProduct_Life_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalProduct_Life_TX() As String
        Get
            Return m_OrgProduct_Life_TX
        End Get
    End Property

#End Region

#Region " OriginalWeb_Item_YN "

    Dim m_OrgWeb_Item_YN As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalWeb_Item_YN() As String
        Get
            Return m_OrgWeb_Item_YN
        End Get
    End Property

#End Region

#Region " OriginalWeb_Deactivate_YN "

    Dim m_OrgWeb_Deactivate_YN As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalWeb_Deactivate_YN() As String
        Get
            Return m_OrgWeb_Deactivate_YN
        End Get
    End Property

#End Region

#Region " OriginalRef_Web_Category_ID "

    Dim m_OrgRef_Web_Category_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalRef_Web_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Web_Category_ID
        End Get
    End Property

#End Region

#Region " OriginalWeb_Category_Num_TX "

    Dim m_OrgWeb_Category_Num_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalWeb_Category_Num_TX() As String
        Get
            Return m_OrgWeb_Category_Num_TX
        End Get
    End Property

#End Region

#Region " OriginalWebCatName "

    Dim m_OrgWebCatName As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalWebCatName() As String
        Get
            Return m_OrgWebCatName
        End Get
    End Property

#End Region

#Region " OriginalWeb_Link_ID "

    Dim m_OrgWeb_Link_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalWeb_Link_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWeb_Link_ID
        End Get
    End Property

#End Region

#Region " OriginalCost_NR "

    Dim m_OrgCost_NR As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalCost_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCost_NR
        End Get
    End Property

#End Region

#Region " OriginalLastCount_DT "

    Dim m_OrgLastCount_DT As Nullable(Of DateTime)

    <DataDictionary("")>
    Public ReadOnly Property OriginalLastCount_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgLastCount_DT
        End Get
    End Property

#End Region

#Region " OriginalStore_Ingredients_TX "

    Dim m_OrgStore_Ingredients_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalStore_Ingredients_TX() As String
        Get
            Return m_OrgStore_Ingredients_TX
        End Get
    End Property

#End Region

#Region " OriginalLast_Sale_DT "

    Dim m_OrgLast_Sale_DT As Nullable(Of DateTime)

    <DataDictionary("")>
    Public ReadOnly Property OriginalLast_Sale_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgLast_Sale_DT
        End Get
    End Property

#End Region

#Region " OriginalWeb_Inventory_Item_ID "

    Dim m_OrgWeb_Inventory_Item_ID As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalWeb_Inventory_Item_ID() As String
        Get
            Return m_OrgWeb_Inventory_Item_ID
        End Get
    End Property

#End Region

#Region " OriginalWebsite_Title_TX "

    Dim m_OrgWebsite_Title_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalWebsite_Title_TX() As String
        Get
            Return m_OrgWebsite_Title_TX
        End Get
    End Property

#End Region

#Region " OriginalWebsite_Handle_TX "

    Dim m_OrgWebsite_Handle_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalWebsite_Handle_TX() As String
        Get
            Return m_OrgWebsite_Handle_TX
        End Get
    End Property

#End Region

#Region " OriginalShipping_Weight_NR "

    Dim m_OrgShipping_Weight_NR As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalShipping_Weight_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgShipping_Weight_NR
        End Get
    End Property

#End Region

#Region " OriginalRef_Web_Template_ID "

    ''' <summary>
    ''' Separate from m_Ref_Web_Template_ID: the Ref_Web_Template_ID setter writes only the current
    ''' field, so after a setter call the two can differ, for example original 3 and current 4.
    ''' </summary>
    Dim m_OrgRef_Web_Template_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalRef_Web_Template_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Web_Template_ID
        End Get
    End Property

#End Region

#Region " OriginalShip_Length_NR "

    ''' <summary>
    ''' The Ship_Length_NR setter never writes this field, so a new length leaves the original
    ''' length as it was.
    ''' </summary>
    Dim m_OrgShip_Length_NR As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalShip_Length_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgShip_Length_NR
        End Get
    End Property

#End Region

#Region " OriginalShip_Width_NR "

    Dim m_OrgShip_Width_NR As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalShip_Width_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgShip_Width_NR
        End Get
    End Property

#End Region

#Region " OriginalShip_Height_NR "

    Dim m_OrgShip_Height_NR As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalShip_Height_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgShip_Height_NR
        End Get
    End Property

#End Region

#Region " OriginalSEO_Title_TX "

    ''' <summary>
    ''' The SEO_Title_TX setter writes only m_SEO_Title_TX, so this original text is untouched by
    ''' edits made through that setter.
    ''' </summary>
    Dim m_OrgSEO_Title_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalSEO_Title_TX() As String
        Get
            Return m_OrgSEO_Title_TX
        End Get
    End Property

#End Region

#Region " OriginalSEO_Desc_TX "

    Dim m_OrgSEO_Desc_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalSEO_Desc_TX() As String
        Get
            Return m_OrgSEO_Desc_TX
        End Get
    End Property

#End Region

#Region " OriginalWeb_Desc_TX "

    Dim m_OrgWeb_Desc_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalWeb_Desc_TX() As String
        Get
            Return m_OrgWeb_Desc_TX
        End Get
    End Property

#End Region

#Region " OriginalWeb_Variant_Item_ID "

    Dim m_OrgWeb_Variant_Item_ID As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalWeb_Variant_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWeb_Variant_Item_ID
        End Get
    End Property

#End Region

#Region " OriginalLabel_Format_TX "

    Dim m_OrgLabel_Format_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalLabel_Format_TX() As String
        Get
            Return m_OrgLabel_Format_TX
        End Get
    End Property

#End Region

#Region " OriginalLabel_Format2_TX "

    Dim m_OrgLabel_Format2_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalLabel_Format2_TX() As String
        Get
            Return m_OrgLabel_Format2_TX
        End Get
    End Property

#End Region

#Region " OriginalProduct_Group_TX "

    Dim m_OrgProduct_Group_TX As String

    <DataDictionary("")>
    Public ReadOnly Property OriginalProduct_Group_TX() As String
        Get
            Return m_OrgProduct_Group_TX
        End Get
    End Property

#End Region

#Region " OriginalCase_Qty_NR "

    Dim m_OrgCase_Qty_NR As Nullable(Of Decimal)

    <DataDictionary("")>
    Public ReadOnly Property OriginalCase_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCase_Qty_NR
        End Get
    End Property

#End Region

#Region " OriginalSerialize_YN "

    ''' <summary>
    ''' Kept apart from m_Serialize_YN; the Serialize_YN setter changes the current field only.
    ''' </summary>
    Dim m_OrgSerialize_YN As String

    ''' <summary>
    ''' DataDictionary here carries "Y." rather than "" or "N"; the getter returns the field
    ''' regardless.
    ''' </summary>
    <DataDictionary("Y.")>
    Public ReadOnly Property OriginalSerialize_YN() As String
        Get
            Return m_OrgSerialize_YN
        End Get
    End Property

#End Region

#End Region

    ''' <summary>
    ''' Returns the current Item_ID, not OriginalItem_ID, so assigning Item_ID changes the key. An
    ''' empty Item_ID boxes to Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Reads the Item_ID property, which LoadDataFromDto assigns from dto.Item_ID, so after
            ' a load the key follows that assignment.
            Return Item_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and then accepts, the same as passing True for Accept.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_ItemLocator)
        ' Every call through this overload ends with AcceptChanges; a caller that needs the loaded
        ' values left pending uses the two-argument form with False.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing. dto.DtoGUID is read after StartDataLoad, so a Nothing dto throws
    ''' with the load begun and EndDataLoad never reached. The same happens if any setter below
    ''' throws, since there is no Try/Finally.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_ItemLocator, Accept As Boolean)
        'Use Load guard to setup state of object and it's original values
        StartDataLoad()

        ' m_Dto is set before any column is copied, so it already refers to the new dto while the
        ' setters below run.
        m_Dto = dto
        ' DtoGUID is the first member read from dto; m_Dto has already been overwritten by the
        ' time a Nothing dto fails here.
        DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from dto before any column value is assigned.
        IsDeleted = dto.IsDeleted

        'Data from columns/properties
        Item_ID = dto.Item_ID
        ' Every column is assigned through its property setter, so the setter's change rules hold
        ' during a load. On a reused object, an empty string from dto leaves a field that is
        ' Nothing as Nothing, but stores "" over existing text.
        Name_TX = dto.Name_TX
        ' Columns are assigned one at a time in this order, so until the last line runs the object
        ' holds a mix of new values and values from before the load.
        Desc_TX = dto.Desc_TX
        Dept_ID = dto.Dept_ID
        Category_ID = dto.Category_ID
        Sub_Category_ID = dto.Sub_Category_ID
        Style_TX = dto.Style_TX
        Size_TX = dto.Size_TX
        Ref_Unit_CD = dto.Ref_Unit_CD
        Color_ID = dto.Color_ID
        Mfg_ID = dto.Mfg_ID
        Vendor_Name_TX = dto.Vendor_Name_TX
        Ref_Item_CD = dto.Ref_Item_CD
        Image_Url_TX = dto.Image_Url_TX
        Tax_YN = dto.Tax_YN
        Fract_YN = dto.Fract_YN
        ' The Original counterpart of this column carries "N" in its DataDictionary attribute; the
        ' value assigned here is whatever dto holds.
        Prompt_For_Price_YN = dto.Prompt_For_Price_YN
        POS_Discountable_YN = dto.POS_Discountable_YN
        Variable_Weight_YN = dto.Variable_Weight_YN
        Food_Stamps_YN = dto.Food_Stamps_YN
        Parent_Item_ID = dto.Parent_Item_ID
        Rain_Check_YN = dto.Rain_Check_YN
        Creat_BY = dto.Creat_BY
        Creat_DT = dto.Creat_DT
        Mod_BY = dto.Mod_BY
        Mod_DT = dto.Mod_DT
        Activ_YN = dto.Activ_YN
        UPC_TX = dto.UPC_TX
        Color = dto.Color
        ItemType = dto.ItemType
        Dept = dto.Dept
        Category = dto.Category
        Sub_Category = dto.Sub_Category
        ' Reg_Price_NR and Amnt_NR load as separate assignments; nothing here derives one from the
        ' other.
        Reg_Price_NR = dto.Reg_Price_NR
        Amnt_NR = dto.Amnt_NR
        Last_Price_Change_DT = dto.Last_Price_Change_DT
        UPC = dto.UPC
        AutoSku = dto.AutoSku
        Vendor_ID = dto.Vendor_ID
        Vendor_Part_No = dto.Vendor_Part_No
        Min_Qty_Nr = dto.Min_Qty_Nr
        Invoice_Qty = dto.Invoice_Qty
        PrimaryCaseOrder_Qty = dto.PrimaryCaseOrder_Qty
        Custom = dto.Custom
        Unit_Name_TX = dto.Unit_Name_TX
        Mfg_Type_Name_TX = dto.Mfg_Type_Name_TX
        Mfg_Type_CD = dto.Mfg_Type_CD
        Deposit_Item_ID = dto.Deposit_Item_ID
        ' The six tax id columns are copied one by one, each from its own dto member.
        Tax1_ID = dto.Tax1_ID
        Tax2_ID = dto.Tax2_ID
        Tax3_ID = dto.Tax3_ID
        Tax4_ID = dto.Tax4_ID
        Tax5_ID = dto.Tax5_ID
        Tax6_ID = dto.Tax6_ID
        Ref_Custom_ID = dto.Ref_Custom_ID
        Inventory_Qty_NR = dto.Inventory_Qty_NR
        Discontinued_YN = dto.Discontinued_YN
        TransmitToScale_YN = dto.TransmitToScale_YN
        CalculateQtyFromPrice_YN = dto.CalculateQtyFromPrice_YN
        SendSpecialPrices_YN = dto.SendSpecialPrices_YN
        PLU_TX = dto.PLU_TX
        Scale_Desc_TX = dto.Scale_Desc_TX
        Override_Desc_YN = dto.Override_Desc_YN
        Wrapped_Tare_Wght_NR = dto.Wrapped_Tare_Wght_NR
        Unwrapped_Tare_Wght_NR = dto.Unwrapped_Tare_Wght_NR
        Ingredients_TX = dto.Ingredients_TX
        Ingredients_ID = dto.Ingredients_ID
        Shelf_Life_TX = dto.Shelf_Life_TX
        Product_Life_TX = dto.Product_Life_TX
        Web_Item_YN = dto.Web_Item_YN
        Web_Deactivate_YN = dto.Web_Deactivate_YN
        Ref_Web_Category_ID = dto.Ref_Web_Category_ID
        Web_Category_Num_TX = dto.Web_Category_Num_TX
        WebCatName = dto.WebCatName
        Web_Link_ID = dto.Web_Link_ID
        Cost_NR = dto.Cost_NR
        LastCount_DT = dto.LastCount_DT
        Store_Ingredients_TX = dto.Store_Ingredients_TX
        Last_Sale_DT = dto.Last_Sale_DT
        Web_Inventory_Item_ID = dto.Web_Inventory_Item_ID
        Website_Title_TX = dto.Website_Title_TX
        Website_Handle_TX = dto.Website_Handle_TX
        Shipping_Weight_NR = dto.Shipping_Weight_NR
        ' With these setters, a dto value equal to the current one is not reassigned. For example,
        ' a dto Ship_Length_NR of 12.50 over 12.5 keeps 12.5.
        Ref_Web_Template_ID = dto.Ref_Web_Template_ID
        ' The three ship dimensions are compared separately, so a dto that differs only in
        ' Ship_Width_NR calls NotifyPropertyChanged once among these three.
        Ship_Length_NR = dto.Ship_Length_NR
        Ship_Width_NR = dto.Ship_Width_NR
        Ship_Height_NR = dto.Ship_Height_NR
        ' SEO_Title_TX compares ordinally, so a dto "Title" over a stored "title" is stored and
        ' notified.
        SEO_Title_TX = dto.SEO_Title_TX
        SEO_Desc_TX = dto.SEO_Desc_TX
        Web_Desc_TX = dto.Web_Desc_TX
        ' An empty dto Web_Variant_Item_ID over a stored id takes the clear branch and calls
        ' NotifyPropertyChanged.
        Web_Variant_Item_ID = dto.Web_Variant_Item_ID
        Label_Format_TX = dto.Label_Format_TX
        Label_Format2_TX = dto.Label_Format2_TX
        Product_Group_TX = dto.Product_Group_TX
        ' A dto Case_Qty_NR of 0 over Nothing counts as a change, since 0 still has a value.
        Case_Qty_NR = dto.Case_Qty_NR
        ' A dto Serialize_YN of Nothing over "Y" clears the field, because the clear branch
        ' accepts either empty form.
        Serialize_YN = dto.Serialize_YN
        ' Closed only after the last column, so the load guard covers every assignment above.
        EndDataLoad()
        ' With Accept False, AcceptChanges is skipped here and left to the caller.
        If Accept Then
            ' Runs once per load whether or not any setter above found a change, so a load with
            ' identical values still ends in AcceptChanges.
            AcceptChanges()
        End If
        ' Child dtos load last, after EndDataLoad and any AcceptChanges, whatever Accept is.
        LoadDataInChildDtos()
    End Sub

End Class
