Imports PosCommon
Imports GalriVik

''' <summary>
''' Editable price record holding three sets of values. The current fields hold the live data. The
''' Old fields are captured by BeginEdit and written back by CancelEdit. The Org fields are captured
''' by AcceptChanges and exposed through the Original properties.
''' </summary>
Public Class TabletPrice
    Inherits BaseBizDataObject

#Region "Fields"

    ''' <summary>
    ''' Copied to and from the transfer object. Its setter raises no change notification.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    ''' <summary>
    ''' Holds the last transfer object loaded or built. GetDto replaces it on every call.
    ''' </summary>
    Private m_Dto As dtoTabletPrice

    ''' <summary>
    ''' The seventeen live values. Each is listed again in the parameterized constructor,
    ''' AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone, and each has an
    ''' Old and an Org partner field. A value added here must therefore be added in all of those
    ''' places before it is kept, restored and transferred like the others.
    ''' </summary>
    Private m_Price_ID As System.Nullable(Of Decimal)
    Private m_Amnt_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Can hold either Nothing or an empty string, as can every string field here. Which one it
    ''' holds depends on how it was first set, because the setters never swap one empty form for the
    ''' other.
    ''' </summary>
    Private m_Ref_Price_CD As String
    Private m_Start_Time_DT As System.Nullable(Of DateTime)
    Private m_End_Time_DT As System.Nullable(Of DateTime)
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Mix_Match_ID As System.Nullable(Of Decimal)
    Private m_Promo_ID As System.Nullable(Of Decimal)
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Part_ID As System.Nullable(Of Decimal)
    Private m_Ref_Discount_CD As String
    Private m_Max_Discount_NR As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Snapshot taken by BeginEdit and restored by CancelEdit. AcceptChanges never touches it.
    ''' </summary>
    Private m_OldPrice_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Each Old field pairs with the current field of the same suffix. BeginEdit and CancelEdit
    ''' copy all seventeen by hand in the same order, so a pair left out of either method would not
    ''' be restored.
    ''' </summary>
    Private m_OldAmnt_NR As System.Nullable(Of Decimal)
    Private m_OldRef_Price_CD As String
    Private m_OldStart_Time_DT As System.Nullable(Of DateTime)
    Private m_OldEnd_Time_DT As System.Nullable(Of DateTime)
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_OldMix_Match_ID As System.Nullable(Of Decimal)
    Private m_OldPromo_ID As System.Nullable(Of Decimal)
    Private m_OldCreat_DT As System.Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldPart_ID As System.Nullable(Of Decimal)
    Private m_OldRef_Discount_CD As String
    Private m_OldMax_Discount_NR As System.Nullable(Of Decimal)

    ''' <summary>
    ''' CancelEdit uses this to take a cancelled new record out of its list.
    ''' </summary>
    Friend m_ParentList As TabletPriceCollection
#End Region

#Region "Constructors"
    Public Sub New()
        ' Only this constructor runs LoadNew. GetClone builds its copy through this constructor,
        ' so a clone starts from whatever state LoadNew leaves before its values are copied in.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so no change notification is raised. LoadNew is not called,
    ''' unlike the parameterless constructor. The Original values stay Nothing until AcceptChanges
    ''' runs.
    ''' </summary>
    Public Sub New(ByVal nPrice_ID As System.Nullable(Of Decimal), ByVal nAmnt_NR As System.Nullable(Of Decimal), ByVal nRef_Price_CD As String, ByVal nStart_Time_DT As System.Nullable(Of DateTime), ByVal nEnd_Time_DT As System.Nullable(Of DateTime), ByVal nItem_ID As System.Nullable(Of Decimal), ByVal nStore_ID As System.Nullable(Of Decimal), ByVal nMix_Match_ID As System.Nullable(Of Decimal), ByVal nPromo_ID As System.Nullable(Of Decimal), ByVal nCreat_DT As System.Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nPart_ID As System.Nullable(Of Decimal), ByVal nRef_Discount_CD As String, ByVal nMax_Discount_NR As System.Nullable(Of Decimal))
        ' Every argument, Nothing included, is stored exactly as given. The empty-string and
        ' equal-value checks of the setters do not apply here, so Nothing and "" both arrive
        ' unchanged.
        m_Price_ID = nPrice_ID
        m_Amnt_NR = nAmnt_NR
        m_Ref_Price_CD = nRef_Price_CD
        m_Start_Time_DT = nStart_Time_DT
        m_End_Time_DT = nEnd_Time_DT
        m_Item_ID = nItem_ID
        m_Store_ID = nStore_ID
        m_Mix_Match_ID = nMix_Match_ID
        m_Promo_ID = nPromo_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Part_ID = nPart_ID
        m_Ref_Discount_CD = nRef_Discount_CD
        m_Max_Discount_NR = nMax_Discount_NR
    End Sub
#End Region


#Region "Fields Parent Id Object"

    ''' <summary>
    ''' Reads and writes the same field that CancelEdit uses, and the setter raises no notification.
    ''' The collection can also set m_ParentList directly because it is Friend. With Nothing
    ''' assigned, a cancelled new record is not taken out of any list.
    ''' </summary>
    Public Property ParentList() As TabletPriceCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As TabletPriceCollection)
            m_ParentList = Value
        End Set
    End Property

