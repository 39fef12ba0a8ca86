' Holds one row of an unapplied-payments view as an editable business object with change
' notification, edit rollback and change tracking. Each column is kept three times: the current
' values behind the public properties, an Old snapshot taken by BeginEdit and restored by
' CancelEdit, and an Org snapshot taken by AcceptChanges and exposed through the Original
' properties. Data comes in through LoadDataFromDto, which sends every value through the property
' setters between StartDataLoad and EndDataLoad and by default then accepts them. Data goes out
' through GetDto, which builds a fresh PosCommon.dtoV_UnappliedPayments from the current values.
' The setters raise NotifyPropertyChanged only when the stored value actually changes, and
' CancelEdit can remove a new object from its owning V_UnappliedPaymentsCollection.
Partial Public Class V_UnappliedPayments
    Inherits GalriVik.BaseBizDataObject

#Region "Member Variables"
    ''' <summary>
    ''' Identity carried to and from the DTO. GetClone gives each clone a fresh Guid, so two
    ''' instances with the same column values still differ here.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' The last DTO seen. LoadDataFromDto sets it to the caller's object, and every GetDto call
    ''' replaces it with a new one.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_UnappliedPayments

    ''' <summary>
    ''' Current column values. The public properties read and write these, and Nothing means the
    ''' column has no value.
    ''' </summary>
    Private m_Sale_DTl_ID As System.Nullable(Of Decimal)
    Private m_Sale_ID As System.Nullable(Of Decimal)
    Private m_Unit_Price_NR As System.Nullable(Of Decimal)
    Private m_Ref_Sale_Dtl_CD As String
    Private m_ERRCRT_YN As String
    Private m_Sale_DTL_DT As System.Nullable(Of DateTime)
    Private m_POS_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Parent_POS_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_POS_Sale_NR As String
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Activ_YN As String
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Trans_DT As System.Nullable(Of DateTime)
    Private m_Void_YN As String
    Private m_Cust_ID As System.Nullable(Of Decimal)
    Private m_Payment_Dtls_NR As System.Nullable(Of Decimal)
    Private m_Pymt_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Snapshot taken by BeginEdit on the first call of an edit and written back by CancelEdit.
    ''' Nothing outside those two methods reads it.
    ''' </summary>
    Private m_OldSale_DTl_ID As System.Nullable(Of Decimal)
    Private m_OldSale_ID As System.Nullable(Of Decimal)
    Private m_OldUnit_Price_NR As System.Nullable(Of Decimal)
    Private m_OldRef_Sale_Dtl_CD As String
    Private m_OldERRCRT_YN As String
    Private m_OldSale_DTL_DT As System.Nullable(Of DateTime)
    Private m_OldPOS_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_OldParent_POS_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_OldPOS_Sale_NR As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As System.Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As System.Nullable(Of DateTime)
    Private m_OldActiv_YN As String
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_OldTrans_DT As System.Nullable(Of DateTime)
    Private m_OldVoid_YN As String
    Private m_OldCust_ID As System.Nullable(Of Decimal)
    Private m_OldPayment_Dtls_NR As System.Nullable(Of Decimal)
    Private m_OldPymt_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Snapshot taken by AcceptChanges and exposed read-only through the Original properties. These
    ''' stay Nothing until AcceptChanges first runs, for example after the argument constructor.
    ''' </summary>
    Private m_OrgSale_DTl_ID As System.Nullable(Of Decimal)
    Private m_OrgSale_ID As System.Nullable(Of Decimal)
    Private m_OrgUnit_Price_NR As System.Nullable(Of Decimal)
    Private m_OrgRef_Sale_Dtl_CD As String
    Private m_OrgERRCRT_YN As String
    Private m_OrgSale_DTL_DT As System.Nullable(Of DateTime)
    Private m_OrgPOS_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_OrgParent_POS_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_OrgPOS_Sale_NR As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As System.Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As System.Nullable(Of DateTime)
    Private m_OrgActiv_YN As String
    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Private m_OrgTrans_DT As System.Nullable(Of DateTime)
    Private m_OrgVoid_YN As String
    Private m_OrgCust_ID As System.Nullable(Of Decimal)
    Private m_OrgPayment_Dtls_NR As System.Nullable(Of Decimal)
    Private m_OrgPymt_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Declared Friend so the owning collection can set it directly. CancelEdit uses it to drop a
    ''' new object from that collection.
    ''' </summary>
    Friend m_ParentList As V_UnappliedPaymentsCollection
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Runs LoadNew first, so the object initializer in GetClone sets its properties on an instance
    ''' LoadNew has already prepared.
    ''' </summary>
    Public Sub New()
        Me.LoadNew()
    End Sub
    ''' <summary>
    ''' Assigns the twenty fields directly and bypasses the setters, so no NotifyPropertyChanged
    ''' fires and LoadNew is not called. The Org and Old snapshots stay Nothing until AcceptChanges
    ''' or BeginEdit runs.
    ''' </summary>
    Public Sub New(
                   ByVal nSale_DTl_ID As System.Nullable(Of Decimal), _
                   ByVal nSale_ID As System.Nullable(Of Decimal), _
                   ByVal nUnit_Price_NR As System.Nullable(Of Decimal), _
                   ByVal nRef_Sale_Dtl_CD As String, _
                   ByVal nERRCRT_YN As String, _
                   ByVal nSale_DTL_DT As System.Nullable(Of DateTime), _
                   ByVal nPOS_Sale_Dtl_ID As System.Nullable(Of Decimal), _
                   ByVal nParent_POS_Sale_Dtl_ID As System.Nullable(Of Decimal), _
                   ByVal nPOS_Sale_NR As String, _
                   ByVal nCreat_BY As String, _
                   ByVal nCreat_DT As System.Nullable(Of DateTime), _
                   ByVal nMod_BY As String, _
                   ByVal nMod_DT As System.Nullable(Of DateTime), _
                   ByVal nActiv_YN As String, _
                   ByVal nStore_ID As System.Nullable(Of Decimal), _
                   ByVal nTrans_DT As System.Nullable(Of DateTime), _
                   ByVal nVoid_YN As String, _
                   ByVal nCust_ID As System.Nullable(Of Decimal), _
                   ByVal nPayment_Dtls_NR As System.Nullable(Of Decimal), _
                   ByVal nPymt_ID As System.Nullable(Of Decimal))
        Me.m_Sale_DTl_ID = nSale_DTl_ID
        Me.m_Sale_ID = nSale_ID
        Me.m_Unit_Price_NR = nUnit_Price_NR
        Me.m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
        Me.m_ERRCRT_YN = nERRCRT_YN
        Me.m_Sale_DTL_DT = nSale_DTL_DT
        Me.m_POS_Sale_Dtl_ID = nPOS_Sale_Dtl_ID
        Me.m_Parent_POS_Sale_Dtl_ID = nParent_POS_Sale_Dtl_ID
        Me.m_POS_Sale_NR = nPOS_Sale_NR
        Me.m_Creat_BY = nCreat_BY
        Me.m_Creat_DT = nCreat_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Activ_YN = nActiv_YN
        Me.m_Store_ID = nStore_ID
        Me.m_Trans_DT = nTrans_DT
        Me.m_Void_YN = nVoid_YN
        Me.m_Cust_ID = nCust_ID
        Me.m_Payment_Dtls_NR = nPayment_Dtls_NR
        Me.m_Pymt_ID = nPymt_ID
    End Sub
#End Region

    ''' <summary>
    ''' Plain accessor over m_ParentList. It does not check that the collection actually contains
    ''' this object.
    ''' </summary>
    Public Property ParentList() As V_UnappliedPaymentsCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_UnappliedPaymentsCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Records the current values as the accepted baseline read by the Original properties, then
    ''' lets the base class finish. The copies happen first, so the baseline is in place before
    ''' MyBase.AcceptChanges runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        Me.m_OrgSale_DTl_ID = Me.m_Sale_DTl_ID
        Me.m_OrgSale_ID = Me.m_Sale_ID
        Me.m_OrgUnit_Price_NR = Me.m_Unit_Price_NR
        Me.m_OrgRef_Sale_Dtl_CD = Me.m_Ref_Sale_Dtl_CD
        Me.m_OrgERRCRT_YN = Me.m_ERRCRT_YN
        Me.m_OrgSale_DTL_DT = Me.m_Sale_DTL_DT
        Me.m_OrgPOS_Sale_Dtl_ID = Me.m_POS_Sale_Dtl_ID
        Me.m_OrgParent_POS_Sale_Dtl_ID = Me.m_Parent_POS_Sale_Dtl_ID
        Me.m_OrgPOS_Sale_NR = Me.m_POS_Sale_NR
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        Me.m_OrgStore_ID = Me.m_Store_ID
        Me.m_OrgTrans_DT = Me.m_Trans_DT
        Me.m_OrgVoid_YN = Me.m_Void_YN
        Me.m_OrgCust_ID = Me.m_Cust_ID
        Me.m_OrgPayment_Dtls_NR = Me.m_Payment_Dtls_NR
        Me.m_OrgPymt_ID = Me.m_Pymt_ID
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' The m_Editing guard makes repeated calls keep the first snapshot. Example: BeginEdit, set
    ''' Unit_Price_NR to 5, BeginEdit again, then CancelEdit restores the price from before the
    ''' first call, not 5. m_Editing is set True in every case.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Me.m_Editing = False Then
            Me.m_OldSale_DTl_ID = Me.m_Sale_DTl_ID
            Me.m_OldSale_ID = Me.m_Sale_ID
            Me.m_OldUnit_Price_NR = Me.m_Unit_Price_NR
            Me.m_OldRef_Sale_Dtl_CD = Me.m_Ref_Sale_Dtl_CD
            Me.m_OldERRCRT_YN = Me.m_ERRCRT_YN
            Me.m_OldSale_DTL_DT = Me.m_Sale_DTL_DT
            Me.m_OldPOS_Sale_Dtl_ID = Me.m_POS_Sale_Dtl_ID
            Me.m_OldParent_POS_Sale_Dtl_ID = Me.m_Parent_POS_Sale_Dtl_ID
            Me.m_OldPOS_Sale_NR = Me.m_POS_Sale_NR
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldActiv_YN = Me.m_Activ_YN
            Me.m_OldStore_ID = Me.m_Store_ID
            Me.m_OldTrans_DT = Me.m_Trans_DT
            Me.m_OldVoid_YN = Me.m_Void_YN
            Me.m_OldCust_ID = Me.m_Cust_ID
            Me.m_OldPayment_Dtls_NR = Me.m_Payment_Dtls_NR
            Me.m_OldPymt_ID = Me.m_Pymt_ID
        End If
        Me.m_Editing = True
    End Sub
    ''' <summary>
    ''' Restores the snapshot only while an edit is open. It writes the fields directly, so no
    ''' NotifyPropertyChanged is raised for the reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing = True Then
            Me.m_Sale_DTl_ID = Me.m_OldSale_DTl_ID
            Me.m_Sale_ID = Me.m_OldSale_ID
            Me.m_Unit_Price_NR = Me.m_OldUnit_Price_NR
            Me.m_Ref_Sale_Dtl_CD = Me.m_OldRef_Sale_Dtl_CD
            Me.m_ERRCRT_YN = Me.m_OldERRCRT_YN
            Me.m_Sale_DTL_DT = Me.m_OldSale_DTL_DT
            Me.m_POS_Sale_Dtl_ID = Me.m_OldPOS_Sale_Dtl_ID
            Me.m_Parent_POS_Sale_Dtl_ID = Me.m_OldParent_POS_Sale_Dtl_ID
            Me.m_POS_Sale_NR = Me.m_OldPOS_Sale_NR
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_Store_ID = Me.m_OldStore_ID
            Me.m_Trans_DT = Me.m_OldTrans_DT
            Me.m_Void_YN = Me.m_OldVoid_YN
            Me.m_Cust_ID = Me.m_OldCust_ID
            Me.m_Payment_Dtls_NR = Me.m_OldPayment_Dtls_NR
            Me.m_Pymt_ID = Me.m_OldPymt_ID
        End If

        ' This removal does not depend on m_Editing. A new object attached to a list is taken out
        ' of it on any CancelEdit call, including one made without a prior BeginEdit.
        If Me.m_NewObject = True And Not Me.m_ParentList Is Nothing Then
            Me.m_ParentList.Remove(Me)
        End If

        ' Closing the edit here means a second CancelEdit leaves the values alone, though it still
        ' runs the removal step above.
        Me.m_Editing = False
    End Sub

