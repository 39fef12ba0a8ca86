' Collects filter criteria for a query on one data set, with one small method per column and
' comparison, and each call adds a criterion to the shared m_DataQuery object. Numeric columns are
' tagged "Decimal", date columns "DateTime" and text columns "String", and that tag goes with
' every criterion. Most methods take text input and return without adding anything when it is
' missing, blank or not parseable, so a blank filter leaves that column unrestricted. A caller may
' stack any number of calls on one instance, and nothing in this class runs the query or clears
' criteria already added.
Option Strict Off
Imports System
Imports GalriVik

''' <summary>
''' Declares no fields of its own, so every method reads or writes state only through m_DataQuery,
''' and each instance accumulates criteria across calls.
''' </summary>
Public Class InvoiceDtlKitQueryHelper : Inherits BaseQueryHelper

        '/// <summary>
        '/// Constructor
        '/// </summary>
        Public Sub New()
            ' Adds no setup of its own, so m_DataQuery starts in whatever state the base
            ' constructor leaves it.
            MyBase.New()
        End Sub


#Region "Kit_ID Methods "

        ''' <summary>
        ''' Adds an exact-match criterion on Kit_ID from text input, using the numeric guard pattern
        ''' that every "_Equals" method on a Decimal column here repeats.
        ''' </summary>
        Public Sub SetWhere_Kit_ID_Equals(ByVal value As String)
            ' OrElse short-circuits left to right, so Trim never runs on Nothing and CDbl only
            ' runs once IsNumeric has accepted the text. Zero is rejected on purpose, so "0" or
            ' "0.00" adds no criterion and returns the same as blank input. A numeric string
            ' beyond Decimal range, such as "1E30", passes these checks, but the CDec call below
            ' then raises an OverflowException.
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub
            ' The text is converted with CDec before it is handed over, so "42" and "42.0" both
            ' arrive as the Decimal 42. The raw, untrimmed string is what gets converted.
            m_DataQuery.AddCriteria("Kit_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub


        ''' <summary>
        ''' Unlike Equals, this guard accepts zero, so "0" gives a Kit_ID &gt; 0 criterion.
        ''' </summary>
        Public Sub SetWhere_Kit_ID_GreaterThan(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
            ' The value is passed as the original string rather than a converted Decimal, so "5"
            ' arrives as text with the "Decimal" tag. Option Strict Off at the top lets this
            ' compile without an explicit conversion.
            m_DataQuery.AddCriteria("Kit_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub


        ''' <summary>
        ''' Needs no input and has no guard, so every call adds one more IS NULL criterion on
        ''' Kit_ID.
        ''' </summary>
        Public Sub SetWhere_Kit_ID_IsNull()
            m_DataQuery.AddCriteria("Kit_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub


#End Region

#Region "Item_ID Methods "

        ''' <summary>
        ''' Same guard as the Kit_ID version: nothing is added for Nothing, blank, non-numeric or
        ''' zero text, and a value such as "17" becomes the Decimal 17 before it is added.
        ''' </summary>
        Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub


        ''' <summary>
        ''' Accepts zero and negative numbers, so "-1" adds Item_ID &gt; "-1" with the text left
        ''' unconverted.
        ''' </summary>
        Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub


        ''' <summary>
        ''' Adds its criterion on every call without checking anything.
        ''' </summary>
        Public Sub SetWhere_Item_ID_IsNull()
            m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub


#End Region

#Region "Kit_Item_ID Methods "

        ''' <summary>
        ''' Kit_Item_ID follows the same numeric Equals rules, so zero cannot be matched exactly
        ''' through this method.
        ''' </summary>
        Public Sub SetWhere_Kit_Item_ID_Equals(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub
            m_DataQuery.AddCriteria("Kit_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub


        ''' <summary>
        ''' A non-numeric value such as "abc" returns silently, and a numeric one is passed on as
        ''' its string.
        ''' </summary>
        Public Sub SetWhere_Kit_Item_ID_GreaterThan(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
            m_DataQuery.AddCriteria("Kit_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub


        ''' <summary>
        ''' Unconditional, like every IsNull method in this class.
        ''' </summary>
        Public Sub SetWhere_Kit_Item_ID_IsNull()
            m_DataQuery.AddCriteria("Kit_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub


#End Region

#Region "Qty_NR Methods "

        ''' <summary>
        ''' Because zero is rejected, a quantity of exactly 0 cannot be selected here. "0" adds
        ''' nothing, while "2" adds Qty_NR = 2D.
        ''' </summary>
        Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub
            m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub


        ''' <summary>
        ''' Passing "0" here is the way to keep only rows whose quantity is above zero.
        ''' </summary>
        Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
            m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub


        ''' <summary>
        ''' Adds a null test on the quantity column, with no input to check.
        ''' </summary>
        Public Sub SetWhere_Qty_NR_IsNull()
            m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub


#End Region

#Region "Creat_DT Methods "

        ''' <summary>
        ''' IsDate and CDate read the text the same way, so any string IsDate accepts converts
        ''' without error. The full converted value, time part included, goes into a plain _Equals
        ''' criterion.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End Sub

        ''' <summary>
        ''' Convenience overload that always passes True as the truncation flag to the
        ''' three-argument version.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
            Call SetWhere_Creat_DT_Range(StartValue, EndValue, True)
        End Sub

        ''' <summary>
        ''' Picks one of three outcomes. With both ends valid it fills a Between criterion. With
        ''' only StartValue valid it falls back to an _Equals criterion on that start date. When
        ''' StartValue is not a date it adds nothing. EndValue is never checked for blank or Nothing
        ''' on its own, so a valid start with EndValue "abc" still yields a single-date equality
        ''' test.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
            ' Only StartValue is guarded for Nothing and blank, so a missing start ends the call
            ' even when EndValue is a valid date.
            If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Rather than calling AddCriteria, this branch sets properties one at a time on
                ' the object NewQueryCriteria returns, which is how the second bound and the
                ' TruncDate flag are supplied.
                With  m_DataQuery.NewQueryCriteria
                    .ColName = "Creat_DT"
                    .Value = CDate(StartValue)
                    .EndValue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With 
                Exit Sub
            ElseIf IsDate(StartValue) Then
                With  m_DataQuery.NewQueryCriteria
                    .ColName = "Creat_DT"
                    .Value = CDate(StartValue)  
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' This branch tags the criterion as "DateTime" explicitly.
                    .DataType = "DateTime" 
                End With 
                ' The Exit Sub statements end the call as soon as one branch has run, so each call
                ' adds at most one criterion.
                Exit Sub
            End If

        End Sub

        ''' <summary>
        ''' Same as the _Equals path of the range method with TruncDateField fixed to True. Invalid
        ''' or blank text adds nothing.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
            With  m_DataQuery.NewQueryCriteria
                .ColName = "Creat_DT"
                .Value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True 
                .DataType = "DateTime"
            End With
        End Sub

        ''' <summary>
        ''' Takes a Date rather than a string, so no validation is done. Passing Nothing yields the
        ''' Date default value instead of skipping, and a criterion is added on every call.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
            m_DataQuery.AddCriteria("Creat_DT", value , "DateTime", DataqueryOps.GreaterThan)
        End Sub

        ''' <summary>
        ''' Same as GreaterThan except for the operator. Calling both on one instance gives an open
        ''' interval with neither end included, as the operators' names suggest.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
            m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
        End Sub


        ''' <summary>
        ''' Adds a null test on Creat_DT with no input to check.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_IsNull()
            m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
        End Sub

#End Region

#Region "Creat_BY Methods "


        ''' <summary>
        ''' For text columns the only guard is blank or Nothing. The value itself is passed
        ''' untrimmed, so " abc " is compared with its spaces and not as "abc".
        ''' </summary>
        Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End Sub

        ''' <summary>
        ''' The extra True argument is the same one passed by EqualsNoCase and by the "ENC" option,
        ''' so all the pattern operators share that setting, while plain _Equals omits it.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End Sub

        Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End Sub

        Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End Sub

        ''' <summary>
        ''' Differs from SetWhere_Creat_BY_Equals only by the trailing True argument passed to
        ''' AddCriteria.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End Sub

        ''' <summary>
        ''' Maps a short option code to one of the operators used by the dedicated methods above, so
        ''' a caller can pick the comparison at run time from a single code. The comparison is
        ''' case-sensitive, so "c" matches no branch. Any unrecognised code, including Nothing, adds
        ''' no criterion.
        ''' </summary>
        Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            ' Tests run in order and the first match wins. For example, QueryOption "SW" with
            ' value "adm" adds a StartsWith criterion passing True.
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equal
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'Ends With
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equal No Case
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub

        ''' <summary>
        ''' Adds its criterion on every call, with no input and no check.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_IsNull()
            m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
 
        End Sub
#End Region

#Region "Mod_DT Methods "

        ''' <summary>
        ''' Mirrors the Creat_DT equality method for Mod_DT. Text failing IsDate is ignored rather
        ''' than raising an error.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End Sub

        ''' <summary>
        ''' Always passes True for truncation, matching the Creat_DT overload.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
            Call SetWhere_Mod_DT_Range(StartValue, EndValue, True)
        End Sub

        ''' <summary>
        ''' Same three-way choice as the Creat_DT range: both dates valid gives Between, a valid
        ''' start only gives _Equals, and an invalid start gives nothing.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
            If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
            ' If EndValue parses to a date earlier than StartValue, it is still stored as given,
            ' because no check swaps or rejects the two ends.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With  m_DataQuery.NewQueryCriteria
                    .ColName = "Mod_DT"
                    .Value = CDate(StartValue)
                    .EndValue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With 
                Exit Sub
            ElseIf IsDate(StartValue) Then
                With  m_DataQuery.NewQueryCriteria
                    .ColName = "Mod_DT"
                    .Value = CDate(StartValue)  
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime" 
                End With 
                Exit Sub
            End If

        End Sub

        ''' <summary>
        ''' Fixes TruncDate to True and tags the value as "DateTime", the same as the Creat_DT
        ''' version.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
            With  m_DataQuery.NewQueryCriteria
                .ColName = "Mod_DT"
                .Value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True 
                .DataType = "DateTime"
            End With
        End Sub

        ''' <summary>
        ''' A Date argument always adds a criterion, with no guard.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
            m_DataQuery.AddCriteria("Mod_DT", value , "DateTime", DataqueryOps.GreaterThan)
        End Sub

        ''' <summary>
        ''' Pairs with GreaterThan when a caller needs both bounds set separately instead of through
        ''' the range method.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
            m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
        End Sub


        ''' <summary>
        ''' Adds a null test on Mod_DT with no input to check.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_IsNull()
            m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
        End Sub

#End Region

#Region "Mod_BY Methods "


        ''' <summary>
        ''' Exact match on Mod_BY without the trailing True argument. Text that is blank or Nothing
        ''' adds nothing.
        ''' </summary>
        Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End Sub

        ''' <summary>
        ''' Same text-guard pattern as the Creat_BY methods.
        ''' </summary>
        Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End Sub

        Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End Sub

        Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End Sub

        ''' <summary>
        ''' Passes the trailing True argument, unlike Mod_BY_Equals.
        ''' </summary>
        Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End Sub

        ''' <summary>
        ''' Same option codes and order as SetWhere_Creat_BY. "E" or empty gives plain equality, and
        ''' "EW" with value "son" adds an EndsWith criterion.
        ''' </summary>
        Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equal
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'Ends With
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equal No Case
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub

        ''' <summary>
        ''' Adds a null test on Mod_BY with no input to check.
        ''' </summary>
        Public Sub SetWhere_Mod_BY_IsNull()
            m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
 
        End Sub
#End Region

#Region "Activ_YN Methods "


        ''' <summary>
        ''' The value is passed as given, with no check that it is a single letter, so any non-blank
        ''' text such as "Yes" is compared as it is.
        ''' </summary>
        Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End Sub

        ''' <summary>
        ''' Contains is accepted here as for any text column, so a value such as "Y" also matches
        ''' longer stored text that holds that letter.
        ''' </summary>
        Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End Sub

        Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End Sub

        Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End Sub

        Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End Sub

        ''' <summary>
        ''' Routes by option code like the other text columns. A blank value stops the call before
        ''' the code is even looked at.
        ''' </summary>
        Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equal
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'Ends With
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equal No Case
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub

        ''' <summary>
        ''' Adds a null test on Activ_YN with no input to check.
        ''' </summary>
        Public Sub SetWhere_Activ_YN_IsNull()
            m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
 
        End Sub
#End Region

#Region "Name_TX Methods "


        ''' <summary>
        ''' Exact match on Name_TX. Whitespace inside or around the value is kept.
        ''' </summary>
        Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End Sub

        ''' <summary>
        ''' Contains with the trailing True argument. Blank or Nothing input adds nothing.
        ''' </summary>
        Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End Sub

        Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End Sub

        Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End Sub

        Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End Sub

        ''' <summary>
        ''' Typical entry point when a search box and an operator choice come from the same caller,
        ''' for example ("wid", "C") adds a Contains criterion.
        ''' </summary>
        Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equal
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'Ends With
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equal No Case
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub

        ''' <summary>
        ''' Adds a null test on Name_TX with no input to check.
        ''' </summary>
        Public Sub SetWhere_Name_TX_IsNull()
            m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
 
        End Sub
#End Region

#Region "ItemNum Methods "


        ''' <summary>
        ''' ItemNum is treated as text even though the name suggests a number, so "0042" and "42"
        ''' are different values here and no numeric check applies.
        ''' </summary>
        Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
        End Sub

        Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
        End Sub

        ''' <summary>
        ''' StartsWith on ItemNum with True passed, a prefix search on the stored text.
        ''' </summary>
        Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)
        End Sub

        Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
        End Sub

        Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
        End Sub

        ''' <summary>
        ''' Same routing as the other text columns. An unrecognised code such as "X" leaves ItemNum
        ''' unfiltered.
        ''' </summary>
        Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equal
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'Ends With
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equal No Case
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub

        ''' <summary>
        ''' Adds a null test on ItemNum with no input to check.
        ''' </summary>
        Public Sub SetWhere_ItemNum_IsNull()
            m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNull)
 
        End Sub
#End Region

#Region "Base_Name_TX Methods "


        ''' <summary>
        ''' Exact match on Base_Name_TX, using the same guard as the other text columns.
        ''' </summary>
        Public Sub SetWhere_Base_Name_TX_Equals(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Base_Name_TX", value, "String", DataqueryOps._Equals)
        End Sub

        Public Sub SetWhere_Base_Name_TX_Contains(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Base_Name_TX", value, "String", DataqueryOps.Contains, True)
        End Sub

        Public Sub SetWhere_Base_Name_TX_StartsWith(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Base_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End Sub

        Public Sub SetWhere_Base_Name_TX_EndsWith(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Base_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End Sub

        Public Sub SetWhere_Base_Name_TX_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("Base_Name_TX", value, "String", DataqueryOps._Equals, True)
        End Sub

        ''' <summary>
        ''' Same code table: "C", "E" or empty, "SW", "EW", then "ENC".
        ''' </summary>
        Public Sub SetWhere_Base_Name_TX(ByVal value As String, ByVal QueryOption As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("Base_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equal
                m_DataQuery.AddCriteria("Base_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Base_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'Ends With
                m_DataQuery.AddCriteria("Base_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equal No Case
                m_DataQuery.AddCriteria("Base_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub

        ''' <summary>
        ''' Adds a null test on Base_Name_TX with no input to check.
        ''' </summary>
        Public Sub SetWhere_Base_Name_TX_IsNull()
            m_DataQuery.AddCriteria("Base_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
 
        End Sub
#End Region

#Region "BaseItemNum Methods "


        ''' <summary>
        ''' Text comparison like ItemNum. Leading zeros and surrounding spaces are significant.
        ''' </summary>
        Public Sub SetWhere_BaseItemNum_Equals(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("BaseItemNum", value, "String", DataqueryOps._Equals)
        End Sub

        Public Sub SetWhere_BaseItemNum_Contains(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("BaseItemNum", value, "String", DataqueryOps.Contains, True)
        End Sub

        Public Sub SetWhere_BaseItemNum_StartsWith(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("BaseItemNum", value, "String", DataqueryOps.StartsWith, True)
        End Sub

        Public Sub SetWhere_BaseItemNum_EndsWith(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("BaseItemNum", value, "String", DataqueryOps.EndsWith, True)
        End Sub

        Public Sub SetWhere_BaseItemNum_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            m_DataQuery.AddCriteria("BaseItemNum", value, "String", DataqueryOps._Equals, True)
        End Sub

        ''' <summary>
        ''' Routes BaseItemNum by the same option codes. Nothing or blank text adds no criterion.
        ''' </summary>
        Public Sub SetWhere_BaseItemNum(ByVal value As String, ByVal QueryOption As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("BaseItemNum", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equal
                m_DataQuery.AddCriteria("BaseItemNum", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("BaseItemNum", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'Ends With
                m_DataQuery.AddCriteria("BaseItemNum", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equal No Case
                m_DataQuery.AddCriteria("BaseItemNum", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub

        ''' <summary>
        ''' Adds a null test on BaseItemNum with no input to check.
        ''' </summary>
        Public Sub SetWhere_BaseItemNum_IsNull()
            m_DataQuery.AddCriteria("BaseItemNum", String.Empty, "String", DataqueryOps.IsNull)
 
        End Sub
#End Region

#Region "Reg_Price_NR Methods "

        ''' <summary>
        ''' A price of exactly zero cannot be matched here because the guard drops it. "9.99"
        ''' becomes 9.99D.
        ''' </summary>
        Public Sub SetWhere_Reg_Price_NR_Equals(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub
            m_DataQuery.AddCriteria("Reg_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub


        ''' <summary>
        ''' "0" is accepted, so this can keep only prices above zero. The price text is passed
        ''' unconverted.
        ''' </summary>
        Public Sub SetWhere_Reg_Price_NR_GreaterThan(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
            m_DataQuery.AddCriteria("Reg_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub


        ''' <summary>
        ''' Adds a null test on Reg_Price_NR with no input to check.
        ''' </summary>
        Public Sub SetWhere_Reg_Price_NR_IsNull()
            m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub


#End Region

#Region "Invoice_Dtl_ID Methods "

        ''' <summary>
        ''' Numeric Equals with the zero guard, so an ID of 0 is treated like no filter at all.
        ''' </summary>
        Public Sub SetWhere_Invoice_Dtl_ID_Equals(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub
            m_DataQuery.AddCriteria("Invoice_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub


        ''' <summary>
        ''' Accepts any numeric text, including zero and negatives, and passes it as the raw string.
        ''' </summary>
        Public Sub SetWhere_Invoice_Dtl_ID_GreaterThan(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
            m_DataQuery.AddCriteria("Invoice_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub


        ''' <summary>
        ''' Adds a null test on Invoice_Dtl_ID with no input to check.
        ''' </summary>
        Public Sub SetWhere_Invoice_Dtl_ID_IsNull()
            m_DataQuery.AddCriteria("Invoice_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub


#End Region

#Region "Reg_Kit_Dtl_Price_NR Methods "

        ''' <summary>
        ''' Same numeric rules as Reg_Price_NR: zero and blank are ignored, and other numeric text
        ''' is converted with CDec.
        ''' </summary>
        Public Sub SetWhere_Reg_Kit_Dtl_Price_NR_Equals(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub
            m_DataQuery.AddCriteria("Reg_Kit_Dtl_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub


        ''' <summary>
        ''' Passes the price text unconverted under the "Decimal" tag.
        ''' </summary>
        Public Sub SetWhere_Reg_Kit_Dtl_Price_NR_GreaterThan(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
            m_DataQuery.AddCriteria("Reg_Kit_Dtl_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub


        ''' <summary>
        ''' Adds a null test on Reg_Kit_Dtl_Price_NR with no input to check.
        ''' </summary>
        Public Sub SetWhere_Reg_Kit_Dtl_Price_NR_IsNull()
            m_DataQuery.AddCriteria("Reg_Kit_Dtl_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub


#End Region

#Region "Cost_NR Methods "

        ''' <summary>
        ''' A cost of zero cannot be selected through this method, because "0" returns without
        ''' adding anything.
        ''' </summary>
        Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub
            m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub


        ''' <summary>
        ''' Use "0" to keep only rows with a positive cost. The string goes through as typed.
        ''' </summary>
        Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
            If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub


        ''' <summary>
        ''' Adds a null test on Cost_NR with no input to check.
        ''' </summary>
        Public Sub SetWhere_Cost_NR_IsNull()
            m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub


#End Region

End Class
