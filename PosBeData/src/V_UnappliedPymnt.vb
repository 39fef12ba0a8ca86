' Holds one V_UnappliedPymnt record as an editable business object built on BaseBizDataObject,
' keeping three parallel sets of fields: the current values, a snapshot that BeginEdit takes and
' CancelEdit restores, and a baseline that AcceptChanges records and the Original properties
' expose. Data comes in through LoadDataFromDto, which wraps the property setters between
' StartDataLoad and EndDataLoad and then, by default, accepts the loaded values. Data goes out
' through GetDto, which builds a fresh transfer object flagged as inserted or changed. Each data
' property setter raises NotifyPropertyChanged only when the stored value really changes. An
' owning V_UnappliedPymntCollection can be attached, so that cancelling a new row removes it from
' that list.
Imports GalriVik

Public Class V_UnappliedPymnt
    Inherits BaseBizDataObject


#Region "Data Fields"


    ''' <summary>
    ''' Identity token copied to and from the transfer object. GetClone gives each clone a fresh
    ''' one, so a clone never carries its source's value.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    ''' <summary>
    ''' The last transfer object passed to LoadDataFromDto or built by GetDto. Each GetDto call
    ''' replaces it with a new instance.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_UnappliedPymnt


    ''' <summary>
    ''' Current values, read and written by the public properties. The parameterized constructor and
    ''' CancelEdit write these fields directly, which skips the setters and their change
    ''' notifications.
    ''' </summary>
    Private m_Sale_DTl_ID As System.Nullable(Of Decimal)


    Private m_Sale_ID As System.Nullable(Of Decimal)


    Private m_Unit_Price_NR As System.Nullable(Of Decimal)


    Private m_Ref_Sale_Dtl_CD As String


    Private m_ERRCRT_YN As String


    Private m_Sale_DTL_DT As System.Nullable(Of Date)


    Private m_POS_Sale_Dtl_ID As System.Nullable(Of Decimal)


    Private m_Parent_POS_Sale_Dtl_ID As System.Nullable(Of Decimal)


    Private m_POS_Sale_NR As String


    Private m_Creat_BY As String


    Private m_Creat_DT As System.Nullable(Of Date)


    Private m_Mod_BY As String


    Private m_Mod_DT As System.Nullable(Of Date)


    Private m_Activ_YN As String


    Private m_Store_ID As System.Nullable(Of Decimal)


    Private m_Trans_DT As System.Nullable(Of Date)


    Private m_Void_YN As String


    Private m_Cust_ID As System.Nullable(Of Decimal)


    Private m_Payment_Dtls_NR As System.Nullable(Of Decimal)


    Private m_Pymt_ID As System.Nullable(Of Decimal)


    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session, which CancelEdit copies back into
    ''' the current fields. It is kept apart from the Org set, so cancelling an edit never disturbs
    ''' the accepted baseline.
    ''' </summary>
    Private m_OldSale_DTl_ID As System.Nullable(Of Decimal)


    Private m_OldSale_ID As System.Nullable(Of Decimal)


    Private m_OldUnit_Price_NR As System.Nullable(Of Decimal)


    Private m_OldRef_Sale_Dtl_CD As String


    Private m_OldERRCRT_YN As String


    Private m_OldSale_DTL_DT As System.Nullable(Of Date)


    Private m_OldPOS_Sale_Dtl_ID As System.Nullable(Of Decimal)


    Private m_OldParent_POS_Sale_Dtl_ID As System.Nullable(Of Decimal)


    Private m_OldPOS_Sale_NR As String


    Private m_OldCreat_BY As String


    Private m_OldCreat_DT As System.Nullable(Of Date)


    Private m_OldMod_BY As String


    Private m_OldMod_DT As System.Nullable(Of Date)


    Private m_OldActiv_YN As String


    Private m_OldStore_ID As System.Nullable(Of Decimal)


    Private m_OldTrans_DT As System.Nullable(Of Date)


    Private m_OldVoid_YN As String


    Private m_OldCust_ID As System.Nullable(Of Decimal)


    Private m_OldPayment_Dtls_NR As System.Nullable(Of Decimal)


    Private m_OldPymt_ID As System.Nullable(Of Decimal)


    ''' <summary>
    ''' Baseline written only by AcceptChanges in this class and exposed read-only through the
    ''' Original properties. On an instance that has not yet been accepted, these fields hold
    ''' Nothing whatever the current values are.
    ''' </summary>
    Private m_OrgSale_DTl_ID As System.Nullable(Of Decimal)


    Private m_OrgSale_ID As System.Nullable(Of Decimal)


    Private m_OrgUnit_Price_NR As System.Nullable(Of Decimal)


    Private m_OrgRef_Sale_Dtl_CD As String


    Private m_OrgERRCRT_YN As String


    Private m_OrgSale_DTL_DT As System.Nullable(Of Date)


    Private m_OrgPOS_Sale_Dtl_ID As System.Nullable(Of Decimal)


    Private m_OrgParent_POS_Sale_Dtl_ID As System.Nullable(Of Decimal)


    Private m_OrgPOS_Sale_NR As String


    Private m_OrgCreat_BY As String


    Private m_OrgCreat_DT As System.Nullable(Of Date)


    Private m_OrgMod_BY As String


    Private m_OrgMod_DT As System.Nullable(Of Date)


    Private m_OrgActiv_YN As String


    Private m_OrgStore_ID As System.Nullable(Of Decimal)


    Private m_OrgTrans_DT As System.Nullable(Of Date)


    Private m_OrgVoid_YN As String


    Private m_OrgCust_ID As System.Nullable(Of Decimal)


    Private m_OrgPayment_Dtls_NR As System.Nullable(Of Decimal)


    Private m_OrgPymt_ID As System.Nullable(Of Decimal)


    ''' <summary>
    ''' Owning collection, declared Friend so code in the same assembly can set it without going
    ''' through the property. CancelEdit uses it to drop a cancelled new row. When it is Nothing,
    ''' the row is detached and nothing is removed.
    ''' </summary>
    Friend m_ParentList As V_UnappliedPymntCollection


