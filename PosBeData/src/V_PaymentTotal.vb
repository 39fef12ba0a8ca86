' Holds one payment total as an editable business object whose ten data fields each keep three
' copies: the current value, a pre-edit snapshot for cancelling, and an "original" committed
' value. Setters raise change notifications only when a value really changes. BeginEdit,
' CancelEdit and AcceptChanges move values between those copies, and CancelEdit can also drop an
' unsaved object from its parent collection. LoadDataFromDto and GetDto move the data fields to
' and from a dtoV_PaymentTotal, and GetClone copies them into a new instance. DeclaredValue and
' OverShort are not part of the snapshot, the DTO or the clone.
Imports GalriVik
Imports PosCommon

Public Class V_PaymentTotal : Inherits BaseBizDataObject

    ''' <summary>
    ''' Plain auto-properties with no change notification; BeginEdit, CancelEdit, AcceptChanges,
    ''' GetDto and GetClone do not read or write them, so a clone or DTO does not carry them.
    ''' </summary>
    Public Property DeclaredValue As Decimal = 0
    Public Property OverShort As Decimal = 0


    ''' <summary>
    ''' Builds an empty object and leaves its setup to the base class LoadNew call.
    ''' </summary>
    Public Sub New()
        ' class V_PaymentTotal
        MyBase.New

        LoadNew()

    End Sub

    ''' <summary>
    ''' Assigns the backing fields directly rather than through the property setters, so no change
    ''' notification is raised and the Original* values stay Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal npymt_name_tx As String, ByVal nAmount_NR As Nullable(Of Decimal), ByVal nPay_DT As Nullable(Of DateTime), ByVal nRef_Sale_Pay_CD As String, ByVal nStore_ID As Nullable(Of Decimal), ByVal nReg_Num_NR As Nullable(Of Decimal), ByVal nUsers_UserID As Nullable(Of Decimal), ByVal nSale_ID As Nullable(Of Decimal), ByVal nGiftCardSold As Nullable(Of Decimal), ByVal nHousePymt As Nullable(Of Decimal))
        MyBase.New
        m_pymt_name_tx = npymt_name_tx
        m_Amount_NR = nAmount_NR
        m_Pay_DT = nPay_DT
        m_Ref_Sale_Pay_CD = nRef_Sale_Pay_CD
        m_Store_ID = nStore_ID
        m_Reg_Num_NR = nReg_Num_NR
        m_Users_UserID = nUsers_UserID
        m_Sale_ID = nSale_ID
        m_GiftCardSold = nGiftCardSold
        m_HousePymt = nHousePymt
    End Sub

