' Editable BaseBizDataObject holding five values (a sale detail reference code, an amount, a name,
' a store ID and a sale date) and exchanging them with dtoV_MfgDiscount. Each value keeps a
' current copy, an Old copy for BeginEdit/CancelEdit rollback, and an Org copy set by
' AcceptChanges and read through the Original properties. The two string properties treat Nothing
' and the empty string alike as no value, while the three Nullable properties compare HasValue and
' then the wrapped value before raising NotifyPropertyChanged. LoadDataFromDto brings the values
' and the deletion flag in; GetDto sends them out with an insert or change flag. PkId is always
' Nothing.
Imports GalriVik
Imports PosCommon

Public Class V_MfgDiscount
    Inherits BaseBizDataObject
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last DTO received by LoadDataFromDto or created by GetDto.
    ''' </summary>
    Private m_Dto As dtoV_MfgDiscount
    Private m_Ref_Sale_Dtl_CD As String
    Private m_Amount As System.Nullable(Of Decimal)
    Private m_name_tx As String
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Sale_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Rollback copies written only when BeginEdit opens a new edit.
    ''' </summary>
    Private m_OldRef_Sale_Dtl_CD As String
    Private m_OldAmount As System.Nullable(Of Decimal)
    Private m_Oldname_tx As String
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_OldSale_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Values at the last AcceptChanges; Nothing until it first runs.
    ''' </summary>
    Private m_OrgRef_Sale_Dtl_CD As String
    Private m_OrgAmount As System.Nullable(Of Decimal)
    Private m_Orgname_tx As String
    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Private m_OrgSale_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Friend so the collection can attach itself; CancelEdit uses it to remove a new object.
    ''' </summary>
    Friend m_ParentList As V_MfgDiscountCollection
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Fields are set directly, so the string empty-value rule of the setters does not apply: an
    ''' empty string passed here is kept as an empty string.
    ''' </summary>
    Public Sub New(ByVal nRef_Sale_Dtl_CD As String, _
                    ByVal nAmount As System.Nullable(Of Decimal), _
                    ByVal nname_tx As String, _
                    ByVal nStore_ID As System.Nullable(Of Decimal), _
                    ByVal nSale_DT As System.Nullable(Of Date))
        MyBase.New()
        m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
        m_Amount = nAmount
        m_name_tx = nname_tx
        m_Store_ID = nStore_ID
        m_Sale_DT = nSale_DT
    End Sub
    Public Property ParentList() As V_MfgDiscountCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_MfgDiscountCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' All five current values are copied to Org before the base class accept runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
        m_OrgAmount = m_Amount
        m_Orgname_tx = m_name_tx
        m_OrgStore_ID = m_Store_ID
        m_OrgSale_DT = m_Sale_DT
        MyBase.AcceptChanges()
    End Sub
    Public Overrides Sub BeginEdit()
        ' Skipped while already editing, so the snapshot reflects the state before the first
        ' BeginEdit.
        If Not m_Editing Then
            m_OldRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
            m_OldAmount = m_Amount
            m_Oldname_tx = m_name_tx
            m_OldStore_ID = m_Store_ID
            m_OldSale_DT = m_Sale_DT
        End If
        m_Editing = True
    End Sub
    Public Overrides Sub CancelEdit()
        ' Copies the snapshot back into the fields without the setters, so no notification is
        ' raised.
        If m_Editing Then
            m_Ref_Sale_Dtl_CD = m_OldRef_Sale_Dtl_CD
            m_Amount = m_OldAmount
            m_name_tx = m_Oldname_tx
            m_Store_ID = m_OldStore_ID
            m_Sale_DT = m_OldSale_DT
        End If
        ' Independent of m_Editing: any cancel on a new object attached to a list removes it.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property Ref_Sale_Dtl_CD() As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" both count as empty: assigning "" to a field holding Nothing matches
            ' no branch and leaves it Nothing, while assigning "" or Nothing over "R1" stores the
            ' new value and notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) Then
                m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) Then
                ' Reached only when both are non-empty, so Value is never Nothing here;
                ' String.Equals is ordinal and case-sensitive, so "ab" replacing "AB" counts as a
                ' change.
                If Not Value.Equals(m_Ref_Sale_Dtl_CD) Then
                    m_Ref_Sale_Dtl_CD = Value
                    NotifyPropertyChanged("Ref_Sale_Dtl_CD")
                End If
            End If
        End Set
    End Property
    Public Property Amount() As System.Nullable(Of Decimal)
        Get
            If Not m_Amount.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Amount.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Decimal equality is numeric: with 10.5 stored, assigning 10.50 is equal, so nothing
            ' is stored or notified and the field keeps 10.5.
            If Value.HasValue And Not m_Amount.HasValue Then
                m_Amount = Value
                NotifyPropertyChanged("Amount")
            ElseIf m_Amount.HasValue And Not Value.HasValue Then
                m_Amount = Value
                NotifyPropertyChanged("Amount")
            ElseIf Value.HasValue And m_Amount.HasValue Then
                If Not Value.Equals(m_Amount) Then
                    m_Amount = Value
                    NotifyPropertyChanged("Amount")
                End If
            End If
        End Set
    End Property
    Public Property name_tx() As String
        Get
            Return m_name_tx
        End Get
        Set(ByVal Value As String)
            ' Same empty rule as Ref_Sale_Dtl_CD: moving between Nothing and "" never notifies,
            ' and the field keeps whichever of the two it held.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_name_tx) Then
                m_name_tx = Value
                NotifyPropertyChanged("name_tx")
            ElseIf Not String.IsNullOrEmpty(m_name_tx) And String.IsNullOrEmpty(Value) Then
                m_name_tx = Value
                NotifyPropertyChanged("name_tx")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_name_tx) Then
                If Not Value.Equals(m_name_tx) Then
                    m_name_tx = Value
                    NotifyPropertyChanged("name_tx")
                End If
            End If
        End Set
    End Property
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Store_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not Value.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Value.HasValue And m_Store_ID.HasValue Then
                If Not Value.Equals(m_Store_ID) Then
                    m_Store_ID = Value
                    NotifyPropertyChanged("Store_ID")
                End If
            End If
        End Set
    End Property
    Public Property Sale_DT() As System.Nullable(Of Date)
        Get
            If Not m_Sale_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_Sale_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            ' Dates are compared through Nullable Equals, which compares the wrapped DateTime
            ' values; an equal date raises no notification.
            If Value.HasValue And Not m_Sale_DT.HasValue Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            ElseIf m_Sale_DT.HasValue And Not Value.HasValue Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            ElseIf Value.HasValue And m_Sale_DT.HasValue Then
                If Not Value.Equals(m_Sale_DT) Then
                    m_Sale_DT = Value
                    NotifyPropertyChanged("Sale_DT")
                End If
            End If
        End Set
    End Property
    Public ReadOnly Property OriginalRef_Sale_Dtl_CD() As String
        Get
            Return m_OrgRef_Sale_Dtl_CD
        End Get
    End Property
    Public ReadOnly Property OriginalAmount() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAmount
        End Get
    End Property
    Public ReadOnly Property Originalname_tx() As String
        Get
            Return m_Orgname_tx
        End Get
    End Property
    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Public ReadOnly Property OriginalSale_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgSale_DT
        End Get
    End Property
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' No key is exposed for this type.
            Return Nothing
        End Get
    End Property
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_MfgDiscount)
        ' Loads and accepts, so the loaded values become the Original values.
        LoadDataFromDto(dto, True)
    End Sub
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_MfgDiscount, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' The strings go through their setters, so a "" from the DTO over a field holding Nothing
        ' leaves it Nothing, and GetDto later returns Nothing for it.
        Ref_Sale_Dtl_CD = dto.Ref_Sale_Dtl_CD
        Amount = dto.Amount
        name_tx = dto.name_tx
        Store_ID = dto.Store_ID
        Sale_DT = dto.Sale_DT
        EndDataLoad()
        ' With Accept False the Org fields keep their earlier values.
        If Accept Then
            AcceptChanges()
        End If
        LoadDataInChildDtos()
    End Sub
    Public Function GetDto() As dtoV_MfgDiscount
        m_Dto = New dtoV_MfgDiscount
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes priority; HasChanges is set only for an object that is not inserted,
        ' and neither flag is set when nothing changed.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Sale_Dtl_CD = Ref_Sale_Dtl_CD
        m_Dto.Amount = Amount
        m_Dto.name_tx = name_tx
        m_Dto.Store_ID = Store_ID
        m_Dto.Sale_DT = Sale_DT
        GetChildDtos()
        Return m_Dto
    End Function
    Public Function GetClone() As V_MfgDiscount
        ' The clone gets a new DtoGUID and the five values through its setters, so the string
        ' empty rule applies again; parent list, deletion flag and Original values are not copied.
        Dim tmp As New V_MfgDiscount
        tmp.DtoGUID = System.Guid.NewGuid
        tmp.Ref_Sale_Dtl_CD = Ref_Sale_Dtl_CD
        tmp.Amount = Amount
        tmp.name_tx = name_tx
        tmp.Store_ID = Store_ID
        tmp.Sale_DT = Sale_DT
        Return tmp
    End Function
End Class
