''' <summary>
''' Routes website sync, compare and order-download requests to a per-cart helper chosen by the
''' integration's configured type string. The integration name given at construction is kept and
''' used on each call. The name ALL, in any case, makes SyncWebsite walk every configured
''' integration from the lookup list instead. Type strings are upper-cased before comparison, so
''' configured values are case-insensitive, and a new helper is created for each call.
''' </summary>
Public Class EcommerceHelper
    ''' <summary>
    ''' This is empty when the object is built with the parameterless constructor, and that empty
    ''' name is passed to the settings lookup as it stands.
    ''' </summary>
    Private m_IntegrationName As String

    Public Sub New()
        m_IntegrationName = String.Empty
    End Sub


    Public Sub New(IntegrationName As String)
        m_IntegrationName = IntegrationName
    End Sub

    Public Sub SyncWebsite(dm As DataManager)
        ' A null or empty name skips the ALL check and goes to the single-integration lookup in
        ' the Else branch.
        If Not String.IsNullOrEmpty(m_IntegrationName) AndAlso m_IntegrationName.ToUpper = "ALL" Then
            ' Each listed integration carries its own type code, so this branch does not look up
            ' the cart type by name.
            Dim IntegrationTypes As WebIntegrationCollection = dm.BoLov.GetWebIntegrationsNoAll
            For Each wi As WebIntegration In IntegrationTypes
                SyncWebsiteIntegration(dm, wi.Web_Type_CD, wi.Integration_Name_TX)
            Next
        Else
            SyncWebsiteIntegration(dm, dm.Settings.WebCartType(m_IntegrationName), m_IntegrationName)
        End If
    End Sub

    ''' <summary>
    ''' Any type not matched above, including an empty string, is handled by the CSCart helper in
    ''' the last branch. Each orders-only variant uses the same helper class as its full counterpart
    ''' but calls that helper's orders-only method.
    ''' </summary>
    Private Sub SyncWebsiteIntegration(dm As DataManager, WebType As String, IntegrationName As String)
        If WebType.ToUpper = "SHOPIFY" Then
            Dim sch As New ShopifyCartHelper(dm, IntegrationName)
            sch.SyncWebsite()
        ElseIf WebType.ToUpper = "SHOPIFYORDERSONLY" Then
            Dim sch As New ShopifyCartHelper(dm, IntegrationName)
            sch.SyncWebsiteOrdersOnly()
        ElseIf WebType.ToUpper = "WOOCOMMERCE" Then
            Dim wch As New WooCommerceHelper(dm, IntegrationName)
            wch.SyncWebsite()
        ElseIf WebType.ToUpper = "WOOCOMMERCEORDERSONLY" Then
            Dim wch As New WooCommerceHelper(dm, IntegrationName)
            wch.SyncWebsiteOrdersOnly()
        ElseIf WebType.ToUpper = "CSCART" Then
            Dim wch As New CSCartHelper(dm, IntegrationName)
            wch.SyncWebsite()
        ElseIf WebType.ToUpper = "3DCART" Then
            Dim wch As New ThreeDCartHelper(dm, IntegrationName)
            wch.SyncWebsite()
        ElseIf WebType.ToUpper = "GETHOMESOME" Then
            Dim wch As New GetHomeSomeHelper(dm, IntegrationName)
            wch.CreateCSVFiles(Nothing, False)
        ElseIf WebType.ToUpper = "PARSEUR" Then
            Dim wch As New ParseurHelper(dm, IntegrationName)
            wch.DownloadOrders()
        Else
            Dim sch As New CSCartHelper(dm, IntegrationName)
            sch.SyncWebsite()
        End If
    End Sub

    Public Sub CompareWebsite(dm As DataManager)
        ' Only the SHOPIFY type supports a full compare. Every other type, including
        ' SHOPIFYORDERSONLY, makes this method do nothing.
        If dm.Settings.WebCartType(m_IntegrationName).ToUpper = "SHOPIFY" Then
            Dim sch As New ShopifyCartHelper(dm, m_IntegrationName)
            sch.SyncFullCompareWebsite()
        End If

    End Sub

    Public Sub DownloadOrders(dm As DataManager)
        ' Both WOOCOMMERCE variants download orders the same way, and types with no branch here do
        ' nothing. The type is looked up again for each comparison.
        If dm.Settings.WebCartType(m_IntegrationName).ToUpper = "WOOCOMMERCE" Then
            Dim wch As New WooCommerceHelper(dm, m_IntegrationName)
            wch.DownloadWebsiteOrders()
        ElseIf dm.Settings.WebCartType(m_IntegrationName).ToUpper = "WOOCOMMERCEORDERSONLY" Then
            Dim wch As New WooCommerceHelper(dm, m_IntegrationName)
            wch.DownloadWebsiteOrders()
        ElseIf dm.Settings.WebCartType(m_IntegrationName).ToUpper = "PARSEUR" Then
            Dim wch As New ParseurHelper(dm, m_IntegrationName)
            wch.DownloadOrders()
        End If

    End Sub

End Class
