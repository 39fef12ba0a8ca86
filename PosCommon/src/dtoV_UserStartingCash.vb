' Carries one user's starting-cash settings as a flat, serializable record: audit stamps, nullable
' bill and coin amounts, the user's identity and store, and three bookkeeping flags. Every
' property reads and writes its own private field directly, with no validation, conversion or side
' effect, so whatever a caller stores comes back unchanged. Nothing ties the flags to the data.
' Changing a value does not set HasChanges, and setting IsDeleted clears nothing, so the code that
' fills and saves these objects must keep the flags in step itself.
Option Explicit On

''' <summary>
''' Runtime serialization copies each private field below by name, so renaming, retyping or removing
''' one changes the serialized form and can stop earlier serialized objects from being read back.
''' </summary>
<System.Serializable()>
Public Class dtoV_UserStartingCash

#Region " Variables "

    ''' <summary>
    ''' Numbers are Nullable(Of Decimal) so that an unset value (Nothing, HasValue False) stays
    ''' distinct from a stored 0. Reading .Value on an unset one throws InvalidOperationException,
    ''' so readers should test HasValue or call GetValueOrDefault.
    ''' </summary>
    Private m_UserId As System.Nullable(Of Decimal)
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Change_Dt As System.Nullable(Of Date)
    ''' <summary>
    ''' Yes/no values are held as plain strings. Nothing here limits them to particular letters, and
    ''' Nothing is also accepted.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Bill_Breakdown_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The denomination fields are independent and no total is derived here. A caller summing them
    ''' must decide how to treat unset entries, because VB's lifted arithmetic turns 3 + Nothing
    ''' into Nothing rather than 3.
    ''' </summary>
    Private m_One_NR As System.Nullable(Of Decimal)
    Private m_Two_NR As System.Nullable(Of Decimal)
    Private m_Five_Nr As System.Nullable(Of Decimal)
    Private m_Ten_Nr As System.Nullable(Of Decimal)
    Private m_Twenty_NR As System.Nullable(Of Decimal)
    Private m_Fifty_NR As System.Nullable(Of Decimal)
    Private m_Hundred_NR As System.Nullable(Of Decimal)
    Private m_Loose_Coins_NR As System.Nullable(Of Decimal)
    Private m_Rolled_Coins_NR As System.Nullable(Of Decimal)
    Private m_Other_NR As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Use_Default_Starting_Cash_YN As String
    Private m_Name As String
    Private m_UserNum As System.Nullable(Of Decimal)
    Private m_POS_Security_GP As System.Nullable(Of Decimal)
    Private m_UserName As String
    Private m_Email_TX As String
    Private m_Store_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Kept apart from m_Change_Dt. Nothing in this class copies one into the other, so they match
    ''' or differ only as callers set them.
    ''' </summary>
    Private m_OriginalChange_Dt As System.Nullable(Of Date)
    ''' <summary>
    ''' Guid is a structure, so this has no Nothing state and keeps its default until a caller
    ''' assigns one. The Boolean flags below likewise start False on a new object.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region " Properties "

    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' No setter in this class raises this flag. Code that edits properties and later relies on it
    ''' must set it True itself.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this only records the mark; every other field keeps its value.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property

    Public Property UserId() As System.Nullable(Of Decimal)
        Get
            Return Me.m_UserId
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_UserId = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal value As String)
            Me.m_Creat_BY = value
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Creat_DT
        End Get

        Set(ByVal value As System.Nullable(Of Date))
            Me.m_Creat_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal value As String)
            Me.m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Change_Dt accepts Nothing. An unset date is Nothing here rather than Date's default value,
    ''' so comparisons must handle the unset case first.
    ''' </summary>
    Public Property Change_Dt() As System.Nullable(Of Date)
        Get
            Return Me.m_Change_Dt
        End Get

        Set(ByVal value As System.Nullable(Of Date))
            Me.m_Change_Dt = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal value As String)
            Me.m_Activ_YN = value
        End Set
    End Property

    Public Property Bill_Breakdown_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Bill_Breakdown_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Bill_Breakdown_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal has no range check here, so negative or fractional values such as -2.5 are stored
    ''' exactly as given.
    ''' </summary>
    Public Property One_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_One_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_One_NR = value
        End Set
    End Property

    Public Property Two_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Two_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Two_NR = value
        End Set
    End Property

    Public Property Five_Nr() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Five_Nr
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Five_Nr = value
        End Set
    End Property

    Public Property Ten_Nr() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Ten_Nr
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Ten_Nr = value
        End Set
    End Property

    Public Property Twenty_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Twenty_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Twenty_NR = value
        End Set
    End Property

    Public Property Fifty_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Fifty_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Fifty_NR = value
        End Set
    End Property

    Public Property Hundred_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Hundred_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Hundred_NR = value
        End Set
    End Property

    Public Property Loose_Coins_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Loose_Coins_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Loose_Coins_NR = value
        End Set
    End Property

    Public Property Rolled_Coins_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Rolled_Coins_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Rolled_Coins_NR = value
        End Set
    End Property

    Public Property Other_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Other_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Other_NR = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Stored next to the denomination fields with no link to them. Setting it neither clears nor
    ''' fills those amounts.
    ''' </summary>
    Public Property Use_Default_Starting_Cash_YN() As String
        Get
            Return Me.m_Use_Default_Starting_Cash_YN
        End Get
        Set(ByVal value As String)
            Me.m_Use_Default_Starting_Cash_YN = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return Me.m_Name
        End Get
        Set(ByVal value As String)
            Me.m_Name = value
        End Set
    End Property

    Public Property UserNum() As System.Nullable(Of Decimal)
        Get
            Return Me.m_UserNum
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_UserNum = value
        End Set
    End Property

    Public Property POS_Security_GP() As System.Nullable(Of Decimal)
        Get
            Return Me.m_POS_Security_GP
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_POS_Security_GP = value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return Me.m_UserName
        End Get
        Set(ByVal value As String)
            Me.m_UserName = value
        End Set
    End Property

    Public Property Email_TX() As String
        Get
            Return Me.m_Email_TX
        End Get
        Set(ByVal value As String)
            Me.m_Email_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Store_ID and UserId are separate nullable values, and nothing checks that either is set
    ''' before the object is used.
    ''' </summary>
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Store_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Store_ID = value
        End Set
    End Property

    Public Property OriginalChange_Dt() As System.Nullable(Of Date)
        Get
            Return Me.m_OriginalChange_Dt
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.m_OriginalChange_Dt = value
        End Set
    End Property

#End Region

End Class
