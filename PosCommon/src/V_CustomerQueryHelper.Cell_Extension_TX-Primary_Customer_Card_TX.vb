' Adds WHERE criteria to the customer query held in m_DataQuery, with one group of public methods
' for each string column, from Cell_Extension_TX through Primary_Customer_Card_TX. The
' single-value methods drop a null or whitespace-only input, then pass AddCriteria the column
' name, the value as given, the type tag "String" and a DataqueryOps operator. The QueryOption
' methods pick that operator from a short code, and the _IN_List methods build an InQuery
' criterion through DataQuery.NewQueryCriteria. The IsNull and IsNotNull methods take no input.
' The methods keep no state of their own, so every effect goes through the query object.
Imports GalriVik
Partial Public Class V_CustomerQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Turns a short option code into an operator for Cell_Extension_TX: "C" gives CONTAINS, "E" or
    ''' an empty code gives _Equals without the extra True argument, "SW" gives STARTSWITH, "EW"
    ''' gives ENDSWITH, and "ENC" gives _Equals with True. Any other code, such as "X" or a
    ''' lower-case "c", adds no criterion and raises no error, so a mistyped code silently leaves
    ''' the column unfiltered.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX(ByVal value As String, ByVal QueryOption As String)


        ' The blank check trims only for the test and passes the value on as given. "   " trims to
        ' "" and exits with nothing added, while " 12 " passes the check and is sent with its
        ' spaces.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' The branches are tested in order and only the first match runs, so each call adds at
        ' most one criterion.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Filters Cell_Extension_TX to any of the listed values by filling in a criterion object
    ''' rather than calling AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' An empty list adds nothing. A null list throws NullReferenceException on Count, because
        ' there is no Nothing check here.
        If values.Count > 0 Then
            ' The criterion comes from the DataQuery property rather than the m_DataQuery field
            ' used by the other methods.
            Dim oDefaultCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            oDefaultCriteria.colname = "Cell_Extension_TX"
            oDefaultCriteria.op = DataqueryOps.InQuery
            ' The list goes on to the criterion as given: entries are not trimmed, blank entries
            ' are not dropped, and duplicates are not removed.
            oDefaultCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Has no guard, so each call makes its own AddCriteria call. String.Empty goes in the value
    ''' slot because the IsNull operator carries the whole test.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_IsNull()

        m_DataQuery.AddCriteria("Cell_Extension_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' The counterpart of the IsNull method above, with the same empty value and no guard.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_IsNotNull()

        m_DataQuery.AddCriteria("Cell_Extension_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Fax_Phone starts the fixed-operator methods. Each one runs the same blank check and then
    ''' always uses a single operator, so the caller chooses the match by method name instead of by
    ''' code.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Equals passes no fifth argument, unlike every other Fax_Phone single-value method. This
        ' is the same call the "E" code makes in SetWhere_Fax_Phone.
        m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps._Equals)


    End Sub

    ''' <summary>
    ''' Produces the same criterion as SetWhere_Fax_Phone with code "C".
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' For example, "555" becomes a CONTAINS criterion on Fax_Phone with True as the last
        ' argument. " 555" keeps its leading space.
        m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps.CONTAINS, True)


    End Sub

    Public Sub SetWhere_Fax_Phone_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Matches the "SW" code of SetWhere_Fax_Phone: STARTSWITH with True.
        m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)


    End Sub

    Public Sub SetWhere_Fax_Phone_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Matches the "EW" code of SetWhere_Fax_Phone: ENDSWITH with True.
        m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)


    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Fax_Phone_Equals and differs only by adding True.
    ''' It is the fixed-method form of code "ENC".
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps._Equals, True)


    End Sub

    ''' <summary>
    ''' Code-driven form of the Fax_Phone methods above, with the same code table as
    ''' SetWhere_Cell_Extension_TX. The blank check runs before the code is looked at, so a blank
    ''' value with a valid code still adds nothing.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone(ByVal value As String, ByVal QueryOption As String)


        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' "C" with "555" gives the same criterion as SetWhere_Fax_Phone_Contains("555").
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' An empty list is ignored and a null list throws on Count. The list is used as given, with no
    ''' trimming or blank check on its entries.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            ' Built through the DataQuery property, with the column and InQuery operator set by
            ' hand.
            Dim oDefaultCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            oDefaultCriteria.colname = "Fax_Phone"
            oDefaultCriteria.op = DataqueryOps.InQuery
            oDefaultCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' The value argument is unused by the test, and each call adds its own criterion with no input
    ''' check.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_IsNull()

        m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Same shape as the IsNull method above, with the IsNotNull operator.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_IsNotNull()

        m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Fax_Extension_TX repeats the Fax_Phone set with the same guards, operators and True
    ''' arguments. Only the column name changes.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Plain equality with no fifth argument. "E" and an empty code in
        ' SetWhere_Fax_Extension_TX produce this same call.
        m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", GalriVik.DataqueryOps._Equals)


    End Sub

    Public Sub SetWhere_Fax_Extension_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Substring match with True. "3" matches any extension holding that digit.
        m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)


    End Sub

    Public Sub SetWhere_Fax_Extension_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Prefix match: "12" matches "123" but not "312".
        m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)


    End Sub

    Public Sub SetWhere_Fax_Extension_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Suffix match: "12" matches "312" but not "123".
        m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)


    End Sub

    Public Sub SetWhere_Fax_Extension_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' _Equals plus True, the same call as code "ENC".
        m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", GalriVik.DataqueryOps._Equals, True)


    End Sub

    ''' <summary>
    ''' Code-driven selector for Fax_Extension_TX. An unknown code adds nothing, and Nothing counts
    ''' as an empty code and falls into "E".
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX(ByVal value As String, ByVal QueryOption As String)


        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' The order matters: "E" is tested before "ENC", and an empty code stops at "E".
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' InQuery criterion for Fax_Extension_TX. It does nothing for an empty list and throws
    ''' NullReferenceException for Nothing.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            Dim oDefaultCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            oDefaultCriteria.colname = "Fax_Extension_TX"
            oDefaultCriteria.op = DataqueryOps.InQuery
            oDefaultCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' No guard, so each call makes its own AddCriteria call.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_IsNull()

        m_DataQuery.AddCriteria("Fax_Extension_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Fax_Extension_TX_IsNotNull()

        m_DataQuery.AddCriteria("Fax_Extension_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Default_Phone group, with the same seven-operator pattern as the columns above.
    ''' </summary>
    Public Sub SetWhere_Default_Phone_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' The only Default_Phone value method that leaves out the True argument.
        m_DataQuery.AddCriteria("Default_Phone", value, "String", GalriVik.DataqueryOps._Equals)


    End Sub

    Public Sub SetWhere_Default_Phone_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' " 555" passes the blank check and is sent with its leading space, so the space is part
        ' of the substring searched for.
        m_DataQuery.AddCriteria("Default_Phone", value, "String", GalriVik.DataqueryOps.CONTAINS, True)


    End Sub

    Public Sub SetWhere_Default_Phone_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' STARTSWITH with True, the same as code "SW".
        m_DataQuery.AddCriteria("Default_Phone", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)


    End Sub

    Public Sub SetWhere_Default_Phone_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' ENDSWITH with True, the same as code "EW".
        m_DataQuery.AddCriteria("Default_Phone", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)


    End Sub

    Public Sub SetWhere_Default_Phone_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Same operator as SetWhere_Default_Phone_Equals, plus True.
        m_DataQuery.AddCriteria("Default_Phone", value, "String", GalriVik.DataqueryOps._Equals, True)


    End Sub

    ''' <summary>
    ''' Selector for Default_Phone. For example, ("555", "EW") adds ENDSWITH with True, and ("555",
    ''' "Z") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Default_Phone(ByVal value As String, ByVal QueryOption As String)


        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Default_Phone", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Default_Phone", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Default_Phone", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Default_Phone", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Default_Phone", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The list goes on to the criterion as given, so blank or repeated phone strings stay in it.
    ''' </summary>
    Public Sub SetWhere_Default_Phone_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            Dim oDefaultCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            oDefaultCriteria.colname = "Default_Phone"
            oDefaultCriteria.op = DataqueryOps.InQuery
            oDefaultCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Takes no input, so there is no blank check to skip the call.
    ''' </summary>
    Public Sub SetWhere_Default_Phone_IsNull()

        m_DataQuery.AddCriteria("Default_Phone", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Default_Phone_IsNotNull()

        m_DataQuery.AddCriteria("Default_Phone", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Default_Terms_Name_TX group, with the same pattern. A whitespace-only term name is ignored
    ''' rather than searched for.
    ''' </summary>
    Public Sub SetWhere_Default_Terms_Name_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Exact match with no fifth argument.
        m_DataQuery.AddCriteria("Default_Terms_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)


    End Sub

    Public Sub SetWhere_Default_Terms_Name_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Substring match with True, the same as code "C".
        m_DataQuery.AddCriteria("Default_Terms_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)


    End Sub

    Public Sub SetWhere_Default_Terms_Name_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Default_Terms_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)


    End Sub

    Public Sub SetWhere_Default_Terms_Name_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Default_Terms_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)


    End Sub

    Public Sub SetWhere_Default_Terms_Name_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Equality with True, the same as code "ENC".
        m_DataQuery.AddCriteria("Default_Terms_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)


    End Sub

    ''' <summary>
    ''' Selector for Default_Terms_Name_TX. The blank check runs before the code is looked at, so
    ''' ("", "IsNull") does not reach any branch.
    ''' </summary>
    Public Sub SetWhere_Default_Terms_Name_TX(ByVal value As String, ByVal QueryOption As String)


        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' "C", "E", "SW", "EW" and "ENC" are the only codes that add a criterion. Any other
        ' string, including a lower-case one, adds nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Default_Terms_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Default_Terms_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Default_Terms_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Default_Terms_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Default_Terms_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' InQuery on Default_Terms_Name_TX. An empty list is skipped and a null list throws.
    ''' </summary>
    Public Sub SetWhere_Default_Terms_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            Dim oDefaultCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            oDefaultCriteria.colname = "Default_Terms_Name_TX"
            oDefaultCriteria.op = DataqueryOps.InQuery
            oDefaultCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' An IsNull test on the column, added on every call.
    ''' </summary>
    Public Sub SetWhere_Default_Terms_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Default_Terms_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Default_Terms_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Default_Terms_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Ref_Ship_Name_TX group, with the same guards and operators as the columns above.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_Name_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Plain equality with no fifth argument, the same as code "E".
        m_DataQuery.AddCriteria("Ref_Ship_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)


    End Sub

    Public Sub SetWhere_Ref_Ship_Name_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Substring search with True.
        m_DataQuery.AddCriteria("Ref_Ship_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)


    End Sub

    Public Sub SetWhere_Ref_Ship_Name_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ref_Ship_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)


    End Sub

    Public Sub SetWhere_Ref_Ship_Name_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ref_Ship_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)


    End Sub

    Public Sub SetWhere_Ref_Ship_Name_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' _Equals plus True, the fixed form of code "ENC".
        m_DataQuery.AddCriteria("Ref_Ship_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)


    End Sub

    ''' <summary>
    ''' Selector for Ref_Ship_Name_TX, with the same code table and the same Nothing-as-empty rule
    ''' as the other selectors.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_Name_TX(ByVal value As String, ByVal QueryOption As String)


        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Ship_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Ship_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Ship_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Ship_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Ship_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery criterion from the list through the DataQuery property. The list is passed
    ''' on unfiltered.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            Dim oDefaultCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            oDefaultCriteria.colname = "Ref_Ship_Name_TX"
            oDefaultCriteria.op = DataqueryOps.InQuery
            oDefaultCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' No input check, so every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Ref_Ship_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Ref_Ship_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Ref_Ship_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' SalesPerson_User_Name_TX group. Its methods differ from the Ref_Ship_Name_TX ones only in
    ''' the column string.
    ''' </summary>
    Public Sub SetWhere_SalesPerson_User_Name_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Plain _Equals with no fifth argument.
        m_DataQuery.AddCriteria("SalesPerson_User_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)


    End Sub

    Public Sub SetWhere_SalesPerson_User_Name_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' "ann" becomes CONTAINS with True on SalesPerson_User_Name_TX.
        m_DataQuery.AddCriteria("SalesPerson_User_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)


    End Sub

    Public Sub SetWhere_SalesPerson_User_Name_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' STARTSWITH with True, the same as code "SW".
        m_DataQuery.AddCriteria("SalesPerson_User_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)


    End Sub

    Public Sub SetWhere_SalesPerson_User_Name_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' ENDSWITH with True, the same as code "EW".
        m_DataQuery.AddCriteria("SalesPerson_User_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)


    End Sub

    Public Sub SetWhere_SalesPerson_User_Name_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' The same operator as Equals, with True appended.
        m_DataQuery.AddCriteria("SalesPerson_User_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)


    End Sub

    ''' <summary>
    ''' Selector for SalesPerson_User_Name_TX. A blank value exits before the code is read.
    ''' </summary>
    Public Sub SetWhere_SalesPerson_User_Name_TX(ByVal value As String, ByVal QueryOption As String)


        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("SalesPerson_User_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("SalesPerson_User_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("SalesPerson_User_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("SalesPerson_User_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Only "ENC" gets here, because an empty code stopped at "E".
            m_DataQuery.AddCriteria("SalesPerson_User_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' An empty list is skipped and a null list throws. There is no blank check on the individual
    ''' entries.
    ''' </summary>
    Public Sub SetWhere_SalesPerson_User_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            Dim oDefaultCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            oDefaultCriteria.colname = "SalesPerson_User_Name_TX"
            oDefaultCriteria.op = DataqueryOps.InQuery
            oDefaultCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Each call adds an IsNull criterion on the column.
    ''' </summary>
    Public Sub SetWhere_SalesPerson_User_Name_TX_IsNull()

        m_DataQuery.AddCriteria("SalesPerson_User_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_SalesPerson_User_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("SalesPerson_User_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Primary_Customer_Card_TX group, the last column in the class, with the same seven-method
    ''' pattern.
    ''' </summary>
    Public Sub SetWhere_Primary_Customer_Card_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Plain equality with no fifth argument. The value is sent as given, so " 4000" keeps its
        ' leading space.
        m_DataQuery.AddCriteria("Primary_Customer_Card_TX", value, "String", GalriVik.DataqueryOps._Equals)


    End Sub

    Public Sub SetWhere_Primary_Customer_Card_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Substring match with True, the same as code "C".
        m_DataQuery.AddCriteria("Primary_Customer_Card_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)


    End Sub

    Public Sub SetWhere_Primary_Customer_Card_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' STARTSWITH with True. "40" matches "4000" but not "1400".
        m_DataQuery.AddCriteria("Primary_Customer_Card_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)


    End Sub

    Public Sub SetWhere_Primary_Customer_Card_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' ENDSWITH with True. "00" matches "4000".
        m_DataQuery.AddCriteria("Primary_Customer_Card_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)


    End Sub

    Public Sub SetWhere_Primary_Customer_Card_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' _Equals plus True, the same call as code "ENC".
        m_DataQuery.AddCriteria("Primary_Customer_Card_TX", value, "String", GalriVik.DataqueryOps._Equals, True)


    End Sub

    ''' <summary>
    ''' Selector for Primary_Customer_Card_TX. ("4000", "") gives plain _Equals, ("4000", "ENC")
    ''' gives _Equals with True, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Primary_Customer_Card_TX(ByVal value As String, ByVal QueryOption As String)


        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Primary_Customer_Card_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Primary_Customer_Card_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Primary_Customer_Card_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Primary_Customer_Card_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Primary_Customer_Card_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' An InQuery criterion for Primary_Customer_Card_TX. An empty list adds nothing and a null
    ''' list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Primary_Customer_Card_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            Dim oDefaultCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            oDefaultCriteria.colname = "Primary_Customer_Card_TX"
            oDefaultCriteria.op = DataqueryOps.InQuery
            oDefaultCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' No guard, so each call adds an IsNull test on the card column.
    ''' </summary>
    Public Sub SetWhere_Primary_Customer_Card_TX_IsNull()

        m_DataQuery.AddCriteria("Primary_Customer_Card_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Same as IsNull above with the IsNotNull operator. It also has no input and no guard.
    ''' </summary>
    Public Sub SetWhere_Primary_Customer_Card_TX_IsNotNull()

        m_DataQuery.AddCriteria("Primary_Customer_Card_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub
End Class
