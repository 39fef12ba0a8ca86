' Adds filter criteria to the shared m_DataQuery object, one column at a time, for the City_TX,
' State_TX, Zip_TX, Country_TX, Ref_Address_CD, Home_Phone, Home_Extension_TX, Cell_Phone and
' Cell_Extension_TX string columns. Each column repeats the same method shapes: single-operator
' setters, a dispatcher that picks the operator from a short option code, an IN-list builder, and
' IS NULL / IS NOT NULL setters. Every call only adds to the query held by the base class, so
' calls accumulate criteria, and the order of calls is the order in which AddCriteria receives
' them. Blank text input is ignored rather than turned into a criterion.
Imports GalriVik
Imports System.Collections.Generic

Partial Public Class V_CustomerQueryHelper

    Inherits BaseQueryHelper

    ''' <summary>
    ''' Maps an option code to one AddCriteria call: "C" contains, "E" or empty plain equality, "SW"
    ''' starts-with, "EW" ends-with, "ENC" equality with the trailing True flag. Any other code,
    ''' such as "X", falls through every branch and adds no criterion, with no error raised.
    ''' </summary>
    Public Sub SetWhere_City_TX(ByVal value As String, ByVal QueryOption As String)

        ' Nothing, "" and whitespace-only input such as "   " all skip the method, because Trim
        ' reduces them to empty. The trimmed copy is used only for this test, so " Austin "
        ' reaches AddCriteria with its spaces intact.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The code is compared with the VB string = operator, which treats Nothing as equal to
            ' String.Empty. A QueryOption of Nothing therefore selects the "E" branch below, just
            ' as "" does.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the only branch that calls the four-argument form of AddCriteria without
                ' the trailing True. That missing flag is what separates it from the "ENC" branch,
                ' which uses the same _Equals operator.
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" and "EW" both pass the True flag. They therefore match the standalone
                ' StartsWith and EndsWith setters of the other columns call for call.
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Same column and operator as the "E" branch, but with the extra True argument
                ' that the EqualsNoCase setters also pass.
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a criterion that matches City_TX against a fixed set of values. Because Count is read
    ''' directly, values must not be Nothing, or a NullReferenceException is thrown before anything
    ''' is built. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_City_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            ' The criterion comes from Me.DataQuery.NewQueryCriteria, not from
            ' m_DataQuery.AddCriteria, and no AddCriteria call follows. The object is configured
            ' in place, so its effect on the query rests on what NewQueryCriteria does with the
            ' instance it returns.
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "City_TX"
            ' InQuery together with StaticInValues supplies the comparison set directly. A list of
            ' {"Austin", "Dallas"} yields one criterion covering both cities, not two separate
            ' equality criteria.
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Has no guard and no parameter, so each call reaches AddCriteria again. Calling it twice
    ''' hands the query two identical IS NULL criteria unless AddCriteria itself collapses them.
    ''' </summary>
    Public Sub SetWhere_City_TX_IsNull()

        ' String.Empty fills the value slot because the isnull operator takes no operand from the
        ' caller. The "String" type tag matches every other criterion in this file.
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Mirror of the IS NULL setter. Combining the two on one column hands the query two criteria
    ''' that can never both hold for the same row.
    ''' </summary>
    Public Sub SetWhere_City_TX_IsNotNull()

        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Performs the same call as the "E" branch of SetWhere_State_TX: _Equals without the trailing
    ''' flag. A blank value is dropped by the same Trim test.
    ''' </summary>
    Public Sub SetWhere_State_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Same call as option "C" of the dispatcher, including the True flag. " TX" is not blank, so
    ''' it is passed with its leading space.
    ''' </summary>
    Public Sub SetWhere_State_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.contains, True)
        End If

    End Sub

    ''' <summary>
    ''' Behaves like option "SW" of SetWhere_State_TX. Only a non-blank value produces a criterion.
    ''' </summary>
    Public Sub SetWhere_State_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub

    ''' <summary>
    ''' Behaves like option "EW" of SetWhere_State_TX, passing the True flag.
    ''' </summary>
    Public Sub SetWhere_State_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Differs from SetWhere_State_TX_Equals only by the fifth AddCriteria argument, True. This is
    ''' the call that option "ENC" makes.
    ''' </summary>
    Public Sub SetWhere_State_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Same dispatch table as SetWhere_City_TX, applied to State_TX. For ("TX", "SW") it adds a
    ''' Startswith criterion with the True flag, and for ("TX", "e") no branch matches, so nothing
    ''' is added.
    ''' </summary>
    Public Sub SetWhere_State_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same in-place construction as the City_TX list builder. Passing Nothing throws at
    ''' values.Count instead of being treated as empty.
    ''' </summary>
    Public Sub SetWhere_State_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "State_TX"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the State_TX IS NULL criterion on every call, whatever other State_TX criteria were
    ''' added before.
    ''' </summary>
    Public Sub SetWhere_State_TX_IsNull()

        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Nothing checks whether an IS NULL criterion already exists for this column.
    ''' </summary>
    Public Sub SetWhere_State_TX_IsNotNull()

        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Zip_TX uses the same "String" tag as the other columns, so a value such as "07030" is passed
    ''' as text. Its leading zero is kept as given.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains on Zip_TX with the True flag. A fragment such as "703" is a valid, non-blank input.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.contains, True)
        End If

    End Sub

    ''' <summary>
    ''' Starts-with on Zip_TX. A value such as "070" is passed exactly as supplied, including any
    ''' surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub

    ''' <summary>
    ''' Ends-with on Zip_TX, with the True flag like the other partial-match setters.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Equality with the True flag on Zip_TX, matching option "ENC" of SetWhere_Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Dispatcher for Zip_TX. An empty or Nothing QueryOption gives plain _Equals, the same result
    ''' as SetWhere_Zip_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Zip_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fixed-set criterion for Zip_TX. A one-element list still builds an InQuery criterion rather
    ''' than an equality criterion.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Zip_TX"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL criterion for Zip_TX, with an empty value placeholder.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IsNull()

        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Unconditional IS NOT NULL criterion for Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IsNotNull()

        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Plain equality on Country_TX, skipped for blank input. This is the flag-less form, like
    ''' option "E".
    ''' </summary>
    Public Sub SetWhere_Country_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains on Country_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Country_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.contains, True)
        End If

    End Sub

    ''' <summary>
    ''' Starts-with on Country_TX. Trimming is applied only to the blank test, never to the value
    ''' that is stored.
    ''' </summary>
    Public Sub SetWhere_Country_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub

    ''' <summary>
    ''' Ends-with on Country_TX, matching option "EW" of the dispatcher.
    ''' </summary>
    Public Sub SetWhere_Country_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Country_TX equality with the True flag, as option "ENC" produces it.
    ''' </summary>
    Public Sub SetWhere_Country_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Country_TX dispatcher. The option codes must match exactly under the VB = operator, so "sw"
    ''' or "C " with a trailing space selects no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Country_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fixed-set Country_TX criterion, built on the object returned by NewQueryCriteria rather than
    ''' through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Country_TX"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL criterion for Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IsNull()

        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Country_TX_IsNotNull()

        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Ref_Address_CD equality without the flag. A whitespace-only code is treated as absent and
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains on Ref_Address_CD, using the same call shape as every other Contains setter in this
    ''' class.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.contains, True)
        End If

    End Sub

    Public Sub SetWhere_Ref_Address_CD_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub

    Public Sub SetWhere_Ref_Address_CD_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Ref_Address_CD_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Ref_Address_CD dispatcher. It adds at most one criterion per call, because the ElseIf chain
    ''' stops at the first matching code.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fixed-set Ref_Address_CD criterion. It requires a non-Nothing list, and an empty list is a
    ''' no-op.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Ref_Address_CD"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL criterion for Ref_Address_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_IsNull()

        m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Ref_Address_CD_IsNotNull()

        m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Home_Phone equality compares the stored text to the value exactly as given, so "555-0100"
    ''' and "5550100" are different values here.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains on Home_Phone. Any non-blank fragment, such as "0100", is accepted.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.contains, True)
        End If

    End Sub

    Public Sub SetWhere_Home_Phone_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub

    Public Sub SetWhere_Home_Phone_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Home_Phone_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Home_Phone dispatcher. For ("555", "SW") it adds a Startswith criterion with the True flag.
    ''' </summary>
    Public Sub SetWhere_Home_Phone(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fixed-set Home_Phone criterion. Each list entry is used as given, and no blank filtering is
    ''' applied to the entries.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Home_Phone"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL criterion for Home_Phone.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_IsNull()

        m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Home_Phone_IsNotNull()

        m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Home_Extension_TX equality. The extension is handled as a String like the other columns.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Home_Extension_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.contains, True)
        End If

    End Sub

    Public Sub SetWhere_Home_Extension_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub

    Public Sub SetWhere_Home_Extension_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Home_Extension_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Home_Extension_TX dispatcher, with the same table of codes as the City_TX one.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fixed-set Home_Extension_TX criterion. The entries are not checked for Nothing or blanks
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Home_Extension_TX"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL criterion for Home_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_IsNull()

        m_DataQuery.AddCriteria("Home_Extension_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Home_Extension_TX_IsNotNull()

        m_DataQuery.AddCriteria("Home_Extension_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Cell_Phone equality without the flag, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Cell_Phone_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.contains, True)
        End If

    End Sub

    Public Sub SetWhere_Cell_Phone_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub

    Public Sub SetWhere_Cell_Phone_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Cell_Phone_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Cell_Phone dispatcher. A Nothing value exits before QueryOption is examined, so even an
    ''' unknown code causes no error.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fixed-set Cell_Phone criterion. Like the other list builders, it never calls AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Cell_Phone"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL criterion for Cell_Phone.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_IsNull()

        m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Cell_Phone_IsNotNull()

        m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Cell_Extension_TX equality without the flag, following the same Nothing and whitespace guard
    ''' as the rest of the class.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains on Cell_Extension_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.contains, True)
        End If

    End Sub

    ''' <summary>
    ''' Starts-with on Cell_Extension_TX. Only the emptiness test uses Trim.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub

    ''' <summary>
    ''' Ends-with on Cell_Extension_TX, with the True flag like the other partial-match setters.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Cell_Extension_TX equality with the True flag. Within this class, this flag is the only
    ''' difference from SetWhere_Cell_Extension_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

End Class