#End Region

#Region "Methods"


    ''' <summary>
    ''' Makes the current values the baseline returned by the Original properties, then hands on to
    ''' the base implementation.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Copies field by field rather than through the properties, so no notification is raised.
        ' Example: LoadDataFromDto with Accept False changes Amnt_NR from 5 to 7. OriginalAmnt_NR
        ' keeps the earlier baseline until this runs, and then it reads 7.
        m_OrgPrice_ID = m_Price_ID
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgRef_Price_CD = m_Ref_Price_CD
        m_OrgStart_Time_DT = m_Start_Time_DT
        m_OrgEnd_Time_DT = m_End_Time_DT
        m_OrgItem_ID = m_Item_ID
        m_OrgStore_ID = m_Store_ID
        m_OrgMix_Match_ID = m_Mix_Match_ID
        m_OrgPromo_ID = m_Promo_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgPart_ID = m_Part_ID
        m_OrgRef_Discount_CD = m_Ref_Discount_CD
        m_OrgMax_Discount_NR = m_Max_Discount_NR
        ' The base call comes after every Org field is written, so anything that runs inside it
        ' already sees the new baseline through the Original properties.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Works with CancelEdit through the shared m_Editing flag. The snapshot is copied field to
    ''' field, so starting an edit raises no notification.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when no edit is open. Nested BeginEdit calls keep the values
        ' from the first call, and CancelEdit returns to those.
        If Not m_Editing Then
            m_OldPrice_ID = m_Price_ID
            m_OldAmnt_NR = m_Amnt_NR
            m_OldRef_Price_CD = m_Ref_Price_CD
            m_OldStart_Time_DT = m_Start_Time_DT
            m_OldEnd_Time_DT = m_End_Time_DT
            m_OldItem_ID = m_Item_ID
            m_OldStore_ID = m_Store_ID
            m_OldMix_Match_ID = m_Mix_Match_ID
            m_OldPromo_ID = m_Promo_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldPart_ID = m_Part_ID
            m_OldRef_Discount_CD = m_Ref_Discount_CD
            m_OldMax_Discount_NR = m_Max_Discount_NR
        End If
        ' Set after the snapshot check, so that check sees whether an edit was already open before
        ' this call. It is set True on every call, nested ones included.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Writes the snapshot straight into the fields, so no change notification is raised for the
    ''' restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' With no open edit, the Old fields may hold a snapshot from an earlier edit, or Nothing
        ' if BeginEdit never ran, so restoring is skipped rather than overwrite live values with
        ' them. Example: BeginEdit with Amnt_NR 5, then set it to 7, then CancelEdit, and it reads
        ' 5 again.
        If m_Editing Then
            m_Price_ID = m_OldPrice_ID
            m_Amnt_NR = m_OldAmnt_NR
            m_Ref_Price_CD = m_OldRef_Price_CD
            m_Start_Time_DT = m_OldStart_Time_DT
            m_End_Time_DT = m_OldEnd_Time_DT
            m_Item_ID = m_OldItem_ID
            m_Store_ID = m_OldStore_ID
            m_Mix_Match_ID = m_OldMix_Match_ID
            m_Promo_ID = m_OldPromo_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Part_ID = m_OldPart_ID
            m_Ref_Discount_CD = m_OldRef_Discount_CD
            m_Max_Discount_NR = m_OldMax_Discount_NR
        End If

        ' This runs whether or not an edit was open. A record flagged as new that has a parent
        ' list is removed from it. Values are restored first, so the removed object holds its
        ' pre-edit state.
        If (Me.m_NewObject And (Me.m_ParentList IsNot Nothing)) Then
            ' Visual Basic's And evaluates both operands. That is harmless here, since each
            ' operand is a plain field read.
            Me.m_ParentList.Remove(Me)
        End If
        ' Cleared last, after any removal, so the next BeginEdit takes a fresh snapshot of the
        ' restored values.
        m_Editing = False
    End Sub
#End Region


#Region "Properties"
    ''' <summary>
    ''' Links this record to its transfer object: LoadDataFromDto copies it in and GetDto copies it
    ''' back out. Because the setter never notifies, listeners do not see it change.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores and notifies only when the value really changes: null to value, value to
    ''' null, or one value to a different one. Setting the same value again does nothing. Every
    ''' nullable property below follows this pattern.
    ''' </summary>
    Public Property Price_ID() As System.Nullable(Of Decimal)

        Get
            ' Returning Nothing here gives an empty Nullable, so the getter yields the same as
            ' returning m_Price_ID directly. Every nullable getter below has this shape.
            If Not m_Price_ID.HasValue Then
                Return Nothing
            Else
                Return m_Price_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Three cases decide a store. With Nothing stored, a new 12 takes this branch. With 12
            ' stored, a new Nothing takes the next branch and a new 13 takes the last. With 12
            ' stored, a new 12 matches none. The first two tests use And, which evaluates both
            ' sides, and each side is only a HasValue read.
            If (Value.HasValue And Not m_Price_ID.HasValue) Then
                m_Price_ID = Value
                Me.NotifyPropertyChanged("Price_ID")
            ElseIf (m_Price_ID.HasValue And Not Value.HasValue) Then
                m_Price_ID = Value
                Me.NotifyPropertyChanged("Price_ID")
            ElseIf (Value.HasValue AndAlso m_Price_ID.HasValue AndAlso Not Value.Equals(m_Price_ID)) Then
                ' Decimal equality is numeric. Setting 1.00 over a stored 1.0 counts as no change,
                ' so nothing is stored and the field keeps the scale of 1.0.
                m_Price_ID = Value
                Me.NotifyPropertyChanged("Price_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each setter passes its property name to NotifyPropertyChanged as a literal string. Renaming
    ''' a property without changing its string would report the change under the old name.
    ''' </summary>
    Public Property Amnt_NR() As System.Nullable(Of Decimal)

        Get
            If Not m_Amnt_NR.HasValue Then
                Return Nothing
            Else
                Return m_Amnt_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Any amount is stored, zero and negative ones included, because this class checks no
            ' range.
            If (Value.HasValue And Not m_Amnt_NR.HasValue) Then
                m_Amnt_NR = Value
                Me.NotifyPropertyChanged("Amnt_NR")
            ElseIf (m_Amnt_NR.HasValue And Not Value.HasValue) Then
                m_Amnt_NR = Value
                Me.NotifyPropertyChanged("Amnt_NR")
            ElseIf (Value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not Value.Equals(m_Amnt_NR)) Then
                m_Amnt_NR = Value
                Me.NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String properties treat Nothing and "" as the same empty value. Setting "" over Nothing, or
    ''' Nothing over "", stores nothing and raises no notification, so the field keeps whichever
    ''' form it had. Every string property below follows this pattern.
    ''' </summary>
    Public Property Ref_Price_CD() As String
        Get
            ' Returns whichever empty form the field holds, so callers may see Nothing or "" for
            ' an unset code. String.IsNullOrEmpty treats the two alike.
            Return m_Ref_Price_CD
        End Get
        Set(ByVal Value As String)
            ' Example: with Nothing stored, a new "" matches none of the three branches, so the
            ' field stays Nothing. With "" stored, a new "X" takes this branch. With "X" stored, a
            ' new Nothing takes the next branch and stores Nothing.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Price_CD)) Then
                m_Ref_Price_CD = Value
                Me.NotifyPropertyChanged("Ref_Price_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Price_CD) And String.IsNullOrEmpty(Value)) Then
                m_Ref_Price_CD = Value
                Me.NotifyPropertyChanged("Ref_Price_CD")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Price_CD) AndAlso Not Value.Equals(m_Ref_Price_CD)) Then
                ' String.Equals is ordinal and case-sensitive, so "a" replacing "A" counts as a
                ' change.
                m_Ref_Price_CD = Value
                Me.NotifyPropertyChanged("Ref_Price_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Set on its own, apart from End_Time_DT. Neither setter compares the two, so a start later
    ''' than the end is stored as given.
    ''' </summary>
    Public Property Start_Time_DT() As System.Nullable(Of DateTime)

        Get
            If Not m_Start_Time_DT.HasValue Then
                Return Nothing
            Else
                Return m_Start_Time_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If (Value.HasValue And Not m_Start_Time_DT.HasValue) Then
                m_Start_Time_DT = Value
                Me.NotifyPropertyChanged("Start_Time_DT")
            ElseIf (m_Start_Time_DT.HasValue And Not Value.HasValue) Then
                m_Start_Time_DT = Value
                Me.NotifyPropertyChanged("Start_Time_DT")
            ElseIf (Value.HasValue AndAlso m_Start_Time_DT.HasValue AndAlso Not Value.Equals(m_Start_Time_DT)) Then
                ' DateTime equality compares ticks only. A value that differs from the stored one
                ' only in Kind is not stored.
                m_Start_Time_DT = Value
                Me.NotifyPropertyChanged("Start_Time_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No rounding to seconds is done. A value that differs from the stored one by a single tick
    ''' takes the third branch, is stored and notifies.
    ''' </summary>
    Public Property End_Time_DT() As System.Nullable(Of DateTime)

        Get
            If Not m_End_Time_DT.HasValue Then
                Return Nothing
            Else
                Return m_End_Time_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If (Value.HasValue And Not m_End_Time_DT.HasValue) Then
                m_End_Time_DT = Value
                Me.NotifyPropertyChanged("End_Time_DT")
            ElseIf (m_End_Time_DT.HasValue And Not Value.HasValue) Then
                m_End_Time_DT = Value
                Me.NotifyPropertyChanged("End_Time_DT")
            ElseIf (Value.HasValue AndAlso m_End_Time_DT.HasValue AndAlso Not Value.Equals(m_End_Time_DT)) Then
                m_End_Time_DT = Value
                Me.NotifyPropertyChanged("End_Time_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' None of the identifier properties below looks anything up or validates it in this class. Any
    ''' decimal is accepted, fractional ones included.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)

        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Item_ID.HasValue) Then
                m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID.HasValue And Not Value.HasValue) Then
                m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf (Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID)) Then
                m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Public Property Store_ID() As System.Nullable(Of Decimal)

        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Store_ID.HasValue) Then
                m_Store_ID = Value
                Me.NotifyPropertyChanged("Store_ID")
            ElseIf (m_Store_ID.HasValue And Not Value.HasValue) Then
                m_Store_ID = Value
                Me.NotifyPropertyChanged("Store_ID")
            ElseIf (Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID)) Then
                m_Store_ID = Value
                Me.NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Item_ID, Mix_Match_ID, Promo_ID and Part_ID are independent. Setting one leaves the others
    ''' untouched, so a record can carry several of them or none.
    ''' </summary>
    Public Property Mix_Match_ID() As System.Nullable(Of Decimal)

        Get
            If Not m_Mix_Match_ID.HasValue Then
                Return Nothing
            Else
                Return m_Mix_Match_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Mix_Match_ID.HasValue) Then
                m_Mix_Match_ID = Value
                Me.NotifyPropertyChanged("Mix_Match_ID")
            ElseIf (m_Mix_Match_ID.HasValue And Not Value.HasValue) Then
                m_Mix_Match_ID = Value
                Me.NotifyPropertyChanged("Mix_Match_ID")
            ElseIf (Value.HasValue AndAlso m_Mix_Match_ID.HasValue AndAlso Not Value.Equals(m_Mix_Match_ID)) Then
                m_Mix_Match_ID = Value
                Me.NotifyPropertyChanged("Mix_Match_ID")
            End If
        End Set
    End Property

    Public Property Promo_ID() As System.Nullable(Of Decimal)

        Get
            If Not m_Promo_ID.HasValue Then
                Return Nothing
            Else
                Return m_Promo_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Promo_ID.HasValue) Then
                m_Promo_ID = Value
                Me.NotifyPropertyChanged("Promo_ID")
            ElseIf (m_Promo_ID.HasValue And Not Value.HasValue) Then
                m_Promo_ID = Value
                Me.NotifyPropertyChanged("Promo_ID")
            ElseIf (Value.HasValue AndAlso m_Promo_ID.HasValue AndAlso Not Value.Equals(m_Promo_ID)) Then
                m_Promo_ID = Value
                Me.NotifyPropertyChanged("Promo_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The creation stamp has a public setter like any other value, so it can be overwritten after
    ''' loading. It is copied into the AcceptChanges baseline and into GetDto like every other
    ''' field.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of DateTime)

        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If (Value.HasValue And Not m_Creat_DT.HasValue) Then
                m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue And Not Value.HasValue) Then
                m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT)) Then
                m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Whitespace counts as content. A name made of one space is not empty to String.IsNullOrEmpty,
    ''' so it replaces Nothing and notifies.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value)) Then
                m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY)) Then
                m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of DateTime)

        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If (Value.HasValue And Not m_Mod_DT.HasValue) Then
                m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue And Not Value.HasValue) Then
                m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT)) Then
                m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value)) Then
                m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY)) Then
                m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any string is accepted. The setter does not restrict this flag to particular values or to a
    ''' length.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN)) Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Part_ID() As System.Nullable(Of Decimal)

        Get
            If Not m_Part_ID.HasValue Then
                Return Nothing
            Else
                Return m_Part_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Part_ID.HasValue) Then
                m_Part_ID = Value
                Me.NotifyPropertyChanged("Part_ID")
            ElseIf (m_Part_ID.HasValue And Not Value.HasValue) Then
                m_Part_ID = Value
                Me.NotifyPropertyChanged("Part_ID")
            ElseIf (Value.HasValue AndAlso m_Part_ID.HasValue AndAlso Not Value.Equals(m_Part_ID)) Then
                m_Part_ID = Value
                Me.NotifyPropertyChanged("Part_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Set and compared apart from Ref_Price_CD. Changing one code neither checks nor clears the
    ''' other.
    ''' </summary>
    Public Property Ref_Discount_CD() As String
        Get
            Return m_Ref_Discount_CD
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Discount_CD)) Then
                m_Ref_Discount_CD = Value
                Me.NotifyPropertyChanged("Ref_Discount_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Discount_CD) And String.IsNullOrEmpty(Value)) Then
                m_Ref_Discount_CD = Value
                Me.NotifyPropertyChanged("Ref_Discount_CD")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Discount_CD) AndAlso Not Value.Equals(m_Ref_Discount_CD)) Then
                m_Ref_Discount_CD = Value
                Me.NotifyPropertyChanged("Ref_Discount_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing ties this to Amnt_NR. A maximum above the amount, or a negative one, is stored as
    ''' given.
    ''' </summary>
    Public Property Max_Discount_NR() As System.Nullable(Of Decimal)

        Get
            If Not m_Max_Discount_NR.HasValue Then
                Return Nothing
            Else
                Return m_Max_Discount_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Max_Discount_NR.HasValue) Then
                m_Max_Discount_NR = Value
                Me.NotifyPropertyChanged("Max_Discount_NR")
            ElseIf (m_Max_Discount_NR.HasValue And Not Value.HasValue) Then
                m_Max_Discount_NR = Value
                Me.NotifyPropertyChanged("Max_Discount_NR")
            ElseIf (Value.HasValue AndAlso m_Max_Discount_NR.HasValue AndAlso Not Value.Equals(m_Max_Discount_NR)) Then
                m_Max_Discount_NR = Value
                Me.NotifyPropertyChanged("Max_Discount_NR")
            End If
        End Set
    End Property


#Region "Original Properties"

    ''' <summary>
    ''' In this class only AcceptChanges writes these fields. They stay Nothing until it runs.
    ''' </summary>
    Private m_OrgPrice_ID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Read-only and fed only by AcceptChanges, so CancelEdit, the setters and LoadDataFromDto with
    ''' Accept False leave it as it is. Example: AcceptChanges runs with Price_ID 10, and then
    ''' Price_ID is set to 11. Price_ID reads 11 while OriginalPrice_ID still reads 10.
    ''' </summary>
    Public ReadOnly Property OriginalPrice_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPrice_ID
        End Get
    End Property

    Private m_OrgAmnt_NR As System.Nullable(Of Decimal)

    Public ReadOnly Property OriginalAmnt_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

    Private m_OrgRef_Price_CD As String

    Public ReadOnly Property OriginalRef_Price_CD() As String
        Get
            Return m_OrgRef_Price_CD
        End Get
    End Property

    Private m_OrgStart_Time_DT As System.Nullable(Of DateTime)

    Public ReadOnly Property OriginalStart_Time_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgStart_Time_DT
        End Get
    End Property

    Private m_OrgEnd_Time_DT As System.Nullable(Of DateTime)

    Public ReadOnly Property OriginalEnd_Time_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgEnd_Time_DT
        End Get
    End Property

    Private m_OrgItem_ID As System.Nullable(Of Decimal)

    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Private m_OrgStore_ID As System.Nullable(Of Decimal)

    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Private m_OrgMix_Match_ID As System.Nullable(Of Decimal)

    Public ReadOnly Property OriginalMix_Match_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMix_Match_ID
        End Get
    End Property

    Private m_OrgPromo_ID As System.Nullable(Of Decimal)

    Public ReadOnly Property OriginalPromo_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPromo_ID
        End Get
    End Property

    Private m_OrgCreat_DT As System.Nullable(Of DateTime)

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Private m_OrgCreat_BY As String

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Private m_OrgMod_DT As System.Nullable(Of DateTime)

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Private m_OrgMod_BY As String

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Private m_OrgActiv_YN As String

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Private m_OrgPart_ID As System.Nullable(Of Decimal)

    Public ReadOnly Property OriginalPart_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPart_ID
        End Get
    End Property

    Private m_OrgRef_Discount_CD As String

    Public ReadOnly Property OriginalRef_Discount_CD() As String
        Get
            Return m_OrgRef_Discount_CD
        End Get
    End Property

    Private m_OrgMax_Discount_NR As System.Nullable(Of Decimal)

    Public ReadOnly Property OriginalMax_Discount_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMax_Discount_NR
        End Get
    End Property
#End Region

#End Region


#Region "Property Overide"
    ''' <summary>
    ''' Boxes Price_ID, so a record without a key returns Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Uses the current Price_ID, not OriginalPrice_ID, so changing Price_ID changes PkId
            ' at once, before any AcceptChanges.
            Return Me.Price_ID
        End Get
    End Property
#End Region


#Region "Load From Dto"
    ''' <summary>
    ''' Loads with Accept True, so the loaded values also become the Original baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoTabletPrice)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' With Accept True, the loaded values become the Original baseline. With False, the earlier
    ''' baseline is kept, so loaded values can read as changes against it.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoTabletPrice, ByVal Accept As Boolean)
        ' If dto is Nothing, reading dto.DtoGUID throws. By then StartDataLoad has run and m_Dto
        ' has been set to Nothing, and EndDataLoad is not reached for that call.
        Me.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is the only state flag read back from the transfer object. Its IsInserted and
        ' HasChanges flags, which GetDto writes, are not read here.
        Me.IsDeleted = dto.IsDeleted
        ' Values go through the property setters, so only fields that differ from the current ones
        ' are assigned. An empty string in the transfer object does not replace Nothing, and
        ' Nothing does not replace an empty string.
        Me.Price_ID = dto.Price_ID
        ' A missing value in the transfer object clears the field. Example: a Nothing Amnt_NR in
        ' the dto over a stored 5 takes the setter's second branch and stores Nothing.
        Me.Amnt_NR = dto.Amnt_NR
        Me.Ref_Price_CD = dto.Ref_Price_CD
        Me.Start_Time_DT = dto.Start_Time_DT
        Me.End_Time_DT = dto.End_Time_DT
        Me.Item_ID = dto.Item_ID
        Me.Store_ID = dto.Store_ID
        Me.Mix_Match_ID = dto.Mix_Match_ID
        Me.Promo_ID = dto.Promo_ID
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Part_ID = dto.Part_ID
        Me.Ref_Discount_CD = dto.Ref_Discount_CD
        Me.Max_Discount_NR = dto.Max_Discount_NR

        Me.EndDataLoad()
        ' AcceptChanges runs after EndDataLoad, so the baseline is taken from the completed load.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Child records load after the parent's values, whether or not they were accepted.
        LoadDataInChildDtos()
    End Sub