#End Region

#Region "Constructors"
    ''' <summary>
    ''' Runs the inherited LoadNew and sets no field itself, so every current, Old and Org value
    ''' starts as Nothing.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the current fields straight from the arguments. It does not call LoadNew and raises no
    ''' NotifyPropertyChanged. It also leaves the Org fields at Nothing, so until AcceptChanges is
    ''' called, every Original property reads Nothing even though the current values are filled.
    ''' </summary>
    Public Sub New(ByVal nSale_DTl_ID As System.Nullable(Of Decimal), ByVal nSale_ID As System.Nullable(Of Decimal), ByVal nUnit_Price_NR As System.Nullable(Of Decimal), ByVal nRef_Sale_Dtl_CD As String, ByVal nERRCRT_YN As String, ByVal nSale_DTL_DT As System.Nullable(Of Date), ByVal nPOS_Sale_Dtl_ID As System.Nullable(Of Decimal), ByVal nParent_POS_Sale_Dtl_ID As System.Nullable(Of Decimal), ByVal nPOS_Sale_NR As String, ByVal nCreat_BY As String, ByVal nCreat_DT As System.Nullable(Of Date), ByVal nMod_BY As String, ByVal nMod_DT As System.Nullable(Of Date), ByVal nActiv_YN As String, ByVal nStore_ID As System.Nullable(Of Decimal), ByVal nTrans_DT As System.Nullable(Of Date), ByVal nVoid_YN As String, ByVal nCust_ID As System.Nullable(Of Decimal), ByVal nPayment_Dtls_NR As System.Nullable(Of Decimal), ByVal nPymt_ID As System.Nullable(Of Decimal))
        m_Sale_DTl_ID = nSale_DTl_ID
        m_Sale_ID = nSale_ID
        m_Unit_Price_NR = nUnit_Price_NR
        m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
        m_ERRCRT_YN = nERRCRT_YN
        m_Sale_DTL_DT = nSale_DTL_DT
        m_POS_Sale_Dtl_ID = nPOS_Sale_Dtl_ID
        m_Parent_POS_Sale_Dtl_ID = nParent_POS_Sale_Dtl_ID
        m_POS_Sale_NR = nPOS_Sale_NR
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Activ_YN = nActiv_YN
        m_Store_ID = nStore_ID
        m_Trans_DT = nTrans_DT
        m_Void_YN = nVoid_YN
        m_Cust_ID = nCust_ID
        m_Payment_Dtls_NR = nPayment_Dtls_NR
        m_Pymt_ID = nPymt_ID
    End Sub

