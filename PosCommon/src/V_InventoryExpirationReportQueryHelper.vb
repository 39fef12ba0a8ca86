#Region " Imports "

Imports GalriVik

#End Region

''' <summary>
''' Each SetWhere_ method adds at most one criterion for one view column to the inherited query, so
''' calls accumulate. Input that fails a check is dropped silently, and the caller is not told that
''' no filter was added.
''' </summary>
Public Class V_InventoryExpirationReportQueryHelper
    Inherits BaseQueryHelper

#Region " Public Methods "

    ''' <summary>
    ''' The constructor takes no arguments and does no work of its own, so all query state comes
    ''' from BaseQueryHelper. Every SetWhere_ method below adds to that inherited query, and nothing
    ''' in this class removes a criterion once it is added.
    ''' </summary>
    Public Sub New()
        'Use this constructor to add joins to this query.

    End Sub

    ''' <summary>
    ''' For "12.50" the trimmed copy is not empty and IsNumeric passes. The Double 12.5 is not zero,
    ''' so Decimal 12.5 goes to AddCriteria as an _Equals criterion typed "Decimal". A negative
    ''' string such as "-3" also passes the zero test and adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' Nothing, blank or whitespace-only, and non-numeric input add no criterion and raise no
        ' error. Only the trimmed copy is tested.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' A value that parses to zero, such as "0" or "0.00", adds no criterion. This Equals
            ' filter therefore cannot select rows whose Item_ID is zero.
            If CType(value, Double) <> 0.0 Then
                ' The number is converted twice, to Double for the zero test and to Decimal for
                ' the criterion. A string outside the Decimal range, such as "1E30", passes the
                ' Double test and then throws OverflowException here.
                m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called with "1E30", this adds a criterion without throwing, because no conversion happens in
    ''' this method. The Equals method converts to Decimal at once and throws for the same text.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' IsNumeric reads the text by the current culture's number format, so the same string can
        ' pass on one machine and fail on another. Fractional and negative strings such as "-2.5"
        ' are accepted.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Unlike Equals, a zero value is kept here, and the original string is passed on
            ' instead of a converted Decimal. "0" adds a criterion.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The values list must not be Nothing, since Count is read before any other test. An empty
    ''' list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criterion is taken from the base DataQuery property, while the single-value
            ' methods use the m_DataQuery field. No AddCriteria call follows, so every setting
            ' below is made on the object that NewQueryCriteria returned.
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            ' A list such as {"4", "9"} becomes one InQuery criterion on Item_ID, not two separate
            ' Equals criteria.
            critValue.colname = "Item_ID"
            critValue.op = DataqueryOps.InQuery
            ' The entries are not trimmed or checked as numbers, and no DataType is set on this
            ' criterion, although Item_ID is passed as Decimal elsewhere.
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This takes no input and always adds a criterion. Only the column, data type and operator
    ''' vary between the IsNull and IsNotNull methods.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        ' The value argument carries String.Empty because this operator takes no caller input.
        ' "Decimal" is still passed so the data type matches the other Item_ID criteria.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Calling both IsNull and IsNotNull on one helper adds two opposite criteria for Item_ID.
    ''' Nothing here prevents that, so the result depends on how the query combines its criteria.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The value passed on is the untrimmed string, so " abc " is matched with its spaces.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Only Nothing and whitespace-only text are rejected. Digits, punctuation and mixed text
        ' all pass unchanged with data type "String".
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass the trailing True. Plain Equals
    ''' does not, and that argument is the only difference between Equals and EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        ' The text goes to AddCriteria exactly as given. How the Contains match is built from it,
        ' and what the trailing True does, is left to AddCriteria.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' The guard is the same as in Contains, so "   " adds nothing while " ab" adds a StartsWith
    ''' criterion whose text begins with a space.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' No wildcard handling happens here, so any special characters in the value reach AddCriteria
    ''' as typed.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Calling this and SetWhere_Name_TX_Equals with the same text adds two _Equals criteria on
    ''' Name_TX, one with the flag and one without.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' QueryOption codes: "C" Contains, "E" Equals, "SW" StartsWith, "EW" EndsWith, "ENC" Equals
    ''' with the trailing True. Any other code adds no criterion. A QueryOption of Nothing compares
    ''' equal to String.Empty in Visual Basic, so it takes the "E" branch.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value is checked before QueryOption, so a blank value adds nothing even when the
        ' code is valid, such as "SW".
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Codes are compared with the = operator, so a lower-case "c" selects Contains only if
            ' the project's Option Compare setting makes string comparison ignore case.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the single-value Name_TX methods, list entries are not trimmed or tested for blanks,
    ''' so an entry of "" goes into the InQuery set as it is.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Name_TX"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Passing "String" keeps the data type in line with the other Name_TX criteria, even though no
    ''' value is compared.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Each call adds another criterion, so calling this twice adds two IsNotNull criteria on
    ''' Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A zero Dept_ID adds no criterion, and Decimal overflow throws, as for
    ''' SetWhere_Item_ID_Equals.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        ' Tracing "-0": IsNumeric passes, but the Double is zero, so nothing is added. Tracing
        ' "7": Decimal 7 is added as an _Equals criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0.0 Then
                m_DataQuery.AddCriteria("Dept_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A zero value is kept here, and the string is passed unconverted.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        ' Only IsNumeric is checked, not whether the text is a whole number, so "2.5" adds a
        ' GreaterThan criterion on Dept_ID.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The list must not be Nothing, and its entries are not checked.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        ' Each call creates its own InQuery criterion. Two calls with {"1"} and {"2"} stay as two
        ' criteria and are not merged into one list.
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Dept_ID"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No input is taken, so this always adds one criterion on Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Like IsNull, this needs no guard and adds a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The text is not converted, so "Produce" and "produce" reach AddCriteria as different values,
    ''' and this call passes no trailing flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Whitespace inside the value is kept, so "Hard ware" searches for that spacing as typed.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A single non-blank character such as "A" is enough to add a StartsWith criterion.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The guard tests only the trimmed copy, so "ware " passes with its trailing space.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This passes _Equals with True, while SetWhere_Dept_Name_TX_Equals passes _Equals without it.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The QueryOption codes and the handling of Nothing or an empty code match SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' A whitespace-only value adds nothing, whatever code is given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first, so it wins even though later branches also pass the trailing
            ' True.
            If QueryOption = "C" Then
                ' This adds the same criterion as SetWhere_Dept_Name_TX_Contains.
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty QueryOption also lands here, so callers that leave the code blank get
                ' an exact match.
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' This adds the same criterion as SetWhere_Dept_Name_TX_StartsWith.
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' This adds the same criterion as SetWhere_Dept_Name_TX_EndsWith.
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch, because the "E" test above has already taken an
                ' empty code.
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list's entries are not trimmed or checked, unlike the single-value text methods for this
    ''' column, which reject whitespace-only input.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Dept_Name_TX"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A zero Category_ID adds no criterion, as with the other numeric Equals methods.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        ' Any non-zero number is accepted, including a fraction. For "0.5" the Double 0.5 is not
        ' zero, so Decimal 0.5 is added. Only text that parses to exactly zero is dropped.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0.0 Then
                m_DataQuery.AddCriteria("Category_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A zero is kept, so "0" adds a criterion here, unlike the Equals method above.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' As in the other list methods, nothing is added when the list is empty, and the entries go in
    ''' as given.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Category_ID"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' "Decimal" is passed to match the other Category_ID criteria.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Each call adds a new criterion, so repeating the call repeats the criterion.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Only Nothing and whitespace-only text are dropped. All other text is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The value is passed as typed, and matching is left to AddCriteria together with the Contains
    ''' operator and the True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A leading space in the value is kept, so " Bak" and "Bak" add different criteria.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text adds one EndsWith criterion per call.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The same text sent through SetWhere_Category_Name_TX with "ENC" adds this same criterion.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The option codes are the same as in SetWhere_Name_TX; an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs before any code test, so a blank value with "C" adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exactly one branch runs for a valid code, so each call adds at most one criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Reached for "E", an empty code or Nothing.
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each call makes its own InQuery criterion on Category_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Category_Name_TX"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A zero Mfg_ID adds no criterion, as with the other numeric Equals methods.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        ' For "42" the Double 42 is not zero, so Decimal 42 goes to AddCriteria. For "0.000"
        ' nothing is added.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0.0 Then
                m_DataQuery.AddCriteria("Mfg_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The untrimmed string is passed, so the text "  15" reaches AddCriteria with its spaces.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The entries are not checked as numbers, so {"3", "x"} is stored as given, even though Mfg_ID
    ''' is passed as Decimal in the other methods.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Mfg_ID"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact-match text is passed with no trailing flag, and its case and spacing are kept as
    ''' typed.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text adds one Contains criterion.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text adds one StartsWith criterion.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text adds one EndsWith criterion.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The only difference from SetWhere_Mfg_Name_TX_Equals is the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The option codes are the same as in SetWhere_Name_TX; an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' A Nothing value is rejected before Trim is called, so no exception is raised for it.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' An unrecognised code such as "X" passes every test without a match and adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch, because an empty code is taken by "E".
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing is added for an empty list, and the entries go in as given.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Mfg_Name_TX"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Mfg_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A zero Vendor_ID adds no criterion, as with the other numeric Equals methods.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        ' Tracing "1.5": the Double 1.5 is not zero, so Decimal 1.5 is added, even though the
        ' column name suggests whole numbers.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0.0 Then
                m_DataQuery.AddCriteria("Vendor_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' "0" adds a criterion here, while the Equals method drops it.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a separate InQuery criterion on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Vendor_ID"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Whitespace-only text is dropped, and every other value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The text is passed as typed with the Contains operator and the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' The text is passed as typed with the StartsWith operator and the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The text is passed as typed with the EndsWith operator and the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This adds the same criterion that SetWhere_Vendor_Name_TX builds for "ENC".
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The option codes are the same as in SetWhere_Name_TX; an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value ends the method before QueryOption is read.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty code and "E" both give a plain _Equals with no trailing flag.
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch, because an empty code is already taken by "E".
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing is added for an empty list, and its entries are stored unchecked.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Vendor_Name_TX"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Default_Vendor_YN is filtered as a free string, so any non-blank text is accepted and passed
    ''' on as given.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A one-letter value such as "Y" with Contains matches any text holding that letter, not only
    ''' the exact value "Y".
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text adds one StartsWith criterion on Default_Vendor_YN.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text adds one EndsWith criterion on Default_Vendor_YN.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Calling this with "y" adds _Equals with the True flag. The plain Equals method above passes
    ''' no flag.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The option codes are the same as in SetWhere_Name_TX; an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN(ByVal value As String, ByVal QueryOption As String)
        ' The value must be non-blank before any code is examined.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty code or "E" gives the exact match with no flag.
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch, because an empty code is taken by "E".
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The entries are not limited to any set of letters and go in as given.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Default_Vendor_YN"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_IsNull()
        m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_IsNotNull()
        m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Part numbers are matched as text, so "0012" and "12" add different criteria.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text adds one Contains criterion on VendorPartNo.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text adds one StartsWith criterion on VendorPartNo.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text adds one EndsWith criterion on VendorPartNo.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This differs from the plain Equals method only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The option codes are the same as in SetWhere_Name_TX; an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)
        ' Nothing or whitespace-only text adds nothing, whatever the code.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty code or "E" gives a plain _Equals criterion.
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch, because an empty code is taken by "E".
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entries keep leading zeros and spaces exactly as they are in the list.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "VendorPartNo"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IsNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IsNotNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The Date passed on keeps any time part from the string, and TruncDate is not set here. Use
    ''' SetWhere_Product_Exp_DT_DateTrunc to match on the date alone.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Equals(ByVal value As String)
        ' IsDate and the conversion to Date both read the string by the current culture's date
        ' format, so the day and month order in the text depends on the machine's settings.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Product_Exp_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' This overload always sets TruncDate to True. Callers that need the time of day kept must use
    ''' the three-argument form with False.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-string form only forwards to the three-argument overload, so both forms add the
        ' same kinds of criteria. True ends up on the TruncDate flag in whichever branch runs.
        SetWhere_Product_Exp_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' StartValue decides whether anything is added: Nothing, blank or a non-date start adds no
    ''' criterion, whatever EndValue holds. TruncDateField is copied to the criterion unchanged in
    ''' both branches.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' If EndValue is Nothing or not a date, IsDate(EndValue) is False and the second branch
        ' runs. A half-filled range therefore becomes a single-date _Equals criterion built from
        ' StartValue.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both ends must pass IsDate for a Range criterion. The ends are not compared, so an
            ' end earlier than the start is passed on as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The Between criterion gets value and Endvalue but no DataType, while the
                ' single-date branch below sets "DateTime".
                With m_DataQuery.NewQueryCriteria
                    .colname = "Product_Exp_DT"
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' This runs only when StartValue is a date and EndValue is not. EndValue is then
                ' ignored entirely.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Product_Exp_DT"
                    .value = CType(StartValue, Date)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' This adds the same criterion as the single-date fallback in SetWhere_Product_Exp_DT_Range,
    ''' except TruncDate is always True.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_DateTrunc(ByVal value As String)
        ' Equals and DateTrunc with the same string both add _Equals criteria typed "DateTime".
        ' DateTrunc builds its criterion through NewQueryCriteria with TruncDate set, and Equals
        ' goes through AddCriteria without it.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Product_Exp_DT"
                .value = CType(value, Date)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' There is no input check because the parameter is a Date. Passing Nothing gives
    ''' Date.MinValue, which still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_GreaterThan(ByVal value As Date)
        ' The Date is passed as it is, with no string parsing, so culture settings do not affect
        ' this call, unlike the string-based date methods above.
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Like the GreaterThan overload, this always adds a criterion; Nothing arrives as
    ''' Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_LessThan(ByVal value As Date)
        ' Calling both GreaterThan and LessThan adds two separate criteria that bound
        ' Product_Exp_DT. Neither sets TruncDate, unlike the Range overloads.
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Product_Exp_DT_IsNull()
        ' "DateTime" is passed to match the type used by the other Product_Exp_DT criteria.
        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Product_Exp_DT_IsNotNull()
        ' This always adds a criterion and takes no input.
        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Only Nothing and whitespace-only text are dropped, and the rest passes untrimmed with no
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text adds one Contains criterion on Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text adds one StartsWith criterion on Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text adds one EndsWith criterion on Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This adds _Equals with the True flag, the same criterion as the "ENC" code below.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The option codes are the same as in SetWhere_Name_TX; an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs first, so a blank value adds nothing for any code.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty code or "E" gives a plain _Equals criterion.
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch, because an empty code is taken by "E".
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing is added for an empty list, and the entries are used as given.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Warehouse_Name_TX"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A zero Warehouse_ID adds no criterion, as with the other numeric Equals methods.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        ' Tracing "3": the Double 3 is not zero, so Decimal 3 is added. "-0.0" parses to zero and
        ' adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0.0 Then
                m_DataQuery.AddCriteria("Warehouse_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A zero is kept and the text goes through unconverted, so no OverflowException can come from
    ''' this method.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Each call makes its own InQuery criterion on Warehouse_ID.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Warehouse_ID"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A zero Warehouse_Location_ID adds no criterion, as with the other numeric Equals methods.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_Equals(ByVal value As String)
        ' Any non-zero number is added as Decimal. For "8" the criterion value is Decimal 8.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0.0 Then
                m_DataQuery.AddCriteria("Warehouse_Location_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' "0" adds a GreaterThan criterion here, because this method has no zero test.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The entries are stored without a numeric check, although this column is passed as Decimal in
    ''' the other methods.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Warehouse_Location_ID"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Only Nothing and whitespace-only text are dropped, and the rest passes untrimmed with no
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text adds one Contains criterion on Location_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text adds one StartsWith criterion on Location_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text adds one EndsWith criterion on Location_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This adds _Equals with the True flag, the same criterion that the "ENC" code builds.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The option codes are the same as in SetWhere_Name_TX; an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs first, so a blank value adds nothing for any code.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty code or "E" gives a plain _Equals criterion.
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch, because an empty code is taken by "E".
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing is added for an empty list, and the entries are used as given.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Location_Name_TX"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A quantity of zero adds no criterion, so this method cannot filter for empty stock. Combine
    ''' IsNull or GreaterThan instead, and note that GreaterThan with "0" does add a criterion.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        ' For "2.5" the Double is not zero, so Decimal 2.5 is added. The Decimal is parsed from
        ' the text itself, not from the Double, so it keeps the exact digits.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0.0 Then
                m_DataQuery.AddCriteria("Qty_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passing "0" adds Qty_NR greater than zero, which is the way to select stock on hand with
    ''' these methods.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Entries such as "1.0" and "1" are both kept as separate strings in the set.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Qty_NR"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' An Inventory of zero adds no criterion, as with Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Inventory_Equals(ByVal value As String)
        ' Tracing "10": the Double 10 is not zero, so Decimal 10 is added. "0.00" is dropped by
        ' the zero test.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0.0 Then
                m_DataQuery.AddCriteria("Inventory", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The untrimmed text goes to AddCriteria with data type "Decimal", and no conversion happens
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Inventory_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Inventory", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Nothing is added for an empty list, and the entries are not checked as numbers.
    ''' </summary>
    Public Sub SetWhere_Inventory_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Inventory"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Inventory_IsNull()
        m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Inventory_IsNotNull()
        m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A Value_NR of zero adds no criterion, as with the other numeric Equals methods.
    ''' </summary>
    Public Sub SetWhere_Value_NR_Equals(ByVal value As String)
        ' For "99.95" the Double 99.95 is not zero, so the Decimal 99.95 parsed from the text is
        ' added.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0.0 Then
                m_DataQuery.AddCriteria("Value_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This has no zero test and no conversion, so "0" and "1E30" both add a criterion without
    ''' error.
    ''' </summary>
    Public Sub SetWhere_Value_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Value_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Each call makes its own InQuery criterion on Value_NR.
    ''' </summary>
    Public Sub SetWhere_Value_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Value_NR"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Value_NR_IsNull()
        m_DataQuery.AddCriteria("Value_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Value_NR_IsNotNull()
        m_DataQuery.AddCriteria("Value_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' UPC_TX is matched as text, so leading zeros in the value are kept as typed.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A partial code such as "0123" adds a Contains criterion with the text unchanged.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Leading zeros are kept, which matters for a StartsWith match on code text.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text adds one EndsWith criterion on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This differs from the plain Equals method only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The option codes are the same as in SetWhere_Name_TX; an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs first, so a blank value adds nothing for any code.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty code or "E" gives a plain _Equals criterion.
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch, because an empty code is taken by "E".
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entries keep any leading zeros because the list holds strings.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "UPC_TX"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A price of zero adds no criterion, so zero-priced items cannot be selected through this
    ''' method.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_Equals(ByVal value As String)
        ' For "12.99" the Double 12.99 is not zero, and the Decimal parsed from the text is
        ' exactly 12.99, so the Double's rounding does not reach the criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0.0 Then
                m_DataQuery.AddCriteria("Reg_Price_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' "0" adds a criterion here and selects prices above zero, which the Equals method cannot
    ''' express for zero.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Nothing is added for an empty list, and the entries are not checked as numbers.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Reg_Price_NR"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A price of zero adds no criterion, as with Reg_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Current_Price_NR_Equals(ByVal value As String)
        ' A negative price such as "-1" passes the zero test and is added as Decimal -1.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0.0 Then
                m_DataQuery.AddCriteria("Current_Price_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The text goes through unconverted, with data type "Decimal".
    ''' </summary>
    Public Sub SetWhere_Current_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Current_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Each call makes its own InQuery criterion on Current_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Current_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Current_Price_NR"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Current_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Current_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Current_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Current_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A location quantity of zero adds no criterion, as with Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Location_Qty_NR_Equals(ByVal value As String)
        ' For "4" the Double is not zero, so Decimal 4 is added. "0" is dropped.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0.0 Then
                m_DataQuery.AddCriteria("Location_Qty_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A zero is kept here, so "0" adds Location_Qty_NR greater than zero.
    ''' </summary>
    Public Sub SetWhere_Location_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Location_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Nothing is added for an empty list, and its entries are stored without any check.
    ''' </summary>
    Public Sub SetWhere_Location_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim critValue As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            critValue.colname = "Location_Qty_NR"
            critValue.op = DataqueryOps.InQuery
            critValue.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Location_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Location_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This always adds a criterion and takes no input.
    ''' </summary>
    Public Sub SetWhere_Location_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Location_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