#End Region

#Region "Create Dtos"

    ''' <summary>
    ''' Every value is read through the public getters, so the transfer object gets the current
    ''' values, not the Original or Old ones.
    ''' </summary>
    Public Function GetDto() As dtoTabletPrice

        ' A fresh object is built on every call. Transfer objects returned earlier are not updated
        ' afterwards.
        m_Dto = New dtoTabletPrice
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' At most one of the two flags is set here. An inserted record is not also flagged as
        ' changed.
        If Me.IsInserted Then
            ' Example: a record with both IsInserted and HasChanges True yields a transfer object
            ' with IsInserted True and HasChanges left at its default.
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' Strings pass through unchanged. A field holding "" reaches the transfer object as "",
        ' and one holding Nothing as Nothing.
        m_Dto.Price_ID = Me.Price_ID
        m_Dto.Amnt_NR = Me.Amnt_NR
        m_Dto.Ref_Price_CD = Me.Ref_Price_CD
        m_Dto.Start_Time_DT = Me.Start_Time_DT
        m_Dto.End_Time_DT = Me.End_Time_DT
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Mix_Match_ID = Me.Mix_Match_ID
        m_Dto.Promo_ID = Me.Promo_ID
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Part_ID = Me.Part_ID
        m_Dto.Ref_Discount_CD = Me.Ref_Discount_CD
        m_Dto.Max_Discount_NR = Me.Max_Discount_NR
        ' Called only after m_Dto holds the new object with every parent value set, and before it
        ' is returned.
        GetChildDtos()
        ' m_Dto keeps this result until the next GetDto or LoadDataFromDto call replaces it.
        Return m_Dto
    End Function

