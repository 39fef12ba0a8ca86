''' <summary>
''' Every SetWhere method adds at most one criterion to m_DataQuery, which comes from
''' BaseQueryHelper. Calls add up, and nothing in this class removes a criterion, so calling two
''' setters, or one setter twice, adds two criteria. A blank or Nothing value makes any setter
''' return without adding anything. That lets a caller pass every search field straight through and
''' have only the filled ones count.
''' </summary>
Public Class V_InventoryItemsByLocationQueryHelper
   Inherits GalriVik.BaseQueryHelper

   ''' <summary>
   ''' Adds a not-equal test on Qty_NR. Unlike the Equals setters this one does not skip zero, so
   ''' "0" adds a not-equal-to-zero criterion.
   ''' </summary>
   Public Sub SetWhere_Qty_NR_NotEqualTo(ByVal value As String)
      ' Nothing is tested before Trim because Trim on Nothing would throw, and OrElse stops at the
      ' first True. Trim only decides whether the text is blank; the untrimmed value is what gets
      ' sent.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      ' Text that IsNumeric rejects, such as "abc", is dropped without any error. CDec below only
      ' ever sees text that passed this check. IsNumeric and CDec both read the text under the
      ' current culture.
      If IsNumeric(value) = False Then Return
      ' The value is converted to Decimal before it is handed over, to match the "Decimal" type
      ' name.
      m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
   End Sub

   ''' <summary>
   ''' Adds an exact match on Item_ID. Blank, non-numeric and zero input all add nothing, so this
   ''' setter cannot select an Item_ID of zero. Use SetWhere_Item_ID_IsNull to find rows with no ID.
   ''' </summary>
   Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
      ' A value of "   " trims to empty and returns at once. " 12 " passes this guard, and its
      ' untrimmed text goes on to IsNumeric and CDec. Both of those accept the surrounding spaces,
      ' so 12D is what reaches the criterion.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      ' This gate has to stay ahead of the CDbl on the next line. Without it, text such as "abc"
      ' would reach CDbl and raise an InvalidCastException instead of being skipped.
      If IsNumeric(value) = False Then Return
      ' The zero test runs on CDbl, so any spelling of zero is skipped. For example "0", "0.00"
      ' and "-0" add nothing, while "0.01" passes and is sent as 0.01D.
      If CDbl(value) = 0 Then Return
      ' The criterion carries a Decimal object, not the caller's text. "12.50" arrives as 12.50D.
      ' A number beyond Decimal's range passes IsNumeric and the zero test but makes CDec throw an
      ' OverflowException.
      m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Adds a greater-than test on Item_ID. Unlike Equals, zero is not skipped, so "0" is sent. The
   ''' text goes on as given, not converted, though it is typed as "Decimal".
   ''' </summary>
   Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
      ' Same Nothing-then-Trim guard as the Equals setter. The OrElse order matters: a Nothing
      ' value must be caught before Trim is called on it.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      ' Negative text such as "-3" passes here, and there is no zero test after this line. So
      ' every numeric threshold, including "0" and "-3", produces a criterion.
      If IsNumeric(value) = False Then Return
      ' The String is passed through exactly as typed. " 5" keeps its leading space and "5.0"
      ' stays "5.0". Any conversion to match the "Decimal" type name is left to AddCriteria.
      m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' Takes no input. String.Empty fills the value argument because an IsNull test compares against
   ''' no value.
   ''' </summary>
   Public Sub SetWhere_Item_ID_IsNull()
      ' There is no argument to validate, so every call appends one IsNull criterion. Calling it
      ' twice appends two identical ones.
      m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Same rules as SetWhere_Item_ID_Equals: blank, non-numeric or zero input adds nothing.
   ''' </summary>
   Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
      ' Same leading guard as every value-taking setter here. The trimmed copy is only inspected
      ' and is never what gets sent.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      ' Anything IsNumeric rejects, such as "A1", returns here before either CDbl or CDec runs.
      If IsNumeric(value) = False Then Return
      ' "0.0" converts to 0 and returns. Filtering Category_ID down to zero is therefore not
      ' possible through this method. Only SetWhere_Category_ID_GreaterThan and
      ' SetWhere_Category_ID_IsNull can reach rows at or below that boundary.
      If CDbl(value) = 0 Then Return
      ' Reached only for numeric, non-zero text. "7" becomes 7D with the _Equals operator and no
      ' trailing argument.
      m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Same rules as SetWhere_Item_ID_GreaterThan: zero is accepted and the text is sent
   ''' unconverted.
   ''' </summary>
   Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
      ' A Nothing value returns here before IsNumeric is asked about it.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      ' Non-numeric text returns here. Numeric text, zero included, falls through unchanged to the
      ' call below.
      If IsNumeric(value) = False Then Return
      ' "10" adds a Category_ID GreaterThan criterion holding the String "10", not a Decimal.
      m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' Takes no input and never returns early. It can be combined with SetWhere_Category_ID_Equals
   ''' on the same helper, and both criteria are then held side by side.
   ''' </summary>
   Public Sub SetWhere_Category_ID_IsNull()
      m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Zero or blank input adds nothing, so a Color_ID of zero cannot be matched here.
   ''' </summary>
   Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
      ' The guard tests Nothing first, so a Nothing value never reaches the Trim call.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      ' The zero test uses CDbl while the value sent uses CDec. For ordinary input they agree: "3"
      ' gives 3.0 for the test and 3D for the criterion.
      If CDbl(value) = 0 Then Return
      ' Only non-zero numeric text arrives here, converted to Decimal before the call.
      m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Accepts zero and negatives. "-1" is sent as the String "-1" with GreaterThan, because no CDbl
   ''' zero test or CDec conversion appears in this method.
   ''' </summary>
   Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      m_DataQuery.AddCriteria("Color_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' Each call appends one IsNull criterion on Color_ID with String.Empty in the value slot.
   ''' </summary>
   Public Sub SetWhere_Color_ID_IsNull()
      m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Exact text match with no trailing True argument. That missing argument is the only thing that
   ''' tells it apart from SetWhere_Name_TX_EqualsNoCase. The text is not trimmed, so " M " and "M"
   ''' send different values.
   ''' </summary>
   Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
      ' The Trim here only decides whether to stop. It does not reject text that is spaces plus a
      ' character, so " x" passes and is sent with its space.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      ' The four-argument form of AddCriteria is used here. The operator is _Equals and no fifth
      ' argument is given.
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True. Plain Equals is the
   ''' only text operator that leaves it off.
   ''' </summary>
   Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
      ' This guard is identical for all five operator variants of Name_TX, so blank input behaves
      ' the same whichever variant is chosen.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      ' No character of the value is altered or escaped here. Whatever pattern handling Contains
      ' needs happens inside AddCriteria.
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' "Sh" sends ("Name_TX", "Sh", "String", StartsWith, True), and the StartsWith code in
   ''' SetWhere_Name_TX produces the same call.
   ''' </summary>
   Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' Produces the same call as the "EW" branch of SetWhere_Name_TX, so either entry point yields
   ''' one identical criterion.
   ''' </summary>
   Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' Calling both this and SetWhere_Name_TX_Equals with the same text appends two Name_TX
   ''' criteria, one with the trailing True and one without.
   ''' </summary>
   Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Picks the text operator from a code. "C" means Contains, "E" means Equals, "SW" means
   ''' StartsWith, "EW" means EndsWith and "ENC" means Equals with the trailing True. Any other code
   ''' adds nothing at all, and that includes an unlisted spelling.
   ''' </summary>
   Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
      ' The blank check runs before QueryOption is examined. A blank value with any code, even
      ' "C", therefore adds nothing.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      ' Codes are compared as whole strings and are not trimmed, so " C" with a leading space
      ' matches no branch and adds nothing.
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         ' An empty QueryOption ends up here because this is the first branch that tests for it.
         ' VB's string = also treats Nothing as equal to String.Empty, so a Nothing option gives
         ' this Equals without the trailing True. Moving this branch below the "ENC" one would
         ' change what an empty option does.
         m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         ' The "SW" code maps to StartsWith with the trailing True, matching
         ' SetWhere_Name_TX_StartsWith.
         m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         ' The "EW" code maps to EndsWith with the trailing True, matching
         ' SetWhere_Name_TX_EndsWith.
         m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         ' Uses the same Equals operator as the "E" branch. The trailing True is the only
         ' difference, as in SetWhere_Name_TX_EqualsNoCase.
         m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Matches rows whose Name_TX is null. String.Empty fills the unused value argument.
   ''' </summary>
   Public Sub SetWhere_Name_TX_IsNull()
      ' No value is read, so this setter is not subject to the blank-skip rule. Each call adds one
      ' criterion.
      m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Mfg_ID follows the numeric ID rules: blank, non-numeric and zero input all add nothing.
   ''' </summary>
   Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
      ' A Nothing value returns here, before Trim, IsNumeric or CDbl can see it.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      ' "-0.0" converts to 0 and returns. "-5" is non-zero and goes on to be sent as -5D.
      If CDbl(value) = 0 Then Return
      ' Only reached for numeric, non-zero text. The Decimal produced by CDec is what the
      ' criterion holds.
      m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Accepts "0", so a GreaterThan-zero test on Mfg_ID is possible here. The text is sent
   ''' unconverted.
   ''' </summary>
   Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Mfg_ID with String.Empty filling the value argument.
   ''' </summary>
   Public Sub SetWhere_Mfg_ID_IsNull()
      m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Ref_Unit_CD is filtered as a Decimal, so a code given as non-numeric text is dropped here.
   ''' Compare Ref_Bin_Type_CD, which is matched as text.
   ''' </summary>
   Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
      ' A Nothing value returns before Trim; a whitespace-only code returns after it.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      ' A code given as letters, such as "EA", stops here. Only numeric codes go further.
      If IsNumeric(value) = False Then Return
      ' A code of "0" is treated like a blank and adds nothing.
      If CDbl(value) = 0 Then Return
      ' "2" becomes 2D with _Equals. The "Decimal" type name matches the converted object.
      m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Zero is accepted and the text is sent unconverted, as for the other GreaterThan setters.
   ''' </summary>
   Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
      ' Same blank guard as the Equals setter for Ref_Unit_CD.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      ' Numeric text passes whatever its sign or size, including "0".
      If IsNumeric(value) = False Then Return
      ' The text is forwarded as given, so "002" stays the String "002".
      m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' No input. Each call appends an IsNull criterion on Ref_Unit_CD.
   ''' </summary>
   Public Sub SetWhere_Ref_Unit_CD_IsNull()
      m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Size_TX is matched as text, so a size like "08" is sent exactly as typed and not turned into
   ''' 8.
   ''' </summary>
   Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
      ' A Nothing or whitespace-only size returns here. Any other text passes, numeric or not.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      ' No IsNumeric or zero test applies to this text column, so "0" is sent as the String "0".
      m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Passes the raw size text with Contains and the trailing True. "XL" would send "XL" unchanged.
   ''' </summary>
   Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' StartsWith with the trailing True. The same call is made by the "SW" branch of
   ''' SetWhere_Size_TX.
   ''' </summary>
   Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' EndsWith with the trailing True. The same call is made by the "EW" branch of
   ''' SetWhere_Size_TX.
   ''' </summary>
   Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' Uses _Equals like SetWhere_Size_TX_Equals, differing only by the fifth argument True.
   ''' </summary>
   Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Uses the same option codes and branch order as SetWhere_Name_TX. An empty or Nothing option
   ''' gives the plain Equals, and an unknown code adds nothing.
   ''' </summary>
   Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
      ' The option code is not read until the value passes this guard.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      ' "C" selects Contains with the trailing True.
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         ' Calling with "E" gives exactly the criterion SetWhere_Size_TX_Equals would add.
         m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         ' An "ENC" code gives exactly the criterion SetWhere_Size_TX_EqualsNoCase would add.
         m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Size_TX. String.Empty fills the value argument.
   ''' </summary>
   Public Sub SetWhere_Size_TX_IsNull()
      m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Exact match on Style_TX with no fifth argument. The text goes through unchanged after the
   ''' blank guard.
   ''' </summary>
   Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Contains on Style_TX with the trailing True. The value is forwarded as given.
   ''' </summary>
   Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' StartsWith on Style_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' EndsWith on Style_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' Same _Equals operator as SetWhere_Style_TX_Equals. The added True is the only difference
   ''' between the two calls.
   ''' </summary>
   Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Uses the same option codes and branch order as SetWhere_Name_TX.
   ''' </summary>
   Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
      ' A blank value ends the call whatever QueryOption holds.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      ' Branches are tested in order and only the first match runs, so exactly one criterion or
      ' none is added per call.
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         ' Also reached for an empty or Nothing option, because this branch's String.Empty test
         ' comes first.
         m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         ' Reached only for "ENC"; an empty option has already been taken by the "E" branch above.
         m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Style_TX.
   ''' </summary>
   Public Sub SetWhere_Style_TX_IsNull()
      m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Blank, non-numeric or zero input adds nothing.
   ''' </summary>
   Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
      ' A Nothing value is tested before Trim is called on it.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      ' "0" or "0.00" converts to 0 and returns. "4" continues.
      If CDbl(value) = 0 Then Return
      ' "4" becomes 4D with _Equals on Sub_Category_ID.
      m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' "0" passes and is sent as the String "0" with GreaterThan.
   ''' </summary>
   Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' Appends one IsNull criterion on Sub_Category_ID per call.
   ''' </summary>
   Public Sub SetWhere_Sub_Category_ID_IsNull()
      m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Blank, non-numeric or zero input adds nothing, so Dept_ID zero cannot be matched here.
   ''' </summary>
   Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
      ' A Nothing value returns before Trim runs.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      ' A department number of zero is skipped here, the same as blank input.
      If CDbl(value) = 0 Then Return
      ' Non-zero numeric text is converted with CDec, so "15" is sent as 15D.
      m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Zero and negative thresholds are kept. The text goes on unconverted.
   ''' </summary>
   Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Dept_ID.
   ''' </summary>
   Public Sub SetWhere_Dept_ID_IsNull()
      m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Exact match on Category_Name_Tx. The value is forwarded untrimmed, with no fifth argument.
   ''' </summary>
   Public Sub SetWhere_Category_Name_Tx_Equals(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Contains on Category_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Category_Name_Tx_Contains(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' StartsWith on Category_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Category_Name_Tx_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' EndsWith on Category_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Category_Name_Tx_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' _Equals on Category_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Category_Name_Tx_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Uses the same option codes and branch order as SetWhere_Name_TX.
   ''' </summary>
   Public Sub SetWhere_Category_Name_Tx(ByVal value As String, ByVal QueryOption As String)
      ' A blank value stops here before any option code is compared.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Category_Name_Tx.
   ''' </summary>
   Public Sub SetWhere_Category_Name_Tx_IsNull()
      m_DataQuery.AddCriteria("Category_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Exact match on Dept_Name_Tx with no fifth argument.
   ''' </summary>
   Public Sub SetWhere_Dept_Name_Tx_Equals(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Contains on Dept_Name_Tx. "Hard" sends the String "Hard" with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Dept_Name_Tx_Contains(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' StartsWith on Dept_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Dept_Name_Tx_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' EndsWith on Dept_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Dept_Name_Tx_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' _Equals on Dept_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Dept_Name_Tx_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Uses the same option codes and branch order as SetWhere_Name_TX.
   ''' </summary>
   Public Sub SetWhere_Dept_Name_Tx(ByVal value As String, ByVal QueryOption As String)
      ' Only one criterion at most is added, chosen by the first branch whose code matches.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Dept_Name_Tx.
   ''' </summary>
   Public Sub SetWhere_Dept_Name_Tx_IsNull()
      m_DataQuery.AddCriteria("Dept_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' A Value_Nr of zero is skipped like a blank, so this setter cannot select zero-valued rows.
   ''' </summary>
   Public Sub SetWhere_Value_Nr_Equals(ByVal value As String)
      ' A Nothing value returns before Trim is called on it.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      ' "0.00" converts to 0 and returns. "0.01" is non-zero and goes on as 0.01D.
      If CDbl(value) = 0 Then Return
      ' A Decimal from CDec is sent, so "19.990" arrives as 19.990D.
      m_DataQuery.AddCriteria("Value_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' "0" is sent here, so a greater-than-zero test on Value_Nr is possible even though Equals
   ''' refuses zero.
   ''' </summary>
   Public Sub SetWhere_Value_Nr_GreaterThan(ByVal value As String)
      ' Same blank guard as the Equals setter for Value_Nr.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      ' "0" arrives here as the String "0", giving a greater-than-zero test.
      m_DataQuery.AddCriteria("Value_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Value_Nr.
   ''' </summary>
   Public Sub SetWhere_Value_Nr_IsNull()
      m_DataQuery.AddCriteria("Value_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' A zero quantity is skipped like a blank, so this setter cannot select zero-quantity rows.
   ''' SetWhere_Qty_NR_NotEqualTo does keep zero.
   ''' </summary>
   Public Sub SetWhere_Qty_Nr_Equals(ByVal value As String)
      ' The column is spelled Qty_Nr in this group and Qty_NR in SetWhere_Qty_NR_NotEqualTo; the
      ' two strings differ only in case.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      ' "0" and "-0.0" both return here. "-2" is non-zero and is sent as -2D.
      If CDbl(value) = 0 Then Return
      ' Only non-zero numeric text reaches this call.
      m_DataQuery.AddCriteria("Qty_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Zero is accepted, so "0" adds a greater-than-zero test on Qty_Nr.
   ''' </summary>
   Public Sub SetWhere_Qty_Nr_GreaterThan(ByVal value As String)
      ' Same blank guard as the Equals setter for Qty_Nr.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      ' Combining this with SetWhere_Qty_NR_NotEqualTo appends two separate criteria; neither
      ' replaces the other.
      m_DataQuery.AddCriteria("Qty_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Qty_Nr.
   ''' </summary>
   Public Sub SetWhere_Qty_Nr_IsNull()
      m_DataQuery.AddCriteria("Qty_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Exact match on SubCategory_Name_Tx with no fifth argument.
   ''' </summary>
   Public Sub SetWhere_SubCategory_Name_Tx_Equals(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Contains on SubCategory_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_SubCategory_Name_Tx_Contains(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' StartsWith on SubCategory_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_SubCategory_Name_Tx_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' EndsWith on SubCategory_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_SubCategory_Name_Tx_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' _Equals on SubCategory_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_SubCategory_Name_Tx_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Uses the same option codes and branch order as SetWhere_Name_TX.
   ''' </summary>
   Public Sub SetWhere_SubCategory_Name_Tx(ByVal value As String, ByVal QueryOption As String)
      ' Blank values stop here, so an option code given alone adds nothing.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on SubCategory_Name_Tx.
   ''' </summary>
   Public Sub SetWhere_SubCategory_Name_Tx_IsNull()
      m_DataQuery.AddCriteria("SubCategory_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Exact match on Unit_Name_TX. The untrimmed value is sent with no fifth argument.
   ''' </summary>
   Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Contains on Unit_Name_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' StartsWith on Unit_Name_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' EndsWith on Unit_Name_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' _Equals on Unit_Name_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Uses the same option codes and branch order as SetWhere_Name_TX.
   ''' </summary>
   Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
      ' After this guard, exactly one of the five branches runs or none does.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Unit_Name_TX.
   ''' </summary>
   Public Sub SetWhere_Unit_Name_TX_IsNull()
      m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Blank, non-numeric or zero input adds nothing, so passing "0" for Warehouse_ID leaves the
   ''' warehouse unfiltered.
   ''' </summary>
   Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
      ' A Nothing value returns before Trim runs.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      ' CDbl("0") is 0, so the method returns and the warehouse stays unfiltered.
      If CDbl(value) = 0 Then Return
      ' Non-zero numeric text such as "3" is sent as 3D with _Equals.
      m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Unlike the Equals setter, "0" passes here and becomes a GreaterThan criterion on the String
   ''' "0".
   ''' </summary>
   Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Warehouse_ID.
   ''' </summary>
   Public Sub SetWhere_Warehouse_ID_IsNull()
      m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Exact match on Warehouse_Name_TX with no fifth argument.
   ''' </summary>
   Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Contains on Warehouse_Name_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' StartsWith on Warehouse_Name_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' EndsWith on Warehouse_Name_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' _Equals on Warehouse_Name_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Uses the same option codes and branch order as SetWhere_Name_TX.
   ''' </summary>
   Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
      ' A blank value stops here whatever option code is given.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Warehouse_Name_TX.
   ''' </summary>
   Public Sub SetWhere_Warehouse_Name_TX_IsNull()
      m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Exact match on Mfg_Name_Tx with no fifth argument.
   ''' </summary>
   Public Sub SetWhere_Mfg_Name_Tx_Equals(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Contains on Mfg_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Mfg_Name_Tx_Contains(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' StartsWith on Mfg_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Mfg_Name_Tx_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' EndsWith on Mfg_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Mfg_Name_Tx_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' _Equals on Mfg_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Mfg_Name_Tx_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Uses the same option codes and branch order as SetWhere_Name_TX.
   ''' </summary>
   Public Sub SetWhere_Mfg_Name_Tx(ByVal value As String, ByVal QueryOption As String)
      ' Codes are compared untrimmed, so "SW " with a trailing space matches nothing and adds
      ' nothing.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Mfg_Name_Tx.
   ''' </summary>
   Public Sub SetWhere_Mfg_Name_Tx_IsNull()
      m_DataQuery.AddCriteria("Mfg_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' ItemNo is matched as text, so leading zeros stay. For example "007" is sent as "007", not 7
   ''' as a numeric ID setter would convert it.
   ''' </summary>
   Public Sub SetWhere_ItemNo_Equals(ByVal value As String)
      ' No IsNumeric or zero test applies, so an item number of "0" is sent as text.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Contains on ItemNo. "07" matches inside "A07B" or "007", and the text is forwarded unchanged.
   ''' </summary>
   Public Sub SetWhere_ItemNo_Contains(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' StartsWith on ItemNo with the trailing True.
   ''' </summary>
   Public Sub SetWhere_ItemNo_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' EndsWith on ItemNo with the trailing True.
   ''' </summary>
   Public Sub SetWhere_ItemNo_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' _Equals on ItemNo with the trailing True.
   ''' </summary>
   Public Sub SetWhere_ItemNo_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Uses the same option codes and branch order as SetWhere_Name_TX.
   ''' </summary>
   Public Sub SetWhere_ItemNo(ByVal value As String, ByVal QueryOption As String)
      ' A blank item number stops here before any option code is compared.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on ItemNo.
   ''' </summary>
   Public Sub SetWhere_ItemNo_IsNull()
      m_DataQuery.AddCriteria("ItemNo", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Exact match on color_name_tx. The column name is passed in lower case exactly as written.
   ''' </summary>
   Public Sub SetWhere_color_name_tx_Equals(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("color_name_tx", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Contains on color_name_tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_color_name_tx_Contains(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("color_name_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' StartsWith on color_name_tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_color_name_tx_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("color_name_tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' EndsWith on color_name_tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_color_name_tx_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("color_name_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' _Equals on color_name_tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_color_name_tx_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("color_name_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Uses the same option codes and branch order as SetWhere_Name_TX.
   ''' </summary>
   Public Sub SetWhere_color_name_tx(ByVal value As String, ByVal QueryOption As String)
      ' Only the first matching code runs, so one call adds one criterion at most.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("color_name_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("color_name_tx", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("color_name_tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("color_name_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("color_name_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on color_name_tx.
   ''' </summary>
   Public Sub SetWhere_color_name_tx_IsNull()
      m_DataQuery.AddCriteria("color_name_tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' A price of zero is skipped like a blank, so this setter cannot find zero-priced items. Use
   ''' SetWhere_Sell_Price_Nr_IsNull for missing prices.
   ''' </summary>
   Public Sub SetWhere_Sell_Price_Nr_Equals(ByVal value As String)
      ' A Nothing price returns before Trim is called on it.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      ' "0.00" converts to 0 and returns. "9.99" goes on as 9.99D.
      If CDbl(value) = 0 Then Return
      ' The converted Decimal is sent, so "1,000" in a culture using commas for grouping arrives
      ' as 1000D if IsNumeric accepted it.
      m_DataQuery.AddCriteria("Sell_Price_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Zero is accepted here, so "0" sends a greater-than-zero price test. The text goes on
   ''' unconverted, as for the other GreaterThan setters.
   ''' </summary>
   Public Sub SetWhere_Sell_Price_Nr_GreaterThan(ByVal value As String)
      ' Same blank guard as the Equals setter for Sell_Price_Nr.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      ' "10" sends the String "10". Any conversion to match the "Decimal" name happens in
      ' AddCriteria.
      m_DataQuery.AddCriteria("Sell_Price_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Sell_Price_Nr.
   ''' </summary>
   Public Sub SetWhere_Sell_Price_Nr_IsNull()
      m_DataQuery.AddCriteria("Sell_Price_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Blank, non-numeric or zero input adds nothing.
   ''' </summary>
   Public Sub SetWhere_Loc_Row_ID_Equals(ByVal value As String)
      ' A Nothing value returns before Trim runs.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      ' A row ID of zero returns here like a blank.
      If CDbl(value) = 0 Then Return
      ' "12" becomes 12D with _Equals on Loc_Row_ID.
      m_DataQuery.AddCriteria("Loc_Row_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Accepts "0" and negatives, and sends the text unconverted.
   ''' </summary>
   Public Sub SetWhere_Loc_Row_ID_GreaterThan(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      m_DataQuery.AddCriteria("Loc_Row_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Loc_Row_ID.
   ''' </summary>
   Public Sub SetWhere_Loc_Row_ID_IsNull()
      m_DataQuery.AddCriteria("Loc_Row_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Exact match on Loc_Row_Name_Tx with no fifth argument.
   ''' </summary>
   Public Sub SetWhere_Loc_Row_Name_Tx_Equals(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Loc_Row_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Contains on Loc_Row_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Loc_Row_Name_Tx_Contains(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Loc_Row_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' StartsWith on Loc_Row_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Loc_Row_Name_Tx_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Loc_Row_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' EndsWith on Loc_Row_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Loc_Row_Name_Tx_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Loc_Row_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' _Equals on Loc_Row_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Loc_Row_Name_Tx_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Loc_Row_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Uses the same option codes and branch order as SetWhere_Name_TX.
   ''' </summary>
   Public Sub SetWhere_Loc_Row_Name_Tx(ByVal value As String, ByVal QueryOption As String)
      ' A blank value ends the call whatever QueryOption holds.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Loc_Row_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Loc_Row_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Loc_Row_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Loc_Row_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Loc_Row_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Loc_Row_Name_Tx.
   ''' </summary>
   Public Sub SetWhere_Loc_Row_Name_Tx_IsNull()
      m_DataQuery.AddCriteria("Loc_Row_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Blank, non-numeric or zero input adds nothing.
   ''' </summary>
   Public Sub SetWhere_Loc_Level_ID_Equals(ByVal value As String)
      ' A Nothing value returns before Trim runs.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      ' A level ID of zero returns here like a blank.
      If CDbl(value) = 0 Then Return
      ' "2" becomes 2D with _Equals on Loc_Level_ID.
      m_DataQuery.AddCriteria("Loc_Level_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' "0" passes and is sent as the String "0" with GreaterThan.
   ''' </summary>
   Public Sub SetWhere_Loc_Level_ID_GreaterThan(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      m_DataQuery.AddCriteria("Loc_Level_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Loc_Level_ID.
   ''' </summary>
   Public Sub SetWhere_Loc_Level_ID_IsNull()
      m_DataQuery.AddCriteria("Loc_Level_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Exact match on Loc_Level_Name_Tx with no fifth argument.
   ''' </summary>
   Public Sub SetWhere_Loc_Level_Name_Tx_Equals(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Loc_Level_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Contains on Loc_Level_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Loc_Level_Name_Tx_Contains(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Loc_Level_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' StartsWith on Loc_Level_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Loc_Level_Name_Tx_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Loc_Level_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' EndsWith on Loc_Level_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Loc_Level_Name_Tx_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Loc_Level_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' _Equals on Loc_Level_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Loc_Level_Name_Tx_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Loc_Level_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Uses the same option codes and branch order as SetWhere_Name_TX.
   ''' </summary>
   Public Sub SetWhere_Loc_Level_Name_Tx(ByVal value As String, ByVal QueryOption As String)
      ' After this guard, one branch runs or none does, depending on the code.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Loc_Level_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Loc_Level_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Loc_Level_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Loc_Level_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Loc_Level_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Loc_Level_Name_Tx.
   ''' </summary>
   Public Sub SetWhere_Loc_Level_Name_Tx_IsNull()
      m_DataQuery.AddCriteria("Loc_Level_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Blank, non-numeric or zero input adds nothing.
   ''' </summary>
   Public Sub SetWhere_Loc_Bin_ID_Equals(ByVal value As String)
      ' A Nothing value returns before Trim runs.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      ' A bin ID of zero returns here like a blank.
      If CDbl(value) = 0 Then Return
      ' "8" becomes 8D with _Equals on Loc_Bin_ID.
      m_DataQuery.AddCriteria("Loc_Bin_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Zero and negative thresholds pass. The text is sent as given.
   ''' </summary>
   Public Sub SetWhere_Loc_Bin_ID_GreaterThan(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      m_DataQuery.AddCriteria("Loc_Bin_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Loc_Bin_ID.
   ''' </summary>
   Public Sub SetWhere_Loc_Bin_ID_IsNull()
      m_DataQuery.AddCriteria("Loc_Bin_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Exact match on Loc_Bin_Name_Tx with no fifth argument.
   ''' </summary>
   Public Sub SetWhere_Loc_Bin_Name_Tx_Equals(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Loc_Bin_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Contains on Loc_Bin_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Loc_Bin_Name_Tx_Contains(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Loc_Bin_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' StartsWith on Loc_Bin_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Loc_Bin_Name_Tx_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Loc_Bin_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' EndsWith on Loc_Bin_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Loc_Bin_Name_Tx_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Loc_Bin_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' _Equals on Loc_Bin_Name_Tx with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Loc_Bin_Name_Tx_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Loc_Bin_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Uses the same option codes and branch order as SetWhere_Name_TX.
   ''' </summary>
   Public Sub SetWhere_Loc_Bin_Name_Tx(ByVal value As String, ByVal QueryOption As String)
      ' A blank bin name stops here before any code is compared.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Loc_Bin_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Loc_Bin_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Loc_Bin_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Loc_Bin_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Loc_Bin_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Loc_Bin_Name_Tx.
   ''' </summary>
   Public Sub SetWhere_Loc_Bin_Name_Tx_IsNull()
      m_DataQuery.AddCriteria("Loc_Bin_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Ref_Bin_Type_CD is matched as text, unlike Ref_Unit_CD. A code here is never checked with
   ''' IsNumeric, and "0" is sent like any other text.
   ''' </summary>
   Public Sub SetWhere_Ref_Bin_Type_CD_Equals(ByVal value As String)
      ' The only guard is the Nothing and blank test; letters and digits are both accepted.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      ' The code is sent as text, so "01" and "1" send different values.
      m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Contains on Ref_Bin_Type_CD with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Ref_Bin_Type_CD_Contains(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' StartsWith on Ref_Bin_Type_CD with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Ref_Bin_Type_CD_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' EndsWith on Ref_Bin_Type_CD with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Ref_Bin_Type_CD_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' _Equals on Ref_Bin_Type_CD with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Ref_Bin_Type_CD_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Uses the same option codes and branch order as SetWhere_Name_TX.
   ''' </summary>
   Public Sub SetWhere_Ref_Bin_Type_CD(ByVal value As String, ByVal QueryOption As String)
      ' A blank code stops here whatever option is given.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Ref_Bin_Type_CD.
   ''' </summary>
   Public Sub SetWhere_Ref_Bin_Type_CD_IsNull()
      m_DataQuery.AddCriteria("Ref_Bin_Type_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Exact match on Ref_Bin_Type_Name_TX with no fifth argument.
   ''' </summary>
   Public Sub SetWhere_Ref_Bin_Type_Name_TX_Equals(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Ref_Bin_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Contains on Ref_Bin_Type_Name_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Ref_Bin_Type_Name_TX_Contains(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Ref_Bin_Type_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' StartsWith on Ref_Bin_Type_Name_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Ref_Bin_Type_Name_TX_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Ref_Bin_Type_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' EndsWith on Ref_Bin_Type_Name_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Ref_Bin_Type_Name_TX_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Ref_Bin_Type_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' _Equals on Ref_Bin_Type_Name_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Ref_Bin_Type_Name_TX_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Ref_Bin_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Uses the same option codes and branch order as SetWhere_Name_TX.
   ''' </summary>
   Public Sub SetWhere_Ref_Bin_Type_Name_TX(ByVal value As String, ByVal QueryOption As String)
      ' After this guard, the first matching code decides the single criterion added.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Ref_Bin_Type_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Ref_Bin_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Ref_Bin_Type_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Ref_Bin_Type_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Ref_Bin_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Ref_Bin_Type_Name_TX.
   ''' </summary>
   Public Sub SetWhere_Ref_Bin_Type_Name_TX_IsNull()
      m_DataQuery.AddCriteria("Ref_Bin_Type_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Blank, non-numeric or zero input adds nothing, so Warehouse_Location_ID zero cannot be
   ''' matched here.
   ''' </summary>
   Public Sub SetWhere_Warehouse_Location_ID_Equals(ByVal value As String)
      ' A Nothing value returns before Trim runs.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      ' "0" returns here, so the location stays unfiltered by this call.
      If CDbl(value) = 0 Then Return
      ' "21" becomes 21D with _Equals on Warehouse_Location_ID.
      m_DataQuery.AddCriteria("Warehouse_Location_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' "0" passes and is sent as the String "0" with GreaterThan.
   ''' </summary>
   Public Sub SetWhere_Warehouse_Location_ID_GreaterThan(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If IsNumeric(value) = False Then Return
      m_DataQuery.AddCriteria("Warehouse_Location_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Warehouse_Location_ID.
   ''' </summary>
   Public Sub SetWhere_Warehouse_Location_ID_IsNull()
      m_DataQuery.AddCriteria("Warehouse_Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
   End Sub

   ''' <summary>
   ''' Exact match on Location_Name_TX with no fifth argument.
   ''' </summary>
   Public Sub SetWhere_Location_Name_TX_Equals(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Contains on Location_Name_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Location_Name_TX_Contains(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   ''' <summary>
   ''' StartsWith on Location_Name_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Location_Name_TX_StartsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   ''' <summary>
   ''' EndsWith on Location_Name_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Location_Name_TX_EndsWith(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   ''' <summary>
   ''' _Equals on Location_Name_TX with the trailing True.
   ''' </summary>
   Public Sub SetWhere_Location_Name_TX_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Uses the same option codes and branch order as SetWhere_Name_TX.
   ''' </summary>
   Public Sub SetWhere_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)
      ' A blank name stops here before the option code is read.
      If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim())) = True Then Return
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Appends an IsNull criterion on Location_Name_TX. Like every setter in this class, it adds to
   ''' m_DataQuery and never clears earlier criteria.
   ''' </summary>
   Public Sub SetWhere_Location_Name_TX_IsNull()
      m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

End Class