#Region "Public Properties"
    ''' <summary>
    ''' Stores the Guid as given, with no comparison and no change notification.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns Nothing when the field is empty and otherwise the wrapped value, so
    ''' callers get back the same Nullable value.
    ''' </summary>
    Public Property Sale_DTl_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Sale_DTl_ID.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_Sale_DTl_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' The three branches cover empty to value, value to empty, and value to a different
            ' value. Setting Nothing over Nothing matches no branch, so nothing is stored or
            ' raised. Decimal equality ignores scale, so setting 2.50 over a stored 2.5 keeps 2.5
            ' and raises no event.
            If Value.HasValue = True And Me.m_Sale_DTl_ID.HasValue = False Then
                Me.m_Sale_DTl_ID = Value
                NotifyPropertyChanged("Sale_DTl_ID")
            ElseIf Me.m_Sale_DTl_ID.HasValue = True And Value.HasValue = False Then
                Me.m_Sale_DTl_ID = Value
                NotifyPropertyChanged("Sale_DTl_ID")
            ElseIf Value.HasValue = True And Me.m_Sale_DTl_ID.HasValue = True Then
                If Not Value.Equals(Me.m_Sale_DTl_ID) Then
                    Me.m_Sale_DTl_ID = Value
                    NotifyPropertyChanged("Sale_DTl_ID")
                End If
            End If
        End Set
    End Property

    Public Property Sale_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Sale_ID.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_Sale_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Same rules as Sale_DTl_ID: a notification is raised only when emptiness changes or
            ' the two values compare unequal.
            If Value.HasValue = True And Me.m_Sale_ID.HasValue = False Then
                Me.m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf Me.m_Sale_ID.HasValue = True And Value.HasValue = False Then
                Me.m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf Value.HasValue = True And Me.m_Sale_ID.HasValue = True Then
                If Not Value.Equals(Me.m_Sale_ID) Then
                    Me.m_Sale_ID = Value
                    NotifyPropertyChanged("Sale_ID")
                End If
            End If
        End Set
    End Property

    Public Property Unit_Price_NR() As System.Nullable(Of Decimal)
        Get
            If Me.m_Unit_Price_NR.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_Unit_Price_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Example: a new 25.00 over a stored 25.0 is equal as a decimal, so no branch stores
            ' it and UnappliedAmount is unaffected. A new 24.99 differs, so it is stored with a
            ' notification.
            If Value.HasValue = True And Me.m_Unit_Price_NR.HasValue = False Then
                Me.m_Unit_Price_NR = Value
                NotifyPropertyChanged("Unit_Price_NR")
            ElseIf Me.m_Unit_Price_NR.HasValue = True And Value.HasValue = False Then
                Me.m_Unit_Price_NR = Value
                NotifyPropertyChanged("Unit_Price_NR")
            ElseIf Value.HasValue = True And Me.m_Unit_Price_NR.HasValue = True Then
                If Not Value.Equals(Me.m_Unit_Price_NR) Then
                    Me.m_Unit_Price_NR = Value
                    NotifyPropertyChanged("Unit_Price_NR")
                End If
            End If
        End Set
    End Property

    Public Property Ref_Sale_Dtl_CD() As String
        Get
            Return Me.m_Ref_Sale_Dtl_CD
        End Get
        Set(ByVal Value As String)
            ' String.IsNullOrEmpty treats Nothing and "" alike, so switching between them matches
            ' no branch and the field keeps whichever it had. Non-empty values are compared with
            ' String.Equals, which is ordinal and case-sensitive.
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_Ref_Sale_Dtl_CD) = True Then
                Me.m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf String.IsNullOrEmpty(Me.m_Ref_Sale_Dtl_CD) = False And String.IsNullOrEmpty(Value) = True Then
                Me.m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(Me.m_Ref_Sale_Dtl_CD) = False Then
                If Not Value.Equals(Me.m_Ref_Sale_Dtl_CD) Then
                    Me.m_Ref_Sale_Dtl_CD = Value
                    NotifyPropertyChanged("Ref_Sale_Dtl_CD")
                End If
            End If
        End Set
    End Property

    Public Property ERRCRT_YN() As String
        Get
            Return Me.m_ERRCRT_YN
        End Get
        Set(ByVal Value As String)
            ' Case matters: replacing a stored "Y" with "y" counts as a change and raises
            ' ERRCRT_YN. A value of " " is not empty, so it is stored like any other text.
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_ERRCRT_YN) = True Then
                Me.m_ERRCRT_YN = Value
                NotifyPropertyChanged("ERRCRT_YN")
            ElseIf String.IsNullOrEmpty(Me.m_ERRCRT_YN) = False And String.IsNullOrEmpty(Value) = True Then
                Me.m_ERRCRT_YN = Value
                NotifyPropertyChanged("ERRCRT_YN")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(Me.m_ERRCRT_YN) = False Then
                If Not Value.Equals(Me.m_ERRCRT_YN) Then
                    Me.m_ERRCRT_YN = Value
                    NotifyPropertyChanged("ERRCRT_YN")
                End If
            End If
        End Set
    End Property

    Public Property Sale_DTL_DT() As System.Nullable(Of DateTime)
        Get
            If Me.m_Sale_DTL_DT.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_Sale_DTL_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            ' DateTime equality compares ticks only. Two values with the same ticks but a
            ' different Kind count as equal, and the stored Kind is kept.
            If Value.HasValue = True And Me.m_Sale_DTL_DT.HasValue = False Then
                Me.m_Sale_DTL_DT = Value
                NotifyPropertyChanged("Sale_DTL_DT")
            ElseIf Me.m_Sale_DTL_DT.HasValue = True And Value.HasValue = False Then
                Me.m_Sale_DTL_DT = Value
                NotifyPropertyChanged("Sale_DTL_DT")
            ElseIf Value.HasValue = True And Me.m_Sale_DTL_DT.HasValue = True Then
                If Not Value.Equals(Me.m_Sale_DTL_DT) Then
                    Me.m_Sale_DTL_DT = Value
                    NotifyPropertyChanged("Sale_DTL_DT")
                End If
            End If
        End Set
    End Property

    Public Property POS_Sale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_POS_Sale_Dtl_ID.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_POS_Sale_Dtl_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Same branch rules as the other Nullable properties. A value equal to the stored one
            ' leaves the field and listeners untouched.
            If Value.HasValue = True And Me.m_POS_Sale_Dtl_ID.HasValue = False Then
                Me.m_POS_Sale_Dtl_ID = Value
                NotifyPropertyChanged("POS_Sale_Dtl_ID")
            ElseIf Me.m_POS_Sale_Dtl_ID.HasValue = True And Value.HasValue = False Then
                Me.m_POS_Sale_Dtl_ID = Value
                NotifyPropertyChanged("POS_Sale_Dtl_ID")
            ElseIf Value.HasValue = True And Me.m_POS_Sale_Dtl_ID.HasValue = True Then
                If Not Value.Equals(Me.m_POS_Sale_Dtl_ID) Then
                    Me.m_POS_Sale_Dtl_ID = Value
                    NotifyPropertyChanged("POS_Sale_Dtl_ID")
                End If
            End If
        End Set
    End Property

    Public Property Parent_POS_Sale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Parent_POS_Sale_Dtl_ID.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_Parent_POS_Sale_Dtl_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Same pattern. Clearing a stored value to Nothing counts as a change and notifies.
            If Value.HasValue = True And Me.m_Parent_POS_Sale_Dtl_ID.HasValue = False Then
                Me.m_Parent_POS_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Parent_POS_Sale_Dtl_ID")
            ElseIf Me.m_Parent_POS_Sale_Dtl_ID.HasValue = True And Value.HasValue = False Then
                Me.m_Parent_POS_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Parent_POS_Sale_Dtl_ID")
            ElseIf Value.HasValue = True And Me.m_Parent_POS_Sale_Dtl_ID.HasValue = True Then
                If Not Value.Equals(Me.m_Parent_POS_Sale_Dtl_ID) Then
                    Me.m_Parent_POS_Sale_Dtl_ID = Value
                    NotifyPropertyChanged("Parent_POS_Sale_Dtl_ID")
                End If
            End If
        End Set
    End Property

    Public Property POS_Sale_NR() As String
        Get
            Return Me.m_POS_Sale_NR
        End Get
        Set(ByVal Value As String)
            ' Same string rules: Nothing and "" are not told apart, and a different non-empty
            ' number string replaces the stored one.
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_POS_Sale_NR) = True Then
                Me.m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf String.IsNullOrEmpty(Me.m_POS_Sale_NR) = False And String.IsNullOrEmpty(Value) = True Then
                Me.m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(Me.m_POS_Sale_NR) = False Then
                If Not Value.Equals(Me.m_POS_Sale_NR) Then
                    Me.m_POS_Sale_NR = Value
                    NotifyPropertyChanged("POS_Sale_NR")
                End If
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Example: a new Nothing over a stored "" finds both empty, so no branch matches, the
            ' field stays "" and GetDto later sends "".
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_Creat_BY) = True Then
                Me.m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(Me.m_Creat_BY) = False And String.IsNullOrEmpty(Value) = True Then
                Me.m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(Me.m_Creat_BY) = False Then
                If Not Value.Equals(Me.m_Creat_BY) Then
                    Me.m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            If Me.m_Creat_DT.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            ' Same rules as Sale_DTL_DT. A first non-empty value always notifies.
            If Value.HasValue = True And Me.m_Creat_DT.HasValue = False Then
                Me.m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Me.m_Creat_DT.HasValue = True And Value.HasValue = False Then
                Me.m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue = True And Me.m_Creat_DT.HasValue = True Then
                If Not Value.Equals(Me.m_Creat_DT) Then
                    Me.m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            ' Same string rules. Text that differs only by case or surrounding spaces counts as
            ' different.
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_Mod_BY) = True Then
                Me.m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(Me.m_Mod_BY) = False And String.IsNullOrEmpty(Value) = True Then
                Me.m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(Me.m_Mod_BY) = False Then
                If Not Value.Equals(Me.m_Mod_BY) Then
                    Me.m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            If Me.m_Mod_DT.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            ' Same Nullable rules. Assigning the date and time already stored raises nothing.
            If Value.HasValue = True And Me.m_Mod_DT.HasValue = False Then
                Me.m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Me.m_Mod_DT.HasValue = True And Value.HasValue = False Then
                Me.m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue = True And Me.m_Mod_DT.HasValue = True Then
                If Not Value.Equals(Me.m_Mod_DT) Then
                    Me.m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Same string rules as Ref_Sale_Dtl_CD.
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_Activ_YN) = True Then
                Me.m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(Me.m_Activ_YN) = False And String.IsNullOrEmpty(Value) = True Then
                Me.m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(Me.m_Activ_YN) = False Then
                If Not Value.Equals(Me.m_Activ_YN) Then
                    Me.m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Store_ID.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_Store_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Same Nullable decimal rules. A new 3 over a stored 3.0 is equal and is ignored.
            If Value.HasValue = True And Me.m_Store_ID.HasValue = False Then
                Me.m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Me.m_Store_ID.HasValue = True And Value.HasValue = False Then
                Me.m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Value.HasValue = True And Me.m_Store_ID.HasValue = True Then
                If Not Value.Equals(Me.m_Store_ID) Then
                    Me.m_Store_ID = Value
                    NotifyPropertyChanged("Store_ID")
                End If
            End If
        End Set
    End Property

    Public Property Trans_DT() As System.Nullable(Of DateTime)
        Get
            If Me.m_Trans_DT.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_Trans_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            ' Same DateTime rules as Sale_DTL_DT.
            If Value.HasValue = True And Me.m_Trans_DT.HasValue = False Then
                Me.m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf Me.m_Trans_DT.HasValue = True And Value.HasValue = False Then
                Me.m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf Value.HasValue = True And Me.m_Trans_DT.HasValue = True Then
                If Not Value.Equals(Me.m_Trans_DT) Then
                    Me.m_Trans_DT = Value
                    NotifyPropertyChanged("Trans_DT")
                End If
            End If
        End Set
    End Property

    Public Property Void_YN() As String
        Get
            Return Me.m_Void_YN
        End Get
        Set(ByVal Value As String)
            ' Same string rules. "N" over "n" counts as a change.
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_Void_YN) = True Then
                Me.m_Void_YN = Value
                NotifyPropertyChanged("Void_YN")
            ElseIf String.IsNullOrEmpty(Me.m_Void_YN) = False And String.IsNullOrEmpty(Value) = True Then
                Me.m_Void_YN = Value
                NotifyPropertyChanged("Void_YN")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(Me.m_Void_YN) = False Then
                If Not Value.Equals(Me.m_Void_YN) Then
                    Me.m_Void_YN = Value
                    NotifyPropertyChanged("Void_YN")
                End If
            End If
        End Set
    End Property

    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Cust_ID.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_Cust_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Same Nullable decimal rules as Sale_DTl_ID.
            If Value.HasValue = True And Me.m_Cust_ID.HasValue = False Then
                Me.m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Me.m_Cust_ID.HasValue = True And Value.HasValue = False Then
                Me.m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Value.HasValue = True And Me.m_Cust_ID.HasValue = True Then
                If Not Value.Equals(Me.m_Cust_ID) Then
                    Me.m_Cust_ID = Value
                    NotifyPropertyChanged("Cust_ID")
                End If
            End If
        End Set
    End Property

    Public Property Payment_Dtls_NR() As System.Nullable(Of Decimal)
        Get
            If Me.m_Payment_Dtls_NR.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_Payment_Dtls_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' This value feeds UnappliedAmount, but a change notifies under Payment_Dtls_NR only,
            ' not under UnappliedAmount.
            If Value.HasValue = True And Me.m_Payment_Dtls_NR.HasValue = False Then
                Me.m_Payment_Dtls_NR = Value
                NotifyPropertyChanged("Payment_Dtls_NR")
            ElseIf Me.m_Payment_Dtls_NR.HasValue = True And Value.HasValue = False Then
                Me.m_Payment_Dtls_NR = Value
                NotifyPropertyChanged("Payment_Dtls_NR")
            ElseIf Value.HasValue = True And Me.m_Payment_Dtls_NR.HasValue = True Then
                If Not Value.Equals(Me.m_Payment_Dtls_NR) Then
                    Me.m_Payment_Dtls_NR = Value
                    NotifyPropertyChanged("Payment_Dtls_NR")
                End If
            End If
        End Set
    End Property

    Public Property Pymt_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Pymt_ID.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_Pymt_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Same Nullable decimal rules as Sale_DTl_ID.
            If Value.HasValue = True And Me.m_Pymt_ID.HasValue = False Then
                Me.m_Pymt_ID = Value
                NotifyPropertyChanged("Pymt_ID")
            ElseIf Me.m_Pymt_ID.HasValue = True And Value.HasValue = False Then
                Me.m_Pymt_ID = Value
                NotifyPropertyChanged("Pymt_ID")
            ElseIf Value.HasValue = True And Me.m_Pymt_ID.HasValue = True Then
                If Not Value.Equals(Me.m_Pymt_ID) Then
                    Me.m_Pymt_ID = Value
                    NotifyPropertyChanged("Pymt_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original properties return the Org fields as stored, Nothing included. They never
    ''' reflect edits made since the last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalSale_DTl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgSale_DTl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSale_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgSale_ID
        End Get
    End Property

    Public ReadOnly Property OriginalUnit_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgUnit_Price_NR
        End Get
    End Property

    ''' <summary>
    ''' For strings the baseline keeps Nothing and "" distinct, even though the setter treats them
    ''' as the same.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Sale_Dtl_CD() As String
        Get
            Return Me.m_OrgRef_Sale_Dtl_CD
        End Get
    End Property

    Public ReadOnly Property OriginalERRCRT_YN() As String
        Get
            Return Me.m_OrgERRCRT_YN
        End Get
    End Property

    Public ReadOnly Property OriginalSale_DTL_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_OrgSale_DTL_DT
        End Get
    End Property

    Public ReadOnly Property OriginalPOS_Sale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgPOS_Sale_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalParent_POS_Sale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgParent_POS_Sale_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalPOS_Sale_NR() As String
        Get
            Return Me.m_OrgPOS_Sale_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTrans_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_OrgTrans_DT
        End Get
    End Property

    Public ReadOnly Property OriginalVoid_YN() As String
        Get
            Return Me.m_OrgVoid_YN
        End Get
    End Property

    Public ReadOnly Property OriginalCust_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgCust_ID
        End Get
    End Property

    Public ReadOnly Property OriginalPayment_Dtls_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgPayment_Dtls_NR
        End Get
    End Property

    Public ReadOnly Property OriginalPymt_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgPymt_ID
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Returns Nothing for every instance, so this class supplies no key object.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

#Region "Public Methods"
    ''' <summary>
    ''' Convenience overload that always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_UnappliedPayments)
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing: reading dto.DtoGUID would throw NullReferenceException before any
    ''' column is set.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_UnappliedPayments, ByVal Accept As Boolean)
        Me.StartDataLoad()

        ' Keeps a reference to the caller's DTO rather than a copy. GetDto later replaces it with
        ' a new object.
        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID

        ' The deletion flag is set before the column values, inside the StartDataLoad/EndDataLoad
        ' bracket.
        Me.IsDeleted = dto.IsDeleted

        ' Values pass through the setters, so the setter rules apply. A dto value of "" over a
        ' stored Nothing is not stored, while Nothing over an existing value clears it. Example:
        ' reloading over Void_YN "N" with a dto Void_YN of Nothing leaves Void_YN as Nothing.
        Me.Sale_DTl_ID = dto.Sale_DTl_ID
        Me.Sale_ID = dto.Sale_ID
        Me.Unit_Price_NR = dto.Unit_Price_NR
        Me.Ref_Sale_Dtl_CD = dto.Ref_Sale_Dtl_CD
        Me.ERRCRT_YN = dto.ERRCRT_YN
        Me.Sale_DTL_DT = dto.Sale_DTL_DT
        Me.POS_Sale_Dtl_ID = dto.POS_Sale_Dtl_ID
        Me.Parent_POS_Sale_Dtl_ID = dto.Parent_POS_Sale_Dtl_ID
        Me.POS_Sale_NR = dto.POS_Sale_NR
        Me.Creat_BY = dto.Creat_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Activ_YN = dto.Activ_YN
        Me.Store_ID = dto.Store_ID
        Me.Trans_DT = dto.Trans_DT
        Me.Void_YN = dto.Void_YN
        Me.Cust_ID = dto.Cust_ID
        Me.Payment_Dtls_NR = dto.Payment_Dtls_NR
        Me.Pymt_ID = dto.Pymt_ID

        Me.EndDataLoad()

        ' With Accept True the loaded values become the Original baseline. With False the Org
        ' fields keep their earlier values, so the loaded values stay pending against them.
        If Accept = True Then
            Me.AcceptChanges()
        End If

        ' Runs after the optional AcceptChanges, whatever Accept is.
        Me.LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a fresh DTO on every call and stores it in m_Dto. DTOs returned by earlier calls are
    ''' not updated by later ones.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_UnappliedPayments
        Me.m_Dto = New PosCommon.dtoV_UnappliedPayments
        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence: an inserted object that also has changes gets only
        ' IsInserted set here. HasChanges is set only for objects that are not inserted.
        If Me.IsInserted = True Then
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges = True Then
            Me.m_Dto.HasChanges = True
        End If

        ' Values are read through the getters, which return the fields unchanged, Nothing
        ' included.
        Me.m_Dto.Sale_DTl_ID = Me.Sale_DTl_ID
        Me.m_Dto.Sale_ID = Me.Sale_ID
        Me.m_Dto.Unit_Price_NR = Me.Unit_Price_NR
        Me.m_Dto.Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD
        Me.m_Dto.ERRCRT_YN = Me.ERRCRT_YN
        Me.m_Dto.Sale_DTL_DT = Me.Sale_DTL_DT
        Me.m_Dto.POS_Sale_Dtl_ID = Me.POS_Sale_Dtl_ID
        Me.m_Dto.Parent_POS_Sale_Dtl_ID = Me.Parent_POS_Sale_Dtl_ID
        Me.m_Dto.POS_Sale_NR = Me.POS_Sale_NR
        Me.m_Dto.Creat_BY = Me.Creat_BY
        Me.m_Dto.Creat_DT = Me.Creat_DT
        Me.m_Dto.Mod_BY = Me.Mod_BY
        Me.m_Dto.Mod_DT = Me.Mod_DT
        Me.m_Dto.Activ_YN = Me.Activ_YN
        Me.m_Dto.Store_ID = Me.Store_ID
        Me.m_Dto.Trans_DT = Me.Trans_DT
        Me.m_Dto.Void_YN = Me.Void_YN
        Me.m_Dto.Cust_ID = Me.Cust_ID
        Me.m_Dto.Payment_Dtls_NR = Me.Payment_Dtls_NR
        Me.m_Dto.Pymt_ID = Me.Pymt_ID

        ' Called after m_Dto is assigned and filled, so it works with this call's new DTO.
        Me.GetChildDtos()
        Return Me.m_Dto
    End Function

    ''' <summary>
    ''' Copies only the twenty columns plus a new Guid. ParentList, m_Dto, IsDeleted and the Org and
    ''' Old snapshots are not copied. The values go through the setters of an instance built by the
    ''' default constructor.
    ''' </summary>
    Public Function GetClone() As V_UnappliedPayments
        Return New V_UnappliedPayments With _
                {.DtoGUID = Guid.NewGuid(), _
                .Sale_DTl_ID = Me.Sale_DTl_ID, _
                .Sale_ID = Me.Sale_ID, _
                .Unit_Price_NR = Me.Unit_Price_NR, _
                .Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD, _
                .ERRCRT_YN = Me.ERRCRT_YN, _
                .Sale_DTL_DT = Me.Sale_DTL_DT, _
                .POS_Sale_Dtl_ID = Me.POS_Sale_Dtl_ID, _
                .Parent_POS_Sale_Dtl_ID = Me.Parent_POS_Sale_Dtl_ID, _
                .POS_Sale_NR = Me.POS_Sale_NR, _
                .Creat_BY = Me.Creat_BY, _
                .Creat_DT = Me.Creat_DT, _
                .Mod_BY = Me.Mod_BY, _
                .Mod_DT = Me.Mod_DT, _
                .Activ_YN = Me.Activ_YN, _
                .Store_ID = Me.Store_ID, _
                .Trans_DT = Me.Trans_DT, _
                .Void_YN = Me.Void_YN, _
                .Cust_ID = Me.Cust_ID, _
                .Payment_Dtls_NR = Me.Payment_Dtls_NR, _
                .Pymt_ID = Me.Pymt_ID}
    End Function

    ''' <summary>
    ''' Computed from the current values on each read and never stored. It is not copied into the
    ''' DTO, the clone or the snapshots, and it raises no change notification of its own.
    ''' </summary>
    Public ReadOnly Property UnappliedAmount As Decimal
        Get
            ' Lifted Nullable subtraction: if Unit_Price_NR is Nothing, the difference is
            ' Nothing and .Value throws InvalidOperationException. A Payment_Dtls_NR of Nothing
            ' counts as zero. Example: 25.00 - 10.00 gives 15.00. The result is not clamped, so
            ' 10.00 - 25.00 gives -15.00.
            Return (Unit_Price_NR - Payment_Dtls_NR.GetValueOrDefault()).Value
        End Get
    End Property
#End Region

End Class
