' Holds one custom label name record as an editable business object built on BaseBizDataObject.
' Each of the eleven fields is kept three times: the current value, an Old copy for edit rollback
' and an Org copy for the last accepted state. Data comes in through the constructors or
' LoadDataFromDto and goes out through GetDto or GetClone. BeginEdit, CancelEdit and AcceptChanges
' move values between the three copies. The property setters store a value and raise a change
' notification only when the value really differs.
Imports GalriVik
Imports PosCommon
Imports System.Data.SQLite

Public Class CustomLabelName
    Inherits BaseBizDataObject
	
#Region "Declarations"

    ''' <summary>
    ''' Carried over unchanged by LoadDataFromDto and GetDto, so a dto round trip keeps its
    ''' identity; GetClone gives the copy a fresh Guid instead.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    ''' <summary>
    ''' Holds the dto from the last LoadDataFromDto or GetDto call; GetDto replaces it with a new
    ''' instance every time, so callers should not expect the loaded dto to be updated in place.
    ''' </summary>
    Private m_Dto As dtoCustomLabelName

    ''' <summary>
    ''' Current values. They are read and written through the public properties, except in the
    ''' parameterised constructor, which writes them directly.
    ''' </summary>
    Private m_Label_Name_ID As Decimal?
    Private m_Ref_Label_Name_CD As String
    Private m_Value_TX As String
    Private m_Store_ID As Decimal?
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Table_Name_TX As String
    Private m_Visible_YN As String

    ''' <summary>
    ''' Edit snapshot. BeginEdit fills it and CancelEdit copies it back; nothing else reads it.
    ''' </summary>
    Private m_OldLabel_Name_ID As Decimal?
    Private m_OldRef_Label_Name_CD As String
    Private m_OldValue_TX As String
    Private m_OldStore_ID As Decimal?
    Private m_OldCreat_DT As DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldTable_Name_TX As String
    Private m_OldVisible_YN As String

    ''' <summary>
    ''' Accepted snapshot. It is written only by AcceptChanges and read only by the Original*
    ''' properties, so it stays Nothing until the first accept.
    ''' </summary>
    Private m_OrgLabel_Name_ID As Decimal?
    Private m_OrgRef_Label_Name_CD As String
    Private m_OrgValue_TX As String
    Private m_OrgStore_ID As Decimal?
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgTable_Name_TX As String
    Private m_OrgVisible_YN As String

    ''' <summary>
    ''' Friend so the owning collection can set it without going through the property; CancelEdit
    ''' uses it to pull an unsaved new object back out of the list.
    ''' </summary>
    Friend m_ParentList As CustomLabelNameCollection

#End Region
	