#End Region


    ''' <summary>
    ''' Copies only the seventeen data values, through the property setters, onto a record made by
    ''' the parameterless constructor. DtoGUID, deletion state, parent list, edit snapshot and
    ''' Original values are not copied.
    ''' </summary>
    Public Function GetClone() As TabletPrice
        ' In Visual Basic the function name serves as the return variable, so the object built
        ' here is what the function returns without an explicit Return.
        GetClone = New TabletPrice()
        ' Copied through the setters, so each value that differs from what the new record holds
        ' after construction raises a notification on the clone. An empty source string is stored
        ' only if the clone holds a non-empty one at that point.
        GetClone.Price_ID = Me.Price_ID
        GetClone.Amnt_NR = Me.Amnt_NR
        GetClone.Ref_Price_CD = Me.Ref_Price_CD
        GetClone.Start_Time_DT = Me.Start_Time_DT
        GetClone.End_Time_DT = Me.End_Time_DT
        GetClone.Item_ID = Me.Item_ID
        GetClone.Store_ID = Me.Store_ID
        GetClone.Mix_Match_ID = Me.Mix_Match_ID
        GetClone.Promo_ID = Me.Promo_ID
        GetClone.Creat_DT = Me.Creat_DT
        GetClone.Creat_BY = Me.Creat_BY
        GetClone.Mod_DT = Me.Mod_DT
        GetClone.Mod_BY = Me.Mod_BY
        GetClone.Activ_YN = Me.Activ_YN
        GetClone.Part_ID = Me.Part_ID
        GetClone.Ref_Discount_CD = Me.Ref_Discount_CD
        ' Price_ID is copied too, so the clone's PkId equals this record's until a caller changes
        ' it.
        GetClone.Max_Discount_NR = Me.Max_Discount_NR
    End Function

End Class
