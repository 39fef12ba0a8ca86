' Builds the filter for an item query by adding criteria to m_DataQuery, the query object this
' partial class gets from BaseQueryHelper. Each public method targets one column. When its input
' passes the guard, it makes one AddCriteria call with the column name, the value, a type tag
' ("Decimal" for ID columns, "String" for text columns) and a DataqueryOps operator. Calls only
' add, so criteria from successive calls pile up on the same query object, and the order of calls
' does not change which criteria end up there. Input that is null, blank after trimming,
' non-numeric for an ID column, or zero for an ID equality leaves the query unchanged rather than
' raising an error. Text operators other than plain Equals pass a trailing True, and the
' two-argument variants pick the operator from a short option code.
Imports GalriVik

Partial Public Class LocalItemQueryHelper
    Inherits BaseQueryHelper

#Region "Public DataQuery methods"

    ''' <summary>
    ''' Filters Item_ID by an exact value given as text. The IsNot Nothing test must stay first,
    ''' because AndAlso stops there and value.Trim() would otherwise throw on Nothing. Example: "42"
    ''' passes every test and adds Item_ID = 42D. "abc" fails IsNumeric and "   " fails the
    ''' trimmed-empty test, so neither adds anything.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The Double conversion serves only the zero test, so any numeric spelling of zero
            ' ("0", "0.00", "-0") adds no criterion. An Item_ID equality on 0 cannot be built
            ' through this method.
            If CType(value, Double) <> 0 Then
                ' Unlike the GreaterThan variant, this criterion carries a converted Decimal
                ' rather than the input string, so "42.50" is passed as 42.5D.
                m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)

            End If
        End If
    End Sub

    ''' <summary>
    ''' There is no zero test here, so "0" is accepted and adds Item_ID greater than 0. Negative
    ''' input such as "-3" is accepted as well.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The original string, not a converted number, is passed with the "Decimal" tag, so
            ' any conversion is left to AddCriteria.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    ''' <summary>
    ''' Takes no input and always adds a criterion, with String.Empty filling the value argument.
    ''' Calling it twice adds the criterion twice, because nothing here checks for one already
    ''' present.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Trim is used only in the guard, and the untrimmed value goes to AddCriteria. So " Bolt " is
    ''' passed with its spaces, while "   " adds nothing. No trailing flag is passed, which is what
    ''' separates this from EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Same guard as the Equals variant, but it uses the Contains operator and adds the trailing
    ''' True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Uses StartsWith with the True flag. The value is passed as given, and no wildcard characters
    ''' are added here.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' The EndsWith counterpart of the method above, also passing True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Identical to SetWhere_Name_TX_Equals except for the trailing True, which is the only
    ''' argument that separates the two equality filters.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from QueryOption: "C" gives Contains, "E" or empty gives plain Equals,
    ''' "SW" gives StartsWith, "EW" gives EndsWith, and "ENC" gives Equals with the True flag. Any
    ''' other code, such as "X", passes the value guard but adds no criterion. A blank value adds
    ''' nothing whatever the option.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The branches are tested from top to bottom, so their order decides which branch an
            ' empty option reaches.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty QueryOption lands here, and so does Nothing, because Visual Basic
                ' string equality treats Nothing as equal to String.Empty. Both produce the
                ' flag-less Equals.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' An empty option has already taken the "E" branch above, so only "ENC" reaches
                ' this call.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds a Name_TX IsNull criterion with no guard, since there is no input to check.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Desc_TX counterpart of the Name_TX equality filter. Two calls with different values add two
    ''' separate Desc_TX criteria to the same query; the second does not replace the first.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Example: "blue" adds Desc_TX Contains "blue" with the True flag, while an empty string
    ''' returns without touching the query.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Desc_TX; the input is not trimmed or altered before it is passed.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Desc_TX with the True flag, under the same null and blank guard.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Passes True with _Equals, unlike SetWhere_Desc_TX_Equals, which omits the flag.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX. Worked case: value "blue" with option "ENC"
    ''' adds Desc_TX Equals "blue" with True. The same value with option "C" adds Desc_TX Contains
    ''' "blue" with True.
    ''' </summary>
    Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Always adds the Desc_TX IsNull criterion, even if other Desc_TX criteria were already added.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Follows the Item_ID equality rules for Dept_ID. Fractional input is not rounded, so "7.5"
    ''' passes the zero test and adds Dept_ID = 7.5D.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0 Then
                ' Zero is filtered out here as well, so a Dept_ID of 0 produces no equality
                ' criterion.
                m_DataQuery.AddCriteria("Dept_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts any text that IsNumeric allows, including "0" and "-1", and passes the string itself
    ''' with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    ''' <summary>
    ''' Adds Dept_ID IsNull with no guard.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Example: "12" adds Category_ID = 12D, while "0" passes IsNumeric but fails the zero test and
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0 Then
                m_DataQuery.AddCriteria("Category_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Category_ID greater-than filter. It has no zero test, unlike the equality filter above.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    ''' <summary>
    ''' Adds Category_ID IsNull, with String.Empty as the value and the "Decimal" tag kept.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Sub_Category_ID equality with the same null, blank, numeric and non-zero guards. "3" becomes
    ''' 3D before it is passed.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0 Then
                m_DataQuery.AddCriteria("Sub_Category_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the raw numeric text for Sub_Category_ID, so "5" goes through as a string, not as 5D.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    ''' <summary>
    ''' Adds Sub_Category_ID IsNull with no guard.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Style_TX equality. No numeric test applies to "String" columns, so "100" is accepted as
    ''' text.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Contains on Style_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Style_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Style_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Equals on Style_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' An unrecognised option leaves the query as it was and raises no error. For example, value
    ''' "slim" with option "X" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds Style_TX IsNull with no guard.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' A size such as "10" is treated as text here: no IsNumeric test is made and the "String" tag
    ''' is used.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Contains on Size_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Size_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Size_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Equals on Size_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Size_TX version of the option dispatcher. "E" and "ENC" both use _Equals and differ only by
    ''' the trailing True.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds Size_TX IsNull with no guard.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Ref_Unit_CD equality. A code made only of spaces is skipped by the trimmed-empty test.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Contains on Ref_Unit_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Ref_Unit_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Ref_Unit_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Equals on Ref_Unit_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Ref_Unit_CD version of the option dispatcher. Nothing as the option gives plain Equals, the
    ''' same as "E".
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Unit_CD", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Unit_CD", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Unit_CD", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Unit_CD", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Unit_CD", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds Ref_Unit_CD IsNull with no guard.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Color_ID equality. Example: "4" adds Color_ID = 4D, while "0.0" converts to Double 0 and is
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0 Then
                m_DataQuery.AddCriteria("Color_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Color_ID greater-than filter with no zero test, passing the original text.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    ''' <summary>
    ''' Adds Color_ID IsNull with no guard.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Mfg_ID equality under the same numeric and non-zero guards. The Decimal conversion happens
    ''' only after both tests pass.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0 Then
                m_DataQuery.AddCriteria("Mfg_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Mfg_ID greater-than filter. "0" is accepted here, though the equality filter skips it.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    ''' <summary>
    ''' Adds Mfg_ID IsNull with no guard.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Vendor_Name_TX equality with no trailing flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Contains on Vendor_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Vendor_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Vendor_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Equals on Vendor_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Vendor_Name_TX version of the option dispatcher. Example: value "Acme" with option "EW" adds
    ''' an EndsWith criterion with True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds Vendor_Name_TX IsNull with no guard.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' A code of "0" is kept, because the zero test applies only to the "Decimal" ID columns.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Contains on Ref_Item_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Ref_Item_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Ref_Item_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Equals on Ref_Item_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Ref_Item_CD version of the option dispatcher. Empty and "E" both give the flag-less Equals.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds Ref_Item_CD IsNull with no guard.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' The value is passed as given with the "String" tag. It is not trimmed, and its format is not
    ''' checked.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Contains on Image_Url_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Image_Url_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Image_Url_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Equals on Image_Url_TX with the True flag, under the same null and blank guard as every text
    ''' filter.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

#End Region


End Class
