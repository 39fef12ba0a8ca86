' Builds filter criteria for queries over the V_SubMenu view, one public setter per column and
' comparison. Each setter checks its input and, if the input passes, adds a criterion for a named
' column to m_DataQuery, the query object that every method writes to. Numeric ID columns are
' typed "Decimal", text columns "String", and the two date columns "DateTime". Input that fails a
' check is dropped silently, so callers can pass raw form values without testing them first.
' Setters return nothing and can be called in any order.
Imports System.ServiceModel
Imports GalriVik
Imports Newtonsoft.Json

''' <summary>
''' m_DataQuery is not declared in this class; every setter reads it from outside, so it must
''' already exist before any SetWhere call.
''' </summary>
Public Class V_SubMenuQueryHelper
    Inherits BaseQueryHelper

#Region " Data Dictionary of the fields in V_SubMenu "

    ''' <summary>
    ''' Null, empty, whitespace-only or non-numeric input adds no criterion and raises no error.
    ''' </summary>
    Public Sub SetWhere_SubMenu_ID_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            ' The String is compared with the Integer 0 by numeric conversion, so "0", "00" and
            ' "0.0" all skip the filter; a zero ID works as "no filter" rather than as a search
            ' for ID 0.
            If value <> 0 Then
                ' CDec turns the checked text into a Decimal before it is stored, so "42" is
                ' stored as 42D, which suits the "Decimal" type tag.
                m_DataQuery.AddCriteria("SubMenu_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter this one has no zero test: "0" adds a "SubMenu_ID &gt; 0"
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_SubMenu_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            ' The string is passed through unconverted, with its original spacing, tagged
            ' "Decimal".
            m_DataQuery.AddCriteria("SubMenu_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read before anything else; an empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_SubMenu_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criterion is built field by field (column, InQuery operator, the caller's list)
            ' instead of through AddCriteria, because a list does not fit AddCriteria's single
            ' value argument.
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "SubMenu_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Needs no argument; the criterion tests only whether the column is null.
    ''' </summary>
    Public Sub SetWhere_SubMenu_ID_IsNull()
        Dim value As String = String.Empty
        ' The null test uses no operand, but AddCriteria still takes a value argument, so an empty
        ' string fills that slot.
        m_DataQuery.AddCriteria("SubMenu_ID", value, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The same as IsNull with the IsNotNull operator, using an empty string for the unused value.
    ''' </summary>
    Public Sub SetWhere_SubMenu_ID_IsNotNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("SubMenu_ID", value, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Store_ID uses the same rules as SubMenu_ID: checked numeric text, and a zero value is
    ''' dropped.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            ' A zero store value such as "0" or "0.00" adds no criterion.
            If value <> 0 Then
                m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' No zero test; the raw string goes to AddCriteria with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list fails on Count; an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Store_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' An empty string fills the value argument because a null test compares against nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Menu_ID follows the numeric Equals pattern: null, blank or non-numeric input is ignored, and
    ''' zero is treated as no filter.
    ''' </summary>
    Public Sub SetWhere_Menu_ID_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            If value <> 0 Then
                m_DataQuery.AddCriteria("Menu_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any numeric text, including zero or a negative value, adds a greater-than criterion; the
    ''' text is not converted first.
    ''' </summary>
    Public Sub SetWhere_Menu_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Menu_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The InQuery criterion gets the caller's list unchanged; the strings are not checked here as
    ''' numbers.
    ''' </summary>
    Public Sub SetWhere_Menu_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Menu_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds a criterion that matches rows where Menu_ID is null.
    ''' </summary>
    Public Sub SetWhere_Menu_ID_IsNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Menu_ID", value, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Menu_ID_IsNotNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Menu_ID", value, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' MenuItem_ID equality: "7" adds MenuItem_ID = 7D, while "0", "" or "x" add nothing.
    ''' </summary>
    Public Sub SetWhere_MenuItem_ID_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            If value <> 0 Then
                m_DataQuery.AddCriteria("MenuItem_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The raw string is kept, so " 5" goes to AddCriteria with its leading space.
    ''' </summary>
    Public Sub SetWhere_MenuItem_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("MenuItem_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Only a list with at least one entry builds a criterion.
    ''' </summary>
    Public Sub SetWhere_MenuItem_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "MenuItem_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' An empty string fills the value slot because the null test has no operand.
    ''' </summary>
    Public Sub SetWhere_MenuItem_ID_IsNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("MenuItem_ID", value, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_MenuItem_ID_IsNotNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("MenuItem_ID", value, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Item_ID equality, with the same zero skip as the other ID columns.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            If value <> 0 Then
                m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, so "0" filters to Item_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list; entries are passed as strings.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Item_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null and not-null tests take no input and always add their criterion.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The blank test runs on the trimmed text, but the untrimmed value is stored, so " Soup " is
    ''' matched with its spaces.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' No trailing flag is passed, which is what separates this call from the EqualsNoCase
            ' form below.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Blank input is ignored; otherwise a Contains criterion is added with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as AddCriteria's fifth
            ' argument, and plain Equals omits it.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the _Equals operator like SetWhere_Name_TX_Equals, but adds the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a short code: "C" contains, "E" or empty equals, "SW" starts with,
    ''' "EW" ends with, "ENC" equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The codes are compared exactly, so "c" or "sw" match no branch and add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list is ignored and a Nothing list fails on Count.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' An empty string fills the unused value argument of the null test.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' ImageUrl_TX has the same string setters as Name_TX; whitespace-only input is ignored, and
    ''' other input is stored untrimmed.
    ''' </summary>
    Public Sub SetWhere_ImageUrl_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The Contains form passes the True flag, like the other pattern setters.
    ''' </summary>
    Public Sub SetWhere_ImageUrl_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_ImageUrl_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_ImageUrl_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True flag, the same call the "ENC" option makes below.
    ''' </summary>
    Public Sub SetWhere_ImageUrl_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the same codes as SetWhere_Name_TX; a Nothing or empty code gives plain
    ''' equality and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_ImageUrl_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The caller's list becomes the InQuery values; a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_ImageUrl_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "ImageUrl_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' ImageUrl_TX null test; the empty string only fills the value argument.
    ''' </summary>
    Public Sub SetWhere_ImageUrl_TX_IsNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ImageUrl_TX_IsNotNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Color_TX text setters follow the Name_TX rules: the trimmed text is checked, and the
    ''' original text is stored.
    ''' </summary>
    Public Sub SetWhere_Color_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match with the True flag.
    ''' </summary>
    Public Sub SetWhere_Color_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Color_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Color_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds the True flag to an _Equals criterion.
    ''' </summary>
    Public Sub SetWhere_Color_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Codes "C", "E"/empty, "SW", "EW" and "ENC" are checked in that order; anything else adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Color_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only a non-empty list builds an InQuery criterion.
    ''' </summary>
    Public Sub SetWhere_Color_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Color_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Color_TX null and not-null tests always add their criterion.
    ''' </summary>
    Public Sub SetWhere_Color_TX_IsNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Color_TX_IsNotNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate and CDate use the current culture, so the same text can be a valid date on one
    ''' machine and rejected on another.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            ' The stored DateTime keeps its time part, and no TruncDate is set, so a value with no
            ' time is stored as midnight of that day.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument form always truncates, passing True as TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' With a blank or null start nothing is added, whatever the end value. Valid start and end
    ''' give a Between criterion; a valid start with a missing or invalid end falls back to equality
    ''' on the start alone.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' IsDate(Nothing) is False, so a null EndValue goes to the start-only branch rather
            ' than throwing.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                ' The criterion is built field by field because Between needs both value and
                ' Endvalue, which AddCriteria's single value argument cannot carry.
                Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                crit.colname = "Creat_DT"
                crit.value = CDate(StartValue)
                crit.Endvalue = CDate(EndValue)
                ' The Between branch sets no DataType, while the single-date branch below sets
                ' "DateTime".
                crit.op = DataqueryOps.Between
                crit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                crit.colname = "Creat_DT"
                crit.value = CDate(StartValue)
                crit.op = DataqueryOps._Equals
                crit.TruncDate = TruncDateField
                crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same as the Range overload with only a valid start and truncation on: equality on
    ''' Creat_DT with TruncDate always True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            ' Invalid or blank text never reaches here, so CDate below cannot fail on it.
            Dim d As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            d.colname = "Creat_DT"
            d.value = CDate(value)
            d.op = DataqueryOps._Equals
            d.TruncDate = True
            d.DataType = "DateTime"
        End If
    End Sub


    ''' <summary>
    ''' A Date argument cannot be Nothing, so every call adds a criterion, including a call with the
    ''' default Date value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' No validation; the Date value goes straight to a LessThan criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' An empty string fills the value argument of the Creat_DT null test.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Creat_BY string setters use the same whitespace check and untrimmed storage as Name_TX.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Creat_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Creat_BY equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as the other text columns; "E" and an empty or Nothing code give equality
    ''' without the flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A non-empty list of Creat_BY values becomes an InQuery criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Creat_BY"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Creat_BY null test; no input needed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mod_DT equality keeps the time part of the parsed date; for whole-day matching use
    ''' SetWhere_Mod_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument form; turns on date truncation by passing True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The same logic as SetWhere_Creat_DT_Range: blank start adds nothing, start and end give
    ''' Between, and a start alone gives equality.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' Both strings must parse as dates in the current culture for the Between branch to
            ' run.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                crit.colname = "Mod_DT"
                crit.value = CDate(StartValue)
                crit.Endvalue = CDate(EndValue)
                crit.op = DataqueryOps.Between
                crit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                crit.colname = "Mod_DT"
                crit.value = CDate(StartValue)
                crit.op = DataqueryOps._Equals
                crit.TruncDate = TruncDateField
                crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always truncates, so the whole day of the given date matches under the criterion's TruncDate
    ''' handling.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            Dim d As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            d.colname = "Mod_DT"
            d.value = CDate(value)
            d.op = DataqueryOps._Equals
            d.TruncDate = True
            d.DataType = "DateTime"
        End If
    End Sub


    ''' <summary>
    ''' The Date parameter is never null, so this always adds a Mod_DT &gt; value criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds Mod_DT &lt; value without checking the input.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Mod_DT null test with an empty string in the unused value slot.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mod_BY setters copy the Creat_BY rules onto the Mod_BY column.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' "C", "E", "SW", "EW" and "ENC" select the operator; a Nothing or empty option gives plain
    ''' equality.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the InQuery criterion only when the list has entries.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Mod_BY"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Mod_BY null test; takes no input.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is handled as an ordinary string column with the full set of text setters; no
    ''' allowed values are enforced here.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Activ_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the True flag on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code dispatch as the other text columns; an unknown code leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A non-empty list of Activ_YN values becomes an InQuery criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Activ_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Activ_YN null test.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' SKU_TX exact match; the blank test uses the trimmed text, but the value is passed as given.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on SKU_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on SKU_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_SKU_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_SKU_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' SKU_TX option dispatch; codes are matched exactly as written, so lowercase codes add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_SKU_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A non-empty SKU list becomes an InQuery criterion; a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "SKU_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' SKU_TX null test; the empty string only fills the value argument.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_IsNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_SKU_TX_IsNotNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Control_Name_TX exact match; null, empty or whitespace input is ignored.
    ''' </summary>
    Public Sub SetWhere_Control_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Control_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Control_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Control_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Control_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Control_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Control_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Control_Name_TX option dispatch with the same codes; an empty code means plain equality.
    ''' </summary>
    Public Sub SetWhere_Control_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only a non-empty list of control names builds a criterion.
    ''' </summary>
    Public Sub SetWhere_Control_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Control_Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Control_Name_TX null test.
    ''' </summary>
    Public Sub SetWhere_Control_Name_TX_IsNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Control_Name_TX_IsNotNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sub_Menu_Header_ID equality, with the same checked-numeric input and zero skip as the other
    ''' ID columns.
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_Header_ID_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            ' A zero header ID such as "0" or "0.0" adds no criterion.
            If value <> 0 Then
                m_DataQuery.AddCriteria("Sub_Menu_Header_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero and negative values are accepted, and the raw text is passed tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_Header_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Sub_Menu_Header_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The list is passed as strings with no numeric check; an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_Header_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Sub_Menu_Header_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sub_Menu_Header_ID null test; takes no input.
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_Header_ID_IsNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Sub_Menu_Header_ID", value, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sub_Menu_Header_ID not-null test, with an empty string filling the value argument.
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_Header_ID_IsNotNull()
        Dim value As String = String.Empty
        m_DataQuery.AddCriteria("Sub_Menu_Header_ID", value, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
