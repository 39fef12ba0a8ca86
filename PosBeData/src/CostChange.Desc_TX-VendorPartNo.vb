Imports GalriVik

Partial Public Class CostChange
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Description text is stored exactly as given, with no trimming, so "Soap" and "Soap " are
    ''' different values and the second assignment notifies.
    ''' </summary>
    Public Property Desc_TX As String
        Get
            ' The getter returns the field as stored, so Nothing and "" come back as two different
            ' values. The setter keeps them apart as well, so a caller who needs to tell "never
            ' set" from "set empty" can check for both.
            Return m_Desc_TX
        End Get
        Set(value As String)
            ' This branch covers an empty field gaining text. It uses And, not AndAlso, so both
            ' IsNullOrEmpty calls always run; that is harmless because IsNullOrEmpty accepts
            ' Nothing.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Desc_TX) Then
                m_Desc_TX = value
                ' The field is assigned before the notification, so a listener that reads Desc_TX
                ' sees the new text. The name string is not checked against the property, so
                ' renaming the property means changing this string too.
                NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(value) Then
                ' This branch covers clearing, and the field takes Nothing or "" exactly as
                ' passed. Going from Nothing to "" or from "" to Nothing matches no branch, so the
                ' field keeps whichever of the two it already held and nothing is raised.
                m_Desc_TX = value
                ' Example: a field holding "Soap" that is given "" lands here and stores "", and
                ' the same field given Nothing stores Nothing. Either assignment notifies exactly
                ' once.
                NotifyPropertyChanged("Desc_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX) _
                    AndAlso Not value.Equals(m_Desc_TX)) Then
                ' This branch is reached only when both sides hold text. AndAlso keeps
                ' value.Equals from being called on Nothing. String.Equals is ordinal and
                ' case-sensitive, so "abc" replacing "ABC" counts as a change.
                m_Desc_TX = value
                ' No Try block surrounds the notification, so if NotifyPropertyChanged throws, the
                ' field already holds the new text and keeps it.
                NotifyPropertyChanged("Desc_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Assigning the text the field already holds, such as "Slim" over "Slim", matches none of the
    ''' three tests. The stored string is not rewritten and nothing is raised.
    ''' </summary>
    Public Property Style_TX As String
        Get
            Return m_Style_TX
        End Get
        Set(value As String)
            ' IsNullOrEmpty does not treat whitespace as empty, so "  " is stored as real text and
            ' a later Nothing clears it with a notification.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX) Then
                ' Example: a field holding Nothing or "" that is given "Slim" takes this branch in
                ' both cases, because IsNullOrEmpty treats the two empty forms alike.
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value) Then
                ' Clearing stores the empty form that was passed. "Slim" followed by Nothing
                ' leaves Nothing, and the getter then returns Nothing, not "".
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) _
                    AndAlso Not value.Equals(m_Style_TX)) Then
                ' Example: "Slim" replaced by "slim" lands here and notifies. "Slim" replaced by
                ' "Slim" fails the Equals test, so neither the field nor any listener is touched.
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property

    Public Property Size_TX As String
        Get
            Return m_Size_TX
        End Get
        Set(value As String)
            ' Size text is compared character by character, so "10" and "10.0" are different sizes
            ' here.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then
                ' Entering from empty needs only a value that is not empty. A size of "0" is
                ' ordinary text, so it is stored and announced like any other size.
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value) Then
                ' Example: "10" cleared with "" stores "". A later assignment of Nothing then
                ' matches no branch because both sides count as empty, so the field keeps "".
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) _
                     AndAlso Not value.Equals(m_Size_TX)) Then
                ' Example: "10" replaced by "10.0" lands here and notifies once. Assigning "10.0"
                ' again fails the Equals test and stays silent.
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Color_ID and Color are separate fields with separate setters. Assigning one leaves the other
    ''' as it was and raises only its own name.
    ''' </summary>
    Public Property Color_ID As System.Nullable(Of Decimal)
        Get
            ' This yields Nothing when unset and otherwise a Nullable holding the same Decimal.
            ' Nullable is a value type, so callers get the value and cannot change the field
            ' through the result.
            Dim Value As System.Nullable(Of Decimal)
            ' HasValue is tested before .Value is read, so an unset field never reaches the .Value
            ' access, which would throw InvalidOperationException.
            If (Not m_Color_ID.HasValue) Then
                Value = New System.Nullable(Of Decimal)()
            Else
                Value = New System.Nullable(Of Decimal)(m_Color_ID.Value)
            End If
            Return Value
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' Moving from unset to set is decided by HasValue before any Equals. A value of 0 is a
            ' real value, so assigning 0 to an unset field notifies.
            If value.HasValue And Not m_Color_ID.HasValue Then
                ' The whole Nullable is copied into the field, so the Decimal keeps the scale it
                ' was passed with. For example, 7.00 is stored with two decimal places and reads
                ' back that way.
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf m_Color_ID.HasValue And Not value.HasValue Then
                ' Example: a field holding 7 that is given Nothing lands here. The field becomes
                ' unset, and the getter then returns an empty Nullable.
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf (value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not value.Equals(m_Color_ID)) Then
                ' value.Equals compares the Decimals numerically, so 5.0 and 5.00 are equal.
                ' Assigning 5.00 over 5.0 neither notifies nor replaces the stored scale.
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Mfg_ID follows the same three tests as Color_ID. It notifies on unset to set, on set to
    ''' unset, and on a numerically different value, and it stays silent otherwise.
    ''' </summary>
    Public Property Mfg_ID As System.Nullable(Of Decimal)
        Get
            Dim Value As System.Nullable(Of Decimal)
            If (Not m_Mfg_ID.HasValue) Then
                Value = New System.Nullable(Of Decimal)()
            Else
                ' The copy carries the Decimal with its scale, so a stored 12.50 reads back as
                ' 12.50, not as 12.5.
                Value = New System.Nullable(Of Decimal)(m_Mfg_ID.Value)
            End If
            Return Value
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' Assigning Nothing to a field that is already unset matches no branch and stays
            ' silent.
            If value.HasValue And Not m_Mfg_ID.HasValue Then
                ' Example: an unset field given 12 lands here and notifies. A second assignment of
                ' 12 skips the first two tests and stops at Equals in the third.
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue And Not value.HasValue Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf (value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not value.Equals(m_Mfg_ID)) Then
                ' Example: 12 replaced by 13 lands here and notifies once. 12 replaced by -12 also
                ' lands here, since the sign is part of the value being compared.
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property

    Public Property Ref_Item_CD As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(value As String)
            ' Reference codes are strings, so leading zeros are kept: "012" and "12" differ and
            ' switching between them notifies.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                ' Example: an empty field given "012" lands here. The text is stored as passed,
                ' with no padding, trimming or conversion to a number.
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) _
                    AndAlso Not value.Equals(m_Ref_Item_CD)) Then
                ' Equals compares ordinally, so "A12" and "a12" count as different codes, and
                ' swapping one for the other notifies.
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property

    Public Property Image_Url_TX As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(value As String)
            ' Any text is accepted as is; the setter does no format check.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Image_Url_TX) Then
                ' A value that is Nothing or "" never passes this first test. An image field that
                ' is already empty therefore stays empty, with no notification.
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not String.IsNullOrEmpty(m_Image_Url_TX) And String.IsNullOrEmpty(value) Then
                ' Example: "a.png" cleared to Nothing lands here, and the getter then returns
                ' Nothing.
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Image_Url_TX) _
                AndAlso Not value.Equals(m_Image_Url_TX)) Then
                ' No normalization happens before Equals. Two strings that differ only in case or
                ' in separator characters are unequal here, so the swap notifies.
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            End If
        End Set
    End Property

    Public Property Tax_YN As String
        Get
            Return m_Tax_YN
        End Get
        Set(value As String)
            ' Flag fields accept any string, not just a fixed set of letters. Comparison is
            ' case-sensitive, so a change that only alters case still notifies.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_YN) Then
                ' Example: a Nothing field given "Y" lands here, and so does a "" field given "Y",
                ' since both count as empty.
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(value) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) _
                AndAlso Not value.Equals(m_Tax_YN)) Then
                ' Example: "Y" replaced by "N" lands here. "Y" replaced by "Y " lands here too,
                ' because the trailing space makes a different string.
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property

    Public Property Fract_YN As String
        Get
            ' The stored string is returned without being mapped to a Boolean, so a caller that
            ' needs a yes/no answer has to interpret the text itself.
            Return m_Fract_YN
        End Get
        Set(value As String)
            ' Each flag is independent. Setting one never changes or re-raises another.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Fract_YN) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(m_Fract_YN) And String.IsNullOrEmpty(value) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Fract_YN) _
                AndAlso Not value.Equals(m_Fract_YN)) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            End If
        End Set
    End Property

    Public Property Prompt_For_Price_YN As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(value As String)
            ' Because of And, both IsNullOrEmpty calls run on every assignment. The ElseIf tests
            ' that follow run only when this one is false.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) And String.IsNullOrEmpty(value) Then
                m_Prompt_For_Price_YN = value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) _
                AndAlso Not value.Equals(m_Prompt_For_Price_YN)) Then
                ' Example: "N" replaced by "Y" lands here and notifies once. A repeated "Y" then
                ' fails the Equals test and stays silent.
                m_Prompt_For_Price_YN = value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            End If
        End Set
    End Property

    Public Property POS_Discountable_YN As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(value As String)
            ' Example: an empty field given "N" lands here. "N" is stored and announced like any
            ' other text, since no test looks at its meaning.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(m_POS_Discountable_YN) And String.IsNullOrEmpty(value) Then
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_POS_Discountable_YN) _
                AndAlso Not value.Equals(m_POS_Discountable_YN)) Then
                ' Example: "Y" replaced by "y" lands here because the comparison is
                ' case-sensitive. Listeners therefore see a change even though only the case
                ' differs.
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            End If
        End Set
    End Property

    Public Property Variable_Weight_YN As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(value As String)
            ' The order of the tests matters. The third test needs both sides to hold text, so
            ' without this first branch a move from empty to text would be neither stored nor
            ' announced.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(m_Variable_Weight_YN) And String.IsNullOrEmpty(value) Then
                ' In the same way, without this branch a clearing assignment would fall through
                ' the third test, and the flag would keep its old text silently.
                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Variable_Weight_YN) _
                AndAlso Not value.Equals(m_Variable_Weight_YN)) Then
                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            End If
        End Set
    End Property

    Public Property Food_Stamps_YN As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(value As String)
            ' Example: a "" field given "Y" lands here. A field holding "Y" that is given "Y"
            ' skips all three branches.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(m_Food_Stamps_YN) And String.IsNullOrEmpty(value) Then
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Food_Stamps_YN) _
                AndAlso Not value.Equals(m_Food_Stamps_YN)) Then
                ' Only this field is written, so changing the flag leaves every other flag and its
                ' notifications as they were.
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            End If
        End Set
    End Property

    Public Property Rain_Check_YN As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(value As String)
            ' Example: Nothing given "N" lands here and notifies. Nothing given "" matches no
            ' branch and stays Nothing.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Rain_Check_YN) Then
                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(m_Rain_Check_YN) And String.IsNullOrEmpty(value) Then
                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Rain_Check_YN) _
                AndAlso Not value.Equals(m_Rain_Check_YN)) Then
                ' Example: "N" replaced by "Y" lands here. The new string replaces the old one,
                ' and then the name "Rain_Check_YN" is passed on.
                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            End If
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            ' Nothing in this setter ties Creat_BY to Creat_DT. Each is stored and announced on
            ' its own, so setting one leaves the other unchanged.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) _
                AndAlso Not value.Equals(m_Creat_BY)) Then
                ' Example: "ADMIN" replaced by "admin" lands here and notifies, because Equals
                ' does not ignore case.
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Creat_DT As System.Nullable(Of DateTime)
        Get
            Dim Value As System.Nullable(Of DateTime)
            ' Reading .Value only after HasValue is true keeps the getter from throwing on an
            ' unset date. Otherwise the result carries the same DateTime the field holds.
            If (Not m_Creat_DT.HasValue) Then
                Value = New System.Nullable(Of DateTime)()
            Else
                Value = New System.Nullable(Of DateTime)(m_Creat_DT.Value)
            End If
            Return Value
        End Get
        Set(value As System.Nullable(Of DateTime))
            ' Example: an unset field given DateTime.MinValue lands here and notifies. MinValue is
            ' a real value, and only HasValue is tested.
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                ' Example: a set creation date given Nothing lands here, so the date can be
                ' removed through this setter, with a notification.
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT)) Then
                ' DateTime equality compares ticks only. A value that differs from the stored one
                ' only in Kind (Utc versus Local, same ticks) counts as unchanged, so the old Kind
                ' is kept and nothing is raised.
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            ' Example: a Nothing field given "clerk1" lands here. Assigning "clerk1" again on a
            ' later save matches no branch.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) _
                    AndAlso Not value.Equals(m_Mod_BY)) Then
                ' The new name replaces the old one only when the two differ ordinally, so an
                ' identical name leaves the field and its listeners untouched.
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT As System.Nullable(Of DateTime)
        Get
            Dim Value As System.Nullable(Of DateTime)
            If (Not m_Mod_DT.HasValue) Then
                Value = New System.Nullable(Of DateTime)()
            Else
                Value = New System.Nullable(Of DateTime)(m_Mod_DT.Value)
            End If
            Return Value
        End Get
        Set(value As System.Nullable(Of DateTime))
            ' A timestamp that differs by even one tick notifies, so values read back with lower
            ' precision can look like changes.
            If value.HasValue And Not m_Mod_DT.HasValue Then
                ' Example: an unset field given a timestamp lands here. The stored DateTime keeps
                ' the ticks and Kind it was passed with.
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                ' Example: a set modification time given Nothing lands here and notifies, leaving
                ' the field unset.
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT)) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            ' Example: an empty field given "Y" lands here. No default is filled in, so an object
            ' that is never assigned keeps Activ_YN as Nothing.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) _
                    AndAlso Not value.Equals(m_Activ_YN)) Then
                ' Example: "Y" replaced by "N" lands here and notifies once. Assigning "N" again
                ' is silent.
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property UPC_TX As String
        Get
            Return m_UPC_TX
        End Get
        Set(value As String)
            ' The UPC is a string, so it keeps leading zeros and is never checked for length or
            ' digits.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC_TX) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(value) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) _
                AndAlso Not value.Equals(m_UPC_TX)) Then
                ' Example: "012345678905" replaced by "12345678905" lands here and notifies, since
                ' the two strings differ in length.
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property

    Public Property Color As String
        Get
            Return m_Color
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Color) Then
                ' Example: an empty field given "Red" lands here. Color_ID is not touched by this
                ' setter.
                m_Color = value
                NotifyPropertyChanged("Color")
            ElseIf Not String.IsNullOrEmpty(m_Color) And String.IsNullOrEmpty(value) Then
                m_Color = value
                NotifyPropertyChanged("Color")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Color) _
                AndAlso Not value.Equals(m_Color)) Then
                ' Color names compare case-sensitively, so "Red" replaced by "RED" notifies.
                m_Color = value
                NotifyPropertyChanged("Color")
            End If
        End Set
    End Property

    Public Property ItemType As String
        Get
            Return m_ItemType
        End Get
        Set(value As String)
            ' ItemType is free text and is compared case-sensitively like the other strings.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ItemType) Then
                m_ItemType = value
                NotifyPropertyChanged("ItemType")
            ElseIf Not String.IsNullOrEmpty(m_ItemType) And String.IsNullOrEmpty(value) Then
                m_ItemType = value
                ' Example: "Kit" cleared to "" lands here. A following Nothing is then silent
                ' because both count as empty.
                NotifyPropertyChanged("ItemType")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ItemType) _
                AndAlso Not value.Equals(m_ItemType)) Then
                m_ItemType = value
                NotifyPropertyChanged("ItemType")
            End If
        End Set
    End Property

    Public Property Start_Time_DT As System.Nullable(Of DateTime)
        Get
            Dim Value As System.Nullable(Of DateTime)
            If (Not m_Start_Time_DT.HasValue) Then
                Value = New System.Nullable(Of DateTime)()
            Else
                Value = New System.Nullable(Of DateTime)(m_Start_Time_DT.Value)
            End If
            Return Value
        End Get
        Set(value As System.Nullable(Of DateTime))
            If value.HasValue And Not m_Start_Time_DT.HasValue Then
                ' Example: an unset field given 09:00 lands here. A later 09:00 with the same
                ' ticks reaches the third test and stops at Equals.
                m_Start_Time_DT = value
                NotifyPropertyChanged("Start_Time_DT")
            ElseIf m_Start_Time_DT.HasValue And Not value.HasValue Then
                m_Start_Time_DT = value
                NotifyPropertyChanged("Start_Time_DT")
            ElseIf (value.HasValue AndAlso m_Start_Time_DT.HasValue AndAlso Not value.Equals(m_Start_Time_DT)) Then
                ' Only the ticks are compared, so 09:00 on one day against 09:00 on the next
                ' differs by a day of ticks and notifies.
                m_Start_Time_DT = value
                NotifyPropertyChanged("Start_Time_DT")
            End If
        End Set
    End Property

    Public Property NewPrice As System.Nullable(Of Decimal)
        Get
            Dim Value As System.Nullable(Of Decimal)
            If (Not m_NewPrice.HasValue) Then
                Value = New System.Nullable(Of Decimal)()
            Else
                Value = New System.Nullable(Of Decimal)(m_NewPrice.Value)
            End If
            Return Value
        End Get
        Set(value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_NewPrice.HasValue Then
                ' Example: an unset price given 19.99 lands here, and 19.99 is stored with its two
                ' decimal places.
                m_NewPrice = value
                NotifyPropertyChanged("NewPrice")
            ElseIf m_NewPrice.HasValue And Not value.HasValue Then
                ' Example: a price of 19.99 given Nothing lands here, so the price becomes unset
                ' rather than zero.
                m_NewPrice = value
                NotifyPropertyChanged("NewPrice")
            ElseIf (value.HasValue AndAlso m_NewPrice.HasValue AndAlso Not value.Equals(m_NewPrice)) Then
                ' A change that only alters trailing zeros, such as 2.50 to 2.5, is not a change
                ' here: it fires nothing and the field keeps 2.50.
                m_NewPrice = value
                NotifyPropertyChanged("NewPrice")
            End If
        End Set
    End Property

    Public Property PriceStore As System.Nullable(Of Decimal)
        Get
            Dim Value As System.Nullable(Of Decimal)
            If (Not m_PriceStore.HasValue) Then
                Value = New System.Nullable(Of Decimal)()
            Else
                Value = New System.Nullable(Of Decimal)(m_PriceStore.Value)
            End If
            Return Value
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' Example: an unset field given 0 lands here. Zero is stored and announced as a real
            ' store price, not treated as absent.
            If value.HasValue And Not m_PriceStore.HasValue Then
                m_PriceStore = value
                NotifyPropertyChanged("PriceStore")
            ElseIf m_PriceStore.HasValue And Not value.HasValue Then
                ' Clearing uses the same test as every other Nullable here: the field had a value
                ' and the new one has none.
                m_PriceStore = value
                NotifyPropertyChanged("PriceStore")
            ElseIf (value.HasValue AndAlso m_PriceStore.HasValue AndAlso Not value.Equals(m_PriceStore)) Then
                ' A negative value passes through unchanged because the setter applies no range
                ' check.
                m_PriceStore = value
                NotifyPropertyChanged("PriceStore")
            End If
        End Set
    End Property

    Public Property Custom As String
        Get
            Return m_Custom
        End Get
        Set(value As String)
            ' Example: an empty field given "A" lands here. "A" followed by "A" skips every
            ' branch.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Custom) Then
                m_Custom = value
                NotifyPropertyChanged("Custom")
            ElseIf Not String.IsNullOrEmpty(m_Custom) And String.IsNullOrEmpty(value) Then
                m_Custom = value
                NotifyPropertyChanged("Custom")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Custom) _
                AndAlso Not value.Equals(m_Custom)) Then
                ' Example: "A" replaced by "B" lands here. The comparison is ordinal, so "A"
                ' replaced by "a" also notifies.
                m_Custom = value
                NotifyPropertyChanged("Custom")
            End If
        End Set
    End Property

    Public Property Ref_Custom_ID As System.Nullable(Of Decimal)
        Get
            Dim Value As System.Nullable(Of Decimal)
            ' An unset field yields an empty Nullable without touching .Value. Callers should test
            ' HasValue before reading .Value from the result.
            If (Not m_Ref_Custom_ID.HasValue) Then
                Value = New System.Nullable(Of Decimal)()
            Else
                Value = New System.Nullable(Of Decimal)(m_Ref_Custom_ID.Value)
            End If
            Return Value
        End Get
        Set(value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Ref_Custom_ID.HasValue Then
                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf m_Ref_Custom_ID.HasValue And Not value.HasValue Then
                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf (value.HasValue AndAlso m_Ref_Custom_ID.HasValue AndAlso Not value.Equals(m_Ref_Custom_ID)) Then
                ' Example: 4 replaced by 5 lands here and notifies. 4 replaced by 4.0 is equal as
                ' a Decimal, so it is silent and the field keeps 4.
                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            End If
        End Set
    End Property

    Public Property Ref_Unit_CD As System.Nullable(Of Decimal)
        Get
            Dim Value As System.Nullable(Of Decimal)
            If (Not m_Ref_Unit_CD.HasValue) Then
                Value = New System.Nullable(Of Decimal)()
            Else
                Value = New System.Nullable(Of Decimal)(m_Ref_Unit_CD.Value)
            End If
            Return Value
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' This code is a Decimal, so 1 and 1.0 are the same code here. The string codes behave
            ' differently: in Ref_Item_CD, "1" and "1.0" count as different.
            If value.HasValue And Not m_Ref_Unit_CD.HasValue Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD.HasValue And Not value.HasValue Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf (value.HasValue AndAlso m_Ref_Unit_CD.HasValue AndAlso Not value.Equals(m_Ref_Unit_CD)) Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property

    Public Property Unit_Name_TX As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
                ' Example: an empty field given "Each" lands here. Unit_Name_TX is not synced with
                ' Ref_Unit_CD, and each is set on its own.
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) _
                AndAlso Not value.Equals(m_Unit_Name_TX)) Then
                ' Example: "Each" replaced by "each" lands here and notifies, since case counts.
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property

    Public Property Deposit_Item_ID As System.Nullable(Of Decimal)
        Get
            Dim Value As System.Nullable(Of Decimal)
            If (Not m_Deposit_Item_ID.HasValue) Then
                Value = New System.Nullable(Of Decimal)()
            Else
                Value = New System.Nullable(Of Decimal)(m_Deposit_Item_ID.Value)
            End If
            Return Value
        End Get
        Set(value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Deposit_Item_ID.HasValue Then
                ' Example: an unset field given 3 lands here. A later Nothing goes through the
                ' second branch and unsets it again.
                m_Deposit_Item_ID = value
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf m_Deposit_Item_ID.HasValue And Not value.HasValue Then
                m_Deposit_Item_ID = value
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf (value.HasValue AndAlso m_Deposit_Item_ID.HasValue AndAlso Not value.Equals(m_Deposit_Item_ID)) Then
                ' Example: 3 replaced by 8 lands here. The field takes 8, and then the name
                ' "Deposit_Item_ID" is passed on.
                m_Deposit_Item_ID = value
                NotifyPropertyChanged("Deposit_Item_ID")
            End If
        End Set
    End Property

    Public Property Tax1_ID As System.Nullable(Of Decimal)
        Get
            Dim Value As System.Nullable(Of Decimal)
            If (Not m_Tax1_ID.HasValue) Then
                Value = New System.Nullable(Of Decimal)()
            Else
                Value = New System.Nullable(Of Decimal)(m_Tax1_ID.Value)
            End If
            Return Value
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' Tax1_ID through Tax6_ID are six separate fields, each with its own setter. Assigning
            ' the same ID to two slots stores it in both and raises both names, because no setter
            ' looks at the other slots.
            If value.HasValue And Not m_Tax1_ID.HasValue Then
                m_Tax1_ID = value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf m_Tax1_ID.HasValue And Not value.HasValue Then
                m_Tax1_ID = value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf (value.HasValue AndAlso m_Tax1_ID.HasValue AndAlso Not value.Equals(m_Tax1_ID)) Then
                ' Example: 2 replaced by 3 lands here and notifies. 2 replaced by 2 is silent.
                m_Tax1_ID = value
                NotifyPropertyChanged("Tax1_ID")
            End If
        End Set
    End Property

    Public Property Tax2_ID As System.Nullable(Of Decimal)
        Get
            Dim Value As System.Nullable(Of Decimal)
            If (Not m_Tax2_ID.HasValue) Then
                Value = New System.Nullable(Of Decimal)()
            Else
                Value = New System.Nullable(Of Decimal)(m_Tax2_ID.Value)
            End If
            Return Value
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' Example: an unset Tax2_ID given 2 lands here even when Tax1_ID also holds 2.
            If value.HasValue And Not m_Tax2_ID.HasValue Then
                m_Tax2_ID = value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf m_Tax2_ID.HasValue And Not value.HasValue Then
                m_Tax2_ID = value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf (value.HasValue AndAlso m_Tax2_ID.HasValue AndAlso Not value.Equals(m_Tax2_ID)) Then
                ' Example: 5 replaced by 5.00 is numerically equal, so it is silent. 5 replaced by
                ' 6 lands here.
                m_Tax2_ID = value
                NotifyPropertyChanged("Tax2_ID")
            End If
        End Set
    End Property

    Public Property Tax3_ID As System.Nullable(Of Decimal)
        Get
            Dim Value As System.Nullable(Of Decimal)
            If (Not m_Tax3_ID.HasValue) Then
                Value = New System.Nullable(Of Decimal)()
            Else
                Value = New System.Nullable(Of Decimal)(m_Tax3_ID.Value)
            End If
            Return Value
        End Get
        Set(value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Tax3_ID.HasValue Then
                m_Tax3_ID = value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf m_Tax3_ID.HasValue And Not value.HasValue Then
                m_Tax3_ID = value
                ' Example: a field holding 1 given Nothing lands here, leaving this slot unset.
                ' The other tax slots keep their values.
                NotifyPropertyChanged("Tax3_ID")
            ElseIf (value.HasValue AndAlso m_Tax3_ID.HasValue AndAlso Not value.Equals(m_Tax3_ID)) Then
                m_Tax3_ID = value
                NotifyPropertyChanged("Tax3_ID")
            End If
        End Set
    End Property

    Public Property Tax4_ID As System.Nullable(Of Decimal)
        Get
            Dim Value As System.Nullable(Of Decimal)
            If (Not m_Tax4_ID.HasValue) Then
                Value = New System.Nullable(Of Decimal)()
            Else
                Value = New System.Nullable(Of Decimal)(m_Tax4_ID.Value)
            End If
            Return Value
        End Get
        Set(value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Tax4_ID.HasValue Then
                m_Tax4_ID = value
                ' Example: an unset field given 0 lands here, because only HasValue decides this
                ' first test.
                NotifyPropertyChanged("Tax4_ID")
            ElseIf m_Tax4_ID.HasValue And Not value.HasValue Then
                m_Tax4_ID = value
                NotifyPropertyChanged("Tax4_ID")
            ElseIf (value.HasValue AndAlso m_Tax4_ID.HasValue AndAlso Not value.Equals(m_Tax4_ID)) Then
                m_Tax4_ID = value
                NotifyPropertyChanged("Tax4_ID")
            End If
        End Set
    End Property

    Public Property Tax5_ID As System.Nullable(Of Decimal)
        Get
            Dim Value As System.Nullable(Of Decimal)
            If (Not m_Tax5_ID.HasValue) Then
                Value = New System.Nullable(Of Decimal)()
            Else
                Value = New System.Nullable(Of Decimal)(m_Tax5_ID.Value)
            End If
            Return Value
        End Get
        Set(value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Tax5_ID.HasValue Then
                m_Tax5_ID = value
                NotifyPropertyChanged("Tax5_ID")
            ElseIf m_Tax5_ID.HasValue And Not value.HasValue Then
                m_Tax5_ID = value
                NotifyPropertyChanged("Tax5_ID")
            ElseIf (value.HasValue AndAlso m_Tax5_ID.HasValue AndAlso Not value.Equals(m_Tax5_ID)) Then
                m_Tax5_ID = value
                ' Example: 7 replaced by 9 lands here and notifies once.
                NotifyPropertyChanged("Tax5_ID")
            End If
        End Set
    End Property

    Public Property Tax6_ID As System.Nullable(Of Decimal)
        Get
            Dim Value As System.Nullable(Of Decimal)
            If (Not m_Tax6_ID.HasValue) Then
                Value = New System.Nullable(Of Decimal)()
            Else
                Value = New System.Nullable(Of Decimal)(m_Tax6_ID.Value)
            End If
            Return Value
        End Get
        Set(value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Tax6_ID.HasValue Then
                m_Tax6_ID = value
                NotifyPropertyChanged("Tax6_ID")
            ElseIf m_Tax6_ID.HasValue And Not value.HasValue Then
                m_Tax6_ID = value
                NotifyPropertyChanged("Tax6_ID")
            ElseIf (value.HasValue AndAlso m_Tax6_ID.HasValue AndAlso Not value.Equals(m_Tax6_ID)) Then
                ' Example: 1 replaced by 2 lands here. The field is written before the name
                ' "Tax6_ID" is passed on.
                m_Tax6_ID = value
                NotifyPropertyChanged("Tax6_ID")
            End If
        End Set
    End Property

    Public Property VendorPartNo As String
        Get
            Return m_VendorPartNo
        End Get
        Set(value As String)
            ' Example: an empty field given "AB-100" lands here. The part number is stored exactly
            ' as passed.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_VendorPartNo) Then
                m_VendorPartNo = value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf Not String.IsNullOrEmpty(m_VendorPartNo) And String.IsNullOrEmpty(value) Then
                m_VendorPartNo = value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_VendorPartNo) _
                AndAlso Not value.Equals(m_VendorPartNo)) Then
                ' Example: "AB-100" replaced by "ab-100" or "AB-100 " lands here and notifies,
                ' because the comparison is ordinal and nothing is trimmed.
                m_VendorPartNo = value
                NotifyPropertyChanged("VendorPartNo")
            End If
        End Set
    End Property

End Class