#Region " Parent-Child CollectionS and State Management "
    ' Parent-Child CollectionS (and State Properties)

    Friend m_ParentList As V_PaymentTotalCollection
    

    ''' <summary>
    ''' Collection that CancelEdit removes this object from when it is still a new object; it can be
    ''' Nothing, and the setter does not add the object to the collection.
    ''' </summary>
    Public Property ParentList() As V_PaymentTotalCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_PaymentTotalCollection)
            m_ParentList = Value
            Return
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the committed ones that the Original* properties return. Only the
    ''' ten data fields are copied; DeclaredValue and OverShort are not.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' immediately treat this object as the full/original /committed values
        m_Orgpymt_name_tx = m_pymt_name_tx
        m_OrgAmount_NR = m_Amount_NR
        m_OrgPay_DT = m_Pay_DT
        m_OrgRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
        m_OrgStore_ID = m_Store_ID
        m_OrgReg_Num_NR = m_Reg_Num_NR
        m_OrgUsers_UserID = m_Users_UserID
        m_OrgSale_ID = m_Sale_ID
        m_OrgGiftCardSold = m_GiftCardSold
        m_OrgHousePymt = m_HousePymt
        MyBase.AcceptChanges()

    End Sub

    ' save the original (current), pre-edit value before any changes are made
    Private m_Oldpymt_name_tx As String
    ' save the original (current), pre-edit value before any changes are made
    Private m_OldAmount_NR As Nullable(Of Decimal)
    ' save the original (current), pre-edit value before any changes are made
    Private m_OldPay_DT As Nullable(Of DateTime)
    ' save the original (current), pre-edit value before any changes are made
    Private m_OldRef_Sale_Pay_CD As String
    ' save the original (current), pre-edit value before any changes are made
    Private m_OldStore_ID As Nullable(Of Decimal)
    ' save the original (current), pre-edit value before any changes are made
    Private m_OldReg_Num_NR As Nullable(Of Decimal)
    ' save the original (current), pre-edit value before any changes are made
    Private m_OldUsers_UserID As Nullable(Of Decimal)
    ' save the original (current), pre-edit value before any changes are made
    Private m_OldSale_ID As Nullable(Of Decimal)
    ' save the original (current), pre-edit value before any changes are made
    Private m_OldGiftCardSold As Nullable(Of Decimal)
    ' save the original (current), pre-edit value before any changes are made
    Private m_OldHousePymt As Nullable(Of Decimal)

    ''' <summary>
    ''' The snapshot is taken only on the first call of an edit, so a second BeginEdit before
    ''' CancelEdit keeps the values from the first call. For example, with Amount_NR 10, BeginEdit,
    ''' a change to 12, then BeginEdit again, CancelEdit still restores 10.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then
            m_Oldpymt_name_tx = m_pymt_name_tx
            m_OldAmount_NR = m_Amount_NR
            m_OldPay_DT = m_Pay_DT
            m_OldRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
            m_OldStore_ID = m_Store_ID
            m_OldReg_Num_NR = m_Reg_Num_NR
            m_OldUsers_UserID = m_Users_UserID
            m_OldSale_ID = m_Sale_ID
            m_OldGiftCardSold = m_GiftCardSold
            m_OldHousePymt = m_HousePymt
        End If

        m_Editing = True
        ' current state
    End Sub

    ''' <summary>
    ''' Restoring writes the fields directly, so the rolled-back values raise no change
    ''' notification.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            ' restore original (current), pre-edit values
            m_pymt_name_tx = m_Oldpymt_name_tx
            m_Amount_NR = m_OldAmount_NR
            m_Pay_DT = m_OldPay_DT
            m_Ref_Sale_Pay_CD = m_OldRef_Sale_Pay_CD
            m_Store_ID = m_OldStore_ID
            m_Reg_Num_NR = m_OldReg_Num_NR
            m_Users_UserID = m_OldUsers_UserID
            m_Sale_ID = m_OldSale_ID
            m_GiftCardSold = m_OldGiftCardSold
            m_HousePymt = m_OldHousePymt
        End If
        ' was this an unsaved, tmp insert?
        If (m_NewObject And Not (m_ParentList) Is Nothing) Then
            m_ParentList.Remove(CType(Me, V_PaymentTotal))
        End If
        ' Ends the edit, so the next BeginEdit takes a new snapshot.
        m_Editing = False
        Return

    End Sub