#End Region

#Region "Parent Implementation"
    ''' <summary>
    ''' Setting this only swaps the reference. It does not add the row to the new list or remove it
    ''' from the old one.
    ''' </summary>
    Public Property ParentList() As V_UnappliedPymntCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_UnappliedPymntCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new baseline. For example, with Unit_Price_NR at 12.50 and
    ''' OriginalUnit_Price_NR at Nothing, both read 12.50 afterwards. The Org copies are all taken
    ''' before MyBase.AcceptChanges runs, so the inherited step sees a baseline that already
    ''' matches.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgSale_DTl_ID = m_Sale_DTl_ID
        m_OrgSale_ID = m_Sale_ID
        m_OrgUnit_Price_NR = m_Unit_Price_NR
        m_OrgRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
        m_OrgERRCRT_YN = m_ERRCRT_YN
        m_OrgSale_DTL_DT = m_Sale_DTL_DT
        m_OrgPOS_Sale_Dtl_ID = m_POS_Sale_Dtl_ID
        m_OrgParent_POS_Sale_Dtl_ID = m_Parent_POS_Sale_Dtl_ID
        m_OrgPOS_Sale_NR = m_POS_Sale_NR
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStore_ID = m_Store_ID
        m_OrgTrans_DT = m_Trans_DT
        m_OrgVoid_YN = m_Void_YN
        m_OrgCust_ID = m_Cust_ID
        m_OrgPayment_Dtls_NR = m_Payment_Dtls_NR
        m_OrgPymt_ID = m_Pymt_ID
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Starts an edit session. The snapshot is taken only while m_Editing is False, so a second
    ''' BeginEdit keeps the first snapshot. For example, Store_ID 3, BeginEdit, set to 4, BeginEdit
    ''' again, set to 5, then CancelEdit gives back 3, not 4.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            ' save things so they can be cancelled
            m_OldSale_DTl_ID = m_Sale_DTl_ID
            m_OldSale_ID = m_Sale_ID
            m_OldUnit_Price_NR = m_Unit_Price_NR
            m_OldRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
            m_OldERRCRT_YN = m_ERRCRT_YN
            m_OldSale_DTL_DT = m_Sale_DTL_DT
            m_OldPOS_Sale_Dtl_ID = m_POS_Sale_Dtl_ID
            m_OldParent_POS_Sale_Dtl_ID = m_Parent_POS_Sale_Dtl_ID
            m_OldPOS_Sale_NR = m_POS_Sale_NR
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldStore_ID = m_Store_ID
            m_OldTrans_DT = m_Trans_DT
            m_OldVoid_YN = m_Void_YN
            m_OldCust_ID = m_Cust_ID
            m_OldPayment_Dtls_NR = m_Payment_Dtls_NR
            m_OldPymt_ID = m_Pymt_ID

        End If

        ' Set on every call, after any snapshot, so calling BeginEdit repeatedly only keeps the
        ' session open.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Writes the snapshot back into the fields directly, so no NotifyPropertyChanged is raised for
    ''' the reverted values. Without an active edit session, the values are left untouched.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            'restore back
            m_Sale_DTl_ID = m_OldSale_DTl_ID
            m_Sale_ID = m_OldSale_ID
            m_Unit_Price_NR = m_OldUnit_Price_NR
            m_Ref_Sale_Dtl_CD = m_OldRef_Sale_Dtl_CD
            m_ERRCRT_YN = m_OldERRCRT_YN
            m_Sale_DTL_DT = m_OldSale_DTL_DT
            m_POS_Sale_Dtl_ID = m_OldPOS_Sale_Dtl_ID
            m_Parent_POS_Sale_Dtl_ID = m_OldParent_POS_Sale_Dtl_ID
            m_POS_Sale_NR = m_OldPOS_Sale_NR
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Activ_YN = m_OldActiv_YN
            m_Store_ID = m_OldStore_ID
            m_Trans_DT = m_OldTrans_DT
            m_Void_YN = m_OldVoid_YN
            m_Cust_ID = m_OldCust_ID
            m_Payment_Dtls_NR = m_OldPayment_Dtls_NR
            m_Pymt_ID = m_OldPymt_ID

        End If
        ' This check sits outside the edit check, so it runs even when no edit was active. A row
        ' still flagged m_NewObject is taken out of its owning list. Both operands of And are
        ' evaluated, and neither can throw here.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        ' Cleared last, so the next BeginEdit takes a fresh snapshot of whatever the values are
        ' then.
        m_Editing = False

    End Sub
