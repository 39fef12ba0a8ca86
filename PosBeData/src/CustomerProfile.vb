''' <summary>
''' Used to create a customerprofile object used primarily with the authorize.net  subscription
''' The Customer Profile payment object is configured to handle only one credit card, but can handle more in the future
''' </summary>
Public Class CustomerProfile
	Public Property CustomerID As String
	Public Property CustomerProfileID As String
	Public Property CustomerPymtProfiles As List(Of CustomerPymtProfile)
End Class

''' <summary>
''' The Customer Payment Profile can support multiple credit cards.  The Payment Profile ID is the unique ID for the credit card 
''' </summary>
Public Class CustomerPymtProfile
	Public Property customerPaymentProfileID As String
	Public Property payment As Payment
	Public Property originalNetworkTransId As String
	Public Property originalAuthAmount As Decimal
	Public Property defaultPaymentProfile As Boolean = False
End Class


''' <summary>
''' The payment can be either credit card or payment account 
''' </summary>
Public Class Payment
	Public Property creditCard As CreditCard
End Class

''' <summary>
''' A credit card has an expiration date, a card type and the credit card number 
''' </summary>
Public Class CreditCard
	Public Property cardNumber As String
	Public Property expirationDate As String
	Public Property cardType As String
	Public Property issuerNumber As String
End Class