#Region "Constructors"

    ''' <summary>
    ''' No field is set here; all setup is left to LoadNew, so every value starts as Nothing unless
    ''' LoadNew assigns one.
    ''' </summary>
    Public Sub New()

        LoadNew()

    End Sub

    ''' <summary>
    ''' Writes the fields directly instead of using the setters, so no change notifications are
    ''' raised. LoadNew and AcceptChanges are not run, so the Org and Old copies stay Nothing until
    ''' AcceptChanges is called.
    ''' </summary>
    Public Sub New( _
        ByVal nLabel_Name_ID _
            As Decimal?, _
        ByVal nRef_Label_Name_CD _
            As String, _
        ByVal nValue_TX _
            As String, _
        ByVal nStore_ID _
            As Decimal?, _
        ByVal nCreat_DT _
            As Date?, _
        ByVal nCreat_BY _
            As String, _
        ByVal nMod_DT _
            As Date?, _
        ByVal nMod_BY _
            As String, _
        ByVal nActiv_YN _
            As String, _
        ByVal nTable_Name_TX _
            As String, _
        ByVal nVisible_YN _
            As String)

        m_Label_Name_ID = nLabel_Name_ID
        m_Ref_Label_Name_CD = nRef_Label_Name_CD
        m_Value_TX = nValue_TX
        m_Store_ID = nStore_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Table_Name_TX = nTable_Name_TX
        m_Visible_YN = nVisible_YN

    End Sub

#End Region
	
#Region "Custom Methods and Properties"

    Public Property ParentList() As CustomLabelNameCollection
        Get
            ParentList = m_ParentList
        End Get
        Set(ByVal Value As CustomLabelNameCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' The current values are copied into the Org fields before the base accept runs. After this
    ''' call the Original* properties match the current ones until the next change.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgLabel_Name_ID = m_Label_Name_ID
        m_OrgRef_Label_Name_CD = m_Ref_Label_Name_CD
        m_OrgValue_TX = m_Value_TX
        m_OrgStore_ID = m_Store_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgTable_Name_TX = m_Table_Name_TX
        m_OrgVisible_YN = m_Visible_YN
        MyBase.AcceptChanges()

    End Sub

    Public Overrides Sub BeginEdit()

        ' The snapshot is taken only when no edit is open, so nested BeginEdit calls keep the
        ' first one. For example, Value_TX "A" is changed to "B", BeginEdit is called again, and
        ' CancelEdit still restores "A".
        If (Not (m_Editing)) Then

            m_OldLabel_Name_ID = m_Label_Name_ID
            m_OldRef_Label_Name_CD = m_Ref_Label_Name_CD
            m_OldValue_TX = m_Value_TX
            m_OldStore_ID = m_Store_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldTable_Name_TX = m_Table_Name_TX
            m_OldVisible_YN = m_Visible_YN
        End If

        m_Editing = True

    End Sub

    Public Overrides Sub CancelEdit()

        ' Values are restored only if an edit is open. Without one, the Old fields may be Nothing
        ' or stale, and copying them would wipe the data.
        If (m_Editing) Then

            m_Label_Name_ID = m_OldLabel_Name_ID
            m_Ref_Label_Name_CD = m_OldRef_Label_Name_CD
            m_Value_TX = m_OldValue_TX
            m_Store_ID = m_OldStore_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Table_Name_TX = m_OldTable_Name_TX
            m_Visible_YN = m_OldVisible_YN
        End If

        ' This check runs whether or not an edit was open. Cancelling an object still flagged as
        ' new, with a parent list, takes it out of that list.
        If ((m_NewObject) _
                    And (Not (m_ParentList) Is Nothing)) Then

            m_ParentList.Remove(Me)
        End If

        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
        m_Editing = False

    End Sub

    Public Property DtoGUID() As System.Guid
        Get
            DtoGUID = m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Public Property Label_Name_ID() As Decimal?
        Get

            If (m_Label_Name_ID Is Nothing) Then

                Label_Name_ID = Nothing
            Else

                ' The stored nullable is unwrapped and rewrapped, so the caller gets an equal
                ' value and Nothing stays Nothing.
                Label_Name_ID = CType(m_Label_Name_ID.Value, Decimal)
            End If

        End Get
        Set(ByVal Value As Decimal?)

            ' There are three branches: Nothing to a value, a value to Nothing, and one value to a
            ' different one. Any other case neither assigns nor notifies. For example, 5 to 5 is
            ' silent, 5 to 6 notifies, and Nothing to Nothing is silent.
            If ((Not (Value Is Nothing)) _
                        And (m_Label_Name_ID Is Nothing)) Then

                m_Label_Name_ID = Value
                MyBase.NotifyPropertyChanged("Label_Name_ID")
            ElseIf (((Not (m_Label_Name_ID Is Nothing)) _
                        And (Value Is Nothing))) Then

                m_Label_Name_ID = Value
                MyBase.NotifyPropertyChanged("Label_Name_ID")
            ElseIf ((Not (Value Is Nothing) _
                        AndAlso (Not (m_Label_Name_ID Is Nothing) _
                        AndAlso (Value.Equals(m_Label_Name_ID) = False)))) Then

                m_Label_Name_ID = Value
                MyBase.NotifyPropertyChanged("Label_Name_ID")
            End If

        End Set
    End Property

    Public Property Ref_Label_Name_CD() As String
        Get
            Ref_Label_Name_CD = m_Ref_Label_Name_CD
        End Get
        Set(ByVal Value As String)

            ' Nothing and "" count as the same here. If the field is "" and Nothing is assigned,
            ' all three branches fail and the field keeps "". The last branch uses String.Equals,
            ' which is case-sensitive, so "abc" to "ABC" notifies.
            If (((Not (String.IsNullOrEmpty(Value))) _
                        And (String.IsNullOrEmpty(m_Ref_Label_Name_CD)))) Then

                m_Ref_Label_Name_CD = Value
                MyBase.NotifyPropertyChanged("Ref_Label_Name_CD")
            ElseIf (((Not (String.IsNullOrEmpty(m_Ref_Label_Name_CD))) _
                        And (String.IsNullOrEmpty(Value)))) Then

                m_Ref_Label_Name_CD = Value
                MyBase.NotifyPropertyChanged("Ref_Label_Name_CD")
            ElseIf (((Not (String.IsNullOrEmpty(Value))) _
                        AndAlso ((Not (String.IsNullOrEmpty(m_Ref_Label_Name_CD))) _
                        AndAlso (Value.Equals(m_Ref_Label_Name_CD) = False)))) Then

                m_Ref_Label_Name_CD = Value
                MyBase.NotifyPropertyChanged("Ref_Label_Name_CD")
            End If

        End Set
    End Property

    Public Property Value_TX() As String
        Get
            Value_TX = m_Value_TX
        End Get
        Set(ByVal Value As String)

            ' Uses the same three-way test as Ref_Label_Name_CD: a switch between empty and
            ' non-empty, or an ordinal difference, is needed before Value_TX changes.
            If (((Not (String.IsNullOrEmpty(Value))) _
                        And (String.IsNullOrEmpty(m_Value_TX)))) Then

                m_Value_TX = Value
                MyBase.NotifyPropertyChanged("Value_TX")
            ElseIf (((Not (String.IsNullOrEmpty(m_Value_TX))) _
                        And (String.IsNullOrEmpty(Value)))) Then

                m_Value_TX = Value
                MyBase.NotifyPropertyChanged("Value_TX")
            ElseIf (((Not (String.IsNullOrEmpty(Value))) _
                        AndAlso ((Not (String.IsNullOrEmpty(m_Value_TX))) _
                        AndAlso (Value.Equals(m_Value_TX) = False)))) Then

                m_Value_TX = Value
                MyBase.NotifyPropertyChanged("Value_TX")
            End If

        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get

            If (m_Store_ID Is Nothing) Then

                Store_ID = Nothing
            Else

                Store_ID = CType(m_Store_ID.Value, Decimal)
            End If

        End Get
        Set(ByVal Value As Decimal?)

            ' Decimal equality compares the numeric value, so 1.0 and 1.00 count as equal here and
            ' do not notify, even though their scale differs.
            If ((Not (Value Is Nothing)) _
                        And (m_Store_ID Is Nothing)) Then

                m_Store_ID = Value
                MyBase.NotifyPropertyChanged("Store_ID")
            ElseIf (((Not (m_Store_ID Is Nothing)) _
                        And (Value Is Nothing))) Then

                m_Store_ID = Value
                MyBase.NotifyPropertyChanged("Store_ID")
            ElseIf ((Not (Value Is Nothing) _
                        AndAlso (Not (m_Store_ID Is Nothing) _
                        AndAlso (Value.Equals(m_Store_ID) = False)))) Then

                m_Store_ID = Value
                MyBase.NotifyPropertyChanged("Store_ID")
            End If

        End Set
    End Property

    Public Property Creat_DT() As DateTime?
        Get

            If (m_Creat_DT Is Nothing) Then

                Creat_DT = Nothing
            Else

                Creat_DT = CType(m_Creat_DT.Value, DateTime)
            End If

        End Get
        Set(ByVal Value As DateTime?)

            ' DateTime.Equals compares ticks only. A value that differs only in Kind (Local or
            ' Utc) is treated as unchanged and is not stored.
            If ((Not (Value Is Nothing)) _
                        And (m_Creat_DT Is Nothing)) Then

                m_Creat_DT = Value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf (((Not (m_Creat_DT Is Nothing)) _
                        And (Value Is Nothing))) Then

                m_Creat_DT = Value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf ((Not (Value Is Nothing) _
                        AndAlso (Not (m_Creat_DT Is Nothing) _
                        AndAlso (Value.Equals(m_Creat_DT) = False)))) Then

                m_Creat_DT = Value
                MyBase.NotifyPropertyChanged("Creat_DT")
            End If

        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Creat_BY = m_Creat_BY
        End Get
        Set(ByVal Value As String)

            ' Creat_BY follows the string rule: setting it to "" or Nothing from a non-empty value
            ' notifies, but a switch between "" and Nothing does not.
            If (((Not (String.IsNullOrEmpty(Value))) _
                        And (String.IsNullOrEmpty(m_Creat_BY)))) Then

                m_Creat_BY = Value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf (((Not (String.IsNullOrEmpty(m_Creat_BY))) _
                        And (String.IsNullOrEmpty(Value)))) Then

                m_Creat_BY = Value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf (((Not (String.IsNullOrEmpty(Value))) _
                        AndAlso ((Not (String.IsNullOrEmpty(m_Creat_BY))) _
                        AndAlso (Value.Equals(m_Creat_BY) = False)))) Then

                m_Creat_BY = Value
                MyBase.NotifyPropertyChanged("Creat_BY")
            End If

        End Set
    End Property

    Public Property Mod_DT() As DateTime?
        Get

            If (m_Mod_DT Is Nothing) Then

                Mod_DT = Nothing
            Else

                Mod_DT = CType(m_Mod_DT.Value, DateTime)
            End If

        End Get
        Set(ByVal Value As DateTime?)

            ' Uses the same tick comparison as Creat_DT. Assigning the same timestamp again leaves
            ' Mod_DT alone and raises no notification.
            If ((Not (Value Is Nothing)) _
                        And (m_Mod_DT Is Nothing)) Then

                m_Mod_DT = Value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf (((Not (m_Mod_DT Is Nothing)) _
                        And (Value Is Nothing))) Then

                m_Mod_DT = Value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf ((Not (Value Is Nothing) _
                        AndAlso (Not (m_Mod_DT Is Nothing) _
                        AndAlso (Value.Equals(m_Mod_DT) = False)))) Then

                m_Mod_DT = Value
                MyBase.NotifyPropertyChanged("Mod_DT")
            End If

        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Mod_BY = m_Mod_BY
        End Get
        Set(ByVal Value As String)

            If (((Not (String.IsNullOrEmpty(Value))) _
                        And (String.IsNullOrEmpty(m_Mod_BY)))) Then

                m_Mod_BY = Value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf (((Not (String.IsNullOrEmpty(m_Mod_BY))) _
                        And (String.IsNullOrEmpty(Value)))) Then

                m_Mod_BY = Value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf (((Not (String.IsNullOrEmpty(Value))) _
                        AndAlso ((Not (String.IsNullOrEmpty(m_Mod_BY))) _
                        AndAlso (Value.Equals(m_Mod_BY) = False)))) Then

                m_Mod_BY = Value
                MyBase.NotifyPropertyChanged("Mod_BY")
            End If

        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Activ_YN = m_Activ_YN
        End Get
        Set(ByVal Value As String)

            ' Activ_YN is compared exactly, so "y" and "Y" are different values and the change is
            ' stored with a notification.
            If (((Not (String.IsNullOrEmpty(Value))) _
                        And (String.IsNullOrEmpty(m_Activ_YN)))) Then

                m_Activ_YN = Value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf (((Not (String.IsNullOrEmpty(m_Activ_YN))) _
                        And (String.IsNullOrEmpty(Value)))) Then

                m_Activ_YN = Value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf (((Not (String.IsNullOrEmpty(Value))) _
                        AndAlso ((Not (String.IsNullOrEmpty(m_Activ_YN))) _
                        AndAlso (Value.Equals(m_Activ_YN) = False)))) Then

                m_Activ_YN = Value
                MyBase.NotifyPropertyChanged("Activ_YN")
            End If

        End Set
    End Property

    Public Property Table_Name_TX() As String
        Get
            Table_Name_TX = m_Table_Name_TX
        End Get
        Set(ByVal Value As String)

            ' Table_Name_TX uses the same empty-versus-value logic; no trimming is done, so "T "
            ' and "T" count as different.
            If (((Not (String.IsNullOrEmpty(Value))) _
                        And (String.IsNullOrEmpty(m_Table_Name_TX)))) Then

                m_Table_Name_TX = Value
                MyBase.NotifyPropertyChanged("Table_Name_TX")
            ElseIf (((Not (String.IsNullOrEmpty(m_Table_Name_TX))) _
                        And (String.IsNullOrEmpty(Value)))) Then

                m_Table_Name_TX = Value
                MyBase.NotifyPropertyChanged("Table_Name_TX")
            ElseIf (((Not (String.IsNullOrEmpty(Value))) _
                        AndAlso ((Not (String.IsNullOrEmpty(m_Table_Name_TX))) _
                        AndAlso (Value.Equals(m_Table_Name_TX) = False)))) Then

                m_Table_Name_TX = Value
                MyBase.NotifyPropertyChanged("Table_Name_TX")
            End If

        End Set
    End Property

    Public Property Visible_YN() As String
        Get
            Visible_YN = m_Visible_YN
        End Get
        Set(ByVal Value As String)

            ' Visible_YN follows the same exact-match rule as Activ_YN.
            If (((Not (String.IsNullOrEmpty(Value))) _
                        And (String.IsNullOrEmpty(m_Visible_YN)))) Then

                m_Visible_YN = Value
                MyBase.NotifyPropertyChanged("Visible_YN")
            ElseIf (((Not (String.IsNullOrEmpty(m_Visible_YN))) _
                        And (String.IsNullOrEmpty(Value)))) Then

                m_Visible_YN = Value
                MyBase.NotifyPropertyChanged("Visible_YN")
            ElseIf (((Not (String.IsNullOrEmpty(Value))) _
                        AndAlso ((Not (String.IsNullOrEmpty(m_Visible_YN))) _
                        AndAlso (Value.Equals(m_Visible_YN) = False)))) Then

                m_Visible_YN = Value
                MyBase.NotifyPropertyChanged("Visible_YN")
            End If

        End Set
    End Property

    ''' <summary>
    ''' The Original* properties return the values saved by the last AcceptChanges, or Nothing
    ''' before the first one. Compare them with the current properties to see what changed since
    ''' then.
    ''' </summary>
    Public ReadOnly Property OriginalLabel_Name_ID() As Decimal?
        Get
            OriginalLabel_Name_ID = m_OrgLabel_Name_ID
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Label_Name_CD() As String
        Get
            OriginalRef_Label_Name_CD = m_OrgRef_Label_Name_CD
        End Get
    End Property

    Public ReadOnly Property OriginalValue_TX() As String
        Get
            OriginalValue_TX = m_OrgValue_TX
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            OriginalStore_ID = m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As DateTime?
        Get
            OriginalCreat_DT = m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            OriginalCreat_BY = m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As DateTime?
        Get
            OriginalMod_DT = m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            OriginalMod_BY = m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            OriginalActiv_YN = m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalTable_Name_TX() As String
        Get
            OriginalTable_Name_TX = m_OrgTable_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalVisible_YN() As String
        Get
            OriginalVisible_YN = m_OrgVisible_YN
        End Get
    End Property
	
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Goes through the Label_Name_ID property, so it is a boxed Decimal, or Nothing when
            ' no ID has been assigned yet.
            PkId = Me.Label_Name_ID
        End Get
    End Property
    Public Sub LoadDataFromDto(ByVal dto As dtoCustomLabelName)
        ' The common path accepts the loaded values straight away, so a freshly loaded object
        ' reports its dto values as its Original* values.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoCustomLabelName, ByVal Accept As Boolean)

        ' The field assignments go through the property setters between StartDataLoad and
        ' EndDataLoad. dto must not be Nothing, because dto.DtoGUID is read before any check.
        Me.StartDataLoad()

        m_Dto = dto

        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is copied from the dto before the fields, so the deletion state is set by the
        ' time the values change.
        Me.IsDeleted = dto.IsDeleted

        Me.Label_Name_ID = dto.Label_Name_ID
        Me.Ref_Label_Name_CD = dto.Ref_Label_Name_CD
        Me.Value_TX = dto.Value_TX
        Me.Store_ID = dto.Store_ID
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Table_Name_TX = dto.Table_Name_TX
        Me.Visible_YN = dto.Visible_YN

        Me.EndDataLoad()

        ' With Accept False the Org fields keep their earlier values, so any difference between
        ' the previous data and the dto still shows through the Original* properties.
        If Accept Then

            Me.AcceptChanges()
        End If

        ' Runs after any accept, so child data is loaded once the scalar fields are final.
        LoadDataInChildDtos()

    End Sub

    Public Function GetDto() As dtoCustomLabelName

        ' A new dto is built on every call, so earlier dtos returned by this method are not
        ' changed by later edits to this object.
        m_Dto = New dtoCustomLabelName()
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted

        ' IsInserted takes priority. An inserted object never sets HasChanges on the dto, even if
        ' it was edited later, so at most one of the two flags is set.
        If Me.IsInserted Then

            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then

            m_Dto.HasChanges = True
        End If

        m_Dto.Label_Name_ID = Me.Label_Name_ID
        m_Dto.Ref_Label_Name_CD = Me.Ref_Label_Name_CD
        m_Dto.Value_TX = Me.Value_TX
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Table_Name_TX = Me.Table_Name_TX
        m_Dto.Visible_YN = Me.Visible_YN

        ' Called only after m_Dto holds the new instance and all scalar fields are copied, because
        ' m_Dto is the field it shares with this method.
        Me.GetChildDtos()


        Return m_Dto

    End Function

    Public Function GetClone() As CustomLabelName

        ' The object initializer runs the default constructor and then the property setters, so
        ' every non-empty value raises a notification on the copy. IsDeleted, ParentList, the edit
        ' state and the Org values are not copied, and the copy gets a new DtoGUID.
        Return New CustomLabelName With {.DtoGUID = Guid.NewGuid,
                    .Label_Name_ID = Me.Label_Name_ID,
                    .Ref_Label_Name_CD = Me.Ref_Label_Name_CD,
                    .Value_TX = Me.Value_TX,
                    .Store_ID = Me.Store_ID,
                    .Creat_DT = Me.Creat_DT,
                    .Creat_BY = Me.Creat_BY,
                    .Mod_DT = Me.Mod_DT,
                    .Mod_BY = Me.Mod_BY,
                    .Activ_YN = Me.Activ_YN,
                    .Table_Name_TX = Me.Table_Name_TX,
                    .Visible_YN = Me.Visible_YN
                }

    End Function


#End Region



End Class
