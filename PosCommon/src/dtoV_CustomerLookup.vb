' Carries one customer row between layers as a serializable bag of values: a name, a nullable
' customer key and a nullable modified time. Beside them sit four bookkeeping members, a Guid and
' three Boolean flags. Every property reads and writes its own backing field directly, with no
' checks or side effects, so the object holds whatever the last caller assigned.
Imports System

<Serializable()>
Public Class dtoV_CustomerLookup

    Private m_Name_TX As String

    Private m_Cust_ID As Nullable(Of System.Decimal)

    Private m_Mod_DT As Nullable(Of System.DateTime)

    Private m_DtoGUID As System.Guid

    Private m_IsInserted As System.Boolean

    Private m_HasChanges As System.Boolean

    Private m_IsDeleted As System.Boolean

    ''' <summary>
    ''' Assigns nothing, so until set the strings are Nothing, the nullable values have no value and
    ''' the three flags are False.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set
            Me.m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As System.Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set
            Me.m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges() As System.Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set
            Me.m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted() As System.Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set
            Me.m_IsDeleted = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set
            Me.m_Name_TX = value
        End Set
    End Property

    Public Property Cust_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Cust_ID
        End Get
        Set
            Me.m_Cust_ID = value
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of System.DateTime)
        Get
            Return Me.m_Mod_DT
        End Get
        Set
            Me.m_Mod_DT = value
        End Set
    End Property


End Class