#End Region

    ''' <summary>
    ''' Identity carried to and from the DTO; GetClone gives the copy a fresh Guid rather than this
    ''' one.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
            Return
        End Set
    End Property
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the DTO last loaded by LoadDataFromDto or built by GetDto; each call to either
    ''' replaces it.
    ''' </summary>
    Private m_Dto As dtoV_PaymentTotal

    Public Property pymt_name_tx() As String
        Get
            Return m_pymt_name_tx
        End Get
        Set(ByVal Value As String)
            ' IsNullOrEmpty treats Nothing and "" as the same empty state, so switching between
            ' them raises no notification and keeps the old one. For example, a stored Nothing
            ' stays Nothing when "" is assigned. And binds tighter than AndAlso, so in the third
            ' branch Value.Equals only runs once both strings are known to be non-empty. That
            ' comparison is ordinal and case-sensitive, so "cash" replacing "Cash" counts as a
            ' change.
            If ((Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_pymt_name_tx)) Then
                ' assigning to non-null value from a null value
                m_pymt_name_tx = Value
                NotifyPropertyChanged("pymt_name_tx")
            ElseIf ((Not String.IsNullOrEmpty(m_pymt_name_tx)) And String.IsNullOrEmpty(Value)) Then
                ' assigning to null-value from a non-null
                m_pymt_name_tx = Value
                NotifyPropertyChanged("pymt_name_tx")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_pymt_name_tx) _
                    AndAlso Not Value.Equals(m_pymt_name_tx)) Then
                ' change from one value to another
                m_pymt_name_tx = Value
                NotifyPropertyChanged("pymt_name_tx")
            End If
        End Set
    End Property
    Private m_pymt_name_tx As String
    Public Property Amount_NR() As Nullable(Of Decimal)
        Get
            ' Nullable(Of Decimal) is a value type, so both branches hand back a copy, the same as
            ' returning the field.
            If (m_Amount_NR Is Nothing) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Amount_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Is Nothing on a Nullable checks HasValue. A notification fires for null to value,
            ' value to null, or one value to a different one. Decimal.Equals compares numeric
            ' value and ignores scale, so assigning 5.0 over a stored 5.00 takes no branch and
            ' keeps 5.00.
            If (Not Value Is Nothing And m_Amount_NR Is Nothing) Then
                ' assigning to non-null value from a null value
                m_Amount_NR = Value
                NotifyPropertyChanged("Amount_NR")
            ElseIf (Not m_Amount_NR Is Nothing And Value Is Nothing) Then
                ' assigning to null-value from a non-null
                m_Amount_NR = Value
                NotifyPropertyChanged("Amount_NR")
            ElseIf (Not Value Is Nothing And Not m_Amount_NR Is Nothing _
                    AndAlso Not Value.Equals(m_Amount_NR)) Then
                ' change from one value to another
                m_Amount_NR = Value
                NotifyPropertyChanged("Amount_NR")
            End If
        End Set
    End Property
    Private m_Amount_NR As Nullable(Of Decimal)
    Public Property Pay_DT() As Nullable(Of DateTime)
        Get
            If (m_Pay_DT Is Nothing) Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(m_Pay_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' DateTime.Equals compares ticks only, so a value with the same ticks but a different
            ' Kind is treated as unchanged and the stored Kind remains.
            If (Not Value Is Nothing And m_Pay_DT Is Nothing) Then
                ' assigning to non-null value from a null value
                m_Pay_DT = Value
                NotifyPropertyChanged("Pay_DT")
            ElseIf (Not m_Pay_DT Is Nothing And Value Is Nothing) Then
                ' assigning to null-value from a non-null
                m_Pay_DT = Value
                NotifyPropertyChanged("Pay_DT")
            ElseIf (Not Value Is Nothing And Not m_Pay_DT Is Nothing _
                    AndAlso Not Value.Equals(m_Pay_DT)) Then
                ' change from one value to another
                m_Pay_DT = Value
                NotifyPropertyChanged("Pay_DT")
            End If
        End Set
    End Property
    Private m_Pay_DT As Nullable(Of DateTime)
    Public Property Ref_Sale_Pay_CD() As String
        Get
            Return m_Ref_Sale_Pay_CD
        End Get
        Set(ByVal Value As String)
            ' Follows the same rules as pymt_name_tx. Nothing and "" count as equal, and a stored
            ' "" is not replaced by an assigned Nothing.
            If ((Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Ref_Sale_Pay_CD)) Then
                ' assigning to non-null value from a null value
                m_Ref_Sale_Pay_CD = Value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf ((Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD)) And String.IsNullOrEmpty(Value)) Then
                ' assigning to null-value from a non-null
                m_Ref_Sale_Pay_CD = Value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) _
                    AndAlso Not Value.Equals(m_Ref_Sale_Pay_CD)) Then
                ' change from one value to another
                m_Ref_Sale_Pay_CD = Value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            End If
        End Set
    End Property
    Private m_Ref_Sale_Pay_CD As String
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If (m_Store_ID Is Nothing) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Store_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' The same null and equality rules as Amount_NR apply here and to the remaining
            ' Decimal properties. A value equal in numeric terms but written with a different
            ' scale is not stored.
            If (Not Value Is Nothing And m_Store_ID Is Nothing) Then
                ' assigning to non-null value from a null value
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf (Not m_Store_ID Is Nothing And Value Is Nothing) Then
                ' assigning to null-value from a non-null
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf (Not Value Is Nothing And Not m_Store_ID Is Nothing _
                    AndAlso Not Value.Equals(m_Store_ID)) Then
                ' change from one value to another
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
    Private m_Store_ID As Nullable(Of Decimal)
    Public Property Reg_Num_NR() As Nullable(Of Decimal)
        Get
            If (m_Reg_Num_NR Is Nothing) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Reg_Num_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Not Value Is Nothing And m_Reg_Num_NR Is Nothing) Then
                ' assigning to non-null value from a null value
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf (Not m_Reg_Num_NR Is Nothing And Value Is Nothing) Then
                ' assigning to null-value from a non-null
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf (Not Value Is Nothing And Not m_Reg_Num_NR Is Nothing _
                    AndAlso Not Value.Equals(m_Reg_Num_NR)) Then
                ' change from one value to another
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            End If
        End Set
    End Property
    Private m_Reg_Num_NR As Nullable(Of Decimal)
    Public Property Users_UserID() As Nullable(Of Decimal)
        Get
            If (m_Users_UserID Is Nothing) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Users_UserID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Not Value Is Nothing And m_Users_UserID Is Nothing) Then
                ' assigning to non-null value from a null value
                m_Users_UserID = Value
                NotifyPropertyChanged("Users_UserID")
            ElseIf (Not m_Users_UserID Is Nothing And Value Is Nothing) Then
                ' assigning to null-value from a non-null
                m_Users_UserID = Value
                NotifyPropertyChanged("Users_UserID")
            ElseIf (Not Value Is Nothing And Not m_Users_UserID Is Nothing _
                    AndAlso Not Value.Equals(m_Users_UserID)) Then
                ' change from one value to another
                m_Users_UserID = Value
                NotifyPropertyChanged("Users_UserID")
            End If
        End Set
    End Property
    Private m_Users_UserID As Nullable(Of Decimal)
    Public Property Sale_ID() As Nullable(Of Decimal)
        Get
            If (m_Sale_ID Is Nothing) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Sale_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Not Value Is Nothing And m_Sale_ID Is Nothing) Then
                ' assigning to non-null value from a null value
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf (Not m_Sale_ID Is Nothing And Value Is Nothing) Then
                ' assigning to null-value from a non-null
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf (Not Value Is Nothing And Not m_Sale_ID Is Nothing _
                    AndAlso Not Value.Equals(m_Sale_ID)) Then
                ' change from one value to another
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            End If
        End Set
    End Property
    Private m_Sale_ID As Nullable(Of Decimal)
    Public Property GiftCardSold() As Nullable(Of Decimal)
        Get
            If (m_GiftCardSold Is Nothing) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_GiftCardSold.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Not Value Is Nothing And m_GiftCardSold Is Nothing) Then
                ' assigning to non-null value from a null value
                m_GiftCardSold = Value
                NotifyPropertyChanged("GiftCardSold")
            ElseIf (Not m_GiftCardSold Is Nothing And Value Is Nothing) Then
                ' assigning to null-value from a non-null
                m_GiftCardSold = Value
                NotifyPropertyChanged("GiftCardSold")
            ElseIf (Not Value Is Nothing And Not m_GiftCardSold Is Nothing _
                    AndAlso Not Value.Equals(m_GiftCardSold)) Then
                ' change from one value to another
                m_GiftCardSold = Value
                NotifyPropertyChanged("GiftCardSold")
            End If
        End Set
    End Property
    Private m_GiftCardSold As Nullable(Of Decimal)
    Public Property HousePymt() As Nullable(Of Decimal)
        Get
            If (m_HousePymt Is Nothing) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_HousePymt.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Not Value Is Nothing And m_HousePymt Is Nothing) Then
                ' assigning to non-null value from a null value
                m_HousePymt = Value
                NotifyPropertyChanged("HousePymt")
            ElseIf (Not m_HousePymt Is Nothing And Value Is Nothing) Then
                ' assigning to null-value from a non-null
                m_HousePymt = Value
                NotifyPropertyChanged("HousePymt")
            ElseIf (Not Value Is Nothing And Not m_HousePymt Is Nothing _
                    AndAlso Not Value.Equals(m_HousePymt)) Then
                ' change from one value to another
                m_HousePymt = Value
                NotifyPropertyChanged("HousePymt")
            End If
        End Set
    End Property
    Private m_HousePymt As Nullable(Of Decimal)

    ''' <summary>
    ''' Returns the value committed by the last AcceptChanges. Before any AcceptChanges it is
    ''' Nothing, including after the parameterized constructor.
    ''' </summary>
    ReadOnly Property Originalpymt_name_tx() As String
        Get
            Return m_Orgpymt_name_tx
        End Get

    End Property
    Private m_Orgpymt_name_tx As String

    ReadOnly Property OriginalAmount_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgAmount_NR
        End Get

    End Property
    Private m_OrgAmount_NR As Nullable(Of Decimal)

    ReadOnly Property OriginalPay_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgPay_DT
        End Get

    End Property
    Private m_OrgPay_DT As Nullable(Of DateTime)

    ReadOnly Property OriginalRef_Sale_Pay_CD() As String
        Get
            Return m_OrgRef_Sale_Pay_CD
        End Get

    End Property
    Private m_OrgRef_Sale_Pay_CD As String

    ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get

    End Property
    Private m_OrgStore_ID As Nullable(Of Decimal)

    ReadOnly Property OriginalReg_Num_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgReg_Num_NR
        End Get

    End Property
    Private m_OrgReg_Num_NR As Nullable(Of Decimal)

    ReadOnly Property OriginalUsers_UserID() As Nullable(Of Decimal)
        Get
            Return m_OrgUsers_UserID
        End Get

    End Property
    Private m_OrgUsers_UserID As Nullable(Of Decimal)

    ReadOnly Property OriginalSale_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSale_ID
        End Get

    End Property
    Private m_OrgSale_ID As Nullable(Of Decimal)

    ReadOnly Property OriginalGiftCardSold() As Nullable(Of Decimal)
        Get
            Return m_OrgGiftCardSold
        End Get

    End Property
    Private m_OrgGiftCardSold As Nullable(Of Decimal)

    ReadOnly Property OriginalHousePymt() As Nullable(Of Decimal)
        Get
            Return m_OrgHousePymt
        End Get

    End Property
    Private m_OrgHousePymt As Nullable(Of Decimal)

    ''' <summary>
    ''' This type exposes no key value, so anything that relies on PkId gets Nothing for every
    ''' instance.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Loads and commits in one step, so the loaded values also become the Original* values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_PaymentTotal)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Dereferences dto at once, so a Nothing dto throws before any field changes. Values go
    ''' through the property setters, so they follow the same notification rules. For example, a ""
    ''' from the DTO does not overwrite a stored Nothing. With Accept False, the Original* values
    ''' keep whatever they held before the load.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_PaymentTotal, ByVal Accept As Boolean)

        StartDataLoad()
        m_Dto = dto
        ' Set directly rather than through the setter pattern, so the object's identity always
        ' follows the DTO.
        DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        pymt_name_tx = dto.pymt_name_tx
        Amount_NR = dto.Amount_NR
        Pay_DT = dto.Pay_DT
        Ref_Sale_Pay_CD = dto.Ref_Sale_Pay_CD
        Store_ID = dto.Store_ID
        Reg_Num_NR = dto.Reg_Num_NR
        Users_UserID = dto.Users_UserID
        Sale_ID = dto.Sale_ID
        GiftCardSold = dto.GiftCardSold
        HousePymt = dto.HousePymt

        EndDataLoad()

        ' AcceptChanges runs after EndDataLoad, so the committed values are the ones just loaded.
        ' Child DTOs load only after that.
        If Accept Then AcceptChanges()
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on every call and stores it in m_Dto before GetChildDtos runs, so child
    ''' data is attached to this fresh DTO.
    ''' </summary>
    Public Function GetDto() As dtoV_PaymentTotal
        m_Dto = New dtoV_PaymentTotal

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' An inserted object reports only IsInserted, and HasChanges is left at the DTO's default.
        ' For example, a new row that was also edited is sent as inserted, not as changed.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        m_Dto.pymt_name_tx = pymt_name_tx
        m_Dto.Amount_NR = Amount_NR
        m_Dto.Pay_DT = Pay_DT
        m_Dto.Ref_Sale_Pay_CD = Ref_Sale_Pay_CD
        m_Dto.Store_ID = Store_ID
        m_Dto.Reg_Num_NR = Reg_Num_NR
        m_Dto.Users_UserID = Users_UserID
        m_Dto.Sale_ID = Sale_ID
        m_Dto.GiftCardSold = GiftCardSold
        m_Dto.HousePymt = HousePymt
        Me.GetChildDtos()

        Return m_Dto
    End Function

    Public Function GetClone() As V_PaymentTotal
        ' The copy comes from the default constructor and is filled through its setters, so each
        ' non-empty field raises a notification on the copy. It gets a new DtoGUID, so it is not
        ' treated as this object's DTO. IsDeleted, ParentList, the Original* values, DeclaredValue
        ' and OverShort are not copied.
        Dim L_PaymentTotal As New V_PaymentTotal
        L_PaymentTotal.DtoGUID = System.Guid.NewGuid
        L_PaymentTotal.pymt_name_tx = pymt_name_tx
        L_PaymentTotal.Amount_NR = Amount_NR
        L_PaymentTotal.Pay_DT = Pay_DT
        L_PaymentTotal.Ref_Sale_Pay_CD = Ref_Sale_Pay_CD
        L_PaymentTotal.Store_ID = Store_ID
        L_PaymentTotal.Reg_Num_NR = Reg_Num_NR
        L_PaymentTotal.Users_UserID = Users_UserID
        L_PaymentTotal.Sale_ID = Sale_ID
        L_PaymentTotal.GiftCardSold = GiftCardSold
        L_PaymentTotal.HousePymt = HousePymt

        Return L_PaymentTotal
    End Function

End Class
