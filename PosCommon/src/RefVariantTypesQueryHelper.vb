Imports GalriVik

''' <summary>
''' Builds filters on the variant type reference table's columns, one group of SetWhere methods per
''' column. Most string and date setters skip null, empty or whitespace-only input, so an unset
''' search field adds no filter.
''' </summary>
Public Class RefVariantTypesQueryHelper
Inherits BaseQueryHelper
#Region  "Methods and Functions"
        ''' <summary> 
        ''' Set criteria for query parameter Ref_Variant_Type_CD Not equall to 'VariantCD'.
        ''' </summary> 
        Public Sub SetWhere_Ref_Variant_Type_CD_Not_Equal_To(ByVal VariantCD As String)
             
                ' Unlike the other string setters, this one has no null or blank guard: VariantCD
                ' goes into the criteria as given, even when it is Nothing or empty. It is also
                ' the only setter that sets the And condition explicitly.
                Dim tmpCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                tmpCrit.colname = "Ref_Variant_Type_CD"
                tmpCrit.op = DataqueryOps.NotEqual
                tmpCrit.value = VariantCD
                tmpCrit.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
            
        End Sub

   
        ''' <summary> 
        ''' Set criteria for query parameter Ref_Variant_Type_CD Equals
        ''' </summary> 
        Public Sub SetWhere_Ref_Variant_Type_CD_Equals(ByVal value As String)
            ' A whitespace-only value is skipped, but a value that passes is sent untrimmed. For
            ' example, " AB " is matched with its spaces.
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps._Equals)

            End If

        End Sub

        ''' <summary> 
        ''' Set criteria for query parameter Ref_Variant_Type_CD Contains
        ''' </summary> 
        Public Sub SetWhere_Ref_Variant_Type_CD_Contains(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                ' Differs from Equals only in the operator and the trailing True flag. The same
                ' flag is all that separates EqualsNoCase from Equals.
                m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.Contains, True)

            End If

        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Ref_Variant_Type_CD StartsWith
        ''' </summary> 
        Public Sub SetWhere_Ref_Variant_Type_CD_StartsWith(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.StartsWith, True)

            End If


        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Ref_Variant_Type_CD EndsWith
        ''' </summary> 
        Public Sub SetWhere_Ref_Variant_Type_CD_EndsWith(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.EndsWith, True)

            End If


        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Ref_Variant_Type_CD EqualsNoCase
        ''' </summary> 
        Public Sub SetWhere_Ref_Variant_Type_CD_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                ' Same operator as Equals. Only the trailing True flag sets this method apart.
                m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps._Equals, True)

            End If


        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Ref_Variant_Type_CD with QueryOption
        ''' </summary> 
        Public Sub SetWhere_Ref_Variant_Type_CD(ByVal value As String, ByVal QueryOption As String)
            ' Options are compared case-sensitively. "E" or an empty option gives a plain Equal,
            ' "ENC" gives Equal with the True flag, and "C", "SW" and "EW" give the pattern
            ' operators. Any other option adds no filter. Because VB compares a Nothing string as
            ' equal to String.Empty, a Nothing option also gives a plain Equal.
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps._Equals, True)
                End If

            End If

        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Ref_Variant_Type_CD IN_List with Values
        ''' </summary> 
        Public Sub SetWhere_Ref_Variant_Type_CD_IN_List(ByVal values As List(Of String))
            ' values must not be Nothing, because Count is read without a check. An empty list
            ' adds no filter at all. It does not produce a filter that matches nothing.
            If values.Count > 0 Then
                ' The fields are set on the object NewQueryCriteria returns. No AddCriteria call
                ' follows.
                Dim tmpCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                tmpCrit.colname = "Ref_Variant_Type_CD"
                tmpCrit.op = DataqueryOps.InQuery
                tmpCrit.StaticInValues = values
            End If
        End Sub

        ''' <summary> 
        ''' Set criteria for query parameter Ref_Variant_Type_CD IsNull
        ''' </summary> 
        Public Sub SetWhere_Ref_Variant_Type_CD_IsNull()
            ' A null test has no operand, so String.Empty only fills the value argument.
            m_DataQuery.AddCriteria("Ref_Variant_Type_CD", String.Empty, "String", DataqueryOps.IsNull)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Ref_Variant_Type_CD IsNotNull
        ''' </summary> 
        Public Sub SetWhere_Ref_Variant_Type_CD_IsNotNull()
            m_DataQuery.AddCriteria("Ref_Variant_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Name_TX Equals
        ''' </summary> 
        Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

            End If

        End Sub

        ''' <summary> 
        ''' Set criteria for query parameter Name_TX Contains
        ''' </summary> 
        Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)

            End If

        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Name_TX StartsWith
        ''' </summary> 
        Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)

            End If


        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Name_TX EndsWith
        ''' </summary> 
        Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)

            End If


        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Name_TX EqualsNoCase
        ''' </summary> 
        Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

            End If


        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Name_TX with QueryOption
        ''' </summary> 
        Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
            ' Same option mapping as SetWhere_Ref_Variant_Type_CD: "E" or empty (or Nothing) gives
            ' plain Equal, "ENC" gives Equal with the True flag, and unknown options add nothing.
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
        ''' Set criteria for query parameter Name_TX IN_List with Values
        ''' </summary> 
        Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
            ' values must not be Nothing. An empty list adds no filter.
            If values.Count > 0 Then
                Dim tmpCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                tmpCrit.colname = "Name_TX"
                tmpCrit.op = DataqueryOps.InQuery
                tmpCrit.StaticInValues = values
            End If
        End Sub

        ''' <summary> 
        ''' Set criteria for query parameter Name_TX IsNull
        ''' </summary> 
        Public Sub SetWhere_Name_TX_IsNull()
            m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Name_TX IsNotNull
        ''' </summary> 
        Public Sub SetWhere_Name_TX_IsNotNull()
            m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Creat_DT Equals
        ''' </summary> 
        Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
            ' IsDate and CDate both parse with the current culture, so the same text can be a
            ' valid date on one machine and fail on another. Unparseable text is skipped silently.
            ' TruncDate is not set here, so the time part takes part in the match. Use
            ' SetWhere_Creat_DT_DateTrunc to match a whole day.
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)

            End If

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Creat_DT Range
        ''' </summary> 
        Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
            ' This overload always truncates the column to the date.
            SetWhere_Creat_DT_Range(StartValue, EndValue, True)
        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Creat_DT Range
        ''' </summary> 
        Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
            ' A start value is required. With a blank start, no filter is added even when the end
            ' value is a valid date.
            If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
                ' IsDate returns False for Nothing, so a missing end value falls through to the
                ' single-date branch below.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim tmpCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    tmpCrit.colname = "Creat_DT"
                    tmpCrit.value = CDate(StartValue)
                    tmpCrit.Endvalue = CDate(EndValue)
                    tmpCrit.op = DataqueryOps.Between
                    tmpCrit.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    Dim tmpCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    tmpCrit.colname = "Creat_DT"
                    tmpCrit.value = CDate(StartValue)
                    tmpCrit.op = DataqueryOps._Equals
                    tmpCrit.TruncDate = TruncDateField
                    tmpCrit.DataType = "DateTime"
                End If

            End If

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Creat_DT DateTrunc
        ''' </summary> 
        Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
                Dim tmpCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                tmpCrit.colname = "Creat_DT"
                tmpCrit.value = CDate(value)
                tmpCrit.op = DataqueryOps._Equals
                ' TruncDate is forced on, so every row created on that calendar day matches,
                ' whatever its time. A time part in value is still passed in.
                tmpCrit.TruncDate = True
                tmpCrit.DataType = "DateTime"
            End If
        End Sub

        ''' <summary> 
        ''' Set criteria for query parameter Creat_DT GreaterThan
        ''' </summary> 
        Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
            ' This takes a DateTime rather than a string, so there is no parse or blank check. A
            ' default DateTime value is added as a real filter.
            m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Creat_DT LessThan
        ''' </summary> 
        Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
            ' Like GreaterThan, this has no guard. Whatever DateTime is passed becomes a filter.
            m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Creat_DT IsNull
        ''' </summary> 
        Public Sub SetWhere_Creat_DT_IsNull()
            ' Only the operator differs from IsNotNull. The empty value just fills the argument.
            m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Creat_DT IsNotNull
        ''' </summary> 
        Public Sub SetWhere_Creat_DT_IsNotNull()
            m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Creat_BY Equals
        ''' </summary> 
        Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

            End If

        End Sub

        ''' <summary> 
        ''' Set criteria for query parameter Creat_BY Contains
        ''' </summary> 
        Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)

            End If

        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Creat_BY StartsWith
        ''' </summary> 
        Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)

            End If


        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Creat_BY EndsWith
        ''' </summary> 
        Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)

            End If


        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Creat_BY EqualsNoCase
        ''' </summary> 
        Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

            End If


        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Creat_BY with QueryOption
        ''' </summary> 
        Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
            ' Same option mapping as the other string columns. An unknown option silently adds no
            ' filter.
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
                End If

            End If

        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Creat_BY IN_List with Values
        ''' </summary> 
        Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
            ' values must not be Nothing. An empty list adds no filter.
            If values.Count > 0 Then
                Dim tmpCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                tmpCrit.colname = "Creat_BY"
                tmpCrit.op = DataqueryOps.InQuery
                tmpCrit.StaticInValues = values
            End If
        End Sub

        ''' <summary> 
        ''' Set criteria for query parameter Creat_BY IsNull
        ''' </summary> 
        Public Sub SetWhere_Creat_BY_IsNull()
            m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Creat_BY IsNotNull
        ''' </summary> 
        Public Sub SetWhere_Creat_BY_IsNotNull()
            m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Mod_DT Equals
        ''' </summary> 
        Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
            ' The parse is culture-dependent and there is no truncation, so the time part takes
            ' part in the match.
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)

            End If

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Mod_DT Range
        ''' </summary> 
        Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
            ' This overload always truncates the column to the date.
            SetWhere_Mod_DT_Range(StartValue, EndValue, True)
        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Mod_DT Range
        ''' </summary> 
        Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
            ' The start value is required. An end value alone adds no filter.
            If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim tmpCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    tmpCrit.colname = "Mod_DT"
                    tmpCrit.value = CDate(StartValue)
                    tmpCrit.Endvalue = CDate(EndValue)
                    tmpCrit.op = DataqueryOps.Between
                    tmpCrit.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    Dim tmpCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    tmpCrit.colname = "Mod_DT"
                    tmpCrit.value = CDate(StartValue)
                    tmpCrit.op = DataqueryOps._Equals
                    tmpCrit.TruncDate = TruncDateField
                    tmpCrit.DataType = "DateTime"
                End If

            End If

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Mod_DT DateTrunc
        ''' </summary> 
        Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
                Dim tmpCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                tmpCrit.colname = "Mod_DT"
                tmpCrit.value = CDate(value)
                tmpCrit.op = DataqueryOps._Equals
                ' Forced truncation means any time on that day matches.
                tmpCrit.TruncDate = True
                tmpCrit.DataType = "DateTime"
            End If
        End Sub

        ''' <summary> 
        ''' Set criteria for query parameter Mod_DT GreaterThan
        ''' </summary> 
        Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
            ' There is no guard, so a default DateTime becomes a real filter.
            m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Mod_DT LessThan
        ''' </summary> 
        Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
            m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Mod_DT IsNull
        ''' </summary> 
        Public Sub SetWhere_Mod_DT_IsNull()
            m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Mod_DT IsNotNull
        ''' </summary> 
        Public Sub SetWhere_Mod_DT_IsNotNull()
            m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Mod_BY Equals
        ''' </summary> 
        Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

            End If

        End Sub

        ''' <summary> 
        ''' Set criteria for query parameter Mod_BY Contains
        ''' </summary> 
        Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)

            End If

        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Mod_BY StartsWith
        ''' </summary> 
        Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)

            End If


        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Mod_BY EndsWith
        ''' </summary> 
        Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

            End If


        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Mod_BY EqualsNoCase
        ''' </summary> 
        Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

            End If


        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Mod_BY with QueryOption
        ''' </summary> 
        Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
            ' Same option mapping as the other string columns: "E", empty or Nothing gives plain
            ' Equal.
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
                End If

            End If

        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Mod_BY IN_List with Values
        ''' </summary> 
        Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
            ' values must not be Nothing. An empty list adds no filter.
            If values.Count > 0 Then
                Dim tmpCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                tmpCrit.colname = "Mod_BY"
                tmpCrit.op = DataqueryOps.InQuery
                tmpCrit.StaticInValues = values
            End If
        End Sub

        ''' <summary> 
        ''' Set criteria for query parameter Mod_BY IsNull
        ''' </summary> 
        Public Sub SetWhere_Mod_BY_IsNull()
            m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Mod_BY IsNotNull
        ''' </summary> 
        Public Sub SetWhere_Mod_BY_IsNotNull()
            m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Activ_YN Equals
        ''' </summary> 
        Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
            ' This is a plain string match. The value is not limited to any set of flag values, so
            ' any non-blank text is sent as given.
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

            End If

        End Sub

        ''' <summary> 
        ''' Set criteria for query parameter Activ_YN Contains
        ''' </summary> 
        Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)

            End If

        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Activ_YN StartsWith
        ''' </summary> 
        Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)

            End If


        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Activ_YN EndsWith
        ''' </summary> 
        Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

            End If


        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Activ_YN EqualsNoCase
        ''' </summary> 
        Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

            End If


        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Activ_YN with QueryOption
        ''' </summary> 
        Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
            ' Same option mapping as the other string columns. Unknown options add nothing.
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
                End If

            End If

        End Sub
        ''' <summary> 
        ''' Set criteria for query parameter Activ_YN IN_List with Values
        ''' </summary> 
        Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
            ' values must not be Nothing. An empty list adds no filter.
            If values.Count > 0 Then
                Dim tmpCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                tmpCrit.colname = "Activ_YN"
                tmpCrit.op = DataqueryOps.InQuery
                tmpCrit.StaticInValues = values
            End If
        End Sub

        ''' <summary> 
        ''' Set criteria for query parameter Activ_YN IsNull
        ''' </summary> 
        Public Sub SetWhere_Activ_YN_IsNull()
            m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Activ_YN IsNotNull
        ''' </summary> 
        Public Sub SetWhere_Activ_YN_IsNotNull()
            m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Option_Order_NR Equals
        ''' </summary> 
        Public Sub SetWhere_Option_Order_NR_Equals(ByVal value As String)
            ' Zero is treated like a blank field and adds no filter. With late binding the string
            ' is converted to a number for the comparison, so "0" and "0.00" are both skipped.
            ' AndAlso ensures IsNumeric has passed before that conversion runs. Text such as "abc"
            ' is skipped, not rejected.
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Option_Order_NR", CDec(value), "Decimal", DataqueryOps._Equals)

            End If

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Option_Order_NR GreaterThan
        ''' </summary> 
        Public Sub SetWhere_Option_Order_NR_GreaterThan(ByVal value As String)
            ' Unlike Equals, zero is accepted here, so "0" filters for values greater than zero.
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
                m_DataQuery.AddCriteria("Option_Order_NR", value, "Decimal", DataqueryOps.GreaterThan)

            End If

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Option_Order_NR IN_List with Values
        ''' </summary> 
        Public Sub SetWhere_Option_Order_NR_IN_List(ByVal values As List(Of String))
            ' values must not be Nothing, and the items are strings, not decimals. An empty list
            ' adds no filter.
            If values.Count > 0 Then
                Dim tmpCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                tmpCrit.colname = "Option_Order_NR"
                tmpCrit.op = DataqueryOps.InQuery
                tmpCrit.StaticInValues = values
            End If
        End Sub

        ''' <summary> 
        ''' Set criteria for query parameter Option_Order_NR IsNull
        ''' </summary> 
        Public Sub SetWhere_Option_Order_NR_IsNull()
            ' The column is Decimal, but a null test has no operand, so String.Empty only fills
            ' the value argument.
            m_DataQuery.AddCriteria("Option_Order_NR", String.Empty, "Decimal", DataqueryOps.IsNull)

        End Sub


        ''' <summary> 
        ''' Set criteria for query parameter Option_Order_NR IsNotNull
        ''' </summary> 
        Public Sub SetWhere_Option_Order_NR_IsNotNull()
            m_DataQuery.AddCriteria("Option_Order_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)

        End Sub


#End Region


End Class
