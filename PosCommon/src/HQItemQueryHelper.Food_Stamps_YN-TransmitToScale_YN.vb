' Builds filter criteria for an item query, with one group of methods per column, and each call
' hands its filter to the inherited m_DataQuery object. The string methods first drop input that
' is Nothing, empty or only whitespace. Otherwise they pass the value through unchanged, with a
' "String" type tag and an operator. The decimal column adds numeric checks and uses a "Decimal"
' tag. The dispatcher methods map a short option code onto the same operators as the
' fixed-operator methods. Nothing here runs the query: the methods only write into the shared
' query object, in the order the caller invokes them.
Partial Public Class HQItemQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Food_Stamps_YN
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IN_List(ByVal values As List(Of String))

        ' An empty list leaves the query as it was. A Nothing list is not guarded and fails on the
        ' Count access with a NullReferenceException.
        If values.Count > 0 Then
            ' The criterion is obtained from the DataQuery property, not from the m_DataQuery
            ' field that the other methods use. It is then given the column name, the InQuery
            ' operator and the caller's list.
            Dim Criteria As  GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Food_Stamps_YN"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            ' The list is assigned as it is, so duplicate or blank entries are not filtered out
            ' here.
            Criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Takes no input, so there is no guard and each call hands a criterion to the query.
    ''' String.Empty only fills the value argument, and the operator alone expresses the test.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This is the counterpart of IsNull. It uses the same column name and type tag, so the two
    ''' differ only in the operator passed.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Rain_Check_YN
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Equals(ByVal value As String)
        ' OrElse short-circuits, so Trim never runs on Nothing. Trim is used only for this test: "
        ' " is dropped, but " Y" is passed on with its leading space, because the untrimmed value
        ' is what reaches AddCriteria.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            ' Plain equality leaves out the trailing True argument that every other string
            ' operator in this file passes. That flag is the only difference between this call and
            ' the EqualsNoCase call below.
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Rain_Check_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            ' Contains, StartsWith and EndsWith all pass True as the fifth argument, the same as
            ' EqualsNoCase.
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Rain_Check_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            ' The value is not checked for wildcard characters. Whatever the caller supplies goes
            ' to AddCriteria as the prefix.
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Rain_Check_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same column and operator as the Equals method. The trailing True is what sets the two apart.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps a short code to an operator: "C" is contains, "E" is equals without the flag, "SW" is
    ''' starts with, "EW" is ends with, and "ENC" is equals with the flag. The value guard runs
    ''' before the code is looked at, so a blank value adds nothing, whatever the code.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            ' An unrecognised code such as "X" matches no branch. The method then returns without
            ' error and without adding a criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Rain_Check_YN_IN_List(ByVal values As List(Of String))

        ' A list with no entries adds nothing, and a Nothing list throws on Count.
        If values.Count > 0 Then
            ' Built through DataQuery.NewQueryCriteria and then filled in field by field, rather
            ' than through AddCriteria as the single-value methods do.
            Dim Criteria As  GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Rain_Check_YN"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' No value is needed, so this adds its test unconditionally on every call.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Rain_Check_YN_IsNotNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Desc_TX
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
        ' Empty input is discarded here. To find rows whose description is missing, the caller has
        ' to use SetWhere_Desc_TX_IsNull instead.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            ' The description is passed exactly as given, so inner and trailing spaces take part
            ' in the comparison.
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            ' For a description, contains is the usual free-text search. It carries the True flag,
            ' like the other partial-match operators.
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard and operator as Equals. Only the added True argument differs.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as the other dispatchers. An empty or Nothing code means plain equality, and
    ''' an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each string in the list becomes one of the static values for the InQuery operator on
    ''' Desc_TX.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim Criteria As  GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Desc_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' This and IsNotNull pass String.Empty with the "String" tag, matching the column's other
    ''' methods.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Style_TX
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        ' Style text follows the same rules as the description: Nothing, empty or whitespace-only
        ' input is ignored, and anything else is passed on untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            ' The True flag accompanies every partial match on this column as well.
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption in the order "C", "E" or empty, "SW", "EW", then "ENC". The first
    ''' match wins and no more than one criterion is added per call.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Guarded only by Count, so a list holding only empty strings still reaches the criterion
    ''' setup.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim Criteria As  GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Style_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Useful when a blank style must be matched, since the value-taking methods ignore blank
    ''' input.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ref_Unit_CD
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        ' The guards run left to right with OrElse, so CDbl only sees text that IsNumeric has
        ' accepted. Nothing, blank, non-numeric ("abc") and zero ("0" or "0.00") input are all
        ' ignored, so this method cannot filter for a zero unit.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        Else
            ' The value is converted with CType before it is passed. For example, "12.50" becomes
            ' the Decimal 12.50 and is tagged "Decimal".
            m_DataQuery.AddCriteria("Ref_Unit_CD", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
        ' Unlike Equals, this accepts zero, so "0" adds a greater-than-zero test. Negative text
        ' such as "-5" also passes IsNumeric and is accepted.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then
            Exit Sub
        Else
            ' The original string is passed rather than a converted Decimal, and only the
            ' "Decimal" tag describes it. So Equals and GreaterThan hand AddCriteria different
            ' value types for the same column.
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The list entries are not checked with IsNumeric, unlike the single-value methods for this
    ''' column.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim Criteria As  GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Ref_Unit_CD"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            ' The numeric values stay strings inside the list, so "7" and "7.0" remain distinct
            ' entries.
            Criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' The "Decimal" tag matches this column's other methods, even though the value argument holds
    ''' String.Empty.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' No value is checked, so this is the only way shown here to require that the unit is present,
    ''' whatever its number, zero included.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Image_Url_TX
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Equals(ByVal value As String)
        ' URL text is compared as given. Case, slashes and query parts are not normalised before
        ' the call.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Image_Url_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            ' A contains test on the URL, for example "images/", matches any address holding that
            ' fragment, subject to the True flag.
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Image_Url_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith suits matching a file extension such as ".png". The value still needs a non-blank
    ''' character to get past the guard.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Image_Url_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch table as the other string columns. A blank value returns before QueryOption is
    ''' read, so a bad code is never noticed in that case.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A non-empty list of addresses becomes the static values of an InQuery criterion on
    ''' Image_Url_TX.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim Criteria As  GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Image_Url_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Matches rows with no image address at all, which the value-taking methods cannot express.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Image_Url_TX_IsNotNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Discontinued_YN
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Equals(ByVal value As String)
        ' The flag column is treated as free text, so "Y", "y" and "Yes" each reach AddCriteria
        ' unchanged.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith run on this flag column too, with the same True argument.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Discontinued_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Discontinued_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' For a flag column, this differs from Equals only by the True argument passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Works like the other dispatchers: "E" or an empty or Nothing code gives Equals, and "ENC"
    ''' gives equality with the flag.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list returns at once. Otherwise a criterion is set up with the list as its static
    ''' values.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim Criteria As  GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Discontinued_YN"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Finds rows where the flag was never set, as distinct from any value the caller could pass to
    ''' Equals.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IsNull()
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Discontinued_YN_IsNotNull()
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' PLU_TX
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
        ' The code is passed as text, so "0042" is not turned into 42, and leading zeros must
        ' match.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on this column takes the given prefix as text, so "04" and "4" select different
    ''' rows.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The code table is the same as for the other columns, so "SW" gives a prefix search on this
    ''' column.
    ''' </summary>
    Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The codes in the list keep their text form, including any leading zeros.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim Criteria As  GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "PLU_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' This and IsNotNull take no input and pass String.Empty with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_PLU_TX_IsNotNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Override_Desc_YN
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_Equals(ByVal value As String)
        ' Same string-column guard: blank input adds nothing, and other input reaches AddCriteria
        ' untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Override_Desc_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Override_Desc_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Override_Desc_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the True argument, the same pairing used for every column in this file.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The first matching code wins. "E" and an empty code come before "ENC", and an unmatched code
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count, and an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim Criteria As  GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Override_Desc_YN"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Together with IsNotNull, this lets a caller split rows on whether the flag is present at
    ''' all.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IsNull()
        m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Override_Desc_YN_IsNotNull()
        m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' TransmitToScale_YN
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Equals(ByVal value As String)
        ' TransmitToScale_YN uses the same guard as the other flag columns. Whitespace-only input
        ' is dropped, and other input is passed as it stands.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The contains test carries the True argument, consistent with the other partial-match
    ''' methods.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_TransmitToScale_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on a single-letter flag behaves like a suffix test on whatever text is stored. The
    ''' value still goes through untrimmed.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' As for every other column, this differs from the Equals method only by the trailing True
    ''' passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

End Class
