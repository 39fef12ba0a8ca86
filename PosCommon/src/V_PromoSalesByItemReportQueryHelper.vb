' Builds the filter conditions for a promotional sales-by-item report query, one column at a time,
' by handing column names, values, type names and operators to the m_DataQuery object inherited
' from BaseQueryHelper. Text columns get equals, contains, starts-with, ends-with and no-case
' methods, plus a dispatcher that picks one of these from a short option code. Numeric columns get
' equals and greater-than, and the sale date column gets equality, ranges and one-sided bounds.
' Most methods first check their input and skip blank or unparsable values without raising an
' error. Every call works on the same m_DataQuery, so a caller sets several filters by calling
' several methods in turn.
Option Strict On
Imports GalriVik

''' <summary>
''' Declares no fields of its own; m_DataQuery, used by every method below, comes from
''' BaseQueryHelper.
''' </summary>
Public Class V_PromoSalesByItemReportQueryHelper
    Inherits BaseQueryHelper

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Builds an Item_ID criterion that tests membership in the named subquery over Price. Two
    ''' subcriteria are attached to it, Promo_ID equal to PromoID and Activ_YN equal to "Y". For
    ''' PromoID 7, the subcriteria carry Promo_ID = 7 and Activ_YN = "Y". The main criterion comes
    ''' from DataQuery.NewQueryCriteria, while the subcriteria are created directly with New.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_Promo(ByVal PromoID As Integer)
        Dim MainCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        MainCriteria.colname = "Item_ID"
        MainCriteria.op = DataqueryOps.InQuery
        ' The subquery text is fixed SQL that selects one column and has no filter of its own, so
        ' the restriction to a single promotion and to active rows comes only from the two
        ' subcriteria added below.
        MainCriteria.NamedSubQuery = "Select Item_ID from Price"
        Dim criteria As DataQueryCriteria
        criteria = New DataQueryCriteria()
        criteria.colname = "Promo_ID"
        criteria.op = DataqueryOps._Equals
        ' PromoID is stored as given, with no range check, so 0 or a negative ID is passed through
        ' unchanged.
        criteria.value = PromoID
        MainCriteria.NameSubQueryCriteria.Add(criteria)
        criteria = Nothing
        ' A fresh object is created for the second subcriterion, so setting the Activ_YN fields
        ' below does not alter the Promo_ID criterion that was already added.
        criteria = New DataQueryCriteria()
        criteria.colname = "Activ_YN"
        criteria.op = DataqueryOps._Equals
        ' The flag is compared as the literal one-character text "Y".
        criteria.value = "Y"
        MainCriteria.NameSubQueryCriteria.Add(criteria)
    End Sub

#Region "V_PromoSalesByItem.Dept"

    Public Sub SetWhere_Dept_Equals(ByVal value As String)
        ' Nothing is rejected before Trim is called, so value.Trim never runs on Nothing.
        ' Whitespace-only input such as "   " trims to empty and adds no criterion. The untrimmed
        ' value is what gets passed on, so "  Shoes " is compared with its spaces intact.
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            ' Plain equality is the only text operator here that omits the trailing True argument.
            ' The EqualsNoCase method below differs from this one only by that argument.
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Dept_Contains(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            ' Contains, StartsWith and EndsWith all pass the value as typed, with no wildcard
            ' characters added. How the pattern is formed is left to the operator inside
            ' m_DataQuery.
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps the option codes "C", "E", "SW", "EW" and "ENC" to the same AddCriteria calls that the
    ''' single-purpose methods above make. An empty option matches the "E" test first and gets plain
    ''' equality. Because VB's string = treats Nothing as empty, a Nothing option also gets plain
    ''' equality. An unlisted code such as "X" or a lower-case "c" falls through every branch and
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read without a check. An empty list returns at
    ''' once. Otherwise a criterion from DataQuery.NewQueryCriteria is given the column name, the
    ''' InQuery operator and the caller's list as StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Dept_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Dept"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Dept_IsNull()
        ' No value check is done, since the null test needs no operand. String.Empty fills the
        ' value slot and "String" the type slot.
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Dept_IsNotNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "V_PromoSalesByItem.Category"

    ''' <summary>
    ''' Category follows the same pattern as Dept, including the blank-input guard, so "" or "  "
    ''' adds no Category criterion.
    ''' </summary>
    Public Sub SetWhere_Category_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Category_Contains(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Category_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Category_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The option codes work exactly as in SetWhere_Dept. For example, ("Tops", "SW") adds a
    ''' StartsWith criterion on Category, and ("Tops", "") adds plain equality.
    ''' </summary>
    Public Sub SetWhere_Category(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same shape as the Dept list method. A list such as {"Tops", "Shoes"} is attached to the
    ''' Category criterion as its static IN values.
    ''' </summary>
    Public Sub SetWhere_Category_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Category"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the criterion even if other Category criteria are already set. A following IsNotNull
    ''' call would add its own separate criterion.
    ''' </summary>
    Public Sub SetWhere_Category_IsNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Category_IsNotNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "V_PromoSalesByItem.ColorName"

    ''' <summary>
    ''' ColorName equality passes the text exactly as the caller gives it. For a no-case comparison,
    ''' call SetWhere_ColorName_EqualsNoCase or use the "ENC" code.
    ''' </summary>
    Public Sub SetWhere_ColorName_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_ColorName_Contains(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_ColorName_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_ColorName_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_ColorName_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for ColorName. An option like "ew" in lower case matches no branch and adds
    ''' nothing, because each code is compared exactly.
    ''' </summary>
    Public Sub SetWhere_ColorName(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list holds strings and is attached as given. Duplicates in the list are not removed
    ''' here.
    ''' </summary>
    Public Sub SetWhere_ColorName_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "ColorName"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' ColorName null tests need no input and always add a criterion when called.
    ''' </summary>
    Public Sub SetWhere_ColorName_IsNull()
        m_DataQuery.AddCriteria("ColorName", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_ColorName_IsNotNull()
        m_DataQuery.AddCriteria("ColorName", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "V_PromoSalesByItem.Name_TX"

    ''' <summary>
    ''' Name_TX uses the same guard as the other text columns. Non-blank input is passed untrimmed,
    ''' so the caller controls any padding.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' The value is passed without any wildcard characters added, so "Red" is a prefix test and not
    ''' a pattern.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code mapping as SetWhere_Dept. The two-letter codes "SW" and "EW" must be sent exactly
    ''' in that form.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must be non-Nothing, and an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "V_PromoSalesByItem.Item_ID"

    ''' <summary>
    ''' Accepts only text that IsNumeric recognises and whose value is not zero. "0" and "0.00" are
    ''' skipped, "abc" is skipped, and "1042" becomes Decimal 1042, passed with the type name
    ''' "Decimal". The zero check is done on the Double from CDbl, but the value sent on is the
    ''' Decimal from CDec.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If ((IsNumeric(value)) AndAlso (CDbl(value) <> 0)) Then
                m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals form, zero is accepted here. The text itself is handed on with the type
    ''' name "Decimal" rather than as a converted number, so "100" arrives as the string "100".
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Numeric IDs are supplied as strings in this list. Nothing in this method checks that each
    ''' entry is numeric.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Item_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        ' Passes the type name "Decimal" with an empty value, matching the numeric type used by
        ' the other Item_ID methods.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "V_PromoSalesByItem.Style_TX"

    ''' <summary>
    ''' Style_TX equality follows the shared text pattern. Blank input adds nothing, and other input
    ''' is passed as typed.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Style_TX_Equals only in the trailing True argument given to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Style_TX. Both "" and Nothing for QueryOption take the plain-equality branch.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, or reading Count throws a NullReferenceException.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Style_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "V_PromoSalesByItem.Size_TX"

    ''' <summary>
    ''' Size_TX values are compared as text even when they look numeric, so "10" and "10.0" are
    ''' different values here.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code mapping as SetWhere_Dept. For example, ("L", "C") adds a Contains criterion on
    ''' Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list leaves the query unchanged, because the Count test returns before any
    ''' criterion is created.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Size_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "V_PromoSalesByItem.Vendor_Name_TX"

    ''' <summary>
    ''' Vendor_Name_TX equality passes the text unchanged, with the same blank guard as the other
    ''' text columns.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains is usually the broadest text match here. For example, a short fragment such as "co"
    ''' is passed through as it stands.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Vendor_Name_TX. A code outside the five listed ones adds nothing and raises
    ''' no error, so a mistyped option gives an unfiltered column.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Vendor_Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Vendor name null tests take no input and always add a criterion when called.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "V_PromoSalesByItem.Qty"

    ''' <summary>
    ''' Worked cases: "-3" passes IsNumeric and is non-zero, so Qty = -3 is added as a Decimal. "0"
    ''' is skipped, so this method cannot filter for a zero quantity.
    ''' </summary>
    Public Sub SetWhere_Qty_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If ((IsNumeric(value)) AndAlso (CDbl(value) <> 0)) Then
                m_DataQuery.AddCriteria("Qty", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts "0", so SetWhere_Qty_GreaterThan("0") adds a criterion for Qty above zero, a filter
    ''' that SetWhere_Qty_Equals("0") cannot express the other way round.
    ''' </summary>
    Public Sub SetWhere_Qty_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("Qty", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Quantities are given as strings, for example {"1", "2"}, and attached as the IN values
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Qty_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Qty"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Qty_IsNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Qty_IsNotNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "V_PromoSalesByItem.ExtPrice"

    ''' <summary>
    ''' "19.99" passes the Double zero check and is then converted with CDec to Decimal 19.99, which
    ''' keeps the exact decimal digits when sent to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If ((IsNumeric(value)) AndAlso (CDbl(value) <> 0)) Then
                m_DataQuery.AddCriteria("ExtPrice", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The price text is passed unconverted with the type name "Decimal". Any conversion happens
    ''' inside m_DataQuery, not here.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Price strings are passed as given, so "19.9" and "19.90" are kept as distinct entries in the
    ''' list.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "ExtPrice"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_ExtPrice_IsNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_ExtPrice_IsNotNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "V_PromoSalesByItem.Store_ID"

    ''' <summary>
    ''' A store ID of "0" is skipped by the non-zero rule, so only non-zero IDs can be matched
    ''' through this method.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If ((IsNumeric(value)) AndAlso (CDbl(value) <> 0)) Then
                m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the raw text of the store ID. For example, "5" adds Store_ID greater-than with the
    ''' string "5" and the type name "Decimal".
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Store IDs are given as strings, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Store_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "V_PromoSalesByItem.SKU_TX"

    ''' <summary>
    ''' SKU_TX equality follows the shared text pattern. Leading zeros in a SKU are kept, because
    ''' the value is never converted to a number.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_SKU_TX_Contains(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_SKU_TX_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_SKU_TX_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_SKU_TX_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for SKU_TX. For example, ("123", "EW") adds an EndsWith criterion with the True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_SKU_TX(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing. Entries are attached as strings without any trimming.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "SKU_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_SKU_TX_IsNull()
        m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_SKU_TX_IsNotNull()
        m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

#End Region

#Region "V_PromoSalesByItem.Sale_Dtl_DT"

    ''' <summary>
    ''' Adds a criterion only when IsDate accepts the text. The value is then passed as a DateTime
    ''' produced by CDate, so parsing follows the current culture's date rules. Text that does not
    ''' parse is skipped silently.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (IsDate(value)) Then
                m_DataQuery.AddCriteria("Sale_Dtl_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses TruncDateField = True by default, so callers who do not pass the flag get truncated
    ''' date comparisons.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Sale_Dtl_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for Nothing or blank. A blank start adds nothing, even when
        ' EndValue holds a valid date.
        If ((Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim))) Then
            ' The range branch must come first. If the start-only test ran first, it would also
            ' catch every case where both dates are valid, and no Between criterion would ever be
            ' built. The order of the two dates is not checked here.
            If ((IsDate(StartValue)) AndAlso (IsDate(EndValue))) Then
                Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Sale_Dtl_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Sale_Dtl_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                ' DataType is set to "DateTime" in this branch, while the Between branch above
                ' leaves it unset.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the start-only branch of the range method, but with truncation always on, whatever
    ''' flag a caller might otherwise choose.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_DateTrunc(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (IsDate(value)) Then
                Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Sale_Dtl_DT"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = True
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Takes a DateTime directly, so nothing is parsed or checked. Passing Nothing from VB gives
    ''' DateTime.MinValue, which still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Paired with SetWhere_Sale_Dtl_DT_GreaterThan, this sets a bound on each side of the date,
    ''' without the truncation option that the Range and DateTrunc methods offer.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Sale_Dtl_DT_IsNull()
        ' Passes "DateTime" as the type with an empty value, since a null test needs no operand.
        m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Sale_Dtl_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", DataqueryOps.IsNotNULL)
    End Sub

#End Region

End Class
