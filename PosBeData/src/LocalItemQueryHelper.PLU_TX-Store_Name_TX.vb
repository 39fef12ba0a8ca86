' Builds WHERE criteria for a set of item columns by handing each filter to the shared m_DataQuery
' object, which this partial class gets through BaseQueryHelper. Every public Sub works the same
' way: it runs a guard, then makes one AddCriteria call with the column name, the value, a type
' label of "String" or "Decimal", and a DataqueryOps operator. Blank input counts as "no filter"
' and is ignored, so callers can pass raw form fields and call any number of setters in any order.
' The IsNull setters take no input and add their criterion on every call. No setter returns a
' value or reads anything back from m_DataQuery.
Imports GalriVik

Partial Public Class LocalItemQueryHelper
    Inherits BaseQueryHelper

#Region "SetWhere"
    ''' <summary>
    ''' Chooses the comparison from a short code. "C" means contains, "E" means exact, "SW" means
    ''' starts with, "EW" means ends with, and "ENC" means the equals form with the extra True
    ''' argument. An empty QueryOption goes to the "E" branch because that branch is tested first. A
    ''' QueryOption of Nothing does the same, because VB's string = treats Nothing as empty. Any
    ''' other code, such as "X" or a lowercase "c", matches no branch, so the Sub returns without
    ''' adding anything.
    ''' </summary>
    Public Sub SetWhere_PLU_TX(ByVal [value] As String, ByVal QueryOption As String)
        ' Whitespace-only text counts as blank: "   " trims to "" and the Sub returns with no
        ' criterion. Text such as " abc " passes this check and is sent untrimmed, with its
        ' spaces.
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            If QueryOption = "C" Then
                ' Of the five branches, only "E" leaves out the trailing True argument; the other
                ' four pass it.
                m_DataQuery.AddCriteria("PLU_TX", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PLU_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("PLU_TX", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("PLU_TX", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PLU_TX", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Has no input check, so every call adds an IsNull test on PLU_TX. String.Empty fills the
    ''' value argument.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match with no trailing True. SetWhere_Override_Desc_YN_EqualsNoCase below differs from
    ''' this Sub only by passing True. Nothing, "" and "  " all add nothing here.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_Equals(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith on this column all pass True as the last argument. They
    ''' make the same calls as the "C", "SW" and "EW" branches of SetWhere_Override_Desc_YN.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_Contains(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Override_Desc_YN_StartsWith(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Override_Desc_YN_EndsWith(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Makes the same call as the "ENC" branch of SetWhere_Override_Desc_YN, so either entry point
    ''' gives the same criterion.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_EqualsNoCase(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same code table and the same fall-through rules as SetWhere_PLU_TX. For example,
    ''' "SW" with value "Y" gives a StartsWith criterion on Override_Desc_YN, and "" with "Y" gives
    ''' the plain equals with no trailing True.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN(ByVal [value] As String, ByVal QueryOption As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the IsNull criterion on every call, with no guard. String.Empty fills the value
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IsNull()
        m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Scale_Desc_TX has the full set of text setters: five single-operator Subs, a dispatcher
    ''' driven by a code, and an IsNull Sub. Each one wraps a single AddCriteria call.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_Equals(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Scale_Desc_TX_Contains(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Scale_Desc_TX_StartsWith(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Scale_Desc_TX_EndsWith(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Scale_Desc_TX_EqualsNoCase(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' If QueryOption is anything other than C, E, SW, EW or ENC, the Sub returns without adding a
    ''' criterion. A typo in the code therefore drops this filter silently instead of raising an
    ''' error.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX(ByVal [value] As String, ByVal QueryOption As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IsNull on Scale_Desc_TX. It takes no value and has no guard.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Numeric setters check more than text setters. After the blank test, IsNumeric must pass and
    ''' the value must not equal zero. OrElse short-circuits, so the implicit string-to-number
    ''' conversion in [value] = 0 only runs on text that IsNumeric has accepted. As a result, "0"
    ''' and "0.00" add nothing, so this Sub cannot filter for a tare of exactly zero. A value such
    ''' as "1.5" is converted to the Decimal 1.5 by CDec.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) OrElse Not IsNumeric([value]) OrElse [value] = 0 Then
            Return
        Else
            m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", CDec([value]), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals form, this Sub allows zero, so "0" adds a greater-than-zero test. The
    ''' value reaches AddCriteria as the original string, not run through CDec; only the "Decimal"
    ''' label marks its type.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) OrElse Not IsNumeric([value]) Then
            Return
        Else
            m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", [value], "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Uses the "Decimal" label, matching the other Wrapped_Tare_Wght_NR setters, and the value
    ''' argument is String.Empty.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This column is passed with the "String" label and the text operators, with no IsNumeric or
    ''' zero check. So "abc" or "0" adds a criterion here, while the Wrapped_Tare_Wght_NR setters
    ''' would ignore "abc".
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes the trailing True, as every Contains setter here does.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Contains(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_StartsWith(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_EndsWith(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Unwrapped_Tare_Wght_NR_Equals only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_EqualsNoCase(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same code rules as the other dispatchers. For example, "C" with "5" gives a
    ''' Contains criterion on the text of Unwrapped_Tare_Wght_NR, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR(ByVal [value] As String, ByVal QueryOption As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IsNull for this column uses the "String" label, not the "Decimal" label that the
    ''' wrapped-tare IsNull setter uses.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on Ingredients_TX with no trailing True. Blank or whitespace-only input is
    ''' ignored.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Equals(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ingredients_TX_Contains(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Ingredients_TX_StartsWith(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ingredients_TX_EndsWith(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The trailing True is the only thing that separates this Sub from
    ''' SetWhere_Ingredients_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_EqualsNoCase(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Gives the same branch results as the single-operator Ingredients_TX Subs above. For example,
    ''' "EW" makes the same call as SetWhere_Ingredients_TX_EndsWith.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX(ByVal [value] As String, ByVal QueryOption As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the IsNull criterion on Ingredients_TX on every call.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IsNull()
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Uses the same numeric guard as the wrapped-tare Equals setter. "12" becomes 12 through CDec,
    ''' while "0", "abc", "" and "  " return early without a criterion.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_Equals(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) OrElse Not IsNumeric([value]) OrElse [value] = 0 Then
            Return
        Else
            m_DataQuery.AddCriteria("Ingredients_ID", CDec([value]), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero and negative text such as "-3" pass this guard, because only blankness and IsNumeric
    ''' are checked. The raw string, not a converted Decimal, is sent with the "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_GreaterThan(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) OrElse Not IsNumeric([value]) Then
            Return
        Else
            m_DataQuery.AddCriteria("Ingredients_ID", [value], "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IsNull on Ingredients_ID uses the "Decimal" label, with String.Empty in the value slot.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IsNull()
        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on Shelf_Life_TX with no trailing True. The value is sent untrimmed once it
    ''' passes the blank check.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_Equals(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Shelf_Life_TX_Contains(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Shelf_Life_TX_StartsWith(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Shelf_Life_TX_EndsWith(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same call as the "ENC" branch of SetWhere_Shelf_Life_TX.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' An empty or Nothing QueryOption goes to the "E" branch here too, so it gives the same
    ''' criterion as SetWhere_Shelf_Life_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX(ByVal [value] As String, ByVal QueryOption As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the IsNull criterion on Shelf_Life_TX on every call.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IsNull()
        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on Product_Life_TX with no trailing True.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_Equals(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Product_Life_TX_Contains(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Product_Life_TX_StartsWith(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Product_Life_TX_EndsWith(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Product_Life_TX_EqualsNoCase(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The codes are compared with case-sensitive string equality, so "sw" matches no branch and
    ''' adds no filter, while "SW" gives StartsWith.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX(ByVal [value] As String, ByVal QueryOption As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the IsNull criterion on Product_Life_TX with no input check.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IsNull()
        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' A zero value returns early, so department 0 cannot be selected through this Sub. Text such
    ''' as "007" passes IsNumeric and becomes 7 through CDec. IsNumeric and CDec both follow the
    ''' current culture's number format, so the decimal separator they accept depends on that
    ''' culture.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_Equals(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) OrElse Not IsNumeric([value]) OrElse [value] = 0 Then
            Return
        Else
            m_DataQuery.AddCriteria("Dept_Num_ID", CDec([value]), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts "0", which yields a greater-than-zero test on Dept_Num_ID. The value is sent as the
    ''' original string.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_GreaterThan(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) OrElse Not IsNumeric([value]) Then
            Return
        Else
            m_DataQuery.AddCriteria("Dept_Num_ID", [value], "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IsNull on Dept_Num_ID uses the "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' A margin entered as "0" or "0.0" returns early. "12.5" passes every check and reaches
    ''' AddCriteria as the Decimal 12.5.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_Equals(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) OrElse Not IsNumeric([value]) OrElse [value] = 0 Then
            Return
        Else
            m_DataQuery.AddCriteria("Target_Margin_NR", CDec([value]), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals setter, this Sub does not reject zero. The raw string is passed with the
    ''' "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_GreaterThan(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) OrElse Not IsNumeric([value]) Then
            Return
        Else
            m_DataQuery.AddCriteria("Target_Margin_NR", [value], "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds the IsNull criterion on Target_Margin_NR with no guard.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_IsNull()
        m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on Store_Ingredients_TX with no trailing True. Nothing, "" and whitespace-only
    ''' text add nothing.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_Equals(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Store_Ingredients_TX", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Store_Ingredients_TX_Contains(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Store_Ingredients_TX", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Store_Ingredients_TX_StartsWith(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Store_Ingredients_TX", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Store_Ingredients_TX_EndsWith(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Store_Ingredients_TX", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Store_Ingredients_TX_Equals only by passing True.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_EqualsNoCase(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Store_Ingredients_TX", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Follows the same code table as the other dispatchers. "ENC" gives the equals call with True,
    ''' and "E", "" or Nothing give the equals call without it.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX(ByVal [value] As String, ByVal QueryOption As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Store_Ingredients_TX", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Store_Ingredients_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Store_Ingredients_TX", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Store_Ingredients_TX", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Store_Ingredients_TX", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the IsNull criterion on Store_Ingredients_TX on every call.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_IsNull()
        m_DataQuery.AddCriteria("Store_Ingredients_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on Store_Name_TX with no trailing True. Its guard, like the other text setters,
    ''' ignores Nothing, "" and whitespace-only values.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_Equals(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Store_Name_TX", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the last argument, as the Contains setters for the other text columns do.
    ''' Text such as " Main " passes the guard and is sent with its spaces.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_Contains(ByVal [value] As String)
        If [value] Is Nothing OrElse String.IsNullOrEmpty([value].Trim()) Then
            Return
        Else
            m_DataQuery.AddCriteria("Store_Name_TX", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
#End Region

End Class
