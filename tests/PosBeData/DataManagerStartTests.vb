Imports PosBeData

''' <summary>
''' DataManager.LoadNewObjects against the PosBeService stand-in.
''' </summary>
Public Class DataManagerStartTests
    Implements IClassFixture(Of PosBeStandIn)

    ''' <summary>
    ''' Shared by every test in this class through xUnit's IClassFixture, so data one test saves is
    ''' still in the store when the others run.
    ''' </summary>
    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    <Fact>
    Public Sub LoadNewObjectsLoadsTheSettingsAndTaxesSavedThroughTheLists()
        ' Data is saved through this DataManager and read through a second one below, so the
        ' asserts must be met from the store and not from objects still held in memory.
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim settings As New SettingCollection(dm)
            Dim interval As Setting = settings.NewSetting()
            interval.Ref_Setting_CD = "SessionRefreshInterval" : interval.Value_TX = "7" : interval.Activ_YN = "Y"
            settings.Update()
            Dim taxes As New TaxCollection(dm)
            Dim stateTax As Tax = taxes.NewTax()
            stateTax.Tax_CD = "ST" : stateTax.Name_TX = "State tax" : stateTax.Tax_Rate_NR = 6.25D
            Dim oldTax As Tax = taxes.NewTax()
            ' Marked inactive with "N", so the single-tax asserts below expect GetTaxes and
            ' GetTaxCodesNoAll to leave it out and return only "ST".
            oldTax.Tax_CD = "OLD" : oldTax.Name_TX = "Old tax" : oldTax.Tax_Rate_NR = 5D : oldTax.Activ_YN = "N"
            taxes.Update()
        End Using

        Using dm As DataManager = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            ' The setting is stored as the text "7" and is expected back as the decimal 7.
            Assert.Equal(7D, dm.Settings.SessionRefreshInterval)
            Dim active As PosCommon.Tax = Assert.Single(dm.Taxes.GetTaxes())
            Assert.Equal("ST", active.TaxCode)
            Assert.Equal(6.25D, active.Tax_Rate)
            ' The codes come through BoLov and not from dm.Taxes, and they are expected to hold
            ' the same single active tax.
            Assert.Equal({"ST"}, dm.BoLov.GetTaxCodesNoAll().Select(Function(t) t.Tax_CD))
        End Using
    End Sub

    <Fact>
    Public Sub DutchValleySettingsOfACatalogHeaderGiveItsDecryptedPassword()
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim headers As New V_VendorCatalogHeaderCollection(dm)
            Dim header As V_VendorCatalogHeader = headers.NewV_VendorCatalogHeader()
            header.Vendor_ID = 1 : header.Activ_YN = "Y" : header.Import_Username_TX = "store1"
            ' Only the encrypted form is stored, so the plain "secret" read back below must come
            ' from GetDVXChangeSettings decrypting it.
            header.Import_Password_TX = New DataSecurity().EncryptData("secret")
            headers.Update()
            ' LoadNewObjects runs after the header is saved, and the call below takes the key that
            ' Update gave the header.
            dm.LoadNewObjects()
            Dim dvx = DVXChangeSettings.GetDVXChangeSettings(1, dm, CInt(header.Vendor_Catalog_Header_ID.Value))
            Assert.Equal("secret", dvx.CustomerPassword)
        End Using
    End Sub
End Class