#End Region

#Region "Public Properties"


    ''' <summary>
    ''' Plain pass-through with no change notification, unlike the data properties. In this class,
    ''' LoadDataFromDto and GetClone are the code that writes it.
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
    ''' The getter unwraps and rewraps the nullable, so it returns exactly the stored value or
    ''' Nothing. The setter has three branches: Nothing to a value, a value to Nothing, and a value
    ''' to a different value. Assigning an equal value, or Nothing over Nothing, changes nothing and
    ''' notifies no one.
    ''' </summary>
    Public Property Sale_DTl_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Sale_DTl_ID Is Nothing Then
                Return Nothing
            Else

                Return CType(Me.m_Sale_DTl_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And Me.m_Sale_DTl_ID Is Nothing Then
                m_Sale_DTl_ID = Value
                NotifyPropertyChanged("Sale_DTl_ID")
            ElseIf Me.m_Sale_DTl_ID IsNot Nothing And Value Is Nothing Then
                m_Sale_DTl_ID = Value
                NotifyPropertyChanged("Sale_DTl_ID")
            ElseIf Value IsNot Nothing And Me.m_Sale_DTl_ID IsNot Nothing Then
                ' Decimal equality ignores trailing zeros. With 5.00 stored, assigning 5.0 passes
                ' Equals, so the field keeps 5.00 and no event fires.
                If Not Value.Equals(Me.m_Sale_DTl_ID) Then
                    m_Sale_DTl_ID = Value
                    NotifyPropertyChanged("Sale_DTl_ID")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same change detection as Sale_DTl_ID. A notification fires only when Sale_ID moves between
    ''' Nothing and a value, or between two unequal values.
    ''' </summary>
    Public Property Sale_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Sale_ID Is Nothing Then
                Return Nothing
            Else

                Return CType(Me.m_Sale_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And Me.m_Sale_ID Is Nothing Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf Me.m_Sale_ID IsNot Nothing And Value Is Nothing Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf Value IsNot Nothing And Me.m_Sale_ID IsNot Nothing Then
                If Not Value.Equals(Me.m_Sale_ID) Then
                    m_Sale_ID = Value
                    NotifyPropertyChanged("Sale_ID")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same pattern. For example, 10 to 10.00 is no change, while 10.00 to 10.01 stores the new
    ''' price and notifies Unit_Price_NR.
    ''' </summary>
    Public Property Unit_Price_NR() As System.Nullable(Of Decimal)
        Get
            If Me.m_Unit_Price_NR Is Nothing Then
                Return Nothing
            Else

                Return CType(Me.m_Unit_Price_NR, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And Me.m_Unit_Price_NR Is Nothing Then
                m_Unit_Price_NR = Value
                NotifyPropertyChanged("Unit_Price_NR")
            ElseIf Me.m_Unit_Price_NR IsNot Nothing And Value Is Nothing Then
                m_Unit_Price_NR = Value
                NotifyPropertyChanged("Unit_Price_NR")
            ElseIf Value IsNot Nothing And Me.m_Unit_Price_NR IsNot Nothing Then
                If Not Value.Equals(Me.m_Unit_Price_NR) Then
                    m_Unit_Price_NR = Value
                    NotifyPropertyChanged("Unit_Price_NR")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' The string setter treats Nothing and an empty string as the same empty state. Going from
    ''' Nothing to "" or from "" to Nothing matches no branch, so the field keeps its existing form
    ''' and nothing is raised.
    ''' </summary>
    Public Property Ref_Sale_Dtl_CD() As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) Then
                m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) Then
                ' The comparison is ordinal and case-sensitive, so "ab" to "AB" counts as a change
                ' and notifies, while assigning an identical string does not.
                If Not Value.Equals(m_Ref_Sale_Dtl_CD) Then
                    m_Ref_Sale_Dtl_CD = Value
                    NotifyPropertyChanged("Ref_Sale_Dtl_CD")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same empty-aware rule as Ref_Sale_Dtl_CD. "Y" over Nothing notifies, Nothing over "Y"
    ''' notifies, "Y" over "Y" does nothing, and "y" over "Y" is a change because case matters.
    ''' </summary>
    Public Property ERRCRT_YN() As String
        Get
            Return m_ERRCRT_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ERRCRT_YN) Then
                m_ERRCRT_YN = Value
                NotifyPropertyChanged("ERRCRT_YN")
            ElseIf Not String.IsNullOrEmpty(m_ERRCRT_YN) And String.IsNullOrEmpty(Value) Then
                m_ERRCRT_YN = Value
                NotifyPropertyChanged("ERRCRT_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ERRCRT_YN) Then
                If Not Value.Equals(m_ERRCRT_YN) Then
                    m_ERRCRT_YN = Value
                    NotifyPropertyChanged("ERRCRT_YN")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' The date setter uses the same three branches. Date equality compares tick counts only, so
    ''' two values at the same instant are equal even if their Kind differs, while a one-millisecond
    ''' difference counts as a change.
    ''' </summary>
    Public Property Sale_DTL_DT() As System.Nullable(Of Date)
        Get
            If Me.m_Sale_DTL_DT Is Nothing Then
                Return Nothing
            Else

                Return CType(Me.m_Sale_DTL_DT, Date)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value IsNot Nothing And Me.m_Sale_DTL_DT Is Nothing Then
                m_Sale_DTL_DT = Value
                NotifyPropertyChanged("Sale_DTL_DT")
            ElseIf Me.m_Sale_DTL_DT IsNot Nothing And Value Is Nothing Then
                m_Sale_DTL_DT = Value
                NotifyPropertyChanged("Sale_DTL_DT")
            ElseIf Value IsNot Nothing And Me.m_Sale_DTL_DT IsNot Nothing Then
                If Not Value.Equals(Me.m_Sale_DTL_DT) Then
                    m_Sale_DTL_DT = Value
                    NotifyPropertyChanged("Sale_DTL_DT")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same decimal pattern. POS_Sale_Dtl_ID and Parent_POS_Sale_Dtl_ID are independent fields, and
    ''' neither setter checks one against the other.
    ''' </summary>
    Public Property POS_Sale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_POS_Sale_Dtl_ID Is Nothing Then
                Return Nothing
            Else

                Return CType(Me.m_POS_Sale_Dtl_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And Me.m_POS_Sale_Dtl_ID Is Nothing Then
                m_POS_Sale_Dtl_ID = Value
                NotifyPropertyChanged("POS_Sale_Dtl_ID")
            ElseIf Me.m_POS_Sale_Dtl_ID IsNot Nothing And Value Is Nothing Then
                m_POS_Sale_Dtl_ID = Value
                NotifyPropertyChanged("POS_Sale_Dtl_ID")
            ElseIf Value IsNot Nothing And Me.m_POS_Sale_Dtl_ID IsNot Nothing Then
                If Not Value.Equals(Me.m_POS_Sale_Dtl_ID) Then
                    m_POS_Sale_Dtl_ID = Value
                    NotifyPropertyChanged("POS_Sale_Dtl_ID")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same decimal pattern. Zero is a value, not Nothing, so 0 over Nothing notifies and Nothing
    ''' over 0 notifies too.
    ''' </summary>
    Public Property Parent_POS_Sale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Parent_POS_Sale_Dtl_ID Is Nothing Then
                Return Nothing
            Else

                Return CType(Me.m_Parent_POS_Sale_Dtl_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And Me.m_Parent_POS_Sale_Dtl_ID Is Nothing Then
                m_Parent_POS_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Parent_POS_Sale_Dtl_ID")
            ElseIf Me.m_Parent_POS_Sale_Dtl_ID IsNot Nothing And Value Is Nothing Then
                m_Parent_POS_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Parent_POS_Sale_Dtl_ID")
            ElseIf Value IsNot Nothing And Me.m_Parent_POS_Sale_Dtl_ID IsNot Nothing Then
                If Not Value.Equals(Me.m_Parent_POS_Sale_Dtl_ID) Then
                    m_Parent_POS_Sale_Dtl_ID = Value
                    NotifyPropertyChanged("Parent_POS_Sale_Dtl_ID")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same empty-aware string rule. A value of only spaces is not empty for IsNullOrEmpty, so " "
    ''' over Nothing is stored and notifies.
    ''' </summary>
    Public Property POS_Sale_NR() As String
        Get
            Return m_POS_Sale_NR
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_POS_Sale_NR) Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf Not String.IsNullOrEmpty(m_POS_Sale_NR) And String.IsNullOrEmpty(Value) Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_POS_Sale_NR) Then
                If Not Value.Equals(m_POS_Sale_NR) Then
                    m_POS_Sale_NR = Value
                    NotifyPropertyChanged("POS_Sale_NR")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same string rule. Nothing here blocks a change after AcceptChanges, and OriginalCreat_BY
    ''' keeps the accepted value for comparison.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) Then
                If Not Value.Equals(m_Creat_BY) Then
                    m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same date rule. Nothing to a date notifies once, and assigning that same date again
    ''' afterwards is skipped by the Equals check.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If Me.m_Creat_DT Is Nothing Then
                Return Nothing
            Else

                Return CType(Me.m_Creat_DT, Date)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value IsNot Nothing And Me.m_Creat_DT Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Me.m_Creat_DT IsNot Nothing And Value Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value IsNot Nothing And Me.m_Creat_DT IsNot Nothing Then
                If Not Value.Equals(Me.m_Creat_DT) Then
                    m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same string rule. Mod_BY and Mod_DT are not filled in automatically when other fields
    ''' change; they change only when assigned.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) Then
                If Not Value.Equals(m_Mod_BY) Then
                    m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same date pattern as Sale_DTL_DT.
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If Me.m_Mod_DT Is Nothing Then
                Return Nothing
            Else

                Return CType(Me.m_Mod_DT, Date)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value IsNot Nothing And Me.m_Mod_DT Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Me.m_Mod_DT IsNot Nothing And Value Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value IsNot Nothing And Me.m_Mod_DT IsNot Nothing Then
                If Not Value.Equals(Me.m_Mod_DT) Then
                    m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same string rule. With "" stored, assigning "" again matches no branch, which gives the same
    ''' result as assigning an equal value.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) Then
                If Not Value.Equals(m_Activ_YN) Then
                    m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same decimal pattern. Negative and fractional values are stored as given, with no range
    ''' check.
    ''' </summary>
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Store_ID Is Nothing Then
                Return Nothing
            Else

                Return CType(Me.m_Store_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And Me.m_Store_ID Is Nothing Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Me.m_Store_ID IsNot Nothing And Value Is Nothing Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Value IsNot Nothing And Me.m_Store_ID IsNot Nothing Then
                If Not Value.Equals(Me.m_Store_ID) Then
                    m_Store_ID = Value
                    NotifyPropertyChanged("Store_ID")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same date rule. Date.MinValue is a real value, not Nothing, so assigning it over Nothing
    ''' notifies.
    ''' </summary>
    Public Property Trans_DT() As System.Nullable(Of Date)
        Get
            If Me.m_Trans_DT Is Nothing Then
                Return Nothing
            Else

                Return CType(Me.m_Trans_DT, Date)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value IsNot Nothing And Me.m_Trans_DT Is Nothing Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf Me.m_Trans_DT IsNot Nothing And Value Is Nothing Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf Value IsNot Nothing And Me.m_Trans_DT IsNot Nothing Then
                If Not Value.Equals(Me.m_Trans_DT) Then
                    m_Trans_DT = Value
                    NotifyPropertyChanged("Trans_DT")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same string rule. The value is stored as given, with no check against a fixed set of codes.
    ''' </summary>
    Public Property Void_YN() As String
        Get
            Return m_Void_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Void_YN) Then
                m_Void_YN = Value
                NotifyPropertyChanged("Void_YN")
            ElseIf Not String.IsNullOrEmpty(m_Void_YN) And String.IsNullOrEmpty(Value) Then
                m_Void_YN = Value
                NotifyPropertyChanged("Void_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Void_YN) Then
                If Not Value.Equals(m_Void_YN) Then
                    m_Void_YN = Value
                    NotifyPropertyChanged("Void_YN")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same decimal pattern. For example, 42 over 41 stores 42 and notifies Cust_ID.
    ''' </summary>
    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Cust_ID Is Nothing Then
                Return Nothing
            Else

                Return CType(Me.m_Cust_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And Me.m_Cust_ID Is Nothing Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Me.m_Cust_ID IsNot Nothing And Value Is Nothing Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Value IsNot Nothing And Me.m_Cust_ID IsNot Nothing Then
                If Not Value.Equals(Me.m_Cust_ID) Then
                    m_Cust_ID = Value
                    NotifyPropertyChanged("Cust_ID")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same decimal pattern. Values compare numerically, so 3 and 3.0 are equal and no event fires.
    ''' </summary>
    Public Property Payment_Dtls_NR() As System.Nullable(Of Decimal)
        Get
            If Me.m_Payment_Dtls_NR Is Nothing Then
                Return Nothing
            Else

                Return CType(Me.m_Payment_Dtls_NR, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And Me.m_Payment_Dtls_NR Is Nothing Then
                m_Payment_Dtls_NR = Value
                NotifyPropertyChanged("Payment_Dtls_NR")
            ElseIf Me.m_Payment_Dtls_NR IsNot Nothing And Value Is Nothing Then
                m_Payment_Dtls_NR = Value
                NotifyPropertyChanged("Payment_Dtls_NR")
            ElseIf Value IsNot Nothing And Me.m_Payment_Dtls_NR IsNot Nothing Then
                If Not Value.Equals(Me.m_Payment_Dtls_NR) Then
                    m_Payment_Dtls_NR = Value
                    NotifyPropertyChanged("Payment_Dtls_NR")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' The same three-branch rule applies to Pymt_ID.
    ''' </summary>
    Public Property Pymt_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Pymt_ID Is Nothing Then
                Return Nothing
            Else

                Return CType(Me.m_Pymt_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value IsNot Nothing And Me.m_Pymt_ID Is Nothing Then
                m_Pymt_ID = Value
                NotifyPropertyChanged("Pymt_ID")
            ElseIf Me.m_Pymt_ID IsNot Nothing And Value Is Nothing Then
                m_Pymt_ID = Value
                NotifyPropertyChanged("Pymt_ID")
            ElseIf Value IsNot Nothing And Me.m_Pymt_ID IsNot Nothing Then
                If Not Value.Equals(Me.m_Pymt_ID) Then
                    m_Pymt_ID = Value
                    NotifyPropertyChanged("Pymt_ID")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' The Original properties return the AcceptChanges baseline, not the BeginEdit snapshot. They
    ''' read Nothing on a row that has never been accepted, and CancelEdit leaves them as they are.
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

    Public ReadOnly Property OriginalSale_DTL_DT() As System.Nullable(Of Date)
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

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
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

    Public ReadOnly Property OriginalTrans_DT() As System.Nullable(Of Date)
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

#Region "Custom Properties"
    ''' <summary>
    ''' Always returns Nothing, whatever the identifier fields hold. DtoGUID is the identity this
    ''' class carries to and from the transfer object.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property
#End Region
   

#Region "Functions"

    ''' <summary>
    ''' Loads and accepts in one call, the same as passing True, so the loaded values also become
    ''' the Original baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_UnappliedPymnt)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, because its members are read at once. Values go through the
    ''' property setters, so equal values raise nothing, and a stored "" stays "" when the dto
    ''' supplies Nothing. With Accept False, the previous baseline stays: for example, Store_ID 7
    ''' loaded over an accepted 5 leaves OriginalStore_ID at 5.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_UnappliedPymnt, ByVal Accept As Boolean)
        ' StartDataLoad comes before the first assignment and EndDataLoad after the last, so
        ' whatever the inherited class does during loading covers every setter call below.
        Me.StartDataLoad()

        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted comes from the dto, so a row marked deleted there arrives deleted here.
        Me.IsDeleted = dto.IsDeleted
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
        ' Accept runs after EndDataLoad, so the baseline is taken from the finished load and
        ' recorded before LoadDataInChildDtos runs.
        If Accept Then AcceptChanges()

        'allow inherited classes to get data
        Me.LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new transfer object on every call and keeps it in m_Dto. The previous instance is
    ''' only dropped from this object, not altered.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_UnappliedPymnt
        m_Dto = New PosCommon.dtoV_UnappliedPymnt()

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes priority over HasChanges, so an inserted row with edits is sent with
        ' only IsInserted set. Neither flag is set to False here, so a flag whose branch is not
        ' taken keeps the new dto's default.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Sale_DTl_ID = Me.Sale_DTl_ID
        m_Dto.Sale_ID = Me.Sale_ID
        m_Dto.Unit_Price_NR = Me.Unit_Price_NR
        m_Dto.Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD
        m_Dto.ERRCRT_YN = Me.ERRCRT_YN
        m_Dto.Sale_DTL_DT = Me.Sale_DTL_DT
        m_Dto.POS_Sale_Dtl_ID = Me.POS_Sale_Dtl_ID
        m_Dto.Parent_POS_Sale_Dtl_ID = Me.Parent_POS_Sale_Dtl_ID
        m_Dto.POS_Sale_NR = Me.POS_Sale_NR
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Trans_DT = Me.Trans_DT
        m_Dto.Void_YN = Me.Void_YN
        m_Dto.Cust_ID = Me.Cust_ID
        m_Dto.Payment_Dtls_NR = Me.Payment_Dtls_NR
        m_Dto.Pymt_ID = Me.Pymt_ID
        ' Runs after every value has been copied and is the last step before the dto is returned.
        GetChildDtos()


        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the current values into a new instance through its setters. IsDeleted, ParentList,
    ''' m_Dto and the Old and Org values are not copied, so the clone is detached and its Original
    ''' properties read Nothing until it is accepted.
    ''' </summary>
    Public Function GetClone() As V_UnappliedPymnt
        Dim clsObj As New V_UnappliedPymnt()
        ' A new GUID, so the clone and its source produce transfer objects with different DtoGUID
        ' values.
        clsObj.DtoGUID = System.Guid.NewGuid()
        clsObj.Sale_DTl_ID = Me.Sale_DTl_ID
        clsObj.Sale_ID = Me.Sale_ID
        clsObj.Unit_Price_NR = Me.Unit_Price_NR
        clsObj.Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD
        clsObj.ERRCRT_YN = Me.ERRCRT_YN
        clsObj.Sale_DTL_DT = Me.Sale_DTL_DT
        clsObj.POS_Sale_Dtl_ID = Me.POS_Sale_Dtl_ID
        clsObj.Parent_POS_Sale_Dtl_ID = Me.Parent_POS_Sale_Dtl_ID
        clsObj.POS_Sale_NR = Me.POS_Sale_NR
        clsObj.Creat_BY = Me.Creat_BY
        clsObj.Creat_DT = Me.Creat_DT
        clsObj.Mod_BY = Me.Mod_BY
        clsObj.Mod_DT = Me.Mod_DT
        clsObj.Activ_YN = Me.Activ_YN
        clsObj.Store_ID = Me.Store_ID
        clsObj.Trans_DT = Me.Trans_DT
        clsObj.Void_YN = Me.Void_YN
        clsObj.Cust_ID = Me.Cust_ID
        clsObj.Payment_Dtls_NR = Me.Payment_Dtls_NR
        clsObj.Pymt_ID = Me.Pymt_ID

        Return clsObj
    End Function

#End Region

End Class
