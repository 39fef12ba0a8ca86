' A lightweight customer-card record that holds an ID, card text and card name as plain settable
' properties.
Imports System.Data.SqlClient
Imports GoodsDataDAL
Imports GalriVik


Imports PosBeData.PosDataObjects

Public Class CustCardLiteCustom

#Region " Properties  "
    Public Property Cust_Card_ID As Int32

    Public Property Card_TX As String

    Public Property Card_Name_TX As String
#End Region

End Class
