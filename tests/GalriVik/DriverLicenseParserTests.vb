Imports GalriVik

''' <summary>
''' Made-up licence texts.
''' </summary>
Public Class DriverLicenseParserTests
    <Fact>
    Public Sub ReadsCaretSeparatedText()
        ' Fields run first, middle, last, address, city, state, zip, birth date, number; the
        ' trailing " PA" is expected to leave the address and the spaces to leave the number.
        Dim dl As DriverLicense = New DriverLicenseParser().ParseDL("JOHN^Q^PUBLIC^12 MAIN ST PA^SPRINGFIELD^PA^17000^01/02/1980^12 345 678")
        Assert.Equal({"JOHN", "Q", "PUBLIC", "12 MAIN ST", "SPRINGFIELD", "PA", "17000", "12345678"}, {dl.FirstName, dl.MI, dl.LastName, dl.Address, dl.City, dl.State, dl.Zip, dl.DL_NR})
        Assert.Equal(New Date(1980, 1, 2), dl.DOB_DT)
    End Sub

    <Fact>
    Public Sub ReadsAamvaText()
        ' AAMVA element codes mark each field: DAQ number, DAA full name, DAG address, DAI city,
        ' DAJ state, DAK zip, DBB birth date as yyyyMMdd.
        Dim dl As DriverLicense = New DriverLicenseParser().ParseDL("@AAMVA6360DAQ1234 567DAAANN B LEEDAG1 ELM STDAIMAPLEDAJPADAK19000DBB19800102")
        Assert.Equal({"ANN", "B", "LEE", "1 ELM ST", "MAPLE", "PA", "19000", "1234567"}, {dl.FirstName, dl.MI, dl.LastName, dl.Address, dl.City, dl.State, dl.Zip, dl.DL_NR})
        Assert.Equal(New Date(1980, 1, 2), dl.DOB_DT)
    End Sub

    <Fact>
    Public Sub ReadsAamvaNameWithoutMiddleName()
        Dim dl As DriverLicense = New DriverLicenseParser().ParseDL("@AAMVA6360DAQ1234 567DAAKIM PARKDAG1 ELM STDAIMAPLEDAJPADAK19000DBB19800102")
        ' A two-word DAA name gives an empty middle initial.
        Assert.Equal({"KIM", "", "PARK"}, {dl.FirstName, dl.MI, dl.LastName})
    End Sub

    <Fact>
    Public Sub GivesNothingForOtherText()
        ' Text in neither format yields Nothing, not an empty licence.
        Assert.Null(New DriverLicenseParser().ParseDL("not a licence"))
    End Sub
End Class
