Public Class DriverLicenseParser

    Public Function ParseDL(ByVal Info As String) As DriverLicense
        ' The prefix tests run before the caret-count test, so a %PA or @AAMVA string never
        ' reaches the third branch, however many carets it has.
        If Info.Length > 3 AndAlso Info.Substring(0, 3) = "%PA" Then 'OLD DL Format
            Dim rtn As New DriverLicense
            rtn.State = "PA"
            ' IndexOf never exceeds Length, so the Length test always holds and only the >= 0 test
            ' decides. The city is the text between the three-character prefix and the first
            ' caret.
            If Info.Length >= Info.IndexOf("^") AndAlso Info.IndexOf("^") >= 0 Then
                rtn.City = Info.Substring(3, Info.IndexOf("^") - 3)
            End If
            If Info.Length >= Info.IndexOf("$") AndAlso Info.IndexOf("$") >= 0 Then
                ' The last name lies between the first caret and the first dollar. Info is then
                ' cut to what follows that dollar, so later IndexOf calls search only the
                ' remainder.
                rtn.LastName = Info.Substring(Info.IndexOf("^") + 1, Info.IndexOf("$") - Info.IndexOf("^") - 1)
                Info = Info.Substring(Info.IndexOf("$") + 1, Info.Length - Info.IndexOf("$") - 1)
            End If
            If Info.Length >= Info.IndexOf("$") AndAlso Info.IndexOf("$") >= 0 Then
                ' In the shortened text, the next dollar ends the first name; cutting again leaves
                ' the middle initial as the first character.
                rtn.FirstName = Info.Substring(0, Info.IndexOf("$"))
                Info = Info.Substring(Info.IndexOf("$") + 1, Info.Length - Info.IndexOf("$") - 1)
            End If
            If Info.Length >= 1 Then
                rtn.MI = Info.Substring(0, 1).ToUpper()
            End If
            ' The address runs from the first caret to the first ^? in the remainder. A $ directly
            ' before ^? is dropped; otherwise every $ becomes a space.
            If Info.Length >= Info.IndexOf("^?") AndAlso Info.IndexOf("^?") >= 0 Then
                rtn.Address = Info.Substring(Info.IndexOf("^") + 1, Info.IndexOf("^?") - Info.IndexOf("^") - 1)

                If Info.IndexOf("$^?") = -1 Then
                    rtn.Address = rtn.Address.Replace("$", " ")
                Else
                    rtn.Address = rtn.Address.Replace("$", "")
                End If
            End If
            If Info.Length >= Info.IndexOf("=") AndAlso Info.IndexOf("=") >= 0 Then
                ' Takes the eight characters that end just before the first equals sign.
                rtn.DL_NR = Info.Substring(Info.IndexOf("=") - 8, 8)
            End If
            If Info.Length >= Info.IndexOf("#") + 8 AndAlso Info.IndexOf("#") >= 0 Then
                ' Zip is the five characters starting three past the #; the Length test ensures
                ' those eight positions fit.
                rtn.Zip = Info.Substring(Info.IndexOf("#") + 3, 5)
            End If

            Return rtn

        ElseIf Info.Length > 6 AndAlso Info.Substring(0, 6) = "@AAMVA" Then 'NEW AAMVA Format
            Dim rtn As New DriverLicense()

            ' Takes the eight characters after DAQ; spaces are removed from the result before
            ' returning.
            If Info.Length >= Info.IndexOf("DAQ") + 11 Then
                rtn.DL_NR = Info.Substring(Info.IndexOf("DAQ") + 3, 8)
            End If

            If Info.Length >= Info.IndexOf("DAA") + 3 Then
                ' LastSpace splits the DAA name into the last name and the rest, and LastSpace2
                ' splits the rest into first name and middle initial. For example, "ANN B LEE"
                ' gives "ANN", "B" and "LEE", and "KIM PARK" gives "KIM", "" and "PARK".
                Dim LastSpace As Integer = Info.Substring(Info.IndexOf("DAA") + 3, Info.IndexOf("DAG") - Info.IndexOf("DAA")).LastIndexOf(" ")
                rtn.LastName = Info.Substring(Info.IndexOf("DAA") + LastSpace + 4, Info.IndexOf("DAG") - (Info.IndexOf("DAA") + LastSpace + 4))
                Dim LastSpace2 As Integer = Info.Substring(Info.IndexOf("DAA") + 3, Info.IndexOf("DAA") + LastSpace + 3 - (Info.IndexOf("DAA") + 3)).LastIndexOf(" ")
                ' Reusing LastSpace makes the first-name slice below end at the same space that
                ' starts the last name.
                If LastSpace2 < 0 Then
                    rtn.MI = String.Empty
                    LastSpace2 = LastSpace
                Else
                    rtn.MI = Info.Substring(Info.IndexOf("DAA") + LastSpace2 + 4, Info.IndexOf("DAA") + LastSpace + 3 - (Info.IndexOf("DAA") + LastSpace2 + 4))
                End If
                rtn.FirstName = Info.Substring(Info.IndexOf("DAA") + 3, Info.IndexOf("DAA") + LastSpace2 + 3 - (Info.IndexOf("DAA") + 3))
            End If

            If Info.Length >= Info.IndexOf("DAG") + 3 Then
                ' Address, city and state are each the text between one code and the next, so DAG,
                ' DAI, DAJ and DAK are expected in that order.
                rtn.Address = Info.Substring(Info.IndexOf("DAG") + 3, Info.IndexOf("DAI") - Info.IndexOf("DAG") - 3)
            End If

            If Info.Length >= Info.IndexOf("DAI") + 3 Then
                rtn.City = Info.Substring(Info.IndexOf("DAI") + 3, Info.IndexOf("DAJ") - Info.IndexOf("DAI") - 3)
            End If

            If Info.Length >= Info.IndexOf("DAJ") + 3 Then
                rtn.State = Info.Substring(Info.IndexOf("DAJ") + 3, Info.IndexOf("DAK") - Info.IndexOf("DAJ") - 3)
            End If

            If Info.Length >= Info.IndexOf("DAK") + 8 Then
                ' Keeps only the first five characters after DAK.
                rtn.Zip = Info.Substring(Info.IndexOf("DAK") + 3, 5)
            End If

            If Info.Length >= Info.IndexOf("DBB") + 11 Then
                ' Reads four year digits, then month, then day after DBB, and rebuilds them as
                ' month/day/year for CDate, which parses with the current culture. For example,
                ' DBB19800214 gives 02/14/1980.
                rtn.DOB_DT = CDate(Info.Substring(Info.IndexOf("DBB") + 7, 2) & "/" & Info.Substring(Info.IndexOf("DBB") + 9, 2) & "/" & Info.Substring(Info.IndexOf("DBB") + 3, 4))
            End If

            rtn.DL_NR = rtn.DL_NR.Replace(" ", "")
            Return rtn
        ElseIf Info.Length > 3 AndAlso Info.Split("^"c).Count > 5 Then
            Dim rtn As New DriverLicense()
            ' Appending a caret gives the last field an end marker like the others.
            Dim Temp As String = Info + "^"
            rtn.FirstName = GetCommaDelimitedString(Temp)
            ' Each step drops the field just read plus its caret, so Temp starts at the next
            ' field.
            Temp = Temp.Substring(Temp.IndexOf("^") + 1, Temp.Length - Temp.IndexOf("^") - 1)
            rtn.MI = GetCommaDelimitedString(Temp)
            Temp = Temp.Substring(Temp.IndexOf("^") + 1, Temp.Length - Temp.IndexOf("^") - 1)
            rtn.LastName = GetCommaDelimitedString(Temp)
            Temp = Temp.Substring(Temp.IndexOf("^") + 1, Temp.Length - Temp.IndexOf("^") - 1)
            rtn.Address = GetCommaDelimitedString(Temp)
            Temp = Temp.Substring(Temp.IndexOf("^") + 1, Temp.Length - Temp.IndexOf("^") - 1)
            ' Ten fields means the address spans two fields, joined with a space; otherwise the
            ' next field is already the city.
            If Info.Split("^"c).Count = 10 Then
                rtn.Address += " " + GetCommaDelimitedString(Temp)
                Temp = Temp.Substring(Temp.IndexOf("^") + 1, Temp.Length - Temp.IndexOf("^") - 1)
            End If
            rtn.City = GetCommaDelimitedString(Temp)
            Temp = Temp.Substring(Temp.IndexOf("^") + 1, Temp.Length - Temp.IndexOf("^") - 1)
            rtn.State = GetCommaDelimitedString(Temp)
            Temp = Temp.Substring(Temp.IndexOf("^") + 1, Temp.Length - Temp.IndexOf("^") - 1)
            rtn.Zip = GetCommaDelimitedString(Temp)
            Temp = Temp.Substring(Temp.IndexOf("^") + 1, Temp.Length - Temp.IndexOf("^") - 1)
            ' CDate parses the date field with the current culture.
            rtn.DOB_DT = CDate(GetCommaDelimitedString(Temp))
            Temp = Temp.Substring(Temp.IndexOf("^") + 1, Temp.Length - Temp.IndexOf("^") - 1)
            rtn.DL_NR = GetCommaDelimitedString(Temp).Replace(" ", "")


            ' Strips a trailing space plus the state, so "12 MAIN ST PA" with state PA becomes "12
            ' MAIN ST". Only a two-character state can match these three characters.
            If rtn.Address.Substring(rtn.Address.Length - 3, 3) = (" " + rtn.State) Then
                rtn.Address = rtn.Address.Substring(0, rtn.Address.Length - 3)
            End If

            ' When the last-name field is only a suffix once dots and spaces are removed, the
            ' fields are shifted. For example, ANN B^LEE^JR gives first ANN, middle " B" with its
            ' leading space, and last "LEE JR".
            If rtn.LastName.Replace(".", "").Replace(" ", "").ToUpper = "II" _
            Or rtn.LastName.Replace(".", "").Replace(" ", "").ToUpper = "III" _
            Or rtn.LastName.Replace(".", "").Replace(" ", "").ToUpper = "JR" _
            Or rtn.LastName.Replace(".", "").Replace(" ", "").ToUpper = "SR" Then
                rtn.LastName = rtn.MI + " " + rtn.LastName
                rtn.MI = String.Empty
                If rtn.FirstName.IndexOf(" ") >= 0 Then
                    rtn.MI = rtn.FirstName.Substring(rtn.FirstName.LastIndexOf(" "))
                    rtn.FirstName = rtn.FirstName.Substring(0, rtn.FirstName.LastIndexOf(" "))
                End If
            End If
            Return rtn
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Returns the text before the first caret; ParseDL's trailing caret gives the last field one
    ''' too.
    ''' </summary>
    Private Function GetCommaDelimitedString(ByVal input As String) As String
        Dim rtn As String = String.Empty
        If input.Length >= input.IndexOf("^") Then
            rtn = input.Substring(0, input.IndexOf("^"))
        End If
        Return rtn
    End Function

End Class
