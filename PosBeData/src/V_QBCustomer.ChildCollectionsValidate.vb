' Holds the customer's address and card collections plus an edit sequence number, and adds a
' cross-field name rule on top of base validation. Both collections are created with the object
' and change only through their setters. The other part of the class registers them and moves
' their data to and from the DTO. The rule needs either a company name or a first name.
Imports GalriVik
Imports PosCommon

Partial Public Class V_QBCustomer
    Inherits BaseBizDataObject

    Private m_Addresses As New CustomerAddressCollection
    Private m_Cards As New CustomerCardCollection
    Private m_EditSequence As Integer

    Public Property Cards As CustomerCardCollection
        Get
            Return m_Cards
        End Get
        Set(value As CustomerCardCollection)
            m_Cards = value
        End Set
    End Property
    Public Property Addresses As CustomerAddressCollection
        Get
            Return m_Addresses
        End Get
        Set(value As CustomerAddressCollection)
            m_Addresses = value
        End Set
    End Property
    Public Property EditSequence As Integer
        Get
            Return m_EditSequence
        End Get
        Set(value As Integer)
            m_EditSequence = value
        End Set
    End Property
    ''' <summary>
    ''' Runs base validation first. Only when one of the two name fields is validated does it flag
    ''' both fields if both are empty. Removing before adding keeps one message per field.
    ''' </summary>
    Protected Overrides Sub Validate(prop As String)
        MyBase.Validate(prop)
        If prop = "Company_Name_TX" Or prop = "First_Name_TX" Then
            If Me.Company_Name_TX = String.Empty And Me.First_Name_TX = String.Empty Then
                If Me.Company_Name_TX = String.Empty Then
                    Me.m_ErrorList.Remove("Company_Name_TX")
                    Me.m_ErrorList.Add("Company_Name_TX", "Company Name Is Invalid")
                End If
                If Me.First_Name_TX = String.Empty Then
                    Me.m_ErrorList.Remove("First_Name_TX")
                    Me.m_ErrorList.Add("First_Name_TX", "Customer Name Is Invalid")
                End If
            Else
                ' Either filled name satisfies the rule, so both errors clear; for example,
                ' company "Acme" with an empty first name leaves neither error.
                Me.m_ErrorList.Remove("Company_Name_TX")
                Me.m_ErrorList.Remove("First_Name_TX")
            End If
        End If
    End Sub
End Class
