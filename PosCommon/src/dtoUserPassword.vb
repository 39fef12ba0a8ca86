''' <summary>
''' Holds one password record as a serializable bag of properties: keys, hash and salt text, a
''' failure count, audit stamps and the StoreLiveCloud link fields. It also carries four bookkeeping
''' members: DtoGUID, IsInserted, HasChanges and IsDeleted. Each property reads and writes its own
''' private field with no check, conversion or side effect. Nothing here keeps the bookkeeping flags
''' in step with edits, so whatever code fills or saves an instance must set them itself. The class
''' is marked Serializable, so a formatter that honours the attribute writes out the private fields,
''' Hash_Tx and Salt_Tx among them.
''' </summary>
<Serializable()> _
Public Class dtoUserPassword

#Region " Property Declarations "
  ''' <summary>
  ''' Keys are Nullable(Of Decimal), so an unsaved record can hold no key at all; HasValue stays
  ''' False until something assigns a value.
  ''' </summary>
  Private m_UserPwId As System.Nullable(Of Decimal)
  Private m_UserId As System.Nullable(Of Decimal)
  Private m_Hash_Tx As String
  Private m_Salt_Tx As String
  ''' <summary>
  ''' A new instance reads Nothing here, not zero. In VB, Fails_Nr + 1 on that value also gives
  ''' Nothing, so a count has to be seeded before it can be added to.
  ''' </summary>
  Private m_Fails_Nr As System.Nullable(Of Decimal)
  Private m_Ref_Password_CD As String
  Private m_Creat_DT As System.Nullable(Of Date)
  Private m_Creat_BY As String
  Private m_Mod_DT As System.Nullable(Of Date)
  Private m_Mod_BY As String
  ''' <summary>
  ''' The _YN members are plain strings; no setter limits them to a set of values, so any text, or
  ''' Nothing, is kept as given.
  ''' </summary>
  Private m_Activ_YN As String
  Private m_StoreLiveCloud_UserPw_ID As System.Nullable(Of Decimal)
  Private m_StoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of Date)
  Private m_RequirePasswordChange_YN As String
  ''' <summary>
  ''' Kept apart from m_Mod_DT; no member of this class copies one into the other, so the two differ
  ''' only when callers make them differ.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of Date)
  ''' <summary>
  ''' Bookkeeping state that belongs to the object, not to the stored record; the three Booleans
  ''' below start out False.
  ''' </summary>
  Private m_DtoGUID As Guid
  Private m_IsInserted As Boolean
  Private m_HasChanges As Boolean
  Private m_IsDeleted As Boolean
#End Region

#Region " Property Definitions "
  Public Property DtoGUID() As Guid
     Get
        Return Me.m_DtoGUID
     End Get
     Set(ByVal Value As Guid)
        Me.m_DtoGUID = Value
     End Set
  End Property

  Public Property IsInserted() As Boolean
     Get
        Return Me.m_IsInserted
     End Get
     Set(ByVal Value As Boolean)
        Me.m_IsInserted = Value
     End Set
  End Property

  ''' <summary>
  ''' No data setter raises this flag: assigning Hash_Tx or any other property leaves HasChanges as
  ''' it was unless the caller sets it too.
  ''' </summary>
  Public Property HasChanges() As Boolean
     Get
        Return Me.m_HasChanges
     End Get
     Set(ByVal Value As Boolean)
        Me.m_HasChanges = Value
     End Set
  End Property

  Public Property IsDeleted() As Boolean
     Get
        Return Me.m_IsDeleted
     End Get
     Set(ByVal Value As Boolean)
        Me.m_IsDeleted = Value
     End Set
  End Property

  Public Property UserPwId() As System.Nullable(Of Decimal)
     Get
        Return Me.m_UserPwId
     End Get
     Set(ByVal Value As System.Nullable(Of Decimal))
        Me.m_UserPwId = Value
     End Set
  End Property

  Public Property UserId() As System.Nullable(Of Decimal)
     Get
        Return Me.m_UserId
     End Get
     Set(ByVal Value As System.Nullable(Of Decimal))
        Me.m_UserId = Value
     End Set
  End Property

  Public Property Hash_Tx() As String
     Get
        Return Me.m_Hash_Tx
     End Get
     Set(ByVal Value As String)
        Me.m_Hash_Tx = Value
     End Set
  End Property


  Public Property Salt_Tx() As String
     Get
        Return Me.m_Salt_Tx
     End Get
     Set(ByVal Value As String)
        Me.m_Salt_Tx = Value
     End Set
  End Property


  Public Property Fails_Nr() As System.Nullable(Of Decimal)
     Get
        Return Me.m_Fails_Nr
     End Get
     Set(ByVal Value As System.Nullable(Of Decimal))
        Me.m_Fails_Nr = Value
     End Set
  End Property

  Public Property Ref_Password_CD() As String
     Get
        Return Me.m_Ref_Password_CD
     End Get
     Set(ByVal Value As String)
        Me.m_Ref_Password_CD = Value
     End Set
  End Property

  Public Property Creat_DT() As System.Nullable(Of Date)
     Get
        Return Me.m_Creat_DT
     End Get
     Set(ByVal Value As System.Nullable(Of Date))
        Me.m_Creat_DT = Value
     End Set
  End Property


  Public Property Creat_BY() As String
     Get
        Return Me.m_Creat_BY
     End Get
     Set(ByVal Value As String)
        Me.m_Creat_BY = Value
     End Set
  End Property

  Public Property Mod_DT() As System.Nullable(Of Date)
     Get
        Return Me.m_Mod_DT
     End Get
     Set(ByVal Value As System.Nullable(Of Date))
        Me.m_Mod_DT = Value
     End Set
  End Property


  Public Property Mod_BY() As String
     Get
        Return Me.m_Mod_BY
     End Get
     Set(ByVal Value As String)
        Me.m_Mod_BY = Value
     End Set
  End Property


  Public Property Activ_YN() As String
     Get
        Return Me.m_Activ_YN
     End Get
     Set(ByVal Value As String)
        Me.m_Activ_YN = Value
     End Set
  End Property

  Public Property StoreLiveCloud_UserPw_ID() As System.Nullable(Of Decimal)
     Get
        Return Me.m_StoreLiveCloud_UserPw_ID
     End Get
     Set(ByVal Value As System.Nullable(Of Decimal))
        Me.m_StoreLiveCloud_UserPw_ID = Value
     End Set
  End Property

  Public Property StoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of Date)
     Get
        Return Me.m_StoreLiveCloud_LastLocalUpdate_DT
     End Get
     Set(ByVal Value As System.Nullable(Of Date))
        Me.m_StoreLiveCloud_LastLocalUpdate_DT = Value
     End Set
  End Property

  Public Property RequirePasswordChange_YN() As String
     Get
        Return Me.m_RequirePasswordChange_YN
     End Get
     Set(ByVal Value As String)
        Me.m_RequirePasswordChange_YN = Value
     End Set
  End Property

  ''' <summary>
  ''' Comparing this with Mod_DT using = gives Nothing when either side has no value, and an If on
  ''' that result takes the False branch, so two missing dates never count as equal.
  ''' </summary>
  Public Property OriginalMod_DT() As System.Nullable(Of Date)
     Get
        Return Me.m_OriginalMod_DT
     End Get
     Set(ByVal Value As System.Nullable(Of Date))
        Me.m_OriginalMod_DT = Value
     End Set
  End Property
#End Region
End Class
