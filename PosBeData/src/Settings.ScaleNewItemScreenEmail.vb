Imports System.Security

Partial Public Class Settings

#Region "Common Code Blocks"

    ''' <summary>
    ''' As with the other string settings here, only an exception triggers the fallback. Whatever
    ''' Value_TX holds, null or empty included, is returned unchanged.
    ''' </summary>
    Public ReadOnly Property PlumStoreSwitches As String
        Get
            Try
                ' The key literal is passed to GetSetting exactly as written, and keys in this
                ' file mix upper and mixed case. When renaming a property, keep its key string
                ' unchanged. A Nothing result from GetSetting would throw when Value_TX is read,
                ' and that lands in the same Catch as a failed lookup.
                Return GetSetting("PLUMSTORESWITCHES", Nothing, -1D).Value_TX
            Catch ex As Exception
                ' Every exception is logged with this "not found" text along with m_DataManager,
                ' whatever actually failed, so the message alone does not show whether the setting
                ' was absent or the read itself broke.
                Logging.WriteException("PlumStoreSwitches setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property ExportScaleProcessedFilePath As String
        Get
            Try
                ' The path is passed on as stored, with no check that it exists or is well formed.
                ' On a failed lookup, callers receive an empty string and must decide themselves
                ' what an empty path means.
                Return GetSetting("EXPORTSCALEPROCESSEDFILEPATH", Nothing, -1D).Value_TX
            Catch ex As Exception
                Logging.WriteException("ExportScaleProcessedFilePath setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property AddItemXMLTemplate As String
        Get
            Try
                ' The template text is returned whole and unparsed, so malformed XML only shows up
                ' wherever the caller loads it.
                Return GetSetting("AddItemXMLTemplate", Nothing, -1D).Value_TX
            Catch ex As Exception
                Logging.WriteException("AddItemXMLTemplate setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property ScaleIngredientsFont As String
        Get
            Try
                ' The font text is returned raw. Nothing here checks it against the fonts
                ' available on the machine.
                Return GetSetting("ScaleIngredientsFont", Nothing, -1D).Value_TX
            Catch ex As Exception
                Logging.WriteException("ScaleIngredientsFont setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property ScaleExportFormat As String
        Get
            Try
                ' The stored text is not trimmed or case-normalised, so callers comparing it
                ' against a format name see it exactly as it was entered.
                Return GetSetting("SCALEEXPORTFORMAT", Nothing, -1D).Value_TX
            Catch ex As Exception
                Logging.WriteException("ScaleExportFormat setting not found", ex, m_DataManager)
                ' Invatron is the fallback only when the lookup throws. A stored value, even an
                ' empty one, is returned as is.
                Return "Invatron"
            End Try
        End Get
    End Property

    Public ReadOnly Property OverShortAccountingItemID As String
        Get
            Try
                ' The key OVERSHORTACCOUNTITEM differs from the property name, while the log
                ' message uses the property name. When tracing this setting, search the store by
                ' the key.
                Return GetSetting("OVERSHORTACCOUNTITEM", Nothing, -1D).Value_TX
            Catch ex As Exception
                Logging.WriteException("OverShortAccountingItemID setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property NetUsername As String
        Get
            Try
                ' Each read builds a fresh DataSecurity and fetches and decrypts the value again.
                ' Nothing is cached in this property, so every read repeats the whole sequence.
                Dim securesettings As DataSecurity = New DataSecurity()
                ' The stored value is encrypted. DecryptData yields a SecureString, which is
                ' copied into an unmanaged BSTR and read back as a UTF-16 string. A failed lookup,
                ' decryption or marshalling step returns an empty string after logging, so callers
                ' cannot tell a missing credential from an unreadable one.
                Dim ptr As IntPtr = Runtime.InteropServices.Marshal.SecureStringToBSTR(securesettings.DecryptData(GetSetting("NETUSERNAME", Nothing, -1D).Value_TX))
                ' Once the BSTR exists, the inner Finally makes ZeroFreeBSTR run even if
                ' PtrToStringUni throws. The unmanaged copy is then zeroed and released before the
                ' outer Catch sees the error.
                Try
                    Return Runtime.InteropServices.Marshal.PtrToStringUni(ptr)
                Finally
                    Runtime.InteropServices.Marshal.ZeroFreeBSTR(ptr)
                End Try
            Catch ex As Exception
                Logging.WriteException("NetUsername setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property NetPassword As String
        Get
            Try
                ' NetUsername and NetPassword decrypt independently, each with its own
                ' DataSecurity instance. A failure in one leaves the other unaffected, and each
                ' logs under its own message.
                Dim securesettings As DataSecurity = New DataSecurity()
                ' Same decrypt-and-marshal sequence as NetUsername. From here on the password is
                ' an ordinary managed string.
                Dim ptr As IntPtr = Runtime.InteropServices.Marshal.SecureStringToBSTR(securesettings.DecryptData(GetSetting("NETPASSWORD", Nothing, -1D).Value_TX))
                Try
                    Return Runtime.InteropServices.Marshal.PtrToStringUni(ptr)
                Finally
                    Runtime.InteropServices.Marshal.ZeroFreeBSTR(ptr)
                End Try
            Catch ex As Exception
                Logging.WriteException("NetPassword setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property NewItemScreenShowVendorInformation() As Boolean
        Get
            Try
                ' The section is shown by default. Only FALSE, F, NO or N hide it, compared
                ' case-insensitively after trimming. Null, empty or any other text, such as "0",
                ' shows it. Errors also return True and are not logged. Every NewItemScreenShow
                ' property below follows the same rule.
                Dim value As String = GetSetting("NewItemScreenShowVendorInformation", Nothing, -1D).Value_TX
                ' ToUpper runs before Trim, and the trimmed text is rebuilt for each of the four
                ' comparisons. For example, " no " becomes "NO" and hides the section, while "Off"
                ' matches none of the four words and leaves it shown.
                If value IsNot Nothing Then
                    If (value.ToUpper().Trim = "FALSE") OrElse (value.ToUpper().Trim = "F") OrElse
                       (value.ToUpper().Trim = "NO") OrElse (value.ToUpper().Trim = "N") Then
                        Return False
                    End If
                End If
                Return True
            Catch ex As Exception
                Return True
            End Try
        End Get
    End Property

    Public ReadOnly Property NewItemScreenShowItemDetails() As Boolean
        Get
            Try
                ' Because failures return True silently, a missing setting looks the same as an
                ' explicit yes, and no log entry tells them apart.
                Dim value As String = GetSetting("NewItemScreenShowItemDetails", Nothing, -1D).Value_TX
                If value IsNot Nothing Then
                    If (value.ToUpper().Trim = "FALSE") OrElse (value.ToUpper().Trim = "F") OrElse
                       (value.ToUpper().Trim = "NO") OrElse (value.ToUpper().Trim = "N") Then
                        Return False
                    End If
                End If
                Return True
            Catch ex As Exception
                Return True
            End Try
        End Get
    End Property

    Public ReadOnly Property NewItemScreenShowItemProperties() As Boolean
        Get
            Try
                ' For example, "False " trims to "FALSE" and returns False, while "FALSEY" is not
                ' one of the four words and returns True.
                Dim value As String = GetSetting("NewItemScreenShowItemProperties", Nothing, -1D).Value_TX
                If value IsNot Nothing Then
                    If (value.ToUpper().Trim = "FALSE") OrElse (value.ToUpper().Trim = "F") OrElse
                       (value.ToUpper().Trim = "NO") OrElse (value.ToUpper().Trim = "N") Then
                        Return False
                    End If
                End If
                Return True
            Catch ex As Exception
                Return True
            End Try
        End Get
    End Property

    Public ReadOnly Property NewItemScreenShowTaxCodes() As Boolean
        Get
            Try
                ' A null Value_TX is stopped by the IsNot Nothing guard and returns True through
                ' the normal path rather than through the Catch.
                Dim value As String = GetSetting("NewItemScreenShowTaxCodes", Nothing, -1D).Value_TX
                If value IsNot Nothing Then
                    If (value.ToUpper().Trim = "FALSE") OrElse (value.ToUpper().Trim = "F") OrElse
                       (value.ToUpper().Trim = "NO") OrElse (value.ToUpper().Trim = "N") Then
                        Return False
                    End If
                End If
                Return True
            Catch ex As Exception
                Return True
            End Try
        End Get
    End Property

    Public ReadOnly Property NewItemScreenShowWarehouseInformation() As Boolean
        Get
            Try
                ' Only the four listed words are recognised, so values such as "disabled" or
                ' "hide" leave the section visible.
                Dim value As String = GetSetting("NewItemScreenShowWarehouseInformation", Nothing, -1D).Value_TX
                If value IsNot Nothing Then
                    If (value.ToUpper().Trim = "FALSE") OrElse (value.ToUpper().Trim = "F") OrElse
                       (value.ToUpper().Trim = "NO") OrElse (value.ToUpper().Trim = "N") Then
                        Return False
                    End If
                End If
                Return True
            Catch ex As Exception
                Return True
            End Try
        End Get
    End Property

    Public ReadOnly Property NewItemScreenShowScaleInformation() As Boolean
        Get
            Try
                ' The value is looked up again on every read, and nothing is stored in a field
                ' here between calls.
                Dim value As String = GetSetting("NewItemScreenShowScaleInformation", Nothing, -1D).Value_TX
                If value IsNot Nothing Then
                    If (value.ToUpper().Trim = "FALSE") OrElse (value.ToUpper().Trim = "F") OrElse
                       (value.ToUpper().Trim = "NO") OrElse (value.ToUpper().Trim = "N") Then
                        Return False
                    End If
                End If
                Return True
            Catch ex As Exception
                Return True
            End Try
        End Get
    End Property

    Public ReadOnly Property NewItemScreenShowCaseItemInformation() As Boolean
        Get
            Try
                ' Empty or whitespace-only text trims to an empty string, matches none of the four
                ' words, and so shows the section.
                Dim value As String = GetSetting("NewItemScreenShowCaseItemInformation", Nothing, -1D).Value_TX
                If value IsNot Nothing Then
                    If (value.ToUpper().Trim = "FALSE") OrElse (value.ToUpper().Trim = "F") OrElse
                       (value.ToUpper().Trim = "NO") OrElse (value.ToUpper().Trim = "N") Then
                        Return False
                    End If
                End If
                Return True
            Catch ex As Exception
                Return True
            End Try
        End Get
    End Property

    Public ReadOnly Property NewItemScreenShowCopyItemOptions() As Boolean
        Get
            Try
                ' The Catch takes every exception type, including one thrown by GetSetting itself,
                ' and returns True without calling Logging.WriteException.
                Dim value As String = GetSetting("NewItemScreenShowCopyItemOptions", Nothing, -1D).Value_TX
                If value IsNot Nothing Then
                    If (value.ToUpper().Trim = "FALSE") OrElse (value.ToUpper().Trim = "F") OrElse
                       (value.ToUpper().Trim = "NO") OrElse (value.ToUpper().Trim = "N") Then
                        Return False
                    End If
                End If
                Return True
            Catch ex As Exception
                Return True
            End Try
        End Get
    End Property

    Public ReadOnly Property NewItemScreenShowItemOptionsGrid() As Boolean
        Get
            Try
                ' No shared helper performs the four-word test, so a new NewItemScreenShow flag
                ' has to repeat this same block to behave the same way.
                Dim value As String = GetSetting("NewItemScreenShowItemOptionsGrid", Nothing, -1D).Value_TX
                If value IsNot Nothing Then
                    If (value.ToUpper().Trim = "FALSE") OrElse (value.ToUpper().Trim = "F") OrElse
                       (value.ToUpper().Trim = "NO") OrElse (value.ToUpper().Trim = "N") Then
                        Return False
                    End If
                End If
                Return True
            Catch ex As Exception
                Return True
            End Try
        End Get
    End Property

    Public ReadOnly Property DefaultUnitCode As String
        Get
            Try
                ' The unit code is returned without trimming or validation against any list. On
                ' failure it is an empty string, which callers must treat as having no default.
                Return GetSetting("DEFAULTUNITCODE", Nothing, -1D).Value_TX
            Catch ex As Exception
                Logging.WriteException("DefaultUnitCode setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property SpecialMessageTag As String
        Get
            Try
                ' The tag is returned verbatim, so any surrounding spaces in the stored text
                ' become part of the tag that callers see.
                Return GetSetting("SPECIALMESSAGETAG", Nothing, -1D).Value_TX
            Catch ex As Exception
                Logging.WriteException("SpecialMessageTag setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property IngredientsLabelLength As Decimal
        Get
            Try
                ' CDec parses with the current culture, and a non-numeric value throws and is
                ' caught below. Zero or negative values also fall back: "40" gives 40, "0" or "-5"
                ' gives 50, and "abc" gives 50 and is logged.
                Dim length As Decimal = CDec(GetSetting("INGREDIENTSLABELLENGTH", Nothing, -1D).Value_TX)
                ' A fractional value passes through unrounded, so "40.5" returns 40.5. An empty
                ' string makes CDec throw, so it is logged with the same "not found" text as a
                ' missing setting and yields 50.
                If length > 0 Then
                    Return length
                End If
                Return 50
            Catch ex As Exception
                Logging.WriteException("IngredientsLabelLength setting not found", ex, m_DataManager)
                Return 50
            End Try
        End Get
    End Property

    Public ReadOnly Property DescriptionLabelLength As Decimal
        Get
            Try
                ' Same rule as IngredientsLabelLength, with a fallback of 32.
                Dim length As Decimal = CDec(GetSetting("DESCRIPTIONLABELLENGTH", Nothing, -1D).Value_TX)
                ' Traced: "24" returns 24, "0" returns 32 without logging, and "" returns 32 after
                ' logging.
                If length > 0 Then
                    Return length
                End If
                Return 32
            Catch ex As Exception
                Logging.WriteException("DescriptionLabelLength setting not found", ex, m_DataManager)
                Return 32
            End Try
        End Get
    End Property

    Public ReadOnly Property IngredientsLabelMaxLength As Decimal
        Get
            Try
                ' Same rule, with a fallback of 2000.
                Dim length As Decimal = CDec(GetSetting("INGREDIENTSLABELMAXLENGTH", Nothing, -1D).Value_TX)
                ' Nothing here compares this maximum with IngredientsLabelLength. A stored maximum
                ' of 10 alongside a length of 40 is returned as is.
                If length > 0 Then
                    Return length
                End If
                Return 2000
            Catch ex As Exception
                Logging.WriteException("IngredientsLabelMaxLength setting not found", ex, m_DataManager)
                Return 2000
            End Try
        End Get
    End Property

    Public ReadOnly Property DescriptionLabelMaxLength As Decimal
        Get
            Try
                ' Same rule, with a fallback of 128.
                Dim length As Decimal = CDec(GetSetting("DESCRIPTIONLABELMAXLENGTH", Nothing, -1D).Value_TX)
                ' This maximum is likewise not checked against DescriptionLabelLength. Only the
                ' fallback pair of 32 and 128 keeps the length below the maximum.
                If length > 0 Then
                    Return length
                End If
                Return 128
            Catch ex As Exception
                Logging.WriteException("DescriptionLabelMaxLength setting not found", ex, m_DataManager)
                Return 128
            End Try
        End Get
    End Property

    Public ReadOnly Property StripApostrophe As Boolean
        Get
            Try
                ' Exact match on TRUE after upper-casing, with no trimming: "true" gives True,
                ' while " TRUE" and "Y" give False. A null value throws inside the Try, is logged
                ' and returns False. The other TRUE-only flags below behave the same.
                Return GetSetting("STRIPAPOSTROPHE", Nothing, -1D).Value_TX.ToUpper() = "TRUE"
            Catch ex As Exception
                Logging.WriteException("StripApostrophe setting not found", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property

    Public ReadOnly Property ForceUpperCaseToScale As Boolean
        Get
            Try
                ' The match is against the whole upper-cased value. "True" and "TRUE" give True,
                ' while "1" or "Yes" give False.
                Return GetSetting("FORCEUPPERCASETOSCALE", Nothing, -1D).Value_TX.ToUpper() = "TRUE"
            Catch ex As Exception
                Logging.WriteException("ForceUpperCaseToScale setting not found", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property

    Public ReadOnly Property DefaultUnWrappedTare As Decimal
        Get
            Try
                ' Non-positive and unreadable values both yield 0, so a caller sees no difference
                ' between no tare and a bad setting. Only the unreadable case is logged.
                Dim length As Decimal = CDec(GetSetting("DEFAULTUNWRAPPEDTARE", Nothing, -1D).Value_TX)
                ' Traced: "0.05" returns 0.05, "-0.05" returns 0 without logging, and "x" returns
                ' 0 after logging.
                If length > 0 Then
                    Return length
                End If
                Return 0D
            Catch ex As Exception
                Logging.WriteException("DefaultUnWrappedTare setting not found", ex, m_DataManager)
                Return 0D
            End Try
        End Get
    End Property

    Public ReadOnly Property DefaultWrappedTare As Decimal
        Get
            Try
                ' Same rule as DefaultUnWrappedTare.
                Dim length As Decimal = CDec(GetSetting("DEFAULTWRAPPEDTARE", Nothing, -1D).Value_TX)
                If length > 0 Then
                    Return length
                End If
                Return 0D
            Catch ex As Exception
                Logging.WriteException("DefaultWrappedTare setting not found", ex, m_DataManager)
                Return 0D
            End Try
        End Get
    End Property

    Public ReadOnly Property UseSheetLabels As Boolean
        Get
            Try
                Return GetSetting("UseSheetLabels", Nothing, -1D).Value_TX.ToUpper() = "TRUE"
            Catch ex As Exception
                Logging.WriteException("UseSheetLabels setting not found", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property

    Public ReadOnly Property PrefixScaleDept As Boolean
        Get
            Try
                ' The whole value must equal TRUE, so text with anything appended, such as
                ' "TRUEX", gives False.
                Return GetSetting("PrefixScaleDept", Nothing, -1D).Value_TX.ToUpper() = "TRUE"
            Catch ex As Exception
                Logging.WriteException("PrefixScaleDept setting not found", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property

    Public ReadOnly Property MergeAveryBekelDescription As Boolean
        Get
            Try
                Return GetSetting("MERGEAVERYBEKELDESCRIPTION", Nothing, -1D).Value_TX.ToUpper() = "TRUE"
            Catch ex As Exception
                ' This log line uses the upper-case key rather than the property name, so log
                ' searches for this flag should use that form.
                Logging.WriteException("MERGEAVERYBEKELDESCRIPTION setting not found", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property

    Public ReadOnly Property DefaultPickedQtyToZero As Boolean
        Get
            Try
                Dim str As String = GetSetting("DefaultPickedQtyToZero", Nothing, -1D).Value_TX
                ' In Visual Basic a Nothing string compares equal to String.Empty, so a null value
                ' skips ToUpper and falls through to False without an exception.
                If str <> String.Empty Then
                    ' Only "Y" or "TRUE", in any case, turn this on. There is no trimming, so " Y"
                    ' gives False. Failures return False and are not logged.
                    If (str.ToUpper() = "Y") OrElse (str.ToUpper() = "TRUE") Then
                        ' Traced: "true" and "y" give True, while "Yes" and "1" give False because
                        ' only the exact words Y or TRUE are accepted.
                        Return True
                    End If
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Public ReadOnly Property WarnCompleteDate As Decimal
        Get
            Try
                ' Unlike the label lengths, zero is accepted here. "0" returns 0, and only a
                ' negative value such as "-1" falls back to 90.
                Dim value As String = GetSetting("WarnCompleteDate", Nothing, -1D).Value_TX
                ' Only null or empty text returns early, and it does so without logging. A
                ' whitespace-only value reaches CDec, throws, and is logged before 90 is returned.
                If String.IsNullOrEmpty(value) Then Return 90D
                Dim length As Decimal = CDec(value)
                If length >= 0 Then
                    Return length
                End If
                Return 90D
            Catch ex As Exception
                Logging.WriteException("WarnCompleteDate setting not found", ex, m_DataManager)
                Return 90D
            End Try
        End Get
    End Property

    Public ReadOnly Property EmailProvider As String
        Get
            Try
                ' The provider name is returned as stored, case and spacing included.
                ' EmailProviderIsPostmark ignores case but does not trim, so a leading or trailing
                ' space defeats its match.
                Return GetSetting("EmailProvider", Nothing, -1D).Value_TX
            Catch ex As Exception
                Logging.WriteException("EmailProvider setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Each read calls EmailProvider again, so a failing lookup is logged under the EmailProvider
    ''' message every time this flag is read.
    ''' </summary>
    Public ReadOnly Property EmailProviderIsPostmark As Boolean
        Get
            ' EmailProvider never throws, but it can return Nothing when the stored value is null.
            ' The ?. operator and If(..., False) map that case to False. The comparison is ordinal
            ' and case-insensitive, so "postmark" matches.
            Return If(EmailProvider?.Equals("POSTMARK", StringComparison.OrdinalIgnoreCase), False)
        End Get
    End Property

    Public ReadOnly Property EmailServer As String
        Get
            Try
                ' The host text is returned without trimming or any format check. A failed lookup
                ' yields an empty string rather than a default host.
                Return GetSetting("EmailServer", Nothing, -1D).Value_TX
            Catch ex As Exception
                Logging.WriteException("EmailServer setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property EmailServerPort As String
        Get
            Try
                ' The port is returned as text with no numeric or range check. A stored "abc"
                ' reaches callers unchanged, and any parsing is left to them.
                Return GetSetting("EmailServerPort", Nothing, -1D).Value_TX
            Catch ex As Exception
                Logging.WriteException("EmailServerPort setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property EmailFromAddress As String
        Get
            Try
                ' No address format check is made here, so a malformed sender address is returned
                ' as stored and only surfaces where it is used.
                Return GetSetting("EmailFromAddress", Nothing, -1D).Value_TX
            Catch ex As Exception
                Logging.WriteException("EmailFromAddress setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property EmailUserName As String
        Get
            Try
                ' This value is read as plain text like EmailPassword, whereas NetUsername goes
                ' through DecryptData.
                Return GetSetting("EmailUserName", Nothing, -1D).Value_TX
            Catch ex As Exception
                Logging.WriteException("EmailUserName setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property EmailPassword As String
        Get
            Try
                ' Returned exactly as stored, with no DecryptData step, unlike NetPassword.
                Return GetSetting("EmailPassword", Nothing, -1D).Value_TX
            Catch ex As Exception
                Logging.WriteException("EmailPassword setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property DefaultPriceCalc As String
        Get
            Try
                Dim value As String = GetSetting("DefaultPriceCalc", Nothing, -1D).Value_TX
                ' A null value throws here and is caught, so anything other than MARKUP, null
                ' included, yields MARGIN without logging.
                If value.ToUpper() = "MARKUP" Then
                    Return "MARKUP"
                End If
                Return "MARGIN"
            Catch ex As Exception
                Return "MARGIN"
            End Try
        End Get
    End Property

    Public ReadOnly Property CustomInvoiceFieldLabel As String
        Get
            Try
                ' The label is returned untrimmed, so a stored label made only of spaces is passed
                ' through as is rather than replaced by the default.
                Return GetSetting("CustomInvoiceFieldLabel", Nothing, -1D).Value_TX
            Catch ex As Exception
                Logging.WriteException("CustomInvoiceFieldLabel setting not found", ex, m_DataManager)
                ' This default label is used only when the lookup throws. A stored empty value is
                ' returned as empty.
                Return "Batch No."
            End Try
        End Get
    End Property

#End Region

End Class
