' A lightweight address record that pairs a numeric ID with its text and can produce an
' independent copy.
Imports System.Windows.Forms

Imports System.Data.SqlClient

Imports GoodsDataDAL
Imports GalriVik
Imports PosCommon

Imports PosBeData.PosDataObjects

Public Class AddressLiteCustom

#Region " Create, Save and Change an object  "
#End Region

#Region " Properties  "

    Public Property Address_ID As Int32
    Public Property Address_TX As String


    ''' <summary>
    ''' Returns a new instance with the same ID and text, so changing the copy leaves this one
    ''' untouched.
    ''' </summary>
    Function GetClone() As AddressLiteCustom
        Return New AddressLiteCustom() With {.Address_ID = Address_ID, .Address_TX = Address_TX}
    End Function

#End Region

#Region " DAL  "
#End Region

#Region " Subs and Functions  "
#End Region

End Class
