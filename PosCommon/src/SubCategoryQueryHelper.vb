' Builds search filters over a sub-category record set: each public method turns one
' caller-supplied value into a criterion on the inherited query object, naming a fixed column, a
' type name ("Decimal", "String" or "DateTime") and an operator from DataqueryOps. Methods come in
' three families: numeric columns get Equals, GreaterThan, IN_List and null tests; text columns
' add Contains, StartsWith, EndsWith, EqualsNoCase and an option-code dispatcher; date columns add
' Range, DateTrunc, GreaterThan and LessThan. Guards quietly skip Nothing, blank or unparsable
' input, so callers can pass raw form text without checking it first. Most methods go through
' AddCriteria on m_DataQuery, while IN_List, Range and DateTrunc instead fill in an object from
' NewQueryCriteria. The setters share no state besides the inherited query, and none of them
' depends on another having been called first.
Option Explicit On 

''' <summary>
''' Declares no fields of its own; m_DataQuery, DataQuery, AddCriteria and NewQueryCriteria all come
''' from the base query helper, so every method here only adds to state that the base type owns.
''' </summary>
Public Class SubCategoryQueryHelper
    Inherits GalriVik.BaseQueryHelper
    ''' <summary>
    ''' Takes no arguments and adds no criteria; whatever the query object holds at construction is
    ''' set up by the base type, not here.
    ''' </summary>
    Sub New()
    End Sub
    ''' <summary>
    ''' Adds an exact-match criterion on Sub_Category_ID only for a non-blank numeric string whose
    ''' value is not zero. For example "12" passes IsNumeric, CDbl gives 12, which is not 0, so the
    ''' criterion is added with the Decimal 12. "0" and "0.00" both become 0 and are skipped, as is
    ''' "abc", so zero can never be searched for through this method.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        ' The AndAlso chain is ordered on purpose: the Nothing test must come before value.Trim,
        ' and IsNumeric must come before CDbl, because CDbl on a non-numeric string throws
        ' InvalidCastException; a whitespace-only value stops at the IsNullOrEmpty test.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The value is converted with CDec, so the criterion carries a Decimal rather than the
            ' original text, matching the "Decimal" type name passed alongside it.
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, zero is accepted here, so "0" adds a criterion for every
    ''' Sub_Category_ID greater than zero.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) Then
            ' The string itself is handed over, not a converted number; for "5" the criterion
            ' holds the text "5" with the type name "Decimal", and any interpretation of it is
            ' left to the query object.
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read before any other check; an empty list adds
    ''' nothing and raises no error.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' Goes through NewQueryCriteria on the DataQuery member and fills the returned object
            ' in place, instead of calling AddCriteria on m_DataQuery as the scalar setters do.
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Sub_Category_ID"
            ' Only the column, the operator and the list are set; no DataType or single value is
            ' assigned for an IN criterion.
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' The items stay strings even though this column is Decimal elsewhere, and none of
            ' them is checked, so an entry such as "abc" is passed through as is.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Needs no input and has no guard, so every call invokes AddCriteria once more; calling it
    ''' twice asks for the same test twice.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        ' String.Empty fills the value slot because a null test compares against nothing; the
        ' "Decimal" type name is still given to keep the call shape of the other setters.
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same shape as IsNull with the IsNotNull operator; neither method clears a test set earlier
    ''' on the same column.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Category_ID follows the same rule as Sub_Category_ID: blank, non-numeric and zero-valued
    ''' strings add nothing, so "0" cannot be used to find rows with a zero Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec turns "7" into the Decimal 7 before it reaches AddCriteria; the earlier
            ' IsNumeric test keeps this conversion from throwing.
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero and negative numbers pass this guard, since only blank and non-numeric text is
    ''' rejected.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) Then
            ' Passes the original string, including any surrounding spaces IsNumeric accepted,
            ' rather than a Decimal.
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' Built through NewQueryCriteria rather than AddCriteria, like every IN_List setter in
            ' this class.
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Category_ID"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' The caller's List(Of String) is assigned straight to StaticInValues without its
            ' entries being checked for blanks or numbers.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No guard and no input; the "Decimal" type name travels with an empty value.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Each call adds a new not-null test on Category_ID through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text columns get a lighter guard than numeric ones: only Nothing and whitespace-only values
    ''' are skipped. The value is not trimmed before use, so " Milk " is sent with its spaces, which
    ''' can keep an exact match from succeeding.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' No fifth argument is passed, which is what separates this plain equality from
            ' EqualsNoCase below.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
    ''' argument; plain Equals is the only text setter that leaves it off.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' For "ilk" the criterion uses the Contains operator with the flag set, so the caller
            ' passes the bare fragment, not a pattern with wildcards.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same blank guard as Equals; the prefix is sent as given, untrimmed.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Uses the Startswith operator, with that exact casing of the DataqueryOps member.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches on the end of Name_TX with the same flag as Contains.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same operator as Name_TX_Equals; the only difference is the True passed as the fifth
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the operator from a short code: "C" for Contains, "E" or an empty string for plain
    ''' Equals, "SW" for StartsWith, "EW" for EndsWith and "ENC" for Equals with the flag. Any other
    ''' code, such as "X", falls through every branch and adds nothing without an error. A
    ''' QueryOption of Nothing compares equal to an empty string under Visual Basic string
    ''' comparison, so it also takes the plain Equals branch.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs first, so a blank value adds nothing whatever code is given.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The codes are compared with =, so they must match in full; "CW" does not count as
            ' "C".
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            Else
                ' Or rather than OrElse means both comparisons are always evaluated; that is
                ' harmless here because neither has side effects.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Else
                    ' Reached only when the code is neither "C", "E" nor empty.
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
                    Else
                        ' Reached only after "C", "E", empty and "SW" have been ruled out.
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            ' The String.Empty test here can never be true, because an empty code
                            ' was already taken by the plain Equals branch above; only "ENC"
                            ' reaches the flagged equality.
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                ' Mirrors SetWhere_Name_TX_EqualsNoCase exactly, so both routes
                                ' produce the same criterion.
                                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same contract as the numeric IN_List setters: the list must not be Nothing, and an empty one
    ''' is ignored.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criterion is created through DataQuery.NewQueryCriteria and configured in place;
            ' AddCriteria is not called.
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Name_TX"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' Entries are matched as given, with no trimming and no case flag, so " Milk " and
            ' "Milk" are different items.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No guard; the "String" type name accompanies an empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Name_TX each time it is called.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ref_Item_CD uses the text family; a whitespace-only code is skipped, but a code with spaces
    ''' around it is sent untrimmed.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes True as the fifth argument, in line with the other partial-match setters.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix of "AB" matches through the Startswith operator with the flag set.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Ref_Item_CD using the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Identical to Ref_Item_CD_Equals apart from the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as SetWhere_Name_TX: "C", "E" or empty, "SW", "EW", "ENC"; an unknown code
    ''' adds nothing, and Nothing behaves like an empty code.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            Else
                ' An empty or Nothing QueryOption lands here, giving the plain unflagged equality.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            ' The String.Empty half of this test is already taken by the "E"
                            ' branch, so only "ENC" gets here.
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Count is read first, so a Nothing list throws NullReferenceException rather than being
    ''' ignored.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Ref_Item_CD"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' The list object is handed to StaticInValues without any filtering of blank entries.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional not-null test on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric guard as for Sub_Category_ID: zero is excluded, so "0" adds nothing while "3" adds
    ''' an equality on the Decimal 3.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec runs only after IsNumeric has accepted the text, so this conversion cannot
            ' throw on input that reached it.
            m_DataQuery.AddCriteria("Ref_Custom_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Only blank and non-numeric text is rejected; "0" is accepted and kept as a string.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) Then
            ' The untouched string goes to AddCriteria together with the "Decimal" type name.
            m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The IN criterion carries strings; numeric entries are not converted to Decimal here.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Ref_Custom_ID"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' No DataType is assigned to this criterion, unlike the DateTrunc setters, which
            ' assign one.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No input and no guard.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Each call adds one not-null test.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Fract_YN is handled as text: any non-blank value is accepted as written, with no limit on
    ''' its length or content.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Plain equality without the flag; the value is not trimmed or upper-cased first.
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the flag, the same shape as on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match with the flag.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match with the flag.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality with the fifth argument set, so it differs from Fract_YN_Equals only in that flag.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatcher table; for example ("Y", "ENC") gives a flagged equality, ("Y", "E") an
    ''' unflagged one, and ("Y", "Z") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Fract_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first match wins, and because every branch is nested in the Else of the one
            ' before, at most one criterion is added per call.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            ' Unreachable for an empty code, which the "E" branch already took.
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws on Count; an empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Fract_YN"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' Entries are assigned unchanged; values such as "y" and "Y" are separate items.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Fract_YN, no input.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Fract_YN, no input.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNotNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Tax_YN text equality: blank values are skipped, and everything else is passed without
    ''' trimming.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' No fifth argument, so this is the unflagged form.
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Partial match on Tax_YN with the flag set.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match with the flag set.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match with the flag set.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equality; the only change from Tax_YN_Equals is the True argument.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code table as on the other text columns; "C" is checked first, then "E" or empty, "SW", "EW"
    ''' and "ENC".
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            Else
                ' Also chosen when QueryOption is Nothing, since Nothing compares equal to an
                ' empty string.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            ' Only "ENC" can satisfy this test here, because an empty code never
                            ' gets this far.
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list must not be Nothing; an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Tax_YN"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' The strings are assigned unchanged, with no check for blanks.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional not-null test.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Prompt_For_Price_YN uses the text guard, so only Nothing and whitespace-only input are
    ''' rejected.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unflagged equality with the value as given.
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Flagged partial match.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged prefix match.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged suffix match.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equality; it produces the same criterion as the "ENC" branch of the dispatcher
    ''' below.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the code; an unrecognised code, after the value has passed the blank test,
    ''' still adds nothing.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            Else
                ' Unflagged equality for "E", an empty code, or Nothing.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            ' The empty-string half is dead here because the "E" branch above
                            ' takes every empty code.
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same IN contract: a Nothing list throws, an empty list adds nothing, and entries are not
    ''' checked.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Prompt_For_Price_YN"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' The list goes in through StaticInValues, not through AddCriteria.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No guard; a null test on this column.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' No guard; a not-null test on this column.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNotNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' POS_Discountable_YN text equality; the blank test runs on a trimmed copy, but the untrimmed
    ''' value is what is sent.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' No flag is passed for plain equality.
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Flagged partial match.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged prefix match.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged suffix match.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality with the flag, matching the dispatcher's "ENC" result.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Accepts the same five codes as the other text dispatchers; passing Nothing as the code has
    ''' the same effect as "E".
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            Else
                ' An empty code is taken here, which is why the later String.Empty test never
                ' fires.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            ' Only "ENC" reaches this branch with a match.
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads Count without a Nothing check, so the caller must supply a list object.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "POS_Discountable_YN"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' The entries are used as they stand.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test without input.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test without input.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Variable_Weight_YN takes any non-blank text; no check limits the value to particular
    ''' letters.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unflagged equality on the raw value.
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Flagged partial match.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged prefix match.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged suffix match.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equality on Variable_Weight_YN.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table; for ("N", "SW") the result is a flagged StartsWith criterion with "N".
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            Else
                ' Covers "E", empty and Nothing codes.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            ' The String.Empty comparison cannot succeed at this depth.
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list is ignored and a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Variable_Weight_YN"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' No DataType or value is set besides the list.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IsNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional not-null test.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IsNotNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Food_Stamps_YN equality guarded only against Nothing and blank text.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' No flag, so this is the plain form of equality.
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Flagged partial match.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged prefix match.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged suffix match.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equality; the method has the same body shape as every other EqualsNoCase setter.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option-code dispatcher; at most one criterion is added per call, and none for an unknown
    ''' code.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            Else
                ' Chosen for "E", an empty code, or Nothing.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            ' Effectively tests only for "ENC".
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Caller must pass a list object; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Food_Stamps_YN"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' The list is used without filtering or trimming.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test without input.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test without input.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Rain_Check_YN equality with the text guard.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unflagged, untrimmed value.
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Flagged partial match.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged prefix match.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged suffix match.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equality.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatcher table as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            Else
                ' The plain-equality branch also catches empty and Nothing codes.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            ' Only "ENC" reaches a match here.
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Count is read before anything else, so the list cannot be Nothing.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Rain_Check_YN"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' The entries are not checked.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNotNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Date equality accepts only text that IsDate recognises; anything else, including blank text,
    ''' adds nothing. IsDate and CDate follow the same parsing rules, so once the guard passes, the
    ''' CDate conversion cannot throw.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' The criterion carries a DateTime, not the original string, together with the
            ' "DateTime" type name.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Convenience overload that always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Requires a non-blank StartValue; with a blank start, nothing is added even when EndValue is
    ''' a valid date. If both values parse, a Between criterion is built from them in the order
    ''' given, with no swap when the start is later than the end. If only the start parses, the
    ''' method falls back to an equality on the start alone, and if the start does not parse,
    ''' nothing is added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate returns False for Nothing as well as for blank or unparsable text, so a
            ' missing EndValue leads to the single-date branch below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim SrchCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                SrchCrit.colname = "Creat_DT"
                ' value and Endvalue hold CDate results, so the criterion stores DateTime objects
                ' rather than the strings.
                SrchCrit.value = CDate(StartValue)
                SrchCrit.Endvalue = CDate(EndValue)
                SrchCrit.op = GalriVik.DataqueryOps.Between
                ' TruncDate carries the caller's choice; this Between branch does not assign
                ' DataType, while the single-date branch below does.
                SrchCrit.TruncDate = TruncDateField
            Else
                ' Reached when EndValue failed IsDate; this repeats the start test so that an
                ' unparsable start adds nothing.
                If IsDate(StartValue) Then
                    Dim SrchCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    SrchCrit.colname = "Creat_DT"
                    SrchCrit.value = CDate(StartValue)
                    ' With no usable end, the range collapses to an equality on the start date,
                    ' still using the caller's TruncDate choice.
                    SrchCrit.op = GalriVik.DataqueryOps._Equals
                    SrchCrit.TruncDate = TruncDateField
                    SrchCrit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Like Creat_DT_Equals but always sets TruncDate to True, and it builds the criterion through
    ''' NewQueryCriteria instead of AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            SrchCrit.colname = "Creat_DT"
            SrchCrit.value = CDate(value)
            SrchCrit.op = GalriVik.DataqueryOps._Equals
            SrchCrit.TruncDate = True
            ' DataType is set explicitly here, because this path does not go through AddCriteria,
            ' which is where the type name is passed elsewhere.
            SrchCrit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime directly, so there is no parsing and no guard; passing Nothing gives
    ''' DateTime's default value, and that value is used as the bound.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Same as GreaterThan but with the LessThan operator; calling both gives two separate criteria
    ''' rather than one Between criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test with an empty placeholder value and the "DateTime" type name.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Creat_BY uses the text family: blank values are skipped, others are passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unflagged equality.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Flagged partial match.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged prefix match.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged suffix match.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equality.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as Name_TX; for ("adm", "C") the result is a flagged Contains criterion
    ''' with "adm".
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            Else
                ' Handles "E", empty and Nothing codes.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            ' The empty-string test is already consumed above, so only "ENC"
                            ' matches here.
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A list object is required, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Creat_BY"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' Entries are assigned as supplied.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mod_DT equality follows Creat_DT: the text must pass IsDate, and CDate then supplies the
    ''' DateTime.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' Sends a DateTime together with the "DateTime" type name.
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same three outcomes as the Creat_DT range: Between when both values parse, equality on the
    ''' start when only the start parses, and nothing when the start is blank or unparsable.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A Nothing or unparsable EndValue sends control to the single-date fallback.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim SrchCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                SrchCrit.colname = "Mod_DT"
                SrchCrit.value = CDate(StartValue)
                SrchCrit.Endvalue = CDate(EndValue)
                SrchCrit.op = GalriVik.DataqueryOps.Between
                ' The Between branch sets no DataType, whereas the fallback sets "DateTime".
                SrchCrit.TruncDate = TruncDateField
            Else
                ' A second IsDate test on the start keeps CDate from throwing when the start is
                ' not a date.
                If IsDate(StartValue) Then
                    Dim SrchCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    SrchCrit.colname = "Mod_DT"
                    SrchCrit.value = CDate(StartValue)
                    ' The fallback is an equality on the start date, not an open-ended lower
                    ' bound.
                    SrchCrit.op = GalriVik.DataqueryOps._Equals
                    SrchCrit.TruncDate = TruncDateField
                    SrchCrit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always truncating equality on Mod_DT, built directly on a NewQueryCriteria object.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            SrchCrit.colname = "Mod_DT"
            SrchCrit.value = CDate(value)
            SrchCrit.op = GalriVik.DataqueryOps._Equals
            SrchCrit.TruncDate = True
            ' DataType must be set by hand on this path, since AddCriteria is not involved.
            SrchCrit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' No guard, because a DateTime argument is always a value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Upper bound on Mod_DT with the LessThan operator; it is combined with nothing else here.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mod_BY text equality; blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' No flag is passed.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Flagged partial match.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged prefix match.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged suffix match.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equality.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code dispatcher; for example ("x", "EW") gives a flagged EndsWith criterion with "x".
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            Else
                ' Also the branch taken for an empty or Nothing code.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            ' Only "ENC" is effectively tested here.
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Count is read without a Nothing check; an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Mod_BY"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' Entries are passed as given.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN accepts any non-blank text for equality.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unflagged and untrimmed.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Flagged partial match.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged prefix match.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged suffix match.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equality.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option-code dispatcher; an unrecognised code leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            Else
                ' Covers "E", empty and Nothing.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            ' The String.Empty alternative is unreachable at this depth.
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A list object is required, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Activ_YN"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' The list is used without filtering.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Default_Tax_ID1 uses the numeric guard, so "0" is skipped and "4" becomes an equality on the
    ''' Decimal 4.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID1_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The CDec result goes into the criterion, not the input text.
            m_DataQuery.AddCriteria("Default_Tax_ID1", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed here, and the raw string is passed on.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID1_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) Then
            ' The text is passed unchanged with the "Decimal" type name.
            m_DataQuery.AddCriteria("Default_Tax_ID1", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID1_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Default_Tax_ID1"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' String entries are passed for a Decimal column, without being converted.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Default_Tax_ID1.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID1_IsNull()
        m_DataQuery.AddCriteria("Default_Tax_ID1", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Default_Tax_ID1.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID1_IsNotNull()
        m_DataQuery.AddCriteria("Default_Tax_ID1", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same zero-excluding numeric equality for Default_Tax_ID2.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID2_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Decimal value from CDec, used only after IsNumeric has passed.
            m_DataQuery.AddCriteria("Default_Tax_ID2", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts "0" and negative numbers, as long as the text is numeric.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID2_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) Then
            ' Raw string with the "Decimal" type name.
            m_DataQuery.AddCriteria("Default_Tax_ID2", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID2_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Default_Tax_ID2"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' Entries are not validated as numbers.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID2_IsNull()
        m_DataQuery.AddCriteria("Default_Tax_ID2", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID2_IsNotNull()
        m_DataQuery.AddCriteria("Default_Tax_ID2", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Default_Tax_ID3 equality skips blank, non-numeric and zero values.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID3_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The criterion holds a Decimal.
            m_DataQuery.AddCriteria("Default_Tax_ID3", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Only blank and non-numeric input is rejected.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID3_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) Then
            ' The value stays a string.
            m_DataQuery.AddCriteria("Default_Tax_ID3", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws, and an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID3_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Default_Tax_ID3"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' Entries are assigned unchanged.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID3_IsNull()
        m_DataQuery.AddCriteria("Default_Tax_ID3", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID3_IsNotNull()
        m_DataQuery.AddCriteria("Default_Tax_ID3", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Default_Tax_ID4: for "2.5", CDbl gives 2.5, which is not zero, so an equality on the Decimal
    ''' 2.5 is added.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID4_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec keeps the fractional part, so 2.5 is not rounded.
            m_DataQuery.AddCriteria("Default_Tax_ID4", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero passes this guard.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID4_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) Then
            ' The string is passed as given.
            m_DataQuery.AddCriteria("Default_Tax_ID4", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID4_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Default_Tax_ID4"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' The list is assigned without checks.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID4_IsNull()
        m_DataQuery.AddCriteria("Default_Tax_ID4", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID4_IsNotNull()
        m_DataQuery.AddCriteria("Default_Tax_ID4", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Default_Tax_ID5 equality with the same zero exclusion as the other numeric Equals setters.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID5_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Decimal value from CDec.
            m_DataQuery.AddCriteria("Default_Tax_ID5", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Non-numeric or blank text is skipped; zero is kept.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID5_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) Then
            ' Raw string with the "Decimal" type name.
            m_DataQuery.AddCriteria("Default_Tax_ID5", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Count is read first, so the list must exist.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID5_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Default_Tax_ID5"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' No type conversion is applied to the entries.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID5_IsNull()
        m_DataQuery.AddCriteria("Default_Tax_ID5", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID5_IsNotNull()
        m_DataQuery.AddCriteria("Default_Tax_ID5", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Default_Tax_ID6 equality: zero-valued, blank and non-numeric strings add nothing.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID6_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Passes the converted Decimal.
            m_DataQuery.AddCriteria("Default_Tax_ID6", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed, unlike in the Equals setter.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID6_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) Then
            ' The value stays text.
            m_DataQuery.AddCriteria("Default_Tax_ID6", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' An empty list is skipped, and a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID6_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "Default_Tax_ID6"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' Entries are used as they stand.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID6_IsNull()
        m_DataQuery.AddCriteria("Default_Tax_ID6", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID6_IsNotNull()
        m_DataQuery.AddCriteria("Default_Tax_ID6", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality on this column with the same rule: "0" adds nothing, and a non-zero numeric
    ''' string adds a Decimal equality.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Sub_Category_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec runs only after both IsNumeric and the non-zero test have passed.
            m_DataQuery.AddCriteria("StoreLiveCloud_Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero and negative values are accepted here.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Sub_Category_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
         IsNumeric(value) Then
            ' The raw string goes to AddCriteria.
            m_DataQuery.AddCriteria("StoreLiveCloud_Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A list object is required, and an empty one adds nothing.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            SrchCrit.colname = "StoreLiveCloud_Sub_Category_ID"
            SrchCrit.op = GalriVik.DataqueryOps.InQuery
            ' String entries are assigned without conversion.
            SrchCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Date equality on this column: only text accepted by IsDate gets through, and it is then
    ''' converted with CDate.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' Carries a DateTime together with the "DateTime" type name.
            m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, as the other two-argument Range overloads do.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A blank start adds nothing. Two parseable values give a Between criterion in the order
    ''' given, and a parseable start with an unusable end gives an equality on the start.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A Nothing EndValue fails IsDate and falls through to the single-date branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim SrchCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                SrchCrit.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                SrchCrit.value = CDate(StartValue)
                SrchCrit.Endvalue = CDate(EndValue)
                SrchCrit.op = GalriVik.DataqueryOps.Between
                ' TruncDate follows the caller; no DataType is set in this branch.
                SrchCrit.TruncDate = TruncDateField
            Else
                ' Re-tests the start so that an unparsable start never reaches CDate.
                If IsDate(StartValue) Then
                    Dim SrchCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    SrchCrit.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                    SrchCrit.value = CDate(StartValue)
                    SrchCrit.op = GalriVik.DataqueryOps._Equals
                    SrchCrit.TruncDate = TruncDateField
                    ' The fallback sets DataType explicitly, because AddCriteria is not used on
                    ' this path.
                    SrchCrit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always-truncated equality built through NewQueryCriteria rather than AddCriteria.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim SrchCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            SrchCrit.colname = "StoreLiveCloud_LastLocalUpdate_DT"
            SrchCrit.value = CDate(value)
            SrchCrit.op = GalriVik.DataqueryOps._Equals
            SrchCrit.TruncDate = True
            ' DataType is set by hand, because AddCriteria is not involved on this path.
            SrchCrit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' No parsing or guard, since the argument is already a DateTime.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Upper bound with LessThan; pairing it with GreaterThan gives two separate criteria.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on this date column.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on this date column.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
