' Builds filter conditions for an item query by turning string arguments into criteria on the
' shared m_DataQuery object, one column per group of methods. Most text columns get fixed-operator
' setters (Equals, Contains, StartsWith, EndsWith, EqualsNoCase), a dispatcher that picks the
' operator from a short option code, and an IsNull setter. Every setter that takes a value skips
' null, empty and all-whitespace input, so unset form fields can be passed straight through and
' add nothing. The creation-date column instead checks its strings with IsDate, converts them with
' CDate, and offers an exact match or a range.
Imports System.Data.SQLite
Imports GalriVik
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization
Imports System.Data.Common


Partial Public Class LocalItemQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Dispatches on the option code: "C" gives Contains, "E" or empty gives a plain equality, "SW"
    ''' StartsWith, "EW" EndsWith, and "ENC" an equality with the trailing True argument. Any other
    ''' code falls through every branch and adds no criterion, without raising an error. VB string
    ''' equality treats Nothing like an empty string, so passing Nothing as QueryOption takes the
    ''' "E" branch.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX(ByVal value As String, ByVal QueryOption As String)
        ' Trim is used only in the emptiness test. The untrimmed value is what reaches
        ' AddCriteria, so " abc " is matched with its spaces kept. The Nothing check comes first
        ' so Trim is never called on a null reference.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                ' Contains, StartsWith, EndsWith and the "ENC" branch all pass True as a fifth
                ' argument. The plain "E" branch omits it, and that argument is the only thing
                ' separating the "E" criterion from the "ENC" one.
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty QueryOption is matched here, before the later "ENC" test can see it.
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes no value and adds its criterion on every call, unlike the value-taking setters.
    ''' String.Empty only fills the value argument, since the caller supplies nothing to compare
    ''' against.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Tax_YN with no fifth argument. SetWhere_Tax_YN_EqualsNoCase passes the
    ''' same operator with True instead. A blank or whitespace-only value adds nothing, so an unset
    ''' filter does not reach m_DataQuery.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Passes True as the fifth argument, as the StartsWith and EndsWith setters below also do.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Tax_YN_Equals only by the trailing True. It produces the same
    ''' criterion as SetWhere_Tax_YN called with option "ENC".
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option-code dispatch as SetWhere_Image_Url_TX, aimed at Tax_YN. For example, ("Y",
    ''' "SW") adds a StartsWith criterion with True, ("Y", "") adds a plain equality, and ("Y", "X")
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull criterion on Tax_YN on every call. Calling it together with a value setter
    ''' for the same column gives m_DataQuery two separate criteria on Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Fract_YN. Like every value setter in this group, it skips a value that is
    ''' Nothing, empty or only whitespace.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains on Fract_YN with the trailing True. A value of "  " is rejected by the trimmed
    ''' emptiness test, but " Y" would be passed with its leading space.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Fract_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Fract_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same operator as SetWhere_Fract_YN_Equals plus the True argument. It matches what
    ''' SetWhere_Fract_YN builds for option "ENC".
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Fract_YN. The value check runs before the option is read, so an
    ''' empty value adds nothing whatever the option is.
    ''' </summary>
    Public Sub SetWhere_Fract_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull criterion on Fract_YN without any input check, since it has no input.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Prompt_For_Price_YN, with no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains on Prompt_For_Price_YN with the trailing True, the same pattern as the other
    ''' columns' Contains setters.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True on Prompt_For_Price_YN. It is interchangeable with
    ''' SetWhere_Prompt_For_Price_YN(value, "ENC").
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Prompt_For_Price_YN. Option codes are compared as whole strings, so "SW "
    ''' with a trailing space matches no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull criterion on Prompt_For_Price_YN on every call, with String.Empty in the
    ''' value slot.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Plain equality on POS_Discountable_YN. The value is passed untrimmed even though blankness
    ''' is tested on the trimmed copy.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on POS_Discountable_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds the True argument to the equality used by SetWhere_POS_Discountable_YN_Equals.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for POS_Discountable_YN. Both "E" and "" map to the plain equality without True,
    ''' so a caller wanting the True form must pass "ENC".
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull criterion on POS_Discountable_YN on every call.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Variable_Weight_YN. Nothing, "" and whitespace-only values return without
    ''' touching m_DataQuery.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Variable_Weight_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Variable_Weight_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Variable_Weight_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Variable_Weight_YN. For ("N", "C") it adds Contains with True; for ("N",
    ''' Nothing) the Nothing option equals String.Empty and yields a plain equality.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull criterion on Variable_Weight_YN on every call.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IsNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Food_Stamps_YN, with no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True on Food_Stamps_YN, matching option "ENC" of the dispatcher
    ''' below.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Food_Stamps_YN. An unrecognised code is ignored silently rather than
    ''' defaulting to equality.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull criterion on Food_Stamps_YN on every call.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Rain_Check_YN. Blank input is skipped, so it adds nothing.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Rain_Check_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Rain_Check_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Rain_Check_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Rain_Check_YN, following the same branch order as the other columns, so an
    ''' empty option resolves to the "E" form.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull criterion on Rain_Check_YN on every call.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Creat_BY. The value is passed as typed, including any surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains on Creat_BY with the trailing True. A lone space is treated as blank and adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with True on Creat_BY, the same criterion SetWhere_Creat_BY builds for "ENC".
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Creat_BY. Both the value check and the option match must pass before anything
    ''' is added.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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
    ''' Adds an IsNull criterion on Creat_BY on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on Creat_DT. IsDate is checked before CDate, so a string that cannot be read as
    ''' a date is skipped instead of throwing. Both functions parse with the current culture, so the
    ''' same text can be accepted or refused depending on regional settings.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' The column is given a DateTime value and type name here, unlike the text setters,
            ' which pass the raw string with "String".
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Two-argument form that always passes True for TruncDateField to the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Builds its criterion by filling the object returned by NewQueryCriteria rather than calling
    ''' AddCriteria. A valid start and end give Between; a valid start with a missing or unparseable
    ''' end gives a single-date equality. A blank start adds nothing, even when the end is a valid
    ''' date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate returns False for Nothing, so a missing EndValue sends control to the
            ' single-date branch instead of failing in CDate.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Column, start, end, operator and truncation flag are set on the same criterion
                ' object inside the With block, so all of them apply to one Between condition.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    ' TruncDateField comes from the caller, or is True when the two-argument
                    ' overload is used.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' This branch sets DataType to "DateTime" explicitly; the Between branch above
                    ' leaves DataType unset.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub


End Class
